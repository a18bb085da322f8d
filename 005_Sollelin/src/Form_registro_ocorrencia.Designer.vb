<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_registro_ocorrencia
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
        Me.Panel_cabecalho = New System.Windows.Forms.Panel()
        Me.lbl_visitante = New System.Windows.Forms.Label()
        Me.lbl_endereco = New System.Windows.Forms.Label()
        Me.lbl_cliente = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel_etapas = New System.Windows.Forms.Panel()
        Me.ListBox_log = New System.Windows.Forms.ListBox()
        Me.bt_concluir = New System.Windows.Forms.Button()
        Me.Panel_cabecalho.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_cabecalho
        '
        Me.Panel_cabecalho.Controls.Add(Me.lbl_visitante)
        Me.Panel_cabecalho.Controls.Add(Me.lbl_endereco)
        Me.Panel_cabecalho.Controls.Add(Me.lbl_cliente)
        Me.Panel_cabecalho.Controls.Add(Me.PictureBox1)
        Me.Panel_cabecalho.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_cabecalho.Location = New System.Drawing.Point(0, 0)
        Me.Panel_cabecalho.Name = "Panel_cabecalho"
        Me.Panel_cabecalho.Size = New System.Drawing.Size(780, 52)
        Me.Panel_cabecalho.TabIndex = 0
        '
        'lbl_visitante
        '
        Me.lbl_visitante.Location = New System.Drawing.Point(520, 8)
        Me.lbl_visitante.Name = "lbl_visitante"
        Me.lbl_visitante.Size = New System.Drawing.Size(252, 36)
        Me.lbl_visitante.TabIndex = 3
        Me.lbl_visitante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_endereco
        '
        Me.lbl_endereco.AutoSize = True
        Me.lbl_endereco.Location = New System.Drawing.Point(52, 28)
        Me.lbl_endereco.Name = "lbl_endereco"
        Me.lbl_endereco.Size = New System.Drawing.Size(0, 13)
        Me.lbl_endereco.TabIndex = 2
        '
        'lbl_cliente
        '
        Me.lbl_cliente.AutoSize = True
        Me.lbl_cliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cliente.Location = New System.Drawing.Point(52, 8)
        Me.lbl_cliente.Name = "lbl_cliente"
        Me.lbl_cliente.Size = New System.Drawing.Size(0, 16)
        Me.lbl_cliente.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.mnu_registrar
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel_etapas
        '
        Me.Panel_etapas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_etapas.Location = New System.Drawing.Point(0, 52)
        Me.Panel_etapas.Name = "Panel_etapas"
        Me.Panel_etapas.Size = New System.Drawing.Size(780, 320)
        Me.Panel_etapas.TabIndex = 1
        '
        'ListBox_log
        '
        Me.ListBox_log.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ListBox_log.FormattingEnabled = True
        Me.ListBox_log.Location = New System.Drawing.Point(0, 400)
        Me.ListBox_log.Name = "ListBox_log"
        Me.ListBox_log.Size = New System.Drawing.Size(780, 82)
        Me.ListBox_log.TabIndex = 2
        '
        'bt_concluir
        '
        Me.bt_concluir.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bt_concluir.Enabled = False
        Me.bt_concluir.Location = New System.Drawing.Point(0, 372)
        Me.bt_concluir.Name = "bt_concluir"
        Me.bt_concluir.Size = New System.Drawing.Size(780, 28)
        Me.bt_concluir.TabIndex = 3
        Me.bt_concluir.Text = "Concluir Ocorrência"
        '
        'Form_registro_ocorrencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 482)
        Me.Controls.Add(Me.Panel_etapas)
        Me.Controls.Add(Me.bt_concluir)
        Me.Controls.Add(Me.ListBox_log)
        Me.Controls.Add(Me.Panel_cabecalho)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_registro_ocorrencia"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de Ocorrência: "
        Me.Panel_cabecalho.ResumeLayout(False)
        Me.Panel_cabecalho.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel_cabecalho As Panel
    Friend WithEvents lbl_visitante As Label
    Friend WithEvents lbl_endereco As Label
    Friend WithEvents lbl_cliente As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel_etapas As Panel
    Friend WithEvents ListBox_log As ListBox
    Friend WithEvents bt_concluir As Button
End Class
