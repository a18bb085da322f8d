<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_relatorio_rapido
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_processa = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.combo_periodo = New System.Windows.Forms.ComboBox()
        Me.Button_fechar = New System.Windows.Forms.Button()
        Me.grid_resultado = New System.Windows.Forms.DataGridView()
        Me.col_data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_id_particao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_particao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_evento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_argumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_frame = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_play = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_gprs = New System.Windows.Forms.DataGridViewImageColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmPicUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_isEncrypt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_ocorrencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_device = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.speed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MyPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_resultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.PictureBox1)
        Me.MyPanel1.Controls.Add(Me.bt_processa)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.combo_periodo)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Margin = New System.Windows.Forms.Padding(6)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel1.Size = New System.Drawing.Size(934, 46)
        Me.MyPanel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Sollelin.My.Resources.Resources.aguardando
        Me.PictureBox1.Location = New System.Drawing.Point(504, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(49, 39)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'bt_processa
        '
        Me.bt_processa.Image = Global.Sollelin.My.Resources.Resources.bt_relatorio_16
        Me.bt_processa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_processa.Location = New System.Drawing.Point(483, 11)
        Me.bt_processa.Name = "bt_processa"
        Me.bt_processa.Size = New System.Drawing.Size(101, 26)
        Me.bt_processa.TabIndex = 2
        Me.bt_processa.Text = "Filtrar Eventos"
        Me.bt_processa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_processa.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Período dos Eventos:"
        '
        'combo_periodo
        '
        Me.combo_periodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo_periodo.FormattingEnabled = True
        Me.combo_periodo.Items.AddRange(New Object() {"12 Horas", "24 Horas (Um dia)", "48 Horas (Dois dias)", "72 Horas (Quatro dias)", "Uma semana (Sete dias)", "15 dias", "30 dias (Um mês)", "Outro período"})
        Me.combo_periodo.Location = New System.Drawing.Point(128, 12)
        Me.combo_periodo.Name = "combo_periodo"
        Me.combo_periodo.Size = New System.Drawing.Size(350, 24)
        Me.combo_periodo.TabIndex = 0
        '
        'Button_fechar
        '
        Me.Button_fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_fechar.Location = New System.Drawing.Point(801, 84)
        Me.Button_fechar.Name = "Button_fechar"
        Me.Button_fechar.Size = New System.Drawing.Size(24, 23)
        Me.Button_fechar.TabIndex = 3
        Me.Button_fechar.Text = "x"
        Me.Button_fechar.UseVisualStyleBackColor = True
        '
        'grid_resultado
        '
        Me.grid_resultado.AllowUserToAddRows = False
        Me.grid_resultado.AllowUserToDeleteRows = False
        Me.grid_resultado.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_resultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grid_resultado.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.grid_resultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_resultado.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_resultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grid_resultado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_resultado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_data, Me.col_conta, Me.col_id_particao, Me.col_particao, Me.col_evento, Me.col_descricao, Me.col_argumento, Me.pic_frame, Me.pic_play, Me.pic_gprs, Me.id, Me.p2p_alarmPicUrl, Me.p2p_isEncrypt, Me.id_ocorrencia, Me.id_device, Me.channel, Me.p2p_alarmStart, Me.latitude, Me.longitude, Me.speed, Me.p2p_alarmId})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_resultado.DefaultCellStyle = DataGridViewCellStyle18
        Me.grid_resultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_resultado.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grid_resultado.Location = New System.Drawing.Point(0, 46)
        Me.grid_resultado.MultiSelect = False
        Me.grid_resultado.Name = "grid_resultado"
        Me.grid_resultado.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_resultado.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.grid_resultado.RowHeadersVisible = False
        Me.grid_resultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_resultado.Size = New System.Drawing.Size(934, 700)
        Me.grid_resultado.TabIndex = 7
        '
        'col_data
        '
        Me.col_data.DataPropertyName = "Data"
        Me.col_data.HeaderText = "Data"
        Me.col_data.Name = "col_data"
        Me.col_data.ReadOnly = True
        Me.col_data.Width = 110
        '
        'col_conta
        '
        Me.col_conta.DataPropertyName = "conta"
        Me.col_conta.HeaderText = "Conta"
        Me.col_conta.Name = "col_conta"
        Me.col_conta.ReadOnly = True
        Me.col_conta.Width = 40
        '
        'col_id_particao
        '
        Me.col_id_particao.DataPropertyName = "particao"
        Me.col_id_particao.HeaderText = ""
        Me.col_id_particao.Name = "col_id_particao"
        Me.col_id_particao.ReadOnly = True
        Me.col_id_particao.Width = 20
        '
        'col_particao
        '
        Me.col_particao.DataPropertyName = "nome_particao"
        Me.col_particao.HeaderText = "Partição"
        Me.col_particao.Name = "col_particao"
        Me.col_particao.ReadOnly = True
        Me.col_particao.Width = 220
        '
        'col_evento
        '
        Me.col_evento.DataPropertyName = "evento"
        Me.col_evento.HeaderText = ""
        Me.col_evento.Name = "col_evento"
        Me.col_evento.ReadOnly = True
        Me.col_evento.Width = 40
        '
        'col_descricao
        '
        Me.col_descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_descricao.DataPropertyName = "descricao"
        Me.col_descricao.HeaderText = "Evento"
        Me.col_descricao.Name = "col_descricao"
        Me.col_descricao.ReadOnly = True
        '
        'col_argumento
        '
        Me.col_argumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_argumento.DataPropertyName = "argumento"
        Me.col_argumento.HeaderText = ""
        Me.col_argumento.Name = "col_argumento"
        Me.col_argumento.ReadOnly = True
        '
        'pic_frame
        '
        Me.pic_frame.HeaderText = ""
        Me.pic_frame.Image = Global.Sollelin.My.Resources.Resources.imagem_32_off
        Me.pic_frame.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_frame.Name = "pic_frame"
        Me.pic_frame.ReadOnly = True
        Me.pic_frame.ToolTipText = "Visualiza a captura automatica do dispositivo no evento!"
        Me.pic_frame.Width = 20
        '
        'pic_play
        '
        Me.pic_play.HeaderText = ""
        Me.pic_play.Image = Global.Sollelin.My.Resources.Resources.play_video_event_32_off
        Me.pic_play.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_play.Name = "pic_play"
        Me.pic_play.ReadOnly = True
        Me.pic_play.Width = 20
        '
        'pic_gprs
        '
        Me.pic_gprs.HeaderText = ""
        Me.pic_gprs.Image = Global.Sollelin.My.Resources.Resources.gps_32_off
        Me.pic_gprs.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_gprs.Name = "pic_gprs"
        Me.pic_gprs.ReadOnly = True
        Me.pic_gprs.ToolTipText = "Carrega o mapa do sistema com a localização enviada pelo dispositivo!"
        Me.pic_gprs.Width = 20
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'p2p_alarmPicUrl
        '
        Me.p2p_alarmPicUrl.DataPropertyName = "p2p_alarmPicUrl"
        Me.p2p_alarmPicUrl.HeaderText = "p2p_alarmPicUrl"
        Me.p2p_alarmPicUrl.Name = "p2p_alarmPicUrl"
        Me.p2p_alarmPicUrl.ReadOnly = True
        Me.p2p_alarmPicUrl.Visible = False
        '
        'p2p_isEncrypt
        '
        Me.p2p_isEncrypt.DataPropertyName = "p2p_isEncrypt"
        Me.p2p_isEncrypt.HeaderText = "p2p_isEncrypt"
        Me.p2p_isEncrypt.Name = "p2p_isEncrypt"
        Me.p2p_isEncrypt.ReadOnly = True
        Me.p2p_isEncrypt.Visible = False
        '
        'id_ocorrencia
        '
        Me.id_ocorrencia.DataPropertyName = "id_ocorrencia"
        Me.id_ocorrencia.HeaderText = "id_ocorrencia"
        Me.id_ocorrencia.Name = "id_ocorrencia"
        Me.id_ocorrencia.ReadOnly = True
        Me.id_ocorrencia.Visible = False
        '
        'id_device
        '
        Me.id_device.DataPropertyName = "p2p_IDDevice"
        Me.id_device.HeaderText = "id_device"
        Me.id_device.Name = "id_device"
        Me.id_device.ReadOnly = True
        Me.id_device.Visible = False
        '
        'channel
        '
        Me.channel.DataPropertyName = "p2p_channel"
        Me.channel.HeaderText = "channel"
        Me.channel.Name = "channel"
        Me.channel.ReadOnly = True
        Me.channel.Visible = False
        '
        'p2p_alarmStart
        '
        Me.p2p_alarmStart.DataPropertyName = "p2p_alarmStart"
        Me.p2p_alarmStart.HeaderText = "p2p_alarmStart"
        Me.p2p_alarmStart.Name = "p2p_alarmStart"
        Me.p2p_alarmStart.ReadOnly = True
        Me.p2p_alarmStart.Visible = False
        '
        'latitude
        '
        Me.latitude.HeaderText = "latitude"
        Me.latitude.Name = "latitude"
        Me.latitude.ReadOnly = True
        Me.latitude.Visible = False
        '
        'longitude
        '
        Me.longitude.HeaderText = "longitude"
        Me.longitude.Name = "longitude"
        Me.longitude.ReadOnly = True
        Me.longitude.Visible = False
        '
        'speed
        '
        Me.speed.HeaderText = "speed"
        Me.speed.Name = "speed"
        Me.speed.ReadOnly = True
        Me.speed.Visible = False
        '
        'p2p_alarmId
        '
        Me.p2p_alarmId.HeaderText = "p2p_alarmId"
        Me.p2p_alarmId.Name = "p2p_alarmId"
        Me.p2p_alarmId.ReadOnly = True
        Me.p2p_alarmId.Visible = False
        '
        'Form_relatorio_rapido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_fechar
        Me.ClientSize = New System.Drawing.Size(934, 746)
        Me.Controls.Add(Me.grid_resultado)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.Button_fechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_relatorio_rapido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório Rápido"
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_resultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As Sollelin.MyPanel
    Friend WithEvents bt_processa As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents combo_periodo As System.Windows.Forms.ComboBox
    Friend WithEvents grid_resultado As System.Windows.Forms.DataGridView
    Friend WithEvents Button_fechar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents col_data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_conta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_id_particao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_particao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_evento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_argumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pic_frame As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents pic_play As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents pic_gprs As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmPicUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_isEncrypt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_ocorrencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_device As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents latitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents longitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents speed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
