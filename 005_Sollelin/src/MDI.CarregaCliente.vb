Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports System.Management
Imports Newtonsoft.Json
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading.Tasks
Imports Sollelin.Modelos
Imports System.Web
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the map browser's current page address to an image screen as a "Conteudo" command, so
    ''' that screen shows the same page. The screen number comes from the
    ''' cftv_automatico_destino_tela_padrao setting. The layout, transport and Intelbras fields are
    ''' set to 0, False or empty, because this command carries a page address and not a camera.
    ''' </summary>
    Private Async Sub _bt_envia_mapa_tela_imagens_Click(sender As Object, e As EventArgs)
        'imagens pode ser alterada, no reload, pode ser definido uma tela padrão
        Dim tela As Integer
        tela = My.Settings.cftv_automatico_destino_tela_padrao
        Dim tela_host As String
        Dim tela_host_sem_quebra As String
        'pega o quadro atual
        tela_host = Me.Browser_mapa.Source.AbsoluteUri
        ' The machine name goes in the host field to identify the sending station; the page
        ' address goes in argumento.
        tela_host_sem_quebra = Environment.MachineName
        Dim protocolo_comando2 As New ComandoHSL
        protocolo_comando2.numero_tela = tela
        protocolo_comando2.id_layout = 0
        protocolo_comando2.p2p = False
        protocolo_comando2.tcp = False
        protocolo_comando2.fabricante = 0
        protocolo_comando2.comando = "Conteudo"
        protocolo_comando2.argumento = tela_host
        protocolo_comando2.usuario = UserConfig.nome
        protocolo_comando2.host = tela_host_sem_quebra
        protocolo_comando2.IntelbrasCloud = False
        protocolo_comando2.IntelbrasNumeroSerie = ""
        protocolo_comando2.intelbrasPortaAleatoria = False
        protocolo_comando2.IntelbrasPortaTCP = 0
        protocolo_comando2.IntelbrasPortaRTSP = 0
        ' enviar_comando_tortaren_imagens returns a status string. Only the exact text "200" is
        ' logged as accepted; any other text is logged as invalid.
        Dim status_msg As String = Await enviar_comando_tortaren_imagens(protocolo_comando2)
        If status_msg = "200" Then
            Invoke(New log_sistema(AddressOf mostra_log), "TORTAREN Imagens, comando recebido...")
        Else
            Invoke(New log_sistema(AddressOf mostra_log), "TORTAREN Imagens, comando invalido!")
        End If
    End Sub

    ''' <summary>
    ''' Turns off the periodic monitoring timer, which is not switched back on here. It also clears
    ''' the previous client's grids and boxes before anything is fetched, so old and new data never
    ''' mix. Both clears run on the UI thread through Invoke.
    ''' </summary>
    Public Async Sub CarregaCliente(ByVal id As Integer)
        If Timer_monitora_central.Enabled Then
            Timer_monitora_central.Enabled = False
        End If
        Invoke(New chamar_funcao_simples(AddressOf LimparGrids))
        Invoke(New chamar_funcao_simples(AddressOf limpar_box))

        ' CarregaCliente_ is an Async Sub, so this Await only lasts until CarregaCliente_ reaches
        ' its own first Await. The client data reaches the form later, through Invoke inside
        ' CarregaCliente_.
        Await Task.Run(Sub() CarregaCliente_(id))

    End Sub

    Public Async Function GetCliente(id_cliente As Integer) As Task(Of _Cliente_novo)
        Try
            Dim rota As String
            rota = "http://" & tortaren.host_servidor & "/api/v3/cliente/" & id_cliente & "/dados"
            Dim httpRequest As HttpWebRequest = Nothing
            Dim httpResponse As HttpWebResponse = Nothing
            Dim uri As New Uri(rota)
            Dim sr As Stream = Nothing
            Dim sr_texto As StreamReader
            httpRequest = DirectCast(WebRequest.Create(uri), HttpWebRequest)
            httpRequest.Method = "GET"
            httpRequest.ContentType = "Application/json"
            httpRequest.Headers("Authorization") = "Basic " + Convert.ToBase64String(System.Text.ASCIIEncoding.Default.GetBytes("API_USUARIO:API_SENHA"))
            ' GetResponse waits synchronously for the server's answer; only reading the body is
            ' awaited.
            httpResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
            sr_texto = New StreamReader(httpResponse.GetResponseStream())
            Dim jsonResp As String = Await sr_texto.ReadToEndAsync()
            httpResponse.Close()
            Dim cliente As _Cliente_novo = JsonConvert.DeserializeObject(Of _Cliente_novo)(jsonResp)

            Return cliente
        Catch ex As Exception
            Dim cliente As New _Cliente_novo
            cliente.codigo = 503
            cliente.mensagem = "Get Cliente" & Environment.NewLine & "ERRO:" & ex.Message
            Return cliente
        End Try

    End Function

    ''' <summary>
    ''' Uses the same request pattern as GetCliente, for the /historico route, with the same codigo
    ''' 503 result on any exception.
    ''' </summary>
    Public Async Function GetClienteHistorico(id_cliente As Integer) As Task(Of _Cliente_novo_historico)
        Try
            Dim rota As String
            rota = "http://" & tortaren.host_servidor & "/api/v3/cliente/" & id_cliente & "/historico"
            Dim httpRequest As HttpWebRequest = Nothing
            Dim httpResponse As HttpWebResponse = Nothing
            Dim uri As New Uri(rota)
            Dim sr As Stream = Nothing
            Dim sr_texto As StreamReader
            httpRequest = DirectCast(WebRequest.Create(uri), HttpWebRequest)
            httpRequest.Method = "GET"
            httpRequest.ContentType = "Application/json"
            httpRequest.Headers("Authorization") = "Basic " + Convert.ToBase64String(System.Text.ASCIIEncoding.Default.GetBytes("API_USUARIO:API_SENHA"))
            httpResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
            sr_texto = New StreamReader(httpResponse.GetResponseStream())
            Dim jsonResp As String = Await sr_texto.ReadToEndAsync()
            httpResponse.Close()
            Dim cliente As _Cliente_novo_historico = JsonConvert.DeserializeObject(Of _Cliente_novo_historico)(jsonResp)
            Return cliente
        Catch ex As Exception
            Dim cliente As New _Cliente_novo_historico
            cliente.codigo = 503
            cliente.mensagem = "Get Cliente" & Environment.NewLine & "ERRO:" & ex.Message
            Return cliente
        End Try

    End Function

    ''' <summary>
    ''' When codigo is 200, passes the fetched data to CarregaClienteNovo on the UI thread. Any
    ''' other code, including the 503 built by GetCliente, sends mensagem to both the activity log
    ''' and the on-screen log.
    ''' </summary>
    Public Async Sub CarregaCliente_(ByVal idCliente As Integer)
        Dim cliente_resp = Await GetCliente(idCliente)
        If cliente_resp.codigo = 200 Then
            Invoke(New _CarregaDadosClienteNovo(AddressOf CarregaClienteNovo), cliente_resp.dados)
        Else
            Invoke(New Action(Sub() Invoke(New log_sistema(AddressOf Log_atividades), cliente_resp.mensagem)))
            Invoke(New log_sistema(AddressOf mostra_log), cliente_resp.mensagem)
        End If
    End Sub

    ''' <summary>
    ''' History counterpart of CarregaCliente_. CarregaClienteNovo calls it after the main data is
    ''' on screen, and the result goes to CarregaClienteNovoHistorico on the UI thread.
    ''' </summary>
    Public Async Sub CarregaCliente_Historico_(ByVal idCliente As Integer)
        Dim historico_resp = Await GetClienteHistorico(idCliente)
        If historico_resp.codigo = 200 Then
            Invoke(New _CarregaDadosClienteNovoHistorico(AddressOf CarregaClienteNovoHistorico), historico_resp.dados)
        Else
            Invoke(New Action(Sub() Invoke(New log_sistema(AddressOf Log_atividades), historico_resp.mensagem)))
            Invoke(New log_sistema(AddressOf mostra_log), historico_resp.mensagem)
        End If
    End Sub

End Class
