' Declares two property-only data classes, one for occurrence statuses with icon indexes and one
' for occurrence types with images, priority and sound settings, holding no logic.
Namespace Modelos
Public Class Status_Ocorrencias
    Public Property id As Integer
    Public Property descricao As String
    Public Property icone_index As Integer
    Public Property icone_alerrta_index As Integer
End Class
Public Class Tipos_Ocorrencias
    Public Property id As Integer
    Public Property tipo_ocorrencia As String
    Public Property ativa As Boolean
    Public Property imagem As String
    Public Property imagem_open As String
    Public Property imagem_ As Integer
    Public Property prioridade As Boolean
    Public Property som As Integer
End Class
End Namespace
