Imports System.IO

Public Class clicktocall

    ''' <summary>
    ''' Never throws. On failure it returns the text "Discador - RequestDados: " plus the error
    ''' message, so callers must inspect the result.
    ''' </summary>
    Public Function RequestDadosWeb(ByVal pstrURL As String) As String
        Dim lobj_WebRequest As System.Net.WebRequest
        Dim lobj_WebResponse As System.Net.WebResponse = Nothing
        Dim lstr_retorno As String = ""
        Dim lobj_sr As StreamReader = Nothing

        Try
            ' Cria objeto de requisição baseado na URL fornecida.
            lobj_WebRequest = System.Net.WebRequest.Create(pstrURL)
            ' Faz a requisição e espera a resposta.
            lobj_WebResponse = lobj_WebRequest.GetResponse()
            ' Cria uma stream leitora baseada na stream de resposta.
            lobj_sr = New StreamReader(lobj_WebResponse.GetResponseStream())
            ' Le a stream até o seu final.
            lstr_retorno = lobj_sr.ReadToEnd()
        Catch exp As Exception
            Return "Discador - RequestDados: " & exp.Message
        Finally
            ' Agora temos que fechar as streans que foram utilizadas na requisição.
            ' Fecha a stream leitora.
            If lobj_sr IsNot Nothing Then lobj_sr.Close()
            ' Fecha a stream de resposta.
            If lobj_WebResponse IsNot Nothing Then lobj_WebResponse.Close()

        End Try

        '' Retorna o HTML da requisição.
        Return lstr_retorno

    End Function

    Public Function call2phone(modo As String, host As String, porta As String, origem As String, descricao As String, destino As String)

        Dim URL_chamada As String = ""
        Try
            ' Lets the UI repaint before the blocking request.
            Application.DoEvents()
            URL_chamada = modo & "://" & host & "/scripts/disca.php?destino=" & Uri.EscapeDataString(If(destino, "")) & "&ramal=" & Uri.EscapeDataString(If(origem, "")) & "&descricao=" & Uri.EscapeDataString(If(descricao, ""))
            Return RequestDadosWeb(URL_chamada)

        Catch exp As Exception
            Return "Erro: " & exp.Message
        End Try

    End Function

    ''' <summary>
    ''' Liga do ramal do operador para o número, pelo script do servidor web da central.
    ''' </summary>
    Public Function disca_telefone_estacao_usuario(numero As String) As String
        Return call2phone("http", New Uri(tortaren.host_servidor_http).Authority, "", tortaren.UserConfig.telefonia_numero_ramal, "Usuario", numero)
    End Function

    Public Function disca_telefone_estacao_cliente(numero As String) As String
        Return call2phone("http", New Uri(tortaren.host_servidor_http).Authority, "", tortaren.UserConfig.telefonia_numero_ramal, "Cliente", numero)
    End Function

#Region "Campanhas Discador"

#End Region


End Class
