' Pairs a result code and message with one Portaria.visitante payload.
Namespace Modelos
Public Class _RespostaVisitante
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As Portaria.visitante
End Class
End Namespace
