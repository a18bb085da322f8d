''' <summary>
''' Entry of the update list read from the update server; Form1 takes the first one.
''' tipo "0" runs the setup, "1" updates the station, "2" ends the cycle. The atualizar_* flags
''' and estacao are 1 for each file to download.
''' </summary>
Public Class _atualizacoes
    Public Property url_64 As String
    Public Property url_86 As String
    Public Property url_setup_64 As String
    Public Property url_setup_86 As String
    Public Property tipo As String
    Public Property versao As String
    Public Property revisao As String
    Public Property estacao As Integer
    Public Property atualizar_mosaico As Integer
    Public Property atualizar_viewpopup As Integer
    Public Property atualizar_viewrecord As Integer
End Class
