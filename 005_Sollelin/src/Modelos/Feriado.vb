' Holds one holiday record; Data is a String, so no date format is enforced, and the scope flags
' are independent.
Namespace Modelos
    Public Class Feriado
        Property id As Integer
        Property Data As String
        Property Descricao As String
        Property cidade As String
        Property municipal As Boolean
        Property estadual As Boolean
        Property nacional As Boolean
        Property feriado As Boolean
    End Class

End Namespace
