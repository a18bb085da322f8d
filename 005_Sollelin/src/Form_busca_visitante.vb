Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Sollelin.Modelos.Portaria

''' <summary>
''' Busca de visitante/prestador do cliente, ou com _convidado, dos convidados de uma festa do
''' cliente. _Visitante fica com o escolhido quando o resultado é OK.
''' </summary>
Public Class Form_busca_visitante
    ''' <summary>
    ''' Works in two modes chosen by _convidado, which must be set before Load. In visitor mode Load
    ''' lists all of ID_Cliente's visitors at once with an empty filter. In guest mode Load first
    ''' fills Combo_festa with the client's parties. Selecting the first party raises
    ''' SelectedIndexChanged, which loads that party's guests. All requests go through Consulta,
    ''' which turns any failure into a reply with code 501, so buscar and buscar_festas only check
    ''' codigo and show mensagem otherwise. Confirming returns the item of encontrados at the
    ''' current row.
    ''' </summary>
    Public ID_Cliente As Integer
    Public MDI_ As MDI
    Public _convidado As Boolean
    Public _Visitante As visitante

    ''' <summary>
    ''' Item i is row i of grid_visitantes. bt_confirma_Click relies on that order.
    ''' </summary>
    Private encontrados As New List(Of visitante)
    ''' <summary>
    ''' Kept in the same order as Combo_festa.Items, so SelectedIndex picks the party's id.
    ''' </summary>
    Private festas As New List(Of festa)

    Private Sub Form_busca_visitante_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Async Sub Form_busca_visitante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _convidado Then
            Text = "Buscar Convidado"
            Label_festa.Visible = True
            Combo_festa.Visible = True
            festas = Await buscar_festas()
            For Each f In festas
                Combo_festa.Items.Add(f.data_evento.ToString("dd/MM HH:mm") & " - " & f.titulo & " (" & f.anfitriao_nome & " " & f.anfitriao_apto & ")")
            Next
            ' Setting SelectedIndex raises Combo_festa_SelectedIndexChanged, which does the first
            ' guest search. With no parties the grid stays empty.
            If Combo_festa.Items.Count > 0 Then Combo_festa.SelectedIndex = 0
        Else
            CarregaGrid(Await buscar(""))
        End If
    End Sub

    ''' <summary>
    ''' Visitantes e prestadores do cliente ou, com _convidado, os convidados da festa escolhida;
    ''' parametro filtra por nome, documento, empresa ou apto.
    ''' </summary>
    Public Async Function buscar(parametro As String) As Task(Of List(Of visitante))
        Dim rota As String
        If _convidado Then
            ' With no party selected there is nothing to query, so no request is made.
            If Combo_festa.SelectedIndex = -1 Then Return New List(Of visitante)
            rota = "/api/v3/portaria/festas/" & festas(Combo_festa.SelectedIndex).id & "/convidados/"
        Else
            rota = "/api/v3/portaria/visitantes/" & ID_Cliente
        End If
        ' An empty parametro still sends busca= with no value.
        Dim resposta_ As _Resposta_Visitante = Await Consulta(Of _Resposta_Visitante)(rota & "?busca=" & Uri.EscapeDataString(parametro))
        If resposta_.codigo = 200 Then Return resposta_.dados
        lbl_status.Text = resposta_.mensagem
        Return New List(Of visitante)
    End Function

    Public Async Function buscar_festas() As Task(Of List(Of festa))
        Dim resposta_ As _Resposta_Festas = Await Consulta(Of _Resposta_Festas)("/api/v3/portaria/festas/" & ID_Cliente)
        If resposta_.codigo = 200 Then Return resposta_.dados
        lbl_status.Text = resposta_.mensagem
        Return New List(Of festa)
    End Function

    Private Async Function Consulta(Of T)(rota As String) As Task(Of T)
        Try
            Dim httpRequest_ As HttpWebRequest = WebRequest.Create("http://" + host_servidor + rota)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
                Return JsonConvert.DeserializeObject(Of T)(Await reader.ReadToEndAsync())
            End Using
        Catch ex As Exception
            MDI_.Log_atividades("Busca Visitante:" & Environment.NewLine & "ERRO:" & ex.Message)
            ' JsonConvert.ToString quotes and escapes the message, so the built text stays valid
            ' JSON even when the message contains quotes. T needs codigo and mensagem members for
            ' these values to reach the caller.
            Return JsonConvert.DeserializeObject(Of T)("{""codigo"":501,""mensagem"":" & JsonConvert.ToString(ex.Message) & "}")
        End Try
    End Function

    Private Sub CarregaGrid(lista As List(Of visitante))
        encontrados = lista
        grid_visitantes.Rows.Clear()
        For Each v In encontrados
            ' convidado is tested before prestador, so a guest flagged as a provider still shows
            ' as Convidado.
            Dim tipo As String = If(v.convidado, "Convidado", If(v.prestador, "Prestador", "Visitante"))
            grid_visitantes.Rows.Add(v.id, v.nome, v.documento, tipo, v.empresa, v.destino)
        Next
        lbl_status.Text = encontrados.Count & " encontrado(s)"
    End Sub

    Private Async Sub bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        CarregaGrid(Await buscar(txt_busca.Text.Trim))
    End Sub

    Private Async Sub Combo_festa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_festa.SelectedIndexChanged
        CarregaGrid(Await buscar(txt_busca.Text.Trim))
    End Sub

    Private Sub txt_busca_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_busca.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the text box from handling Enter itself, so the only
            ' effect is the search.
            e.SuppressKeyPress = True
            bt_buscar_Click(sender, e)
        End If
    End Sub

    Private Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        If grid_visitantes.CurrentRow Is Nothing Then
            MsgBox("Selecione um visitante para continuar!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")
            Exit Sub
        End If
        ' The row index maps straight into encontrados, which CarregaGrid filled in the same
        ' order.
        _Visitante = encontrados(grid_visitantes.CurrentRow.Index)
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub grid_visitantes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_visitantes.CellDoubleClick
        ' Header double-clicks (row -1) are ignored.
        If e.RowIndex <> -1 Then bt_confirma_Click(sender, e)
    End Sub
End Class
