' Generic code-and-message envelope whose payload is untyped.
Namespace Modelos
Public Class resposta
    Property codigo As Integer
    Property mensagem As String
    ''' <summary>
    ''' No type is declared, so this is Object and can hold any payload.
    ''' </summary>
    Property dados
End Class
End Namespace
