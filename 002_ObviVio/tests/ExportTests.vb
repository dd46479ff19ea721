''' <summary>
''' Folder export rules on the tests' own data: the range export of a registered copy and the
''' export name options.
''' </summary>
<Collection("Forms")>
Public Class ExportTests

	Private Const Folder As String = "Filed documents of the range export test"

	<Fact>
	Public Sub ARegisteredCopyExportsACappedFolderByDocumentNumberRanges()
		Dim culture = Threading.Thread.CurrentThread.CurrentCulture
		' FindLastDocNum writes and reads dates as d/M/yyyy, as on the machines it was written for.
		Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
		Try
			Using h As New Host
				h.OnExport = Sub(f)
					f.chkDocs.Checked = True
					f.chkReport.Checked = True
				End Sub
				' As the commands leave it after a licence check that passes.
				DravoLix.iSession = Host.OpenSession("range.xml")
				DravoLix.iFolder = DravoLix.iSession.FindFolder(Folder)
				DravoLix.bolTrial = False
				DravoLix.intMax = 10
				DravoLix.iSession.MaxRowsForSearch = DravoLix.intMax
				Dim export As New frmExport
				export.ShowDialog()
				export.Close()

				Assert.Equal(11, h.Files().Where(Function(f) f.EndsWith(".docx")).Count())
				Dim log = File.ReadAllText(Path.Combine(h.ExportDir, "ExportLog.txt"))
				Assert.Contains("Folder exceeds 10 docs, exporting all docs from " & Folder, log)
				Assert.Contains("Highest document number found : 11", log)
				Assert.Contains("Checking range 11-20", log)
			End Using
		Finally
			Threading.Thread.CurrentThread.CurrentCulture = culture
		End Try
	End Sub

	<Fact>
	Public Sub DocumentsGetTheCountPrefixAndATooLongPathGoesToExtraWithoutIt()
		Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio", "AddDocCountPrefix", "Y")
		Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio", "DocCountFormat", "0000")
		Try
			Using h As New Host
				h.OnExport = Sub(f) f.chkDocs.Checked = True
				h.Run("ObviVio.ExportFolderCmd", Host.OpenSession("range.xml"), Folder)

				Dim files = h.Files()
				Assert.Contains(Folder & "/0001 Report 2 (2-1).docx", files)
				Assert.Contains(files, Function(f) f.StartsWith("Delta - Range/Extra/Minutes of the meeting") AndAlso f.EndsWith(" (1-1).docx"))
			End Using
		Finally
			Using key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\TorneFen\ObviVio", True)
				key.DeleteValue("AddDocCountPrefix")
				key.DeleteValue("DocCountFormat")
			End Using
		End Try
	End Sub
End Class
