''' <summary>
''' Installer1 run as installutil runs it: a context that carries LICENSEKEY, then Install or Uninstall.
''' </summary>
<Collection("Forms")>
Public Class InstallerTests
	Implements IDisposable

	Private Const Worksite As String = "HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\"
	Private Const Product As String = "HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\"

	''' <summary>
	''' xUnit builds a new instance for each test, so the menus are seeded again before each one.
	''' </summary>
	Public Sub New()
		' A menu that holds commands under 8.0, one found only under Client, and none for My Matters.
		My.Computer.Registry.SetValue(Worksite & "8.0\FileSite\Commands\Folder", "Commands", "Host.Open,Host.Print")
		My.Computer.Registry.SetValue(Worksite & "Client\DeskSite\Commands\Menus\Tools", "Commands", "Host.Options")
	End Sub

	''' <summary>
	''' Only builds the installer with its context; each test then calls Install or Uninstall
	''' itself.
	''' </summary>
	Private Shared Function Run() As Installer1
		Dim installer As New Installer1
		installer.Context = New System.Configuration.Install.InstallContext()
		installer.Context.Parameters("LICENSEKEY") = "TEST-KEY"
		Return installer
	End Function

	<Fact>
	Public Sub InstallStoresTheKeyAndAppendsToTheMenusThatHoldCommands()
		Run().Install(New Hashtable)

		Assert.Equal("TEST-KEY", My.Computer.Registry.GetValue(Product, "LicenseKey", Nothing))
		' The Folder menu under 8.0 already held commands, so the folder command is appended with
		' its caption after the @.
		Assert.Equal("Host.Open,Host.Print,ObviVio.ExportFolderCmd@Export Folder", My.Computer.Registry.GetValue(Worksite & "8.0\FileSite\Commands\Folder", "Commands", Nothing))
		' The Tools menu exists only under Client, and the CSV command is appended there without a
		' caption.
		Assert.Equal("Host.Options,ObviVio.ExportFromCSVCmd", My.Computer.Registry.GetValue(Worksite & "Client\DeskSite\Commands\Menus\Tools", "Commands", Nothing))
		' Menus that held no Commands value must stay without one.
		Assert.Null(My.Computer.Registry.GetValue(Worksite & "8.0\DeskSite\Commands\Menus\Tools", "Commands", Nothing))
		Assert.Null(My.Computer.Registry.GetValue(Worksite & "8.0\FileSite\Commands\MyMatters", "Commands", Nothing))
		Assert.Null(My.Computer.Registry.GetValue(Worksite & "Client\FileSite\Commands\MyMatters", "Commands", Nothing))
	End Sub

	<Fact>
	Public Sub UninstallRemovesOnlyItsEntriesAndTheProductKey()
		Run().Install(New Hashtable)
		' A fresh installer uninstalls what the first one installed.
		Run().Uninstall(New Hashtable)

		' The original lists come back exactly, with the appended entries gone.
		Assert.Equal("Host.Open,Host.Print", My.Computer.Registry.GetValue(Worksite & "8.0\FileSite\Commands\Folder", "Commands", Nothing))
		Assert.Equal("Host.Options", My.Computer.Registry.GetValue(Worksite & "Client\DeskSite\Commands\Menus\Tools", "Commands", Nothing))
		Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\TorneFen\ObviVio"))
	End Sub

	''' <summary>
	''' Runs after each test and removes the seeded values and the product key; passing False lets
	''' DeleteSubKeyTree pass over a key that is already gone.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Interwoven\Worksite\8.0\FileSite\Commands\Folder", True).DeleteValue("Commands")
		Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Interwoven\Worksite\Client\DeskSite\Commands\Menus\Tools", True).DeleteValue("Commands")
		Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\TorneFen\ObviVio", False)
	End Sub
End Class
