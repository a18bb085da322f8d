<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ocorrencia_espera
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
        Me.ck_aguardar_desarme = New System.Windows.Forms.CheckBox()
        Me.Button_confirma = New System.Windows.Forms.Button()
        Me.Button_cancela = New System.Windows.Forms.Button()
        Me.txt_comentario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Combo_motivo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.t_tempo = New System.Windows.Forms.TrackBar()
        Me.lbl_endereco = New System.Windows.Forms.Label()
        Me.lbl_cliente = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label_tempo = New System.Windows.Forms.Label()
        CType(Me.t_tempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ck_aguardar_desarme
        '
        Me.ck_aguardar_desarme.AutoSize = True
        Me.ck_aguardar_desarme.Location = New System.Drawing.Point(6, 127)
        Me.ck_aguardar_desarme.Name = "ck_aguardar_desarme"
        Me.ck_aguardar_desarme.Size = New System.Drawing.Size(227, 17)
        Me.ck_aguardar_desarme.TabIndex = 29
        Me.ck_aguardar_desarme.Text = "Aguardar até o proximo desarme do cliente"
        Me.ck_aguardar_desarme.UseVisualStyleBackColor = True
        '
        'Button_confirma
        '
        Me.Button_confirma.Image = My.Resources.Resources.bt_confirma_32
        Me.Button_confirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_confirma.Location = New System.Drawing.Point(438, 196)
        Me.Button_confirma.Name = "Button_confirma"
        Me.Button_confirma.Size = New System.Drawing.Size(111, 38)
        Me.Button_confirma.TabIndex = 34
        Me.Button_confirma.Text = "Confirmar"
        Me.Button_confirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_confirma.UseVisualStyleBackColor = True
        '
        'Button_cancela
        '
        Me.Button_cancela.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_cancela.Image = My.Resources.Resources.bt_cancela_32
        Me.Button_cancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_cancela.Location = New System.Drawing.Point(438, 240)
        Me.Button_cancela.Name = "Button_cancela"
        Me.Button_cancela.Size = New System.Drawing.Size(111, 38)
        Me.Button_cancela.TabIndex = 35
        Me.Button_cancela.Text = "Cancelar"
        Me.Button_cancela.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_cancela.UseVisualStyleBackColor = True
        '
        'txt_comentario
        '
        Me.txt_comentario.Location = New System.Drawing.Point(6, 196)
        Me.txt_comentario.Multiline = True
        Me.txt_comentario.Name = "txt_comentario"
        Me.txt_comentario.Size = New System.Drawing.Size(426, 82)
        Me.txt_comentario.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Observação:"
        '
        'Combo_motivo
        '
        Me.Combo_motivo.FormattingEnabled = True
        Me.Combo_motivo.Location = New System.Drawing.Point(51, 150)
        Me.Combo_motivo.Name = "Combo_motivo"
        Me.Combo_motivo.Size = New System.Drawing.Size(296, 21)
        Me.Combo_motivo.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Motivo:"
        '
        't_tempo
        '
        Me.t_tempo.Location = New System.Drawing.Point(3, 88)
        Me.t_tempo.Maximum = 720
        Me.t_tempo.Minimum = 5
        Me.t_tempo.Name = "t_tempo"
        Me.t_tempo.Size = New System.Drawing.Size(546, 45)
        Me.t_tempo.TabIndex = 27
        Me.t_tempo.TickFrequency = 5
        Me.t_tempo.Value = 5
        '
        'lbl_endereco
        '
        Me.lbl_endereco.AutoSize = True
        Me.lbl_endereco.Location = New System.Drawing.Point(88, 25)
        Me.lbl_endereco.Name = "lbl_endereco"
        Me.lbl_endereco.Size = New System.Drawing.Size(39, 13)
        Me.lbl_endereco.TabIndex = 26
        Me.lbl_endereco.Text = "Label2"
        '
        'lbl_cliente
        '
        Me.lbl_cliente.AutoSize = True
        Me.lbl_cliente.Location = New System.Drawing.Point(88, 7)
        Me.lbl_cliente.Name = "lbl_cliente"
        Me.lbl_cliente.Size = New System.Drawing.Size(39, 13)
        Me.lbl_cliente.TabIndex = 25
        Me.lbl_cliente.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Colocar ocorrência em espera:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.status_8_01
        Me.PictureBox1.Location = New System.Drawing.Point(6, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label_tempo
        '
        Me.Label_tempo.Location = New System.Drawing.Point(169, 70)
        Me.Label_tempo.Name = "Label_tempo"
        Me.Label_tempo.Size = New System.Drawing.Size(211, 23)
        Me.Label_tempo.TabIndex = 28
        Me.Label_tempo.Text = "Ajuste o tempo de espera!"
        Me.Label_tempo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_ocorrencia_espera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_cancela
        Me.ClientSize = New System.Drawing.Size(555, 284)
        Me.Controls.Add(Me.ck_aguardar_desarme)
        Me.Controls.Add(Me.Button_confirma)
        Me.Controls.Add(Me.Button_cancela)
        Me.Controls.Add(Me.txt_comentario)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Combo_motivo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.t_tempo)
        Me.Controls.Add(Me.lbl_endereco)
        Me.Controls.Add(Me.lbl_cliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label_tempo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_ocorrencia_espera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ocorrência:  n°: "
        CType(Me.t_tempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck_aguardar_desarme As System.Windows.Forms.CheckBox
    Friend WithEvents Button_confirma As System.Windows.Forms.Button
    Friend WithEvents Button_cancela As System.Windows.Forms.Button
    Friend WithEvents txt_comentario As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Combo_motivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_tempo As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_endereco As System.Windows.Forms.Label
    Friend WithEvents lbl_cliente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_tempo As System.Windows.Forms.Label
End Class
