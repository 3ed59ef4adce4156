' Drives the real Form1 as a user would: boxes and radio buttons are set, buttons are clicked,
' and the modal dialogs are answered from a timer. Each test works in a new temporary folder.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and calls Dispose after it, so every
    ''' test gets its own random folder and its own form.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The folder is deleted recursively, together with any files a test renamed in it.
        Directory.Delete(folder, True)
    End Sub

    ' Makes the files, shows the form and picks the folder with Select Directory; whileOpen runs
    ' while its dialog is open.
    Private Sub Open(names As String(), Optional whileOpen As Action = Nothing)
        Directory.CreateDirectory(folder)
        For Each name In names
            File.WriteAllText(Path.Combine(folder, name), name)
        Next
        form.Show()
        ' The folder is typed into the box first, so the dialog that opens on the next click can
        ' start from it.
        form.txtDirectory.Text = folder
        ' Answer must be armed before the click, because PerformClick opens a modal dialog and
        ' does not return until that dialog has been closed.
        Answer({"OK"}, whileOpen)
        form.btnSelectDirectory.PerformClick()
        ' Stops here, before any rename, when another folder was picked.
        Assert.Equal(folder, form.txtDirectory.Text)
    End Sub

    ' Clicks, in order, the named button of each modal dialog that opens next. whileOpen runs
    ' once, while the first dialog is open.
    Private Sub Answer(buttons As String(), Optional whileOpen As Action = Nothing)
        Dim pending As New Queue(Of String)(buttons)
        ' A Tick-based timer still fires inside the modal dialog's message loop, on the UI thread,
        ' so the handler can find and click the dialog's buttons while the test waits on
        ' PerformClick.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim target As Button = Nothing
                ' Every open form except the main one is searched for the button named at the head
                ' of the queue; if several match, the last one wins.
                For Each dialog As Form In Application.OpenForms
                    If dialog IsNot form Then target = FindButton(dialog, pending.Peek())
                Next
                ' Either no dialog is up yet or its button is not there, so the timer tries again
                ' 50 ms later without using up a queued name.
                If target Is Nothing Then Return
                ' whileOpen is cleared after its one call, so later dialogs in the same queue do
                ' not run it again.
                If whileOpen IsNot Nothing Then whileOpen() : whileOpen = Nothing
                pending.Dequeue()
                ' The timer is stopped before the last click, so no further tick runs while the
                ' final dialog closes.
                If pending.Count = 0 Then timer.Stop()
                target.PerformClick()
            End Sub
        timer.Start()
    End Sub

    Private Function FindButton(parent As Control, text As String) As Button
        ' Only direct children are searched, so a button inside a panel or other container is not
        ' found.
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text = text Then Return child
        Next
        Return Nothing
    End Function

    Private Function Items(list As ListBox) As String()
        ' Cast(Of String) throws if an item in the list is not a string.
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    Private Function Files() As String()
        ' Names are sorted so that comparisons do not depend on the order the file system returns.
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub SelectDirectory_OpensAtTypedFolder_AndListsItsFiles()
        ' The box is emptied while the dialog is open, so the assert in Open passes only if the
        ' form writes the chosen folder back into the box.
        Open({"a.txt", "b.jpg"}, Sub() form.txtDirectory.Text = "")
        Assert.Equal({"a.txt", "b.jpg"}, Items(form.lstFiles).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Public Sub FilterFiles_ListsMatches_AndAllWhenUnchecked()
        Open({"a.txt", "b.txt", "c.jpg"})
        ' Setting the text alone refreshes the list, with no click, and the filter checkbox is
        ' expected to start checked.
        form.txtFilter.Text = "*.txt"
        Assert.Equal({"a.txt", "b.txt"}, Items(form.lstFiles).OrderBy(Function(f) f))

        form.chkFilter.Checked = False
        Assert.Equal(3, form.lstFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub FilterChange_RebuildsOutputNames()
        Open({"a.txt", "b.txt", "c.jpg"})
        form.txtFilter.Text = "*.txt"
        form.rdbtnAddBeginning.Checked = True
        form.txtAddBeginning.Text = "new_"
        ' The output list is rebuilt from the new filter, so only c.jpg remains and becomes
        ' new_c.jpg.
        form.txtFilter.Text = "*.jpg"
        Assert.Equal({"new_c.jpg"}, Items(form.lstFilesOut))

        form.chkFilter.Checked = False
        Assert.Equal(Items(form.lstFiles).Select(Function(f) "new_" & f), Items(form.lstFilesOut))
    End Sub

    <Fact>
    Public Sub AddString_ToBeginningAndEnd()
        Open({"a.txt", "b.txt"})
        form.rdbtnAddBeginning.Checked = True
        form.txtAddBeginning.Text = "new_"
        Assert.Equal(Items(form.lstFiles).Select(Function(f) "new_" & f), Items(form.lstFilesOut))

        form.rdbtnAddEnd.Checked = True
        form.txtAddEnd.Text = ".bak"
        Assert.Equal(Items(form.lstFiles).Select(Function(f) f & ".bak"), Items(form.lstFilesOut))
    End Sub

    <Fact>
    Public Sub SubtractCharacters_FromBeginningAndEnd()
        Open({"abcdef", "ghijkl"})
        form.rdbtnSubtractBeginning.Checked = True
        ' Non-digits are dropped from the count box, so "x2" becomes 2, and "abcdef" becomes
        ' "cdef".
        form.txtSubtractBeginning.Text = "x2"
        Assert.Equal("2", form.txtSubtractBeginning.Text)
        Assert.Equal(Items(form.lstFiles).Select(Function(f) f.Substring(2)), Items(form.lstFilesOut))

        ' 6 is the full length of both names, so removing that many counts as too large and the
        ' output list is left empty.
        form.txtSubtractBeginning.Text = "6"
        Assert.Equal("Subtraction too large", form.lblStatus.Text)
        Assert.Empty(form.lstFilesOut.Items)

        form.rdbtnSubtractEnd.Checked = True
        form.txtSubtractEnd.Text = "2"
        ' Removing 2 from the end keeps the first 4 characters, for example "abcdef" becomes
        ' "abcd".
        Assert.Equal(Items(form.lstFiles).Select(Function(f) f.Substring(0, 4)), Items(form.lstFilesOut))

        form.txtSubtractEnd.Text = "6"
        Assert.Equal("Subtraction too large", form.lblStatus.Text)
        Assert.Empty(form.lstFilesOut.Items)
    End Sub

    <Fact>
    Public Sub ReplaceEntireString_NumbersTheHashes()
        Open({"a.txt", "b.txt", "c.txt"})
        form.rdbtnReplaceAll.Checked = True
        ' The run of # is replaced by the file's index from 0, padded to the number of hashes, so
        ' ## gives 00, 01 and 02.
        form.txtReplaceString.Text = "img_##.txt"
        Assert.Equal({"img_00.txt", "img_01.txt", "img_02.txt"}, Items(form.lstFilesOut))

        form.txtReplaceString.Text = "img.txt"
        Assert.Equal("Replacement requires at least one #", form.lblStatus.Text)
        Assert.Empty(form.lstFilesOut.Items)
    End Sub

    <Fact>
    Public Sub ReplaceSubstring()
        Open({"x1.txt", "y1.txt"})
        form.rdbtnReplaceSubstring.Checked = True
        form.txtSubstring.Text = "1"
        form.txtSubstringReplace.Text = "2"
        Assert.Equal(Items(form.lstFiles).Select(Function(f) f.Replace("1", "2")), Items(form.lstFilesOut))
    End Sub

    <Fact>
    Public Sub RepeatedOutputName_SelectsEveryCopy()
        Open({"a.txt", "b.txt", "cc.txt"})
        form.rdbtnSubtractBeginning.Checked = True
        ' Removing one leading character turns both a.txt and b.txt into ".txt", and cc.txt into
        ' c.txt, so two outputs clash.
        form.txtSubtractBeginning.Text = "1"
        Assert.Equal("Repeated Output Name", form.lblStatus.Text)
        Assert.Equal(Items(form.lstFilesOut).Where(Function(f) f = ".txt"), form.lstFilesOut.SelectedItems.Cast(Of String)())
        Assert.Equal(2, form.lstFilesOut.SelectedItems.Count)

        ' Rename Files then renames nothing.
        Answer({"Yes"})
        form.btnRename.PerformClick()
        Assert.Equal({"a.txt", "b.txt", "cc.txt"}, Files())
    End Sub

    <Fact>
    Public Sub RenameFiles_AsksFirst_ThenRenamesOnDisk()
        Open({"a.txt", "b.txt", "c.txt"})
        form.rdbtnReplaceSubstring.Checked = True
        form.txtSubstring.Text = "a"
        form.txtSubstringReplace.Text = "new_a"
        ' Answering No to the confirmation leaves every file as it was.
        Answer({"No"})
        form.btnRename.PerformClick()
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, Files())

        ' b.txt is on disk, though filtered out of the list, so nothing is renamed.
        form.txtFilter.Text = "a*"
        ' With only a.txt listed, replacing "a" with "b" gives b.txt, which is already on disk.
        form.txtSubstringReplace.Text = "b"
        Answer({"Yes"})
        form.btnRename.PerformClick()
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, Files())
        Assert.Equal("Repeated Output Name", form.lblStatus.Text)
        form.txtFilter.Text = "*"
        form.txtSubstringReplace.Text = "new_a"

        ' b.txt and c.txt keep their names: they stay as they are while a.txt is renamed.
        Answer({"Yes", "OK"})
        form.btnRename.PerformClick()
        Assert.Equal({"b.txt", "c.txt", "new_a.txt"}, Files())
        ' The input list is reloaded from disk after the rename.
        Assert.Equal(Files(), Items(form.lstFiles).OrderBy(Function(f) f))
        ' After a successful rename the form unchecks the operation and clears the output list.
        Assert.False(form.rdbtnReplaceSubstring.Checked)
        Assert.Empty(form.lstFilesOut.Items)
    End Sub

End Class
