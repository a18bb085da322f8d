Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Microsoft.Web.WebView2.Core
Imports Sollelin.Modelos

Partial Public Class MDI
    Inherits Form

    Private _ligaca As New clicktocall

    ''' <summary>
    ''' Painel escolhido na árvore de painéis (SelecionaPainel); usado pelo menu de sincronização e
    ''' pelo Timer_monitora_central.
    ''' </summary>
    Private painel_selecionado As Modelos._Cliente_novo.Paineis_Alarme
    ''' <summary>
    ''' One-shot flag: ControlPaineisAlarme_hablita_importar_dados_painel sets it, and the next
    ''' ControlPaineisAlarme_monitorar_painel_atualizar sends "IMPORTAR" instead of "STATUS" and
    ''' clears it, so only one synchronization imports areas and zones.
    ''' </summary>
    Private importar_dados_painel As Boolean
    ''' <summary>
    ''' Keeps the tactical map page from being reloaded: TabControl_principal_Selected sets
    ''' Browser_mapa.Source only the first time tab 1 is selected.
    ''' </summary>
    Private mapa_inicializado As Boolean
    ''' <summary>
    ''' Count of Timer1 ticks. Timer1_Tick tests it with Mod 5 and Mod 60 to run the slower
    ''' refreshes on every 5th and every 60th tick.
    ''' </summary>
    Private ciclo_timer As Integer

#Region "Rotas do servidor"
    ''' <summary>
    ''' Um pedido à API do servidor, com a autenticação de todas as rotas.
    ''' </summary>
    Private Shared Function NovaRequisicao(metodo As String, rota As String) As WebRequest
        ' The route is appended directly to the host, so it must begin with "/", for example
        ' "/api/v3/paineis/comando/". The scheme is always plain http.
        Dim request As WebRequest = WebRequest.Create("http://" & tortaren.host_servidor & rota)
        request.Method = metodo
        request.ContentType = "application/json"
        ' Every request built here carries the same Basic header: base64 of "user:password" from
        ' fixed credentials, encoded with Encoding.Default rather than the UTF-8 used for the
        ' body. ContentType is JSON even for requests sent without a body, such as the DELETE of a
        ' diary entry.
        request.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
        Return request
    End Function

    ''' <summary>
    ''' Envia um pedido à API do servidor e devolve o corpo da resposta.
    ''' </summary>
    Private Shared Async Function RequisicaoApi(metodo As String, rota As String, corpo As String) As Task(Of String)
        Dim request As WebRequest = NovaRequisicao(metodo, rota)
        ' A body is written only when corpo is not Nothing. ContentLength is set from the UTF-8
        ' byte count, not the character count, because accented text takes more than one byte per
        ' character.
        If corpo IsNot Nothing Then
            Dim dados As Byte() = Encoding.UTF8.GetBytes(corpo)
            request.ContentLength = dados.Length
            Using stream = Await request.GetRequestStreamAsync()
                stream.Write(dados, 0, dados.Length)
            End Using
        End If
        ' With WebRequest, GetResponseAsync throws a WebException for non-success HTTP statuses.
        ' Error replies therefore never reach this reader and surface as exceptions to the caller.
        Using response = Await request.GetResponseAsync(), leitor As New StreamReader(response.GetResponseStream())
            Return Await leitor.ReadToEndAsync()
        End Using
    End Function

    ''' <summary>
    ''' Never throws. Any failure, whether network, HTTP error status or unparsable JSON, becomes a
    ''' resposta with codigo 501 and the exception message, so callers only need to test codigo =
    ''' 200.
    ''' </summary>
    Friend Shared Async Function AcaoServidor(metodo As String, rota As String, corpo As String) As Task(Of Modelos.resposta)
        Try
            Return JsonConvert.DeserializeObject(Of Modelos.resposta)(Await RequisicaoApi(metodo, rota, corpo))
        Catch ex As Exception
            Return New Modelos.resposta With {.codigo = 501, .mensagem = ex.Message}
        End Try
    End Function
#End Region

#Region "Comandos painel e TORTAREN Imagens"
    ''' <summary>
    ''' Returns the server's codigo as text, for example "200" on success or "501" when AcaoServidor
    ''' caught an exception. play_tortaren_imagens_ compares that string.
    ''' </summary>
    Public Async Function enviar_comando_tortaren_imagens(comando As ComandoHSL) As Task(Of String)
        Dim retorno = Await AcaoServidor("POST", "/api/v3/imagens/comando/", JsonConvert.SerializeObject(comando))
        Return retorno.codigo.ToString
    End Function

    ''' <summary>
    ''' Async Sub, so callers fire and forget it. The outcome is reported only through the log, as
    ''' received for "200" and as invalid for any other code.
    ''' </summary>
    Private Async Sub play_tortaren_imagens_(comando As ComandoHSL)
        ' ControlCFTV deixa usuário e host em branco.
        If String.IsNullOrEmpty(comando.usuario) Then comando.usuario = UserConfig.nome
        If String.IsNullOrEmpty(comando.host) Then comando.host = Environment.MachineName
        Dim status_msg As String = Await enviar_comando_tortaren_imagens(comando)
        If status_msg = "200" Then
            Invoke(New log_sistema(AddressOf mostra_log), "TORTAREN Imagens, comando recebido...")
        Else
            Invoke(New log_sistema(AddressOf mostra_log), "TORTAREN Imagens, comando invalido!")
        End If
    End Sub

    ''' <summary>
    ''' comando: "VERBO,argumento,modo,senha;id_painel;REPOSTA". Vai ao gateway do servidor numa
    ''' thread própria; a resposta aparece no log e o cadastro do cliente é atualizado.
    ''' </summary>
    Private Sub enviar_comando_tcp(comando As Object)
        ' The field is overwritten on each call and the earlier thread is not tracked, so several
        ' commands can be in flight at once. IsBackground keeps a pending panel command from
        ' holding the process open at exit.
        tarefa_chama_comando_tcp_tela = New Threading.Thread(AddressOf chama_comando_tcp)
        tarefa_chama_comando_tcp_tela.IsBackground = True
        tarefa_chama_comando_tcp_tela.Start(comando)
    End Sub

    Private Sub chama_comando_tcp(comando As Object)
        Dim texto As String = CStr(comando)
        ' Expected layout after the split on ";": partes(0) = "VERB,arg,mode,password" and
        ' partes(1) = panel id. For "REBOOT,0,N,1234;57;REPOSTA" this gives funcao "REBOOT" and
        ' id_painel 57. A missing part or a non-numeric id throws inside the Try and becomes a
        ' 501.
        Dim partes As String() = texto.Split(";"c)
        Dim resposta As Modelos._ComandosTCP
        Invoke(New mostra_log_(AddressOf mostra_log), "Enviando comando ao painel...")
        Try
            Dim c As New Modelos._ComandosTCP.Comando With {
                .comando = texto,
                .funcao = partes(0).Split(","c)(0),
                .id_painel = CInt(partes(1)),
                .id_cliente = id_cliente_aberto,
                .id_usuario = UserConfig.id,
                .host = Environment.MachineName,
                .data = Now}
            ' .Result blocks this worker thread, not the UI thread, until the server answers. Any
            ' exception then arrives wrapped in an AggregateException, which is why the Catch
            ' below unwraps InnerException.
            resposta = JsonConvert.DeserializeObject(Of Modelos._ComandosTCP)(RequisicaoApi("POST", "/api/v3/paineis/comando/", JsonConvert.SerializeObject(c)).Result)
        Catch ex As Exception
            ' Uses the inner exception's message when there is one, for example the WebException
            ' inside the AggregateException from .Result. Otherwise it uses the exception's own
            ' message.
            resposta = New Modelos._ComandosTCP With {.codigo = 501, .mensagem = If(ex.InnerException, ex).Message}
        End Try

        ' Success needs both the HTTP-level codigo 200 and the panel's own status_resposta. The
        ' client record is then refreshed on the UI thread with the id_cliente the server sends
        ' back.
        If resposta.codigo = 200 AndAlso resposta.dados.status_resposta Then
            Invoke(New mostra_log_(AddressOf mostra_log), "Painel: " & resposta.dados.resposta)
            Invoke(New chamar_sub_parametro_inteiro(AddressOf AtualizaCliente), resposta.dados.id_cliente)
        Else
            ' When the server answered but the panel refused, dados carries the panel's reply.
            ' When the call itself failed, for example with a 501 from the Catch, dados is Nothing
            ' and the top-level mensagem is shown instead.
            Dim msg As String = If(resposta.dados Is Nothing, resposta.mensagem, resposta.dados.resposta)
            Invoke(New mostra_alerta_painel_(AddressOf Log_atividades_alertas), "Comando Painel", msg, tortaren._Icones.alerta_central, False)
        End If
    End Sub

    ''' <summary>
    ''' Comandos do menu do painel que o código não define: verbo com o argumento 0.
    ''' </summary>
    Private Sub comando_painel(verbo As String, p As Modelos._Cliente_novo.Paineis_Alarme)
        ' Builds the string chama_comando_tcp parses. For verb "MAC", master password "1234" and
        ' panel 57 the result is "MAC,0,N,1234;57;REPOSTA": argument 0, mode N, password, panel
        ' id, then the fixed tail.
        enviar_comando_tcp(verbo & ",0,N," & p.senha_master & ";" & p.id & ";REPOSTA")
    End Sub

    Private Sub Inicio_automatico_mosaico(_camera As CameraItem)
        ' The window title comes from the loaded client's account and trade name, so
        ' DadosCliente_new must already hold a client when cameras start automatically.
        Play_Camera(DadosCliente_new.cadastro.conta & " " & DadosCliente_new.cadastro.nome_fantazia, _camera)
    End Sub

    Private Sub Inicio_automatico_popup(camera As CameraItem)
        ' Mesma escolha do duplo clique na zona (ControlPaineisAlarme).
        If camera.rtsp = True And camera.p2p = False And camera.Ezcloud = False Then
            Inicia_popup_RMTP(camera)
        ElseIf camera.tcp = True And camera.p2p = False And camera.Ezcloud = False Then
            Inicia_popup_TCP(camera)
        ElseIf camera.p2p = True And camera.sdk = False And camera.Ezcloud = False Then
            Inicia_popup_web(camera.descricao, "?id=" & camera.id & "&template=simple", "live")
        ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = False Then
            Inicia_popup_sdk(camera.descricao, camera.id_dvr, camera.channel)
        ElseIf camera.p2p = True And camera.sdk = True And camera.Ezcloud = True Then
            Inicia_popup_Ezcloud(camera.descricao, camera.id_dvr, camera.channel, camera.qualidade)
        End If
    End Sub

    Private Sub ControlPaineisAlarme_SelecionaPainel(id_cliente As Integer, p As Modelos._Cliente_novo.Paineis_Alarme)
        ' Remembered for the synchronization menu and Timer_monitora_central. Both check it for
        ' Nothing before acting. The labels show the panel's model, software and both passwords.
        painel_selecionado = p
        link_central.Text = $"{p.central} - {p.software}"
        lbl_senha_master.Text = "Master: " & p.senha_master
        lbl_senha_instalador.Text = "Instalador " & p.senha_instalador
        ' carrega_icones receives the open client's cadastro together with the chosen panel.
        Invoke(New _carrega_icones(AddressOf carrega_icones), DadosCliente_new.cadastro, p)
    End Sub

    Private Sub ControlPaineisAlarme_log(mensagem As String)
        Invoke(New mostra_log_(AddressOf mostra_log), mensagem)
    End Sub

    Private Sub ControlPaineisAlarme_erro(codigo As Integer, funcao As String, mensagem As String)
        ' Error entries have the form "function name, new line, ERRO:code message".
        Invoke(New log_sistema(AddressOf Log_atividades), funcao & Environment.NewLine & "ERRO:" & codigo & " " & mensagem)
    End Sub

    ''' <summary>
    ''' The maintenance and CFTV controls reuse the alarm-panel log and error paths, so all three
    ''' controls report in the same format.
    ''' </summary>
    Private Sub ControleManutencoes_log(mensagem As String)
        ControlPaineisAlarme_log(mensagem)
    End Sub

    Private Sub ControleManutencoes_erro(codigo As Integer, funcao As String, mensagem As String)
        ControlPaineisAlarme_erro(codigo, funcao, mensagem)
    End Sub

    Private Sub ControlCFTV1_log(mensagem As String)
        ControlPaineisAlarme_log(mensagem)
    End Sub

    Private Sub ControlCFTV1_erro(codigo As Integer, funcao As String, mensagem As String)
        ControlPaineisAlarme_erro(codigo, funcao, mensagem)
    End Sub

    Private Sub ControlPaineisAlarme_Carrega_Programador(p As Modelos._Cliente_novo.Paineis_Alarme)
        inicia_programador(p, False)
    End Sub

    Private Sub ControlPaineisAlarme_Carrega_Programador_monitorar(p As Modelos._Cliente_novo.Paineis_Alarme)
        inicia_programador(p, True)
    End Sub

    ''' <summary>
    ''' Programador do fabricante (JFL, ou AMT Remoto para tipo_mod_ip 3) na pasta Programadores da
    ''' estação, ligado ao painel pelo gateway do servidor.
    ''' </summary>
    Private Sub inicia_programador(p As Modelos._Cliente_novo.Paineis_Alarme, monitorar As Boolean)
        ' tipo_mod_ip 3 selects AMTRemoto. Every other value selects ProgramadorJFL.
        Dim programa As String = If(p.tipo_mod_ip = 3, "AMTRemoto", "ProgramadorJFL")
        ' The path is built from the process's current directory, not from the executable's
        ' folder, so it resolves under whatever working directory the application was started
        ' with.
        Dim caminho As String = Environment.CurrentDirectory + "\Programadores\" & programa & ".exe"
        If My.Computer.FileSystem.FileExists(caminho) Then
            ' Arguments in order are server host, panel id and installer password, followed by "
            ' monitorar" only when monitoring was requested.
            Process.Start(caminho, tortaren.host_servidor & " " & p.id & " " & p.senha_instalador & If(monitorar, " monitorar", ""))
        Else
            MsgBox("Programador ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
        End If
    End Sub

    Private Sub ControlPaineisAlarme_consulta_mac_intelbras(p As Modelos._Cliente_novo.Paineis_Alarme)
        ' This handler and the next four only pick the verb. comando_painel builds the command
        ' string and enviar_comando_tcp sends it.
        comando_painel("MAC", p)
    End Sub

    Private Sub ControlPaineisAlarme_reinicia_conexão_painel(p As Modelos._Cliente_novo.Paineis_Alarme)
        comando_painel("RECONECTAR", p)
    End Sub

    Private Sub ControlPaineisAlarme_reboot_painel(p As Modelos._Cliente_novo.Paineis_Alarme)
        comando_painel("REBOOT", p)
    End Sub

    Private Sub ControlPaineisAlarme_relogio_painel(p As Modelos._Cliente_novo.Paineis_Alarme)
        comando_painel("RELOGIO", p)
    End Sub

    Private Sub ControlPaineisAlarme_donwload_painel(p As Modelos._Cliente_novo.Paineis_Alarme)
        comando_painel("DOWNLOAD", p)
    End Sub

    Private Sub ControlPaineisAlarme_monitorar_painel_automatico(p As Modelos._Cliente_novo.Paineis_Alarme)
        painel_selecionado = p
        ' Calling this again resets the countdown to 15, which restarts the monitoring window for
        ' the newly chosen panel.
        monitora_central = True
        ' 15 ciclos de 8 s: dois minutos de monitoramento.
        tempo_monitorar_central = 15
        Timer_monitora_central.Enabled = True
        mostra_log("Monitorando o painel " & p.central & "...")
    End Sub

    ''' <summary>
    ''' Uma consulta de status; com a importação habilitada, importa as áreas e zonas ativas.
    ''' </summary>
    Private Sub ControlPaineisAlarme_monitorar_painel_atualizar(p As Modelos._Cliente_novo.Paineis_Alarme)
        ' The flag is cleared as soon as the command is queued, whatever the panel answers. A
        ' failed import therefore needs the import option chosen again.
        comando_painel(If(importar_dados_painel, "IMPORTAR", "STATUS"), p)
        importar_dados_painel = False
    End Sub

    Private Sub ControlPaineisAlarme_hablita_importar_dados_painel(p As Modelos._Cliente_novo.Paineis_Alarme)
        ' Nothing is sent here. The import runs on the next synchronization, manual or timed.
        importar_dados_painel = True
        mostra_log("Áreas e zonas ativas serão importadas na próxima sincronização do painel.")
    End Sub

    Private Sub Timer_monitora_central_Tick(sender As Object, e As EventArgs) Handles Timer_monitora_central.Tick
        ' Trace: starting at 15, each tick sends one query and decrements, so 15 queries go out.
        ' The 16th tick finds 0, takes the Else and switches the timer off. Clearing
        ' painel_selecionado, as bt_home does, also stops it.
        If monitora_central And tempo_monitorar_central > 0 And painel_selecionado IsNot Nothing Then
            tempo_monitorar_central -= 1
            ControlPaineisAlarme_monitorar_painel_atualizar(painel_selecionado)
        Else
            monitora_central = False
            Timer_monitora_central.Enabled = False
        End If
    End Sub

    Private Sub ToolStripMenuItem_sinc_monitorar_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_sinc_monitorar.Click
        ' Both menu items act only after a panel was chosen in the panel tree. Otherwise the click
        ' does nothing.
        If painel_selecionado IsNot Nothing Then ControlPaineisAlarme_monitorar_painel_automatico(painel_selecionado)
    End Sub

    Private Sub ToolStripMenuItem_sinc_importar_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_sinc_importar.Click
        If painel_selecionado IsNot Nothing Then ControlPaineisAlarme_hablita_importar_dados_painel(painel_selecionado)
    End Sub

    Private Sub TabControl_areas_MouseClick(sender As Object, e As MouseEventArgs) Handles TabControl_areas.MouseClick
        If e.Button = MouseButtons.Right Then MenuStrip_sinc_painel.Show(TabControl_areas, e.Location)
    End Sub

    ''' <summary>
    ''' A aba de manutenções do cliente aberto recarrega o histórico (LimparGrids zera
    ''' lbl_IDCliente antes de remover as abas do cliente anterior).
    ''' </summary>
    Private Sub TabControl_areas_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_areas.Selected
        ' Only the maintenance tab named after the client currently in lbl_IDCliente reloads.
        ' Because the name matched, the label holds a numeric id at this point and CInt succeeds.
        If e.TabPage IsNot Nothing AndAlso e.TabPage.Name = "TabManutencoes" & lbl_IDCliente.Text Then
            CarregaCliente_Historico_(CInt(lbl_IDCliente.Text))
        End If
    End Sub
#End Region

#Region "Navegadores"
    ''' <summary>
    ''' Both browsers share these handlers. The progress bar shown here is hidden again in
    ''' Browser_NavigationCompleted.
    ''' </summary>
    Private Sub Browser_NavigationStarting(sender As Object, e As CoreWebView2NavigationStartingEventArgs) Handles Browser_intra.NavigationStarting, Browser_mapa.NavigationStarting
        ProgressBar_barra.Visible = True
        mostra_log(DirectCast(sender, Microsoft.Web.WebView2.WinForms.WebView2).CoreWebView2.StatusBarText)
    End Sub

    Private Sub Browser_SourceChanged(sender As Object, e As CoreWebView2SourceChangedEventArgs) Handles Browser_intra.SourceChanged, Browser_mapa.SourceChanged
        mostra_log(DirectCast(sender, Microsoft.Web.WebView2.WinForms.WebView2).CoreWebView2.StatusBarText)
    End Sub

    ''' <summary>
    ''' As páginas respondem pelo fragmento da URL, como no Form_web_view.
    ''' </summary>
    Private Sub Browser_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles Browser_intra.NavigationCompleted, Browser_mapa.NavigationCompleted
        ProgressBar_barra.Visible = False
        ' Fragments act as signals. "LevaIntranet" expects the device id after a second "#", as in
        ' "...#LevaIntranet#15", which becomes IDDispotivo=15.
        Dim sepurl As String() = DirectCast(sender, Microsoft.Web.WebView2.WinForms.WebView2).Source.AbsoluteUri.Split("#"c)
        If sepurl.Length > 1 Then
            If sepurl(1) = "OSCriada" Then
                mostra_log("Ordem de serviço criada!")
            ElseIf sepurl(1) = "ModuloConfigurado" Then
                mostra_log("Módulo configurado!")
            ElseIf sepurl(1) = "LevaIntranet" Then
                abre_pagina_intranet(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=newclient&id=" & UserConfig.id & "&IDDispotivo=" & sepurl(2))
            End If
        End If
    End Sub

    Private Sub abre_pagina_intranet(link_url As String)
        ' There are three outcomes: an external browser when link_navegador is set, the intranet
        ' tab in this window when no auxiliary monitor is configured, and otherwise nothing.
        If My.Settings.link_navegador Then
            Process.Start(link_url)
        ElseIf My.Settings.monitor_aux = False Then
            ' Marking the intranet as started stops TabControl_principal_Selected from overwriting
            ' this page with the default login page when tab 2 is selected.
            intranet_inicializada = True
            TabControl_principal.SelectTab(2)
            Browser_intra.Source = New Uri(link_url)
        End If
    End Sub

    Private Sub TabControl_principal_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_principal.Selected
        ' The map loads lazily on first visit to tab 1. Now.Ticks makes each load's URL different.
        ' idc is sent empty.
        If e.TabPageIndex = 1 And mapa_inicializado = False Then
            mapa_inicializado = True
            Browser_mapa.Source = New Uri(tortaren.host_servidor_http & "/in/monitoramento/mapa_tatico/index.html?idc=&idu=" & UserConfig.id & "&time=" & Now.Ticks)
        ElseIf e.TabPageIndex = 2 And intranet_inicializada = False Then
            abre_pagina_intranet(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?id=" & UserConfig.id)
        End If
    End Sub

    Private Sub bt_intranet_Click(sender As Object, e As EventArgs) Handles bt_intranet.Click
        abre_pagina_intranet(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?id=" & UserConfig.id)
    End Sub

    Private Sub bt_diario_Click(sender As Object, e As EventArgs) Handles bt_diario.Click
        abre_pagina_intranet(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=diario&id=" & UserConfig.id)
    End Sub

    ''' <summary>
    ''' Fotos e plantas do cliente: a página marca a foto escolhida com #id, como em
    ''' Form_arquivos_ocorrencia.
    ''' </summary>
    Private Sub Web_fotos_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles Web_fotos.DocumentCompleted, Web_Plantas.DocumentCompleted
        Dim web As WebBrowser = sender
        Dim sepurl As String() = web.Url.OriginalString.Split("#"c)
        ' Ordinary page loads carry no fragment, or an empty one, and must not open a viewer. Only
        ' a "#id" set by the page gets past this check.
        If sepurl.Length < 2 OrElse sepurl(1).Length = 0 Then Exit Sub
        Try
            ' The folder follows the control that raised the event. For example, "#123" on
            ' Web_Plantas downloads /imagens/plantas/clientes/123.jpg. Download or image errors go
            ' to Log_atividades instead of opening the viewer.
            Dim pasta As String = If(web Is Web_fotos, "fotos", "plantas")
            Dim dados As Byte() = New WebClient().DownloadData(tortaren.host_servidor_http & "/imagens/" & pasta & "/clientes/" & sepurl(1) & ".jpg")
            Dim frm As New Form_view_foto()
            frm.MDI_ = Me
            frm.exibe_foto(New Bitmap(New MemoryStream(dados)))
            frm.Text = If(web Is Web_fotos, "Foto do cliente", "Planta do cliente")
            frm.Show()
        Catch ex As Exception
            Log_atividades("Foto do cliente:" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Barra de ferramentas"
    Private Sub bt_home_Click(sender As Object, e As EventArgs) Handles bt_home.Click
        ' Returns to the first tab and clears the open client. Stopping the monitoring timer and
        ' clearing painel_selecionado keeps the timer and the sync menu from acting on the
        ' previous client's panel. id_cliente_aberto = 0 is what
        ' bt_add_entrada_diario_cliente_Click checks.
        TabControl_principal.SelectTab(0)
        SplitContainer_cadastro.Panel1Collapsed = True
        LimparGrids()
        limpar_box()
        monitora_central = False
        Timer_monitora_central.Enabled = False
        painel_selecionado = Nothing
        id_cliente_aberto = 0
    End Sub

    Private Sub bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        Using busca As New Form_busca_cliente
            busca.MDI_ = Me
            ' The client loads only when the search dialog returns OK. Using disposes the dialog
            ' either way.
            If busca.ShowDialog(Me) = DialogResult.OK Then CarregaCliente(busca.id_cliente)
        End Using
    End Sub

    Private Sub bt_opcoes_Click(sender As Object, e As EventArgs) Handles bt_opcoes.Click
        Using opcoes As New Form_opcoes
            opcoes.ShowDialog(Me)
        End Using
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl_relogio.Text = Now.ToString("dd/MM/yyyy HH:mm:ss")
        ciclo_timer += 1

        ' The mute lasts tempo_estacao_muda ticks. When the count reaches 0, muting ends and the
        ' button icon returns to "bt_mute_off".
        If estacao_muda Then
            tempo_estacao_muda -= 1
            If tempo_estacao_muda <= 0 Then
                estacao_muda = False
                bt_mute.Image = My.Resources.ResourceManager.GetObject("bt_mute_off")
            End If
        End If

        ' Fila de ocorrências e eventos a cada 5 s; status do servidor a cada minuto.
        If ciclo_timer Mod 5 = 0 Then
            carrega_ocorrencias()
            carrega_eventos()
        End If
        If ciclo_timer Mod 60 = 0 Then ProcessaStatusServidor()

        ' Supervisão do operador: 5 minutos sem mexer na fila de ocorrências.
        If tortaren.Configuracoes("estacao_som_operador_ausente") = 1 Then
            contador_ausencia_operador += 1
            If contador_ausencia_operador >= 300 And notificao_operador_ativa = False Then
                notificao_operador_ativa = True
                ToolStripStatusLabel_ausencia_operador.Text = "Operador ausente"
                Mostra_Notificacao("Supervisão", "Nenhuma ação do operador nos últimos 5 minutos!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called on every click in the occurrence tree and at the start of every AcaoOcorrencia, so
    ''' any occurrence action counts as operator presence.
    ''' </summary>
    Private Sub operador_presente()
        contador_ausencia_operador = 0
        If notificao_operador_ativa Then
            notificao_operador_ativa = False
            ToolStripStatusLabel_ausencia_operador.Text = ""
        End If
    End Sub
#End Region

#Region "Grids"
    Private Sub GridViewChavesFora_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridViewChavesFora.CellClick
        ' RowIndex -1 is the header row. Column 9 is the return button. Any other column opens the
        ' row's client, unless that client is already the one in lbl_IDCliente.
        If e.RowIndex = -1 Then Exit Sub
        idLinhaChavesFora = e.RowIndex
        Dim selectedRow As DataGridViewRow = GridViewChavesFora.Rows(e.RowIndex)
        Dim idCliente As Integer = selectedRow.Cells(1).Value

        If e.ColumnIndex = 9 Then
            devolve_chaves_fora(selectedRow)
        ElseIf lbl_IDCliente.Text <> idCliente.ToString Then
            CarregaCliente(idCliente)
        End If
    End Sub

    Private Async Sub devolve_chaves_fora(selectedRow As DataGridViewRow)
        ' Returns exactly one key set, the one in this row. Cell 0 is the set id, 1 the client, 10
        ' the occurrence and 7 the person's name. retirada = False marks the movement as a return.
        ' On success the list of keys out is reloaded.
        Dim movimento As New Modelos.MovimentacoesChaves With {
            .retirada = False,
            .id_cliente = selectedRow.Cells(1).Value,
            .id_ocorrencia = selectedRow.Cells(10).Value,
            .nome = selectedRow.Cells(7).Value,
            .id_usuario = UserConfig.id,
            .usuario_sistema_nome = UserConfig.nome,
            .host = Environment.MachineName,
            ._itens = New List(Of Modelos.MovimentacoesChaves.molho_movimentado) From {New Modelos.MovimentacoesChaves.molho_movimentado With {.id = selectedRow.Cells(0).Value}}}
        Dim retorno = Await RegistraRetornoChaves(movimento)
        If retorno.codigo = 200 Then
            mostra_log("Chave devolvida!")
            CarregaChavesFora()
        Else
            Log_atividades("Devolver Chave:" & Environment.NewLine & "ERRO:" & retorno.mensagem)
        End If
    End Sub

    Private Sub Grid_eventos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_eventos.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim RecebeRow As DataGridViewRow = Grid_eventos.Rows(e.RowIndex)
        ' Colunas do designer: 11 id_cliente, 12 p2p_alarmPicUrl, 13 isEncrypt, 14 id_ocorrencia,
        ' 15 id_device, 16 p2p_channel, 17 p2p_alarmStart, 18 latitude, 19 longitude, 21 alarmId.
        If e.ColumnIndex = 8 And CStr(RecebeRow.Cells(12).Value).Length > 1 Then
            abre_frame(CInt(RecebeRow.Cells(14).Value), CStr(RecebeRow.Cells(12).Value), CInt(RecebeRow.Cells(13).Value), CStr(RecebeRow.Cells(6).Value), CInt(RecebeRow.Cells(15).Value), CStr(RecebeRow.Cells(21).Value))
        ElseIf e.ColumnIndex = 9 And CInt(RecebeRow.Cells(16).Value) <> 0 Then
            ' Spaces in the alarm start time are replaced with "_", so a date and a time separated
            ' by a space reach the playback popup joined as one token.
            Inicia_popup_rec_sdk(RecebeRow.Cells(6).Value.ToString, RecebeRow.Cells(15).Value.ToString, RecebeRow.Cells(16).Value.ToString, "true", RecebeRow.Cells(17).Value.ToString.Replace(" ", "_"))
        ElseIf e.ColumnIndex = 10 Then
            CarregaMapaCoordenadas(RecebeRow.Cells(18).Value.ToString, RecebeRow.Cells(19).Value.ToString)
        Else
            CarregaCliente(CInt(RecebeRow.Cells(11).Value))
        End If
    End Sub

    Private Sub Grid_eventos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_eventos.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub
        Dim idCliente As Integer = Grid_eventos.Rows(e.RowIndex).Cells(11).Value
        ' A new tab is created only when page_tabs reports none for this client. The account
        ' number is taken from cell 3.
        If page_tabs(idCliente) = False Then
            nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Grid_eventos.Rows(e.RowIndex).Cells(3).Value})
        End If
    End Sub

    Private Sub grid_usuarios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_usuarios.CellClick
        If e.RowIndex = -1 Or UsuariosCliente Is Nothing Then Exit Sub
        Dim id_usuario As Integer = grid_usuarios.Rows(e.RowIndex).Cells(0).Value
        Dim u As Modelos._Cliente_novo.Usuario = UsuariosCliente.FirstOrDefault(Function(x) x.id = id_usuario)
        If u Is Nothing Then Exit Sub
        ' Keeps id, short name and full name for other screens that act on the chosen user.
        usuario_selecionado = {u.id.ToString, u.nome, u.nome_completo}

        ' The phone grid is rebuilt on every click. Each phone's icon is the resource named
        ' "telefone_" plus its type, and the raw type goes into the last column.
        grid_telefones_usuario.Rows.Clear()
        If u.telefones IsNot Nothing Then
            For Each t In u.telefones
                grid_telefones_usuario.Rows.Add(My.Resources.ResourceManager.GetObject("telefone_" & t.tipo), t.descricao, mascara_telefone(t.numero), t.tipo)
            Next
        End If

        ' Column 7 opens the user viewer. It is shown before CarregaUsuario fills it. Column 8
        ' opens the map only when the user has a latitude.
        If e.ColumnIndex = 7 Then
            Dim ver_usuario As New Form_view_user
            ver_usuario.MDI_ = Me
            ver_usuario._Usuario = u
            ver_usuario.Show(Me)
            ver_usuario.CarregaUsuario()
        ElseIf e.ColumnIndex = 8 And Not String.IsNullOrEmpty(u.latitude) Then
            CarregaPopUpMapa(u.latitude, u.longitude)
        End If
    End Sub

    ''' <summary>
    ''' Duplo clique num telefone do usuário liga pelo ramal da estação.
    ''' </summary>
    Private Sub grid_telefones_usuario_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_telefones_usuario.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub
        ' Keeps only the digits of the masked number shown in the grid, so "(11) 98765-4321" dials
        ' as "11987654321". Dialing runs on a background thread so the window stays responsive.
        Dim numero As String = New String(CStr(grid_telefones_usuario.Rows(e.RowIndex).Cells(2).Value).Where(AddressOf Char.IsDigit).ToArray)
        Dim ligacao As New Threading.Thread(AddressOf discar_usuario_)
        ligacao.IsBackground = True
        ligacao.Start(numero)
    End Sub

    Private Sub ToolStripMenuItem_filtro_usuario_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click, ToolStripMenuItem6.Click
        Dim item As ToolStripMenuItem = sender
        ' The chosen item's text goes into Tag, and campo_usuario matches that text against its
        ' Case labels. The menu texts must therefore equal "Apartamento", "CPF", "e-Mail" or
        ' "Sobrenome". Any other text searches by name.
        DropDownButton_filtro_usuario.Text = item.Text
        DropDownButton_filtro_usuario.Tag = item.Text
    End Sub

    ''' <summary>
    ''' Texto do usuário no campo escolhido em DropDownButton_filtro_usuario (Nome sem escolha).
    ''' </summary>
    Public Shared Function campo_usuario(u As Modelos._Cliente_novo.Usuario, campo As String) As String
        Select Case campo
            Case "Apartamento"
                Return u.apartamento
            Case "CPF"
                Return u.CPF
            Case "e-Mail"
                Return u.email
            ' The surname is everything after the first space of the trimmed full name, so "Ana
            ' Maria Souza" gives "Maria Souza". A single-word or missing full name gives "".
            Case "Sobrenome"
                Dim nome_completo As String = If(u.nome_completo, "").Trim
                Return If(nome_completo.Contains(" "), nome_completo.Substring(nome_completo.IndexOf(" ") + 1), "")
            Case Else
                Return u.nome & " " & u.nome_completo
        End Select
    End Function

    Private Sub bt_buscar_usuario_Click(sender As Object, e As EventArgs) Handles bt_buscar_usuario.Click
        ' Both sides are upper-cased, so the match ignores case. An empty search, or a client
        ' whose users are not loaded, does nothing. With no field chosen, Tag is Nothing and the
        ' "Nome" default falls to Case Else.
        Dim busca As String = txt_buscar_usuario.Text.Trim.ToUpper
        If busca.Length = 0 Or UsuariosCliente Is Nothing Then Exit Sub
        bar_busca_usuario.Visible = True
        Dim campo As String = If(DropDownButton_filtro_usuario.Tag, "Nome")
        ' campo_usuario can return Nothing for an empty field, which is treated as "" so that user
        ' simply does not match.
        Dim encontrados = UsuariosCliente.Where(Function(u) If(campo_usuario(u, campo), "").ToUpper.Contains(busca)).ToList
        CarregaUsuariosCliente(encontrados)
        lbl_status_busca_usuario.Text = encontrados.Count & " usuário(s) encontrado(s)"
        bt_buscar_usuario_limpa.Visible = True
        bar_busca_usuario.Visible = False
    End Sub

    Private Sub txt_buscar_usuario_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_buscar_usuario.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops the Enter from reaching the text box once it has
            ' triggered the search.
            e.SuppressKeyPress = True
            bt_buscar_usuario_Click(sender, e)
        End If
    End Sub

    Private Sub grid_notas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_notas.CellClick
        ' The note is found by the id in cell 0 within the loaded client's notes. The popup
        ' receives the note's flags together with its text and contact.
        If e.RowIndex = -1 OrElse DadosCliente_new Is Nothing OrElse DadosCliente_new.notas Is Nothing Then Exit Sub
        Dim id_nota As Integer = grid_notas.Rows(e.RowIndex).Cells(0).Value
        Dim nota = DadosCliente_new.notas.FirstOrDefault(Function(n) n.id = id_nota)
        If nota IsNot Nothing Then mostra_popup_fundo(nota.viagem, nota.titulo, nota.mensagem, nota.nome_contato, nota.avisa)
    End Sub

    Private Sub grid_historico_cliente_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_historico_cliente.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' Column 5 opens the occurrence details in the native or the web viewer, depending on
        ' tortaren.navegador_nativo. Column 6 opens the occurrence's files. Both windows are shown
        ' before their content loads.
        Dim id_oc As String = CStr(grid_historico_cliente.Rows(e.RowIndex).Cells(0).Value)
        If e.ColumnIndex = 5 Then
            If tortaren.navegador_nativo Then
                Dim detalhes As New Form_web_view_nativo
                detalhes.MDI1 = Me
                detalhes.carrega_ocorrencia(id_oc)
                detalhes.Show()
            Else
                Dim detalhes As New Form_web_view
                detalhes.MDI1 = Me
                detalhes.carrega_ocorrencia(id_oc)
                detalhes.Show()
            End If
        ElseIf e.ColumnIndex = 6 Then
            Dim arquivos As New Form_arquivos_ocorrencia
            arquivos.MDI_ = Me
            arquivos.Show()
            arquivos.carregar_arquivos(CInt(id_oc))
        End If
    End Sub

    Private Sub bt_add_entrada_diario_cliente_Click(sender As Object, e As EventArgs) Handles bt_add_entrada_diario_cliente.Click
        ' Requires an open client. The history reloads only when the entry was saved, that is,
        ' when the dialog returns OK.
        If id_cliente_aberto = 0 Then Exit Sub
        Using entrada As New Form_entrada_diario
            entrada.MDI_ = Me
            entrada.id_cliente = id_cliente_aberto
            entrada.Text = lbl_cadastro_conta.Text & " " & lbl_nome_fantasia.Text & " - " & entrada.Text
            If entrada.ShowDialog(Me) = DialogResult.OK Then CarregaCliente_Historico_(id_cliente_aberto)
        End Using
    End Sub

    Private Async Sub grid_diario_central_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_diario_central.CellClick
        ' Only column 5 deletes, and only after a Yes.
        If e.RowIndex = -1 Or e.ColumnIndex <> 5 Then Exit Sub
        Dim id_entrada As Integer = grid_diario_central.Rows(e.RowIndex).Cells(0).Value
        If MsgBox("Remover esta entrada do diário?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' The client id is captured before the Await, so the reload targets the client whose diary
        ' entry was removed even if another client opens while the request is pending.
        Dim id_cliente As Integer = id_cliente_aberto
        Dim retorno = Await AcaoServidor("DELETE", "/api/v3/cliente/" & id_cliente & "/diario/" & id_entrada, Nothing)
        If retorno.codigo = 200 Then
            CarregaCliente_Historico_(id_cliente)
        Else
            Log_atividades("Remover entrada do diário:" & Environment.NewLine & "ERRO:" & retorno.mensagem)
        End If
    End Sub

    Private Sub grid_diario_central_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_diario_central.CellDoubleClick
        If e.RowIndex = -1 Or DiarioCliente Is Nothing Then Exit Sub
        Dim id_entrada As Integer = grid_diario_central.Rows(e.RowIndex).Cells(0).Value
        Dim entrada = DiarioCliente.FirstOrDefault(Function(d) d.id = id_entrada)
        ' Shows the entry read-only. Author and text come from the loaded DiarioCliente, and both
        ' popup flags are False.
        If entrada IsNot Nothing Then mostra_popup_fundo(False, entrada.titulo, entrada.entrada, entrada.usuario, False)
    End Sub
#End Region

#Region "Ocorrências"
    ''' <summary>
    ''' Returns Nothing when no node was clicked or when the node's Tag holds something other than
    ''' an occurrence, such as a grouping node.
    ''' </summary>
    Private Function ocorrencia_selecionada() As Modelos._ocorrencias.ocorrencia
        If node_selecionado Is Nothing Then Return Nothing
        Return TryCast(node_selecionado.Tag, Modelos._ocorrencias.ocorrencia)
    End Function

    Private Sub TreeView_ocorrencias_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_ocorrencias.NodeMouseClick
        ' Stored before the type check, so the context-menu handlers read the node that was
        ' clicked last.
        node_selecionado = e.Node
        operador_presente()
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub

        If e.Button = MouseButtons.Left Then
            CarregaCliente(oc.id_cliente)
        ElseIf e.Button = MouseButtons.Right Then
            ' Right-clicking does not change a TreeView's selection by itself, so the node is
            ' selected explicitly before the menu is shaped for its status and shown.
            TreeView_ocorrencias.SelectedNode = e.Node
            estado_menu_ocorrencia(oc)
            mnu_oc.Show(TreeView_ocorrencias, e.Location)
        End If
    End Sub

    Private Sub TreeView_ocorrencias_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_ocorrencias.NodeMouseDoubleClick
        Dim oc = TryCast(e.Node.Tag, Modelos._ocorrencias.ocorrencia)
        If oc Is Nothing Then Exit Sub
        If page_tabs(oc.id_cliente) = False Then
            nova_aba(New parametros_nova_aba With {.id_cliente = oc.id_cliente, .conta = oc.conta, .Cliente = oc.nome_cliente})
        End If
        CarregaCliente(oc.id_cliente)
    End Sub

    ''' <summary>
    ''' Itens do mnu_oc pelo status: 0 aguardando, 1 em atendimento, 2 VTR enviada, 3 VTR no local,
    ''' 4 em vistoria, 5 vistoria finalizada, 8 em espera, 12 finalizada.
    ''' </summary>
    Public Sub estado_menu_ocorrencia(oc As Modelos._ocorrencias.ocorrencia)
        ' Checks run in priority order: waiting (flag or status 8), then finished (flag or 12),
        ' then 3, 4 and 5. Any other status shows all items and then toggles them. For example,
        ' status 2 hides "start" and "send VTR" and shows swap, cancel and "on site". Status 0
        ' shows start and send. Status 1 shows send only.
        If oc.espera Or oc.status = 8 Then
            menu_ocorrencia_espera()
        ElseIf oc.concluida Or oc.status = 12 Then
            menu_ocorrencia_finalizada()
        ElseIf oc.status = 3 Then
            menu_ocorrencia_vtr_local()
        ElseIf oc.status = 4 Then
            menu_ocorrencia_vistoria()
        ElseIf oc.status = 5 Then
            menu_ocorrencia_fim_vistoria()
        Else
            For Each item As ToolStripItem In mnu_oc.Items
                item.Visible = True
            Next
            mnu_oc_inicia_atendimento.Visible = (oc.status = 0)
            mnu_oc_enviar_vtr.Visible = (oc.status <> 2)
            mnu_oc_trocar_vtr.Visible = (oc.status = 2)
            mnu_oc_cancelar_vtr.Visible = (oc.status = 2)
            mnu_oc_vtr_local.Visible = (oc.status = 2)
            mnu_oc_tira_espera.Visible = False
            mnu_oc_vistoria.Visible = False
            mnu_oc_fim_vistoria.Visible = False
        End If

        ' Key items follow the client status. "Keys out" takes precedence over "has keys", and a
        ' missing status counts as no keys.
        If oc.StatusCliente Is Nothing Then
            menu_sem_chave()
        ElseIf oc.StatusCliente.chaves_fora Then
            menu_chave_fora()
        ElseIf oc.StatusCliente.chaves Then
            menu_com_chave()
        Else
            menu_sem_chave()
        End If
    End Sub

    ''' <summary>
    ''' Ação sobre a ocorrência no servidor (PUT com "func", como o Form_ocorrencia_espera). Com
    ''' código 200 a ocorrência do nó recebe os campos devolvidos e a fila é recarregada.
    ''' </summary>
    Private Async Function AcaoOcorrencia(func As String, oc As Modelos._ocorrencias.ocorrencia, Optional parametros As JObject = Nothing) As Task(Of Boolean)
        operador_presente()
        ' Caller-supplied parameters are reused as the request body. The fixed keys are written
        ' last and overwrite any parameter with the same name.
        Dim corpo As JObject = If(parametros, New JObject)
        corpo("func") = func
        corpo("host_") = Environment.MachineName
        corpo("id") = oc.id
        corpo("id_usuario") = UserConfig.id
        corpo("usuario") = UserConfig.nome
        Dim retorno = Await AcaoServidor("PUT", "/api/v2/ocorrencias/acoes/", corpo.ToString(Formatting.None))
        If retorno.codigo = 200 Then
            ' The fields the server returns are merged into the node's own occurrence object, so
            ' the tree's Tag matches the server before the menu is recomputed and the queue
            ' reloads.
            JsonConvert.PopulateObject(retorno.dados.ToString, oc)
            mostra_log(retorno.mensagem)
            estado_menu_ocorrencia(oc)
            carrega_ocorrencias()
            Return True
        End If
        Log_atividades("Ocorrência " & oc.id & " - " & func & ":" & Environment.NewLine & "ERRO:" & retorno.codigo & " " & retorno.mensagem)
        Return False
    End Function

    Private Async Sub mnu_oc_inicia_atendimento_Click(sender As Object, e As EventArgs) Handles mnu_oc_inicia_atendimento.Click
        Dim oc = ocorrencia_selecionada()
        ' AndAlso skips the server call when no occurrence is selected. The client opens only
        ' after the server accepts the start of handling.
        If oc IsNot Nothing AndAlso Await AcaoOcorrencia("inicia_atendimento", oc) Then CarregaCliente(oc.id_cliente)
    End Sub

    Private Sub mnu_oc_registrar_Click(sender As Object, e As EventArgs) Handles mnu_oc_registrar.Click
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub
        Using registro As New Form_registro_ocorrencia
            registro.MDI_ = Me
            registro.ID_ocorrencia = oc.id
            registro._oc = oc
            If registro.ShowDialog(Me) = DialogResult.OK Then carrega_ocorrencias()
        End Using
    End Sub

    Private Async Sub mnu_oc_vtr_Click(sender As Object, e As EventArgs) Handles mnu_oc_enviar_vtr.Click, mnu_oc_trocar_vtr.Click
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub
        Dim opcoes As _opcoes_atalho_vtr
        Using equipe As New Form_equipe_vtr
            equipe.MDI_ = Me
            ' Cancelling the team dialog sends nothing.
            If equipe.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            opcoes = equipe.opcoes
        End Using
        Dim parametros As New JObject From {
            {"id_agente", opcoes.id_agente}, {"id_vtr", opcoes.id_vtr}, {"envia_app", opcoes.envia_app},
            {"nome_agente", opcoes.nome_agente}, {"descricao_veiculo", opcoes.descricao_veiculo}}
        ' One handler serves both items: the sender decides between "trocar_vtr" and "enviar_vtr".
        ' On success the agent and vehicle are remembered, and mnu_oc_chave_Click uses the agent's
        ' name as the default for key movements.
        If Await AcaoOcorrencia(If(sender Is mnu_oc_trocar_vtr, "trocar_vtr", "enviar_vtr"), oc, parametros) Then
            Agente_ativo_id = opcoes.id_agente
            Agente_ativo_nome = opcoes.nome_agente
            Agente_ativo_veiculo = opcoes.id_vtr
        End If
    End Sub

    Private Async Sub mnu_oc_cancelar_vtr_Click(sender As Object, e As EventArgs) Handles mnu_oc_cancelar_vtr.Click
        Dim oc = ocorrencia_selecionada()
        If oc IsNot Nothing Then Await AcaoOcorrencia("cancelar_vtr", oc)
    End Sub

    Private Async Sub mnu_oc_vtr_local_Click(sender As Object, e As EventArgs) Handles mnu_oc_vtr_local.Click
        Dim oc = ocorrencia_selecionada()
        If oc IsNot Nothing Then Await AcaoOcorrencia("vtr_local", oc)
    End Sub

    Private Sub mnu_oc_espera_Click(sender As Object, e As EventArgs) Handles mnu_oc_espera.Click
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub
        Using espera As New Form_ocorrencia_espera
            espera.MDI_ = Me
            espera.ID_ocorrencia = oc.id
            espera._oc = oc
            If espera.ShowDialog(Me) = DialogResult.OK Then carrega_ocorrencias()
        End Using
    End Sub

    Private Async Sub mnu_oc_tira_espera_Click(sender As Object, e As EventArgs) Handles mnu_oc_tira_espera.Click
        Dim oc = ocorrencia_selecionada()
        If oc IsNot Nothing Then Await AcaoOcorrencia("tira_espera", oc)
    End Sub

    ''' <summary>
    ''' Permanência e contato pedem o texto no Form_observacao.
    ''' </summary>
    Private Async Sub mnu_oc_permanencia_contato_Click(sender As Object, e As EventArgs) Handles mnu_oc_permanencia.Click, mnu_oc_contato.Click
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub
        Dim observacao As String
        Using obs As New Form_observacao
            ' The dialog title comes from the clicked menu item. A cancelled dialog sends nothing.
            ' Only a permanence action, once accepted, reloads the list of permanences.
            obs.Text = CType(sender, ToolStripMenuItem).Text
            If obs.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            observacao = obs.TextBox_observacao.Text
        End Using
        If sender Is mnu_oc_permanencia Then
            If Await AcaoOcorrencia("permanencia", oc, New JObject From {{"observacao", observacao}}) Then CarregaPermanencias()
        Else
            Await AcaoOcorrencia("contato", oc, New JObject From {{"observacao", observacao}})
        End If
    End Sub

    Private Async Sub mnu_oc_vistoria_Click(sender As Object, e As EventArgs) Handles mnu_oc_vistoria.Click
        Dim oc = ocorrencia_selecionada()
        If oc IsNot Nothing Then Await AcaoOcorrencia("vistoria", oc)
    End Sub

    Private Async Sub mnu_oc_fim_vistoria_Click(sender As Object, e As EventArgs) Handles mnu_oc_fim_vistoria.Click
        Dim oc = ocorrencia_selecionada()
        If oc IsNot Nothing Then Await AcaoOcorrencia("fim_vistoria", oc)
    End Sub

    ''' <summary>
    ''' Retira ou devolve os molhos do cliente aberto (o mesmo da ocorrência), em nome do agente em
    ''' campo ou de quem o operador informar.
    ''' </summary>
    Private Async Sub mnu_oc_chave_Click(sender As Object, e As EventArgs) Handles mnu_oc_retirar_chave.Click, mnu_oc_devolver_chave.Click
        Dim oc = ocorrencia_selecionada()
        If oc Is Nothing Then Exit Sub
        ' The key sets to move come from the loaded client's chaveiros, so that client must be the
        ' occurrence's client and its key sets must be loaded.
        If DadosCliente_new Is Nothing OrElse DadosCliente_new.cadastro.ID <> oc.id_cliente OrElse DadosCliente_new.chaveiros Is Nothing Then
            MsgBox("Abra o cadastro do cliente da ocorrência para movimentar as chaves!")
            Exit Sub
        End If
        Dim retirada As Boolean = sender Is mnu_oc_retirar_chave
        Dim nome As String = Agente_ativo_nome
        ' Without an active agent the operator types the name. Cancelling the InputBox returns "",
        ' which ends the action below.
        If String.IsNullOrEmpty(nome) Then nome = InputBox("Nome de quem " & If(retirada, "retira", "devolve") & " a chave:", CType(sender, ToolStripMenuItem).Text)
        If String.IsNullOrEmpty(nome) Then Exit Sub

        Dim movimento As New Modelos.MovimentacoesChaves With {
            .retirada = retirada,
            .id_cliente = oc.id_cliente,
            .id_ocorrencia = oc.id,
            .nome = nome,
            .id_usuario = UserConfig.id,
            .usuario_sistema_nome = UserConfig.nome,
            .host = Environment.MachineName,
            ._itens = DadosCliente_new.chaveiros.Where(Function(c) c.retirada <> retirada).Select(Function(c) New Modelos.MovimentacoesChaves.molho_movimentado With {.id = c.id, .observacao = c.observacao}).ToList}
        If movimento._itens.Count = 0 Then
            MsgBox("Nenhum molho de chaves para " & If(retirada, "retirar", "devolver") & "!")
            Exit Sub
        End If

        Dim retorno = Await RegistraRetornoChaves(movimento)
        If retorno.codigo = 200 Then
            ' The occurrence's key status is updated locally and the menu is switched before the
            ' client reloads, so the next right-click already shows the right key items.
            If oc.StatusCliente Is Nothing Then oc.StatusCliente = New Modelos._ocorrencias._StatusCliente
            oc.StatusCliente.chaves = True
            oc.StatusCliente.chaves_fora = retirada
            If retirada Then menu_chave_fora() Else menu_com_chave()
            CarregaCliente(oc.id_cliente)
        Else
            Log_atividades(CType(sender, ToolStripMenuItem).Text & ":" & Environment.NewLine & "ERRO:" & retorno.mensagem)
        End If
    End Sub
#End Region

End Class
