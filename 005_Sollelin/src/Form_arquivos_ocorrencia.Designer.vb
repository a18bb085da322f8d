<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_arquivos_ocorrencia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_arquivos_ocorrencia))
        Me.Web_fotos = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'Web_fotos
        '
        Me.Web_fotos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web_fotos.Location = New System.Drawing.Point(0, 0)
        Me.Web_fotos.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web_fotos.Name = "Web_fotos"
        Me.Web_fotos.Size = New System.Drawing.Size(509, 493)
        Me.Web_fotos.TabIndex = 3
        '
        'Form_arquivos_ocorrencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 493)
        Me.Controls.Add(Me.Web_fotos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_arquivos_ocorrencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Arquivos Capturados"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Web_fotos As WebBrowser
End Class
