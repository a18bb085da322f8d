/*
 * Grants Everyone full control over the folder holding the running assembly, printing progress or
 * the error.
 */
using System;
using System.IO;
using System.Reflection;
using System.Security.AccessControl;
using System.Security.Principal;

namespace SerPermissionFolder
{
    class Program
    {
        static void Main(string[] args)
        {
            try {
                // The executable's own folder, taken from the running assembly's file path.
                string localPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                Console.WriteLine("Configurando Permissões: " + localPath);
                DirectoryInfo directory = new DirectoryInfo(localPath);

                DirectorySecurity dirSecurity = directory.GetAccessControl();

                // Added to the ACL just read, so existing entries stay; the rule reaches direct
                // child folders and files but not deeper.
                dirSecurity.AddAccessRule(new FileSystemAccessRule(
                                new SecurityIdentifier(WellKnownSidType.WorldSid, null),
                                FileSystemRights.FullControl,
                                InheritanceFlags.ContainerInherit | InheritanceFlags.ObjectInherit,
                                PropagationFlags.NoPropagateInherit,
                                AccessControlType.Allow));

                // Nothing changes on disk until this writes the ACL back.
                directory.SetAccessControl(dirSecurity);

                Console.WriteLine("Configurado com sucesso!");
            }
            catch (Exception excptn) {
                Console.WriteLine(excptn.Message);
                Console.WriteLine("Press any key to continue...");
                // Pauses only on error, so the message stays visible.
                Console.ReadKey(true);
            }
        }
    }
}
