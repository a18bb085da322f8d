Imports Newtonsoft.Json
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.ComponentModel


Public Class Form_relatorio_rapido
    ''' <summary>
    ''' MDI1 has to be assigned by whoever opens this form before any query, grid load or cell click
    ''' runs, because all of them call into it for the status label, logging and popups.
    ''' </summary>
    Public MDI1 As MDI
    Public ID_cliente As Integer
    Public Conta As String
    ''' <summary>
    ''' Decides what bt_processa reloads. 0 reruns the general event report and 1 reruns the
    ''' per-device tracking report. Any other value only shows the busy picture and hides the
    ''' button.
    ''' </summary>
    Public _tipo_relatorio As Integer
    Public IDDevice As Integer
    ''' <summary>
    ''' Holds the worker thread of the most recent query. The Closing handler checks it to refuse
    ''' closing while that thread is still alive.
    ''' </summary>
    Private t As Thread
    Private Delegate Sub CarregaDataTable(dados As DataTable)
    ''' <summary>
    ''' Used with Me.Invoke so that CarregaGrid, which touches controls, runs on the UI thread and
    ''' not on the worker thread.
    ''' </summary>
    Private Delegate Sub CarregaDataGrid(dados As List(Of Modelos._eventos.evento))
    ''' <summary>
    ''' Lets the worker side pass a message to MDI1.Log_atividades through Me.Invoke on the UI
    ''' thread.
    ''' </summary>
    Private Delegate Sub log_sistema(entrada As String)

    ''' <summary>
    ''' Grid columns come from the designer, since automatic generation is off. The form opens in
    ''' its busy state (picture shown, button hidden), so a query is expected to start right away
    ''' and CarregaGrid later reverses this.
    ''' </summary>
    Private Sub Form_relatorio_rapido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grid_resultado.AutoGenerateColumns = False
        PictureBox1.Visible = True
        bt_processa.Visible = False
    End Sub

    ''' <summary>
    ''' ParameterizedThreadStart takes a single Object, so the arguments are packed into one comma
    ''' string. For example, client 42 with interval 3 becomes "42,3", which CarregaRelatorio_
    ''' splits back. A background thread does not keep the process running.
    ''' </summary>
    Public Sub CarregaRelatorio(id_cliente As Integer, intervalo As Integer)
        MDI1.lbl_log_status.Text = "Consultando bando de dados..."
        Dim parametros As [String]
        parametros = id_cliente & "," & intervalo
        Dim ts As New ParameterizedThreadStart(AddressOf CarregaRelatorio_)
        Me.t = New Thread(ts)
        Me.t.IsBackground = True
        Me.t.Start(parametros)
    End Sub

    Public Sub CarregaRelatorioRastreador(id_cliente As Integer, IDDevice As Integer, intervalo As Integer)
        MDI1.lbl_log_status.Text = "Consultando bando de dados..."
        Dim parametros As [String]
        ' Packing order is client, interval, device. For example "42,3,9".
        ' CarregaRelatorioRastreamento_ reads the device from index 2, so the two must change
        ' together.
        parametros = id_cliente & "," & intervalo & "," & IDDevice
        Dim ts As New ParameterizedThreadStart(AddressOf CarregaRelatorioRastreamento_)
        Me.t = New Thread(ts)
        Me.t.IsBackground = True
        Me.t.Start(parametros)
    End Sub

    ''' <summary>
    ''' Each added row has 21 values in a fixed order. CellClick reads them back by position (5 and
    ''' 10 through 20), so the designer column order, this Add call and those indexes must stay
    ''' aligned. The grid is disabled while rows are added and re-enabled at the end.
    ''' </summary>
    Public Sub CarregaGrid(Dados As List(Of Modelos._eventos.evento))
        grid_resultado.Rows.Clear()
        MDI1.lbl_log_status.Text = "Dados carregados..."
        grid_resultado.Enabled = False
        For Each evento As Modelos._eventos.evento In Dados
            Dim frame As String = "imagem_32_off"
            ' The picture icon is lit only when the alarm picture URL has more than one character.
            ' The same test gates the column 7 click.
            If evento.p2p_alarmPicUrl.Length > 1 Then
                frame = "imagem_32"
            End If
            Dim play As String = "play_video_event_32_off"
            ' With channel 0 the play icon stays off. With a non-zero channel, recState 0 gives
            ' the plain icon and a positive value gives the "_on" icon. For example, channel 2
            ' with recState 1 gives play_video_event_32_on. A negative recState keeps the off
            ' icon.
            If evento.p2p_channel <> 0 Then
                If evento.p2p_recState = 0 Then
                    play = "play_video_event_32"
                ElseIf evento.p2p_recState > 0 Then
                    play = "play_video_event_32_on"
                End If
            End If

            Dim gprs As String = "gps_32_off"
            ' The GPS icon is lit only when StatusGeolocation equals 200. Any other value leaves
            ' it off.
            If evento.StatusGeolocation = 200 Then
                gprs = "gps_32_on"
            End If


            grid_resultado.Rows.Add(evento.data, evento.conta, evento.particao, evento.nome_particao, evento.eqe, evento.Descricao_evento, evento.argumento, My.Resources.ResourceManager.GetObject(frame), My.Resources.ResourceManager.GetObject(play), My.Resources.ResourceManager.GetObject(gprs), evento.id_cliente, evento.p2p_alarmPicUrl, evento.p2p_isEncrypt, evento.id_ocorrencia, evento.p2p_IDDevice, evento.p2p_channel, evento.p2p_alarmStart, evento.latitude, evento.longitude, evento.speed, evento.p2p_alarmId)
        Next
        grid_resultado.Enabled = True
        bt_processa.Visible = True
        PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' The combo's SelectedIndex is sent to the server directly as the interval value.
    ''' </summary>
    Private Sub bt_processa_Click(sender As Object, e As EventArgs) Handles bt_processa.Click
        PictureBox1.Visible = True
        bt_processa.Visible = False
        If _tipo_relatorio = 0 Then
            CarregaRelatorio(ID_cliente, combo_periodo.SelectedIndex)
        ElseIf _tipo_relatorio = 1 Then
            CarregaRelatorioRastreador(ID_cliente, IDDevice, combo_periodo.SelectedIndex)
        End If
    End Sub

    Private Sub Button_fechar_Click(sender As Object, e As EventArgs) Handles Button_fechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancelling the close while the worker thread is alive keeps the form from being disposed
    ''' under a pending Invoke into CarregaGrid.
    ''' </summary>
    Private Sub Form_relatorio_rapido_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Me.t.IsAlive Then
            e.Cancel = True
        End If
    End Sub


    Private Sub combo_periodo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_periodo.SelectedIndexChanged
        ' Index 7 runs no query. It builds a web report address from the user id and client id,
        ' then opens it either in the external browser or in the embedded WebView2 on tab 2,
        ' closing this form in both cases. When monitor_aux is set, nothing happens and the form
        ' stays open.
        If combo_periodo.SelectedIndex = 7 Then
            Dim url_navegador As String = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=report_&id=" & UserConfig.id & "&cid=" & ID_cliente
            If My.Settings.link_navegador = True Then
                Process.Start(url_navegador)
                Me.Close()
            Else
                If My.Settings.monitor_aux Then
                Else
                    MDI1.TabControl_principal.SelectTab(2)
                    MDI1.Browser_intra.CoreWebView2.Navigate(url_navegador)
                    Me.Close()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The theme is reapplied on every activation, but only when tema_cores is 1.
    ''' </summary>
    Private Sub Form_relatorio_rapido_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Clicks are dispatched by column. Column 7 opens the alarm picture, column 8 starts the
    ''' camera recording popup for rows with a non-zero channel, and column 9 opens the map with
    ''' latitude, longitude and client id. Any exception is logged through MDI1 instead of being
    ''' shown.
    ''' </summary>
    Private Sub grid_resultado_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_resultado.CellClick
        Dim dgv As DataGridView = sender
        Try
        ' A RowIndex of -1 means the header row was clicked, so it is ignored.
        If e.RowIndex <> -1 Then
            Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)
                If e.ColumnIndex = 7 And row.Cells(11).Value.ToString.Length > 1 Then
                    MDI1.abre_frame(CInt(row.Cells(13).Value), CStr(row.Cells(11).Value), CInt(row.Cells(12).Value), CStr(row.Cells(5).Value), CInt(row.Cells(14).Value), CStr(row.Cells(20).Value))

                ElseIf e.ColumnIndex = 8 And CInt(row.Cells(15).Value) <> 0 Then
                    'Botão da camera para gravação via SDK do P2P
                    MDI1.Inicia_popup_rec_sdk(row.Cells(5).Value.ToString, row.Cells(14).Value.ToString, row.Cells(15).Value.ToString, "true", row.Cells(16).Value.ToString.Replace(" ", "_"))
                    Me.Invoke(Sub()
                                  MDI1.registra_log(ID_cliente, "Visualizou a gravação da câmera  - " & row.Cells(15).Value.ToString)
                              End Sub)


                ElseIf e.ColumnIndex = 9 Then
                    MDI1.CarregaPopUpMapa(row.Cells(17).Value.ToString, row.Cells(18).Value.ToString, CInt(row.Cells(10).Value))
                End If
        End If

        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf MDI1.Log_atividades), "Grid Eventos Click" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The URL has the form /api/v2/relatorio/geral/{client}/{interval}, for example client 42 with
    ''' interval 3 gives .../geral/42/3. GetResponse blocks, and only reading the body is awaited. A
    ''' server code of 200 returns the event list. Any other code, or any exception, returns an
    ''' empty list, so the grid simply shows no rows. The response is closed in Finally on every
    ''' path.
    ''' </summary>
    Private Async Function ConsultaEventos(id_cliente As Integer, intervalo As Integer) As Task(Of List(Of Modelos._eventos.evento))
        Dim Url As String = "http://" & tortaren.host_servidor & "/api/v2/relatorio/geral/" & id_cliente & "/" & intervalo
        Dim httpRequest As HttpWebRequest = Nothing
        Dim httpResponse As HttpWebResponse = Nothing
        Dim uri As Uri = New Uri(Url)
        Dim Dados As Modelos._eventos
        Try
            httpRequest = HttpWebRequest.Create(uri)
            httpRequest.Method = "GET"
            httpRequest.ContentType = "application/x-www-form-urlencoded"
            ' Set Authorization of System
            httpRequest.Headers("Authorization") = "Basic " + Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))
            httpResponse = httpRequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(httpResponse.GetResponseStream())
            Dim result As String = Await reader.ReadToEndAsync()
            Dados = JsonConvert.DeserializeObject(Of Modelos._eventos)(result)
            ' A non-200 code carries a server message, which is written with log_local on the UI
            ' thread.
            If Dados.codigo = 200 Then
                Return Dados.dados
            Else
                'trata o erro ao consultar possivelmente Cliente desativado ou Horario Ilegal
                ' ou Organização desativada.
                Me.Invoke(Sub()
                              log_local("Relatório Rapido Eventos" & Environment.NewLine & "ERRO Servidor:" & Dados.mensagem)

                          End Sub)
                Dim Lista_resultado As New List(Of Modelos._eventos.evento)
                Return Lista_resultado
            End If
        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf MDI1.Log_atividades), "ERRO CONSULTA EVENTOS RELATÓRIO:" & Environment.NewLine & ex.Message)
            Dim Lista_resultado As New List(Of Modelos._eventos.evento)
            Return Lista_resultado
        Finally
            If httpResponse IsNot Nothing Then httpResponse.Close()
        End Try
    End Function

    ''' <summary>
    ''' The split strings are converted implicitly to Integer when passed to ConsultaEventos.
    ''' ObjectDisposedException and InvalidOperationException from Invoke are swallowed, so a form
    ''' that has already closed does not bring the application down.
    ''' </summary>
    Async Sub CarregaRelatorio_(parametros As Object)
        Dim strArr() As String = Split(parametros, ",")
        Dim evento_ = Await ConsultaEventos(strArr(0), strArr(1))
        Try
            Me.Invoke(New CarregaDataGrid(AddressOf CarregaGrid), evento_)
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the argument order, the URL puts the device before the interval. For example, client
    ''' 42, device 9 and interval 3 gives .../rastreamento/42/9/3. Error handling and the empty-list
    ''' fallback match ConsultaEventos.
    ''' </summary>
    Private Async Function ConsultaEventosRastreamento(id_cliente As Integer, intervalo As Integer, idDevice As Integer) As Task(Of List(Of Modelos._eventos.evento))
        Dim Url As String = "http://" & tortaren.host_servidor & "/api/v2/relatorio/rastreamento/" & id_cliente & "/" & idDevice & "/" & intervalo
        Dim httpRequest As HttpWebRequest = Nothing
        Dim httpResponse As HttpWebResponse = Nothing
        Dim uri As Uri = New Uri(Url)
        Dim Dados As Modelos._eventos

        Try
            httpRequest = HttpWebRequest.Create(uri)
            httpRequest.Method = "GET"
            httpRequest.ContentType = "application/x-www-form-urlencoded"
            ' Set Authorization of System
            httpRequest.Headers("Authorization") = "Basic " + Convert.ToBase64String(System.Text.Encoding.Default.GetBytes("USUARIO_API:SENHA_API"))
            httpResponse = httpRequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(httpResponse.GetResponseStream())
            Dim result As String = Await reader.ReadToEndAsync()

            Dados = JsonConvert.DeserializeObject(Of Modelos._eventos)(result)

            If Dados.codigo = 200 Then
                Return Dados.dados
            Else
                'trata o erro ao consultar possivelmente Cliente desativado ou Horario Ilegal
                ' ou Organização desativada.
                Me.Invoke(Sub()
                              log_local("Relatório Rapido Eventos" & Environment.NewLine & "ERRO Servidor:" & Dados.mensagem)

                          End Sub)
                Dim Lista_resultado As New List(Of Modelos._eventos.evento)
                Return Lista_resultado
            End If


        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf MDI1.Log_atividades), "ERRO CONSULTA EVENTOS RELATÓRIO:" & Environment.NewLine & ex.Message)
            Dim Lista_resultado As New List(Of Modelos._eventos.evento)
            Return Lista_resultado
        Finally
            If httpResponse IsNot Nothing Then httpResponse.Close()
        End Try
    End Function

    ''' <summary>
    ''' Index 0 is the client, 1 is the interval and 2 is the device, matching how
    ''' CarregaRelatorioRastreador packs the string. The same two exceptions are swallowed as in
    ''' CarregaRelatorio_.
    ''' </summary>
    Async Sub CarregaRelatorioRastreamento_(parametros As Object)
        Dim strArr() As String = Split(parametros, ",")
        Dim evento_ = Await ConsultaEventosRastreamento(strArr(0), strArr(1), strArr(2))
        Try
            Me.Invoke(New CarregaDataGrid(AddressOf CarregaGrid), evento_)
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException
        End Try

    End Sub

End Class
