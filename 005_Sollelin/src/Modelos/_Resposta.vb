' Holds a reply's status code and message, with codigo as text.
Imports Newtonsoft.Json

Namespace Modelos
Public Class _Resposta
    Public Property codigo As String
    Public Property mensagem As String
End Class
End Namespace
