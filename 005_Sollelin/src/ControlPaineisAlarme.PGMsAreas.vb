' Builds the tree nodes that show one alarm panel's PGM outputs and its areas, including the
' electric fence. PGM nodes are looked up across TreeView_areas by the name "pgm_<id>". A node
' that already exists is detached and reused, and gets a new context menu whose items carry the
' node in their Tag. Each PGM node's own Tag holds the data the command click handlers need. Area
' nodes come from AddArea, AddCercaEletrica and AddCercaEletricaOFF, or existing fence nodes are
' updated in place. Errors go out through the erro event, and the function then returns Nothing.
Imports Sollelin.Modelos

Partial Public Class ControlPaineisAlarme
    Inherits UserControl

    ''' <summary>
    ''' Always creates a fresh folder node, then fills it with one child per entry in _painel.Pgms,
    ''' in list order.
    ''' </summary>
    Private Async Function CarregaPGMsPainel(_painel As Modelos._Cliente_novo.Paineis_Alarme) As Task(Of TreeNode)

        Try

            Dim _folderTree As New TreeNode

            With _folderTree
                ' The panel id in the name keeps each panel's PGM folder distinct.
                .Name = "pgms_painel_" & _painel.id
                .Text = "Saidas PGM"
                .ImageIndex = 92
                .SelectedImageIndex = 92
            End With

            For Each _pgm In _painel.Pgms

                Dim _node_pgm As TreeNode()

                ' The True argument searches every level of the tree, and only the first match is
                ' used.
                _node_pgm = TreeView_areas.Nodes.Find("pgm_" & _pgm.id, True)

                Dim _treenode_pgm As TreeNode

                If _node_pgm.Length > 0 Then
                    _treenode_pgm = _node_pgm(0)
                    ' A TreeNode that still has a parent cannot be added to another node, so it is
                    ' detached here before Nodes.Add puts it under the new folder.
                    _treenode_pgm.Remove()
                Else
                    _treenode_pgm = New TreeNode
                End If

                With _treenode_pgm

                    .Name = "pgm_" & _pgm.id
                    .Text = _pgm.PGM & " - " & _pgm.descricao
                    ' The tag bundles the client id, panel id, master password and the PGM itself,
                    ' so a command handler can act using only this node.
                    .Tag = New _parametros_comando_pgm With {
                        .id_cliente = DadosCliente.ID,
                        .id_painel = _painel.id,
                        .senha_master = _painel.senha_master,
                        ._pgm = _pgm
                    }
                    ' Icon index and tooltip both come from the PGM's status_, through Icone_pgm
                    ' and ToolTipText_PGM.
                    .ImageIndex = Icone_pgm(_pgm.status_)
                    .SelectedImageIndex = Icone_pgm(_pgm.status_)
                    .ToolTipText = ToolTipText_PGM(_pgm.status_)


                    ' The command menu is built only when the IP connection status is 2.
                    ' Otherwise the node is left without a ContextMenuStrip.
                    If .ContextMenuStrip IsNot Nothing Then .ContextMenuStrip.Dispose()
                    ' A reused node may still hold the menu from an earlier load, so that menu is
                    ' disposed before being cleared and is never left attached to a stale state.
                    .ContextMenuStrip = Nothing

                    If _painel.status_conexao_ip = 2 Then
                        Dim Mau_pgm As New ContextMenuStrip

                        ' Status 0 offers either activate or pulse, depending on _pgm.pulso.
                        ' Status 1 offers deactivate. Status 3 and any other value add no items.
                        If CInt(_pgm.status_) = 0 Then
                            If Not _pgm.pulso Then

                                Dim mnu_pgm_ativar As New ToolStripMenuItem
                                mnu_pgm_ativar.Name = "mau_pgm_ativar_" & _pgm.id
                                mnu_pgm_ativar.Text = "Ligar [Ativar]"
                                mnu_pgm_ativar.Tag = _treenode_pgm
                                mnu_pgm_ativar.ToolTipText = "Ligar ou Ativar a PGM!"
                                mnu_pgm_ativar.Image = My.Resources.Resources.armado_1
                                AddHandler mnu_pgm_ativar.Click, AddressOf mnu_pgm_ativar_Click
                                Mau_pgm.Items.Add(mnu_pgm_ativar)

                            Else

                                Dim mnu_pgm_pulso As New ToolStripMenuItem
                                mnu_pgm_pulso.Name = "mau_pgm_pulso_" & _pgm.id
                                ' The pulse item's caption is taken from the PGM's own
                                ' legenda_botao_pulso.
                                mnu_pgm_pulso.Text = _pgm.legenda_botao_pulso
                                mnu_pgm_pulso.Tag = _treenode_pgm
                                mnu_pgm_pulso.ToolTipText = "Acionar a PGM no modo pulso!"
                                mnu_pgm_pulso.Image = My.Resources.Resources.armado_1
                                AddHandler mnu_pgm_pulso.Click, AddressOf mnu_pgm_pulso_Click
                                Mau_pgm.Items.Add(mnu_pgm_pulso)

                            End If

                        ElseIf CInt(_pgm.status_) = 1 Then

                            Dim mnu_pgm_desativar As New ToolStripMenuItem
                            mnu_pgm_desativar.Name = "mau_pgm_desativar_" & _pgm.id
                            mnu_pgm_desativar.Text = "Desligar [Desativar]"
                            mnu_pgm_desativar.Tag = _treenode_pgm
                            mnu_pgm_desativar.ToolTipText = "Desliga ou desativa a pGM!"
                            mnu_pgm_desativar.Image = My.Resources.Resources.armado_0
                            AddHandler mnu_pgm_desativar.Click, AddressOf mnu_pgm_desativar_Click
                            Mau_pgm.Items.Add(mnu_pgm_desativar)

                        ElseIf CInt(_pgm.status_) = 3 Then

                        End If

                        ' The menu is attached only when the PGM is active and the panel allows
                        ' remote automation, and otherwise it is disposed. For example, a
                        ' connection status of 2, status_ 1 and automacao_remota False leaves the
                        ' node without a menu.
                        If _pgm.ativo And _painel.automacao_remota Then
                            .ContextMenuStrip = Mau_pgm
                        Else
                            Mau_pgm.Dispose()
                        End If

                    End If

                End With

                _folderTree.Nodes.Add(_treenode_pgm)

            Next

            _folderTree.Expand()

            Return _folderTree

        Catch ex As Exception
            ' On an exception the function ends without a Return, so the caller receives Nothing
            ' instead of a folder.
            RaiseEvent erro(0, "Carrega PGM's Painel", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Adds children to the caller's _areas_painel node and returns that same node.
    ''' </summary>
    Private Async Function CarregaAreasCliente_Alarme(_areas_painel As TreeNode, _painel As Modelos._Cliente_novo.Paineis_Alarme) As Task(Of TreeNode)
        Try


            If _painel.Areas.Count > 0 Then

                Dim id_area As Integer = 1

                For Each _area In _painel.Areas

                    ' Area number 99 is handled as the electric fence, and every other number is
                    ' handled as a normal area.
                    If Not _area.area = 99 Then

                        Dim _combo_area As Boolean = False

                        ' The flag passed to AddArea is True only when remote control, remote
                        ' activation and IP connection status 2 all hold.
                        If _painel.acesso_remoto.controle_remoto And _painel.ativacao_remota And _painel.status_conexao_ip = 2 Then
                            _combo_area = True
                        End If

                        _areas_painel.Nodes.Add(Await AddArea(_area, _painel.id, _painel.tipo_mod_ip, _painel.jfl_modelo, _combo_area, _painel.senha_master))

                    Else

                        ' When _painel.cerca is False, area 99 produces no node at all.
                        If _painel.cerca Then

                            Dim _cerca As Boolean

                            ' And binds tighter than Or. Status 81 therefore gives False
                            ' regardless of permission, and status 82 gives True unless the first
                            ' branch matched. In every other case _cerca keeps its default of
                            ' False. For example, status 1 without permission to activate matches
                            ' neither branch.
                            If _painel.cerca_eletrica_permissao_ativa And _painel.cerca_status = 1 Or _painel.cerca_status = 81 Then
                                _cerca = False
                            ElseIf _painel.cerca_eletrica_permissao_desativa And _painel.cerca_status = 2 Or _painel.cerca_status = 82 Then
                                _cerca = True
                            End If

                            ' Index 56 is kept for status 0 and for any status other than 1, 81, 2
                            ' or 82.
                            Dim ImagemList As Integer = 56

                            If Not _painel.cerca_status = 0 Then

                                If _painel.cerca_status = 1 Then
                                    ImagemList = 52
                                ElseIf _painel.cerca_status = 81 Then
                                    ImagemList = 54
                                ElseIf _painel.cerca_status = 2 Then
                                    ImagemList = 53
                                ElseIf _painel.cerca_status = 82 Then
                                    ImagemList = 55
                                End If

                                ' An existing fence node is updated where it is, keeping its
                                ' position. A new node is created only when none is found.
                                Dim node_area() As TreeNode = TreeView_areas.Nodes.Find("area_" & _area.id, True)

                                If node_area.Length > 0 Then

                                    node_area(0).Text = "Eletrificador [Cerca Elétrica]"
                                    node_area(0).Tag = _area
                                    node_area(0).ImageIndex = ImagemList
                                    node_area(0).SelectedImageIndex = ImagemList
                                    node_area(0).ToolTipText = "Eletricicador "

                                Else

                                    _areas_painel.Nodes.Add(Await AddCercaEletrica(_area, _painel.id, "Eletrificador [Cerca Elétrica]", ImagemList, "Eletrificador", _cerca, _painel.ativacao_remota, _painel.senha_master))

                                End If

                            Else

                                ' Status 0 takes the "not programmed" path. It uses the same
                                ' lookup, and when no node exists it creates one with
                                ' AddCercaEletricaOFF, passing False.
                                Dim node_area() As TreeNode = TreeView_areas.Nodes.Find("area_" & _area.id, True)

                                If node_area.Length > 0 Then

                                    node_area(0).Text = "Eletrificador [Ñ Programado]"
                                    node_area(0).Tag = _area
                                    node_area(0).ImageIndex = ImagemList
                                    node_area(0).SelectedImageIndex = ImagemList
                                    node_area(0).ToolTipText = "Eletrificador Desabilitado ou não progromado no painel de alarme!"

                                Else

                                    _areas_painel.Nodes.Add(Await AddCercaEletricaOFF(_area, "Eletrificador [Ñ Programado]", ImagemList, "Eletrificador Desabilitado ou não progromado no painel de alarme!", False))

                                End If

                            End If


                        End If

                    End If

                Next

            Else

                ' An empty Areas list yields a single placeholder node named "area_off" instead of
                ' no children.
                Dim _node_area_off As New TreeNode
                With _node_area_off
                    .Name = "area_off"
                    .Text = "Nenhuma área cadastrada"
                    .ImageIndex = 58
                    .SelectedImageIndex = 58
                    .ToolTipText = "Nenhuma área cadastrada para mostrar!"
                End With

                _areas_painel.Nodes.Add(_node_area_off)

            End If

            _areas_painel.Expand()

            Return _areas_painel

        Catch ex As Exception
            ' As in the PGM loader, the caller receives Nothing after the error event is raised.
            RaiseEvent erro(0, "Carrega Areas Cliente Alarme", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The separator's name is built from the given id, so separators in one menu get distinct
    ''' names.
    ''' </summary>
    Private Async Function _separador_strip_menu(id As Integer) As Task(Of ToolStripSeparator)
        Dim _strip_sep As New ToolStripSeparator
        _strip_sep.Name = "ToolStripSeparator" & id
        Return _strip_sep
    End Function

End Class
