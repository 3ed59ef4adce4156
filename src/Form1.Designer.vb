<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.btnSelectDirectory = New System.Windows.Forms.Button
        Me.txtDirectory = New System.Windows.Forms.TextBox
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.chkFilter = New System.Windows.Forms.CheckBox
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.grpBox = New System.Windows.Forms.GroupBox
        Me.txtSubstringReplace = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSubstring = New System.Windows.Forms.TextBox
        Me.txtReplaceString = New System.Windows.Forms.TextBox
        Me.txtSubtractEnd = New System.Windows.Forms.TextBox
        Me.txtSubtractBeginning = New System.Windows.Forms.TextBox
        Me.txtAddEnd = New System.Windows.Forms.TextBox
        Me.txtAddBeginning = New System.Windows.Forms.TextBox
        Me.rdbtnReplaceSubstring = New System.Windows.Forms.RadioButton
        Me.rdbtnReplaceAll = New System.Windows.Forms.RadioButton
        Me.rdbtnSubtractEnd = New System.Windows.Forms.RadioButton
        Me.rdbtnSubtractBeginning = New System.Windows.Forms.RadioButton
        Me.rdbtnAddEnd = New System.Windows.Forms.RadioButton
        Me.rdbtnAddBeginning = New System.Windows.Forms.RadioButton
        Me.btnRename = New System.Windows.Forms.Button
        Me.lstFilesOut = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.grpBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectDirectory
        '
        Me.btnSelectDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectDirectory.Location = New System.Drawing.Point(127, 17)
        Me.btnSelectDirectory.Name = "btnSelectDirectory"
        Me.btnSelectDirectory.Size = New System.Drawing.Size(109, 33)
        Me.btnSelectDirectory.TabIndex = 2
        Me.btnSelectDirectory.Text = "Select Directory"
        Me.btnSelectDirectory.UseVisualStyleBackColor = True
        '
        'txtDirectory
        '
        Me.txtDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.Location = New System.Drawing.Point(11, 22)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(110, 22)
        Me.txtDirectory.TabIndex = 3
        '
        'lstFiles
        '
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.Location = New System.Drawing.Point(12, 62)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(224, 186)
        Me.lstFiles.TabIndex = 4
        '
        'chkFilter
        '
        Me.chkFilter.AutoSize = True
        Me.chkFilter.Checked = True
        Me.chkFilter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFilter.Location = New System.Drawing.Point(12, 256)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.Size = New System.Drawing.Size(88, 20)
        Me.chkFilter.TabIndex = 5
        Me.chkFilter.Text = "Filter Files"
        Me.chkFilter.UseVisualStyleBackColor = True
        '
        'txtFilter
        '
        Me.txtFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilter.Location = New System.Drawing.Point(106, 254)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(130, 22)
        Me.txtFilter.TabIndex = 6
        Me.txtFilter.Text = "*"
        Me.txtFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpBox
        '
        Me.grpBox.Controls.Add(Me.txtSubstringReplace)
        Me.grpBox.Controls.Add(Me.Label1)
        Me.grpBox.Controls.Add(Me.txtSubstring)
        Me.grpBox.Controls.Add(Me.txtReplaceString)
        Me.grpBox.Controls.Add(Me.txtSubtractEnd)
        Me.grpBox.Controls.Add(Me.txtSubtractBeginning)
        Me.grpBox.Controls.Add(Me.txtAddEnd)
        Me.grpBox.Controls.Add(Me.txtAddBeginning)
        Me.grpBox.Controls.Add(Me.rdbtnReplaceSubstring)
        Me.grpBox.Controls.Add(Me.rdbtnReplaceAll)
        Me.grpBox.Controls.Add(Me.rdbtnSubtractEnd)
        Me.grpBox.Controls.Add(Me.rdbtnSubtractBeginning)
        Me.grpBox.Controls.Add(Me.rdbtnAddEnd)
        Me.grpBox.Controls.Add(Me.rdbtnAddBeginning)
        Me.grpBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBox.Location = New System.Drawing.Point(262, 17)
        Me.grpBox.Name = "grpBox"
        Me.grpBox.Size = New System.Drawing.Size(374, 180)
        Me.grpBox.TabIndex = 16
        Me.grpBox.TabStop = False
        Me.grpBox.Text = "Rename Action"
        '
        'txtSubstringReplace
        '
        Me.txtSubstringReplace.Enabled = False
        Me.txtSubstringReplace.Location = New System.Drawing.Point(253, 149)
        Me.txtSubstringReplace.Name = "txtSubstringReplace"
        Me.txtSubstringReplace.Size = New System.Drawing.Size(101, 22)
        Me.txtSubstringReplace.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(223, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "with"
        '
        'txtSubstring
        '
        Me.txtSubstring.Enabled = False
        Me.txtSubstring.Location = New System.Drawing.Point(156, 149)
        Me.txtSubstring.Name = "txtSubstring"
        Me.txtSubstring.Size = New System.Drawing.Size(61, 22)
        Me.txtSubstring.TabIndex = 34
        '
        'txtReplaceString
        '
        Me.txtReplaceString.Enabled = False
        Me.txtReplaceString.Location = New System.Drawing.Point(253, 123)
        Me.txtReplaceString.Name = "txtReplaceString"
        Me.txtReplaceString.Size = New System.Drawing.Size(101, 22)
        Me.txtReplaceString.TabIndex = 33
        Me.txtReplaceString.Text = "######"
        '
        'txtSubtractEnd
        '
        Me.txtSubtractEnd.Enabled = False
        Me.txtSubtractEnd.Location = New System.Drawing.Point(253, 97)
        Me.txtSubtractEnd.Name = "txtSubtractEnd"
        Me.txtSubtractEnd.Size = New System.Drawing.Size(101, 22)
        Me.txtSubtractEnd.TabIndex = 32
        '
        'txtSubtractBeginning
        '
        Me.txtSubtractBeginning.Enabled = False
        Me.txtSubtractBeginning.Location = New System.Drawing.Point(253, 71)
        Me.txtSubtractBeginning.Name = "txtSubtractBeginning"
        Me.txtSubtractBeginning.Size = New System.Drawing.Size(101, 22)
        Me.txtSubtractBeginning.TabIndex = 31
        '
        'txtAddEnd
        '
        Me.txtAddEnd.Enabled = False
        Me.txtAddEnd.Location = New System.Drawing.Point(253, 45)
        Me.txtAddEnd.Name = "txtAddEnd"
        Me.txtAddEnd.Size = New System.Drawing.Size(101, 22)
        Me.txtAddEnd.TabIndex = 30
        '
        'txtAddBeginning
        '
        Me.txtAddBeginning.Enabled = False
        Me.txtAddBeginning.Location = New System.Drawing.Point(253, 19)
        Me.txtAddBeginning.Name = "txtAddBeginning"
        Me.txtAddBeginning.Size = New System.Drawing.Size(101, 22)
        Me.txtAddBeginning.TabIndex = 29
        '
        'rdbtnReplaceSubstring
        '
        Me.rdbtnReplaceSubstring.AutoSize = True
        Me.rdbtnReplaceSubstring.Location = New System.Drawing.Point(16, 151)
        Me.rdbtnReplaceSubstring.Name = "rdbtnReplaceSubstring"
        Me.rdbtnReplaceSubstring.Size = New System.Drawing.Size(137, 20)
        Me.rdbtnReplaceSubstring.TabIndex = 28
        Me.rdbtnReplaceSubstring.TabStop = True
        Me.rdbtnReplaceSubstring.Text = "Replace Substring"
        Me.rdbtnReplaceSubstring.UseVisualStyleBackColor = True
        '
        'rdbtnReplaceAll
        '
        Me.rdbtnReplaceAll.AutoSize = True
        Me.rdbtnReplaceAll.Location = New System.Drawing.Point(16, 125)
        Me.rdbtnReplaceAll.Name = "rdbtnReplaceAll"
        Me.rdbtnReplaceAll.Size = New System.Drawing.Size(152, 20)
        Me.rdbtnReplaceAll.TabIndex = 27
        Me.rdbtnReplaceAll.TabStop = True
        Me.rdbtnReplaceAll.Text = "Replace Entire String"
        Me.rdbtnReplaceAll.UseVisualStyleBackColor = True
        '
        'rdbtnSubtractEnd
        '
        Me.rdbtnSubtractEnd.AutoSize = True
        Me.rdbtnSubtractEnd.Location = New System.Drawing.Point(16, 99)
        Me.rdbtnSubtractEnd.Name = "rdbtnSubtractEnd"
        Me.rdbtnSubtractEnd.Size = New System.Drawing.Size(199, 20)
        Me.rdbtnSubtractEnd.TabIndex = 26
        Me.rdbtnSubtractEnd.TabStop = True
        Me.rdbtnSubtractEnd.Text = "Subtract Characters from End"
        Me.rdbtnSubtractEnd.UseVisualStyleBackColor = True
        '
        'rdbtnSubtractBeginning
        '
        Me.rdbtnSubtractBeginning.AutoSize = True
        Me.rdbtnSubtractBeginning.Location = New System.Drawing.Point(16, 73)
        Me.rdbtnSubtractBeginning.Name = "rdbtnSubtractBeginning"
        Me.rdbtnSubtractBeginning.Size = New System.Drawing.Size(235, 20)
        Me.rdbtnSubtractBeginning.TabIndex = 25
        Me.rdbtnSubtractBeginning.TabStop = True
        Me.rdbtnSubtractBeginning.Text = "Subtract Characters from Beginning"
        Me.rdbtnSubtractBeginning.UseVisualStyleBackColor = True
        '
        'rdbtnAddEnd
        '
        Me.rdbtnAddEnd.AutoSize = True
        Me.rdbtnAddEnd.Location = New System.Drawing.Point(16, 47)
        Me.rdbtnAddEnd.Name = "rdbtnAddEnd"
        Me.rdbtnAddEnd.Size = New System.Drawing.Size(129, 20)
        Me.rdbtnAddEnd.TabIndex = 24
        Me.rdbtnAddEnd.TabStop = True
        Me.rdbtnAddEnd.Text = "Add String to End"
        Me.rdbtnAddEnd.UseVisualStyleBackColor = True
        '
        'rdbtnAddBeginning
        '
        Me.rdbtnAddBeginning.AutoSize = True
        Me.rdbtnAddBeginning.Location = New System.Drawing.Point(16, 21)
        Me.rdbtnAddBeginning.Name = "rdbtnAddBeginning"
        Me.rdbtnAddBeginning.Size = New System.Drawing.Size(165, 20)
        Me.rdbtnAddBeginning.TabIndex = 23
        Me.rdbtnAddBeginning.TabStop = True
        Me.rdbtnAddBeginning.Text = "Add String to Beginning"
        Me.rdbtnAddBeginning.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRename.Location = New System.Drawing.Point(303, 203)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(284, 73)
        Me.btnRename.TabIndex = 17
        Me.btnRename.Text = "Rename Files"
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'lstFilesOut
        '
        Me.lstFilesOut.FormattingEnabled = True
        Me.lstFilesOut.Location = New System.Drawing.Point(651, 62)
        Me.lstFilesOut.Name = "lstFilesOut"
        Me.lstFilesOut.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilesOut.Size = New System.Drawing.Size(224, 186)
        Me.lstFilesOut.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(707, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Output Names"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(651, 251)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(224, 20)
        Me.lblStatus.TabIndex = 20
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 288)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstFilesOut)
        Me.Controls.Add(Me.btnRename)
        Me.Controls.Add(Me.grpBox)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.chkFilter)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.txtDirectory)
        Me.Controls.Add(Me.btnSelectDirectory)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Renamer Program"
        Me.grpBox.ResumeLayout(False)
        Me.grpBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSelectDirectory As System.Windows.Forms.Button
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents grpBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddBeginning As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnReplaceSubstring As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnReplaceAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSubtractEnd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSubtractBeginning As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnAddEnd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnAddBeginning As System.Windows.Forms.RadioButton
    Friend WithEvents txtSubstringReplace As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSubstring As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceString As System.Windows.Forms.TextBox
    Friend WithEvents txtSubtractEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtSubtractBeginning As System.Windows.Forms.TextBox
    Friend WithEvents txtAddEnd As System.Windows.Forms.TextBox
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents lstFilesOut As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label

End Class
