' Builds the WinForms tree nodes for an alarm panel's areas (partitions), the zones in each area
' and the electric fence, and gives each node a context menu for remote commands. AddArea
' refreshes or creates an area node, fills its menu from the area's status and permissions, then
' awaits AddZonaAlarme once per zone and appends the zone nodes it returns. Area and zone nodes
' are looked up by the names "area_" and "zona_" plus the model id, so a node from an earlier load
' is detached and reused rather than duplicated. The caller must insert the returned node into the
' tree. Menu items carry their command parameters in Tag, and the click handlers read them from
' there.
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports Newtonsoft.Json
Imports Sollelin.Modelos

Partial Public Class ControlPaineisAlarme
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns the area node detached from the tree. It is either the existing node found by name
    ''' or a new one, updated with the current legend, icon, tooltip, arming menu and one child node
    ''' per zone.
    ''' </summary>
    Private Async Function AddArea(ByVal Area As Modelos._Cliente_novo.Area_, ByVal id_painel As Integer, tipo_mod_ip As Integer, jfl_modelo As String, ativacao_remota As Boolean, senha_master As String) As Task(Of TreeNode)
        Dim ultimo_acesso = Area.ultimo_acesso

        ' Whole seconds between the area's last access and now. For example, an access two minutes
        ' ago gives 120, which converte_segundos turns into the text that ends the legend.
        Dim segundos As Int64 = DateDiff(DateInterval.Second, ultimo_acesso, Now)
        ' The same index is used for ImageIndex and SelectedImageIndex below, so the icon does not
        ' change when the node is selected.
        Dim img_area As Integer = icone_status_area(Area.ativa_painel, Area.status, Area.alarme, Area.auto_arme_horario, Area.particao_pronta)
        Dim legenda As String
        ' Active areas show the last user and the elapsed time, for example "3 - Garage, Ultimo
        ' usuário 7 - <name> a <converted seconds>". Inactive areas show only the number, the
        ' description and the disabled mark.
        If Area.ativa_painel Then
            legenda = Area.area & " - " & Area.descricao & ", Ultimo usuário " & Area.ultimo_usuario & " - " & Area.ultimo_usuario_nome & " a " & converte_segundos(segundos)
        Else
            legenda = Area.area & " - " & Area.descricao & " [Desativada]"
        End If

        Dim tooltips As String = ""
        ' The two tooltip parts are independent. A disarmed, ready area with auto-arm gets both
        ' parts joined, and an area with neither flag gets an empty tooltip.
        If Area.status = 0 And Area.particao_pronta = True Then
            tooltips &= "[Area Pronta para Ativar] "
        End If
        If Area.auto_arme_horario = True Then
            tooltips &= " [Auto Arme às " & Area.horario_auto_arme & "]"
        End If

        ' cria o treenode ou pega o existente
        Dim _node_area = TreeView_areas.Nodes.Find("area_" & Area.id, True)
        Dim tn_area As TreeNode
        ' Remove detaches the found node from its parent so the caller can add it again without it
        ' appearing twice. Find searches child nodes as well because of the True argument.
        If _node_area.Length > 0 Then
            tn_area = _node_area(0)
            tn_area.Remove()
        Else
            tn_area = New TreeNode
        End If

        ' The name must stay "area_" plus the id, because the Find above depends on it on the next
        ' refresh. AddCercaEletrica uses the same prefix.
        tn_area.Name = "area_" & Area.id
        tn_area.Text = legenda
        tn_area.Tag = Area
        tn_area.ImageIndex = img_area
        tn_area.SelectedImageIndex = img_area
        tn_area.ToolTipText = tooltips



        ' monta menus para armar e desarmar
        Dim mnu_area As New ContextMenuStrip

        'STATUS Particao 
        '    0 - Particao Desarmada
        '    1 - Particao Armada Ausente 
        '    2 - Particao Armada Presente
        Select Case Area.status
            ' Status 0 (disarmed) offers only arming commands. Each item's Tag carries the panel
            ' partition number (Area.area, not the database id), the client, the panel and the
            ' master password for the click handler.
            Case 0
                If Area.permissao_armar = True Then
                    Dim mau_area_armar_normal = New ToolStripMenuItem With {
                            .Name = "mau_area_armar_normal_" & Area.id,
                            .Text = "Armar [Ativar]",
                            .Tag = New parametros_mnu_comando With {.id_particao = Area.area, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master},
                            .ToolTipText = "Ativar area no modo normal!",
                            .Image = My.Resources.area_ativacao_total}
                    AddHandler mau_area_armar_normal.Click, AddressOf mnu_area_armar_normal_Click
                    mnu_area.Items.Add(mau_area_armar_normal)
                End If
                ' Forced arming uses the same permissao_armar flag as normal arming, so the two
                ' items appear together or not at all.
                If Area.permissao_armar = True Then
                    Dim mau_area_armar_normal = New ToolStripMenuItem With {
.Name = "mau_area_armar_forcado_" & Area.id,
.Text = "Armar Forcado",
.Tag = New parametros_mnu_comando With {.id_particao = Area.area, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master},
.ToolTipText = "Ativar no modo forçado!",
.Image = My.Resources.area_ativacao_parcial}
                    AddHandler mau_area_armar_normal.Click, AddressOf mnu_area_armar_forcado_Click
                    mnu_area.Items.Add(mau_area_armar_normal)
                End If
                If Area.permissao_armar_stay = True Then


                    ' Stay arming is controlled by its own permission, permissao_armar_stay,
                    ' separate from normal arming.
                    Dim mau_area_armar_ficar = New ToolStripMenuItem With {
                            .Name = "mau_area_armar_ficar_" & Area.id,
                            .Text = "Armar Ficar",
                            .Tag = New parametros_mnu_comando With {.id_particao = Area.area, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master},
                            .ToolTipText = "Ativar no modo ficar!",
                            .Image = My.Resources.area_ativacao_parcial}
                    AddHandler mau_area_armar_ficar.Click, AddressOf mnu_area_armar_ficar_Click

                    mnu_area.Items.Add(mau_area_armar_ficar)
                End If

                ' Away arming depends on permissao_armar_away and is wired to
                ' mnu_area_armar_dormir_Click.
                If Area.permissao_armar_away = True Then
                    Dim mau_area_armar_dormir = New ToolStripMenuItem With {
                            .Name = "mau_area_armar_sair_" & Area.id,
                            .Text = "Armar Sair",
                            .Tag = New parametros_mnu_comando With {.id_particao = Area.area, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master},
                            .ToolTipText = "Ativar no modo sair!",
                            .Image = My.Resources.area_ativacao_parcial}
                    AddHandler mau_area_armar_dormir.Click, AddressOf mnu_area_armar_dormir_Click
                    mnu_area.Items.Add(mau_area_armar_dormir)
                End If


            ' Armed away (1) or armed stay (2) offers only disarming. Any other status value
            ' leaves the menu empty.
            Case 1, 2
                If Area.permissao_desarma = True Then
                    Dim mau_area_desarme As New ToolStripMenuItem With {
                       .Name = "mau_area_desarmar_" & Area.id,
                       .Text = "Desarmar [Desativar]",
                       .Tag = New parametros_mnu_comando With {.id_particao = Area.area, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master},
                       .ToolTipText = "Desativa a area!",
                       .Image = My.Resources.area_desativacao}
                    AddHandler mau_area_desarme.Click, AddressOf mnu_area_desarmar_Click
                    mnu_area.Items.Add(mau_area_desarme)
                End If

        End Select

        ' The menu is attached only when the area is active on the panel and the panel allows
        ' remote activation. Otherwise the menu built above is not attached to this node.
        If Area.ativa_painel = True And ativacao_remota = True Then
            tn_area.ContextMenuStrip = mnu_area
        End If

#Region "ZONAS"
        ' Zones are awaited one at a time, so the child order follows Area.zonas. The full zone
        ' list goes with each call so that the zone's apply item can send every zone of the area.
        For Each zona As Modelos._Cliente_novo.Zona_ In Area.zonas
            tn_area.Nodes.Add(Await AddZonaAlarme(id_painel, Area.status, Area.zonas, zona, senha_master))
        Next
#End Region

        ' Expanding here shows the zone children as soon as the caller places the node in the
        ' tree.
        tn_area.Expand()

        Return tn_area
    End Function

    ''' <summary>
    ''' Builds or reuses the node for one zone. Its icon and legend are derived from the area status
    ''' together with the zone's own flags. On any exception it logs the error and returns a blank
    ''' node, so the area still loads.
    ''' </summary>
    Private Async Function AddZonaAlarme(ByVal id_painel As Integer, Area_status As Integer, zonaz As List(Of Modelos._Cliente_novo.Zona_), zona As Modelos._Cliente_novo.Zona_, senha_master As String) As Task(Of TreeNode)
        Try

            ' trata a camera associada a zona
            Dim img_codigo = converte_codigo_imagem_zona(Area_status, zona.silencioso, zona.temporizado, zona.panico, zona.ronda, zona.status_alarme, zona.status_zona)
            Dim legenda = converte_legenda_zona(Area_status, zona.status_alarme, zona.status_zona)

            ' cria o treenode ou pega o existente
            Dim _node_zona = TreeView_areas.Nodes.Find("zona_" & zona.id, True)
            Dim TN_zona As TreeNode
            If _node_zona.Length > 0 Then
                TN_zona = _node_zona(0)
                TN_zona.Remove()
            Else
                TN_zona = New TreeNode
            End If

            TN_zona.Name = "zona_" & zona.id
            TN_zona.Text = zona.zona & " - " & zona.tipo_sensor & " - " & zona.descricao
            TN_zona.Tag = zona
            TN_zona.ImageIndex = img_codigo
            TN_zona.SelectedImageIndex = img_codigo

            ' Only active zones get a context menu. Disabled zones get only the "[ Desabilitada ]"
            ' tooltip.
            If zona.ativa Then

                TN_zona.ToolTipText = "[ " & legenda & " ] "

                '###################### menu ############################
                Dim mnu As New ContextMenuStrip

                ' The anul and normalize items carry the zone node itself in Tag, so their
                ' handlers reach the zone model through the node's Tag.
                Dim mau_zona_anula = New ToolStripMenuItem With {
                   .Name = "mau_zona_anula_" & zona.id,
                   .Text = "Anular [Inibir]",
                   .Tag = TN_zona,
                   .ToolTipText = "Anula ou Inibe o setor ou zona, desativa temporariamente!",
                   .Image = My.Resources.notificacaoes_off}
                ' The inibida flag makes the two items mutually exclusive. A bypassed zone shows
                ' only Normalizar, and any other zone shows only Anular.
                If zona.inibida = True Then mau_zona_anula.Visible = False
                AddHandler mau_zona_anula.Click, AddressOf mnu_zona_anular_Click

                Dim mau_zona_normaliza = New ToolStripMenuItem With {
                    .Name = "mau_zona_normaliza_" & zona.id,
                    .Text = "Normalizar",
                    .Tag = TN_zona,
                    .ToolTipText = "Cancela a anulação ou nomaliza a zona se estiver anulada!",
                    .Image = My.Resources.notificacaoes_on}
                If zona.inibida = False Then mau_zona_normaliza.Visible = False
                AddHandler mau_zona_normaliza.Click, AddressOf mnu_zona_normalizar_Click

                ' The apply item carries the area's whole zone list, so several zones marked as
                ' bypassed can be sent in one command.
                Dim mau_zona_aplicar = New ToolStripMenuItem With {
                    .Name = "mau_zona_aplicar_" & zona.id,
                    .Text = "Aplicar Anulação",
                    .Tag = New _parametros_aplica_anulacao With {.id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master, ._zonas = zonaz},
                    .ToolTipText = "Aplica a anulação, é possível selecionar mais de uma zona anulada ao mesmo tempo, basta anular outra antes de aplicar!",
                    .Image = My.Resources.mnu_atender}
                AddHandler mau_zona_aplicar.Click, AddressOf mnu_zona_aplicar_Click


                mnu.Items.Add(mau_zona_anula)
                mnu.Items.Add(mau_zona_normaliza)
                ' The separator helper gets the current item count, which is 2 at this point.
                mnu.Items.Add(Await _separador_strip_menu(mnu.Items.Count))
                mnu.Items.Add(mau_zona_aplicar)

                TN_zona.ContextMenuStrip = mnu
                '###################### menu ############################

            Else
                TN_zona.ToolTipText = "[ Desabilitada ] "
            End If
            Return TN_zona
        Catch ex As Exception
            ' Invoke runs the log delegate on the control's UI thread, because this method may be
            ' running after an await.
            Invoke(New log_sistema(AddressOf tortaren.Log_atividades), "Add Zona:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New TreeNode
        End Try
    End Function


    ''' <summary>
    ''' The options of an alarm zone (its camera only for clients with CFTV), read by the zone's
    ''' double-click.
    ''' </summary>
    Private Function ParametroZona(zona As Modelos._Cliente_novo.Zona_) As _parametro_zona
        Dim _parametros As New _parametro_zona With {
            .id = zona.id,
            .zona = zona.zona
            }
        ' The camera flag is copied only for clients with CFTV; otherwise it keeps its default.
        ' The associated camera object and the bypass permission are copied in every case.
        If DadosCliente.cftv Then _parametros.camera = zona.camera
        _parametros._camera = zona._camera_associada
        _parametros.anulavel = zona.permite_anular
        Return _parametros
    End Function

    ''' <summary>
    ''' Builds a leaf node named "acionador_" plus the id. Its Tag holds a _parametro_zona filled in
    ''' the same way as ParametroZona, but from loose arguments instead of a zone model. It is
    ''' always a new node and is never looked up or reused.
    ''' </summary>
    Private Async Function AddZona(ByVal id As Integer, ByVal zona As Integer, ByVal nome As String, ByVal imagem As Integer _
                                   , ByVal camera As Boolean, ByVal _camera As Modelos.CameraItem, ByVal anualael As Boolean _
             , ByVal ativa As Boolean, ByVal legenda As String, anulada As Boolean) As Task(Of TreeNode)

        Try
            Dim _parametros As New _parametro_zona With {
                .id = id,
                .zona = zona
                }
            If DadosCliente.cftv Then _parametros.camera = camera
            _parametros._camera = _camera
            _parametros.anulavel = anualael


            Dim aciona = New TreeNode With {
                .Name = "acionador_" & id,
                .Text = nome,
                .Tag = _parametros,
                .ImageIndex = imagem,
                .SelectedImageIndex = imagem
                }
            ' The tooltip starts with the legend for active zones or with "[ Desabilitada ]" for
            ' disabled ones, and the name follows in both cases.
            If ativa = True Then
                aciona.ToolTipText = "[ " & legenda & " ] " & nome
            Else
                aciona.ToolTipText = "[ Desabilitada ] " & nome
            End If
            Return aciona
        Catch ex As Exception
            ' Failures are logged on the UI thread and a blank node is returned, as in
            ' AddZonaAlarme.
            Invoke(New log_sistema(AddressOf tortaren.Log_atividades), "Add Zona:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New TreeNode
        End Try
    End Function

    ''' <summary>
    ''' This always creates a new node, and its Tag is the fence's area model, as the update in
    ''' CarregaAreasCliente_Alarme sets it.
    ''' </summary>
    Private Async Function AddCercaEletrica(ByVal Area As Modelos._Cliente_novo.Area_,
                               id_painel As Integer, ByVal nome As String,
                               ByVal imagem As Integer, legenda As String, _status As Boolean, ativacao_remota As Boolean, senha_master As String) As Task(Of TreeNode)
        ' Here the command's partition id is the area's database id (Area.id), unlike AddArea,
        ' which sends Area.area.
        Dim id As Integer = Area.id
        Dim CerCa_node = New TreeNode With {
            .Name = "area_" & id,
            .Text = nome,
            .Tag = Area,
            .ImageIndex = imagem,
            .SelectedImageIndex = imagem,
            .ToolTipText = legenda
            }

        ' monta menus para armar e desarmar
        Dim mnuAtivaDesativaEletrificador = New ToolStripMenuItem With {
            .Name = "mnuAtivaDesativaEletrificador_" & id
            }

        ' _status true means the fence is currently on, so the item offers to turn it off and
        ' carries status False, the state to set. When _status is false the item offers to turn it
        ' on and carries status True.
        If _status Then
            mnuAtivaDesativaEletrificador.Text = "Desativa Eletrificador"
            mnuAtivaDesativaEletrificador.Tag = New parametros_mnu_comando _
                With {.id_particao = id, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master, .status = False}
            mnuAtivaDesativaEletrificador.ToolTipText = "Desativa a cerca eletrica"
            mnuAtivaDesativaEletrificador.Image = My.Resources.armado_1
        Else
            mnuAtivaDesativaEletrificador.Text = "Ativa Eletrificador"
            mnuAtivaDesativaEletrificador.Tag = New parametros_mnu_comando _
                With {.id_particao = id, .id_cliente = DadosCliente.ID, .id_painel = id_painel, .senha_master = senha_master, .status = True}
            mnuAtivaDesativaEletrificador.ToolTipText = "Ativa a cerca eletrica"
            mnuAtivaDesativaEletrificador.Image = My.Resources.armado_0
        End If
        ' The fence name is added after both tooltip texts, for example "Ativa a cerca eletrica -
        ' <nome>".
        mnuAtivaDesativaEletrificador.ToolTipText &= " - " & nome

        Dim mnu_area As New ContextMenuStrip

        AddHandler mnuAtivaDesativaEletrificador.Click, AddressOf _mnu_ativa_eletrificador_Click
        mnu_area.Items.Add(mnuAtivaDesativaEletrificador)

        ' The menu is attached only when remote activation is allowed. Otherwise the node shows
        ' state only.
        If ativacao_remota = True Then
            CerCa_node.ContextMenuStrip = mnu_area
        End If

        Return CerCa_node

    End Function
End Class
