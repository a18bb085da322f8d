<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlCFTV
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlCFTV))
        Me.ImageList_cftv = New System.Windows.Forms.ImageList(Me.components)
        Me.mnu_dvr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_abrir_todas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_cameras = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_camera_tortaren_play = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_camera_abre_pop_up = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyPanel1 = New Sollelin.MyPanel()
        Me.TreeView_CFTV = New System.Windows.Forms.TreeView()
        Me.Panel_loader = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mnu_dvr.SuspendLayout()
        Me.mnu_cameras.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.Panel_loader.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList_cftv
        '
        Me.ImageList_cftv.ImageStream = CType(resources.GetObject("ImageList_cftv.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_cftv.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_cftv.Images.SetKeyName(0, "cftv_servidor_0.png")
        Me.ImageList_cftv.Images.SetKeyName(1, "cftv_servidor_1.png")
        Me.ImageList_cftv.Images.SetKeyName(2, "cftv_servidor_2.png")
        Me.ImageList_cftv.Images.SetKeyName(3, "cftv_camera_0.png")
        Me.ImageList_cftv.Images.SetKeyName(4, "cftv_camera_0_1.png")
        Me.ImageList_cftv.Images.SetKeyName(5, "cftv_camera_2.png")
        Me.ImageList_cftv.Images.SetKeyName(6, "cftv_camera_3.png")
        Me.ImageList_cftv.Images.SetKeyName(7, "cftv_servidor_5.png")
        Me.ImageList_cftv.Images.SetKeyName(8, "cftv_servidor_3.png")
        Me.ImageList_cftv.Images.SetKeyName(9, "cftv_servidor_4.png")
        Me.ImageList_cftv.Images.SetKeyName(10, "layout_cameras.png")
        Me.ImageList_cftv.Images.SetKeyName(11, "bt_sinc_ativado.gif")
        Me.ImageList_cftv.Images.SetKeyName(12, "desconhecido.png")
        Me.ImageList_cftv.Images.SetKeyName(13, "camera_ip.png")
        Me.ImageList_cftv.Images.SetKeyName(14, "camera_speed_dome.png")
        Me.ImageList_cftv.Images.SetKeyName(15, "cftv_speed_0.png")
        Me.ImageList_cftv.Images.SetKeyName(16, "cftv_speed_0_1.png")
        Me.ImageList_cftv.Images.SetKeyName(17, "camera_analitico.png")
        Me.ImageList_cftv.Images.SetKeyName(18, "camera_lpr.png")
        Me.ImageList_cftv.Images.SetKeyName(19, "camera_terminca.png")
        Me.ImageList_cftv.Images.SetKeyName(20, "terminal_facial.png")
        Me.ImageList_cftv.Images.SetKeyName(21, "video_porteiro.png")
        Me.ImageList_cftv.Images.SetKeyName(22, "indoor_station.png")
        '
        'mnu_dvr
        '
        Me.mnu_dvr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_abrir_todas})
        Me.mnu_dvr.Name = "mnu_dvr"
        Me.mnu_dvr.Size = New System.Drawing.Size(152, 26)
        '
        'mnu_abrir_todas
        '
        Me.mnu_abrir_todas.Name = "mnu_abrir_todas"
        Me.mnu_abrir_todas.Size = New System.Drawing.Size(151, 22)
        Me.mnu_abrir_todas.Text = "Acesso Rápido"
        '
        'mnu_cameras
        '
        Me.mnu_cameras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_camera_tortaren_play, Me.mnu_camera_abre_pop_up})
        Me.mnu_cameras.Name = "mnu_cameras"
        Me.mnu_cameras.Size = New System.Drawing.Size(171, 48)
        '
        'mnu_camera_tortaren_play
        '
        Me.mnu_camera_tortaren_play.Enabled = False
        Me.mnu_camera_tortaren_play.Name = "mnu_camera_tortaren_play"
        Me.mnu_camera_tortaren_play.Size = New System.Drawing.Size(170, 22)
        Me.mnu_camera_tortaren_play.Text = "TORTAREN Imagens"
        '
        'mnu_camera_abre_pop_up
        '
        Me.mnu_camera_abre_pop_up.Name = "mnu_camera_abre_pop_up"
        Me.mnu_camera_abre_pop_up.Size = New System.Drawing.Size(170, 22)
        Me.mnu_camera_abre_pop_up.Text = "Abrir [PopUP]"
        Me.mnu_camera_abre_pop_up.ToolTipText = "Abre visualização da câmera em PopUp, permanece aberta mesmo apos fechar o cadas" & _
    "tro do cliente!"
        '
        'MyPanel1
        '
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.MyPanel1.Controls.Add(Me.TreeView_CFTV)
        Me.MyPanel1.Controls.Add(Me.Panel_loader)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel1.Size = New System.Drawing.Size(349, 438)
        Me.MyPanel1.TabIndex = 1
        '
        'TreeView_CFTV
        '
        Me.TreeView_CFTV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView_CFTV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_CFTV.ImageIndex = 0
        Me.TreeView_CFTV.ImageList = Me.ImageList_cftv
        Me.TreeView_CFTV.Location = New System.Drawing.Point(3, 3)
        Me.TreeView_CFTV.Name = "TreeView_CFTV"
        Me.TreeView_CFTV.SelectedImageIndex = 0
        Me.TreeView_CFTV.ShowNodeToolTips = True
        Me.TreeView_CFTV.Size = New System.Drawing.Size(343, 432)
        Me.TreeView_CFTV.TabIndex = 0
        '
        'Panel_loader
        '
        Me.Panel_loader.Controls.Add(Me.PictureBox1)
        Me.Panel_loader.Controls.Add(Me.Label1)
        Me.Panel_loader.Location = New System.Drawing.Point(6, 6)
        Me.Panel_loader.Name = "Panel_loader"
        Me.Panel_loader.Size = New System.Drawing.Size(200, 31)
        Me.Panel_loader.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bt_sinc_ativado
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Carregando...."
        '
        'ControlCFTV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "ControlCFTV"
        Me.Size = New System.Drawing.Size(349, 438)
        Me.mnu_dvr.ResumeLayout(False)
        Me.mnu_cameras.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.Panel_loader.ResumeLayout(False)
        Me.Panel_loader.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As Sollelin.MyPanel
    Friend WithEvents TreeView_CFTV As System.Windows.Forms.TreeView
    Friend WithEvents ImageList_cftv As System.Windows.Forms.ImageList
    Friend WithEvents mnu_dvr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_abrir_todas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_cameras As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_camera_tortaren_play As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_camera_abre_pop_up As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel_loader As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label


End Class
