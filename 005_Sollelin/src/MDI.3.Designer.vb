Partial Class MDI
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        pic_play.Image = My.Resources.Resources.play_video_event_32_off
        pic_play.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        pic_play.Name = "pic_play"
        pic_play.ReadOnly = True
        pic_play.ToolTipText = "Reproduz ""remotamente"" o vídeo do evento! "
        pic_play.Width = 20
        '
        'pic_gps
        '
        pic_gps.HeaderText = ""
        pic_gps.Image = My.Resources.Resources.gps_32_off
        pic_gps.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        pic_gps.Name = "pic_gps"
        pic_gps.ReadOnly = True
        pic_gps.ToolTipText = "Carrega o mapa do sistema com a localização enviada pelo dispositivo!"
        pic_gps.Width = 20
        '
        'Column_id_cliente
        '
        Column_id_cliente.HeaderText = "id"
        Column_id_cliente.Name = "Column_id_cliente"
        Column_id_cliente.ReadOnly = True
        Column_id_cliente.Visible = False
        '
        'p2p_alarmPicUrl
        '
        p2p_alarmPicUrl.HeaderText = "p2p_alarmPicUrl"
        p2p_alarmPicUrl.Name = "p2p_alarmPicUrl"
        p2p_alarmPicUrl.ReadOnly = True
        p2p_alarmPicUrl.Visible = False
        '
        'isEncrypt
        '
        isEncrypt.HeaderText = "isEncrypt"
        isEncrypt.Name = "isEncrypt"
        isEncrypt.ReadOnly = True
        isEncrypt.Visible = False
        '
        'id_ocorrencia
        '
        id_ocorrencia.HeaderText = "id_ocorrencia"
        id_ocorrencia.Name = "id_ocorrencia"
        id_ocorrencia.ReadOnly = True
        id_ocorrencia.Visible = False
        '
        'id_device
        '
        id_device.HeaderText = "id_device"
        id_device.Name = "id_device"
        id_device.ReadOnly = True
        id_device.Visible = False
        '
        'p2p_channel
        '
        p2p_channel.HeaderText = "channel"
        p2p_channel.Name = "p2p_channel"
        p2p_channel.ReadOnly = True
        p2p_channel.Visible = False
        '
        'p2p_alarmStart
        '
        p2p_alarmStart.HeaderText = "p2p_alarmStart"
        p2p_alarmStart.Name = "p2p_alarmStart"
        p2p_alarmStart.ReadOnly = True
        p2p_alarmStart.Visible = False
        '
        'latitude
        '
        latitude.HeaderText = "latitude"
        latitude.Name = "latitude"
        latitude.ReadOnly = True
        latitude.Visible = False
        '
        'longitude
        '
        longitude.HeaderText = "longitude"
        longitude.Name = "longitude"
        longitude.ReadOnly = True
        longitude.Visible = False
        '
        'speed
        '
        speed.HeaderText = "speed"
        speed.Name = "speed"
        speed.ReadOnly = True
        speed.Visible = False
        '
        'p2p_alarmId
        '
        p2p_alarmId.HeaderText = "p2p_alarmId"
        p2p_alarmId.Name = "p2p_alarmId"
        p2p_alarmId.ReadOnly = True
        p2p_alarmId.Visible = False
        '
        'TabPage_falhas
        '
        TabPage_falhas.Controls.Add(TabControl_status)
        TabPage_falhas.Location = New System.Drawing.Point(4, 22)
        TabPage_falhas.Margin = New System.Windows.Forms.Padding(0)
        TabPage_falhas.Name = "TabPage_falhas"
        TabPage_falhas.Size = New System.Drawing.Size(1186, 231)
        TabPage_falhas.TabIndex = 1
        TabPage_falhas.Text = "Status"
        TabPage_falhas.UseVisualStyleBackColor = True
        '
        'TabControl_status
        '
        TabControl_status.Controls.Add(TabPage_status_falha)
        TabControl_status.Controls.Add(TabPage_status_sem_com)
        TabControl_status.Dock = System.Windows.Forms.DockStyle.Fill
        TabControl_status.Location = New System.Drawing.Point(0, 0)
        TabControl_status.Name = "TabControl_status"
        TabControl_status.SelectedIndex = 0
        TabControl_status.Size = New System.Drawing.Size(1186, 231)
        TabControl_status.TabIndex = 4
        '
        'TabPage_status_falha
        '
        TabPage_status_falha.Controls.Add(Grid_falhas)
        TabPage_status_falha.Location = New System.Drawing.Point(4, 22)
        TabPage_status_falha.Name = "TabPage_status_falha"
        TabPage_status_falha.Padding = New System.Windows.Forms.Padding(3)
        TabPage_status_falha.Size = New System.Drawing.Size(1178, 205)
        TabPage_status_falha.TabIndex = 0
        TabPage_status_falha.Text = "Falhas"
        TabPage_status_falha.UseVisualStyleBackColor = True
        '
        'Grid_falhas
        '
        Grid_falhas.AllowUserToAddRows = False
        Grid_falhas.AllowUserToDeleteRows = False
        Grid_falhas.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Grid_falhas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Grid_falhas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Grid_falhas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_falhas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Grid_falhas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grid_falhas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column17, DataGridViewTextBoxColumn11, DataGridViewTextBoxColumn12, Cliente, Falha})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Grid_falhas.DefaultCellStyle = DataGridViewCellStyle11
        Grid_falhas.Dock = System.Windows.Forms.DockStyle.Fill
        Grid_falhas.Location = New System.Drawing.Point(3, 3)
        Grid_falhas.MultiSelect = False
        Grid_falhas.Name = "Grid_falhas"
        Grid_falhas.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_falhas.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Grid_falhas.RowHeadersVisible = False
        Grid_falhas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grid_falhas.Size = New System.Drawing.Size(1172, 199)
        Grid_falhas.TabIndex = 3
        '
        'Column17
        '
        Column17.DataPropertyName = "id"
        Column17.HeaderText = "id"
        Column17.Name = "Column17"
        Column17.ReadOnly = True
        Column17.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewTextBoxColumn11.DataPropertyName = "data_falha"
        DataGridViewTextBoxColumn11.HeaderText = "Data"
        DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        DataGridViewTextBoxColumn11.ReadOnly = True
        DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn11.Width = 120
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn12.DataPropertyName = "conta"
        DataGridViewTextBoxColumn12.HeaderText = "Conta"
        DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        DataGridViewTextBoxColumn12.ReadOnly = True
        DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn12.Width = 41
        '
        'Cliente
        '
        Cliente.DataPropertyName = "nome_fantazia"
        Cliente.HeaderText = "Cliente"
        Cliente.Name = "Cliente"
        Cliente.ReadOnly = True
        Cliente.Width = 400
        '
        'Falha
        '
        Falha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Falha.DataPropertyName = "falhas"
        Falha.HeaderText = "Falha(s)"
        Falha.Name = "Falha"
        Falha.ReadOnly = True
        '
        'TabPage_status_sem_com
        '
        TabPage_status_sem_com.Controls.Add(GridComunicacao)
        TabPage_status_sem_com.Location = New System.Drawing.Point(4, 22)
        TabPage_status_sem_com.Name = "TabPage_status_sem_com"
        TabPage_status_sem_com.Padding = New System.Windows.Forms.Padding(3)
        TabPage_status_sem_com.Size = New System.Drawing.Size(1178, 205)
        TabPage_status_sem_com.TabIndex = 1
        TabPage_status_sem_com.Text = "Sem Comunicação"
        TabPage_status_sem_com.UseVisualStyleBackColor = True
        '
        'GridComunicacao
        '
        GridComunicacao.AllowUserToAddRows = False
        GridComunicacao.AllowUserToDeleteRows = False
        GridComunicacao.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        GridComunicacao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        GridComunicacao.BorderStyle = System.Windows.Forms.BorderStyle.None
        GridComunicacao.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridComunicacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        GridComunicacao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GridComunicacao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {lbl_comunicacao_id, DataGridViewTextBoxColumn10, DataGridViewTextBoxColumn13, DataGridViewTextBoxColumn16, DataGridViewTextBoxColumn17})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        GridComunicacao.DefaultCellStyle = DataGridViewCellStyle15
        GridComunicacao.Dock = System.Windows.Forms.DockStyle.Fill
        GridComunicacao.Location = New System.Drawing.Point(3, 3)
        GridComunicacao.MultiSelect = False
        GridComunicacao.Name = "GridComunicacao"
        GridComunicacao.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridComunicacao.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        GridComunicacao.RowHeadersVisible = False
        GridComunicacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        GridComunicacao.Size = New System.Drawing.Size(1172, 199)
        GridComunicacao.TabIndex = 5
        '
        'lbl_comunicacao_id
        '
        lbl_comunicacao_id.DataPropertyName = "id"
        lbl_comunicacao_id.HeaderText = "id"
        lbl_comunicacao_id.Name = "lbl_comunicacao_id"
        lbl_comunicacao_id.ReadOnly = True
        lbl_comunicacao_id.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn10.DataPropertyName = "conta"
        DataGridViewTextBoxColumn10.HeaderText = "Conta"
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.ReadOnly = True
        DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn10.Width = 41
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn13.DataPropertyName = "nome_fantazia"
        DataGridViewTextBoxColumn13.HeaderText = "Cliente"
        DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewTextBoxColumn16.DataPropertyName = "ultimo_teste"
        DataGridViewTextBoxColumn16.HeaderText = "Última Comunicação"
        DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        DataGridViewTextBoxColumn16.ReadOnly = True
        DataGridViewTextBoxColumn16.Width = 220
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn17.DataPropertyName = "periodo_sem_comunicacao"
        DataGridViewTextBoxColumn17.HeaderText = "Período S/ Com."
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'TabPage_desarmados
        '
        TabPage_desarmados.Controls.Add(TabControl_desarmados)
        TabPage_desarmados.Location = New System.Drawing.Point(4, 22)
        TabPage_desarmados.Margin = New System.Windows.Forms.Padding(0)
        TabPage_desarmados.Name = "TabPage_desarmados"
        TabPage_desarmados.Size = New System.Drawing.Size(1186, 231)
        TabPage_desarmados.TabIndex = 2
        TabPage_desarmados.Text = "Desarmados"
        TabPage_desarmados.UseVisualStyleBackColor = True
        '
        'TabControl_desarmados
        '
        TabControl_desarmados.Controls.Add(TabPage_desarmados_alarmes)
        TabControl_desarmados.Controls.Add(TabPage_desarmados_imagens)
        TabControl_desarmados.Dock = System.Windows.Forms.DockStyle.Fill
        TabControl_desarmados.Location = New System.Drawing.Point(0, 0)
        TabControl_desarmados.Name = "TabControl_desarmados"
        TabControl_desarmados.SelectedIndex = 0
        TabControl_desarmados.Size = New System.Drawing.Size(1186, 231)
        TabControl_desarmados.TabIndex = 4
        '
        'TabPage_desarmados_alarmes
        '
        TabPage_desarmados_alarmes.Controls.Add(Grid_Desarmados)
        TabPage_desarmados_alarmes.Location = New System.Drawing.Point(4, 22)
        TabPage_desarmados_alarmes.Name = "TabPage_desarmados_alarmes"
        TabPage_desarmados_alarmes.Padding = New System.Windows.Forms.Padding(3)
        TabPage_desarmados_alarmes.Size = New System.Drawing.Size(1178, 205)
        TabPage_desarmados_alarmes.TabIndex = 0
        TabPage_desarmados_alarmes.Text = "Alarmes"
        TabPage_desarmados_alarmes.UseVisualStyleBackColor = True
        '
        'Grid_Desarmados
        '
        Grid_Desarmados.AllowUserToAddRows = False
        Grid_Desarmados.AllowUserToDeleteRows = False
        Grid_Desarmados.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Grid_Desarmados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Grid_Desarmados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Grid_Desarmados.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_Desarmados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Grid_Desarmados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grid_Desarmados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewImageColumn3, coluna_desarmados_id, DataGridViewTextBoxColumn14, desarmador_cliente, desarmados_particao, desarmados_ultimo_acesso, desarmados_ultimo_usuario, Column18})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Grid_Desarmados.DefaultCellStyle = DataGridViewCellStyle19
        Grid_Desarmados.Dock = System.Windows.Forms.DockStyle.Fill
        Grid_Desarmados.Location = New System.Drawing.Point(3, 3)
        Grid_Desarmados.MultiSelect = False
        Grid_Desarmados.Name = "Grid_Desarmados"
        Grid_Desarmados.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_Desarmados.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Grid_Desarmados.RowHeadersVisible = False
        Grid_Desarmados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grid_Desarmados.Size = New System.Drawing.Size(1172, 199)
        Grid_Desarmados.TabIndex = 3
        '
        'DataGridViewImageColumn3
        '
        DataGridViewImageColumn3.HeaderText = ""
        DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        DataGridViewImageColumn3.ReadOnly = True
        DataGridViewImageColumn3.Width = 20
        '
        'coluna_desarmados_id
        '
        coluna_desarmados_id.DataPropertyName = "id"
        coluna_desarmados_id.HeaderText = "id"
        coluna_desarmados_id.Name = "coluna_desarmados_id"
        coluna_desarmados_id.ReadOnly = True
        coluna_desarmados_id.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn14.DataPropertyName = "conta"
        DataGridViewTextBoxColumn14.HeaderText = "Conta"
        DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        DataGridViewTextBoxColumn14.ReadOnly = True
        DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn14.Width = 41
        '
        'desarmador_cliente
        '
        desarmador_cliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        desarmador_cliente.DataPropertyName = "nome_fantazia"
        desarmador_cliente.HeaderText = "Cliente"
        desarmador_cliente.Name = "desarmador_cliente"
        desarmador_cliente.ReadOnly = True
        '
        'desarmados_particao
        '
        desarmados_particao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        desarmados_particao.DataPropertyName = "particao"
        desarmados_particao.HeaderText = "Partição"
        desarmados_particao.Name = "desarmados_particao"
        desarmados_particao.ReadOnly = True
        '
        'desarmados_ultimo_acesso
        '
        desarmados_ultimo_acesso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        desarmados_ultimo_acesso.DataPropertyName = "ultimo_acesso"
        desarmados_ultimo_acesso.HeaderText = "Último Acesso"
        desarmados_ultimo_acesso.Name = "desarmados_ultimo_acesso"
        desarmados_ultimo_acesso.ReadOnly = True
        desarmados_ultimo_acesso.Width = 99
        '
        'desarmados_ultimo_usuario
        '
        desarmados_ultimo_usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        desarmados_ultimo_usuario.DataPropertyName = "ultimo_usuario"
        desarmados_ultimo_usuario.HeaderText = "Usuário"
        desarmados_ultimo_usuario.Name = "desarmados_ultimo_usuario"
        desarmados_ultimo_usuario.ReadOnly = True
        '
        'Column18
        '
        Column18.DataPropertyName = "status_"
        Column18.HeaderText = "status"
        Column18.Name = "Column18"
        Column18.ReadOnly = True
        Column18.Visible = False
        '
        'TabPage_desarmados_imagens
        '
        TabPage_desarmados_imagens.Controls.Add(Grid_imagens_desarmados)
        TabPage_desarmados_imagens.Location = New System.Drawing.Point(4, 22)
        TabPage_desarmados_imagens.Name = "TabPage_desarmados_imagens"
        TabPage_desarmados_imagens.Padding = New System.Windows.Forms.Padding(3)
        TabPage_desarmados_imagens.Size = New System.Drawing.Size(1178, 205)
        TabPage_desarmados_imagens.TabIndex = 1
        TabPage_desarmados_imagens.Text = "Imagens"
        TabPage_desarmados_imagens.UseVisualStyleBackColor = True
        '
        'Grid_imagens_desarmados
        '
        Grid_imagens_desarmados.AllowUserToAddRows = False
        Grid_imagens_desarmados.AllowUserToDeleteRows = False
        Grid_imagens_desarmados.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Grid_imagens_desarmados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Grid_imagens_desarmados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Grid_imagens_desarmados.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_imagens_desarmados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Grid_imagens_desarmados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grid_imagens_desarmados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewImageColumn7, DataGridViewTextBoxColumn25, DataGridViewTextBoxColumn26, DataGridViewTextBoxColumn27, DataGridViewTextBoxColumn28, DataGridViewTextBoxColumn29, DataGridViewTextBoxColumn30, DataGridViewTextBoxColumn31, p2p_monitoramento, p2p_status, Column_monitoramento, Column_status})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Grid_imagens_desarmados.DefaultCellStyle = DataGridViewCellStyle23
        Grid_imagens_desarmados.Dock = System.Windows.Forms.DockStyle.Fill
        Grid_imagens_desarmados.Location = New System.Drawing.Point(3, 3)
        Grid_imagens_desarmados.MultiSelect = False
        Grid_imagens_desarmados.Name = "Grid_imagens_desarmados"
        Grid_imagens_desarmados.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grid_imagens_desarmados.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Grid_imagens_desarmados.RowHeadersVisible = False
        Grid_imagens_desarmados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grid_imagens_desarmados.Size = New System.Drawing.Size(1172, 199)
        Grid_imagens_desarmados.TabIndex = 4
        '
        'DataGridViewImageColumn7
        '
        DataGridViewImageColumn7.HeaderText = ""
        DataGridViewImageColumn7.Name = "DataGridViewImageColumn7"
        DataGridViewImageColumn7.ReadOnly = True
        DataGridViewImageColumn7.Width = 20
        '
        'DataGridViewTextBoxColumn25
        '
        DataGridViewTextBoxColumn25.DataPropertyName = "id"
        DataGridViewTextBoxColumn25.HeaderText = "id"
        DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        DataGridViewTextBoxColumn25.ReadOnly = True
        DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewTextBoxColumn26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn26.DataPropertyName = "conta"
        DataGridViewTextBoxColumn26.HeaderText = "Conta"
        DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        DataGridViewTextBoxColumn26.ReadOnly = True
        DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn26.Width = 41
        '
        'DataGridViewTextBoxColumn27
        '
        DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn27.DataPropertyName = "nome_fantazia"
        DataGridViewTextBoxColumn27.HeaderText = "Cliente"
        DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        DataGridViewTextBoxColumn27.ReadOnly = True
        '
        'DataGridViewTextBoxColumn28
        '
        DataGridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn28.DataPropertyName = "descricao"
        DataGridViewTextBoxColumn28.HeaderText = "Descrição"
        DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        DataGridViewTextBoxColumn29.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn29.DataPropertyName = "frabricante"
        DataGridViewTextBoxColumn29.HeaderText = "Fabricante"
        DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        DataGridViewTextBoxColumn29.ReadOnly = True
        DataGridViewTextBoxColumn29.Width = 82
        '
        'DataGridViewTextBoxColumn30
        '
        DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn30.DataPropertyName = "p2p_device_type"
        DataGridViewTextBoxColumn30.HeaderText = "Dispositivo"
        DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'DataGridViewTextBoxColumn31
        '
        DataGridViewTextBoxColumn31.DataPropertyName = "p2p_device_serial"
        DataGridViewTextBoxColumn31.HeaderText = "Nº Serie"
        DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'p2p_monitoramento
        '
        p2p_monitoramento.DataPropertyName = "p2p_status_monitoramento"
        p2p_monitoramento.HeaderText = "Monitoramento"
        p2p_monitoramento.Name = "p2p_monitoramento"
        p2p_monitoramento.ReadOnly = True
        p2p_monitoramento.Visible = False
        '
        'p2p_status
        '
        p2p_status.DataPropertyName = "status_conexao"
        p2p_status.HeaderText = "Status"
        p2p_status.Name = "p2p_status"
        p2p_status.ReadOnly = True
        p2p_status.Visible = False
        '
        'Column_monitoramento
        '
        Column_monitoramento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Column_monitoramento.HeaderText = "Monitoramento"
        Column_monitoramento.Name = "Column_monitoramento"
        Column_monitoramento.ReadOnly = True
        '
        'Column_status
        '
        Column_status.HeaderText = "Status"
        Column_status.Name = "Column_status"
        Column_status.ReadOnly = True
        '
        'TabPage_comunicacao
        '
        TabPage_comunicacao.Controls.Add(GridView_imagens_dispositivos)
        TabPage_comunicacao.Controls.Add(ToolStrip_imagens)
        TabPage_comunicacao.Location = New System.Drawing.Point(4, 22)
        TabPage_comunicacao.Margin = New System.Windows.Forms.Padding(0)
        TabPage_comunicacao.Name = "TabPage_comunicacao"
        TabPage_comunicacao.Size = New System.Drawing.Size(1186, 231)
        TabPage_comunicacao.TabIndex = 3
        TabPage_comunicacao.Text = "Imagens (Dispositivos)"
        TabPage_comunicacao.UseVisualStyleBackColor = True
        '
        'GridView_imagens_dispositivos
        '
        GridView_imagens_dispositivos.AllowUserToAddRows = False
        GridView_imagens_dispositivos.AllowUserToDeleteRows = False
        GridView_imagens_dispositivos.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        GridView_imagens_dispositivos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        GridView_imagens_dispositivos.BorderStyle = System.Windows.Forms.BorderStyle.None
        GridView_imagens_dispositivos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridView_imagens_dispositivos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        GridView_imagens_dispositivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GridView_imagens_dispositivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewImageColumn8, DataGridViewTextBoxColumn32, DataGridViewTextBoxColumn33, DataGridViewTextBoxColumn34, DataGridViewTextBoxColumn35, Column_plataforma, DataGridViewTextBoxColumn36, DataGridViewTextBoxColumn37, DataGridViewTextBoxColumn38, DataGridViewTextBoxColumn39, Column_versao, DataGridViewTextBoxColumn40, Column_status_conexao_descricao})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        GridView_imagens_dispositivos.DefaultCellStyle = DataGridViewCellStyle27
        GridView_imagens_dispositivos.Dock = System.Windows.Forms.DockStyle.Fill
        GridView_imagens_dispositivos.Location = New System.Drawing.Point(0, 25)
        GridView_imagens_dispositivos.MultiSelect = False
        GridView_imagens_dispositivos.Name = "GridView_imagens_dispositivos"
        GridView_imagens_dispositivos.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridView_imagens_dispositivos.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        GridView_imagens_dispositivos.RowHeadersVisible = False
        GridView_imagens_dispositivos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        GridView_imagens_dispositivos.Size = New System.Drawing.Size(1186, 206)
        GridView_imagens_dispositivos.TabIndex = 7
        '
        'DataGridViewImageColumn8
        '
        DataGridViewImageColumn8.HeaderText = ""
        DataGridViewImageColumn8.Name = "DataGridViewImageColumn8"
        DataGridViewImageColumn8.ReadOnly = True
        DataGridViewImageColumn8.Width = 20
        '
        'DataGridViewTextBoxColumn32
        '
        DataGridViewTextBoxColumn32.DataPropertyName = "id"
        DataGridViewTextBoxColumn32.HeaderText = "id"
        DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        DataGridViewTextBoxColumn32.ReadOnly = True
        DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn33.DataPropertyName = "conta"
        DataGridViewTextBoxColumn33.HeaderText = "Conta"
        DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        DataGridViewTextBoxColumn33.ReadOnly = True
        DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn33.Width = 41
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewTextBoxColumn34.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn34.DataPropertyName = "nome_fantazia"
        DataGridViewTextBoxColumn34.HeaderText = "Cliente"
        DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        DataGridViewTextBoxColumn34.ReadOnly = True
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn35.DataPropertyName = "descricao"
        DataGridViewTextBoxColumn35.HeaderText = "Descrição"
        DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        DataGridViewTextBoxColumn35.ReadOnly = True
        '
        'Column_plataforma
        '
        Column_plataforma.DataPropertyName = "p2p_plataforma"
        Column_plataforma.HeaderText = "Plataforma"
        Column_plataforma.Name = "Column_plataforma"
        Column_plataforma.ReadOnly = True
        '
        'DataGridViewTextBoxColumn36
        '
        DataGridViewTextBoxColumn36.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn36.DataPropertyName = "frabricante"
        DataGridViewTextBoxColumn36.HeaderText = "Fabricante"
        DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        DataGridViewTextBoxColumn36.ReadOnly = True
        DataGridViewTextBoxColumn36.Width = 82
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewTextBoxColumn37.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn37.DataPropertyName = "p2p_device_type"
        DataGridViewTextBoxColumn37.HeaderText = "Dispositivo"
        DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        DataGridViewTextBoxColumn37.ReadOnly = True
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewTextBoxColumn38.DataPropertyName = "p2p_device_serial"
        DataGridViewTextBoxColumn38.HeaderText = "Nº Serie"
        DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        DataGridViewTextBoxColumn38.ReadOnly = True
        '
        'DataGridViewTextBoxColumn39
        '
        DataGridViewTextBoxColumn39.DataPropertyName = "p2p_status_monitoramento"
        DataGridViewTextBoxColumn39.HeaderText = "Monitoramento"
        DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        DataGridViewTextBoxColumn39.ReadOnly = True
        DataGridViewTextBoxColumn39.Visible = False
        '
        'Column_versao
        '
        Column_versao.DataPropertyName = "p2p_deviceVersion"
        Column_versao.HeaderText = "Versão"
        Column_versao.Name = "Column_versao"
        Column_versao.ReadOnly = True
        Column_versao.Width = 50
        '
        'DataGridViewTextBoxColumn40
        '
        DataGridViewTextBoxColumn40.DataPropertyName = "status_conexao"
        DataGridViewTextBoxColumn40.HeaderText = "Status"
        DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        DataGridViewTextBoxColumn40.ReadOnly = True
        DataGridViewTextBoxColumn40.Visible = False
        '
        'Column_status_conexao_descricao
        '
        Column_status_conexao_descricao.DataPropertyName = "status_conexao_descricao"
        Column_status_conexao_descricao.HeaderText = "Status"
        Column_status_conexao_descricao.Name = "Column_status_conexao_descricao"
        Column_status_conexao_descricao.ReadOnly = True
        '
        'ToolStrip_imagens
        '
        ToolStrip_imagens.Items.AddRange(New System.Windows.Forms.ToolStripItem() {bt_imagens_filtrar, ToolStripSeparator13, drop_imagens_status_conexao_filtro, drop_imagens_fabricante_dispositivo, bt_imagens_aplicar_filtro, ToolStripSeparator14, drop_imagens_pesquisar_parametro, txt_imagens_busca_parametro, bt_imagens_busca_cancela, bt_imagens_buscar, lbl_imagens_desconectado, lbl_imagens_status_conectado, ToolStripSeparator15})
        ToolStrip_imagens.Location = New System.Drawing.Point(0, 0)
        ToolStrip_imagens.Name = "ToolStrip_imagens"
        ToolStrip_imagens.Size = New System.Drawing.Size(1186, 25)
        ToolStrip_imagens.TabIndex = 6
        ToolStrip_imagens.Text = "ToolStrip2"
        '
        'bt_imagens_filtrar
        '
        bt_imagens_filtrar.CheckOnClick = True
        bt_imagens_filtrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        bt_imagens_filtrar.Image = My.Resources.Resources.bt_filtrar_busca_off
        bt_imagens_filtrar.ImageTransparentColor = System.Drawing.Color.Magenta
        bt_imagens_filtrar.Name = "bt_imagens_filtrar"
        bt_imagens_filtrar.Size = New System.Drawing.Size(23, 22)
        bt_imagens_filtrar.Text = "ToolStripButton2"
        bt_imagens_filtrar.ToolTipText = "Filtrar dispositivos de imagens"
        '
        'ToolStripSeparator13
        '
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'drop_imagens_status_conexao_filtro
        '
        drop_imagens_status_conexao_filtro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        drop_imagens_status_conexao_filtro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnu_imagens_conexao_pendente, mnu_imagens_conexao_desconectado, mnu_imagens_conexao_conectado})
        drop_imagens_status_conexao_filtro.Enabled = False
        drop_imagens_status_conexao_filtro.Image = My.Resources.Resources.conectado_0
        drop_imagens_status_conexao_filtro.ImageTransparentColor = System.Drawing.Color.Magenta
        drop_imagens_status_conexao_filtro.Name = "drop_imagens_status_conexao_filtro"
        drop_imagens_status_conexao_filtro.Size = New System.Drawing.Size(29, 22)
        drop_imagens_status_conexao_filtro.Tag = "0"
        drop_imagens_status_conexao_filtro.Text = "Status Conexão"
        drop_imagens_status_conexao_filtro.ToolTipText = "Filtra conexões por status"
        '
        'mnu_imagens_conexao_pendente
        '
        mnu_imagens_conexao_pendente.Image = My.Resources.Resources.conectado_0
        mnu_imagens_conexao_pendente.Name = "mnu_imagens_conexao_pendente"
        mnu_imagens_conexao_pendente.Size = New System.Drawing.Size(149, 22)
        mnu_imagens_conexao_pendente.Text = "Todos"
        '
        'mnu_imagens_conexao_desconectado
        '
        mnu_imagens_conexao_desconectado.Image = My.Resources.Resources.conectado_1
        mnu_imagens_conexao_desconectado.Name = "mnu_imagens_conexao_desconectado"
        mnu_imagens_conexao_desconectado.Size = New System.Drawing.Size(149, 22)
        mnu_imagens_conexao_desconectado.Text = "Desconectado"
        '
        'mnu_imagens_conexao_conectado
        '
        mnu_imagens_conexao_conectado.Image = My.Resources.Resources.conectado_2
        mnu_imagens_conexao_conectado.Name = "mnu_imagens_conexao_conectado"
        mnu_imagens_conexao_conectado.Size = New System.Drawing.Size(149, 22)
        mnu_imagens_conexao_conectado.Text = "Conectado"
        '
        'drop_imagens_fabricante_dispositivo
        '
        drop_imagens_fabricante_dispositivo.Enabled = False
        drop_imagens_fabricante_dispositivo.Name = "drop_imagens_fabricante_dispositivo"
        drop_imagens_fabricante_dispositivo.Size = New System.Drawing.Size(121, 25)
        drop_imagens_fabricante_dispositivo.ToolTipText = "FIlrar por Fabricante"
        '
        'bt_imagens_aplicar_filtro
        '
        bt_imagens_aplicar_filtro.CheckOnClick = True
        bt_imagens_aplicar_filtro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        bt_imagens_aplicar_filtro.Enabled = False
        bt_imagens_aplicar_filtro.Image = My.Resources.Resources.mnu_atender
        bt_imagens_aplicar_filtro.ImageTransparentColor = System.Drawing.Color.Magenta
        bt_imagens_aplicar_filtro.Name = "bt_imagens_aplicar_filtro"
        bt_imagens_aplicar_filtro.Size = New System.Drawing.Size(23, 22)
        bt_imagens_aplicar_filtro.ToolTipText = "Aplicar filtro das conexões"
        '
        'ToolStripSeparator14
        '
        ToolStripSeparator14.Name = "ToolStripSeparator14"
        ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'drop_imagens_pesquisar_parametro
        '
        drop_imagens_pesquisar_parametro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        drop_imagens_pesquisar_parametro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {drop_imagens_pesquisa_conta, drop_imagens_pesquisa_numero_serie})
        drop_imagens_pesquisar_parametro.Image = My.Resources.Resources.filtra_conta
        drop_imagens_pesquisar_parametro.ImageTransparentColor = System.Drawing.Color.Magenta
        drop_imagens_pesquisar_parametro.Name = "drop_imagens_pesquisar_parametro"
        drop_imagens_pesquisar_parametro.Size = New System.Drawing.Size(29, 22)
        drop_imagens_pesquisar_parametro.Tag = "1"
        drop_imagens_pesquisar_parametro.Text = "ToolStripDropDownButton1"
        drop_imagens_pesquisar_parametro.ToolTipText = "Selecione o parametro para buscar!"
        '
        'drop_imagens_pesquisa_conta
        '
        drop_imagens_pesquisa_conta.Image = My.Resources.Resources.filtra_conta
        drop_imagens_pesquisa_conta.Name = "drop_imagens_pesquisa_conta"
        drop_imagens_pesquisa_conta.Size = New System.Drawing.Size(172, 22)
        drop_imagens_pesquisa_conta.Tag = "1"
        drop_imagens_pesquisa_conta.Text = "Pesquisar Conta"
        drop_imagens_pesquisa_conta.ToolTipText = "Buscar pelo numero da conta na lista!"
        '
        'drop_imagens_pesquisa_numero_serie
        '
        drop_imagens_pesquisa_numero_serie.Image = My.Resources.Resources.filtra_numero_serie
        drop_imagens_pesquisa_numero_serie.Name = "drop_imagens_pesquisa_numero_serie"
        drop_imagens_pesquisa_numero_serie.Size = New System.Drawing.Size(172, 22)
        drop_imagens_pesquisa_numero_serie.Tag = "2"
        drop_imagens_pesquisa_numero_serie.Text = "Pesquisar Nº. Serie"
        drop_imagens_pesquisa_numero_serie.ToolTipText = "Buscar pelo numero de serie do dispositivo!"
        '
        'txt_imagens_busca_parametro
        '
        txt_imagens_busca_parametro.Name = "txt_imagens_busca_parametro"
        txt_imagens_busca_parametro.Size = New System.Drawing.Size(100, 25)
        txt_imagens_busca_parametro.ToolTipText = "Selecione o tipo e digite o parametro para a busca!"
        '
        'bt_imagens_busca_cancela
        '
        bt_imagens_busca_cancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        bt_imagens_busca_cancela.Image = My.Resources.Resources.bt_cancela_32
        bt_imagens_busca_cancela.ImageTransparentColor = System.Drawing.Color.Magenta
        bt_imagens_busca_cancela.Name = "bt_imagens_busca_cancela"
        bt_imagens_busca_cancela.Size = New System.Drawing.Size(23, 22)
        bt_imagens_busca_cancela.Text = "Cancelar busca"
        bt_imagens_busca_cancela.ToolTipText = "Limpa busca, volta a mostrar todos"
        bt_imagens_busca_cancela.Visible = False
        '
        'bt_imagens_buscar
        '
        bt_imagens_buscar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        bt_imagens_buscar.Image = My.Resources.Resources.bt_buscar_16
        bt_imagens_buscar.ImageTransparentColor = System.Drawing.Color.Magenta
        bt_imagens_buscar.Name = "bt_imagens_buscar"
        bt_imagens_buscar.Size = New System.Drawing.Size(23, 22)
        bt_imagens_buscar.Text = "Busca dispositivo conectado"
        '
        'lbl_imagens_desconectado
        '
        lbl_imagens_desconectado.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        lbl_imagens_desconectado.Image = My.Resources.Resources.conectado_1
        lbl_imagens_desconectado.Name = "lbl_imagens_desconectado"
        lbl_imagens_desconectado.Size = New System.Drawing.Size(112, 22)
        lbl_imagens_desconectado.Text = "0 Desconectados"
        lbl_imagens_desconectado.ToolTipText = "Dispositivos desconectados!"
        '
        'lbl_imagens_status_conectado
        '
        lbl_imagens_status_conectado.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        lbl_imagens_status_conectado.Image = My.Resources.Resources.conectado_2
        lbl_imagens_status_conectado.Name = "lbl_imagens_status_conectado"
        lbl_imagens_status_conectado.Size = New System.Drawing.Size(95, 22)
        lbl_imagens_status_conectado.Text = "0 Conectados"
        lbl_imagens_status_conectado.ToolTipText = "Dispositivos conectados!"
        '
        'ToolStripSeparator15
        '
        ToolStripSeparator15.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripSeparator15.Margin = New System.Windows.Forms.Padding(32, 0, 0, 0)
        ToolStripSeparator15.Name = "ToolStripSeparator15"
        ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_ip
        '
        TabPage_ip.Controls.Add(DataGridView_ip_gprs)
        TabPage_ip.Controls.Add(ToolStrip1)
        TabPage_ip.Location = New System.Drawing.Point(4, 22)
        TabPage_ip.Margin = New System.Windows.Forms.Padding(0)
        TabPage_ip.Name = "TabPage_ip"
        TabPage_ip.Size = New System.Drawing.Size(1186, 231)
        TabPage_ip.TabIndex = 4
        TabPage_ip.Text = "IP (ETH/GPRS)"
        TabPage_ip.UseVisualStyleBackColor = True
        '
        'DataGridView_ip_gprs
        '
        DataGridView_ip_gprs.AllowUserToAddRows = False
        DataGridView_ip_gprs.AllowUserToDeleteRows = False
        DataGridView_ip_gprs.AllowUserToResizeRows = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        DataGridView_ip_gprs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        DataGridView_ip_gprs.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridView_ip_gprs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView_ip_gprs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        DataGridView_ip_gprs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView_ip_gprs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewImageColumn4, Column16, DataGridViewTextBoxColumn15, DataGridViewTextBoxColumn18, ip_gprs_ultima_conexao, ip_gprs_tipo, ip_gprs_modulo, ip_gprs_versao, ip_gprs_host, via, canal_ip, sim_card, nivel_sinal, operadora, ip_gprs_status, DataGridView_ip_status, DataGridView_ip_via, DataGridView_ip_canal, DataGridView_ip_card, DataGridView_ip_sinal})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView_ip_gprs.DefaultCellStyle = DataGridViewCellStyle31
        DataGridView_ip_gprs.Dock = System.Windows.Forms.DockStyle.Fill
        DataGridView_ip_gprs.Location = New System.Drawing.Point(0, 25)
        DataGridView_ip_gprs.MultiSelect = False
        DataGridView_ip_gprs.Name = "DataGridView_ip_gprs"
        DataGridView_ip_gprs.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView_ip_gprs.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        DataGridView_ip_gprs.RowHeadersVisible = False
        DataGridView_ip_gprs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        DataGridView_ip_gprs.Size = New System.Drawing.Size(1186, 206)
        DataGridView_ip_gprs.TabIndex = 4
        '
        'DataGridViewImageColumn4
        '
        DataGridViewImageColumn4.HeaderText = ""
        DataGridViewImageColumn4.Name = "DataGridViewImageColumn4"
        DataGridViewImageColumn4.ReadOnly = True
        DataGridViewImageColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewImageColumn4.Width = 20
        '
        'Column16
        '
        Column16.DataPropertyName = "id"
        Column16.HeaderText = "id"
        Column16.Name = "Column16"
        Column16.ReadOnly = True
        Column16.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewTextBoxColumn15.DataPropertyName = "conta"
        DataGridViewTextBoxColumn15.HeaderText = "Conta"
        DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        DataGridViewTextBoxColumn15.ReadOnly = True
        DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn15.Width = 41
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn18.DataPropertyName = "nome_fantazia"
        DataGridViewTextBoxColumn18.HeaderText = "Cliente"
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'ip_gprs_ultima_conexao
        '
        ip_gprs_ultima_conexao.DataPropertyName = "ultima_conexao"
        ip_gprs_ultima_conexao.HeaderText = "Última Conexão"
        ip_gprs_ultima_conexao.Name = "ip_gprs_ultima_conexao"
        ip_gprs_ultima_conexao.ReadOnly = True
        ip_gprs_ultima_conexao.Width = 120
        '
        'ip_gprs_tipo
        '
        ip_gprs_tipo.DataPropertyName = "tipo_modulo_ip"
        ip_gprs_tipo.HeaderText = "Tipo"
        ip_gprs_tipo.Name = "ip_gprs_tipo"
        ip_gprs_tipo.ReadOnly = True
        '
        'ip_gprs_modulo
        '
        ip_gprs_modulo.DataPropertyName = "modelo"
        ip_gprs_modulo.HeaderText = "Módulo"
        ip_gprs_modulo.Name = "ip_gprs_modulo"
        ip_gprs_modulo.ReadOnly = True
        '
        'ip_gprs_versao
        '
        ip_gprs_versao.DataPropertyName = "versao"
        ip_gprs_versao.HeaderText = ""
        ip_gprs_versao.Name = "ip_gprs_versao"
        ip_gprs_versao.ReadOnly = True
        ip_gprs_versao.Width = 40
        '
        'ip_gprs_host
        '
        ip_gprs_host.DataPropertyName = "host"
        ip_gprs_host.HeaderText = "IP Módulo"
        ip_gprs_host.Name = "ip_gprs_host"
        ip_gprs_host.ReadOnly = True
        '
        'via
        '
        via.HeaderText = ""
        via.Name = "via"
        via.ReadOnly = True
        via.Width = 24
        '
        'canal_ip
        '
        canal_ip.HeaderText = ""
        canal_ip.Name = "canal_ip"
        canal_ip.ReadOnly = True
        canal_ip.Width = 24
        '
        'sim_card
        '
        sim_card.HeaderText = ""
        sim_card.Name = "sim_card"
        sim_card.ReadOnly = True
        sim_card.Width = 24
        '
        'nivel_sinal
        '
        nivel_sinal.HeaderText = ""
        nivel_sinal.Name = "nivel_sinal"
        nivel_sinal.ReadOnly = True
        nivel_sinal.Width = 40
        '
        'operadora
        '
        operadora.DataPropertyName = "operadora"
        operadora.HeaderText = ""
        operadora.Name = "operadora"
        operadora.ReadOnly = True
        operadora.Width = 60
        '
        'ip_gprs_status
        '
        ip_gprs_status.DataPropertyName = "status_conexao"
        ip_gprs_status.HeaderText = "Status"
        ip_gprs_status.Name = "ip_gprs_status"
        ip_gprs_status.ReadOnly = True

    End Sub

End Class
