' Builds the tree node for one alarm panel partition with its right-click command menu, and
' declares a zone parameter structure and the delegate signatures used by the class. Add_vulcano
' creates the node, fills a ContextMenuStrip with command items whose Click events go to handler
' methods of this class, and returns the node to the caller. Each handler gets its context from
' the clicked item's Tag: either the panel model itself or a parametros_mnu_comando record with
' partition, client and panel ids plus the master password. Which items are enabled, and whether
' the menu is attached at all, depends on the panel's connection status and two Boolean arguments.
Imports System.Resources
Imports Sollelin.Controles.ControlBases
Imports System.Web
Imports System.Threading.Tasks
Imports WebEye.Controls.WinForms.StreamPlayerControl

Partial Public Class ControlPaineisAlarme
    Inherits UserControl


    ''' <summary>
    ''' Returns a new TreeNode and never adds it to a tree itself. The only awaits are the separator
    ''' calls, so the menu items come out in the order they are written here.
    ''' </summary>
    Private Async Function Add_vulcano(id As Integer, _painel As Modelos._Cliente_novo.Paineis_Alarme, nome As String, imagem As Integer, legenda As String, ativa_painel As Boolean, ativacao_remota As Boolean, senha_master As String) As Task(Of TreeNode)
        ' Status-gated items are enabled only when status_conexao_ip equals 2. Any other value
        ' leaves this False, which disables monitoring, clock, reset and reconnect but not the
        ' other items.
        Dim ativa_painel_ As Boolean = False
        If _painel.status_conexao_ip = 2 Then
            ativa_painel_ = True
        End If

        Dim _intelbras As New TreeNode()
        ' The node name combines the literal "Painel" with the partition id, so id 7 gives
        ' "Painel7". The same id is later stored as id_particao in the command Tags.
        _intelbras.Name = "Painel" & id
        _intelbras.Text = nome
        ' The panel model stays on the node's Tag, so code that reads the node can reach the panel
        ' without a separate lookup.
        _intelbras.Tag = _painel
        _intelbras.ImageIndex = imagem
        ' Both image indexes are set to the same value, so the icon does not change when the node
        ' is selected.
        _intelbras.SelectedImageIndex = imagem
        _intelbras.ToolTipText = legenda


        Dim _art_Menu_Strip As New ContextMenuStrip


        '------------- eventos
        Dim _art_mnu_painel_monitorar_atualizar As New ToolStripMenuItem()
        ' Items that take the panel model as Tag are named with _painel.id. The login, general
        ' alarm and silence items are named with the partition id instead, so two partitions of
        ' one panel get distinct names for those three items only.
        _art_mnu_painel_monitorar_atualizar.Name = "mnu_painel_monitorar_atualizar" & _painel.id
        _art_mnu_painel_monitorar_atualizar.Text = "Atualizar Status [Monitorar]"
        _art_mnu_painel_monitorar_atualizar.Tag = _painel
        _art_mnu_painel_monitorar_atualizar.ToolTipText = "Sincroniza os dados de status com o painel de alarme!"
        _art_mnu_painel_monitorar_atualizar.Image = My.Resources.bt_sinc_dados_24_1
        ' This item, clock, reset and reconnect all follow the connection-status flag. They stay
        ' visible but greyed out while the status is not 2.
        _art_mnu_painel_monitorar_atualizar.Enabled = ativa_painel_
        AddHandler _art_mnu_painel_monitorar_atualizar.Click, AddressOf mnu_painel_monitorar_atualizar_Click
        _art_Menu_Strip.Items.Add(_art_mnu_painel_monitorar_atualizar)




        Dim _art_mnu_painel_Login_Vulcano As New ToolStripMenuItem()
        _art_mnu_painel_Login_Vulcano.Name = "mnuVulcanoLogar_" & id
        _art_mnu_painel_Login_Vulcano.Text = "Logar no Painel"
        ' A new parametros_mnu_comando is built for each command item. DadosCliente.ID is read
        ' here, while the menu is built, so the Tag keeps the client id current at that moment
        ' even if DadosCliente changes later.
        _art_mnu_painel_Login_Vulcano.Tag = New parametros_mnu_comando With {.id_particao = id, .id_cliente = DadosCliente.ID, .id_painel = _painel.id, .senha_master = senha_master}
        _art_mnu_painel_Login_Vulcano.ToolTipText = "Loga no painel, libera o envio de comandos!"
        _art_mnu_painel_Login_Vulcano.Image = My.Resources.lock_0
        AddHandler _art_mnu_painel_Login_Vulcano.Click, AddressOf _mnu_vulcano_logar_Click
        _art_Menu_Strip.Items.Add(_art_mnu_painel_Login_Vulcano)


        ' Each separator gets the current item count. After the two items above the count is 2,
        ' and at the next separator it is 3.
        _art_Menu_Strip.Items.Add(Await _separador_strip_menu(_art_Menu_Strip.Items.Count))


        Dim _art_mnu_painel_Update_Relogio As New ToolStripMenuItem()
        _art_mnu_painel_Update_Relogio.Name = "mnu_painel_relogio" & _painel.id
        _art_mnu_painel_Update_Relogio.Text = "Acertar Horário [Relógio]"
        _art_mnu_painel_Update_Relogio.Tag = _painel
        _art_mnu_painel_Update_Relogio.ToolTipText = "Ajusta relógio no dispositivo remoto!"
        _art_mnu_painel_Update_Relogio.Image = My.Resources.bt_justa_relogio_24_1
        _art_mnu_painel_Update_Relogio.Enabled = ativa_painel_
        AddHandler _art_mnu_painel_Update_Relogio.Click, AddressOf mnu_painel_relogio_Click
        _art_Menu_Strip.Items.Add(_art_mnu_painel_Update_Relogio)

        _art_Menu_Strip.Items.Add(Await _separador_strip_menu(_art_Menu_Strip.Items.Count))

        Dim _art_mnu_painel_Vulcano_AG As New ToolStripMenuItem()
        _art_mnu_painel_Vulcano_AG.Name = "mnuVulcanoAlarmeGeral_" & id
        _art_mnu_painel_Vulcano_AG.Text = "Alarme Geral"
        ' Login, general alarm and silence have no Enabled assignment, so they stay enabled
        ' whatever the connection status. The handler gets partition, client, panel and password
        ' only through this Tag.
        _art_mnu_painel_Vulcano_AG.Tag = New parametros_mnu_comando With {.id_particao = id, .id_cliente = DadosCliente.ID, .id_painel = _painel.id, .senha_master = senha_master}
        _art_mnu_painel_Vulcano_AG.ToolTipText = "Aciona o Alarme Geral do Painel!"
        _art_mnu_painel_Vulcano_AG.Image = My.Resources.notificacaoes_on
        AddHandler _art_mnu_painel_Vulcano_AG.Click, AddressOf _mnu_vulcano_alarme_geral_Click
        _art_Menu_Strip.Items.Add(_art_mnu_painel_Vulcano_AG)

        Dim _art_mnu_painel_Vulcano_SI As New ToolStripMenuItem()
        _art_mnu_painel_Vulcano_SI.Name = "mnuVulcanoSilenciar_" & id
        _art_mnu_painel_Vulcano_SI.Text = "Silenciar"
        _art_mnu_painel_Vulcano_SI.Tag = New parametros_mnu_comando With {.id_particao = id, .id_cliente = DadosCliente.ID, .id_painel = _painel.id, .senha_master = senha_master}
        _art_mnu_painel_Vulcano_SI.ToolTipText = "Desliga a sirene no painel!"
        _art_mnu_painel_Vulcano_SI.Image = My.Resources.notificacaoes_off
        AddHandler _art_mnu_painel_Vulcano_SI.Click, AddressOf _mnu_vulcano_silenciar_Click
        _art_Menu_Strip.Items.Add(_art_mnu_painel_Vulcano_SI)


        Dim _art_mnu_programador As New ToolStripMenuItem()
        _art_mnu_programador.Name = "mnu_painel_programador" & _painel.id
        _art_mnu_programador.Text = "Programador JFL"
        _art_mnu_programador.Tag = _painel
        _art_mnu_programador.ToolTipText = "Inicia o programador padrão para o dispositivo!"
        _art_mnu_programador.Image = My.Resources.bt_programador_24_1
        ' This item ignores the connection status and follows only the programador_jfl user
        ' setting. It is the one item not tied to this panel's state.
        _art_mnu_programador.Enabled = My.Settings.programador_jfl
        AddHandler _art_mnu_programador.Click, AddressOf mnu_painel_programador_Click
        '--------------------------------------------------------------
        _art_Menu_Strip.Items.Add(_art_mnu_programador)


        ' The separator count here is 6: two status items, the first separator, the clock item,
        ' the second separator, then general alarm and silence make 7 items before programador is
        ' added, so 8 at this call.
        _art_Menu_Strip.Items.Add(Await _separador_strip_menu(_art_Menu_Strip.Items.Count))


        Dim _art_mnu_painel_reboot As New ToolStripMenuItem()
        _art_mnu_painel_reboot.Name = "mnu_painel_reboot" & _painel.id
        _art_mnu_painel_reboot.Text = "Reset"
        _art_mnu_painel_reboot.Tag = _painel
        _art_mnu_painel_reboot.ToolTipText = "Envia o comando de Reset para o painel, retornando as sinalizações para o estado inicial!"
        _art_mnu_painel_reboot.Image = My.Resources.bt_reboot_24_1
        _art_mnu_painel_reboot.Enabled = ativa_painel_
        AddHandler _art_mnu_painel_reboot.Click, AddressOf mnu_painel_reboot_Click
        '-------------------------------------------------------------------
        _art_Menu_Strip.Items.Add(_art_mnu_painel_reboot)


        _art_Menu_Strip.Items.Add(Await _separador_strip_menu(_art_Menu_Strip.Items.Count))


        Dim _art_mnu_painel_reiniciar_conexao As New ToolStripMenuItem()
        _art_mnu_painel_reiniciar_conexao.Name = "mnu_painel_reiniciar_conexao" & _painel.id
        _art_mnu_painel_reiniciar_conexao.Text = "Reinicia Conexão"
        _art_mnu_painel_reiniciar_conexao.Tag = _painel
        _art_mnu_painel_reiniciar_conexao.ToolTipText = "Reinicia a comunicação entre o dispositivo remoto e o TORTAREN!"
        _art_mnu_painel_reiniciar_conexao.Image = My.Resources.br_reset_conexao_24_1
        _art_mnu_painel_reiniciar_conexao.Enabled = ativa_painel_
        AddHandler _art_mnu_painel_reiniciar_conexao.Click, AddressOf mnu_painel_reiniciar_conexao_Click
        '-------------------------------------------------------------------
        _art_Menu_Strip.Items.Add(_art_mnu_painel_reiniciar_conexao)

        ' The whole menu is built in every case but attached only when both arguments are True.
        ' Otherwise the node has no context menu and none of the handlers can be reached from it.
        ' Both operands are plain Booleans, so the non-short-circuit And gives the same result as
        ' AndAlso.
        If ativa_painel And ativacao_remota Then
            _intelbras.ContextMenuStrip = _art_Menu_Strip
        End If

        ' The caller decides where the node goes in the tree.
        Return _intelbras
    End Function

    ''' <summary>
    ''' Groups a zone's id and number with its camera flag, the camera model and the anulavel and
    ''' confirma flags. Being a Structure, it is copied when assigned or passed by value.
    ''' </summary>
    Public Structure _parametro_zona
        Public id As Integer
        Public zona As Integer
        Public camera As Boolean
        Public _camera As Modelos.CameraItem
        Public anulavel As Boolean
        Public confirma As Boolean
    End Structure

#Region "Events/Declarations"
    ''' <summary>
    ''' These delegates only declare signatures for calls into panel, camera, popup, logging and
    ''' error routines. They have no implementation here, and each instance binds its own target.
    ''' </summary>
    Public Delegate Sub play_tortaren_imagens_(comando As Modelos.ComandoHSL)
    Public Delegate Sub Play_Camera(cliente As String, _camera As Modelos.CameraItem)


    Public Delegate Sub monitorar_painel_automatico(_painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub CarregaAgenda(id_cliente As Integer, area As Integer, dia As Integer)
    Public Delegate Sub Carrega_Programador(_painel As Modelos._Cliente_novo.Paineis_Alarme)
    Public Delegate Sub Carrega_Programador_monitorar(_painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub donwload_painel(_painel As Modelos._Cliente_novo.Paineis_Alarme)
    Public Delegate Sub consulta_mac_intelbras(_painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub monitorar_painel_atualizar(_painel As Modelos._Cliente_novo.Paineis_Alarme)
    Public Delegate Sub reinicia_conexão_painel(_painel As Modelos._Cliente_novo.Paineis_Alarme)
    Public Delegate Sub reboot_painel(_painel As Modelos._Cliente_novo.Paineis_Alarme)
    Public Delegate Sub relogio_painel(_painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub SelecionaPainel(id_cliente As Integer, _painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub Inicio_automatico_popup(_camera As Modelos.CameraItem)
    Public Delegate Sub Inicio_automatico_mosaico(_camera As Modelos.CameraItem)

    Public Delegate Sub enviar_comando_tcp(comando As Object)

    Public Delegate Sub Inicia_popup_web(descricao As String, url As String, modo As String)
    Public Delegate Sub Inicia_popup_sdk(descricao As String, id_device As String, channel As String)
    Public Delegate Sub Inicia_popup_Ezcloud(descricao As String, id_device As String, channel As String, Stream_Fluxo As String)
    Public Delegate Sub Inicia_popup_RMTP(_camera As Modelos.CameraItem)
    Public Delegate Sub Inicia_popup_TCP(_camera As Modelos.CameraItem)
    Public Delegate Sub log_(mensagem As String)
    ''' <summary>
    ''' log_sistema is Private, unlike its neighbours, so only code inside ControlPaineisAlarme can
    ''' use this signature.
    ''' </summary>
    Private Delegate Sub log_sistema(entrada As String)
    Public Delegate Sub error_(codigo As Integer, funcao As String, mensagem As String)
    Public Delegate Sub hablita_importar_dados_painel(_painel As Modelos._Cliente_novo.Paineis_Alarme)

    Public Delegate Sub registra_log(_idCliente As Integer, _log As String)
    ''' <summary>
    ''' The sinc argument is passed along with the title, description and icon. What it changes
    ''' depends on the method bound to the delegate.
    ''' </summary>
    Public Delegate Sub Log_atividades_alertas(titulo As String, descricao As String, _Icone As tortaren._Icones, sinc As Boolean)
#End Region

End Class
