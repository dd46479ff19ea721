''' <summary>
''' Test helpers: opens the sample session, runs a command as the host example does, and answers
''' the dialogs that it shows (trial notice, CSV form, export form, message boxes); clears the user's
''' settings at the end.
''' </summary>
Friend Class Host
	Implements IDisposable

	Private WithEvents tmr As New Timer
	Public ReadOnly Seen As New List(Of Form)
	Public OnExport As Action(Of frmExport)
	Public OnCSV As Action(Of frmCSV)
	Public Shown As New List(Of String)
	Public ExportDir As String

	Public Sub New()
		ExportDir = Path.Combine(Path.GetTempPath(), "obvivio-" & Guid.NewGuid().ToString("N"))
		Directory.CreateDirectory(ExportDir)
		tmr.Interval = 20
		tmr.Start()
	End Sub

	Public Shared Function OpenSession(Optional ByVal dataFile As String = "sample.xml") As Com.Interwoven.WorkSite.iManage.IManSession
		Return New Com.Interwoven.WorkSite.iManage.ManDMS().CreateSession(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, dataFile))
	End Function

	''' <summary>Creates the command by its ProgId and runs it, as the host example does.</summary>
	Public Sub Run(ByVal progId As String, ByVal session As Com.Interwoven.WorkSite.iManage.IManSession, Optional ByVal folderName As String = Nothing)
		Dim context As New IMANEXTLib.ContextItems
		context.Add("Session", session)
		If folderName IsNot Nothing Then context.Add("SelectedFolder", session.FindFolder(folderName))
		Dim command As IMANEXTLib.ICommand = CreateObject(progId)
		command.Initialize(context)
		command.Update()
		command.Execute()
	End Sub

	''' <summary>Files under the export directory, relative, with forward slashes.</summary>
	Public Function Files() As List(Of String)
		Return Directory.GetFiles(ExportDir, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(ExportDir.Length + 1).Replace("\", "/")).OrderBy(Function(f) f).ToList()
	End Function

	Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
		For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
			If seen.Contains(f) OrElse Not f.Visible Then Continue For
			seen.Add(f)
			Shown.Add(f.GetType().Name & ": " & f.Text)
			If TypeOf f Is frmTrial Then
				f.Close()
			ElseIf TypeOf f Is frmCSV Then
				OnCSV(f)
				f.BeginInvoke(New MethodInvoker(AddressOf CType(f, frmCSV).btnNext.PerformClick))
			ElseIf TypeOf f Is frmExport Then
				Dim export As frmExport = f
				export.txtExportDir.Text = ExportDir
				If OnExport IsNot Nothing Then OnExport(export)
				' Posted, so that this tick ends and the timer answers the dialogs that the export shows.
				export.BeginInvoke(New MethodInvoker(AddressOf export.btnOK.PerformClick))
			Else
				' A message box: Yes where it asks, else OK.
				Dim asks = f.Controls.OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = "Yes")
				f.DialogResult = If(asks, DialogResult.Yes, DialogResult.OK)
			End If
		Next
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		tmr.Stop()
		Directory.Delete(ExportDir, True)
		Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\TorneFen\ObviVio", False)
	End Sub
End Class
