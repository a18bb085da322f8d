Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports Sollelin
Imports Sollelin.Modelos
Imports Xunit

''' <summary>The server stand-in on a free port over its seed data (copied beside the tests).</summary>
Public NotInheritable Class ServidorAcoes
    Implements IDisposable

    Public ReadOnly Servidor As Global.Servidor.Servidor
    Public ReadOnly Host As String

    Public Sub New()
        Dim livre = New TcpListener(IPAddress.Loopback, 0)
        livre.Start()
        Dim porta = CType(livre.LocalEndpoint, IPEndPoint).Port
        livre.Stop()
        Servidor = New Global.Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), Nothing)
        Servidor.Iniciar(porta)
        Host = "127.0.0.1:" & porta
    End Sub

    Public ReadOnly Property Painel As JObject
        Get
            Return CType(Servidor.Dados("clientes")(0)("paineis_alarme")(0), JObject)
        End Get
    End Property

    ''' <summary>
    ''' First throws if no occurrence has that id.
    ''' </summary>
    Public Function Ocorrencia(id As Integer) As JObject
        Return Servidor.Dados("ocorrencias").OfType(Of JObject)().First(Function(o) CInt(o("id")) = id)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Servidor.Parar()
    End Sub
End Class

''' <summary>
''' IClassFixture shares one server across every test of this class. Changes a test makes to the
''' server's data remain for the tests that follow.
''' </summary>
Public Class MDI_AcoesTests
    Implements IClassFixture(Of ServidorAcoes)

    ''' <summary>
    ''' Unlike the login tests, Static is left out: only instance members are looked up.
    ''' </summary>
    Const Membros As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    ReadOnly servidor As ServidorAcoes

    ''' <summary>
    ''' xUnit runs this constructor before each test. It re-points tortaren's statics at the shared
    ''' server, which other test classes may have changed. The extension "201" is the one the call
    ''' test expects the server to record.
    ''' </summary>
    Public Sub New(servidor As ServidorAcoes)
        Me.servidor = servidor
        tortaren.host_servidor = servidor.Host
        tortaren.host_servidor_http = "http://" & servidor.Host
        tortaren.UserConfig = New SessaoLogin.perfil_Usuario_ With {.id = 1, .nome = "Ana Operadora", .telefonia_numero_ramal = "201"}
        ' The screens that login leaves: a client's image tab builds its layout menus from them.
        tortaren.imagens_telas = servidor.Servidor.Colecao("imagens_telas").ToObject(Of System.Collections.Generic.List(Of Modelos._v3.imagens_hls_tela))()
        tortaren.Configuracoes = servidor.Servidor.Colecao("configuracoes").ToObject(Of System.Data.DataTable)().Rows(0)
        ' With this context installed, continuations the station posts back to the UI land on the
        ' test thread. Esperar then runs them while it pumps messages.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    Shared Function Membro(Of T)(o As Object, nome As String) As T
        ' The lookup tries a property first, then a field of that name. A property whose value is
        ' Nothing also falls through to the field lookup.
        Return CType(If(o.GetType().GetProperty(nome, Membros)?.GetValue(o), o.GetType().GetField(nome, Membros).GetValue(o)), T)
    End Function

    Shared Function Chamar(o As Object, metodo As String, ParamArray args As Object()) As Object
        ' Finds instance methods even when private, so handlers can be called directly with
        ' made-up arguments.
        Return o.GetType().GetMethod(metodo, Membros).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Pumping with DoEvents between checks lets timers, BeginInvoke callbacks and posted
    ''' continuations run on this thread. The final assert fails the test if the 30 s pass while the
    ''' condition is still false.
    ''' </summary>
    Shared Sub Esperar(condicao As Func(Of Boolean))
        Dim fim = DateTime.Now.AddSeconds(30)
        While Not condicao() AndAlso DateTime.Now < fim
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(condicao())
    End Sub

    ''' <summary>Runs acao on the first open form of that type once it returns true (a dialog's own loop keeps the timer going).</summary>
    Shared Sub NoDialogo(Of T As Form)(acao As Func(Of T, Boolean))
        ' The timer must be started before the call that opens the modal dialog. The dialog's own
        ' message loop then keeps the ticks coming while the test thread is blocked inside it.
        Dim timer = New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub(s, e)
                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                ' When acao returns False, the next tick tries again. Enviar_VTR relies on this to
                ' wait for its combo boxes to fill.
                If f IsNot Nothing AndAlso acao(f) Then timer.Stop()
            End Sub
        timer.Start()
    End Sub

    Shared Function NovaMDI() As MDI
        Dim mdi = New MDI()
        ' Reading Handle creates the window's handle without showing it. Invoke and BeginInvoke
        ' onto the window need that handle.
        Dim handle = mdi.Handle
        Return mdi
    End Function

    Shared Function SelecionaOcorrencia(mdi As MDI, id As Integer) As Modelos._ocorrencias.ocorrencia
        Dim oc = New Modelos._ocorrencias.ocorrencia With {.id = id, .id_cliente = 1, .status = 1}
        ' The menu handlers take the selected occurrence from the Tag of node_selecionado. The
        ' returned object is the one they update, so tests can poll its status.
        GetType(MDI).GetField("node_selecionado", Membros).SetValue(mdi, New TreeNode With {.Tag = oc})
        Return oc
    End Function

    Shared Function Log(mdi As MDI) As String
        ' A Nothing text becomes "" so that StartsWith and the comparisons in the waits don't
        ' throw.
        Return If(Membro(Of ToolStripStatusLabel)(mdi, "lbl_log_status").Text, "")
    End Function

    <Fact>
    Public Sub Comando_do_painel_arma_a_area()
        Using mdi = NovaMDI()
            ' The private sender is called directly with the raw command string. Its answer is
            ' only visible in the status bar, so the test waits for the "Painel:" prefix there.
            Chamar(mdi, "enviar_comando_tcp", "ARM,1,NRM,1234;1;REPOSTA")
            Esperar(Function() Log(mdi).StartsWith("Painel:"))
            ' AsEnumerable: VB would bind JToken's own First property and take the lambda as an index key.
            Assert.Equal(1, CInt(servidor.Painel("Areas").AsEnumerable().First(Function(a) CInt(a("area")) = 1)("status")))

            ' The electric fence (area id 4 of panel 2): the station reads 2 as armed, 1 as disarmed.
            Dim cerca = servidor.Servidor.Dados("clientes")(1)("paineis_alarme")(0)
            Chamar(mdi, "enviar_comando_tcp", "ARM,4,NRM, 1234;2;REPOSTA")
            ' The exact status text shows that the answer was handled before the server's
            ' cerca_status is read.
            Esperar(Function() Log(mdi) = "Painel: Armado: Cerca elétrica")
            Assert.Equal(2, CInt(cerca("cerca_status")))
            Chamar(mdi, "enviar_comando_tcp", "DSM,4,N, 1234;2;REPOSTA")
            Esperar(Function() Log(mdi) = "Painel: Desarmado: Cerca elétrica")
            Assert.Equal(1, CInt(cerca("cerca_status")))

            ' A left click on the fence node selects its panel and loads the fence area's agenda
            ' (the client's loads end before the window is disposed, each agenda with its drawing).
            mdi.CarregaCliente(2)
            Dim agenda = Membro(Of Label)(mdi, "lbl_cliente_area_agenda")
            Dim desenho = Membro(Of PictureBox)(Membro(Of Object)(mdi, "AgendaControl1"), "Pic_agenda")
            ' The wait covers all three of the client's loads: the default agenda "Áreas comuns",
            ' its drawing and the client's diary. Only then does the test click, so no earlier
            ' load can overwrite the result.
            Esperar(Function() agenda.Text = "Áreas comuns" AndAlso desenho.Image IsNot Nothing AndAlso Membro(Of Object)(mdi, "DiarioCliente") IsNot Nothing)
            ' The old image is kept so that a new drawing can be detected by reference.
            Dim anterior = desenho.Image
            Dim arvore = CType(mdi.Controls.Find("TreeView_areas", True)(0), TreeView)
            ' OnNodeMouseClick is protected, so it is called by reflection to raise NodeMouseClick
            ' as a real left click on node "area_4" would.
            GetType(TreeView).GetMethod("OnNodeMouseClick", Membros) _
                .Invoke(arvore, New Object() {New TreeNodeMouseClickEventArgs(arvore.Nodes.Find("area_4", True)(0), MouseButtons.Left, 1, 0, 0)})
            ' The label changes during the click itself. Only the drawing arrives later, which is
            ' why the assert needs no wait but the image does.
            Assert.Equal("Cerca elétrica", agenda.Text)
            Esperar(Function() desenho.Image IsNot anterior)
        End Using
    End Sub

    <Fact>
    Public Sub Armar_sair_pelo_menu_da_area_manda_a_senha_no_seu_campo()
        ' The fixture's data is shared, and an earlier test may have armed area 1. Its status is
        ' reset before the window loads the client.
        servidor.Painel("Areas").AsEnumerable().First(Function(a) CInt(a("area")) = 1)("status") = 0
        Using mdi = NovaMDI()
            mdi.CarregaCliente(1)
            ' The array starts empty so that its Length check is valid before the tree exists.
            Dim area1 As TreeNode() = {}
            ' The command's answer refreshes the client, so the camera tree must have its device first.
            Esperar(Function()
                        ' With searchAll True, Find searches nested controls. Either tree may
                        ' still be missing while the client loads.
                        Dim arvores = mdi.Controls.Find("TreeView_areas", True)
                        If arvores.Length > 0 Then area1 = CType(arvores(0), TreeView).Nodes.Find("area_1", True)
                        Dim cftv = mdi.Controls.Find("TreeView_CFTV", True)
                        Return area1.Length = 1 AndAlso cftv.Length = 1 AndAlso CType(cftv(0), TreeView).Nodes.Find("cftv_servidor_1", True).Length = 1
                    End Function)
            area1(0).ContextMenuStrip.Items("mau_area_armar_sair_1").PerformClick()
            Esperar(Function() Log(mdi) = "Painel: Armado: Loja")
            ' The answer's refresh of the client ends before the window closes.
            Esperar(Function() Membro(Of Thread)(mdi, "tarefa_atualiza_cliente") IsNot Nothing AndAlso Not Membro(Of Thread)(mdi, "tarefa_atualiza_cliente").IsAlive)
            ' The server logs each command it receives. The last one shows what the menu item
            ' sent, including where the password sits.
            Assert.Equal("ARM,1,AWAY,1234;1;REPOSTA", CStr(servidor.Servidor.Colecao("comandos_tcp").Last()("comando")))
        End Using
    End Sub

    <Fact>
    Public Sub Comando_recusado_pelo_painel_avisa_o_operador_e_nao_muda_o_painel()
        ' The status from before the command is kept, to show that the refused command left the
        ' area unchanged.
        Dim status = CInt(servidor.Painel("Areas").AsEnumerable().First(Function(a) CInt(a("area")) = 2)("status"))
        Dim aviso As String = Nothing
        NoDialogo(Of Form_alerta)(Function(f)
                                      aviso = Membro(Of TextBox)(f, "lbl_mensagem").Text
                                      ' Setting DialogResult on a modal form closes it, which ends
                                      ' the dialog's loop and lets the window code continue.
                                      f.DialogResult = DialogResult.OK
                                      Return True
                                  End Function)
        Using mdi = NovaMDI()
            Chamar(mdi, "enviar_comando_tcp", "DSM,2,N,0000;1;REPOSTA")
            Esperar(Function() aviso IsNot Nothing)
        End Using
        ' Checked after the window is disposed. The warning text was captured while the dialog was
        ' up.
        Assert.Equal("Senha do painel inválida!", aviso)
        Assert.Equal(status, CInt(servidor.Painel("Areas").AsEnumerable().First(Function(a) CInt(a("area")) = 2)("status")))
    End Sub

    <Fact>
    Public Sub Servidor_sem_resposta_mostra_a_conexao_perdida_e_reconectar_volta_a_janela()
        ' The port is reserved and then released, so nothing listens there and a connection
        ' attempt is refused.
        Dim livre = New TcpListener(IPAddress.Loopback, 0)
        livre.Start()
        Dim fechada = "127.0.0.1:" & CType(livre.LocalEndpoint, IPEndPoint).Port
        livre.Stop()
        tortaren.Configuracoes = servidor.Servidor.Colecao("configuracoes").ToObject(Of System.Data.DataTable)().Rows(0)
        Using mdi = NovaMDI()
            ' The window is shown so the test can see whether the error hides it.
            mdi.Show()
            Dim timer = Membro(Of System.Windows.Forms.Timer)(mdi, "Timer1")
            Dim aviso As String = Nothing
            Dim escondida = False, parada = False
            ' The window's state is captured while the dialog is open: it should be hidden and
            ' Timer1 stopped. The host is then set back to the live server, so pressing Reconectar
            ' can succeed.
            NoDialogo(Of Form_erro_conexao)(Function(f)
                                                aviso = Membro(Of Control)(f, "lbl_mensagem").Text
                                                escondida = Not mdi.Visible
                                                parada = Not timer.Enabled
                                                tortaren.host_servidor = servidor.Host
                                                Membro(Of Button)(f, "bt_reconectar").PerformClick()
                                                Return True
                                            End Function)
            tortaren.host_servidor = fechada
            ' Calling the status check directly makes it hit the closed port at once, without
            ' waiting for Timer1.
            Chamar(mdi, "ProcessaStatusServidor")
            Esperar(Function() aviso IsNot Nothing)
            Assert.StartsWith("Consulta Status Servidor:", aviso)
            Assert.True(escondida AndAlso parada)
            ' After reconnecting, the window is visible again and its timer is running again.
            Assert.True(mdi.Visible AndAlso timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Enviar_VTR_muda_o_estado_da_ocorrencia()
        NoDialogo(Of Form_equipe_vtr)(Function(f)
                                          Dim agente = Membro(Of ComboBox)(f, "combo_agente")
                                          Dim vtr = Membro(Of ComboBox)(f, "combo_vtr")
                                          ' The dialog fills its combos after it opens. Returning
                                          ' False lets NoDialogo retry on the next tick until both
                                          ' combos have items.
                                          If agente.Items.Count = 0 OrElse vtr.Items.Count = 0 Then Return False
                                          agente.SelectedIndex = 0
                                          vtr.SelectedIndex = 0
                                          Membro(Of Button)(f, "bt_confirma").PerformClick()
                                          Return True
                                      End Function)
        Using mdi = NovaMDI()
            Dim oc = SelecionaOcorrencia(mdi, 102)
            Membro(Of ToolStripMenuItem)(mdi, "mnu_oc_enviar_vtr").PerformClick()
            ' The handler updates the selected object itself. Status 2 therefore shows that the
            ' dispatch finished, and the test asserts the agent and the menu state only after
            ' that.
            Esperar(Function() oc.status = 2)
            Assert.Equal("Diego Fiscal", mdi.Agente_ativo_nome)
            Assert.Equal("Diego Fiscal", CStr(servidor.Ocorrencia(102)("nome_agente")))
            ' Once a VTR is sent, the send item is no longer offered for this occurrence.
            Assert.False(Membro(Of ToolStripMenuItem)(mdi, "mnu_oc_enviar_vtr").Available)
        End Using
    End Sub

    <Fact>
    Public Sub Acao_fora_de_ordem_e_recusada_sem_mudar_a_ocorrencia()
        Dim erro As String = Nothing
        NoDialogo(Of Form_erro)(Function(f)
                                    erro = Membro(Of TextBox)(f, "lbl_mensagem").Text
                                    f.Close()
                                    Return True
                                End Function)
        Using mdi = NovaMDI()
            Dim oc = SelecionaOcorrencia(mdi, 101)
            ' Occurrence 101 has status 1 and no VTR on its way, so the server refuses. Both the
            ' local object and the server's record must keep status 1.
            Membro(Of ToolStripMenuItem)(mdi, "mnu_oc_vtr_local").PerformClick()
            Esperar(Function() erro IsNot Nothing)
            Assert.Contains("Nenhuma VTR a caminho", erro)
            Assert.Equal(1, oc.status)
            Assert.Equal(1, CInt(servidor.Ocorrencia(101)("status")))
        End Using
    End Sub

    <Fact>
    Public Sub Busca_de_usuario_filtra_a_grade_pelo_campo_escolhido()
        Using mdi = NovaMDI()
            mdi.UsuariosCliente = servidor.Servidor.Dados("clientes")(0)("Usuarios").ToObject(Of System.Collections.Generic.List(Of Modelos._Cliente_novo.Usuario))()
            Dim grade = Membro(Of DataGridView)(mdi, "grid_usuarios")
            ' Searching "souza" with the default field leaves a single row, whose first cell holds
            ' 1.
            Membro(Of ToolStripTextBox)(mdi, "txt_buscar_usuario").Text = "souza"
            Membro(Of ToolStripButton)(mdi, "bt_buscar_usuario").PerformClick()
            Assert.Equal(New Object() {1}, grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))

            ' This item changes the search field; the dropdown text then reads "CPF". The same
            ' "souza" text matches no row under that field.
            Membro(Of ToolStripMenuItem)(mdi, "ToolStripMenuItem3").PerformClick()
            Membro(Of ToolStripButton)(mdi, "bt_buscar_usuario").PerformClick()
            Assert.Equal(0, grade.Rows.Count)
            Assert.Equal("CPF", Membro(Of ToolStripDropDownButton)(mdi, "DropDownButton_filtro_usuario").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Duplo_clique_no_telefone_do_usuario_liga_pelo_ramal_do_operador()
        Using mdi = NovaMDI()
            mdi.UsuariosCliente = servidor.Servidor.Dados("clientes")(0)("Usuarios").ToObject(Of System.Collections.Generic.List(Of Modelos._Cliente_novo.Usuario))()
            Chamar(mdi, "CarregaUsuariosCliente", mdi.UsuariosCliente)
            ' A click on row 0 selects the first user and fills its phone grid. The double click
            ' on column 2 of that grid then dials that phone's number.
            Chamar(mdi, "grid_usuarios_CellClick", Nothing, New DataGridViewCellEventArgs(1, 0))
            Chamar(mdi, "grid_telefones_usuario_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(2, 0))
            Esperar(Function() Log(mdi).StartsWith("Atenda o Ramal 201"))
            ' The server's record of the call shows the dialed number and the operator's extension
            ' from UserConfig.
            Assert.Contains(servidor.Servidor.Dados("chamadas"), Function(c) CStr(c("destino")) = "19991110001" AndAlso CStr(c("ramal")) = "201")

            ' With no extension, dialing fails, and the status bar reports the IPBX failure
            ' instead.
            tortaren.UserConfig.telefonia_numero_ramal = ""
            Chamar(mdi, "grid_telefones_usuario_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(2, 0))
            Esperar(Function() Log(mdi) = "Falha ao conectar ao IPBX!")
        End Using
    End Sub

    <Fact>
    Public Sub Busca_de_cliente_abre_o_cliente_escolhido()
        Using busca = New Form_busca_cliente()
            busca.Show()
            Membro(Of TextBox)(busca, "txt_busca").Text = "flores"
            Membro(Of Button)(busca, "bt_pesquisar").PerformClick()
            Dim grade = Membro(Of DataGridView)(busca, "grid_clientes")
            Esperar(Function() grade.Rows.Count > 0)
            ' Searching "flores" returns one client, and column 1 shows its account "1001".
            Assert.Equal(New Object() {"1001"}, grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value))
            Membro(Of Button)(busca, "bt_confirma").PerformClick()
            ' The form is shown without ShowDialog, so the test reads the result straight from
            ' DialogResult and id_cliente.
            Assert.Equal(DialogResult.OK, busca.DialogResult)
            Assert.Equal(1, busca.id_cliente)
        End Using
    End Sub

    <Fact>
    Public Sub Entrada_no_diario_fica_no_historico_do_cliente()
        Using entrada = New Form_entrada_diario With {.id_cliente = 2}
            entrada.Show()
            Membro(Of TextBox)(entrada, "txt_titulo").Text = "Chaveiro"
            Membro(Of TextBox)(entrada, "txt_entrada").Text = "Fechadura do portão trocada hoje."
            Membro(Of Button)(entrada, "bt_confirma").PerformClick()
            ' DialogResult turns OK only after the entry is saved. The server's history is read
            ' once the form is disposed.
            Esperar(Function() entrada.DialogResult = DialogResult.OK)
        End Using
        Dim diario = servidor.Servidor.Dados("historicos").AsEnumerable().First(Function(h) CInt(h("id_cliente")) = 2)("diario")
        ' The entry is filed under the operator's name from UserConfig.
        Assert.Contains(diario, Function(d) CStr(d("titulo")) = "Chaveiro" AndAlso CStr(d("usuario")) = "Ana Operadora")
    End Sub

    <Fact>
    Public Sub Comando_para_a_tela_do_TORTAREN_Imagens_so_vai_para_tela_ativa()
        Using mdi = NovaMDI()
            ' The call returns a task. Waiting on IsCompleted while pumping, instead of blocking
            ' on Result, lets continuations posted to this thread run.
            Dim ativa = mdi.enviar_comando_tortaren_imagens(New ComandoHSL With {.numero_tela = 1, .comando = "layout", .id_layout = 7})
            Esperar(Function() ativa.IsCompleted)
            Dim desligada = mdi.enviar_comando_tortaren_imagens(New ComandoHSL With {.numero_tela = 2, .comando = "layout", .id_layout = 7})
            Esperar(Function() desligada.IsCompleted)
            ' Screen 1 answers "200" and screen 2 answers "404". Only screen 1's ultimo_layout
            ' becomes 7.
            Assert.Equal(New String() {"200", "404"}, New String() {ativa.Result, desligada.Result})
            Assert.Equal(7, CInt(servidor.Servidor.Dados("imagens_telas").AsEnumerable().First(Function(t) CInt(t("numero_tela")) = 1)("ultimo_layout")))
        End Using
    End Sub
End Class
