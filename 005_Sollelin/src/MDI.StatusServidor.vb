' Reports activity and checks server health for the main MDI form over HTTP, talking to the host
' in tortaren.host_servidor with a fixed Basic credential. registra_log posts a JSON log entry and
' returns the server's reply text. ProcessaStatusServidor awaits ConsultaStatusServidor and then
' updates the status label and icon. Failures in either request are caught, written through Invoke
' to the form's log routines, and turned into an empty string or a new status object, so callers
' get a value instead of an exception. The delegate types at the end give Invoke typed signatures
' for running work on the UI thread.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Net
Imports System.Environment
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Mime.MediaTypeNames
Imports Sollelin.Modelos

Partial Public Class MDI
    Inherits Form

    ''' <summary>
    ''' Returns the raw response body, or an empty string after any failure, so the caller cannot
    ''' tell an empty server reply from an error by the result alone.
    ''' </summary>
    Public Async Function registra_log(_idCliente As Integer, _log As String) As Task(Of String)

        Dim json As String
        Dim json_bytes() As Byte

        ' The body is built by hand. Only host and log pass through JsonConvert.ToString, which
        ' adds quotes and escapes, while the ids go in as bare numbers. For _idCliente 15 and log
        ' it's ok the tail becomes "id_cliente":15,"log":"its ok"}.
        json = String.Empty
        json += "{"
        json += """host"":" & JsonConvert.ToString(MachineName) & ","
        json += """tipo"":0,"
        json += """id_usuario"":" & UserConfig.id & ","
        json += """app"":""Ocorrencias"","
        json += """id_cliente"":" & _idCliente & ","
        ' Single quotes are stripped from the text before escaping, so they never reach the
        ' server.
        json += """log"":" & JsonConvert.ToString(_log.Replace("'", ""))

        json += "}"
        json = json & ""

        Try

            Dim enderecoUrl = "http://" & tortaren.host_servidor & "/api/log/"

            ' The length header must be the UTF-8 byte count, not the character count: a log
            ' containing ação is 4 characters but 6 bytes.
            json_bytes = Encoding.UTF8.GetBytes(json.ToString())

            Dim _webRequest As WebRequest = WebRequest.Create(enderecoUrl)
            _webRequest.Method = "POST"

            _webRequest.ContentLength = json_bytes.Length
            _webRequest.ContentType = "application/json"

            ' Basic authentication: the fixed user:password pair is Base64 encoded from its
            ' Encoding.Default bytes and sent on every call.
            _webRequest.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.Default.GetBytes("api:<senha_api>"))
            ' The body must be fully written before GetResponse, which is the call that actually
            ' sends the request.
            Using dataStream As Stream = _webRequest.GetRequestStream
                dataStream.Write(json_bytes, 0, json_bytes.Length)
                dataStream.Close()
            End Using
            ' A non-success HTTP status makes GetResponse throw a WebException, which lands in the
            ' catch below instead of returning a body.
            Dim response As WebResponse = _webRequest.GetResponse()

            Dim reader As StreamReader = Nothing

            reader = New StreamReader(response.GetResponseStream())
            Dim valor As String
            valor = Await reader.ReadToEndAsync
            response.Close()
            Return valor

        Catch ex As Exception
            ' Invoke runs the logger on the UI thread and waits for it to finish. The JSON is
            ' appended so the entry that failed to send is kept in the local log.
            Invoke(New log_sistema(AddressOf Log_atividades), "Registra Log:" & Environment.NewLine & "ERRO:" & ex.Message & Environment.NewLine & json)
            Return String.Empty
        End Try


    End Function

    ''' <summary>
    ''' Status refresh with no result for the caller: after the awaited query, a separate task goes
    ''' back to the UI thread through Invoke to change the controls.
    ''' </summary>
    Private Async Sub ProcessaStatusServidor()

        Dim supervisaoserver As _ServidorStatus
        Dim proc As Task
        ' On its error and short-reply paths ConsultaStatusServidor returns a new _ServidorStatus
        ' rather than Nothing, so the online check below still runs and reads that object's
        ' default value.
        supervisaoserver = Await ConsultaStatusServidor()
        proc = New Task(Sub()


                            ' Icon conectado_2 with Servidor ON-LINE marks a reachable server;
                            ' conectado_1 with Servidor OFF-LINE covers every other result.
                            If supervisaoserver.online Then
                                Invoke(Sub()
                                           lbl_supervisao.Image = My.Resources.conectado_2
                                           ToolStripStatusLabel_servidor.Text = "Servidor ON-LINE"
                                       End Sub)
                            Else
                                Invoke(Sub()
                                           lbl_supervisao.Image = My.Resources.conectado_1
                                           ToolStripStatusLabel_servidor.Text = "Servidor OFF-LINE"
                                       End Sub)
                            End If

                        End Sub)
        proc.Start()
    End Sub

    ''' <summary>
    ''' Queries the supervision endpoint with a GET and turns the JSON reply into a _ServidorStatus.
    ''' Each failure path yields a new, unfilled instance instead.
    ''' </summary>
    Private Async Function ConsultaStatusServidor() As Task(Of _ServidorStatus)


        Dim servidor_status As String
        Dim servidor_server As _ServidorStatus


        Try

            Dim Header As String
            Dim Url As String
            Url = "http://" & tortaren.host_servidor & "/API/SupervisaoServidor/"
            Dim request As System.Net.HttpWebRequest = Nothing
            Dim response As HttpWebResponse = Nothing

            Dim uri As Uri
            'CRIA O OBJETO QUE SERA MANIPUTLADO COMO REQUSIAO DATA DE ACORDO COM O ENDERECO QUE ENCONTRA-SE NA VARIAVEL URL

            uri = New Uri(Url)
            Dim reader As StreamReader
            Dim _stream As Stream = Nothing
            'REALIZA O A REQUESIÇÃO MANIPULANDO OS CABEÇALHOS E PREPARANDO O RECEBIMENTO DA RESPOSTA
            'CASO NÃO RECEBA A RESPOSTA CORRETA NÃO PROSSEGUE
            request = CType(WebRequest.Create(uri), HttpWebRequest)

            request.Method = "Get"
            request.ContentType = "Application/json"
            Header = Convert.ToBase64String(Encoding.Default.GetBytes("api:<senha_api>"))
            request.Headers("Authorization") = "Basic " & Header
            response = CType(request.GetResponse(), HttpWebResponse)

            'INICIA A LEITURA DA RESPOSTA CASO NÃO SEJA ENCONTRADA O PROCESSO E ABORTADO
            reader = New StreamReader(response.GetResponseStream())

            servidor_status = Await reader.ReadToEndAsync
            response.Close()


            ' Replies of three characters or fewer, or exactly 401, count as no data. An empty
            ' body returns a new object; any longer body is deserialized.
            If servidor_status.Length > 3 And servidor_status.ToString <> "401" Then
                servidor_server = CType(JsonConvert.DeserializeObject(Of _ServidorStatus)(servidor_status), _ServidorStatus)
                Return servidor_server
            Else
                Return New _ServidorStatus
            End If


        Catch ex As WebException When ex.Response Is Nothing
            ' No answer from the server (refused, unreachable, timed out): the lost-connection
            ' screen hides this window until Reconectar.
            Invoke(New log_sistema(AddressOf Log_atividades_conexao), "Consulta Status Servidor:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New _ServidorStatus
        Catch ex As Exception
            ' Any other error lands here, including a WebException that does carry a response,
            ' such as an HTTP 401 or 500 status. Those go to the general activity log rather than
            ' the connection log.
            Invoke(New log_sistema(AddressOf Log_atividades), "Consulta Status Servidor:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New _ServidorStatus
        End Try

    End Function

    ''' <summary>
    ''' Delegate types for Control.Invoke: each fixes the parameter list of a method that must run
    ''' on the UI thread, as log_sistema does for the logging calls above.
    ''' </summary>
    Private Delegate Sub AddIntervaloAgenda(id As Integer, lengenda As Integer)
    Private Delegate Sub AdicionaDataRowGrid(dados As DataRow)
    Private Delegate Sub AdicionaDataRowTreeview(dados As DataTable)
    Private Delegate Sub AdicionaDataTableGrid(dados As DataTable)
    Private Delegate Sub AdicionaLinhaGrid(linha As DataGridViewRow)
    Public Delegate Sub AdicionaObjetoEvento(_evento As Modelos._eventos.evento)
    Public Delegate Sub AdicionaObjetoEventos(_evento As List(Of Modelos._eventos.evento))
    Private Delegate Sub CarregaDadosOcorrencias(dados As List(Of Modelos._ocorrencias.ocorrencia))
    Private Delegate Sub CarregaDataRow(dados As DataRow)
    Private Delegate Sub CarregaDataTable(dados As DataTable)
    Private Delegate Sub CarregaDataTable_DataRow(dados As DataTable, p1 As DataRow)
    Private Delegate Sub CarregaObjetoCliente(dados As Modelos._Cliente_novo.Cadastro)
    Private Delegate Sub CarregaObjetoPGM(dados As List(Of Modelos._Cliente_novo.Pgm_))
    Private Delegate Sub CarregaObjetoTelefonesClientes(dados As List(Of Modelos._Cliente_novo.Telefone))
    Private Delegate Sub CarregaObjetoUsuarios(dados As List(Of Modelos._Cliente_novo.Usuario))
    Private Delegate Sub Chama_CarregaPopUpMapa(latitude As String, longitude As String, id As Integer)
    Private Delegate Sub Chamar_ConsultaKEYID(id_cliente As Integer, usuario As String, senha As String)
    Private Delegate Sub ControlSetToolTip(e As Object, legenda As String)
    Private Delegate Sub ControlaEnabled(e As Object, Enabled As Boolean)
    Private Delegate Sub _CarregaCFTV(_IDCliente As Integer, expandir As Boolean, dados As List(Of Modelos._Cliente_novo.Imagen), layouts_imagens As List(Of Modelos._Cliente_novo._v2_layout))
    Private Delegate Sub _CarregaCFTVCliente_CriaControle(_insert As Boolean)
    Private Delegate Sub _CarregaChaveiros(idCliente As Integer, _chaveiros As List(Of Modelos._Cliente_novo.chaveiro))
    Private Delegate Sub _CarregaCliente_Historico(idCliente As Integer)
    Private Delegate Sub _CarregaDadosClienteNovo(dados As Modelos._Cliente_novo.Dados_)
    Private Delegate Sub _CarregaDadosClienteNovoHistorico(dados As Modelos._Cliente_novo_historico.Dados_)
    Private Delegate Sub _CarregaHistoricoDiario(diario As List(Of Modelos._Cliente_novo_historico.enetrada_diario))
    Private Delegate Sub _CarregaHistoricoManutencoes(idCliente As Integer, historico_manutencoes As List(Of Modelos._Cliente_novo_historico._manutencoes))
    Private Delegate Sub _CarregaHistoricoNotas(notas As List(Of Modelos._Cliente_novo.Nota))
    Private Delegate Sub _CarregaHistoricoOcorrencias(historico_ocorrencias As List(Of Modelos._Cliente_novo_historico.ocorrencia_historico))
    Private Delegate Sub _CarregaPaineisCliente(_cliente As Modelos._Cliente_novo.Cadastro, paineis_alarme As List(Of Modelos._Cliente_novo.Paineis_Alarme))
    Private Delegate Sub _CarregaRastreadores(id_cliente As Integer, _rastreeadres As List(Of Modelos._Cliente_novo._rastreador))
    Private Delegate Sub _CriaAbaTelefonesCliente(_id_cliente As Integer, _Telefones As List(Of Modelos._Cliente_novo.Telefone))
    Private Delegate Sub _CriaTabManutencoes(idCliente As Integer)
    Private Delegate Sub _FechaCFTV()
    Private Delegate Sub _GravaBufferMemoria(mensagen As String)
    Private Delegate Sub _RemoveAbaTelefones()
    Private Delegate Sub _Seleciona_Tab_Areas(index As Integer)

    ''' <summary>
    ''' Pairs a numeric id with a description. As a Structure it is copied on assignment, so
    ''' changing a copy leaves the original untouched.
    ''' </summary>
    Public Structure _camera_zona
        Public _id As Integer
        Public _descricao As String
    End Structure

    Private Delegate Sub _carrega_icones(_cliente As Modelos._Cliente_novo.Cadastro, _painel As Modelos._Cliente_novo.Paineis_Alarme)
    Private Delegate Sub _enviar_comando_tcp(comando As Object)

    Public Structure _opcoes_atalho_vtr
        Public id_agente As Integer
        Public id_vtr As Integer
        Public envia_app As Integer
        Public nome_agente As String
        Public descricao_veiculo As String
    End Structure

    ''' <summary>
    ''' Holds the values of one PGM command as public fields. Being a Structure, it passes by value
    ''' unless given ByRef.
    ''' </summary>
    Public Structure _parametros_PGM
        Public numero_PGM As Integer
        Public comando As String
        Public pulso As Integer
        Public tempo As Integer
    End Structure

    Private Delegate Sub chamar_Carrega_rastreadores(id_cliente As Integer)
    Private Delegate Sub chamar_configura_remoto(codigo As String)
    Private Delegate Sub chamar_funcao_simples()
    Private Delegate Sub chamar_sub_parametro(id As String)
    Private Delegate Sub chamar_sub_parametro_inteiro(id As Integer)
    Private Delegate Sub cria_icone_alerta_(icone As String, legenda As String)
    Private Delegate Sub icone_alerta_(name As String, ativo As Boolean, icone As String, legenda As String)
    Private Delegate Sub icone_alerta_Dock(name As String, ativo As Boolean, icone As String, legenda As String, Dock As DockStyle)
    Private Delegate Sub log_ocorrencias_(id_oc As Integer, log As String)
    ''' <summary>
    ''' Matches Log_atividades and Log_atividades_conexao, which each take one text entry, so either
    ''' can be passed to Invoke with AddressOf.
    ''' </summary>
    Private Delegate Sub log_sistema(entrada As String)
    Private Delegate Sub mostra_alerta_painel_(titulo_ As String, mensagem_ As String, Icone As tortaren._Icones, sinc As Boolean)
    Private Delegate Sub mostra_log_(log As String)
    Private Delegate Sub mostra_popup_fundo_(viajando As Boolean, titulo_ As String, mensagem_ As String, _nome As String, _avisa As Boolean)

End Class
