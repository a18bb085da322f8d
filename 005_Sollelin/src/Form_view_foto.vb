''' <summary>
''' Mostra uma foto (arquivos da ocorrência, fotos e plantas do cliente). A janela toma o tamanho da
''' foto; uma foto maior que a tela menos 150 pixels é reduzida na mesma proporção.
''' </summary>
Public Class Form_view_foto
    Public MDI_ As MDI
    Private MaxLargura As Long = Screen.PrimaryScreen.Bounds.Width - 150
    Private MaxAltura As Long = Screen.PrimaryScreen.Bounds.Height - 150

    Private Sub Form_view_foto_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Public Sub exibe_foto(ByVal imagem_ As Image)
        If imagem_.Width > MaxLargura Or imagem_.Height > MaxAltura Then
            Me.ClientSize = NovoTamanho(imagem_.Size, New Size(MaxLargura, MaxAltura))
        Else
            Me.ClientSize = imagem_.Size
        End If
        PictureBox_foto.Image = imagem_
    End Sub

    ''' <summary>
    ''' Tamanho de Original reduzido para caber em Nova sem mudar a proporção.
    ''' </summary>
    Private Function NovoTamanho(ByVal Original As Size, ByVal Nova As Size) As Size
        Dim escala As Double = Math.Min(Nova.Width / Original.Width, Nova.Height / Original.Height)
        Return New Size(CInt(Original.Width * escala), CInt(Original.Height * escala))
    End Function
End Class
