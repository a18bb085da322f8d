<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_alerta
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.bt_fechar = New System.Windows.Forms.Button()
        Me.Button_sinconizar = New System.Windows.Forms.Button()
        Me.lbl_mensagem = New System.Windows.Forms.TextBox()
        Me.Button_fehcar_tudo = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.alerta_central
        Me.PictureBox1.Location = New System.Drawing.Point(8, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.Location = New System.Drawing.Point(88, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(51, 15)
        Me.lbl_titulo.TabIndex = 1
        Me.lbl_titulo.Text = "Label1"
        '
        'bt_fechar
        '
        Me.bt_fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_fechar.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_fechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_fechar.Location = New System.Drawing.Point(479, 100)
        Me.bt_fechar.Name = "bt_fechar"
        Me.bt_fechar.Size = New System.Drawing.Size(98, 35)
        Me.bt_fechar.TabIndex = 4
        Me.bt_fechar.Text = "Fechar"
        Me.bt_fechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_fechar.UseVisualStyleBackColor = True
        '
        'Button_sinconizar
        '
        Me.Button_sinconizar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_sinconizar.Image = My.Resources.Resources.bt_sinc_dados_24_1
        Me.Button_sinconizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_sinconizar.Location = New System.Drawing.Point(479, 59)
        Me.Button_sinconizar.Name = "Button_sinconizar"
        Me.Button_sinconizar.Size = New System.Drawing.Size(98, 35)
        Me.Button_sinconizar.TabIndex = 5
        Me.Button_sinconizar.Text = "Sincronizar"
        Me.Button_sinconizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_sinconizar.UseVisualStyleBackColor = True
        Me.Button_sinconizar.Visible = False
        '
        'lbl_mensagem
        '
        Me.lbl_mensagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mensagem.Location = New System.Drawing.Point(91, 40)
        Me.lbl_mensagem.Multiline = True
        Me.lbl_mensagem.Name = "lbl_mensagem"
        Me.lbl_mensagem.ReadOnly = True
        Me.lbl_mensagem.Size = New System.Drawing.Size(379, 90)
        Me.lbl_mensagem.TabIndex = 6
        '
        'Button_fehcar_tudo
        '
        Me.Button_fehcar_tudo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_fehcar_tudo.Image = My.Resources.Resources.bt_cancela_32
        Me.Button_fehcar_tudo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_fehcar_tudo.Location = New System.Drawing.Point(479, 100)
        Me.Button_fehcar_tudo.Name = "Button_fehcar_tudo"
        Me.Button_fehcar_tudo.Size = New System.Drawing.Size(98, 35)
        Me.Button_fehcar_tudo.TabIndex = 7
        Me.Button_fehcar_tudo.Text = "Sair"
        Me.Button_fehcar_tudo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_fehcar_tudo.UseVisualStyleBackColor = True
        Me.Button_fehcar_tudo.Visible = False
        '
        'Form_alerta
        '
        Me.AcceptButton = Me.Button_sinconizar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_fechar
        Me.ClientSize = New System.Drawing.Size(582, 147)
        Me.Controls.Add(Me.Button_fehcar_tudo)
        Me.Controls.Add(Me.lbl_mensagem)
        Me.Controls.Add(Me.Button_sinconizar)
        Me.Controls.Add(Me.bt_fechar)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_alerta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORTAREN - Alerta"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents bt_fechar As System.Windows.Forms.Button
    Friend WithEvents Button_sinconizar As System.Windows.Forms.Button
    Friend WithEvents lbl_mensagem As System.Windows.Forms.TextBox
    Friend WithEvents Button_fehcar_tudo As System.Windows.Forms.Button
End Class
