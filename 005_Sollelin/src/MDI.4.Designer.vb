Partial Class MDI
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView_ip_status.DataPropertyName = "status"
        Me.DataGridView_ip_status.HeaderText = "val_status"
        Me.DataGridView_ip_status.Name = "DataGridView_ip_status"
        Me.DataGridView_ip_status.ReadOnly = True
        Me.DataGridView_ip_status.Visible = False
        '
        'DataGridView_ip_via
        '
        Me.DataGridView_ip_via.DataPropertyName = "via"
        Me.DataGridView_ip_via.HeaderText = "via"
        Me.DataGridView_ip_via.Name = "DataGridView_ip_via"
        Me.DataGridView_ip_via.ReadOnly = True
        Me.DataGridView_ip_via.Visible = False
        '
        'DataGridView_ip_canal
        '
        Me.DataGridView_ip_canal.DataPropertyName = "canal_ip"
        Me.DataGridView_ip_canal.HeaderText = "canal_ip"
        Me.DataGridView_ip_canal.Name = "DataGridView_ip_canal"
        Me.DataGridView_ip_canal.ReadOnly = True
        Me.DataGridView_ip_canal.Visible = False
        '
        'DataGridView_ip_card
        '
        Me.DataGridView_ip_card.DataPropertyName = "sim_card"
        Me.DataGridView_ip_card.HeaderText = "sim_card"
        Me.DataGridView_ip_card.Name = "DataGridView_ip_card"
        Me.DataGridView_ip_card.ReadOnly = True
        Me.DataGridView_ip_card.Visible = False
        '
        'DataGridView_ip_sinal
        '
        Me.DataGridView_ip_sinal.DataPropertyName = "nivel_sinal"
        Me.DataGridView_ip_sinal.HeaderText = "nivel_sinal"
        Me.DataGridView_ip_sinal.Name = "DataGridView_ip_sinal"
        Me.DataGridView_ip_sinal.ReadOnly = True
        Me.DataGridView_ip_sinal.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_filtrar_conexoes_ip, Me.ToolStripSeparator8, Me.ToolStripDropDownButton_filtra_status_con, Me.ToolStripDropDownButton_filtra_con, Me.ToolStripComboBox_fabricante, Me.ToolStripButton_aplicar_filtro, Me.ToolStripSeparator9, Me.ToolStripTextBox_conta, Me.ToolStripButton_cancela_busca, Me.ToolStripButton_busca_conta, Me.lbl_status_desconectados, Me.lbl_status_conectados, Me.lbl_status_aguardando, Me.ToolStripSeparator12})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1186, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_filtrar_conexoes_ip
        '
        Me.ToolStripButton_filtrar_conexoes_ip.CheckOnClick = True
        Me.ToolStripButton_filtrar_conexoes_ip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_filtrar_conexoes_ip.Image = My.Resources.Resources.bt_filtrar_busca_off
        Me.ToolStripButton_filtrar_conexoes_ip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_filtrar_conexoes_ip.Name = "ToolStripButton_filtrar_conexoes_ip"
        Me.ToolStripButton_filtrar_conexoes_ip.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_filtrar_conexoes_ip.Text = "ToolStripButton2"
        Me.ToolStripButton_filtrar_conexoes_ip.ToolTipText = "Filtrar conexões"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton_filtra_status_con
        '
        Me.ToolStripDropDownButton_filtra_status_con.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_filtra_status_con.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_con_pendentes, Me.ToolStripMenuItem_con_desconectado, Me.ToolStripMenuItem_con_conectado})
        Me.ToolStripDropDownButton_filtra_status_con.Enabled = False
        Me.ToolStripDropDownButton_filtra_status_con.Image = My.Resources.Resources.conectado_0
        Me.ToolStripDropDownButton_filtra_status_con.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_filtra_status_con.Name = "ToolStripDropDownButton_filtra_status_con"
        Me.ToolStripDropDownButton_filtra_status_con.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton_filtra_status_con.Tag = "0"
        Me.ToolStripDropDownButton_filtra_status_con.Text = "Status Conexão"
        Me.ToolStripDropDownButton_filtra_status_con.ToolTipText = "Filtra conexões por status"
        '
        'ToolStripMenuItem_con_pendentes
        '
        Me.ToolStripMenuItem_con_pendentes.Image = My.Resources.Resources.conectado_0
        Me.ToolStripMenuItem_con_pendentes.Name = "ToolStripMenuItem_con_pendentes"
        Me.ToolStripMenuItem_con_pendentes.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem_con_pendentes.Text = "Pendente"
        '
        'ToolStripMenuItem_con_desconectado
        '
        Me.ToolStripMenuItem_con_desconectado.Image = My.Resources.Resources.conectado_1
        Me.ToolStripMenuItem_con_desconectado.Name = "ToolStripMenuItem_con_desconectado"
        Me.ToolStripMenuItem_con_desconectado.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem_con_desconectado.Text = "Desconectado"
        '
        'ToolStripMenuItem_con_conectado
        '
        Me.ToolStripMenuItem_con_conectado.Image = My.Resources.Resources.conectado_2
        Me.ToolStripMenuItem_con_conectado.Name = "ToolStripMenuItem_con_conectado"
        Me.ToolStripMenuItem_con_conectado.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem_con_conectado.Text = "Conectado"
        '
        'ToolStripDropDownButton_filtra_con
        '
        Me.ToolStripDropDownButton_filtra_con.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_filtra_con.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_todas_con, Me.ToolStripMenuItem_con_ethernet, Me.ToolStripMenuItem_con_gprs})
        Me.ToolStripDropDownButton_filtra_con.Enabled = False
        Me.ToolStripDropDownButton_filtra_con.Image = My.Resources.Resources.icone_globo
        Me.ToolStripDropDownButton_filtra_con.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_filtra_con.Name = "ToolStripDropDownButton_filtra_con"
        Me.ToolStripDropDownButton_filtra_con.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton_filtra_con.Tag = "2"
        Me.ToolStripDropDownButton_filtra_con.Text = "Conexões"
        Me.ToolStripDropDownButton_filtra_con.ToolTipText = "Filtra conexões por tipo"
        '
        'ToolStripMenuItem_todas_con
        '
        Me.ToolStripMenuItem_todas_con.Image = My.Resources.Resources.icone_globo
        Me.ToolStripMenuItem_todas_con.Name = "ToolStripMenuItem_todas_con"
        Me.ToolStripMenuItem_todas_con.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem_todas_con.Text = "Todas Conexões"
        '
        'ToolStripMenuItem_con_ethernet
        '
        Me.ToolStripMenuItem_con_ethernet.Image = My.Resources.Resources.con_1
        Me.ToolStripMenuItem_con_ethernet.Name = "ToolStripMenuItem_con_ethernet"
        Me.ToolStripMenuItem_con_ethernet.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem_con_ethernet.Text = "Conexões Ethernet"
        '
        'ToolStripMenuItem_con_gprs
        '
        Me.ToolStripMenuItem_con_gprs.Image = My.Resources.Resources.con_0
        Me.ToolStripMenuItem_con_gprs.Name = "ToolStripMenuItem_con_gprs"
        Me.ToolStripMenuItem_con_gprs.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem_con_gprs.Text = "Conexões GPRS"
        '
        'ToolStripComboBox_fabricante
        '
        Me.ToolStripComboBox_fabricante.Enabled = False
        Me.ToolStripComboBox_fabricante.Name = "ToolStripComboBox_fabricante"
        Me.ToolStripComboBox_fabricante.Size = New System.Drawing.Size(121, 25)
        Me.ToolStripComboBox_fabricante.ToolTipText = "FIlrar por Fabricante"
        '
        'ToolStripButton_aplicar_filtro
        '
        Me.ToolStripButton_aplicar_filtro.CheckOnClick = True
        Me.ToolStripButton_aplicar_filtro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_aplicar_filtro.Enabled = False
        Me.ToolStripButton_aplicar_filtro.Image = My.Resources.Resources.mnu_atender
        Me.ToolStripButton_aplicar_filtro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_aplicar_filtro.Name = "ToolStripButton_aplicar_filtro"
        Me.ToolStripButton_aplicar_filtro.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_aplicar_filtro.ToolTipText = "Aplicar filtro das conexões"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox_conta
        '
        Me.ToolStripTextBox_conta.Name = "ToolStripTextBox_conta"
        Me.ToolStripTextBox_conta.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox_conta.ToolTipText = "Digite a conta que deseja buscar"
        '
        'ToolStripButton_cancela_busca
        '
        Me.ToolStripButton_cancela_busca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_cancela_busca.Image = My.Resources.Resources.bt_cancela_32
        Me.ToolStripButton_cancela_busca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_cancela_busca.Name = "ToolStripButton_cancela_busca"
        Me.ToolStripButton_cancela_busca.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_cancela_busca.Text = "Cancelar busca"
        Me.ToolStripButton_cancela_busca.ToolTipText = "Limpa busca, volta a mostrar todos"
        Me.ToolStripButton_cancela_busca.Visible = False
        '
        'ToolStripButton_busca_conta
        '
        Me.ToolStripButton_busca_conta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_busca_conta.Image = My.Resources.Resources.bt_buscar_16
        Me.ToolStripButton_busca_conta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_busca_conta.Name = "ToolStripButton_busca_conta"
        Me.ToolStripButton_busca_conta.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_busca_conta.Text = "Busca dispositivo conectado"
        '
        'lbl_status_desconectados
        '
        Me.lbl_status_desconectados.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_status_desconectados.Image = My.Resources.Resources.conectado_1
        Me.lbl_status_desconectados.Name = "lbl_status_desconectados"
        Me.lbl_status_desconectados.Size = New System.Drawing.Size(107, 22)
        Me.lbl_status_desconectados.Text = "0 Desconectado"
        Me.lbl_status_desconectados.ToolTipText = "Dispositivos desconectados!"
        '
        'lbl_status_conectados
        '
        Me.lbl_status_conectados.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_status_conectados.Image = My.Resources.Resources.conectado_2
        Me.lbl_status_conectados.Name = "lbl_status_conectados"
        Me.lbl_status_conectados.Size = New System.Drawing.Size(90, 22)
        Me.lbl_status_conectados.Text = "0 Conectado"
        Me.lbl_status_conectados.ToolTipText = "Dispositivos conectados!"
        '
        'lbl_status_aguardando
        '
        Me.lbl_status_aguardando.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_status_aguardando.Image = My.Resources.Resources.conectado_0
        Me.lbl_status_aguardando.Name = "lbl_status_aguardando"
        Me.lbl_status_aguardando.Size = New System.Drawing.Size(82, 22)
        Me.lbl_status_aguardando.Text = "0 Pendente"
        Me.lbl_status_aguardando.ToolTipText = "Dispositivos Aguardando conexão!"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator12.Margin = New System.Windows.Forms.Padding(32, 0, 0, 0)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_radios
        '
        Me.TabPage_radios.Controls.Add(Me.DataGridRadios)
        Me.TabPage_radios.Controls.Add(Me.ToolStrip_busca_radio)
        Me.TabPage_radios.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_radios.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_radios.Name = "TabPage_radios"
        Me.TabPage_radios.Size = New System.Drawing.Size(1186, 231)
        Me.TabPage_radios.TabIndex = 5
        Me.TabPage_radios.Text = "Rádios"
        Me.TabPage_radios.UseVisualStyleBackColor = True
        '
        'DataGridRadios
        '
        Me.DataGridRadios.AllowUserToAddRows = False
        Me.DataGridRadios.AllowUserToDeleteRows = False
        Me.DataGridRadios.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridRadios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridRadios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridRadios.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRadios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridRadios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridRadios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn5, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.carteira, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.frequencia, Me.DataGridViewImageColumn6, Me.falha_radio, Me.sinal})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridRadios.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridRadios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridRadios.Location = New System.Drawing.Point(0, 25)
        Me.DataGridRadios.MultiSelect = False
        Me.DataGridRadios.Name = "DataGridRadios"
        Me.DataGridRadios.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRadios.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridRadios.RowHeadersVisible = False
        Me.DataGridRadios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridRadios.Size = New System.Drawing.Size(1186, 206)
        Me.DataGridRadios.TabIndex = 6
        '
        'DataGridViewImageColumn5
        '
        Me.DataGridViewImageColumn5.HeaderText = ""
        Me.DataGridViewImageColumn5.Name = "DataGridViewImageColumn5"
        Me.DataGridViewImageColumn5.ReadOnly = True
        Me.DataGridViewImageColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn5.Width = 20
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn19.HeaderText = "id"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "conta"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Conta"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 41
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "nome_fantazia"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'carteira
        '
        Me.carteira.DataPropertyName = "carteira"
        Me.carteira.HeaderText = "Carteira"
        Me.carteira.Name = "carteira"
        Me.carteira.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "ultima_comunicacao"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Última Comunicação"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 140
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "radio_fabricante"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Fabricante"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "radio_modelo"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Modelo"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'frequencia
        '
        Me.frequencia.DataPropertyName = "radio_frequancia"
        Me.frequencia.HeaderText = "Freq"
        Me.frequencia.Name = "frequencia"
        Me.frequencia.ReadOnly = True
        '
        'DataGridViewImageColumn6
        '
        Me.DataGridViewImageColumn6.HeaderText = "Sinal"
        Me.DataGridViewImageColumn6.Name = "DataGridViewImageColumn6"
        Me.DataGridViewImageColumn6.ReadOnly = True
        '
        'falha_radio
        '
        Me.falha_radio.DataPropertyName = "falha_radio"
        Me.falha_radio.HeaderText = "falha_radio"
        Me.falha_radio.Name = "falha_radio"
        Me.falha_radio.ReadOnly = True
        Me.falha_radio.Visible = False
        '
        'sinal
        '
        Me.sinal.DataPropertyName = "sinal"
        Me.sinal.HeaderText = "sinal"
        Me.sinal.Name = "sinal"
        Me.sinal.ReadOnly = True
        Me.sinal.Visible = False
        '
        'ToolStrip_busca_radio
        '
        Me.ToolStrip_busca_radio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_filtra_radio, Me.ToolStripSeparator10, Me.ToolCombo_radio_fabricante, Me.ToolSCombo_radio_modelo, Me.ToolStripSeparator11, Me.ToolStripTextBox_radios_conta, Me.ToolStripButton_radio_cancela_busca, Me.ToolStripButton_radio_busca_conta})
        Me.ToolStrip_busca_radio.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_busca_radio.Name = "ToolStrip_busca_radio"
        Me.ToolStrip_busca_radio.Size = New System.Drawing.Size(1186, 25)
        Me.ToolStrip_busca_radio.TabIndex = 7
        Me.ToolStrip_busca_radio.Text = "ToolStrip2"
        '
        'ToolStripButton_filtra_radio
        '
        Me.ToolStripButton_filtra_radio.CheckOnClick = True
        Me.ToolStripButton_filtra_radio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_filtra_radio.Image = My.Resources.Resources.bt_filtrar_busca_off
        Me.ToolStripButton_filtra_radio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_filtra_radio.Name = "ToolStripButton_filtra_radio"
        Me.ToolStripButton_filtra_radio.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_filtra_radio.Text = "ToolStripButton2"
        Me.ToolStripButton_filtra_radio.ToolTipText = "Filtrar conexões"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolCombo_radio_fabricante
        '
        Me.ToolCombo_radio_fabricante.Enabled = False
        Me.ToolCombo_radio_fabricante.Name = "ToolCombo_radio_fabricante"
        Me.ToolCombo_radio_fabricante.Size = New System.Drawing.Size(121, 25)
        Me.ToolCombo_radio_fabricante.ToolTipText = "FIlrar por Fabricante"
        '
        'ToolSCombo_radio_modelo
        '
        Me.ToolSCombo_radio_modelo.Enabled = False
        Me.ToolSCombo_radio_modelo.Name = "ToolSCombo_radio_modelo"
        Me.ToolSCombo_radio_modelo.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox_radios_conta
        '
        Me.ToolStripTextBox_radios_conta.Name = "ToolStripTextBox_radios_conta"
        Me.ToolStripTextBox_radios_conta.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox_radios_conta.ToolTipText = "Digite a conta que deseja buscar"
        '
        'ToolStripButton_radio_cancela_busca
        '
        Me.ToolStripButton_radio_cancela_busca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_radio_cancela_busca.Image = My.Resources.Resources.bt_cancela_32
        Me.ToolStripButton_radio_cancela_busca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_radio_cancela_busca.Name = "ToolStripButton_radio_cancela_busca"
        Me.ToolStripButton_radio_cancela_busca.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_radio_cancela_busca.Text = "Cancelar busca"
        Me.ToolStripButton_radio_cancela_busca.ToolTipText = "Limpa busca, volta a mostrar todos"
        Me.ToolStripButton_radio_cancela_busca.Visible = False
        '
        'ToolStripButton_radio_busca_conta
        '
        Me.ToolStripButton_radio_busca_conta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_radio_busca_conta.Image = My.Resources.Resources.bt_buscar_16
        Me.ToolStripButton_radio_busca_conta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_radio_busca_conta.Name = "ToolStripButton_radio_busca_conta"
        Me.ToolStripButton_radio_busca_conta.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_radio_busca_conta.Text = "Busca dispositivo conectado"
        '
        'TabPage_permanencias
        '
        Me.TabPage_permanencias.Controls.Add(Me.GridPermanencias)
        Me.TabPage_permanencias.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_permanencias.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_permanencias.Name = "TabPage_permanencias"
        Me.TabPage_permanencias.Size = New System.Drawing.Size(1186, 231)
        Me.TabPage_permanencias.TabIndex = 6
        Me.TabPage_permanencias.Text = "Permanências"
        Me.TabPage_permanencias.UseVisualStyleBackColor = True
        '
        'GridPermanencias
        '
        Me.GridPermanencias.AllowUserToAddRows = False
        Me.GridPermanencias.AllowUserToDeleteRows = False
        Me.GridPermanencias.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.GridPermanencias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.GridPermanencias.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPermanencias.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPermanencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GridPermanencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPermanencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column19, Me.Column20, Me.pernanencia_data, Me.permanencia_conta, Me.permanencia_cliente, Me.permanencia_permanencia, Me.permanencia_operador, Me.permanencia_tempo_rest, Me.permanencia_contato, Me.permanencia_obs})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPermanencias.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridPermanencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPermanencias.Location = New System.Drawing.Point(0, 0)
        Me.GridPermanencias.MultiSelect = False
        Me.GridPermanencias.Name = "GridPermanencias"
        Me.GridPermanencias.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPermanencias.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.GridPermanencias.RowHeadersVisible = False
        Me.GridPermanencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPermanencias.Size = New System.Drawing.Size(1186, 231)
        Me.GridPermanencias.TabIndex = 5
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "id_ocorrencia"
        Me.Column19.HeaderText = "id_ocorrencia"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Visible = False
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "id_cliente"
        Me.Column20.HeaderText = "id_cliente"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Visible = False
        '
        'pernanencia_data
        '
        Me.pernanencia_data.DataPropertyName = "inicio_permanencia"
        Me.pernanencia_data.HeaderText = "Data"
        Me.pernanencia_data.Name = "pernanencia_data"
        Me.pernanencia_data.ReadOnly = True
        '
        'permanencia_conta
        '
        Me.permanencia_conta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.permanencia_conta.DataPropertyName = "conta"
        Me.permanencia_conta.HeaderText = "Conta"
        Me.permanencia_conta.Name = "permanencia_conta"
        Me.permanencia_conta.ReadOnly = True
        Me.permanencia_conta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.permanencia_conta.Width = 41
        '
        'permanencia_cliente
        '
        Me.permanencia_cliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.permanencia_cliente.DataPropertyName = "nome_fantazia"
        Me.permanencia_cliente.HeaderText = "Cliente"
        Me.permanencia_cliente.Name = "permanencia_cliente"
        Me.permanencia_cliente.ReadOnly = True
        '
        'permanencia_permanencia
        '
        Me.permanencia_permanencia.DataPropertyName = "tempo_permanencia"
        Me.permanencia_permanencia.HeaderText = "Permanência"
        Me.permanencia_permanencia.Name = "permanencia_permanencia"
        Me.permanencia_permanencia.ReadOnly = True
        '
        'permanencia_operador
        '
        Me.permanencia_operador.DataPropertyName = "operador"
        Me.permanencia_operador.HeaderText = "Operador"
        Me.permanencia_operador.Name = "permanencia_operador"
        Me.permanencia_operador.ReadOnly = True
        '
        'permanencia_tempo_rest
        '
        Me.permanencia_tempo_rest.DataPropertyName = "tempo_restante"
        Me.permanencia_tempo_rest.HeaderText = "Tempo Rest."
        Me.permanencia_tempo_rest.Name = "permanencia_tempo_rest"
        Me.permanencia_tempo_rest.ReadOnly = True
        '
        'permanencia_contato
        '
        Me.permanencia_contato.DataPropertyName = "nome_pessoa_local"
        Me.permanencia_contato.HeaderText = "Contato"
        Me.permanencia_contato.Name = "permanencia_contato"
        Me.permanencia_contato.ReadOnly = True
        Me.permanencia_contato.Width = 120
        '
        'permanencia_obs
        '
        Me.permanencia_obs.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.permanencia_obs.DataPropertyName = "observacao"
        Me.permanencia_obs.HeaderText = "Obs"
        Me.permanencia_obs.Name = "permanencia_obs"
        Me.permanencia_obs.ReadOnly = True
        '
        'TabPage_chaves
        '
        Me.TabPage_chaves.Controls.Add(Me.GridViewChavesFora)
        Me.TabPage_chaves.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_chaves.Name = "TabPage_chaves"
        Me.TabPage_chaves.Size = New System.Drawing.Size(1186, 231)
        Me.TabPage_chaves.TabIndex = 7
        Me.TabPage_chaves.Text = "Controle Chaves"
        Me.TabPage_chaves.UseVisualStyleBackColor = True
        '
        'GridViewChavesFora
        '
        Me.GridViewChavesFora.AllowUserToAddRows = False
        Me.GridViewChavesFora.AllowUserToDeleteRows = False
        Me.GridViewChavesFora.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.GridViewChavesFora.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GridViewChavesFora.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridViewChavesFora.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewChavesFora.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GridViewChavesFora.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridViewChavesFora.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.bt_devolve, Me.numero_oc})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewChavesFora.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridViewChavesFora.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridViewChavesFora.Location = New System.Drawing.Point(0, 0)
        Me.GridViewChavesFora.MultiSelect = False
        Me.GridViewChavesFora.Name = "GridViewChavesFora"
        Me.GridViewChavesFora.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewChavesFora.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GridViewChavesFora.RowHeadersVisible = False
        Me.GridViewChavesFora.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridViewChavesFora.Size = New System.Drawing.Size(1186, 231)
        Me.GridViewChavesFora.TabIndex = 7
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "id_chaves"
        Me.DataGridViewTextBoxColumn41.HeaderText = "id_chave"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "id_cliente"
        Me.DataGridViewTextBoxColumn42.HeaderText = "id_cliente"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Visible = False
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "data"
        Me.DataGridViewTextBoxColumn43.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn44.DataPropertyName = "conta"
        Me.DataGridViewTextBoxColumn44.HeaderText = "Conta"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 41
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "nome_fantazia"
        Me.DataGridViewTextBoxColumn45.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Width = 400
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "numeroChave"
        Me.DataGridViewTextBoxColumn46.HeaderText = "Chaveiro"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "observacaoChave"
        Me.DataGridViewTextBoxColumn47.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "nome"
        Me.DataGridViewTextBoxColumn48.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn49.DataPropertyName = "observacao"
        Me.DataGridViewTextBoxColumn49.HeaderText = "Observação/Motivo"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        '
        'bt_devolve
        '
        Me.bt_devolve.HeaderText = ""
        Me.bt_devolve.Image = My.Resources.Resources.bt_chaves_retorno
        Me.bt_devolve.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.bt_devolve.Name = "bt_devolve"
        Me.bt_devolve.ReadOnly = True
        Me.bt_devolve.Width = 30
        '
        'numero_oc
        '
        Me.numero_oc.DataPropertyName = "id_ocorrencia"
        Me.numero_oc.HeaderText = ""
        Me.numero_oc.Name = "numero_oc"
        Me.numero_oc.ReadOnly = True
        Me.numero_oc.Visible = False
        '
        'TabPage_mapa
        '
        Me.TabPage_mapa.Controls.Add(Me.Browser_mapa)
        Me.TabPage_mapa.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_mapa.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_mapa.Name = "TabPage_mapa"
        Me.TabPage_mapa.Size = New System.Drawing.Size(1194, 676)
        Me.TabPage_mapa.TabIndex = 1
        Me.TabPage_mapa.Text = "Mapa"
        Me.TabPage_mapa.UseVisualStyleBackColor = True
        '
        'Browser_mapa
        '
        Me.Browser_mapa.AllowExternalDrop = True
        Me.Browser_mapa.CreationProperties = Nothing
        Me.Browser_mapa.DefaultBackgroundColor = System.Drawing.Color.DarkGray
        Me.Browser_mapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser_mapa.Location = New System.Drawing.Point(0, 0)
        Me.Browser_mapa.Name = "Browser_mapa"
        Me.Browser_mapa.Size = New System.Drawing.Size(1194, 676)
        Me.Browser_mapa.Source = New System.Uri("https://central.example/app/documentos/background_cinza.html", System.UriKind.Absolute)
        Me.Browser_mapa.TabIndex = 2
        Me.Browser_mapa.ZoomFactor = 1.0R
        '
        'TabPage_intranet
        '
        Me.TabPage_intranet.Controls.Add(Me.Browser_intra)
        Me.TabPage_intranet.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_intranet.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_intranet.Name = "TabPage_intranet"
        Me.TabPage_intranet.Size = New System.Drawing.Size(1194, 676)
        Me.TabPage_intranet.TabIndex = 2
        Me.TabPage_intranet.Text = "Intranet"
        Me.TabPage_intranet.UseVisualStyleBackColor = True
        '
        'Browser_intra
        '
        Me.Browser_intra.AllowExternalDrop = True
        Me.Browser_intra.CreationProperties = Nothing
        Me.Browser_intra.DefaultBackgroundColor = System.Drawing.Color.DarkGray
        Me.Browser_intra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser_intra.Location = New System.Drawing.Point(0, 0)
        Me.Browser_intra.Name = "Browser_intra"
        Me.Browser_intra.Size = New System.Drawing.Size(1194, 676)
        Me.Browser_intra.Source = New System.Uri("https://central.example/app/documentos/background_cinza.html", System.UriKind.Absolute)
        Me.Browser_intra.TabIndex = 1
        Me.Browser_intra.ZoomFactor = 1.0R
        '
        'ToolStrip_menu
        '
        Me.ToolStrip_menu.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip_menu.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_home, Me.bt_buscar, Me.bt_diario, Me.bt_intranet, Me.bt_opcoes, Me.bt_login, Me.bt_sair, Me.ToolStripSeparator7, Me.bt_mute})
        Me.ToolStrip_menu.Location = New System.Drawing.Point(0, 113)
        Me.ToolStrip_menu.Name = "ToolStrip_menu"
        Me.ToolStrip_menu.Size = New System.Drawing.Size(53, 562)
        Me.ToolStrip_menu.TabIndex = 0
        '
        'bt_home
        '
        Me.bt_home.Image = My.Resources.Resources.bt_home
        Me.bt_home.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_home.Name = "bt_home"
        Me.bt_home.Size = New System.Drawing.Size(51, 67)
        Me.bt_home.Text = "&Inicio"
        Me.bt_home.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_home.ToolTipText = "Voltar para a tela inicial e fechar o cadastro aberto"
        '
        'bt_buscar
        '
        Me.bt_buscar.Image = My.Resources.Resources.bt_buscar
        Me.bt_buscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(51, 67)
        Me.bt_buscar.Text = "&Buscar"
        Me.bt_buscar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_buscar.ToolTipText = "Buscar um cliente, por conta, nome ou endereço"
        '
        'bt_diario
        '
        Me.bt_diario.Image = My.Resources.Resources.bt_diario
        Me.bt_diario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_diario.Name = "bt_diario"
        Me.bt_diario.Size = New System.Drawing.Size(51, 67)
        Me.bt_diario.Text = "&Diário"
        Me.bt_diario.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_diario.ToolTipText = "Acessa o diário da central"
        '
        'bt_intranet
        '
        Me.bt_intranet.Image = My.Resources.Resources.bt_intranet
        Me.bt_intranet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_intranet.Name = "bt_intranet"
        Me.bt_intranet.Size = New System.Drawing.Size(51, 67)
        Me.bt_intranet.Text = "&Intranet"
        Me.bt_intranet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_intranet.ToolTipText = "Acessar a intranet do sistema"
        '
        'bt_opcoes
        '
        Me.bt_opcoes.Image = My.Resources.Resources.bt_config
        Me.bt_opcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_opcoes.Name = "bt_opcoes"
        Me.bt_opcoes.Size = New System.Drawing.Size(51, 67)
        Me.bt_opcoes.Text = "&Opções"
        Me.bt_opcoes.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_opcoes.ToolTipText = "Alterar as opções e ajustes da estação"
        '
        'bt_login
        '
        Me.bt_login.Image = My.Resources.Resources.bt_login
        Me.bt_login.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_login.Name = "bt_login"
        Me.bt_login.Size = New System.Drawing.Size(51, 67)
        Me.bt_login.Text = "&Login"
        Me.bt_login.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_login.ToolTipText = "Fazer logof ou trocar de usuário"
        '
        'bt_sair
        '
        Me.bt_sair.Image = My.Resources.Resources.bt_sair
        Me.bt_sair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_sair.Name = "bt_sair"
        Me.bt_sair.Size = New System.Drawing.Size(51, 67)
        Me.bt_sair.Text = "&Sair"
        Me.bt_sair.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.bt_sair.ToolTipText = "Sair da estação"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(51, 6)
        '
        'bt_mute
        '
        Me.bt_mute.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_mute.Image = My.Resources.Resources.bt_mute_off
        Me.bt_mute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_mute.Name = "bt_mute"
        Me.bt_mute.Size = New System.Drawing.Size(51, 52)
        Me.bt_mute.Text = "Mudo"
        Me.bt_mute.ToolTipText = "Ativa ou Desativa o modo Mudo, silencia a estação de monitoramento por um curto p" &
    "eríodo de tempo!"
        '
        'MenuStrip_sinc_painel
        '
        Me.MenuStrip_sinc_painel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_sinc_monitorar, Me.ToolStripMenuItem_sinc_importar})
        Me.MenuStrip_sinc_painel.Name = "MenuStrip_sinc_painel"
        Me.MenuStrip_sinc_painel.Size = New System.Drawing.Size(230, 48)
        '
        'ToolStripMenuItem_sinc_monitorar
        '
        Me.ToolStripMenuItem_sinc_monitorar.Image = My.Resources.Resources.bt_sinc_ativado_novo
        Me.ToolStripMenuItem_sinc_monitorar.Name = "ToolStripMenuItem_sinc_monitorar"
        Me.ToolStripMenuItem_sinc_monitorar.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem_sinc_monitorar.Text = "Monitorar Painel"
        '
        'ToolStripMenuItem_sinc_importar
        '
        Me.ToolStripMenuItem_sinc_importar.Image = My.Resources.Resources.exportar_config_32
        Me.ToolStripMenuItem_sinc_importar.Name = "ToolStripMenuItem_sinc_importar"
        Me.ToolStripMenuItem_sinc_importar.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem_sinc_importar.Text = "Importar Áreas e Zonas ativas"
        '
        'ImageList_areas
        '
        Me.ImageList_areas.ImageStream = CType(resources.GetObject("ImageList_areas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_areas.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_areas.Images.SetKeyName(0, "area_status_0.png")
        Me.ImageList_areas.Images.SetKeyName(1, "area_status_1.png")
        Me.ImageList_areas.Images.SetKeyName(2, "area_status_11.png")
        Me.ImageList_areas.Images.SetKeyName(3, "area_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(4, "area_status_auto_arme_0.png")
        Me.ImageList_areas.Images.SetKeyName(5, "area_status_auto_arme_1.png")
        Me.ImageList_areas.Images.SetKeyName(6, "area_status_auto_arme_11.png")
        Me.ImageList_areas.Images.SetKeyName(7, "area_auto_arme_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(8, "area_status_0_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(9, "area_status_1_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(10, "area_status_11_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(11, "area_alamr_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(12, "area_status_0_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(13, "area_status_1_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(14, "area_status_11_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(15, "area_alamr_nao_pronta_auto_arme.png")
        Me.ImageList_areas.Images.SetKeyName(16, "zona_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(17, "zona_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(18, "zona_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(19, "zona_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(20, "zona_panico_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(21, "zona_panico_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(22, "zona_panico_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(23, "zona_panico_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(24, "zona_sileciosa_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(25, "zona_sileciosa_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(26, "zona_sileciosa_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(27, "zona_sileciosa_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(28, "zona_temporizada_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(29, "zona_temporizada_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(30, "zona_temporizada_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(31, "zona_temporizada_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(32, "zona_incendio_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(33, "zona_incendio_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(34, "zona_incendio_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(35, "zona_incendio_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(36, "zona_ronda_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(37, "zona_ronda_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(38, "zona_ronda_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(39, "zona_ronda_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(40, "zona_rf_bateria_baixa_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(41, "zona_rf_bateria_baixa_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(42, "zona_rf_bateria_baixa_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(43, "zona_rf_bateria_baixa_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(44, "zona_sem_comunicacao_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(45, "zona_sem_comunicacao_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(46, "zona_sem_comunicacao_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(47, "zona_sem_comunicacao_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(48, "zona_curto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(49, "zona_curto_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(50, "zona_tamper_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(51, "zona_tamper_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(52, "Eletrificador_0.png")
        Me.ImageList_areas.Images.SetKeyName(53, "Eletrificador_1.png")
        Me.ImageList_areas.Images.SetKeyName(54, "Eletrificador_disparo_0.png")
        Me.ImageList_areas.Images.SetKeyName(55, "Eletrificador_disparo_1.png")
        Me.ImageList_areas.Images.SetKeyName(56, "Eletrificador_off.png")
        Me.ImageList_areas.Images.SetKeyName(57, "zona_desativada.png")
        Me.ImageList_areas.Images.SetKeyName(58, "area_desativada.png")
        Me.ImageList_areas.Images.SetKeyName(59, "zona_memoria.png")
        Me.ImageList_areas.Images.SetKeyName(60, "painel_normal.png")
        Me.ImageList_areas.Images.SetKeyName(61, "painel_pre_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(62, "painel_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(63, "painel_alarme_silenciado.png")
        Me.ImageList_areas.Images.SetKeyName(64, "painel_reiniciando.png")
        Me.ImageList_areas.Images.SetKeyName(65, "painel_desativado.png")
        Me.ImageList_areas.Images.SetKeyName(66, "zona_normal.png")
        Me.ImageList_areas.Images.SetKeyName(67, "zona_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(68, "zona_desabelitada.png")
        Me.ImageList_areas.Images.SetKeyName(69, "zona_parcialmente_desabelitada.png")
        Me.ImageList_areas.Images.SetKeyName(70, "zona_sem_comunicacao.png")
        Me.ImageList_areas.Images.SetKeyName(71, "zona_em_teste.png")
        Me.ImageList_areas.Images.SetKeyName(72, "zona_nao_utilizada.png")
        Me.ImageList_areas.Images.SetKeyName(73, "disposotivo_normal.png")
        Me.ImageList_areas.Images.SetKeyName(74, "dispositivo_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(75, "dispositivo_desabelitado.png")
        Me.ImageList_areas.Images.SetKeyName(76, "dispositivo_sem_comunicacao.png")
        Me.ImageList_areas.Images.SetKeyName(77, "dispositivo_em_teste.png")
        Me.ImageList_areas.Images.SetKeyName(78, "dispositivo_nao_usado.png")
        Me.ImageList_areas.Images.SetKeyName(79, "saida_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(80, "saida_alarme_on.png")
        Me.ImageList_areas.Images.SetKeyName(81, "saida_alarme_off.png")
        Me.ImageList_areas.Images.SetKeyName(82, "saida_auxiliar.png")
        Me.ImageList_areas.Images.SetKeyName(83, "saida_auxiliar_on.png")
        Me.ImageList_areas.Images.SetKeyName(84, "saida_auxiliar_off.png")
        Me.ImageList_areas.Images.SetKeyName(85, "saida_falha.png")
        Me.ImageList_areas.Images.SetKeyName(86, "saida_falha_on.png")
        Me.ImageList_areas.Images.SetKeyName(87, "saida_falha_off.png")
        Me.ImageList_areas.Images.SetKeyName(88, "saida_sirene.png")
        Me.ImageList_areas.Images.SetKeyName(89, "saida_sirene_on.png")
        Me.ImageList_areas.Images.SetKeyName(90, "saida_sirene_off.png")
        Me.ImageList_areas.Images.SetKeyName(91, "saida_painel.png")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'mnu_oc
        '
        Me.mnu_oc.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnu_oc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_oc_inicia_atendimento, Me.mnu_oc_registrar, Me.ToolStripSeparator1, Me.mnu_oc_enviar_vtr, Me.mnu_oc_trocar_vtr, Me.mnu_oc_cancelar_vtr, Me.mnu_oc_vtr_local, Me.ToolStripSeparator2, Me.mnu_oc_espera, Me.mnu_oc_tira_espera, Me.mmmnu_separador, Me.mnu_oc_permanencia, Me.mnu_oc_contato, Me.ToolStripSeparator4, Me.mnu_oc_vistoria, Me.mnu_oc_fim_vistoria, Me.ToolStripSeparator5, Me.mnu_oc_retirar_chave, Me.mnu_oc_devolver_chave})
        Me.mnu_oc.Name = "mnu_oc"
        Me.mnu_oc.Size = New System.Drawing.Size(197, 398)
        '
        'mnu_oc_inicia_atendimento
        '
        Me.mnu_oc_inicia_atendimento.Image = My.Resources.Resources.mnu_atender
        Me.mnu_oc_inicia_atendimento.Name = "mnu_oc_inicia_atendimento"
        Me.mnu_oc_inicia_atendimento.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_inicia_atendimento.Text = "Inicia Atendimento"
        '
        'mnu_oc_registrar
        '
        Me.mnu_oc_registrar.Image = My.Resources.Resources.mnu_registrar
        Me.mnu_oc_registrar.Name = "mnu_oc_registrar"
        Me.mnu_oc_registrar.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_registrar.Text = "Registrar Ocorrência"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'mnu_oc_enviar_vtr
        '
        Me.mnu_oc_enviar_vtr.Image = My.Resources.Resources.mnu_vtr
        Me.mnu_oc_enviar_vtr.Name = "mnu_oc_enviar_vtr"
        Me.mnu_oc_enviar_vtr.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_enviar_vtr.Text = "Enviar VTR"
        '
        'mnu_oc_trocar_vtr
        '
        Me.mnu_oc_trocar_vtr.Image = My.Resources.Resources.mnu_trocar_fiscal
        Me.mnu_oc_trocar_vtr.Name = "mnu_oc_trocar_vtr"
        Me.mnu_oc_trocar_vtr.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_trocar_vtr.Text = "Trocar Fiscal ou VTR"
        '
        'mnu_oc_cancelar_vtr
        '
        Me.mnu_oc_cancelar_vtr.Image = My.Resources.Resources.mnu_cancelar_vtr
        Me.mnu_oc_cancelar_vtr.Name = "mnu_oc_cancelar_vtr"
        Me.mnu_oc_cancelar_vtr.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_cancelar_vtr.Text = "Cancelar VTR"
        '
        'mnu_oc_vtr_local
        '
        Me.mnu_oc_vtr_local.Image = My.Resources.Resources.mnu_vtr_local
        Me.mnu_oc_vtr_local.Name = "mnu_oc_vtr_local"
        Me.mnu_oc_vtr_local.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_vtr_local.Text = "VTR no Local"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'mnu_oc_espera
        '
        Me.mnu_oc_espera.Image = My.Resources.Resources.mnu_em_espera
        Me.mnu_oc_espera.Name = "mnu_oc_espera"
        Me.mnu_oc_espera.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_espera.Text = "Em Espera"
        '
        'mnu_oc_tira_espera
        '
        Me.mnu_oc_tira_espera.Image = My.Resources.Resources.mnu_tira_espera
        Me.mnu_oc_tira_espera.Name = "mnu_oc_tira_espera"
        Me.mnu_oc_tira_espera.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_tira_espera.Text = "Tirar da Espera"
        '
        'mmmnu_separador
        '
        Me.mmmnu_separador.Name = "mmmnu_separador"
        Me.mmmnu_separador.Size = New System.Drawing.Size(193, 6)
        '
        'mnu_oc_permanencia
        '
        Me.mnu_oc_permanencia.Image = My.Resources.Resources.mnu_permanencia
        Me.mnu_oc_permanencia.Name = "mnu_oc_permanencia"
        Me.mnu_oc_permanencia.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_permanencia.Text = "Registrar Permanência"
        '
        'mnu_oc_contato
        '
        Me.mnu_oc_contato.Image = My.Resources.Resources.mnu_contato
        Me.mnu_oc_contato.Name = "mnu_oc_contato"
        Me.mnu_oc_contato.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_contato.Text = "Registrar Contato"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(193, 6)
        '
        'mnu_oc_vistoria
        '
        Me.mnu_oc_vistoria.Image = My.Resources.Resources.mnu_vistoria
        Me.mnu_oc_vistoria.Name = "mnu_oc_vistoria"
        Me.mnu_oc_vistoria.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_vistoria.Text = "Vistoria"
        '
        'mnu_oc_fim_vistoria
        '
        Me.mnu_oc_fim_vistoria.Image = My.Resources.Resources.mnu_fim_vistoria
        Me.mnu_oc_fim_vistoria.Name = "mnu_oc_fim_vistoria"
        Me.mnu_oc_fim_vistoria.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_fim_vistoria.Text = "Fim da Vistoria"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(193, 6)
        '
        'mnu_oc_retirar_chave
        '
        Me.mnu_oc_retirar_chave.Image = My.Resources.Resources.mnu_retirar_chave
        Me.mnu_oc_retirar_chave.Name = "mnu_oc_retirar_chave"
        Me.mnu_oc_retirar_chave.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_retirar_chave.Text = "Retirar Chave"
        '
        'mnu_oc_devolver_chave
        '
        Me.mnu_oc_devolver_chave.Image = My.Resources.Resources.mnu_devolver_chave
        Me.mnu_oc_devolver_chave.Name = "mnu_oc_devolver_chave"
        Me.mnu_oc_devolver_chave.Size = New System.Drawing.Size(196, 26)
        Me.mnu_oc_devolver_chave.Text = "Devolver Chave"
        '
        'mnu_areas
        '
        Me.mnu_areas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_area_armar_normal, Me.mnu_area_armar_forcado, Me.mnu_area_armar_ficar, Me.mnu_area_armar_dormir, Me.ToolStripSeparator3, Me.mnu_area_desarmar, Me.ToolStripSeparator_monitorar, Me.ToolStripMenuItem_monitorar})
        Me.mnu_areas.Name = "mnu_areas"
        Me.mnu_areas.Size = New System.Drawing.Size(184, 148)
        '
        'mnu_area_armar_normal
        '
        Me.mnu_area_armar_normal.Name = "mnu_area_armar_normal"
        Me.mnu_area_armar_normal.Size = New System.Drawing.Size(183, 22)
        Me.mnu_area_armar_normal.Text = "Armar [Ativar]"
        '
        'mnu_area_armar_forcado
        '
        Me.mnu_area_armar_forcado.Name = "mnu_area_armar_forcado"
        Me.mnu_area_armar_forcado.Size = New System.Drawing.Size(183, 22)
        Me.mnu_area_armar_forcado.Text = "Armar Forçado"
        '
        'mnu_area_armar_ficar
        '
        Me.mnu_area_armar_ficar.Name = "mnu_area_armar_ficar"
        Me.mnu_area_armar_ficar.Size = New System.Drawing.Size(183, 22)
        Me.mnu_area_armar_ficar.Text = "Armar Ficar [STAY]"
    End Sub

End Class
