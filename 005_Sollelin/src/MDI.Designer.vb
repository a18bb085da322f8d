Partial Class MDI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbl_relogio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_usuario_logado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar_barra = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbl_log_status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_supervisao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_servidor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatus_supervisao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_ausencia_operador = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.SplitContainer_mdi = New System.Windows.Forms.SplitContainer()
        Me.TreeView_ocorrencias = New System.Windows.Forms.TreeView()
        Me.ImageList_ocorrencias = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl_principal = New System.Windows.Forms.TabControl()
        Me.TabPage_monitoramento = New System.Windows.Forms.TabPage()
        Me.SplitContainer_cadastro = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer_particoes = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitContainer_agenda = New System.Windows.Forms.SplitContainer()
        Me.MyPanel1 = New MyPanel()
        Me.AgendaControl1 = New AgendaControl()
        Me.MyPanel20 = New MyPanel()
        Me.lbl_cliente_area_auto_arme = New System.Windows.Forms.Label()
        Me.lbl_cliente_area_agenda = New System.Windows.Forms.Label()
        Me.pic_auto_arme_area = New System.Windows.Forms.PictureBox()
        Me.SplitContainer_empresa = New System.Windows.Forms.SplitContainer()
        Me.MyPanel_icones = New MyPanel()
        Me.MyPanel2 = New MyPanel()
        Me.lbl_cidade_uf_empresa = New System.Windows.Forms.Label()
        Me.lbl_nome_empresa = New System.Windows.Forms.Label()
        Me.img_logo_empresa = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitContainer_senhas = New System.Windows.Forms.SplitContainer()
        Me.MyPanel4 = New MyPanel()
        Me.lbl_IDCliente_comando = New System.Windows.Forms.Label()
        Me.lbl_razao_social = New System.Windows.Forms.Label()
        Me.lbl_nome_fantasia = New System.Windows.Forms.Label()
        Me.MyPanel5 = New MyPanel()
        Me.lbl_senha_instalador = New System.Windows.Forms.Label()
        Me.lbl_senha_master = New System.Windows.Forms.Label()
        Me.link_central = New System.Windows.Forms.LinkLabel()
        Me.MyPanel3 = New MyPanel()
        Me.lbl_cadastro_conta = New System.Windows.Forms.Label()
        Me.lbl_IDCliente = New System.Windows.Forms.Label()
        Me.pic_edita_direto = New System.Windows.Forms.PictureBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lbl_cadastro_grupo_sub = New System.Windows.Forms.Label()
        Me.MyPanel_controle_remoto = New MyPanel()
        Me.Pic_relatorios_rapido = New System.Windows.Forms.PictureBox()
        Me.TabControl_cadastro = New System.Windows.Forms.TabControl()
        Me.TabPage_usuarios = New System.Windows.Forms.TabPage()
        Me.MyPanel18 = New MyPanel()
        Me.SplitContainer_usuario = New System.Windows.Forms.SplitContainer()
        Me.grid_usuarios = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importancia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome_user = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuario_ = New System.Windows.Forms.DataGridViewImageColumn()
        Me.usuario_numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.funcao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_foto = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column_gps = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ToolStrip_usuarios = New System.Windows.Forms.ToolStrip()
        Me.DropDownButton_filtro_usuario = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txt_buscar_usuario = New System.Windows.Forms.ToolStripTextBox()
        Me.bt_buscar_usuario_limpa = New System.Windows.Forms.ToolStripButton()
        Me.bt_buscar_usuario = New System.Windows.Forms.ToolStripButton()
        Me.bar_busca_usuario = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbl_status_busca_usuario = New System.Windows.Forms.ToolStripLabel()
        Me.grid_telefones_usuario = New System.Windows.Forms.DataGridView()
        Me.Column21 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_diaro_cliente = New System.Windows.Forms.TabPage()
        Me.MyPanel19 = New MyPanel()
        Me.grid_diario_central = New System.Windows.Forms.DataGridView()
        Me.id_diario_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data_entrada_diario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuario_diario_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.titulo_diario_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_remover_entrada = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ToolStrip_diario_cliente = New System.Windows.Forms.ToolStrip()
        Me.bt_add_entrada_diario_cliente = New System.Windows.Forms.ToolStripButton()
        Me.TabPage_historico = New System.Windows.Forms.TabPage()
        Me.MyPanel17 = New MyPanel()
        Me.grid_historico_cliente = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_fotos = New System.Windows.Forms.TabPage()
        Me.MyPanel11 = New MyPanel()
        Me.Web_fotos = New System.Windows.Forms.WebBrowser()
        Me.TabPage_plantas = New System.Windows.Forms.TabPage()
        Me.MyPanel12 = New MyPanel()
        Me.Web_Plantas = New System.Windows.Forms.WebBrowser()
        Me.TabPage_notas = New System.Windows.Forms.TabPage()
        Me.MyPanel15 = New MyPanel()
        Me.grid_notas = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome_contato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer_endereco = New System.Windows.Forms.SplitContainer()
        Me.MyPanel7 = New MyPanel()
        Me.Pic_mapa_google = New System.Windows.Forms.PictureBox()
        Me.lbl_ponto_refe = New System.Windows.Forms.Label()
        Me.lbl_cidade_uf = New System.Windows.Forms.Label()
        Me.lbl_bairro_complemento = New System.Windows.Forms.Label()
        Me.lbl_endereco_completo = New System.Windows.Forms.Label()
        Me.MyPanel8 = New MyPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_palavra_chave = New System.Windows.Forms.Label()
        Me.TabControl_areas = New System.Windows.Forms.TabControl()
        Me.TabControl_eventos = New System.Windows.Forms.TabControl()
        Me.TabPage_eventos = New System.Windows.Forms.TabPage()
        Me.Grid_eventos = New System.Windows.Forms.DataGridView()
        Me.icone = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Linha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partição = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Evento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Argumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_frame = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_play = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_gps = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column_id_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmPicUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isEncrypt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_ocorrencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_device = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.speed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_falhas = New System.Windows.Forms.TabPage()
        Me.TabControl_status = New System.Windows.Forms.TabControl()
        Me.TabPage_status_falha = New System.Windows.Forms.TabPage()
        Me.Grid_falhas = New System.Windows.Forms.DataGridView()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Falha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_status_sem_com = New System.Windows.Forms.TabPage()
        Me.GridComunicacao = New System.Windows.Forms.DataGridView()
        Me.lbl_comunicacao_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_desarmados = New System.Windows.Forms.TabPage()
        Me.TabControl_desarmados = New System.Windows.Forms.TabControl()
        Me.TabPage_desarmados_alarmes = New System.Windows.Forms.TabPage()
        Me.Grid_Desarmados = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.coluna_desarmados_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desarmador_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desarmados_particao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desarmados_ultimo_acesso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desarmados_ultimo_usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_desarmados_imagens = New System.Windows.Forms.TabPage()
        Me.Grid_imagens_desarmados = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn7 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_monitoramento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_monitoramento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_comunicacao = New System.Windows.Forms.TabPage()
        Me.GridView_imagens_dispositivos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn8 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_plataforma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_versao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column_status_conexao_descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip_imagens = New System.Windows.Forms.ToolStrip()
        Me.bt_imagens_filtrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.drop_imagens_status_conexao_filtro = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnu_imagens_conexao_pendente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_imagens_conexao_desconectado = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_imagens_conexao_conectado = New System.Windows.Forms.ToolStripMenuItem()
        Me.drop_imagens_fabricante_dispositivo = New System.Windows.Forms.ToolStripComboBox()
        Me.bt_imagens_aplicar_filtro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.drop_imagens_pesquisar_parametro = New System.Windows.Forms.ToolStripDropDownButton()
        Me.drop_imagens_pesquisa_conta = New System.Windows.Forms.ToolStripMenuItem()
        Me.drop_imagens_pesquisa_numero_serie = New System.Windows.Forms.ToolStripMenuItem()
        Me.txt_imagens_busca_parametro = New System.Windows.Forms.ToolStripTextBox()
        Me.bt_imagens_busca_cancela = New System.Windows.Forms.ToolStripButton()
        Me.bt_imagens_buscar = New System.Windows.Forms.ToolStripButton()
        Me.lbl_imagens_desconectado = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_imagens_status_conectado = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_ip = New System.Windows.Forms.TabPage()
        Me.DataGridView_ip_gprs = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_ultima_conexao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_modulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_versao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_host = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.via = New System.Windows.Forms.DataGridViewImageColumn()
        Me.canal_ip = New System.Windows.Forms.DataGridViewImageColumn()
        Me.sim_card = New System.Windows.Forms.DataGridViewImageColumn()
        Me.nivel_sinal = New System.Windows.Forms.DataGridViewImageColumn()
        Me.operadora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ip_gprs_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_ip_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_ip_via = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_ip_canal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_ip_card = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_ip_sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_filtrar_conexoes_ip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_filtra_status_con = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_con_pendentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_con_desconectado = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_con_conectado = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_filtra_con = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_todas_con = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_con_ethernet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_con_gprs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox_fabricante = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton_aplicar_filtro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox_conta = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton_cancela_busca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_busca_conta = New System.Windows.Forms.ToolStripButton()
        Me.lbl_status_desconectados = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_status_conectados = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_status_aguardando = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_radios = New System.Windows.Forms.TabPage()
        Me.DataGridRadios = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.carteira = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frequencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn6 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.falha_radio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip_busca_radio = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_filtra_radio = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolCombo_radio_fabricante = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolSCombo_radio_modelo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox_radios_conta = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton_radio_cancela_busca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_radio_busca_conta = New System.Windows.Forms.ToolStripButton()
        Me.TabPage_permanencias = New System.Windows.Forms.TabPage()
        Me.GridPermanencias = New System.Windows.Forms.DataGridView()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pernanencia_data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_permanencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_operador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_tempo_rest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_contato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.permanencia_obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_chaves = New System.Windows.Forms.TabPage()
        Me.GridViewChavesFora = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_devolve = New System.Windows.Forms.DataGridViewImageColumn()
        Me.numero_oc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_mapa = New System.Windows.Forms.TabPage()
        Me.Browser_mapa = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.TabPage_intranet = New System.Windows.Forms.TabPage()
        Me.Browser_intra = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.ToolStrip_menu = New System.Windows.Forms.ToolStrip()
        Me.bt_home = New System.Windows.Forms.ToolStripButton()
        Me.bt_buscar = New System.Windows.Forms.ToolStripButton()
        Me.bt_diario = New System.Windows.Forms.ToolStripButton()
        Me.bt_intranet = New System.Windows.Forms.ToolStripButton()
        Me.bt_opcoes = New System.Windows.Forms.ToolStripButton()
        Me.bt_login = New System.Windows.Forms.ToolStripButton()
        Me.bt_sair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_mute = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip_sinc_painel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_sinc_monitorar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_sinc_importar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList_areas = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnu_oc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_oc_inicia_atendimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_registrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_oc_enviar_vtr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_trocar_vtr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_cancelar_vtr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_vtr_local = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_oc_espera = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_tira_espera = New System.Windows.Forms.ToolStripMenuItem()
        Me.mmmnu_separador = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_oc_permanencia = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_contato = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_oc_vistoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_fim_vistoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_oc_retirar_chave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_oc_devolver_chave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_areas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_area_armar_normal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_area_armar_forcado = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_area_armar_ficar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_area_armar_dormir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_area_desarmar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator_monitorar = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_monitorar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_zoans = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_zona_anular = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_zona_normalizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_zona_aplicar = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo_n_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer_monitora_central = New System.Windows.Forms.Timer(Me.components)
        Me.mnu_cerca_eletrica = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_ativa_eletrificador = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_desativa_eletrificador = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList_ocorrencias_dark = New System.Windows.Forms.ImageList(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.LeftToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.SplitContainer_mdi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_mdi.Panel1.SuspendLayout()
        Me.SplitContainer_mdi.Panel2.SuspendLayout()
        Me.SplitContainer_mdi.SuspendLayout()
        Me.TabControl_principal.SuspendLayout()
        Me.TabPage_monitoramento.SuspendLayout()
        CType(Me.SplitContainer_cadastro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_cadastro.Panel1.SuspendLayout()
        Me.SplitContainer_cadastro.Panel2.SuspendLayout()
        Me.SplitContainer_cadastro.SuspendLayout()
        CType(Me.SplitContainer_particoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_particoes.Panel1.SuspendLayout()
        Me.SplitContainer_particoes.Panel2.SuspendLayout()
        Me.SplitContainer_particoes.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer_agenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_agenda.Panel1.SuspendLayout()
        Me.SplitContainer_agenda.Panel2.SuspendLayout()
        Me.SplitContainer_agenda.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel20.SuspendLayout()
        CType(Me.pic_auto_arme_area, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_empresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_empresa.Panel1.SuspendLayout()
        Me.SplitContainer_empresa.Panel2.SuspendLayout()
        Me.SplitContainer_empresa.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.img_logo_empresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.SplitContainer_senhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_senhas.Panel1.SuspendLayout()
        Me.SplitContainer_senhas.Panel2.SuspendLayout()
        Me.SplitContainer_senhas.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        CType(Me.pic_edita_direto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel_controle_remoto.SuspendLayout()
        CType(Me.Pic_relatorios_rapido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl_cadastro.SuspendLayout()
        Me.TabPage_usuarios.SuspendLayout()
        Me.MyPanel18.SuspendLayout()
        CType(Me.SplitContainer_usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_usuario.Panel1.SuspendLayout()
        Me.SplitContainer_usuario.Panel2.SuspendLayout()
        Me.SplitContainer_usuario.SuspendLayout()
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_usuarios.SuspendLayout()
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_diaro_cliente.SuspendLayout()
        Me.MyPanel19.SuspendLayout()
        CType(Me.grid_diario_central, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_diario_cliente.SuspendLayout()
        Me.TabPage_historico.SuspendLayout()
        Me.MyPanel17.SuspendLayout()
        CType(Me.grid_historico_cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_fotos.SuspendLayout()
        Me.MyPanel11.SuspendLayout()
        Me.TabPage_plantas.SuspendLayout()
        Me.MyPanel12.SuspendLayout()
        Me.TabPage_notas.SuspendLayout()
        Me.MyPanel15.SuspendLayout()
        CType(Me.grid_notas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_endereco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_endereco.Panel1.SuspendLayout()
        Me.SplitContainer_endereco.Panel2.SuspendLayout()
        Me.SplitContainer_endereco.SuspendLayout()
        Me.MyPanel7.SuspendLayout()
        CType(Me.Pic_mapa_google, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel8.SuspendLayout()
        Me.TabControl_eventos.SuspendLayout()
        Me.TabPage_eventos.SuspendLayout()
        CType(Me.Grid_eventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_falhas.SuspendLayout()
        Me.TabControl_status.SuspendLayout()
        Me.TabPage_status_falha.SuspendLayout()
        CType(Me.Grid_falhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_status_sem_com.SuspendLayout()
        CType(Me.GridComunicacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_desarmados.SuspendLayout()
        Me.TabControl_desarmados.SuspendLayout()
        Me.TabPage_desarmados_alarmes.SuspendLayout()
        CType(Me.Grid_Desarmados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_desarmados_imagens.SuspendLayout()
        CType(Me.Grid_imagens_desarmados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_comunicacao.SuspendLayout()
        CType(Me.GridView_imagens_dispositivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_imagens.SuspendLayout()
        Me.TabPage_ip.SuspendLayout()
        CType(Me.DataGridView_ip_gprs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage_radios.SuspendLayout()
        CType(Me.DataGridRadios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_busca_radio.SuspendLayout()
        Me.TabPage_permanencias.SuspendLayout()
        CType(Me.GridPermanencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_chaves.SuspendLayout()
        CType(Me.GridViewChavesFora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_mapa.SuspendLayout()
        CType(Me.Browser_mapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_intranet.SuspendLayout()
        CType(Me.Browser_intra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_menu.SuspendLayout()
        Me.MenuStrip_sinc_painel.SuspendLayout()
        Me.mnu_oc.SuspendLayout()
        Me.mnu_areas.SuspendLayout()
        Me.mnu_zoans.SuspendLayout()
        Me.mnu_cerca_eletrica.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_relogio, Me.lbl_usuario_logado, Me.ProgressBar_barra, Me.lbl_log_status, Me.lbl_supervisao, Me.ToolStripStatusLabel_servidor, Me.ToolStripStatus_supervisao, Me.ToolStripStatusLabel_ausencia_operador})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 727)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1370, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbl_relogio
        '
        Me.lbl_relogio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_relogio.Name = "lbl_relogio"
        Me.lbl_relogio.Size = New System.Drawing.Size(43, 17)
        Me.lbl_relogio.Text = "--:--:--"
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(52, 17)
        Me.lbl_usuario_logado.Text = "---------"
        '
        'ProgressBar_barra
        '
        Me.ProgressBar_barra.ForeColor = System.Drawing.Color.DarkOrange
        Me.ProgressBar_barra.MarqueeAnimationSpeed = 10
        Me.ProgressBar_barra.Name = "ProgressBar_barra"
        Me.ProgressBar_barra.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar_barra.Visible = False
        '
        'lbl_log_status
        '
        Me.lbl_log_status.AutoSize = False
        Me.lbl_log_status.Name = "lbl_log_status"
        Me.lbl_log_status.Size = New System.Drawing.Size(200, 17)
        Me.lbl_log_status.Text = "--"
        Me.lbl_log_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_supervisao
        '
        Me.lbl_supervisao.Image = My.Resources.Resources.conectado_0
        Me.lbl_supervisao.Name = "lbl_supervisao"
        Me.lbl_supervisao.Size = New System.Drawing.Size(16, 17)
        '
        'ToolStripStatusLabel_servidor
        '
        Me.ToolStripStatusLabel_servidor.Name = "ToolStripStatusLabel_servidor"
        Me.ToolStripStatusLabel_servidor.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel_servidor.Text = "Servidor...."
        '
        'ToolStripStatus_supervisao
        '
        Me.ToolStripStatus_supervisao.Image = My.Resources.Resources.procedimentos_32_off
        Me.ToolStripStatus_supervisao.Name = "ToolStripStatus_supervisao"
        Me.ToolStripStatus_supervisao.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatus_supervisao.ToolTipText = "Inativo - Supervisão automatica de procedimentos!"
        '
        'ToolStripStatusLabel_ausencia_operador
        '
        Me.ToolStripStatusLabel_ausencia_operador.Enabled = False
        Me.ToolStripStatusLabel_ausencia_operador.Image = My.Resources.Resources.notifica
        Me.ToolStripStatusLabel_ausencia_operador.Name = "ToolStripStatusLabel_ausencia_operador"
        Me.ToolStripStatusLabel_ausencia_operador.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel_ausencia_operador.ToolTipText = "Controle de ausência do operador esta ativado!"
        Me.ToolStripStatusLabel_ausencia_operador.Visible = False
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer_mdi)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1317, 702)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ToolStripContainer1.LeftToolStripPanel
        '
        Me.ToolStripContainer1.LeftToolStripPanel.Controls.Add(Me.ToolStrip_menu)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1370, 727)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'SplitContainer_mdi
        '
        Me.SplitContainer_mdi.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer_mdi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_mdi.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_mdi.Margin = New System.Windows.Forms.Padding(1)
        Me.SplitContainer_mdi.Name = "SplitContainer_mdi"
        '
        'SplitContainer_mdi.Panel1
        '
        Me.SplitContainer_mdi.Panel1.Controls.Add(Me.TreeView_ocorrencias)
        '
        'SplitContainer_mdi.Panel2
        '
        Me.SplitContainer_mdi.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer_mdi.Panel2.Controls.Add(Me.TabControl_principal)
        Me.SplitContainer_mdi.Size = New System.Drawing.Size(1317, 702)
        Me.SplitContainer_mdi.SplitterDistance = 114
        Me.SplitContainer_mdi.SplitterWidth = 1
        Me.SplitContainer_mdi.TabIndex = 0
        '
        'TreeView_ocorrencias
        '
        Me.TreeView_ocorrencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_ocorrencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_ocorrencias.ImageIndex = 0
        Me.TreeView_ocorrencias.ImageList = Me.ImageList_ocorrencias
        Me.TreeView_ocorrencias.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_ocorrencias.Name = "TreeView_ocorrencias"
        Me.TreeView_ocorrencias.SelectedImageIndex = 0
        Me.TreeView_ocorrencias.ShowLines = False
        Me.TreeView_ocorrencias.ShowNodeToolTips = True
        Me.TreeView_ocorrencias.ShowPlusMinus = False
        Me.TreeView_ocorrencias.Size = New System.Drawing.Size(114, 702)
        Me.TreeView_ocorrencias.TabIndex = 0
        '
        'ImageList_ocorrencias
        '
        Me.ImageList_ocorrencias.ImageStream = CType(resources.GetObject("ImageList_ocorrencias.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_ocorrencias.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_ocorrencias.Images.SetKeyName(0, "status_0_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(1, "status_1_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(2, "status_2_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(3, "status_3_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(4, "status_4_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(5, "status_5_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(6, "status_6_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(7, "status_7_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(8, "status_8_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(9, "status_9_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(10, "status_10_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(11, "status_11_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(12, "status_12_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(13, "status_13_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(14, "status_14_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(15, "status_15_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(16, "status_0_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(17, "status_1_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(18, "status_2_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(19, "status_3_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(20, "status_4_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(21, "status_5_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(22, "status_6_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(23, "status_7_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(24, "status_8_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(25, "status_9_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(26, "status_10_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(27, "status_11_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(28, "status_12_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(29, "status_13_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(30, "status_14_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(31, "status_15_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(32, "panicos.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(33, "alarmes.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(34, "acessos.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(35, "falhas.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(36, "atrasos.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(37, "rondas.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(38, "portaria.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(39, "cftv.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(40, "incendio.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(41, "em_branco.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(42, "tarefas.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(43, "status_10_0.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(44, "status_10_1.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(45, "sistema.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(46, "rastreamento.png")
        Me.ImageList_ocorrencias.Images.SetKeyName(47, "procedimento.png")
        '
        'TabControl_principal
        '
        Me.TabControl_principal.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl_principal.Controls.Add(Me.TabPage_monitoramento)
        Me.TabControl_principal.Controls.Add(Me.TabPage_mapa)
        Me.TabControl_principal.Controls.Add(Me.TabPage_intranet)
        Me.TabControl_principal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_principal.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_principal.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl_principal.Name = "TabControl_principal"
        Me.TabControl_principal.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl_principal.SelectedIndex = 0
        Me.TabControl_principal.Size = New System.Drawing.Size(1202, 702)
        Me.TabControl_principal.TabIndex = 0
        '
        'TabPage_monitoramento
        '
        Me.TabPage_monitoramento.Controls.Add(Me.SplitContainer_cadastro)
        Me.TabPage_monitoramento.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_monitoramento.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_monitoramento.Name = "TabPage_monitoramento"
        Me.TabPage_monitoramento.Size = New System.Drawing.Size(1194, 676)
        Me.TabPage_monitoramento.TabIndex = 0
        Me.TabPage_monitoramento.Text = "Monitoramento"
        Me.TabPage_monitoramento.UseVisualStyleBackColor = True
        '
        'SplitContainer_cadastro
        '
        Me.SplitContainer_cadastro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_cadastro.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_cadastro.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer_cadastro.Name = "SplitContainer_cadastro"
        Me.SplitContainer_cadastro.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_cadastro.Panel1
        '
        Me.SplitContainer_cadastro.Panel1.Controls.Add(Me.SplitContainer_particoes)
        '
        'SplitContainer_cadastro.Panel2
        '
        Me.SplitContainer_cadastro.Panel2.Controls.Add(Me.TabControl_eventos)
        Me.SplitContainer_cadastro.Size = New System.Drawing.Size(1194, 676)
        Me.SplitContainer_cadastro.SplitterDistance = 415
        Me.SplitContainer_cadastro.TabIndex = 0
        '
        'SplitContainer_particoes
        '
        Me.SplitContainer_particoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_particoes.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_particoes.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer_particoes.Name = "SplitContainer_particoes"
        '
        'SplitContainer_particoes.Panel1
        '
        Me.SplitContainer_particoes.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'SplitContainer_particoes.Panel2
        '
        Me.SplitContainer_particoes.Panel2.Controls.Add(Me.TabControl_areas)
        Me.SplitContainer_particoes.Panel2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.SplitContainer_particoes.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.SplitContainer_particoes.Size = New System.Drawing.Size(1194, 415)
        Me.SplitContainer_particoes.SplitterDistance = 875
        Me.SplitContainer_particoes.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer_agenda, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer_empresa, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl_cadastro, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer_endereco, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(875, 415)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'SplitContainer_agenda
        '
        Me.SplitContainer_agenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_agenda.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer_agenda.Location = New System.Drawing.Point(3, 191)
        Me.SplitContainer_agenda.Name = "SplitContainer_agenda"
        '
        'SplitContainer_agenda.Panel1
        '
        Me.SplitContainer_agenda.Panel1.Controls.Add(Me.MyPanel1)
        Me.SplitContainer_agenda.Panel1MinSize = 550
        '
        'SplitContainer_agenda.Panel2
        '
        Me.SplitContainer_agenda.Panel2.Controls.Add(Me.MyPanel20)
        Me.SplitContainer_agenda.Panel2MinSize = 140
        Me.SplitContainer_agenda.Size = New System.Drawing.Size(869, 44)
        Me.SplitContainer_agenda.SplitterDistance = 550
        Me.SplitContainer_agenda.TabIndex = 6
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.AgendaControl1)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel1.Size = New System.Drawing.Size(550, 44)
        Me.MyPanel1.TabIndex = 0
        '
        'AgendaControl1
        '
        Me.AgendaControl1.BackColor = System.Drawing.SystemColors.Control
        Me.AgendaControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AgendaControl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AgendaControl1.Location = New System.Drawing.Point(3, 3)
        Me.AgendaControl1.Name = "AgendaControl1"
        Me.AgendaControl1.Size = New System.Drawing.Size(544, 38)
        Me.AgendaControl1.TabIndex = 4
        '
        'MyPanel20
        '
        Me.MyPanel20.Controls.Add(Me.lbl_cliente_area_auto_arme)
        Me.MyPanel20.Controls.Add(Me.lbl_cliente_area_agenda)
        Me.MyPanel20.Controls.Add(Me.pic_auto_arme_area)
        Me.MyPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel20.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel20.Name = "MyPanel20"
        Me.MyPanel20.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel20.Size = New System.Drawing.Size(315, 44)
        Me.MyPanel20.TabIndex = 0
        '
        'lbl_cliente_area_auto_arme
        '
        Me.lbl_cliente_area_auto_arme.AutoSize = True
        Me.lbl_cliente_area_auto_arme.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_cliente_area_auto_arme.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cliente_area_auto_arme.Location = New System.Drawing.Point(41, 28)
        Me.lbl_cliente_area_auto_arme.Name = "lbl_cliente_area_auto_arme"
        Me.lbl_cliente_area_auto_arme.Size = New System.Drawing.Size(98, 13)
        Me.lbl_cliente_area_auto_arme.TabIndex = 2
        Me.lbl_cliente_area_auto_arme.Text = "Auto Arme - Horario"
        '
        'lbl_cliente_area_agenda
        '
        Me.lbl_cliente_area_agenda.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_cliente_area_agenda.Location = New System.Drawing.Point(41, 3)
        Me.lbl_cliente_area_agenda.Name = "lbl_cliente_area_agenda"
        Me.lbl_cliente_area_agenda.Size = New System.Drawing.Size(271, 25)
        Me.lbl_cliente_area_agenda.TabIndex = 1
        Me.lbl_cliente_area_agenda.Text = "Último usuário"
        Me.lbl_cliente_area_agenda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pic_auto_arme_area
        '
        Me.pic_auto_arme_area.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic_auto_arme_area.Image = My.Resources.Resources.time_32
        Me.pic_auto_arme_area.Location = New System.Drawing.Point(3, 3)
        Me.pic_auto_arme_area.Name = "pic_auto_arme_area"
        Me.pic_auto_arme_area.Size = New System.Drawing.Size(38, 38)
        Me.pic_auto_arme_area.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_auto_arme_area.TabIndex = 0
        Me.pic_auto_arme_area.TabStop = False
        '
        'SplitContainer_empresa
        '
        Me.SplitContainer_empresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_empresa.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_empresa.Name = "SplitContainer_empresa"
        '
        'SplitContainer_empresa.Panel1
        '
        Me.SplitContainer_empresa.Panel1.Controls.Add(Me.MyPanel_icones)
        '
        'SplitContainer_empresa.Panel2
        '
        Me.SplitContainer_empresa.Panel2.Controls.Add(Me.MyPanel2)
        Me.SplitContainer_empresa.Size = New System.Drawing.Size(869, 42)
        Me.SplitContainer_empresa.SplitterDistance = 653
        Me.SplitContainer_empresa.TabIndex = 0
        '
        'MyPanel_icones
        '
        Me.MyPanel_icones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel_icones.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel_icones.Name = "MyPanel_icones"
        Me.MyPanel_icones.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_icones.Size = New System.Drawing.Size(653, 42)
        Me.MyPanel_icones.TabIndex = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.lbl_cidade_uf_empresa)
        Me.MyPanel2.Controls.Add(Me.lbl_nome_empresa)
        Me.MyPanel2.Controls.Add(Me.img_logo_empresa)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel2.Size = New System.Drawing.Size(212, 42)
        Me.MyPanel2.TabIndex = 0
        '
        'lbl_cidade_uf_empresa
        '
        Me.lbl_cidade_uf_empresa.AutoSize = True
        Me.lbl_cidade_uf_empresa.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_cidade_uf_empresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cidade_uf_empresa.Location = New System.Drawing.Point(93, 27)
        Me.lbl_cidade_uf_empresa.Name = "lbl_cidade_uf_empresa"
        Me.lbl_cidade_uf_empresa.Size = New System.Drawing.Size(93, 12)
        Me.lbl_cidade_uf_empresa.TabIndex = 2
        Me.lbl_cidade_uf_empresa.Text = "PASSO FUNDO - RS"
        '
        'lbl_nome_empresa
        '
        Me.lbl_nome_empresa.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_nome_empresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nome_empresa.Location = New System.Drawing.Point(93, 3)
        Me.lbl_nome_empresa.Name = "lbl_nome_empresa"
        Me.lbl_nome_empresa.Size = New System.Drawing.Size(116, 32)
        Me.lbl_nome_empresa.TabIndex = 1
        Me.lbl_nome_empresa.Text = "NOME DA EMPRESA"
        '
        'img_logo_empresa
        '
        Me.img_logo_empresa.Dock = System.Windows.Forms.DockStyle.Left
        Me.img_logo_empresa.Location = New System.Drawing.Point(3, 3)
        Me.img_logo_empresa.Name = "img_logo_empresa"
        Me.img_logo_empresa.Size = New System.Drawing.Size(90, 36)
        Me.img_logo_empresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_logo_empresa.TabIndex = 0
        Me.img_logo_empresa.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer_senhas, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MyPanel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MyPanel_controle_remoto, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 48)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(875, 60)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'SplitContainer_senhas
        '
        Me.SplitContainer_senhas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_senhas.Location = New System.Drawing.Point(176, 3)
        Me.SplitContainer_senhas.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.SplitContainer_senhas.Name = "SplitContainer_senhas"
        '
        'SplitContainer_senhas.Panel1
        '
        Me.SplitContainer_senhas.Panel1.Controls.Add(Me.MyPanel4)
        '
        'SplitContainer_senhas.Panel2
        '
        Me.SplitContainer_senhas.Panel2.Controls.Add(Me.MyPanel5)
        Me.SplitContainer_senhas.Size = New System.Drawing.Size(648, 54)
        Me.SplitContainer_senhas.SplitterDistance = 404
        Me.SplitContainer_senhas.TabIndex = 0
        '
        'MyPanel4
        '
        Me.MyPanel4.Controls.Add(Me.lbl_IDCliente_comando)
        Me.MyPanel4.Controls.Add(Me.lbl_razao_social)
        Me.MyPanel4.Controls.Add(Me.lbl_nome_fantasia)
        Me.MyPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel4.Size = New System.Drawing.Size(404, 54)
        Me.MyPanel4.TabIndex = 0
        '
        'lbl_IDCliente_comando
        '
        Me.lbl_IDCliente_comando.AutoSize = True
        Me.lbl_IDCliente_comando.Location = New System.Drawing.Point(354, 3)
        Me.lbl_IDCliente_comando.Name = "lbl_IDCliente_comando"
        Me.lbl_IDCliente_comando.Size = New System.Drawing.Size(13, 13)
        Me.lbl_IDCliente_comando.TabIndex = 5
        Me.lbl_IDCliente_comando.Text = "0"
        Me.lbl_IDCliente_comando.Visible = False
        '
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
