/*
 * The VB-style My.MyProject.Computer that Main calls, and the program's entry point.
 */
namespace Uninstall.My
{
    internal static class MyProject
    {
        /// <summary>
        /// A single Computer instance, created when MyProject is first used and shared by every
        /// reader of MyProject.Computer.
        /// </summary>
        private static readonly Microsoft.VisualBasic.Devices.Computer computer = new Microsoft.VisualBasic.Devices.Computer();

        internal static Microsoft.VisualBasic.Devices.Computer Computer
        {
            get { return computer; }
        }
    }
}

namespace Uninstall
{
    internal static class Program
    {
        /// <summary>
        /// STAThread puts the entry thread in a single-threaded COM apartment before
        /// Uninstall.Main.Run starts.
        /// </summary>
        [System.STAThread]
        private static void Main()
        {
            Uninstall.Main.Run();
        }
    }
}
