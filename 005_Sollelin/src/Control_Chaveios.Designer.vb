<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Chaveios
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
        Me.grid_chaveiros = New System.Windows.Forms.DataGridView()
        Me.icone = New System.Windows.Forms.DataGridViewImageColumn()
        Me.molho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaves = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ultimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.opcoes = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.grid_chaveiros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grid_chaveiros
        '
        Me.grid_chaveiros.AllowUserToAddRows = False
        Me.grid_chaveiros.AllowUserToDeleteRows = False
        Me.grid_chaveiros.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_chaveiros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_chaveiros.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_chaveiros.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_chaveiros.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_chaveiros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_chaveiros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_chaveiros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.icone, Me.molho, Me.descricao, Me.Chaves, Me.ultimo, Me.opcoes})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_chaveiros.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_chaveiros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_chaveiros.Location = New System.Drawing.Point(0, 0)
        Me.grid_chaveiros.MultiSelect = False
        Me.grid_chaveiros.Name = "grid_chaveiros"
        Me.grid_chaveiros.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_chaveiros.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_chaveiros.RowHeadersVisible = False
        Me.grid_chaveiros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_chaveiros.Size = New System.Drawing.Size(629, 358)
        Me.grid_chaveiros.TabIndex = 15
        '
        'icone
        '
        Me.icone.HeaderText = ""
        Me.icone.Name = "icone"
        Me.icone.ReadOnly = True
        Me.icone.Width = 32
        '
        'molho
        '
        Me.molho.HeaderText = "N° Chaveiro"
        Me.molho.Name = "molho"
        Me.molho.ReadOnly = True
        Me.molho.Width = 70
        '
        'descricao
        '
        Me.descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        '
        'Chaves
        '
        Me.Chaves.HeaderText = "Chaves"
        Me.Chaves.Name = "Chaves"
        Me.Chaves.ReadOnly = True
        Me.Chaves.Width = 64
        '
        'ultimo
        '
        Me.ultimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ultimo.HeaderText = "Último Status"
        Me.ultimo.Name = "ultimo"
        Me.ultimo.ReadOnly = True
        '
        'opcoes
        '
        Me.opcoes.HeaderText = ""
        Me.opcoes.Name = "opcoes"
        Me.opcoes.ReadOnly = True
        '
        'Control_Chaveios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grid_chaveiros)
        Me.Name = "Control_Chaveios"
        Me.Size = New System.Drawing.Size(629, 358)
        CType(Me.grid_chaveiros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grid_chaveiros As System.Windows.Forms.DataGridView
    Friend WithEvents icone As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents molho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaves As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ultimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents opcoes As System.Windows.Forms.DataGridViewButtonColumn
End Class
