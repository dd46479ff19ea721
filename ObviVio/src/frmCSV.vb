''' <summary>
''' Collects the input file, delimiter, field order and header flag for frmExport.
''' </summary>
Public Class frmCSV

    Private Sub cmdSelectFile_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles _
    cmdSelectFile.Click
        Dim OFDialog As New OpenFileDialog()
        ' Set the dialog box title
        OFDialog.Title = "Select File Dialog"

        ' Set file filters
        OFDialog.Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
        ' FilterIndex counts from 1, so 2 selects the second of the two identical entries.
        OFDialog.FilterIndex = 2

        ' Set RestoreDirectory to True to set the CurrentDirectory 
        ' to the last specified or opened file.
        OFDialog.RestoreDirectory = True

        'Open the file chooser
        If OFDialog.ShowDialog() = DialogResult.OK Then
            txtSeletedFile.Text = OFDialog.FileName
        End If

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        'Open the export form to complete the export task
        Dim oExport As New frmExport
        ' File.Exists returns False for an empty or malformed path too, so a blank box shows the
        ' warning instead of opening the export form.
        If System.IO.File.Exists(txtSeletedFile.Text) Then
            ' Every setting must be copied before ShowDialog below, which blocks until the export
            ' form closes.
            oExport.bolCSV = True
            oExport.strCSVFile = txtSeletedFile.Text
            oExport.lblFolderName.Text = txtSeletedFile.Text
            oExport.strCSVDelimiter = txtDelimiter.Text
            oExport.strCSVFieldMap = txtFieldMap.Text
            oExport.bolCSVHeader = chkHeaderRow.Checked

            'Set whether we should extract metadata or not depending on the saved setting
            If CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\TorneFen\ObviVio\", "MetadataChecked", "0")) = "1" Then
                'Check it
                oExport.chkMetadata.CheckState = CheckState.Checked
            Else
                'Clear check
                oExport.chkMetadata.CheckState = CheckState.Unchecked
            End If

            'Show export form
            oExport.ShowDialog()
            oExport.Close()
            oExport.Dispose()

            'Close this form
            Me.DialogResult = DialogResult.OK
        Else
            oExport.Dispose()
            MessageBox.Show("Invalid file selected")
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
