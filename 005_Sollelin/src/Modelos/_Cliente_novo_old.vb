' Plain data holder grouping an integer, a text value and a Dados_ value.
Namespace Modelos
Partial Public Class _Cliente_novo_old

    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As Dados_

End Class
End Namespace
