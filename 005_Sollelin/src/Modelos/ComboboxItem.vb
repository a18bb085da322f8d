' Holds a Text shown via ToString, an arbitrary Value object and a Checked flag.
Namespace Modelos
Public Class ComboboxItem
    Public Property Text As String
    Public Property Value As Object
    Public Property Checked As Boolean
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
End Namespace
