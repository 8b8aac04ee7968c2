' Lets a user browse to a folder, multi-select files in it and rename them in bulk in place. Every
' navigation handler writes the folder into tbDirPath and then calls updateFiles, which refills
' the subfolder and file lists from that path and the filter. tbDirPath is the state all handlers
' share. btnRenameFiles_Click reads the options and splits each selected name into base and
' extension. It builds the new name with createNewFileNameAndPath, may strip a token with
' removeTokenFromFilename, renames through renameMoveFile, and then re-lists the folder so the
' list shows the new names.
Imports System.IO

Public Class frmFileRenamer
    Dim strCurFileName As String
    Dim strOriginalName As String
    Dim strCurrentDrive As String
    Dim strCurrentPath As String
    Dim strFileNameIn As String
    ''' <summary>
    ''' Sentinel codes compared against intDatePosition in createNewFileNameAndPath. Any other value
    ''' leaves the date out, such as the 0 used when neither date radio button is checked.
    ''' </summary>
    Const constInsertDateBefore As Integer = 111
    Const constInsertDateAfter As Integer = 222
    Const CrLf = vbCr & vbLf
    ''' <summary>
    ''' Put into txtTitle when the form loads, and the notice below into lblFooter.
    ''' </summary>
    Const strProgramName As String = "Whitfield FileRenamer Utility ver 3.3"
    Const strCopyrightNotice As String = "©1994-2008 Jordan Whitfield - www.teaching-site.example  - FileRenamer version 3.3"

    ''' <summary>
    ''' Both arguments are full paths, and the rename click handler builds both from the same
    ''' folder, so there it only renames.
    ''' </summary>
    Private Sub renameMoveFile(ByVal strOldFileNameAndPath As String, ByVal strNewFileNameAndPath As String)
        ' strNewFileNameAndPath:  New Path and Filename only.  Can rename file and/or move file to new path location
        Rename(strOldFileNameAndPath, strNewFileNameAndPath)
    End Sub

    ''' <summary>
    ''' Pieces are joined in a fixed order: prefix, base name (possibly empty), the number only when
    ''' bRenumber is true, suffix, then the optional path in front, then the date at the very front
    ''' or end, and the extension last. Example: prefix "img", empty base, number 6 (arriving as
    ''' text "6"), no suffix, date "20050105" with constInsertDateBefore and extension ".jpg" gives
    ''' "20050105img6.jpg". With constInsertDateAfter it gives "img620050105.jpg".
    ''' </summary>
    Private Function createNewFileNameAndPath(ByVal strOrigFilename As String, ByVal strPrefix As String, ByVal strNumber As String, ByVal bRenumber As Boolean, ByVal strSuffix As String, ByVal strFileExt As String, ByVal strPath As String, ByVal strFileDate As String, ByVal intDatePosition As Integer) As String
        Dim strNewName As String
        If bRenumber.Equals(True) Then
            strNewName = strPrefix + strOrigFilename + strNumber + strSuffix
        Else
            strNewName = strPrefix + strOrigFilename + strSuffix
        End If
        If Len(strPath) > 0 Then
            strNewName = strPath + strNewName
        End If
        If intDatePosition = constInsertDateBefore Then
            strNewName = strFileDate + strNewName
        ElseIf intDatePosition = constInsertDateAfter Then
            strNewName = strNewName + strFileDate
        End If
        ' The extension goes on last so that a date added after the name still sits before the
        ' dot. A name without an extension simply gets nothing added here.
        strNewName = strNewName + strFileExt
        Return strNewName
    End Function

    ''' <summary>
    ''' Only the first match is removed, and CompareMethod.Text makes the match ignore case.
    ''' Example: "Trip_2005_beach.jpg" with token "_2005" is found at position 5, so "Trip"
    ''' (positions 1 to 4) is joined to everything from position 10, giving "Trip_beach.jpg". An
    ''' empty token leaves the name unchanged.
    ''' </summary>
    Private Function removeTokenFromFilename(ByVal strOrigFilename As String, ByVal strToken As String) As String
        ' allows for automated mass-file renaming to substitute absolution filename (20080108_event01.jpg) with relative filename (event01.jpg)
        Dim intLen As Integer
        Dim intTokenPos As Integer
        Dim strTemp As String
        intLen = Len(strToken)
        intTokenPos = InStr(strOrigFilename, strToken, CompareMethod.Text)
        If intTokenPos > 0 Then
            strTemp = Mid(strOrigFilename, 1, intTokenPos - 1) + Mid(strOrigFilename, intTokenPos + intLen)
        Else
            strTemp = strOrigFilename
        End If


        Return strTemp
    End Function
    ''' <summary>
    ''' Refills lbDirectories and lbFiles with the bare names of the top-level subfolders and of the
    ''' matching files; nested folders are not searched. An empty path falls back to the Documents
    ''' folder and is written back to tbDirPath so later handlers use the same folder. An empty
    ''' filter becomes "*.*" for this call only, and the filter box stays empty.
    ''' </summary>
    Private Sub updateFiles(ByVal strDirString As String, ByVal strFilter As String)

        Dim dm As String
        Dim strDir1 As String
        Dim strDir2 As String
        Dim strDir3 As String
        Dim strTempFilter As String
        strTempFilter = strFilter
        dm = strDirString
        If dm = "" Or String.IsNullOrEmpty(dm) Then
            dm = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Me.tbDirPath.Text = dm
        End If
        If strFilter = "" Or String.IsNullOrEmpty(strFilter) Then
            strTempFilter = "*.*"
        End If

        lbDirectories.Items.Clear()
        For Each strDir1 In My.Computer.FileSystem.GetDirectories(dm)
            ' Removing dm and then everything up to the first directory separator gives the bare name. This
            ' works whether or not dm ends in one: "C:\Docs\Pics" under "C:\Docs" gives "Pics",
            ' and "C:\Docs" under "C:\" gives "Docs".
            strDir3 = Mid(strDir1, Len(dm) + 1)
            lbDirectories.Items.Add(Mid(strDir3, InStr(strDir3, Path.DirectorySeparatorChar) + 1))
        Next
        lbFiles.Items.Clear()
        ' lbFiles holds names relative to dm, and the rename handler rebuilds full paths by
        ' joining tbDirPath and these names, so tbDirPath must still name the listed folder when
        ' Rename is pressed.
        For Each strDir2 In My.Computer.FileSystem.GetFiles(dm, FileIO.SearchOption.SearchTopLevelOnly, strTempFilter)
            strDir3 = Mid(strDir2, Len(dm) + 1)
            lbFiles.Items.Add(Mid(strDir3, InStr(strDir3, Path.DirectorySeparatorChar) + 1))
        Next

    End Sub

    ''' <summary>
    ''' Starts with original names kept and no numbering, lists the Documents folder with every file
    ''' shown, and fills the title and footer from the constants.
    ''' </summary>
    Private Sub frmFileRenamer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.rbDoNotRenumber.Checked = True
        Me.tbDirPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Me.tbFileFilter.Text = "*.*"

        updateFiles(Me.tbDirPath.Text, Me.tbFileFilter.Text)
        Me.lblFooter.Text = strCopyrightNotice
        Me.txtTitle.Text = strProgramName
    End Sub

    ''' <summary>
    ''' Re-lists on every keystroke in the filter box using the current folder, and a partly typed
    ''' pattern is applied as it stands.
    ''' </summary>
    Private Sub tbFileFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFileFilter.TextChanged
        updateFiles(Me.tbDirPath.Text, Me.tbFileFilter.Text)

    End Sub

    ''' <summary>
    ''' End stops the whole program at once.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub lbFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFiles.SelectedIndexChanged

        Dim intFileNum As Integer
        Dim strFileName As String

        intFileNum = Me.lbFiles.SelectedIndex
        If intFileNum > 0 Then

        End If
        If intFileNum >= 0 Then
            strFileName = Me.lbFiles.Items(intFileNum)
        End If
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    ''' <summary>
    ''' A new dialog replaces FolderBrowserDialog1 on each click and is preset to the current path.
    ''' SelectedPath is read whatever button closed the dialog. After Cancel with a preset path,
    ''' that same path comes back and the lists are just refreshed. With an empty box it comes back
    ''' empty and updateFiles falls back to Documents.
    ''' </summary>
    Private Sub btnGetDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDir.Click
        Dim strNewDir As String
        FolderBrowserDialog1 = New FolderBrowserDialog
        If Len(Me.tbDirPath.Text) > 0 Then
            FolderBrowserDialog1.SelectedPath = Me.tbDirPath.Text
        End If
        FolderBrowserDialog1.Description = "Choose the directory path to the location of the files to rename.  You can drag and copy folder contents in this dialog prior to starting the rename operations."
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.ShowDialog()
        strNewDir = FolderBrowserDialog1.SelectedPath
        Me.tbDirPath.Text = strNewDir
        updateFiles(strNewDir, Me.tbFileFilter.Text)

    End Sub

    ''' <summary>
    ''' Renames only the entries selected in lbFiles, in list order, using options read once before
    ''' the loop.
    ''' </summary>
    Private Sub btnRenameFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenameFiles.Click

        Dim dateFileDate As DateTime

        Dim curIdx As Integer
        Dim intExtPos As Integer
        Dim intNumber As Integer
        Dim intNumFilesListed As Integer
        Dim intRetVal As Integer
        Dim strNewFilename As String
        Dim strOrigFilename As String
        Dim strFileExt As String
        Dim strPath As String
        Dim strFileDate As String
        Dim intDatePosition As Integer
        Dim strNewPath As String = ""
        strNewFilename = ""
        strFileDate = ""


        Me.tbFeedback.Text = ""

        ' Val reads the leading number and gives 0 for text that does not start with one. The
        ' counter is raised before each selected file, so a starting number of 5 names the first
        ' file 6 and the next 7.
        intNumber = Val(Me.tbStartingNumber.Text)
        strPath = Trim(Me.tbDirPath.Text)

        intNumFilesListed = Me.lbFiles.Items.Count
        ' Nothing is renamed unless OK is chosen, but both branches end by refreshing the lists.
        intRetVal = MsgBox("Warning!!! This operation is NOT reversible.  Press Cancel if you do not wish to rename the files at this time", MsgBoxStyle.OkCancel, "Files Renaming")

        Dim strNonNumberedFiles As String
        Dim tempstrPrefix As String
        Dim tempstrSuffix As String
        If intRetVal = MsgBoxResult.Ok Then
            If (Me.cbAddPrefix.Checked = True) Then
                tempstrPrefix = Trim(Me.tbPrefix.Text)
            Else
                tempstrPrefix = ""
            End If
            If (cbAddSuffix.Checked = True) Then
                tempstrSuffix = Trim(Me.tbSuffix.Text)
            Else
                tempstrSuffix = ""
            End If

            Dim strToken As String
            strToken = Trim(Me.tbToken.Text)


            strFileDate = ""
            intDatePosition = 0
            ' If neither date button is checked, intDatePosition stays 0 and no date is inserted
            ' even when cbAddDate is ticked.
            If Me.rbDateBefore.Checked Then
                intDatePosition = constInsertDateBefore
            End If
            If Me.rbDateAfter.Checked Then
                intDatePosition = constInsertDateAfter
            End If
            ' The loop visits every listed entry, and GetSelected decides which ones are renamed.
            For curIdx = 0 To intNumFilesListed - 1
                If Me.lbFiles.GetSelected(curIdx) Then


                    strNonNumberedFiles = Me.lbFiles.Items(curIdx)
                    strNewFilename = strNonNumberedFiles
                    ' InStrRev finds the last dot, so only what follows it is kept as the extension:
                    ' "a.b.jpg" splits into "a.b" and ".jpg". A name with no dot gets an empty
                    ' extension.
                    intExtPos = InStrRev(strNonNumberedFiles, ".")
                    If intExtPos = 0 Then intExtPos = Len(strNonNumberedFiles) + 1
                    strOrigFilename = Mid(strNonNumberedFiles, 1, intExtPos - 1)
                    strFileExt = Mid(strNonNumberedFiles, intExtPos)

                    intNumber = intNumber + 1
                    If Me.cbAddDate.Checked Then
                        ' The date is the file's last-write time in local time, formatted as
                        ' yyyyMMdd. When cbAddDate is unchecked, strFileDate stays empty, so a
                        ' chosen date position adds nothing.
                        dateFileDate = IO.File.GetLastWriteTime(strPath + Path.DirectorySeparatorChar + strNonNumberedFiles)
                        strFileDate = Format(dateFileDate, "yyyyMMdd")
                    End If
                    ' If none of the three renumber options is checked, strNewFilename keeps the
                    ' original name set above, and token removal can still apply to it.
                    If Me.rbDoNotRenumber.Checked Then
                        strNewFilename = createNewFileNameAndPath(strOrigFilename, tempstrPrefix, intNumber, False, tempstrSuffix, strFileExt, strNewPath, strFileDate, intDatePosition)
                    ElseIf Me.rbRenumberRemoveOrigFilename.Checked Then
                        ' Passing an empty base drops the original name, leaving only prefix,
                        ' number, suffix, date and extension.
                        strNewFilename = createNewFileNameAndPath("", tempstrPrefix, intNumber, True, tempstrSuffix, strFileExt, strNewPath, strFileDate, intDatePosition)
                    ElseIf Me.rbRenumberKeepOrigFilename.Checked Then
                        strNewFilename = createNewFileNameAndPath(strOrigFilename, tempstrPrefix, intNumber, True, tempstrSuffix, strFileExt, strNewPath, strFileDate, intDatePosition)
                    End If
                    ' Token removal runs on the finished name with the date, prefix and extension
                    ' included, so a token can also cut into those parts.
                    If Me.cbRemoveToken.Checked Then
                        strNewFilename = removeTokenFromFilename(strNewFilename, strToken)
                    End If
                    If Len(strNewFilename) > 0 Then
                        ' The newest entry goes first, and older feedback is cut to its first 1000
                        ' characters, which keeps the box from growing on large batches.
                        tbFeedback.Text = strNonNumberedFiles + " becomes --> " + strNewFilename + "       " + Mid(tbFeedback.Text, 1, 1000)
                        renameMoveFile(strPath + Path.DirectorySeparatorChar + strNonNumberedFiles, strPath + Path.DirectorySeparatorChar + strNewFilename)
                    End If
                End If
                ' Repaints at index 0, 20, 40 and so on, whether or not that entry is selected, so
                ' the feedback box updates during long runs.
                If (curIdx Mod 20) = 0 Then Me.Refresh()
            Next

        Else
            intRetVal = MsgBox("operation canceled by user", MsgBoxStyle.Information, "Rename Canceled")
        End If
        updateFiles(Me.tbDirPath.Text, Me.tbFileFilter.Text)
    End Sub

    Private Sub lbWindowsDrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strDrive As String
        For Each strDrive In Directory.GetLogicalDrives()
        Next
    End Sub
    Private Sub updateDrivesList(ByVal winDir As String)
    End Sub

    Private Sub treeSubdirectories_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    End Sub


    ''' <summary>
    ''' Moves into the clicked subfolder by appending its name to tbDirPath and adds a separator
    ''' only when the path lacks one. "C:\" plus "Docs" gives "C:\Docs", and "C:\Docs" plus "Pics"
    ''' gives "C:\Docs\Pics".
    ''' </summary>
    Private Sub lbDirectories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDirectories.SelectedIndexChanged

        ' updateFiles clears this list, which can raise this event again with no selection.
        If Me.lbDirectories.SelectedIndex < 0 Then Exit Sub
        If Me.tbDirPath.Text.EndsWith(Path.DirectorySeparatorChar) Then
            Me.tbDirPath.Text = Me.tbDirPath.Text & (Me.lbDirectories.Items(Me.lbDirectories.SelectedIndex))
        Else
            Me.tbDirPath.Text = Me.tbDirPath.Text + Path.DirectorySeparatorChar & (Me.lbDirectories.Items(Me.lbDirectories.SelectedIndex))
        End If
        updateFiles(Me.tbDirPath.Text, Me.tbFileFilter.Text)

    End Sub

    Private Sub UpdateDirectories(ByVal strDirectory As String)
    End Sub

    ''' <summary>
    ''' Cuts tbDirPath back to its last separator to go one level up, so "C:\Docs\Pics" becomes
    ''' "C:\Docs".
    ''' </summary>
    Private Sub btnUpDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpDir.Click
        Dim intRevChar As Integer

        Dim strDir1 As String
        Dim strDir2 As String

        strDir1 = Me.tbDirPath.Text
        ' The path must contain a directory separator. "C:\Docs" becomes "C:", and the step below turns a
        ' bare drive into "C:\", so at the root the path stays "C:\".
        intRevChar = InStrRev(strDir1, Path.DirectorySeparatorChar)
        strDir2 = Mid(strDir1, 1, intRevChar - 1)
        If (InStr(strDir2, Path.DirectorySeparatorChar) = 0) Then
            strDir2 = strDir2 & Path.DirectorySeparatorChar
        End If
        Me.tbDirPath.Text = strDir2
        updateFiles(Me.tbDirPath.Text, Me.tbFileFilter.Text)
    End Sub


    ''' <summary>
    ''' Builds the help text by concatenation and shows it in one message box, without changing any
    ''' rename setting.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Const strCrLf As String = vbCrLf
        Dim strHelp As String = ""
        strHelp = strHelp & "HISTORY" & strCrLf
        strHelp = strHelp & "The FileRenamer utility was originally created for renaming image filenames to aid in creating website albums."
        strHelp = strHelp & "One of the key purposes of the original application was to rename files by removing the original name and replacing it with a prefix token and then an index number to provide files with sequential names (name001.jpg, name002.jpg, etc.).  " & strCrLf
        strHelp = strHelp & "Future enhancements gave users the option to NOT renumber the files, to provide a suffix to the name before the file extension, and to remove a token from inside the filename (to remove part of the filename). " & strCrLf
        strHelp = strHelp & "To assist with document management, a capability was added to put the date the file was last modified to the start or end of the filename in yyyyMMdd format (so January 5, 2005 would become 20050105)." & strCrLf & strCrLf
        strHelp = strHelp & "STRATEGIES:" & strCrLf
        strHelp = strHelp & "Move files that need to be renamed to a new directory, so that only the files which need to have names updated are in the directory." & strCrLf
        strHelp = strHelp & "For image files, if you have different versions of the same file (such as full-sized raw, full-sized retouched without logos, full-sized retouched with logos, web-sized), use the SUFFIX feature to indicate the revision type for the file (raw,R,RL,web)." & strCrLf
        strHelp = strHelp & "For document management systems, use the PREFIX field to indicate the document type (po - Purchase Order, inv - Invoice, adv - Advertisement, cnt - Contract, etc.)" & strCrLf & strCrLf
        strHelp = strHelp & "OPERATIONAL NOTES" & strCrLf
        strHelp = strHelp & "Multi-Select the files you wish to rename.  Then specify any Prefix or Suffix for the file names.  You can autonumber files by specifying one of the Renumbering options (there are no leading zeros allowed). Once you press RENAME - there is no way to 'undo' the operation.  Use carefully!"
        strHelp = strHelp & "Order of changes are Prefix / Suffix added to filename, then file renumbering, then date added, then token removal."

        MsgBox(strHelp, MsgBoxStyle.Information, "Help - Instructions")
    End Sub
End Class
