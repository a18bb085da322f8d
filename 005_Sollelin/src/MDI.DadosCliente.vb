Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

#Region "codigo_sobre_dados_cliente"
#End Region

#Region "cria popup"
    ''' <summary>
    ''' Builds a notice panel inside the form-level box field: a logo on the left and, on the right,
    ''' title, name and message text boxes stacked by docking. When viagem is True, a register
    ''' button (and, with _avisa, a title bar) is added. A close button is always offered. The panel
    ''' is then centred and placed over the form. Children stay in box until limpar_box disposes
    ''' them.
    ''' </summary>
    Private Sub mostra_popup_fundo(viagem As Boolean, titulo_ As String, mensagem_ As String, _nome As String, _avisa As Boolean)
        Dim Adicional As New SplitContainer
        Dim T_botao As New TextBox
        Dim t_nome As New TextBox
        Dim t_mensagem As New TextBox
        Dim lbl_titulo As New Label
        Dim Logo As New PictureBox
        Dim botao_fechar As New Button 'cmd_botao_fecha_box
        Dim botao_registro As New Button 'cmd_botao_retorno_viagem_box

        Dim espacador1 As New Panel
        espacador1.Height = 1
        espacador1.Dock = DockStyle.Top
        espacador1.BackColor = Color.Silver

        Dim espacador2 As New Panel
        espacador2.Height = 6
        espacador2.Dock = DockStyle.Top

        Dim espacador3 As New Panel
        espacador3.Height = 6
        espacador3.Dock = DockStyle.Top

        ' Layout is suspended on box until every child has been added, so it is arranged once
        ' instead of after each addition.
        box.SuspendLayout()
        ' A new TextBox's default back colour is copied, so the panel matches the read-only text
        ' boxes placed on it.
        box.BackColor = t_mensagem.BackColor
        box.BorderStyle = BorderStyle.FixedSingle
        box.Height = 250
        box.Width = 600
        box.Padding = New Padding(10, 10, 15, 15)

        lbl_titulo.BorderStyle = BorderStyle.None
        lbl_titulo.Dock = DockStyle.Bottom
        lbl_titulo.Image = My.Resources.barra_alerta

        ' veranista switches the wording between announcing departure and announcing return. The
        ' same switch picks the logo and button text further down.
        If DadosCliente_new.cadastro.veranista = True Then
            lbl_titulo.Text = "CLIENTE AVISA PARTIDA"
        Else
            lbl_titulo.Text = "CLIENTE AVISA RETORNO"
        End If

        lbl_titulo.TextAlign = ContentAlignment.MiddleCenter
        lbl_titulo.ForeColor = Color.White
        lbl_titulo.Font = New Font(New Font("Microsoft Sans Serif", 12), FontStyle.Bold)

        Adicional.Dock = DockStyle.Fill
        Adicional.SplitterDistance = 20
        Adicional.SplitterIncrement = 1
        Adicional.SplitterWidth = 4
        Adicional.BackColor = Color.Transparent
        Adicional.Height = 180

        If viagem = True Then
            botao_registro.Name = "cmd_botao_retorno_viagem_box"
            ' The viagem flag travels in the button's Tag and is read back in
            ' cmd_botao_retorno_viagem_box_Click as Form_viajando.viajando.
            botao_registro.Tag = viagem

            If DadosCliente_new.cadastro.veranista = True Then
                Logo.Image = My.Resources.ResourceManager.GetObject("gif_nota_estadia")
                botao_registro.Text = "Registrar Partida"
            Else
                Logo.Image = My.Resources.ResourceManager.GetObject("git_nota_viajando")
                botao_registro.Text = "Registrar Retorno Viagem"
            End If

            botao_registro.Dock = DockStyle.Bottom
            botao_registro.BackColor = Color.Wheat

            If _avisa Then
                box.Controls.Add(lbl_titulo)
                ' A control has a single parent, and espacador2 is added to Adicional.Panel2
                ' further down, which moves it there from box.
                box.Controls.Add(espacador2)
            End If

            ' The Name check stops a second register button from being added while box still holds
            ' one from an earlier call.
            If box.Controls.ContainsKey("cmd_botao_retorno_viagem_box") = False Then
                box.Controls.Add(botao_registro)
            End If
        Else
            Logo.Image = My.Resources.ResourceManager.GetObject("nota_")
        End If

        Logo.Dock = DockStyle.Left
        Logo.SizeMode = PictureBoxSizeMode.AutoSize

        T_botao.Dock = DockStyle.Top
        T_botao.Text = titulo_
        T_botao.BorderStyle = BorderStyle.None
        T_botao.ReadOnly = True
        T_botao.BackColor = Color.White
        T_botao.Font = New Font(T_botao.Font, FontStyle.Bold)

        t_nome.Dock = DockStyle.Top
        t_nome.Text = _nome
        t_nome.BorderStyle = BorderStyle.None
        t_nome.ReadOnly = True
        t_nome.BackColor = Color.White
        t_nome.Font = New Font(t_nome.Font, FontStyle.Bold)

        t_mensagem.BorderStyle = BorderStyle.None
        t_mensagem.Dock = DockStyle.Fill
        t_mensagem.Multiline = True
        t_mensagem.Text = mensagem_
        t_mensagem.Padding = New Padding(3, 25, 3, 3)
        t_mensagem.ReadOnly = True
        t_mensagem.BackColor = Color.White

        Adicional.Panel1.Controls.Add(Logo)
        Adicional.Panel1.Padding = New Padding(3, 50, 3, 3)
        ' Docked controls are laid out from the last added to the first, so t_mensagem goes in
        ' first to fill the space left over. The Top-docked items then stack with T_botao
        ' uppermost, then espacador3, t_nome, the silver line espacador1 and espacador2.
        Adicional.Panel2.Controls.Add(t_mensagem)
        Adicional.Panel2.Controls.Add(espacador2)
        Adicional.Panel2.Controls.Add(espacador1)
        Adicional.Panel2.Controls.Add(t_nome)
        Adicional.Panel2.Controls.Add(espacador3)
        Adicional.Panel2.Controls.Add(T_botao)
        box.Controls.Add(Adicional)

        botao_fechar.Name = "cmd_botao_fecha_box"
        botao_fechar.Tag = "cmd_botao_fecha_box"
        botao_fechar.Text = "Fechar"
        botao_fechar.Dock = DockStyle.Bottom
        botao_fechar.BackColor = Color.WhiteSmoke

        If box.Controls.ContainsKey("cmd_botao_fecha_box") = False Then
            box.Controls.Add(botao_fechar)
        End If

        ' Centres box by Panel2's size, for example a Panel2 of 800 by 600 and a box of 600 by 250
        ' give Top 175 and Left 100. The Double result of / is rounded when stored.
        box.Top = ((SplitContainer_mdi.Panel2.Height - box.Height) / 2)
        box.Left = ((SplitContainer_mdi.Panel2.Width - box.Width) / 2)

        ' When tema_cores is 1, the Tema_layout theme is applied to box and its children before it
        ' is shown.
        If My.Settings.tema_cores = 1 Then

            Dim BOX_LAYOUT As New Tema_layout
            BOX_LAYOUT.AplayThemeControl(box)

        End If


        box.ResumeLayout()
        Me.SuspendLayout()
        ' box goes onto the form itself, not onto Panel2, and BringToFront below keeps it above
        ' the other controls.
        Me.Controls.Add(box)
        Me.ResumeLayout()

        AddHandler botao_fechar.Click, AddressOf botao_fecha_box_Click
        If viagem = True Then
            AddHandler botao_registro.Click, AddressOf cmd_botao_retorno_viagem_box_Click
        End If
        box.BringToFront()
    End Sub

    Private Sub botao_fecha_box_Click(sender As Object, e As EventArgs)
        limpar_box()
    End Sub

    Private Sub cmd_botao_retorno_viagem_box_Click(sender As Object, e As EventArgs)
        ' Using disposes the modal dialog after it closes. On OK the popup is cleared and the
        ' client is reloaded through AtualizaCliente with the id shown in lbl_IDCliente.
        Using Form_aguardar_retorno_viagem As New Form_viajando
            Dim butao As Button = sender
            Form_aguardar_retorno_viagem.Text = Me.lbl_cadastro_conta.Text & " " & Me.lbl_nome_fantasia.Text & " - " & Form_aguardar_retorno_viagem.Text
            Form_aguardar_retorno_viagem.id_cliente = Me.lbl_IDCliente.Text
            Form_aguardar_retorno_viagem.viajando = butao.Tag
            Form_aguardar_retorno_viagem.veranista = DadosCliente_new.cadastro.veranista
            Form_aguardar_retorno_viagem.MDI1 = Me

            If Form_aguardar_retorno_viagem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                limpar_box()

                ' Called from the UI thread, Invoke runs AtualizaCliente synchronously before the
                ' handler returns.
                Me.Invoke(New chamar_sub_parametro_inteiro(AddressOf AtualizaCliente), CInt(Me.lbl_IDCliente.Text))

            End If
        End Using
    End Sub

    Private Sub limpar_box()
        Me.SuspendLayout()
        ' Disposing each control also takes it out of the box.
        While box.Controls.Count > 0
            ' Always taking index 0 lets the collection shrink safely while it is emptied, which a
            ' For Each over the same collection would not allow.
            box.Controls(0).Dispose()
        End While
        ' box is only removed from the form, not disposed, so mostra_popup_fundo can fill it
        ' again.
        Me.Controls.Remove(box)
        Me.ResumeLayout()
    End Sub

    Private Sub pic_edita_direto_Click(sender As Object, e As EventArgs) Handles pic_edita_direto.Click
        ' The intranet link carries the operator id and the client id. It opens in the external
        ' browser when link_navegador is set. Otherwise it opens in the WebView2 on tab index 2,
        ' unless monitor_aux is set, in which case nothing is opened here.
        Dim link_url As String = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=cad&id=" & tortaren.UserConfig.id & "&cid=" & Me.lbl_IDCliente.Text

        If My.Settings.link_navegador Then
            System.Diagnostics.Process.Start(link_url)
        Else

            If My.Settings.monitor_aux Then
            Else
                Me.TabControl_principal.SelectTab(2)
                Me.Browser_intra.CoreWebView2.Navigate(link_url)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Opens the client on Google Maps, either by address or, when usar_cordenadas is set, by
    ''' latitude and longitude. The destination follows the same link_navegador and monitor_aux
    ''' rules as the edit link, using the map tab at index 1.
    ''' </summary>
    Private Sub Pic_mapa_google_Click(sender As Object, e As EventArgs) Handles Pic_mapa_google.Click
        If DadosCliente_new.cadastro.usar_cordenadas = False Then
            Try
                Dim strUrl As New System.Text.StringBuilder()

                ' Each address part is URL-encoded on its own and then joined with "+" and ",+".
                ' For example "Rua A", "10", "Vila", "SP", "123" gives q=Rua+A+10,+Vila,+SP,+123.
                strUrl.Append("http://maps.google.com/maps?q=" + WebUtility.UrlEncode(DadosCliente_new.cadastro.endereco) + "+" + WebUtility.UrlEncode(DadosCliente_new.cadastro.numero) + ",+")
                strUrl.Append(WebUtility.UrlEncode(DadosCliente_new.cadastro.cidade) + ",+")
                strUrl.Append(WebUtility.UrlEncode(DadosCliente_new.cadastro.uf) + ",+")
                strUrl.Append(WebUtility.UrlEncode(DadosCliente_new.cadastro.cep))

                If My.Settings.link_navegador Then
                    System.Diagnostics.Process.Start(strUrl.ToString())
                Else
                    If My.Settings.monitor_aux Then
                    Else
                        Me.TabControl_principal.SelectTab(1)
                        Me.Browser_mapa.CoreWebView2.Navigate(strUrl.ToString())
                    End If

                End If
            Catch ex As Exception
                ' Errors are logged only when erros_na_tela is set; otherwise they are dropped
                ' silently.
                If My.Settings.erros_na_tela Then
                    Me.Invoke(New log_sistema(AddressOf Log_atividades), "Carrega Mapa Endereço" & Environment.NewLine & "ERRO:" & ex.Message)
                End If

            End Try

        Else

            Try
                Dim strUrl As New System.Text.StringBuilder()
                ' Coordinates are inserted as given, and %2C is an encoded comma, so "-23.5" and
                ' "-46.6" give q=-23.5%2C-46.6.
                strUrl.Append("http://maps.google.com/maps?q=" + DadosCliente_new.cadastro.latitude + "%2C")
                strUrl.Append(DadosCliente_new.cadastro.longitude)

                If My.Settings.link_navegador Then
                    System.Diagnostics.Process.Start(strUrl.ToString())
                Else
                    If My.Settings.monitor_aux Then
                    Else
                        Me.TabControl_principal.SelectTab(1)
                        Me.Browser_mapa.CoreWebView2.Navigate(strUrl.ToString())

                    End If
                End If
            Catch ex As Exception
                If My.Settings.erros_na_tela Then
                    Me.Invoke(New log_sistema(AddressOf Log_atividades), "Carrega Mapa Coordenadas" & Environment.NewLine & "ERRO:" & ex.Message)
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same coordinate URL as above, but it is always shown in the map tab and never sent to an
    ''' external browser.
    ''' </summary>
    Public Sub CarregaMapaCoordenadas(latitude As String, longitude As String)
        Try
            Dim strUrl As New System.Text.StringBuilder()
            strUrl.Append("http://maps.google.com/maps?q=" + latitude + "%2C")
            strUrl.Append(longitude)

            If My.Settings.monitor_aux Then
            Else
                Me.TabControl_principal.SelectTab(1)
                Me.Browser_mapa.CoreWebView2.Navigate(strUrl.ToString())
            End If
        Catch ex As Exception
            If My.Settings.erros_na_tela Then
                Me.Invoke(New log_sistema(AddressOf Log_atividades), "Carrega Mapa Coordenadas" & Environment.NewLine & "ERRO:" & ex.Message)
            End If
        End Try
    End Sub
    Private Sub Pic_relatorios_rapido_Click(sender As Object, e As EventArgs) Handles Pic_relatorios_rapido.Click
        ' The label text is converted to the Integer parameter, so non-numeric text throws an
        ' InvalidCastException here.
        RelatorioRapido(Me.lbl_IDCliente.Text, Me.lbl_cadastro_conta.Text)
    End Sub
    ''' <summary>
    ''' The report form is given period index 1 and loaded before Show, so it opens non-modally with
    ''' data already present.
    ''' </summary>
    Public Sub RelatorioRapido(id_cliente As Integer, conta As String)
        Dim Form_relato_Rapido As New Form_relatorio_rapido
        Form_relato_Rapido.MDI1 = Me
        Form_relato_Rapido.ID_cliente = id_cliente
        Form_relato_Rapido.Conta = conta
        Form_relato_Rapido.combo_periodo.SelectedIndex = 1
        Form_relato_Rapido.CarregaRelatorio(id_cliente, 1)
        Form_relato_Rapido.Show()
    End Sub
#End Region

#Region "KEYID"
    Private Sub ControlKEYID1_Erro(funcao As String, codigo As Integer, mensagem As String)
        ' Control errors go to the system log through the UI thread, tagged with the name of the
        ' failing function.
        Me.Invoke(New log_sistema(AddressOf Log_atividades), "Erro Key ID: " & funcao & Environment.NewLine & "ERRO:" & mensagem)
    End Sub
#End Region

#Region "Funcoes AbreFormularios"
    Public Sub RemoveAbaKEYID()
        ' Removing by the Name set in CarregaKEYID lowers the tab count again, so the next
        ' CarregaKEYID call rebuilds the page. A missing key removes nothing.
        Me.TabControl_cadastro.TabPages.RemoveByKey("TabPageKEYID")
    End Sub

    Public Sub RemoveAbaRastreadores()
        Me.TabControl_cadastro.SuspendLayout()
        Me.TabControl_cadastro.TabPages.RemoveByKey("TabPageRastreadores")
        Me.TabControl_cadastro.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Opens a Form_view_mapa at the saved position and size for the currently loaded client and
    ''' points it at the coordinate URL.
    ''' </summary>
    Public Sub CarregaPopUpMapa(latitude As String, longitude As String)
        Dim strUrl As New System.Text.StringBuilder()
        strUrl.Append("http://maps.google.com/maps?q=" + latitude + "%2C")
        strUrl.Append(longitude)

        Dim auxform As Form_view_mapa = New Form_view_mapa

        auxform.SetDesktopLocation(My.Settings.view_mapa_tatico_posicao.X, My.Settings.view_mapa_tatico_posicao.Y)
        auxform.Size = My.Settings.view_mapa_tatico_tamanho

        auxform._MDI = Me
        auxform._IDCliente = DadosCliente_new.cadastro.ID

        ' Show(Me) makes the map window owned by this form, so it stays in front of it and closes
        ' with it.
        auxform.Show(Me)

        auxform.CarregaMapaURL(strUrl.ToString())

        Try
        Catch ex As Exception
            If My.Settings.erros_na_tela Then
                Me.Invoke(New log_sistema(AddressOf Log_atividades), "Carrega POPUP Mapa Coordenadas" & Environment.NewLine & "ERRO:" & ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same as the overload above, but the client id is passed in and every step sits inside the
    ''' Try.
    ''' </summary>
    Public Sub CarregaPopUpMapa(latitude As String, longitude As String, id As Integer)
        Try
            Dim strUrl As New System.Text.StringBuilder()
            strUrl.Append("http://maps.google.com/maps?q=" + latitude + "%2C")
            strUrl.Append(longitude)

            Dim auxform As Form_view_mapa = New Form_view_mapa

            auxform.SetDesktopLocation(My.Settings.view_mapa_tatico_posicao.X, My.Settings.view_mapa_tatico_posicao.Y)
            auxform.Size = My.Settings.view_mapa_tatico_tamanho

            auxform._MDI = Me
            auxform._IDCliente = id

            auxform.Show(Me)

            auxform.CarregaMapaURL(strUrl.ToString())
        Catch ex As Exception
            If My.Settings.erros_na_tela Then
                Me.Invoke(New log_sistema(AddressOf Log_atividades), "Carrega POPUP Mapa Coordenadas" & Environment.NewLine & "ERRO:" & ex.Message)
            End If
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Always writes the description to the local log and, when erros_na_tela is set, also shows it
    ''' in a non-modal Form_erro. If showing fails, the failure and the original text are reported
    ''' in a message box and logged locally.
    ''' </summary>
    Public Sub Log_atividades(descricao As String)
        Try

            If My.Settings.erros_na_tela Then
                Dim _form_erro As New Form_erro

                ' Any description containing "500", such as a WebException text for status 500,
                ' gets a server-failure line in front of it.
                If descricao.Contains("500") Then
                    descricao = "O Servidor não consegiu processar uma solicitação!" & Environment.NewLine & descricao
                End If

                _form_erro.lbl_mensagem.Text = descricao
                _form_erro.Show()
            End If

            tortaren.log_local(descricao)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Falha ao tratar Exceção")
            tortaren.log_local("Exceção: " & ex.Message & " Original: " & descricao)
        End Try
    End Sub

    Public Sub Log_atividades_conexao(descricao As String)
        ' The timer is stopped and the form hidden before tortaren takes over connection-failure
        ' handling.
        Me.Timer1.Enabled = False
        Me.Hide()
        tortaren.Log_atividades_conexao(Me, descricao)
    End Sub

    ''' <summary>
    ''' Logs the alert locally through the UI thread, then shows it in a modal Form_alerta owned by
    ''' this form. The sync button appears only when sinc is True, and the dialog result is not
    ''' acted on.
    ''' </summary>
    Public Sub Log_atividades_alertas(titulo As String, descricao As String, _Icone As tortaren._Icones, sinc As Boolean)
        Me.Invoke(New log_sistema(AddressOf tortaren.log_local), titulo & " - " & descricao)

        Dim FormAlerta As New Form_alerta
        FormAlerta.MDI1 = Me
        FormAlerta.Set_Icone(_Icone)
        FormAlerta.lbl_titulo.Text = titulo

        If sinc Then
            FormAlerta.Button_sinconizar.Visible = True
        End If

        FormAlerta.lbl_mensagem.Text = descricao

        If FormAlerta.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

        End If

    End Sub


    Public Sub discador(numero As String)

        Dim _discador As New Form_discador

        _discador.TopMost = True
        ' The position is in desktop coordinates. The dialer sits at the left screen edge, 5
        ' pixels above a line one form-height down from the top of the screen.
        _discador.SetDesktopLocation(0, Me.Height - _discador.Height - 5)

        _discador.Show()

        _discador.discador(numero)

    End Sub


    Public Sub mostra_log(mensagem As String)
        Me.lbl_log_status.Text = mensagem
    End Sub
    ''' <summary>
    ''' Fetches holidays, filtered by the operator's carteira when it is non-zero. It returns the
    ''' first entry with feriado set to True. When the list is empty, the body is "401", or any
    ''' error occurs, it returns a new Feriado whose fields keep their initial values.
    ''' </summary>
    Public Function ConsultaFeriados() As Modelos.Feriado
        Dim feriado As New Modelos.Feriado

        Try

            Dim url As String = "http://" & tortaren.host_servidor & "/api/feriados/"

            If tortaren.UserConfig.carteira <> 0 Then
                url = url & "?carteira=" & tortaren.UserConfig.carteira
            End If

            Dim URLReq As HttpWebRequest = Nothing
            Dim response As HttpWebResponse = Nothing
            Dim uriVar As New Uri(url)

            URLReq = DirectCast(WebRequest.Create(uriVar), HttpWebRequest)
            URLReq.Method = "GET"
            URLReq.ContentType = "Application/json"
            URLReq.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))

            response = DirectCast(URLReq.GetResponse(), HttpWebResponse)

            Dim strOut As String
            Using reader As New StreamReader(response.GetResponseStream())
                strOut = reader.ReadToEnd()
            End Using
            response.Close()

            ' A body of exactly "401" is treated as an unauthorized reply. Other bodies are parsed
            ' as a holiday list, and a parse failure ends in the Catch.
            If strOut.ToString() <> "401" Then

                Dim feriados As List(Of Modelos.Feriado) = JsonConvert.DeserializeObject(Of List(Of Modelos.Feriado))(strOut)

                If feriados.Count >= 1 Then
                    feriado = feriados(0)
                    feriado.feriado = True
                End If

            End If

        Catch ex As Exception

            Me.Invoke(New log_sistema(AddressOf Log_atividades), "Consulta Feriados" & Environment.NewLine & "ERRO:" & ex.Message)

            Me.Invoke(Sub()

                      End Sub)

        End Try

        Return feriado


    End Function

    Private Sub TabControl_cadastro_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_cadastro.Selected
        ' The tab is recognised by its visible text, so renaming it stops the history from
        ' loading. Each new selection of this tab reloads the history for the current client.
        If TabControl_cadastro.SelectedTab.Text = "Histórico Ocorrências" Then
            Me.Invoke(New _CarregaCliente_Historico(AddressOf CarregaCliente_Historico_), DadosCliente_new.cadastro.ID)
        End If
    End Sub

#Region "Centrais Cameras"

#Region "seleciona stream"

    ''' <summary>
    ''' Plain data holder for a client's id, account, name and area, nested inside MDI.
    ''' </summary>
    Public Class parametros_nova_aba

        Public Property id_cliente As Integer

        Public Property conta As String

        Public Property Cliente As String

        Public Property area As Integer

    End Class

#End Region

#End Region

End Class
