''' <summary>
''' Carries four settable string properties: versao plus product, assembly and company names.
''' </summary>
Public Class _versao
    Public Property versao As String
    Public Property ProductName As String
    Public Property AssemblyName As String
    Public Property CompanyName As String

End Class
