' Stores a display string and an identifier in private backing fields, and ToString hands back the
' display string.
Namespace Modelos
Public Class CheckedListBoxItem
    Private _value As String
    Private _id As String


    Public Property Value As String
        Get
            Return _value
        End Get
        Set(value As String)
            _value = value
        End Set
    End Property

    Public Property id As String
        Get
            Return _id
        End Get
        Set(value As String)
            _id = value
        End Set
    End Property

    ''' <summary>
    ''' A list that renders items through ToString shows Value, not id.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Value
    End Function

End Class
End Namespace
