' Shows an occurrence's photo page from the server in an embedded browser and opens a photo in a
' viewer when that page navigates to a "#" fragment. carregar_arquivos must run first, because it
' stores the id that DocumentCompleted uses to recognise the base page. The fragment text becomes
' the photo name, and foto_ocorrencia downloads that JPEG, decodes it and hands it with MDI_ to
' Form_view_foto. The window position is saved to settings on close, and a theme is applied on
' activation when tema_cores is 1.
Imports System.IO
Imports System.Net
Imports System.Security.Authentication

Public Class Form_arquivos_ocorrencia
    Dim idOCorrencia As Integer
    Public MDI_ As MDI

    Private Sub Form_arquivos_ocorrencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub carregar_arquivos(_idOcorrencia As Integer)
        idOCorrencia = _idOcorrencia

        Web_fotos.Navigate(host_servidor_http & "/in/monitoramento/fotos_ocorrencia.aspx?id=" & _idOcorrencia)
    End Sub

    Private Sub Web_fotos_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles Web_fotos.DocumentCompleted

        Dim LINK As String
        LINK = Web_fotos.Document.Url.OriginalString
        ' The theme parameters are removed so that comparison and extraction work with any theme,
        ' e.g. "...aspx?id=7&tema=dark#15" becomes "...aspx?id=7#15", which yields "15".
        LINK = LINK.Replace("&tema=padrao", "")
        LINK = LINK.Replace("&tema=dark", "")


        ' Reaching the base page itself means no photo was chosen.
        If LINK = host_servidor_http & "/in/monitoramento/fotos_ocorrencia.aspx?id=" & idOCorrencia Then
            Exit Sub
        Else

            LINK = LINK.Replace(host_servidor_http & "/in/monitoramento/fotos_ocorrencia.aspx?id=" & idOCorrencia & "#", "")


            ' A bare trailing "#" leaves an empty string, which is ignored.
            If LINK.Length > 0 Then
                foto_ocorrencia(LINK)
            End If

        End If
    End Sub

    Sub foto_ocorrencia(id As String)

        Dim url As String = host_servidor_http & "/imagens/fotos/ocorrencias/" & id & ".jpg"

        Dim image As System.Drawing.Image

        Dim dados_foto As Byte()
        Try
            Using webClient As New WebClient
                dados_foto = webClient.DownloadData(url)
            End Using
        Catch ex As WebException
            Exit Sub
        End Try

        image = New Bitmap(New MemoryStream(dados_foto))


        Dim frm As New Form_view_foto()
        frm.MDI_ = MDI_
        frm.exibe_foto(image)
        frm.Text = "Imagem Capturada"
        frm.Show()

    End Sub

    Private Sub Form_arquivos_ocorrencia_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.arquivos_ocorrencia_posicao = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub Form_arquivos_ocorrencia_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If My.Settings.tema_cores = 1 Then
            Dim NewTheme As New Tema_layout
            'apply the theme to the control
            NewTheme.AplayThemeControl(Me)

        End If
    End Sub
End Class
