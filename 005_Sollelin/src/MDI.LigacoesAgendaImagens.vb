' Handles phone dialing, phone-number and duration formatting, resetting the agenda panel,
' building the camera tab, and starting external viewer executables from the Imagens folder under
' the current directory. Each viewer launcher takes the same path: it checks that the executable
' exists, counts running processes with that name, starts one with space-separated positional
' arguments when few are running, waits 250 ms, and reports whether any process with that name now
' runs. Live playback goes through a mosaic process. Play_Camera first makes sure it runs via
' Inicia_Mosaico, then serializes a Comando to JSON and writes it into a named memory-mapped file
' through GravaBufferMemoria, which Stop_cameras also uses. Log and UI updates from these routines
' go through Me.Invoke.
Imports Sollelin.Modelos._Cliente_novo
Imports System.IO.MemoryMappedFiles
Imports System.Threading
Imports Newtonsoft.Json
Imports Sollelin.Modelos.ComandosImagens
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

#Region "ligação"
    ''' <summary>
    ''' Clears the user search filter: it empties the search box, reloads the whole UsuariosCliente
    ''' list into the display and hides this clear button.
    ''' </summary>
    Private Sub bt_buscar_usuario_limpa_Click(sender As Object, e As EventArgs) Handles bt_buscar_usuario_limpa.Click

        txt_buscar_usuario.Text = ""
        CarregaUsuariosCliente(UsuariosCliente)
        bt_buscar_usuario_limpa.Visible = False

    End Sub

    ''' <summary>
    ''' Dials the user's station through _ligaca and reports progress in the log. The Object
    ''' parameter is converted to String by assignment, and log text goes to the form's thread
    ''' through Me.Invoke. The dial runs as a Task, but .Result blocks this thread until it returns,
    ''' so the outcome is known before the branch below.
    ''' </summary>
    Private Sub discar_usuario_(ByVal numero As Object)

        Dim numero_telefone As String = numero

        Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Conectando ao Asterisk..."})
        Dim g As String = Task(Of String).Factory.StartNew(Function() _ligaca.disca_telefone_estacao_usuario(numero_telefone)).Result
        Task.WaitAny()
        ' A reply starting with "Erro:" counts as failure. Any other reply tells the operator to
        ' answer the extension configured in tortaren.UserConfig.
        If g.Substring(0, 5) = "Erro:" Then
            Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Falha ao conectar ao IPBX!"})
        Else
            Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Atenda o Ramal " & tortaren.UserConfig.telefonia_numero_ramal & "...."})
        End If
    End Sub

    ''' <summary>
    ''' Same flow as discar_usuario_, but it calls the client variant of the dialer. The failure
    ''' test and the messages are identical.
    ''' </summary>
    Private Sub discar_cliente_(ByVal numero As Object)

        Dim numero_telefone As String = numero

        Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Conectando ao Asterisk..."})
        Dim g As String = Task(Of String).Factory.StartNew(Function() _ligaca.disca_telefone_estacao_cliente(numero_telefone)).Result
        Task.WaitAny()
        If g.Substring(0, 5) = "Erro:" Then
            Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Falha ao conectar ao IPBX!"})
        Else
            Me.Invoke(New mostra_log_(AddressOf mostra_log), {"Atenda o Ramal " & tortaren.UserConfig.telefonia_numero_ramal & "...."})
        End If
    End Sub

    ''' <summary>
    ''' Formats a digits-only phone string according to its length, and any other length comes back
    ''' unchanged. For 10 and 11 digits, a leading 0 selects the dash-only layout instead of the
    ''' parenthesised area code.
    ''' </summary>
    Public Function mascara_telefone(telefone As String) As String
        Dim telefone_ As String = telefone

        Select Case telefone_.Length()
            Case 10
                ' Worked example: "0800123456" (10 digits, leading 0) gives "0800-12-3456", while
                ' "1133334444" gives "(11) 3333-4444".
                If telefone_.Substring(0, 1) = 0 Then
                    Return telefone_.Substring(0, 4) & "-" & telefone_.Substring(4, 2) & "-" & telefone_.Substring(6, 4)
                Else
                    Return "(" & telefone_.Substring(0, 2) & ") " & telefone_.Substring(2, 4) & "-" & telefone_.Substring(6, 4)
                End If
            Case 11
                ' Worked example: "08001234567" gives "0800-123-4567", while "11999998888" gives
                ' "(11) 99999-8888".
                If telefone_.Substring(0, 1) = 0 Then
                    Return telefone_.Substring(0, 4) & "-" & telefone_.Substring(4, 3) & "-" & telefone_.Substring(7, 4)
                Else
                    Return "(" & telefone_.Substring(0, 2) & ") " & telefone_.Substring(2, 5) & "-" & telefone_.Substring(7, 4)
                End If
            ' Nine digits: "999998888" gives "99999-8888". Eight digits: "33334444" gives
            ' "3333-4444".
            Case 9
                Return telefone_.Substring(0, 5) & "-" & telefone_.Substring(5, 4)
            Case 8
                Return telefone_.Substring(0, 4) & "-" & telefone_.Substring(4, 4)
            Case Else
                Return telefone_
        End Select

    End Function

#End Region

    ''' <summary>
    ''' Turns a count of seconds into days, hours and minutes text, and the seconds are dropped.
    ''' Values above Integer.MaxValue return an empty string, since the TimeSpan constructor used
    ''' here takes Integer seconds.
    ''' </summary>
    Public Function converte_segundos(tempo As Long) As String
        Dim retorno_ As String
        If tempo > Integer.MaxValue Then
            Return ""
        End If

        ' Example: 90061 seconds is 1 day, 1 h, 1 min and 1 s, so the result is "1 dia, 1h 1m",
        ' and 3 days uses the "dia(s)," form. Under one day, dia stays empty and the text starts
        ' with a space, so 7500 gives " 2h 5m".
        Dim playTime As New TimeSpan(0, 0, tempo)

        Dim dia As String = ""
        If playTime.Days = 1 Then dia = playTime.Days & " dia,"
        If playTime.Days > 1 Then dia = playTime.Days & " dia(s),"

        retorno_ = dia & " " & playTime.Hours & "h " & playTime.Minutes & "m"

        Return retorno_

    End Function

#Region "Painel Agenda"
    Public Sub AtualizaAgenda()

        ' Reloads the agenda control's data.
        AgendaControl1.Carregar()

    End Sub

    ''' <summary>
    ''' Sets the status of one interval slot in AgendaControl1. LimpaAgenda calls it through a
    ''' delegate so that each write happens on the form's thread.
    ''' </summary>
    Public Sub ADDAgendaDiaIntervalo(ByVal id As Integer, ByVal status As Integer)
        AgendaControl1.CordIntervalo(id) = status
    End Sub

    ''' <summary>
    ''' Gives slots 0 to 143 status 2, with one Me.Invoke per slot. Application.DoEvents lets the
    ''' form process pending messages between calls.
    ''' </summary>
    Public Sub LimpaAgenda()
        For id As Integer = 1 To 144
            Application.DoEvents()
            Me.Invoke(New AddIntervaloAgenda(AddressOf ADDAgendaDiaIntervalo), {id - 1, 2})
        Next
    End Sub
#End Region


#Region "Painel CFTV"
    ''' <summary>
    ''' Shows the client's camera layout in a CFTV tab. With three tabs, the existing control is
    ''' found by name under TabControl_areas and reloaded. With two tabs, the tab and the control
    ''' are created. Any other tab count does nothing.
    ''' </summary>
    Public Sub CarregaDGuardCliente(dados As Cadastro)

        'se à uma Tab.control com mais de 2 tab é CFTV
        If TabControl_areas.TabCount = 3 Then
            ' Find searches child controls recursively and (0) takes the first match, so the
            ' control must keep the name "ControlCFTV1" that it is given below.
            Dim ControlCFTV1 As ControlDGuard = TabControl_areas.Controls.Find("ControlCFTV1", True)(0)
            ControlCFTV1.CarregaCameras(dados.d_guard_layout)
        ElseIf TabControl_areas.TabCount = 2 Then
            Dim myyTabPage As New TabPage

            With myyTabPage
                .Text = "CFTV"
                .Name = "TabPageCFTV"
                .Tag = "TabPageCFTV"
                .ToolTipText = "Acesso ao CFTV"
            End With

            ' adicionar o  controlCFTV na TabPage
            Dim _controlCFTV1 As New ControlDGuard()
            With _controlCFTV1
                ' The control's log and erro events are routed to this form's handlers before the
                ' control is configured.
                AddHandler .log, AddressOf ControlCFTV1_log
                AddHandler .erro, AddressOf ControlCFTV1_erro
                ' Connection settings are read from tortaren.Configuracoes by key each time a new
                ' control is built.
                .dGuardHost = tortaren.Configuracoes("d_guard_host")
                .dGuardPorta = tortaren.Configuracoes("d_guard_porta")
                .dGuardPortaRTSP = tortaren.Configuracoes("d_guard_porta_rtsp")
                .dGuardUsuario = tortaren.Configuracoes("d_guard_usuario")
                .dGuardSenha = tortaren.Configuracoes("d_guard_senha")
                .dGuardControleMonitor = tortaren.Configuracoes("d_guard_controlar_telas")
                .dGuardMonitorPrincipal = tortaren.Configuracoes("d_guard_monitor_principal")
                .Name = "ControlCFTV1"

                .Dock = DockStyle.Fill
                ' Cameras are loaded before the control is placed on the page and before the page
                ' is added to the tabs.
                .CarregaCameras(dados.d_guard_layout)

            End With
            myyTabPage.Controls.Add(_controlCFTV1)

            ' SuspendLayout and ResumeLayout wrap the add so that the tab strip lays out once.
            TabControl_areas.SuspendLayout()
            TabControl_areas.TabPages.Add(myyTabPage)
            TabControl_areas.ResumeLayout()
        End If

    End Sub


    ''' <summary>
    ''' Opens a single RTSP camera popup. Like the other launchers below, it returns False (Nothing
    ''' converts to False) when the description is Nothing or empty, because a VB string compared
    ''' with Nothing also matches "".
    ''' </summary>
    Private Function Inicia_popup_RMTP(_camera As Modelos.CameraItem) As Boolean
        If _camera.descricao = Nothing Then Return Nothing

        ' Executables are looked up in the Imagens folder of the current working directory. If the
        ' program runs from another working directory, the module appears missing and the message
        ' box is shown.
        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\popupViewRMTP.exe") Then
            ' Spaces become underscores so that the title stays one token in the space-separated
            ' argument string.
            Dim titulo As String = _camera.descricao.Replace(" ", "_")

            Dim _process As String = "popupViewRMTP"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            ' A new instance starts only when zero or one process with this name is running, so
            ' this launch can raise the count to two at most. With two or more running, nothing is
            ' started.
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\popupViewRMTP.exe"
                ' Convert.ToInt32 writes each Boolean flag as 1 or 0. Cloud cameras get seven
                ' positional arguments: URI, title, 1, serial, dynamic-port flag, RTSP port and
                ' id_dvr. Other cameras get three: URI, title and 0.
                If _camera.Cloud_Intelbras Then
                    myProcess.StartInfo.Arguments = _camera.rtsp_uri & " " & titulo & " " & Convert.ToInt32(_camera.Cloud_Intelbras) & " " & _camera.p2p_deviceSerial & " " & Convert.ToInt32(_camera.Cloud_Intelbras_porta_dinamica) & " " & _camera.porta_rtsp & " " & _camera.id_dvr
                Else
                    myProcess.StartInfo.Arguments = _camera.rtsp_uri & " " & titulo & " " & 0
                End If
                myProcess.Start()
                ' The 250 ms pause gives a newly started process time to appear before the name
                ' lookup below decides the return value.
                Threading.Thread.Sleep(250)
            End If
            ' True means some process with this name is running, whether it was started now or
            ' earlier.
            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens a TCP camera popup whose executable is chosen by id_fabricante 1, 2 or 3. Any other
    ''' value leaves the name empty, so the existence check looks for "\Imagens\.exe" and the
    ''' missing-module message appears.
    ''' </summary>
    Private Function Inicia_popup_TCP(_camera As Modelos.CameraItem) As Boolean
        Dim _process As String = ""

        If _camera.id_fabricante = 1 Then
            _process = "popupViewTCPJFL"
        ElseIf _camera.id_fabricante = 2 Then
            _process = "popupViewTCPIntelbras"
        ElseIf _camera.id_fabricante = 3 Then
            _process = "popupViewTCP"
        End If

        If _camera.descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\" & _process & ".exe") Then
            Dim titulo As String = _camera.descricao.Replace(" ", "_")
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\" & _process & ".exe"
                ' Ten positional arguments in fixed order: id_fabricante, host, porta_dados,
                ' usuario, senha, channel, title, qualidade, the cloud flag as 0 or 1, and
                ' p2p_deviceSerial. A field containing a space would shift every later position.
                myProcess.StartInfo.Arguments = _camera.id_fabricante & " " & _camera.host & " " & _camera.porta_dados & " " & _camera.usuario & " " & _camera.senha & " " & _camera.channel & " " & titulo & " " & _camera.qualidade & " " & Convert.ToInt32(_camera.Cloud_Intelbras) & " " & _camera.p2p_deviceSerial
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens the web viewer popup, passing server host, mode, URL and title, under the same launch
    ''' rules as Inicia_popup_RMTP.
    ''' </summary>
    Private Function Inicia_popup_web(descricao As String, url As String, modo As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\popupViewWeb.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "popupViewWeb"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\popupViewWeb.exe"
                ' Only the title has its spaces replaced, while mode and URL are passed exactly as
                ' given.
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & modo & " " & url & " " & titulo
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If


            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

#Region "TCP SDK"


    ''' <summary>
    ''' Opens the device-and-channel viewer, passing server host, device id, channel and title in
    ''' that order.
    ''' </summary>
    Private Function Inicia_popup_sdk(descricao As String, id_device As String, channel As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\popupViewp2p.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "popupViewp2p"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\popupViewp2p.exe"
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & id_device & " " & channel & " " & titulo
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same as Inicia_popup_sdk, but it runs the access-viewer executable popupAcessoViewp2p.
    ''' </summary>
    Private Function Inicia_popup_AcessoPortaria_sdk(descricao As String, id_device As String, channel As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\popupAcessoViewp2p.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "popupAcessoViewp2p"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\popupAcessoViewp2p.exe"
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & id_device & " " & channel & " " & titulo
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function
#End Region

#Region "SDK Lib BR"

    ''' <summary>
    ''' Same argument layout as Inicia_popup_AcessoPortaria_sdk, but it launches
    ''' popupAcessoViewISAPI.
    ''' </summary>
    Private Function Inicia_popup_AcessoPortaria_TCP(descricao As String, id_device As String, channel As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\popupAcessoViewISAPI.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "popupAcessoViewISAPI"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\popupAcessoViewISAPI.exe"
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & id_device & " " & channel & " " & titulo
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' Public recording-playback launcher. It adds _play_evento and _alarmStart after the title,
    ''' for six arguments in total.
    ''' </summary>
    Public Function Inicia_popup_rec_sdk(descricao As String, idDevice As String, channel As String, _play_evento As String, _alarmStart As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\ViewRecord.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "ViewRecord"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\ViewRecord.exe"
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & idDevice & " " & channel & " " & titulo & " " & _play_evento & " " & _alarmStart
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function


    ''' <summary>
    ''' Recording playback for directly connected cameras. It picks the executable by id_fabricante
    ''' like Inicia_popup_TCP and passes the same ten arguments, so unknown manufacturer ids also
    ''' lead to the missing-module message.
    ''' </summary>
    Private Function Inicia_popup_REC(_camera As Modelos.CameraItem) As Boolean
        Dim _process As String = ""

        If _camera.id_fabricante = 1 Then
            _process = "ViewRecordTCPJFL"
        ElseIf _camera.id_fabricante = 2 Then
            _process = "ViewRecordTCPIntelbras"
        ElseIf _camera.id_fabricante = 3 Then
            _process = "ViewRecordTCPHikvision"
        End If

        If _camera.descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\" & _process & ".exe") Then
            Dim titulo As String = _camera.descricao.Replace(" ", "_")
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\" & _process & ".exe"
                myProcess.StartInfo.Arguments = _camera.id_fabricante & " " & _camera.host & " " & _camera.porta_dados & " " & _camera.usuario & " " & _camera.senha & " " & _camera.channel & " " & titulo & " " & _camera.qualidade & " " & Convert.ToInt32(_camera.Cloud_Intelbras) & " " & _camera.p2p_deviceSerial
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

#Region "Ezcloud"
    ''' <summary>
    ''' Opens the cloud-stream viewer, with Stream_Fluxo as the fifth argument after host, device,
    ''' channel and title. Here the title is built before the file check.
    ''' </summary>
    Private Function Inicia_popup_Ezcloud(descricao As String, id_device As String, channel As String, Stream_Fluxo As String) As Boolean
        If descricao = Nothing Then Return Nothing

        Dim titulo As String = descricao.Replace(" ", "_")
        Dim _process As String = "popupViewEzcloud"
        Dim popup_Exe As String = "popupViewEzcloud.exe"

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\" & popup_Exe) Then
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\" & popup_Exe
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & id_device & " " & channel & " " & titulo & " " & Stream_Fluxo
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If
            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Cloud-recording counterpart of Inicia_popup_rec_sdk. It takes the same six arguments and
    ''' launches ViewRecordEZ.
    ''' </summary>
    Private Function Inicia_popup_rec_sdk_ezcloud(descricao As String, idDevice As String, channel As String, _play_evento As String, _alarmStart As String) As Boolean
        If descricao = Nothing Then Return Nothing

        If My.Computer.FileSystem.FileExists(Environment.CurrentDirectory + "\Imagens\ViewRecordEZ.exe") Then
            Dim titulo As String = descricao.Replace(" ", "_")
            Dim _process As String = "ViewRecordEZ"
            Dim farray() As Process = Process.GetProcessesByName(_process)
            If farray.Length = 0 Or farray.Length = 1 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\Imagens\ViewRecordEZ.exe"
                myProcess.StartInfo.Arguments = tortaren.host_servidor & " " & idDevice & " " & channel & " " & titulo & " " & _play_evento & " " & _alarmStart
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If

            Return Process.GetProcessesByName(_process).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If
    End Function
#End Region
#End Region

#Region "Processos imagens"


    ''' <summary>
    ''' Ensures the mosaic viewer runs. The default executable is mosaicop2p, and only WD without EZ
    ''' switches to mosaicoWD. Unlike the popups, it starts a process only when none with that name
    ''' is running.
    ''' </summary>
    Private Function Inicia_Mosaico(WD As Boolean, EZ As Boolean) As Boolean
        Dim processoMosaico As String = Environment.CurrentDirectory + "\Imagens\mosaicop2p.exe"
        Dim mosaico As String = "mosaicop2p"

        If WD And Not EZ Then
            processoMosaico = Environment.CurrentDirectory + "\Imagens\mosaicoWD.exe"
            mosaico = "mosaicoWD"
        End If
        If My.Computer.FileSystem.FileExists(processoMosaico) Then
            ' The log line goes through Me.Invoke to the form's thread.
            Me.Invoke(New log_sistema(AddressOf mostra_log), {"Iniciando visualização de imagens..."})
            Dim farray() As Process = Process.GetProcessesByName(mosaico)
            If farray.Length = 0 Then
                Dim myProcess As New Process
                myProcess.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\Imagens\"
                myProcess.StartInfo.FileName = processoMosaico
                ' The mosaic receives only the server host on its command line. Cameras are sent
                ' afterwards as JSON written by GravaBufferMemoria.
                myProcess.StartInfo.Arguments = tortaren.host_servidor
                myProcess.Start()
                Threading.Thread.Sleep(250)
            End If
            Return Process.GetProcessesByName(mosaico).Any
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
            Return False
        End If

    End Function
#End Region

#Region "Imagens cmd"
    ''' <summary>
    ''' Tells the running mosaic to stop by writing a Stop command into the shared buffer.
    ''' </summary>
    Private Sub Stop_cameras(WD As Boolean)
        Dim mosaico As String = "mosaicop2p"

        If WD Then mosaico = "mosaicoWD"

        ' The Stop command is written only when a process named "mosaicop2p", or "mosaicoWD" when WD
        ' is set, is running. It carries mosaic 0, an empty client and an empty camera list.
        If Process.GetProcessesByName(mosaico).Any Then

            Dim comand_play As New Comando
            comand_play.mosaico = 0
            comand_play.cliente = ""
            comand_play.funcao = "Stop"
            comand_play.cameras = New List(Of Modelos.CameraItem)

            Dim comand_play_json As String = JsonConvert.SerializeObject(comand_play)

            ' Write errors are logged through Log_atividades under the "Play Camera" label and are
            ' not passed on to the caller.
            Try
                GravaBufferMemoria(comand_play_json)

            Catch ex As Exception
                Me.Invoke(New log_sistema(AddressOf Log_atividades), {"Play Camera:" & Environment.NewLine & "ERRO:" & ex.Message})
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Plays one camera in the mosaic. WD is set when the camera is TCP only (not p2p, not Ezcloud)
    ''' and id_fabricante is 1. EZ is set when it is TCP or p2p, uses Ezcloud, and id_fabricante is
    ''' not 1. For example, tcp=True, p2p=False, Ezcloud=False and id_fabricante=1 give WD=True, so
    ''' mosaicoWD is used, while EZ cases and all other cameras use mosaicop2p.
    ''' </summary>
    Private Sub Play_Camera(cliente As String, _camera As Modelos.CameraItem)
        Dim WD As Boolean = False
        Dim EZ As Boolean = False

        If _camera.tcp And Not _camera.p2p And Not _camera.Ezcloud And _camera.id_fabricante = 1 Then
            WD = True
        ElseIf (_camera.tcp Or _camera.p2p) And _camera.Ezcloud And Not _camera.id_fabricante = 1 Then
            EZ = True
        End If

        ' The command is written only if a mosaic process is running after Inicia_Mosaico returns,
        ' and otherwise nothing is sent.
        If Inicia_Mosaico(WD, EZ) Then
            Dim comand_play As New Comando
            comand_play.mosaico = 0
            comand_play.plataforma = _camera.p2p_plataforma
            comand_play.cliente = cliente
            comand_play.funcao = "play"
            ' The command carries exactly one camera, mosaic 0, the camera's p2p_plataforma and
            ' the given client, and it is serialized with Json.NET.
            comand_play.cameras = New List(Of Modelos.CameraItem)
            comand_play.cameras.Add(_camera)

            Dim comand_play_json As String = JsonConvert.SerializeObject(comand_play)

            Try
                GravaBufferMemoria(comand_play_json)

            Catch ex As Exception
                Me.Invoke(New log_sistema(AddressOf Log_atividades), {"Play Camera:" & Environment.NewLine & "ERRO:" & ex.Message})
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Holds the map handle for the form's lifetime. It is created on the first write and then
    ''' reused, and holding it keeps the named map open for other processes that open the same name.
    ''' </summary>
    Private _mmfBuffer As MemoryMappedFile

    ''' <summary>
    ''' Writes a UTF-8 message into the shared map: a 16-bit length at byte offset 54, followed by
    ''' the bytes from offset 56. Bytes before offset 54 are never touched here. Each write
    ''' overwrites the previous message in place, and a shorter message leaves older bytes after its
    ''' end, so only the length field marks where the current message stops.
    ''' </summary>
    Private Sub GravaBufferMemoria(mensagen As String)

        Try
            Dim data() As Byte = System.Text.Encoding.UTF8.GetBytes(mensagen)

            ' CreateOrOpen attaches to an existing map of that name or creates a new one of 50000
            ' bytes.
            If _mmfBuffer Is Nothing Then _mmfBuffer = MemoryMappedFile.CreateOrOpen("tortarenMapFile", 50000)
            Using mma As MemoryMappedViewAccessor = _mmfBuffer.CreateViewAccessor()
                ' CUShort throws OverflowException for more than 65535 bytes, and a payload that
                ' does not fit in the view throws as well. Both cases end in the Catch below,
                ' where they are logged and not rethrown.
                mma.Write(54, CUShort(data.Length))
                mma.WriteArray(56, data, 0, data.Length)
            End Using

        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf Log_atividades), {"Grava Buffer Memoria:" & Environment.NewLine & "ERRO:" & ex.Message})
        End Try

    End Sub


#Region "Imagens"

    ''' <summary>
    ''' Reports whether the mosaic for this flag combination is running: WD alone checks
    ''' "mosaicoWD", EZ alone checks "mosaicoEZ", and both or neither check "mosaico". Only the
    ''' process name is used, and nothing is started.
    ''' </summary>
    Private Function Testa_processo_Mosaico(WD As Boolean, EZ As Boolean) As Boolean
        Dim processoMosaico As String = Environment.CurrentDirectory + "\Imagens\mosaico.exe"
        Dim mosaico As String = "mosaico"

        If WD And Not EZ Then
            processoMosaico = Environment.CurrentDirectory + "\Imagens\mosaicoWD.exe"
            mosaico = "mosaicoWD"
        ElseIf Not WD And EZ Then
            processoMosaico = Environment.CurrentDirectory + "\Imagens\mosaicoEZ.exe"
            mosaico = "mosaicoEZ"
        End If

        Return Process.GetProcessesByName(mosaico).Any

    End Function


#End Region
#End Region

End Class
