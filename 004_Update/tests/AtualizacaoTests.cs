using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using Xunit;

namespace Update.Tests
{
    /// <summary>
    /// Each test runs the updater in its own program folder, as a process (AtualizacaoCondutor), against
    /// the server stand-in (stubs/Servidor, as a process too) serving the seed update list and a files
    /// folder, reached as the code's own host through http_proxy.
    /// </summary>
    public class AtualizacaoTests : IDisposable
    {
        static readonly string Saida = AppDomain.CurrentDomain.BaseDirectory;
        readonly string raiz = Path.Combine(Path.GetTempPath(), "atualizacao-" + Guid.NewGuid().ToString("N"));
        readonly string programa, arquivos;
        Process servidor;
        int porta = PortaLivre();

        public AtualizacaoTests()
        {
            programa = Path.Combine(raiz, "programa");
            Directory.CreateDirectory(Path.Combine(programa, "imagens"));
            foreach (var f in Directory.GetFiles(Saida).Where(f => f.EndsWith(".dll") || f.EndsWith(".exe") || f.EndsWith(".config")))
                File.Copy(f, Path.Combine(programa, Path.GetFileName(f)));
            arquivos = Path.Combine(raiz, "repositorio", "repositorio", "estacao", "64");
            Directory.CreateDirectory(arquivos);
            foreach (var nome in new[] { "mosaico.exe", "viewpopup.exe", "ViewRecord.exe" })
                File.WriteAllBytes(Path.Combine(arquivos, nome), Enumerable.Range(0, 50000).Select(i => (byte)(i * 7 + nome.Length)).ToArray());
            // The station: a copy of AtualizacaoCondutor, which says so when started with no arguments.
            File.Copy(Path.Combine(Saida, "Update.Tests.exe"), Path.Combine(arquivos, "estacao_1_5_2_0.exe"));
        }

        public void Dispose()
        {
            if (servidor != null && !servidor.HasExited) servidor.Kill();
            try { Directory.Delete(raiz, true); } catch (IOException) { }
        }

        static int PortaLivre()
        {
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            var p = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return p;
        }

        /// <summary>Starts the stand-in with the seed update list, its entry set to the given tipo.</summary>
        void Servir(string tipo)
        {
            var dados = Path.Combine(raiz, "dados");
            Directory.CreateDirectory(dados);
            var lista = File.ReadAllText(Path.Combine(Saida, "dados", "atualizacoes.json"));
            File.WriteAllText(Path.Combine(dados, "atualizacoes.json"), lista.Replace("\"tipo\": \"1\"", "\"tipo\": \"" + tipo + "\""));
            servidor = Process.Start(new ProcessStartInfo("mono", $"Servidor.exe --portas {porta} --dados \"{dados}\" --arquivos \"{Path.Combine(raiz, "repositorio")}\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                WorkingDirectory = Saida,
            });
            Assert.StartsWith("Servidor ouvindo", servidor.StandardOutput.ReadLine());
            servidor.StandardOutput.ReadToEndAsync();
        }

        (int codigo, string saida) Rodar(string roteiro, bool registroMono = false)
        {
            var psi = new ProcessStartInfo("mono", "Update.Tests.exe " + roteiro)
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true,
                WorkingDirectory = programa,
            };
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            psi.EnvironmentVariables["http_proxy"] = "http://127.0.0.1:" + porta;
            if (registroMono)
            {
                // Mono's own log of the processes it starts, on the standard output.
                psi.EnvironmentVariables["MONO_LOG_LEVEL"] = "debug";
                psi.EnvironmentVariables["MONO_LOG_MASK"] = "io-layer-process";
            }
            using (var p = Process.Start(psi))
            {
                var saida = p.StandardOutput.ReadToEndAsync();
                p.StandardError.ReadToEndAsync();
                var terminou = p.WaitForExit(90000);
                if (!terminou) p.Kill();
                Assert.True(terminou, "the updater did not end: " + saida.Result);
                return (p.ExitCode, saida.Result);
            }
        }

        string NoPrograma(string nome) => Path.Combine(programa, nome);

        [Fact]
        public void Inicio_le_a_lista_mostra_o_termo_e_recusar_encerra()
        {
            Servir("1");
            var (codigo, saida) = Rodar("recusar");
            Assert.Equal(0, codigo);
            Assert.Equal("termo | versao 1.5 tipo 1", saida.Trim());
            Assert.Empty(Directory.GetFiles(NoPrograma("imagens")));
            Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")));
        }

        [Fact]
        public void Tipo_1_baixa_os_arquivos_com_progresso_e_inicia_a_estacao()
        {
            Servir("1");
            var (_, saida) = Rodar("aceitar");
            Assert.Contains("mensagem Baixar Arquivos | Download realizado com sucesso. | 100 %", saida);
            foreach (var nome in new[] { "mosaico.exe", "viewpopup.exe", "ViewRecord.exe" })
                Assert.Equal(File.ReadAllBytes(Path.Combine(arquivos, nome)), File.ReadAllBytes(NoPrograma("imagens/" + nome)));
            Assert.Equal(File.ReadAllBytes(Path.Combine(arquivos, "estacao_1_5_2_0.exe")), File.ReadAllBytes(NoPrograma("TORTAREN Estação.exe")));
            Assert.Contains("estacao iniciada: TORTAREN Estação.exe", saida);
        }

        [Fact]
        public void Cancelar_para_o_download_e_avisa_e_Sair_fecha()
        {
            File.WriteAllBytes(Path.Combine(arquivos, "mosaico.exe"), new byte[40000000]);
            Servir("1");
            var (codigo, saida) = Rodar("aceitar cancelar sair");
            Assert.Equal(0, codigo);
            Assert.Contains("mensagem Abortado", saida);
            Assert.Contains("sair | Cancelado", saida);
            Assert.False(File.Exists(NoPrograma("imagens/mosaico.exe")));
            Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")));
        }

        [Fact]
        public void Tipo_0_inicia_o_setup_da_arquitetura_da_maquina()
        {
            Servir("0");
            var (_, saida) = Rodar("aceitar", registroMono: true);
            Assert.Contains("termo | versao 1.5 tipo 0", saida);
            var setup = Environment.Is64BitOperatingSystem ? "setup_estacao_64.exe" : "setup_estacao_86.exe";
            Assert.Contains("process_create: Couldn't find executable http://updates.example/repositorio/estacao/setup/" + setup, saida);
            Assert.False(File.Exists(NoPrograma("TORTAREN Estação.exe")));
        }

        [Fact]
        public void Servidor_inalcancavel_mostra_a_mensagem_de_erro()
        {
            var (_, saida) = Rodar("recusar");
            Assert.StartsWith("mensagem ERRO", saida.Trim());
            Assert.Contains("termo | versao  tipo ", saida);
        }
    }
}
