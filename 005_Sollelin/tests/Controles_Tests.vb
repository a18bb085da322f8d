Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Sollelin
Imports Sollelin.Modelos
Imports Xunit

''' <summary>
''' The station's controls (agenda, KEY-ID, maintenance, D-Guard, speed gauge, resident step, panel
''' tree refresh) on a window with its own UI thread, against the server stand-in in this process.
''' </summary>
Public Class Controles_Tests
    Implements IClassFixture(Of Controles_Tests.Janela)

    ''' <summary>
    ''' Fixture shared by every test in the class: it starts the server on a free loopback port,
    ''' points the station's static host at it, and shows one 700×500 window that each test fills
    ''' with its control. Dispose closes the window before stopping the server.
    ''' </summary>
    Public NotInheritable Class Janela
        Implements IDisposable

        ''' <summary>
        ''' Tests read this server's collections directly, both to build the expected values and to
        ''' watch what the controls changed.
        ''' </summary>
        Public ReadOnly Servidor As Global.Servidor.Servidor
        ''' <summary>
        ''' The free port found at start-up; the D-Guard helper also uses it, so D-Guard requests
        ''' reach this same server.
        ''' </summary>
        Public ReadOnly Porta As Integer
        ''' <summary>
        ''' Host window; Mostrar replaces its contents for each test.
        ''' </summary>
        Dim form As Form

        Public Sub New()
            ' Relative paths used by the code under test now resolve under the temp folder instead
            ' of the test output folder.
            Environment.CurrentDirectory = Path.GetTempPath()
            ' Port 0 makes the OS pick a free port; the listener is stopped at once so the server
            ' can bind that port itself.
            Dim livre = New TcpListener(IPAddress.Loopback, 0)
            livre.Start()
            Porta = CType(livre.LocalEndpoint, IPEndPoint).Port
            livre.Stop()
            ' The server serves the seed data kept in "dados" beside the test binaries.
            Servidor = New Global.Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), Nothing)
            Servidor.Iniciar(Porta)
            ' Set before any control is created, so every control the tests build talks to this
            ' server.
            tortaren.host_servidor = "127.0.0.1:" & Porta

            ' The window lives on the test thread, as in the other 005 test classes: under Mono every
            ' WinForms await resumes on the thread that made the first control of the run.
            form = New Form With {.Size = New Size(700, 500)}
            ' Showing the form creates its handle, so controls added later get handles too and can
            ' paint and receive messages pumped by Esperar.
            form.Show()
        End Sub

        ''' <summary>
        ''' Runs the delegate straight on the calling thread and returns its value. It marshals
        ''' nothing, so it relies on the test thread being the window's thread.
        ''' </summary>
        Public Function Na(Of T)(f As Func(Of T)) As T
            Return f()
        End Function

        ''' <summary>
        ''' Action form of Na, with the same thread rule.
        ''' </summary>
        Public Sub Na(f As Action)
            f()
        End Sub

        ''' <summary>Creates the control on the UI thread and puts it alone on the window.</summary>
        Public Function Mostrar(Of T As Control)(criar As Func(Of T)) As T
            ' Controls.Clear only detaches the previous test's control; Dock Fill then sizes the
            ' new one to the whole client area.
            Return Na(Function()
                          Dim c = criar()
                          c.Dock = DockStyle.Fill
                          form.Controls.Clear()
                          form.Controls.Add(c)
                          Return c
                      End Function)
        End Function

        ''' <summary>
        ''' Polls every 20 ms for up to 20 seconds. Application.DoEvents pumps the window's
        ''' messages, so awaited continuations posted to this thread can run between checks. Once
        ''' the deadline passes, the assert fails with a message.
        ''' </summary>
        Public Sub Esperar(condicao As Func(Of Boolean))
            Dim fim = DateTime.Now.AddSeconds(20)
            While Not condicao()
                Assert.True(DateTime.Now < fim, "o controle não chegou ao estado esperado")
                Application.DoEvents()
                Thread.Sleep(20)
            End While
        End Sub

        ''' <summary>
        ''' Filters one server collection, wraps the matches in a JArray and lets Newtonsoft turn it
        ''' into a DataTable, the shape the controls' Carregar methods take.
        ''' </summary>
        Public Function Tabela(colecao As String, filtro As Func(Of JToken, Boolean)) As DataTable
            Return New JArray(Servidor.Colecao(colecao).Where(filtro)).ToObject(Of DataTable)()
        End Function

        ''' <summary>
        ''' The window goes first, so no control is left talking to a stopped server.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            form.Dispose()
            Servidor.Parar()
        End Sub
    End Class

    ''' <summary>
    ''' xUnit hands the same Janela to every test instance of this class.
    ''' </summary>
    ReadOnly j As Janela

    Public Sub New(j As Janela)
        Me.j = j
    End Sub

    ''' <summary>
    ''' Searches the whole control tree by Name and takes the first match; if nothing matches,
    ''' indexing the empty result throws.
    ''' </summary>
    Shared Function Filho(Of T As Control)(c As Control, nome As String) As T
        Return CType(c.Controls.Find(nome, True)(0), T)
    End Function

    ''' <summary>
    ''' Calls the grid's protected OnCellClick through reflection, which raises CellClick
    ''' synchronously for that cell without mouse input or the cell being visible.
    ''' </summary>
    Shared Sub Clicar(grade As DataGridView, coluna As Integer, linha As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(grade, New Object() {New DataGridViewCellEventArgs(coluna, linha)})
    End Sub

    <Fact>
    Public Sub Agenda_mostra_os_intervalos_do_dia_por_status()
        Dim agenda = j.Mostrar(Function() New AgendaControl())
        j.Na(Sub()
                 ' The agenda has 144 ten-minute slots, so slot 42 is 42×10 = 420 min = 07:00 and
                 ' slot 113 ends at 114×10 = 1140 min = 19:00; status 1 is expected in green and
                 ' status 0 in red.
                 For i = 42 To 113 : agenda.CordIntervalo(i) = 1 : Next ' 07:00 às 19:00
                 For i = 120 To 143 : agenda.CordIntervalo(i) = 0 : Next ' 20:00 às 24:00
                 agenda.Carregar()

                 Dim imagem = CType(Filho(Of PictureBox)(agenda, "Pic_agenda").Image, Bitmap)
                 Dim Slot = Function(i As Integer) As Color
                                ' Maps slot i to a pixel one column inside its left edge and two
                                ' rows above the bottom. On a 720-px-wide image, slot 60 gives
                                ' 60×720\144+1 = 301.
                                Return imagem.GetPixel(i * imagem.Width \ 144 + 1, imagem.Height - 2)
                            End Function
                 Assert.Equal(Color.ForestGreen.ToArgb(), Slot(60).ToArgb())
                 ' Slots 20 and 115 were never set; the test expects them drawn in grey and read
                 ' back as 2 after Carregar.
                 Assert.Equal(Color.Gainsboro.ToArgb(), Slot(20).ToArgb())
                 Assert.Equal(Color.Firebrick.ToArgb(), Slot(130).ToArgb())
                 Assert.Equal(2, agenda.CordIntervalo(115))
             End Sub)
    End Sub

    <Fact>
    Public Sub KEYID_abrir_porta_levanta_o_id_do_dispositivo()
        Dim keyid = j.Mostrar(Function() New ControlKEYID())
        Dim aberta = 0
        Dim bloqueado = 0
        AddHandler keyid.AbrePorta, Sub(id) aberta = id
        AddHandler keyid.BloquearDispositivo, Sub(id) bloqueado = id
        j.Na(Sub()
                 ' Client 1 has two devices in the seed data; the second is the stockroom door.
                 keyid.Carregar(j.Tabela("keyid_dispositivos", Function(d) CInt(d("id_cliente")) = 1))
                 Dim grade = Filho(Of DataGridView)(keyid, "grid_dispositivos")
                 Assert.Equal(2, grade.Rows.Count)
                 Assert.Equal(Of Object)("Porta do estoque", grade.Rows(1).Cells(1).Value)

                 ' A click in the abrir_porta column of row 1 must raise AbrePorta with that row's
                 ' device id (2) and nothing else. The handlers run inside the click, so the
                 ' asserts after Na already see the values.
                 Clicar(grade, grade.Columns("abrir_porta").Index, 1)
             End Sub)
        Assert.Equal(2, aberta)
        Assert.Equal(0, bloqueado)
    End Sub

    <Fact>
    Public Sub KEYID_bloquear_levanta_so_o_bloqueio_e_outra_coluna_nada()
        Dim keyid = j.Mostrar(Function() New ControlKEYID())
        Dim eventos = New List(Of String)()
        AddHandler keyid.AbrePorta, Sub(id) eventos.Add("abre " & id)
        AddHandler keyid.BloquearDispositivo, Sub(id) eventos.Add("bloqueia " & id)
        j.Na(Sub()
                 keyid.Carregar(j.Tabela("keyid_dispositivos", Function(d) CInt(d("id_cliente")) = 1))
                 Dim grade = Filho(Of DataGridView)(keyid, "grid_dispositivos")
                 ' The bloquear column on row 0 raises only BloquearDispositivo for device 1; the
                 ' descricao click must add nothing, so the list ends with exactly one entry.
                 Clicar(grade, grade.Columns("bloquear").Index, 0)
                 Clicar(grade, grade.Columns("descricao").Index, 0)
             End Sub)
        Assert.Equal({"bloqueia 1"}, eventos)
    End Sub

    <Fact>
    Public Sub KEYID_tabela_sem_os_campos_dos_dispositivos_levanta_erro()
        Dim keyid = j.Mostrar(Function() New ControlKEYID())
        Dim funcao As String = Nothing
        AddHandler keyid.Erro, Sub(f, codigo, mensagem) funcao = f
        ' The table has an id column but none of the device fields the grid binds.
        Dim dt = New DataTable("Dispositivos")
        dt.Columns.Add("id", GetType(Integer))
        dt.Rows.Add(7)
        j.Na(Sub() keyid.Carregar(dt))
        ' The test expects Carregar to report through Erro, naming the failing function, rather
        ' than throw out of Na.
        Assert.Equal("Carregar Dispositivos", funcao)
    End Sub

    <Fact>
    Public Sub Velocidade_mostra_o_valor_e_a_cor_da_faixa()
        Dim gauge = j.Mostrar(Function() New Control_velocidade())
        j.Na(Sub()
                 Dim mostrador = Filho(Of Label)(gauge, "Label_mostrador")
                 gauge.Legenda("Km/h")
                 gauge.valor = 62
                 ' Setting valor alone does not update the label; Mostrador redraws the value and
                 ' picks the band colour (62 is green, 170 is red).
                 gauge.Mostrador()
                 Assert.Equal("62", mostrador.Text)
                 Assert.Equal(Color.Green, mostrador.BackColor)
                 Assert.Equal("Km/h", Filho(Of Label)(gauge, "Label_legenda").Text)

                 gauge.valor = 170
                 gauge.Mostrador()
                 Assert.Equal(Color.Red, mostrador.BackColor)
             End Sub)
    End Sub

    <Fact>
    Public Sub Manutencoes_lista_o_historico_e_nada_limpa_a_grade()
        Dim controle = j.Mostrar(Function() New ControlManutencoes())
        ' Client 1's maintenance history from the seed data, turned into the control's model list.
        Dim historico = j.Servidor.Colecao("historicos").AsEnumerable().First(Function(h) CInt(h("id_cliente")) = 1)("historico_manutencoes") _
            .ToObject(Of List(Of _Cliente_novo_historico._manutencoes))()
        j.Na(Sub()
                 Dim grade = Filho(Of DataGridView)(controle, "grid_manutencoes")
                 controle.CarregaHistoricoManutencoes(historico)
                 Assert.Equal(historico.Count, grade.Rows.Count)
                 Assert.Equal(Of Object)(historico(0).id, grade.Rows(0).Cells(0).Value)
                 ' Column 0 holds the id and column 4 the status text.
                 Assert.Equal(Of Object)(historico(0).status_, grade.Rows(0).Cells(4).Value)

                 ' Nothing empties the grid instead of throwing.
                 controle.CarregaHistoricoManutencoes(Nothing)
                 Assert.Equal(0, grade.Rows.Count)
             End Sub)
    End Sub

    ''' <summary>
    ''' Builds a D-Guard control aimed at the server's port on loopback, with monitor control on and
    ''' main monitor 2. Each erro event is recorded as "code message"; the handler takes code,
    ''' function and message in that order.
    ''' </summary>
    Function DGuard(erros As List(Of String)) As ControlDGuard
        Return j.Mostrar(Function()
                             Dim d = New ControlDGuard With {
                                 .dGuardHost = "127.0.0.1", .dGuardPorta = j.Porta, .dGuardPortaRTSP = 554, .dGuardUsuario = "admin",
                                 .dGuardSenha = "admin", .dGuardControleMonitor = True, .dGuardMonitorPrincipal = 2
                             }
                             AddHandler d.erro, Sub(codigo, funcao, mensagem) erros.Add(codigo & " " & mensagem)
                             Return d
                         End Function)
    End Function

    <Fact>
    Public Sub DGuard_lista_as_cameras_do_layout_e_o_mostra_no_monitor()
        Dim erros = New List(Of String)()
        Dim dguard = Me.DGuard(erros)
        ' This token is read again inside Esperar, so the test expects the server to change it in
        ' place when the layout is sent to monitor 2.
        Dim monitor = j.Servidor.Colecao("dguard_monitores").AsEnumerable().First(Function(m) CInt(m("numero")) = 2)
        j.Na(Sub() dguard.CarregaCameras("Padaria Pão Dourado"))
        ' CarregaCameras works asynchronously; the layout reaching monitor 2 marks that the calls
        ' have run.
        j.Esperar(Function() CStr(monitor("layout")) = "Padaria Pão Dourado")
        j.Na(Sub()
                 Dim grade = Filho(Of DataGridView)(dguard, "grid_cameras")
                 ' The layout has three cameras; the third, the stockroom, is offline in the seed
                 ' data.
                 Assert.Equal(3, grade.Rows.Count)
                 Assert.Equal(Of Object)("Estoque", grade.Rows(2).Cells(1).Value)
                 Assert.Equal(Of Object)("Offline", grade.Rows(2).Cells(3).Value)
             End Sub)
        Assert.Empty(erros)
    End Sub

    <Fact>
    Public Sub DGuard_layout_desconhecido_levanta_erro_do_servidor()
        Dim erros = New List(Of String)()
        Dim dguard = Me.DGuard(erros)
        j.Na(Sub() dguard.CarregaCameras("Sem layout"))
        j.Esperar(Function() erros.Count > 0)
        ' The server answers 404 for the unknown layout, and the control passes that code and the
        ' server's message to erro; the grid stays empty.
        Assert.StartsWith("404 Layout Sem layout", erros(0))
        Assert.Equal(0, j.Na(Function() Filho(Of DataGridView)(dguard, "grid_cameras").Rows.Count))
    End Sub

    <Fact>
    Public Sub Update_Async_atualiza_a_arvore_dos_paineis_no_lugar()
        ' Client 1 from the seed data, deserialised into the station's model.
        Dim dados = j.Servidor.Colecao("clientes").AsEnumerable().First(Function(c) CInt(c("cadastro")("ID")) = 1).ToObject(Of _Cliente_novo.Dados_)()
        Dim paineis = j.Mostrar(Function() New ControlPaineisAlarme With {.DadosCliente = dados.cadastro, .paineis_alarme = dados.paineis_alarme})
        Dim arvore = Filho(Of TreeView)(paineis, "TreeView_areas")
        ' The first area of the first panel whose area number is not 99.
        Dim area = dados.paineis_alarme(0).Areas.First(Function(a) a.area <> 99)
        Assert.True(j.Na(Function() paineis.CarregarAsync()).Result)
        Dim nos = j.Na(Function()
                           ' Selects that area's node by its name, "area_" plus the id, and counts
                           ' every node in the tree.
                           arvore.SelectedNode = arvore.Nodes.Find("area_" & area.id, True)(0)
                           Return arvore.GetNodeCount(True)
                       End Function)

        ' A second, separate deserialisation, so editing it leaves the objects the control already
        ' holds untouched.
        Dim novo = j.Servidor.Colecao("clientes").AsEnumerable().First(Function(c) CInt(c("cadastro")("ID")) = 1).ToObject(Of _Cliente_novo.Dados_)()
        novo.paineis_alarme(0).Areas.First(Function(a) a.id = area.id).descricao = "Salão renovado"
        j.Na(Sub() paineis.paineis_alarme = novo.paineis_alarme)
        ' Update_Async must change the tree in place: same node count, same selected node, new
        ' text.
        Assert.True(j.Na(Function() paineis.Update_Async()).Result)
        j.Na(Sub()
                 Assert.Equal(nos, arvore.GetNodeCount(True))
                 Assert.Contains("Salão renovado", arvore.SelectedNode.Text)
                 Assert.Equal("area_" & area.id, arvore.SelectedNode.Name)
             End Sub)
    End Sub

    <Fact>
    Public Sub Duplo_clique_na_zona_com_camera_abre_a_camera_no_painel_de_alarme_e_no_de_incendio()
        ' Runs once as an alarm panel and once as a fire panel.
        For Each incendio In {False, True}
            Dim dados = j.Servidor.Colecao("clientes").AsEnumerable().First(Function(c) CInt(c("cadastro")("ID")) = 1).ToObject(Of _Cliente_novo.Dados_)()
            ' With these two values the panel is built as a fire panel, whose zone nodes are named
            ' "acionador_" instead of "zona_".
            If incendio Then dados.paineis_alarme(0).tipo_mod_ip = 2 : dados.paineis_alarme(0).jfl_modelo = "85"
            Dim paineis = j.Mostrar(Function() New ControlPaineisAlarme With {.DadosCliente = dados.cadastro, .paineis_alarme = dados.paineis_alarme})
            Dim cameras = New List(Of String)()
            AddHandler paineis._Inicia_popup_RMTP, Sub(camera) cameras.Add(camera.id)
            ' Not run through Na: Esperar pumps messages while the worker finishes.
            Dim carregado = paineis.CarregarAsync() ' the fire panel's outputs are built on a worker
            j.Esperar(Function() carregado.IsCompleted)
            Assert.True(carregado.Result)
            Dim arvore = Filho(Of TreeView)(paineis, "TreeView_areas")
            Dim zona = arvore.Nodes.Find(If(incendio, "acionador_", "zona_") & 1, True)(0)
            ' Calls the tree's protected OnNodeMouseDoubleClick through reflection, with a
            ' left-button double-click on the zone node.
            GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance) _
                .Invoke(arvore, New Object() {New TreeNodeMouseClickEventArgs(zona, MouseButtons.Left, 2, 0, 0)})
            ' A new list is made on each pass, so each panel type must open camera 101 exactly
            ' once.
            Assert.Equal({"101"}, cameras)
        Next
    End Sub

    <Fact>
    Public Sub Morador_busca_o_morador_e_avanca_com_o_contato()
        ' The control writes its choices into this row (the user id, assisted arrival), so the
        ' asserts read them back from it.
        Dim ocorrencia = j.Tabela("ocorrencias", Function(o) CInt(o("id_cliente")) = 1).Rows(0)
        Dim avancos = New List(Of String)()
        Dim passo = j.Mostrar(Function() New Control_morador With {.Dados_ = ocorrencia, .MDI_ = New MDI()})
        AddHandler passo.Avancar, Sub(tela, status) avancos.Add(tela & "," & status)
        Dim grade = Filho(Of DataGridView)(passo, "grid_usuarios")
        j.Na(Sub() passo.configurar())
        ' configurar loads client 1's users asynchronously; two rows appear once it has finished.
        j.Esperar(Function() grade.Rows.Count = 2)

        j.Na(Sub()
                 Filho(Of TextBox)(passo, "txt_parametro_busca_usuarios").Text = "mar"
                 ' The filter applies as soon as the text changes, leaving only the matching user.
                 Assert.Equal(1, grade.Rows.Count)
                 ' Clicking column 2 of the remaining row selects user 2, writes the id into the
                 ' occurrence and loads that user's phone list.
                 Clicar(grade, 2, 0)
                 Assert.Equal(2L, Convert.ToInt64(ocorrencia("id_usuario_ctrl_acesso")))
                 Assert.Equal(1, Filho(Of DataGridView)(passo, "grid_telefones_usuario").Rows.Count)

                 Filho(Of RadioButton)(passo, "Radio_chegada").Checked = True
                 Filho(Of RadioButton)(passo, "radio_contato_cliente").Checked = True
                 ' Assisted arrival plus customer contact makes Avançar raise Avancar with screen
                 ' 6 and status 1 and set chegada_assistida to 1.
                 Filho(Of Button)(passo, "Button_avancar").PerformClick()
             End Sub)
        Assert.Equal({"6,1"}, avancos)
        Assert.Equal(1L, Convert.ToInt64(ocorrencia("chegada_assistida")))
    End Sub
End Class
