/*
 * Starts the station configuration program from Program Files, elevated where supported, and then
 * exits. Main builds the path, carrega_admin starts it through the shell, and Main exits with code
 * 0 without waiting for it to finish. If starting fails, Main prints the path and the message and
 * waits for a key.
 */
using System;
using System.Diagnostics;

namespace CommitVC
{
    class Program
    {
        static void Main(string[] args)
        {
            try
            {
                Console.WriteLine("Iniciando configuração da Estação do TORTAREN:");
                carrega_admin(Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + @"\TORTAREN\Estação Monitoramento\ConfigEstacao.exe");
                System.Environment.Exit(0);
                
            } catch(Exception exc)
            {
                Console.WriteLine("Ocorreu um erro ao iniciar o assistente de configuração da estação: ");
                Console.WriteLine("Caminho: " + Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + @"\TORTAREN\Estação Monitoramento\ConfigEstacao.exe");
                Console.WriteLine(exc.Message);
                Console.WriteLine("Pressione uma tecla para sair...");
                Console.ReadKey(true);
                
            }
         }


        static void carrega_admin(string caminho)
        {
            System.Diagnostics.Process p = null;
            System.Diagnostics.ProcessStartInfo pStartInfo = new System.Diagnostics.ProcessStartInfo();

            pStartInfo.FileName = caminho;
            // Windows versions with major number 6 or higher ask for elevation through the "runas"
            // verb; older ones start the program normally.
            if (Environment.OSVersion.Version.Major >= 6) pStartInfo.Verb = "runas";
            pStartInfo.Arguments = "";
            pStartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal;
            pStartInfo.ErrorDialog = true;
            // Verb and ErrorDialog only take effect when the shell starts the program.
            pStartInfo.UseShellExecute = true;

            // Start failures are printed here and rethrown, so Main reports them and waits for a key
            // instead of exiting.
            try
            {
                p = System.Diagnostics.Process.Start(pStartInfo);
            }
            catch (Exception e)
            {
                Console.WriteLine(e.Message);
                throw;
            }
            finally
            {
                // Process.Start can return null, so p is checked; disposing releases only the
                // handle, and the started program keeps running.
                if (p != null) p.Dispose();
            }
        }

    }
}
