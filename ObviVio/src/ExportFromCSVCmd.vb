''' <summary>
''' The host's menu command that exports the workspaces listed in a CSV file: frmCSV collects the
''' file and opens frmExport in CSV mode.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True), System.Runtime.InteropServices.ProgId("ObviVio.ExportFromCSVCmd")>
Public Class ExportFromCSVCmd
	Implements IMANEXTLib.ICommand

	''' <summary>
	''' The host hands in the selected folder, whose database gives the metadata captions, and the
	''' session; the workspaces are searched in all of its databases.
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
		Dim oCSV As frmCSV
		Globals.CheckLicence()
		oCSV = New frmCSV
		oCSV.ShowDialog()
	End Sub
End Class
