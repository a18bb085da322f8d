// Stand-in for the external camera viewer programs that the station (005) starts from its Imagens
// folder (popupView*, popupAcessoView*, ViewRecord*, mosaico*): they render camera video, which
// can't be had here. One program, copied under each of those names: it shows and logs (Imagens.log,
// next to it, and the console) the name it was started under and its arguments. Under a mosaico*
// name it also reads the commands that the station writes to the shared memory "tortarenMapFile"
// (UInt16 byte count at offset 54, UTF-8 JSON from offset 56) and shows and logs each new one.
using System;
using System.Drawing;
using System.IO;
using System.IO.MemoryMappedFiles;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

namespace Imagens
{
    static class Program
    {
        public static string Nome;

        [STAThread]
        static void Main(string[] args)
        {
            Nome = Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly().Location);
            Registrar("argumentos: " + string.Join(" ", args));
            Application.Run(new Visor(args));
        }

        public static void Registrar(string texto)
        {
            var linha = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " " + Nome + " " + texto;
            Console.WriteLine(linha);
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Imagens.log"), linha + Environment.NewLine);
        }
    }

    class Visor : Form
    {
        readonly TextBox caixa = new TextBox { Multiline = true, ReadOnly = true, Dock = DockStyle.Fill, ScrollBars = ScrollBars.Vertical };
        readonly MemoryMappedViewAccessor mapa;
        string ultimo = "";

        public Visor(string[] args)
        {
            Text = Program.Nome;
            Size = new Size(640, 360);
            Controls.Add(caixa);
            caixa.AppendText("Programa: " + Program.Nome + Environment.NewLine + "Argumentos:" + Environment.NewLine);
            for (var i = 0; i < args.Length; i++)
                caixa.AppendText("  [" + i + "] " + args[i] + Environment.NewLine);

            if (Program.Nome.StartsWith("mosaico", StringComparison.OrdinalIgnoreCase))
            {
                // Created here if the station has not written yet; its later CreateOrOpen finds this one.
                mapa = MemoryMappedFile.CreateOrOpen("tortarenMapFile", 50000).CreateViewAccessor();
                var relogio = new Timer { Interval = 500, Enabled = true };
                relogio.Tick += (s, e) => LerComando();
            }
        }

        /// <summary>Shows the command in the buffer when it differs from the last one read.</summary>
        void LerComando()
        {
            var tamanho = mapa.ReadUInt16(54);
            if (tamanho == 0) return;
            var bytes = new byte[tamanho];
            mapa.ReadArray(56, bytes, 0, tamanho);
            var comando = Encoding.UTF8.GetString(bytes);
            if (comando == ultimo) return;
            ultimo = comando;
            caixa.AppendText("Comando: " + comando + Environment.NewLine);
            Program.Registrar("comando: " + comando);
        }
    }
}
