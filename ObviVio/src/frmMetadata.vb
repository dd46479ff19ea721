' Lets the user pick which fields are saved and how they are delimited, quoted and headed, and
' keeps those choices in the current user's registry. On load the form sets up two list views,
' fills the available list, then restores the saved selection, so SetControls must run before the
' other two. Each row holds a caption and, in a hidden second column, a field code. Option Compare
' Text makes every string test here case-insensitive, so a stored "y" also reads as checked.
Option Compare Text
Friend Class frmMetadata
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		'UPGRADE_NOTE: Unload was upgraded to System.Windows.Forms.Form.Close. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="DDC4CC2C-B2DF-48E1-BDB8-3BCBF98604AE"'
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		SaveData()
        'UPGRADE_NOTE: Unload was upgraded to System.Windows.Forms.Form.Close. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="DDC4CC2C-B2DF-48E1-BDB8-3BCBF98604AE"'
		' Without a delimiter SaveData only asks for one, and the dialog stays open.
		If cboDelimiter.Text <> "" Then Me.Close()
	End Sub
	''' <summary>
	''' Joins the hidden codes of the selected rows in display order, so rows with codes FN, 55 and
	''' SR are stored as "FN,55,SR", which LoadData splits back on commas. An empty delimiter stops
	''' the save before anything is written. Any exception is caught with no message, and values
	''' already written stay in place.
	''' </summary>
	Private Sub SaveData()
		Dim i As Short
		Dim lvi As ListViewItem
		Dim sFields As String
		
		sFields = ""
		Try
			If cboDelimiter.Text = "" Then
				Call MsgBox("Please select a field delimiter")
				Exit Sub
			End If
			
			With lvSelected
				For i = 0 To .Items.Count - 1
					lvi = .Items.Item(i)
					If sFields = "" Then
	                    sFields = lvi.SubItems(1).Text
	                Else
	                    sFields = sFields & "," & lvi.SubItems(1).Text
					End If
				Next 
			End With 
			
			My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Metadata", sFields)
			My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Delimiter", cboDelimiter.Text)
			
	        ' Both flags are stored as the letters Y or N, which is the form LoadData tests for.
	        If chkQuotes.Checked Then
	            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Quotes", "Y")
	        Else
	            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Quotes", "N")
	        End If

	        If chkHeaders.Checked Then
	            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Header", "Y")
	        Else
	            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Header", "N")
	        End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Rebuilds the selected list from the stored code string, with each caption from
	''' GetCaptionName and the code kept in the hidden subitem. Missing values fall back to an empty
	''' list, a comma delimiter and both boxes unchecked.
	''' </summary>
	Private Sub LoadData()
		Dim lvi As ListViewItem
		Dim astrFields() As String
		Dim sCaption As String
		Dim i As Short
		
		lvSelected.Items.Clear()
		sCaption = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Metadata", "")
		If sCaption <> "" Then
			astrFields = Split(sCaption, ",", , CompareMethod.Text)
			For i = 0 To UBound(astrFields)
				lvi = lvSelected.Items.Add(GetCaptionName(astrFields(i)))
				lvi.SubItems.Add(astrFields(i))
			Next 
		End If
		
		cboDelimiter.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Delimiter", ",")
		
		sCaption = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Quotes", "N")
		If sCaption = "Y" Then
			chkQuotes.Checked = True
		Else
			chkQuotes.Checked = False
		End If
		
		sCaption = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "Header", "N")
		If sCaption = "Y" Then
			chkHeaders.Checked = True
		Else
			chkHeaders.Checked = False
		End If
		
		lvi = Nothing
	End Sub
	Private Sub frmMetadata_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetControls()
		GetCaptions()
		LoadData()
	End Sub
	
	Public Sub GetCaptions()
		Dim i As Short
		Dim lvi As ListViewItem
		Dim sCaption As String
		Dim db As Com.Interwoven.WorkSite.iManage.IManDatabase
		
		lvAvailable.Items.Clear()
		db = iFolder.Database
		
        lvi = lvAvailable.Items.Add("Filename")
        lvi.SubItems.Add("FN")
        lvi = lvAvailable.Items.Add("Workspace Name")
        lvi.SubItems.Add("WN")
        lvi = lvAvailable.Items.Add("Server")
        lvi.SubItems.Add("SR")

		' Only codes 55 through 59 pass the Select. For 55, Str gives " 55" with a leading space,
		' and Trim turns it into "55", the same form that is saved.
		For i = 0 To 82
			Select Case i
				Case 55, 56, 57, 58, 59
					sCaption = GetCaptionName(Trim(CStr(i)))
					lvi = lvAvailable.Items.Add(sCaption)
					lvi.SubItems.Add(Trim(Str(i)))
			End Select
		Next 
		
        db = Nothing
        lvi = Nothing
	End Sub
	
	Private Sub SetControls()
		' The zero-width column hides the code that every row keeps in SubItems(1).
		lvAvailable.Columns.Add("", "Available Fields", lvAvailable.Width)
		lvAvailable.Columns.Add("", "AttributeID", 0)
		lvAvailable.View = System.Windows.Forms.View.Details
		
		lvSelected.Columns.Add("", "Selected Fields", lvSelected.Width)
		lvSelected.Columns.Add("", "AttributeID", 0)
		lvSelected.View = System.Windows.Forms.View.Details
	End Sub
    ''' <summary>
    ''' Appends each highlighted available row to the selected list. It does not check for
    ''' duplicates, so adding a field twice stores its code twice.
    ''' </summary>
    Private Sub imgAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAdd.Click
        Dim lviAvail As ListViewItem
        Dim lviSel As ListViewItem
        For Each lviAvail In lvAvailable.Items
            If lviAvail.Selected Then
                lviSel = lvSelected.Items.Add(lviAvail.Text)
                lviSel.SubItems.Add(lviAvail.SubItems(1).Text)
            End If
        Next lviAvail
	End Sub
	Private Sub imgRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgRemove.Click
		Dim sI As Short
		Dim lvi As ListViewItem
		
		With lvSelected
            ' Counting down stops each RemoveAt from shifting rows that have not been visited yet.
            For sI = .Items.Count - 1 To 0 Step -1
                lvi = .Items.Item(sI)
                If lvi.Selected Then .Items.RemoveAt(sI)
            Next
        End With
	End Sub
    ''' <summary>
    ''' A drop below the last row appends clones. Otherwise each clone is inserted at the same
    ''' index, so dragging A and B onto the row at index 2 leaves B at 2 and A at 3.
    ''' </summary>
    Private Sub lvSelected_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvSelected.DragDrop
        Dim lv As System.Windows.Forms.ListView = CType(sender, System.Windows.Forms.ListView)
        Dim p As Drawing.Point = lv.PointToClient(System.Windows.Forms.Cursor.Position)
        Dim dropSelected As System.Windows.Forms.ListViewHitTestInfo = lv.HitTest(p)
        Dim draggedItems As System.Windows.Forms.ListView.SelectedListViewItemCollection = CType(e.Data.GetData(GetType(System.Windows.Forms.ListView.SelectedListViewItemCollection)), System.Windows.Forms.ListView.SelectedListViewItemCollection)
        Dim TheItem As System.Windows.Forms.ListViewItem
        If dropSelected.Item Is Nothing Then
            For Each TheItem In draggedItems
                lv.Items.Add(TheItem.Clone)
            Next TheItem
        Else
            For Each TheItem In draggedItems
                lv.Items.Insert(dropSelected.Item.Index, TheItem.Clone)
            Next TheItem
        End If
    End Sub

	Private Sub lvSelected_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvSelected.DragEnter
		
		If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListView.SelectedListViewItemCollection)) Then 
            ' Bit 8 of KeyState is the Ctrl key. Holding it asks for a copy, otherwise a move.
            If (e.KeyState And 8) = 8 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.Move
            End If
        End If
	End Sub
	
	Private Sub lvSelected_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSelected.MouseMove
		Dim itm As ListViewItem
		Dim lv As ListView
        If (e.Button = MouseButtons.Left) Then
            lv = CType(sender, ListView)
            ' DoDragDrop returns only once the drop is finished. After a Move the original rows
            ' are removed, and only the clones placed by lvSelected_DragDrop remain.
            If (lv.DoDragDrop(lv.SelectedItems, DragDropEffects.Move Or DragDropEffects.Copy) = DragDropEffects.Move) Then
                For Each itm In lv.SelectedItems
                    lv.Items.Remove(itm)
                Next itm
            End If
        End If
	End Sub
	
End Class
