' Pairs a result code and message with one _Cliente_novo.Usuario payload.
Namespace Modelos
Public Class _RespostaUsuario
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As _Cliente_novo.Usuario
End Class
End Namespace
