Public Class MyListBoxItem
    Public Property id As Integer
    Public Property observacao As String
    Public Property Enabled As Boolean
    ' Sobrescreve o método ToString para definir como o item será exibido no ListBox
    Public Overrides Function ToString() As String
        ' The ListBox shows observacao as the item text. id and Enabled are not displayed.
        Return observacao
    End Function
End Class
