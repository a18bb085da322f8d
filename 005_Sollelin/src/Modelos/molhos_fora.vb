' Holds a response envelope whose list of nested chaveiro records ties a key number and notes to a
' client, an occurrence and a time.
Namespace Modelos
Public Class molhos_fora
    Property codigo As Integer
    Property mensagem As String
    Property dados As List(Of chaveiro)

    Public Class chaveiro
        Property id_chaves As Integer
        Property id_cliente As Integer
        Property id_ocorrencia As Integer
        Property numeroChave As Integer
        Property observacaoChave As String
        Property conta As String
        Property nome_fantazia As String
        Property nome As String
        Property observacao As String
        ''' <summary>
        ''' DateTime is a value type, so it reads DateTime.MinValue when never set.
        ''' </summary>
        Property data As DateTime
    End Class
End Class
End Namespace
