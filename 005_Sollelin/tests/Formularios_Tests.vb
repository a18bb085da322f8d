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

''' <summary>The server stand-in on a free port over its seed data, with the station pointed at it and the operator logged in.</summary>
Public NotInheritable Class ServidorFormularios
    Implements IDisposable

    ''' <summary>
    ''' Tests read and seed the server's data through this; Item and Cliente search it.
    ''' </summary>
    Public ReadOnly Servidor As Global.Servidor.Servidor
    ReadOnly porta As Integer

    ''' <summary>
    ''' Same free-port start as the controls fixture; the station's statics are set later by
    ''' Conectar.
    ''' </summary>
    Public Sub New()
        Dim livre = New TcpListener(IPAddress.Loopback, 0)
        livre.Start()
        porta = CType(livre.LocalEndpoint, IPEndPoint).Port
        livre.Stop()
        Servidor = New Global.Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), Nothing)
        Servidor.Iniciar(porta)
    End Sub

    ''' <summary>What the server picker and the login leave in tortaren's statics.</summary>
    Public Sub Conectar()
        ' Each test class constructor calls this, and xUnit builds a new test class instance per
        ' test, so these statics are reset before every test.
        tortaren.host_servidor = "127.0.0.1:" & porta
        tortaren.host_servidor_http = "http://127.0.0.1:" & porta
        ' Extension 201 is the one the dialer test expects the call to come from.
        tortaren.UserConfig = New SessaoLogin.perfil_Usuario_ With {.id = 1, .nome = "Ana Operadora", .telefonia_numero_ramal = "201"}
        ' The first row of the seeded configuration, as a DataRow.
        tortaren.Configuracoes = CType(Servidor.Dados("configuracoes"), JArray).ToObject(Of DataTable)().Rows(0)
    End Sub

    ''' <summary>
    ''' First object whose id matches; First throws when there is none. The tests read the returned
    ''' object after a save and expect it to hold what the server wrote.
    ''' </summary>
    Public Function Item(colecao As String, id As Integer) As JObject
        Return Servidor.Dados(colecao).OfType(Of JObject)().First(Function(o) CInt(o("id")) = id)
    End Function

    ''' <summary>
    ''' Clients are keyed by cadastro.ID, not by a top-level id.
    ''' </summary>
    Public Function Cliente(id As Integer) As JObject
        Return Servidor.Dados("clientes").OfType(Of JObject)().First(Function(c) CInt(c("cadastro")("ID")) = id)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Servidor.Parar()
    End Sub
End Class

''' <summary>The occurrence wizard and the station's side windows (visitors, trip, notifications, PTZ, photo, dialer, map).</summary>
Public Class Formularios_Tests
    Implements IClassFixture(Of ServidorFormularios)

    ReadOnly servidor As ServidorFormularios

    Public Sub New(servidor As ServidorFormularios)
        Me.servidor = servidor
        servidor.Conectar()
        ' Lets awaits inside the forms resume on the test thread, where Esperar's DoEvents runs
        ' them.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    ''' <summary>
    ''' Searches the whole tree by Name; First throws when nothing matches.
    ''' </summary>
    Shared Function Achar(Of T As Control)(pai As Control, nome As String) As T
        Return DirectCast(pai.Controls.Find(nome, True).First(), T)
    End Function

    ''' <summary>
    ''' Polls every 20 ms for up to 30 seconds while pumping messages, then asserts the condition
    ''' once more, so a late success still passes.
    ''' </summary>
    Shared Sub Esperar(condicao As Func(Of Boolean))
        Dim fim = DateTime.Now.AddSeconds(30)
        While Not condicao() AndAlso DateTime.Now < fim
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(condicao())
    End Sub

    ''' <summary>A key released in the box, as the operator typing there.</summary>
    Shared Sub Digitar(caixa As TextBox, texto As String)
        ' The text is set first and KeyUp raised after, so handlers that run on key release see
        ' the new text.
        caixa.Text = texto
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(caixa, New Object() {New KeyEventArgs(Keys.A)})
    End Sub

    Shared Function AbreRegistro(id As Integer, Optional mdi As MDI = Nothing) As Form_registro_ocorrencia
        ' The model starts at status 1; mdi may stay Nothing for flows that do not need it.
        Dim f = New Form_registro_ocorrencia With {.MDI_ = mdi, .ID_ocorrencia = id, ._oc = New _ocorrencias.ocorrencia With {.id = id, .status = 1}}
        f.Show()
        ' The first step is added asynchronously, so the wizard is usable only once it exists.
        Esperar(Function() f.Controls.Find("Control_ocorrencia_inicio", True).Any())
        Return f
    End Function

    Shared Function Etapa(f As Form) As Control
        ' Single both finds the current step and fails if none, or more than one, is visible.
        Return Achar(Of Panel)(f, "Panel_etapas").Controls.Cast(Of Control)().Single(Function(c) c.Visible)
    End Function

    Shared Sub Avancar(f As Form)
        Achar(Of Button)(Etapa(f), "Button_avancar").PerformClick()
    End Sub

    <Fact>
    Public Sub Registro_passa_pelo_inicio_e_pelos_comentarios_e_salva_a_ocorrencia()
        Dim f = AbreRegistro(101)
        ' Customer contact leads to the operator-comment step.
        Achar(Of RadioButton)(Etapa(f), "radio_contato_cliente").Checked = True
        Avancar(f)

        Assert.Equal("Control_comentario_operador", Etapa(f).Name)
        Digitar(Achar(Of TextBox)(Etapa(f), "TextBox_comentario"), "Cliente atendeu, funcionário abriu a loja.")
        ' Ticking this adds the customer-comment step after the operator comment.
        Achar(Of CheckBox)(Etapa(f), "ck_comentario_cliente").Checked = True
        Avancar(f)

        Assert.Equal("Control_comentario_cliente", Etapa(f).Name)
        Digitar(Achar(Of TextBox)(Etapa(f), "TextBox_comentario"), "Tudo certo no local.")
        Avancar(f)

        ' The save is asynchronous; the form disposes itself after the server has answered.
        Esperar(Function() f.IsDisposed)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim oc = servidor.Item("ocorrencias", 101)
        Assert.Equal("Cliente atendeu, funcionário abriu a loja.", CStr(oc("comentario_operador")))
        Assert.Equal("Tudo certo no local.", CStr(oc("comentario_cliente")))
        Assert.Equal(1, CInt(oc("comentario_cli")))
    End Sub

    <Fact>
    Public Sub Concluida_no_comentario_do_operador_salva_a_ocorrencia_concluida()
        Using mdi = New MDI()
            Dim f = AbreRegistro(103, mdi)
            Achar(Of RadioButton)(Etapa(f), "radio_contato_cliente").Checked = True
            Avancar(f)
            ' Concluding is disabled until ck_concluida is ticked; ticking it also disables
            ' Avançar.
            Dim concluir = Achar(Of Button)(f, "bt_concluir")
            Assert.False(concluir.Enabled)
            Achar(Of CheckBox)(Etapa(f), "ck_concluida").Checked = True
            Assert.False(Achar(Of Button)(Etapa(f), "Button_avancar").Enabled)
            ' Unchecking gives the customer-comment option back.
            Achar(Of CheckBox)(Etapa(f), "ck_concluida").Checked = False
            Assert.True(Achar(Of CheckBox)(Etapa(f), "ck_comentario_cliente").Enabled)
            Achar(Of CheckBox)(Etapa(f), "ck_concluida").Checked = True
            concluir.PerformClick()

            Esperar(Function() f.IsDisposed)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            ' Concluding sets status 12 both in the model and on the server, along with concluida
            ' 1.
            Assert.Equal(12, f._oc.status)
            Dim oc = servidor.Item("ocorrencias", 103)
            Assert.Equal({12, 1}, {CInt(oc("status")), CInt(oc("concluida"))})
        End Using
    End Sub

    <Fact>
    Public Sub Espera_grava_o_motivo_e_o_comentario_como_escritos_e_desliga_o_aguardar_desarme()
        ' A copy of occurrence 102 that an earlier wait left waiting for the next disarm.
        Dim copia = CType(servidor.Item("ocorrencias", 102).DeepClone(), JObject)
        ' A separate id keeps this test from changing occurrence 102, which other tests open.
        copia("id") = 192
        copia("espera_proximo_desarme") = 1
        CType(servidor.Servidor.Dados("ocorrencias"), JArray).Add(copia)
        Using mdi = New MDI()
            Dim oc = New _ocorrencias.ocorrencia With {.id = 192, .status = 1}
            Dim f = New Form_ocorrencia_espera With {.MDI_ = mdi, .ID_ocorrencia = 192, ._oc = oc}
            f.Show()
            Dim motivo = Achar(Of ComboBox)(f, "Combo_motivo")
            ' Waits for the reason list, beyond its first item, and for the occurrence data, both
            ' of which load asynchronously.
            Esperar(Function() motivo.Items.Count > 1 AndAlso f.Dados_Ocorrencia IsNot Nothing)
            ' Index 1 is the reason asserted below.
            motivo.SelectedIndex = 1
            ' The brackets check that the comment is stored exactly as typed.
            Achar(Of TextBox)(f, "txt_comentario").Text = "Cliente pede retorno [portão 2]"
            Achar(Of Button)(f, "Button_confirma").PerformClick()

            Esperar(Function() f.IsDisposed)
            Assert.Equal("Aguardando chegada da viatura", oc.motivo_espera)
            Dim salva = servidor.Item("ocorrencias", 192)
            Assert.Equal("Cliente pede retorno [portão 2]", CStr(salva("observacao_espera")))
            ' Saving the wait switches the wait-for-next-disarm flag back off.
            Assert.Equal(0, CInt(salva("espera_proximo_desarme")))
        End Using
    End Sub

    <Fact>
    Public Sub VTR_passa_pelo_fiscal_voltar_retorna_ao_inicio_e_falsa_marca_a_ocorrencia()
        Dim f = AbreRegistro(102)
        ' Vehicle dispatch leads to the field-supervisor step.
        Achar(Of RadioButton)(Etapa(f), "radio_vtr").Checked = True
        Avancar(f)
        Assert.Equal("Control_comentario_fiscal", Etapa(f).Name)

        Achar(Of Button)(Etapa(f), "Button_voltar").PerformClick()
        Assert.Equal("Control_ocorrencia_inicio", Etapa(f).Name)
        ' Going back leaves the occurrence not false; only choosing radio_falsa sets falso to 1.
        Assert.Equal(Of Object)(0L, f.Dados_Ocorrencia("falso"))

        Achar(Of RadioButton)(Etapa(f), "radio_falsa").Checked = True
        Avancar(f)
        Assert.Equal("Control_comentario_operador", Etapa(f).Name)
        Assert.Equal(Of Object)(1L, f.Dados_Ocorrencia("falso"))
        ' Closed without saving.
        f.Close()
    End Sub

    ''' <summary>A copy of occurrence 102 as a gate occurrence (tipo 7, "porta aberta"), which offers the resident, visitor and guest steps.</summary>
    Function OcorrenciaPortaria(id As Integer) As Integer
        Dim portaria = CType(servidor.Item("ocorrencias", 102).DeepClone(), JObject)
        portaria("id") = id
        portaria("tipo") = 7
        CType(servidor.Servidor.Dados("ocorrencias"), JArray).Add(portaria)
        Return id
    End Function

    <Fact>
    Public Sub Morador_e_atendido_na_janela_da_portaria()
        Using mdi = New MDI()
            ' Reading Handle creates the MDI window's handle before the wizard uses it.
            Dim handle = mdi.Handle
            Dim f = AbreRegistro(OcorrenciaPortaria(190), mdi)
            Achar(Of RadioButton)(Etapa(f), "radio_morador").Checked = True
            Avancar(f)

            ' The resident step opens a portaria window owned by the wizard; Single also checks
            ' there is only one.
            Dim janela = f.OwnedForms.OfType(Of Form_ocorrencia_portaria)().Single()
            Dim morador = Achar(Of Control_morador)(janela, "Morador1")
            Assert.True(janela.Visible)
            Esperar(Function() Achar(Of DataGridView)(morador, "grid_usuarios").Rows.Count = 2)
            Achar(Of RadioButton)(morador, "Radio_chegada").Checked = True
            Achar(Of RadioButton)(morador, "radio_comentario").Checked = True
            ' Avançar in the resident step hides the portaria window, moves the wizard to the
            ' operator comment, sets chegada_assistida and logs it.
            Achar(Of Button)(morador, "Button_avancar").PerformClick()
            Assert.Equal("Control_comentario_operador", Etapa(f).Name)
            Assert.False(janela.Visible)
            Assert.Equal(Of Object)(1L, f.Dados_Ocorrencia("chegada_assistida"))
            Assert.Contains(Achar(Of ListBox)(f, "ListBox_log").Items.Cast(Of String)(), Function(l) l.EndsWith("Morador, chegada assistida!"))

            ' Going back from the operator comment shows the portaria window again; going back in
            ' the resident step returns to the first step and hides it.
            Achar(Of Button)(Etapa(f), "Button_voltar").PerformClick()
            Assert.True(janela.Visible)
            Achar(Of Button)(morador, "Button_voltar").PerformClick()
            Assert.Equal("Control_ocorrencia_inicio", Etapa(f).Name)
            Assert.False(janela.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Visitante_escolhido_na_busca_entra_na_ocorrencia_e_no_log()
        Using mdi = New MDI()
            Dim handle = mdi.Handle
            Dim f = AbreRegistro(OcorrenciaPortaria(191), mdi)
            Achar(Of RadioButton)(Etapa(f), "radio_visitante").Checked = True
            Avancar(f)
            Assert.Equal("Control_ocorrencia_visitante", Etapa(f).Name)

            ' The test expects Button_buscar_morador to block until the search window closes, so a
            ' WinForms timer, ticking inside that window's message loop, does the picking.
            Dim timer = New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub(s, e)
                    Dim busca = Application.OpenForms.OfType(Of Form_busca_visitante)().FirstOrDefault(Function(x) x.Visible)
                    Dim grade = If(busca Is Nothing, Nothing, Achar(Of DataGridView)(busca, "grid_visitantes"))
                    ' Keeps ticking until the window is visible and its grid has rows.
                    If grade Is Nothing OrElse grade.Rows.Count = 0 Then Return
                    ' Stopped before confirming, so it cannot act on a later search window.
                    timer.Stop()
                    grade.CurrentCell = grade.Rows.Cast(Of DataGridViewRow)().First(Function(r) DirectCast(r.Cells("nome").Value, String) = "Marcos Eletricista").Cells("nome")
                    Achar(Of Button)(busca, "bt_confirma").PerformClick()
                End Sub
            timer.Start()
            Achar(Of Button)(Etapa(f), "Button_buscar_morador").PerformClick()

            Assert.Equal("Marcos Eletricista", f.VisitanteSelecionado.nome)
            ' The chosen visitor is id 2, and the provider flag is set.
            Assert.Equal(Of Object)(2L, f.Dados_Ocorrencia("id_visitante_prestador"))
            Assert.Equal(Of Object)(1L, f.Dados_Ocorrencia("prestador"))
            Assert.Contains("Marcos Eletricista", Achar(Of Label)(f, "lbl_visitante").Text)
            Assert.Contains(Achar(Of ListBox)(f, "ListBox_log").Items.Cast(Of String)(), Function(l) l.Contains("Visitante identificado, Marcos Eletricista"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Busca_de_visitante_traz_os_visitantes_do_cliente_e_filtra()
        Using busca = New Form_busca_visitante With {.ID_Cliente = 2}
            Dim Nomes = Function(parametro As String) As String()
                            ' buscar returns a task; Esperar pumps messages until it finishes.
                            Dim t = busca.buscar(parametro)
                            Esperar(Function() t.IsCompleted)
                            Return t.Result.Select(Function(v) v.nome).ToArray()
                        End Function
            ' An empty parameter returns all of client 2's visitors; "eletro" is expected to leave
            ' only Marcos Eletricista.
            Assert.Equal({"Juliana Ramos", "Marcos Eletricista"}, Nomes(""))
            Assert.Equal({"Marcos Eletricista"}, Nomes("eletro"))
        End Using
    End Sub

    <Fact>
    Public Sub Busca_de_convidado_lista_as_festas_ativas_e_os_convidados_da_festa()
        ' In guest mode the window lists active parties and the chosen party's guests instead of
        ' visitors.
        Using busca = New Form_busca_visitante With {.ID_Cliente = 2, ._convidado = True}
            busca.Show()
            Dim grade = Achar(Of DataGridView)(busca, "grid_visitantes")
            Esperar(Function() grade.Rows.Count > 0)
            ' Client 2 has exactly one active party.
            Assert.Single(Achar(Of ComboBox)(busca, "Combo_festa").Items.Cast(Of Object)())
            Assert.Equal({"Paula Mendes", "Renato Lima"}, grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) DirectCast(r.Cells("nome").Value, String)))
            Assert.Equal(Of Object)("Convidado", grade.Rows(0).Cells("tipo").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Novo_visitante_e_gravado_para_o_cliente_da_ocorrencia()
        ' Only the two columns the form needs: the occurrence id and its client.
        Dim ocorrencia = New DataTable()
        ocorrencia.Columns.Add("id", GetType(Long))
        ocorrencia.Columns.Add("id_cliente", GetType(Long))
        Using f = New Form_add_visitante With {.Dados_Ocorrencia_ = ocorrencia.Rows.Add(102L, 2L)}
            f.Show()
            Achar(Of TextBox)(f, "txt_nome").Text = "Carla Entregadora"
            Achar(Of TextBox)(f, "txt_empresa").Text = "Flores Express"
            Achar(Of CheckBox)(f, "ck_prestador").Checked = True
            Achar(Of Button)(f, "bt_confirma").PerformClick()
            Esperar(Function() f.DialogResult = DialogResult.OK)

            ' The id assigned on save is used to find the new visitor in the server's data.
            Dim gravado = servidor.Item("visitantes", f._NewVisitante.id)
            Assert.Equal("Carla Entregadora", CStr(gravado("nome")))
            Assert.Equal(2, CInt(gravado("id_cliente")))
            Assert.True(CBool(gravado("prestador")))
        End Using
    End Sub

    <Fact>
    Public Sub Partida_do_veranista_desliga_o_estado_e_encerra_a_nota_de_viagem()
        Dim cliente = servidor.Cliente(2)
        ' Puts client 2 into the travelling state, with a trip note still shown on screen.
        cliente("cadastro")("viajando") = True
        Dim nota = New JObject From {{"id", 90}, {"id_cliente", 2}, {"mostra_na_tela", True}, {"viagem", True}, {"titulo", "Estadia"}, {"fim", "2026-12-31T00:00:00"}}
        CType(cliente("notas"), JArray).Add(nota)

        Using f = New Form_viajando With {.id_cliente = 2, .viajando = True, .veranista = True}
            f.Show()
            ' In travelling seasonal-resident mode the button is labelled for registering the
            ' departure.
            Assert.Equal("Registrar Partida", Achar(Of Button)(f, "bt_confirma").Text)
            Achar(Of Button)(f, "bt_confirma").PerformClick()
            Esperar(Function() f.DialogResult = DialogResult.OK)
        End Using
        Assert.False(CBool(cliente("cadastro")("viajando")))
        Assert.False(CBool(nota("mostra_na_tela")))
        ' The server appends the departure to its trip log as the last entry.
        Assert.Equal("Partida do veranista", CStr(servidor.Servidor.Dados("viagens").Last()("registro")))
    End Sub

    <Fact>
    Public Sub Notificacoes_mostram_as_do_operador_e_as_gerais_da_mais_recente()
        Using f = New Form_notificacoes()
            f.Show()
            Dim grade = Achar(Of DataGridView)(f, "grid_notificacoes")
            Esperar(Function() grade.Rows.Count > 0)
            ' The expected order puts the operator's notification before the general one.
            Assert.Equal({"Ocorrência 101 aguardando atendimento há mais de 10 minutos.", "Manutenção programada do servidor hoje às 23:00."},
                grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) DirectCast(r.Cells("mensagem").Value, String)))
        End Using
    End Sub

    <Fact>
    Public Sub Controles_PTZ_movem_a_camera()
        ' Marks camera 202 as PTZ on the server's side so the move is accepted.
        Dim camera = servidor.Servidor.Dados("clientes").SelectMany(Function(c) c("imagens")).SelectMany(Function(d) d("cameras")).First(Function(c) CInt(c("id")) = 202)
        camera("PTZ") = True
        Using f = New Form_p2p_controles_ptz()
            f.carrega_camera("Garagem", New CameraItem With {.id = "202", .id_dvr = 2, .channel = 2, .PTZ = True})
            f.Show()
            Achar(Of Button)(f, "bt_direita").PerformClick()
            Dim status = Achar(Of Label)(f, "lbl_status")
            Esperar(Function() status.Text.Length > 0)
            Assert.Contains("pan 20°", status.Text)
            ' One press of bt_direita is expected to leave camera 202's stored pan at 20.
            Assert.Equal(20, CInt(servidor.Servidor.Dados("ptz_posicoes").Single(Function(x) CInt(x("id_camera")) = 202)("pan")))
        End Using
    End Sub

    <Fact>
    Public Sub Foto_maior_que_a_tela_e_reduzida_na_mesma_proporcao()
        Dim tela = Screen.PrimaryScreen.Bounds
        ' The large bitmap is twice the screen width wide and one screen width high, a 2:1 ratio.
        Using f = New Form_view_foto(), grande = New Bitmap(tela.Width * 2, tela.Width), pequena = New Bitmap(200, 100)
            f.exibe_foto(grande)
            ' It is reduced to the screen width minus 150, keeping the ratio: on a 1920-px screen,
            ' 3840×1920 is shown at 1770×885.
            Assert.Equal(tela.Width - 150, f.ClientSize.Width)
            Assert.Equal((tela.Width - 150) \ 2, f.ClientSize.Height)
            f.exibe_foto(pequena)
            ' A picture smaller than the screen is shown at its own size.
            Assert.Equal(New Size(200, 100), f.ClientSize)
        End Using
    End Sub

    <Fact>
    Public Sub Discador_liga_do_ramal_do_operador()
        Using f = New Form_discador()
            f.Show()
            ' The call goes out from the operator's extension, 201, set by Conectar.
            f.discador("11987654321")
            Assert.Equal("Atenda o Ramal 201", Achar(Of Label)(f, "lbl_status").Text)
            ' The server must have recorded the call with both the number and the extension.
            Assert.Contains(servidor.Servidor.Dados("chamadas"), Function(c) CStr(c("destino")) = "11987654321" AndAlso CStr(c("ramal")) = "201")
        End Using
    End Sub

    <Fact>
    Public Sub Mapa_abre_o_endereco_e_guarda_posicao_e_tamanho_ao_fechar()
        Dim f = New Form_view_mapa()
        f.Show()
        ' A position different from wherever the form opened, so the saved value shows it was
        ' stored.
        f.SetDesktopLocation(40, 30)
        f.CarregaMapaURL("http://maps.google.com/maps?q=-23.5%2C-46.6")
        Dim web = Achar(Of Microsoft.Web.WebView2.WinForms.WebView2)(f, "Browser_mapa")
        ' WebView2 sets up its core asynchronously; Source is checked only once CoreWebView2
        ' exists.
        Esperar(Function() web.CoreWebView2 IsNot Nothing AndAlso web.CoreWebView2.Source.StartsWith("http://maps.google.com/maps?q=-23.5"))
        Dim local = f.Location
        Dim tamanho = f.Size
        f.Close()

        ' My.MySettings is Friend in the station assembly, so it is reached through reflection;
        ' closing the form is expected to store its position and size there.
        Dim settings = GetType(tortaren).Assembly.GetType("Sollelin.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Assert.Equal(local, settings.GetType().GetProperty("view_mapa_tatico_posicao").GetValue(settings))
        Assert.Equal(tamanho, settings.GetType().GetProperty("view_mapa_tatico_tamanho").GetValue(settings))
    End Sub
End Class
