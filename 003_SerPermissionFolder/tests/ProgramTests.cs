/*
 * Runs SerPermissionFolder.exe under mono with one key on stdin. It expects exactly three lines:
 * the folder being configured (the test's own base directory), the PlatformNotSupportedException
 * message and the key prompt.
 */
using System;
using System.Diagnostics;
using System.IO;
using Xunit;

namespace SerPermissionFolder.Tests
{
    public class ProgramTests
    {
        [Fact]
        public void Informa_a_pasta_e_mostra_a_falha_do_controle_de_acesso()
        {
            // Trimmed because the base directory ends with a slash, and the expected first line
            // has the folder without one.
            var pasta = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/');
            var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(pasta, "SerPermissionFolder.exe") + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardInput = true,
            };
            using (var p = Process.Start(psi))
            {
                p.StandardInput.Write("x");
                p.StandardInput.Close();
                var saida = p.StandardOutput.ReadToEnd();
                Assert.True(p.WaitForExit(60000));
                Assert.Equal(new[]
                {
                    "Configurando Permissões: " + pasta,
                    new PlatformNotSupportedException().Message,
                    "Press any key to continue...",
                }, saida.Trim().Split('\n'));
            }
        }
    }
}
