Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Sollelin.Modelos
Imports Sollelin.Modelos._Cliente_novo

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

#Region "Consultas API"

    ''' <summary>
    ''' GET de uma rota da API do servidor; uma falha na requisição lança a exceção para quem chamou.
    ''' </summary>
    Private Function ConsultaApi(rota As String) As String
        ' Using disposes both the response and the reader, even when ReadToEnd throws.
        Using response As WebResponse = NovaRequisicao("GET", rota).GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Listas sem modelo próprio chegam como resposta, com as linhas em dados. Um codigo diferente
    ''' de 200 lança a mensagem do servidor.
    ''' </summary>
    Private Async Function ConsultaTabela(rota As String) As Task(Of DataTable)
        ' ConsultaApi blocks until the server answers, so it runs on a pool thread to keep the UI
        ' responsive.
        Dim json As String = Await Task.Run(Function() ConsultaApi(rota))
        Dim r As resposta = JsonConvert.DeserializeObject(Of resposta)(json)
        If r.codigo <> 200 Then Throw New Exception(r.mensagem)
        ' Json.NET converts the dados array into a DataTable. If dados is not a JSON array, the
        ' cast throws and the caller's Catch logs it.
        Return CType(r.dados, JArray).ToObject(Of DataTable)()
    End Function

    ''' <summary>
    ''' As an Async Sub this returns to its caller at the first Await, so the Carrega* methods below
    ''' return before their grid is filled. With AutoGenerateColumns off, only the designer's
    ''' columns are shown. Any failure is logged under the funcao label, and the grid keeps its
    ''' previous data.
    ''' </summary>
    Private Async Sub CarregaGrid(grid As DataGridView, rota As String, funcao As String)
        Try
            Dim dt As DataTable = Await ConsultaTabela(rota)
            grid.AutoGenerateColumns = False
            grid.DataSource = dt
        Catch ex As Exception
            Log_atividades(funcao & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "Abas de status"

    Public Sub CarregaFalhas()
        CarregaGrid(Grid_falhas, "/api/v3/monitoramento/falhas/", "Carrega Falhas")
    End Sub

    Public Sub CarregaSemComunicacao()
        CarregaGrid(GridComunicacao, "/api/v3/monitoramento/sem_comunicacao/", "Carrega Sem Comunicação")
    End Sub

    Public Sub CarregaDesarmados()
        CarregaGrid(Grid_Desarmados, "/api/v3/monitoramento/desarmados/", "Carrega Desarmados")
    End Sub

    Public Sub CarregaPermanencias()
        CarregaGrid(GridPermanencias, "/api/v3/monitoramento/permanencias/", "Carrega Permanências")
    End Sub

    Public Async Sub CarregaChavesFora()
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/chaves/fora/"))
            Dim r As molhos_fora = JsonConvert.DeserializeObject(Of molhos_fora)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            GridViewChavesFora.AutoGenerateColumns = False
            GridViewChavesFora.DataSource = r.dados
        Catch ex As Exception
            Log_atividades("Carrega Chaves Fora" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    Public Async Sub CarregaImagensDesarmados()
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/imagens/desarmados/"))
            Dim r As ClienteImagensDesarmados = JsonConvert.DeserializeObject(Of ClienteImagensDesarmados)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            Grid_imagens_desarmados.AutoGenerateColumns = False
            Grid_imagens_desarmados.DataSource = r.dados
        Catch ex As Exception
            Log_atividades("Carrega Imagens Desarmados" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' _Imagens_Fabricantes guarda a lista completa (o filtro de fabricantes é montado dela); a
    ''' grade recebe a lista filtrada. O Tag do filtro de status segue o ícone (0 pendente, 1
    ''' desconectado, 2 conectado), enquanto status_conexao usa 1 para ON-LINE e 2 para OFF-LINE.
    ''' </summary>
    Public Async Sub CarregaImagensDispositivos()
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/imagens/dispositivos/"))
            Dim r As ClienteImagensDispositivos = JsonConvert.DeserializeObject(Of ClienteImagensDispositivos)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            _Imagens_Fabricantes = r.dados

            Dim lista As IEnumerable(Of ClienteImagensDispositivos.Device) = r.dados
            If bt_imagens_aplicar_filtro.Checked Then
                ' Maps the icon index in Tag to a status_conexao value. Tag 0 gives 0 (pending),
                ' Tag 1 (disconnected) gives 2 (OFF-LINE), and Tag 2 (connected) gives 1
                ' (ON-LINE). A Tag above 2 raises an index error, which the outer Catch logs. CInt
                ' of an empty Tag is 0.
                Dim status As Integer = New Integer() {0, 2, 1}(CInt(drop_imagens_status_conexao_filtro.Tag))
                Dim fabricante As String = drop_imagens_fabricante_dispositivo.Text
                lista = lista.Where(Function(d) d.status_conexao = status And (fabricante = "" Or fabricante = "Todos" Or d.frabricante = fabricante))
            End If
            Dim busca As String = txt_imagens_busca_parametro.Text
            If busca <> "" Then
                ' Tag 2 searches by device serial; any other Tag value searches by account.
                If CInt(drop_imagens_pesquisar_parametro.Tag) = 2 Then
                    ' Prefixing "" turns a Nothing serial into an empty string, so Contains does
                    ' not throw on devices without one.
                    lista = lista.Where(Function(d) ("" & d.p2p_device_serial).Contains(busca))
                Else
                    lista = lista.Where(Function(d) ("" & d.conta).Contains(busca))
                End If
            End If

            ' Both counters come from the full r.dados list, not the filtered one, so they show
            ' totals whatever filter is active.
            lbl_imagens_status_conectado.Text = r.dados.Where(Function(d) d.status_conexao = 1).Count & " Conectados"
            lbl_imagens_desconectado.Text = r.dados.Where(Function(d) d.status_conexao = 2).Count & " Desconectados"

            GridView_imagens_dispositivos.AutoGenerateColumns = False
            ' The first load binds the list directly. Later loads go through
            ' RefreshGridImagensDispositivos, and if that throws, the whole list is bound again.
            If GridView_imagens_dispositivos.DataSource Is Nothing Then
                GridView_imagens_dispositivos.DataSource = lista.ToList()
            Else
                Try
                    RefreshGridImagensDispositivos(GridView_imagens_dispositivos, lista.ToList())
                Catch ex As Exception
                    ' Mesma quantidade de linhas, mas outros dispositivos: recarrega a lista inteira.
                    GridView_imagens_dispositivos.DataSource = lista.ToList()
                End Try
            End If
        Catch ex As Exception
            Log_atividades("Carrega Imagens Dispositivos" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fabricantes_ guarda todas as conexões (o filtro de tipos é montado dela); a grade recebe as
    ''' linhas filtradas. As colunas seguem a ordem da grade; as ocultas 15 a 19 escolhem os ícones.
    ''' </summary>
    Public Async Sub CarregaIPGRS()
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/monitoramento/conexoes_ip/"))
            Dim r As _v3._resposta_ConexaoIPGPRS = JsonConvert.DeserializeObject(Of _v3._resposta_ConexaoIPGPRS)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)

            Dim todas As New DataTable
            ' DataColumns created only by name have type String. Every value is therefore stored
            ' as text, and the filters below compare strings.
            For Each coluna As String In {"id", "conta", "nome_fantazia", "ultima_conexao", "tipo_modulo_ip", "modelo", "versao", "host", "operadora", "status_conexao", "status", "via", "canal_ip", "sim_card", "nivel_sinal"}
                todas.Columns.Add(coluna)
            Next
            For Each c As _v3._ConexaoIPGPRS In r.dados
                todas.Rows.Add(c.id, c.conta, c.nome_fantazia, c.ultima_conexao, c.tipo_modulo_ip, c.modelo, c.versao, c.host, c.operadora, c.status_conexao, c.status, c.via, c.canal_ip, c.sim_card, c.nivel_sinal)
            Next
            ' Fabricantes_ gets the complete table before filtering, so the type filter can still
            ' offer every type.
            Fabricantes_ = todas

            Dim linhas As IEnumerable(Of DataRow) = todas.AsEnumerable()
            If ToolStripButton_aplicar_filtro.Checked Then
                Dim status As String = CStr(ToolStripDropDownButton_filtra_status_con.Tag)
                Dim via As String = CStr(ToolStripDropDownButton_filtra_con.Tag)
                Dim tipo As String = ToolStripComboBox_fabricante.Text
                linhas = linhas.Where(Function(l) l("status") = status And (via = "2" Or l("via") = via) And (tipo = "" Or tipo = "Todos" Or l("tipo_modulo_ip") = tipo))
            End If
            Dim conta As String = ToolStripTextBox_conta.Text
            If conta <> "" Then linhas = linhas.Where(Function(l) l("conta").ToString.Contains(conta))
            ' CopyToDataTable throws on an empty sequence, so when no row passes the filters the
            ' grid gets an empty copy of the schema instead.
            Dim dados As DataTable = If(linhas.Any(), linhas.CopyToDataTable(), todas.Clone())

            ' Status 2 is counted as connected, 1 as disconnected and 0 as pending, always over
            ' the unfiltered data.
            lbl_status_conectados.Text = r.dados.Where(Function(c) c.status = 2).Count & " Conectado"
            lbl_status_desconectados.Text = r.dados.Where(Function(c) c.status = 1).Count & " Desconectado"
            lbl_status_aguardando.Text = r.dados.Where(Function(c) c.status = 0).Count & " Pendente"

            DataGridView_ip_gprs.AutoGenerateColumns = False
            If DataGridView_ip_gprs.DataSource Is Nothing Then
                DataGridView_ip_gprs.DataSource = dados
            Else
                ' Once the grid is bound, later loads go through RefresGridIPGRS instead of
                ' replacing DataSource.
                RefresGridIPGRS(DataGridView_ip_gprs, dados)
            End If
        Catch ex As Exception
            Log_atividades("Carrega Conexões IP/GPRS" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fabricantes_radio_ guarda todos os rádios (os filtros de fabricante e modelo são montados
    ''' dela); a grade recebe as linhas filtradas.
    ''' </summary>
    Public Async Sub CarregaRadios()
        Try
            Dim todos As DataTable = Await ConsultaTabela("/api/v3/monitoramento/radios/")
            ' Fabricantes_radio_ keeps the complete table, so the manufacturer and model filters
            ' can offer every value even while a filter is active.
            Fabricantes_radio_ = todos

            Dim linhas As IEnumerable(Of DataRow) = todos.AsEnumerable()
            If ToolStripButton_filtra_radio.Checked Then
                Dim fabricante As String = ToolCombo_radio_fabricante.Text
                Dim modelo As String = ToolSCombo_radio_modelo.Text
                If fabricante <> "" And fabricante <> "Todos" Then linhas = linhas.Where(Function(l) l("radio_fabricante").ToString = fabricante)
                If modelo <> "" And modelo <> "Todos" Then linhas = linhas.Where(Function(l) l("radio_modelo").ToString = modelo)
            End If
            Dim conta As String = ToolStripTextBox_radios_conta.Text
            If conta <> "" Then linhas = linhas.Where(Function(l) l("conta").ToString.Contains(conta))

            DataGridRadios.AutoGenerateColumns = False
            ' An empty filter result binds an empty clone of the table, because CopyToDataTable
            ' throws when there are no rows.
            DataGridRadios.DataSource = If(linhas.Any(), linhas.CopyToDataTable(), todos.Clone())
        Catch ex As Exception
            Log_atividades("Carrega Rádios" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "Ocorrencias e eventos"

    ''' <summary>
    ''' These flags are set while a query is in flight, so a timer tick that arrives meanwhile is
    ''' skipped rather than overlapping the query.
    ''' </summary>
    Dim consultando_ocorrencias As Boolean
    Dim consultando_eventos As Boolean
    ''' <summary>
    ''' Highest event id received so far. It starts at 0, so the first query asks for events after
    ''' id 0.
    ''' </summary>
    Dim ultimo_evento As Integer

    ''' <summary>
    ''' Monta um grupo do TreeView por tipo de ocorrência ativo e guarda os parâmetros em
    ''' _ParametrosOcorrencias. Roda no Load antes de carrega_ocorrencias, que pendura as ocorrências
    ''' nesses grupos.
    ''' </summary>
    Public Sub inicia_treview()
        Try
            ' This request runs synchronously on the calling thread, so the form waits until the
            ' parameters arrive.
            Dim r As _RespostaParametrosOcorrencias = JsonConvert.DeserializeObject(Of _RespostaParametrosOcorrencias)(ConsultaApi("/api/v3/monitoramento/parametros_ocorrencias/"))
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            _ParametrosOcorrencias = r.dados

            TreeView_ocorrencias.BeginUpdate()
            TreeView_ocorrencias.Nodes.Clear()
            For Each tipo As Tipos_Ocorrencias In r.dados.tipos.Where(Function(t) t.ativa)
                ' grupos and sons_ocorrencias are keyed by the occurrence type id.
                ' AdicionaOcorrencias reads them to label groups and to choose the sound for each
                ' new occurrence.
                grupos(tipo.id) = tipo.tipo_ocorrencia
                sons_ocorrencias(tipo.id) = tipo.som
                ' The node key is the type id as text. AdicionaOcorrencias finds the group again
                ' by that key (Nodes(CStr(oc.tipo))), and the node's image index comes from
                ' imagem_.
                TreeView_ocorrencias.Nodes.Add(CStr(tipo.id), tipo.tipo_ocorrencia, tipo.imagem_, tipo.imagem_)
            Next
            TreeView_ocorrencias.EndUpdate()
        Catch ex As Exception
            Log_atividades("Inicia Treeview" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chamado no Load e a cada consulta periódica; uma consulta ainda em andamento faz a próxima
    ''' ser ignorada.
    ''' </summary>
    Public Async Sub carrega_ocorrencias()
        ' The flag is set before the first Await and cleared in Finally, so a failed query does
        ' not block the queries that follow.
        If consultando_ocorrencias Then Exit Sub
        consultando_ocorrencias = True
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/monitoramento/ocorrencias/"))
            Dim r As _ocorrencias = JsonConvert.DeserializeObject(Of _ocorrencias)(json)
            If r.codigo = 200 Then
                ' AdicionaOcorrencias rebuilds the tree, so it runs on the UI thread through
                ' Invoke.
                Invoke(New CarregaDadosOcorrencias(AddressOf AdicionaOcorrencias), r.dados)
            Else
                mostra_log(r.mensagem)
            End If
        Catch ex As Exception
            mostra_log("Carrega Ocorrências: " & ex.Message)
            tortaren.log_local("Carrega Ocorrências" & Environment.NewLine & "ERRO:" & ex.Message)
        Finally
            consultando_ocorrencias = False
        End Try
    End Sub

    ''' <summary>
    ''' Refaz os filhos de cada grupo (Tag = a ocorrência). Marca em ocorrencia_mudou as ocorrências
    ''' novas ou com outro status e em ocorrencia_alerta as que estão em alerta; uma ocorrência que
    ''' não estava na fila toca o som do seu tipo. A seleção volta para o nó da mesma ocorrência na
    ''' árvore nova. A fila com que a janela abre não soa: só depois dela Libera_som fica ligado.
    ''' </summary>
    Private Sub AdicionaOcorrencias(dados As List(Of _ocorrencias.ocorrencia))
        ' Captures the status of every occurrence now in the tree, by id, before the groups are
        ' cleared. The new list is then compared against this snapshot.
        Dim status_anterior As New Dictionary(Of Integer, Integer)
        For Each grupo As TreeNode In TreeView_ocorrencias.Nodes
            For Each no As TreeNode In grupo.Nodes
                Dim antiga As _ocorrencias.ocorrencia = no.Tag
                status_anterior(antiga.id) = antiga.status
            Next
        Next

        TreeView_ocorrencias.BeginUpdate()
        For Each grupo As TreeNode In TreeView_ocorrencias.Nodes
            grupo.Nodes.Clear()
        Next

        For Each oc As _ocorrencias.ocorrencia In dados
            Dim grupo As TreeNode = TreeView_ocorrencias.Nodes(CStr(oc.tipo))
            ' An occurrence whose type has no group (its type was not active in inicia_treview) is
            ' skipped. It gets no node, no change flag and no sound.
            If grupo Is Nothing Then Continue For

            ' An occurrence counts as changed when its id was absent from the snapshot or its
            ' status differs. For example, id 10 with status 1 before and 3 now gives True.
            ocorrencia_mudou(oc.id) = Not status_anterior.ContainsKey(oc.id) OrElse status_anterior(oc.id) <> oc.status
            ' Only ids that were not in the previous tree trigger a sound. A status change alone
            ' marks the occurrence as changed but plays nothing.
            If Not status_anterior.ContainsKey(oc.id) Then tocar_som_ocorrencia(sons_ocorrencias(oc.tipo))
            ocorrencia_alerta(oc.id) = oc.alerta

            Dim status As Status_Ocorrencias = _ParametrosOcorrencias.status.FirstOrDefault(Function(s) s.id = oc.status)
            Dim no As New TreeNode(oc.conta & " - " & oc.nome_cliente)
            no.Name = CStr(oc.id)
            no.Tag = oc
            If status IsNot Nothing Then
                ' When the status is in the parameters, its icon index is used (the alert variant
                ' when alerta is set). Otherwise an image key is built: status 3 in alert gives
                ' "status_3_1.png".
                no.ImageIndex = If(oc.alerta, status.icone_alerrta_index, status.icone_index)
                no.ToolTipText = status.descricao & " - " & oc.data
            Else
                no.ImageKey = "status_" & oc.status & "_" & If(oc.alerta, 1, 0) & ".png"
            End If
            ' Copying both the index and the key keeps the same icon when the node is selected,
            ' whichever of the two was set above.
            no.SelectedImageIndex = no.ImageIndex
            no.SelectedImageKey = no.ImageKey
            grupo.Nodes.Add(no)
        Next

        For Each grupo As TreeNode In TreeView_ocorrencias.Nodes
            ' Each group's label is its type name plus the number of children in parentheses. A
            ' type named X with 3 occurrences reads "X (3)", and an empty group shows just "X".
            grupo.Text = grupos(CInt(grupo.Name)) & If(grupo.Nodes.Count > 0, " (" & grupo.Nodes.Count & ")", "")
        Next
        TreeView_ocorrencias.ExpandAll()

        If node_selecionado IsNot Nothing Then
            ' node_selecionado still refers to a node from the tree that was just cleared. The
            ' search uses its Name (the occurrence id) across all levels, and the reference then
            ' moves to the new node. If the occurrence is gone, the old reference stays.
            Dim achados() As TreeNode = TreeView_ocorrencias.Nodes.Find(node_selecionado.Name, True)
            If achados.Length > 0 Then
                node_selecionado = achados(0)
                TreeView_ocorrencias.SelectedNode = node_selecionado
            End If
        End If
        TreeView_ocorrencias.EndUpdate()
        ' Set only after the first pass. The first batch therefore finds Libera_som off in
        ' tocar_som_ocorrencia, even though every occurrence in it is new.
        Libera_som = True
    End Sub

    ''' <summary>
    ''' O som som_N dos recursos, em segundo plano pelo My.Computer.Audio (que o bt_mute para), com as
    ''' regras de tocar_som: nada com a estação muda ou com estacao_sons do usuário diferente de 1.
    ''' </summary>
    Private Sub tocar_som_ocorrencia(som As Integer)
        If estacao_muda = False And Libera_som = True And tortaren.UserConfig.estacao_sons = 1 Then
            Try
                ' With som 3, the stream is the resource "som_3". Any failure to load or play it
                ' is only logged locally, and monitoring carries on.
                My.Computer.Audio.Play(My.Resources.ResourceManager.GetStream("som_" & som), AudioPlayMode.Background)
            Catch ex As Exception
                tortaren.log_local("Som da ocorrência som_" & som & ": " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Pede só os eventos depois do último já mostrado, para que a consulta periódica não repita
    ''' linhas.
    ''' </summary>
    Public Async Sub carrega_eventos()
        If consultando_eventos Then Exit Sub
        consultando_eventos = True
        Try
            ' Only events after ultimo_evento are requested. AdicionaEventos raises that value
            ' after each batch.
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/monitoramento/eventos/?ultimo=" & ultimo_evento))
            Dim r As _eventos = JsonConvert.DeserializeObject(Of _eventos)(json)
            If r.codigo = 200 Then
                Invoke(New AdicionaObjetoEventos(AddressOf AdicionaEventos), r.dados)
            Else
                mostra_log(r.mensagem)
            End If
        Catch ex As Exception
            mostra_log("Carrega Eventos: " & ex.Message)
            tortaren.log_local("Carrega Eventos" & Environment.NewLine & "ERRO:" & ex.Message)
        Finally
            consultando_eventos = False
        End Try
    End Sub

    Private Sub AdicionaEventos(eventos As List(Of _eventos.evento))
        For Each ev As _eventos.evento In eventos
            AdicionaEvento(ev)
            ' O evento também vai para a aba aberta do cliente.
            If ControleEventosClientes(ev.id_cliente) IsNot Nothing Then ControleEventosClientes(ev.id_cliente).AddRowEventoGrid(ev)
            ' Keeps the largest id seen, whatever order the events arrive in. The next query then
            ' starts after the newest one.
            If ev.id > ultimo_evento Then ultimo_evento = ev.id
        Next
    End Sub

    ''' <summary>
    ''' Mesma linha de Eventos_.AddRowEventoGrid, com o id do cliente na coluna 11 de Grid_eventos.
    ''' </summary>
    Private Sub AdicionaEvento(evento As _eventos.evento)
        Dim frame_photo As String = "imagem_32_off"
        Dim disable_start_play As String = "play_video_event_32_off"
        Dim disable_start_gps As String = "gps_32_off"

        ' The photo icon turns on when the picture URL has more than one character.
        If evento.p2p_alarmPicUrl.Length > 1 Then frame_photo = "imagem_32"
        ' The video icon needs a non-zero channel. recState 0 shows the normal icon, a positive
        ' recState shows the active icon, and a negative value leaves it off.
        If evento.p2p_channel <> 0 Then
            If evento.p2p_recState = 0 Then
                disable_start_play = "play_video_event_32"
            ElseIf evento.p2p_recState > 0 Then
                disable_start_play = "play_video_event_32_on"
            End If
        End If
        If evento.StatusGeolocation = 200 Then disable_start_gps = "gps_32_on"

        ' The order of the values must match the columns of Grid_eventos. The hidden columns after
        ' the id keep the picture URL, device, channel, coordinates and alarm id that the icon
        ' clicks use.
        Grid_eventos.Rows.Add(My.Resources.ResourceManager.GetObject("led_" & evento.tipo), evento.data, evento.linha, evento.conta, evento.particao & " - " & evento.nome_particao, evento.eqe, evento.Descricao_evento, evento.argumento, My.Resources.ResourceManager.GetObject(frame_photo), My.Resources.ResourceManager.GetObject(disable_start_play), My.Resources.ResourceManager.GetObject(disable_start_gps), evento.id_cliente, evento.p2p_alarmPicUrl, evento.p2p_isEncrypt, evento.id_ocorrencia, evento.p2p_IDDevice, evento.p2p_channel, evento.p2p_alarmStart, evento.latitude, evento.longitude, evento.speed, evento.p2p_alarmId)

        ' Caps the grid at 100 rows: each row added beyond that removes the oldest one at the top.
        If Grid_eventos.Rows.Count > 100 Then Grid_eventos.Rows.RemoveAt(0)
        ' Moves the current cell to the new last row, so the grid scrolls to the latest event.
        Grid_eventos.CurrentCell = Grid_eventos(0, Grid_eventos.RowCount - 1)
        ' Events of type 1 and 5 get dark red text.
        If evento.tipo = 5 Or evento.tipo = 1 Then
            Grid_eventos.Rows(Grid_eventos.RowCount - 1).DefaultCellStyle.ForeColor = Color.FromArgb(128, 0, 0)
        End If
    End Sub

#End Region

#Region "Navegadores e processos de imagens"

    Public Async Sub InitializeBrowserCoreWebViewAsync()
        ' The handler is attached and initialization requested only while CoreWebView2 does not
        ' exist yet, so repeated calls do nothing.
        If Browser_intra.CoreWebView2 Is Nothing Then
            AddHandler Browser_intra.CoreWebView2InitializationCompleted, AddressOf Browser_CoreWebView2InitializationCompleted
            Await Browser_intra.EnsureCoreWebView2Async()
        End If
    End Sub

    Public Async Sub Mapa_InitializeBrowserCoreWebViewAsync()
        If Browser_mapa.CoreWebView2 Is Nothing Then
            AddHandler Browser_mapa.CoreWebView2InitializationCompleted, AddressOf Browser_CoreWebView2InitializationCompleted
            Await Browser_mapa.EnsureCoreWebView2Async()
        End If
    End Sub

    ''' <summary>
    ''' Both browsers share this handler. Only a successful initialization is logged; a failed one
    ''' produces no message.
    ''' </summary>
    Private Sub Browser_CoreWebView2InitializationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2InitializationCompletedEventArgs)
        If e.IsSuccess Then
            mostra_log("Navegador Inicializado!")
        End If
    End Sub

    ''' <summary>
    ''' Nomes dos visualizadores e mosaicos iniciados a partir da pasta Imagens.
    ''' </summary>
    Private ReadOnly processos_cftv() As String = {"popupViewRMTP", "popupViewTCPJFL", "popupViewTCPIntelbras", "popupViewTCP", "popupViewWeb", "popupViewp2p", "popupAcessoViewp2p", "popupAcessoViewISAPI", "popupViewEzcloud", "ViewRecord", "ViewRecordTCPJFL", "ViewRecordTCPIntelbras", "ViewRecordTCPHikvision", "ViewRecordEZ", "mosaicop2p", "mosaicoWD", "mosaico", "mosaicoEZ"}

    ''' <summary>
    ''' Encerra os visualizadores e mosaicos que ficaram abertos.
    ''' </summary>
    Private Sub FechaProcessoCFTV()
        For Each nome As String In processos_cftv
            ' Every process matching each name is killed. A process that cannot be killed is
            ' logged, and the loop moves on to the rest.
            For Each p As Process In Process.GetProcessesByName(nome)
                Try
                    p.Kill()
                Catch ex As Exception
                    tortaren.log_local("Fecha Processo CFTV " & nome & ": " & ex.Message)
                End Try
            Next
        Next
    End Sub

    ''' <summary>
    ''' Na saída: manda parar os mosaicos e fecha os visualizadores.
    ''' </summary>
    Private Sub FechaCFTV()
        ' Stop_cameras runs with both flag values before any process is killed, so the stop
        ' commands go out while the viewers are still running.
        Stop_cameras(False)
        Stop_cameras(True)
        FechaProcessoCFTV()
    End Sub

#End Region

#Region "Carrega cliente"

    Private Sub LimparGrids()
        grid_usuarios.Rows.Clear()
        grid_telefones_usuario.Rows.Clear()
        grid_diario_central.Rows.Clear()
        grid_historico_cliente.Rows.Clear()
        grid_notas.Rows.Clear()
        ' Clears the status icons created by icone_alerta, so the next client starts with a new
        ' set.
        MyPanel_icones.Controls.Clear()

        lbl_IDCliente.Text = "0"
        lbl_IDCliente_comando.Text = "0"
        lbl_cadastro_conta.Text = "0"
        For Each l As Label In {lbl_nome_fantasia, lbl_razao_social, lbl_cadastro_grupo_sub, lbl_endereco_completo, lbl_bairro_complemento, lbl_cidade_uf, lbl_ponto_refe, lbl_palavra_chave, lbl_nome_empresa, lbl_cidade_uf_empresa}
            l.Text = ""
        Next
        img_logo_empresa.Image = Nothing

        ' Removes the optional cadastro tabs (KEY-ID, trackers, phones, key rings), because
        ' CarregaClienteNovo recreates only the ones the new client has.
        RemoveAbaKEYID()
        RemoveAbaRastreadores()
        RemoveAbaTelefones()
        TabControl_cadastro.TabPages.RemoveByKey("TabPageChaveiros")

        ' Painéis, manutenções e imagens do cliente anterior.
        While TabControl_areas.TabPages.Count > 0
            Dim aba As TabPage = TabControl_areas.TabPages(0)
            TabControl_areas.TabPages.Remove(aba)
            aba.Dispose()
        End While
    End Sub

    Private Sub CarregaCadastroCliente(c As Cadastro)
        lbl_IDCliente.Text = c.ID
        lbl_IDCliente_comando.Text = c.ID
        lbl_cadastro_conta.Text = c.conta
        lbl_nome_fantasia.Text = c.nome_fantazia
        lbl_razao_social.Text = c.razao_social
        lbl_cadastro_grupo_sub.Text = c.grupo_descricao & " - " & c.subgrupo_descricao
        lbl_endereco_completo.Text = c.endereco & ", " & c.numero
        lbl_bairro_complemento.Text = c.bairro & " | " & c.complemento
        lbl_cidade_uf.Text = c.cidade & " - " & c.uf
        lbl_ponto_refe.Text = c.ponto_referencia
        lbl_palavra_chave.Text = c.palavra_chave
        lbl_nome_empresa.Text = c.empresa
        lbl_cidade_uf_empresa.Text = c.cidade_empresa
        ' The logo loads from the given path or URL only when one exists. Otherwise the image
        ' stays empty, as LimparGrids left it.
        If Not String.IsNullOrEmpty(c.logo_empresa) Then img_logo_empresa.ImageLocation = c.logo_empresa
    End Sub

    ''' <summary>
    ''' Chamado por Invoke depois de LimparGrids. As abas de telefones e chaveiros vêm antes do
    ''' KEY-ID, que conta 8 abas no cadastro; os painéis e as manutenções vêm antes do D-Guard, que
    ''' conta 2 abas em TabControl_areas.
    ''' </summary>
    Private Sub CarregaClienteNovo(dados As Dados_)
        DadosCliente_new = dados
        Dim c As Cadastro = dados.cadastro
        ' id_cliente_aberto is set first. AtualizaCliente_ compares against it to drop data that
        ' arrives for a client who is no longer open.
        id_cliente_aberto = c.ID

        CarregaCadastroCliente(c)
        SplitContainer_cadastro.Panel1Collapsed = False

        ' A missing user list becomes an empty list, so later code can always iterate it.
        UsuariosCliente = If(dados.Usuarios, New List(Of Usuario))
        CarregaUsuariosCliente(UsuariosCliente)
        CarregaHistoricoNotas(dados.notas)
        If dados.notas IsNot Nothing Then
            ' Only the first note flagged mostra_na_tela opens the background popup.
            Dim nota As Nota = dados.notas.FirstOrDefault(Function(n) n.mostra_na_tela)
            If nota IsNot Nothing Then mostra_popup_fundo(nota.viagem, nota.titulo, nota.mensagem, nota.nome_contato, nota.avisa)
        End If

        Web_fotos.Navigate(tortaren.host_servidor_http & "/in/monitoramento/fotos_cliente.aspx?id=" & c.ID)
        Web_Plantas.Navigate(tortaren.host_servidor_http & "/in/monitoramento/plantas_cliente.aspx?id=" & c.ID)

        CriaAbaTelefonesCliente(c.ID, If(dados.Telefones, New List(Of Telefone)))
        CarregaChaveiros(c.ID, If(dados.chaveiros, New List(Of chaveiro)))
        If c.key_id_ativo Then CarregaKEYID(c.ID, c.key_id_usuario, c.key_id_senha)
        If dados.veiculos IsNot Nothing AndAlso dados.veiculos.Count > 0 Then CarregaRastreadores(c.ID, dados.veiculos)

        If dados.paineis_alarme IsNot Nothing AndAlso dados.paineis_alarme.Count > 0 Then CarregaPaineisCliente(c, dados.paineis_alarme)
        CriaTabManutencoes(c.ID)
        If c.d_guard Then CarregaDGuardCliente(c)
        If dados.imagens IsNot Nothing AndAlso dados.imagens.Count > 0 Then CarregaCFTV(c.ID, c.mostrar_aba_dispositivos_imagens, dados.imagens, dados.layouts_imagens)

        ' The history goes last, after the cadastro and tabs are built. Its result arrives later
        ' through CarregaClienteNovoHistorico.
        CarregaCliente_Historico_(c.ID)
    End Sub

    Private Sub CarregaClienteNovoHistorico(dados As _Cliente_novo_historico.Dados_)
        DiarioCliente = dados.diario
        CarregaHistoricoDiario(dados.diario)
        CarregaHistoricoOcorrencias(dados.historico_ocorrencias)
        ' History for maintenance work is loaded only when the server sends it. It uses
        ' id_cliente_aberto, set by CarregaClienteNovo.
        If dados.historico_manutencoes IsNot Nothing Then CarregaHistoricoManutencoes(id_cliente_aberto, dados.historico_manutencoes)
    End Sub

    ''' <summary>
    ''' Busca de novo os dados do cliente aberto numa thread e reaplica cadastro, usuários, notas,
    ''' painéis e imagens sem limpar a tela; as abas já abertas só são atualizadas.
    ''' </summary>
    Private Sub AtualizaCliente(id As Integer)
        tarefa_atualiza_cliente = New Threading.Thread(AddressOf AtualizaCliente_) With {.IsBackground = True}
        tarefa_atualiza_cliente.Start(id)
    End Sub

    Private Sub AtualizaCliente_(id As Object)
        ' Result blocks only this background thread until GetCliente finishes.
        Dim r As _Cliente_novo = GetCliente(CInt(id)).Result
        If r.codigo <> 200 Then
            Invoke(New log_sistema(AddressOf Log_atividades), r.mensagem)
            Exit Sub
        End If
        ' Drops the answer when another client was opened while the request was running.
        If r.dados.cadastro.ID <> id_cliente_aberto Then Exit Sub

        ' Invoke is synchronous, so UsuariosCliente already holds the new list when it is passed
        ' to CarregaUsuariosCliente two lines below.
        Invoke(Sub()
                   DadosCliente_new = r.dados
                   UsuariosCliente = If(r.dados.Usuarios, New List(Of Usuario))
               End Sub)
        Invoke(New CarregaObjetoCliente(AddressOf CarregaCadastroCliente), r.dados.cadastro)
        Invoke(New CarregaObjetoUsuarios(AddressOf CarregaUsuariosCliente), UsuariosCliente)
        Invoke(New _CarregaHistoricoNotas(AddressOf CarregaHistoricoNotas), r.dados.notas)
        If r.dados.paineis_alarme IsNot Nothing AndAlso r.dados.paineis_alarme.Count > 0 Then
            Invoke(New _CarregaPaineisCliente(AddressOf CarregaPaineisCliente), r.dados.cadastro, r.dados.paineis_alarme)
        End If
        If r.dados.imagens IsNot Nothing AndAlso r.dados.imagens.Count > 0 Then
            Invoke(New _CarregaCFTV(AddressOf CarregaCFTV), r.dados.cadastro.ID, r.dados.cadastro.mostrar_aba_dispositivos_imagens, r.dados.imagens, r.dados.layouts_imagens)
        End If
    End Sub

    Private Sub CarregaUsuariosCliente(lista As List(Of Usuario))
        grid_usuarios.Rows.Clear()
        If lista Is Nothing Then Exit Sub
        For Each u As Usuario In lista
            Dim numeros As String = ""
            ' The user's numbers are joined into one cell, for example "12, 15". Without numbers
            ' the cell stays empty.
            If u.numeros_usuario IsNot Nothing Then numeros = String.Join(", ", u.numeros_usuario.Select(Function(n) n.numero_usuario))
            ' The icon is "usuarios_1" when u.usuario is set and "usuarios_0" otherwise. The GPS
            ' icon follows telemetria.
            grid_usuarios.Rows.Add(u.id, u.importancia, u.nome, My.Resources.ResourceManager.GetObject("usuarios_" & If(u.usuario, 1, 0)), numeros, u.funcao, u.endereco_completo, My.Resources.ResourceManager.GetObject("perfil_usuario"), My.Resources.ResourceManager.GetObject(If(u.telemetria, "gps_32_on", "gps_32_off")))
        Next
    End Sub

    Private Sub CarregaHistoricoNotas(notas As List(Of Nota))
        grid_notas.Rows.Clear()
        If notas Is Nothing Then Exit Sub
        For Each n As Nota In notas
            grid_notas.Rows.Add(n.id, n.inicio, n.titulo, n.nome_contato, n.mensagem)
        Next
    End Sub

    Private Sub CarregaHistoricoDiario(diario As List(Of _Cliente_novo_historico.enetrada_diario))
        grid_diario_central.Rows.Clear()
        If diario Is Nothing Then Exit Sub
        For Each d As _Cliente_novo_historico.enetrada_diario In diario
            grid_diario_central.Rows.Add(d.id, d.data, d.usuario, d.titulo, d.resumo, My.Resources.ResourceManager.GetObject("bt_remove_32"))
        Next
    End Sub

    ''' <summary>
    ''' A coluna 2 mostra o ícone do tipo (imagem_ é o índice na lista de ícones das ocorrências);
    ''' as colunas 5 a 7 são os botões de detalhes, arquivos e vídeo.
    ''' </summary>
    Private Sub CarregaHistoricoOcorrencias(historico_ocorrencias As List(Of _Cliente_novo_historico.ocorrencia_historico))
        grid_historico_cliente.Rows.Clear()
        If historico_ocorrencias Is Nothing Then Exit Sub
        Dim icones As ImageList = TreeView_ocorrencias.ImageList
        For Each o As _Cliente_novo_historico.ocorrencia_historico In historico_ocorrencias
            Dim icone As Image = Nothing
            ' An index outside the occurrence ImageList leaves the icon cell empty instead of
            ' raising an error.
            If o.imagem_ >= 0 And o.imagem_ < icones.Images.Count Then icone = icones.Images(o.imagem_)
            grid_historico_cliente.Rows.Add(o.id, o.data_inicio, icone, o.tipo_ocorrencia, o.nome, My.Resources.ResourceManager.GetObject("formulario_"), My.Resources.ResourceManager.GetObject("imagem_32"), My.Resources.ResourceManager.GetObject("play_video_event_32"), o.descricao)
        Next
    End Sub

#End Region

#Region "Abas do cadastro"

    Private Sub CriaAbaTelefonesCliente(_id_cliente As Integer, _Telefones As List(Of Telefone))
        Dim grid As New DataGridView With {
            .Name = "grid_telefones_cliente",
            .Dock = DockStyle.Fill,
            .ReadOnly = True,
            .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False,
            .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
            .BackgroundColor = SystemColors.ControlLightLight,
            .BorderStyle = BorderStyle.None
        }
        grid.Columns.Add(New DataGridViewImageColumn With {.HeaderText = "", .FillWeight = 10, .ImageLayout = DataGridViewImageCellLayout.Zoom})
        grid.Columns.Add("descricao", "Descrição")
        grid.Columns.Add("numero", "Nº. Telefone")
        For Each t As Telefone In _Telefones
            ' The grid shows the masked number, and the row Tag keeps the raw one.
            Dim i As Integer = grid.Rows.Add(My.Resources.ResourceManager.GetObject("telefone_" & t.tipo), t.descricao, mascara_telefone(t.numero))
            grid.Rows(i).Tag = t.numero
        Next
        ' Double-click dials from the row Tag, so the dialer receives the unmasked number.
        AddHandler grid.CellDoubleClick, AddressOf grid_telefones_cliente_CellDoubleClick

        Dim aba As New TabPage With {.Text = "Telefones", .Name = "TabPageTelefones", .Tag = "TabPageTelefones", .ToolTipText = "Telefones do local"}
        aba.Controls.Add(grid)
        TabControl_cadastro.SuspendLayout()
        TabControl_cadastro.TabPages.Add(aba)
        TabControl_cadastro.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Um duplo clique no telefone do local disca pelo ramal da estação, numa thread, como
    ''' discar_usuario_ faz para os usuários.
    ''' </summary>
    Private Sub grid_telefones_cliente_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' RowIndex -1 is the column header, which holds no phone.
        If e.RowIndex = -1 Then Exit Sub
        Dim grid As DataGridView = sender
        Dim tarefa As New Threading.Thread(AddressOf discar_cliente_) With {.IsBackground = True}
        ' The raw number from the row Tag is passed to discar_cliente_ on a background thread, so
        ' the UI does not wait for the call.
        tarefa.Start(grid.Rows(e.RowIndex).Tag)
    End Sub

    Private Sub RemoveAbaTelefones()
        TabControl_cadastro.SuspendLayout()
        TabControl_cadastro.TabPages.RemoveByKey("TabPageTelefones")
        TabControl_cadastro.ResumeLayout()
    End Sub

    Private Async Sub CarregaChaveiros(idCliente As Integer, _chaveiros As List(Of chaveiro))
        Dim aba As New TabPage With {.Text = "Chaveiros", .Name = "TabPageChaveiros", .Tag = "TabPageChaveiros", .ToolTipText = "Chaveiros do cliente"}
        Dim controle As New Control_Chaveios With {._MDI = Me, ._IDCliente = idCliente, .Dock = DockStyle.Fill}
        AddHandler controle.SelecionaChaveiro, AddressOf Control_Chaveios_SelecionaChaveiro
        aba.Controls.Add(controle)
        TabControl_cadastro.SuspendLayout()
        TabControl_cadastro.TabPages.Add(aba)
        TabControl_cadastro.ResumeLayout()
        ' The tab is added before the key rings load, so it appears while Carregar is still
        ' running.
        Await controle.Carregar(_chaveiros)
    End Sub

    ''' <summary>
    ''' O botão do chaveiro retira (status False) ou devolve (status True) o molho, em nome de quem
    ''' o operador informar.
    ''' </summary>
    Private Async Sub Control_Chaveios_SelecionaChaveiro(sender As Control_Chaveios, _chaveiro As chaveiro)
        ' The new state is the opposite of the current one: status False gives a checkout
        ' (retirada True), and status True gives a return.
        Dim retirada As Boolean = Not _chaveiro.status
        Dim nome As String = InputBox(If(retirada, "Nome de quem retira as chaves:", "Nome de quem devolve as chaves:"), "Chaveiro " & _chaveiro.numero)
        ' An empty or blank name, including a cancelled InputBox, which returns an empty string,
        ' aborts without any request.
        If nome.Trim() = "" Then Exit Sub

        Dim movimento As New MovimentacoesChaves With {
            .id_cliente = sender._IDCliente,
            .id_usuario = tortaren.UserConfig.id,
            .usuario_sistema_nome = tortaren.UserConfig.nome,
            .nome = nome,
            .retirada = retirada,
            .host = Environment.MachineName,
            ._itens = New List(Of MovimentacoesChaves.molho_movimentado) From {New MovimentacoesChaves.molho_movimentado With {.id = _chaveiro.id}}
        }
        Dim r As resposta = Await RegistraRetornoChaves(movimento)
        If r.codigo = 200 Then
            ' The local key ring changes only after the server answers 200. status takes the value
            ' of retirada, so the next click asks for the opposite movement.
            _chaveiro.status = retirada
            _chaveiro.retirada = retirada
            _chaveiro.nome = nome
            _chaveiro.data = Now
            sender.UpdateRow()
        Else
            Log_atividades("Movimentação de Chaves" & Environment.NewLine & "ERRO:" & r.mensagem)
        End If
    End Sub

    Private Sub CarregaRastreadores(id_cliente As Integer, _rastreeadres As List(Of _rastreador))
        Dim aba As New TabPage With {.Text = "Rastreadores", .Name = "TabPageRastreadores", .Tag = "TabPageRastreadores", .ToolTipText = "Veículos rastreados"}
        ' The control is filled through Carregar before its tab is added, so the tab appears
        ' already loaded.
        Dim controle As New Control_Rastreadores With {._MDI = Me, ._IDCliente = id_cliente, .dados = _rastreeadres, .Dock = DockStyle.Fill}
        AddHandler controle.CarregaPopUpMapa, AddressOf CarregaPopUpMapa
        controle.Carregar()
        aba.Controls.Add(controle)
        TabControl_cadastro.SuspendLayout()
        TabControl_cadastro.TabPages.Add(aba)
        TabControl_cadastro.ResumeLayout()
    End Sub

#End Region

#Region "Icones de status"

    Private Sub icone_alerta(name As String, ativo As Boolean, icone As String, legenda As String)
        ' Overload that docks new icons to the left.
        icone_alerta(name, ativo, icone, legenda, DockStyle.Left)
    End Sub

    ''' <summary>
    ''' Um PictureBox por nome em MyPanel_icones; chamadas seguintes com o mesmo nome só trocam
    ''' imagem, legenda e visibilidade.
    ''' </summary>
    Private Sub icone_alerta(name As String, ativo As Boolean, icone As String, legenda As String, Dock As DockStyle)
        Dim pic As PictureBox
        If MyPanel_icones.Controls.ContainsKey(name) Then
            pic = MyPanel_icones.Controls(name)
        Else
            ' Dock and width apply only when the PictureBox is created. Later calls with the same
            ' name keep the original layout.
            pic = New PictureBox With {.Name = name, .Width = 36, .SizeMode = PictureBoxSizeMode.CenterImage, .Dock = Dock}
            MyPanel_icones.Controls.Add(pic)
        End If
        pic.Image = My.Resources.ResourceManager.GetObject(icone)
        _tolt.SetToolTip(pic, legenda)
        pic.Visible = ativo
    End Sub

#End Region

#Region "Abas de eventos por cliente"

    Public Sub nova_aba(p As parametros_nova_aba)
        Dim controle As New Eventos_ With {.Dock = DockStyle.Fill}
        AddHandler controle.Abre_Frame, AddressOf abre_frame
        AddHandler controle.Inicia_popup_rec_sdk, AddressOf Inicia_popup_rec_sdk
        AddHandler controle.CarregaMapaCoordenadas, AddressOf CarregaMapaCoordenadas

        Dim aba As New TabPage With {.Text = p.conta, .Name = "aba_cliente_" & p.id_cliente, .Tag = p, .ToolTipText = p.Cliente}
        aba.Controls.Add(controle)
        TabControl_eventos.TabPages.Add(aba)
        ' Registering the control lets AdicionaEventos forward each live event for this client to
        ' the tab. page_tabs marks the tab as open.
        ControleEventosClientes(p.id_cliente) = controle
        page_tabs(p.id_cliente) = True
        TabControl_eventos.SelectedTab = aba

        ' Loads the client's recent events once; later ones arrive through carrega_eventos.
        CarregaEventosCliente(p.id_cliente, controle)
    End Sub

    ''' <summary>
    ''' Os eventos recentes do cliente; os próximos chegam por carrega_eventos.
    ''' </summary>
    Private Async Sub CarregaEventosCliente(id_cliente As Integer, controle As Eventos_)
        Try
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/monitoramento/eventos/?id_cliente=" & id_cliente))
            Dim r As _eventos = JsonConvert.DeserializeObject(Of _eventos)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            For Each ev As _eventos.evento In r.dados
                controle.AddRowEventoGrid(ev)
            Next
        Catch ex As Exception
            Log_atividades("Carrega Eventos Cliente" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

    Public Sub remove_tab_conta(id_cliente As Integer)
        For Each aba As TabPage In TabControl_eventos.TabPages
            Dim p As parametros_nova_aba = TryCast(aba.Tag, parametros_nova_aba)
            If p IsNot Nothing AndAlso p.id_cliente = id_cliente Then
                ' The loop exits right after removing the tab, because changing TabPages during
                ' For Each would make the next iteration throw.
                TabControl_eventos.TabPages.Remove(aba)
                aba.Dispose()
                Exit For
            End If
        Next
        ' The registrations are cleared even when no tab matched, so live events stop being
        ' forwarded to this client.
        page_tabs(id_cliente) = False
        ControleEventosClientes(id_cliente) = Nothing
    End Sub

    ''' <summary>
    ''' Mostra a foto do evento (p2p_alarmPicUrl); id é a ocorrência do evento.
    ''' </summary>
    Public Async Sub abre_frame(id As Integer, url As String, isEncrypt As Integer, descricao As String, idDevice As Integer, alarmId As String)
        ' The occurrence id is recorded before the download, so it is set even when fetching the
        ' photo fails.
        frame_id_ocorrencia_atvia = id
        Try
            ' The download runs on a pool thread. A failed download or an unreadable image is
            ' logged with the alarm id, and no window opens.
            Dim bytes() As Byte = Await Task.Run(Function() New WebClient().DownloadData(url))
            Dim foto As Image = Image.FromStream(New MemoryStream(bytes))
            Dim visualizador As New Form_view_foto With {.MDI_ = Me, .Text = descricao}
            visualizador.Show()
            visualizador.exibe_foto(foto)
        Catch ex As Exception
            Log_atividades("Abre Frame " & alarmId & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "Agenda"

    ''' <summary>
    ''' dados traz uma linha por intervalo de 10 minutos (0 a 143) com seu status; os que não vêm
    ''' ficam com 2 (vazio). O rótulo passa a nomear a área, achada no painel que o clique na árvore
    ''' acabou de selecionar (na abertura do cliente, CarregaPaineisCliente já o preencheu).
    ''' </summary>
    Public Async Sub CarregaAgenda(id_cliente As Integer, area As Integer, dia As Integer)
        Try
            ' The null-conditional operators leave area_agenda Nothing when no panel is selected
            ' or the panel has no areas. In that case the label keeps its previous text.
            Dim area_agenda = painel_selecionado?.Areas?.FirstOrDefault(Function(a) a.id_cliente = id_cliente And a.area = area)
            If area_agenda IsNot Nothing Then lbl_cliente_area_agenda.Text = area_agenda.descricao
            Dim json As String = Await Task.Run(Function() ConsultaApi("/api/v3/monitoramento/agenda/" & id_cliente & "/" & area & "/" & dia))
            Dim r As _Agenda = JsonConvert.DeserializeObject(Of _Agenda)(json)
            If r.codigo <> 200 Then Throw New Exception(r.mensagem)
            ' The agenda is cleared before the new intervals are added, so intervals absent from
            ' dados go back to their default.
            LimpaAgenda()
            For Each linha As DataRow In r.dados.Rows
                ' Each row marks one 10-minute interval. For example, interval 54 covers minutes
                ' 540 to 550 of the day (09:00 to 09:10).
                Me.Invoke(New AddIntervaloAgenda(AddressOf ADDAgendaDiaIntervalo), {CInt(linha("intervalo")), CInt(linha("status"))})
            Next
            ' Runs once, after all intervals are set.
            AtualizaAgenda()
        Catch ex As Exception
            Log_atividades("Carrega Agenda" & Environment.NewLine & "ERRO:" & ex.Message)
        End Try
    End Sub

#End Region

#Region "CFTV"

    ''' <summary>
    ''' Cria a aba de imagens com o ControlCFTV; _insert a deixa selecionada.
    ''' </summary>
    Private Function CarregaCFTVCliente_CriaControle(_insert As Boolean) As ControlCFTV
        Dim aba As New TabPage With {.Text = "Imagens", .Name = "TabPageImagens", .Tag = "TabPageImagens", .ToolTipText = "Dispositivos de imagens!"}
        Dim controle As New ControlCFTV With {.Name = "ControlCFTV", .Dock = DockStyle.Fill}
        AddHandler controle.play, AddressOf ControlCFTV_play
        AddHandler controle.play_tortaren_imagens, AddressOf play_tortaren_imagens_
        AddHandler controle.play_todas, AddressOf ControlCFTV_play_todas
        AddHandler controle.play_acesso_rapido, AddressOf ControlCFTV_play_acesso_rapido
        AddHandler controle.play_popup, AddressOf ControlCFTV_play_popup
        AddHandler controle.play_popup_gravacoes, AddressOf Inicia_popup_REC
        AddHandler controle.play_popup_p2p, AddressOf ControlCFTV_play_popup_p2p
        AddHandler controle.play_popup_p2p_sdk, AddressOf ControlCFTV_play_popup_p2p_sdk
        AddHandler controle.play_popup_ezcloud, AddressOf ControlCFTV_play_popup_ezcloud
        AddHandler controle.play_popup_p2p_rec, AddressOf ControlCFTV_play_popup_p2p_rec
        AddHandler controle.play_popup_p2p_rec_sdk, AddressOf ControlCFTV_play_popup_p2p_rec_sdk
        AddHandler controle.Open_controles_ptz, AddressOf ControlCFTV_Open_controles_ptz
        AddHandler controle.log, AddressOf ControlCFTV1_log
        AddHandler controle.erro, AddressOf ControlCFTV1_erro
        aba.Controls.Add(controle)

        TabControl_areas.SuspendLayout()
        TabControl_areas.TabPages.Add(aba)
        ' The tab is selected only when the client is set to show the image devices tab.
        If _insert Then TabControl_areas.SelectedTab = aba
        TabControl_areas.ResumeLayout()
        Return controle
    End Function

    ''' <summary>
    ''' Primeira carga: cria a aba e monta a árvore (Carrega); depois só atualiza menus e ícones
    ''' (Update).
    ''' </summary>
    Private Async Sub CarregaCFTV(_IDCliente As Integer, expandir As Boolean, dados As List(Of Imagen), layouts_imagens As List(Of _v2_layout))
        ' Only one images tab exists per client. When it is already there, the existing control is
        ' updated in place instead of a second one being created.
        If TabControl_areas.TabPages.ContainsKey("TabPageImagens") Then
            Dim existente As ControlCFTV = TabControl_areas.Controls.Find("ControlCFTV", True)(0)
            Await existente.Update(dados)
            Exit Sub
        End If

        Dim controle As ControlCFTV = CarregaCFTVCliente_CriaControle(expandir)
        ' Screens, layouts and flags must be set before Carrega, which builds the tree from them.
        controle._telas = tortaren.imagens_telas
        controle._layouts = layouts_imagens
        controle._tortarenImagens = tortaren.Configuracoes("imagens_ativo")
        controle._mostrar_aba_dispositivos_imagens = expandir
        Await controle.Carrega(dados)
    End Sub

    Private Sub ControlCFTV_play(_camera As CameraItem)
        Play_Camera(DadosCliente_new.cadastro.conta & " " & DadosCliente_new.cadastro.nome_fantazia, _camera)
    End Sub

    Private Sub ControlCFTV_play_todas(device As Imagen, p2p As Boolean, sdk As Boolean, idDevice As Integer)
        Play_Mosaico(idDevice, 0)
    End Sub

    Private Sub ControlCFTV_play_acesso_rapido(device As Imagen, p2p As Boolean, sdk As Boolean, idDevice As Integer, _IDLayout As Integer)
        Play_Mosaico(idDevice, _IDLayout)
    End Sub

    ''' <summary>
    ''' Manda ao mosaico, num só comando, até 16 câmeras do dispositivo; mosaico leva o layout de
    ''' acesso rápido (0 para todas).
    ''' </summary>
    Private Sub Play_Mosaico(idDevice As Integer, mosaico As Integer)
        Dim controle As ControlCFTV = TabControl_areas.Controls.Find("ControlCFTV", True)(0)
        ' Takes the device's cameras, capped at 16, in list order.
        Dim cameras As List(Of CameraItem) = controle._cameras_.Where(Function(c) c.id_dvr = idDevice).Take(16).ToList()
        If cameras.Count = 0 Then Exit Sub
        Dim primeira As CameraItem = cameras(0)
        ' The first camera decides the mosaic type. For example, a camera with tcp, without p2p or
        ' Ezcloud, and with id_fabricante 1 gives WD True and EZ False. One with Ezcloud and
        ' another manufacturer gives EZ True.
        Dim WD As Boolean = primeira.tcp And Not primeira.p2p And Not primeira.Ezcloud And primeira.id_fabricante = 1
        Dim EZ As Boolean = (primeira.tcp Or primeira.p2p) And primeira.Ezcloud And Not primeira.id_fabricante = 1
        ' The command is written only when Inicia_Mosaico returns True. It goes as JSON through
        ' GravaBufferMemoria.
        If Inicia_Mosaico(WD, EZ) Then
            Dim comando As New ComandosImagens.Comando With {
                .mosaico = mosaico,
                .p2p = primeira.p2p,
                .plataforma = primeira.p2p_plataforma,
                .cliente = DadosCliente_new.cadastro.conta & " " & DadosCliente_new.cadastro.nome_fantazia,
                .funcao = "play",
                .cameras = cameras
            }
            GravaBufferMemoria(JsonConvert.SerializeObject(comando))
        End If
    End Sub

    Private Sub ControlCFTV_play_popup(descricao As String, _cam As CameraItem)
        ' RTSP cameras open the RMTP viewer; all others open the TCP one.
        If _cam.rtsp Then
            Inicia_popup_RMTP(_cam)
        Else
            Inicia_popup_TCP(_cam)
        End If
    End Sub

    Private Sub ControlCFTV_play_popup_p2p(descricao As String, _cam As CameraItem)
        ' The web viewer receives the camera id with the simple template, for example
        ' "?id=7&template=simple". The last argument chooses live or recorded video.
        Inicia_popup_web(descricao, "?id=" & _cam.id & "&template=simple", "live")
    End Sub

    Private Sub ControlCFTV_play_popup_p2p_rec(descricao As String, _cam As CameraItem)
        Inicia_popup_web(descricao, "?id=" & _cam.id & "&template=simple", "rec")
    End Sub

    Private Sub ControlCFTV_play_popup_p2p_sdk(descricao As String, _cam As CameraItem)
        Inicia_popup_sdk(descricao, _cam.id_dvr, _cam.channel)
    End Sub

    Private Sub ControlCFTV_play_popup_ezcloud(descricao As String, _cam As CameraItem)
        Inicia_popup_Ezcloud(descricao, _cam.id_dvr, _cam.channel, _cam.qualidade)
    End Sub

    Private Sub ControlCFTV_play_popup_p2p_rec_sdk(descricao As String, _cam As CameraItem)
        ' Ezcloud cameras use the Ezcloud recording viewer; the others use the SDK one.
        If _cam.Ezcloud Then
            Inicia_popup_rec_sdk_ezcloud(descricao, _cam.id_dvr, _cam.channel, "false", "")
        Else
            Inicia_popup_rec_sdk(descricao, _cam.id_dvr, _cam.channel, "false", "")
        End If
    End Sub

    Private Sub ControlCFTV_Open_controles_ptz(descricao As String, _cam As CameraItem)
        ' Only one PTZ window is kept. A new one is created only when there is none yet or the
        ' previous one was closed and disposed.
        If _controles Is Nothing OrElse _controles.IsDisposed Then _controles = New Form_p2p_controles_ptz
        _controles.MDI_ = Me
        _controles.carrega_camera(descricao, _cam)
        _controles.Show()
    End Sub

#End Region

End Class
