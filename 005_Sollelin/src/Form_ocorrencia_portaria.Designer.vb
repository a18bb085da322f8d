<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ocorrencia_portaria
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
        Me.MyPanel_cadastro = New Sollelin.MyPanel()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MyPanel2 = New Sollelin.MyPanel()
        Me.Pic_frame = New System.Windows.Forms.PictureBox()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.Pic_frame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyPanel_cadastro
        '
        Me.MyPanel_cadastro.Dock = System.Windows.Forms.DockStyle.Left
        Me.MyPanel_cadastro.Location = New System.Drawing.Point(3, 3)
        Me.MyPanel_cadastro.Name = "MyPanel_cadastro"
        Me.MyPanel_cadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_cadastro.Size = New System.Drawing.Size(486, 240)
        Me.MyPanel_cadastro.TabIndex = 0
        Me.MyPanel_cadastro.Visible = False
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.Button5)
        Me.MyPanel1.Controls.Add(Me.Button3)
        Me.MyPanel1.Controls.Add(Me.Button4)
        Me.MyPanel1.Controls.Add(Me.Button2)
        Me.MyPanel1.Controls.Add(Me.Button1)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MyPanel1.Location = New System.Drawing.Point(325, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel1.Size = New System.Drawing.Size(51, 240)
        Me.MyPanel1.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Image = My.Resources.Resources.abrir_porta
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(4, 182)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(42, 38)
        Me.Button5.TabIndex = 25
        Me.Button5.Text = "E"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Image = My.Resources.Resources.abrir_porta
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(4, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(42, 38)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "D"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Image = My.Resources.Resources.abrir_porta
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(4, 94)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(42, 38)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "C"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Image = My.Resources.Resources.abrir_porta
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(4, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(42, 38)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "B"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.abrir_porta
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(4, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 38)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "A"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.Pic_frame)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MyPanel2.Location = New System.Drawing.Point(3, 3)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel2.Size = New System.Drawing.Size(322, 240)
        Me.MyPanel2.TabIndex = 2
        '
        'Pic_frame
        '
        Me.Pic_frame.BackColor = System.Drawing.Color.Gray
        Me.Pic_frame.BackgroundImage = My.Resources.Resources.meu_tortaren_256_sem_fundo
        Me.Pic_frame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic_frame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_frame.Location = New System.Drawing.Point(3, 3)
        Me.Pic_frame.Name = "Pic_frame"
        Me.Pic_frame.Size = New System.Drawing.Size(316, 234)
        Me.Pic_frame.TabIndex = 5
        Me.Pic_frame.TabStop = False
        '
        'Form_ocorrencia_portaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 246)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.MyPanel_cadastro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_ocorrencia_portaria"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Portaria | Controle de Acesso"
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        CType(Me.Pic_frame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MyPanel_cadastro As Sollelin.MyPanel
    Friend WithEvents MyPanel1 As Sollelin.MyPanel
    Friend WithEvents MyPanel2 As Sollelin.MyPanel
    Friend WithEvents Pic_frame As PictureBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
End Class
