<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgendaControl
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
        Me.Pic_agenda = New System.Windows.Forms.PictureBox()
        CType(Me.Pic_agenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic_agenda
        '
        Me.Pic_agenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_agenda.Location = New System.Drawing.Point(0, 0)
        Me.Pic_agenda.Name = "Pic_agenda"
        Me.Pic_agenda.Size = New System.Drawing.Size(544, 38)
        Me.Pic_agenda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_agenda.TabIndex = 0
        Me.Pic_agenda.TabStop = False
        '
        'AgendaControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Pic_agenda)
        Me.Name = "AgendaControl"
        Me.Size = New System.Drawing.Size(544, 38)
        CType(Me.Pic_agenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Pic_agenda As System.Windows.Forms.PictureBox
End Class
