<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_busca_cliente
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_busca = New System.Windows.Forms.TextBox()
        Me.bt_pesquisar = New System.Windows.Forms.Button()
        Me.grid_clientes = New System.Windows.Forms.DataGridView()
        Me.coluna_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coluna_conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coluna_nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coluna_endereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coluna_cidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_confirma = New System.Windows.Forms.Button()
        Me.bt_cancela = New System.Windows.Forms.Button()
        CType(Me.grid_clientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Conta, nome ou endereço"
        '
        'txt_busca
        '
        Me.txt_busca.Location = New System.Drawing.Point(146, 12)
        Me.txt_busca.Name = "txt_busca"
        Me.txt_busca.Size = New System.Drawing.Size(430, 20)
        Me.txt_busca.TabIndex = 1
        '
        'bt_pesquisar
        '
        Me.bt_pesquisar.Image = My.Resources.Resources.bt_buscar_16
        Me.bt_pesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_pesquisar.Location = New System.Drawing.Point(582, 10)
        Me.bt_pesquisar.Name = "bt_pesquisar"
        Me.bt_pesquisar.Size = New System.Drawing.Size(96, 24)
        Me.bt_pesquisar.TabIndex = 2
        Me.bt_pesquisar.Text = "Buscar"
        Me.bt_pesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_pesquisar.UseVisualStyleBackColor = True
        '
        'grid_clientes
        '
        Me.grid_clientes.AllowUserToAddRows = False
        Me.grid_clientes.AllowUserToDeleteRows = False
        Me.grid_clientes.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grid_clientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.coluna_id, Me.coluna_conta, Me.coluna_nome, Me.coluna_endereco, Me.coluna_cidade})
        Me.grid_clientes.Location = New System.Drawing.Point(12, 40)
        Me.grid_clientes.MultiSelect = False
        Me.grid_clientes.Name = "grid_clientes"
        Me.grid_clientes.ReadOnly = True
        Me.grid_clientes.RowHeadersVisible = False
        Me.grid_clientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_clientes.Size = New System.Drawing.Size(666, 250)
        Me.grid_clientes.TabIndex = 3
        '
        'coluna_id
        '
        Me.coluna_id.HeaderText = "id"
        Me.coluna_id.Name = "coluna_id"
        Me.coluna_id.ReadOnly = True
        Me.coluna_id.Visible = False
        '
        'coluna_conta
        '
        Me.coluna_conta.HeaderText = "Conta"
        Me.coluna_conta.Name = "coluna_conta"
        Me.coluna_conta.ReadOnly = True
        Me.coluna_conta.Width = 70
        '
        'coluna_nome
        '
        Me.coluna_nome.HeaderText = "Cliente"
        Me.coluna_nome.Name = "coluna_nome"
        Me.coluna_nome.ReadOnly = True
        Me.coluna_nome.Width = 200
        '
        'coluna_endereco
        '
        Me.coluna_endereco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.coluna_endereco.HeaderText = "Endereço"
        Me.coluna_endereco.Name = "coluna_endereco"
        Me.coluna_endereco.ReadOnly = True
        '
        'coluna_cidade
        '
        Me.coluna_cidade.HeaderText = "Cidade"
        Me.coluna_cidade.Name = "coluna_cidade"
        Me.coluna_cidade.ReadOnly = True
        '
        'bt_confirma
        '
        Me.bt_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_confirma.Location = New System.Drawing.Point(480, 296)
        Me.bt_confirma.Name = "bt_confirma"
        Me.bt_confirma.Size = New System.Drawing.Size(96, 37)
        Me.bt_confirma.TabIndex = 4
        Me.bt_confirma.Text = "Abrir"
        Me.bt_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_confirma.UseVisualStyleBackColor = True
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(582, 296)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(96, 37)
        Me.bt_cancela.TabIndex = 5
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'Form_busca_cliente
        '
        Me.AcceptButton = Me.bt_pesquisar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_cancela
        Me.ClientSize = New System.Drawing.Size(690, 341)
        Me.Controls.Add(Me.bt_cancela)
        Me.Controls.Add(Me.bt_confirma)
        Me.Controls.Add(Me.grid_clientes)
        Me.Controls.Add(Me.bt_pesquisar)
        Me.Controls.Add(Me.txt_busca)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_busca_cliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar cliente"
        CType(Me.grid_clientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txt_busca As TextBox
    Friend WithEvents bt_pesquisar As Button
    Friend WithEvents grid_clientes As DataGridView
    Friend WithEvents coluna_id As DataGridViewTextBoxColumn
    Friend WithEvents coluna_conta As DataGridViewTextBoxColumn
    Friend WithEvents coluna_nome As DataGridViewTextBoxColumn
    Friend WithEvents coluna_endereco As DataGridViewTextBoxColumn
    Friend WithEvents coluna_cidade As DataGridViewTextBoxColumn
    Friend WithEvents bt_confirma As Button
    Friend WithEvents bt_cancela As Button
End Class
