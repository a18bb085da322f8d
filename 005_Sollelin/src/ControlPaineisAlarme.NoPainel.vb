' Builds the tree node for one alarm panel: a status label, an icon and a right-click menu of
' remote commands, then any PGM and area child nodes. The panel's remote-access flags decide which
' menu items exist. Connection state (status_conexao_ip equal to 2) and area status decide which
' items are enabled. Menu items carry either the panel object or a parametros_mnu_comando in Tag,
' so their Click handlers can find their target from the sender. Separators come from the awaited
' _separador_strip_menu, which receives the current item count.
Imports Sollelin.Modelos._Cliente_novo
Imports System.Net.Http
Imports System.Net.WebSockets
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Security.Claims

Partial Public Class ControlPaineisAlarme
    Inherits UserControl

    ''' <summary>
    ''' Returns the node built for _painel after CarregaAreasCliente_Alarme has processed it, so the
    ''' caller gets the areas as well as the PGM branch.
    ''' </summary>
    Private Async Function CriaNo_Painel_Alarme(_painel As Paineis_Alarme) As Task(Of TreeNode)
        ' Cria o nó
        Dim status As String = ""
        ' Only status_conexao_ip = 2 counts as connected. Any other value (0, 1, 3 and so on)
        ' shows " [Desconectada]" whatever falha holds. A connected panel with falha False gets "
        ' [ON-LINE]" appended to its central text.
        If _painel.status_conexao_ip = 2 Then
            If _painel.falha Then
                status = " [CONECTADA], mas painel tem falhas!"
            Else
                status = " [ON-LINE]"
            End If
        Else
            status = " [Desconectada]"
        End If

        ' Name is "Painel" followed by the id, so panel 15 becomes "Painel15" and can be found by
        ' key in the tree's Nodes collection.
        Dim _NoPainel As New TreeNode()
        _NoPainel.Name = "Painel" & _painel.id
        _NoPainel.Text = _painel.central & status
        ' The whole panel object is stored in Tag, so later code can read the panel's data back
        ' from the node.
        _NoPainel.Tag = _painel
        ' ImageIndex and SelectedImageIndex get the same index, so the icon does not change when
        ' the node is selected.
        _NoPainel.ImageIndex = Icone_Painel(_painel.painel_ativo, _painel.status_conexao_ip, _painel.falha, False)
        _NoPainel.SelectedImageIndex = Icone_Painel(_painel.painel_ativo, _painel.status_conexao_ip, _painel.falha, False)
        _NoPainel.ToolTipText = _painel.central & " " & _painel.jfl_versao

        'Cria o MenuStrip
        Dim _Menu As New ContextMenuStrip()

        ' This one flag gates every command that needs a live link: status refresh, download,
        ' clock, reboot and reconnect.
        Dim _bt_ativo As Boolean = False
        If _painel.status_conexao_ip = 2 Then
            _bt_ativo = True
        End If
        'Verifica Acesso Remoto
        If _painel.acesso_remoto.controle_remoto And _painel.ativacao_remota And
            _painel.status_conexao_ip = 2 Then

            ' Arm-all and disarm-all only appear when remote control, remote activation and a live
            ' connection all hold. They are then enabled separately, based on the current area
            ' states.
            Dim libera_bt_armar As Boolean = False
            Dim libera_bt_desarmar As Boolean = False

            'verifica se arme geral esta ativo no acesso remoto
            If _painel.acesso_remoto.arme_geral Then
                'Arme Normal
                'verifica se arme geral esta ativo
                libera_bt_armar = True
                ' Arming everything is offered only when no area has status above 0. With areas at
                ' statuses {0, 0}, the item is enabled; with {0, 1}, it is disabled. With no areas
                ' at all, Count is 0, so the item stays enabled.
                If _painel.Areas.Where(Function(s) s.status > 0).Count > 0 Then
                    'Se pelo menos uma area estiver ativada, não libera
                    libera_bt_armar = False
                End If

                Dim mnu_area_armar_normal As New ToolStripMenuItem
                mnu_area_armar_normal.Name = "mau_area_armar_normal_" & _painel.id
                mnu_area_armar_normal.Text = "Armar[Ativar] Tudo"
                ' id_particao 0 marks a whole-panel command rather than a single partition. The
                ' Tag carries the client ID, the panel id and the master password that the click
                ' handler needs.
                mnu_area_armar_normal.Tag = New parametros_mnu_comando With {.id_particao = 0,
                                                                             .id_cliente = DadosCliente.ID,
                                                                             .id_painel = _painel.id,
                                                                             .senha_master = _painel.senha_master}
                mnu_area_armar_normal.ToolTipText = "Ativar todas as áreas do painel!"
                mnu_area_armar_normal.Enabled = libera_bt_armar
                mnu_area_armar_normal.Image = My.Resources.area_ativacao_total
                AddHandler mnu_area_armar_normal.Click, AddressOf mnu_area_armar_normal_Click
                _Menu.Items.Add(mnu_area_armar_normal)

            End If

            'verifica se o desarme geral esta autorizado
            If _painel.acesso_remoto.desarme_geral Then
                libera_bt_desarmar = True
                ' Disarming everything is mirrored: it is enabled only when no area has status 0.
                ' Statuses {1, 2} enable it; {0, 1} disable both arm and disarm. An empty area
                ' list enables both items.
                If _painel.Areas.Where(Function(s) s.status = 0).Count > 0 Then
                    'Se pelo menos uma area estiver desativada, não libera
                    libera_bt_desarmar = False
                End If
                'Monta menu desarmar geral
                Dim mnu_area_desarmar As New ToolStripMenuItem
                mnu_area_desarmar.Name = "mau_area_desarmar_" & _painel.id
                mnu_area_desarmar.Text = "Desarmar [Desativar] Tudo"
                mnu_area_desarmar.Tag = New parametros_mnu_comando With {.id_particao = 0,
                                                                             .id_cliente = DadosCliente.ID,
                                                                         .id_painel = _painel.id,
                                                                         .senha_master = _painel.senha_master}
                mnu_area_desarmar.ToolTipText = "Desativa todas a áreas do painel!"
                mnu_area_desarmar.Enabled = libera_bt_desarmar
                mnu_area_desarmar.Image = My.Resources.area_desativacao
                AddHandler mnu_area_desarmar.Click, AddressOf mnu_area_desarmar_Click
                _Menu.Items.Add(mnu_area_desarmar)
            End If

            ' A separator is added only if at least one of the two whole-panel items was added
            ' above.
            If _painel.acesso_remoto.arme_geral Or _painel.acesso_remoto.desarme_geral Then
                ' The item count at this moment is passed to _separador_strip_menu, so each
                ' separator is built knowing its position in the menu.
                _Menu.Items.Add(Await _separador_strip_menu(_Menu.Items.Count))
            End If
        End If
        'Verifica Acesso Remoto [Status]
        If _painel.acesso_remoto.status_remoto Then
            Dim mnu_atu_status As New ToolStripMenuItem
            mnu_atu_status.Name = "mnu_painel_monitorar_atualizar" & _painel.id
            mnu_atu_status.Text = "Atualizar Status [Monitorar]"
            mnu_atu_status.Tag = _painel
            mnu_atu_status.ToolTipText = "Sincroniza os dados de status com o painel de alarme!"
            mnu_atu_status.Image = My.Resources.bt_sinc_dados_24_1
            ' A manual status refresh needs a live connection; an offline panel still shows the
            ' item, greyed out.
            mnu_atu_status.Enabled = _bt_ativo
            AddHandler mnu_atu_status.Click, AddressOf mnu_painel_monitorar_atualizar_Click
            _Menu.Items.Add(mnu_atu_status)

            Dim mnu_atu_status_auto As New ToolStripMenuItem
            mnu_atu_status_auto.Name = "mnu_painel_monitorar_automatico" & _painel.id
            mnu_atu_status_auto.Text = "Monitorar Status [Automatico]"
            mnu_atu_status_auto.Tag = _painel
            mnu_atu_status_auto.ToolTipText = "Sincroniza os dados de status com o painel de alarme automaticamente!"
            mnu_atu_status_auto.Image = My.Resources.bt_sinc_ativado
            ' The automatic monitoring item is always created disabled here, so nothing in this
            ' method lets it be clicked.
            mnu_atu_status_auto.Enabled = False
            AddHandler mnu_atu_status_auto.Click, AddressOf mnu_painel_monitorar_automatico_Click
            _Menu.Items.Add(mnu_atu_status_auto)

        End If

        ' This separator is added whatever the access flags are, so it can end up as the first
        ' item of the menu.
        _Menu.Items.Add(Await _separador_strip_menu(_Menu.Items.Count))

        ' Download, clock adjustment and reboot each appear only when their own remote-access flag
        ' is set. All three are enabled only while the connection is live.
        If _painel.acesso_remoto.libera_download Then
            Dim mnu_download As New ToolStripMenuItem
            mnu_download.Name = "mnu_painel_donwload" & _painel.id
            mnu_download.Text = "Download"
            mnu_download.Tag = _painel
            mnu_download.ToolTipText = "Libera linha telefônica para download pelo tempo programado!"
            mnu_download.Image = My.Resources.bt_donwload_24_1
            mnu_download.Enabled = _bt_ativo
            AddHandler mnu_download.Click, AddressOf mnu_painel_donwload_Click
            _Menu.Items.Add(mnu_download)
        End If
        If _painel.acesso_remoto.relogrio_remoto Then
            'Menu Ajusta Horario [relogio]
            Dim mnu_relogio As New ToolStripMenuItem
            mnu_relogio.Name = "mnu_painel_relogio" & _painel.id
            mnu_relogio.Text = "Acertar Horário [Relógio]"
            mnu_relogio.Tag = _painel
            mnu_relogio.ToolTipText = "Ajusta relógio no dispositivo remoto!"
            mnu_relogio.Image = My.Resources.bt_justa_relogio_24_1
            mnu_relogio.Enabled = _bt_ativo
            AddHandler mnu_relogio.Click, AddressOf mnu_painel_relogio_Click
            _Menu.Items.Add(mnu_relogio)
        End If

        If _painel.acesso_remoto.reboot_remoto Then
            'Menu Reinicia [reboot]
            Dim mnu_reboot As New ToolStripMenuItem
            mnu_reboot.Name = "mnu_painel_reboot" & _painel.id
            mnu_reboot.Text = "Reinicia [Reboot]"
            mnu_reboot.Tag = _painel
            mnu_reboot.ToolTipText = "Reinicia o hardware do dispositivo 'Reboot'!"
            mnu_reboot.Image = My.Resources.bt_reboot_24_1
            mnu_reboot.Enabled = _bt_ativo
            AddHandler mnu_reboot.Click, AddressOf mnu_painel_reboot_Click
            _Menu.Items.Add(mnu_reboot)
        End If

        ' For the programmer entries, the module type picks the vendor. Type 2 adds two programmer
        ' items, type 3 adds a programmer item plus a MAC query, and type 7 adds nothing in this
        ' method.
        If _painel.acesso_remoto.programador Then
            'habilita botão programar
            'Para ip_alarme_jfl TCP/ip
            If _painel.tipo_mod_ip = 2 Then
                'Menu Programador
                Dim mnu_prog As New ToolStripMenuItem
                mnu_prog.Name = "mnu_painel_programador" & _painel.id
                mnu_prog.Text = "Programador JFL"
                mnu_prog.Tag = _painel
                mnu_prog.ToolTipText = "Inicia o programador padrão para o dispositivo!"
                mnu_prog.Image = My.Resources.bt_programador_24_1
                ' These items are enabled by the application's programador_jfl setting, not by the
                ' connection state, so they can be clicked while the panel is offline.
                mnu_prog.Enabled = My.Settings.programador_jfl
                AddHandler mnu_prog.Click, AddressOf mnu_painel_programador_Click
                _Menu.Items.Add(mnu_prog)

                Dim mnu_prog_moni As New ToolStripMenuItem()
                mnu_prog_moni.Name = "mnu_painel_programador_monitorar" & _painel.id
                mnu_prog_moni.Text = "Monitorar [Programador]"
                mnu_prog_moni.Tag = _painel
                mnu_prog_moni.ToolTipText = "Inicia o programador no modo monitorar!"
                mnu_prog_moni.Image = My.Resources.bt_programador_24_1
                mnu_prog_moni.Enabled = My.Settings.programador_jfl
                AddHandler mnu_prog_moni.Click, AddressOf mnu_painel_programador_monitorar_Click
                _Menu.Items.Add(mnu_prog_moni)


            ElseIf _painel.tipo_mod_ip = 3 Then
                'Menu Programador
                Dim mnu_prog As New ToolStripMenuItem
                ' The branches exclude each other, so this item can reuse the name
                ' "mnu_painel_programador" plus the id without clashing, and it shares the same
                ' Click handler.
                mnu_prog.Name = "mnu_painel_programador" & _painel.id
                mnu_prog.Text = "Programador [AMT Remoto]"
                mnu_prog.Tag = _painel
                mnu_prog.ToolTipText = "Inicia o programador padrão para o dispositivo!"
                mnu_prog.Image = My.Resources.bt_programador_24_1
                ' Enabled by the separate programador_intelbras setting.
                mnu_prog.Enabled = My.Settings.programador_intelbras
                AddHandler mnu_prog.Click, AddressOf mnu_painel_programador_Click
                _Menu.Items.Add(mnu_prog)

                Dim mnu_mac As New ToolStripMenuItem()
                mnu_mac.Name = "mnu_painel_mac" & _painel.id
                mnu_mac.Text = "Consulta MAC [Intelbras]"
                mnu_mac.Tag = _painel
                mnu_mac.ToolTipText = "Solicita MAC do painel Intelbras!"
                mnu_mac.Image = My.Resources.bt_programador_24_1
                ' The MAC query never has Enabled assigned, so it keeps the ToolStripMenuItem
                ' default and is clickable regardless of connection or settings.
                AddHandler mnu_mac.Click, AddressOf mnu_painel_mac_Click
                _Menu.Items.Add(mnu_mac)

            ElseIf _painel.tipo_mod_ip = 7 Then
                'Menu Bin 
                'removido daqui e aplicado direto no trayicon
            End If
        End If

        _Menu.Items.Add(Await _separador_strip_menu(_Menu.Items.Count))

        'Menu Habilita a importação e exportação de dados e status  do painel
        Dim mnu_hablita_export As New ToolStripMenuItem
        mnu_hablita_export.Name = "mnu_hablita_importar_dados_painel" & _painel.id
        mnu_hablita_export.Text = "Importar Áreas e Zonas ativas"
        mnu_hablita_export.Tag = _painel
        mnu_hablita_export.ToolTipText = "Habilita a importação de áreas e zonas na proxima vez que fizer uma sincronização com o painel!"
        mnu_hablita_export.Image = My.Resources.exportar_config_32
        ' The import item is always added but created disabled, so it cannot be clicked from this
        ' menu as built here.
        mnu_hablita_export.Enabled = False
        AddHandler mnu_hablita_export.Click, AddressOf mnu_hablita_importar_dados_painel_Click
        _Menu.Items.Add(mnu_hablita_export)

        _Menu.Items.Add(Await _separador_strip_menu(_Menu.Items.Count))
        'Reiniciar Conexão
        Dim mnu_reiniciar_conexao As New ToolStripMenuItem
        mnu_reiniciar_conexao.Name = "mnu_painel_reiniciar_conexao" & _painel.id
        mnu_reiniciar_conexao.Text = "Reinicia Conexão"
        mnu_reiniciar_conexao.Tag = _painel
        mnu_reiniciar_conexao.ToolTipText = "Reinicia a comunicação entre o dispositivo remoto e o TORTAREN!"
        mnu_reiniciar_conexao.Image = My.Resources.br_reset_conexao_24_1
        ' Reconnecting is offered only while the connection is live, like the other command items.
        mnu_reiniciar_conexao.Enabled = _bt_ativo
        AddHandler mnu_reiniciar_conexao.Click, AddressOf mnu_painel_reiniciar_conexao_Click
        _Menu.Items.Add(mnu_reiniciar_conexao)


        'add menu ao node painel
        _NoPainel.ContextMenuStrip = _Menu

        'Carrega PGM
        If _painel.acesso_remoto.controle_pgm Then
            ' The PGM branch is added only when PGM control is allowed and the panel has at least
            ' one PGM, so there is no empty PGM node. It is added before the areas are loaded into
            ' the same node, which is the node returned.
            If _painel.Pgms.Count > 0 Then
                _NoPainel.Nodes.Add(Await CarregaPGMsPainel(_painel))
            End If
        End If

        'Carrega Partições
        Return Await CarregaAreasCliente_Alarme(_NoPainel, _painel)

    End Function

End Class
