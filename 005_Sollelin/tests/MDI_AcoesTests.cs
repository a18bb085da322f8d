using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Sollelin;
using Sollelin.Modelos;
using Xunit;

namespace Sollelin.Tests
{
    /// <summary>The server stand-in on a free port over its seed data (copied beside the tests).</summary>
    public sealed class ServidorAcoes : IDisposable
    {
        public readonly Servidor.Servidor Servidor;
        public readonly string Host;

        public ServidorAcoes()
        {
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            var porta = ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            Servidor = new Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), null);
            Servidor.Iniciar(porta);
            Host = "127.0.0.1:" + porta;
        }

        public JObject Painel => (JObject)Servidor.Dados["clientes"][0]["paineis_alarme"][0];
        public JObject Ocorrencia(int id) => Servidor.Dados["ocorrencias"].OfType<JObject>().First(o => (int)o["id"] == id);

        public void Dispose() => Servidor.Parar();
    }

    public class MDI_AcoesTests : IClassFixture<ServidorAcoes>
    {
        const BindingFlags Membros = BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic;
        readonly ServidorAcoes servidor;

        public MDI_AcoesTests(ServidorAcoes servidor)
        {
            this.servidor = servidor;
            tortaren.host_servidor = servidor.Host;
            tortaren.host_servidor_http = "http://" + servidor.Host;
            tortaren.UserConfig = new SessaoLogin.perfil_Usuario_ { id = 1, nome = "Ana Operadora", telefonia_numero_ramal = "201" };
            SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
        }

        static T Membro<T>(object o, string nome) =>
            (T)(o.GetType().GetProperty(nome, Membros)?.GetValue(o) ?? o.GetType().GetField(nome, Membros).GetValue(o));

        static object Chamar(object o, string metodo, params object[] args) => o.GetType().GetMethod(metodo, Membros).Invoke(o, args);

        static void Esperar(Func<bool> condicao)
        {
            var fim = DateTime.Now.AddSeconds(30);
            while (!condicao() && DateTime.Now < fim) { Application.DoEvents(); Thread.Sleep(20); }
            Assert.True(condicao());
        }

        /// <summary>Runs acao on the first open form of that type once it returns true (a dialog's own loop keeps the timer going).</summary>
        static void NoDialogo<T>(Func<T, bool> acao) where T : Form
        {
            var timer = new System.Windows.Forms.Timer { Interval = 50 };
            timer.Tick += (s, e) =>
            {
                var f = Application.OpenForms.OfType<T>().FirstOrDefault(x => x.Visible);
                if (f != null && acao(f)) timer.Stop();
            };
            timer.Start();
        }

        static MDI NovaMDI()
        {
            var mdi = new MDI();
            var _ = mdi.Handle;
            return mdi;
        }

        static Modelos._ocorrencias.ocorrencia SelecionaOcorrencia(MDI mdi, int id)
        {
            var oc = new Modelos._ocorrencias.ocorrencia { id = id, id_cliente = 1, status = 1 };
            typeof(MDI).GetField("node_selecionado", Membros).SetValue(mdi, new TreeNode { Tag = oc });
            return oc;
        }

        static string Log(MDI mdi) => Membro<ToolStripStatusLabel>(mdi, "lbl_log_status").Text ?? "";

        [Fact]
        public void Comando_do_painel_arma_a_area()
        {
            using (var mdi = NovaMDI())
            {
                Chamar(mdi, "enviar_comando_tcp", "ARM,1,NRM,1234;1;REPOSTA");
                Esperar(() => Log(mdi).StartsWith("Painel:"));
                Assert.Equal(1, (int)servidor.Painel["Areas"].First(a => (int)a["area"] == 1)["status"]);

                // The electric fence (area id 4 of panel 2): the station reads 2 as armed, 1 as disarmed.
                var cerca = servidor.Servidor.Dados["clientes"][1]["paineis_alarme"][0];
                Chamar(mdi, "enviar_comando_tcp", "ARM,4,NRM, 1234;2;REPOSTA");
                Esperar(() => Log(mdi) == "Painel: Armado: Cerca elétrica");
                Assert.Equal(2, (int)cerca["cerca_status"]);
                Chamar(mdi, "enviar_comando_tcp", "DSM,4,N, 1234;2;REPOSTA");
                Esperar(() => Log(mdi) == "Painel: Desarmado: Cerca elétrica");
                Assert.Equal(1, (int)cerca["cerca_status"]);

                // A left click on the fence node selects its panel and loads the fence area's agenda
                // (the client's loads end before the window is disposed, each agenda with its drawing).
                mdi.CarregaCliente(2);
                var agenda = Membro<Label>(mdi, "lbl_cliente_area_agenda");
                var desenho = Membro<PictureBox>(Membro<object>(mdi, "AgendaControl1"), "Pic_agenda");
                Esperar(() => agenda.Text == "Áreas comuns" && desenho.Image != null && Membro<object>(mdi, "DiarioCliente") != null);
                var anterior = desenho.Image;
                var arvore = (TreeView)mdi.Controls.Find("TreeView_areas", true)[0];
                typeof(TreeView).GetMethod("OnNodeMouseClick", Membros)
                    .Invoke(arvore, new object[] { new TreeNodeMouseClickEventArgs(arvore.Nodes.Find("area_4", true)[0], MouseButtons.Left, 1, 0, 0) });
                Assert.Equal("Cerca elétrica", agenda.Text);
                Esperar(() => desenho.Image != anterior);
            }
        }

        [Fact]
        public void Comando_recusado_pelo_painel_avisa_o_operador_e_nao_muda_o_painel()
        {
            var status = (int)servidor.Painel["Areas"].First(a => (int)a["area"] == 2)["status"];
            string aviso = null;
            NoDialogo<Form_alerta>(f => { aviso = Membro<TextBox>(f, "lbl_mensagem").Text; f.DialogResult = DialogResult.OK; return true; });
            using (var mdi = NovaMDI())
            {
                Chamar(mdi, "enviar_comando_tcp", "DSM,2,N,0000;1;REPOSTA");
                Esperar(() => aviso != null);
            }
            Assert.Equal("Senha do painel inválida!", aviso);
            Assert.Equal(status, (int)servidor.Painel["Areas"].First(a => (int)a["area"] == 2)["status"]);
        }

        [Fact]
        public void Servidor_sem_resposta_mostra_a_conexao_perdida_e_reconectar_volta_a_janela()
        {
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            var fechada = "127.0.0.1:" + ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            tortaren.Configuracoes = servidor.Servidor.Colecao("configuracoes").ToObject<System.Data.DataTable>().Rows[0];
            using (var mdi = NovaMDI())
            {
                mdi.Show();
                var timer = Membro<System.Windows.Forms.Timer>(mdi, "Timer1");
                string aviso = null;
                bool escondida = false, parada = false;
                NoDialogo<Form_erro_conexao>(f =>
                {
                    aviso = Membro<Control>(f, "lbl_mensagem").Text;
                    escondida = !mdi.Visible;
                    parada = !timer.Enabled;
                    tortaren.host_servidor = servidor.Host;
                    Membro<Button>(f, "bt_reconectar").PerformClick();
                    return true;
                });
                tortaren.host_servidor = fechada;
                Chamar(mdi, "ProcessaStatusServidor");
                Esperar(() => aviso != null);
                Assert.StartsWith("Consulta Status Servidor:", aviso);
                Assert.True(escondida && parada);
                Assert.True(mdi.Visible && timer.Enabled);
            }
        }

        [Fact]
        public void Enviar_VTR_muda_o_estado_da_ocorrencia()
        {
            NoDialogo<Form_equipe_vtr>(f =>
            {
                var agente = Membro<ComboBox>(f, "combo_agente");
                var vtr = Membro<ComboBox>(f, "combo_vtr");
                if (agente.Items.Count == 0 || vtr.Items.Count == 0) return false;
                agente.SelectedIndex = 0;
                vtr.SelectedIndex = 0;
                Membro<Button>(f, "bt_confirma").PerformClick();
                return true;
            });
            using (var mdi = NovaMDI())
            {
                var oc = SelecionaOcorrencia(mdi, 102);
                Membro<ToolStripMenuItem>(mdi, "mnu_oc_enviar_vtr").PerformClick();
                Esperar(() => oc.status == 2);
                Assert.Equal("Diego Fiscal", mdi.Agente_ativo_nome);
                Assert.Equal("Diego Fiscal", (string)servidor.Ocorrencia(102)["nome_agente"]);
                Assert.False(Membro<ToolStripMenuItem>(mdi, "mnu_oc_enviar_vtr").Available);
            }
        }

        [Fact]
        public void Acao_fora_de_ordem_e_recusada_sem_mudar_a_ocorrencia()
        {
            string erro = null;
            NoDialogo<Form_erro>(f => { erro = Membro<TextBox>(f, "lbl_mensagem").Text; f.Close(); return true; });
            using (var mdi = NovaMDI())
            {
                var oc = SelecionaOcorrencia(mdi, 101);
                Membro<ToolStripMenuItem>(mdi, "mnu_oc_vtr_local").PerformClick();
                Esperar(() => erro != null);
                Assert.Contains("Nenhuma VTR a caminho", erro);
                Assert.Equal(1, oc.status);
                Assert.Equal(1, (int)servidor.Ocorrencia(101)["status"]);
            }
        }

        [Fact]
        public void Busca_de_usuario_filtra_a_grade_pelo_campo_escolhido()
        {
            using (var mdi = NovaMDI())
            {
                mdi.UsuariosCliente = servidor.Servidor.Dados["clientes"][0]["Usuarios"].ToObject<System.Collections.Generic.List<Modelos._Cliente_novo.Usuario>>();
                var grade = Membro<DataGridView>(mdi, "grid_usuarios");
                Membro<ToolStripTextBox>(mdi, "txt_buscar_usuario").Text = "souza";
                Membro<ToolStripButton>(mdi, "bt_buscar_usuario").PerformClick();
                Assert.Equal(new object[] { 1 }, grade.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[0].Value));

                Membro<ToolStripMenuItem>(mdi, "ToolStripMenuItem3").PerformClick();
                Membro<ToolStripButton>(mdi, "bt_buscar_usuario").PerformClick();
                Assert.Equal(0, grade.Rows.Count);
                Assert.Equal("CPF", Membro<ToolStripDropDownButton>(mdi, "DropDownButton_filtro_usuario").Text);
            }
        }

        [Fact]
        public void Duplo_clique_no_telefone_do_usuario_liga_pelo_ramal_do_operador()
        {
            using (var mdi = NovaMDI())
            {
                mdi.UsuariosCliente = servidor.Servidor.Dados["clientes"][0]["Usuarios"].ToObject<System.Collections.Generic.List<Modelos._Cliente_novo.Usuario>>();
                Chamar(mdi, "CarregaUsuariosCliente", mdi.UsuariosCliente);
                Chamar(mdi, "grid_usuarios_CellClick", null, new DataGridViewCellEventArgs(1, 0));
                Chamar(mdi, "grid_telefones_usuario_CellDoubleClick", null, new DataGridViewCellEventArgs(2, 0));
                Esperar(() => Log(mdi).StartsWith("Atenda o Ramal 201"));
                Assert.Contains(servidor.Servidor.Dados["chamadas"], c => (string)c["destino"] == "19991110001" && (string)c["ramal"] == "201");

                tortaren.UserConfig.telefonia_numero_ramal = "";
                Chamar(mdi, "grid_telefones_usuario_CellDoubleClick", null, new DataGridViewCellEventArgs(2, 0));
                Esperar(() => Log(mdi) == "Falha ao conectar ao IPBX!");
            }
        }

        [Fact]
        public void Busca_de_cliente_abre_o_cliente_escolhido()
        {
            using (var busca = new Form_busca_cliente())
            {
                busca.Show();
                Membro<TextBox>(busca, "txt_busca").Text = "flores";
                Membro<Button>(busca, "bt_pesquisar").PerformClick();
                var grade = Membro<DataGridView>(busca, "grid_clientes");
                Esperar(() => grade.Rows.Count > 0);
                Assert.Equal(new object[] { "1001" }, grade.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[1].Value));
                Membro<Button>(busca, "bt_confirma").PerformClick();
                Assert.Equal(DialogResult.OK, busca.DialogResult);
                Assert.Equal(1, busca.id_cliente);
            }
        }

        [Fact]
        public void Entrada_no_diario_fica_no_historico_do_cliente()
        {
            using (var entrada = new Form_entrada_diario { id_cliente = 2 })
            {
                entrada.Show();
                Membro<TextBox>(entrada, "txt_titulo").Text = "Chaveiro";
                Membro<TextBox>(entrada, "txt_entrada").Text = "Fechadura do portão trocada hoje.";
                Membro<Button>(entrada, "bt_confirma").PerformClick();
                Esperar(() => entrada.DialogResult == DialogResult.OK);
            }
            var diario = servidor.Servidor.Dados["historicos"].First(h => (int)h["id_cliente"] == 2)["diario"];
            Assert.Contains(diario, d => (string)d["titulo"] == "Chaveiro" && (string)d["usuario"] == "Ana Operadora");
        }

        [Fact]
        public void Comando_para_a_tela_do_TORTAREN_Imagens_so_vai_para_tela_ativa()
        {
            using (var mdi = NovaMDI())
            {
                var ativa = mdi.enviar_comando_tortaren_imagens(new ComandoHSL { numero_tela = 1, comando = "layout", id_layout = 7 });
                Esperar(() => ativa.IsCompleted);
                var desligada = mdi.enviar_comando_tortaren_imagens(new ComandoHSL { numero_tela = 2, comando = "layout", id_layout = 7 });
                Esperar(() => desligada.IsCompleted);
                Assert.Equal(new[] { "200", "404" }, new[] { ativa.Result, desligada.Result });
                Assert.Equal(7, (int)servidor.Servidor.Dados["imagens_telas"].First(t => (int)t["numero_tela"] == 1)["ultimo_layout"]);
            }
        }
    }
}
