' Hosts a WebView2 browser that opens one server page chosen by the caller and reacts to markers
' the page puts after '#' in its URL. A caller sets MDI1 and calls one of the loader methods,
' which only store url and set the caption. Loading the form starts WebView2 initialization; on
' success Timer1 is enabled, and its first tick navigates to the stored url. When a navigation
' completes, the URL marker decides whether the form closes and whether a client link opens in the
' system browser or in the MDI's intranet browser. Status and log text reach MDI1.mostra_log
' through Invoke.
Imports Sollelin.tortaren
Imports Microsoft.Web.WebView2.Core

Public Class Form_web_view
    Public MDI1 As Sollelin.MDI

    ''' <summary>
    ''' Written by a loader and read only on the first Timer1 tick, so a loader must run before that
    ''' tick fires.
    ''' </summary>
    Private url As String

    ''' <summary>
    ''' Matches the signature of MDI1.mostra_log, so that method can be passed to Invoke with one
    ''' string argument.
    ''' </summary>
    Private Delegate Sub log_sistema(ByVal entrada As String)

    ''' <summary>
    ''' The theme is re-applied on every activation, but only when the tema_cores setting is 1.
    ''' </summary>
    Private Sub Form_web_view_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim t As New Tema_layout
            t.AplayThemeControl(Me)
        End If
    End Sub

    Private Sub Form_web_view_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitializeBrowserCoreWebViewAsync()
    End Sub

    ''' <summary>
    ''' Attached by InitializeBrowserCoreWebViewAsync; when initialization fails, the timer stays
    ''' off and the stored url is never loaded.
    ''' </summary>
    Private Sub CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs)
        If e.IsSuccess Then
            ' Navigation is left to the timer tick, which is the only place the stored url gets
            ' loaded.
            Timer1.Enabled = True
            Me.Invoke(New log_sistema(AddressOf Me.MDI1.mostra_log), "Navegador Inicializado!")
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' ativa o carregamento da pagina depois que o navegador foi inicializado visualmente.
        Timer1.Enabled = False
        Web.CoreWebView2.Navigate(url)
    End Sub

    Public Sub carrega_ocorrencia(id_oc As String)
        ' Each loader joins tortaren.host_servidor_http, a fixed path and the id as given, e.g.
        ' id_oc "15" gives host + "/in/monitoramento/view_ocorrencia.aspx?id=15".
        url = tortaren.host_servidor_http & "/in/monitoramento/view_ocorrencia.aspx?id=" & id_oc
        Text = "Detalhes Ocorrência:"
    End Sub

    Public Sub carrega_man(id_oc As String)
        url = tortaren.host_servidor_http & "/in/monitoramento/view_os.aspx?id=" & id_oc
        Text = "Detalhes Ordem de Serviço:"
    End Sub

    Public Sub new_os(id_cliente As Integer)
        url = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=newos&id=" & tortaren.UserConfig.id & "&idCliente=" & id_cliente.ToString
        Text = "Nova Ordem de Serviço:"
    End Sub

    Public Sub carrega_IMEI_bloqueado()
        url = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=emeisbloqueados&id=" & tortaren.UserConfig.id
        Text = "Dispositivos Pendentes/Bloqueados"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Web_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles Web.NavigationCompleted
        MDI1.ProgressBar_barra.Visible = False

        ' Splitting on '#' puts the marker at index 1, e.g. ".../x.aspx#LevaIntranet#42" gives
        ' {".../x.aspx", "LevaIntranet", "42"}.
        Dim sepurl As String() = Web.Source.AbsoluteUri.ToString.Split("#"c)
        If sepurl.Length > 1 Then
            If sepurl(1) = "OSCriada" Then
                Me.Close()
            End If
        End If
        If sepurl.Length > 1 Then
            If sepurl(1) = "ModuloConfigurado" Then
                Me.Close()
            End If
        End If
        If sepurl.Length > 1 Then
            If sepurl(1) = "LevaIntranet" Then
                ' This branch expects a second '#' followed by the value sent as IDDispotivo; in
                ' the example above that value is "42".
                Dim idcliente As String = sepurl(2)
                Dim link As String = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=newclient&id=" & tortaren.UserConfig.id & "&IDDispotivo=" & idcliente
                ' With link_navegador set, Process.Start hands the link to the system. Otherwise,
                ' unless monitor_aux is set, the MDI switches to tab index 2 and its intranet
                ' browser navigates there. When monitor_aux is set the link is not opened, yet the
                ' form still closes.
                If My.Settings.link_navegador Then
                    Process.Start(link)
                Else
                    If My.Settings.monitor_aux = True Then
                    Else
                        MDI1.TabControl_principal.SelectTab(2)
                        MDI1.Browser_intra.CoreWebView2.Navigate(link)
                    End If
                End If
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Source changes and navigation starts both forward the current status bar text to the MDI
    ''' log.
    ''' </summary>
    Private Sub Web_SourceChanged(sender As Object, e As CoreWebView2SourceChangedEventArgs) Handles Web.SourceChanged
        Me.Invoke(New log_sistema(AddressOf Me.MDI1.mostra_log), Web.CoreWebView2.StatusBarText)
    End Sub

    Private Sub Web_NavigationStarting(sender As Object, e As CoreWebView2NavigationStartingEventArgs) Handles Web.NavigationStarting
        Me.Invoke(New log_sistema(AddressOf Me.MDI1.mostra_log), Web.CoreWebView2.StatusBarText)
    End Sub

    Private Sub Web_CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs) Handles Web.CoreWebView2InitializationCompleted
    End Sub

    Public Async Sub InitializeBrowserCoreWebViewAsync()
        ' The handler is attached only while the core is not yet created, and before the await, so
        ' the completion handler is registered before EnsureCoreWebView2Async runs.
        If Web.CoreWebView2 Is Nothing Then
            AddHandler Web.CoreWebView2InitializationCompleted, AddressOf CoreWebView2InitializationCompleted
            Await Web.EnsureCoreWebView2Async()
        End If
    End Sub

End Class
