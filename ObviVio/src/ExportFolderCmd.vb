''' <summary>
''' The host's menu command for a workspace, tab, folder, search folder or My Matters folder
''' (created by ProgId from the menu lists that Installer1 writes). It opens frmExport on the
''' selected folder.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True), System.Runtime.InteropServices.ProgId("ObviVio.ExportFolderCmd")>
Public Class ExportFolderCmd
	Implements IMANEXTLib.ICommand

	''' <summary>
	''' The host hands in the selected folder and its session.
	''' </summary>
	Public Sub Initialize(ByVal Context As IMANEXTLib.ContextItems) Implements IMANEXTLib.ICommand.Initialize
		Globals.iFolder = Context.Item("SelectedFolder")
		Globals.iSession = Context.Item("Session")
	End Sub

	''' <summary>
	''' Nothing has to be prepared before the command runs.
	''' </summary>
	Public Sub Update() Implements IMANEXTLib.ICommand.Update
	End Sub

	Public Sub Execute() Implements IMANEXTLib.ICommand.Execute
		Dim oExport As frmExport
		Globals.CheckLicence()
		oExport = New frmExport
		oExport.lblFolderName.Text = Globals.iFolder.Name
		' The metadata choice is restored per user, as frmCSV does.
		oExport.chkMetadata.CheckState = If(CStr(My.Computer.Registry.GetValue(Globals.SOFTWARE_REG_ENTRY_USER, "MetadataChecked", "0")) = "1", CheckState.Checked, CheckState.Unchecked)
		oExport.ShowDialog()
		oExport.Close()
	End Sub
End Class
