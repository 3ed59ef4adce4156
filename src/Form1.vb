Public Class Form1

    '*Seleect Directory to Load Files from
    Private Sub btnSelectDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDirectory.Click
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog
        fbd.ShowNewFolderButton = False

        ' The dialog opens at the folder already entered.
        If txtDirectory.Text <> "" Then
            fbd.SelectedPath = txtDirectory.Text
        End If

        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDirectory.Text = fbd.SelectedPath

            ' The preview is built from lstFiles, so it is refreshed after the file list is
            ' reloaded.
            showFiles()
            updateAction()
        End If

    End Sub
    'End on Select Directory Button Press

    'Method that Gets Files from the Directory and Filter
    Private Sub showFiles()
        Dim fileName As String
        Dim pattern As String

        lstFiles.Items.Clear()

        pattern = txtDirectory.Text + "/"

        If chkFilter.Checked Then
            pattern = pattern + txtFilter.Text
        Else
            pattern = pattern + "*"
        End If

        ' Dir with a pattern starts a search and Dir() with no argument returns the next match
        ' from that same search. An empty string ends the loop.
        fileName = Dir(pattern)
        While fileName <> ""
            lstFiles.Items.Add(fileName)
            fileName = Dir()
        End While

    End Sub
    'End of Method That Fetches Files

    'Shows File Changes when Filter Check is Changed
    Private Sub chkFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilter.CheckedChanged

        showFiles()
        updateAction()

    End Sub
    'End of filter Check Changes

    'Shows File Changes when Filter String is Modified
    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged

        If chkFilter.Checked Then
            showFiles()
            updateAction()
        End If

    End Sub
    'End of Filter String Modification

    '***Events based on Updating Action

    'When Replace Substring is Selected
    Private Sub rdbtnReplaceSubstring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnReplaceSubstring.CheckedChanged

        updateAction()

    End Sub

    'When Add Beginning is Selected
    Private Sub rdbtnAddBeginning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAddBeginning.CheckedChanged

        updateAction()

    End Sub

    'When Add End is Selected
    Private Sub rdbtnAddEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAddEnd.CheckedChanged

        updateAction()

    End Sub

    'When Subtract Beginning is Selected
    Private Sub rdbtnSubtractBeginning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnSubtractBeginning.CheckedChanged

        updateAction()

    End Sub

    'When Subtract End is Selected
    Private Sub rdbtnSubtractEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnSubtractEnd.CheckedChanged

        updateAction()

    End Sub

    'When Replace All is Selected
    Private Sub rdbtnReplaceAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnReplaceAll.CheckedChanged

        updateAction()

    End Sub
    '*** End of Events based on Updating Action

  'Update Action Based on Add to Beginning TextBox Changes
    Private Sub txtAddBeginning_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddBeginning.TextChanged

        updateAction()

    End Sub

    'Update Action Based on Add to End TextBox Changes
    Private Sub txtAddEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddEnd.TextChanged

        updateAction()

    End Sub

    'Update Action Based on Subtract from Beginning TextBox Changes
    Private Sub txtSubtractBeginning_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubtractBeginning.TextChanged

        Dim i As Integer = 0

        '*Filter Numbers Only
        Do While i < txtSubtractBeginning.Text.Length And txtSubtractBeginning.Text <> ""
            ' The index only advances past a digit, because Remove shifts the next character into
            ' position i. Assigning Text raises this handler again, so the nested run checks the
            ' shortened text as well.
            If Char.IsDigit(txtSubtractBeginning.Text.Substring(i, 1)) = False Then
                txtSubtractBeginning.Text = txtSubtractBeginning.Text.Remove(i, 1)
            Else
                i += 1
            End If

        Loop
        '*End Number Only Filter
        updateAction()

    End Sub

    'Update Action Based on Subtract from End TextBox Changes
    Private Sub txtSubtractEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubtractEnd.TextChanged

        Dim i As Integer = 0

        '*Filter Numbers Only
        Do While i < txtSubtractEnd.Text.Length And txtSubtractEnd.Text <> ""
            ' Same digit-only filter as the beginning box: i stays put after a removal because the
            ' following character moves into slot i.
            If Char.IsDigit(txtSubtractEnd.Text.Substring(i, 1)) = False Then
                txtSubtractEnd.Text = txtSubtractEnd.Text.Remove(i, 1)
            Else
                i += 1
            End If

        Loop
        '*End Number Only Filter
        updateAction()

    End Sub

    'Update Action Based on Replace All String Changes
    Private Sub txtReplaceString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceString.TextChanged

        updateAction()

    End Sub

    'Update Action Based on Replace SubString String Changes
    Private Sub txtSubstringReplace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubstringReplace.TextChanged

        updateAction()

    End Sub

    'Update Action Based on Substring String Changes
    Private Sub txtSubstring_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubstring.TextChanged

        updateAction()

    End Sub

    '/*Method for Updating Action to Output Names
    Private Sub updateAction()

        Dim file As String
        Dim i As Integer
        Dim replacement As String
        Dim count As Integer = 0
        Dim lstChek As ListBox
        Dim repeatName As String
        Dim flag As Boolean
        'End of Initalize

        '*Set Text of Message to Nothing
        lblStatus.Text = ""

        '*Enable/Disable Textboxes Based on RadioButtons - Corespons to Selected RadioButton
        txtAddBeginning.Enabled = rdbtnAddBeginning.Checked
        txtAddEnd.Enabled = rdbtnAddEnd.Checked
        txtSubtractBeginning.Enabled = rdbtnSubtractBeginning.Checked
        txtSubtractEnd.Enabled = rdbtnSubtractEnd.Checked
        txtReplaceString.Enabled = rdbtnReplaceAll.Checked
        txtSubstring.Enabled = rdbtnReplaceSubstring.Checked
        txtSubstringReplace.Enabled = rdbtnReplaceSubstring.Checked
        '*End of Enable/Disable Modifications

        lstFilesOut.Items.Clear()
        '**Add to Beginning

        If rdbtnAddBeginning.Checked = True Then
            For Each file In lstFiles.Items
                lstFilesOut.Items.Add(txtAddBeginning.Text + file)
            Next
            '**Add to End
        ElseIf rdbtnAddEnd.Checked = True Then
            For Each file In lstFiles.Items
                lstFilesOut.Items.Add(file + txtAddEnd.Text)
            Next
            '**Subtract from Beginning
        ElseIf rdbtnSubtractBeginning.Checked = True Then
            For Each file In lstFiles.Items
                If txtSubtractBeginning.Text <> "" Then
                    ' At least one character must remain. On failure the whole preview is cleared,
                    ' so its count no longer matches lstFiles and Rename does nothing.
                    If file.Length <= Val(txtSubtractBeginning.Text) Then
                        lstFilesOut.Items.Clear()
                        lblStatus.Text = "Subtraction too large"

                        Exit For
                    Else
                        ' The text box value is converted to the start index, so "abcdef" with 2
                        ' gives "cdef".
                        lstFilesOut.Items.Add(file.Substring(txtSubtractBeginning.Text))
                    End If
                End If

            Next
            '**Subtract from End
        ElseIf rdbtnSubtractEnd.Checked = True Then
            For Each file In lstFiles.Items
                If txtSubtractEnd.Text <> "" Then
                    If file.Length <= Val(txtSubtractEnd.Text) Then
                        lstFilesOut.Items.Clear()
                        lblStatus.Text = "Subtraction too large"
                        Exit For
                    Else
                        ' For example, "abcdef" with 2 gives "abcd".
                        lstFilesOut.Items.Add(file.Substring(0, file.Length - Val(txtSubtractEnd.Text)))
                    End If
                End If

            Next
            '**Replace String
        ElseIf rdbtnReplaceAll.Checked = True Then

            '*Get Limits for Hash Marks
            replacement = txtReplaceString.Text
            Dim hsh1 As Integer = replacement.IndexOf("#")
            Dim hsh2 As Integer = replacement.LastIndexOf("#")
            ' Numbering starts at 0 on every rebuild and follows the order of lstFiles. The
            ' original names are not used.
            count = 0

            If hsh1 >= 0 Then
                For Each file In lstFiles.Items

                    ' Everything from the first to the last # becomes the counter, zero-padded to
                    ' that span. For example, "img_###.jpg" with count 7 gives "img_007.jpg". A
                    ' count wider than the span is not cut, so 1000 gives "img_1000.jpg".
                    lstFilesOut.Items.Add(replacement.Substring(0, hsh1) + count.ToString.PadLeft((hsh2 - hsh1) + 1, "0"c) + replacement.Substring(hsh2 + 1))
                    count += 1
                Next
            Else
                lblStatus.Text = "Replacement requires at least one #"
            End If

            '**Replace Substring
        ElseIf rdbtnReplaceSubstring.Checked = True Then
            ' String.Replace rejects an empty search string, so no preview is built until one is
            ' entered. Every occurrence in each name is replaced.
            If txtSubstring.Text <> "" Then
                For Each file In lstFiles.Items

                    lstFilesOut.Items.Add(file.Replace(txtSubstring.Text, txtSubstringReplace.Text))
                Next

            End If

        End If


        ' A hidden sorted copy puts equal names next to each other, so one pass comparing
        ' neighbours finds a duplicate. Only the first repeated name is reported.
        lstChek = New ListBox 'Sets lstChek Up
        For Each file In lstFilesOut.Items
            lstChek.Items.Add(file)

        Next file
        lstChek.Sorted = True 'Sorts lstChek

        repeatName = ""
        flag = False


        For Each file In lstChek.Items
            If file = repeatName Then
                lblStatus.Text = "Repeated Output Name"
                flag = True
                Exit For
            Else
                repeatName = file
            End If
        Next

        If flag Then
            For i = 0 To lstFilesOut.Items.Count - 1
                ' lstFilesOut allows multiple selection, so every copy of the repeated name is
                ' highlighted and all other rows are deselected.
                lstFilesOut.SetSelected(i, (lstFilesOut.Items(i).ToString = repeatName))
            Next
        End If

    End Sub
    '/*End of Update Action

    'Button Rename Push Event
    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click

        Dim oldname As String
        Dim newname As String
        Dim j As Integer

        Dim answer As Object

        answer = MsgBox("Are you sure you want to rename all the files?", MsgBoxStyle.YesNo)

        If answer = MsgBoxResult.Yes Then

            ' Renaming pairs lstFiles and lstFilesOut by index, so it only runs when both lists
            ' hold the same number of entries. No file is renamed when a new name is repeated or
            ' names a file still on disk when its turn comes; listed file j before it is gone by then.
            If lstFilesOut.Items.Count = lstFiles.Items.Count Then
                For i = 0 To lstFiles.Items.Count - 1
                    newname = lstFilesOut.Items.Item(i).ToString
                    j = lstFiles.Items.IndexOf(newname)
                    If newname <> lstFiles.Items.Item(i).ToString And (lstFilesOut.Items.IndexOf(newname) <> i Or (IO.File.Exists(txtDirectory.Text + "/" + newname) And (j < 0 Or j >= i))) Then
                        lblStatus.Text = "Repeated Output Name"
                        Exit Sub
                    End If
                Next
                For i = 0 To lstFiles.Items.Count - 1

                    oldname = lstFiles.Items.Item(i).ToString
                    newname = lstFilesOut.Items.Item(i).ToString

                    ' The new name is a bare file name, so the file stays in the chosen folder.
                    If newname <> oldname Then
                        My.Computer.FileSystem.RenameFile(txtDirectory.Text + "/" + oldname, newname)
                    End If
                Next
            End If

            ' Reloads the names from disk so the left list shows the renamed files.
            showFiles()

            txtAddBeginning.Enabled = False
            txtAddEnd.Enabled = False
            txtSubtractBeginning.Enabled = False
            txtSubtractEnd.Enabled = False
            txtReplaceString.Enabled = False
            txtSubstring.Enabled = False
            txtSubstringReplace.Enabled = False

            ' Clearing the radio buttons raises CheckedChanged, which rebuilds the preview with no
            ' action selected and leaves it empty.
            rdbtnAddBeginning.Checked = False
            rdbtnAddEnd.Checked = False
            rdbtnSubtractBeginning.Checked = False
            rdbtnSubtractEnd.Checked = False
            rdbtnReplaceAll.Checked = False
            rdbtnReplaceSubstring.Checked = False
            rdbtnReplaceSubstring.Checked = False

            MsgBox("Renaming Complete!")
        End If

    End Sub


    'End of Button Rename Push Event

End Class
