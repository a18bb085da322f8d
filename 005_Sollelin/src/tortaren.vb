' Starts the desktop station and holds process-wide shared state, along with local logging and
' alert helpers. Main sets the working directory and refuses a second instance. It then checks for
' the WebView2 runtime and for write access to the install folder. After that it shows the server
' selection and login dialogs modally before running the MDI main form. Other classes read the
' shared fields; the click-to-call code, for example, builds its dialing URL from
' host_servidor_http and UserConfig.telefonia_numero_ramal. The log helpers append to a daily text
' file before or alongside showing their dialogs.
Imports Sollelin.Modelos

Public Class tortaren
    Public Shared Configuracoes As DataRow
    Public Shared UserConfig As Modelos.SessaoLogin.perfil_Usuario_
    Public Shared Token_Sessao As String
    Public Shared IP_servidor As String
    Public Shared host_servidor As String
    Public Shared host_servidor_http As String
    Public Shared api_usuario As String
    Public Shared api_senha As String
    Public Shared imagens_telas As List(Of Modelos._v3.imagens_hls_tela) = Nothing
    Public Shared release_atualizacao As Integer = 0
    Public Shared API_compativel As Integer = 3001
    Public Shared navegador_nativo As Boolean
    Public Shared login_automatico As Boolean
    Public Shared login_usuario As String
    Public Shared login_senha As String
    ''' <summary>
    ''' Directory.CreateDirectory does nothing when the folder already exists and creates any
    ''' missing parent folders, so repeated calls don't fail.
    ''' </summary>
    Public Shared Sub CriarPasta(ByVal GeckoDirectory As String, ByVal ProfileDirectory As String)
        ' Garanta que o diretório existe, se não, crie-o
        IO.Directory.CreateDirectory(ProfileDirectory)
    End Sub


    ''' <summary>
    ''' Icons passed to Form_alerta.Set_Icone. Members take implicit values from 0 in declaration
    ''' order, so inserting or reordering members changes the numbers of those that follow.
    ''' </summary>
    Public Enum _Icones
        alerta_central
        bt_buscar
        cftv
        falhas
        falha_camera
        formulario_
        gif_nota_estadia
        git_nota_viajando
        programador
        sistema
        senha_
        alerta_erro
        bt_login
        retorno_chave

    End Enum
    ''' <summary>
    ''' Has the same shape as Log_desconexao, so that routine fits wherever a title-and-description
    ''' logger is expected.
    ''' </summary>
    Public Delegate Sub _Log_atividades(titulo As String, descricao As String)

    Public Overloads Shared Sub Main()
        On Error GoTo erro_show
        ' The viewers (Imagens), programmers and helpers are started from the working directory, which a
        ' start from another folder would leave elsewhere.
        Environment.CurrentDirectory = My.Application.Info.DirectoryPath
        Application.EnableVisualStyles()
        Application.DoEvents()

        ' The running process counts itself, so more than one process with this assembly name
        ' means another instance is open, and this one stops.
        If Process.GetProcessesByName(My.Application.Info.AssemblyName).Length > 1 Then
            MessageBox.Show("A aplicação já está a ser executada!")
            End
        End If

        release_atualizacao = My.Application.Info.Version.ToString.Replace(".", "")

        Dim Form_seleciona_servidor1 As New Form_seleciona_servidor
        Form_seleciona_servidor1.MDI_ = MDI
        ' Chek_WebViewRunTime only returns here when the runtime is found, because otherwise it
        ' exits the process. Declining the permission prompt below lets startup continue without
        ' the folder being configured.
        If Chek_WebViewRunTime() = True Then
            If IsDirectoryWritable(My.Application.Info.DirectoryPath, False) = False Then
                If MsgBox("O TORTAREN precisa de permissão para ler e gravar arquivos na pasta de instalação da estação, para garantir e permitir o perfeito funcionamento das funções de imagens." & Environment.NewLine & "Precisamos da sua permissão para configurar a pasta!" & Environment.NewLine & "Permitir ?", vbYesNo + vbQuestion, "Estação do TORTAREN - Permissões") = MsgBoxResult.Yes Then
                    ' The helper is launched and this process exits immediately instead of going
                    ' on with startup.
                    Process.Start(My.Application.Info.DirectoryPath & "\" & "SerPermissionFolder.exe")
                    Environment.Exit(0)
                Else

                End If
            End If
        End If
        Form_seleciona_servidor1.add_log_("Versão do Windows: " & Environment.OSVersion.Version.ToString)
        ' The login dialog is only offered when the server dialog returns OK.
        If Form_seleciona_servidor1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Form_login1 As New Form_login
            Form_login1.MDI_ = MDI
            ' These fields are read after the server dialog has closed, so any value set during
            ' that dialog takes effect when the login form is prefilled.
            If login_automatico = True Then
                Form_login1.UsernameTextBox.Text = login_usuario
                Form_login1.PasswordTextBox.Text = login_senha
            End If
            If Form_login1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Application.Run blocks until the main MDI form closes; the dialogs below are
                ' disposed only after that.
                Application.Run(New MDI)

            Else

            End If
            Form_login1.Dispose()
            Form_seleciona_servidor1.Dispose()
        End If
        Exit Sub
' Any error in Main ends up here. Form_erro is shown modally and Main returns once it closes.
erro_show:
        ' The server dialog is still Nothing if the error happened before it was created, hence
        ' the check before logging to it.
        If Form_seleciona_servidor1 IsNot Nothing Then Form_seleciona_servidor1.add_log_(Err.Source.ToString & Environment.NewLine & Err.Description)

        Dim frm_erro As New Form_erro
        frm_erro.lbl_mensagem.Text = Err.Source.ToString & Environment.NewLine & Err.Description
        frm_erro.ShowDialog()

        Err.Clear()
    End Sub
    ''' <summary>
    ''' GetAvailableBrowserVersionString throws when no WebView2 runtime is installed. The catch
    ''' then offers the installer, and either answer terminates the process.
    ''' </summary>
    Public Shared Function Chek_WebViewRunTime() As Boolean

        Try
            Dim availableBrowserVersionString As String = Microsoft.Web.WebView2.Core.CoreWebView2Environment.GetAvailableBrowserVersionString(Nothing)
            Return True
        Catch ex As Exception
            If MessageBox.Show("O TORTAREN, utiliza o componente WebView2 da Microsoft, para continuar será necessário instalar a versão mais recentes disponível ." & Environment.NewLine & "Só será possível acessar conexões P2P depois de instalar o componente!" & Environment.NewLine & "Instalar agora? ", "WebView2 Ausente", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Process.Start(My.Application.Info.DirectoryPath & "\" & "MicrosoftEdgeWebview2Setup.exe")
                Environment.Exit(0)
            Else
                Environment.Exit(0)
            End If
            Return False
        End Try
    End Function
    Public Shared Function IsDirectoryWritable(ByVal dirPath As String, Optional ByVal throwIfFails As Boolean = False) As Boolean
        Try
            ' Creating a randomly named file proves write access, and DeleteOnClose removes it
            ' when the Using block disposes the stream. Any failure counts as not writable unless
            ' throwIfFails rethrows it.
            Using fs = IO.File.Create(IO.Path.Combine(dirPath, IO.Path.GetRandomFileName()), 1, IO.FileOptions.DeleteOnClose)
            End Using
            Return True
        Catch
            If throwIfFails Then
                Throw
            Else
                Return False
            End If
        End Try
    End Function
    Public Shared Sub log_local(entrada As String)

        Dim pastaArquivo As String = "C:\TORTAREN\Estação\logs\"
        If IO.Directory.Exists(pastaArquivo) = False Then
            IO.Directory.CreateDirectory(pastaArquivo)
        End If
        ' There is one file per day, and the name has no zero padding, so day 5 of month 3 gives
        ' log_5-3-<year>.txt.
        Dim filePath As String = pastaArquivo & "log_" & Date.Now.Date.Day & "-" & Date.Now.Date.Month & "-" & Date.Now.Date.Year & ".txt"

        ' A new file starts with a header line, while an existing one is opened with append set to
        ' True so earlier entries remain.
        If Not IO.File.Exists(filePath) Then
            ' Cria um arquivo de texto
            Using writer As IO.StreamWriter = New IO.StreamWriter(filePath)
                writer.WriteLine("Log Atividade Estação Monitoramento TORTAREN")
                writer.WriteLine(Date.Now & " - " & entrada)
            End Using
        Else
            ' Abre um arquivo para gravação e adiciona outra linha de texto
            Using writer As IO.StreamWriter = New IO.StreamWriter(filePath, True)

                writer.WriteLine(Date.Now & " - " & entrada)
            End Using
        End If

    End Sub
    Public Shared Sub log_remoto(entrada As String)

    End Sub
    ''' <summary>
    ''' The text goes to the local log first, then the call blocks on the connection error dialog
    ''' tied to the given MDI form.
    ''' </summary>
    Public Shared Sub Log_atividades_conexao(_MDI As MDI, descricao As String)
        Dim Form_erro_conexao As New Form_erro_conexao
        Form_erro_conexao.MDI1 = _MDI
        log_local(descricao)
        Form_erro_conexao.lbl_mensagem.Text = descricao
        Form_erro_conexao.ShowDialog()
    End Sub
    Public Shared Sub Log_desconexao(titulo As String, descricao As String)

        Dim Form_alerta1 As New Form_alerta
        Form_alerta1.Set_Icone(tortaren._Icones.bt_login)
        log_local(descricao)
        Form_alerta1.lbl_titulo.Text = titulo
        Form_alerta1.lbl_mensagem.Text = descricao
        ' Cancel on the alert terminates the whole application; any other result returns to the
        ' caller.
        If Form_alerta1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Environment.Exit(0)
        End If
    End Sub

    Public Shared Sub Log_atividades(descricao As String)
        Try
            ' The error form is shown non-modally and only when the erros_na_tela setting is on,
            ' while the local log is written in either case.
            If My.Settings.erros_na_tela = True Then
                Dim frm_erro As New Form_erro
                ' A description containing 500 gets a server-failure line prepended, and that
                ' prefixed text is also what goes to the log.
                If descricao.Contains("500") Then
                    descricao = "O Servidor não consegiu processar uma solicitação!" & Environment.NewLine & descricao
                End If

                frm_erro.lbl_mensagem.Text = descricao
                frm_erro.Show()
            End If
            log_local(descricao)
        Catch ex As Exception
            ' If showing or logging fails, the exception is shown in a message box and logged
            ' together with the description.
            MsgBox(ex.Message, vbExclamation, "Falha ao tratar Exceção")

            log_local("Exceção: " & ex.Message & " Original: " & descricao)
        End Try

    End Sub

End Class
