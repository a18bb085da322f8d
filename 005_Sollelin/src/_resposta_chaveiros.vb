''' <summary>
''' Plain data classes nesting three levels: a response holding codigo and mensagem wraps one
''' _dados_clientes record, which in turn owns a List of Molho entries. Only property storage is
''' defined; dados and molhos stay Nothing until assigned, so readers should check them before use.
''' </summary>
Public Class _resposta_chaveiros
    Public Property codigo As Integer
    Public Property mensagem As String
    Public Property dados As _dados_clientes


    ' Classe para representar a estrutura completa dos dados
    Public Class _dados_clientes
        Public Property id_cliente As Integer
        Public Property conta As String
        Public Property nome_fantazia As String
        Public Property endereco As String
        Public Property chaves As Boolean
        Public Property chaves_fora_status As Boolean
        Public Property molhos As List(Of Molho)
    End Class

    ' Classe para representar os dados dos molhos
    Public Class Molho
        Public Property id As Integer
        Public Property numero As String
        Public Property quantidade As Integer
        Public Property observacao As String
        Public Property [status] As Boolean
        Public Property id_historico As Integer
    End Class

End Class
