' Fills a WinForms TreeView with one root node per device record and one child node per camera,
' attaches a context menu to each node it builds, and turns clicks on nodes and menu items into
' public events that carry a camera, a device or a screen command to whoever handles them. Carrega
' rebuilds the whole tree and the list of CameraItem objects. Update later swaps only the root
' menus and, for tipos 0 to 3, the root images. NodeMouseClick plays the clicked camera. The
' TORTAREN flag and the _telas and _layouts lists must be set before Carrega, because the camera
' and layout menus read them while they are built. Menu items keep their payload in Tag, so each
' click handler reads the object back from the sender instead of from the tree.
Imports System.Threading.Tasks
Imports Newtonsoft
Imports Newtonsoft.Json

''' <summary>
''' State lives in public fields that the owner sets and reads directly. These are the flags and
''' lists read while menus are built, the last clicked device, and the results of the last completed
''' Carrega.
''' </summary>
Public Class ControlCFTV

    ''' <summary>
    ''' Holds the very list passed to the last Carrega that finished without an exception, since a
    ''' List is a reference type and is assigned, not copied item by item. A failed load leaves the
    ''' earlier list in place.
    ''' </summary>
    Public Dados_Servidores As List(Of Modelos._Cliente_novo.Imagen)

    Public _gatewayVideo As Boolean
    ''' <summary>
    ''' This gates the TORTAREN menus and root node. It is read while menus are built, so changing
    ''' it later has no effect until the next Carrega.
    ''' </summary>
    Public _tortarenImagens As Boolean

    ''' <summary>
    ''' Signature for play. It is raised on a left click of a camera node, or of a device root that
    ''' has at least one camera, always with qualidade set to 1 just before the raise.
    ''' </summary>
    Public Delegate Sub play_(ByVal _camera As Modelos.CameraItem)
    ''' <summary>
    ''' Signature for play_tortaren_imagens. The ComandoHSL comes from a screen menu item's Tag. The
    ''' click handler sets comando to camera, add_camera or layout and sets argumento to
    ''' Monitoramento.
    ''' </summary>
    Public Delegate Sub play_tortaren_imagens_(ByVal comando As Modelos.ComandoHSL)
    ''' <summary>
    ''' Signature for play_todas. mnu_carrega_todas_Click fills it from _ServidorSelecionado: the
    ''' device record, its p2p_acesso and p2p_sdk flags, and its id.
    ''' </summary>
    Public Delegate Sub play_todas_(ByVal device As Modelos._Cliente_novo.Imagen, ByVal p2p As Boolean, ByVal sdk As Boolean, ByVal idDevice As Integer)
    ''' <summary>
    ''' Same arguments as play_todas_, plus the id of the quick-access layout, which is read with
    ''' CInt from the clicked submenu's Tag.
    ''' </summary>
    Public Delegate Sub play_acesso_rapido_(ByVal device As Modelos._Cliente_novo.Imagen, ByVal p2p As Boolean, ByVal sdk As Boolean, ByVal idDevice As Integer, ByVal _IDLayout As Integer)
    Public Delegate Sub play_old(ByVal ID_device As Integer, ByVal ChannelNo As Integer, ByVal descricao As String, ByVal url_ As String, ByVal p2p As Boolean, ByVal sdk As Boolean)
    ''' <summary>
    ''' Signature for play_popup, which both stream entries use. The handler writes qualidade 1 for
    ''' Sub Stream or 0 for Main Stream into the CameraItem and passes the camera's own descricao as
    ''' the first argument.
    ''' </summary>
    Public Delegate Sub play_popup_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    ''' <summary>
    ''' Signature for play_popup_gravacoes. It carries only the camera, with qualidade set to 1 by
    ''' its handler.
    ''' </summary>
    Public Delegate Sub play_popup_gravacoes_(ByVal _cam As Modelos.CameraItem)
    Public Delegate Sub play_popup_p2p_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    Public Delegate Sub play_popup_p2p_sdk_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    Public Delegate Sub play_popup_p2p_rec_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    Public Delegate Sub play_popup_p2p_rec_sdk_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    ''' <summary>
    ''' Signature for play_popup_ezcloud. The SDK stream entry raises it instead of
    ''' play_popup_p2p_sdk when the camera's Ezcloud flag is set.
    ''' </summary>
    Public Delegate Sub play_popup_ezcloud_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    ''' <summary>
    ''' Signature for Open_controles_ptz. It is raised from the Controles/PTZ entry, which the menus
    ''' add only when the camera has PTZ set.
    ''' </summary>
    Public Delegate Sub open_p2p_controles_ptz_(ByVal descricao As String, ByVal _cam As Modelos.CameraItem)
    ''' <summary>
    ''' Signature for iniciar_monitoramento_device. id is the third underscore-separated part of the
    ''' menu item's Name, which holds the device's gateway_id. status is the item's Tag: True asks
    ''' to start and False asks to stop.
    ''' </summary>
    Public Delegate Sub iniciar_monitoramento_device_(sender As Object, ByVal e As EventArgs, ByVal descricao As String, ByVal id As String, ByVal status As Boolean)
    ''' <summary>
    ''' Same pattern for P2P devices. The third and fourth parts of the Name supply the P2P user id
    ''' and the device serial, and status again comes from the item's Tag.
    ''' </summary>
    Public Delegate Sub iniciar_monitoramento_p2p_device_(sender As Object, ByVal e As EventArgs, ByVal descricao As String, ByVal p2p_id_usuario As String, ByVal p2p_deviceSerial As String, ByVal status As Boolean)
    ''' <summary>
    ''' Signature for CFTV_pronto. It is raised once at the end of a successful Carrega with every
    ''' CameraItem built, including those of devices whose cameras get no child node.
    ''' </summary>
    Public Delegate Sub CFTV_pronto_(ByVal _cameras_ As List(Of Modelos.CameraItem))
    Public Delegate Sub log_(ByVal mensagem As String)
    ''' <summary>
    ''' Signature for erro. Every raise in this class passes 0 as codigo, then a label for the step
    ''' that failed, then the exception message.
    ''' </summary>
    Public Delegate Sub error_(ByVal codigo As Integer, ByVal funcao As String, ByVal mensagem As String)

    Public Event play As play_
    Public Event play_tortaren_imagens As play_tortaren_imagens_ 'Evento disparado ao clicar no menu que abre telas [hsl].
    Public Event play_todas As play_todas_
    Public Event play_acesso_rapido As play_acesso_rapido_
    Public Event play_popup As play_popup_
    Public Event play_popup_gravacoes As play_popup_gravacoes_
    Public Event play_popup_p2p As play_popup_p2p_
    Public Event play_popup_p2p_sdk As play_popup_p2p_sdk_
    Public Event play_popup_p2p_rec As play_popup_p2p_rec_
    Public Event play_popup_p2p_rec_sdk As play_popup_p2p_rec_sdk_
    Public Event play_popup_ezcloud As play_popup_ezcloud_
    Public Event Open_controles_ptz As open_p2p_controles_ptz_
    Public Event iniciar_monitoramento_device As iniciar_monitoramento_device_
    Public Event iniciar_monitoramento_p2p_device As iniciar_monitoramento_p2p_device_
    Public Event CFTV_pronto As CFTV_pronto_
    Public Event log As log_
    Public Event erro As error_

    ''' <summary>
    ''' Starts empty. Each successful Carrega replaces it with the list that load built, rather than
    ''' appending to it. It is the same list that CFTV_pronto hands out.
    ''' </summary>
    Public _cameras_ As New List(Of Modelos.CameraItem)
    ''' <summary>
    ''' When this is Nothing, the per-camera TORTAREN submenus are not built.
    ''' </summary>
    Public _telas As List(Of Modelos._v3.imagens_hls_tela) = Nothing
    ''' <summary>
    ''' When this is Nothing, Carrega adds no TORTAREN layout root.
    ''' </summary>
    Public _layouts As List(Of Modelos._Cliente_novo._v2_layout) = Nothing
    ''' <summary>
    ''' When True, Carrega expands every device node and the TORTAREN root as it fills them.
    ''' </summary>
    Public _mostrar_aba_dispositivos_imagens As Boolean

    ''' <summary>
    ''' This is the last level-0 device node clicked with any mouse button. The quick-access and load-all
    ''' handlers read it.
    ''' </summary>
    Public _ServidorSelecionado As Modelos._Cliente_novo.Imagen


    ''' <summary>
    ''' Removes only the tree nodes. _cameras_, Dados_Servidores and _ServidorSelecionado keep the
    ''' values from the last load and the last click.
    ''' </summary>
    Sub limpar()
        Me.TreeView_CFTV.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Builds one menu item per entry of _layouts, in list order. Each item holds the layout id in
    ''' Tag and its list position in the Name, and is wired to MenuLayoutClickHandler. _layouts must
    ''' not be Nothing. The array's upper bound is Count - 1, so an empty list gives a zero-length
    ''' array, and three layouts give names ending in 0, 1 and 2.
    ''' </summary>
    Private Function ListaLayouts() As ToolStripMenuItem()
        Dim max As Integer = _layouts.Count - 1
        Dim arr(max) As ToolStripMenuItem
        Dim i As Integer = 0

        For Each _l As Modelos._Cliente_novo._v2_layout In _layouts
            ' Lets the message loop run between items, so the window can keep repainting while a
            ' long list is turned into menu items. Any queued input may also be handled here,
            ' before the array is finished.
            Application.DoEvents()
            arr(i) = New ToolStripMenuItem
            arr(i).Name = "mnu_tortaren_imagens_layout_" & i.ToString
            arr(i).Tag = _l.id
            arr(i).Text = _l.descricao
            AddHandler arr(i).Click, AddressOf MenuLayoutClickHandler
            i += 1
        Next

        Return arr
    End Function

    ''' <summary>
    ''' Only shows the clicked layout's text in a message box. The layout id stored in Tag is not
    ''' read.
    ''' </summary>
    Private Sub MenuLayoutClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pai As ToolStripMenuItem = sender
        MsgBox(_pai.Text)
    End Sub


    ''' <summary>
    ''' Makes one entry per screen in _telas. Each entry carries a ComandoHSL that pairs the
    ''' screen's numero_tela with the given camera's DVR id, id, transport flags, maker, cloud
    ''' fields and ports. The Tag becomes a finished command only on click, in MenuTelaClickHandler.
    ''' Every caller checks _telas for Nothing before calling. An empty _telas gives a zero-length
    ''' array and therefore an empty submenu.
    ''' </summary>
    Private Function ListaTelas(ByVal _camera As Modelos.CameraItem) As ToolStripMenuItem()

        Dim max As Integer = _telas.Count - 1
        Dim arr(max) As ToolStripMenuItem
        Dim i As Integer = 0

        For Each Item As Modelos._v3.imagens_hls_tela In _telas
            Application.DoEvents()

            ' id_layout receives the camera's own id here, because the CameraItem passed in is a
            ' real camera from _AddCamera or one of the device menu builders.
            Dim _c As Modelos.ComandoHSL = New Modelos.ComandoHSL() With {
                .numero_tela = Item.numero_tela,
                .ID_DVR = _camera.id_dvr,
                .id_layout = _camera.id,
                .p2p = _camera.p2p,
                .tcp = _camera.tcp,
                .fabricante = _camera.id_fabricante,
                .IntelbrasCloud = _camera.Cloud_Intelbras,
                .IntelbrasNumeroSerie = _camera.p2p_deviceSerial,
                .intelbrasPortaAleatoria = _camera.Cloud_Intelbras_porta_dinamica,
                .IntelbrasPortaTCP = _camera.porta_dados,
                .IntelbrasPortaRTSP = _camera.porta_rtsp
            }

            arr(i) = New ToolStripMenuItem
            arr(i).Name = "mnu_tortaren_imagens_tela_" & i.ToString
            arr(i).Tag = _c
            arr(i).Text = Item.descricao
            ' Each screen entry shows the same screen icon. The layout variant below sets no
            ' image.
            arr(i).Image = My.Resources.imagens_tela
            AddHandler arr(i).Click, AddressOf MenuTelaClickHandler
            i += 1
        Next

        Return arr

    End Function

    ''' <summary>
    ''' Builds the same entries as ListaTelas, with the same names, but wires them to
    ''' MenuTelaAddCamClickHandler, so a click sends comando add_camera instead of camera. The two
    ''' arrays fill the Abrir and Add submenus of a single TORTAREN Imagem entry.
    ''' </summary>
    Private Function ListaTelasAddCamera(ByVal _camera As Modelos.CameraItem) As ToolStripMenuItem()
        Dim max As Integer = _telas.Count - 1
        Dim arr(max) As ToolStripMenuItem
        Dim i As Integer = 0

        For Each Item As Modelos._v3.imagens_hls_tela In _telas
            Application.DoEvents()

            Dim _c As Modelos.ComandoHSL = New Modelos.ComandoHSL() With {
                .numero_tela = Item.numero_tela,
                .ID_DVR = _camera.id_dvr,
                .id_layout = _camera.id,
                .p2p = _camera.p2p,
                .tcp = _camera.tcp,
                .fabricante = _camera.id_fabricante,
                .IntelbrasCloud = _camera.Cloud_Intelbras,
                .IntelbrasNumeroSerie = _camera.p2p_deviceSerial,
                .intelbrasPortaAleatoria = _camera.Cloud_Intelbras_porta_dinamica,
                .IntelbrasPortaTCP = _camera.porta_dados,
                .IntelbrasPortaRTSP = _camera.porta_rtsp
            }

            arr(i) = New ToolStripMenuItem
            arr(i).Name = "mnu_tortaren_imagens_tela_" & i.ToString
            arr(i).Tag = _c
            arr(i).Text = Item.descricao
            arr(i).Image = My.Resources.imagens_tela
            AddHandler arr(i).Click, AddressOf MenuTelaAddCamClickHandler
            i += 1
        Next

        Return arr

    End Function

    ''' <summary>
    ''' Reads the command that ListaTelas prepared from the sender's Tag and completes it with the
    ''' verb camera and the argument Monitoramento. The receiver of play_tortaren_imagens tells the
    ''' open, add and layout commands apart only by comando.
    ''' </summary>
    Private Sub MenuTelaClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pai As ToolStripMenuItem = sender
        Dim ct As Modelos.ComandoHSL = _pai.Tag
        ct.comando = "camera"
        ct.argumento = "Monitoramento"
        RaiseEvent play_tortaren_imagens(ct)
    End Sub

    ''' <summary>
    ''' Follows the same flow as MenuTelaClickHandler on a command built by ListaTelasAddCamera, but
    ''' with comando add_camera.
    ''' </summary>
    Private Sub MenuTelaAddCamClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pai As ToolStripMenuItem = sender
        Dim ct As Modelos.ComandoHSL = _pai.Tag
        ct.comando = "add_camera"
        ct.argumento = "Monitoramento"
        RaiseEvent play_tortaren_imagens(ct)
    End Sub

    Private Sub mnu_sistema_dvr_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub mnu_tortaren_play_Click(sender As Object, e As EventArgs)

        Dim _pai As ToolStripMenuItem = sender

    End Sub

    ''' <summary>
    ''' Applies the colour theme from My.Settings.tema_cores after the designer has created the
    ''' controls. A value of 0 uses the system control colours, 1 hands the control to
    ''' Tema_layout.AplayThemeControl, and any other value keeps the designer colours.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Select Case My.Settings.tema_cores
            Case 0
                Me.BackColor = SystemColors.Control
                Me.ForeColor = SystemColors.ControlText
            Case 1
                Dim themeww As New Tema_layout()
                themeww.AplayThemeControl(Me)
        End Select

    End Sub

    ''' <summary>
    ''' Builds the child node for one camera. It attaches a context menu, picks an image from
    ''' status, carrega_todas and PTZ, and puts the CameraItem itself in Tag, which lets
    ''' NodeMouseClick play the camera on a left click.
    ''' </summary>
    Function _AddCamera(ByVal _camera As Modelos.CameraItem) As TreeNode
        ' The menu is built inside a task started with Task.Factory.StartNew, and .Result blocks
        ' this thread until the lambda returns the ContextMenuStrip. An exception thrown in the
        ' lambda surfaces here wrapped in an AggregateException, and when called from Carrega it
        ' ends in Carrega's catch.
        Dim _cm As ContextMenuStrip = System.Threading.Tasks.Task.Factory.StartNew(Function()
                                                                                       ' functions with a result 
                                                                                       Dim cm_menu_cam As New ContextMenuStrip
                                                                                       ' Menu images are drawn at 16 by 16 pixels, the same
                                                                                       ' size set on the device menus.
                                                                                       cm_menu_cam.ImageScalingSize = New System.Drawing.Size(16, 16)

                                                                                       ' Non-P2P cameras get Sub Stream and Main Stream
                                                                                       ' pop-up entries, plus Gravações only when tcp is
                                                                                       ' set. P2P cameras take the branch below. The two
                                                                                       ' branches cover both Boolean values, so each camera
                                                                                       ' menu starts with exactly one Abrir [PopUp] entry.
                                                                                       If _camera.p2p = False Then

                                                                                           Dim mnu_tortaren_imagem As New ToolStripMenuItem
                                                                                           mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _camera.id
                                                                                           mnu_tortaren_imagem.Text = "Abrir [PopUp]"
                                                                                           mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

                                                                                           Dim mnu_pop_sub As New ToolStripMenuItem
                                                                                           mnu_pop_sub.Name = "mnu_abre_pop_up_camera_sub" & _camera.id
                                                                                           mnu_pop_sub.ToolTipText = "Inicia a visualização com a qualidade minima!"
                                                                                           mnu_pop_sub.Text = "Sub Stream"
                                                                                           ' All entries of this menu share the same CameraItem
                                                                                           ' as their Tag. Each handler writes qualidade, where
                                                                                           ' it needs to, just before raising its event.
                                                                                           mnu_pop_sub.Tag = _camera
                                                                                           AddHandler mnu_pop_sub.Click, AddressOf mnu_camera_abre_pop_up_sub_Click
                                                                                           mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_sub)

                                                                                           Dim mnu_pop_main As New ToolStripMenuItem
                                                                                           mnu_pop_main.Name = "mnu_abre_pop_up_camera_main" & _camera.id
                                                                                           mnu_pop_main.ToolTipText = "Inicia a visualização com a qualidade máxima, disponível!"
                                                                                           mnu_pop_main.Text = "Main Stream"
                                                                                           mnu_pop_main.Tag = _camera
                                                                                           AddHandler mnu_pop_main.Click, AddressOf mnu_camera_abre_pop_up_main_Click
                                                                                           mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_main)

                                                                                           If _camera.tcp Then
                                                                                               Dim mnu_pop_gravacoes As New ToolStripMenuItem
                                                                                               mnu_pop_gravacoes.Name = "mnu_abre_pop_up_camera_gravacoes" & _camera.id
                                                                                               mnu_pop_gravacoes.ToolTipText = "Busca e consulta gravações no dispositivo!"
                                                                                               mnu_pop_gravacoes.Text = "Gravações"
                                                                                               mnu_pop_gravacoes.Tag = _camera
                                                                                               mnu_pop_gravacoes.Image = My.Resources.imagens_gravacaoes
                                                                                               AddHandler mnu_pop_gravacoes.Click, AddressOf mnu_camera_abre_pop_up_gravacoes_Click
                                                                                               mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_gravacoes)
                                                                                           End If

                                                                                           cm_menu_cam.Items.Add(mnu_tortaren_imagem)

                                                                                       ElseIf _camera.p2p = True Then
                                                                                           Dim mnu_tortaren_imagem As New ToolStripMenuItem
                                                                                           mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _camera.id
                                                                                           mnu_tortaren_imagem.Text = "Abrir [PopUp]"
                                                                                           mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

                                                                                           If _camera.sdk Then
                                                                                               Dim mnu_pop_p2p_sdk As New ToolStripMenuItem
                                                                                               mnu_pop_p2p_sdk.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _camera.id
                                                                                               mnu_pop_p2p_sdk.ToolTipText = "Inicia a visualização da camêra com graficos avançados [analíticos], quando disponíveis!"
                                                                                               mnu_pop_p2p_sdk.Text = "Stream [SDK]"
                                                                                               mnu_pop_p2p_sdk.Tag = _camera
                                                                                               mnu_pop_p2p_sdk.Image = My.Resources.imagens_play
                                                                                               AddHandler mnu_pop_p2p_sdk.Click, AddressOf mnu_camera_abre_pop_up_p2p_sdk_Click
                                                                                               mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk)

                                                                                               Dim mnu_pop_p2p_sdk_rec As New ToolStripMenuItem
                                                                                               mnu_pop_p2p_sdk_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _camera.id
                                                                                               mnu_pop_p2p_sdk_rec.ToolTipText = "Inicia a visualização das gravações Do dispositivo via SDK!"
                                                                                               mnu_pop_p2p_sdk_rec.Text = "Gravãções [SDK]"
                                                                                               mnu_pop_p2p_sdk_rec.Tag = _camera
                                                                                               mnu_pop_p2p_sdk_rec.Image = My.Resources.imagens_play_list
                                                                                               AddHandler mnu_pop_p2p_sdk_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_sdk_Click
                                                                                               mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk_rec)
                                                                                           End If

                                                                                           If _camera.Ezcloud = False Then
                                                                                               Dim mnu_pop_p2p As New ToolStripMenuItem
                                                                                               mnu_pop_p2p.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _camera.id
                                                                                               mnu_pop_p2p.ToolTipText = "Inicia a visualização da camêra e controles PTZ!"
                                                                                               mnu_pop_p2p.Text = "Stream / PTZ [Web]"
                                                                                               mnu_pop_p2p.Tag = _camera
                                                                                               mnu_pop_p2p.Image = My.Resources.imagens_ptz
                                                                                               AddHandler mnu_pop_p2p.Click, AddressOf mnu_camera_abre_pop_up_p2p_Click
                                                                                               mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p)

                                                                                               Dim mnu_pop_p2p_rec As New ToolStripMenuItem
                                                                                               mnu_pop_p2p_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _camera.id
                                                                                               mnu_pop_p2p_rec.ToolTipText = "Inicia a visualização avançada da camêra, gravações e controles PTZ!"
                                                                                               mnu_pop_p2p_rec.Text = "Time Line / Gravãções [Web]"
                                                                                               mnu_pop_p2p_rec.Image = My.Resources.imagens_gravacaoes_replay
                                                                                               mnu_pop_p2p_rec.Tag = _camera
                                                                                               AddHandler mnu_pop_p2p_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_Click
                                                                                               mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_rec)
                                                                                           End If


                                                                                           cm_menu_cam.Items.Add(mnu_tortaren_imagem)
                                                                                       End If

                                                                                       ' TORTAREN submenus need both the flag and a screen
                                                                                       ' list. "Abrir" and "Add" each get one entry per
                                                                                       ' screen in _telas.
                                                                                       If _tortarenImagens = True And Not IsNothing(_telas) Then
                                                                                           Dim mnu_tortaren_imagem As New ToolStripMenuItem
                                                                                           mnu_tortaren_imagem.Image = My.Resources.imagens_abre_todas
                                                                                           mnu_tortaren_imagem.Name = "mnu_tortaren_imagem_" & _camera.id
                                                                                           mnu_tortaren_imagem.Text = "TORTAREN Imagem"

                                                                                           Dim mnu_tortaren_imagem_abrir As New ToolStripMenuItem
                                                                                           mnu_tortaren_imagem_abrir.Name = "mnu_tortaren_imagem_abrir_" & _camera.id
                                                                                           mnu_tortaren_imagem_abrir.Text = "Abrir"
                                                                                           mnu_tortaren_imagem_abrir.Image = My.Resources.imagens_tela_cheia
                                                                                           ' ListaTelas and ListaTelasAddCamera receive the
                                                                                           ' same camera, so Abrir and Add list the same
                                                                                           ' screens in the same order and differ only in the
                                                                                           ' verb sent on click.
                                                                                           mnu_tortaren_imagem_abrir.DropDownItems.AddRange(ListaTelas(_camera))
                                                                                           mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_abrir)

                                                                                           Dim mnu_tortaren_imagem_add As New ToolStripMenuItem
                                                                                           mnu_tortaren_imagem_add.Name = "mnu_tortaren_imagem_add_" & _camera.id
                                                                                           mnu_tortaren_imagem_add.Text = "Add"
                                                                                           mnu_tortaren_imagem_add.Image = My.Resources.imagens_adiciona_2
                                                                                           mnu_tortaren_imagem_add.DropDownItems.AddRange(ListaTelasAddCamera(_camera))
                                                                                           mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_add)

                                                                                           cm_menu_cam.Items.Add(mnu_tortaren_imagem)
                                                                                       End If

                                                                                       ' The PTZ entry depends only on the camera's PTZ
                                                                                       ' flag, not on its access type, so P2P and non-P2P
                                                                                       ' cameras both get it.
                                                                                       If _camera.PTZ Then
                                                                                           Dim mnu_ptz As New ToolStripMenuItem
                                                                                           mnu_ptz.Image = My.Resources.imagens_ptz
                                                                                           mnu_ptz.Name = "mnu_tortaren_imagem_ptz_" & _camera.id
                                                                                           mnu_ptz.ToolTipText = "Inicia os controles PTZ e o menu de opções da câmera!"
                                                                                           mnu_ptz.Text = "Controles/PTZ"
                                                                                           mnu_ptz.Tag = _camera
                                                                                           AddHandler mnu_ptz.Click, AddressOf mnu_camera_abre_controles_ptz_Click
                                                                                           cm_menu_cam.Items.Add(mnu_ptz)
                                                                                       End If

                                                                                       '-------------------------------------------------------------------
                                                                                       Return cm_menu_cam
                                                                                   End Function).Result
        ' The image index defaults to 0 for any status other than 0, 2 and 3. For status 0, the
        ' pair carrega_todas/PTZ picks the index: False/False gives 3, True/False gives 4,
        ' False/True gives 15, and True/True gives 16. Status 2 gives 5 and status 3 gives 6,
        ' whatever the flags. A camera with status 1 therefore shows index 0.
        Dim _image As Integer = 0
        If _camera.status = 0 And _camera.carrega_todas = False And _camera.PTZ = False Then
            _image = 3
        ElseIf _camera.status = 0 And _camera.carrega_todas = True And _camera.PTZ = False Then
            _image = 4
        ElseIf _camera.status = 0 And _camera.carrega_todas = False And _camera.PTZ = True Then
            _image = 15
        ElseIf _camera.status = 0 And _camera.carrega_todas = True And _camera.PTZ = True Then
            _image = 16
        ElseIf _camera.status = 2 Then
            _image = 5
        ElseIf _camera.status = 3 Then
            _image = 6
        End If

        Dim node As New TreeNode
        ' The Name is the camera id with no prefix, unlike the cftv_servidor_ keys of device
        ' roots. A lookup by a root key in Carrega or Update therefore does not land on a camera
        ' node unless an id string happens to equal such a key.
        node.Name = _camera.id
        node.Text = _camera.descricao
        node.Tag = _camera
        node.ImageIndex = _image
        node.SelectedImageIndex = _image
        node.ToolTipText = _camera.descricao
        ' Each menu entry's handler reads the CameraItem from its own Tag, so this menu works
        ' whatever _ServidorSelecionado holds.
        node.ContextMenuStrip = _cm
        Return node
    End Function


    ''' <summary>
    ''' Creates the root for TORTAREN layouts. Every node it makes has the same Name, which is the
    ''' key Carrega uses to append layout children and the key NodeMouseClick uses to skip them, so
    ''' two such roots would share one key. Tag holds the given Integer id, which fails the Imagen
    ''' check in NodeMouseClick, so clicking this root does nothing.
    ''' </summary>
    Function AddTORTARENImagens(ByVal id As Integer, ByVal nome As String, ByVal imagem As Integer, ByVal legenda As String) As TreeNode
        Dim node As New TreeNode
        node.Name = "cftv_servidor_tortaren_imagens"
        node.Text = nome
        node.Tag = id
        node.ImageIndex = imagem
        node.SelectedImageIndex = imagem
        node.ToolTipText = legenda
        Return node
    End Function

    ''' <summary>
    ''' This builds a layout node under the TORTAREN root. cameraList must have at least one entry,
    ''' because First throws otherwise and Carrega then reports the error.
    ''' </summary>
    Function AddLayout(ByVal _layout As Modelos._Cliente_novo._v2_layout) As TreeNode

        Dim cm_menu_cam As New ContextMenuStrip

        ' cameraList.First supplies the P2P flag and the cloud and serial fields, while id, tcp
        ' and fabricante come from the layout itself. Fields not set here, such as id_dvr and the
        ' ports, keep the CameraItem defaults and reach the ComandoHSL that way.
        Dim _ultimo_camera As Modelos._Cliente_novo._v2_layout_camera = _layout.cameraList.First

        Dim _camera_ As New Modelos.CameraItem With {
        .p2p = _ultimo_camera.p2p,
        .id = _layout.id,
        .tcp = _layout.tcp,
        .id_fabricante = _layout.fabricante,
        .Cloud_Intelbras = _ultimo_camera.Cloud_Intelbras, .Cloud_Intelbras_porta_dinamica = _ultimo_camera.Cloud_Intelbras_porta_dinamica, .p2p_deviceSerial = _ultimo_camera.p2p_deviceSerial
    }
        ' Adds one entry per screen in _telas, each raising play_tortaren_imagens with comando
        ' layout. Carrega does not test _telas before reaching this call, so _telas must be set
        ' whenever _layouts is. A Nothing _telas throws here, and Carrega reports it through erro.
        cm_menu_cam.Items.AddRange(ListaTelasLayouts(_camera_))

        Dim node As New TreeNode
        ' The layout node's Name is the layout id with no prefix, and every layout node uses image
        ' index 10.
        node.Name = _layout.id
        node.Text = _layout.descricao
        ' The empty-string Tag is never read, because NodeMouseClick skips children of the
        ' TORTAREN root.
        node.Tag = ""
        node.ImageIndex = 10
        node.SelectedImageIndex = 10
        node.ToolTipText = _layout.descricao
        node.ContextMenuStrip = cm_menu_cam
        Return node
    End Function

    ''' <summary>
    ''' Works like ListaTelas, but the items get a layouts_tela_ name, no image, and
    ''' MenuTelaClickHandlerLayouts as their handler. The CameraItem here was assembled by AddLayout
    ''' with the layout id as its id, so id_layout in each command carries the layout id.
    ''' </summary>
    Private Function ListaTelasLayouts(ByVal _camera As Modelos.CameraItem) As ToolStripMenuItem()
        Dim max As Integer = _telas.Count - 1
        Dim arr(max) As ToolStripMenuItem
        Dim i As Integer = 0

        For Each Item As Modelos._v3.imagens_hls_tela In _telas
            Application.DoEvents()

            Dim _c As Modelos.ComandoHSL = New Modelos.ComandoHSL() With {
                .numero_tela = Item.numero_tela,
                .ID_DVR = _camera.id_dvr,
                .id_layout = _camera.id,
                .p2p = _camera.p2p,
                .tcp = _camera.tcp,
                .fabricante = _camera.id_fabricante,
                .IntelbrasCloud = _camera.Cloud_Intelbras,
                .IntelbrasNumeroSerie = _camera.p2p_deviceSerial,
                .intelbrasPortaAleatoria = _camera.Cloud_Intelbras_porta_dinamica,
                .IntelbrasPortaTCP = _camera.porta_dados,
                .IntelbrasPortaRTSP = _camera.porta_rtsp
            }


            arr(i) = New ToolStripMenuItem
            arr(i).Name = "mnu_tortaren_imagens_layouts_tela_" & i.ToString
            arr(i).Tag = _c
            arr(i).Text = Item.descricao
            AddHandler arr(i).Click, AddressOf MenuTelaClickHandlerLayouts
            i += 1
        Next


        Return arr

    End Function

    ''' <summary>
    ''' Marks the command as layout before raising play_tortaren_imagens. The rest of the ComandoHSL
    ''' is whatever ListaTelasLayouts put into the Tag.
    ''' </summary>
    Private Sub MenuTelaClickHandlerLayouts(ByVal sender As Object, ByVal e As EventArgs)

        Dim _pai As ToolStripMenuItem = sender
        Dim ct As Modelos.ComandoHSL = _pai.Tag
        ct.comando = "layout"
        ct.argumento = "Monitoramento"
        RaiseEvent play_tortaren_imagens(ct)

    End Sub


    ''' <summary>
    ''' At root level, the handler records the device in _ServidorSelecionado for the device menu
    ''' handlers and, on a left click, plays the device's first camera. At deeper levels, a left
    ''' click plays the CameraItem stored in the node's Tag. Any exception, such as a Tag of an
    ''' unexpected type, is reported through erro and not rethrown.
    ''' </summary>
    Private Sub TreeView_CFTV_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_CFTV.NodeMouseClick
        Try


            If e.Node.Level = 0 Then
                ' Roots whose Tag is not an Imagen, such as the TORTAREN root with its Integer
                ' Tag, end the handler here and leave _ServidorSelecionado unchanged.
                If Not TypeOf e.Node.Tag Is Modelos._Cliente_novo.Imagen Then Return
                _ServidorSelecionado = CType(e.Node.Tag, Modelos._Cliente_novo.Imagen)

                ' The Count check keeps First from throwing on a device with no cameras. Right
                ' clicks also pass through the assignment above, so a later click on that root's
                ' quick-access or load-all entry reads this device.
                If e.Button = MouseButtons.Left AndAlso _ServidorSelecionado.cameras.Count > 0 Then

                    ' Only the first camera is opened. A device with no cameras opens nothing.
                    Dim _ItemDb As Modelos._Cliente_novo.Camera = _ServidorSelecionado.cameras.First

                    ' The CameraItem mirrors the one Carrega builds for this camera from the
                    ' device fields and the first camera's fields, with controle_acesso added.
                    ' rtsp_uri takes the camera's RTSP_URL.
                    Dim _si As New Modelos.CameraItem With {
                                    .id = _ItemDb.id,
                                    .id_dvr = _ServidorSelecionado.id,
                                    .id_fabricante = _ServidorSelecionado.fabricante,
                                    .id_cliente = _ServidorSelecionado.id_cliente,
                                    .descricao = _ItemDb.descricao,
                                    .ativa = _ItemDb.ativa,
                                    .channel = _ItemDb.camera_id,
                                    .tcp = _ServidorSelecionado.tcp_acesso,
                                    .host = _ServidorSelecionado.host,
                                    .porta_http = _ServidorSelecionado.porta_http,
                                    .porta_dados = _ServidorSelecionado.porta_dados,
                                    .porta_rtsp = _ServidorSelecionado.porta_rtsp,
                                    .usuario = _ServidorSelecionado.usuario,
                                    .senha = _ServidorSelecionado.senha,
                                    .p2p = _ServidorSelecionado.p2p_acesso,
                                    .p2p_plataforma = _ServidorSelecionado.p2p_id_plataforma,
                                    .Cloud_Intelbras_porta_dinamica = _ServidorSelecionado.Cloud_Intelbras_porta_dinamica,
                                    .Ezcloud = _ServidorSelecionado.Ezcloud_acesso,
                                    .Cloud_Intelbras = _ServidorSelecionado.Cloud_Intelbras,
                                    .sdk = _ServidorSelecionado.p2p_sdk,
                                    .rtsp = _ServidorSelecionado.rtsp_acesso,
                                    .rtsp_uri = _ItemDb.RTSP_URL,
                                    .carrega_todas = _ItemDb.carrega_todas,
                                    .transport_tcp = False,
                                    .audio_enabled = False,
                                    .ffmpeg_codec = "",
                                    .ffmpeg_crf = "",
                                    .p2p_user_id = _ServidorSelecionado.p2p_id_usuario,
                                    .p2p_deviceSerial = _ServidorSelecionado.p2p_deviceSerial,
                                    .p2p_conta_usaurio = _ServidorSelecionado.p2p_conta_usaurio,
                                    .p2p_conta_senha = _ServidorSelecionado.p2p_conta_senha,
                                    .p2p_conta_url_domain = _ServidorSelecionado.p2p_conta_url_domain,
                                    .PTZ = _ItemDb.PTZ,
                                    .qualidade = _ItemDb.qualidade,
                                    .controle_acesso = _ServidorSelecionado.controle_acesso,
                                    .tipo = _ServidorSelecionado.tipo
                                }

                    ' The stored qualidade is overridden, so a click on a root always asks for
                    ' quality 1, the same value the Sub Stream handler uses.
                    _si.qualidade = 1

                    RaiseEvent play(_si)


                End If

                If e.Button = MouseButtons.Right Then

                End If
            ElseIf e.Node.Level > 0 Then

                ' Children of the TORTAREN root are layout nodes with an empty-string Tag. They
                ' are skipped so that the CameraItem read below is never tried on them.
                If e.Node.Parent.Name = "cftv_servidor_tortaren_imagens" Then

                Else

                    ' The IsNot Nothing check skips the Nenhuma câmera cadastrada placeholder,
                    ' whose Tag is never set. Any other child Tag is converted to CameraItem. A
                    ' Tag of another type fails that conversion, and the exception ends in the
                    ' catch below.
                    If e.Button = MouseButtons.Left AndAlso e.Node.Tag IsNot Nothing Then
                        Dim _si As Modelos.CameraItem = e.Node.Tag
                        _si.qualidade = 1
                        RaiseEvent play(_si)
                    End If

                    If e.Button = MouseButtons.Right Then

                    End If

                End If

            End If

        Catch ex As Exception
            ' Click errors carry the label Carrega Dados CFTV, the same label Carrega uses, so
            ' only the message text tells the two sources apart.
            RaiseEvent erro(0, "Carrega Dados CFTV", ex.Message)
        End Try
    End Sub
    Private Sub TreeView_CFTV_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView_CFTV.NodeMouseDoubleClick


        If e.Node.Level > 0 Then

        End If

    End Sub

    ''' <summary>
    ''' The submenu's Tag holds the quick-access layout id set by RenderMenuServidor or
    ''' RenderMenu_IndoorStation. The device comes from _ServidorSelecionado, not from the menu, so
    ''' a click on a root node must have set it before this runs.
    ''' </summary>
    Private Sub mnu_acesso_rapido_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _IDLayout As Integer = CInt(_pi.Tag)
        RaiseEvent play_acesso_rapido(_ServidorSelecionado, _ServidorSelecionado.p2p_acesso, _ServidorSelecionado.p2p_sdk, _ServidorSelecionado.id, _IDLayout)
    End Sub

    ''' <summary>
    ''' Sends the last clicked device with its P2P and SDK flags and its id. Like the quick-access
    ''' handler, it depends on NodeMouseClick having set _ServidorSelecionado.
    ''' </summary>
    Private Sub mnu_carrega_todas_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent play_todas(_ServidorSelecionado, _ServidorSelecionado.p2p_acesso, _ServidorSelecionado.p2p_sdk, _ServidorSelecionado.id)
    End Sub

    ''' <summary>
    ''' Sub Stream and Main Stream share the same CameraItem Tag and the same event. Only the
    ''' qualidade written before the raise, 1 here and 0 in the Main handler, tells them apart.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_sub_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        _cam.qualidade = 1
        RaiseEvent play_popup(_cam.descricao, _cam)
    End Sub

    Private Sub mnu_camera_abre_pop_up_main_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        _cam.qualidade = 0
        RaiseEvent play_popup(_cam.descricao, _cam)
    End Sub

    ''' <summary>
    ''' The Gravações entry exists only for non-P2P devices with TCP access. The recordings pop-up
    ''' also receives quality 1.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_gravacoes_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        _cam.qualidade = 1
        RaiseEvent play_popup_gravacoes(_cam)
    End Sub

    ''' <summary>
    ''' The Name has the form mnumonitoramanual_id_gatewayid, so the split parts are the prefix, the
    ''' device id and the gateway id. For example, mnumonitoramanual_12_34 sends 34. These positions
    ''' hold only while the device id contains no underscore. The Tag Boolean was fixed from
    ''' monitoramento_manual when the menu was built.
    ''' </summary>
    Private Sub mnu_iniciar_monitoramento_device_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim deviceSerial() As String = _pi.Name.Split(New Char() {"_"c})
        RaiseEvent iniciar_monitoramento_device(sender, e, _pi.ToolTipText, deviceSerial(2), _pi.Tag)
    End Sub

    ''' <summary>
    ''' The Name has the form mnumonitoramanual_id_user_serial. Parts 2 and 3 go out as the P2P user
    ''' id and the device serial, so mnumonitoramanual_5_u1_S9 sends u1 and S9. An underscore inside
    ''' any of the three values moves the parts.
    ''' </summary>
    Private Sub mnu_iniciar_monitoramento_device_p2p_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim deviceSerial() As String = _pi.Name.Split(New Char() {"_"c})
        RaiseEvent iniciar_monitoramento_p2p_device(sender, e, _pi.ToolTipText, deviceSerial(2), deviceSerial(3), _pi.Tag)
    End Sub

    ''' <summary>
    ''' This handles the web stream/PTZ entry, which is present only when Ezcloud is clear. The
    ''' camera goes out with whatever qualidade it currently holds.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_p2p_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        RaiseEvent play_popup_p2p(_cam.descricao, _cam)
    End Sub

    ''' <summary>
    ''' Only the Stream [SDK] entry calls this. It routes on the camera's Ezcloud flag: a clear flag
    ''' raises play_popup_p2p_sdk and a set flag raises play_popup_ezcloud. The two branches cover
    ''' both Boolean values, so exactly one event fires per click.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_p2p_sdk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag

        If _cam.Ezcloud = False Then
            RaiseEvent play_popup_p2p_sdk(_cam.descricao, _cam)
        ElseIf _cam.Ezcloud = True Then
            RaiseEvent play_popup_ezcloud(_cam.descricao, _cam)
        End If

    End Sub

    ''' <summary>
    ''' This handles the timeline entry, which is built next to the web stream entry under the same
    ''' Ezcloud condition.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_p2p_rec_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        RaiseEvent play_popup_p2p_rec(_cam.descricao, _cam)
    End Sub

    ''' <summary>
    ''' This handles the SDK recordings entry, which is built only when the camera's sdk flag (the
    ''' device's p2p_sdk) is set.
    ''' </summary>
    Private Sub mnu_camera_abre_pop_up_p2p_rec_sdk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        RaiseEvent play_popup_p2p_rec_sdk(_cam.descricao, _cam)
    End Sub

    Private Sub mnu_camera_abre_controles_ptz_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _pi As ToolStripMenuItem = sender
        Dim _cam As Modelos.CameraItem = _pi.Tag
        RaiseEvent Open_controles_ptz(_cam.descricao, _cam)
    End Sub

    'CARREGA VISÃO GERAL E DADOS BÁSICOS

    Async Function Carrega(ByVal CFTV As List(Of Modelos._Cliente_novo.Imagen)) As Task(Of Boolean)

        ' This rebuilds the whole tree from CFTV. Set _tortarenImagens, _telas, _layouts and
        ' _mostrar_aba_dispositivos_imagens before calling, because every menu is built during the
        ' load.
        Try

            ' The loader panel stands in for the tree while it is rebuilt. The Finally block
            ' restores both visibilities whether the load succeeds or fails.
            Panel_loader.Visible = True
            TreeView_CFTV.Visible = False
            ' The designer's camera menu entry follows the TORTAREN flag as it stands at load
            ' time.
            mnu_camera_tortaren_play.Enabled = _tortarenImagens

            ' _cams collects a CameraItem for every camera of every device, including tipos whose
            ' cameras get no tree node. It becomes _cameras_ only when the load completes.
            Dim _cams As New List(Of Modelos.CameraItem)

            ' Nodes are cleared first, so a load that fails part way leaves a tree holding only
            ' the devices added before the failure.
            TreeView_CFTV.Nodes.Clear()
            TreeView_CFTV.BeginUpdate()

            ' None of the awaited builders contains an Await, so each returns an already completed
            ' task and this loop runs straight through on the calling thread.
            For Each itemDb As Modelos._Cliente_novo.Imagen In CFTV

                Dim status As Integer = 0
                Dim monitoramento As Boolean = False

                ' Tipos 0 to 3 take their image from the connection state, while other tipos use
                ' images chosen by their builders. If exactly one of the three access flags is
                ' set, status_conexao 0, 1 and 2 map to indices 7, 8 and 9, and any other value
                ' leaves 0. Any other flag combination uses status_conexao itself as the index. So
                ' gateway alone with status_conexao 1 gives 8, and no flag with status_conexao 2
                ' gives 2.
                If itemDb.tipo = 0 Or itemDb.tipo = 1 Or itemDb.tipo = 2 Or itemDb.tipo = 3 Then


                    If itemDb.gateway_acesso = True And itemDb.p2p_acesso = False And itemDb.Cloud_Intelbras = False Then
                        'GATEWAY
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                        ' Gateway devices offer monitoring only when monitoramento is set and
                        ' status_monitoramento is 0. P2P devices need only monitoramento. The
                        ' cloud and fallback branches never offer it. The result drives the
                        ' monitoring entry in RenderMenuServidor and, for P2P devices, the tooltip
                        ' suffix in AddServidor.
                        If itemDb.monitoramento = True And itemDb.status_monitoramento = 0 Then
                            monitoramento = True
                        End If

                    ElseIf itemDb.gateway_acesso = False And itemDb.p2p_acesso = True And itemDb.Cloud_Intelbras = False Then
                        'P2P
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                        If itemDb.monitoramento = True Then
                            monitoramento = True
                        End If
                    ElseIf itemDb.gateway_acesso = False And itemDb.p2p_acesso = False And itemDb.Cloud_Intelbras = True Then
                        'CLOUD INTELBRAS
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                    Else
                        'GATEWAY NA NUVEM
                        status = itemDb.status_conexao
                    End If

                    ' The root carries the cftv_servidor_ key that the camera step below uses to
                    ' hang child nodes under it.
                    TreeView_CFTV.Nodes.AddRange({Await AddServidor(itemDb, status, monitoramento)})

                ElseIf itemDb.tipo = 4 Then

                    status = 13
                    ' Tipos 4, 5, 6 and 9 share Add_Servidor_CameraIP, tipos 7 and 8 share
                    ' Add_Servidor_Facial, and tipo 10 uses AddIndoorStation. A tipo outside 0 to
                    ' 10 gets no root node, but its cameras still enter _cams.
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_CameraIP(itemDb)})

                ElseIf itemDb.tipo = 5 Then

                    status = 17
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_CameraIP(itemDb)})

                ElseIf itemDb.tipo = 6 Then

                    status = 19
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_CameraIP(itemDb)})

                ElseIf itemDb.tipo = 7 Then

                    status = 21
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_Facial(itemDb)})

                ElseIf itemDb.tipo = 8 Then

                    status = 20
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_Facial(itemDb)})

                ElseIf itemDb.tipo = 9 Then

                    status = 18
                    TreeView_CFTV.Nodes.AddRange({Await Add_Servidor_CameraIP(itemDb)})

                ElseIf itemDb.tipo = 10 Then

                    status = 22
                    TreeView_CFTV.Nodes.AddRange({Await AddIndoorStation(itemDb)})

                End If

                ' Not binds more loosely than =, so this reads as Not (Count = 0) and the branch
                ' runs for any non-empty camera list, whatever the tipo.
                If Not itemDb.cameras.Count = 0 Then
                    For Each d As Modelos._Cliente_novo.Camera In itemDb.cameras
                        Dim uri As String = d.RTSP_URL
                        If My.Settings.cftv_masaico = 0 And itemDb.p2p_sdk = True Then uri = d.camera_id
                        ' Each CameraItem merges device-level connection data (host, ports,
                        ' credentials, access flags and P2P account) with the camera's own id,
                        ' channel, RTSP URL, PTZ flag and quality. Transport, audio and ffmpeg
                        ' settings start fixed at False, False and empty strings.
                        Dim _ca As New Modelos.CameraItem With {
                        .id = d.id,
                        .id_dvr = itemDb.id,
                        .id_fabricante = itemDb.fabricante,
                        .id_cliente = itemDb.id_cliente,
                        .descricao = d.descricao,
                        .ativa = d.ativa,
                        .channel = d.camera_id,
                        .tcp = itemDb.tcp_acesso,
                        .host = itemDb.host,
                        .porta_http = itemDb.porta_http,
                        .porta_dados = itemDb.porta_dados,
                        .porta_rtsp = itemDb.porta_rtsp,
                        .usuario = itemDb.usuario,
                        .senha = itemDb.senha,
                        .p2p = itemDb.p2p_acesso,
                        .p2p_plataforma = itemDb.p2p_id_plataforma,
                        .Cloud_Intelbras_porta_dinamica = itemDb.Cloud_Intelbras_porta_dinamica,
                        .Ezcloud = itemDb.Ezcloud_acesso,
                        .Cloud_Intelbras = itemDb.Cloud_Intelbras,
                        .sdk = itemDb.p2p_sdk,
                        .rtsp = itemDb.rtsp_acesso,
                        .rtsp_uri = d.RTSP_URL,
                        .carrega_todas = d.carrega_todas,
                        .transport_tcp = False,
                        .audio_enabled = False,
                        .ffmpeg_codec = "",
                        .ffmpeg_crf = "",
                        .p2p_user_id = itemDb.p2p_id_usuario,
                        .p2p_deviceSerial = itemDb.p2p_deviceSerial,
                        .p2p_conta_usaurio = itemDb.p2p_conta_usaurio,
                        .p2p_conta_senha = itemDb.p2p_conta_senha,
                        .p2p_conta_url_domain = itemDb.p2p_conta_url_domain,
                        .PTZ = d.PTZ,
                        .qualidade = d.qualidade,
                        .tipo = itemDb.tipo
                    }

                        ' Only tipos 0 to 3 and 10 show cameras as child nodes. For the other
                        ' tipos, a camera exists only in _cams and in its root's menu. Nodes.Item
                        ' returns the first root with the key, so two devices with the same id
                        ' would both hang their cameras under the first.
                        If itemDb.tipo = 0 Or itemDb.tipo = 1 Or itemDb.tipo = 2 Or itemDb.tipo = 3 Or itemDb.tipo = 10 Then
                            TreeView_CFTV.Nodes.Item("cftv_servidor_" & itemDb.id).Nodes.Add(_AddCamera(_ca))
                        End If
                        _cams.Add(_ca)

                        ' Expand is called once per camera, which simply leaves the node expanded.
                        ' The ContainsKey check keeps a tipo without a root node from reaching
                        ' Expand on Nothing.
                        If _mostrar_aba_dispositivos_imagens = True AndAlso TreeView_CFTV.Nodes.ContainsKey("cftv_servidor_" & itemDb.id) Then
                            TreeView_CFTV.Nodes.Item("cftv_servidor_" & itemDb.id).Expand()
                        End If
                    Next
                Else
                    'CASO SERVIDOR NÂO TENHA NENHUMA CAMÊRA CONFIGURADA
                    Dim _nodeCameraVazia As New TreeNode
                    ' The placeholder gets no Tag, which is what makes NodeMouseClick ignore it.
                    ' It goes under any device that has a root node, including the single-camera
                    ' tipos.
                    _nodeCameraVazia.Name = "cftv_servidor_nenhuma_camera"
                    _nodeCameraVazia.Text = "Nenhuma câmera cadastrada!"
                    _nodeCameraVazia.ImageIndex = 12
                    _nodeCameraVazia.SelectedImageIndex = 12
                    _nodeCameraVazia.ToolTipText = "Nenhuma câmera cadastrada!"
                    If TreeView_CFTV.Nodes.ContainsKey("cftv_servidor_" & itemDb.id) Then TreeView_CFTV.Nodes.Item("cftv_servidor_" & itemDb.id).Nodes.Add(_nodeCameraVazia)

                    If _mostrar_aba_dispositivos_imagens = True AndAlso TreeView_CFTV.Nodes.ContainsKey("cftv_servidor_" & itemDb.id) Then
                        TreeView_CFTV.Nodes.Item("cftv_servidor_" & itemDb.id).Expand()
                    End If
                End If

            Next

            ' The layout root is added after all device roots, so it ends up as the last top-level
            ' node. It needs both the flag and a non-Nothing _layouts, and an empty _layouts still
            ' adds the root with no children.
            If _tortarenImagens = True And Not IsNothing(_layouts) Then

                ' This fixed root for TORTAREN layouts has Tag 9999 and image 1
                ' (cftv_servidor_1.png). Its Name is the key used below and in NodeMouseClick.
                TreeView_CFTV.Nodes.Add(AddTORTARENImagens(9999, "TORTAREN Imagens", 1, "Layouts Do monitoramento de imagens!"))

                For Each _l As Modelos._Cliente_novo._v2_layout In _layouts
                    Application.DoEvents()
                    ' Nodes.Item returns the first root node with this name, so only one TORTAREN
                    ' root is expected.
                    TreeView_CFTV.Nodes.Item("cftv_servidor_tortaren_imagens").Nodes.Add(AddLayout(_l))

                    If _mostrar_aba_dispositivos_imagens = True Then
                        TreeView_CFTV.Nodes.Item("cftv_servidor_tortaren_imagens").Expand()
                    End If
                Next
            End If

            ' EndUpdate has to balance BeginUpdate on both paths, which is why the catch calls it
            ' as well. The Finally only handles visibility.
            TreeView_CFTV.EndUpdate()
            ' Results are published only after the tree is complete. _cameras_ takes the new list,
            ' Dados_Servidores takes the input list, and then CFTV_pronto fires with the same list
            ' as _cameras_.
            _cameras_ = _cams
            Dados_Servidores = CFTV

            RaiseEvent CFTV_pronto(_cams)

            Return True

        Catch ex As Exception
            ' After an error, the earlier _cameras_ and Dados_Servidores stay in place and
            ' CFTV_pronto is not raised. The caller learns of the failure only from erro and the
            ' False result.
            TreeView_CFTV.EndUpdate()
            RaiseEvent erro(0, "Carrega Dados CFTV", ex.Message)

            Return False

        Finally


            TreeView_CFTV.Visible = True
            Panel_loader.Visible = False

        End Try
    End Function

    ''' <summary>
    ''' Refreshes existing device roots in place. It finds each root by its cftv_servidor_ key,
    ''' rebuilds the context menu with the builder Carrega used for that tipo, and for tipos 0 to 3
    ''' resets the image from the connection state. Camera child nodes, tooltips and Tags are left
    ''' as they were, so a root's Tag still holds the Imagen from the last Carrega and
    ''' _ServidorSelecionado keeps getting that record.
    ''' </summary>
    Async Function Update(ByVal CFTV As List(Of Modelos._Cliente_novo.Imagen)) As Task(Of Boolean)

        Try

            TreeView_CFTV.BeginUpdate()

            For Each itemDb As Modelos._Cliente_novo.Imagen In CFTV

                ' Find searches every level. First throws when no node has the key, so a device
                ' absent from the last Carrega stops the rest of the list and Update returns False
                ' through erro. Devices handled before it keep their new menus.
                Dim _Nodes As TreeNode = TreeView_CFTV.Nodes.Find("cftv_servidor_" & itemDb.id, True).First
                ' The current menu is kept so it can be disposed once its replacement is attached.
                Dim _menuAnterior As ContextMenuStrip = _Nodes.ContextMenuStrip

                If itemDb.tipo = 0 Or itemDb.tipo = 1 Or itemDb.tipo = 2 Or itemDb.tipo = 3 Then

                    Dim status As Integer = 0
                    Dim monitoramento As Boolean = False

                    ' These are the same status and monitoring rules as in Carrega. Both copies
                    ' must change together, or a refresh would show a different image or
                    ' monitoring entry than the first load.
                    If itemDb.gateway_acesso = True And itemDb.p2p_acesso = False And itemDb.Cloud_Intelbras = False Then
                        'GATEWAY
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                        If itemDb.monitoramento = True And itemDb.status_monitoramento = 0 Then
                            monitoramento = True
                        End If

                    ElseIf itemDb.gateway_acesso = False And itemDb.p2p_acesso = True And itemDb.Cloud_Intelbras = False Then
                        'P2P
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                        If itemDb.monitoramento = True Then
                            monitoramento = True
                        End If
                    ElseIf itemDb.gateway_acesso = False And itemDb.p2p_acesso = False And itemDb.Cloud_Intelbras = True Then
                        'CLOUD INTELBRAS
                        If itemDb.status_conexao = 0 Then
                            status = 7 'LAYOUT_CFTV_SERVIDOR_DESCONECTADO
                        ElseIf itemDb.status_conexao = 1 Then
                            status = 8 'LAYOUT_CFTV_SERVIDOR_CONECTANDO
                        ElseIf itemDb.status_conexao = 2 Then
                            status = 9 'LAYOUT_CFTV_SERVIDOR_ERRO
                        End If
                    Else
                        'GATEWAY NA NUVEM
                        status = itemDb.status_conexao
                    End If

                    ' The menu is replaced first and then the image. Only tipos 0 to 3 get a new
                    ' image index, while other tipos keep the image chosen at load time.
                    _Nodes.ContextMenuStrip = Await RenderMenuServidor(itemDb, monitoramento)
                    _Nodes.ImageIndex = status
                    _Nodes.SelectedImageIndex = status

                ElseIf itemDb.tipo = 4 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_CameraIP(itemDb)
                ElseIf itemDb.tipo = 5 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_CameraIP(itemDb)
                ElseIf itemDb.tipo = 6 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_CameraIP(itemDb)
                ElseIf itemDb.tipo = 7 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_Facial(itemDb)
                ElseIf itemDb.tipo = 8 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_Facial(itemDb)
                ElseIf itemDb.tipo = 9 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_CameraIP(itemDb)
                ElseIf itemDb.tipo = 10 Then

                    _Nodes.ContextMenuStrip = Await RenderMenu_IndoorStation(itemDb)
                End If
                ' Disposes the menu the node used before, but only when one existed and it differs
                ' from the menu now attached. A device whose tipo now matches none of the branches
                ' keeps its old menu, and that menu is not disposed.
                If _menuAnterior IsNot Nothing AndAlso _menuAnterior IsNot _Nodes.ContextMenuStrip Then _menuAnterior.Dispose()

            Next


            TreeView_CFTV.EndUpdate()


            Return True

        Catch ex As Exception
            ' The exception skipped the EndUpdate above, so it is repeated here; a BeginUpdate
            ' left unbalanced keeps the tree from redrawing.
            TreeView_CFTV.EndUpdate()
            RaiseEvent erro(0, "Update Dados CFTV", ex.Message)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Builds the root menu for tipos 0 to 3 from two independent parts. Mosaic entries are added
    ''' when My.Settings.cftv_masaico equals True, and a monitoring entry, chosen by the device's
    ''' P2P flag, is added when _monitoramento is True. With both off, the strip is empty.
    ''' AddServidor and Update both await it, and it completes synchronously.
    ''' </summary>
    Private Async Function RenderMenuServidor(ByVal _servidor As Modelos._Cliente_novo.Imagen, ByVal _monitoramento As Boolean) As Task(Of ContextMenuStrip)

        Dim _cm_menu_servidor As New ContextMenuStrip
        _cm_menu_servidor.ImageScalingSize = New System.Drawing.Size(16, 16)

        If My.Settings.cftv_masaico = True Then

            ' Count is used directly as the condition, so any non-zero count counts as True. An
            ' empty layouts list skips Acesso Rápido, while Carrega Todas is still added below.
            If _servidor.layouts.Count Then

                Dim mnu_dvr_carrega_layout_cams As New ToolStripMenuItem
                mnu_dvr_carrega_layout_cams.Name = "mnucarregaRapidocameras_" & _servidor.id
                mnu_dvr_carrega_layout_cams.Text = "Acesso Rápido"
                mnu_dvr_carrega_layout_cams.ToolTipText = "Carrega todas As camêras configuradas para acesso rápido no mosaico..."
                mnu_dvr_carrega_layout_cams.Image = My.Resources.imagens_adiciona

                ' Adds one submenu per quick-access layout, with its id in Tag for
                ' mnu_acesso_rapido_Click. The device is not stored in the item and comes from
                ' _ServidorSelecionado at click time.
                For Each _item As Modelos._Cliente_novo._cftv_layout_cameras In _servidor.layouts
                    Dim submnu_dvr_carrega_layout_cams As New ToolStripMenuItem
                    submnu_dvr_carrega_layout_cams.Name = "mnucarregaRapidocamerasLayout_" & _item.id
                    submnu_dvr_carrega_layout_cams.Text = _item.descricao
                    submnu_dvr_carrega_layout_cams.Tag = _item.id
                    submnu_dvr_carrega_layout_cams.ToolTipText = "Carrega o Layout " & _item.descricao & " no mosaico da estação!"
                    AddHandler submnu_dvr_carrega_layout_cams.Click, AddressOf mnu_acesso_rapido_Click
                    mnu_dvr_carrega_layout_cams.DropDownItems.Add(submnu_dvr_carrega_layout_cams)
                Next

                _cm_menu_servidor.Items.Add(mnu_dvr_carrega_layout_cams)
            End If

            Dim mnu_dvr_carrega_todas_as_cams As New ToolStripMenuItem
            mnu_dvr_carrega_todas_as_cams.Name = "mnucarregatodascameras_" & _servidor.id
            mnu_dvr_carrega_todas_as_cams.Text = "Carrega Todas"
            mnu_dvr_carrega_todas_as_cams.ToolTipText = "Carrega todas As camêras no mosaico da estação,(máximo 16)..."
            mnu_dvr_carrega_todas_as_cams.Image = My.Resources.imagens_abre_todas
            AddHandler mnu_dvr_carrega_todas_as_cams.Click, AddressOf mnu_carrega_todas_Click
            _cm_menu_servidor.Items.Add(mnu_dvr_carrega_todas_as_cams)

        End If

        ' The gateway and P2P monitoring entries differ in the Name layout that their click
        ' handlers split, and in the event they raise. In both, the Tag is the opposite of
        ' monitoramento_manual: a device already in manual monitoring offers stop (False), and
        ' otherwise start (True).
        If _servidor.p2p_acesso = False And _monitoramento = True Then
            'Monitoramento Gateway
            Dim mnu_iniciar_monitoramento_device As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device.Name = "mnumonitoramanual_" & _servidor.id & "_" & _servidor.gateway_id

            If _servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device.Text = "Parar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = False
                mnu_iniciar_monitoramento_device.ToolTipText = "Interrompe o recedimento de eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device.Text = "Iniciar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = True
                mnu_iniciar_monitoramento_device.ToolTipText = "Inicia o recebimento dos eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_on
            End If

            ' The tooltip chosen in the branch above is replaced by the device description, which
            ' mnu_iniciar_monitoramento_device_Click forwards as descricao.
            mnu_iniciar_monitoramento_device.ToolTipText = _servidor.descricao
            AddHandler mnu_iniciar_monitoramento_device.Click, AddressOf mnu_iniciar_monitoramento_device_Click
            _cm_menu_servidor.Items.Add(mnu_iniciar_monitoramento_device)

        ElseIf _servidor.p2p_acesso = True And _monitoramento = True Then
            'Monitoramento P2P

            Dim mnu_iniciar_monitoramento_device_p2p As New ToolStripMenuItem
            ' This Name puts the user id and then the serial after the device id, the order that
            ' mnu_iniciar_monitoramento_device_p2p_Click relies on when it splits.
            mnu_iniciar_monitoramento_device_p2p.Name = "mnumonitoramanual_" & _servidor.id & "_" & _servidor.p2p_id_usuario & "_" & _servidor.p2p_deviceSerial

            If _servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device_p2p.Text = "Desarmar (Parar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = False
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Desativa/Desarma o modo Defence, parando o envio dos eventos."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device_p2p.Text = "Armar (Iniciar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = True
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Ativa/Arma o modo Defence no dispositivo de imagens, enviando os eventos para o monitoramento."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_on
            End If

            AddHandler mnu_iniciar_monitoramento_device_p2p.Click, AddressOf mnu_iniciar_monitoramento_device_p2p_Click
            _cm_menu_servidor.Items.Add(mnu_iniciar_monitoramento_device_p2p)

        End If

        Return _cm_menu_servidor

    End Function

    ''' <summary>
    ''' Creates a root node for tipos 0 to 3 keyed cftv_servidor_ plus the device id. Tag holds the
    ''' device for NodeMouseClick, the image index is the one passed in, and the tooltip starts from
    ''' the maker and model descriptions. The tooltip gains a monitoring-mode suffix only for P2P
    ''' devices that are offered monitoring.
    ''' </summary>
    Private Async Function AddServidor(ByVal _servidor As Modelos._Cliente_novo.Imagen, ByVal imagem As Integer, ByVal _monitoramento As Boolean) As Task(Of TreeNode)

        Dim _legenda As String = _servidor.fabricante_descricao & " - " & _servidor.modelo_descricao
        If _servidor.p2p_acesso = True And _monitoramento = True Then
            ' status_monitoramento values 0 to 4 each add one bracketed mode text, and other
            ' values add nothing. For example, maker A, model B and mode 2 give the tooltip A - B
            ' [Monitoramento associado ao alarme].
            If _servidor.status_monitoramento = 0 Then
                _legenda &= " [Monitoramento não configurado]"
            ElseIf _servidor.status_monitoramento = 1 Then
                _legenda &= " [Monitorar sempre]"
            ElseIf _servidor.status_monitoramento = 2 Then
                _legenda &= " [Monitoramento associado ao alarme]"
            ElseIf _servidor.status_monitoramento = 3 Then
                _legenda &= " [Monitoramento por horario]"
            ElseIf _servidor.status_monitoramento = 4 Then
                _legenda &= " [Monitoramento por agenda]"
            End If
        End If


        Dim node As New TreeNode
        node.Name = "cftv_servidor_" & _servidor.id
        node.Text = _servidor.descricao
        node.Tag = _servidor
        node.ImageIndex = imagem
        node.SelectedImageIndex = imagem
        node.ToolTipText = _legenda

        ' The menu is attached last. Update later replaces it by calling RenderMenuServidor again
        ' with a freshly computed monitoring flag.
        node.ContextMenuStrip = Await RenderMenuServidor(_servidor, _monitoramento)

        Return node

    End Function
    ''' <summary>
    ''' This menu is for single-camera devices and is built from the first camera only. A device
    ''' with no cameras gets a default CameraItem.
    ''' </summary>
    Private Async Function RenderMenu_CameraIP(ByVal Servidor As Modelos._Cliente_novo.Imagen) As Task(Of ContextMenuStrip)

        Dim _cm_menu As New ContextMenuStrip
        _cm_menu.ImageScalingSize = New System.Drawing.Size(16, 16)

        ' _cam_ starts as a default CameraItem and is replaced only when the device has a camera.
        ' The menus of a device with no cameras therefore carry that default in their Tags, and
        ' its id in their Names.
        Dim _cam_ As New Modelos.CameraItem

        If Servidor.cameras.Count > 0 Then
            Dim _ItemDb As Modelos._Cliente_novo.Camera = Servidor.cameras.First

            ' This copy sets neither tipo nor controle_acesso, so the handlers of these entries
            ' receive the CameraItem defaults for both, unlike the item NodeMouseClick builds.
            _cam_ = New Modelos.CameraItem With {
                                        .id = _ItemDb.id,
                                        .id_dvr = Servidor.id,
                                        .id_fabricante = Servidor.fabricante,
                                        .id_cliente = Servidor.id_cliente,
                                        .descricao = _ItemDb.descricao,
                                        .ativa = _ItemDb.ativa,
                                        .channel = _ItemDb.camera_id,
                                        .tcp = Servidor.tcp_acesso,
                                        .host = Servidor.host,
                                        .porta_http = Servidor.porta_http,
                                        .porta_dados = Servidor.porta_dados,
                                        .porta_rtsp = Servidor.porta_rtsp,
                                        .usuario = Servidor.usuario,
                                        .senha = Servidor.senha,
                                        .p2p = Servidor.p2p_acesso,
                                        .p2p_plataforma = Servidor.p2p_id_plataforma,
                                        .Cloud_Intelbras_porta_dinamica = Servidor.Cloud_Intelbras_porta_dinamica,
                                        .Ezcloud = Servidor.Ezcloud_acesso,
                                        .Cloud_Intelbras = Servidor.Cloud_Intelbras,
                                        .sdk = Servidor.p2p_sdk,
                                        .rtsp = Servidor.rtsp_acesso,
                                        .rtsp_uri = _ItemDb.RTSP_URL,
                                        .carrega_todas = _ItemDb.carrega_todas,
                                        .transport_tcp = False,
                                        .audio_enabled = False,
                                        .ffmpeg_codec = "",
                                        .ffmpeg_crf = "",
                                        .p2p_user_id = Servidor.p2p_id_usuario,
                                        .p2p_deviceSerial = Servidor.p2p_deviceSerial,
                                        .p2p_conta_usaurio = Servidor.p2p_conta_usaurio,
                                        .p2p_conta_senha = Servidor.p2p_conta_senha,
                                        .p2p_conta_url_domain = Servidor.p2p_conta_url_domain,
                                        .PTZ = _ItemDb.PTZ,
                                        .qualidade = _ItemDb.qualidade
                                    }
        End If

        ' The access branches test the device's own flags, while _AddCamera tests the copies
        ' inside the CameraItem. When a camera is present, both hold the same values.
        If Servidor.p2p_acesso = False Then

            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _cam_.id
            mnu_tortaren_imagem.Text = "Abrir [PopUp]"
            mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

            Dim mnu_pop_sub As New ToolStripMenuItem
            mnu_pop_sub.Name = "mnu_abre_pop_up_camera_sub" & _cam_.id
            mnu_pop_sub.ToolTipText = "Inicia a visualização com a qualidade minima!"
            mnu_pop_sub.Text = "Sub Stream"
            mnu_pop_sub.Tag = _cam_
            AddHandler mnu_pop_sub.Click, AddressOf mnu_camera_abre_pop_up_sub_Click
            mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_sub)

            Dim mnu_pop_main As New ToolStripMenuItem
            mnu_pop_main.Name = "mnu_abre_pop_up_camera_main" & _cam_.id
            mnu_pop_main.ToolTipText = "Inicia a visualização com a qualidade máxima, disponível!"
            mnu_pop_main.Text = "Main Stream"
            mnu_pop_main.Tag = _cam_
            AddHandler mnu_pop_main.Click, AddressOf mnu_camera_abre_pop_up_main_Click
            mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_main)

            If Servidor.tcp_acesso = True Then
                Dim mnu_pop_gravacoes As New ToolStripMenuItem
                mnu_pop_gravacoes.Name = "mnu_abre_pop_up_camera_gravacoes" & _cam_.id
                mnu_pop_gravacoes.ToolTipText = "Busca e consulta gravações no dispositivo!"
                mnu_pop_gravacoes.Text = "Gravações"
                mnu_pop_gravacoes.Tag = _cam_
                mnu_pop_gravacoes.Image = My.Resources.imagens_gravacaoes
                AddHandler mnu_pop_gravacoes.Click, AddressOf mnu_camera_abre_pop_up_gravacoes_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_gravacoes)
            End If
            _cm_menu.Items.Add(mnu_tortaren_imagem)

        ElseIf Servidor.p2p_acesso = True Then

            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _cam_.id
            mnu_tortaren_imagem.Text = "Abrir [PopUp]"
            mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

            If Servidor.p2p_sdk = True Then
                Dim mnu_pop_p2p_sdk As New ToolStripMenuItem
                mnu_pop_p2p_sdk.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_sdk.ToolTipText = "Inicia a visualização da camêra com graficos avançados [analíticos], quando disponíveis!"
                mnu_pop_p2p_sdk.Text = "Stream [SDK]"
                mnu_pop_p2p_sdk.Tag = _cam_
                mnu_pop_p2p_sdk.Image = My.Resources.imagens_play
                AddHandler mnu_pop_p2p_sdk.Click, AddressOf mnu_camera_abre_pop_up_p2p_sdk_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk)

                Dim mnu_pop_p2p_sdk_rec As New ToolStripMenuItem
                mnu_pop_p2p_sdk_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_sdk_rec.ToolTipText = "Inicia a visualização das gravações Do dispositivo via SDK!"
                mnu_pop_p2p_sdk_rec.Text = "Gravãções [SDK]"
                mnu_pop_p2p_sdk_rec.Tag = _cam_
                mnu_pop_p2p_sdk_rec.Image = My.Resources.imagens_play_list
                AddHandler mnu_pop_p2p_sdk_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_sdk_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk_rec)
            End If

            If Servidor.Ezcloud_acesso = False Then
                Dim mnu_pop_p2p As New ToolStripMenuItem
                mnu_pop_p2p.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p.ToolTipText = "Inicia a visualização da camêra e controles PTZ!"
                mnu_pop_p2p.Text = "Stream / PTZ [Web]"
                mnu_pop_p2p.Tag = _cam_
                mnu_pop_p2p.Image = My.Resources.imagens_ptz
                AddHandler mnu_pop_p2p.Click, AddressOf mnu_camera_abre_pop_up_p2p_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p)

                Dim mnu_pop_p2p_rec As New ToolStripMenuItem
                mnu_pop_p2p_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_rec.ToolTipText = "Inicia a visualização avançada da camêra, gravações e controles PTZ!"
                mnu_pop_p2p_rec.Text = "Time Line / Gravãções [Web]"
                mnu_pop_p2p_rec.Image = My.Resources.imagens_gravacaoes_replay
                mnu_pop_p2p_rec.Tag = _cam_
                AddHandler mnu_pop_p2p_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_rec)
            End If


            _cm_menu.Items.Add(mnu_tortaren_imagem)
        End If

        ' Adds the same TORTAREN submenus as _AddCamera, built from _cam_. For a device with no
        ' cameras, the screen commands carry default camera fields.
        If _tortarenImagens = True And Not IsNothing(_telas) Then
            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Image = My.Resources.imagens_abre_todas
            mnu_tortaren_imagem.Name = "mnu_tortaren_imagem_" & _cam_.id
            mnu_tortaren_imagem.Text = "TORTAREN Imagem"

            Dim mnu_tortaren_imagem_abrir As New ToolStripMenuItem
            mnu_tortaren_imagem_abrir.Name = "mnu_tortaren_imagem_abrir_" & _cam_.id
            mnu_tortaren_imagem_abrir.Text = "Abrir"
            mnu_tortaren_imagem_abrir.Image = My.Resources.imagens_tela_cheia
            mnu_tortaren_imagem_abrir.DropDownItems.AddRange(ListaTelas(_cam_))

            Dim mnu_tortaren_imagem_add As New ToolStripMenuItem
            mnu_tortaren_imagem_add.Name = "mnu_tortaren_imagem_add_" & _cam_.id
            mnu_tortaren_imagem_add.Text = "Add"
            mnu_tortaren_imagem_add.Image = My.Resources.imagens_adiciona_2
            mnu_tortaren_imagem_add.DropDownItems.AddRange(ListaTelasAddCamera(_cam_))

            mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_abrir)
            mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_add)

            _cm_menu.Items.Add(mnu_tortaren_imagem)
        End If

        ' The PTZ entry follows the first camera's PTZ flag. A default _cam_ leaves it unset, so
        ' the entry is left out.
        If _cam_.PTZ Then
            Dim mnu_ptz As New ToolStripMenuItem
            mnu_ptz.Image = My.Resources.imagens_ptz
            mnu_ptz.Name = "mnu_tortaren_imagem_ptz_" & _cam_.id
            mnu_ptz.ToolTipText = "Inicia os controles PTZ e o menu de opções da câmera!"
            mnu_ptz.Text = "Controles/PTZ"
            mnu_ptz.Tag = _cam_
            AddHandler mnu_ptz.Click, AddressOf mnu_camera_abre_controles_ptz_Click
            _cm_menu.Items.Add(mnu_ptz)
        End If

        ' Monitoring here reads Servidor.monitoramento directly, without the status_monitoramento
        ' rule that Carrega applies to gateway devices of tipos 0 to 3.
        If Servidor.p2p_acesso = False And Servidor.monitoramento = True Then
            'Monitoramento Gateway
            Dim mnu_iniciar_monitoramento_device As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device.Name = "mnumonitoramanual_" & Servidor.id & "_" & Servidor.gateway_id

            If Servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device.Text = "Parar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = False
                mnu_iniciar_monitoramento_device.ToolTipText = "Interrompe o recedimento de eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device.Text = "Iniciar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = True
                mnu_iniciar_monitoramento_device.ToolTipText = "Inicia o recebimento dos eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_on
            End If

            mnu_iniciar_monitoramento_device.ToolTipText = Servidor.descricao
            AddHandler mnu_iniciar_monitoramento_device.Click, AddressOf mnu_iniciar_monitoramento_device_Click
            _cm_menu.Items.Add(mnu_iniciar_monitoramento_device)

        ElseIf Servidor.p2p_acesso = True And Servidor.monitoramento = True Then

            Dim mnu_iniciar_monitoramento_device_p2p As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device_p2p.Name = "mnumonitoramanual_" & Servidor.id & "_" & Servidor.p2p_id_usuario & "_" & Servidor.p2p_deviceSerial

            If Servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device_p2p.Text = "Desarmar (Parar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = False
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Desativa/Desarma o modo Defence, parando o envio dos eventos."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device_p2p.Text = "Armar (Iniciar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = True
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Ativa/Arma o modo Defence no dispositivo de imagens, enviando os eventos para o monitoramento."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_on
            End If

            AddHandler mnu_iniciar_monitoramento_device_p2p.Click, AddressOf mnu_iniciar_monitoramento_device_p2p_Click
            _cm_menu.Items.Add(mnu_iniciar_monitoramento_device_p2p)

        End If


        Return _cm_menu

    End Function

    ''' <summary>
    ''' This builds the node for IP cameras and tipo 9 devices. A device without cameras is
    ''' accepted and keeps its tipo image.
    ''' </summary>
    Private Async Function Add_Servidor_CameraIP(ByVal Servidor As Modelos._Cliente_novo.Imagen) As Task(Of TreeNode)

        ' The tooltip follows the same rules as in AddServidor, except that the P2P condition
        ' reads monitoramento from the device instead of a computed flag.
        Dim _legenda As String = Servidor.fabricante_descricao & " - " & Servidor.modelo_descricao
        Dim _imagem_node As String
        ' Tipos 4, 5 and 6 all start at index 13. A first camera with PTZ set switches any tipo to
        ' 14.
        If Servidor.tipo = 4 Then
            _imagem_node = 13 'camera_ip
        ElseIf Servidor.tipo = 5 Then
            _imagem_node = 13 'camera_analitico
        ElseIf Servidor.tipo = 6 Then
            _imagem_node = 13 'camera_lpr
        End If
        Dim _ItemDb As Modelos._Cliente_novo.Camera = Servidor.cameras.FirstOrDefault
        If _ItemDb IsNot Nothing AndAlso _ItemDb.PTZ Then _imagem_node = 14

        If Servidor.p2p_acesso = True And Servidor.monitoramento = True Then
            If Servidor.status_monitoramento = 0 Then
                _legenda &= " [Monitoramento não configurado]"
            ElseIf Servidor.status_monitoramento = 1 Then
                _legenda &= " [Monitorar sempre]"
            ElseIf Servidor.status_monitoramento = 2 Then
                _legenda &= " [Monitoramento associado ao alarme]"
            ElseIf Servidor.status_monitoramento = 3 Then
                _legenda &= " [Monitoramento por horario]"
            ElseIf Servidor.status_monitoramento = 4 Then
                _legenda &= " [Monitoramento por agenda]"
            End If
        End If


        Dim node As New TreeNode
        node.Name = "cftv_servidor_" & Servidor.id
        node.Text = Servidor.descricao
        node.Tag = Servidor
        node.ImageIndex = _imagem_node
        node.SelectedImageIndex = _imagem_node
        node.ToolTipText = _legenda

        ' RenderMenu_CameraIP builds the menu from the same record, and Update calls it again for
        ' these tipos.
        node.ContextMenuStrip = Await RenderMenu_CameraIP(Servidor)

        Return node

    End Function

    ''' <summary>
    ''' As in RenderMenu_CameraIP, an empty camera list is accepted here. The entries then carry a
    ''' default CameraItem.
    ''' </summary>
    Private Async Function RenderMenu_Facial(ByVal Servidor As Modelos._Cliente_novo.Imagen) As Task(Of ContextMenuStrip)

        Dim _cm_menu As New ContextMenuStrip
        _cm_menu.ImageScalingSize = New System.Drawing.Size(16, 16)

        ' _cam_ is assigned on both branches, so the menu code below always has an object to read.
        ' Unlike RenderMenu_CameraIP, this copy includes controle_acesso.
        Dim _cam_ As Modelos.CameraItem

        If Servidor.cameras.Count > 0 Then

            Dim _ItemDb As Modelos._Cliente_novo.Camera = Servidor.cameras.First

            _cam_ = New Modelos.CameraItem With {
                                        .id = _ItemDb.id,
                                        .id_dvr = Servidor.id,
                                        .id_fabricante = Servidor.fabricante,
                                        .id_cliente = Servidor.id_cliente,
                                        .descricao = _ItemDb.descricao,
                                        .ativa = _ItemDb.ativa,
                                        .channel = _ItemDb.camera_id,
                                        .tcp = Servidor.tcp_acesso,
                                        .host = Servidor.host,
                                        .porta_http = Servidor.porta_http,
                                        .porta_dados = Servidor.porta_dados,
                                        .porta_rtsp = Servidor.porta_rtsp,
                                        .usuario = Servidor.usuario,
                                        .senha = Servidor.senha,
                                        .p2p = Servidor.p2p_acesso,
                                        .p2p_plataforma = Servidor.p2p_id_plataforma,
                                        .Cloud_Intelbras_porta_dinamica = Servidor.Cloud_Intelbras_porta_dinamica,
                                        .Ezcloud = Servidor.Ezcloud_acesso,
                                        .Cloud_Intelbras = Servidor.Cloud_Intelbras,
                                        .sdk = Servidor.p2p_sdk,
                                        .rtsp = Servidor.rtsp_acesso,
                                        .rtsp_uri = _ItemDb.RTSP_URL,
                                        .carrega_todas = _ItemDb.carrega_todas,
                                        .transport_tcp = False,
                                        .audio_enabled = False,
                                        .ffmpeg_codec = "",
                                        .ffmpeg_crf = "",
                                        .p2p_user_id = Servidor.p2p_id_usuario,
                                        .p2p_deviceSerial = Servidor.p2p_deviceSerial,
                                        .p2p_conta_usaurio = Servidor.p2p_conta_usaurio,
                                        .p2p_conta_senha = Servidor.p2p_conta_senha,
                                        .p2p_conta_url_domain = Servidor.p2p_conta_url_domain,
                                        .PTZ = _ItemDb.PTZ,
                                        .qualidade = _ItemDb.qualidade,
                                        .controle_acesso = Servidor.controle_acesso
                                    }
        Else
            _cam_ = New Modelos.CameraItem
        End If


        ' From here on, the menu matches RenderMenu_CameraIP entry for entry: pop-up entries by
        ' access type, the TORTAREN submenus, PTZ, and monitoring.
        If Servidor.p2p_acesso = False Then
            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _cam_.id
            mnu_tortaren_imagem.Text = "Abrir [PopUp]"
            mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

            Dim mnu_pop_sub As New ToolStripMenuItem
            mnu_pop_sub.Name = "mnu_abre_pop_up_camera_sub" & _cam_.id
            mnu_pop_sub.ToolTipText = "Inicia a visualização com a qualidade minima!"
            mnu_pop_sub.Text = "Sub Stream"
            mnu_pop_sub.Tag = _cam_
            AddHandler mnu_pop_sub.Click, AddressOf mnu_camera_abre_pop_up_sub_Click
            mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_sub)

            Dim mnu_pop_main As New ToolStripMenuItem
            mnu_pop_main.Name = "mnu_abre_pop_up_camera_main" & _cam_.id
            mnu_pop_main.ToolTipText = "Inicia a visualização com a qualidade máxima, disponível!"
            mnu_pop_main.Text = "Main Stream"
            mnu_pop_main.Tag = _cam_
            AddHandler mnu_pop_main.Click, AddressOf mnu_camera_abre_pop_up_main_Click
            mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_main)

            If Servidor.tcp_acesso = True Then
                Dim mnu_pop_gravacoes As New ToolStripMenuItem
                mnu_pop_gravacoes.Name = "mnu_abre_pop_up_camera_gravacoes" & _cam_.id
                mnu_pop_gravacoes.ToolTipText = "Busca e consulta gravações no dispositivo!"
                mnu_pop_gravacoes.Text = "Gravações"
                mnu_pop_gravacoes.Tag = _cam_
                mnu_pop_gravacoes.Image = My.Resources.imagens_gravacaoes
                AddHandler mnu_pop_gravacoes.Click, AddressOf mnu_camera_abre_pop_up_gravacoes_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_gravacoes)
            End If

            _cm_menu.Items.Add(mnu_tortaren_imagem)

        ElseIf Servidor.p2p_acesso = True Then

            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Name = "mnu_abre_pop_up_camera_" & _cam_.id
            mnu_tortaren_imagem.Text = "Abrir [PopUp]"
            mnu_tortaren_imagem.Image = My.Resources.imagens_live_stream

            If Servidor.p2p_sdk = True Then
                Dim mnu_pop_p2p_sdk As New ToolStripMenuItem
                mnu_pop_p2p_sdk.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_sdk.ToolTipText = "Inicia a visualização da camêra com graficos avançados [analíticos], quando disponíveis!"
                mnu_pop_p2p_sdk.Text = "Stream [SDK]"
                mnu_pop_p2p_sdk.Tag = _cam_
                mnu_pop_p2p_sdk.Image = My.Resources.imagens_play
                AddHandler mnu_pop_p2p_sdk.Click, AddressOf mnu_camera_abre_pop_up_p2p_sdk_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk)

                Dim mnu_pop_p2p_sdk_rec As New ToolStripMenuItem
                mnu_pop_p2p_sdk_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_sdk_rec.ToolTipText = "Inicia a visualização das gravações Do dispositivo via SDK!"
                mnu_pop_p2p_sdk_rec.Text = "Gravãções [SDK]"
                mnu_pop_p2p_sdk_rec.Tag = _cam_
                mnu_pop_p2p_sdk_rec.Image = My.Resources.imagens_play_list
                AddHandler mnu_pop_p2p_sdk_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_sdk_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_sdk_rec)
            End If

            If Servidor.Ezcloud_acesso = False Then
                Dim mnu_pop_p2p As New ToolStripMenuItem
                mnu_pop_p2p.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p.ToolTipText = "Inicia a visualização da camêra e controles PTZ!"
                mnu_pop_p2p.Text = "Stream / PTZ [Web]"
                mnu_pop_p2p.Tag = _cam_
                mnu_pop_p2p.Image = My.Resources.imagens_ptz
                AddHandler mnu_pop_p2p.Click, AddressOf mnu_camera_abre_pop_up_p2p_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p)

                Dim mnu_pop_p2p_rec As New ToolStripMenuItem
                mnu_pop_p2p_rec.Name = "mnu_abre_pop_up_camera_p2p_ptz" & _cam_.id
                mnu_pop_p2p_rec.ToolTipText = "Inicia a visualização avançada da camêra, gravações e controles PTZ!"
                mnu_pop_p2p_rec.Text = "Time Line / Gravãções [Web]"
                mnu_pop_p2p_rec.Image = My.Resources.imagens_gravacaoes_replay
                mnu_pop_p2p_rec.Tag = _cam_
                AddHandler mnu_pop_p2p_rec.Click, AddressOf mnu_camera_abre_pop_up_p2p_rec_Click
                mnu_tortaren_imagem.DropDownItems.Add(mnu_pop_p2p_rec)
            End If

            _cm_menu.Items.Add(mnu_tortaren_imagem)

        End If

        If _tortarenImagens = True And Not IsNothing(_telas) Then
            Dim mnu_tortaren_imagem As New ToolStripMenuItem
            mnu_tortaren_imagem.Image = My.Resources.imagens_abre_todas
            mnu_tortaren_imagem.Name = "mnu_tortaren_imagem_" & _cam_.id
            mnu_tortaren_imagem.Text = "TORTAREN Imagem"

            Dim mnu_tortaren_imagem_abrir As New ToolStripMenuItem
            mnu_tortaren_imagem_abrir.Name = "mnu_tortaren_imagem_abrir_" & _cam_.id
            mnu_tortaren_imagem_abrir.Text = "Abrir"
            mnu_tortaren_imagem_abrir.Image = My.Resources.imagens_tela_cheia
            mnu_tortaren_imagem_abrir.DropDownItems.AddRange(ListaTelas(_cam_))

            Dim mnu_tortaren_imagem_add As New ToolStripMenuItem
            mnu_tortaren_imagem_add.Name = "mnu_tortaren_imagem_add_" & _cam_.id
            mnu_tortaren_imagem_add.Text = "Add"
            mnu_tortaren_imagem_add.Image = My.Resources.imagens_adiciona_2
            mnu_tortaren_imagem_add.DropDownItems.AddRange(ListaTelasAddCamera(_cam_))

            mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_abrir)
            mnu_tortaren_imagem.DropDownItems.Add(mnu_tortaren_imagem_add)

            _cm_menu.Items.Add(mnu_tortaren_imagem)
        End If

        If _cam_.PTZ Then
            Dim mnu_ptz As New ToolStripMenuItem
            mnu_ptz.Image = My.Resources.imagens_ptz
            mnu_ptz.Name = "mnu_tortaren_imagem_ptz_" & _cam_.id
            mnu_ptz.ToolTipText = "Inicia os controles PTZ e o menu de opções da câmera!"
            mnu_ptz.Text = "Controles/PTZ"
            mnu_ptz.Tag = _cam_
            AddHandler mnu_ptz.Click, AddressOf mnu_camera_abre_controles_ptz_Click
            _cm_menu.Items.Add(mnu_ptz)
        End If

        If Servidor.p2p_acesso = False And Servidor.monitoramento = True Then
            'Monitoramento Gateway
            Dim mnu_iniciar_monitoramento_device As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device.Name = "mnumonitoramanual_" & Servidor.id & "_" & Servidor.gateway_id

            If Servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device.Text = "Parar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = False
                mnu_iniciar_monitoramento_device.ToolTipText = "Interrompe o recedimento de eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device.Text = "Iniciar Monitoramento"
                mnu_iniciar_monitoramento_device.Tag = True
                mnu_iniciar_monitoramento_device.ToolTipText = "Inicia o recebimento dos eventos enviados pelo dispositivo de imagens."
                mnu_iniciar_monitoramento_device.Image = My.Resources.notificacaoes_on
            End If

            mnu_iniciar_monitoramento_device.ToolTipText = Servidor.descricao
            AddHandler mnu_iniciar_monitoramento_device.Click, AddressOf mnu_iniciar_monitoramento_device_Click
            _cm_menu.Items.Add(mnu_iniciar_monitoramento_device)

        ElseIf Servidor.p2p_acesso = True And Servidor.monitoramento = True Then

            Dim mnu_iniciar_monitoramento_device_p2p As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device_p2p.Name = "mnumonitoramanual_" & Servidor.id & "_" & Servidor.p2p_id_usuario & "_" & Servidor.p2p_deviceSerial

            If Servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device_p2p.Text = "Desarmar (Parar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = False
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Desativa/Desarma o modo Defence, parando o envio dos eventos."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device_p2p.Text = "Armar (Iniciar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = True
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Ativa/Arma o modo Defence no dispositivo de imagens, enviando os eventos para o monitoramento."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_on
            End If

            AddHandler mnu_iniciar_monitoramento_device_p2p.Click, AddressOf mnu_iniciar_monitoramento_device_p2p_Click
            _cm_menu.Items.Add(mnu_iniciar_monitoramento_device_p2p)

        End If

        Return _cm_menu

    End Function

    Private Async Function Add_Servidor_Facial(ByVal Servidor As Modelos._Cliente_novo.Imagen) As Task(Of TreeNode)

        Dim _legenda As String = Servidor.fabricante_descricao & " - " & Servidor.modelo_descricao
        Dim _imagem_node As String
        ' Tipo 7 starts at index 21 and tipo 8 at index 20. A first camera with PTZ set changes
        ' either to 14.
        If Servidor.tipo = 7 Then
            _imagem_node = 21 'facial
        ElseIf Servidor.tipo = 8 Then
            _imagem_node = 20 'facial
        End If

        Dim _ItemDb As Modelos._Cliente_novo.Camera

        If Servidor.cameras.Count > 0 Then
            _ItemDb = Servidor.cameras.First
            If _ItemDb.PTZ Then _imagem_node = 14
        End If

        If Servidor.p2p_acesso = True And Servidor.monitoramento = True Then
            If Servidor.status_monitoramento = 0 Then
                _legenda &= " [Monitoramento não configurado]"
            ElseIf Servidor.status_monitoramento = 1 Then
                _legenda &= " [Monitorar sempre]"
            ElseIf Servidor.status_monitoramento = 2 Then
                _legenda &= " [Monitoramento associado ao alarme]"
            ElseIf Servidor.status_monitoramento = 3 Then
                _legenda &= " [Monitoramento por horario]"
            ElseIf Servidor.status_monitoramento = 4 Then
                _legenda &= " [Monitoramento por agenda]"
            End If
        End If

        Dim node As New TreeNode
        node.Name = "cftv_servidor_" & Servidor.id
        node.Text = Servidor.descricao
        node.Tag = Servidor
        node.ImageIndex = _imagem_node
        node.SelectedImageIndex = _imagem_node
        node.ToolTipText = _legenda

        ' RenderMenu_Facial builds the menu from the same record, and Update reuses it for tipos 7
        ' and 8.
        node.ContextMenuStrip = Await RenderMenu_Facial(Servidor)

        Return node

    End Function

    ''' <summary>
    ''' Builds the menu for tipo 10. It has the same mosaic entries as RenderMenuServidor, plus a
    ''' P2P arm/disarm entry whenever the device has P2P access, with no monitoramento check and no
    ''' gateway variant. It adds no camera entries, because Carrega gives tipo 10 cameras their own
    ''' child nodes and menus.
    ''' </summary>
    Private Async Function RenderMenu_IndoorStation(ByVal _Servidor As Modelos._Cliente_novo.Imagen) As Task(Of ContextMenuStrip)

        Dim _cm_menu As New ContextMenuStrip
        _cm_menu.ImageScalingSize = New System.Drawing.Size(16, 16)

        If My.Settings.cftv_masaico = True Then

            ' As in RenderMenuServidor, a non-zero count counts as True, so an empty layouts list
            ' leaves out Acesso Rápido only.
            If _Servidor.layouts.Count Then

                Dim mnu_dvr_carrega_layout_cams As New ToolStripMenuItem
                mnu_dvr_carrega_layout_cams.Name = "mnucarregaRapidocameras_" & _Servidor.id
                mnu_dvr_carrega_layout_cams.Text = "Acesso Rápido"
                mnu_dvr_carrega_layout_cams.ToolTipText = "Carrega todas As camêras configuradas para acesso rápido no mosaico..."
                mnu_dvr_carrega_layout_cams.Image = My.Resources.imagens_adiciona

                For Each _item As Modelos._Cliente_novo._cftv_layout_cameras In _Servidor.layouts
                    Dim submnu_dvr_carrega_layout_cams As New ToolStripMenuItem
                    submnu_dvr_carrega_layout_cams.Name = "mnucarregaRapidocamerasLayout_" & _item.id
                    submnu_dvr_carrega_layout_cams.Text = _item.descricao
                    submnu_dvr_carrega_layout_cams.Tag = _item.id
                    submnu_dvr_carrega_layout_cams.ToolTipText = "Carrega o Layout " & _item.descricao & " no mosaico da estação!"
                    AddHandler submnu_dvr_carrega_layout_cams.Click, AddressOf mnu_acesso_rapido_Click
                    mnu_dvr_carrega_layout_cams.DropDownItems.Add(submnu_dvr_carrega_layout_cams)
                Next

                _cm_menu.Items.Add(mnu_dvr_carrega_layout_cams)
            End If

            Dim mnu_dvr_carrega_todas_as_cams As New ToolStripMenuItem
            mnu_dvr_carrega_todas_as_cams.Name = "mnucarregatodascameras_" & _Servidor.id
            mnu_dvr_carrega_todas_as_cams.Text = "Carrega Todas"
            mnu_dvr_carrega_todas_as_cams.ToolTipText = "Carrega todas As camêras no mosaico da estação,(máximo 16)..."
            mnu_dvr_carrega_todas_as_cams.Image = My.Resources.imagens_abre_todas
            AddHandler mnu_dvr_carrega_todas_as_cams.Click, AddressOf mnu_carrega_todas_Click
            _cm_menu.Items.Add(mnu_dvr_carrega_todas_as_cams)

        End If

        If _Servidor.p2p_acesso = True Then
            'Monitoramento P2P

            Dim mnu_iniciar_monitoramento_device_p2p As New ToolStripMenuItem
            mnu_iniciar_monitoramento_device_p2p.Name = "mnumonitoramanual_" & _Servidor.id & "_" & _Servidor.p2p_id_usuario & "_" & _Servidor.p2p_deviceSerial

            If _Servidor.monitoramento_manual = True Then
                mnu_iniciar_monitoramento_device_p2p.Text = "Desarmar (Parar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = False
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Desativa/Desarma o modo Defence, parando o envio dos eventos."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_off
            Else
                mnu_iniciar_monitoramento_device_p2p.Text = "Armar (Iniciar Monitoramento)"
                mnu_iniciar_monitoramento_device_p2p.Tag = True
                mnu_iniciar_monitoramento_device_p2p.ToolTipText = "Ativa/Arma o modo Defence no dispositivo de imagens, enviando os eventos para o monitoramento."
                mnu_iniciar_monitoramento_device_p2p.Image = My.Resources.notificacaoes_on
            End If

            AddHandler mnu_iniciar_monitoramento_device_p2p.Click, AddressOf mnu_iniciar_monitoramento_device_p2p_Click
            _cm_menu.Items.Add(mnu_iniciar_monitoramento_device_p2p)

        End If

        Return _cm_menu

    End Function

    ''' <summary>
    ''' Creates the root for tipo 10. It always uses image 22 and is keyed like the other roots, so
    ''' Carrega can hang camera nodes under it. Here the tooltip suffix needs only P2P access, not
    ''' the monitoring flag.
    ''' </summary>
    Private Async Function AddIndoorStation(ByVal _servidor As Modelos._Cliente_novo.Imagen) As Task(Of TreeNode)

        Dim _legenda As String = _servidor.fabricante_descricao & " - " & _servidor.modelo_descricao
        Dim _tipo As Integer = 22

        If _servidor.p2p_acesso = True Then
            If _servidor.status_monitoramento = 0 Then
                _legenda &= " [Monitoramento não configurado]"
            ElseIf _servidor.status_monitoramento = 1 Then
                _legenda &= " [Monitorar sempre]"
            ElseIf _servidor.status_monitoramento = 2 Then
                _legenda &= " [Monitoramento associado ao alarme]"
            ElseIf _servidor.status_monitoramento = 3 Then
                _legenda &= " [Monitoramento por horario]"
            ElseIf _servidor.status_monitoramento = 4 Then
                _legenda &= " [Monitoramento por agenda]"
            End If
        End If

        Dim node As New TreeNode
        node.Name = "cftv_servidor_" & _servidor.id
        node.Text = _servidor.descricao
        node.Tag = _servidor
        node.ImageIndex = _tipo
        node.SelectedImageIndex = _tipo
        node.ToolTipText = _legenda

        node.ContextMenuStrip = Await RenderMenu_IndoorStation(_servidor)

        Return node

    End Function

End Class
