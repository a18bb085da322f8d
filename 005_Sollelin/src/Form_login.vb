Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Public Class Form_login

    Public MDI_ As MDI
    ''' <summary>
    ''' Set by the main window when the operator switches user.
    ''' </summary>
    Public logof_ As Boolean

    ''' <summary>
    ''' The steps run in a fixed order: validate, authenticate, load the station configuration,
    ''' publish the session in tortaren, optionally load the image screens, then close with OK. Any
    ''' failure before publishing returns with the dialog still open.
    ''' </summary>
    Private Async Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click

        ' Only empty strings are refused here; anything else goes to the server to judge.
        If UsernameTextBox.Text = "" Or PasswordTextBox.Text = "" Then
            MsgBox("Digite um usuario e uma senha válidos!")
            Exit Sub
        End If

        ' Disabled while the calls run, so a double click cannot start a second login.
        bt_ok.Enabled = False
        lbl_log.Text = "Autenticando..."

        Dim sessao As Modelos.SessaoLogin = Await Login(UsernameTextBox.Text, PasswordTextBox.Text)
        ' A session counts only with code 200 and at least one profile, and only the first profile
        ' is used below.
        If sessao.codigo <> 200 OrElse sessao.perfil_usuario Is Nothing OrElse sessao.perfil_usuario.Count = 0 Then
            ' Wrong user or password: the server's message is shown and the dialog stays open.
            lbl_log.Text = sessao.mensagem
            bt_ok.Enabled = True
            Exit Sub
        End If

        Dim configuracoes As DataTable = Await ConsultaConfiguracoes()
        bt_ok.Enabled = True
        ' ConsultaConfiguracoes has already written the reason in lbl_log. Returning here leaves
        ' the tortaren session untouched, so the operator can simply try again.
        If configuracoes.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Nothing is published until both the login and the configuration have succeeded, so a
        ' failed attempt never leaves half a session.
        tortaren.Token_Sessao = sessao.Token
        tortaren.UserConfig = sessao.perfil_usuario(0)
        tortaren.Configuracoes = configuracoes.Rows(0)

        ' The screens of TORTAREN Imagens, listed in the camera menus when the module is on.
        If CBool(tortaren.Configuracoes("imagens_ativo")) Then
            Dim telas As Modelos._v3._resposta_telas = Await ConsultaTelas()
            ' A failure here does not stop the login; imagens_telas just keeps its previous value.
            If telas.codigo = 200 Then
                tortaren.imagens_telas = telas.dados
            End If
        End If

        ' Setting DialogResult closes the dialog when it was shown modally, handing control back
        ' to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Any exception, including an HTTP error status raised as a WebException, becomes a
    ''' SessaoLogin with code 501 and the reason. bt_ok_Click then shows that reason as the server's
    ''' message.
    ''' </summary>
    Private Async Function Login(usuario As String, senha As String) As Task(Of Modelos.SessaoLogin)
        Try
            ' origem is 0, and the machine name goes as both device_name and device_host.
            Dim parametros As New Modelos.parametros_login With {.usuario = usuario, .senha = senha, .origem = 0, .device_name = Environment.MachineName, .device_host = Environment.MachineName}
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(parametros))

            Dim httpRequest_ As WebRequest = WebRequest.Create("http://" + host_servidor + "/api/v3/login/")
            httpRequest_.Method = "POST"
            httpRequest_.ContentLength = byteArray.Length
            httpRequest_.ContentType = "application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes(api_usuario & ":" & api_senha))
            Using dataStream As Stream = httpRequest_.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Dim reader As New StreamReader(httpRequest_.GetResponse().GetResponseStream)
            Dim resposta As String = Await reader.ReadToEndAsync()

            Return JsonConvert.DeserializeObject(Of Modelos.SessaoLogin)(resposta)

        Catch ex As Exception
            Dim _sessao As New Modelos.SessaoLogin
            _sessao.codigo = 501
            _sessao.mensagem = "Falha ao conectar no servidor: " & ex.Message
            Return _sessao
        End Try
    End Function

    ''' <summary>
    ''' The station's configuration: a raw array with one row, read into a DataTable the way
    ''' Form_ocorrencia_espera reads its tables.
    ''' </summary>
    Private Async Function ConsultaConfiguracoes() As Task(Of DataTable)
        Try
            Dim httpRequest_ As HttpWebRequest = CType(WebRequest.Create("http://" + host_servidor + "/api/v3/estacao/configuracoes/"), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes(api_usuario & ":" & api_senha))

            Dim reader As New StreamReader(httpRequest_.GetResponse().GetResponseStream)
            Dim resposta As String = Await reader.ReadToEndAsync()

            ' A body of "401", or of three characters or fewer, is taken as no configuration.
            ' Otherwise the raw array is wrapped in an object, so [{"imagens_ativo":1}] becomes
            ' {"Dados": [{"imagens_ativo":1}]}. The DataSet deserializer reads that as a table
            ' named Dados with one row per element.
            If resposta <> "401" And resposta.Length > 3 Then
                resposta = "{""Dados"": " & resposta & "}"
                Dim ds_resposta As DataSet = JsonConvert.DeserializeObject(Of DataSet)(resposta)
                Return ds_resposta.Tables("Dados")
            End If
            ' The reason goes to lbl_log here, so the caller only has to check for an empty table.
            lbl_log.Text = "O servidor não enviou as configurações da estação!"
            Return New DataTable
        Catch ex As Exception
            lbl_log.Text = "Configurações da estação: " & ex.Message
            Return New DataTable
        End Try
    End Function

    Private Async Function ConsultaTelas() As Task(Of Modelos._v3._resposta_telas)
        Try
            Dim httpRequest_ As HttpWebRequest = CType(WebRequest.Create("http://" + host_servidor + "/api/v3/imagens/telas/"), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes(api_usuario & ":" & api_senha))

            Dim reader As New StreamReader(httpRequest_.GetResponse().GetResponseStream)
            Dim resposta As String = Await reader.ReadToEndAsync()

            Return JsonConvert.DeserializeObject(Of Modelos._v3._resposta_telas)(resposta)
        Catch ex As Exception
            lbl_log.Text = "Telas TORTAREN Imagens: " & ex.Message
            ' Code 501 makes bt_ok_Click skip the assignment of imagens_telas.
            Return New Modelos._v3._resposta_telas With {.codigo = 501, .mensagem = ex.Message}
        End Try
    End Function

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Form_login_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The flag only changes the title; the login steps stay the same.
        If logof_ Then
            Me.Text = "TORTAREN - Troca de usuário"
        End If
    End Sub

    Private Sub Form_login_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim layout_tema As New Tema_layout
            layout_tema.AplayThemeControl(Me)
        End If
    End Sub

End Class
