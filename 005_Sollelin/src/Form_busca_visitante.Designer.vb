<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_busca_visitante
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_busca = New System.Windows.Forms.TextBox()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.Label_festa = New System.Windows.Forms.Label()
        Me.Combo_festa = New System.Windows.Forms.ComboBox()
        Me.grid_visitantes = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.destino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.bt_confirma = New System.Windows.Forms.Button()
        Me.bt_cancela = New System.Windows.Forms.Button()
        CType(Me.grid_visitantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Buscar:"
        '
        'txt_busca
        '
        Me.txt_busca.Location = New System.Drawing.Point(58, 12)
        Me.txt_busca.Name = "txt_busca"
        Me.txt_busca.Size = New System.Drawing.Size(300, 20)
        Me.txt_busca.TabIndex = 1
        '
        'bt_buscar
        '
        Me.bt_buscar.Image = My.Resources.Resources.bt_buscar_16
        Me.bt_buscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_buscar.Location = New System.Drawing.Point(364, 10)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(80, 24)
        Me.bt_buscar.TabIndex = 2
        Me.bt_buscar.Text = "Buscar"
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'Label_festa
        '
        Me.Label_festa.AutoSize = True
        Me.Label_festa.Location = New System.Drawing.Point(9, 44)
        Me.Label_festa.Name = "Label_festa"
        Me.Label_festa.Size = New System.Drawing.Size(36, 13)
        Me.Label_festa.TabIndex = 3
        Me.Label_festa.Text = "Festa:"
        Me.Label_festa.Visible = False
        '
        'Combo_festa
        '
        Me.Combo_festa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_festa.FormattingEnabled = True
        Me.Combo_festa.Location = New System.Drawing.Point(58, 41)
        Me.Combo_festa.Name = "Combo_festa"
        Me.Combo_festa.Size = New System.Drawing.Size(386, 21)
        Me.Combo_festa.TabIndex = 4
        Me.Combo_festa.Visible = False
        '
        'grid_visitantes
        '
        Me.grid_visitantes.AllowUserToAddRows = False
        Me.grid_visitantes.AllowUserToDeleteRows = False
        Me.grid_visitantes.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.grid_visitantes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_visitantes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.nome, Me.documento, Me.tipo, Me.empresa, Me.destino})
        Me.grid_visitantes.Location = New System.Drawing.Point(12, 70)
        Me.grid_visitantes.MultiSelect = False
        Me.grid_visitantes.Name = "grid_visitantes"
        Me.grid_visitantes.ReadOnly = True
        Me.grid_visitantes.RowHeadersVisible = False
        Me.grid_visitantes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_visitantes.Size = New System.Drawing.Size(660, 250)
        Me.grid_visitantes.TabIndex = 5
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'nome
        '
        Me.nome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nome.HeaderText = "Nome"
        Me.nome.Name = "nome"
        Me.nome.ReadOnly = True
        '
        'documento
        '
        Me.documento.HeaderText = "Documento"
        Me.documento.Name = "documento"
        Me.documento.ReadOnly = True
        '
        'tipo
        '
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.Width = 70
        '
        'empresa
        '
        Me.empresa.HeaderText = "Empresa"
        Me.empresa.Name = "empresa"
        Me.empresa.ReadOnly = True
        '
        'destino
        '
        Me.destino.HeaderText = "Destino"
        Me.destino.Name = "destino"
        Me.destino.ReadOnly = True
        '
        'lbl_status
        '
        Me.lbl_status.Location = New System.Drawing.Point(9, 333)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(430, 30)
        Me.lbl_status.TabIndex = 6
        '
        'bt_confirma
        '
        Me.bt_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.bt_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_confirma.Location = New System.Drawing.Point(459, 326)
        Me.bt_confirma.Name = "bt_confirma"
        Me.bt_confirma.Size = New System.Drawing.Size(104, 37)
        Me.bt_confirma.TabIndex = 7
        Me.bt_confirma.Text = "Selecionar"
        Me.bt_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_confirma.UseVisualStyleBackColor = True
        '
        'bt_cancela
        '
        Me.bt_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cancela.Location = New System.Drawing.Point(569, 326)
        Me.bt_cancela.Name = "bt_cancela"
        Me.bt_cancela.Size = New System.Drawing.Size(103, 37)
        Me.bt_cancela.TabIndex = 8
        Me.bt_cancela.Text = "Cancelar"
        Me.bt_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancela.UseVisualStyleBackColor = True
        '
        'Form_busca_visitante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_cancela
        Me.ClientSize = New System.Drawing.Size(684, 371)
        Me.Controls.Add(Me.bt_cancela)
        Me.Controls.Add(Me.bt_confirma)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.grid_visitantes)
        Me.Controls.Add(Me.Combo_festa)
        Me.Controls.Add(Me.Label_festa)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.txt_busca)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_busca_visitante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscar Visitante / Prestador"
        CType(Me.grid_visitantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txt_busca As TextBox
    Friend WithEvents bt_buscar As Button
    Friend WithEvents Label_festa As Label
    Friend WithEvents Combo_festa As ComboBox
    Friend WithEvents grid_visitantes As DataGridView
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents nome As DataGridViewTextBoxColumn
    Friend WithEvents documento As DataGridViewTextBoxColumn
    Friend WithEvents tipo As DataGridViewTextBoxColumn
    Friend WithEvents empresa As DataGridViewTextBoxColumn
    Friend WithEvents destino As DataGridViewTextBoxColumn
    Friend WithEvents lbl_status As Label
    Friend WithEvents bt_confirma As Button
    Friend WithEvents bt_cancela As Button
End Class
