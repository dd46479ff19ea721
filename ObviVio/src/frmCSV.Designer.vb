<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCSV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDelimiter = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFieldMap = New System.Windows.Forms.TextBox()
        Me.chkHeaderRow = New System.Windows.Forms.CheckBox()
        Me.cmdSelectFile = New System.Windows.Forms.Button()
        Me.txtSeletedFile = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDelimiter)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFieldMap)
        Me.GroupBox1.Controls.Add(Me.chkHeaderRow)
        Me.GroupBox1.Controls.Add(Me.cmdSelectFile)
        Me.GroupBox1.Controls.Add(Me.txtSeletedFile)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 162)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input file definition"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Field delimiter"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(6, 68)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(17, 20)
        Me.txtDelimiter.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Field order - Use delimiter used in input file to separate fields (e.g. custom1,cu" & _
    "stom2)"
        '
        'txtFieldMap
        '
        Me.txtFieldMap.Location = New System.Drawing.Point(6, 121)
        Me.txtFieldMap.Name = "txtFieldMap"
        Me.txtFieldMap.Size = New System.Drawing.Size(400, 20)
        Me.txtFieldMap.TabIndex = 4
        '
        'chkHeaderRow
        '
        Me.chkHeaderRow.AutoSize = True
        Me.chkHeaderRow.Location = New System.Drawing.Point(6, 45)
        Me.chkHeaderRow.Name = "chkHeaderRow"
        Me.chkHeaderRow.Size = New System.Drawing.Size(141, 17)
        Me.chkHeaderRow.TabIndex = 2
        Me.chkHeaderRow.Text = "First row has field names"
        Me.chkHeaderRow.UseVisualStyleBackColor = True
        '
        'cmdSelectFile
        '
        Me.cmdSelectFile.Location = New System.Drawing.Point(412, 19)
        Me.cmdSelectFile.Name = "cmdSelectFile"
        Me.cmdSelectFile.Size = New System.Drawing.Size(75, 20)
        Me.cmdSelectFile.TabIndex = 1
        Me.cmdSelectFile.Text = "Select file"
        Me.cmdSelectFile.UseVisualStyleBackColor = True
        '
        'txtSeletedFile
        '
        Me.txtSeletedFile.Location = New System.Drawing.Point(6, 19)
        Me.txtSeletedFile.Name = "txtSeletedFile"
        Me.txtSeletedFile.Size = New System.Drawing.Size(400, 20)
        Me.txtSeletedFile.TabIndex = 0
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(335, 171)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "Next..."
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(427, 171)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 196)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCSV"
        Me.Text = "Select input file"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSelectFile As System.Windows.Forms.Button
    Friend WithEvents txtSeletedFile As System.Windows.Forms.TextBox
    Friend WithEvents chkHeaderRow As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFieldMap As System.Windows.Forms.TextBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox

End Class
