<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Eventos_
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Grid_ = New System.Windows.Forms.DataGridView()
        Me.icone = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Linha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conta_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partição = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Evento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Argumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_frame = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_play = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pic_gps = New System.Windows.Forms.DataGridViewImageColumn()
        Me.p2p_alarmPicUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isEncrypt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_ocorrencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_device = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.speed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.p2p_alarmId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_
        '
        Me.Grid_.AllowUserToAddRows = False
        Me.Grid_.AllowUserToDeleteRows = False
        Me.Grid_.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid_.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid_.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid_.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Grid_.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.icone, Me.tipo, Me.Linha, Me.conta_, Me.Partição, Me.Evento, Me.Descricao, Me.Argumento, Me.pic_frame, Me.pic_play, Me.pic_gps, Me.p2p_alarmPicUrl, Me.isEncrypt, Me.id_ocorrencia, Me.id_device, Me.id_cliente, Me.p2p_channel, Me.p2p_alarmStart, Me.latitude, Me.longitude, Me.speed, Me.p2p_alarmId})
        Me.Grid_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_.Location = New System.Drawing.Point(0, 0)
        Me.Grid_.MultiSelect = False
        Me.Grid_.Name = "Grid_"
        Me.Grid_.ReadOnly = True
        Me.Grid_.RowHeadersVisible = False
        Me.Grid_.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid_.Size = New System.Drawing.Size(854, 315)
        Me.Grid_.TabIndex = 4
        '
        'icone
        '
        Me.icone.HeaderText = ""
        Me.icone.Name = "icone"
        Me.icone.ReadOnly = True
        Me.icone.Width = 20
        '
        'tipo
        '
        Me.tipo.HeaderText = ""
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.Width = 115
        '
        'Linha
        '
        Me.Linha.HeaderText = "Via"
        Me.Linha.Name = "Linha"
        Me.Linha.ReadOnly = True
        Me.Linha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Linha.Width = 50
        '
        'conta_
        '
        Me.conta_.DataPropertyName = "conta_"
        Me.conta_.HeaderText = "Conta"
        Me.conta_.Name = "conta_"
        Me.conta_.ReadOnly = True
        Me.conta_.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.conta_.Width = 50
        '
        'Partição
        '
        Me.Partição.DataPropertyName = "particao"
        Me.Partição.HeaderText = "Partição"
        Me.Partição.Name = "Partição"
        Me.Partição.ReadOnly = True
        Me.Partição.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Partição.Width = 80
        '
        'Evento
        '
        Me.Evento.DataPropertyName = "evento"
        Me.Evento.HeaderText = "Evt"
        Me.Evento.Name = "Evento"
        Me.Evento.ReadOnly = True
        Me.Evento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Evento.Width = 50
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "descricao"
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Descricao.Width = 200
        '
        'Argumento
        '
        Me.Argumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Argumento.DataPropertyName = "argumento"
        Me.Argumento.HeaderText = ""
        Me.Argumento.Name = "Argumento"
        Me.Argumento.ReadOnly = True
        Me.Argumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'pic_frame
        '
        Me.pic_frame.HeaderText = ""
        Me.pic_frame.Image = My.Resources.Resources.imagem_32_off
        Me.pic_frame.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_frame.Name = "pic_frame"
        Me.pic_frame.ReadOnly = True
        Me.pic_frame.ToolTipText = "Visualiza a captura automatica do dispositivo no evento!"
        Me.pic_frame.Width = 20
        '
        'pic_play
        '
        Me.pic_play.HeaderText = ""
        Me.pic_play.Image = My.Resources.Resources.play_video_event_32_off
        Me.pic_play.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_play.Name = "pic_play"
        Me.pic_play.ReadOnly = True
        Me.pic_play.ToolTipText = "Reproduz ""remotamente"" o vídeo do evento! "
        Me.pic_play.Width = 20
        '
        'pic_gps
        '
        Me.pic_gps.HeaderText = ""
        Me.pic_gps.Image = My.Resources.Resources.gps_32_off
        Me.pic_gps.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.pic_gps.Name = "pic_gps"
        Me.pic_gps.ReadOnly = True
        Me.pic_gps.ToolTipText = "Carrega o mapa do sistema com a localização enviada pelo dispositivo!"
        Me.pic_gps.Width = 20
        '
        'p2p_alarmPicUrl
        '
        Me.p2p_alarmPicUrl.HeaderText = "p2p_alarmPicUrl"
        Me.p2p_alarmPicUrl.Name = "p2p_alarmPicUrl"
        Me.p2p_alarmPicUrl.ReadOnly = True
        Me.p2p_alarmPicUrl.Visible = False
        '
        'isEncrypt
        '
        Me.isEncrypt.HeaderText = "isEncrypt"
        Me.isEncrypt.Name = "isEncrypt"
        Me.isEncrypt.ReadOnly = True
        Me.isEncrypt.Visible = False
        '
        'id_ocorrencia
        '
        Me.id_ocorrencia.HeaderText = "id_ocorrencia"
        Me.id_ocorrencia.Name = "id_ocorrencia"
        Me.id_ocorrencia.ReadOnly = True
        Me.id_ocorrencia.Visible = False
        '
        'id_device
        '
        Me.id_device.HeaderText = "id_device"
        Me.id_device.Name = "id_device"
        Me.id_device.ReadOnly = True
        Me.id_device.Visible = False
        '
        'id_cliente
        '
        Me.id_cliente.HeaderText = "id_cliente"
        Me.id_cliente.Name = "id_cliente"
        Me.id_cliente.ReadOnly = True
        Me.id_cliente.Visible = False
        '
        'p2p_channel
        '
        Me.p2p_channel.HeaderText = "p2p_channel"
        Me.p2p_channel.Name = "p2p_channel"
        Me.p2p_channel.ReadOnly = True
        Me.p2p_channel.Visible = False
        '
        'p2p_alarmStart
        '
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
        'Eventos_
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grid_)
        Me.Name = "Eventos_"
        Me.Size = New System.Drawing.Size(854, 315)
        CType(Me.Grid_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Grid_ As System.Windows.Forms.DataGridView
    Friend WithEvents icone As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Linha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents conta_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partição As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Evento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Argumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pic_frame As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents pic_play As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents pic_gps As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents p2p_alarmPicUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents isEncrypt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_ocorrencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_device As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents latitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents longitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents speed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents p2p_alarmId As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
