' Main window of the MDI form. The constructor restores the saved window position, size and state
' and applies the colour theme. Load fetches holidays, fills the tree view, occurrences and
' events, then turns on optional features from configuration. The owner-drawn TabControl_eventos
' gives tabs past index 7 a live close image; MouseClick removes such a tab and clears its
' client's flag in page_tabs, and tab selection calls a loader chosen by the tab caption. Sounds
' play on background tasks, gated by the mute state that bt_mute toggles, and FormClosing saves
' window geometry for the next start.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Runtime.Remoting
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Management
Imports WebEye.Controls.WinForms.StreamPlayerControl
Imports System.Threading
Imports System.Configuration.SettingsBase
Imports System.Windows
Imports Sollelin.Modelos
Imports System.Math
Imports System.Threading.Tasks
Imports System.Media
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports System.Drawing.Imaging
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class MDI
    Inherits Form

    ''' <summary>
    ''' Sound that is currently playing, shared by every task tocar_som starts; each new sound stops
    ''' this one before replacing it.
    ''' </summary>
    Public tocar As SoundPlayer
    ''' <summary>
    ''' Lets tocar_som be marshalled through Invoke, as Mostra_Notificacao does.
    ''' </summary>
    Private Delegate Sub tocar_som_(som As String)

    ''' <summary>
    ''' Owner drawing has to be switched on after InitializeComponent, or
    ''' TabControl_eventos_DrawItem is never raised. Theme 1 restyles the form through Tema_layout
    ''' and swaps in the dark tree icons; theme 0 keeps the designer defaults.
    ''' </summary>
    Sub New()

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().
        TabControl_eventos.DrawMode = TabDrawMode.OwnerDrawFixed ' <- This

        'POSICIONAMENTO E TAMANHO
        Me.Location = My.Settings.MDI_position
        Me.Size = My.Settings.MDI_size
        ' State is applied after location and size, so a maximized window still keeps its normal
        ' bounds for restoring later.
        Me.WindowState = My.Settings.MDI_state

        If My.Settings.tema_cores = 0 Then
            'delegar funções gerenciamento de cores abaixo
        ElseIf My.Settings.tema_cores = 1 Then

            Dim tm As New Tema_layout
            tm.AplayTheme(Me)

            TreeView_ocorrencias.ImageList = ImageList_ocorrencias_dark
        End If

    End Sub


    Private Sub MDI_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub


    Dim tempo_muda As Timer

    ''' <summary>
    ''' Plays the wave file at path som only when the station is not muted, Libera_som is true and
    ''' the user's estacao_sons is 1; otherwise the call does nothing. Playback starts on a new Task
    ''' so the caller does not wait for the file to load.
    ''' </summary>
    Sub tocar_som(som As String)

        If estacao_muda = False And Libera_som = True Then

            If tortaren.UserConfig.estacao_sons = 1 Then
                Dim tarefa As New Task(Sub()

                                           ' Stopping the earlier player first means only the
                                           ' latest sound is heard when calls overlap.
                                           If tocar IsNot Nothing Then tocar.Stop()

                                           tocar = New SoundPlayer(som)

                                           tocar.Play()
                                       End Sub)
                tarefa.Start()
            End If

        End If

    End Sub
#Region "DESENHOAR CLOSE BUTTON NAS TABS"

    ''' <summary>
    ''' X is the distance back from a tab's right edge to the 16x16 click square used by MouseClick,
    ''' and Y is its vertical offset; with a tab 100 px wide, the square begins 87 px in and 2 px
    ''' down.
    ''' </summary>
    Private _imgHitArea As Point = New Point(13, 2)
    ''' <summary>
    ''' Drawing offsets for the close image; its top is drawn at Y-2, which is 3.
    ''' </summary>
    Private _imageLocation As Point = New Point(18, 5)

    ''' <summary>
    ''' Paints each tab: background and caption in theme colours, then a close image at the right
    ''' end, active only on closable tabs.
    ''' </summary>
    Private Sub TabControl_eventos_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl_eventos.DrawItem
        Try

            Dim imgClose As Image = My.Resources.fechar_14
            Dim imgClose_off As Image = My.Resources.fechar_14_off
            Dim img As Image = imgClose_off


            Dim tab_atual As Rectangle = e.Bounds

            Dim cor_selecionado As Color = SystemColors.ButtonHighlight
            Dim cor_normal As Color = SystemColors.Control
            'abas
            tab_atual = TabControl_eventos.GetTabRect(e.Index)

            ' Moves the tab's background and caption 2 px right and down inside its slot.
            tab_atual.Offset(2, 2)

            Dim color_txt_normal As Brush = New SolidBrush(Color.Black)

            Dim color_txt_off As Brush = New SolidBrush(Color.FromArgb(65, 65, 65))

            ' Theme 2 uses dark backgrounds with white text; the black and grey brushes are
            ' disposed before being replaced so they are not left undisposed.
            If My.Settings.tema_cores = 2 Then
                cor_selecionado = SystemColors.ControlDark
                color_txt_normal.Dispose()
                color_txt_normal = New SolidBrush(Color.White)
                cor_normal = SystemColors.ControlDarkDark
                color_txt_off.Dispose()
                color_txt_off = New SolidBrush(Color.White)
            End If

            Dim tabFont As Font = Me.Font
            Dim tabText As String = TabControl_eventos.TabPages(e.Index).Text

            ' e.State is a set of flags; the And keeps only the Selected bit.
            If Convert.ToBoolean(e.State And DrawItemState.Selected) Then

                ' The selected tab's background is raised 3 px and made 1 px wider and 3 px
                ' taller: a tab at (2,2) sized 80x20 fills (2,-1) sized 81x23.
                Dim tab_at As Rectangle = New Rectangle(New Point(tab_atual.Location.X, tab_atual.Location.Y - 3), New Size(tab_atual.Width + 1, tab_atual.Height + 3))

                Using fundo As New SolidBrush(cor_selecionado)
                    e.Graphics.FillRectangle(fundo, tab_at)
                End Using
                e.Graphics.DrawString(tabText, tabFont, color_txt_normal, New PointF(tab_atual.X, tab_atual.Y))
            Else

                Using fundo As New SolidBrush(cor_normal)
                    e.Graphics.FillRectangle(fundo, tab_atual)
                End Using
                e.Graphics.DrawString(tabText, tabFont, color_txt_off, New PointF(tab_atual.X, tab_atual.Y))
            End If

            'desenha xcancel
            If e.Index > 7 Then
                ' Example: a tab with X 0 (2 after the offset) and width 100 gets its image at 2 +
                ' 100 - 18 = 84, y = 3.
                e.Graphics.DrawImage(imgClose, New Point(tab_atual.X + (TabControl_eventos.GetTabRect(e.Index).Width - _imageLocation.X), _imageLocation.Y - 2))
            Else
                e.Graphics.DrawImage(img, New Point(tab_atual.X + (TabControl_eventos.GetTabRect(e.Index).Width - _imageLocation.X), _imageLocation.Y - 2))
            End If

            color_txt_normal.Dispose()
            color_txt_off.Dispose()
            ' Each access to an image property of My.Resources creates a new image, so both are
            ' disposed on every draw.
            imgClose.Dispose()
            imgClose_off.Dispose()


        Catch ex As Exception
            ' Drawing errors are logged rather than thrown.
            Me.Invoke(Sub() Log_atividades("ERRO TAB CONTROL DRAWITEM:" & ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Only the selected tab is tested, because a click on a tab also selects it. If the click
    ''' lands in the close square, the tab is removed; then, whichever tab is now selected, its
    ''' client is loaded if it is a per-client tab.
    ''' </summary>
    Private Sub TabControl_eventos_MouseClick(sender As Object, e As MouseEventArgs) Handles TabControl_eventos.MouseClick
        Dim controle_abas As TabControl = DirectCast(sender, TabControl)
        Dim posicao_mouse As Point = e.Location

        If controle_abas.SelectedIndex > 7 Then

            Dim deslocamento As Integer = TabControl_eventos.GetTabRect(controle_abas.SelectedIndex).Width - _imgHitArea.X
            Dim tabRectangle As Rectangle = TabControl_eventos.GetTabRect(controle_abas.SelectedIndex)
            tabRectangle.Offset(deslocamento, _imgHitArea.Y)
            tabRectangle.Width = 16
            tabRectangle.Height = 16

            If tabRectangle.Contains(posicao_mouse) Then


                Dim aba As TabPage = controle_abas.TabPages(controle_abas.SelectedIndex)
                Dim parametros As parametros_nova_aba = DirectCast(aba.Tag, parametros_nova_aba)

                ' Tag must hold a parametros_nova_aba. Clearing the flag for this client id marks
                ' its tab as closed in page_tabs.
                page_tabs(parametros.id_cliente) = False

                controle_abas.TabPages.Remove(aba)

            End If
        End If

        ' Reads the tab selected after any removal, which may differ from the one that was
        ' clicked.
        Dim ta As parametros_nova_aba = DirectCast(TabControl_eventos.SelectedTab.Tag, parametros_nova_aba)

        If TabControl_eventos.SelectedIndex > 7 Then CarregaCliente(ta.id_cliente)


    End Sub

    ''' <summary>
    ''' Picks the loader by exact caption text, so renaming a tab in the designer breaks its
    ''' refresh. "Eventos" triggers nothing, and Status and Desarmados also branch on their inner
    ''' tab's index.
    ''' </summary>
    Private Sub TabControl_eventos_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_eventos.Selected

        If TabControl_eventos.SelectedTab.Text = "Eventos" Then
        ElseIf TabControl_eventos.SelectedTab.Text = "Status" Then
            If TabControl_status.SelectedIndex = 0 Then
                CarregaFalhas()
            ElseIf TabControl_status.SelectedIndex = 1 Then
                CarregaSemComunicacao()
            End If
        ElseIf TabControl_eventos.SelectedTab.Text = "Desarmados" Then
            If TabControl_desarmados.SelectedIndex = 0 Then
                CarregaDesarmados()
            ElseIf TabControl_desarmados.SelectedIndex = 1 Then
                CarregaImagensDesarmados()

            End If

        ElseIf TabControl_eventos.SelectedTab.Text = "Imagens (Dispositivos)" Then
            CarregaImagensDispositivos()
        ElseIf TabControl_eventos.SelectedTab.Text = "IP (ETH/GPRS)" Then
            CarregaIPGRS()
        ElseIf TabControl_eventos.SelectedTab.Text = "Rádios" Then
            CarregaRadios()
        ElseIf TabControl_eventos.SelectedTab.Text = "Permanências" Then
            CarregaPermanencias()
        ElseIf TabControl_eventos.SelectedTab.Text = "Controle Chaves" Then
            CarregaChavesFora()
        End If

    End Sub
    ''' <summary>
    ''' Switching between the two inner Status tabs reloads the same lists as selecting the Status
    ''' tab.
    ''' </summary>
    Private Sub TabControl_status_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl_status.Selected

        If TabControl_status.SelectedIndex = 0 Then
            CarregaFalhas()
        ElseIf TabControl_status.SelectedIndex = 1 Then
            CarregaSemComunicacao()

        End If
    End Sub

    ''' <summary>
    ''' Draws a solid border of one colour and width on all four sides straight onto the control's
    ''' surface; it is not part of the control's own painting, so a later repaint draws over it.
    ''' </summary>
    Private Sub DrawBorder(con As Control, cor As System.Drawing.Color, espessura As Integer)
        Using g As Graphics = con.CreateGraphics()
            ControlPaint.DrawBorder(g, con.ClientRectangle, cor, espessura, ButtonBorderStyle.Solid, cor, espessura, ButtonBorderStyle.Solid, cor, espessura, ButtonBorderStyle.Solid, cor, espessura, ButtonBorderStyle.Solid)
        End Using
    End Sub

#End Region

    Dim monitor_selecionado As String


    Private Sub MDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_log_status.Spring = True

        Try

            Dim asm_name As String = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            ' The title is the assembly name without extension, " - ", then "Versão " and the
            ' four-part version.
            Me.Text = asm_name & " - " & String.Format("Versão {0}", My.Application.Info.Version.ToString())

            bt_login.Image = My.Resources.ResourceManager.GetObject("bt_logof")

            lbl_usuario_logado.Text = tortaren.UserConfig.nome

            SplitContainer_cadastro.Panel1Collapsed = True '<- colapso inicial
            ' Reading .Result blocks the UI thread until ConsultaFeriados returns, so _feriado is
            ' set before the tree view and lists below are filled.
            _feriado = Task(Of Feriado).Factory.StartNew(Function()

                                                             Return ConsultaFeriados()


                                                         End Function).Result
            inicia_treview()
            carrega_ocorrencias()
            carrega_eventos()
            ' The timer starts only after the first load of occurrences and events.
            Timer1.Enabled = True

            '------------------------------------------ MONTAGEM BOTAO LIMPAR PAINEL ----------

            Dim img_ativo As Boolean = tortaren.Configuracoes("imagens_ativo")

            ' The button that sends the map to the main screen is placed over Browser_mapa, at
            ' (5,5) and 40x40, only when imagens_ativo is set.
            If img_ativo Then

                Dim tt_limpar_painel As New ToolTip
                Dim bt_limpar_painel As New Button

                bt_limpar_painel.Name = "_bt_envia_mapa_tela_imagens"
                bt_limpar_painel.BackColor = Color.Transparent
                bt_limpar_painel.BackgroundImage = My.Resources.cast_tela_32
                bt_limpar_painel.BackgroundImageLayout = ImageLayout.Center
                bt_limpar_painel.Cursor = Cursors.Hand
                tt_limpar_painel.SetToolTip(bt_limpar_painel, "Envia o mapa tela principal")
                bt_limpar_painel.Size = New Size(40, 40)
                bt_limpar_painel.Top = 5
                bt_limpar_painel.Left = 5
                AddHandler bt_limpar_painel.Click, AddressOf _bt_envia_mapa_tela_imagens_Click

                Browser_mapa.SuspendLayout()
                Browser_mapa.Controls.Add(bt_limpar_painel)
                Browser_mapa.ResumeLayout()

            End If

            '---------------------------------- FIM -----------------------------------------------

            '------------- visibilidade aba rf control
            Dim ativo_rf_control As Boolean = tortaren.Configuracoes("rf_control")

            ' The radio search bar and grid stay visible but disabled when rf_control is off.
            ToolStrip_busca_radio.Enabled = ativo_rf_control
            DataGridRadios.Enabled = ativo_rf_control

            '----------------NOTIFICAÇÃO -----------------------------------------------
            _notificacao = New NotifyIcon(Me.components)
            _notificacao.Icon = My.Resources.icone_cinza_noficacao_laranja_16
            _notificacao.Text = "Supervisão do TORTAREN"
            ' A click on the balloon and a double-click on the tray icon both open the
            ' notifications dialog.
            AddHandler _notificacao.BalloonTipClicked, AddressOf _notificacao_Click
            AddHandler _notificacao.DoubleClick, AddressOf _notificacao_Click
            _notificacao.Visible = True

            ' Neither browser set-up is awaited, so Load goes on while the WebView2 controls
            ' initialize.
            InitializeBrowserCoreWebViewAsync()
            'carrega intranet
            Mapa_InitializeBrowserCoreWebViewAsync()
            'INICIALIZA INTRANET ONDE A MESMA SERÁ CARREGADO NA ABA ESPECIFICA DE INTRANET
            Browser_intra.ZoomFactor = My.Settings.browser_intranet_zoom

            If tortaren.Configuracoes("estacao_som_operador_ausente") = 1 Then
                ToolStripStatusLabel_ausencia_operador.Visible = True
            End If

            'FEEDBACK VISUAL NA DA MONITORIA DE PROCEDIMENTOS
            If tortaren.Configuracoes("procedimentos_controlar_tempo") = 1 Then
                ToolStripStatus_supervisao.Image = My.Resources.procedimentos_32_on
                ToolStripStatus_supervisao.ToolTipText = "Ativo - Supervisão automatica de procedimentos!"
            End If

            ProcessaStatusServidor()

            FechaProcessoCFTV()

        Catch ex As Exception
            ' Any exception stops the remaining Load steps; it is only logged, and the form still
            ' opens.
            Me.Invoke(New log_sistema(AddressOf Log_atividades), "LOAD MDI" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try

    End Sub

    '----------------NOTIFICAÇÃO AREA DE TRABALHO ----------------------------------------------------

    Dim _tolt As New ToolTip

    ''' <summary>
    ''' Shows a tray balloon with a 60000 ms timeout and plays the configured notification sound; it
    ''' does nothing if the tray icon was never created.
    ''' </summary>
    Private Sub Mostra_Notificacao(titulo As String, mensagem As String)

        If _notificacao IsNot Nothing Then

            _notificacao.ShowBalloonTip(60000, titulo, mensagem, Forms.ToolTipIcon.Info)

            ' tocar_som still applies its own mute and user checks.
            Invoke(New tocar_som_(AddressOf tocar_som), My.Settings.som_notificacao)

        End If

        Try
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Opens the notifications dialog modally and gives it a reference back to this form.
    ''' </summary>
    Private Sub _notificacao_Click(ByVal Sender As Object, ByVal e As EventArgs)

        Dim notificacao As New Form_notificacoes

        notificacao.MDI1 = Me

        notificacao.ShowDialog(Me)

    End Sub


    Public tocar_som_falha As String

    ''' <summary>
    ''' Shuts CFTV down and logs the exit, then saves geometry and removes the tray icon.
    ''' </summary>
    Private Sub MDI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'FECHAR PROCESSO CFTV
        Me.Invoke(New chamar_funcao_simples(AddressOf FechaCFTV))

        tortaren.log_local(tortaren.UserConfig.nome & " - Finalizou a estação!")
        'POSICIONAMENTO

        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.MDI_position = Me.Location
            My.Settings.MDI_size = Me.Size
        Else
            ' When the window is maximized or minimized, RestoreBounds gives its normal bounds, so
            ' the next start reopens at a usable size.
            My.Settings.MDI_position = Me.RestoreBounds.Location
            My.Settings.MDI_size = Me.RestoreBounds.Size
        End If
        My.Settings.MDI_state = Me.WindowState

        My.Settings.monitor_mdi = Me.Location
        My.Settings.Save()

        ' Hiding the icon before disposing it removes it from the tray right away.
        _notificacao.Visible = False
        _notificacao.Icon.Dispose()
        _notificacao.Dispose()

    End Sub

    Private Sub bt_sair_Click(sender As Object, e As EventArgs) Handles bt_sair.Click

        Application.Exit()
    End Sub

    ''' <summary>
    ''' Muting stops sound played through My.Computer.Audio and starts a countdown set from
    ''' tempo_estacao_muda_segundos; tocar_som stays silent while estacao_muda is True. Unmuting
    ''' only clears the flag.
    ''' </summary>
    Private Sub bt_mute_Click(sender As Object, e As EventArgs) Handles bt_mute.Click

        If estacao_muda = False Then

            My.Computer.Audio.Stop()
            bt_mute.Image = My.Resources.ResourceManager.GetObject("bt_mute_on")

            estacao_muda = True
            tempo_estacao_muda = My.Settings.tempo_estacao_muda_segundos

        ElseIf estacao_muda = True Then

            bt_mute.Image = My.Resources.ResourceManager.GetObject("bt_mute_off")
            estacao_muda = False

        End If

    End Sub

    ''' <summary>
    ''' Switches user through the login dialog in logoff mode. On OK the name label, the log and the
    ''' button image are updated and the register panel collapses again; on cancel the button keeps
    ''' the bt_login image.
    ''' </summary>
    Private Sub bt_login_Click(sender As Object, e As EventArgs) Handles bt_login.Click

        Dim login As New Form_login

        login.MDI_ = Me

        bt_login.Image = My.Resources.ResourceManager.GetObject("bt_login")

        login.logof_ = True

        If login.ShowDialog(Me) = DialogResult.OK Then

            lbl_usuario_logado.Text = tortaren.UserConfig.nome

            Invoke(New log_sistema(AddressOf tortaren.log_local), "Logoff, troca de usuário!")

            bt_login.Image = My.Resources.ResourceManager.GetObject("bt_logof")

            'minimiza painel de cadastro
            SplitContainer_cadastro.Panel1Collapsed = True '<- colapso inicial

        End If

        login.Dispose()

    End Sub

#Region "Declaração de variáveis"
    ''' <summary>
    ''' Both arrays are indexed directly by occurrence number, 0 through 99999999 inclusive, which
    ''' is 100,000,000 entries each.
    ''' </summary>
    Dim ocorrencia_mudou(99999999) As Boolean
    Dim ocorrencia_alerta(99999999) As Boolean
    ''' <summary>
    ''' 100 slots, indexes 0 to 99.
    ''' </summary>
    Dim grupos(99) As String

    ' 1 = Abrir Monitora
    ' 0 = Fechar Monitora
    Dim situacao_monitora As Integer


    Dim sons_ocorrencias(99) As Integer

    ''' <summary>
    ''' Indexed by client id: True while that client's tab is open; MouseClick sets it back to False
    ''' when the tab is closed.
    ''' </summary>
    Dim page_tabs(9999999) As Boolean
    Dim ControleEventosClientes(9999999) As Eventos_

    ''' <summary>
    ''' Three entries, each starting as an empty string.
    ''' </summary>
    Dim usuario_selecionado() As String = {"", "", ""}


#End Region

#Region "mostraobservacao"

#End Region

#Region "Ocorrencias_treeview"
    ''' <summary>
    ''' Replaced by the result of ConsultaFeriados during Load.
    ''' </summary>
    Dim _feriado As New Feriado

#End Region

#Region "notificação de desempenho e uso da estação"

    ''' <summary>
    ''' Counter and flag for the operator-absence notice, which Load shows in the status bar when
    ''' estacao_som_operador_ausente is 1.
    ''' </summary>
    Dim contador_ausencia_operador As Integer = 0
    Dim notificao_operador_ativa As Boolean = False

#End Region

#Region "CFTV"

    Dim CFTV_SELECIONADO_INDEX As Integer = 0

#End Region

    'controla informações no navegador da intranet
    Dim intranet_inicializada As Boolean = False
    Dim box As New MyPanel

End Class
