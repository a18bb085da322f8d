''' <summary>
''' Maintenance tab of the client (TabManutencoes{id}): the client's service orders, with their
''' details page and a new order page on the server.
''' </summary>
Public Class ControlManutencoes

    Public _MDI As MDI
    Public IDCliente As Integer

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
    ''' Replaces the rows with the given history. Nothing, as the history gives when the key is
    ''' absent, clears the grid.
    ''' </summary>
    Public Sub CarregaHistoricoManutencoes(historico_manutencoes As List(Of Modelos._Cliente_novo_historico._manutencoes))
        Try
            grid_manutencoes.Rows.Clear()

            If historico_manutencoes Is Nothing Then Exit Sub

            For Each item In historico_manutencoes
                ' Cells follow the designer's column order; the last one is the details button.
                grid_manutencoes.Rows.Add(item.id, CStr(item.data_entrada), item.classe, item.urgencia, item.status_, item.nome)
            Next

        Catch ex As Exception
            RaiseEvent erro(0, "Carrega Historico Manutencoes", ex.Message)
        End Try
    End Sub

    Private Sub grid_manutencoes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_manutencoes.CellClick
        If e.RowIndex = -1 Or e.ColumnIndex <> detalhes.Index Then Exit Sub

        Dim id_os As String = CStr(grid_manutencoes.Rows(e.RowIndex).Cells(0).Value)
        RaiseEvent log("Ordem de serviço " & id_os)

        If tortaren.navegador_nativo Then
            Dim pagina As New Form_web_view_nativo
            pagina.MDI1 = _MDI
            pagina.carrega_man(id_os)
            pagina.Show()
        Else
            Dim pagina As New Form_web_view
            pagina.MDI1 = _MDI
            pagina.carrega_man(id_os)
            pagina.Show()
        End If
    End Sub

    Private Sub bt_nova_os_Click(sender As Object, e As EventArgs) Handles bt_nova_os.Click
        If tortaren.navegador_nativo Then
            Dim pagina As New Form_web_view_nativo
            pagina.MDI1 = _MDI
            pagina.new_os(IDCliente)
            pagina.Show()
        Else
            Dim pagina As New Form_web_view
            pagina.MDI1 = _MDI
            pagina.new_os(IDCliente)
            pagina.Show()
        End If
    End Sub

End Class
