<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_notificacoes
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
        Me.grid_notificacoes = New System.Windows.Forms.DataGridView()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mensagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_fechar = New System.Windows.Forms.Button()
        CType(Me.grid_notificacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grid_notificacoes
        '
        Me.grid_notificacoes.AllowUserToAddRows = False
        Me.grid_notificacoes.AllowUserToDeleteRows = False
        Me.grid_notificacoes.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.grid_notificacoes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_notificacoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_notificacoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.data, Me.titulo, Me.mensagem})
        Me.grid_notificacoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_notificacoes.Location = New System.Drawing.Point(0, 0)
        Me.grid_notificacoes.MultiSelect = False
        Me.grid_notificacoes.Name = "grid_notificacoes"
        Me.grid_notificacoes.ReadOnly = True
        Me.grid_notificacoes.RowHeadersVisible = False
        Me.grid_notificacoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_notificacoes.Size = New System.Drawing.Size(684, 320)
        Me.grid_notificacoes.TabIndex = 0
        '
        'data
        '
        Me.data.HeaderText = "Data"
        Me.data.Name = "data"
        Me.data.ReadOnly = True
        Me.data.Width = 110
        '
        'titulo
        '
        Me.titulo.HeaderText = "Título"
        Me.titulo.Name = "titulo"
        Me.titulo.ReadOnly = True
        Me.titulo.Width = 150
        '
        'mensagem
        '
        Me.mensagem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.mensagem.HeaderText = "Mensagem"
        Me.mensagem.Name = "mensagem"
        Me.mensagem.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bt_fechar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 320)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(684, 41)
        Me.Panel1.TabIndex = 1
        '
        'bt_fechar
        '
        Me.bt_fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_fechar.Location = New System.Drawing.Point(597, 8)
        Me.bt_fechar.Name = "bt_fechar"
        Me.bt_fechar.Size = New System.Drawing.Size(75, 25)
        Me.bt_fechar.TabIndex = 0
        Me.bt_fechar.Text = "Fechar"
        Me.bt_fechar.UseVisualStyleBackColor = True
        '
        'Form_notificacoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_fechar
        Me.ClientSize = New System.Drawing.Size(684, 361)
        Me.Controls.Add(Me.grid_notificacoes)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = My.Resources.icone_cinza_notificacao_32
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_notificacoes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notificações"
        CType(Me.grid_notificacoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grid_notificacoes As DataGridView
    Friend WithEvents data As DataGridViewTextBoxColumn
    Friend WithEvents titulo As DataGridViewTextBoxColumn
    Friend WithEvents mensagem As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents bt_fechar As Button
End Class
