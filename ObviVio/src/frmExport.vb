' Exports documents, emails and email attachments from a WorkSite session to a directory tree on
' disk. It starts either from the object held in Globals.iFolder or from workspaces matched by the
' rows of a CSV file. The OK handler opens the optional report and metadata streams and walks
' subscription folders, shortcuts and workspaces. It hands each folder to ExportFolders, which
' recreates it as a directory and passes each document to ExportDoc for naming, copying, logging,
' metadata and timestamps. Globals.bolProcessing is the shared stop flag that every loop checks,
' and intdocs and intFailed gather the totals reported at the end. A folder whose listing fills
' the search row limit is exported in document-number ranges bounded by FindLastDocNum instead.
Option Compare Text
Option Strict Off
Option Explicit On
Friend Class frmExport
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' When True, OK exports the workspaces matched by the rows of strCSVFile instead of the
	''' selected object.
	''' </summary>
	Public bolCSV As Boolean
	Public strCSVFile As String
	''' <summary>
	''' Only its first character is used, through CChar, to split both the field map and each data
	''' row.
	''' </summary>
	Public strCSVDelimiter As String
	''' <summary>
	''' Field names split with the CSV delimiter. Only custom1 to custom12, custom29 and custom30
	''' are accepted by ExportCSV.
	''' </summary>
	Public strCSVFieldMap As String
	''' <summary>
	''' When True, ExportCSV reads and discards the first line of the file before treating lines as
	''' data.
	''' </summary>
	Public bolCSVHeader As Boolean
	
	''' <summary>
	''' Highest document number estimated by FindLastDocNum. It is reset to zero at the start of
	''' each run, so ExtraDocsExport probes once per run and then reuses the value.
	''' </summary>
	Private lMax As Integer
	''' <summary>
	''' Running count of exported items. It also supplies the number used in the optional file name
	''' prefix, and attachment export advances it through a ByRef parameter.
	''' </summary>
	Private intdocs As Integer
	''' <summary>
	''' Count of items that could not be exported, reported with intdocs when the run ends.
	''' </summary>
	Private intFailed As Short
	
	
	
	''' <summary>
	''' Hiding keeps this form instance, and the public CSV fields set on it, for a later Show.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		
		Me.Hide()
		
	End Sub
	
	Private Sub btnDir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDir.Click
		
		' The chosen folder only fills the text box; OK checks that the directory exists before
		' anything is opened.
		If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			
			txtExportDir.Text = FolderBrowserDialog1.SelectedPath
			
		End If
		
	End Sub
	
	''' <summary>
	''' Starts a run, or asks to stop the run in progress. The export calls DoEvents, so a second
	''' click arrives while Globals.bolProcessing is True and takes the Else branch; clearing the
	''' flag there makes every loop unwind.
	''' </summary>
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		
		Dim iFolderShortcut As Com.Interwoven.WorkSite.iManage.IManSubscriptionFolder
		Dim iFolder As Com.Interwoven.WorkSite.iManage.IManFolder
		Dim iSubfolder As Com.Interwoven.WorkSite.iManage.IManFolder
		Dim iSubFolderShortcut As Com.Interwoven.WorkSite.iManage.IManFolderShortcut
		Dim strStart As String
		
		If Globals.bolProcessing = False Then
			Globals.bolProcessing = True
			btnOK.Text = "Stop"
			btnCancel.Enabled = False
			' Counters start from zero each run. Clearing lMax makes the first range export of
			' this run probe the highest document number again.
			intdocs = 0
			intFailed = 0
			lMax = 0
			' With a missing directory no stream is opened and the code falls through to reset the
			' flag and buttons.
			If System.IO.Directory.Exists(txtExportDir.Text) = False Then
				MsgBox("Directory " & txtExportDir.Text & " does not exist")
				txtExportDir.Focus()
			Else
				' ExportLog.txt is recreated on each run. Metadata.txt is appended to, and its
				' header row is written only when the file is new and the user chose field names.
				If chkReport.CheckState = CheckState.Checked Then
					Globals.freport = System.IO.File.CreateText(txtExportDir.Text & "\ExportLog.txt")
				End If
				If chkMetadata.CheckState = CheckState.Checked Then
					If System.IO.File.Exists(txtExportDir.Text & "\Metadata.txt") = True Then
						Globals.fmetadata = System.IO.File.AppendText(txtExportDir.Text & "\Metadata.txt")
					Else
						Globals.fmetadata = System.IO.File.CreateText(txtExportDir.Text & "\Metadata.txt")
						' The header row is built from the same registry column list that
						' WriteMetadata uses, so the headings line up with the data columns.
						If CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Header", "N")) = "Y" Then WriteMetadataHeader()
					End If
				End If
				
				' The checkbox state is saved as "1" or "0" under the current user's settings key
				' on every run that reaches this point.
				If chkMetadata.Checked = True Then
					My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "MetadataChecked", "1")
				Else
					My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "MetadataChecked", "0")
				End If
				
				' At least one of documents, mail or attachments must be chosen. Streams opened
				' above are still closed further down.
				If chkDocs.CheckState = CheckState.Unchecked And chkMail.CheckState = CheckState.Unchecked And chkAttachments.CheckState = CheckState.Unchecked Then
					MsgBox("You must select one or more items to export")
					chkDocs.Focus()
				Else
					
					If bolCSV = True Then
						WriteReport("Export from CSV : " & strCSVFile)
						ExportCSV()
					Else
						WriteReport("Export from selected object")
						' A subscription folder is not exported itself. Each child is handled by
						' its type: shortcuts are resolved to their target folder, nested
						' subscription folders go through RecurseCategory, and workspaces are
						' exported directly, each under the export directory.
						If Globals.iFolder.ObjectType.ObjectType = Com.Interwoven.WorkSite.iManage.imObjectType.imTypeSubscriptionFolder Then
							strStart = ""
							iFolderShortcut = Globals.iFolder
							
							For Each iSubfolder In iFolderShortcut.SubFolders
								If Globals.bolProcessing = True Then
									
									Select Case iSubfolder.ObjectType.ObjectType
										Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeFolderShortcut
											iSubFolderShortcut = iSubfolder
											iFolder = iSubFolderShortcut.Resolve
											ExportFolders(iFolder, txtExportDir.Text, Trim(iFolder.Name))
										Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeSubscriptionFolder
											RecurseCategory(iSubfolder, txtExportDir.Text, iSubfolder.Name)
										Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeWorkspace
											iFolder = iSubfolder
											ExportFolders(iFolder, txtExportDir.Text, Trim(iFolder.Name))
										Case Else
											' Any other child type shows its numeric object type
											' in a message box and is skipped.
											MsgBox("iSF " & Str(iSubfolder.ObjectType.ObjectType))
									End Select
								Else
									' A cleared stop flag ends the walk over the remaining
									' children.
									Exit For
								End If
							Next iSubfolder
						Else
							
							' Any other selected object is exported as a single root folder named
							' after its trimmed name.
							ExportFolders(Globals.iFolder, txtExportDir.Text, Trim(Globals.iFolder.Name))
						End If
					End If
					' This point is reached both after a full run and after a stop, so the
					' completion message also appears when the user stopped the export early.
					Me.Hide()
					WriteReport("Export complete: " & Trim(Str(intdocs)) & " successful, " & Trim(Str(intFailed)) & " unsuccessful")
					MsgBox("Export complete:" & Str(intdocs) & " documents exported to " & txtExportDir.Text, , "Folder Export")
				End If
			End If
			' The streams are closed under the same checkbox tests that opened them. A missing
			' directory opens none, and on a first run there is none yet to close.
			If chkReport.CheckState = CheckState.Checked AndAlso Globals.freport IsNot Nothing Then
				Globals.freport.Close()
			End If
			If chkMetadata.CheckState = CheckState.Checked AndAlso Globals.fmetadata IsNot Nothing Then
				Globals.fmetadata.Close()
			End If
			Globals.bolProcessing = False
			btnOK.Text = "OK"
			btnCancel.Enabled = True
		Else
			' The Stop caption tells a live run apart from a click that arrives while processing
			' is in progress but the button has not yet been relabelled.
			If btnOK.Text = "Stop" Then
				If MsgBox("Are you sure you want to stop exporting ?", MsgBoxStyle.YesNo, "Stop Export ?") = MsgBoxResult.Yes Then
					Globals.bolProcessing = False
				End If
			End If
		End If
		' Releases the COM references held by this handler.
		iFolder = Nothing
		iFolderShortcut = Nothing
		iSubfolder = Nothing
	End Sub
	
	''' <summary>
	''' Each data row of strCSVFile becomes one workspace search. Column i of the row is paired with
	''' field name i of strCSVFieldMap, and every workspace matched in any session database is
	''' exported under its trimmed name.
	''' </summary>
	Private Sub ExportCSV()
		Dim sr As System.IO.StreamReader
		Dim strLine As String
		Dim strArray() As String
		
		Dim objSearchParameters As Com.Interwoven.WorkSite.iManage.IManProfileSearchParameters
		Dim objWorkspaceParameters As Com.Interwoven.WorkSite.iManage.IManWorkspaceSearchParameters
		Dim objIFolders As Com.Interwoven.WorkSite.iManage.IManFolders
		Dim objIFolder As Com.Interwoven.WorkSite.iManage.IManFolder
		Dim objDatabases As Com.Interwoven.WorkSite.iManage.ManStrings
		Dim objDB As Com.Interwoven.WorkSite.iManage.IManDatabase
		Dim i As Integer
		Dim strFieldMap() As String
		
		' For example, delimiter ";" and map "custom1;custom2" give two names, so the row
		' "A100;B7" searches custom1 = A100 and custom2 = B7.
		strFieldMap = strCSVFieldMap.Split(CChar(strCSVDelimiter))
		
		objSearchParameters = Globals.iSession.DMS.CreateProfileSearchParameters
		objWorkspaceParameters = Globals.iSession.DMS.CreateWorkspaceSearchParameters
		objDatabases = New Com.Interwoven.WorkSite.iManage.ManStrings
		
		Try
			
			' The search list holds every database of the session, so one row can match workspaces
			' in several databases.
			For Each objDB In Globals.iSession.Databases
				objDatabases.Add(objDB.Name)
			Next objDB
			
			sr = My.Computer.FileSystem.OpenTextFileReader(strCSVFile)
			
			' An empty file reads nothing and only closes the reader.
			If sr.EndOfStream = False Then
				If bolCSVHeader = True Then
					strLine = sr.ReadLine()
				End If
				Do Until sr.EndOfStream = True
					strLine = sr.ReadLine()
					strArray = strLine.Split(CChar(strCSVDelimiter))
					
					' A row must have exactly as many fields as the map. The first row that does
					' not stops the whole file, after rows before it have already been exported.
					If strFieldMap.GetUpperBound(0) = strArray.GetUpperBound(0) Then
						' Both parameter objects are reused across rows, so they are cleared
						' before each row adds its own values.
						objSearchParameters.Clear()
						objWorkspaceParameters.Clear()
						For i = strFieldMap.GetLowerBound(0) To strFieldMap.GetUpperBound(0)
							' Option Compare Text makes these string cases ignore case, so
							' "Custom1" also matches.
							Select Case strFieldMap(i)
								Case "custom1"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom1), strArray(i))
								Case "custom2"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom2), strArray(i))
								Case "custom3"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom3), strArray(i))
								Case "custom4"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom4), strArray(i))
								Case "custom5"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom5), strArray(i))
								Case "custom6"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom6), strArray(i))
								Case "custom7"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom7), strArray(i))
								Case "custom8"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom8), strArray(i))
								Case "custom9"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom9), strArray(i))
								Case "custom10"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom10), strArray(i))
								Case "custom11"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom11), strArray(i))
								Case "custom12"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom12), strArray(i))
								Case "custom29"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom29), strArray(i))
								Case "custom30"
									objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom30), strArray(i))
								Case Else
									' Exit Do leaves the row loop, not just the field loop, so an
									' unknown field name ends processing of the whole file.
									MessageBox.Show("ERROR in field mappings, illegal field name : " & strFieldMap(i))
									Exit Do
							End Select
						Next i
						
						' Only profile parameters carry the row's values; the workspace parameters
						' stay cleared.
						objIFolders = Globals.iSession.SearchWorkspaces(objDatabases, objSearchParameters, objWorkspaceParameters)
						If objIFolders.Count > 0 Then
							For Each objIFolder In objIFolders
								' The report line carries the whole input row so each exported
								' workspace can be traced to its CSV line.
								WriteReport("Exporting workspace found from CSV input " & strLine & " - Workspace : " & objIFolder.Name)
								
								ExportFolders(objIFolder, txtExportDir.Text, objIFolder.Name.Trim)
							Next objIFolder
						Else
							
							WriteReport("WARNING: No workspace found for " & strLine)
						End If
					Else
						
						MessageBox.Show("Number of fields in input file do not match with the definition " & strCSVFieldMap & " - " & strLine)
						WriteReport("Number of fields in input file do not match with the definition " & strCSVFieldMap & " - " & strLine)
						Exit Do
					End If
				Loop 
			End If
			sr.Close()
		Catch ex As Exception
			WriteReport(ex.Message)
			If sr IsNot Nothing Then sr.Close()
		End Try
		
		objIFolders = Nothing
		objIFolder = Nothing
		objDatabases = Nothing
		objSearchParameters = Nothing
		objWorkspaceParameters = Nothing
	End Sub
	
	
	''' <summary>
	''' Exports the subscription folder itself as strRootPath\name, then handles its children under
	''' strRootPath\CheckName(strExtraPath). Callers pass the folder's own name as strExtraPath, so
	''' the children land inside the directory created for iCat.
	''' </summary>
	Private Sub RecurseCategory(ByRef iCat As Com.Interwoven.WorkSite.iManage.IManSubscriptionFolder, ByRef strRootPath As String, ByRef strExtraPath As String)
		Dim iFolder As Com.Interwoven.WorkSite.iManage.IManFolder
		Dim iFolderShortcut As Com.Interwoven.WorkSite.iManage.IManFolderShortcut
		Dim newFolder As Com.Interwoven.WorkSite.iManage.IManFolder
		ExportFolders(iCat, strRootPath, Trim(iCat.Name))
		For Each iFolder In iCat.SubFolders
			Select Case iFolder.ObjectType.ObjectType
				Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeSubscriptionFolder
					' Nested subscription folders recurse one level deeper, so the directory tree
					' follows the nesting of the categories.
					RecurseCategory(iFolder, strRootPath & "\" & CheckName(strExtraPath), iFolder.Name)
				Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeFolderShortcut
					iFolderShortcut = iFolder
					newFolder = iFolderShortcut.Resolve
					' A shortcut whose target cannot be resolved returns Nothing and is skipped
					' without a report line.
					If newFolder Is Nothing = False Then
						ExportFolders(newFolder, strRootPath & "\" & CheckName(strExtraPath), Trim(newFolder.Name))
					End If
				Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeWorkspace
					newFolder = iFolder
					
					ExportFolders(newFolder, strRootPath & "\" & CheckName(strExtraPath), Trim(newFolder.Name))
				Case Else
					' Any other child type shows its numeric object type and is skipped.
					MsgBox("iSF " & Str(iFolder.ObjectType.ObjectType))
			End Select
		Next iFolder
		newFolder = Nothing
		iFolderShortcut = Nothing
		iFolder = Nothing
	End Sub
	
	''' <summary>
	''' Builds "Description (Number-Version).Extension", cleaned by CheckName, under strNewPath,
	''' with an optional count prefix. If the path is still over 250 characters, it falls back to
	''' the workspace's Extra directory. Callers accept the result only when it is under 256
	''' characters.
	''' </summary>
	Private Function GetExportFileName(ByRef count As Integer, ByRef strNewPath As String, ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder) As String
		Dim strNewFile As String
		Dim strPrefix As String
		Dim dir As String
		dir = ""
		' The prefix settings come from the machine-wide key. With DocCountFormat "0000" and count
		' 7, "00007" is cut to its right four characters, giving "0007". Count 12345 is longer
		' than the format, so it is used as "12345".
		If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\", "AddDocCountPrefix", "N") = "Y" Then
			strPrefix = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\", "DocCountFormat", "")
			If strPrefix = "" Then
				dir = Trim(Str(count))
			Else
				dir = strPrefix & count
				If Len(Trim(Str(count))) > Len(strPrefix) Then
					dir = Trim(Str(count))
				Else
					dir = Microsoft.VisualBasic.Right(dir, Len(strPrefix))
				End If
			End If
		End If
		If dir = "" Then
			strNewFile = strNewPath & "\" & CheckName(iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			
			' An over-long name drops the description and keeps only "(Number-Version).Extension".
			If Len(strNewFile) > 250 Then
				strNewFile = strNewPath & "\" & CheckName("(" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			End If
		Else
			strNewFile = strNewPath & "\" & dir & " " & CheckName(iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			
			' With a prefix the limit checked here is 254 instead of 250.
			If Len(strNewFile) > 254 Then
				strNewFile = strNewPath & "\" & dir & " " & CheckName("(" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			End If
		End If
		' A path still over 250 characters is moved to exportdir\workspace\Extra, creating both
		' directories when missing, and the name is rebuilt there with the same description
		' fallback.
		If Len(strNewFile) > 250 Then
			
			Dim strNewDirectory As String
			strNewDirectory = txtExportDir.Text & "\" & CheckName(iFldr.Workspace.Name)
			If System.IO.Directory.Exists(strNewDirectory) = False Then
				MkDir(strNewDirectory)
				WriteReport("Directory Created: " & strNewDirectory)
			End If
			strNewDirectory = txtExportDir.Text & "\" & CheckName(iFldr.Workspace.Name) & "\Extra"
			WriteReport("Long filename found, exporting " & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & " to " & strNewDirectory)
			If System.IO.Directory.Exists(strNewDirectory) = False Then
				System.IO.Directory.CreateDirectory(strNewDirectory)
				WriteReport("Directory Created: " & strNewDirectory)
			End If
			strNewFile = strNewDirectory & "\" & CheckName(iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			If Len(strNewFile) > 250 Then
				strNewFile = strNewDirectory & "\" & CheckName("(" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension)
			End If
		End If
		GetExportFileName = strNewFile
	End Function
	''' <summary>
	''' Builds "Description (Number-Version)_AttachmentName" with the same optional count prefix as
	''' GetExportFileName. The two parts are cleaned separately and the result is not moved to an
	''' Extra directory. objAttachment is late bound, so its FileName is read at run time.
	''' </summary>
	Private Function GetAttachmentExportFileName(ByRef count As Integer, ByRef strNewPath As String, ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef objAttachment As Object) As String
		Dim strNewFile As String
		Dim strPrefix As String
		Dim dir As String
		dir = ""
		If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\", "AddDocCountPrefix", "N") = "Y" Then
			strPrefix = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\", "DocCountFormat", "")
			If strPrefix = "" Then
				dir = Trim(Str(count))
			Else
				dir = strPrefix & count
				If Len(Trim(Str(count))) > Len(strPrefix) Then
					dir = Trim(Str(count))
				Else
					dir = Microsoft.VisualBasic.Right(dir, Len(strPrefix))
				End If
			End If
		End If
		If dir = "" Then
			strNewFile = strNewPath & "\" & CheckName(iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")") & "_" & CheckName(objAttachment.FileName)
			' Over 254 characters the description is dropped, leaving
			' "(Number-Version)_AttachmentName".
			If Len(strNewFile) > 254 Then
				strNewFile = strNewPath & "\" & CheckName("(" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")") & "_" & CheckName(objAttachment.FileName)
			End If
		Else
			strNewFile = strNewPath & "\" & dir & " " & CheckName(iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")") & "_" & CheckName(objAttachment.FileName)
			If Len(strNewFile) > 254 Then
				strNewFile = strNewPath & "\" & dir & " " & CheckName("(" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")") & "_" & CheckName(objAttachment.FileName)
			End If
		End If
		GetAttachmentExportFileName = strNewFile
	End Function
	
	
	''' <summary>
	''' Chooses among three email paths and one document path by the profile type "MIME" and the
	''' checkboxes. It copies the native file, writes the report, metadata and history, and finally
	''' stamps the file times when the file exists.
	''' </summary>
	Private Sub ExportDoc(ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef strNewPath As String, ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder)
		Dim strNewFile As String
		Dim datecreated As Date
		Dim dateaccessed As Date
		Dim datemodified As Date
		
		strNewFile = ""
		Try
			
			If iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileType)) = "MIME" Then
				' Mail only. The count is advanced before naming, so the prefix carries the new
				' count.
				If chkMail.CheckState = CheckState.Checked And chkAttachments.CheckState = CheckState.Unchecked Then
					intdocs = intdocs + 1
					strNewFile = GetExportFileName(intdocs, strNewPath, iDoc, iFldr)
					' A path of 256 characters or more is not attempted.
					If Len(strNewFile) < 256 Then
						iDoc.GetCopy(strNewFile, Com.Interwoven.WorkSite.iManage.imGetCopyOptions.imNativeFormat)
						WriteReport("Doc exported: " & iDoc.Database.Name & "-" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & " " & iDoc.Description & " - " & strNewFile)
						WriteMetadata(iDoc, iFldr, strNewFile)
						' The history entry records the export on the document itself, with the
						' target path as its comment.
						iDoc.HistoryList.Add((Com.Interwoven.WorkSite.iManage.imHistEvent.imHistoryExport), , , "ZalviLio", strNewFile)
						lblProgress.Text = strNewFile
					Else
						' A rejected email is taken back off the count and counted as failed. The
						' message box pauses the run until it is dismissed.
						intdocs = intdocs - 1
						intFailed = intFailed + 1
						WriteReport("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long - " & strNewFile)
						MsgBox("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long", , "Export Error")
					End If
				ElseIf chkMail.CheckState = CheckState.Checked And chkAttachments.CheckState = CheckState.Checked Then
					' Mail with attachments. The saved message file is then opened through
					' Outlook, and each attachment advances intdocs, so attachments get their own
					' prefix numbers after the message.
					intdocs = intdocs + 1
					strNewFile = GetExportFileName(intdocs, strNewPath, iDoc, iFldr)
					If Len(strNewFile) < 256 Then
						iDoc.GetCopy(strNewFile, Com.Interwoven.WorkSite.iManage.imGetCopyOptions.imNativeFormat)
						WriteReport("Email exported: " & iDoc.Database.Name & "-" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & " " & iDoc.Description & " - " & strNewFile)
						WriteMetadata(iDoc, iFldr, strNewFile)
						iDoc.HistoryList.Add((Com.Interwoven.WorkSite.iManage.imHistEvent.imHistoryExport), , , "ZalviLio", strNewFile)
						ExportAttachments(iDoc, strNewFile, intdocs, strNewPath, iFldr)
						lblProgress.Text = strNewFile
					Else
						intdocs = intdocs - 1
						intFailed = intFailed + 1
						WriteReport("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long - " & strNewFile)
						MsgBox("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long", , "Export Error")
					End If
				ElseIf chkMail.CheckState = CheckState.Unchecked And chkAttachments.CheckState = CheckState.Checked Then
					' Attachments only: the message is still fetched to disk so Outlook can open
					' it, then deleted and taken off the count. Because the file is gone, the
					' timestamp step below passes it by.
					intdocs = intdocs + 1
					' Unlike the other paths there is no length check here, and no report or
					' metadata line for the message itself.
					strNewFile = GetExportFileName(intdocs, strNewPath, iDoc, iFldr)
					iDoc.GetCopy(strNewFile, Com.Interwoven.WorkSite.iManage.imGetCopyOptions.imNativeFormat)
					ExportAttachments(iDoc, strNewFile, intdocs, strNewPath, iFldr)
					lblProgress.Text = strNewFile
					Kill(strNewFile)
					intdocs = intdocs - 1
				End If
			Else
				' Non-email documents are exported only when Documents is checked. Otherwise
				' strNewFile stays empty and the timestamp step finds no file.
				If chkDocs.CheckState = CheckState.Checked Then
					' Here the name uses the count before this document is added, and the count
					' advances only after a successful copy.
					strNewFile = GetExportFileName(intdocs, strNewPath, iDoc, iFldr)
					If Len(strNewFile) < 256 Then
						iDoc.GetCopy(strNewFile, Com.Interwoven.WorkSite.iManage.imGetCopyOptions.imNativeFormat)
						WriteReport("Doc exported: " & iDoc.Database.Name & "-" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & " " & iDoc.Description & " - " & strNewFile)
						WriteMetadata(iDoc, iFldr, strNewFile)
						iDoc.HistoryList.Add((Com.Interwoven.WorkSite.iManage.imHistEvent.imHistoryExport), , , "ZalviLio", strNewFile)
						lblProgress.Text = strNewFile
						intdocs = intdocs + 1
					Else
						intFailed = intFailed + 1
						WriteReport("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long - " & strNewFile)
						MsgBox("Document: " & iDoc.Description & " (" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long", , "Export Error")
					End If
				End If
			End If
			
			' Emails take all three file times from custom22 when it parses as a date. Otherwise
			' the creation time comes from the create date, and the access and write times come
			' from the edit date joined with the edit time.
			If iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileType)) = "MIME" Then
				If System.IO.File.Exists(strNewFile) = True Then
					
					If IsDate(iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom22))) Then
						
						dateaccessed = iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCustom22))
						
						UpdateFileTimeStamps(strNewFile, dateaccessed, dateaccessed, dateaccessed)
						
					Else
						
						datecreated = iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCreateDate))
						' The date and time strings are joined with a space and converted to a
						' Date implicitly under Option Strict Off.
						datemodified = iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileEditDate)) & " " & iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileEditTime))
						
						UpdateFileTimeStamps(strNewFile, datecreated, datemodified, datemodified)
					End If
				End If
			Else
				
				If System.IO.File.Exists(strNewFile) = True Then
					datecreated = iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCreateDate))
					datemodified = iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileEditDate)) & " " & iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileEditTime))
					
					UpdateFileTimeStamps(strNewFile, datecreated, datemodified, datemodified)
				End If
			End If
		Catch ex As Exception
			' A copy that fails, such as to a bad path, is reported and counted as unsuccessful, and
			' an email, counted before its copy, is taken off the exported count.
			WriteReport("ERROR: " & iDoc.Database.Name & "-" & iDoc.Number.ToString & "-" & iDoc.Version.ToString & " " & iDoc.Description & " - " & ex.Message)
			' If the file exists, the error came after the copy, for example in metadata or
			' timestamps, and the item still counts as exported.
			If System.IO.File.Exists(strNewFile) = False Then
				intFailed = intFailed + 1
				If iDoc.GetAttributeValueByID((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileType)) = "MIME" Then intdocs = intdocs - 1
			End If
		End Try
	End Sub
	''' <summary>
	''' Sets the three times through FileInfo, interpreting the given Date values as local time.
	''' </summary>
	Private Sub UpdateFileTimeStamps(ByVal strFile As String, ByVal datecreated As Date, ByVal dateaccessed As Date, ByVal datemodified As Date)
		Dim fi As New System.IO.FileInfo(strFile)
		fi.CreationTime = datecreated
		fi.LastAccessTime = dateaccessed
		fi.LastWriteTime = datemodified
		fi = Nothing
	End Sub
	''' <summary>
	''' Starts Outlook through late-bound COM. Any failure, including Outlook being unavailable, is
	''' swallowed, so the attachments are skipped while the message file stays exported.
	''' </summary>
	Private Sub ExportAttachments(ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef strDocName As String, ByRef intdocs As Integer, ByRef strNewPath As String, ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder)
		Dim objApp As Object
		Try
			objApp = CreateObject("Outlook.Application")
			If objApp Is Nothing = False Then
				
				ExportAttachmentsRecursive(iDoc, objApp, strDocName, intdocs, strNewPath, iFldr)
				
			End If
		Catch ex As Exception
		End Try
		objApp = Nothing
	End Sub
	Private Sub ExportAttachmentsRecursive(ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef objApp As Object, ByRef strDocName As String, ByRef intdocs As Integer, ByRef strNewPath As String, ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder)
		Dim objNewItem As Object
		Dim i As Short
		Dim j As Short
		Dim strFileName As String
		Try
			' Opens the saved message file as an Outlook item so that its attachments can be
			' enumerated.
			objNewItem = objApp.CreateItemFromTemplate(strDocName, objApp.Session.GetDefaultFolder(16))
			If objNewItem Is Nothing = False Then
				
				' The attachment collection is indexed from 1. Each attachment first takes the
				' next count, which is given back if its path is too long.
				For i = 1 To objNewItem.Attachments.count
					intdocs = intdocs + 1
					
					strFileName = GetAttachmentExportFileName(intdocs, strNewPath, iDoc, objNewItem.Attachments.Item(i))
					If Len(strFileName) < 253 Then
						j = 1
						' A taken name is replaced by the message path without its last four
						' characters, plus _j_ and the attachment name. For example, "C:\Out\Memo
						' (12-1).msg" with "a.pdf" becomes "C:\Out\Memo (12-1)_1_a.pdf", then _2_,
						' and so on.
						Do While System.IO.File.Exists(strFileName)
							strFileName = Mid(strDocName, 1, Len(strDocName) - 4) & "_" & CStr(j) & "_" & CheckName(objNewItem.Attachments.Item(i).FileName)
							j = j + 1
						Loop 
						
						objNewItem.Attachments.Item(i).SaveAsFile(strFileName)
						WriteReport("Attachment exported: " & iDoc.Database.Name & "-" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & " " & iDoc.Description & " - " & strFileName)
						
						WriteMetadata(iDoc, iFldr, strFileName)
						iDoc.HistoryList.Add((Com.Interwoven.WorkSite.iManage.imHistEvent.imHistoryExport), , , "ZalviLio", "Attachment exported " & strFileName)
						' An attached message is opened in turn, so attachments of nested emails
						' are exported too, sharing the same counter and naming.
						If UCase(Microsoft.VisualBasic.Right(strFileName, 4)) = ".MSG" Then
							ExportAttachmentsRecursive(iDoc, objApp, strFileName, intdocs, strNewPath, iFldr)
						End If
					Else
						intdocs = intdocs - 1
						intFailed = intFailed + 1
						WriteReport("Attachment for email: " & iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long - " & strFileName)
						MsgBox("Attachment for email: " & iDoc.Description & " (" & Trim(Str(iDoc.Number)) & "-" & Trim(Str(iDoc.Version)) & ")." & iDoc.Extension & vbCrLf & "Cannot be exported as the export path would be too long", , "Export Error")
					End If
				Next i
			End If
		Catch ex As Exception
		End Try
		objNewItem = Nothing
	End Sub
	''' <summary>
	''' Every line always goes to the application log through Globals.WriteLog. The timestamped
	''' export report line is added only when Create Report is checked.
	''' </summary>
	Private Sub WriteReport(ByRef strString As String)
		
		If chkReport.CheckState = CheckState.Checked Then
			Globals.freport.WriteLine(Now.ToString & " " & strString)
		End If
		Globals.WriteLog(Globals.flog, Globals.bolLog, strString)
	End Sub
	
	''' <summary>
	''' Writes one delimited line per exported file. The columns come from the comma-separated codes
	''' in the Metadata setting: FN is the file path, WN the workspace name, SR the server name, and
	''' a numeric code is read as a profile attribute ID. Any error is swallowed and the line is not
	''' written.
	''' </summary>
	Private Sub WriteMetadata(ByRef iDoc As Com.Interwoven.WorkSite.iManage.IManDocument, ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder, ByRef strFilename As String)
		Dim i As Short
		Dim strDelimiter As String
		Dim strHeader As String
		Dim arr() As String
		Dim strItem As String
		Dim strQuote As String
		Dim strMetadata As String
		
		strMetadata = ""
		Try
			If chkMetadata.Checked = True Then
				strDelimiter = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Delimiter", ",")
				' The word "Tab" stands for a tab character; any other value is used as the
				' delimiter text itself.
				If strDelimiter = "Tab" Then
					strDelimiter = vbTab
				End If
				strHeader = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Metadata", "")
				If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Quotes", "N") = "Y" Then
					strQuote = """"
				Else
					strQuote = ""
				End If
				' For example, codes "FN,WN" with a tab delimiter give "path<TAB>workspace name".
				' Codes that are neither known names nor numeric add no column.
				arr = Split(strHeader, ",")
				For i = LBound(arr) To UBound(arr)
					Select Case arr(i)
						Case "FN"
							' The delimiter is added only once the line already holds text.
							If strMetadata = "" Then
								strMetadata = strQuote & strFilename & strQuote
							Else
								strMetadata = strMetadata & strDelimiter & strQuote & strFilename & strQuote
							End If
						Case "WN"
							If strMetadata = "" Then
								strMetadata = strQuote & iFldr.Workspace.Name & strQuote
							Else
								strMetadata = strMetadata & strDelimiter & strQuote & iFldr.Workspace.Name & strQuote
							End If
						Case "SR"
							If strMetadata = "" Then
								strMetadata = strQuote & iFldr.Database.Session.ServerName & strQuote
							Else
								strMetadata = strMetadata & strDelimiter & strQuote & iFldr.Database.Session.ServerName & strQuote
							End If
						Case Else
							If IsNumeric(arr(i)) Then
								strItem = iDoc.GetAttributeValueByID((CShort(arr(i))))
								If strMetadata = "" Then
									strMetadata = strQuote & strItem & strQuote
								Else
									strMetadata = strMetadata & strDelimiter & strQuote & strItem & strQuote
								End If
							End If
					End Select
				Next i
				Globals.fmetadata.WriteLine(strMetadata)
			End If
			
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Writes the header row for a new metadata file, turning each code of the Metadata setting
	''' into a caption through Globals.GetCaptionName. It uses the same delimiter and quoting
	''' settings as WriteMetadata.
	''' </summary>
	Private Sub WriteMetadataHeader()
		Dim i As Short
		Dim strDelimiter As String
		Dim strHeader As String
		Dim arr() As String
		Dim strQuote As String
		Dim strMetadata As String
		
		strMetadata = ""
		
		Try
			If chkMetadata.CheckState = CheckState.Checked Then
				
				strDelimiter = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Delimiter", ",")
				If strDelimiter = "Tab" Then
					strDelimiter = vbTab
				End If
				strHeader = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Metadata", "")
				If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Quotes", "N") = "Y" Then
					strQuote = """"
				Else
					strQuote = ""
				End If
				
				arr = Split(strHeader, ",")
				' Unlike WriteMetadata, every code gets a heading here, whether or not it is a
				' known name or number.
				For i = LBound(arr) To UBound(arr)
					If strMetadata = "" Then
						strMetadata = strQuote & Globals.GetCaptionName(arr(i)) & strQuote
					Else
						strMetadata = strMetadata & strDelimiter & strQuote & Globals.GetCaptionName(arr(i)) & strQuote
					End If
				Next i
				
			End If
		Catch ex As Exception
		End Try
		
		' The write sits outside the Try and the checkbox test, so a line is written even when
		' building it failed part way.
		Globals.fmetadata.WriteLine(strMetadata)
	End Sub
	
	''' <summary>
	''' Exports a folder whose listing hit the row limit. It searches the folder's container ID in
	''' document-number ranges of Globals.intMax from 1 until a range passes lMax. With intMax 9999
	''' and lMax 25000 the ranges are 1-9999, 10000-19998 and 19999-29997, and the loop then ends.
	''' </summary>
	Private Sub ExtraDocsExport(ByRef objFolder As Com.Interwoven.WorkSite.iManage.IManFolder, ByRef strNewPath As String)
		
		Dim objDocs As Com.Interwoven.WorkSite.iManage.IManDocuments
		Dim objDocument As Com.Interwoven.WorkSite.iManage.IManDocument
		Dim objShortcut As Com.Interwoven.WorkSite.iManage.IManContentShortcut
		Dim intStartDocNum As Integer
		Dim intEndDocNum As Integer
		Dim intRangeSize As Integer
		
		Dim strSearchDatabases As Com.Interwoven.WorkSite.iManage.ManStrings
		Dim objSearchParameters As Com.Interwoven.WorkSite.iManage.IManProfileSearchParameters
		
		intStartDocNum = 1
		
		' A zero limit is replaced in the global itself, so later code also sees 9999.
		If Globals.intMax = 0 Then Globals.intMax = 9999
		
		intRangeSize = Globals.intMax
		
		lblExtra.Text = "Folder exceeds " & Globals.intMax.ToString & " docs, exporting all docs"
		WriteReport("Folder exceeds " & Globals.intMax.ToString & " docs, exporting all docs from " & objFolder.Name)
		
		If lMax = 0 Then
			lMax = FindLastDocNum(objFolder.Database)
		End If
		
		strSearchDatabases = New Com.Interwoven.WorkSite.iManage.ManStrings
		strSearchDatabases.Add(objFolder.Database.Name)
		objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters
		
		Do
			' The stop flag is checked before each range and again before each document.
			If Globals.bolProcessing = False Then
				Exit Do
			End If
			
			intEndDocNum = intStartDocNum + intRangeSize - 1
			
			objSearchParameters.Clear()
			' A new parameter object is created for each range after the old one is cleared.
			objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters()
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileContainerID), objFolder.ObjectID)
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileDocNum), CStr(intStartDocNum) & "-" & CStr(intEndDocNum))
			lblExtra.Text = "Checking range " & CStr(intStartDocNum) & "-" & CStr(intEndDocNum)
			WriteReport("Checking range " & CStr(intStartDocNum) & "-" & CStr(intEndDocNum))
			' DoEvents keeps the form responsive, so the Stop click can be handled between
			' searches.
			System.Windows.Forms.Application.DoEvents()
			
			objDocs = objFolder.Database.SearchDocuments(objSearchParameters, False)
			
			If objDocs.Count > 0 Then
				For Each objDocument In objDocs
					Try
						If Globals.bolProcessing = True Then
							Select Case objDocument.ObjectType.ObjectType
								Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeDocument
									ExportDoc(objDocument, strNewPath, objFolder)
								Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeContentShortcut
									objShortcut = objDocument
									' Content shortcuts are resolved to their document and
									' exported with this folder's path.
									ExportDoc(objShortcut.Resolve(), strNewPath, objFolder)
								Case Else
									WriteReport("Unrecognised iManage object type: " & objDocument.ObjectType.ObjectType)
									' Unknown content types are reported, counted as failed and
									' shown by number.
									intFailed = intFailed + 1
									MsgBox(objDocument.ObjectType.ObjectType)
							End Select
							Me.Refresh()
							System.Windows.Forms.Application.DoEvents()
						Else
							Exit For
						End If
					Catch ex As Exception
					End Try
				Next objDocument
			End If
			intStartDocNum = intEndDocNum + 1
			System.Windows.Forms.Application.DoEvents()
		Loop Until intEndDocNum > lMax
		lblExtra.Text = ""
		
		objShortcut = Nothing
		objDocs = Nothing
		objDocument = Nothing
		objSearchParameters = Nothing
		strSearchDatabases = Nothing
	End Sub
	
	''' <summary>
	''' Scans forward from 1 in blocks of Globals.intMax until one holds documents of the folder,
	''' and returns the lowest number found, or 0.
	''' </summary>
	Private Function FindStartDocNum(ByRef objFolder As Com.Interwoven.WorkSite.iManage.IManFolder) As Integer
		Dim intStartDocNum As Integer
		Dim intEndDocNum As Integer
		Dim intRangeSize As Integer
		Dim objDocs As Com.Interwoven.WorkSite.iManage.IManDocuments
		Dim objDoc As Com.Interwoven.WorkSite.iManage.IManDocument
		Dim objSort As clsDocNumSort
		
		Dim strSearchDatabases As Com.Interwoven.WorkSite.iManage.ManStrings
		Dim objSearchParameters As Com.Interwoven.WorkSite.iManage.IManProfileSearchParameters
		
		intStartDocNum = 1
		intRangeSize = Globals.intMax
		
		' Each call probes the highest number again and stores it in lMax.
		lMax = FindLastDocNum(objFolder.Database)
		
		strSearchDatabases = New Com.Interwoven.WorkSite.iManage.ManStrings
		strSearchDatabases.Add(objFolder.Database.Name)
		
		objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters
		Do 
			' Ranges run 1 to intMax, then intMax+1 to 2*intMax, and so on. The loop ends at the
			' first range that holds documents of the folder, or once a range passes lMax.
			intEndDocNum = intStartDocNum + intRangeSize - 1
			objSearchParameters.Clear()
			objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters()
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileContainerID), objFolder.ObjectID)
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileDocNum), CStr(intStartDocNum) & "-" & CStr(intEndDocNum))
			
			objDocs = objFolder.Database.SearchDocuments(objSearchParameters, True)
			
			intStartDocNum = intEndDocNum + 1
			System.Windows.Forms.Application.DoEvents()
		Loop Until objDocs.Count > 0 Or intEndDocNum > lMax
		
		If objDocs.Count > 0 Then
			objSort = New clsDocNumSort
			objDocs.Sort(objSort)
			' The item at index 1 after sorting with clsDocNumSort supplies the returned number.
			objDoc = objDocs.ItemByIndex(1)
			FindStartDocNum = objDoc.Number
		Else
			FindStartDocNum = 0
		End If
		
		objSort = Nothing
		objDocs = Nothing
		objDoc = Nothing
		objSearchParameters = Nothing
		strSearchDatabases = Nothing
	End Function
	
	
	''' <summary>
	''' Scans backward from lMax in fixed blocks of 10000 until a block holds documents of the
	''' folder, and returns the number of the last item after sorting, or 0. With lMax 25000 the
	''' blocks are 15001-25000, 5001-15000 and -4999-5000, and the scan then stops because the start
	''' is below 1.
	''' </summary>
	Private Function FindEndDocNum(ByRef objFolder As Com.Interwoven.WorkSite.iManage.IManFolder) As Integer
		Dim objDocs As Com.Interwoven.WorkSite.iManage.IManDocuments
		Dim objDoc As Com.Interwoven.WorkSite.iManage.IManDocument
		Dim objSort As clsDocNumSort
		Dim intStartDocNum As Integer
		Dim intEndDocNum As Integer
		Dim intFixedRangeSize As Integer
		Dim strSearchDatabases As Com.Interwoven.WorkSite.iManage.ManStrings
		Dim objSearchParameters As Com.Interwoven.WorkSite.iManage.IManProfileSearchParameters
		
		intFixedRangeSize = 10000
		lMax = FindLastDocNum(objFolder.Database)
		intEndDocNum = lMax
		strSearchDatabases = New Com.Interwoven.WorkSite.iManage.ManStrings
		strSearchDatabases.Add(objFolder.Database.Name)
		
		objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters
		Do 
			intStartDocNum = intEndDocNum - intFixedRangeSize + 1
			objSearchParameters.Clear()
			objSearchParameters = objFolder.Database.Session.DMS.CreateProfileSearchParameters()
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileContainerID), objFolder.ObjectID)
			objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileDocNum), CStr(intStartDocNum) & "-" & CStr(intEndDocNum))
			
			objDocs = objFolder.Database.SearchDocuments(objSearchParameters, True)
			
			intEndDocNum = intStartDocNum - 1
			System.Windows.Forms.Application.DoEvents()
		Loop Until objDocs.Count > 0 Or intStartDocNum < 1
		
		If objDocs.Count > 0 Then
			objSort = New clsDocNumSort
			objDocs.Sort(objSort)
			objDoc = objDocs.ItemByIndex(objDocs.Count)
			FindEndDocNum = objDoc.Number
		Else
			FindEndDocNum = 0
		End If
		objSort = Nothing
		objDocs = Nothing
		objDoc = Nothing
		objSearchParameters = Nothing
		strSearchDatabases = Nothing
	End Function
	''' <summary>
	''' Returns the number of the last item after sorting the documents created on the most recent
	''' day that has any. If an exception is raised it returns 0, and either way the search row
	''' limit is set back to Globals.intMax.
	''' </summary>
	Private Function FindLastDocNum(ByRef objDatabase As Com.Interwoven.WorkSite.iManage.IManDatabase) As Integer
		Dim strExtractDate As String
		Dim objDocs As Com.Interwoven.WorkSite.iManage.IManDocuments
		Dim objDoc As Com.Interwoven.WorkSite.iManage.IManDocument
		Dim objSort As clsDocNumSort
		Dim objSearchParameters As Com.Interwoven.WorkSite.iManage.IManProfileSearchParameters
		Try
			
			objSearchParameters = objDatabase.Session.DMS.CreateProfileSearchParameters
			' The highest document number is estimated by walking back one day at a time from
			' today until some day has created documents. The largest number among that day's
			' documents is taken. Dates are written in the machine's short date format, the one
			' that CDate and the search read.
			strExtractDate = Now.ToString("d")
			Do 
				WriteReport("Searching date : " & strExtractDate)
				' The row limit is raised while probing dates and set back to Globals.intMax
				' afterwards. The content-count test in ExportFolders compares against that same
				' value.
				objDatabase.Session.MaxRowsForSearch = 9999
				objSearchParameters.Clear()
				objSearchParameters = objDatabase.Session.DMS.CreateProfileSearchParameters()
				objSearchParameters.Add((Com.Interwoven.WorkSite.iManage.imProfileAttributeID.imProfileCreateDate), strExtractDate)
				objDocs = objDatabase.SearchDocuments(objSearchParameters, True)
				System.Windows.Forms.Application.DoEvents()
				' Each pass moves the probed date back one day.
				strExtractDate = DateAdd(DateInterval.Day, -1, CDate(strExtractDate)).ToString("d")
			Loop While objDocs.Count <= 0
			' A single result needs no sort and is read directly.
			If objDocs.Count > 1 Then
				objSort = New clsDocNumSort
				objDocs.Sort(objSort)
				objDoc = objDocs.ItemByIndex(objDocs.Count)
				FindLastDocNum = objDoc.Number
			ElseIf objDocs.Count = 1 Then
				objDoc = objDocs.ItemByIndex(1)
				FindLastDocNum = objDoc.Number
			Else
				FindLastDocNum = 0
			End If
			
			WriteReport("Highest document number found : " & FindLastDocNum)
			
			objDatabase.Session.MaxRowsForSearch = Globals.intMax
		Catch ex As Exception
			WriteReport("ERROR: " & ex.Message)
			objDatabase.Session.MaxRowsForSearch = Globals.intMax
		End Try
		objSort = Nothing
		objDocs = Nothing
		objDoc = Nothing
		objSearchParameters = Nothing
	End Function
	
	''' <summary>
	''' Recreates iFldr as the directory strPath\name and exports its contents and its
	''' document-folder and tab subfolders. A path over 240 characters is moved to
	''' exportdir\workspace\Extra. Nothing is done once the stop flag is cleared.
	''' </summary>
	Private Sub ExportFolders(ByRef iFldr As Com.Interwoven.WorkSite.iManage.IManFolder, ByRef strPath As String, ByRef strNewdir As String)
		If Globals.bolProcessing = False Then
			Exit Sub
		End If
		
		Dim iDoc As Com.Interwoven.WorkSite.iManage.IManDocument
		Dim iContent As Com.Interwoven.WorkSite.iManage.IManContent
		Dim iShortcut As Com.Interwoven.WorkSite.iManage.IManContentShortcut
		Dim iSubFolder As Com.Interwoven.WorkSite.iManage.IManFolder
		Dim strWorkspaceName As String
		Dim bolValid As Boolean
		Dim strFolderPath As String
		Dim strFullPath As String
		Dim bolExportFolder As Boolean
        
		' A folder whose workspace cannot be read uses its own name for any Extra directory.
		Try
			strWorkspaceName = CheckName(iFldr.Workspace.Name)
		Catch ex As Exception
			strWorkspaceName = CheckName(iFldr.Name)
		End Try
		' With Skip Empty Folders checked, a folder with no contents and no subfolders gets no
		' directory at all.
		If chkSkipEmptyFolders.CheckState = CheckState.Checked Then
			If iFldr.Contents.Count = 0 And iFldr.SubFolders.Count = 0 Then
				bolExportFolder = False
			Else
				bolExportFolder = True
			End If
		Else
			bolExportFolder = True
		End If
		If bolExportFolder = True Then
			' strNewdir is ByRef, so the cleaned name is stored back into it.
			strNewdir = CheckName(strNewdir)
			strFullPath = strPath & "\" & strNewdir
			strFolderPath = strFullPath
			' A path over 240 characters is replaced by exportdir\workspace\Extra. For example,
			' "D:\Exp\" and workspace "Client A" give "D:\Exp\Client A\Extra". The trailing
			' backslash test avoids doubling the separator.
			If Len(strFullPath) > 240 Then
				WriteReport("Long folder name detected : " & strFullPath)
				If txtExportDir.Text.EndsWith("\") = True Then
					WriteReport("Exporting docs to : " & txtExportDir.Text & strWorkspaceName & "\Extra")
				Else
					WriteReport("Exporting docs to : " & txtExportDir.Text & "\" & strWorkspaceName & "\Extra")
				End If
				Try
					bolValid = True
					If txtExportDir.Text.EndsWith("\") = True Then
						strFullPath = txtExportDir.Text & strWorkspaceName
					Else
						strFullPath = txtExportDir.Text & "\" & strWorkspaceName
					End If
					If System.IO.Directory.Exists(strFullPath) = False Then
						MkDir(strFullPath)
						WriteReport("Directory Created: " & strFullPath)
					End If
					If txtExportDir.Text.EndsWith("\") = True Then
						strFullPath = txtExportDir.Text & strWorkspaceName & "\Extra"
					Else
						strFullPath = txtExportDir.Text & "\" & strWorkspaceName & "\Extra"
					End If
					If System.IO.Directory.Exists(strFullPath) = False Then
						MkDir(strFullPath)
						WriteReport("Directory Created: " & strFullPath)
					End If
				Catch ex As Exception
					WriteReport("ERROR: " & ex.Message)
				End Try
			Else
				
				bolValid = False
			End If
			' The limit also applies to the Extra path. If even that is too long, the folder and
			' all its subfolders are left out, with a report line and a message.
			If Len(strFullPath) < 241 Then
				If (System.IO.Directory.Exists(strFullPath) = False) Then
					MkDir(strFullPath)
					WriteReport("Directory Created: " & strFullPath)
				End If
				
				' Contents are refreshed before they are counted, so the count reflects the
				' server's current listing.
				iFldr.Contents.Refresh()
				
				' A content count exactly equal to Globals.intMax is treated as a listing cut off
				' at the search row limit. The folder is then exported by document-number ranges
				' instead of from Contents, except in a trial, whose cap of 10 stays.
				If iFldr.Contents.Count = Globals.intMax And Globals.bolTrial = False Then
					ExtraDocsExport(iFldr, strFullPath)
				Else
					
					' Each content item is exported in turn. Errors on one item are swallowed so
					' the folder continues.
					For Each iContent In iFldr.Contents
						Try
							If Globals.bolProcessing = True Then
								Select Case iContent.ObjectType.ObjectType
									Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeDocument
										iDoc = iContent
										ExportDoc(iDoc, strFullPath, iFldr)
									Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeContentShortcut
										iShortcut = iContent
										iDoc = iShortcut.Resolve()
										ExportDoc(iDoc, strFullPath, iFldr)
									Case Else
										WriteReport("Unrecognised iManage object type: " & iContent.ObjectType.ObjectType)
										intFailed = intFailed + 1
										MsgBox(iContent.ObjectType.ObjectType)
								End Select
							Else
								Exit For
							End If
						Catch ex As Exception
						End Try
						Me.Refresh()
						System.Windows.Forms.Application.DoEvents()
						iDoc = Nothing
					Next iContent
				End If
				
				Try
					' Errors while listing the subfolders are swallowed, leaving the folder's own
					' export in place.
					For Each iSubFolder In iFldr.SubFolders
						If Globals.bolProcessing = True Then
							Select Case iSubFolder.ObjectType.ObjectType
								Case Com.Interwoven.WorkSite.iManage.imObjectType.imTypeDocumentFolder, Com.Interwoven.WorkSite.iManage.imObjectType.imTypeTab
									' Subfolders are built under strFolderPath, the unredirected
									' path, so children of a redirected folder are longer still
									' and land in the same Extra directory. Only document folders
									' and tabs are descended into; other subfolder types are
									' passed over without a report line.
									Try
										ExportFolders(iSubFolder, strFolderPath, Trim(iSubFolder.Name))
									Catch ex As Exception
										WriteReport("ERROR: " & ex.Message)
										intFailed = intFailed + 1
									End Try
							End Select
						Else
							Exit For
						End If
					Next iSubFolder
				Catch ex As Exception
				End Try
			Else
				
				WriteReport("Path: " & strFullPath & " is too long to be created")
				MsgBox("Path: " & strFullPath & " is too long to be created" & vbCrLf & "This folder and any sub folders will be excluded from the export.", MsgBoxStyle.OkOnly, "Export Error")
			End If
		End If
    End Sub
	
	''' <summary>
	''' Replaces each of \ / * ? &lt; &gt; " : | and tab with a space, trims the result, then
	''' removes trailing dots. For example, "Q1: Plan/Budget..." becomes "Q1  Plan Budget", and an
	''' empty string stays empty.
	''' </summary>
	Private Function CheckName(ByRef s As String) As String
		Dim strChar As String
		Dim strName As String
		Dim i As Short
		strName = ""
		For i = 1 To Len(s)
			strChar = Mid(s, i, 1)
			If strChar = "\" OrElse strChar = "/" OrElse strChar = "*" OrElse strChar = "?" OrElse strChar = "<" OrElse strChar = ">" OrElse strChar = """" OrElse strChar = ":" OrElse strChar = "|" OrElse strChar = vbTab Then
				strName = strName & " "
			Else
				strName = strName & Mid(s, i, 1)
			End If
		Next i
		
		strName = Trim(strName)
		' Trailing dots are removed because Windows does not keep them at the end of file and
		' directory names.
		Do While Microsoft.VisualBasic.Right(strName, 1) = "."
			strName = Mid(strName, 1, Len(strName) - 1)
		Loop 
		CheckName = strName
	End Function
	
	''' <summary>
	''' The metadata settings button is usable only while metadata export is checked.
	''' </summary>
	Private Sub chkMetadata_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMetadata.CheckStateChanged
		If chkMetadata.CheckState = CheckState.Checked Then
			cmdMetadata.Enabled = True
		Else
			cmdMetadata.Enabled = False
		End If
	End Sub
	
	Private Sub cmdMetadata_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMetadata.Click
		Dim frmTemp As frmMetadata
		
		frmTemp = New frmMetadata
		' The settings dialog is modal, so OK cannot start a run while it is open.
		frmTemp.ShowDialog()
	End Sub
End Class
