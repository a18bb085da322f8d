''' <summary>
''' KEY-ID tab of the client record: the access-control devices read from the KEY-ID API, with the
''' open-door and block actions, which the main window sends to the server.
''' </summary>
Public Class ControlKEYID

    Public Delegate Sub _AbrePorta(ID As Integer)
    Public Delegate Sub _BloquearDispositivo(ID As Integer)
    Public Delegate Sub _Erro(funcao As String, codigo As Integer, mensagem As String)

    Public Event AbrePorta As _AbrePorta
    Public Event BloquearDispositivo As _BloquearDispositivo
    Public Event Erro As _Erro

    Public Sub New()
        InitializeComponent()

        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Shows the rows of the "Dispositivos" table (id, descricao, modelo, status,
    ''' ultima_comunicacao). An empty table, as the main window gives when the API answers nothing,
    ''' clears the grid.
    ''' </summary>
    Public Sub Carregar(dt As DataTable)
        Try
            grid_dispositivos.Rows.Clear()

            For Each item As DataRow In dt.Rows
                ' Cells follow the designer's column order; the buttons take their text from the
                ' column.
                grid_dispositivos.Rows.Add(item("id"), item("descricao"), item("modelo"), item("status"), CStr(item("ultima_comunicacao")))
            Next

        Catch ex As Exception
            RaiseEvent Erro("Carregar Dispositivos", 0, ex.Message)
        End Try
    End Sub

    Private Sub grid_dispositivos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_dispositivos.CellClick
        ' Header clicks report RowIndex -1.
        If e.RowIndex = -1 Then Exit Sub

        Dim id As Integer = CInt(grid_dispositivos.Rows(e.RowIndex).Cells(0).Value)

        If e.ColumnIndex = abrir_porta.Index Then
            RaiseEvent AbrePorta(id)
        ElseIf e.ColumnIndex = bloquear.Index Then
            RaiseEvent BloquearDispositivo(id)
        End If
    End Sub

End Class
