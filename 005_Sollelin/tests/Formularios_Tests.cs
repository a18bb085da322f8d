using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Sollelin;
using Sollelin.Modelos;
using Xunit;

namespace Sollelin.Tests
{
    /// <summary>The server stand-in on a free port over its seed data, with the station pointed at it and the operator logged in.</summary>
    public sealed class ServidorFormularios : IDisposable
    {
        public readonly Servidor.Servidor Servidor;
        readonly int porta;

        public ServidorFormularios()
        {
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            porta = ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            Servidor = new Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), null);
            Servidor.Iniciar(porta);
        }

        /// <summary>What the server picker and the login leave in tortaren's statics.</summary>
        public void Conectar()
        {
            tortaren.host_servidor = "127.0.0.1:" + porta;
            tortaren.host_servidor_http = "http://127.0.0.1:" + porta;
            tortaren.UserConfig = new SessaoLogin.perfil_Usuario_ { id = 1, nome = "Ana Operadora", telefonia_numero_ramal = "201" };
            tortaren.Configuracoes = ((JArray)Servidor.Dados["configuracoes"]).ToObject<DataTable>().Rows[0];
        }

        public JObject Item(string colecao, int id) => Servidor.Dados[colecao].OfType<JObject>().First(o => (int)o["id"] == id);
        public JObject Cliente(int id) => Servidor.Dados["clientes"].OfType<JObject>().First(c => (int)c["cadastro"]["ID"] == id);

        public void Dispose() => Servidor.Parar();
    }

    /// <summary>The occurrence wizard and the station's side windows (visitors, trip, notifications, PTZ, photo, dialer, map).</summary>
    public class Formularios_Tests : IClassFixture<ServidorFormularios>
    {
        readonly ServidorFormularios servidor;

        public Formularios_Tests(ServidorFormularios servidor)
        {
            this.servidor = servidor;
            servidor.Conectar();
            SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
        }

        static T Achar<T>(Control pai, string nome) where T : Control => (T)pai.Controls.Find(nome, true).First();

        static void Esperar(Func<bool> condicao)
        {
            var fim = DateTime.Now.AddSeconds(30);
            while (!condicao() && DateTime.Now < fim) { Application.DoEvents(); Thread.Sleep(20); }
            Assert.True(condicao());
        }

        /// <summary>A key released in the box, as the operator typing there.</summary>
        static void Digitar(TextBox caixa, string texto)
        {
            caixa.Text = texto;
            typeof(Control).GetMethod("OnKeyUp", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(caixa, new object[] { new KeyEventArgs(Keys.A) });
        }

        static Form_registro_ocorrencia AbreRegistro(int id, MDI mdi = null)
        {
            var f = new Form_registro_ocorrencia { MDI_ = mdi, ID_ocorrencia = id, _oc = new _ocorrencias.ocorrencia { id = id, status = 1 } };
            f.Show();
            Esperar(() => f.Controls.Find("Control_ocorrencia_inicio", true).Any());
            return f;
        }

        static Control Etapa(Form f) => Achar<Panel>(f, "Panel_etapas").Controls.Cast<Control>().Single(c => c.Visible);

        static void Avancar(Form f) => Achar<Button>(Etapa(f), "Button_avancar").PerformClick();

        [Fact]
        public void Registro_passa_pelo_inicio_e_pelos_comentarios_e_salva_a_ocorrencia()
        {
            var f = AbreRegistro(101);
            Achar<RadioButton>(Etapa(f), "radio_contato_cliente").Checked = true;
            Avancar(f);

            Assert.Equal("Control_comentario_operador", Etapa(f).Name);
            Digitar(Achar<TextBox>(Etapa(f), "TextBox_comentario"), "Cliente atendeu, funcionário abriu a loja.");
            Achar<CheckBox>(Etapa(f), "ck_comentario_cliente").Checked = true;
            Avancar(f);

            Assert.Equal("Control_comentario_cliente", Etapa(f).Name);
            Digitar(Achar<TextBox>(Etapa(f), "TextBox_comentario"), "Tudo certo no local.");
            Avancar(f);

            Esperar(() => f.IsDisposed);
            Assert.Equal(DialogResult.OK, f.DialogResult);
            var oc = servidor.Item("ocorrencias", 101);
            Assert.Equal("Cliente atendeu, funcionário abriu a loja.", (string)oc["comentario_operador"]);
            Assert.Equal("Tudo certo no local.", (string)oc["comentario_cliente"]);
            Assert.Equal(1, (int)oc["comentario_cli"]);
        }

        [Fact]
        public void Concluida_no_comentario_do_operador_salva_a_ocorrencia_concluida()
        {
            using (var mdi = new MDI())
            {
                var f = AbreRegistro(103, mdi);
                Achar<RadioButton>(Etapa(f), "radio_contato_cliente").Checked = true;
                Avancar(f);
                var concluir = Achar<Button>(f, "bt_concluir");
                Assert.False(concluir.Enabled);
                Achar<CheckBox>(Etapa(f), "ck_concluida").Checked = true;
                Assert.False(Achar<Button>(Etapa(f), "Button_avancar").Enabled);
                concluir.PerformClick();

                Esperar(() => f.IsDisposed);
                Assert.Equal(DialogResult.OK, f.DialogResult);
                Assert.Equal(12, f._oc.status);
                var oc = servidor.Item("ocorrencias", 103);
                Assert.Equal(new[] { 12, 1 }, new[] { (int)oc["status"], (int)oc["concluida"] });
            }
        }

        [Fact]
        public void VTR_passa_pelo_fiscal_voltar_retorna_ao_inicio_e_falsa_marca_a_ocorrencia()
        {
            var f = AbreRegistro(102);
            Achar<RadioButton>(Etapa(f), "radio_vtr").Checked = true;
            Avancar(f);
            Assert.Equal("Control_comentario_fiscal", Etapa(f).Name);

            Achar<Button>(Etapa(f), "Button_voltar").PerformClick();
            Assert.Equal("Control_ocorrencia_inicio", Etapa(f).Name);
            Assert.Equal(0L, f.Dados_Ocorrencia["falso"]);

            Achar<RadioButton>(Etapa(f), "radio_falsa").Checked = true;
            Avancar(f);
            Assert.Equal("Control_comentario_operador", Etapa(f).Name);
            Assert.Equal(1L, f.Dados_Ocorrencia["falso"]);
            f.Close();
        }

        /// <summary>A copy of occurrence 102 as a gate occurrence (tipo 7, "porta aberta"), which offers the resident, visitor and guest steps.</summary>
        int OcorrenciaPortaria(int id)
        {
            var portaria = (JObject)servidor.Item("ocorrencias", 102).DeepClone();
            portaria["id"] = id;
            portaria["tipo"] = 7;
            ((JArray)servidor.Servidor.Dados["ocorrencias"]).Add(portaria);
            return id;
        }

        [Fact]
        public void Morador_e_atendido_na_janela_da_portaria()
        {
            using (var mdi = new MDI())
            {
                var _ = mdi.Handle;
                var f = AbreRegistro(OcorrenciaPortaria(190), mdi);
                Achar<RadioButton>(Etapa(f), "radio_morador").Checked = true;
                Avancar(f);

                var janela = f.OwnedForms.OfType<Form_ocorrencia_portaria>().Single();
                var morador = Achar<Control_morador>(janela, "Morador1");
                Assert.True(janela.Visible);
                Esperar(() => Achar<DataGridView>(morador, "grid_usuarios").Rows.Count == 2);
                Achar<RadioButton>(morador, "Radio_chegada").Checked = true;
                Achar<RadioButton>(morador, "radio_comentario").Checked = true;
                Achar<Button>(morador, "Button_avancar").PerformClick();
                Assert.Equal("Control_comentario_operador", Etapa(f).Name);
                Assert.False(janela.Visible);
                Assert.Equal(1L, f.Dados_Ocorrencia["chegada_assistida"]);
                Assert.Contains(Achar<ListBox>(f, "ListBox_log").Items.Cast<string>(), l => l.EndsWith("Morador, chegada assistida!"));

                Achar<Button>(Etapa(f), "Button_voltar").PerformClick();
                Assert.True(janela.Visible);
                Achar<Button>(morador, "Button_voltar").PerformClick();
                Assert.Equal("Control_ocorrencia_inicio", Etapa(f).Name);
                Assert.False(janela.Visible);
                f.Close();
            }
        }

        [Fact]
        public void Visitante_escolhido_na_busca_entra_na_ocorrencia_e_no_log()
        {
            using (var mdi = new MDI())
            {
                var _ = mdi.Handle;
                var f = AbreRegistro(OcorrenciaPortaria(191), mdi);
                Achar<RadioButton>(Etapa(f), "radio_visitante").Checked = true;
                Avancar(f);
                Assert.Equal("Control_ocorrencia_visitante", Etapa(f).Name);

                var timer = new System.Windows.Forms.Timer { Interval = 50 };
                timer.Tick += (s, e) =>
                {
                    var busca = Application.OpenForms.OfType<Form_busca_visitante>().FirstOrDefault(x => x.Visible);
                    var grade = busca == null ? null : Achar<DataGridView>(busca, "grid_visitantes");
                    if (grade == null || grade.Rows.Count == 0) return;
                    timer.Stop();
                    grade.CurrentCell = grade.Rows.Cast<DataGridViewRow>().First(r => (string)r.Cells["nome"].Value == "Marcos Eletricista").Cells["nome"];
                    Achar<Button>(busca, "bt_confirma").PerformClick();
                };
                timer.Start();
                Achar<Button>(Etapa(f), "Button_buscar_morador").PerformClick();

                Assert.Equal("Marcos Eletricista", f.VisitanteSelecionado.nome);
                Assert.Equal(2L, f.Dados_Ocorrencia["id_visitante_prestador"]);
                Assert.Equal(1L, f.Dados_Ocorrencia["prestador"]);
                Assert.Contains("Marcos Eletricista", Achar<Label>(f, "lbl_visitante").Text);
                Assert.Contains(Achar<ListBox>(f, "ListBox_log").Items.Cast<string>(), l => l.Contains("Visitante identificado, Marcos Eletricista"));
                f.Close();
            }
        }

        [Fact]
        public void Busca_de_visitante_traz_os_visitantes_do_cliente_e_filtra()
        {
            using (var busca = new Form_busca_visitante { ID_Cliente = 2 })
            {
                string[] Nomes(string parametro)
                {
                    var t = busca.buscar(parametro);
                    Esperar(() => t.IsCompleted);
                    return t.Result.Select(v => v.nome).ToArray();
                }
                Assert.Equal(new[] { "Juliana Ramos", "Marcos Eletricista" }, Nomes(""));
                Assert.Equal(new[] { "Marcos Eletricista" }, Nomes("eletro"));
            }
        }

        [Fact]
        public void Busca_de_convidado_lista_as_festas_ativas_e_os_convidados_da_festa()
        {
            using (var busca = new Form_busca_visitante { ID_Cliente = 2, _convidado = true })
            {
                busca.Show();
                var grade = Achar<DataGridView>(busca, "grid_visitantes");
                Esperar(() => grade.Rows.Count > 0);
                Assert.Single(Achar<ComboBox>(busca, "Combo_festa").Items.Cast<object>());
                Assert.Equal(new[] { "Paula Mendes", "Renato Lima" }, grade.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["nome"].Value));
                Assert.Equal("Convidado", grade.Rows[0].Cells["tipo"].Value);
            }
        }

        [Fact]
        public void Novo_visitante_e_gravado_para_o_cliente_da_ocorrencia()
        {
            var ocorrencia = new DataTable();
            ocorrencia.Columns.Add("id", typeof(long));
            ocorrencia.Columns.Add("id_cliente", typeof(long));
            using (var f = new Form_add_visitante { Dados_Ocorrencia_ = ocorrencia.Rows.Add(102L, 2L) })
            {
                f.Show();
                Achar<TextBox>(f, "txt_nome").Text = "Carla Entregadora";
                Achar<TextBox>(f, "txt_empresa").Text = "Flores Express";
                Achar<CheckBox>(f, "ck_prestador").Checked = true;
                Achar<Button>(f, "bt_confirma").PerformClick();
                Esperar(() => f.DialogResult == DialogResult.OK);

                var gravado = servidor.Item("visitantes", f._NewVisitante.id);
                Assert.Equal("Carla Entregadora", (string)gravado["nome"]);
                Assert.Equal(2, (int)gravado["id_cliente"]);
                Assert.True((bool)gravado["prestador"]);
            }
        }

        [Fact]
        public void Partida_do_veranista_desliga_o_estado_e_encerra_a_nota_de_viagem()
        {
            var cliente = servidor.Cliente(2);
            cliente["cadastro"]["viajando"] = true;
            var nota = new JObject { ["id"] = 90, ["id_cliente"] = 2, ["mostra_na_tela"] = true, ["viagem"] = true, ["titulo"] = "Estadia", ["fim"] = "2026-12-31T00:00:00" };
            ((JArray)cliente["notas"]).Add(nota);

            using (var f = new Form_viajando { id_cliente = 2, viajando = true, veranista = true })
            {
                f.Show();
                Assert.Equal("Registrar Partida", Achar<Button>(f, "bt_confirma").Text);
                Achar<Button>(f, "bt_confirma").PerformClick();
                Esperar(() => f.DialogResult == DialogResult.OK);
            }
            Assert.False((bool)cliente["cadastro"]["viajando"]);
            Assert.False((bool)nota["mostra_na_tela"]);
            Assert.Equal("Partida do veranista", (string)servidor.Servidor.Dados["viagens"].Last()["registro"]);
        }

        [Fact]
        public void Notificacoes_mostram_as_do_operador_e_as_gerais_da_mais_recente()
        {
            using (var f = new Form_notificacoes())
            {
                f.Show();
                var grade = Achar<DataGridView>(f, "grid_notificacoes");
                Esperar(() => grade.Rows.Count > 0);
                Assert.Equal(new[] { "Ocorrência 101 aguardando atendimento há mais de 10 minutos.", "Manutenção programada do servidor hoje às 23:00." },
                    grade.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["mensagem"].Value));
            }
        }

        [Fact]
        public void Controles_PTZ_movem_a_camera()
        {
            var camera = servidor.Servidor.Dados["clientes"].SelectMany(c => c["imagens"]).SelectMany(d => d["cameras"]).First(c => (int)c["id"] == 202);
            camera["PTZ"] = true;
            using (var f = new Form_p2p_controles_ptz())
            {
                f.carrega_camera("Garagem", new CameraItem { id = "202", id_dvr = 2, channel = 2, PTZ = true });
                f.Show();
                Achar<Button>(f, "bt_direita").PerformClick();
                var status = Achar<Label>(f, "lbl_status");
                Esperar(() => status.Text.Length > 0);
                Assert.Contains("pan 20°", status.Text);
                Assert.Equal(20, (int)servidor.Servidor.Dados["ptz_posicoes"].Single(x => (int)x["id_camera"] == 202)["pan"]);
            }
        }

        [Fact]
        public void Foto_maior_que_a_tela_e_reduzida_na_mesma_proporcao()
        {
            var tela = Screen.PrimaryScreen.Bounds;
            using (var f = new Form_view_foto())
            using (var grande = new Bitmap(tela.Width * 2, tela.Width))
            using (var pequena = new Bitmap(200, 100))
            {
                f.exibe_foto(grande);
                Assert.Equal(tela.Width - 150, f.ClientSize.Width);
                Assert.Equal((tela.Width - 150) / 2, f.ClientSize.Height);
                f.exibe_foto(pequena);
                Assert.Equal(new Size(200, 100), f.ClientSize);
            }
        }

        [Fact]
        public void Discador_liga_do_ramal_do_operador()
        {
            using (var f = new Form_discador())
            {
                f.Show();
                f.discador("11987654321");
                Assert.Equal("Atenda o Ramal 201", Achar<Label>(f, "lbl_status").Text);
                Assert.Contains(servidor.Servidor.Dados["chamadas"], c => (string)c["destino"] == "11987654321" && (string)c["ramal"] == "201");
            }
        }

        [Fact]
        public void Mapa_abre_o_endereco_e_guarda_posicao_e_tamanho_ao_fechar()
        {
            var f = new Form_view_mapa();
            f.Show();
            f.SetDesktopLocation(40, 30);
            f.CarregaMapaURL("http://maps.google.com/maps?q=-23.5%2C-46.6");
            var web = Achar<Microsoft.Web.WebView2.WinForms.WebView2>(f, "Browser_mapa");
            Esperar(() => web.CoreWebView2 != null && web.CoreWebView2.Source.StartsWith("http://maps.google.com/maps?q=-23.5"));
            var local = f.Location;
            var tamanho = f.Size;
            f.Close();

            var settings = typeof(tortaren).Assembly.GetType("Sollelin.My.MySettings").GetProperty("Default").GetValue(null);
            Assert.Equal(local, settings.GetType().GetProperty("view_mapa_tatico_posicao").GetValue(settings));
            Assert.Equal(tamanho, settings.GetType().GetProperty("view_mapa_tatico_tamanho").GetValue(settings));
        }
    }
}
