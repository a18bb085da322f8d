' Shows the same server pages through the WinForms WebBrowser control, and each loader method
' navigates at once instead of waiting for a browser initialization. A caller sets MDI1 and then
' calls a loader or CarregaMapa. Status text is copied into the MDI's status label. When a
' document completes, the '#' markers in its URL close the form or forward a client link, as in
' the WebView2 form. Closing the form stops any load still running.
Imports Sollelin.tortaren

Public Class Form_web_view_nativo
    Public MDI1 As MDI
    Private Sub Form_web_view_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim t As New Tema_layout
            t.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Navigation starts here rather than later, and the caption is set after the request is
    ''' issued.
    ''' </summary>
    Public Sub carrega_ocorrencia(id_oc As String)
        Web.Navigate(tortaren.host_servidor_http & "/in/monitoramento/view_ocorrencia.aspx?id=" & id_oc)
        Me.Text = "Detalhes Ocorrência:"
    End Sub

    Public Sub carrega_man(id_oc As String)
        Web.Navigate(tortaren.host_servidor_http & "/in/monitoramento/view_os.aspx?id=" & id_oc)
        Me.Text = "Detalhes Ordem de Serviço:"
    End Sub

    Public Sub new_os(idCliente As Integer)
        Web.Navigate(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=newos&id=" & tortaren.UserConfig.id & "&idCliente=" & idCliente)
        Me.Text = "Nova Ordem de Serviço:"
    End Sub

    Public Sub carrega_IMEI_bloqueado()
        Web.Navigate(tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=emeisbloqueados&id=" & tortaren.UserConfig.id)
        Me.Text = "Dispositivos Pendentes/Bloqueados"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Web_ProgressChanged(sender As Object, e As WebBrowserProgressChangedEventArgs) Handles Web.ProgressChanged
    End Sub

    Private Sub Web_StatusTextChanged(sender As Object, e As EventArgs) Handles Web.StatusTextChanged
        ' The status text goes straight into lbl_log_status rather than through mostra_log.
        MDI1.lbl_log_status.Text = Web.StatusText
    End Sub

    Private Sub Web_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles Web.DocumentCompleted
        MDI1.ProgressBar_barra.Visible = False
        ' Web.Url is split on '#'. Index 1 holds the marker, and for LevaIntranet index 2 must
        ' hold the value sent as IDDispotivo.
        Dim sepurl As String() = Web.Url.ToString.Split("#"c)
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
                Dim idcliente As String = sepurl(2)
                Dim link As String = tortaren.host_servidor_http & "/in/monitoramento/entrar.aspx?fn=newclient&id=" & tortaren.UserConfig.id & "&IDDispotivo=" & idcliente
                If My.Settings.link_navegador Then
                    Process.Start(link)
                Else
                    If My.Settings.monitor_aux = True Then
                    Else
                        ' Even from this WebBrowser form, the intranet link is opened in the MDI's
                        ' WebView2 browser on tab index 2.
                        MDI1.TabControl_principal.SelectTab(2)
                        MDI1.Browser_intra.CoreWebView2.Navigate(link)
                    End If
                End If
                Me.Close()
            End If
        End If
    End Sub

    Public Sub CarregaMapa(idc As Integer, idu As Integer)
        ' Now.Ticks makes every map URL distinct, e.g. idc 3 and idu 7 give
        ' "...index.html?idc=3&idu=7&time=" followed by the current tick count.
        Web.Navigate(tortaren.host_servidor_http & "/in/monitoramento/mapa_tatico/index.html?idc=" & idc & "&idu=" & idu & "&time=" & Now.Ticks)
    End Sub

    Private Sub Form_web_view_nativo_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Stops any pending navigation before the form goes away.
        Web.Stop()
    End Sub
End Class
