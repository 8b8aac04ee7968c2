''' <summary>
''' Drives frmFileRenamer as a user would, in a fresh temporary folder. The modal boxes are
''' answered from a timer on the UI thread, which keeps each box's caption.
''' </summary>
Public Class FileRenamerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random folder under the temp path, so no test sees files
    ''' left by another.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The startup test replaces this form with one built by the application, and Dispose closes
    ''' whichever form is current.
    ''' </summary>
    Private form As New frmFileRenamer
    ''' <summary>
    ''' Captions are recorded in the order the timer finds modal boxes, so a box seen on more than
    ''' one tick is recorded more than once; tests compare with Distinct.
    ''' </summary>
    Private ReadOnly captions As New List(Of String)
    ''' <summary>
    ''' The default answer accepts a box; a test that needs another answer replaces it before the
    ''' click that opens the box.
    ''' </summary>
    Private answer As Action(Of Form) = Sub(box) box.DialogResult = DialogResult.OK
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, and a modal box runs its own message loop, so
    ''' ticks still arrive while PerformClick is waiting for the box to close.
    ''' </summary>
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Public Sub New()
        ' The Pics subfolder holding one file gives the directory list and the navigation tests a
        ' known child.
        Directory.CreateDirectory(Path.Combine(dir, "Pics"))
        File.WriteAllText(Path.Combine(dir, "Pics", "inner.txt"), "")
        answerer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed before the form closes, so no tick answers a box during teardown.
        answerer.Dispose()
        form.Close()
        ' The recursive delete also removes files that tests renamed or created.
        Directory.Delete(dir, True)
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        ' The snapshot is needed because answering a box can close it and change OpenForms during
        ' the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If box IsNot form AndAlso box.Visible AndAlso box.Modal Then
                captions.Add(box.Text)
                answer(box)
            End If
        Next
    End Sub

    ' Shows the form, types the folder into the path box and retypes the filter, which lists it.
    Private Sub ShowFolder(ByVal ParamArray files() As String)
        ' Each file's content is its own name.
        For Each name As String In files
            File.WriteAllText(Path.Combine(dir, name), name)
        Next
        form.Show()
        form.tbDirPath.Text = dir
        ' The filter is set to a value other than the default "*.*", so the text really changes
        ' and the change event fires.
        form.tbFileFilter.Text = "*"
    End Sub

    Private Sub RenameSelected(ByVal ParamArray names() As String)
        For Each name As String In names
            ' A name not in the list gives index -1, and SetSelected then throws, so a misspelt
            ' name fails the test.
            form.lbFiles.SetSelected(form.lbFiles.Items.IndexOf(name), True)
        Next
        ' The click handler runs to the end, with any boxes answered by the timer, before
        ' PerformClick returns.
        form.btnRenameFiles.PerformClick()
    End Sub

    Private Function FilesOnDisk() As String()
        ' Only files are returned, so the Pics folder never appears in these results.
        Return BareNames(Directory.GetFiles(dir))
    End Function

    Private Shared Function Items(ByVal list As ListBox) As String()
        Return Sorted(list.Items.Cast(Of String))
    End Function

    Private Shared Function BareNames(ByVal paths As IEnumerable(Of String)) As String()
        Return Sorted(paths.Select(Function(f) Path.GetFileName(f)))
    End Function

    Private Shared Function Sorted(ByVal names As IEnumerable(Of String)) As String()
        ' Ordinal order makes comparisons independent of culture and of the order the file system
        ' returns.
        Return names.OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsTitleDefaultsAndMyDocuments()
        Dim program As New Program
        ' The form is built through the application's own startup path, so the title, footer and
        ' defaults are checked as the application sets them.
        form = program.CreateMainForm()
        form.Show()
        Dim docs As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Assert.Equal("Whitfield FileRenamer Utility ver 3.3", form.txtTitle.Text)
        Assert.StartsWith("©1994-2008 Jordan Whitfield", form.lblFooter.Text)
        Assert.True(form.rbDoNotRenumber.Checked)
        Assert.Equal("*.*", form.tbFileFilter.Text)
        Assert.Equal(docs, form.tbDirPath.Text)
        ' Both lists are checked against the real Documents folder, read at the time the test
        ' runs.
        Assert.Equal(BareNames(Directory.GetDirectories(docs)), Items(form.lbDirectories))
        Assert.Equal(BareNames(Directory.GetFiles(docs)), Items(form.lbFiles))
    End Sub

    <Fact>
    Public Sub GetDirectoryListsTheChosenFolderAndKeepsItOnCancel()
        ShowFolder()
        answer = Sub(box) ChooseFolder(box, Path.Combine(dir, "Pics"))
        form.btnGetDir.PerformClick()
        Assert.Equal(Path.Combine(dir, "Pics"), form.tbDirPath.Text)
        Assert.Equal({"inner.txt"}, Items(form.lbFiles))

        ' After a cancelled choice, both the path and the file list keep the folder chosen before.
        answer = Sub(box) box.DialogResult = DialogResult.Cancel
        form.btnGetDir.PerformClick()
        Assert.Equal(Path.Combine(dir, "Pics"), form.tbDirPath.Text)
        Assert.Equal({"inner.txt"}, Items(form.lbFiles))
    End Sub

    <Fact>
    Public Sub ChooseSubdirectoryAppendsItAndListsIt()
        ShowFolder("a.txt")
        ' Setting SelectedIndex raises the list's selection change, which is what a user's click
        ' would trigger.
        form.lbDirectories.SelectedIndex = form.lbDirectories.Items.IndexOf("Pics")
        Assert.Equal(Path.Combine(dir, "Pics"), form.tbDirPath.Text)
        Assert.Equal({"inner.txt"}, Items(form.lbFiles))
    End Sub

    <Fact>
    Public Sub UpALevelGoesToTheParentAndStaysAtTheRoot()
        ShowFolder("a.txt")
        form.tbDirPath.Text = Path.Combine(dir, "Pics")
        form.btnUpDir.PerformClick()
        Assert.Equal(dir, form.tbDirPath.Text)
        Assert.Equal({"Pics"}, Items(form.lbDirectories))
        Assert.Equal({"a.txt"}, Items(form.lbFiles))

        ' At the root, going up leaves the path unchanged and lists the root's own folders.
        Dim root As String = Path.GetPathRoot(dir)
        form.tbDirPath.Text = root
        form.btnUpDir.PerformClick()
        Assert.Equal(root, form.tbDirPath.Text)
        Assert.Equal(BareNames(Directory.GetDirectories(root)), Items(form.lbDirectories))
    End Sub

    <Fact>
    Public Sub FilterListsOnlyMatchingNamesAndAnEmptyFilterListsAll()
        ShowFolder("a.txt", "b.jpg", "c.txt")
        form.tbFileFilter.Text = "*.txt"
        Assert.Equal({"a.txt", "c.txt"}, Items(form.lbFiles))
        form.tbFileFilter.Text = ""
        Assert.Equal({"a.txt", "b.jpg", "c.txt"}, Items(form.lbFiles))
    End Sub

    <Fact>
    Public Sub RenameBuildsEachSelectedNameAndReportsIt()
        ShowFolder("scan.pdf", "other.txt")
        ' A fixed last-write time makes the date part of the new name predictable.
        File.SetLastWriteTime(Path.Combine(dir, "scan.pdf"), New DateTime(2008, 1, 5, 12, 0, 0))
        form.cbAddPrefix.Checked = True
        form.tbPrefix.Text = "po"
        form.cbAddSuffix.Checked = True
        form.tbSuffix.Text = "R"
        form.rbRenumberKeepOrigFilename.Checked = True
        form.cbAddDate.Checked = True
        form.rbDateAfter.Checked = True
        RenameSelected("scan.pdf")
        ' The new name is built as prefix, original name, number, suffix and date, then the
        ' extension.
        Assert.Equal({"other.txt", "poscan1001R20080105.pdf"}, FilesOnDisk())
        Assert.Equal({"other.txt", "poscan1001R20080105.pdf"}, Items(form.lbFiles))
        Assert.StartsWith("scan.pdf becomes --> poscan1001R20080105.pdf", form.tbFeedback.Text)
        Assert.Contains("Files Renaming", captions)
    End Sub

    <Fact>
    Public Sub CancelRenamesNothingAndSaysSo()
        ShowFolder("a.txt")
        form.cbAddPrefix.Checked = True
        form.tbPrefix.Text = "x"
        answer = Sub(box) box.DialogResult = DialogResult.Cancel
        RenameSelected("a.txt")
        Assert.Equal({"a.txt"}, FilesOnDisk())
        ' After Cancel, a second box follows the confirmation, and no file is renamed.
        Assert.Equal({"Files Renaming", "Rename Canceled"}, captions.Distinct())
        Assert.Empty(form.lbFiles.SelectedItems)
    End Sub

    <Fact>
    Public Sub HelpShowsTheInstructionsBox()
        form.Show()
        form.btnHelp.PerformClick()
        Assert.Equal({"Help - Instructions"}, captions.Distinct())
    End Sub

    ' Files are numbered in list order, which follows the file system here.
    <Theory>
    <InlineData("rbDoNotRenumber", "x{0}.txt")>
    <InlineData("rbRenumberRemoveOrigFilename", "x{1}.txt")>
    <InlineData("rbRenumberKeepOrigFilename", "x{0}{1}.txt")>
    Public Sub RenumberModesNumberSelectedFilesFromStartPlusOne(ByVal mode As String, ByVal pattern As String)
        ShowFolder("a.txt", "b.txt", "c.txt")
        form.cbAddPrefix.Checked = True
        form.tbPrefix.Text = "x"
        form.tbStartingNumber.Text = "7"
        CType(form.Controls.Find(mode, True).Single(), RadioButton).Checked = True
        ' Here a.txt and c.txt are selected in list order and b.txt is left out.
        Dim selected As String() = form.lbFiles.Items.Cast(Of String).Where(Function(f) f <> "b.txt").ToArray()
        RenameSelected(selected)
        Dim expected As New List(Of String) From {"b.txt"}
        For i As Integer = 0 To 1
            ' For example, with the keep-name mode and start 7, a.txt becomes xa8.txt, c.txt
            ' becomes xc9.txt, and b.txt keeps its name.
            expected.Add(String.Format(pattern, Path.GetFileNameWithoutExtension(selected(i)), 8 + i))
        Next
        Assert.Equal(Sorted(expected), FilesOnDisk())
    End Sub

    <Theory>
    <InlineData("rbDateBefore", "20080105a.txt")>
    <InlineData("rbDateAfter", "a20080105.txt")>
    Public Sub DateGoesBeforeOrAfterTheName(ByVal position As String, ByVal expected As String)
        ShowFolder("a.txt")
        File.SetLastWriteTime(Path.Combine(dir, "a.txt"), New DateTime(2008, 1, 5, 12, 0, 0))
        form.cbAddDate.Checked = True
        CType(form.Controls.Find(position, True).Single(), RadioButton).Checked = True
        RenameSelected("a.txt")
        Assert.Equal({expected}, FilesOnDisk())
    End Sub

    <Fact>
    Public Sub TokenIgnoresCaseAndGoesOnceAndTheExtensionStartsAtTheLastDot()
        ' The file "notes" has no extension, and "a.b.jpg" has an inner dot before the real
        ' extension.
        ShowFolder("Trip_trip.jpg", "notes", "a.b.jpg")
        form.cbAddSuffix.Checked = True
        form.tbSuffix.Text = "X"
        form.cbRemoveToken.Checked = True
        form.tbToken.Text = "TRIP"
        RenameSelected("Trip_trip.jpg", "notes", "a.b.jpg")
        ' "TRIP" removes only the first "Trip", leaving "_trip"; the suffix goes before the last
        ' dot, or at the end when there is no dot.
        Assert.Equal({"_tripX.jpg", "a.bX.jpg", "notesX"}, FilesOnDisk())
    End Sub

    <Fact>
    Public Sub StartingNumberThatIsNotANumberCountsFromOne()
        ShowFolder("a.txt")
        form.cbAddPrefix.Checked = True
        form.tbPrefix.Text = "n"
        form.rbRenumberRemoveOrigFilename.Checked = True
        form.tbStartingNumber.Text = "abc"
        RenameSelected("a.txt")
        ' With "abc" as the start, the remove-name mode gives the first file the number 1.
        Assert.Equal({"n1.txt"}, FilesOnDisk())
    End Sub

    ' Clicks down the dialog's tree from My Computer to the folder, one node per folder with
    ' its path in Tag, then clicks OK.
    Private Shared Sub ChooseFolder(ByVal box As Form, ByVal folder As String)
        ' Single fails unless the dialog has exactly one tree.
        Dim tree As TreeView = AllControls(box).OfType(Of TreeView).Single()
        Dim node As TreeNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "My Computer")
        Dim folders As New Stack(Of String)
        Do While folder IsNot Nothing
            folders.Push(folder)
            ' GetDirectoryName returns Nothing above the root, which ends the loop; the stack then
            ' yields the root first and the target last, matching the tree's nesting.
            folder = Path.GetDirectoryName(folder)
        Loop
        For Each ancestor As String In folders
            node.Expand()
            ' Nodes are matched by the full path in Tag, not by display text, so shown names do
            ' not matter.
            node = node.Nodes.Cast(Of TreeNode).Single(Function(n) CStr(n.Tag) = ancestor)
        Next
        tree.SelectedNode = node
        AllControls(box).OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Controls are listed depth-first, each parent before its children, so controls nested in
        ' panels are found too.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Starts the program's main form the way My.MyApplication does.</summary>
    Private Class Program
        Inherits Global.FileRenamer2008.My.MyApplication
        Public Function CreateMainForm() As frmFileRenamer
            ' OnCreateMainForm sets MainForm without starting a message loop, so the test can show
            ' the form itself.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class
End Class
