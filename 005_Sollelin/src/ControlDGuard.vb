Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' D-Guard tab (TabPageCFTV): the cameras of the client's layout on the D-Guard video server, read
''' from its API at dGuardHost:dGuardPorta. With screen control on, the layout is shown on the main
''' monitor of the video wall; a camera double-click opens its RTSP stream in the popup viewer.
''' </summary>
Public Class ControlDGuard

    Public dGuardHost As String
    Public dGuardPorta As Integer
    Public dGuardPortaRTSP As Integer
    Public dGuardUsuario As String
    Public dGuardSenha As String
    Public dGuardControleMonitor As Boolean
    Public dGuardMonitorPrincipal As Integer

    Private layout_atual As String

    Public Delegate Sub log_(mensagem As String)
    Public Delegate Sub error_(codigo As Integer, funcao As String, mensagem As String)

    Public Event log As log_
    Public Event erro As error_

    Public Sub New()
        InitializeComponent()

        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Lists the cameras of the layout (id, nome, servidor, online) and, with screen control on,
    ''' sends the layout to the main monitor.
    ''' </summary>
    Public Async Sub CarregaCameras(layout As String)
        Try
            layout_atual = layout
            lbl_layout.Text = "Layout: " & layout
            bt_monitor.Enabled = dGuardControleMonitor
            grid_cameras.Rows.Clear()

            Dim r As Modelos.resposta = Await Requisicao("GET", "/api/dguard/layouts/" & Uri.EscapeDataString(layout), Nothing)
            If r.codigo <> 200 Then
                RaiseEvent erro(r.codigo, "D-Guard Carrega Cameras", r.mensagem)
                Exit Sub
            End If

            For Each cam As JObject In CType(r.dados, JArray)
                grid_cameras.Rows.Add(CInt(cam("id")), CStr(cam("nome")), CStr(cam("servidor")), If(CBool(cam("online")), "Online", "Offline"))
            Next
            RaiseEvent log("D-Guard: " & grid_cameras.Rows.Count & " câmeras do layout " & layout)

            If dGuardControleMonitor Then EnviaLayoutMonitor()

        Catch ex As Exception
            RaiseEvent erro(0, "D-Guard Carrega Cameras", ex.Message)
        End Try
    End Sub

    Private Async Sub EnviaLayoutMonitor()
        Try
            Dim corpo As String = JsonConvert.SerializeObject(New With {.layout = layout_atual})
            Dim r As Modelos.resposta = Await Requisicao("PUT", "/api/dguard/monitores/" & dGuardMonitorPrincipal, corpo)
            If r.codigo = 200 Then
                RaiseEvent log("D-Guard: layout " & layout_atual & " no monitor " & dGuardMonitorPrincipal)
            Else
                RaiseEvent erro(r.codigo, "D-Guard Monitor", r.mensagem)
            End If
        Catch ex As Exception
            RaiseEvent erro(0, "D-Guard Monitor", ex.Message)
        End Try
    End Sub

    Private Async Function Requisicao(metodo As String, rota As String, corpo As String) As Task(Of Modelos.resposta)
        Dim request As HttpWebRequest = CType(WebRequest.Create("http://" & dGuardHost & ":" & dGuardPorta & rota), HttpWebRequest)
        request.Method = metodo
        request.ContentType = "application/json"
        request.Headers("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(dGuardUsuario & ":" & dGuardSenha))

        If corpo IsNot Nothing Then
            Dim dados As Byte() = System.Text.Encoding.UTF8.GetBytes(corpo)
            request.ContentLength = dados.Length
            Using stream As Stream = Await request.GetRequestStreamAsync()
                Await stream.WriteAsync(dados, 0, dados.Length)
            End Using
        End If

        Using response As WebResponse = Await request.GetResponseAsync(), leitor As New StreamReader(response.GetResponseStream())
            Return JsonConvert.DeserializeObject(Of Modelos.resposta)(Await leitor.ReadToEndAsync())
        End Using
    End Function

    Private Sub bt_monitor_Click(sender As Object, e As EventArgs) Handles bt_monitor.Click
        EnviaLayoutMonitor()
    End Sub

    ''' <summary>
    ''' Opens the camera's RTSP stream in the popup viewer, with the arguments of
    ''' MDI.Inicia_popup_RMTP: uri, title without spaces, 0. The path is joined with Path.Combine,
    ''' which also gives a path the viewer starts from under Mono.
    ''' </summary>
    Private Sub grid_cameras_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_cameras.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub

        Dim pasta As String = Path.Combine(Environment.CurrentDirectory, "Imagens")
        Dim exe As String = Path.Combine(pasta, "popupViewRMTP.exe")

        If File.Exists(exe) Then
            Dim linha As DataGridViewRow = grid_cameras.Rows(e.RowIndex)
            Dim rtsp As String = "rtsp://" & dGuardUsuario & ":" & dGuardSenha & "@" & dGuardHost & ":" & dGuardPortaRTSP & "/" & linha.Cells(0).Value
            Dim titulo As String = CStr(linha.Cells(1).Value).Replace(" ", "_")

            Dim myProcess As New Process
            myProcess.StartInfo.WorkingDirectory = pasta
            myProcess.StartInfo.FileName = exe
            myProcess.StartInfo.Arguments = rtsp & " " & titulo & " 0"
            myProcess.Start()
            RaiseEvent log("D-Guard: câmera " & titulo)
        Else
            MsgBox("Modulo de imagens ausente ou não foi instalado nesta estação de monitoramento!", MsgBoxStyle.OkCancel)
        End If
    End Sub

End Class
