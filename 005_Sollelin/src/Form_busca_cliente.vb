Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Busca de cliente por conta, nome ou endereço (botão Buscar do MDI); id_cliente fica com o
''' cliente escolhido quando o resultado é OK.
''' </summary>
Public Class Form_busca_cliente
    ''' <summary>
    ''' Sends the search text to the server and lists the matching clients in grid_clientes.
    ''' Confirming copies the ID from the first column of the current row into id_cliente and closes
    ''' with OK. buscar returns an empty list when the server answers with another code (after
    ''' showing its message through MDI_) or when the request fails, so the grid then stays empty.
    ''' </summary>
    Public MDI_ As MDI
    Public id_cliente As Integer

    Private Sub Form_busca_cliente_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Public Async Function buscar(parametro As String) As Task(Of List(Of Modelos._Cliente_novo.Cadastro))
        Try
            ' EscapeDataString keeps spaces, ampersands and accents in a name from breaking the
            ' query string.
            Dim httpRequest_ As HttpWebRequest = WebRequest.Create("http://" + host_servidor + "/api/v3/clientes/busca/?parametro=" & Uri.EscapeDataString(parametro))
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
                Dim resposta_ = JsonConvert.DeserializeObject(Of Modelos.resposta)(Await reader.ReadToEndAsync())
                ' dados arrives as untyped JSON and is converted from a JArray. If it is not an
                ' array, the cast fails and the handler below returns the empty list.
                If resposta_.codigo = 200 Then Return CType(resposta_.dados, JArray).ToObject(Of List(Of Modelos._Cliente_novo.Cadastro))
                MDI_.mostra_log(resposta_.mensagem)
            End Using
        Catch ex As Exception
            MDI_.Log_atividades("Busca Cliente:" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
        Return New List(Of Modelos._Cliente_novo.Cadastro)
    End Function

    Private Async Sub bt_pesquisar_Click(sender As Object, e As EventArgs) Handles bt_pesquisar.Click
        ' Blank text does nothing, and the grid keeps its previous results.
        If txt_busca.Text.Trim.Length = 0 Then Exit Sub
        grid_clientes.Rows.Clear()
        For Each c In Await buscar(txt_busca.Text.Trim)
            grid_clientes.Rows.Add(c.ID, c.conta, c.nome_fantazia, c.endereco & ", " & c.numero & " - " & c.bairro, c.cidade & "/" & c.uf)
        Next
    End Sub

    Private Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        If grid_clientes.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 holds c.ID, as added in bt_pesquisar_Click.
        id_cliente = grid_clientes.CurrentRow.Cells(0).Value
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub grid_clientes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_clientes.CellDoubleClick
        ' Row index -1 is the header, so double-clicking it does not confirm.
        If e.RowIndex <> -1 Then bt_confirma_Click(sender, e)
    End Sub
End Class
