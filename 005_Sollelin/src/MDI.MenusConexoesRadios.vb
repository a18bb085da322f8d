' Controls the occurrence context menu and two monitoring grids on the main form: IP/GPRS
' connections and radios. Each menu preset method shows or hides items of mnu_oc by position, so
' the item order in the menu must match the indices used here. The filter toolbar stores status
' and connection-type codes in the drop-downs' Tag properties and resets the apply button on every
' change; the apply, search and cancel-search buttons reload through CarregaIPGRS or
' CarregaRadios. CellFormatting handlers fill empty image cells by building resource names from
' code columns, and RefresGridIPGRS refreshes the connections grid in place. Clicks record the
' selected row in shared fields, and double-clicks load the client or open its tab.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.Threading.Thread
Imports System.Net.Mime.MediaTypeNames

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    'numero de abas

    'conexoes ip gprs


    Public Sub menu_ocorrencia_vtr_local()
        ' Each preset in this group sets every item from 0 to 15, so the result does not depend on
        ' which preset ran before; items 16 to 18 are left to the key presets further down. This
        ' one shows finish occurrence, start survey, cancel local, offline and start radio survey.
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = True  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = True  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = True  'cancelar local
        mnu_oc.Items(9).Visible = False 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = True 'offline
        mnu_oc.Items(14).Visible = True 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = False 'finalizar vistoria radio
    End Sub

    ''' <summary>
    ''' Differs from menu_ocorrencia_vtr_local only in hiding finish occurrence and in showing
    ''' finish radio survey (15) in place of start radio survey (14).
    ''' </summary>
    Public Sub menu_ocorrencia_vistoria()
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = False  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = True  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = True  'cancelar local
        mnu_oc.Items(9).Visible = False 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = True 'offline
        mnu_oc.Items(14).Visible = False 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = True 'finalizar vistoria radio
    End Sub
    ''' <summary>
    ''' Same visible set as menu_ocorrencia_vtr_local, minus offline and both radio survey items,
    ''' which leaves items 1, 2 and 8.
    ''' </summary>
    Public Sub menu_ocorrencia_fim_vistoria()
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = True  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = True  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = True  'cancelar local
        mnu_oc.Items(9).Visible = False 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = False 'offline
        mnu_oc.Items(14).Visible = False 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = False 'finalizar vistoria radio
    End Sub
    ''' <summary>
    ''' Shows only finish occurrence, start survey and Aceitar (item 9); cancel local is hidden
    ''' here, unlike the on-site presets.
    ''' </summary>
    Public Sub menu_ocorrencia_espera()
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = True  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = True  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = False  'cancelar local
        mnu_oc.Items(9).Visible = True 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = False 'offline
        mnu_oc.Items(14).Visible = False 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = False 'finalizar vistoria radio

    End Sub

    ''' <summary>
    ''' The three key presets touch only items 16 to 18, so they combine with any occurrence preset
    ''' without undoing it; this one shows 16 and 17 and hides 18.
    ''' </summary>
    Public Sub menu_com_chave()
        mnu_oc.Items(16).Visible = True
        mnu_oc.Items(17).Visible = True
        mnu_oc.Items(18).Visible = False


    End Sub
    ''' <summary>
    ''' Keeps item 16 visible and swaps 17 for 18 compared with menu_com_chave.
    ''' </summary>
    Public Sub menu_chave_fora()
        mnu_oc.Items(16).Visible = True
        mnu_oc.Items(17).Visible = False
        mnu_oc.Items(18).Visible = True
    End Sub
    ''' <summary>
    ''' Hides all three key items.
    ''' </summary>
    Public Sub menu_sem_chave()
        mnu_oc.Items(16).Visible = False
        mnu_oc.Items(17).Visible = False
        mnu_oc.Items(18).Visible = False

    End Sub

    ''' <summary>
    ''' Finish occurrence (item 1) is the only item from 0 to 15 left visible.
    ''' </summary>
    Public Sub menu_ocorrencia_finalizada()
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = True  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = False  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = False  'cancelar local
        mnu_oc.Items(9).Visible = False 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = False 'offline
        mnu_oc.Items(14).Visible = False 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = False 'finalizar vistoria radio

    End Sub

    ''' <summary>
    ''' Leaves the same items visible as menu_ocorrencia_fim_vistoria: 1, 2 and 8.
    ''' </summary>
    Public Sub menu_ocorrencia_retorno_app()
        mnu_oc.Items(0).Visible = False 'iniciar ocorrencia
        mnu_oc.Items(1).Visible = True  'finalizar ocorrencia
        mnu_oc.Items(2).Visible = True  'iniciar vistoria
        mnu_oc.Items(3).Visible = False 'finalizar vistoria
        mnu_oc.Items(4).Visible = False 'aceitar ocorrencia
        mnu_oc.Items(5).Visible = False 'cancelar ocorrencia
        mnu_oc.Items(6).Visible = False 'Data de retorno - Aguardando eletricista
        mnu_oc.Items(7).Visible = False 'marcar horário - Não concretizado
        mnu_oc.Items(8).Visible = True  'cancelar local
        mnu_oc.Items(9).Visible = False 'Aceitar
        mnu_oc.Items(10).Visible = False 'Marcar horário
        mnu_oc.Items(11).Visible = False 'Já resolvido 
        mnu_oc.Items(12).Visible = False 'Data de retorno - Ficou de retornar
        mnu_oc.Items(13).Visible = False 'offline
        mnu_oc.Items(14).Visible = False 'Iniciar vistoria radio
        mnu_oc.Items(15).Visible = False 'finalizar vistoria radio

    End Sub

    ''' <summary>
    ''' The button's Checked state drives all filter controls. When it is checked, the handler
    ''' enables them and rebuilds the manufacturer list from Fabricantes_. When it is unchecked, it
    ''' only disables them. Any exception is swallowed, so a failure in the query leaves the list
    ''' partly filled without notice.
    ''' </summary>
    Private Sub ToolStripButton_filtrar_conexoes_ip_Click(sender As Object, e As EventArgs) Handles ToolStripButton_filtrar_conexoes_ip.Click
        Try
            If ToolStripButton_filtrar_conexoes_ip.Checked Then
                ToolStripButton_filtrar_conexoes_ip.Image = My.Resources.bt_filtrar_busca
                ToolStripDropDownButton_filtra_status_con.Enabled = True
                ToolStripDropDownButton_filtra_con.Enabled = True
                ToolStripComboBox_fabricante.Enabled = True
                ToolStripButton_aplicar_filtro.Enabled = True
                ' Clearing first keeps repeated toggles from duplicating entries. Selecting index
                ' 0 raises SelectedIndexChanged, which resets the apply button.
                ToolStripComboBox_fabricante.Items.Clear()
                ToolStripComboBox_fabricante.Items.Add("Todos")
                ToolStripComboBox_fabricante.SelectedIndex = 0
                ' Groups the rows by tipo_modulo_ip and keeps the first row of each group, which
                ' gives one entry per distinct value in order of first appearance. For example,
                ' rows A, B, A give A then B. The OrderBy sorts inside a group on the same key, so
                ' it does not change which value is listed.
                Dim query = From r In Fabricantes_
                            Group r By g = r("tipo_modulo_ip") Into Group
                            Select Group.OrderBy(
                         Function(x) x("tipo_modulo_ip")).First()
                ' CopyToDataTable throws on an empty sequence, so Any guards the case where
                ' Fabricantes_ has no rows.
                If query.Any() Then
                    Dim _tabela = query.CopyToDataTable()
                    For Each c As DataRow In _tabela.Rows
                        ToolStripComboBox_fabricante.Items.Add(c("tipo_modulo_ip"))
                    Next
                End If
            Else
                ' Unchecking keeps the combo entries and the Tag codes, so the previous choices
                ' are still there when the filter is turned back on.
                ToolStripButton_filtrar_conexoes_ip.Image = My.Resources.bt_filtrar_busca_off
                ToolStripDropDownButton_filtra_status_con.Enabled = False
                ToolStripDropDownButton_filtra_con.Enabled = False
                ToolStripComboBox_fabricante.Enabled = False
                ToolStripButton_aplicar_filtro.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem_con_pendentes_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_con_pendentes.Click
        Try
            ToolStripDropDownButton_filtra_status_con.Image = My.Resources.conectado_0
            ' Status codes are 0, 1 and 2, stored in Tag, and each matches its image name
            ' conectado_N, the same prefix the grid uses for column 0. Every filter change
            ' unchecks the apply button and restores its idle image, so the user must apply again.
            ToolStripDropDownButton_filtra_status_con.Tag = 0
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem_con_desconectado_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_con_desconectado.Click
        Try
            ToolStripDropDownButton_filtra_status_con.Image = My.Resources.conectado_1
            ' Sets status code 1 with the matching conectado_1 image.
            ToolStripDropDownButton_filtra_status_con.Tag = 1
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripMenuItem_con_conectado_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_con_conectado.Click
        Try
            ToolStripDropDownButton_filtra_status_con.Image = My.Resources.conectado_2
            ' Sets status code 2 with the matching conectado_2 image.
            ToolStripDropDownButton_filtra_status_con.Tag = 2
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem_todas_con_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_todas_con.Click
        Try
            ToolStripDropDownButton_filtra_con.Image = My.Resources.icone_globo
            ' Connection-type codes are 0, 1 and 2 in the Tag of the second drop-down. Here 2
            ' stands for all types, uses the globe image and has no con_ image.
            ToolStripDropDownButton_filtra_con.Tag = 2
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripMenuItem_con_ethernet_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_con_ethernet.Click
        Try
            ToolStripDropDownButton_filtra_con.Image = My.Resources.con_1
            ' Code 1 uses the con_1 image, the same name the grid builds for column 9 when column
            ' 16 holds 1.
            ToolStripDropDownButton_filtra_con.Tag = 1
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripMenuItem_con_gprs_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_con_gprs.Click
        Try
            ToolStripDropDownButton_filtra_con.Image = My.Resources.con_0
            ' Code 0 uses con_0; in the grid, a connection type of 0 also selects the sim_ image
            ' for column 11.
            ToolStripDropDownButton_filtra_con.Tag = 0
            ToolStripButton_aplicar_filtro.Checked = False
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripComboBox_fabricante_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox_fabricante.Click


    End Sub

    Private Sub ToolStripComboBox_fabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox_fabricante.SelectedIndexChanged
        ' A change of manufacturer invalidates an applied filter the same way the drop-down menu
        ' items do.
        ToolStripButton_aplicar_filtro.Checked = False
        ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
    End Sub

    Private Sub ToolStripButton_aplicar_filtro_Click(sender As Object, e As EventArgs) Handles ToolStripButton_aplicar_filtro.Click
        ' Checked is read after the click has taken effect: checked shows the cancel image,
        ' unchecked the idle one. CarregaIPGRS runs in both states, so turning the filter off also
        ' reloads the grid.
        If ToolStripButton_aplicar_filtro.Checked = False Then
            ToolStripButton_aplicar_filtro.Image = My.Resources.mnu_atender
        Else
            ToolStripButton_aplicar_filtro.Image = My.Resources.bt_cancela_32
        End If
        CarregaIPGRS()
    End Sub

    ''' <summary>
    ''' Compares two tables by row and column count and then cell by cell by position with
    ''' Object.Equals. Column names and types are not compared. For example, two 3×2 tables that
    ''' differ only at row 2, column 1 return False on reaching that cell. DBNull cells compare
    ''' equal to each other. Either table being Nothing throws.
    ''' </summary>
    Public Shared Function AreTablesTheSame(
     tbl1 As DataTable,
     tbl2 As DataTable) As Boolean

        If tbl1.Rows.Count <> tbl2.Rows.Count OrElse
           tbl1.Columns.Count <> tbl2.Columns.Count Then
            Return False
        End If

        For i As Integer = 0 To tbl1.Rows.Count - 1
            For c As Integer = 0 To tbl1.Columns.Count - 1
                If Not Object.Equals(tbl1.Rows(i)(c), tbl2.Rows(i)(c)) Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    Public Sub LimpaGridConexoesIP()
        ' Removes every row from the connections grid.
        DataGridView_ip_gprs.Rows.Clear()
    End Sub
    Private Sub DataGridView_ip_gprs_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView_ip_gprs.CellFormatting
        ' CellFormatting fires often, so each image cell is filled only while it is Nothing, and
        ' the resource is looked up once per cell. The resource name joins a prefix with the code
        ' in another column; for example, 2 in column 15 gives conectado_2. An unknown name yields
        ' Nothing, so the cell stays empty and the lookup repeats.
        Dim dgw As DataGridView = DirectCast(sender, DataGridView)

        'conectado cliente
        If dgw.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
            dgw.Rows(e.RowIndex).Cells(0).Value = My.Resources.ResourceManager.GetObject("conectado_" & dgw.Rows(e.RowIndex).Cells(15).Value)
        End If

        'tipo conexao
        If dgw.Rows(e.RowIndex).Cells(9).Value Is Nothing Then
            dgw.Rows(e.RowIndex).Cells(9).Value = My.Resources.ResourceManager.GetObject("con_" & dgw.Rows(e.RowIndex).Cells(16).Value)
        End If
        'tipo equipamento
        If dgw.Rows(e.RowIndex).Cells(10).Value Is Nothing Then
            dgw.Rows(e.RowIndex).Cells(10).Value = My.Resources.ResourceManager.GetObject("ip_" & dgw.Rows(e.RowIndex).Cells(17).Value)
        End If

        ' Column 16 holds the connection type and selects the image for column 11. A value of 0
        ' uses sim_ plus the code in column 18, and 1 uses importante_0. Any other value leaves
        ' column 11 empty. The comparison with an Object cell relies on late-bound conversion.
        If dgw.Rows(e.RowIndex).Cells(16).Value = 0 Then
            If dgw.Rows(e.RowIndex).Cells(11).Value Is Nothing Then
                dgw.Rows(e.RowIndex).Cells(11).Value = My.Resources.ResourceManager.GetObject("sim_" & dgw.Rows(e.RowIndex).Cells(18).Value)
            End If
        ElseIf dgw.Rows(e.RowIndex).Cells(16).Value = 1 Then
            If dgw.Rows(e.RowIndex).Cells(11).Value Is Nothing Then
                dgw.Rows(e.RowIndex).Cells(11).Value = My.Resources.importante_0
            End If
        End If
        'nivel
        If dgw.Rows(e.RowIndex).Cells(12).Value Is Nothing Then
            ' The level image comes from the code in column 19.
            dgw.Rows(e.RowIndex).Cells(12).Value = My.Resources.ResourceManager.GetObject("nivel_" & dgw.Rows(e.RowIndex).Cells(19).Value)
        End If
    End Sub

    ''' <summary>
    ''' Expects grid.DataSource to be a DataTable with the same column layout as _dados, since cells
    ''' are matched by position. When the row counts differ, the whole source is replaced. Otherwise
    ''' only changed cells are copied into the bound table, which keeps the current rows, scroll
    ''' position and selection.
    ''' </summary>
    Public Shared Function RefresGridIPGRS(grid As DataGridView, _dados As DataTable) As Boolean
        Dim _retorno As Boolean
        Dim _dado_agora As DataTable = grid.DataSource
        If _dado_agora.Rows.Count <> _dados.Rows.Count Then
            grid.DataSource = _dados
        Else
            For i As Integer = 0 To _dado_agora.Rows.Count - 1
                For c As Integer = 0 To _dado_agora.Columns.Count - 1
                    If Not Object.Equals(_dado_agora.Rows(i)(c), _dados.Rows(i)(c)) Then
                        ' The bound row is updated first, and then the image cells of that row are
                        ' reassigned unconditionally from its code columns. This is needed because
                        ' the CellFormatting handler fills only empty cells and would leave a
                        ' stale image. A row with several changed cells has its images rebuilt
                        ' once per changed cell.
                        _dado_agora.Rows(i)(c) = _dados.Rows(i)(c)
                        'conectado cliente
                        grid.Rows(i).Cells(0).Value = My.Resources.ResourceManager.GetObject("conectado_" & grid.Rows(i).Cells(15).Value)
                        'tipo conexao
                        grid.Rows(i).Cells(9).Value = My.Resources.ResourceManager.GetObject("con_" & grid.Rows(i).Cells(16).Value)
                        'tipo equipamento
                        grid.Rows(i).Cells(10).Value = My.Resources.ResourceManager.GetObject("ip_" & grid.Rows(i).Cells(17).Value)

                        ' Column 16 selects the column 11 image the same way as in the
                        ' CellFormatting handler; any other value leaves the old image in place.
                        If grid.Rows(i).Cells(16).Value = 0 Then
                            grid.Rows(i).Cells(11).Value = My.Resources.ResourceManager.GetObject("sim_" & grid.Rows(i).Cells(18).Value)
                        ElseIf grid.Rows(i).Cells(16).Value = 1 Then
                            grid.Rows(i).Cells(11).Value = My.Resources.importante_0
                        End If

                        grid.Rows(i).Cells(12).Value = My.Resources.ResourceManager.GetObject("nivel_" & grid.Rows(i).Cells(19).Value)
                    End If
                Next
            Next
        End If


        Return _retorno

    End Function
    Private Sub DataGridView_ip_gprs_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_ip_gprs.CellClick
        ' Records the clicked row for use elsewhere. A header click stores -1.
        linha_conexoes_ip_selecionada = e.RowIndex
    End Sub

    Private Sub DataGridView_ip_gprs_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_ip_gprs.CellDoubleClick
        ' A double-click on the header row (index -1) is ignored.
        If e.RowIndex = -1 Then Exit Sub
        linha_conexoes_ip_selecionada = e.RowIndex

        Dim dgw As DataGridView = DirectCast(sender, DataGridView)
        ' Column 1 holds the client id and column 2 the account, both converted implicitly from
        ' the cell values.
        Dim _id_cliente As Integer = dgw.Rows(e.RowIndex).Cells(1).Value
        Dim _conta As String = dgw.Rows(e.RowIndex).Cells(2).Value
        ' If the account differs from the one in lbl_cadastro_conta, the client is loaded. If it
        ' is the same client, a new tab is opened only when page_tabs returns False for that id.
        If lbl_cadastro_conta.Text <> _conta Then
            CarregaCliente(_id_cliente)
        Else
            If page_tabs(_id_cliente) = False Then
                Dim nova_aba_param As New parametros_nova_aba
                nova_aba_param.id_cliente = _id_cliente
                nova_aba_param.conta = _conta
                nova_aba(nova_aba_param)
            End If
        End If
    End Sub

    Private Sub ToolStripButton_busca_conta_Click(sender As Object, e As EventArgs) Handles ToolStripButton_busca_conta.Click
        ' Shows the cancel button so the search can be undone, then reloads the connections grid.
        ToolStripButton_cancela_busca.Visible = True
        CarregaIPGRS()
    End Sub

    Private Sub ToolStripButton_cancela_busca_Click(sender As Object, e As EventArgs) Handles ToolStripButton_cancela_busca.Click
        ' The search box is cleared before the reload, so the reload runs with an empty account
        ' term.
        ToolStripTextBox_conta.Text = ""
        ToolStripButton_cancela_busca.Visible = False
        CarregaIPGRS()
    End Sub

    Public Sub LimpaGridRadios()
        ' Removes every row from the radios grid.
        DataGridRadios.Rows.Clear()
    End Sub

    Private Sub DataGridRadios_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridRadios.CellFormatting
        ' Follows the same fill-once rule as the connections grid, with codes in columns 10 and 11
        ' feeding the images in columns 0 and 9. For example, 1 in column 10 gives conectado_1.
        Dim dgw As DataGridView = DirectCast(sender, DataGridView)

        'conectado cliente
        If dgw.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
            dgw.Rows(e.RowIndex).Cells(0).Value = My.Resources.ResourceManager.GetObject("conectado_" & dgw.Rows(e.RowIndex).Cells(10).Value)
        End If
        'nivel
        If dgw.Rows(e.RowIndex).Cells(9).Value Is Nothing Then
            dgw.Rows(e.RowIndex).Cells(9).Value = My.Resources.ResourceManager.GetObject("nivel_" & dgw.Rows(e.RowIndex).Cells(11).Value)
        End If
    End Sub


    Private Sub DataGridRadios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRadios.CellClick
        ' Records the clicked radio row in its own field, separate from the connections selection.
        ' A header click stores -1.
        linha_radios_selecionada = e.RowIndex
    End Sub
    Private Sub DataGridRadios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRadios.CellDoubleClick
        ' Follows the connections grid double-click: header rows are ignored, and then the client
        ' is either loaded or given a tab depending on lbl_cadastro_conta and page_tabs.
        If e.RowIndex = -1 Then Exit Sub
        linha_radios_selecionada = e.RowIndex

        Dim dgw As DataGridView = DirectCast(sender, DataGridView)
        Dim _id_cliente As Integer = dgw.Rows(e.RowIndex).Cells(1).Value
        Dim _conta As String = dgw.Rows(e.RowIndex).Cells(2).Value
        If lbl_cadastro_conta.Text <> _conta Then
            CarregaCliente(_id_cliente)
        Else
            If page_tabs(_id_cliente) = False Then
                Dim nova_aba_param As New parametros_nova_aba
                nova_aba_param.id_cliente = _id_cliente
                nova_aba_param.conta = _conta
                nova_aba(nova_aba_param)
            End If
        End If
    End Sub
    Private Sub ToolStripButton_radio_busca_conta_Click(sender As Object, e As EventArgs) Handles ToolStripButton_radio_busca_conta.Click
        ' Shows the radio cancel button and reloads the radios grid.
        ToolStripButton_radio_cancela_busca.Visible = True
        CarregaRadios()
    End Sub

    Private Sub ToolStripButton_radio_cancela_busca_Click(sender As Object, e As EventArgs) Handles ToolStripButton_radio_cancela_busca.Click
        ' Clears the radio search box before reloading, so CarregaRadios runs with an empty
        ' account term.
        ToolStripTextBox_radios_conta.Text = ""
        ToolStripButton_radio_cancela_busca.Visible = False
        CarregaRadios()
    End Sub


End Class
