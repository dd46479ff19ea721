''' <summary>
''' Folder export rules on the tests' own data: the range export of a registered copy and the
''' export name options; the export's error paths on the sample data.
''' </summary>
<Collection("Forms")>
Public Class ExportTests

	Private Const Folder As String = "Filed documents of the range export test"

	<Fact>
	Public Sub ARegisteredCopyExportsACappedFolderByDocumentNumberRanges()
		Dim culture = Threading.Thread.CurrentThread.CurrentCulture
		' FindLastDocNum walks back the days in the machine's date format, day or month first.
		For Each name In {"en-GB", "en-US"}
			Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
			Try
				Using h As New Host
					h.OnExport = Sub(f)
						f.chkDocs.Checked = True
						f.chkReport.Checked = True
					End Sub
					' As the commands leave it after a licence check that passes.
					Globals.iSession = Host.OpenSession("range.xml")
					Globals.iFolder = Globals.iSession.FindFolder(Folder)
					Globals.bolTrial = False
					Globals.intMax = 10
					Globals.iSession.MaxRowsForSearch = Globals.intMax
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
		Next
	End Sub

	<Fact>
	Public Sub DocumentsGetTheCountPrefixAndATooLongNameDropsItsDescription()
		Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio", "AddDocCountPrefix", "Y")
		Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio", "DocCountFormat", "0000")
		Try
			Using h As New Host
				h.OnExport = Sub(f) f.chkDocs.Checked = True
				h.Run("ObviVio.ExportFolderCmd", Host.OpenSession("range.xml"), Folder)

				Dim files = h.Files()
				Assert.Contains(Folder & "/0001 Report 2 (2-1).docx", files)
				Assert.Contains(Folder & "/0000 (1-1).docx", files)
			End Using
		Finally
			Using key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\TorneFen\ObviVio", True)
				key.DeleteValue("AddDocCountPrefix")
				key.DeleteValue("DocCountFormat")
			End Using
		End Try
	End Sub

	<Fact>
	Public Sub AMissingExportDirectoryOnTheFirstRunLeavesTheFormReadyForAnother()
		Globals.freport = Nothing
		Using h As New Host
			Dim export As New frmExport
			export.Show()
			' Clicked here, so the helper only answers the message box.
			h.Seen.Add(export)
			export.txtExportDir.Text = Path.Combine(h.ExportDir, "missing")
			export.chkReport.Checked = True
			export.btnOK.PerformClick()

			Assert.Equal("OK", export.btnOK.Text)
			Assert.False(Globals.bolProcessing)
			export.Close()
		End Using
	End Sub

	<Fact>
	Public Sub ACopyThatFailsIsReportedAndCountedAsUnsuccessful()
		Using h As New Host
			' A directory where the email would be written.
			Directory.CreateDirectory(Path.Combine(h.ExportDir, "Correspondence", "Email with notes (2-1).msg"))
			h.OnExport = Sub(f)
				f.chkDocs.Checked = True
				f.chkMail.Checked = True
				f.chkReport.Checked = True
			End Sub
			h.Run("ObviVio.ExportFolderCmd", Host.OpenSession(), "Correspondence")

			Dim log = File.ReadAllText(Path.Combine(h.ExportDir, "ExportLog.txt"))
			Assert.Contains("ERROR: ACTIVE-2-1", log)
			Assert.Contains("Export complete: 4 successful, 1 unsuccessful", log)
		End Using
	End Sub
End Class
