<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_velocidade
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
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.MyPanel_mostrador = New Sollelin.MyPanel()
        Me.Label_mostrador = New System.Windows.Forms.Label()
        Me.Label_legenda = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel_mostrador.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.MyPanel_mostrador)
        Me.MyPanel1.Controls.Add(Me.Label_legenda)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(2, 2)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.MyPanel1.Size = New System.Drawing.Size(65, 216)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel_mostrador
        '
        Me.MyPanel_mostrador.BackColor = System.Drawing.Color.Transparent
        Me.MyPanel_mostrador.BackgroundImage = Global.Sollelin.My.Resources.Resources.rastreador_velocidade_cinza
        Me.MyPanel_mostrador.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.MyPanel_mostrador.Controls.Add(Me.Label_mostrador)
        Me.MyPanel_mostrador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel_mostrador.Location = New System.Drawing.Point(2, 33)
        Me.MyPanel_mostrador.Name = "MyPanel_mostrador"
        Me.MyPanel_mostrador.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel_mostrador.Size = New System.Drawing.Size(61, 181)
        Me.MyPanel_mostrador.TabIndex = 5
        '
        'Label_mostrador
        '
        Me.Label_mostrador.BackColor = System.Drawing.Color.Green
        Me.Label_mostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_mostrador.ForeColor = System.Drawing.Color.White
        Me.Label_mostrador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_mostrador.Location = New System.Drawing.Point(3, 109)
        Me.Label_mostrador.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_mostrador.Name = "Label_mostrador"
        Me.Label_mostrador.Size = New System.Drawing.Size(63, 51)
        Me.Label_mostrador.TabIndex = 4
        Me.Label_mostrador.Text = "0"
        Me.Label_mostrador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_legenda
        '
        Me.Label_legenda.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_legenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_legenda.Image = Global.Sollelin.My.Resources.Resources.rastreador_velocidade_24
        Me.Label_legenda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_legenda.Location = New System.Drawing.Point(2, 2)
        Me.Label_legenda.Name = "Label_legenda"
        Me.Label_legenda.Size = New System.Drawing.Size(61, 31)
        Me.Label_legenda.TabIndex = 3
        Me.Label_legenda.Text = "Km/h"
        Me.Label_legenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Control_velocidade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "Control_velocidade"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(69, 220)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel_mostrador.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MyPanel1 As MyPanel
    Friend WithEvents Label_legenda As Label
    Friend WithEvents MyPanel_mostrador As MyPanel
    Friend WithEvents Label_mostrador As Label
End Class
