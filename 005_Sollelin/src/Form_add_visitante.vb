Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Sollelin.Modelos

''' <summary>
''' Cadastro de um visitante ou prestador para o cliente da ocorrência (Dados_Ocorrencia_). Com o
''' resultado OK, _NewVisitante é o visitante gravado pelo servidor, já com o seu id.
''' </summary>
Public Class Form_add_visitante
    ''' <summary>
    ''' Builds a visitor record from the form's text boxes and the occurrence row, posts it to the
    ''' server as JSON and, on code 200, keeps the server's reply and closes with OK.
    ''' Dados_Ocorrencia_ must be set before confirming, because the client and occurrence ids are
    ''' read from it. salvar does not throw; any failure becomes a reply with code 501, whose
    ''' message the click handler shows in lbl_status while the form stays open.
    ''' </summary>
    Public Dados_Ocorrencia_ As DataRow
    Public MDI_ As MDI
    Public _NewVisitante As Portaria.visitante

    Private Sub Form_add_visitante_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Public Async Function salvar(novo As Portaria.visitante) As Task(Of _RespostaVisitante)
        Try
            ' ContentLength must be the UTF-8 byte count, not the string length, because accented
            ' names take more than one byte per character.
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(novo))
            Dim httpRequest_ As WebRequest = WebRequest.Create("http://" + host_servidor + "/api/v3/portaria/visitantes/")
            httpRequest_.Method = "POST"
            httpRequest_.ContentLength = byteArray.Length
            httpRequest_.ContentType = "application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            ' The body is written and its stream closed before the response is awaited.
            Using dataStream As Stream = Await httpRequest_.GetRequestStreamAsync()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using
            ' A non-success HTTP status makes GetResponseAsync throw a WebException, so server
            ' errors also end in the 501 branch below.
            Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
                Return JsonConvert.DeserializeObject(Of _RespostaVisitante)(Await reader.ReadToEndAsync())
            End Using
        Catch ex As Exception
            MDI_.Log_atividades("Cadastro Visitante:" & Environment.NewLine & "ERRO:" & ex.Message)
            ' Code 501 marks a local failure, so the caller needs to check only codigo.
            Return New _RespostaVisitante With {.codigo = 501, .mensagem = ex.Message}
        End Try
    End Function

    Private Async Sub bt_confirma_Click(sender As Object, e As EventArgs) Handles bt_confirma.Click
        If txt_nome.Text.Trim.Length = 0 Then
            MsgBox("Informe o nome do visitante!", MsgBoxStyle.Exclamation, "TORTAREN - Ocorrências")
            Exit Sub
        End If

        Dim novo As New Portaria.visitante With {
            .id_cliente = CInt(Dados_Ocorrencia_("id_cliente")),
            .id_ocorrencia = CInt(Dados_Ocorrencia_("id")),
            .prestador = ck_prestador.Checked,
            .eqf = Not ck_prestador.Checked,
            .data = Now,
            .nome = txt_nome.Text.Trim,
            .documento = txt_documento.Text.Trim,
            .celular = txt_celular.Text.Trim,
            .empresa = txt_empresa.Text.Trim,
            .destino = txt_destino.Text.Trim,
            .motivo = txt_motivo.Text.Trim,
            .observacao = txt_observacao.Text.Trim}

        ' Disabling the button while the request runs stops a second click from posting the same
        ' visitor twice. Since salvar catches its own errors, the button is always re-enabled.
        bt_confirma.Enabled = False
        Dim resposta_ As _RespostaVisitante = Await salvar(novo)
        bt_confirma.Enabled = True

        If resposta_.codigo = 200 Then
            _NewVisitante = resposta_.dados
            Me.DialogResult = DialogResult.OK
            Close()
        Else
            lbl_status.Text = resposta_.mensagem
        End If
    End Sub
End Class
