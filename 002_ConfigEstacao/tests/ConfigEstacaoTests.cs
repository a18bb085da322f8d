/*
 * Drives the ConfigEstacao wizard forms inside the test process. It checks Form1's choices and its
 * hand-off to Form3_2, and Form4's download-and-install loop against a Servidor over a temporary
 * folder. Form1's Cancelar is tested in a separate process through this assembly's Main. Achar
 * finds controls by name, Responder answers a message box from a timer, Esperar pumps messages
 * until a condition holds, and Instalar shows Form4 until it finishes. Program.Rodteiro and the
 * url_pacotes setting are static and shared, so each Form4 test resets both through Repositorio
 * before calling Instalar.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace ConfigEstacao.Tests
{
    public class ConfigEstacaoTests
    {
        /// <summary>
        /// Searches nested controls too. Single throws if no control, or more than one, has that
        /// name.
        /// </summary>
        static Control Achar(Form form, string nome) => form.Controls.Find(nome, true).Single();

        /// <summary>Answers the next MessageBox (under Mono a form of its own) and keeps its caption.</summary>
        static string[] Responder(DialogResult resposta)
        {
            // A one-element array lets the timer's lambda hand the caption back after Responder
            // has returned. The caller reads it once the dialog has closed.
            var titulo = new string[1];
            var timer = new System.Windows.Forms.Timer { Interval = 50 };
            // Ticks run on the UI thread only while messages are pumped, which the modal box's own
            // loop does. Responder must therefore be armed before the click that opens the box.
            timer.Tick += (s, e) =>
            {
                var caixa = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
                if (caixa == null) return;
                timer.Stop();
                titulo[0] = caixa.Text;
                Console.WriteLine("MessageBox: " + caixa.Text);
                // Setting DialogResult on a modal form closes it and makes ShowDialog return that
                // value.
                caixa.DialogResult = resposta;
            };
            timer.Start();
            return titulo;
        }

        static void Esperar(Func<bool> condicao)
        {
            var fim = DateTime.Now.AddSeconds(30);
            // DoEvents lets timers, Invoke calls from the download worker and RunWorkerCompleted
            // run. After 30 s it gives up silently, and the caller's assertions report the
            // failure.
            while (!condicao() && DateTime.Now < fim) { Application.DoEvents(); Thread.Sleep(20); }
        }

        /// <summary>
        /// Starts the repository stand-in on a free port over a new folder holding the given
        /// packages (each a zip of one file named after it), points the wizard's setting at it and
        /// chooses the packages in Program.Rodteiro as Form1 and Main would.
        /// </summary>
        static Servidor.Servidor Repositorio(bool estacao, bool imagens, bool runtime, params string[] pacotes)
        {
            // A fresh random folder per call. The empty dados folder gives the server no seed
            // data, and files under arquivos/pacotes are served at /pacotes/<name>.
            var pasta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(Path.Combine(pasta, "dados"));
            Directory.CreateDirectory(Path.Combine(pasta, "arquivos", "pacotes"));
            // Each zip holds teste/<name>.txt containing its own name, so a test can read that
            // text back after extraction.
            foreach (var pacote in pacotes)
                using (var zip = ZipFile.Open(Path.Combine(pasta, "arquivos", "pacotes", pacote), ZipArchiveMode.Create))
                using (var escrita = new StreamWriter(zip.CreateEntry("teste/" + pacote + ".txt").Open()))
                    escrita.Write(pacote);
            // Binding port 0 lets the OS choose a free port. The port is read and the listener
            // stopped before Servidor binds it.
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            var porta = ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            var servidor = new Servidor.Servidor(Path.Combine(pasta, "dados"), Path.Combine(pasta, "arquivos"));
            servidor.Iniciar(porta);
            // Ends with a slash because Form4 appends the package name directly to it.
            Properties.Settings.Default["url_pacotes"] = "http://127.0.0.1:" + porta + "/pacotes/";
            Program.Rodteiro = new Program._roteiro
            {
                estacao = estacao, tortaren_imagens = imagens, runtime = runtime,
                _Resources_file = "Resources_6_0_1.zip",
                _Resources_Setup_Imagens = "Setup_SysIMG2_3_1_7.msi",
                _RunTimes_files = "runtimes_6_0_0.zip",
            };
            return servidor;
        }

        /// <summary>Shows Form4 and waits until it says it is done; gives its status text and end line.</summary>
        static (string status, string fim) Instalar()
        {
            // label7 stays empty until Form4 has run out of packages, so a non-empty label7 means
            // the loop has finished.
            using (var form4 = new Form4())
            {
                form4.Show();
                var label7 = Achar(form4, "label7");
                Esperar(() => label7.Text != "");
                Assert.True(Achar(form4, "button_avancar").Enabled);
                return (Achar(form4, "textBox_status").Text, label7.Text);
            }
        }

        /// <summary>
        /// The Cancelar test runs this assembly as a program: Form1's Cancelar, answered Sim, ends
        /// the process with Environment.Exit(0); reaching the return means it went on.
        /// </summary>
        public static int Main()
        {
            var form1 = new Form1();
            form1.Show();
            Responder(DialogResult.Yes);
            ((Button)Achar(form1, "button_cancelar")).PerformClick();
            // Reached only if Cancelar did not exit. The exit code 1 then fails the Cancelar test,
            // which expects 0.
            return 1;
        }

        [Fact]
        public void Form1_passa_aos_programadores_e_o_aviso_libera_os_links()
        {
            var form1 = new Form1();
            form1.Show();
            ((CheckBox)Achar(form1, "checkBox_runtime")).Checked = true;
            Assert.True(Program.Rodteiro.runtime);
            ((Button)Achar(form1, "button_avancar")).PerformClick();
            var form3 = Application.OpenForms.OfType<Form3_2>().Single();
            Assert.False(form1.Visible);
            var panel1 = Achar(form3, "panel1");
            Assert.False(panel1.Enabled);

            // Armed before the check box is ticked, because ticking it opens a modal box.
            var aviso = Responder(DialogResult.OK);
            ((CheckBox)Achar(form3, "checkBox_concordar")).Checked = true;
            Assert.Equal("Programas de Terceiros", aviso[0]);
            Assert.True(panel1.Enabled);

            // Mono has no browser to open the page with: the failure shows in label7.
            var link = (LinkLabel)Achar(form3, "linkLabel1");
            // OnLinkClicked is protected, so it is called through reflection.
            typeof(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(link, new object[] { new LinkLabelLinkClickedEventArgs(link.Links[0]) });
            Assert.NotEqual("", Achar(form3, "label7").Text);
            form3.Dispose();
            form1.Dispose();
        }

        [Fact]
        public void Form4_baixa_e_instala_os_pacotes_escolhidos_e_avisa_o_fim()
        {
            // Chooses estacao and runtime but not imagens; both chosen packages exist in the
            // repository.
            var servidor = Repositorio(true, false, true, "Resources_6_0_1.zip", "runtimes_6_0_0.zip");
            var (status, fim) = Instalar();
            servidor.Parar();
            Assert.Equal("Instalação concluída.", fim);
            var linhas = status.Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
            Assert.Contains(linhas, l => l.StartsWith("Resources_6_0_1.zip - 0 KB") && l.EndsWith("Download realizado com sucesso."));
            Assert.Contains(linhas, l => l.StartsWith("runtimes_6_0_0.zip - 0 KB") && l.EndsWith("Download realizado com sucesso."));
            var pasta = AppDomain.CurrentDomain.BaseDirectory;
            // Form4 extracts into the host's BaseDirectory, which is where the test reads the
            // files back.
            Assert.Equal("Resources_6_0_1.zip", File.ReadAllText(Path.Combine(pasta, "teste", "Resources_6_0_1.zip.txt")));
            Assert.Equal("runtimes_6_0_0.zip", File.ReadAllText(Path.Combine(pasta, "teste", "runtimes_6_0_0.zip.txt")));
        }

        [Fact]
        public void Form4_avisa_o_erro_de_um_pacote_que_o_repositorio_nao_tem()
        {
            // Only the .msi is chosen and no files are created, so Servidor answers 404 for it.
            var servidor = Repositorio(false, true, false);
            var (status, fim) = Instalar();
            servidor.Parar();
            Assert.Equal("Instalação concluída com erros.", fim);
            Assert.Contains("Um erro ocorreu durante o download do arquivo.", status);
            Assert.Contains("(404) Not Found", status);
        }

        [Fact]
        public void Cancelar_pergunta_e_encerra_o_assistente()
        {
            // Runs as a separate process so that Environment.Exit ends that process, not the test
            // runner.
            var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConfigEstacao.Tests.exe") + "\"")
            { UseShellExecute = false, RedirectStandardOutput = true };
            using (var p = Process.Start(psi))
            {
                var saida = p.StandardOutput.ReadToEnd();
                Assert.True(p.WaitForExit(60000));
                // A single output line shows that the box had the caption "Cancelar" and that Main
                // produced no other output.
                Assert.Equal("MessageBox: Cancelar", saida.Trim());
                Assert.Equal(0, p.ExitCode);
            }
        }
    }
}
