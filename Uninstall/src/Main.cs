/*
 * Removes menu command entries from registry string values under HKEY_LOCAL_MACHINE, then deletes
 * one subkey. Run calls RemoveFromReg for twelve keys, each stripping one entry from that key's
 * Commands value, and then calls DeleteRegKey. Both helpers swallow every exception, so a missing
 * key or denied access skips that step without stopping the rest.
 */
using System;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Uninstall
{
	internal sealed class Main
    {
		[STAThread]
        public static void Run()
		{
			// Each removal string starts with a comma, so it only matches an entry that follows
			// another entry in the stored list.
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\MyMatters", "Commands", @",ObviVio.ExportFolderCmd@Export My Matters");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Workspace", "Commands", @",ObviVio.ExportFolderCmd@Export Workspace");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Tab", "Commands", @",ObviVio.ExportFolderCmd@Export Tab");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Folder", "Commands", @",ObviVio.ExportFolderCmd@Export Folder");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\SearchFolder", "Commands", @",ObviVio.ExportFolderCmd@Export Search Folder");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\iManageMenu\File", "Commands", @",ObviVio.ExportFromCSVCmd");

			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SubscriptionFolder", "Commands", @",ObviVio.ExportFolderCmd@Export My Matters");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Workspace", "Commands", @",ObviVio.ExportFolderCmd@Export Workspace");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Tab", "Commands", @",ObviVio.ExportFolderCmd@Export Tab");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Folder", "Commands", @",ObviVio.ExportFolderCmd@Export Folder");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SearchFolder", "Commands",@",ObviVio.ExportFolderCmd@Export Search Folder");
			RemoveFromReg(@"HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Menus\Tools", "Commands", @",ObviVio.ExportFromCSVCmd");

			DeleteRegKey(@"HKEY_LOCAL_MACHINE\Software\TorneFen", "ObviVio");
		}


		public static void RemoveFromReg(string strKey, string strValueName, string strString)
		{
			try
			{
				object strCmds = My.MyProject.Computer.Registry.GetValue(strKey, strValueName, "");

				// An empty or absent value triggers one retry on the alternate path: the first
				// \8.0\ (case-insensitive) becomes \Client\, e.g. ...\8.0\FileSite\... becomes
				// ...\Client\FileSite\...; a later SetValue writes to whichever path was read.
				if (Operators.ConditionalCompareObjectEqual(strCmds, "", false)) {
					strKey= Strings.Replace(strKey, @"\8.0\", @"\Client\",1,1,CompareMethod.Text);
				    strCmds = My.MyProject.Computer.Registry.GetValue(strKey, strValueName, "");
				}

				if (Operators.ConditionalCompareObjectNotEqual(strCmds, "", false)) {
					// Only the first case-insensitive match is removed. If the entry is absent,
					// the value is written back unchanged.
					strCmds = Strings.Replace(Conversions.ToString(strCmds), strString, "", 1,1,CompareMethod.Text);
					My.MyProject.Computer.Registry.SetValue(strKey, strValueName, strCmds);
				}


			} catch (Exception) {
			}
		}

		public static void DeleteRegKey(string strKey,string strSubKey)
		{
			 try
			 {
			 		const string hklmPrefix = @"HKEY_LOCAL_MACHINE\";
			 		// OpenSubKey works relative to the LocalMachine hive, so the hive prefix must
			 		// be removed from the path first.
			 		if (strKey != null && strKey.StartsWith(hklmPrefix, StringComparison.OrdinalIgnoreCase)) {
			 			strKey = strKey.Substring(hklmPrefix.Length);
			 		}
			 		using (RegistryKey key = Registry.LocalMachine.OpenSubKey(strKey, true)) {
			 			// A missing parent leaves key null, and a missing or non-empty subkey
			 			// makes DeleteSubKey throw. The catch below absorbs all of these.
			 			key.DeleteSubKey(strSubKey);
			 		}
			 } catch (Exception) {
			 }
			
		}	
		
    }
}
