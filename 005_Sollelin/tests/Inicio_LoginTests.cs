using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Newtonsoft.Json;
using Sollelin;
using Xunit;

// The station keeps its session in tortaren's statics and runs one UI at a time: its tests run one by one.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Sollelin.Tests
{
    /// <summary>Start-up: the server picker and the login dialog against the server stand-in over its seed data.</summary>
    public class Inicio_LoginTests : IDisposable
    {
        const BindingFlags Membros = BindingFlags.Instance | BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic;
        readonly Servidor.Servidor servidor;
        readonly int porta;

        public Inicio_LoginTests()
        {
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            porta = ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            servidor = new Servidor.Servidor(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dados"), null);
            servidor.Iniciar(porta);
            // As Main does with the station's version 1.0.0.0, the one the seed data distributes.
            tortaren.release_atualizacao = 1000;
        }

        public void Dispose() => servidor.Parar();

        static T Membro<T>(object o, string nome) => (T)o.GetType().GetProperty(nome, Membros).GetValue(o);

        /// <summary>Shows the dialog; once it is up, fills it and presses its OK button. Closes it after 30 s if it stays open.</summary>
        static DialogResult Confirmar(Form f, Action<Form> preencher, Func<bool> fechar = null)
        {
            var fim = DateTime.Now.AddSeconds(30);
            var preenchido = false;
            var timer = new System.Windows.Forms.Timer { Interval = 50 };
            timer.Tick += (s, e) =>
            {
                if (!f.Visible) { if (preenchido) timer.Stop(); return; }
                if (!preenchido) { preenchido = true; preencher(f); Membro<Button>(f, "bt_ok").PerformClick(); }
                else if ((fechar != null && fechar()) || DateTime.Now > fim) { timer.Stop(); f.Close(); }
            };
            timer.Start();
            return f.ShowDialog();
        }

        void EscolheServidor()
        {
            var settings = typeof(tortaren).Assembly.GetType("Sollelin.My.MySettings").GetProperty("Default").GetValue(null);
            settings.GetType().GetProperty("config_servers").SetValue(settings, JsonConvert.SerializeObject(new[]
            {
                new parametros_servidor { id = 1, descricao = "Central", host = "127.0.0.1", porta_dados = porta.ToString(), porta_http = "8080",
                    usuario = "api", senha = "tortaren", login_automatico = true, sistema_usuario = "operador", sistema_senha = "op123" }
            }));
            using (var f = new Form_seleciona_servidor())
                Assert.Equal(DialogResult.OK, Confirmar(f, _ => { }));
        }

        [Fact]
        public void Escolhe_o_servidor_e_entra_com_um_usuario_do_servidor()
        {
            EscolheServidor();
            Assert.Equal("127.0.0.1:" + porta, tortaren.host_servidor);
            Assert.Equal("http://127.0.0.1:8080", tortaren.host_servidor_http);

            using (var login = new Form_login())
                Assert.Equal(DialogResult.OK, Confirmar(login, f =>
                {
                    Membro<TextBox>(f, "UsernameTextBox").Text = tortaren.login_usuario;
                    Membro<TextBox>(f, "PasswordTextBox").Text = tortaren.login_senha;
                }));

            Assert.Equal("Ana Operadora", tortaren.UserConfig.nome);
            Assert.Equal("201", tortaren.UserConfig.telefonia_numero_ramal);
            Assert.False(string.IsNullOrEmpty(tortaren.Token_Sessao));
            Assert.Equal(5L, tortaren.Configuracoes["ocorrencias_tempo_falsa_acidental"]);
            Assert.Single(servidor.Dados["sessoes"]);
        }

        [Fact]
        public void Senha_errada_e_recusada_com_a_mensagem_do_servidor()
        {
            tortaren.host_servidor = "127.0.0.1:" + porta;
            tortaren.Token_Sessao = null;
            using (var login = new Form_login())
            {
                var log = Membro<Label>(login, "lbl_log");
                Assert.Equal(DialogResult.Cancel, Confirmar(login, f =>
                {
                    Membro<TextBox>(f, "UsernameTextBox").Text = "operador";
                    Membro<TextBox>(f, "PasswordTextBox").Text = "errada";
                }, () => log.Text != "Autenticando..."));
                Assert.Equal("Usuário ou senha inválidos!", log.Text);
            }
            Assert.Null(tortaren.Token_Sessao);
        }
    }
}
