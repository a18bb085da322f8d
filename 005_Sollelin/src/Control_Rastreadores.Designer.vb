<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Rastreadores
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grid_veiculos = New System.Windows.Forms.DataGridView()
        Me.Split_Rastreadores = New System.Windows.Forms.SplitContainer()
        Me.MyPanel_IO = New Sollelin.MyPanel()
        Me.FlowLayout_IO = New System.Windows.Forms.FlowLayoutPanel()
        Me.MyPanel_itens = New Sollelin.MyPanel()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status_icone = New System.Windows.Forms.DataGridViewImageColumn()
        Me.icon_tipo = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Placa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.veiculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IP1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.IP2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GPS = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Power = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tensao_ext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tensao_bat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.monitorar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.altitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.velocidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.info = New System.Windows.Forms.DataGridViewImageColumn()
        Me.log = New System.Windows.Forms.DataGridViewImageColumn()
        Me.mapa = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.grid_veiculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Split_Rastreadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Split_Rastreadores.Panel1.SuspendLayout()
        Me.Split_Rastreadores.Panel2.SuspendLayout()
        Me.Split_Rastreadores.SuspendLayout()
        Me.MyPanel_IO.SuspendLayout()
        Me.SuspendLayout()
        '
        'grid_veiculos
        '
        Me.grid_veiculos.AllowUserToAddRows = False
        Me.grid_veiculos.AllowUserToDeleteRows = False
        Me.grid_veiculos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_veiculos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_veiculos.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_veiculos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_veiculos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_veiculos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_veiculos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_veiculos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.status_icone, Me.icon_tipo, Me.tipo, Me.Placa, Me.veiculo, Me.descricao, Me.IP1, Me.IP2, Me.GPS, Me.SAT, Me.Power, Me.tensao_ext, Me.tensao_bat, Me.monitorar, Me.status, Me.Latitude, Me.Longitude, Me.altitude, Me.velocidade, Me.info, Me.log, Me.mapa})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_veiculos.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_veiculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_veiculos.Location = New System.Drawing.Point(0, 0)
        Me.grid_veiculos.MultiSelect = False
        Me.grid_veiculos.Name = "grid_veiculos"
        Me.grid_veiculos.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_veiculos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_veiculos.RowHeadersVisible = False
        Me.grid_veiculos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_veiculos.Size = New System.Drawing.Size(670, 301)
        Me.grid_veiculos.TabIndex = 14
        '
        'Split_Rastreadores
        '
        Me.Split_Rastreadores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split_Rastreadores.Location = New System.Drawing.Point(0, 0)
        Me.Split_Rastreadores.Name = "Split_Rastreadores"
        '
        'Split_Rastreadores.Panel1
        '
        Me.Split_Rastreadores.Panel1.Controls.Add(Me.grid_veiculos)
        Me.Split_Rastreadores.Panel1MinSize = 400
        '
        'Split_Rastreadores.Panel2
        '
        Me.Split_Rastreadores.Panel2.Controls.Add(Me.MyPanel_IO)
        Me.Split_Rastreadores.Panel2.Controls.Add(Me.MyPanel_itens)
        Me.Split_Rastreadores.Panel2MinSize = 100
        Me.Split_Rastreadores.Size = New System.Drawing.Size(869, 301)
        Me.Split_Rastreadores.SplitterDistance = 670
        Me.Split_Rastreadores.TabIndex = 15
        '
        'MyPanel_IO
        '
        Me.MyPanel_IO.Controls.Add(Me.FlowLayout_IO)
        Me.MyPanel_IO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel_IO.Location = New System.Drawing.Point(0, 146)
        Me.MyPanel_IO.Name = "MyPanel_IO"
        Me.MyPanel_IO.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_IO.Size = New System.Drawing.Size(195, 155)
        Me.MyPanel_IO.TabIndex = 1
        '
        'FlowLayout_IO
        '
        Me.FlowLayout_IO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayout_IO.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayout_IO.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayout_IO.Name = "FlowLayout_IO"
        Me.FlowLayout_IO.Size = New System.Drawing.Size(189, 149)
        Me.FlowLayout_IO.TabIndex = 0
        '
        'MyPanel_itens
        '
        Me.MyPanel_itens.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel_itens.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel_itens.Name = "MyPanel_itens"
        Me.MyPanel_itens.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_itens.Size = New System.Drawing.Size(195, 146)
        Me.MyPanel_itens.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = ""
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'status_icone
        '
        Me.status_icone.HeaderText = ""
        Me.status_icone.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.status_icone.Name = "status_icone"
        Me.status_icone.ReadOnly = True
        Me.status_icone.Width = 20
        '
        'icon_tipo
        '
        Me.icon_tipo.HeaderText = ""
        Me.icon_tipo.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.icon_tipo.Name = "icon_tipo"
        Me.icon_tipo.ReadOnly = True
        Me.icon_tipo.Width = 20
        '
        'tipo
        '
        Me.tipo.HeaderText = ""
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        '
        'Placa
        '
        Me.Placa.HeaderText = "Placa"
        Me.Placa.Name = "Placa"
        Me.Placa.ReadOnly = True
        Me.Placa.Width = 60
        '
        'veiculo
        '
        Me.veiculo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.veiculo.HeaderText = ""
        Me.veiculo.Name = "veiculo"
        Me.veiculo.ReadOnly = True
        '
        'descricao
        '
        Me.descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        '
        'IP1
        '
        Me.IP1.HeaderText = "IP1"
        Me.IP1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.IP1.Name = "IP1"
        Me.IP1.ReadOnly = True
        Me.IP1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IP1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IP1.Width = 25
        '
        'IP2
        '
        Me.IP2.HeaderText = "IP2"
        Me.IP2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.IP2.Name = "IP2"
        Me.IP2.ReadOnly = True
        Me.IP2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IP2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IP2.Width = 25
        '
        'GPS
        '
        Me.GPS.HeaderText = ""
        Me.GPS.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.GPS.Name = "GPS"
        Me.GPS.ReadOnly = True
        Me.GPS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GPS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GPS.Width = 20
        '
        'SAT
        '
        Me.SAT.HeaderText = "GPS"
        Me.SAT.Name = "SAT"
        Me.SAT.ReadOnly = True
        Me.SAT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SAT.Width = 60
        '
        'Power
        '
        Me.Power.HeaderText = ""
        Me.Power.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Power.Name = "Power"
        Me.Power.ReadOnly = True
        Me.Power.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Power.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Power.Width = 20
        '
        'tensao_ext
        '
        Me.tensao_ext.HeaderText = "Externa"
        Me.tensao_ext.Name = "tensao_ext"
        Me.tensao_ext.ReadOnly = True
        Me.tensao_ext.ToolTipText = "Volts"
        Me.tensao_ext.Width = 60
        '
        'tensao_bat
        '
        Me.tensao_bat.HeaderText = "Bateria"
        Me.tensao_bat.Name = "tensao_bat"
        Me.tensao_bat.ReadOnly = True
        Me.tensao_bat.ToolTipText = "Volt"
        Me.tensao_bat.Width = 60
        '
        'monitorar
        '
        Me.monitorar.HeaderText = ""
        Me.monitorar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.monitorar.Name = "monitorar"
        Me.monitorar.ReadOnly = True
        Me.monitorar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.monitorar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.monitorar.ToolTipText = "Monitorar"
        Me.monitorar.Width = 20
        '
        'status
        '
        Me.status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.status.HeaderText = ""
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        '
        'Latitude
        '
        Me.Latitude.HeaderText = "Latitude"
        Me.Latitude.Name = "Latitude"
        Me.Latitude.ReadOnly = True
        Me.Latitude.Visible = False
        '
        'Longitude
        '
        Me.Longitude.HeaderText = "Longitude"
        Me.Longitude.Name = "Longitude"
        Me.Longitude.ReadOnly = True
        Me.Longitude.Visible = False
        '
        'altitude
        '
        Me.altitude.HeaderText = "altitude"
        Me.altitude.Name = "altitude"
        Me.altitude.ReadOnly = True
        Me.altitude.Visible = False
        '
        'velocidade
        '
        Me.velocidade.HeaderText = "velocidade"
        Me.velocidade.Name = "velocidade"
        Me.velocidade.ReadOnly = True
        Me.velocidade.Visible = False
        '
        'info
        '
        Me.info.HeaderText = ""
        Me.info.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.info.Name = "info"
        Me.info.ReadOnly = True
        Me.info.ToolTipText = "Carrega informações e controle do módulo rastreador"
        Me.info.Width = 25
        '
        'log
        '
        Me.log.HeaderText = ""
        Me.log.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.log.Name = "log"
        Me.log.ReadOnly = True
        Me.log.ToolTipText = "Consulta e mostra o log de eventos mais recentes do múdulo rastreador!"
        Me.log.Width = 25
        '
        'mapa
        '
        Me.mapa.HeaderText = ""
        Me.mapa.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.mapa.Name = "mapa"
        Me.mapa.ReadOnly = True
        Me.mapa.ToolTipText = "Exibe o mapa com a ultima localização valida enviada pelo módulo rastreador"
        Me.mapa.Width = 25
        '
        'Control_Rastreadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Split_Rastreadores)
        Me.Name = "Control_Rastreadores"
        Me.Size = New System.Drawing.Size(869, 301)
        CType(Me.grid_veiculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split_Rastreadores.Panel1.ResumeLayout(False)
        Me.Split_Rastreadores.Panel2.ResumeLayout(False)
        CType(Me.Split_Rastreadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split_Rastreadores.ResumeLayout(False)
        Me.MyPanel_IO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grid_veiculos As System.Windows.Forms.DataGridView
    Friend WithEvents Split_Rastreadores As System.Windows.Forms.SplitContainer
    Friend WithEvents MyPanel_itens As MyPanel
    Friend WithEvents MyPanel_IO As MyPanel
    Friend WithEvents FlowLayout_IO As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status_icone As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents icon_tipo As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Placa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents veiculo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IP1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents IP2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents GPS As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Power As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tensao_ext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tensao_bat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents monitorar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Latitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Longitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents altitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents velocidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents info As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents log As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents mapa As System.Windows.Forms.DataGridViewImageColumn
End Class
