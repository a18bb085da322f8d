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
Imports Xunit

''' <summary>
''' The main window's loaders (MDI.Carregamentos.vb) against the server stand-in running in this process. As in
''' the other 005 tests, the window lives on the test thread, which pumps its messages while waiting
''' (Mono sends every WinForms async continuation to one thread).
''' </summary>
Public Class MDI_CarregamentosTests
    Implements IClassFixture(Of MDI_CarregamentosTests.Estacao)

    ''' <summary>
    ''' One instance serves every test of the class. It holds the server, a single main window
    ''' shared by those tests, and the working folder to restore at the end.
    ''' </summary>
    Public NotInheritable Class Estacao
        Implements IDisposable

        Public ReadOnly Servidor As Global.Servidor.Servidor
        Public ReadOnly Host As String
        ''' <summary>
        ''' The window is created on first use by the test thread, which then owns it and pumps its
        ''' messages.
        ''' </summary>
        Private _mdi As Sollelin.MDI
        ReadOnly pastaAnterior As String

        Public Sub New()
            ' tortaren.log_local writes "C:\TORTAREN\..." names into the working folder: keep them out of the project.
            pastaAnterior = Environment.CurrentDirectory
            ' The folder is restored in Dispose, after the server stops.
            Environment.CurrentDirectory = Path.GetTempPath()
            ' Same free-port reservation as the other fixtures: the OS picks the port, and the
            ' listener releases it for the server.
            Dim livre = New TcpListener(IPAddress.Loopback, 0)
            livre.Start()
            Dim porta = CType(livre.LocalEndpoint, IPEndPoint).Port
            livre.Stop()
            Servidor = New Global.Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), Nothing)
            Servidor.Iniciar(porta)
            Host = "127.0.0.1:" & porta
        End Sub

        ''' <summary>
        ''' Every test gets the same window, so rows, tabs and icons carry over between tests.
        ''' Reading Handle creates the handle, which Invoke needs, without showing the window.
        ''' </summary>
        Public ReadOnly Property Mdi As Sollelin.MDI
            Get
                If _mdi Is Nothing Then
                    _mdi = New Sollelin.MDI()
                    Dim handle = _mdi.Handle
                End If
                Return _mdi
            End Get
        End Property

        ''' <summary>The statics that login sets, pointed at this stand-in (other test classes change them).</summary>
        Public Sub Configurar()
            ' The test class constructor calls this before each test, because other test classes
            ' overwrite these statics.
            tortaren.host_servidor = Host
            tortaren.UserConfig = New Modelos.SessaoLogin.perfil_Usuario_ With {.id = 1, .nome = "Operador"}
            tortaren.Configuracoes = Servidor.Colecao("configuracoes").ToObject(Of DataTable)().Rows(0)
            tortaren.imagens_telas = Servidor.Colecao("imagens_telas").ToObject(Of List(Of Modelos._v3.imagens_hls_tela))()
            ' Continuations posted by the window's loaders come back to the test thread. Esperar
            ' runs them while it pumps.
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        Public Function Controle(Of T As Control)(nome As String) As T
            ' Searches nested controls. If no control has that name, indexing the empty result
            ' throws.
            Return CType(Mdi.Controls.Find(nome, True)(0), T)
        End Function

        ''' <summary>
        ''' At most 20 s. The assert inside the loop fails with its message once time runs out, and
        ''' the wait returns as soon as the condition holds.
        ''' </summary>
        Public Sub Esperar(condicao As Func(Of Boolean))
            Dim fim = DateTime.Now.AddSeconds(20)
            While Not condicao()
                Assert.True(DateTime.Now < fim, "a tela não chegou ao estado esperado")
                Application.DoEvents()
                Thread.Sleep(20)
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The window is disposed before the server stops, so its loaders don't fail while the
            ' class is being torn down.
            _mdi?.Dispose()
            Servidor.Parar()
            Environment.CurrentDirectory = pastaAnterior
        End Sub
    End Class

    ReadOnly e As Estacao
    ''' <summary>
    ''' xUnit builds a new instance for each test, so the statics are set again each time.
    ''' </summary>
    Public Sub New(e As Estacao)
        Me.e = e
        e.Configurar()
    End Sub

    <Fact>
    Public Sub Fila_de_ocorrencias_mostra_as_abertas_nos_grupos_por_tipo()
        Dim arvore = e.Controle(Of TreeView)("TreeView_ocorrencias")
        ' The group nodes are built first, because the loader files each occurrence under a group.
        ' The test expects occurrence 101 under the group named "1".
        e.Mdi.inicia_treview()
        e.Mdi.carrega_ocorrencias()
        e.Esperar(Function() arvore.Nodes.Find("101", True).Length = 1)

        Dim no = arvore.Nodes.Find("101", True)(0)
        Assert.Equal("1", no.Parent.Name)
        Assert.Equal(17, no.ImageIndex) ' status 1 em alerta: icone_alerrta_index
        ' The node's Tag carries the occurrence model, including its account.
        Assert.Equal("1001", CType(no.Tag, Modelos._ocorrencias.ocorrencia).conta)
        Assert.StartsWith("Alarmes (", no.Parent.Text)
    End Sub

    <Fact>
    Public Sub Eventos_chegam_uma_vez_e_vao_tambem_para_a_aba_do_cliente()
        Dim grade = e.Controle(Of DataGridView)("Grid_eventos")
        Dim abas = e.Controle(Of TabControl)("TabControl_eventos")
        Dim eventos = e.Servidor.Colecao("eventos")
        ' Client 2's events are counted before its tab opens. The tab should show exactly that
        ' many.
        Dim doCliente2 = eventos.AsEnumerable().Count(Function(x) CInt(x("id_cliente")) = 2)
        e.Mdi.carrega_eventos()
        e.Esperar(Function() grade.Rows.Count = eventos.Count)
        ' The client tab's own grid gets only that client's events.
        e.Mdi.nova_aba(New MDI.parametros_nova_aba With {.id_cliente = 2, .conta = "2002"})
        Dim aba = CType(abas.TabPages("aba_cliente_2").Controls(0), Eventos_).Grid_
        e.Esperar(Function() aba.Rows.Count = doCliente2)

        SyncLock e.Servidor.Dados
            ' The new event copies the last one, takes the next id, and is given to client 2 with
            ' its own description. It is changed under a SyncLock on the server's Dados.
            Dim novo = CType(eventos.Last.DeepClone(), JObject)
            novo("id") = CInt(novo("id")) + 1
            novo("id_cliente") = 2
            novo("Descricao_evento") = "Disparo zona 9"
            eventos.Add(novo)
        End SyncLock
        ' The second load adds only the new event. The third load, followed by a 500 ms pumped
        ' pause, would show any duplicate row.
        e.Mdi.carrega_eventos()
        e.Esperar(Function() grade.Rows.Count = eventos.Count)
        e.Mdi.carrega_eventos()
        Dim fim = DateTime.Now.AddMilliseconds(500)
        e.Esperar(Function() DateTime.Now > fim)

        Assert.Equal(eventos.Count, grade.Rows.Count)
        Dim ultima = grade.Rows(grade.Rows.Count - 1)
        ' Cell 6 holds the description and cell 11 the client id.
        Assert.Equal(Of Object)("Disparo zona 9", ultima.Cells(6).Value)
        Assert.Equal(Of Object)(2, ultima.Cells(11).Value)
        Assert.Equal(doCliente2 + 1, aba.Rows.Count)
        ' The tab is removed, which leaves the shared window as it was for later tests.
        e.Mdi.remove_tab_conta(2)
        Assert.Null(abas.TabPages("aba_cliente_2"))
    End Sub

    <Fact>
    Public Sub Abrir_cliente_preenche_cadastro_usuarios_e_abas()
        Dim cliente = e.Servidor.Colecao("clientes").AsEnumerable().First(Function(c) CInt(c("cadastro")("ID")) = 1)
        Dim senha = cliente("cadastro")("key_id_senha")
        ' The Try/Finally restores the shared client record even if a wait fails.
        cliente("cadastro")("key_id_senha") = "k+1001" ' a "+" in the query string would read as a space
        Try
            e.Mdi.CarregaCliente(1)
            ' The account label and the central diary both fill after the call returns, so the
            ' test waits for them.
            e.Esperar(Function() e.Controle(Of Label)("lbl_cadastro_conta").Text = "1001" AndAlso e.Controle(Of DataGridView)("grid_diario_central").Rows.Count > 0)
            e.Esperar(Function() e.Mdi.Controls.Find("ControlKEYID1", True).Length = 1)
            Dim dispositivos = e.Controle(Of DataGridView)("grid_dispositivos")
            ' The device grid is expected to reach exactly two rows.
            e.Esperar(Function() dispositivos.Rows.Count = 2)
        Finally
            cliente("cadastro")("key_id_senha") = senha
        End Try

        Assert.Equal(CStr(cliente("cadastro")("nome_fantazia")), e.Controle(Of Label)("lbl_nome_fantasia").Text)
        Assert.Equal(1, e.Mdi.id_cliente_aberto)
        Assert.Equal(CType(cliente("Usuarios"), JArray).Count, e.Controle(Of DataGridView)("grid_usuarios").Rows.Count)
        Dim cadastro = e.Controle(Of TabControl)("TabControl_cadastro")
        Dim telefones = CType(cadastro.TabPages("TabPageTelefones").Controls(0), DataGridView)
        Assert.Equal(CType(cliente("Telefones"), JArray).Count, telefones.Rows.Count)
        Assert.NotNull(cadastro.TabPages("TabPageChaveiros"))
        Assert.NotNull(e.Controle(Of TabControl)("TabControl_areas").TabPages("TabPageImagens"))

        ' A client the server doesn't know: its message reaches the status bar from the window's thread.
        Dim barra = e.Controle(Of StatusStrip)("StatusStrip1").Items("lbl_log_status")
        Dim threads = New List(Of Integer)()
        ' Each change of the status text records its thread, to check that the message is set from
        ' the window's thread.
        Dim registra As EventHandler = Sub() threads.Add(Thread.CurrentThread.ManagedThreadId)
        AddHandler barra.TextChanged, registra
        ' Client 999 is unknown, so both a status message and a Form_erro are expected.
        e.Mdi.CarregaCliente(999)
        Dim aviso As Form_erro = Nothing
        e.Esperar(Function()
                      aviso = Application.OpenForms.OfType(Of Form_erro)().FirstOrDefault()
                      Return barra.Text = "Cliente 999 não encontrado" AndAlso aviso IsNot Nothing
                  End Function)
        RemoveHandler barra.TextChanged, registra
        aviso.Close()
        e.Esperar(Function() aviso.IsDisposed)
        ' The window was created on the test thread, so every recorded change must come from it.
        Assert.All(threads, Sub(t) Assert.Equal(Thread.CurrentThread.ManagedThreadId, t))
    End Sub

    <Fact>
    Public Sub Aba_desarmados_lista_as_particoes_desarmadas()
        Dim grade = e.Controle(Of DataGridView)("Grid_Desarmados")
        e.Mdi.CarregaDesarmados()
        e.Esperar(Function() grade.Rows.Count > 0)

        Assert.Equal(1, grade.Rows.Count)
        Assert.Equal(Of Object)("1001", grade.Rows(0).Cells(2).Value)
        ' Cell 2 holds the account, and cell 4 the area number and name joined by " - ".
        Assert.Equal(Of Object)("1 - Loja", grade.Rows(0).Cells(4).Value)
    End Sub

    <Fact>
    Public Sub Filtro_desconectados_das_imagens_pega_o_status_2_do_servidor()
        SyncLock e.Servidor.Dados
            ' Client 2's first image device is marked with status_conexao 2 on the server.
            e.Servidor.Colecao("clientes").AsEnumerable().First(Function(c) CInt(c("cadastro")("ID")) = 2)("imagens")(0)("status_conexao") = 2
        End SyncLock
        Dim barra = e.Controle(Of ToolStrip)("ToolStrip_imagens")
        Dim grade = e.Controle(Of DataGridView)("GridView_imagens_dispositivos")
        CType(barra.Items("bt_imagens_aplicar_filtro"), ToolStripButton).Checked = True
        ' With the filter on and the dropdown Tag at 1, the test expects only devices with server
        ' status 2. That gives one row, account 2002, and a count of 1 in the label.
        barra.Items("drop_imagens_status_conexao_filtro").Tag = 1
        e.Mdi.CarregaImagensDispositivos()
        e.Esperar(Function() grade.Rows.Count = 1)

        Assert.Equal(Of Object)("2002", grade.Rows(0).Cells(2).Value)
        Assert.Equal("1 Desconectados", barra.Items("lbl_imagens_desconectado").Text)
    End Sub

    <Fact>
    Public Sub Icones_de_status_seguem_cliente_e_painel()
        e.Mdi.carrega_icones(New Modelos._Cliente_novo.Cadastro With {.atencao = True}, New Modelos._Cliente_novo.Paineis_Alarme With {.comunicacao = False})
        ' The same call twice checks that icons are reused, not added again. Only one "atencao"
        ' control may exist.
        e.Mdi.carrega_icones(New Modelos._Cliente_novo.Cadastro With {.atencao = True}, New Modelos._Cliente_novo.Paineis_Alarme With {.comunicacao = False})
        Dim icones = e.Controle(Of Panel)("MyPanel_icones")
        Dim atencao = icones.Controls("atencao")
        ' The attention icon docks right and the communication icon left.
        Assert.Equal(DockStyle.Right, atencao.Dock)
        Assert.Equal(DockStyle.Left, icones.Controls("comunicacao").Dock)
        Assert.Single(icones.Controls.Find("atencao", False))
        ' The window is not shown, so each icon's own Visible is read apart from its parent.
        Dim Ativo = Function(c As Control)
                        icones.Controls.Remove(c)
                        Dim v = c.Visible
                        icones.Controls.Add(c)
                        Return v
                    End Function
        Assert.True(Ativo(atencao))
        Assert.False(Ativo(icones.Controls("comunicacao")))

        ' The battery icon's tooltip follows the level: 90 % (lithium) and 12.5 volts (lead) are the top step.
        Dim dica = CType(GetType(MDI).GetField("_tolt", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(e.Mdi), ToolTip)
        ' Each pair is (lithium, level). (True, 90) expects "90 %", while lead levels such as 13
        ' expect the value followed by " volts!".
        For Each nivel In {(False, 13.0F), (True, 90.0F), (False, 12.5F)}
            e.Mdi.carrega_icones(New Modelos._Cliente_novo.Cadastro, New Modelos._Cliente_novo.Paineis_Alarme With {.bat_litio = nivel.Item1, .bat_nivel = nivel.Item2})
            Assert.Equal(nivel.Item2 & If(nivel.Item1, " %", " volts!"), dica.GetToolTip(icones.Controls("bateria")))
        Next
    End Sub

    <Fact>
    Public Sub Foto_do_evento_abre_no_visualizador()
        ' A small PNG in the temp folder is passed as a file URI, so no server is needed to supply
        ' the photo.
        Dim arquivo = Path.Combine(Path.GetTempPath(), "foto_do_evento.png")
        Using b = New Bitmap(8, 8)
            b.Save(arquivo)
        End Using
        e.Mdi.abre_frame(101, New Uri(arquivo).AbsoluteUri, 0, "Disparo zona 4", 0, "A1")
        ' The viewer is found by its type name and by its title, which must equal the event
        ' description.
        e.Esperar(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "Form_view_foto" AndAlso f.Text = "Disparo zona 4"))
        ' The window records 101 as the occurrence of the open photo.
        Assert.Equal(101, e.Mdi.frame_id_ocorrencia_atvia)
    End Sub

    <Fact>
    Public Sub Servidor_fora_do_ar_so_avisa_na_barra_de_status()
        Dim barra = e.Controle(Of StatusStrip)("StatusStrip1")
        Dim grade = e.Controle(Of DataGridView)("Grid_eventos")
        Dim antes = grade.Rows.Count
        ' Nothing is expected to answer on loopback port 1, so the load fails. The Finally
        ' restores the host for the tests that share these statics.
        tortaren.host_servidor = "127.0.0.1:1"
        Try
            e.Mdi.carrega_eventos()
            ' The failure appears only in the status bar, with the loader's prefix, and the grid
            ' keeps its row count.
            e.Esperar(Function() barra.Items("lbl_log_status").Text.StartsWith("Carrega Eventos:"))
            Assert.Equal(antes, grade.Rows.Count)
        Finally
            tortaren.host_servidor = e.Host
        End Try
    End Sub
End Class
