<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMetadata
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
	Public WithEvents chkHeaders As System.Windows.Forms.CheckBox
	Public WithEvents chkQuotes As System.Windows.Forms.CheckBox
	Public WithEvents cboDelimiter As System.Windows.Forms.ComboBox
	Public WithEvents lvAvailable As System.Windows.Forms.ListView
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgRemove As System.Windows.Forms.PictureBox
	Public WithEvents imgAdd As System.Windows.Forms.PictureBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMetadata))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lvSelected = New System.Windows.Forms.ListView
        Me.chkHeaders = New System.Windows.Forms.CheckBox
        Me.chkQuotes = New System.Windows.Forms.CheckBox
        Me.cboDelimiter = New System.Windows.Forms.ComboBox
        Me.lvAvailable = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgRemove = New System.Windows.Forms.PictureBox
        Me.imgAdd = New System.Windows.Forms.PictureBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        CType(Me.imgRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lvSelected)
        Me.Frame1.Controls.Add(Me.chkHeaders)
        Me.Frame1.Controls.Add(Me.chkQuotes)
        Me.Frame1.Controls.Add(Me.cboDelimiter)
        Me.Frame1.Controls.Add(Me.lvAvailable)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.imgRemove)
        Me.Frame1.Controls.Add(Me.imgAdd)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(437, 361)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'lvSelected
        '
        Me.lvSelected.AllowDrop = True
        Me.lvSelected.Location = New System.Drawing.Point(246, 25)
        Me.lvSelected.Name = "lvSelected"
        Me.lvSelected.Size = New System.Drawing.Size(176, 276)
        Me.lvSelected.TabIndex = 11
        Me.lvSelected.UseCompatibleStateImageBehavior = False
        '
        'chkHeaders
        '
        Me.chkHeaders.BackColor = System.Drawing.SystemColors.Control
        Me.chkHeaders.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHeaders.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHeaders.Location = New System.Drawing.Point(8, 340)
        Me.chkHeaders.Name = "chkHeaders"
        Me.chkHeaders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHeaders.Size = New System.Drawing.Size(173, 18)
        Me.chkHeaders.TabIndex = 8
        Me.chkHeaders.Text = "Field names in header row"
        Me.chkHeaders.UseVisualStyleBackColor = False
        '
        'chkQuotes
        '
        Me.chkQuotes.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkQuotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuotes.Location = New System.Drawing.Point(8, 320)
        Me.chkQuotes.Name = "chkQuotes"
        Me.chkQuotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkQuotes.Size = New System.Drawing.Size(181, 17)
        Me.chkQuotes.TabIndex = 7
        Me.chkQuotes.Text = "Use double quotes around fields"
        Me.chkQuotes.UseVisualStyleBackColor = False
        '
        'cboDelimiter
        '
        Me.cboDelimiter.BackColor = System.Drawing.SystemColors.Window
        Me.cboDelimiter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDelimiter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDelimiter.Items.AddRange(New Object() {",", "|", "~", "Tab"})
        Me.cboDelimiter.Location = New System.Drawing.Point(108, 296)
        Me.cboDelimiter.Name = "cboDelimiter"
        Me.cboDelimiter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDelimiter.Size = New System.Drawing.Size(77, 21)
        Me.cboDelimiter.TabIndex = 5
        '
        'lvAvailable
        '
        Me.lvAvailable.BackColor = System.Drawing.SystemColors.Window
        Me.lvAvailable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvAvailable.FullRowSelect = True
        Me.lvAvailable.LabelEdit = True
        Me.lvAvailable.Location = New System.Drawing.Point(8, 16)
        Me.lvAvailable.Name = "lvAvailable"
        Me.lvAvailable.Size = New System.Drawing.Size(177, 277)
        Me.lvAvailable.TabIndex = 3
        Me.lvAvailable.UseCompatibleStateImageBehavior = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 300)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Field Delimiter"
        '
        'imgRemove
        '
        Me.imgRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRemove.Image = CType(resources.GetObject("imgRemove.Image"), System.Drawing.Image)
        Me.imgRemove.Location = New System.Drawing.Point(200, 136)
        Me.imgRemove.Name = "imgRemove"
        Me.imgRemove.Size = New System.Drawing.Size(32, 32)
        Me.imgRemove.TabIndex = 9
        Me.imgRemove.TabStop = False
        '
        'imgAdd
        '
        Me.imgAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAdd.Image = CType(resources.GetObject("imgAdd.Image"), System.Drawing.Image)
        Me.imgAdd.Location = New System.Drawing.Point(200, 84)
        Me.imgAdd.Name = "imgAdd"
        Me.imgAdd.Size = New System.Drawing.Size(32, 32)
        Me.imgAdd.TabIndex = 10
        Me.imgAdd.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(264, 372)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(77, 29)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(368, 372)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 29)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'frmMetadata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(451, 406)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMetadata"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Metadata Fields"
        Me.Frame1.ResumeLayout(False)
        CType(Me.imgRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvSelected As System.Windows.Forms.ListView
#End Region 
End Class
