using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Sollelin;
using Xunit;

namespace Sollelin.Tests
{
    /// <summary>
    /// The main window's loaders (MDI.12.vb) against the server stand-in running in this process. As in
    /// the other 005 tests, the window lives on the test thread, which pumps its messages while waiting
    /// (Mono sends every WinForms async continuation to one thread).
    /// </summary>
    public class MDI_CarregamentosTests : IClassFixture<MDI_CarregamentosTests.Estacao>
    {
        public sealed class Estacao : IDisposable
        {
            public readonly Servidor.Servidor Servidor;
            public readonly string Host;
            MDI mdi;
            readonly string pastaAnterior;

            public Estacao()
            {
                // tortaren.log_local writes "C:\TORTAREN\..." names into the working folder: keep them out of the project.
                pastaAnterior = Environment.CurrentDirectory;
                Environment.CurrentDirectory = Path.GetTempPath();
                var livre = new TcpListener(IPAddress.Loopback, 0);
                livre.Start();
                var porta = ((IPEndPoint)livre.LocalEndpoint).Port;
                livre.Stop();
                Servidor = new Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), null);
                Servidor.Iniciar(porta);
                Host = "127.0.0.1:" + porta;
            }

            public MDI Mdi
            {
                get
                {
                    if (mdi == null)
                    {
                        mdi = new MDI();
                        var _ = mdi.Handle;
                    }
                    return mdi;
                }
            }

            /// <summary>The statics that login sets, pointed at this stand-in (other test classes change them).</summary>
            public void Configurar()
            {
                tortaren.host_servidor = Host;
                tortaren.UserConfig = new Modelos.SessaoLogin.perfil_Usuario_ { id = 1, nome = "Operador" };
                tortaren.Configuracoes = Servidor.Colecao("configuracoes").ToObject<DataTable>().Rows[0];
                tortaren.imagens_telas = Servidor.Colecao("imagens_telas").ToObject<System.Collections.Generic.List<Modelos._v3.imagens_hls_tela>>();
                SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
            }

            public T Controle<T>(string nome) where T : Control => (T)Mdi.Controls.Find(nome, true)[0];

            public void Esperar(Func<bool> condicao)
            {
                var fim = DateTime.Now.AddSeconds(20);
                while (!condicao())
                {
                    Assert.True(DateTime.Now < fim, "a tela não chegou ao estado esperado");
                    Application.DoEvents();
                    Thread.Sleep(20);
                }
            }

            public void Dispose()
            {
                mdi?.Dispose();
                Servidor.Parar();
                Environment.CurrentDirectory = pastaAnterior;
            }
        }

        readonly Estacao e;
        public MDI_CarregamentosTests(Estacao e) { this.e = e; e.Configurar(); }

        [Fact]
        public void Fila_de_ocorrencias_mostra_as_abertas_nos_grupos_por_tipo()
        {
            var arvore = e.Controle<TreeView>("TreeView_ocorrencias");
            e.Mdi.inicia_treview();
            e.Mdi.carrega_ocorrencias();
            e.Esperar(() => arvore.Nodes.Find("101", true).Length == 1);

            var no = arvore.Nodes.Find("101", true)[0];
            Assert.Equal("1", no.Parent.Name);
            Assert.Equal(17, no.ImageIndex); // status 1 em alerta: icone_alerrta_index
            Assert.Equal("1001", ((Modelos._ocorrencias.ocorrencia)no.Tag).conta);
            Assert.StartsWith("Alarmes (", no.Parent.Text);
        }

        [Fact]
        public void Eventos_chegam_uma_vez_e_vao_tambem_para_a_aba_do_cliente()
        {
            var grade = e.Controle<DataGridView>("Grid_eventos");
            var abas = e.Controle<TabControl>("TabControl_eventos");
            var eventos = e.Servidor.Colecao("eventos");
            int doCliente2 = eventos.Count(x => (int)x["id_cliente"] == 2);
            e.Mdi.carrega_eventos();
            e.Esperar(() => grade.Rows.Count == eventos.Count);
            e.Mdi.nova_aba(new MDI.parametros_nova_aba { id_cliente = 2, conta = "2002" });
            var aba = ((Eventos_)abas.TabPages["aba_cliente_2"].Controls[0]).Grid_;
            e.Esperar(() => aba.Rows.Count == doCliente2);

            lock (e.Servidor.Dados)
            {
                var novo = (JObject)eventos.Last.DeepClone();
                novo["id"] = (int)novo["id"] + 1;
                novo["id_cliente"] = 2;
                novo["Descricao_evento"] = "Disparo zona 9";
                eventos.Add(novo);
            }
            e.Mdi.carrega_eventos();
            e.Esperar(() => grade.Rows.Count == eventos.Count);
            e.Mdi.carrega_eventos();
            var fim = DateTime.Now.AddMilliseconds(500);
            e.Esperar(() => DateTime.Now > fim);

            Assert.Equal(eventos.Count, grade.Rows.Count);
            var ultima = grade.Rows[grade.Rows.Count - 1];
            Assert.Equal("Disparo zona 9", ultima.Cells[6].Value);
            Assert.Equal(2, ultima.Cells[11].Value);
            Assert.Equal(doCliente2 + 1, aba.Rows.Count);
            e.Mdi.remove_tab_conta(2);
            Assert.Null(abas.TabPages["aba_cliente_2"]);
        }

        [Fact]
        public void Abrir_cliente_preenche_cadastro_usuarios_e_abas()
        {
            var cliente = e.Servidor.Colecao("clientes").First(c => (int)c["cadastro"]["ID"] == 1);
            e.Mdi.CarregaCliente(1);
            e.Esperar(() => e.Controle<Label>("lbl_cadastro_conta").Text == "1001" && e.Controle<DataGridView>("grid_diario_central").Rows.Count > 0);

            Assert.Equal((string)cliente["cadastro"]["nome_fantazia"], e.Controle<Label>("lbl_nome_fantasia").Text);
            Assert.Equal(1, e.Mdi.id_cliente_aberto);
            Assert.Equal(((JArray)cliente["Usuarios"]).Count, e.Controle<DataGridView>("grid_usuarios").Rows.Count);
            var cadastro = e.Controle<TabControl>("TabControl_cadastro");
            var telefones = (DataGridView)cadastro.TabPages["TabPageTelefones"].Controls[0];
            Assert.Equal(((JArray)cliente["Telefones"]).Count, telefones.Rows.Count);
            Assert.NotNull(cadastro.TabPages["TabPageChaveiros"]);
            Assert.NotNull(e.Controle<TabControl>("TabControl_areas").TabPages["TabPageImagens"]);
        }

        [Fact]
        public void Aba_desarmados_lista_as_particoes_desarmadas()
        {
            var grade = e.Controle<DataGridView>("Grid_Desarmados");
            e.Mdi.CarregaDesarmados();
            e.Esperar(() => grade.Rows.Count > 0);

            Assert.Equal(1, grade.Rows.Count);
            Assert.Equal("1001", grade.Rows[0].Cells[2].Value);
            Assert.Equal("1 - Loja", grade.Rows[0].Cells[4].Value);
        }

        [Fact]
        public void Filtro_desconectados_das_imagens_pega_o_status_2_do_servidor()
        {
            lock (e.Servidor.Dados)
                e.Servidor.Colecao("clientes").First(c => (int)c["cadastro"]["ID"] == 2)["imagens"][0]["status_conexao"] = 2;
            var barra = e.Controle<ToolStrip>("ToolStrip_imagens");
            var grade = e.Controle<DataGridView>("GridView_imagens_dispositivos");
            ((ToolStripButton)barra.Items["bt_imagens_aplicar_filtro"]).Checked = true;
            barra.Items["drop_imagens_status_conexao_filtro"].Tag = 1;
            e.Mdi.CarregaImagensDispositivos();
            e.Esperar(() => grade.Rows.Count == 1);

            Assert.Equal("2002", grade.Rows[0].Cells[2].Value);
            Assert.Equal("1 Desconectados", barra.Items["lbl_imagens_desconectado"].Text);
        }

        [Fact]
        public void Icones_de_status_seguem_cliente_e_painel()
        {
            e.Mdi.carrega_icones(new Modelos._Cliente_novo.Cadastro { atencao = true }, new Modelos._Cliente_novo.Paineis_Alarme { comunicacao = false });
            e.Mdi.carrega_icones(new Modelos._Cliente_novo.Cadastro { atencao = true }, new Modelos._Cliente_novo.Paineis_Alarme { comunicacao = false });
            var icones = e.Controle<Panel>("MyPanel_icones");
            var atencao = icones.Controls["atencao"];
            Assert.Equal(DockStyle.Right, atencao.Dock);
            Assert.Equal(DockStyle.Left, icones.Controls["comunicacao"].Dock);
            Assert.Single(icones.Controls.Find("atencao", false));
            // The window is not shown, so each icon's own Visible is read apart from its parent.
            bool Ativo(Control c) { icones.Controls.Remove(c); var v = c.Visible; icones.Controls.Add(c); return v; }
            Assert.True(Ativo(atencao));
            Assert.False(Ativo(icones.Controls["comunicacao"]));
        }

        [Fact]
        public void Foto_do_evento_abre_no_visualizador()
        {
            var arquivo = Path.Combine(Path.GetTempPath(), "foto_do_evento.png");
            using (var b = new Bitmap(8, 8)) b.Save(arquivo);
            e.Mdi.abre_frame(101, new Uri(arquivo).AbsoluteUri, 0, "Disparo zona 4", 0, "A1");
            e.Esperar(() => Application.OpenForms.Cast<Form>().Any(f => f.GetType().Name == "Form_view_foto" && f.Text == "Disparo zona 4"));
            Assert.Equal(101, e.Mdi.frame_id_ocorrencia_atvia);
        }

        [Fact]
        public void Servidor_fora_do_ar_so_avisa_na_barra_de_status()
        {
            var barra = e.Controle<StatusStrip>("StatusStrip1");
            var grade = e.Controle<DataGridView>("Grid_eventos");
            var antes = grade.Rows.Count;
            tortaren.host_servidor = "127.0.0.1:1";
            try
            {
                e.Mdi.carrega_eventos();
                e.Esperar(() => barra.Items["lbl_log_status"].Text.StartsWith("Carrega Eventos:"));
                Assert.Equal(antes, grade.Rows.Count);
            }
            finally { tortaren.host_servidor = e.Host; }
        }
    }
}
