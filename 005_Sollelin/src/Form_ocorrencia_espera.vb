Imports System.Text
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json
Imports Sollelin.Modelos

''' <summary>
''' Puts a monitoring occurrence on hold: on load it fills the hold-reason list and, when an
''' occurrence id was given, fetches that occurrence and its client on a background thread. The
''' fetched rows are handed back to the UI thread through Invoke and kept in Dados_Ocorrencia and
''' Dados_Cliente. On confirm, the occurrence row is updated with the hold settings, serialized and
''' sent by PUT. If the server replies with code 200, the caller's _oc object is updated, the client
''' tab is removed and the form closes with DialogResult.OK. Failures are reported through
''' MDI_.Log_atividades, so MDI_ must be set before the form loads.
''' </summary>
Public Class Form_ocorrencia_espera


    Public MDI_ As MDI
    Public ID_ocorrencia As Integer
    Public _oc As Modelos._ocorrencias.ocorrencia
    ''' <summary>
    ''' The thread is built once when the form is created, so carrega can start it only once per
    ''' instance; a second Start on the same Thread throws.
    ''' </summary>
    Dim _tarefa As System.Threading.ParameterizedThreadStart = AddressOf carrega_
    Dim tarefa_ As System.Threading.Thread = New System.Threading.Thread(_tarefa)
    Dim Data_inicio_ As DateTime
    Dim f_portaria As New Form_ocorrencia_portaria

    ''' <summary>
    ''' Holds the last row received from the server; it stays Nothing until the background load
    ''' succeeds.
    ''' </summary>
    Public Dados_Cliente As DataRow
    Public Dados_Ocorrencia As DataRow


    Private Sub Form_ocorrencia_espera_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the theme is applied again each time the form regains focus
        ' while the setting equals 1.
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Sub Form_ocorrencia_espera_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The reasons are requested regardless of the id, so the combo is filled even when no
        ' occurrence is loaded.
        CarregaMotivos()
        If ID_ocorrencia > 0 Then
            carrega(ID_ocorrencia)
        End If

    End Sub

    ''' <summary>
    ''' Marked as a background thread so an unfinished request does not keep the process alive after
    ''' the application closes.
    ''' </summary>
    Sub carrega(id As Integer)
        tarefa_.IsBackground = True
        tarefa_.Start(id)
    End Sub


    Sub CarregaDadosCliente(cadastro As DataTable)
        ' Each row overwrites the fields and labels, so the last row wins; an empty table leaves
        ' the labels and Dados_Cliente untouched.
        For Each cliente As DataRow In cadastro.Rows

            Dados_Cliente = cliente
            lbl_cliente.Text = cliente.Item("conta").ToString + " - " + cliente.Item("nome_fantazia").ToString.ToUpper
            lbl_endereco.Text = cliente.Item("endereco").ToString.ToUpper + ", " + cliente.Item("numero").ToString.ToUpper + " - " + cliente.Item("bairro").ToString.ToUpper

        Next
    End Sub

    Sub CarregaDadosOcorrencia(cadastro As DataTable)
        For Each oc As DataRow In cadastro.Rows

            Dados_Ocorrencia = oc
            ' The id is appended to the existing caption for every row, so each call adds to the
            ' title again.
            Text = Text & oc.Item("id")


        Next
    End Sub
    Private Sub t_tempo_ValueChanged(sender As Object, e As EventArgs) Handles t_tempo.ValueChanged
        Dim tempo_ As Double = t_tempo.Value
        ' The minutes are added to midnight to display the value as a time; for example, 90 gives
        ' a time of 01:30.
        Dim d1 As Date = "00:00"
        Label_tempo.Text = "Tempo de espera: " & DateAdd(DateInterval.Minute, tempo_, d1)
    End Sub

    Private Sub Button_cancela_Click(sender As Object, e As EventArgs) Handles Button_cancela.Click
        Close()
    End Sub


#Region "Consulta ocorrencia"


    Private Async Function ConsultaOcorrencia_old(ByVal id As Integer) As Task(Of DataTable)
        Try
            Dim rota_consultaclientes As String = "http://" + host_servidor + "/API/ocorrencias/" & id

            Dim httpRequest_ As HttpWebRequest = Nothing
            Dim httpResponse_ As HttpWebResponse = Nothing

            Dim uri_ As New Uri(rota_consultaclientes)



            httpRequest_ = CType(WebRequest.Create(uri_), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            httpResponse_ = CType(httpRequest_.GetResponse(), HttpWebResponse)


            Dim content_response_ As New StreamReader(httpResponse_.GetResponseStream)
            Dim resposta As String = Await content_response_.ReadToEndAsync()

            ' Replies of three characters or fewer, or the literal "401", are treated as no data
            ' and give an empty table.
            If resposta.Length > 3 And resposta.ToString <> "401" Then
                ' The reply is an array, so it is wrapped under the key "Dados" so that Json.NET
                ' reads it as a DataSet holding one table with that name.
                resposta = "{""Dados"": " & resposta & "}"
                Dim ds_resposta As DataSet = JsonConvert.DeserializeObject(Of DataSet)(resposta)
                Dim dt_resposta As DataTable = ds_resposta.Tables("Dados")
                Return dt_resposta
            End If
            Return New DataTable
        Catch ex As Exception

            ' Invoke marshals the log call to the UI thread, because this code can run on the
            ' background thread started by carrega.
            Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Consulta Cliente" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New DataTable
        End Try
    End Function
    Private Async Function ConsultaOcorrencia(ByVal id As Integer) As Task(Of Modelos.ocorrencia_v3)
        Try

            Dim rota_consultaclientes As String = "http://" + host_servidor + "/api/v3/monitoramento/ocorrencias/cliente/" & id

            Dim httpRequest_ As HttpWebRequest = Nothing
            Dim httpResponse_ As HttpWebResponse = Nothing

            Dim uri_ As New Uri(rota_consultaclientes)



            httpRequest_ = CType(WebRequest.Create(uri_), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            httpResponse_ = CType(httpRequest_.GetResponse(), HttpWebResponse)


            Dim resposta As String = ""
            Using httpResponse_
                Using content_response_ As New StreamReader(httpResponse_.GetResponseStream)
                    resposta = Await content_response_.ReadToEndAsync()
                End Using
            End Using


            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of Modelos.ocorrencia_v3)(resposta)


        Catch ex As Exception

            ' Any failure is turned into a reply with codigo 501 and the exception message, so
            ' carrega_ takes its non-200 branch and logs that message.
            Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Consulta Cliente" & Environment.NewLine & "ERRO:" & ex.Message)
            Dim _dados As New ocorrencia_v3
            _dados.codigo = 501
            _dados.mensagem = ex.Message
            Return _dados
        End Try
    End Function


#End Region

    Private Delegate Sub chamar_funcao_simples()
    Private Delegate Sub CarregaDataTable(ByVal dados As DataTable)
    Private Delegate Sub log_sistema(ByVal entrada As String)
    ''' <summary>
    ''' Runs on tarefa_; every UI change goes through Invoke. Only JSON serialization and
    ''' null-reference errors are caught here.
    ''' </summary>
    Public Async Sub carrega_(id)

        Try
            Dim resposta_v As ocorrencia_v3 = Await ConsultaOcorrencia(id)
            If resposta_v.codigo = 200 Then
                ' The occurrence table is loaded first, then the client table, so Dados_Ocorrencia
                ' is filled before the client labels change.
                Me.Invoke(New CarregaDataTable(AddressOf CarregaDadosOcorrencia), resposta_v.dados.ocorrencia)
                Me.Invoke(New CarregaDataTable(AddressOf CarregaDadosCliente), resposta_v.dados.cliente)


            Else

                Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Carrega Ocorrencia API" & Environment.NewLine & "ERRO:" & resposta_v.mensagem)
            End If

        Catch ex As Newtonsoft.Json.JsonSerializationException
            Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Carrega Ocorrencia" & Environment.NewLine & "ERRO:" & ex.Message)

        Catch ex As NullReferenceException
            Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Carrega Ocorrencia" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try

    End Sub

#Region "Put ocorrencia"
    Private Async Sub Button_confirma_Click(sender As Object, e As EventArgs) Handles Button_confirma.Click

        Dim json_ As String
        ' A reason is required because its three-digit prefix becomes id_motivo_espera below.
        If Combo_motivo.SelectedIndex = -1 Then
            MsgBox("Selecione um motivo pré-definido, se necessário  informe uma observação!", vbInformation + vbOKOnly, "TORTAREN - Estação")
            Exit Sub
        End If

        ' Nothing is sent if the occurrence has not loaded yet or its load failed.
        If Dados_Ocorrencia Is Nothing Then
            Exit Sub
        End If

        Dados_Ocorrencia.Item("status") = 8
        Dados_Ocorrencia.Item("espera") = 1
        Dados_Ocorrencia.Item("tempo_espera") = t_tempo.Value
        If ck_aguardar_desarme.Checked = True Then
            Dados_Ocorrencia.Item("espera_proximo_desarme") = 1
        Else
            Dados_Ocorrencia.Item("espera_proximo_desarme") = 0
        End If

        Dados_Ocorrencia.Item("observacao_espera") = txt_comentario.Text
        Dados_Ocorrencia.Item("alerta") = 0
        ' Takes the zero-padded id added by CarregaMotivos, for example "007" from "007 - Motivo";
        ' this works only for ids of up to three digits.
        Dados_Ocorrencia.Item("id_motivo_espera") = Combo_motivo.Text.Substring(0, 3)

        ' The whole table is serialized, so it should hold a single row. For example,
        ' [{"id":5,"status":8}] loses its brackets in the next step and its braces in the one
        ' after, leaving "id":5,"status":8.
        json_ = JsonConvert.SerializeObject(Dados_Ocorrencia.Table, Newtonsoft.Json.Formatting.Indented)
        json_ = json_.Trim()
        json_ = json_.Substring(1, json_.Length - 2).Trim()
        json_ = json_.Substring(1, json_.Length - 2)

        Try
            Dim host_name_ As String = Environment.MachineName
            Dim rota_consultaclientes As String = "http://" + host_servidor + "/api/v2/ocorrencias/"
            ' The stripped row fields are merged into one object after func and host_, giving for
            ' example {"func":"salvar", "host_":"PC1", "id":5,"status":8}.
            Dim payload_nota As String = "{""func"":""salvar"", ""host_"":""" + host_name_ + """, " + json_ + "}"



            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(payload_nota.ToString())
            Dim httpRequest_ As WebRequest


            httpRequest_ = WebRequest.Create(rota_consultaclientes)
            httpRequest_.Method = "PUT"
            httpRequest_.ContentLength = byteArray.Length
            httpRequest_.ContentType = "application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            Using dataStream As Stream = httpRequest_.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
                dataStream.Close()
            End Using
            Dim content_response_ As String = ""
            Using _response As WebResponse = httpRequest_.GetResponse()


                Using reader = New StreamReader(_response.GetResponseStream)
                    content_response_ = Await reader.ReadToEndAsync()
                End Using
            End Using



            Dim resposta_ = Newtonsoft.Json.JsonConvert.DeserializeObject(Of resposta)(content_response_)

            ' _oc is changed only after the server accepts the update, so the caller never sees
            ' hold values that were not saved.
            If resposta_.codigo = 200 Then

                _oc.espera = True
                _oc.status = 8
                _oc.espera_proximo_desarme = ck_aguardar_desarme.Checked
                _oc.observacao_espera = txt_comentario.Text
                _oc.id_motivo_espera = Combo_motivo.Text.Substring(0, 3)
                ' The text after the first " - " is the reason's description; for "007 - Motivo"
                ' this gives "Motivo".
                _oc.motivo_espera = Combo_motivo.Text.Substring(Combo_motivo.Text.IndexOf(" - ") + 3)

                ' DialogResult is set before Close so that a caller using ShowDialog receives OK,
                ' and the client tab is removed before the form closes.
                Me.DialogResult = DialogResult.OK
                MDI_.remove_tab_conta(Me.Dados_Ocorrencia.Item("id_cliente"))
                Close()

            Else
                Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "PUT Espera:" & resposta_.codigo & Environment.NewLine & "Mensagem:" & resposta_.mensagem)
            End If

        Catch ex As WebException

            ' Only WebException is caught here; HTTP error statuses raised by GetResponse end up
            ' in this branch.
            Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "MNU Atende OC:" & Environment.NewLine & "ERRO:" & ex.Message)

        End Try


    End Sub
#End Region

#Region "Consulta Motivos"
    Private Async Function ConsultaMotivos() As Task(Of DataTable)
        Try

            Dim rota_consultaclientes As String = "http://" + host_servidor + "/API/MotivosEspera/"

            Dim httpRequest_ As HttpWebRequest = Nothing
            Dim httpResponse_ As HttpWebResponse = Nothing

            Dim uri_ As New Uri(rota_consultaclientes)



            httpRequest_ = CType(WebRequest.Create(uri_), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            httpResponse_ = CType(httpRequest_.GetResponse(), HttpWebResponse)


            Dim resposta As String = ""
            Using httpResponse_
                Using content_response_ As New StreamReader(httpResponse_.GetResponseStream)
                    resposta = Await content_response_.ReadToEndAsync()
                End Using
            End Using

            ' Uses the same empty-reply and "401" checks, and the same "Dados" wrapping, as the
            ' other list queries.
            If resposta.Length > 3 And resposta.ToString <> "401" Then
                resposta = "{""Dados"": " & resposta & "}"
                Dim ds_resposta As DataSet = JsonConvert.DeserializeObject(Of DataSet)(resposta)
                Dim dt_resposta As DataTable = ds_resposta.Tables("Dados")
                Return dt_resposta
            End If
            Return New DataTable
        Catch ex As Exception
            Me.Invoke(New log_sistema(AddressOf MDI_.Log_atividades), "Consulta Motivos Espera:" & Environment.NewLine & "ERRO:" & ex.Message)
            Return New DataTable
        End Try
    End Function

    Public Async Sub CarregaMotivos()

        ' The list is cleared before the request, so it stays empty while waiting and also when
        ' the query fails and returns an empty table.
        Combo_motivo.Items.Clear()
        Dim dt_motivos As DataTable = Await ConsultaMotivos()

        For Each dado As DataRow In dt_motivos.Rows

            Dim id As String = dado.Item("id")
            ' Ids are padded to three digits so that Button_confirma_Click can read them back with
            ' Substring(0, 3); for example, 7 becomes "007".
            id = id.PadLeft(3, "0")
            Me.Combo_motivo.Items.Add(id + " - " & dado.Item("motivo"))
        Next

    End Sub

#End Region

End Class
