/*
 * Runs the built CommitVC.exe under mono as a child process and checks its exit code and console
 * output in two cases. In the first, an executable script sits at Assistente; in the second,
 * nothing is there. Rodar is the shared launcher. Each test creates or deletes the file at
 * Assistente before calling it.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Xunit;

namespace CommitVC.Tests
{
    public class ProgramTests
    {
        // With MONO_IOMAP=all the path that Main builds (ProgramFiles is empty under Mono) lands here.
        const string Pasta = "/TORTAREN/Estação Monitoramento";
        static readonly string Assistente = Path.Combine(Pasta, "ConfigEstacao.exe");

        /// <summary>
        /// Writes one character to stdin and closes it, so a program waiting for a key press gets
        /// one and can end. Stdout is read to the end before WaitForExit, so a full pipe cannot
        /// stall the child.
        /// </summary>
        static (int codigo, string saida) Rodar()
        {
            var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CommitVC.exe") + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardInput = true,
            };
            // Set only in the child's environment; the test process itself is unaffected.
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            using (var p = Process.Start(psi))
            {
                p.StandardInput.Write("x");
                p.StandardInput.Close();
                var saida = p.StandardOutput.ReadToEnd();
                Assert.True(p.WaitForExit(60000));
                return (p.ExitCode, saida);
            }
        }

        [Fact]
        public void Inicia_o_assistente_de_configuracao_e_sai()
        {
            // GetTempFileName creates the file, so deleting it leaves a unique path. The script
            // creates a file there when it runs, which proves the script was started.
            var marca = Path.GetTempFileName();
            File.Delete(marca);
            Directory.CreateDirectory(Pasta);
            File.WriteAllText(Assistente, "#!/bin/sh\necho iniciado > '" + marca + "'\n");
            // The script is started as a program, so it needs the execute bit.
            Process.Start("chmod", "+x \"" + Assistente + "\"").WaitForExit();
            try
            {
                var (codigo, saida) = Rodar();
                Assert.Equal(0, codigo);
                Assert.Equal("Iniciando configuração da Estação do TORTAREN:", saida.Trim());
                // Polls for up to 100 × 100 ms = 10 s, because the started script may still be
                // running after CommitVC has exited.
                for (int i = 0; i < 100 && !File.Exists(marca); i++) Thread.Sleep(100);
                Assert.True(File.Exists(marca), "ConfigEstacao.exe was not started");
            }
            finally { File.Delete(Assistente); File.Delete(marca); }
        }

        [Fact]
        public void Sem_o_assistente_mostra_a_falha_e_sai_com_zero()
        {
            File.Delete(Assistente);
            var (codigo, saida) = Rodar();
            Assert.Equal(0, codigo);
            var linhas = saida.Trim().Split('\n');
            Assert.Contains("Caminho: ", saida);
            // The key prompt must be the last line, after the failure and the "Caminho: " line.
            Assert.Equal("Pressione uma tecla para sair...", linhas[linhas.Length - 1].Trim());
        }
    }
}
