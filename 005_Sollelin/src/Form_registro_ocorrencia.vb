Imports System.Text
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json
Imports Sollelin.Modelos

''' <summary>
''' Registro da ocorrência (mnu_oc_registrar): mostra as etapas uma a uma pelo número de tela que
''' cada uma envia em Avancar/Voltar e salva a ocorrência no servidor no fim.
''' Telas: -1 início, 6 morador, 7 visitante, 8 convidado, 10 comentário do operador, 11 do fiscal,
''' 12 do cliente.
''' </summary>
Public Class Form_registro_ocorrencia

    Public MDI_ As MDI
    Public ID_ocorrencia As Integer
    ''' <summary>
    ''' Receives the saved status and concluida after a successful save, so it must not be Nothing
    ''' when saving.
    ''' </summary>
    Public _oc As Modelos._ocorrencias.ocorrencia

    ''' <summary>
    ''' Filled at load with the last row of the client table and handed to the steps that need the
    ''' client.
    ''' </summary>
    Public Dados_Cliente As DataRow
    ''' <summary>
    ''' The occurrence row that every step edits and that salvar sends. The start step writes falso
    ''' into it.
    ''' </summary>
    Public Dados_Ocorrencia As DataRow
    ''' <summary>
    ''' Shared by the visitor and guest steps, which report a new choice through
    ''' _Set_Visitante_Selecionado.
    ''' </summary>
    Public VisitanteSelecionado As Portaria.visitante

    ''' <summary>
    ''' Holds step controls by screen number, each created once and reused, so a step keeps its
    ''' state when the operator comes back to it.
    ''' </summary>
    Private etapas As New Dictionary(Of Integer, UserControl)
    ''' <summary>
    ''' The screen shown now. AtualizaConcluir and bt_concluir_Click act on its step, and Mostrar
    ''' stores it as the origin of the next step.
    ''' </summary>
    Private tela_atual As Integer
    ''' <summary>
    ''' Created only when the resident step is first shown; it stays Nothing otherwise.
    ''' </summary>
    Private portaria As Form_ocorrencia_portaria

    Private Sub Form_registro_ocorrencia_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Settings.tema_cores = 1 Then
            Dim tema As New Tema_layout
            tema.AplayThemeControl(Me)
        End If
    End Sub

    Private Async Sub Form_registro_ocorrencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The occurrence and its client come back in one response.
        Dim resposta_v As ocorrencia_v3 = Await ConsultaOcorrencia(ID_ocorrencia)

        ' AndAlso leaves dados untouched when the call failed. An occurrence with no rows is
        ' treated as a failure too: it is logged and the window closes.
        If resposta_v.codigo = 200 AndAlso resposta_v.dados.ocorrencia.Rows.Count > 0 Then
            ' The occurrence row must be loaded before Mostrar(-1), since the start step is built
            ' from it.
            CarregaDadosOcorrencia(resposta_v.dados.ocorrencia)
            CarregaDadosCliente(resposta_v.dados.cliente)
            Mostrar(-1)
        Else
            MDI_.Log_atividades("Carrega Ocorrencia API" & Environment.NewLine & "ERRO:" & resposta_v.mensagem)
            Close()
        End If

    End Sub

    Sub CarregaDadosCliente(cadastro As DataTable)
        ' Every row overwrites the previous one, so the last row wins. An empty table leaves
        ' Dados_Cliente as Nothing and the labels unchanged.
        For Each cliente As DataRow In cadastro.Rows
            Dados_Cliente = cliente
            ' Conta 123 with nome_fantazia "centro" shows as "123 - CENTRO".
            lbl_cliente.Text = cliente.Item("conta").ToString + " - " + cliente.Item("nome_fantazia").ToString.ToUpper
            lbl_endereco.Text = cliente.Item("endereco").ToString.ToUpper + ", " + cliente.Item("numero").ToString.ToUpper + " - " + cliente.Item("bairro").ToString.ToUpper
        Next
    End Sub

    Sub CarregaDadosOcorrencia(cadastro As DataTable)
        For Each oc As DataRow In cadastro.Rows
            Dados_Ocorrencia = oc
            ' The id is appended to the title as it stands, once for each row.
            Text = Text & oc.Item("id")
        Next
    End Sub

#Region "Etapas"

    ''' <summary>
    ''' Each step gets the rows it needs and handlers for its events before configurar runs. Any
    ''' screen other than -1, 6, 7, 8, 10 or 11 builds the client comment step, which is how 12
    ''' reaches it. The start step has only Avancar wired.
    ''' </summary>
    Private Function CriaEtapa(tela As Integer) As UserControl
        Select Case tela
            Case -1
                Dim inicio As New Control_ocorrencia_inicio
                inicio.Dados_ = Dados_Ocorrencia
                AddHandler inicio.Avancar, AddressOf Etapa_Avancar
                inicio.configurar()
                Return inicio
            Case 6
                ' O morador é atendido no painel de cadastro da janela da portaria.
                portaria = New Form_ocorrencia_portaria
                ' Owner ties the portaria window to this one, keeping it above this window.
                portaria.Owner = Me
                portaria.abre_cadastro_morador()
                ' This step is not created here. It is found by name in the portaria panel after
                ' abre_cadastro_morador builds it, and since it already has a parent, Mostrar
                ' leaves it in that window.
                Dim morador As Control_morador = portaria.MyPanel_cadastro.Controls("Morador1")
                morador.Dados_ = Dados_Ocorrencia
                morador.Dados_Cliente = Dados_Cliente
                morador.MDI_ = MDI_
                AddHandler morador.Avancar, AddressOf Etapa_Avancar
                AddHandler morador.Voltar, AddressOf Etapa_Voltar
                AddHandler morador.Log, AddressOf Etapa_Log
                morador.configurar()
                Return morador
            Case 7
                Dim visitante As New Control_ocorrencia_visitante
                visitante.Dados_ = Dados_Ocorrencia
                visitante.Dados_Cliente = Dados_Cliente
                visitante.MDI_ = MDI_
                ' The current choice is passed once, at creation. Later changes reach this form
                ' only through _Set_Visitante_Selecionado.
                visitante.VisitanteSelecionado = VisitanteSelecionado
                AddHandler visitante.Avancar, AddressOf Etapa_Avancar
                AddHandler visitante.Voltar, AddressOf Etapa_Voltar
                AddHandler visitante.Log, AddressOf Etapa_Log
                AddHandler visitante._Set_Visitante_Selecionado, AddressOf Etapa_Set_Visitante_Selecionado
                visitante.configurar()
                Return visitante
            Case 8
                Dim convidado As New Control_ocorrencia_convidado
                convidado.Dados_ = Dados_Ocorrencia
                convidado.Dados_Cliente = Dados_Cliente
                convidado.MDI_ = MDI_
                convidado.VisitanteSelecionado = VisitanteSelecionado
                AddHandler convidado.Avancar, AddressOf Etapa_Avancar
                AddHandler convidado.Voltar, AddressOf Etapa_Voltar
                AddHandler convidado.Log, AddressOf Etapa_Log
                AddHandler convidado._Set_Visitante_Selecionado, AddressOf Etapa_Set_Visitante_Selecionado
                convidado.configurar()
                Return convidado
            Case 10
                Dim operador As New Control_comentario_operador
                operador.Dados_ = Dados_Ocorrencia
                operador.MDI_ = MDI_
                AddHandler operador.Avancar, AddressOf Etapa_Avancar
                AddHandler operador.Voltar, AddressOf Etapa_Voltar
                AddHandler operador.Log, AddressOf Etapa_Log
                operador.configurar()
                Return operador
            Case 11
                Dim fiscal As New Control_comentario_fiscal
                fiscal.Dados_ = Dados_Ocorrencia
                fiscal.MDI_ = MDI_
                AddHandler fiscal.Avancar, AddressOf Etapa_Avancar
                AddHandler fiscal.Voltar, AddressOf Etapa_Voltar
                AddHandler fiscal.Log, AddressOf Etapa_Log
                fiscal.configurar()
                Return fiscal
            Case Else
                Dim cliente As New Control_comentario_cliente
                cliente.Dados_ = Dados_Ocorrencia
                cliente.MDI_ = MDI_
                AddHandler cliente.Avancar, AddressOf Etapa_Avancar
                AddHandler cliente.Voltar, AddressOf Etapa_Voltar
                AddHandler cliente.Log, AddressOf Etapa_Log
                cliente.configurar()
                Return cliente
        End Select
    End Function

    ''' <summary>
    ''' Mostra a etapa da tela (criada na primeira vez). Indo adiante, a etapa guarda a tela de onde
    ''' veio, para onde o seu Voltar retorna. A do morador fica na janela da portaria, visível só
    ''' nessa etapa.
    ''' </summary>
    Private Sub Mostrar(tela As Integer, Optional avancando As Boolean = True)
        Dim etapa As UserControl = Nothing
        If Not etapas.TryGetValue(tela, etapa) Then
            etapa = CriaEtapa(tela)
            etapas.Add(tela, etapa)
            ' Only a step without a parent goes into Panel_etapas, so the resident step stays in
            ' the portaria window.
            If etapa.Parent Is Nothing Then
                etapa.Dock = DockStyle.Fill
                Panel_etapas.Controls.Add(etapa)
            End If
            ' Searches the step at any depth. Handlers are added only at creation, so showing a
            ' step again does not add them twice.
            For Each ck As CheckBox In etapa.Controls.Find("ck_concluida", True)
                AddHandler ck.CheckedChanged, AddressOf AtualizaConcluir
            Next
        End If

        ' Only forward moves to steps 6 and above record where they came from, and they do it
        ' through late binding, so every such step needs a tela_origem member. Going -1 to 7 to 10
        ' leaves 7 with origin -1 and 10 with origin 7. Going back from 10 to 7 keeps 7's origin
        ' at -1.
        If avancando And tela >= 6 Then
            Dim passo As Object = etapa
            passo.tela_origem = tela_atual
        End If

        ' While the resident step is shown, every control in the panel is hidden, since that step
        ' lives in the portaria window.
        For Each c As Control In Panel_etapas.Controls
            c.Visible = c Is etapa
        Next
        If portaria IsNot Nothing Then portaria.Visible = tela = 6
        tela_atual = tela
        AtualizaConcluir()
    End Sub

    ''' <summary>
    ''' Marcar a etapa visível como concluída desliga o Avançar dela e liga bt_concluir.
    ''' </summary>
    Private Sub AtualizaConcluir()
        ' The box read is always the visible step's, whichever step raised the event. A step
        ' without ck_concluida keeps bt_concluir disabled.
        Dim ck = etapas(tela_atual).Controls.Find("ck_concluida", True)
        bt_concluir.Enabled = ck.Length > 0 AndAlso CType(ck(0), CheckBox).Checked
    End Sub

    ''' <summary>
    ''' O salvar() da etapa grava status 12 e concluida 1 na linha; o da janela a envia.
    ''' </summary>
    Private Sub bt_concluir_Click(sender As Object, e As EventArgs) Handles bt_concluir.Click
        ' Both calls are late bound. The step's salvar is called first, so the window's salvar
        ' serializes the row after the step has had its turn to write into it.
        Dim passo As Object = etapas(tela_atual)
        passo.salvar()
        salvar()
    End Sub

    ''' <summary>
    ''' Início (-1): 6, 7 e 8 abrem morador, visitante e convidado, e só a falsa/acidental (5) deixa
    ''' a ocorrência marcada como falsa. VTR (4) passa pelo comentário do fiscal; o resto vai ao
    ''' comentário do operador. Dos comentários (10 e 12): 12 pede o do cliente e 5 encerra e salva.
    ''' </summary>
    Private Sub Etapa_Avancar(tela_origem As Integer, status As Integer)
        If tela_origem = -1 Then
            ' Only leaving the start step sets falso: 1 for status 5 and 0 for any other status.
            Dados_Ocorrencia("falso") = If(status = 5, 1, 0)
        End If

        ' From 10 or 12, status 12 shows the client comment and every other status saves, not only
        ' 5. From the start, 7 opens the visitor, 4 shows 11 and 2 shows 10. From the fiscal
        ' comment (11) no branch is special: status 4 shows 11 again and any other status shows
        ' 10.
        If tela_origem = 10 Or tela_origem = 12 Then
            If status = 12 Then
                Mostrar(12)
            Else
                salvar()
            End If
        ElseIf tela_origem = -1 And status >= 6 And status <= 8 Then
            Mostrar(status)
        ElseIf status = 4 Then
            Mostrar(11)
        Else
            Mostrar(10)
        End If
    End Sub

    Private Sub Etapa_Voltar(tela_origem As Integer, status As Integer)
        ' tela_origem is not used here. The step sends its target in status, and moving back keeps
        ' that step's recorded origin.
        Mostrar(status, False)
    End Sub

    Private Sub Etapa_Log(log_ As String)
        ' Each message is both listed here with the time and written to the client's log.
        ' Occurrence 55 logging "x" records "Ocorrência 55: x".
        ListBox_log.Items.Add(Now.ToString("HH:mm:ss") & " - " & log_)
        MDI_.registra_log(CInt(Dados_Ocorrencia("id_cliente")), "Ocorrência " & Dados_Ocorrencia("id") & ": " & log_)
    End Sub

    Private Sub Etapa_Set_Visitante_Selecionado(_VisitanteSelecionado As Portaria.visitante)
        ' Steps created after this get the new choice; steps already created keep the one they
        ' were given.
        VisitanteSelecionado = _VisitanteSelecionado
        lbl_visitante.Text = VisitanteSelecionado.nome & " - " & VisitanteSelecionado.destino
    End Sub

#End Region

#Region "Consulta ocorrencia"
    Private Async Function ConsultaOcorrencia(ByVal id As Integer) As Task(Of Modelos.ocorrencia_v3)
        Try
            ' The occurrence id goes at the end of the route.
            Dim rota_consultaclientes As String = "http://" + host_servidor + "/api/v3/monitoramento/ocorrencias/cliente/" & id

            Dim httpRequest_ As HttpWebRequest = CType(WebRequest.Create(New Uri(rota_consultaclientes)), HttpWebRequest)
            httpRequest_.Method = "GET"
            httpRequest_.ContentType = "Application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            Dim httpResponse_ As HttpWebResponse = CType(Await httpRequest_.GetResponseAsync(), HttpWebResponse)

            Dim content_response_ As New StreamReader(httpResponse_.GetResponseStream)
            Dim resposta As String = Await content_response_.ReadToEndAsync()

            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of Modelos.ocorrencia_v3)(resposta)

        Catch ex As Exception
            ' Any failure, including an HTTP error status, becomes code 501 with the reason, so
            ' Load logs it and closes the window.
            Dim _dados As New ocorrencia_v3
            _dados.codigo = 501
            _dados.mensagem = ex.Message
            Return _dados
        End Try
    End Function
#End Region

#Region "Put ocorrencia"
    ''' <summary>
    ''' Envia a linha da ocorrência como Form_ocorrencia_espera: func "salvar" mais os campos da
    ''' linha. Com codigo 200 a janela fecha com OK.
    ''' </summary>
    Private Async Sub salvar()

        ' The table is serialized as an array of row objects, and both outer delimiters are then
        ' cut. So [{ "id": 55, "status": 12 }] becomes "id": 55, "status": 12, ready to splice
        ' into the payload. This relies on the table holding exactly one row.
        Dim json_ As String = JsonConvert.SerializeObject(Dados_Ocorrencia.Table, Newtonsoft.Json.Formatting.Indented)
        json_ = json_.Trim()
        json_ = json_.Substring(1, json_.Length - 2).Trim()
        json_ = json_.Substring(1, json_.Length - 2)

        Try
            Dim host_name_ As String = Environment.MachineName
            Dim rota_consultaclientes As String = "http://" + host_servidor + "/api/v2/ocorrencias/"
            ' On machine PC1 the body becomes {"func":"salvar", "host_":"PC1", "id": 55, "status":
            ' 12}.
            Dim payload_nota As String = "{""func"":""salvar"", ""host_"":""" + host_name_ + """, " + json_ + "}"

            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(payload_nota.ToString())
            Dim httpRequest_ As WebRequest = WebRequest.Create(rota_consultaclientes)
            httpRequest_.Method = "PUT"
            httpRequest_.ContentLength = byteArray.Length
            httpRequest_.ContentType = "application/json"
            httpRequest_.Headers("Authorization") = "Basic " + Convert.ToBase64String(Encoding.Default.GetBytes("API_USER:API_PASSWORD"))
            ' The body must be written and the stream closed before the response is requested.
            Using dataStream As Stream = Await httpRequest_.GetRequestStreamAsync()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using _response As WebResponse = Await httpRequest_.GetResponseAsync(), reader As New StreamReader(_response.GetResponseStream)
                Dim resposta_ = JsonConvert.DeserializeObject(Of resposta)(Await reader.ReadToEndAsync())

                If resposta_.codigo = 200 Then
                    ' _oc gets the saved status and concluida so the caller sees them after OK.
                    _oc.status = Dados_Ocorrencia("status")
                    _oc.concluida = Dados_Ocorrencia("concluida")
                    Me.DialogResult = DialogResult.OK
                    Close()
                Else
                    MDI_.Log_atividades("PUT Registro Ocorrência:" & resposta_.codigo & Environment.NewLine & "Mensagem:" & resposta_.mensagem)
                End If
            End Using

        Catch ex As WebException
            ' Only WebException is caught. Connection failures and HTTP error statuses are logged,
            ' and the window stays open for another try.
            MDI_.Log_atividades("PUT Registro Ocorrência:" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try

    End Sub
#End Region

End Class
