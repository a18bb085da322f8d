' Pairs a result code and message with an untyped DataTable payload.
Namespace Modelos
Public Class _Agenda
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As DataTable
End Class
End Namespace
