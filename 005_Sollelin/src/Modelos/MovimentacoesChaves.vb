' Holds the data of one movement record: customer, occurrence, service order and user ids, a
' document, a host, a withdrawal flag and the moved items.
Namespace Modelos
Public Class MovimentacoesChaves
    Property id_cliente As Integer
    Property id_ocorrencia As Integer
    Property id_ordemServico As Integer
    Property id_usuario As Integer
    Property usuario_sistema_nome As String
    Property nome As String
    Property observacao As String
    Property retirada As Boolean
    Property documento As String
    Property documento_tipo As Integer
    Property host As String
    ''' <summary>
    ''' The list starts as Nothing, so code that adds items must create it first.
    ''' </summary>
    Property _itens As List(Of molho_movimentado) = Nothing

    Public Class molho_movimentado
        Property id As String
        Property observacao As String
    End Class
End Class
End Namespace
