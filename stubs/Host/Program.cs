/*
 * Stand-in for the host client that loads the add-in (it cannot be had here). It does the host's
 * part and no more: opens a session on the data file, puts the selected folder (found by name) and
 * the session into a ContextItems, creates the command by its ProgId and calls Initialize, Update
 * and Execute.
 *   Host.exe <data file> <folder name>          the folder command (ObviVio.ExportFolderCmd)
 *   Host.exe <data file> --csv <folder name>    the CSV command (ObviVio.ExportFromCSVCmd)
 */
namespace Host
{
    using System;
    using Com.Interwoven.WorkSite.iManage;
    using IMANEXTLib;

    public static class Program
    {
        [STAThread]
        public static int Main(string[] args)
        {
            bool csv = args.Length == 3 && args[1] == "--csv";
            if (args.Length != 2 && !csv)
            {
                Console.Error.WriteLine("usage: Host.exe <data file> [--csv] <folder name>");
                return 2;
            }
            IManSession session = new ManDMS().CreateSession(args[0]);
            var context = new ContextItems();
            context.Add("Session", session);
            IManFolder folder = session.FindFolder(args[args.Length - 1]);
            if (folder == null)
            {
                Console.Error.WriteLine("no folder named " + args[args.Length - 1]);
                return 1;
            }
            context.Add("SelectedFolder", folder);
            string progId = csv ? "ObviVio.ExportFromCSVCmd" : "ObviVio.ExportFolderCmd";
            var command = (ICommand)Microsoft.VisualBasic.Interaction.CreateObject(progId);
            command.Initialize(context);
            command.Update();
            command.Execute();
            return 0;
        }
    }
}
