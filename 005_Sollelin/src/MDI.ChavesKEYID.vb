Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Web.WebView2
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Text
Imports System.Resources
Imports System.Media

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serializes the movement model to JSON, sends it with PUT to /api/v3/chaves/ on host_servidor
    ''' and deserializes the reply into a Modelos.resposta. Any exception on the way (connection
    ''' failure, an HTTP error status, unparsable JSON) is turned into a resposta with codigo 501
    ''' and the exception text, so callers read codigo instead of catching.
    ''' </summary>
    Private Async Function RegistraRetornoChaves(_parametros As Modelos.MovimentacoesChaves) As Task(Of Modelos.resposta)

        Try

            Dim url As String = "http://" & host_servidor & "/api/v3/chaves/"
            ' The body is encoded before the request is built so that ContentLength can be the
            ' exact byte count; an accented character takes two UTF-8 bytes, so the length can
            ' exceed the string length.
            Dim postData As Byte() = System.Text.Encoding.UTF8.GetBytes(Newtonsoft.Json.JsonConvert.SerializeObject(_parametros))
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)


            request.Method = "PUT"
            ' ContentLength has to be set before GetRequestStream is called, and the bytes written
            ' below must match it exactly.
            request.ContentLength = postData.Length
            request.ContentType = "application/json"
            request.Headers.Item("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))

            Using stream = request.GetRequestStream()
                stream.Write(postData, 0, postData.Length)
                stream.Close()
            End Using

            ' GetResponse raises a WebException for non-success status codes, which the Catch
            ' below turns into the 501 reply.
            Dim response As System.Net.WebResponse = request.GetResponse()
            Dim leitor As String = ""

            Dim receiveStream As StreamReader = Nothing
            receiveStream = New StreamReader(response.GetResponseStream())

            leitor = Await receiveStream.ReadToEndAsync()
            response.Close()

            Return JsonConvert.DeserializeObject(Of Modelos.resposta)(leitor)

        Catch ex As Exception
            Dim retorno As New Modelos.resposta
            retorno.codigo = 501
            retorno.mensagem = ex.Message
            Return retorno

        End Try

    End Function

    ''' <summary>
    ''' Asks the server for the client's KEY-ID devices and returns them as a DataTable. A short
    ''' body (for example "[]", 2 characters) or the literal "401" gives an empty table, and so does
    ''' any exception, after it is logged. Callers can therefore always pass the result straight to
    ''' ControlKEYID.Carregar.
    ''' </summary>
    Private Async Function ConsultaKEYID(id_cliente As Integer, usuario As String, senha As String) As Task(Of DataTable)

        Try

            ' User and password are URL-encoded so that characters such as & or = inside them
            ' cannot split the query string; id_cliente is an Integer and needs no encoding.
            Dim urlBase As String = "http://" & host_servidor & "/API/keyid/?id_cliente=" & id_cliente & "&usuario=" & Net.WebUtility.UrlEncode(usuario) & "&senha=" & Net.WebUtility.UrlEncode(senha)
            Dim request As System.Net.HttpWebRequest = Nothing
            Dim response As Net.HttpWebResponse = Nothing
            Dim uri As New Uri(urlBase)
            Dim writer As System.IO.Stream = Nothing

            request = System.Net.WebRequest.Create(uri)

            request.Method = "Get"
            request.ContentType = "Application/json"
            request.Headers.Item("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))
            response = request.GetResponse()

            Dim receiveStream As StreamReader
            receiveStream = New StreamReader(response.GetResponseStream())

            Dim stTexto As String

            stTexto = Await receiveStream.ReadToEndAsync()
            response.Close()


            ' Bodies of 3 characters or fewer are treated as having no devices, and "401" is also
            ' caught by the length test.
            If stTexto.Length > 3 And stTexto.ToString <> "401" Then


                ' Json.NET's DataSet converter expects an object whose property names are table
                ' names and whose values are row arrays, so the bare array is wrapped under
                ' "Dispositivos", the table name read back below; Json.NET accepts the single
                ' quotes.
                stTexto = "{'Dispositivos': " & stTexto & "}"

                Dim dadosApi As DataSet
                dadosApi = JsonConvert.DeserializeObject(Of DataSet)(stTexto)

                Dim dt As DataTable

                dt = dadosApi.Tables("Dispositivos")

                Return dt
            Else

                Return New DataTable

            End If

        Catch ex As Exception
            ' Invoke runs the logging on the form's UI thread, because Log_atividades may open a
            ' Form_erro window.
            Me.Invoke(New log_sistema(AddressOf Log_atividades), "Consulta Dispositivos KEYID:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New DataTable
        End Try


    End Function

    ''' <summary>
    ''' The tab count of TabControl_cadastro serves as state. With 9 tabs the KEY-ID page is taken
    ''' to exist already and its control is reloaded. With 8 tabs the page is created and added.
    ''' With any other count nothing happens. The first test runs before any page is added, so each
    ''' call takes at most one branch.
    ''' </summary>
    Private Async Sub CarregaKEYID(id_cliente As Integer, usuario As String, senha As String)
        If TabControl_cadastro.TabCount = 9 Then
            ' Searching all children is needed because the control lives inside a tab page. Index
            ' 0 assumes the ninth tab is the one holding ControlKEYID1.
            Dim controle_key_id = DirectCast(TabControl_cadastro.Controls.Find("ControlKEYID1", True)(0), ControlKEYID)
            controle_key_id.Carregar(Await ConsultaKEYID(id_cliente, usuario, senha))
        End If

        If TabControl_cadastro.TabCount = 8 Then

            Dim TabPage_key_id As New TabPage
            TabPage_key_id.Text = "KEY-ID"
            TabPage_key_id.Name = "TabPageKEYID"
            TabPage_key_id.Tag = "TabPageKEYID"
            TabPage_key_id.ToolTipText = "Dispositivos do KEY-ID"

            Dim ControlKEYID1 As New ControlKEYID
            ControlKEYID1.Name = "ControlKEYID1"
            ControlKEYID1.Dock = DockStyle.Fill

            ' The control is filled before its page is added, so the tab appears with data already
            ' in it.
            ControlKEYID1.Carregar(Await ConsultaKEYID(id_cliente, usuario, senha))

            TabPage_key_id.Controls.Add(ControlKEYID1)
            ' Handlers are attached only when the control is created; the 9-tab branch reuses the
            ' same control, so reloads add no duplicate handlers.
            AddHandler ControlKEYID1.AbrePorta, AddressOf ControlKEYID1_AbrePorta
            AddHandler ControlKEYID1.BloquearDispositivo, AddressOf ControlKEYID1_BloquearDispositivo
            AddHandler ControlKEYID1.Erro, AddressOf ControlKEYID1_Erro

            TabControl_cadastro.SuspendLayout()
            TabControl_cadastro.TabPages.Add(TabPage_key_id)
            TabControl_cadastro.ResumeLayout()
        End If

    End Sub
    ''' <summary>
    ''' Opens a door on a KEY-ID device, but only when the loaded client allows commands. It sends a
    ''' PUT with an empty JSON body. User, password and device id all travel in the query string. An
    ''' "ack" key in the reply is shown in the status label and reloads the device list. Otherwise
    ''' the "erro" value is shown in an alert panel.
    ''' </summary>
    Private Async Sub ControlKEYID1_AbrePorta(ID_Dispositivo As Integer)

        If DadosCliente_new.cadastro.key_id_envia_comandos Then

            Try
                Dim host_execucao As String = System.Environment.MachineName
                Dim url As String = "http://" & host_servidor & "/API/keyid/?usuario=" & Net.WebUtility.UrlEncode(DadosCliente_new.cadastro.key_id_usuario) & "&senha=" & Net.WebUtility.UrlEncode(DadosCliente_new.cadastro.key_id_senha) & "&id=" & ID_Dispositivo


                Dim postData As String = "{}"
                Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(postData.ToString())
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)


                request.Method = "PUT"
                request.ContentLength = data.Length
                request.ContentType = "application/json"
                request.Headers.Item("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))

                Using stream = request.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                    stream.Close()
                End Using

                Dim response As System.Net.WebResponse = request.GetResponse()
                Dim leitor As String = ""

                Dim receiveStream As StreamReader = Nothing
                receiveStream = New StreamReader(response.GetResponseStream())

                leitor = Await receiveStream.ReadToEndAsync()
                response.Close()

                ' If the reply has neither "ack" nor "erro", reading Item("erro") in the Else
                ' branch throws KeyNotFoundException, which the Catch logs.
                Dim retorno = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Dictionary(Of String, String))(leitor)

                If retorno.ContainsKey("ack") Then

                    lbl_log_status.Text = "Abrir Porta Key-ID: " & retorno.Item("ack")

                    ' The search starts at the form itself, so it finds the control wherever the
                    ' KEY-ID tab sits.
                    Dim ControlKEYID1 = DirectCast(Controls.Find("ControlKEYID1", True)(0), ControlKEYID)

                    ' The reload reads client id and credentials from DadosCliente_new.cadastro,
                    ' so it reflects the client loaded now.
                    ControlKEYID1.Carregar(Await ConsultaKEYID(DadosCliente_new.cadastro.ID, DadosCliente_new.cadastro.key_id_usuario, DadosCliente_new.cadastro.key_id_senha))
                Else
                    Me.Invoke(New mostra_alerta_painel_(AddressOf Log_atividades_alertas), "KEYID", "Abrir Porta Key-ID: " & Environment.NewLine & "ERRO:" & retorno.Item("erro"), tortaren._Icones.sistema, False)
                End If

            Catch ex As Exception
                Me.Invoke(New log_sistema(AddressOf Log_atividades), "Envia Comando API KEY ID - Abre Porta:" & Environment.NewLine & "ERRO:" & ex.Message)
            End Try
        Else
            MsgBox("Este cliente não permite envio de comandos!")

        End If

    End Sub

    ''' <summary>
    ''' Blocks a KEY-ID device. URL, body and reply handling are the same as in
    ''' ControlKEYID1_AbrePorta. Only the HTTP method (POST instead of PUT) tells the server which
    ''' command is meant.
    ''' </summary>
    Private Async Sub ControlKEYID1_BloquearDispositivo(ID_Dispositivo As Integer)

        If DadosCliente_new.cadastro.key_id_envia_comandos Then

            Try
                Dim host_execucao As String = System.Environment.MachineName
                Dim url As String = "http://" & host_servidor & "/API/keyid/?usuario=" & Net.WebUtility.UrlEncode(DadosCliente_new.cadastro.key_id_usuario) & "&senha=" & Net.WebUtility.UrlEncode(DadosCliente_new.cadastro.key_id_senha) & "&id=" & ID_Dispositivo


                Dim postData As String = "{}"
                Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(postData.ToString())
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)


                request.Method = "POST"
                request.ContentLength = data.Length
                request.ContentType = "application/json"
                request.Headers.Item("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))

                Using stream = request.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                    stream.Close()
                End Using

                Dim response As System.Net.WebResponse = request.GetResponse()
                Dim leitor As String = ""

                Dim receiveStream As StreamReader = Nothing
                receiveStream = New StreamReader(response.GetResponseStream())

                leitor = Await receiveStream.ReadToEndAsync()
                response.Close()

                Dim retorno = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Dictionary(Of String, String))(leitor)

                If retorno.ContainsKey("ack") Then

                    ' As with the door command, an "ack" reply refreshes the device grid so the
                    ' new device state is shown.
                    lbl_log_status.Text = "Bloquear Dispositivo Key-ID: " & retorno.Item("ack")

                    Dim ControlKEYID1 = DirectCast(Controls.Find("ControlKEYID1", True)(0), ControlKEYID)

                    ControlKEYID1.Carregar(Await ConsultaKEYID(DadosCliente_new.cadastro.ID, DadosCliente_new.cadastro.key_id_usuario, DadosCliente_new.cadastro.key_id_senha))
                Else
                    Me.Invoke(New mostra_alerta_painel_(AddressOf Log_atividades_alertas), "KEYID", "Bloquear Dispositivo Key-ID:" & Environment.NewLine & "ERRO:" & retorno.Item("erro"), tortaren._Icones.sistema, False)
                End If

            Catch ex As Exception
                Me.Invoke(New log_sistema(AddressOf Log_atividades), "Envia Comando API KEY ID - Abre Porta: " & Environment.NewLine & "ERRO:" & ex.Message)
            End Try
        Else
            MsgBox("Este cliente não permite envio de comandos!")

        End If

    End Sub

End Class
