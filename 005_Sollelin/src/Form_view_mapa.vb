''' <summary>
''' Mapa do cliente em janela solta (MDI.CarregaPopUpMapa). A posição e o tamanho com que a janela
''' fecha ficam nas configurações, e o MDI abre a próxima no mesmo lugar.
''' </summary>
Public Class Form_view_mapa
    Public _MDI As MDI
    Public _IDCliente As Integer

    Private Sub Form_view_mapa_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    ''' <summary>
    ''' Com o navegador ainda não iniciado, atribuir Source o inicia e navega em seguida.
    ''' </summary>
    Public Sub CarregaMapaURL(url As String)
        Browser_mapa.Source = New Uri(url)
    End Sub

    Private Sub Form_view_mapa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.view_mapa_tatico_posicao = Me.Location
        My.Settings.view_mapa_tatico_tamanho = Me.Size
        My.Settings.Save()
    End Sub
End Class
