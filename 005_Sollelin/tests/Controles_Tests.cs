using System;
using System.Collections.Generic;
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
    /// <summary>
    /// The station's controls (agenda, KEY-ID, maintenance, D-Guard, speed gauge, resident step, panel
    /// tree refresh) on a window with its own UI thread, against the server stand-in in this process.
    /// </summary>
    public class Controles_Tests : IClassFixture<Controles_Tests.Janela>
    {
        public sealed class Janela : IDisposable
        {
            public readonly Servidor.Servidor Servidor;
            public readonly int Porta;
            Form form;

            public Janela()
            {
                Environment.CurrentDirectory = Path.GetTempPath();
                var livre = new TcpListener(IPAddress.Loopback, 0);
                livre.Start();
                Porta = ((IPEndPoint)livre.LocalEndpoint).Port;
                livre.Stop();
                Servidor = new Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), null);
                Servidor.Iniciar(Porta);
                tortaren.host_servidor = "127.0.0.1:" + Porta;

                // The window lives on the test thread, as in the other 005 test classes: under Mono every
                // WinForms await resumes on the thread that made the first control of the run.
                form = new Form { Size = new Size(700, 500) };
                form.Show();
            }

            public T Na<T>(Func<T> f) => f();
            public void Na(Action f) => f();

            /// <summary>Creates the control on the UI thread and puts it alone on the window.</summary>
            public T Mostrar<T>(Func<T> criar) where T : Control => Na(() =>
            {
                var c = criar();
                c.Dock = DockStyle.Fill;
                form.Controls.Clear();
                form.Controls.Add(c);
                return c;
            });

            public void Esperar(Func<bool> condicao)
            {
                var fim = DateTime.Now.AddSeconds(20);
                while (!condicao())
                {
                    Assert.True(DateTime.Now < fim, "o controle não chegou ao estado esperado");
                    Application.DoEvents();
                    Thread.Sleep(20);
                }
            }

            public DataTable Tabela(string colecao, Func<JToken, bool> filtro) =>
                new JArray(Servidor.Colecao(colecao).Where(filtro)).ToObject<DataTable>();

            public void Dispose()
            {
                form.Dispose();
                Servidor.Parar();
            }
        }

        readonly Janela j;
        public Controles_Tests(Janela j) { this.j = j; }

        static T Filho<T>(Control c, string nome) where T : Control => (T)c.Controls.Find(nome, true)[0];

        static void Clicar(DataGridView grade, int coluna, int linha) =>
            typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(grade, new object[] { new DataGridViewCellEventArgs(coluna, linha) });

        [Fact]
        public void Agenda_mostra_os_intervalos_do_dia_por_status()
        {
            var agenda = j.Mostrar(() => new AgendaControl());
            j.Na(() =>
            {
                for (var i = 42; i < 114; i++) agenda.set_CordIntervalo(i, 1); // 07:00 às 19:00
                for (var i = 120; i < 144; i++) agenda.set_CordIntervalo(i, 0); // 20:00 às 24:00
                agenda.Carregar();

                var imagem = (Bitmap)Filho<PictureBox>(agenda, "Pic_agenda").Image;
                Color Slot(int i) => imagem.GetPixel(i * imagem.Width / 144 + 1, imagem.Height - 2);
                Assert.Equal(Color.ForestGreen.ToArgb(), Slot(60).ToArgb());
                Assert.Equal(Color.Gainsboro.ToArgb(), Slot(20).ToArgb());
                Assert.Equal(Color.Firebrick.ToArgb(), Slot(130).ToArgb());
                Assert.Equal(2, agenda.get_CordIntervalo(115));
            });
        }

        [Fact]
        public void KEYID_abrir_porta_levanta_o_id_do_dispositivo()
        {
            var keyid = j.Mostrar(() => new ControlKEYID());
            var aberta = 0;
            var bloqueado = 0;
            keyid.AbrePorta += id => aberta = id;
            keyid.BloquearDispositivo += id => bloqueado = id;
            j.Na(() =>
            {
                keyid.Carregar(j.Tabela("keyid_dispositivos", d => (int)d["id_cliente"] == 1));
                var grade = Filho<DataGridView>(keyid, "grid_dispositivos");
                Assert.Equal(2, grade.Rows.Count);
                Assert.Equal("Porta do estoque", grade.Rows[1].Cells[1].Value);

                Clicar(grade, grade.Columns["abrir_porta"].Index, 1);
            });
            Assert.Equal(2, aberta);
            Assert.Equal(0, bloqueado);
        }

        [Fact]
        public void KEYID_bloquear_levanta_so_o_bloqueio_e_outra_coluna_nada()
        {
            var keyid = j.Mostrar(() => new ControlKEYID());
            var eventos = new List<string>();
            keyid.AbrePorta += id => eventos.Add("abre " + id);
            keyid.BloquearDispositivo += id => eventos.Add("bloqueia " + id);
            j.Na(() =>
            {
                keyid.Carregar(j.Tabela("keyid_dispositivos", d => (int)d["id_cliente"] == 1));
                var grade = Filho<DataGridView>(keyid, "grid_dispositivos");
                Clicar(grade, grade.Columns["bloquear"].Index, 0);
                Clicar(grade, grade.Columns["descricao"].Index, 0);
            });
            Assert.Equal(new[] { "bloqueia 1" }, eventos);
        }

        [Fact]
        public void KEYID_tabela_sem_os_campos_dos_dispositivos_levanta_erro()
        {
            var keyid = j.Mostrar(() => new ControlKEYID());
            string funcao = null;
            keyid.Erro += (f, codigo, mensagem) => funcao = f;
            var dt = new DataTable("Dispositivos");
            dt.Columns.Add("id", typeof(int));
            dt.Rows.Add(7);
            j.Na(() => keyid.Carregar(dt));
            Assert.Equal("Carregar Dispositivos", funcao);
        }

        [Fact]
        public void Velocidade_mostra_o_valor_e_a_cor_da_faixa()
        {
            var gauge = j.Mostrar(() => new Control_velocidade());
            j.Na(() =>
            {
                var mostrador = Filho<Label>(gauge, "Label_mostrador");
                gauge.Legenda("Km/h");
                gauge.valor = 62;
                gauge.Mostrador();
                Assert.Equal("62", mostrador.Text);
                Assert.Equal(Color.Green, mostrador.BackColor);
                Assert.Equal("Km/h", Filho<Label>(gauge, "Label_legenda").Text);

                gauge.valor = 170;
                gauge.Mostrador();
                Assert.Equal(Color.Red, mostrador.BackColor);
            });
        }

        [Fact]
        public void Manutencoes_lista_o_historico_e_nada_limpa_a_grade()
        {
            var controle = j.Mostrar(() => new ControlManutencoes());
            var historico = j.Servidor.Colecao("historicos").First(h => (int)h["id_cliente"] == 1)["historico_manutencoes"]
                .ToObject<List<_Cliente_novo_historico._manutencoes>>();
            j.Na(() =>
            {
                var grade = Filho<DataGridView>(controle, "grid_manutencoes");
                controle.CarregaHistoricoManutencoes(historico);
                Assert.Equal(historico.Count, grade.Rows.Count);
                Assert.Equal(historico[0].id, grade.Rows[0].Cells[0].Value);
                Assert.Equal(historico[0].status_, grade.Rows[0].Cells[4].Value);

                controle.CarregaHistoricoManutencoes(null);
                Assert.Equal(0, grade.Rows.Count);
            });
        }

        ControlDGuard DGuard(List<string> erros) => j.Mostrar(() =>
        {
            var d = new ControlDGuard
            {
                dGuardHost = "127.0.0.1", dGuardPorta = j.Porta, dGuardPortaRTSP = 554, dGuardUsuario = "admin",
                dGuardSenha = "admin", dGuardControleMonitor = true, dGuardMonitorPrincipal = 2
            };
            d.erro += (codigo, funcao, mensagem) => erros.Add(codigo + " " + mensagem);
            return d;
        });

        [Fact]
        public void DGuard_lista_as_cameras_do_layout_e_o_mostra_no_monitor()
        {
            var erros = new List<string>();
            var dguard = DGuard(erros);
            var monitor = j.Servidor.Colecao("dguard_monitores").First(m => (int)m["numero"] == 2);
            j.Na(() => dguard.CarregaCameras("Padaria Pão Dourado"));
            j.Esperar(() => (string)monitor["layout"] == "Padaria Pão Dourado");
            j.Na(() =>
            {
                var grade = Filho<DataGridView>(dguard, "grid_cameras");
                Assert.Equal(3, grade.Rows.Count);
                Assert.Equal("Estoque", grade.Rows[2].Cells[1].Value);
                Assert.Equal("Offline", grade.Rows[2].Cells[3].Value);
            });
            Assert.Empty(erros);
        }

        [Fact]
        public void DGuard_layout_desconhecido_levanta_erro_do_servidor()
        {
            var erros = new List<string>();
            var dguard = DGuard(erros);
            j.Na(() => dguard.CarregaCameras("Sem layout"));
            j.Esperar(() => erros.Count > 0);
            Assert.StartsWith("404 Layout Sem layout", erros[0]);
            Assert.Equal(0, j.Na(() => Filho<DataGridView>(dguard, "grid_cameras").Rows.Count));
        }

        [Fact]
        public void Update_Async_atualiza_a_arvore_dos_paineis_no_lugar()
        {
            var dados = j.Servidor.Colecao("clientes").First(c => (int)c["cadastro"]["ID"] == 1).ToObject<_Cliente_novo.Dados_>();
            var paineis = j.Mostrar(() => new ControlPaineisAlarme { DadosCliente = dados.cadastro, paineis_alarme = dados.paineis_alarme });
            var arvore = Filho<TreeView>(paineis, "TreeView_areas");
            var area = dados.paineis_alarme[0].Areas.First(a => a.area != 99);
            Assert.True(j.Na(() => paineis.CarregarAsync()).Result);
            var nos = j.Na(() =>
            {
                arvore.SelectedNode = arvore.Nodes.Find("area_" + area.id, true)[0];
                return arvore.GetNodeCount(true);
            });

            var novo = j.Servidor.Colecao("clientes").First(c => (int)c["cadastro"]["ID"] == 1).ToObject<_Cliente_novo.Dados_>();
            novo.paineis_alarme[0].Areas.First(a => a.id == area.id).descricao = "Salão renovado";
            j.Na(() => paineis.paineis_alarme = novo.paineis_alarme);
            Assert.True(j.Na(() => paineis.Update_Async()).Result);
            j.Na(() =>
            {
                Assert.Equal(nos, arvore.GetNodeCount(true));
                Assert.Contains("Salão renovado", arvore.SelectedNode.Text);
                Assert.Equal("area_" + area.id, arvore.SelectedNode.Name);
            });
        }

        [Fact]
        public void Duplo_clique_na_zona_com_camera_abre_a_camera_no_painel_de_alarme_e_no_de_incendio()
        {
            foreach (var incendio in new[] { false, true })
            {
                var dados = j.Servidor.Colecao("clientes").First(c => (int)c["cadastro"]["ID"] == 1).ToObject<_Cliente_novo.Dados_>();
                if (incendio) { dados.paineis_alarme[0].tipo_mod_ip = 2; dados.paineis_alarme[0].jfl_modelo = "85"; }
                var paineis = j.Mostrar(() => new ControlPaineisAlarme { DadosCliente = dados.cadastro, paineis_alarme = dados.paineis_alarme });
                var cameras = new List<string>();
                paineis._Inicia_popup_RMTP += camera => cameras.Add(camera.id);
                var carregado = paineis.CarregarAsync(); // the fire panel's outputs are built on a worker
                j.Esperar(() => carregado.IsCompleted);
                Assert.True(carregado.Result);
                var arvore = Filho<TreeView>(paineis, "TreeView_areas");
                var zona = arvore.Nodes.Find((incendio ? "acionador_" : "zona_") + 1, true)[0];
                typeof(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(arvore, new object[] { new TreeNodeMouseClickEventArgs(zona, MouseButtons.Left, 2, 0, 0) });
                Assert.Equal(new[] { "101" }, cameras);
            }
        }

        [Fact]
        public void Morador_busca_o_morador_e_avanca_com_o_contato()
        {
            var ocorrencia = j.Tabela("ocorrencias", o => (int)o["id_cliente"] == 1).Rows[0];
            var avancos = new List<string>();
            var passo = j.Mostrar(() => new Control_morador { Dados_ = ocorrencia, MDI_ = new MDI() });
            passo.Avancar += (tela, status) => avancos.Add(tela + "," + status);
            var grade = Filho<DataGridView>(passo, "grid_usuarios");
            j.Na(() => passo.configurar());
            j.Esperar(() => grade.Rows.Count == 2);

            j.Na(() =>
            {
                Filho<TextBox>(passo, "txt_parametro_busca_usuarios").Text = "mar";
                Assert.Equal(1, grade.Rows.Count);
                Clicar(grade, 2, 0);
                Assert.Equal(2L, Convert.ToInt64(ocorrencia["id_usuario_ctrl_acesso"]));
                Assert.Equal(1, Filho<DataGridView>(passo, "grid_telefones_usuario").Rows.Count);

                Filho<RadioButton>(passo, "Radio_chegada").Checked = true;
                Filho<RadioButton>(passo, "radio_contato_cliente").Checked = true;
                Filho<Button>(passo, "Button_avancar").PerformClick();
            });
            Assert.Equal(new[] { "6,1" }, avancos);
            Assert.Equal(1L, Convert.ToInt64(ocorrencia["chegada_assistida"]));
        }
    }
}
