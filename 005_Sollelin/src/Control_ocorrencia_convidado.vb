''' <summary>
''' A user control for the guest step of a gate occurrence, working on the occurrence row held in
''' Dados_. Checking arrival or exit opens a visitor search when no visitor is held yet. The chosen
''' visitor's ids are written into the row, the visitor is announced through
''' _Set_Visitante_Selecionado and Log, and its name and photo are shown. Button_avancar then saves
''' flags into the row according to the outcome radio and raises Avancar with a status code, while
''' Button_voltar raises Voltar. Dados_ must be assigned before configurar or any handler runs,
''' because they index it without a check.
''' </summary>
Public Class Control_ocorrencia_convidado
    Public Dados_ As DataRow
    Public MDI_ As MDI
    Public Dados_Cliente As DataRow
    ''' <summary>
    ''' Screen bounds minus 150 pixels, read once when the control is created; used only as the
    ''' target box passed to NovoTamanho.
    ''' </summary>
    Private MaxLargura As Long = Screen.PrimaryScreen.Bounds.Width - 150
    Private MaxAltura As Long = Screen.PrimaryScreen.Bounds.Height - 150
    Public tela_origem As Integer
    Public VisitanteSelecionado As Sollelin.Modelos.Portaria.visitante
    Public Sub New()

        ' Esta chamada é exigida pelo designer.
        Me.InitializeComponent()
        ' The theme is applied only when the setting equals 1; any other value keeps the designer
        ' colours.
        If My.Settings.tema_cores = 1 Then
            Dim temas As New Tema_layout
            temas.AplayThemeControlSimple(Me)
        End If
        ' Adicione qualquer inicialização após a chamada InitializeComponent().
    End Sub

    ''' <summary>
    ''' This control raises Avancar with origin screen 6 and status 0, 1, 2, 4 or 10, and raises
    ''' Voltar with 4.
    ''' </summary>
    Public Event Avancar As Avancar_
    Public Event Voltar As Voltar_
    Public Delegate Sub Avancar_(ByVal tela_origem As Integer, ByVal status As Integer)
    Public Delegate Sub Voltar_(ByVal tela_origem As Integer, ByVal status As Integer)
    Public Event Log As Erro_
    Public Event _Erro As Erro_
    Public Delegate Sub Erro_(ByVal log_ As String)
    Public Delegate Sub log_(ByVal log_ As String)
    Public Event _Set_Visitante_Selecionado As Set_Visitante_Selecionado
    Public Delegate Sub Set_Visitante_Selecionado(ByVal _VisitanteSelecionado As Sollelin.Modelos.Portaria.visitante)

    ''' <summary>
    ''' Setting Checked here fires the radio CheckedChanged handlers. If VisitanteSelecionado is
    ''' still Nothing, calling configurar can therefore open the visitor search dialog.
    ''' </summary>
    Public Sub configurar()
        If Dados_("saida_assistida") = 1 Then
            Radio_saida.Checked = True
        End If
        If Dados_("chegada_assistida") = 1 Then
            Radio_chegada.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Requires VisitanteSelecionado to be set. The photo is decoded only when its foto flag is
    ''' True; otherwise PictureBox2 keeps its current image.
    ''' </summary>
    Private Sub Carrega_Visitante()
        Dim imagem_ As Image

        Label_nome.Text = VisitanteSelecionado.nome
        If VisitanteSelecionado.foto = True Then
            imagem_ = Base64ToImage(VisitanteSelecionado.foto_data)
            PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
            exibe_foto(imagem_, PictureBox2)
        End If

        RaiseEvent Log("Visitante identificado, " & VisitanteSelecionado.nome & ", destino " & VisitanteSelecionado.destino)

    End Sub


    ''' <summary>
    ''' Builds a tab whose PictureBox starts with the default profile resource image, which
    ''' exibe_foto then replaces with _imagem.
    ''' </summary>
    Private Function NewTabPicture(ByVal nome As String, ByVal _imagem As Image) As TabPage
        Dim _PictureBox As New PictureBox
        _PictureBox.BackgroundImageLayout = ImageLayout.None
        _PictureBox.Dock = DockStyle.Fill
        _PictureBox.Image = My.Resources.Resources.perfil_usuario
        _PictureBox.Location = New Point(0, 0)
        _PictureBox.Name = "PictureBox_" & nome
        _PictureBox.Size = New Size(236, 301)
        _PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        _PictureBox.TabIndex = 0
        _PictureBox.TabStop = False
        Dim _NewTabPage As New TabPage
        _NewTabPage.Controls.Add(_PictureBox)
        _NewTabPage.Location = New Point(4, 4)
        _NewTabPage.Name = "NewTabPage_" & nome
        _NewTabPage.Size = New Size(236, 301)
        _NewTabPage.TabIndex = 0
        _NewTabPage.Text = nome
        _NewTabPage.UseVisualStyleBackColor = True
        exibe_foto(_imagem, _PictureBox)
        Return _NewTabPage

    End Function
    ''' <summary>
    ''' Spaces become '+' before decoding; FromBase64String skips whitespace, so a '+' carried as a
    ''' space would otherwise be dropped. The MemoryStream is left open because GDI+ reads from it
    ''' for as long as the Image lives.
    ''' </summary>
    Public Function Base64ToImage(ByVal base64string As String) As Image

        Dim ms As New IO.MemoryStream()
        Dim bas As String = base64string.Replace(" ", "+")
        Dim b() As Byte = Convert.FromBase64String(bas)
        Dim img As Image

        ms = New IO.MemoryStream(b)

        img = Image.FromStream(ms)

        Return img
    End Function

    ''' <summary>
    ''' The image is always assigned at its own size, and the PictureBox SizeMode decides how it is
    ''' drawn. A fitted size is computed only for images taller than 1024 pixels.
    ''' </summary>
    Public Sub exibe_foto(ByVal imagem_ As Image, ByVal _PictureBox As PictureBox)

        Dim NovoTamanho_ As Size

        If imagem_.Size.Height > 1024 Then
            NovoTamanho_ = NovoTamanho(imagem_.Size, New Size(MaxLargura, MaxAltura))
        Else
        End If

        _PictureBox.Image = imagem_

    End Sub
    ''' <summary>
    ''' Fits Original into Nova while keeping its aspect ratio. Example on a 1920x1080 screen, so
    ''' Nova is 1770x930: an 800x1200 portrait gives an H/W ratio of 1.5, which is above 1, so W/H
    ''' is 0.667 and the result is 620x930. A 1600x1200 landscape gives a ratio of 0.75 and a result
    ''' of 1770x1328, since 1327.5 rounds to even. A zero width makes CDec throw OverflowException.
    ''' </summary>
    Private Function NovoTamanho(ByVal Original As Size, ByVal Nova As Size) As Size
        Dim Porcentagem As Decimal
        Dim Final As Size

        Porcentagem = CDec((((Original.Height * 100) / Original.Width) / 100))

        If Porcentagem > 1 Then

            Porcentagem = CDec((((Original.Width * 100) / Original.Height) / 100))

            Final.Height = Nova.Height
            Final.Width = Convert.ToInt32(Nova.Height * Porcentagem)

        Else

            Final.Width = Nova.Width
            Final.Height = Convert.ToInt32(Nova.Width * Porcentagem)

        End If

        Return Final


    End Function

    ''' <summary>
    ''' The first checked option in this order wins. Radio_sucesso only saves and raises no event.
    ''' AcceptChanges runs even after the warning message, which marks the row as unchanged.
    ''' </summary>
    Private Sub Button_avancar_Click(sender As Object, e As EventArgs) Handles Button_avancar.Click
        If Radio_sucesso.Checked = True Then
            salvar()
        ElseIf radio_contato_cliente.Checked Then
            salvar_contato()
            RaiseEvent Avancar(6, 1)
        ElseIf radio_policia.Checked = True Then
            RaiseEvent Avancar(6, 0)
        ElseIf Radio_incendio.Checked = True Then
            RaiseEvent Avancar(6, 2)
        ElseIf radio_vtr.Checked = True Then
            RaiseEvent Avancar(6, 4)
        ElseIf ck_incluir_comentario.Checked Then
            RaiseEvent Avancar(6, 10)
        Else
            MsgBox("Selecione uma das opções para continuar!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")
        End If
        Dados_.AcceptChanges()


    End Sub

    ''' <summary>
    ''' The origin screen is passed in the status slot of Voltar.
    ''' </summary>
    Private Sub Button_voltar_Click(sender As Object, e As EventArgs) Handles Button_voltar.Click
        RaiseEvent Voltar(4, tela_origem)
    End Sub

    ''' <summary>
    ''' Does nothing unless ck_concluida is checked. When it is, the row is marked concluded with
    ''' status 12. It always returns True.
    ''' </summary>
    Public Function salvar() As Boolean

        If ck_concluida.Checked = True Then

            If Radio_saida.Checked Then
                Dados_.Item("saida_assistida") = 1
            End If
            If Radio_chegada.Checked Then
                Dados_.Item("chegada_assistida") = 1
            End If

            Dados_.Item("concluida") = 1
            Dados_.Item("status") = 12

            Dados_.AcceptChanges()

            RaiseEvent Log("Ocorência foi finalizada!")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes the same arrival and exit flags as salvar but leaves concluida and status untouched.
    ''' </summary>
    Public Function salvar_contato() As Boolean

        If Radio_saida.Checked Then
            Dados_.Item("saida_assistida") = 1
        End If
        If Radio_chegada.Checked Then
            Dados_.Item("chegada_assistida") = 1
        End If


        Dados_.AcceptChanges()

        Return True

    End Function


    ''' <summary>
    ''' The search runs only when no visitor is held. The log line and the options panel appear even
    ''' if the dialog is cancelled.
    ''' </summary>
    Private Sub Radio_chegada_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_chegada.CheckedChanged
        If Radio_chegada.Checked = True Then
            If VisitanteSelecionado Is Nothing Then
                Buscar_visitante()
            End If

            RaiseEvent Log("Convidado, entrada autorizada pelo morador!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    Private Sub Radio_saida_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_saida.CheckedChanged
        If Radio_saida.Checked = True Then
            If VisitanteSelecionado Is Nothing Then
                Buscar_visitante()
            End If

            RaiseEvent Log("Convidado, saida permitida!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    Private Sub Radio_nao_autorizado_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nao_autorizado.CheckedChanged
        If Radio_nao_autorizado.Checked = True Then
            RaiseEvent Log("Convidado, não autorizado!")
            Panel_opcoes.Visible = True
        End If
    End Sub

    Private Sub Button_buscar_morador_Click(sender As Object, e As EventArgs) Handles Button_buscar_morador.Click
        Buscar_visitante()
    End Sub
    ''' <summary>
    ''' On OK, the row receives the guest flag and the visitor, party and access-user ids. Listeners
    ''' are notified before the labels and photo are loaded. On any other result, both the row and
    ''' VisitanteSelecionado stay unchanged.
    ''' </summary>
    Private Sub Buscar_visitante()
        Dim Form_Busca_convidado As New Form_busca_visitante

        Form_Busca_convidado.ID_Cliente = Dados_("id_cliente")
        Form_Busca_convidado.MDI_ = MDI_
        Form_Busca_convidado._convidado = True


        If Form_Busca_convidado.ShowDialog = Windows.Forms.DialogResult.OK Then

            VisitanteSelecionado = Form_Busca_convidado._Visitante
            Dados_("convidado") = 1

            Dados_("id_convidado") = VisitanteSelecionado.id
            Dados_("id_festa") = VisitanteSelecionado.id_festa
            Dados_("id_usuario_ctrl_acesso") = VisitanteSelecionado.id_usuario

            RaiseEvent _Set_Visitante_Selecionado(VisitanteSelecionado)

            Carrega_Visitante()

        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck. Unchecking re-enables the controls and
    ''' clears ck_concluida, so leaving this option undoes the forced conclusion.
    ''' </summary>
    Private Sub Radio_sucesso_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_sucesso.CheckedChanged
        If Radio_sucesso.Checked = True Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            ck_concluida.Checked = True
            Button_avancar.Enabled = False
            Exit Sub
        End If

        ck_incluir_comentario.Enabled = True
        ck_concluida.Enabled = True
        ck_concluida.Checked = False
        Button_avancar.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlike Radio_sucesso, unchecking here only re-enables the two checkboxes and leaves
    ''' ck_concluida and Button_avancar as they are.
    ''' </summary>
    Private Sub radio_contato_cliente_CheckedChanged(sender As Object, e As EventArgs) Handles radio_contato_cliente.CheckedChanged
        If radio_contato_cliente.Checked = True Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            Exit Sub
        End If

        ck_incluir_comentario.Enabled = True
        ck_concluida.Enabled = True
    End Sub

    Private Sub radio_vtr_CheckedChanged(sender As Object, e As EventArgs) Handles radio_vtr.CheckedChanged
        If radio_vtr.Checked = True Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            Exit Sub
        End If

        ck_incluir_comentario.Enabled = True
        ck_concluida.Enabled = True
    End Sub

    Private Sub radio_policia_CheckedChanged(sender As Object, e As EventArgs) Handles radio_policia.CheckedChanged
        If radio_policia.Checked = True Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            Exit Sub
        End If

        ck_incluir_comentario.Enabled = True
        ck_concluida.Enabled = True
    End Sub

    ''' <summary>
    ''' Same enable and disable rule as the police and vehicle options; the click handler maps this
    ''' option to status 2.
    ''' </summary>
    Private Sub Radio_incendio_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_incendio.CheckedChanged
        If Radio_incendio.Checked = True Then
            ck_incluir_comentario.Enabled = False
            ck_concluida.Enabled = False
            Exit Sub
        End If

        ck_incluir_comentario.Enabled = True
        ck_concluida.Enabled = True
    End Sub


End Class
