' Carries one command with its argument, along with the DVR, screen, layout, user, host and
' connection flags it applies to. The class has no logic, so unset fields keep Integer 0, Boolean
' False and String Nothing.
Namespace Modelos
Public Class ComandoHSL
    Public Property ID_DVR As Integer
    Public Property numero_tela As Integer
    Public Property p2p As Boolean
    Public Property tcp As Boolean
    Public Property IntelbrasCloud As Boolean
    Public Property IntelbrasNumeroSerie As String
    Public Property intelbrasPortaAleatoria As Boolean
    Public Property IntelbrasPortaTCP As Integer
    Public Property IntelbrasPortaRTSP As Integer
    Public Property fabricante As Integer
    Public Property id_layout As Integer
    Public Property comando As String
    Public Property argumento As String
    Public Property usuario As String
    Public Property host As String

End Class
End Namespace
