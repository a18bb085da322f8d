' Event handlers of the MDI form for its status tabs: radio filtering, the communication grid,
' disarmed accounts and their image devices, device images, failures, permanencias and keys out.
' Every grid follows one pattern. A single click stores the row index in that grid's idLinha field
' and calls CarregaCliente when the clicked customer id differs from a label. A double click,
' which WinForms raises after the CellClick of the same row, calls nova_aba only when page_tabs
' returns False. Formatting handlers turn numeric status codes held in row cells into resource
' image names and Portuguese text, and the image filter toolbar keeps its choices in control Tags
' and Checked states before reloading through CarregaImagensDispositivos.
Imports Sollelin.Modelos
Imports Sollelin.Modelos.ClienteImagensDispositivos

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    '---------------------------------------------
    ' RADIOS
    '---------------------------------------------

    '---------------------------------------------
    ' DESARMADOS
    '---------------------------------------------
    '---------------------------------------------

    '---------------------------------------------
    ' IMAGENS
    '---------------------------------------------
    '---------------------------------------------

    '---------------------------------------------
    ' FALHAS & PERMANENCIAS
    '---------------------------------------------
    '---------------------------------------------


    '---------------------------------------------
    ' CHAVES FORA
    '---------------------------------------------
    '---------------------------------------------


#Region "RADIOS"


#End Region

#Region "SEM COMUNICAÇÃO"

#End Region


#Region "DESARMADOS"


#End Region

#Region "IMAGENS"


    ''' <summary>
    ''' Toggling the radio filter switches the button icon and enables or disables both combo boxes.
    ''' When it is switched on, it also refills them from Fabricantes_radio_. In both states
    ''' CarregaRadios runs last, so the list follows the new filter state.
    ''' </summary>
    Private Sub ToolStripButton_filtra_radio_Click(sender As Object, e As EventArgs) Handles ToolStripButton_filtra_radio.Click
        Try

            If ToolStripButton_filtra_radio.Checked Then

                ToolStripButton_filtra_radio.Image = My.Resources.Resources.bt_filtrar_busca
                ToolCombo_radio_fabricante.Enabled = True
                ToolSCombo_radio_modelo.Enabled = True

                ' Yields one row per distinct radio_fabricante. Each group is ordered by its own
                ' key, so First just picks a representative row. Groups keep the order in which
                ' each value first appears in Fabricantes_radio_, not alphabetical order. With no
                ' source rows CopyToDataTable throws InvalidOperationException, the Catch shows
                ' the message and CarregaRadios is skipped.
                Dim dt_fabricantes_dispositivos As DataTable = (From r In Fabricantes_radio_
                                                            Group By FabDispositivo = r("radio_fabricante")
                                                            Into groups = Group
                                                            Select (From g In groups
                                                                    Order By g("radio_fabricante")
                                                                    Select g).First).CopyToDataTable()

                ' Applies the same grouping to radio_modelo over all rows, so the model list is
                ' not narrowed to a chosen manufacturer. Example: rows (A,X), (B,X), (A,Y) give
                ' manufacturers A, B and models X, Y.
                Dim dt_modelos_dispositivos As DataTable = (From r In Fabricantes_radio_
                                                            Group By Modelo = r("radio_modelo")
                                                            Into groups = Group
                                                            Select (From g In groups
                                                                    Order By g("radio_modelo")
                                                                    Select g).First).CopyToDataTable()


                ToolCombo_radio_fabricante.Items.Clear()
                ToolCombo_radio_fabricante.Items.Add("Todos")
                ' After Clear nothing is selected, so moving to index 0 raises
                ' SelectedIndexChanged. CarregaRadios therefore also runs through that handler
                ' before the real entries below are added.
                ToolCombo_radio_fabricante.SelectedIndex = 0
                For Each r As DataRow In dt_fabricantes_dispositivos.Rows
                    ToolCombo_radio_fabricante.Items.Add(r.Item("radio_fabricante"))
                Next

                ToolSCombo_radio_modelo.Items.Clear()
                ToolSCombo_radio_modelo.Items.Add("Todos")
                ToolSCombo_radio_modelo.SelectedIndex = 0
                For Each r As DataRow In dt_modelos_dispositivos.Rows
                    ToolSCombo_radio_modelo.Items.Add(r.Item("radio_modelo"))
                Next


            Else
                ' Turning the filter off only disables the combos and leaves their items and
                ' selection in place. Switching back on rebuilds them from scratch anyway.
                ToolStripButton_filtra_radio.Image = My.Resources.Resources.bt_filtrar_busca_off
                ToolCombo_radio_fabricante.Enabled = False
                ToolSCombo_radio_modelo.Enabled = False

            End If

            CarregaRadios()

        Catch ex As Exception
            ' Any exception, including the empty-table case above, is reported in the status label
            ' instead of leaving the click handler.
            lbl_log_status.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Both combo handlers reload on every selection change, including the changes raised while the
    ''' lists are being refilled.
    ''' </summary>
    Private Sub ToolCombo_radio_fabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolCombo_radio_fabricante.SelectedIndexChanged
        CarregaRadios()

    End Sub

    Private Sub ToolSCombo_radio_modelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolSCombo_radio_modelo.SelectedIndexChanged
        CarregaRadios()

    End Sub

    ''' <summary>
    ''' In this grid the customer id is in cell 0 and the account in cell 1.
    ''' </summary>
    Private Sub GridComunicacao_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridComunicacao.CellClick

        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' RowIndex is -1 for the column header row, which is skipped. For data rows the index
            ' goes to idLinhaSemCom, the same field the double-click handler sets.
            idLinhaSemCom = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            ' Cell values are Object and are converted implicitly to Integer and String; a value
            ' that cannot convert to Integer raises InvalidCastException here.
            idCliente = selectedRow.Cells(0).Value
            Conta = selectedRow.Cells(1).Value

            ' Clicking a row of the customer already shown skips CarregaCliente. This grid
            ' compares against lbl_cadastro_conta, while the desarmados and image grids compare
            ' against lbl_IDCliente.
            If lbl_cadastro_conta.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The cell layout is the same as in the single-click handler.
    ''' </summary>
    Private Sub GridComunicacao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridComunicacao.CellDoubleClick

        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaSemCom = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(0).Value
            Conta = selectedRow.Cells(1).Value

            ' The preceding CellClick has already stored the row and loaded the customer if
            ' needed. nova_aba receives both the id and the account read above, but only when
            ' page_tabs returns False for this id.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selecting a tab reloads only that tab's content. Index 0 calls CarregaDesarmados, index 1
    ''' calls CarregaImagensDesarmados, and any other index does nothing.
    ''' </summary>
    Private Sub TabControl_desarmados_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_desarmados.Selected
        If TabControl_desarmados.SelectedIndex = 0 Then
            CarregaDesarmados()
        ElseIf TabControl_desarmados.SelectedIndex = 1 Then
            CarregaImagensDesarmados()
        End If
    End Sub

    Private Sub Grid_Desarmados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_Desarmados.CellClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaDesarmados = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            ' Cell 0 of this grid holds the status image set by the formatting handler, so the
            ' customer id sits in cell 1 and the account in cell 2.
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            ' Clicking another row of the customer already shown in lbl_IDCliente does not reload
            ' it.
            If lbl_IDCliente.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the image column lazily. Cell 0 is set only while it is still empty, so the resource
    ''' lookup happens once per row rather than on every repaint.
    ''' </summary>
    Private Sub Grid_Desarmados_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid_Desarmados.CellFormatting

        Dim dataGrid As DataGridView = sender

        If dataGrid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
            ' The resource name is "armado_" joined with the value in cell 7; for example, a value
            ' of 1 looks up "armado_1". GetObject returns Nothing for an unknown name, which
            ' leaves the cell empty, so the lookup is tried again on the next formatting pass.
            dataGrid.Rows(e.RowIndex).Cells(0).Value = DirectCast(My.Resources.ResourceManager.GetObject("armado_" & dataGrid.Rows(e.RowIndex).Cells(7).Value), System.Drawing.Image)
        End If

    End Sub


    Private Sub Grid_Desarmados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_Desarmados.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaDesarmados = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            ' Uses the same layout as the single-click handler, with the id from cell 1 and the
            ' account from cell 2. A tab is opened only when page_tabs returns False.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})

            End If

        End If
    End Sub

    Private Sub Grid_imagens_desarmados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_imagens_desarmados.CellClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' idLinhaImagensDesarmados is shared with this grid's double-click handler. Cell 0
            ' holds the connection image, so the id and account come from cells 1 and 2.
            idLinhaImagensDesarmados = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            If lbl_IDCliente.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads two codes from each row and writes derived text back into it. Cell 9 is the connection
    ''' status and cell 8 the monitoring mode; cell 10 receives the mode text and cell 11 the status
    ''' text.
    ''' </summary>
    Private Sub Grid_imagens_desarmados_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid_imagens_desarmados.CellFormatting
        Try
            Dim dataGrid As DataGridView = sender
            ' The defaults cover codes outside 0–2. For example, a status of 5 matches no branch,
            ' and the row shows conectado_0 with "Status desconhecido".
            Dim status_conexao As String = "conectado_0"
            Dim status_conexao_verbose As String = "Status desconhecido"

            'Verifica o status do dispositivo.Se conectado = 1 ou desconectado = 0
            If dataGrid.Rows(e.RowIndex).Cells(9).Value = 0 Then
                status_conexao = "conectado_0"
                status_conexao_verbose = "Status desconhecido"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(9).Value = 1 Then
                ' The resource numbering does not follow the code: status 1 maps to image
                ' conectado_2 with ON-LINE, and status 2 maps to conectado_1 with OFF-LINE.
                status_conexao = "conectado_2"
                status_conexao_verbose = "ON-LINE"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(9).Value = 2 Then
                status_conexao = "conectado_1"
                status_conexao_verbose = "OFF-LINE"
            End If

            ' The image is set only once per row, so later status changes do not replace it here.
            ' The text in cell 11, by contrast, is rewritten on every pass.
            If dataGrid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
                dataGrid.Rows(e.RowIndex).Cells(0).Value = DirectCast(My.Resources.ResourceManager.GetObject(status_conexao), System.Drawing.Image)
            End If

            ' Monitoring modes 0–4 map to fixed texts; any other value leaves cell 10 as it was.
            If dataGrid.Rows(e.RowIndex).Cells(8).Value = 0 Then
                dataGrid.Rows(e.RowIndex).Cells(10).Value = "Monitoramento não configurado"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(8).Value = 1 Then
                dataGrid.Rows(e.RowIndex).Cells(10).Value = "Monitorar sempre"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(8).Value = 2 Then
                dataGrid.Rows(e.RowIndex).Cells(10).Value = "Monitoramento associado ao alarme"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(8).Value = 3 Then
                dataGrid.Rows(e.RowIndex).Cells(10).Value = "Monitoramento por horario"
            ElseIf dataGrid.Rows(e.RowIndex).Cells(8).Value = 4 Then
                dataGrid.Rows(e.RowIndex).Cells(10).Value = "Monitoramento por agenda"
            End If

            dataGrid.Rows(e.RowIndex).Cells(11).Value = status_conexao_verbose

        Catch ex As Exception
            ' A conversion error on a code cell is shown in lbl_log_status, and the remaining
            ' assignments for that call are skipped.
            lbl_log_status.Text = ex.Message
        End Try

    End Sub

    Private Sub Grid_imagens_desarmados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_imagens_desarmados.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaImagensDesarmados = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            ' The id and account come from cells 1 and 2, as in the single-click handler. A tab
            ' opens only when page_tabs returns False.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})

            End If

        End If
    End Sub

#Region "IMAGENS POSTAIS"

#End Region

    ''' <summary>
    ''' When the row count differs the whole list is rebound. Otherwise rows are matched by position;
    ''' if a customer id differs the list is rebound, else the status cells are updated where
    ''' status_conexao changed.
    ''' The function never assigns its result, so callers always get False.
    ''' </summary>
    Public Function RefreshGridImagensDispositivos(grid As DataGridView, _dados As List(Of Device)) As Boolean
        ' Reads the current binding back as a list of Device; the grid is expected to be bound to
        ' such a list, as this method itself does when it rebinds.
        Dim temp As List(Of ClienteImagensDispositivos.Device) = grid.DataSource

        ' A change in count means devices were added or removed, so the new list replaces the
        ' binding and every row is rebuilt.
        If grid.Rows.Count <> _dados.Count Then


            grid.DataSource = _dados

        Else

            ' For Each gives no index, so pos is advanced by hand and starts at -1 to become 0 on
            ' the first item. Equal counts keep _dados(pos) in range as long as temp has one entry
            ' per grid row.
            Dim pos As Integer = -1
            For Each lin As ClienteImagensDispositivos.Device In temp
                ' Matching is by position. The grid row and the entry in _dados at the same
                ' index are compared; a different customer id means the set changed.
                pos += 1
                Dim last As ClienteImagensDispositivos.Device = _dados(pos)
                ' Rebinding replaces every row, so Exit For stops the loop instead of comparing
                ' rows of the old binding.
                If last.id_cliente <> lin.id_cliente Then
                    grid.DataSource = _dados
                    Exit For
                End If
                ' Only rows whose status changed are touched, so an unchanged refresh writes
                ' nothing. Example: old status 1 and new status 2 write 2 to cell 11, the
                ' conectado_1 image to cell 0 and "OFF-LINE" to cell 12.
                If lin.status_conexao <> last.status_conexao Then
                    Dim myRow As DataGridViewRow = grid.Rows(pos)
                    Dim status_conexao As String = "conectado_0"
                    Dim status_conexao_verbose As String = "Status desconhecido"

                    ' Uses the same code-to-resource mapping as the formatting handlers, with
                    ' defaults kept for codes outside 0–2.
                    If last.status_conexao = 0 Then
                        status_conexao = "conectado_0"
                        status_conexao_verbose = "Status desconhecido"
                    ElseIf last.status_conexao = 1 Then
                        status_conexao = "conectado_2"
                        status_conexao_verbose = "ON-LINE"
                    ElseIf last.status_conexao = 2 Then
                        status_conexao = "conectado_1"
                        status_conexao_verbose = "OFF-LINE"
                    End If

                    ' The status cell, the status image in cell 0 and the text are all refreshed,
                    ' because the formatting handler sets the image only while the cell is empty.
                    grid.Rows(myRow.Index).Cells(11).Value = last.status_conexao
                    grid.Rows(myRow.Index).Cells(0).Value = DirectCast(My.Resources.ResourceManager.GetObject(status_conexao), System.Drawing.Image)
                    grid.Rows(myRow.Index).Cells(12).Value = status_conexao_verbose
                End If
            Next

        End If

    End Function

    Private Sub GridView_imagens_dispositivos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridView_imagens_dispositivos.CellClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' The row index goes to idLinhaImagensDispositivos, which is shared with the
            ' double-click handler. The id is in cell 1 and the account in cell 2.
            idLinhaImagensDispositivos = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            ' Compared against lbl_IDCliente, so clicking another row of the same customer does
            ' not reload it.
            If lbl_IDCliente.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In this grid cell 11 holds the numeric connection status, the same cell
    ''' RefreshGridImagensDispositivos writes new codes to, and cell 12 receives the text. CInt
    ''' converts the cell value first, so a numeric string such as "1" is accepted too.
    ''' </summary>
    Private Sub GridView_imagens_dispositivos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridView_imagens_dispositivos.CellFormatting
        Try
            Dim dataGrid As DataGridView = sender
            Dim status_conexao As String = "conectado_0"
            Dim status_conexao_verbose As String = "Status desconhecido"

            'Verifica o status do dispositivo.Se conectado = 1 ou desconectado = 0
            If CInt(dataGrid.Rows(e.RowIndex).Cells(11).Value) = 0 Then
                status_conexao = "conectado_0"
                status_conexao_verbose = "Status desconhecido"
            ElseIf CInt(dataGrid.Rows(e.RowIndex).Cells(11).Value) = 1 Then
                status_conexao = "conectado_2"
                status_conexao_verbose = "ON-LINE"
            ElseIf CInt(dataGrid.Rows(e.RowIndex).Cells(11).Value) = 2 Then
                status_conexao = "conectado_1"
                status_conexao_verbose = "OFF-LINE"
            End If

            ' Cell 0 gets its image here only while it is empty; after a status change
            ' RefreshGridImagensDispositivos writes the new image itself.
            If dataGrid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
                dataGrid.Rows(e.RowIndex).Cells(0).Value = DirectCast(My.Resources.ResourceManager.GetObject(status_conexao), System.Drawing.Image)
            End If
            ' Unlike the image, the text is rewritten on every formatting pass, so it follows
            ' whatever code is now in cell 11.
            dataGrid.Rows(e.RowIndex).Cells(12).Value = status_conexao_verbose

        Catch ex As Exception
            lbl_log_status.Text = ex.Message
        End Try
    End Sub

    Private Sub GridView_imagens_dispositivos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridView_imagens_dispositivos.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaImagensDispositivos = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(2).Value

            ' The id comes from cell 1 and the account from cell 2. A new tab is requested only
            ' when page_tabs returns False.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})

            End If


        End If
    End Sub

    ''' <summary>
    ''' Switching the image filter on enables the status and manufacturer drop-downs and the apply
    ''' button, and rebuilds the manufacturer list. Switching it off disables them. Either way the
    ''' apply button ends up unchecked, so a filter has to be applied again after toggling.
    ''' </summary>
    Private Sub bt_imagens_filtrar_Click(sender As Object, e As EventArgs) Handles bt_imagens_filtrar.Click
        If bt_imagens_filtrar.Checked = True Then
            bt_imagens_filtrar.Image = My.Resources.Resources.bt_filtrar_busca
            drop_imagens_status_conexao_filtro.Enabled = True
            drop_imagens_fabricante_dispositivo.Enabled = True
            bt_imagens_aplicar_filtro.Enabled = True

            drop_imagens_fabricante_dispositivo.Items.Clear()
            drop_imagens_fabricante_dispositivo.Items.Add("Todos")
            ' Selecting index 0 raises SelectedIndexChanged, whose handler also unchecks the apply
            ' button and restores its mnu_atender icon.
            drop_imagens_fabricante_dispositivo.SelectedIndex = 0

            Dim _query = _Imagens_Fabricantes.GroupBy(Function(x) x.frabricante)

            For Each g In _query
                drop_imagens_fabricante_dispositivo.Items.Add(g.Key)
            Next


        Else
            bt_imagens_filtrar.Image = My.Resources.Resources.bt_filtrar_busca_off
            drop_imagens_status_conexao_filtro.Enabled = False
            drop_imagens_fabricante_dispositivo.Enabled = False
            bt_imagens_aplicar_filtro.Enabled = False

        End If

        bt_imagens_aplicar_filtro.Checked = False

        Try

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Each status menu item shows its icon on the drop-down and stores a code in its Tag: pendente
    ''' 0, desconectado 1, conectado 2. The icon names follow the same numbers. Choosing a status
    ''' puts the apply button back to unchecked with the mnu_atender icon, the same as a
    ''' manufacturer change does.
    ''' </summary>
    Private Sub mnu_imagens_conexao_pendente_Click(sender As Object, e As EventArgs) Handles mnu_imagens_conexao_pendente.Click
        drop_imagens_status_conexao_filtro.Image = My.Resources.Resources.conectado_0
        drop_imagens_status_conexao_filtro.Tag = 0
        bt_imagens_aplicar_filtro.Checked = False
        bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender

    End Sub
    Private Sub mnu_imagens_conexao_desconectado_Click(sender As Object, e As EventArgs) Handles mnu_imagens_conexao_desconectado.Click
        drop_imagens_status_conexao_filtro.Image = My.Resources.Resources.conectado_1
        drop_imagens_status_conexao_filtro.Tag = 1
        bt_imagens_aplicar_filtro.Checked = False
        bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender

    End Sub
    Private Sub mnu_imagens_conexao_conectado_Click(sender As Object, e As EventArgs) Handles mnu_imagens_conexao_conectado.Click
        drop_imagens_status_conexao_filtro.Image = My.Resources.Resources.conectado_2
        drop_imagens_status_conexao_filtro.Tag = 2
        bt_imagens_aplicar_filtro.Checked = False
        bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender

    End Sub

    ''' <summary>
    ''' When checked the button shows bt_cancela_32, and when unchecked it shows mnu_atender. The
    ''' reload runs in both states, so pressing it to turn the filter off also reloads the list.
    ''' </summary>
    Private Sub bt_imagens_aplicar_filtro_Click(sender As Object, e As EventArgs) Handles bt_imagens_aplicar_filtro.Click

        If bt_imagens_aplicar_filtro.Checked = False Then
            bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender
        Else
            bt_imagens_aplicar_filtro.Image = My.Resources.Resources.bt_cancela_32
        End If

        CarregaImagensDispositivos()
    End Sub

    Private Sub bt_imagens_buscar_Click(sender As Object, e As EventArgs) Handles bt_imagens_buscar.Click
        ' Searching reveals the cancel button. Pressing it hides the button again, clears the
        ' search text and reloads, so the list returns to its state before the search.
        bt_imagens_busca_cancela.Visible = True
        CarregaImagensDispositivos()
    End Sub

    Private Sub bt_imagens_busca_cancela_Click(sender As Object, e As EventArgs) Handles bt_imagens_busca_cancela.Click
        bt_imagens_busca_cancela.Visible = False
        txt_imagens_busca_parametro.Text = ""
        CarregaImagensDispositivos()
    End Sub

    Private Sub drop_imagens_fabricante_dispositivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drop_imagens_fabricante_dispositivo.SelectedIndexChanged
        bt_imagens_aplicar_filtro.Checked = False
        bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender
    End Sub

    ''' <summary>
    ''' The search parameter Tag codes are 1 for account and 2 for serial number; the icon on the
    ''' drop-down shows which one is chosen.
    ''' </summary>
    Private Sub drop_imagens_pesquisa_conta_Click(sender As Object, e As EventArgs) Handles drop_imagens_pesquisa_conta.Click
        drop_imagens_pesquisar_parametro.Image = My.Resources.Resources.filtra_conta
        drop_imagens_pesquisar_parametro.Tag = 1
    End Sub

    Private Sub drop_imagens_pesquisa_numero_serie_Click(sender As Object, e As EventArgs) Handles drop_imagens_pesquisa_numero_serie.Click
        drop_imagens_pesquisar_parametro.Image = My.Resources.Resources.filtra_numero_serie
        drop_imagens_pesquisar_parametro.Tag = 2
    End Sub


#End Region

#Region "FALHAS"

    Private Sub Grid_falhas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_falhas.CellClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' idLinhaFalhas is shared by both handlers of this grid. The layout has the id in cell
            ' 0 and the account in cell 2.
            idLinhaFalhas = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(0).Value
            Conta = selectedRow.Cells(2).Value

            ' Checks lbl_cadastro_conta, like the communication grid, before calling
            ' CarregaCliente.
            If lbl_cadastro_conta.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If

    End Sub

    Private Sub Grid_falhas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_falhas.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaFalhas = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(0).Value
            Conta = selectedRow.Cells(2).Value


            ' The id comes from cell 0 and the account from cell 2. A tab opens only when
            ' page_tabs returns False.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})

            End If

        End If

    End Sub

#End Region

#Region "PERMANENCIAS"

    Private Sub GridPermanencias_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridPermanencias.CellClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' idLinhaPermanencias is shared by both handlers. This grid has the id in cell 1 and
            ' the account in cell 3.
            idLinhaPermanencias = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(3).Value

            If lbl_cadastro_conta.Text <> idCliente Then
                CarregaCliente(idCliente)
            End If
        End If

    End Sub

    Private Sub GridPermanencias_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridPermanencias.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            idLinhaPermanencias = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(3).Value

            ' The layout is the same as in the single click, with the id from cell 1 and the
            ' account from cell 3. nova_aba runs only when page_tabs returns False.
            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})

            End If
        End If

    End Sub

#End Region

#Region "CHAVES FORA"


    ''' <summary>
    ''' The cell layout matches the permanencias grid.
    ''' </summary>
    Private Sub GridViewChavesFora_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridViewChavesFora.CellDoubleClick
        Dim idCliente As Integer
        Dim Conta As String

        'Disparar evento apenas quando outra linha for clicada
        If e.RowIndex <> -1 Then
            ' The row index is stored in idLinhaChavesFora before the tab check. The id from cell
            ' 1 and the account from cell 3 go to nova_aba.
            idLinhaChavesFora = e.RowIndex
            Dim selectedRow As DataGridViewRow
            Dim local As DataGridView = sender

            'Se click esta sendo feito em outra linha, busca valores.
            selectedRow = local.Rows(e.RowIndex)
            idCliente = selectedRow.Cells(1).Value
            Conta = selectedRow.Cells(3).Value

            If page_tabs(idCliente) = False Then
                nova_aba(New parametros_nova_aba With {.id_cliente = idCliente, .conta = Conta})
            End If
        End If

    End Sub

#End Region



End Class
