<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_view_foto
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
        Me.PictureBox_foto = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox_foto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox_foto
        '
        Me.PictureBox_foto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_foto.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_foto.Name = "PictureBox_foto"
        Me.PictureBox_foto.Size = New System.Drawing.Size(640, 480)
        Me.PictureBox_foto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_foto.TabIndex = 0
        Me.PictureBox_foto.TabStop = False
        '
        'Form_view_foto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.PictureBox_foto)
        Me.Name = "Form_view_foto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imagem"
        CType(Me.PictureBox_foto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox_foto As PictureBox
End Class
