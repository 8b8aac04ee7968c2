<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileRenamer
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
        Me.txtTitle = New System.Windows.Forms.Label
        Me.lbFiles = New System.Windows.Forms.ListBox
        Me.lblPrefix = New System.Windows.Forms.Label
        Me.tbPrefix = New System.Windows.Forms.TextBox
        Me.lblSuffix = New System.Windows.Forms.Label
        Me.rbRenumberRemoveOrigFilename = New System.Windows.Forms.RadioButton
        Me.rbRenumberKeepOrigFilename = New System.Windows.Forms.RadioButton
        Me.tbSuffix = New System.Windows.Forms.TextBox
        Me.cbAddPrefix = New System.Windows.Forms.CheckBox
        Me.cbAddSuffix = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbStartingNumber = New System.Windows.Forms.TextBox
        Me.rbDoNotRenumber = New System.Windows.Forms.RadioButton
        Me.cbRemoveToken = New System.Windows.Forms.CheckBox
        Me.tbToken = New System.Windows.Forms.TextBox
        Me.btnRenameFiles = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.tbFeedback = New System.Windows.Forms.TextBox
        Me.lblFooter = New System.Windows.Forms.Label
        Me.tbFileFilter = New System.Windows.Forms.TextBox
        Me.lblFileFilter = New System.Windows.Forms.Label
        Me.btnGetDir = New System.Windows.Forms.Button
        Me.tbDirPath = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lbDirectories = New System.Windows.Forms.ListBox
        Me.btnUpDir = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbAddDate = New System.Windows.Forms.CheckBox
        Me.rbDateBefore = New System.Windows.Forms.RadioButton
        Me.rbDateAfter = New System.Windows.Forms.RadioButton
        Me.txtModifiers = New System.Windows.Forms.TextBox
        Me.lblSubdirectories = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblFileList = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTitle
        '
        Me.txtTitle.AutoSize = True
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(12, 9)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(333, 29)
        Me.txtTitle.TabIndex = 0
        Me.txtTitle.Text = "Whitfield FileRenamer Utility "
        '
        'lbFiles
        '
        Me.lbFiles.FormattingEnabled = True
        Me.lbFiles.Location = New System.Drawing.Point(207, 108)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbFiles.Size = New System.Drawing.Size(220, 368)
        Me.lbFiles.TabIndex = 4
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrefix.Location = New System.Drawing.Point(434, 137)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(48, 20)
        Me.lblPrefix.TabIndex = 5
        Me.lblPrefix.Text = "Prefix"
        '
        'tbPrefix
        '
        Me.tbPrefix.Location = New System.Drawing.Point(484, 138)
        Me.tbPrefix.Name = "tbPrefix"
        Me.tbPrefix.Size = New System.Drawing.Size(175, 20)
        Me.tbPrefix.TabIndex = 6
        '
        'lblSuffix
        '
        Me.lblSuffix.AutoSize = True
        Me.lblSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuffix.Location = New System.Drawing.Point(434, 162)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(49, 20)
        Me.lblSuffix.TabIndex = 7
        Me.lblSuffix.Text = "Suffix"
        '
        'rbRenumberRemoveOrigFilename
        '
        Me.rbRenumberRemoveOrigFilename.AutoSize = True
        Me.rbRenumberRemoveOrigFilename.Location = New System.Drawing.Point(14, 40)
        Me.rbRenumberRemoveOrigFilename.Name = "rbRenumberRemoveOrigFilename"
        Me.rbRenumberRemoveOrigFilename.Size = New System.Drawing.Size(198, 17)
        Me.rbRenumberRemoveOrigFilename.TabIndex = 8
        Me.rbRenumberRemoveOrigFilename.TabStop = True
        Me.rbRenumberRemoveOrigFilename.Text = "Renumber removing original filename"
        Me.rbRenumberRemoveOrigFilename.UseVisualStyleBackColor = True
        '
        'rbRenumberKeepOrigFilename
        '
        Me.rbRenumberKeepOrigFilename.AutoSize = True
        Me.rbRenumberKeepOrigFilename.Location = New System.Drawing.Point(14, 59)
        Me.rbRenumberKeepOrigFilename.Name = "rbRenumberKeepOrigFilename"
        Me.rbRenumberKeepOrigFilename.Size = New System.Drawing.Size(193, 17)
        Me.rbRenumberKeepOrigFilename.TabIndex = 9
        Me.rbRenumberKeepOrigFilename.TabStop = True
        Me.rbRenumberKeepOrigFilename.Text = "Renumber keeping original filename"
        Me.rbRenumberKeepOrigFilename.UseVisualStyleBackColor = True
        '
        'tbSuffix
        '
        Me.tbSuffix.Location = New System.Drawing.Point(484, 162)
        Me.tbSuffix.Name = "tbSuffix"
        Me.tbSuffix.Size = New System.Drawing.Size(175, 20)
        Me.tbSuffix.TabIndex = 11
        '
        'cbAddPrefix
        '
        Me.cbAddPrefix.AutoSize = True
        Me.cbAddPrefix.Location = New System.Drawing.Point(665, 140)
        Me.cbAddPrefix.Name = "cbAddPrefix"
        Me.cbAddPrefix.Size = New System.Drawing.Size(74, 17)
        Me.cbAddPrefix.TabIndex = 12
        Me.cbAddPrefix.Text = "Add Prefix"
        Me.cbAddPrefix.UseVisualStyleBackColor = True
        '
        'cbAddSuffix
        '
        Me.cbAddSuffix.AutoSize = True
        Me.cbAddSuffix.Location = New System.Drawing.Point(665, 164)
        Me.cbAddSuffix.Name = "cbAddSuffix"
        Me.cbAddSuffix.Size = New System.Drawing.Size(74, 17)
        Me.cbAddSuffix.TabIndex = 13
        Me.cbAddSuffix.Text = "Add Suffix"
        Me.cbAddSuffix.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Renumber starting at:"
        '
        'tbStartingNumber
        '
        Me.tbStartingNumber.Location = New System.Drawing.Point(157, 81)
        Me.tbStartingNumber.Name = "tbStartingNumber"
        Me.tbStartingNumber.Size = New System.Drawing.Size(104, 20)
        Me.tbStartingNumber.TabIndex = 15
        Me.tbStartingNumber.Text = "1000"
        '
        'rbDoNotRenumber
        '
        Me.rbDoNotRenumber.AutoSize = True
        Me.rbDoNotRenumber.Location = New System.Drawing.Point(14, 20)
        Me.rbDoNotRenumber.Name = "rbDoNotRenumber"
        Me.rbDoNotRenumber.Size = New System.Drawing.Size(112, 17)
        Me.rbDoNotRenumber.TabIndex = 16
        Me.rbDoNotRenumber.TabStop = True
        Me.rbDoNotRenumber.Text = "Do NOT renumber"
        Me.rbDoNotRenumber.UseVisualStyleBackColor = True
        '
        'cbRemoveToken
        '
        Me.cbRemoveToken.AutoSize = True
        Me.cbRemoveToken.Location = New System.Drawing.Point(433, 321)
        Me.cbRemoveToken.Name = "cbRemoveToken"
        Me.cbRemoveToken.Size = New System.Drawing.Size(168, 17)
        Me.cbRemoveToken.TabIndex = 17
        Me.cbRemoveToken.Text = "Remove Token from Filename"
        Me.cbRemoveToken.UseVisualStyleBackColor = True
        '
        'tbToken
        '
        Me.tbToken.Location = New System.Drawing.Point(607, 318)
        Me.tbToken.Name = "tbToken"
        Me.tbToken.Size = New System.Drawing.Size(139, 20)
        Me.tbToken.TabIndex = 18
        '
        'btnRenameFiles
        '
        Me.btnRenameFiles.Location = New System.Drawing.Point(434, 371)
        Me.btnRenameFiles.Name = "btnRenameFiles"
        Me.btnRenameFiles.Size = New System.Drawing.Size(191, 38)
        Me.btnRenameFiles.TabIndex = 19
        Me.btnRenameFiles.Text = "STEP 6: Rename Files"
        Me.btnRenameFiles.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(677, 371)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(73, 38)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'tbFeedback
        '
        Me.tbFeedback.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tbFeedback.Enabled = False
        Me.tbFeedback.Location = New System.Drawing.Point(433, 415)
        Me.tbFeedback.Multiline = True
        Me.tbFeedback.Name = "tbFeedback"
        Me.tbFeedback.Size = New System.Drawing.Size(316, 63)
        Me.tbFeedback.TabIndex = 21
        '
        'lblFooter
        '
        Me.lblFooter.Location = New System.Drawing.Point(12, 480)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(738, 13)
        Me.lblFooter.TabIndex = 22
        Me.lblFooter.Text = "© 1994-2008 Jordan Whitfield  www.teaching-site.example"
        Me.lblFooter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFileFilter
        '
        Me.tbFileFilter.Location = New System.Drawing.Point(17, 377)
        Me.tbFileFilter.Name = "tbFileFilter"
        Me.tbFileFilter.Size = New System.Drawing.Size(181, 20)
        Me.tbFileFilter.TabIndex = 23
        '
        'lblFileFilter
        '
        Me.lblFileFilter.AutoSize = True
        Me.lblFileFilter.Location = New System.Drawing.Point(14, 361)
        Me.lblFileFilter.Name = "lblFileFilter"
        Me.lblFileFilter.Size = New System.Drawing.Size(186, 13)
        Me.lblFileFilter.TabIndex = 24
        Me.lblFileFilter.Text = "STEP 3:  Filter Filetypes to display (*.*)"
        '
        'btnGetDir
        '
        Me.btnGetDir.Location = New System.Drawing.Point(12, 47)
        Me.btnGetDir.Name = "btnGetDir"
        Me.btnGetDir.Size = New System.Drawing.Size(136, 27)
        Me.btnGetDir.TabIndex = 25
        Me.btnGetDir.Text = "STEP 1:  Get Directory"
        Me.btnGetDir.UseVisualStyleBackColor = True
        '
        'tbDirPath
        '
        Me.tbDirPath.BackColor = System.Drawing.SystemColors.Info
        Me.tbDirPath.Location = New System.Drawing.Point(154, 51)
        Me.tbDirPath.Name = "tbDirPath"
        Me.tbDirPath.Size = New System.Drawing.Size(595, 20)
        Me.tbDirPath.TabIndex = 26
        '
        'lbDirectories
        '
        Me.lbDirectories.FormattingEnabled = True
        Me.lbDirectories.Location = New System.Drawing.Point(15, 45)
        Me.lbDirectories.Name = "lbDirectories"
        Me.lbDirectories.Size = New System.Drawing.Size(165, 199)
        Me.lbDirectories.TabIndex = 28
        '
        'btnUpDir
        '
        Me.btnUpDir.Location = New System.Drawing.Point(94, 19)
        Me.btnUpDir.Name = "btnUpDir"
        Me.btnUpDir.Size = New System.Drawing.Size(84, 23)
        Me.btnUpDir.TabIndex = 29
        Me.btnUpDir.Text = "up a  level"
        Me.btnUpDir.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbDoNotRenumber)
        Me.GroupBox1.Controls.Add(Me.tbStartingNumber)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.rbRenumberKeepOrigFilename)
        Me.GroupBox1.Controls.Add(Me.rbRenumberRemoveOrigFilename)
        Me.GroupBox1.Location = New System.Drawing.Point(438, 190)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 105)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Renumber Files"
        '
        'cbAddDate
        '
        Me.cbAddDate.AutoSize = True
        Me.cbAddDate.Location = New System.Drawing.Point(433, 301)
        Me.cbAddDate.Name = "cbAddDate"
        Me.cbAddDate.Size = New System.Drawing.Size(141, 17)
        Me.cbAddDate.TabIndex = 31
        Me.cbAddDate.Text = "Add Date yyyyMMdd as "
        Me.cbAddDate.UseVisualStyleBackColor = True
        '
        'rbDateBefore
        '
        Me.rbDateBefore.AutoSize = True
        Me.rbDateBefore.Location = New System.Drawing.Point(581, 300)
        Me.rbDateBefore.Name = "rbDateBefore"
        Me.rbDateBefore.Size = New System.Drawing.Size(51, 17)
        Me.rbDateBefore.TabIndex = 32
        Me.rbDateBefore.TabStop = True
        Me.rbDateBefore.Text = "Prefix"
        Me.rbDateBefore.UseVisualStyleBackColor = True
        '
        'rbDateAfter
        '
        Me.rbDateAfter.AutoSize = True
        Me.rbDateAfter.Location = New System.Drawing.Point(640, 300)
        Me.rbDateAfter.Name = "rbDateAfter"
        Me.rbDateAfter.Size = New System.Drawing.Size(51, 17)
        Me.rbDateAfter.TabIndex = 33
        Me.rbDateAfter.TabStop = True
        Me.rbDateAfter.Text = "Suffix"
        Me.rbDateAfter.UseVisualStyleBackColor = True
        '
        'txtModifiers
        '
        Me.txtModifiers.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtModifiers.Enabled = False
        Me.txtModifiers.Location = New System.Drawing.Point(436, 82)
        Me.txtModifiers.Multiline = True
        Me.txtModifiers.Name = "txtModifiers"
        Me.txtModifiers.Size = New System.Drawing.Size(306, 47)
        Me.txtModifiers.TabIndex = 34
        Me.txtModifiers.Text = "STEP 5:  Set the methods for renaming the files.   The order of changes are Prefi" & _
            "x / Suffix added to filename, then file renumbering, then date added, then token" & _
            " removal."
        '
        'lblSubdirectories
        '
        Me.lblSubdirectories.AutoSize = True
        Me.lblSubdirectories.Location = New System.Drawing.Point(9, 0)
        Me.lblSubdirectories.Name = "lblSubdirectories"
        Me.lblSubdirectories.Size = New System.Drawing.Size(148, 13)
        Me.lblSubdirectories.TabIndex = 35
        Me.lblSubdirectories.Text = "STEP 2: Choose Subdirectory"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(634, 372)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(37, 38)
        Me.btnHelp.TabIndex = 36
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'lblFileList
        '
        Me.lblFileList.AutoSize = True
        Me.lblFileList.Location = New System.Drawing.Point(210, 83)
        Me.lblFileList.Name = "lblFileList"
        Me.lblFileList.Size = New System.Drawing.Size(184, 13)
        Me.lblFileList.TabIndex = 37
        Me.lblFileList.Text = "STEP 4: Multi-Select Files to Rename"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUpDir)
        Me.GroupBox2.Controls.Add(Me.lblSubdirectories)
        Me.GroupBox2.Controls.Add(Me.lbDirectories)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 82)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 256)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'frmFileRenamer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 502)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblFileList)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtModifiers)
        Me.Controls.Add(Me.rbDateAfter)
        Me.Controls.Add(Me.rbDateBefore)
        Me.Controls.Add(Me.cbAddDate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbDirPath)
        Me.Controls.Add(Me.btnGetDir)
        Me.Controls.Add(Me.lblFileFilter)
        Me.Controls.Add(Me.tbFileFilter)
        Me.Controls.Add(Me.lblFooter)
        Me.Controls.Add(Me.tbFeedback)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnRenameFiles)
        Me.Controls.Add(Me.tbToken)
        Me.Controls.Add(Me.cbRemoveToken)
        Me.Controls.Add(Me.cbAddSuffix)
        Me.Controls.Add(Me.cbAddPrefix)
        Me.Controls.Add(Me.tbSuffix)
        Me.Controls.Add(Me.lblSuffix)
        Me.Controls.Add(Me.tbPrefix)
        Me.Controls.Add(Me.lblPrefix)
        Me.Controls.Add(Me.lbFiles)
        Me.Controls.Add(Me.txtTitle)
        Me.Name = "frmFileRenamer"
        Me.Text = "File Renamer Utility © Jordan Whitfield"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitle As System.Windows.Forms.Label
    Friend WithEvents lbFiles As System.Windows.Forms.ListBox
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents tbPrefix As System.Windows.Forms.TextBox
    Friend WithEvents lblSuffix As System.Windows.Forms.Label
    Friend WithEvents rbRenumberRemoveOrigFilename As System.Windows.Forms.RadioButton
    Friend WithEvents rbRenumberKeepOrigFilename As System.Windows.Forms.RadioButton
    Friend WithEvents tbSuffix As System.Windows.Forms.TextBox
    Friend WithEvents cbAddPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents cbAddSuffix As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbStartingNumber As System.Windows.Forms.TextBox
    Friend WithEvents rbDoNotRenumber As System.Windows.Forms.RadioButton
    Friend WithEvents cbRemoveToken As System.Windows.Forms.CheckBox
    Friend WithEvents tbToken As System.Windows.Forms.TextBox
    Friend WithEvents btnRenameFiles As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tbFeedback As System.Windows.Forms.TextBox
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents tbFileFilter As System.Windows.Forms.TextBox
    Friend WithEvents lblFileFilter As System.Windows.Forms.Label
    Friend WithEvents btnGetDir As System.Windows.Forms.Button
    Friend WithEvents tbDirPath As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbDirectories As System.Windows.Forms.ListBox
    Friend WithEvents btnUpDir As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAddDate As System.Windows.Forms.CheckBox
    Friend WithEvents rbDateBefore As System.Windows.Forms.RadioButton
    Friend WithEvents rbDateAfter As System.Windows.Forms.RadioButton
    Friend WithEvents txtModifiers As System.Windows.Forms.TextBox
    Friend WithEvents lblSubdirectories As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblFileList As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

End Class
