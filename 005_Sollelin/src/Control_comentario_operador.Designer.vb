<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_comentario_operador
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ck_concluida = New System.Windows.Forms.CheckBox()
        Me.Button_voltar = New System.Windows.Forms.Button()
        Me.Button_avancar = New System.Windows.Forms.Button()
        Me.TextBox_comentario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ck_comentario_cliente = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'ck_concluida
        '
        Me.ck_concluida.AutoSize = True
        Me.ck_concluida.Location = New System.Drawing.Point(549, 259)
        Me.ck_concluida.Name = "ck_concluida"
        Me.ck_concluida.Size = New System.Drawing.Size(195, 17)
        Me.ck_concluida.TabIndex = 27
        Me.ck_concluida.Text = "Marcar Ocorrência como Concluída"
        Me.ck_concluida.UseVisualStyleBackColor = True
        '
        'Button_voltar
        '
        Me.Button_voltar.Image = My.Resources.Resources.bt_voltar
        Me.Button_voltar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_voltar.Location = New System.Drawing.Point(549, 279)
        Me.Button_voltar.Name = "Button_voltar"
        Me.Button_voltar.Size = New System.Drawing.Size(111, 38)
        Me.Button_voltar.TabIndex = 26
        Me.Button_voltar.Text = "Voltar"
        Me.Button_voltar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_voltar.UseVisualStyleBackColor = True
        '
        'Button_avancar
        '
        Me.Button_avancar.Enabled = False
        Me.Button_avancar.Image = My.Resources.Resources.bt_avancar
        Me.Button_avancar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_avancar.Location = New System.Drawing.Point(666, 279)
        Me.Button_avancar.Name = "Button_avancar"
        Me.Button_avancar.Size = New System.Drawing.Size(111, 38)
        Me.Button_avancar.TabIndex = 25
        Me.Button_avancar.Text = "Avançar"
        Me.Button_avancar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_avancar.UseVisualStyleBackColor = True
        '
        'TextBox_comentario
        '
        Me.TextBox_comentario.Location = New System.Drawing.Point(3, 29)
        Me.TextBox_comentario.MaxLength = 1028
        Me.TextBox_comentario.Multiline = True
        Me.TextBox_comentario.Name = "TextBox_comentario"
        Me.TextBox_comentario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_comentario.Size = New System.Drawing.Size(774, 201)
        Me.TextBox_comentario.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Comentário Operador:"
        '
        'ck_comentario_cliente
        '
        Me.ck_comentario_cliente.AutoSize = True
        Me.ck_comentario_cliente.Location = New System.Drawing.Point(549, 236)
        Me.ck_comentario_cliente.Name = "ck_comentario_cliente"
        Me.ck_comentario_cliente.Size = New System.Drawing.Size(158, 17)
        Me.ck_comentario_cliente.TabIndex = 30
        Me.ck_comentario_cliente.Text = "Incluir comentário do cliente"
        Me.ck_comentario_cliente.UseVisualStyleBackColor = True
        '
        'Control_comentario_operador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ck_comentario_cliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_comentario)
        Me.Controls.Add(Me.ck_concluida)
        Me.Controls.Add(Me.Button_voltar)
        Me.Controls.Add(Me.Button_avancar)
        Me.Name = "Control_comentario_operador"
        Me.Size = New System.Drawing.Size(780, 320)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck_concluida As System.Windows.Forms.CheckBox
    Friend WithEvents Button_voltar As System.Windows.Forms.Button
    Friend WithEvents Button_avancar As System.Windows.Forms.Button
    Friend WithEvents TextBox_comentario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck_comentario_cliente As System.Windows.Forms.CheckBox

End Class
