<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmExport
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblProgress As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents cmdMetadata As System.Windows.Forms.Button
	Public WithEvents chkMetadata As System.Windows.Forms.CheckBox
	Public WithEvents chkSkipEmptyFolders As System.Windows.Forms.CheckBox
	Public WithEvents chkAttachments As System.Windows.Forms.CheckBox
	Public WithEvents chkReport As System.Windows.Forms.CheckBox
	Public WithEvents btnDir As System.Windows.Forms.Button
	Public WithEvents txtExportDir As System.Windows.Forms.TextBox
	Public WithEvents chkMail As System.Windows.Forms.CheckBox
	Public WithEvents chkDocs As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frmOptions As System.Windows.Forms.GroupBox
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents lblExtra As System.Windows.Forms.Label
	Public WithEvents lblFolderName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.frmOptions = New System.Windows.Forms.GroupBox()
        Me.cmdMetadata = New System.Windows.Forms.Button()
        Me.chkMetadata = New System.Windows.Forms.CheckBox()
        Me.chkSkipEmptyFolders = New System.Windows.Forms.CheckBox()
        Me.chkAttachments = New System.Windows.Forms.CheckBox()
        Me.chkReport = New System.Windows.Forms.CheckBox()
        Me.btnDir = New System.Windows.Forms.Button()
        Me.txtExportDir = New System.Windows.Forms.TextBox()
        Me.chkMail = New System.Windows.Forms.CheckBox()
        Me.chkDocs = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblExtra = New System.Windows.Forms.Label()
        Me.lblFolderName = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Frame1.SuspendLayout()
        Me.frmOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblProgress)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 244)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(361, 57)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        '
        'lblProgress
        '
        Me.lblProgress.BackColor = System.Drawing.SystemColors.Control
        Me.lblProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProgress.Location = New System.Drawing.Point(4, 12)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgress.Size = New System.Drawing.Size(349, 41)
        Me.lblProgress.TabIndex = 13
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(248, 304)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(57, 21)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'frmOptions
        '
        Me.frmOptions.BackColor = System.Drawing.SystemColors.Control
        Me.frmOptions.Controls.Add(Me.cmdMetadata)
        Me.frmOptions.Controls.Add(Me.chkMetadata)
        Me.frmOptions.Controls.Add(Me.chkSkipEmptyFolders)
        Me.frmOptions.Controls.Add(Me.chkAttachments)
        Me.frmOptions.Controls.Add(Me.chkReport)
        Me.frmOptions.Controls.Add(Me.btnDir)
        Me.frmOptions.Controls.Add(Me.txtExportDir)
        Me.frmOptions.Controls.Add(Me.chkMail)
        Me.frmOptions.Controls.Add(Me.chkDocs)
        Me.frmOptions.Controls.Add(Me.Label1)
        Me.frmOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmOptions.Location = New System.Drawing.Point(4, 40)
        Me.frmOptions.Name = "frmOptions"
        Me.frmOptions.Padding = New System.Windows.Forms.Padding(0)
        Me.frmOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmOptions.Size = New System.Drawing.Size(361, 201)
        Me.frmOptions.TabIndex = 2
        Me.frmOptions.TabStop = False
        Me.frmOptions.Text = "Export Options"
        '
        'cmdMetadata
        '
        Me.cmdMetadata.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMetadata.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMetadata.Enabled = False
        Me.cmdMetadata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMetadata.Location = New System.Drawing.Point(192, 176)
        Me.cmdMetadata.Name = "cmdMetadata"
        Me.cmdMetadata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMetadata.Size = New System.Drawing.Size(165, 21)
        Me.cmdMetadata.TabIndex = 16
        Me.cmdMetadata.Text = "Select Metadata Fields"
        Me.cmdMetadata.UseVisualStyleBackColor = False
        '
        'chkMetadata
        '
        Me.chkMetadata.BackColor = System.Drawing.SystemColors.Control
        Me.chkMetadata.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMetadata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMetadata.Location = New System.Drawing.Point(12, 180)
        Me.chkMetadata.Name = "chkMetadata"
        Me.chkMetadata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMetadata.Size = New System.Drawing.Size(149, 17)
        Me.chkMetadata.TabIndex = 15
        Me.chkMetadata.Text = "Export Metadata"
        Me.chkMetadata.UseVisualStyleBackColor = False
        '
        'chkSkipEmptyFolders
        '
        Me.chkSkipEmptyFolders.BackColor = System.Drawing.SystemColors.Control
        Me.chkSkipEmptyFolders.Checked = True
        Me.chkSkipEmptyFolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipEmptyFolders.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSkipEmptyFolders.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipEmptyFolders.Location = New System.Drawing.Point(12, 132)
        Me.chkSkipEmptyFolders.Name = "chkSkipEmptyFolders"
        Me.chkSkipEmptyFolders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSkipEmptyFolders.Size = New System.Drawing.Size(277, 17)
        Me.chkSkipEmptyFolders.TabIndex = 9
        Me.chkSkipEmptyFolders.Text = "Skip Empty Folders"
        Me.chkSkipEmptyFolders.UseVisualStyleBackColor = False
        '
        'chkAttachments
        '
        Me.chkAttachments.BackColor = System.Drawing.SystemColors.Control
        Me.chkAttachments.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAttachments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAttachments.Location = New System.Drawing.Point(12, 108)
        Me.chkAttachments.Name = "chkAttachments"
        Me.chkAttachments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAttachments.Size = New System.Drawing.Size(325, 17)
        Me.chkAttachments.TabIndex = 8
        Me.chkAttachments.Text = "Export Attachments separately"
        Me.chkAttachments.UseVisualStyleBackColor = False
        '
        'chkReport
        '
        Me.chkReport.BackColor = System.Drawing.SystemColors.Control
        Me.chkReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReport.Location = New System.Drawing.Point(12, 156)
        Me.chkReport.Name = "chkReport"
        Me.chkReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReport.Size = New System.Drawing.Size(301, 17)
        Me.chkReport.TabIndex = 10
        Me.chkReport.Text = "Create Report"
        Me.chkReport.UseVisualStyleBackColor = False
        '
        'btnDir
        '
        Me.btnDir.BackColor = System.Drawing.SystemColors.Control
        Me.btnDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDir.Location = New System.Drawing.Point(324, 32)
        Me.btnDir.Name = "btnDir"
        Me.btnDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDir.Size = New System.Drawing.Size(25, 21)
        Me.btnDir.TabIndex = 4
        Me.btnDir.Text = "..."
        Me.btnDir.UseVisualStyleBackColor = False
        '
        'txtExportDir
        '
        Me.txtExportDir.AcceptsReturn = True
        Me.txtExportDir.BackColor = System.Drawing.SystemColors.Window
        Me.txtExportDir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExportDir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExportDir.Location = New System.Drawing.Point(12, 32)
        Me.txtExportDir.MaxLength = 0
        Me.txtExportDir.Name = "txtExportDir"
        Me.txtExportDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExportDir.Size = New System.Drawing.Size(309, 21)
        Me.txtExportDir.TabIndex = 3
        '
        'chkMail
        '
        Me.chkMail.BackColor = System.Drawing.SystemColors.Control
        Me.chkMail.Checked = True
        Me.chkMail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMail.Location = New System.Drawing.Point(12, 84)
        Me.chkMail.Name = "chkMail"
        Me.chkMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMail.Size = New System.Drawing.Size(125, 17)
        Me.chkMail.TabIndex = 7
        Me.chkMail.Text = "Export Emails"
        Me.chkMail.UseVisualStyleBackColor = False
        '
        'chkDocs
        '
        Me.chkDocs.BackColor = System.Drawing.SystemColors.Control
        Me.chkDocs.Checked = True
        Me.chkDocs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDocs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDocs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDocs.Location = New System.Drawing.Point(12, 60)
        Me.chkDocs.Name = "chkDocs"
        Me.chkDocs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDocs.Size = New System.Drawing.Size(145, 17)
        Me.chkDocs.TabIndex = 5
        Me.chkDocs.Text = "Export Documents"
        Me.chkDocs.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(125, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Location"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(308, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(57, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblExtra
        '
        Me.lblExtra.BackColor = System.Drawing.SystemColors.Control
        Me.lblExtra.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExtra.ForeColor = System.Drawing.Color.Black
        Me.lblExtra.Location = New System.Drawing.Point(4, 308)
        Me.lblExtra.Name = "lblExtra"
        Me.lblExtra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExtra.Size = New System.Drawing.Size(233, 17)
        Me.lblExtra.TabIndex = 14
        '
        'lblFolderName
        '
        Me.lblFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFolderName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFolderName.ForeColor = System.Drawing.Color.Blue
        Me.lblFolderName.Location = New System.Drawing.Point(12, 8)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFolderName.Size = New System.Drawing.Size(349, 29)
        Me.lblFolderName.TabIndex = 0
        Me.lblFolderName.Text = "Label1"
        Me.lblFolderName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(372, 333)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.frmOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblExtra)
        Me.Controls.Add(Me.lblFolderName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Worksite Folder and Documents"
        Me.Frame1.ResumeLayout(False)
        Me.frmOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
#End Region 
End Class
