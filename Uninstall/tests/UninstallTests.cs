/*
 * Runs Main.Run once against a seeded registry. It checks that the add-in's command entries,
 * including one with an @caption suffix, are removed from two command lists while the other
 * entries keep their order, and that the product key is deleted.
 */
using Microsoft.Win32;
using Xunit;

namespace Uninstall.Tests
{
    public class UninstallTests
    {
        private const string Root = @"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\";

        [Fact]
        public void RemovesTheMenuEntriesAndTheProductKey()
        {
            // As the installer leaves them: one list under 8.0, one only under the Client fallback.
            Registry.SetValue(Root + @"8.0\FileSite\Commands\Folder", "Commands", "Host.Open,ObviVio.ExportFolderCmd@Export Folder,Host.Print");
            // The Tools list is seeded only under the Client path, so it passes only if Run also
            // cleans that fallback path.
            Registry.SetValue(Root + @"Client\DeskSite\Commands\Menus\Tools", "Commands", "Host.Options,ObviVio.ExportFromCSVCmd");
            Registry.SetValue(@"HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio", "LicenseKey", "ABC");

            Main.Run();

            Assert.Equal("Host.Open,Host.Print", Registry.GetValue(Root + @"8.0\FileSite\Commands\Folder", "Commands", null));
            Assert.Equal("Host.Options", Registry.GetValue(Root + @"Client\DeskSite\Commands\Menus\Tools", "Commands", null));
            Assert.Null(Registry.LocalMachine.OpenSubKey(@"Software\TorneFen\ObviVio"));
        }
    }
}
