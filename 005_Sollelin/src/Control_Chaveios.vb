''' <summary>
''' Fills a grid with one row per key-ring record and tells the host which record's button was
''' clicked. Carregar builds the rows and stores each record in the row Tag and the button cell Tag.
''' A click in column 5 saves that row and record, then raises SelecionaChaveiro. The handler may
''' change the record's status and then call UpdateRow, which redraws the saved row from the saved
''' record, so UpdateRow needs such a click to have set both fields first.
''' </summary>
Public Class Control_Chaveios
    Public _MDI As MDI
    Public _IDCliente As Integer
    ''' <summary>
    ''' Holds the same list object passed to Carregar, not a copy.
    ''' </summary>
    Dim _Chaveiros As List(Of Modelos._Cliente_novo.chaveiro)

    Public Delegate Sub _SelecionaChaveiro(sender As Control_Chaveios, _chaveiro As Modelos._Cliente_novo.chaveiro)

    Public Event SelecionaChaveiro As _SelecionaChaveiro

    Public _RowSelecionada As DataGridViewRow
    Public _ChaveiroSelecionado As Modelos._Cliente_novo.chaveiro


    Private Sub grid_chaveiros_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_chaveiros.CellClick
        Dim _sender As DataGridView = CType(sender, DataGridView)

        ' RowIndex -1 is the header row, so header clicks are ignored.
        If e.RowIndex <> -1 Then
            Dim row As DataGridViewRow = _sender.Rows(e.RowIndex)
                ' Set on a click in any column of a data row, while the record below is set only
                ' for column 5.
                _RowSelecionada = row

                ' Column 5 is the button cell, the last of the six cells Carregar adds (image,
                ' numero, observacao, quantidade, status text, button).
                If e.ColumnIndex = 5 Then
                    Dim _chave As Modelos._Cliente_novo.chaveiro = CType(row.Cells(5).Tag, Modelos._Cliente_novo.chaveiro)
                    _ChaveiroSelecionado = _chave
                    RaiseEvent SelecionaChaveiro(Me, _chave)
                End If


        End If
    End Sub

#Region "Rotina"

    Public Sub UpdateRow()
        ' A true status means the keys are out, so the row shows the exit icon and offers
        ' "Devolver".
        If _ChaveiroSelecionado.status Then
            _RowSelecionada.Cells(0).Value = CType(My.Resources.ResourceManager.GetObject("bt_chaves_saida"), Image)
            ' Carregar picks this wording from retirada, but here it follows status.
            _RowSelecionada.Cells(4).Value = _ChaveiroSelecionado.nome + " retirou em " + CStr(_ChaveiroSelecionado.data)
            _RowSelecionada.Cells(5).Value = "Devolver"
        Else
            _RowSelecionada.Cells(0).Value = CType(My.Resources.ResourceManager.GetObject("bt_chaves_retorno"), Image)
            _RowSelecionada.Cells(4).Value = _ChaveiroSelecionado.nome + " devolveu em " + CStr(_ChaveiroSelecionado.data)
            _RowSelecionada.Cells(5).Value = "Retirar"
        End If

    End Sub

    Async Function Carregar(_Dados As List(Of Modelos._Cliente_novo.chaveiro)) As Task(Of Boolean)
        Try

            grid_chaveiros.SuspendLayout()
            ' Clearing first makes a repeat call replace the rows instead of appending to them.
            grid_chaveiros.Rows.Clear()

            _Chaveiros = _Dados

            Dim _rowsAdded As List(Of DataGridViewRow) = New List(Of DataGridViewRow)

            For Each item As Modelos._Cliente_novo.chaveiro In _Chaveiros
                Dim row As New DataGridViewRow
                row.Tag = item
                Dim imagename As String = "bt_chaves_retorno"
                If item.status Then imagename = "bt_chaves_saida"
                Dim cell_img As DataGridViewImageCell = New DataGridViewImageCell()
                cell_img.Value = CType(My.Resources.ResourceManager.GetObject(imagename), Image)
                cell_img.ImageLayout = DataGridViewImageCellLayout.Zoom
                row.Cells.Add(cell_img)
                Dim cell_Molho As DataGridViewTextBoxCell = New DataGridViewTextBoxCell()
                cell_Molho.Value = item.numero
                row.Cells.Add(cell_Molho)
                Dim cell_descricao As DataGridViewTextBoxCell = New DataGridViewTextBoxCell()
                cell_descricao.Value = item.observacao
                row.Cells.Add(cell_descricao)
                Dim cell_chaves As DataGridViewTextBoxCell = New DataGridViewTextBoxCell()
                cell_chaves.Value = item.quantidade
                row.Cells.Add(cell_chaves)
                Dim cell_status As DataGridViewTextBoxCell = New DataGridViewTextBoxCell()

                ' An id_historico of 0 means the record has no history to show, so the cell reads
                ' "--".
                If item.id_historico <> 0 Then
                    If item.retirada Then
                        cell_status.Value = item.nome + " retirou em " + CStr(item.data)
                    Else
                        cell_status.Value = item.nome + " devolveu em " + CStr(item.data)
                    End If
                Else
                    cell_status.Value = "--"
                End If

                row.Cells.Add(cell_status)
                Dim cell_opcao As DataGridViewButtonCell = New DataGridViewButtonCell()
                If item.status Then
                    cell_opcao.Value = "Devolver"
                Else
                    cell_opcao.Value = "Retirar"
                End If
                cell_opcao.FlatStyle = FlatStyle.Popup
                cell_opcao.Style.BackColor = Color.White
                cell_opcao.Tag = item
                row.Cells.Add(cell_opcao)
                _rowsAdded.Add(row)
            Next

            ' All rows are added in one call while layout is suspended.
            grid_chaveiros.Rows.AddRange(_rowsAdded.ToArray())

            grid_chaveiros.ResumeLayout()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

End Class
