<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_erro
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_mensagem = New System.Windows.Forms.TextBox()
        Me.bt_fechar = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.alerta_erro
        Me.PictureBox1.Location = New System.Drawing.Point(8, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_mensagem
        '
        Me.lbl_mensagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_mensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mensagem.Location = New System.Drawing.Point(91, 12)
        Me.lbl_mensagem.Multiline = True
        Me.lbl_mensagem.Name = "lbl_mensagem"
        Me.lbl_mensagem.ReadOnly = True
        Me.lbl_mensagem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lbl_mensagem.Size = New System.Drawing.Size(379, 118)
        Me.lbl_mensagem.TabIndex = 1
        '
        'bt_fechar
        '
        Me.bt_fechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_fechar.Image = My.Resources.Resources.bt_cancela_32
        Me.bt_fechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_fechar.Location = New System.Drawing.Point(479, 95)
        Me.bt_fechar.Name = "bt_fechar"
        Me.bt_fechar.Size = New System.Drawing.Size(98, 35)
        Me.bt_fechar.TabIndex = 2
        Me.bt_fechar.Text = "Fechar"
        Me.bt_fechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_fechar.UseVisualStyleBackColor = True
        '
        'Form_erro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_fechar
        Me.ClientSize = New System.Drawing.Size(582, 142)
        Me.Controls.Add(Me.bt_fechar)
        Me.Controls.Add(Me.lbl_mensagem)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_erro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORTAREN - Erro"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_mensagem As System.Windows.Forms.TextBox
    Friend WithEvents bt_fechar As System.Windows.Forms.Button
End Class
