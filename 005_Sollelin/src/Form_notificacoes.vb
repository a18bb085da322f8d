Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Notificações da estação para o operador logado (ícone da bandeja do MDI), a mais recente
''' primeiro.
''' </summary>
Public Class Form_notificacoes
    ''' <summary>
    ''' Used only to write request failures to the activity log.
    ''' </summary>
    Public MDI1 As MDI

    Private Sub Form_notificacoes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Async Sub Form_notificacoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grid_notificacoes.Rows.Clear()
        ' Rows are added in the order the server sends them, and the grid does not sort them. Each
        ' item needs data, titulo and mensagem, and data is shown as day/month/year with hours and
        ' minutes.
        For Each n As JObject In Await ConsultaNotificacoes()
            grid_notificacoes.Rows.Add(n.Value(Of Date)("data").ToString("dd/MM/yyyy HH:mm"), n.Value(Of String)("titulo"), n.Value(Of String)("mensagem"))
        Next
    End Sub

    Public Async Function ConsultaNotificacoes() As Task(Of JArray)
        Try
            ' The route ends with the logged user's id, with no trailing slash.
            Dim httpRequest_ As HttpWebRequest = WebRequest.Create("http://" + host_servidor + "/api/v3/notificacoes/" & tortaren.UserConfig.id)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
                Dim resposta_ = JsonConvert.DeserializeObject(Of Modelos.resposta)(Await reader.ReadToEndAsync())
                ' dados is cast to an array, so a payload that is not an array throws and is
                ' logged below.
                If resposta_.codigo = 200 Then Return CType(resposta_.dados, JArray)
                MDI1.Log_atividades("Notificações:" & resposta_.codigo & Environment.NewLine & "Mensagem:" & resposta_.mensagem)
            End Using
        Catch ex As Exception
            MDI1.Log_atividades("Notificações:" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
        ' Any non-200 code or exception ends here with an empty array, leaving the grid empty
        ' instead of raising an error.
        Return New JArray
    End Function

    Private Sub bt_fechar_Click(sender As Object, e As EventArgs) Handles bt_fechar.Click
        Close()
    End Sub
End Class
