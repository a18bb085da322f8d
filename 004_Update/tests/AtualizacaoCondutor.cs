using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;

namespace Update.Tests
{
    /// <summary>
    /// Run by the tests as a process of its own, since the updater ends its process (End): starts the
    /// updater through its entry point and plays the user on its windows as the arguments say
    /// (aceitar or recusar; cancelar, then sair once the download is cancelled), printing what it sees. Started with no arguments it stands
    /// for the station that the updater downloads and starts, and says so.
    /// </summary>
    static class AtualizacaoCondutor
    {
        static readonly HashSet<Form> vistos = new HashSet<Form>(), clicados = new HashSet<Form>();
        static bool cancelou, saiu;

        [STAThread]
        static void Main(string[] roteiro)
        {
            if (roteiro.Length == 0)
            {
                Console.WriteLine("estacao iniciada: " + Path.GetFileName(typeof(AtualizacaoCondutor).Assembly.Location));
                return;
            }
            new Thread(() =>
            {
                while (true) { Thread.Sleep(100); try { Passo(roteiro); } catch (InvalidOperationException) { } }
            }) { IsBackground = true }.Start();
            Iniciar();
        }

        // Apart from Main, so that the station's run (a copy of this assembly) needs no updater beside it.
        [MethodImpl(MethodImplOptions.NoInlining)]
        static void Iniciar() => typeof(Form1).Assembly.EntryPoint.Invoke(null, null);

        static void Passo(string[] roteiro)
        {
            var forms = Application.OpenForms.Cast<Form>().ToList();
            var principal = forms.OfType<Form1>().FirstOrDefault();
            var dialogos = forms.Where(f => f.Visible && !(f is Form1)).ToList();
            foreach (var f in dialogos.Where(vistos.Add))
                Dizer(f is Form_termo ? "termo | versao " + principal?.saida.versao + " tipo " + principal?.saida.tipo
                                      : "mensagem " + f.Text + " | " + Estado(principal));
            // Only the topmost dialog takes a click, once.
            var topo = dialogos.LastOrDefault();
            if (topo is Form_termo && clicados.Add(topo))
                Clicar(topo, roteiro.Contains("recusar") ? "bt_recusar" : "bt_aceitar");
            else if (topo != null && clicados.Add(topo))
                topo.BeginInvoke(new Action(topo.Controls.OfType<Button>().First().PerformClick));
            if (principal == null || !principal.Visible || dialogos.Count > 0) return;
            if (roteiro.Contains("cancelar") && !cancelou && ((ProgressBar)Controle(principal, "ProgressBar1")).Value > 0)
            {
                cancelou = true;
                Dizer("cancelar | " + Estado(principal));
                Clicar(principal, "btCancelar");
            }
            else if (roteiro.Contains("sair") && !saiu && cancelou && Controle(principal, "btDownload").Enabled)
            {
                saiu = true;
                Dizer("sair | " + Estado(principal));
                Clicar(principal, "btsair");
            }
        }

        static Control Controle(Form f, string nome) => f.Controls.Find(nome, true)[0];

        static void Clicar(Form f, string botao) => f.BeginInvoke(new Action(((Button)Controle(f, botao)).PerformClick));

        static string Estado(Form1 f) => f == null ? "" :
            Controle(f, "lblstat").Text + " | " + ((ProgressBar)Controle(f, "ProgressBar1")).Value + " % | " + Controle(f, "TextBox1").Text.Replace(Environment.NewLine, " / ");

        static void Dizer(string linha)
        {
            lock (vistos) { Console.WriteLine(linha); Console.Out.Flush(); }
        }
    }
}
