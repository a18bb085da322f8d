<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlPaineisAlarme
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component list is released only on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base control is always released, even if disposing the component
            ' list throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlPaineisAlarme))
        Me.ImageList_areas = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView_areas = New System.Windows.Forms.TreeView()
        Me.MyPanel9 = New Sollelin.MyPanel()
        Me.MyPanel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList_areas
        '
        Me.ImageList_areas.ImageStream = CType(resources.GetObject("ImageList_areas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_areas.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_areas.Images.SetKeyName(0, "area_status_0.png")
        Me.ImageList_areas.Images.SetKeyName(1, "area_status_1.png")
        Me.ImageList_areas.Images.SetKeyName(2, "area_status_11.png")
        Me.ImageList_areas.Images.SetKeyName(3, "area_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(4, "area_status_auto_arme_0.png")
        Me.ImageList_areas.Images.SetKeyName(5, "area_status_auto_arme_1.png")
        Me.ImageList_areas.Images.SetKeyName(6, "area_status_auto_arme_11.png")
        Me.ImageList_areas.Images.SetKeyName(7, "area_auto_arme_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(8, "area_status_0_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(9, "area_status_1_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(10, "area_status_11_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(11, "area_alamr_nao_pronta.png")
        Me.ImageList_areas.Images.SetKeyName(12, "area_status_0_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(13, "area_status_1_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(14, "area_status_11_auto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(15, "area_alamr_nao_pronta_auto_arme.png")
        Me.ImageList_areas.Images.SetKeyName(16, "zona_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(17, "zona_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(18, "zona_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(19, "zona_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(20, "zona_panico_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(21, "zona_panico_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(22, "zona_panico_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(23, "zona_panico_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(24, "zona_sileciosa_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(25, "zona_sileciosa_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(26, "zona_sileciosa_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(27, "zona_sileciosa_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(28, "zona_temporizada_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(29, "zona_temporizada_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(30, "zona_temporizada_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(31, "zona_temporizada_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(32, "zona_incendio_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(33, "zona_incendio_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(34, "zona_incendio_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(35, "zona_incendio_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(36, "zona_ronda_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(37, "zona_ronda_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(38, "zona_ronda_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(39, "zona_ronda_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(40, "zona_rf_bateria_baixa_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(41, "zona_rf_bateria_baixa_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(42, "zona_rf_bateria_baixa_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(43, "zona_rf_bateria_baixa_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(44, "zona_sem_comunicacao_fechada.png")
        Me.ImageList_areas.Images.SetKeyName(45, "zona_sem_comunicacao_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(46, "zona_sem_comunicacao_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(47, "zona_sem_comunicacao_aberta.png")
        Me.ImageList_areas.Images.SetKeyName(48, "zona_curto_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(49, "zona_curto_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(50, "zona_tamper_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(51, "zona_tamper_anulada.png")
        Me.ImageList_areas.Images.SetKeyName(52, "Eletrificador_0.png")
        Me.ImageList_areas.Images.SetKeyName(53, "Eletrificador_1.png")
        Me.ImageList_areas.Images.SetKeyName(54, "Eletrificador_disparo_0.png")
        Me.ImageList_areas.Images.SetKeyName(55, "Eletrificador_disparo_1.png")
        Me.ImageList_areas.Images.SetKeyName(56, "Eletrificador_off.png")
        Me.ImageList_areas.Images.SetKeyName(57, "zona_desativada.png")
        Me.ImageList_areas.Images.SetKeyName(58, "area_desativada.png")
        Me.ImageList_areas.Images.SetKeyName(59, "zona_memoria.png")
        Me.ImageList_areas.Images.SetKeyName(60, "painel_off.png")
        Me.ImageList_areas.Images.SetKeyName(61, "painel_normal.png")
        Me.ImageList_areas.Images.SetKeyName(62, "painel_pre_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(63, "painel_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(64, "painel_alarme_silenciado.png")
        Me.ImageList_areas.Images.SetKeyName(65, "painel_reiniciando.png")
        Me.ImageList_areas.Images.SetKeyName(66, "painel_desativado.png")
        Me.ImageList_areas.Images.SetKeyName(67, "zona_normal.png")
        Me.ImageList_areas.Images.SetKeyName(68, "zona_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(69, "zona_desabelitada.png")
        Me.ImageList_areas.Images.SetKeyName(70, "zona_parcialmente_desabelitada.png")
        Me.ImageList_areas.Images.SetKeyName(71, "zona_sem_comunicacao.png")
        Me.ImageList_areas.Images.SetKeyName(72, "zona_em_teste.png")
        Me.ImageList_areas.Images.SetKeyName(73, "zona_nao_utilizada.png")
        Me.ImageList_areas.Images.SetKeyName(74, "disposotivo_normal.png")
        Me.ImageList_areas.Images.SetKeyName(75, "dispositivo_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(76, "dispositivo_desabelitado.png")
        Me.ImageList_areas.Images.SetKeyName(77, "dispositivo_sem_comunicacao.png")
        Me.ImageList_areas.Images.SetKeyName(78, "dispositivo_em_teste.png")
        Me.ImageList_areas.Images.SetKeyName(79, "dispositivo_nao_usado.png")
        Me.ImageList_areas.Images.SetKeyName(80, "saida_alarme.png")
        Me.ImageList_areas.Images.SetKeyName(81, "saida_alarme_on.png")
        Me.ImageList_areas.Images.SetKeyName(82, "saida_alarme_off.png")
        Me.ImageList_areas.Images.SetKeyName(83, "saida_auxiliar.png")
        Me.ImageList_areas.Images.SetKeyName(84, "saida_auxiliar_on.png")
        Me.ImageList_areas.Images.SetKeyName(85, "saida_auxiliar_off.png")
        Me.ImageList_areas.Images.SetKeyName(86, "saida_falha.png")
        Me.ImageList_areas.Images.SetKeyName(87, "saida_falha_on.png")
        Me.ImageList_areas.Images.SetKeyName(88, "saida_falha_off.png")
        Me.ImageList_areas.Images.SetKeyName(89, "saida_sirene.png")
        Me.ImageList_areas.Images.SetKeyName(90, "saida_sirene_on.png")
        Me.ImageList_areas.Images.SetKeyName(91, "saida_sirene_off.png")
        Me.ImageList_areas.Images.SetKeyName(92, "saida_painel.png")
        '
        'TreeView_areas
        '
        Me.TreeView_areas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView_areas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_areas.ImageIndex = 0
        Me.TreeView_areas.ImageList = Me.ImageList_areas
        Me.TreeView_areas.Location = New System.Drawing.Point(3, 3)
        Me.TreeView_areas.Name = "TreeView_areas"
        Me.TreeView_areas.SelectedImageIndex = 0
        Me.TreeView_areas.ShowNodeToolTips = True
        Me.TreeView_areas.Size = New System.Drawing.Size(335, 368)
        Me.TreeView_areas.TabIndex = 4
        '
        'MyPanel9
        '
        Me.MyPanel9.Controls.Add(Me.TreeView_areas)
        Me.MyPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel9.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.Padding = New System.Windows.Forms.Padding(3)
        Me.MyPanel9.Size = New System.Drawing.Size(341, 374)
        Me.MyPanel9.TabIndex = 5
        '
        'ControlPaineisAlarme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MyPanel9)
        Me.Name = "ControlPaineisAlarme"
        Me.Size = New System.Drawing.Size(341, 374)
        Me.MyPanel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Icon indexes follow the SetKeyName order. The key "zona_alarme.png" is set at both 17 and
    ''' 68.
    ''' </summary>
    Friend WithEvents ImageList_areas As ImageList
    ''' <summary>
    ''' Nodes that set no image index of their own fall back to index 0 ("area_status_0.png")
    ''' through ImageIndex and SelectedImageIndex.
    ''' </summary>
    Friend WithEvents TreeView_areas As TreeView
    ''' <summary>
    ''' MyPanel9 fills the control and hosts the tree; its padding of 3 gives the tree its (3,3)
    ''' origin and 335x368 size, since 341 - 2*3 = 335 and 374 - 2*3 = 368.
    ''' </summary>
    Friend WithEvents MyPanel9 As MyPanel

    ''' <summary>
    ''' Each event's handler signature follows its delegate type (log_, error_ and so on), which is
    ''' declared outside this class.
    ''' </summary>
    Public Event log As log_
    Public Event erro As error_
    Public Event _SelecionaPainel As SelecionaPainel
    Public Event _CarregaAgenda As CarregaAgenda
    Public Event _Inicia_popup_RMTP As Inicia_popup_RMTP
    Public Event _Inicia_popup_TCP As Inicia_popup_TCP
    Public Event _Inicia_popup_web As Inicia_popup_web
    Public Event _Inicia_popup_sdk As Inicia_popup_sdk
    Public DadosCliente As Modelos._Cliente_novo.Cadastro
    ''' <summary>
    ''' Both public fields start as Nothing, so a caller must assign them before any code enumerates
    ''' paineis_alarme.
    ''' </summary>
    Public paineis_alarme As List(Of Modelos._Cliente_novo.Paineis_Alarme)

End Class
