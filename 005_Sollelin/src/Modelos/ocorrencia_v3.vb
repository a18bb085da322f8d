' Wraps a codigo and mensagem around three DataTables: cliente, ocorrencia and historico.
Namespace Modelos
Public Class ocorrencia_v3
    Property codigo As Integer
    Property mensagem As String
    Property dados As Dados_
    Class Dados_
        Property cliente As DataTable
        Property ocorrencia As DataTable
        Property historico As DataTable
    End Class
End Class
End Namespace
