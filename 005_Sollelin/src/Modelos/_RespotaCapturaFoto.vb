' Holds a photo-capture response: code, message, token and image data as text.
Namespace Modelos
    Public Class _RespotaCapturaFoto
        Public Property codigo As Integer
        Public Property mensagem As String
        Public Property Token As String
        Public Property image_data As String
    End Class
End Namespace
