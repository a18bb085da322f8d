<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_add_servidor
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGrid_servidores = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.host = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.porta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.editar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Button_backup_configs = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button_backup_configs_carregar = New System.Windows.Forms.Button()
        CType(Me.DataGrid_servidores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid_servidores
        '
        Me.DataGrid_servidores.AllowUserToAddRows = False
        Me.DataGrid_servidores.AllowUserToDeleteRows = False
        Me.DataGrid_servidores.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid_servidores.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGrid_servidores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_servidores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.descricao, Me.host, Me.porta, Me.editar, Me.Column2})
        Me.DataGrid_servidores.Location = New System.Drawing.Point(12, 12)
        Me.DataGrid_servidores.MultiSelect = False
        Me.DataGrid_servidores.Name = "DataGrid_servidores"
        Me.DataGrid_servidores.ReadOnly = True
        Me.DataGrid_servidores.RowHeadersVisible = False
        Me.DataGrid_servidores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_servidores.Size = New System.Drawing.Size(470, 251)
        Me.DataGrid_servidores.TabIndex = 5
        '
        'id
        '
        Me.id.HeaderText = "#"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Width = 40
        '
        'descricao
        '
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 200
        '
        'host
        '
        Me.host.HeaderText = "Host"
        Me.host.Name = "host"
        Me.host.ReadOnly = True
        '
        'porta
        '
        Me.porta.HeaderText = "Porta"
        Me.porta.Name = "porta"
        Me.porta.ReadOnly = True
        Me.porta.Width = 50
        '
        'editar
        '
        Me.editar.HeaderText = ""
        Me.editar.Image = My.Resources.Resources.bt_editar_32
        Me.editar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.editar.Name = "editar"
        Me.editar.ReadOnly = True
        Me.editar.Width = 35
        '
        'Column2
        '
        Me.Column2.HeaderText = ""
        Me.Column2.Image = My.Resources.Resources.bt_remove_32
        Me.Column2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 35
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Image = My.Resources.Resources.bt_cancela_32
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(488, 225)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 38)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Fechar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.bt_remove_32
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 70
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.bt_remove_32
        Me.DataGridViewImageColumn2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Width = 35
        '
        'Button_backup_configs
        '
        Me.Button_backup_configs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_backup_configs.Image = My.Resources.Resources.salvar_backup_32
        Me.Button_backup_configs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_backup_configs.Location = New System.Drawing.Point(488, 75)
        Me.Button_backup_configs.Name = "Button_backup_configs"
        Me.Button_backup_configs.Size = New System.Drawing.Size(89, 38)
        Me.Button_backup_configs.TabIndex = 6
        Me.Button_backup_configs.Text = "Criar Backup"
        Me.Button_backup_configs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_backup_configs.UseCompatibleTextRendering = True
        Me.Button_backup_configs.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.bt_confirma_32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(488, 181)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 38)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Salvar"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.bt_add_server_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(488, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 38)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Adicionar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button_backup_configs_carregar
        '
        Me.Button_backup_configs_carregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_backup_configs_carregar.Image = My.Resources.Resources.carregar_backup_32
        Me.Button_backup_configs_carregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_backup_configs_carregar.Location = New System.Drawing.Point(488, 119)
        Me.Button_backup_configs_carregar.Name = "Button_backup_configs_carregar"
        Me.Button_backup_configs_carregar.Size = New System.Drawing.Size(89, 38)
        Me.Button_backup_configs_carregar.TabIndex = 7
        Me.Button_backup_configs_carregar.Text = "Carregar Backup"
        Me.Button_backup_configs_carregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_backup_configs_carregar.UseCompatibleTextRendering = True
        Me.Button_backup_configs_carregar.UseVisualStyleBackColor = True
        '
        'Form_add_servidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(585, 275)
        Me.Controls.Add(Me.Button_backup_configs_carregar)
        Me.Controls.Add(Me.Button_backup_configs)
        Me.Controls.Add(Me.DataGrid_servidores)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_add_servidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Servidores"
        CType(Me.DataGrid_servidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents DataGrid_servidores As DataGridView
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents descricao As DataGridViewTextBoxColumn
    Friend WithEvents host As DataGridViewTextBoxColumn
    Friend WithEvents porta As DataGridViewTextBoxColumn
    Friend WithEvents editar As DataGridViewImageColumn
    Friend WithEvents Column2 As DataGridViewImageColumn
    Friend WithEvents Button_backup_configs As Button
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    Friend WithEvents Button_backup_configs_carregar As Button
End Class
