''' <summary>
''' The two menu commands, run as the host runs them, always as a trial.
''' </summary>
<Collection("Forms")>
Public Class CommandTests

	<Fact>
	Public Sub FolderExportWritesTheWorkspaceWithItsFoldersReportTimesAndHistory()
		' The session is opened outside the Host so the same session can be queried after the run,
		' where the exported document's history is read back.
		Dim session = Host.OpenSession()
		' Each Host makes a fresh temporary export directory and starts the timer that answers the
		' dialogs; disposing it deletes that directory and the user's settings.
		Using h As New Host
			' The timer calls this after it has put the export directory into the form and before
			' it posts the OK click.
			h.OnExport = Sub(f)
				f.chkDocs.Checked = True
				f.chkMail.Checked = True
				f.chkAttachments.Checked = False
				f.chkReport.Checked = True
				f.chkSkipEmptyFolders.Checked = True
				' Cleared explicitly because ExportFolderCmd restores this box from the user's
				' MetadataChecked setting.
				f.chkMetadata.Checked = False
			End Sub
			h.Run("ObviVio.ExportFolderCmd", session, "Acme - Contract Review")

			' Shown holds the type name and caption of each form the timer saw; the timer closes
			' the trial notice.
			Assert.Contains("frmTrial: Trial version of ObviVio", h.Shown)
			' Files returns sorted relative paths, so the order here matters; the same PDF appears
			' twice because it sits in two folders, and ExportLog.txt is there because the report
			' was asked for.
			Assert.Equal({"Acme - Contract Review/Documents/Correspondence/Annual return (5-1).pdf",
				"Acme - Contract Review/Documents/Correspondence/Drafts/Draft contract (4-1).docx",
				"Acme - Contract Review/Documents/Correspondence/Email with notes (2-1).msg",
				"Acme - Contract Review/Documents/Correspondence/Engagement letter (1-1).docx",
				"Acme - Contract Review/Documents/Correspondence/Forwarded thread (3-1).msg",
				"Acme - Contract Review/Filings/Annual return (5-1).pdf",
				"ExportLog.txt"}, h.Files())
			' The empty folder is skipped; the folder shortcut inside a folder is passed over.
			Assert.False(Directory.Exists(Path.Combine(h.ExportDir, "Acme - Contract Review", "Documents", "Empty")))
			Dim letter = Path.Combine(h.ExportDir, "Acme - Contract Review", "Documents", "Correspondence", "Engagement letter (1-1).docx")
			Assert.Equal("Engagement letter text" & vbLf, File.ReadAllText(letter))
			' The file's write time is expected to come from the document, not from the moment of
			' the export.
			Assert.Equal(New Date(2026, 10, 2, 14, 20, 0), File.GetLastWriteTime(letter))
			' An email takes its times from Custom22.
			Assert.Equal(New Date(2026, 10, 5, 8, 30, 0), File.GetLastWriteTime(Path.Combine(h.ExportDir, "Acme - Contract Review", "Documents", "Correspondence", "Email with notes (2-1).msg")))
			Dim log = File.ReadAllText(Path.Combine(h.ExportDir, "ExportLog.txt"))
			' Six: the five documents under Documents plus the one under Filings.
			Assert.Contains("Export complete: 6 successful, 0 unsuccessful", log)
			' Contents is not generic, so it is cast before the first item is taken.
			Dim doc As Com.Interwoven.WorkSite.iManage.IManDocument = session.FindFolder("Drafts").Contents.Cast(Of Object)().First()
			Assert.Equal("ZalviLio", doc.HistoryList.Single().Application)
			' The export is expected to leave a single history entry whose comments end with the
			' exported file name.
			Assert.EndsWith("Draft contract (4-1).docx", doc.HistoryList.Single().Comments)
		End Using
	End Sub

	<Fact>
	Public Sub MyMattersExportResolvesShortcutsAndTheTrialCapsEachFolderAtTen()
		' Reset because an earlier test sets intMax to 10, so the cap of ten checked below must
		' come from the trial, not from that leftover value.
		Globals.intMax = 9999
		Using h As New Host
			h.OnExport = Sub(f) f.chkDocs.Checked = True
			h.Run("ObviVio.ExportFolderCmd", Host.OpenSession(), "My Matters")

			Dim files = h.Files()
			Assert.Equal(10, files.Where(Function(f) f.StartsWith("Beta - Lease/Schedules/")).Count())
			' A shortcut inside My Matters is expected to export the target folder's path.
			Assert.Contains("Archive/Drafts/Draft contract (4-1).docx", files)
		End Using
	End Sub

	<Fact>
	Public Sub CSVExportFindsTheListedWorkspaceInEveryDatabaseReportsTheUnknownOneAndWritesCaptions()
		' Drops a folder left by an earlier test; Initialize sets it again from the context.
		Globals.iFolder = Nothing
		Using h As New Host
			Dim csv = Path.Combine(h.ExportDir, "list.csv")
			' A header row, one row that matches a workspace and one that matches none.
			File.WriteAllLines(csv, {"client;matter", "GAMMA;0003", "NOPE;9999"})
			For Each v In {"MetadataChecked=1", "Metadata=FN,55", "Delimiter=;", "Header=Y"}
				' User settings are seeded here; Host.Dispose deletes that key afterwards.
				Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio", v.Split("="c)(0), v.Split("="c)(1))
			Next
			h.OnCSV = Sub(f)
				f.txtSeletedFile.Text = csv
				f.txtDelimiter.Text = ";"
				f.txtFieldMap.Text = "custom1;custom2"
				f.chkHeaderRow.Checked = True
			End Sub
			Dim selectable As Boolean
			h.OnExport = Sub(f)
				' Read when the export form first opens, before anything on it is changed.
				selectable = f.cmdMetadata.Enabled
				f.chkDocs.Checked = True
				f.chkReport.Checked = True
			End Sub
			h.Run("ObviVio.ExportFromCSVCmd", Host.OpenSession(), "Acme - Contract Review")

			Assert.True(selectable)
			Assert.Contains("Gamma - Merger/Main/Merger agreement (1-1).docx", h.Files())
			Dim log = File.ReadAllText(Path.Combine(h.ExportDir, "ExportLog.txt"))
			Assert.Contains("WARNING: No workspace found for NOPE;9999", log)
			' The captions come from the seeded Metadata setting, FN and 55.
			Assert.Equal("Filename;Practice Area", File.ReadLines(Path.Combine(h.ExportDir, "Metadata.txt")).First())
			' The document, ExportLog.txt and Metadata.txt.
			Assert.Equal(3, h.Files().Where(Function(f) f <> "list.csv").Count())
		End Using
	End Sub

	<Fact>
	Public Sub AttachmentsAreExportedFromNestedMessagesToo()
		Using h As New Host
			h.OnExport = Sub(f)
				f.chkDocs.Checked = False
				f.chkMail.Checked = True
				f.chkAttachments.Checked = True
			End Sub
			h.Run("ObviVio.ExportFolderCmd", Host.OpenSession(), "Correspondence")

			Dim dir = Path.Combine(h.ExportDir, "Correspondence")
			Assert.Contains("Subject: Forwarded thread", File.ReadAllText(Path.Combine(dir, "Forwarded thread (3-1).msg")))
			' A nested message is named after its parent, then an underscore, then its own
			' subject.
			Assert.Contains("Subject: Original message", File.ReadAllText(Path.Combine(dir, "Forwarded thread (3-1)_Original message.msg")))
			Assert.Equal("Draft terms.", File.ReadAllText(Path.Combine(dir, "Forwarded thread (3-1)_draft.txt")).Trim())
			Assert.Equal("Notes of the meeting.", File.ReadAllText(Path.Combine(dir, "Email with notes (2-1)_notes.txt")))
		End Using
	End Sub

	<Fact>
	Public Sub MetadataFieldsChosenInTheirDialogHeadTheMetadataFileWhenFieldNamesAreAsked()
		Dim session = Host.OpenSession()
		For Each header In {True, False}
			Using h As New Host
				' The dialog is used directly, so the folder the command would set is set here
				' first.
				Globals.iFolder = session.FindFolder("Drafts")
				Dim m As New frmMetadata
				m.Show()
				m.lvSelected.Items.Add("Filename").SubItems.Add("FN")
				m.lvSelected.Items.Add("Practice Area").SubItems.Add("55")
				' OK without a delimiter asks for one and keeps the dialog open.
				m.cboDelimiter.Text = ""
				' With no delimiter the dialog is expected to stay open.
				m.cmdOK.PerformClick()
				Assert.True(m.Visible)
				m.cboDelimiter.Text = ";"
				m.chkHeaders.Checked = header
				m.cmdOK.PerformClick()
				h.OnExport = Sub(f)
					f.chkDocs.Checked = True
					f.chkMetadata.Checked = True
				End Sub
				h.Run("ObviVio.ExportFolderCmd", session, "Drafts")

				Dim lines = File.ReadAllLines(Path.Combine(h.ExportDir, "Metadata.txt"))
				' Every line but the last is a header line: one caption line when headers are on,
				' none when they are off.
				Assert.Equal(If(header, {"Filename;Practice Area"}, {}), lines.Take(lines.Length - 1))
				Assert.EndsWith("Drafts\Draft contract (4-1).docx;Corporate", lines.Last())
			End Using
		Next
	End Sub
End Class
