<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_termo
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
        Me.Label_titulo = New System.Windows.Forms.Label()
        Me.TextBox_termo = New System.Windows.Forms.TextBox()
        Me.bt_aceitar = New System.Windows.Forms.Button()
        Me.bt_recusar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_titulo
        '
        Me.Label_titulo.AutoSize = True
        Me.Label_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_titulo.Location = New System.Drawing.Point(12, 12)
        Me.Label_titulo.Name = "Label_titulo"
        Me.Label_titulo.Size = New System.Drawing.Size(228, 13)
        Me.Label_titulo.TabIndex = 0
        Me.Label_titulo.Text = "Termo de autorização da atualização"
        '
        'TextBox_termo
        '
        Me.TextBox_termo.BackColor = System.Drawing.Color.White
        Me.TextBox_termo.Location = New System.Drawing.Point(12, 36)
        Me.TextBox_termo.Multiline = True
        Me.TextBox_termo.Name = "TextBox_termo"
        Me.TextBox_termo.ReadOnly = True
        Me.TextBox_termo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_termo.Size = New System.Drawing.Size(460, 150)
        Me.TextBox_termo.TabIndex = 1
        Me.TextBox_termo.TabStop = False
        Me.TextBox_termo.Text = "Uma nova versão da Estação TORTAREN está disponível." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Ao aceitar, você autoriza o download e a instalação da atualização neste computador. " & _
            "A Estação não poderá ser usada durante a atualização e será iniciada novamente ao final." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Ao recusar, nada será instalado e o programa de atualização será encerrado."
        '
        'bt_aceitar
        '
        Me.bt_aceitar.Location = New System.Drawing.Point(286, 196)
        Me.bt_aceitar.Name = "bt_aceitar"
        Me.bt_aceitar.Size = New System.Drawing.Size(90, 30)
        Me.bt_aceitar.TabIndex = 2
        Me.bt_aceitar.Text = "Aceito"
        Me.bt_aceitar.UseVisualStyleBackColor = True
        '
        'bt_recusar
        '
        Me.bt_recusar.Location = New System.Drawing.Point(382, 196)
        Me.bt_recusar.Name = "bt_recusar"
        Me.bt_recusar.Size = New System.Drawing.Size(90, 30)
        Me.bt_recusar.TabIndex = 3
        Me.bt_recusar.Text = "Não aceito"
        Me.bt_recusar.UseVisualStyleBackColor = True
        '
        'Form_termo
        '
        Me.AcceptButton = Me.bt_aceitar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_recusar
        Me.ClientSize = New System.Drawing.Size(484, 238)
        Me.Controls.Add(Me.bt_recusar)
        Me.Controls.Add(Me.bt_aceitar)
        Me.Controls.Add(Me.TextBox_termo)
        Me.Controls.Add(Me.Label_titulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_termo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORTAREN Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_titulo As Label
    Friend WithEvents TextBox_termo As TextBox
    Friend WithEvents bt_aceitar As Button
    Friend WithEvents bt_recusar As Button
End Class
