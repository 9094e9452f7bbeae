' Handles MainForm events for copying an error row, toggling and recoloring the file-highlight
' options, and running a status-bar elapsed-time display, and flattens a directory tree into a
' table. Each color button sends its own BackColor through ChooseColor and stores the result back
' there. InitChrono zeroes the H, M and S counters and starts TimerChrono; StopChrono starts
' TimerUndisplay, which hides the label, and that hidden label then makes both timers switch
' themselves off. InitChrono must therefore run before StopChrono for a new timing. GetSortedList
' recurses through the tree and appends one DataRow per tagged node.
Imports System.IO
Imports System.Security.Cryptography
Imports File_Checksum_Utility.DirectoryInformaion
Imports File_Checksum_Utility.FileInformation
Imports File_Checksum_Utility.ClassCSV

Partial Public Class MainForm
    Inherits Form

    Private Sub ListError_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListError.KeyPress
        Try
            If ListError.SelectedItems.Count > 0 Then
                ' Ctrl+C arrives as character code 3. ModifierKeys must equal Control exactly, so
                ' Ctrl+Shift+C does not copy. Only a copy clears the clipboard.
                If Control.ModifierKeys = Keys.Control AndAlso Asc(e.KeyChar) = 3 Then ' CTRL-C
                    Clipboard.Clear()
                    Dim SelectionText As String = Nothing
                    ' Appending to a Nothing string acts like appending to an empty one, so
                    ' subitems "A" and "B" build "A B " and Trim then yields "A B".
                    For i As Integer = 0 To ListError.SelectedItems(0).SubItems.Count - 1
                        SelectionText &= ListError.SelectedItems(0).SubItems(i).Text & " "
                    Next
                    Clipboard.SetText(Trim(SelectionText))
                End If
            End If
        Catch ex As Exception
            CommonDataManagement.AddError("Copying error row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListError_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListError.SelectedIndexChanged

    End Sub

    Private Sub TabDirectory_MouseClick(sender As Object, e As MouseEventArgs) Handles TabDirectory.MouseClick
        Try
            Select Case TabDirectory.SelectedTab.Name
                Case TabPageDirectory.Name
                Case TabPageDirectoryStatistic.Name
                Case Else
            End Select

        Catch ex As Exception
            CommonDataManagement.AddError("Selecting Tab directory operation failed: " & TabDirectory.SelectedTab.Name, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub TabDataType_MouseClick(sender As Object, e As MouseEventArgs) Handles TabDataType.MouseClick
        Try
            ' Returns at once while LoadingMode is set, so tab clicks during loading do nothing.
            If LoadingMode = True Then Exit Sub
            Select Case TabDirectory.SelectedTab.Name
                Case TabPageDirectory.Name
                Case TabPageDirectoryStatistic.Name
                Case Else
            End Select

        Catch ex As Exception
            CommonDataManagement.AddError("Selecting Tab data operation failed: " & TabDataType.SelectedTab.Name, ex, Nothing, Nothing)
        End Try
    End Sub
    Private Sub CheckColorOldFiles_CheckedChanged(sender As Object, e As EventArgs) Handles CheckColorOldFiles.CheckedChanged
        Try
            ' The duration bar is usable only while old-file coloring is checked.
            DurationBarOldFiles.Enabled = CheckColorOldFiles.Checked

        Catch ex As Exception
            CommonDataManagement.AddError("Setting old-files operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub DurationBarOldFiles_ValueChanged(sender As Object, e As EventArgs) Handles DurationBarOldFiles.ValueChanged
        Try
            ' Mirrors the bar's numeric value into its label, so the label follows every value
            ' change, including changes made from code.
            ValueDurationOldFiles.Text = DurationBarOldFiles.Value.ToString

        Catch ex As Exception
            CommonDataManagement.AddError("Changing old files duration operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub DurationBarOldFiles_Scroll(sender As Object, e As EventArgs) Handles DurationBarOldFiles.Scroll

    End Sub
    Private Sub ButtonOldFilesColor_Click(sender As Object, e As EventArgs) Handles ButtonOldFilesColor.Click
        Try
            ButtonOldFilesColor.BackColor = ChooseColor(ButtonOldFilesColor.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing old files color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the color passed in unless the user confirms with OK, so a cancelled dialog or an
    ''' exception leaves the caller's color unchanged; theColor is only read.
    ''' </summary>
    Private Function ChooseColor(ByRef theColor As Color) As Color
        Dim theReturnedColor As Color = theColor ' Default color = previous color
        Dim theColorDialog As ColorDialog = Nothing
        Try
            theColorDialog = New ColorDialog
            If theColorDialog IsNot Nothing Then
                theColorDialog.AllowFullOpen = True
                theColorDialog.ShowHelp = True
                ' Opens the dialog with the current color already selected.
                theColorDialog.Color = theColor
                If theColorDialog.ShowDialog() = DialogResult.OK Then ' Update only when button OK is clicked
                    theReturnedColor = theColorDialog.Color
                End If
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Changing button color operation failed.", ex, Nothing, Nothing)
        Finally
            ' The Finally block disposes the dialog on every path, including after an exception.
            If theColorDialog IsNot Nothing Then theColorDialog.Dispose()
            theColorDialog = Nothing
        End Try

        Return theReturnedColor
    End Function

    ''' <summary>
    ''' The chosen color is kept in the button's BackColor, which is also the starting color for the
    ''' next pick.
    ''' </summary>
    Private Sub ButtonFileSizeMBcolor_Click(sender As Object, e As EventArgs) Handles ButtonFileSizeMBcolor.Click
        Try
            ButtonFileSizeMBcolor.BackColor = ChooseColor(ButtonFileSizeMBcolor.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing MB color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonFileSizeGBcolor_Click(sender As Object, e As EventArgs) Handles ButtonFileSizeGBcolor.Click
        Try
            ButtonFileSizeGBcolor.BackColor = ChooseColor(ButtonFileSizeGBcolor.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing GB color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonDuplicateFileOther_Click(sender As Object, e As EventArgs) Handles ButtonDuplicateFileOther.Click
        Try
            ButtonDuplicateFileOther.BackColor = ChooseColor(ButtonDuplicateFileOther.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing other Duplicated file color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonDuplicateFile_Click(sender As Object, e As EventArgs) Handles ButtonDuplicateFile.Click
        Try
            ButtonDuplicateFile.BackColor = ChooseColor(ButtonDuplicateFile.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing Duplicated file color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonDirFileCompareDuplicate_Click(sender As Object, e As EventArgs) Handles ButtonDirFileCompareDuplicate.Click
        Try
            ButtonDirFileCompareDuplicate.BackColor = ChooseColor(ButtonDirFileCompareDuplicate.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing Compared file color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonDirFileCompareSingle_Click(sender As Object, e As EventArgs) Handles ButtonDirFileCompareSingle.Click
        Try
            ButtonDirFileCompareSingle.BackColor = ChooseColor(ButtonDirFileCompareSingle.BackColor)

        Catch ex As Exception
            CommonDataManagement.AddError("Changing Single file color operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub CheckColorLargeFiles_CheckedChanged(sender As Object, e As EventArgs) Handles CheckColorLargeFiles.CheckedChanged
        Try
            ' Both size-color buttons follow the large-files checkbox together.
            ButtonFileSizeMBcolor.Enabled = CheckColorLargeFiles.Checked
            ButtonFileSizeGBcolor.Enabled = CheckColorLargeFiles.Checked

        Catch ex As Exception
            CommonDataManagement.AddError("Setting highlight large files operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub InitChrono()
        Try
            H = 0
            M = 0
            S = 0
            ' With all three counters at zero, this shows 00:00:00.
            Me.StatusChrono.Text = Format(TimeSerial(H, M, S), "HH:mm:ss")
            StatusChrono.Visible = True
            TimerChrono.Enabled = True
            ' Turning TimerUndisplay off cancels a hide still pending from an earlier StopChrono,
            ' which would otherwise hide the label during the new run.
            TimerUndisplay.Enabled = False

        Catch ex As Exception
            CommonDataManagement.AddError("Initializing chrono operation failed.", ex, Nothing, ListError)
        End Try
    End Sub

    Private Sub StopChrono()
        Try
            ' Counting goes on until TimerUndisplay's first tick hides the label; nothing is reset
            ' here.
            TimerUndisplay.Enabled = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerChrono_Tick(sender As Object, e As EventArgs) Handles TimerChrono.Tick
        Try
            ' Once the label is hidden, the next tick turns this timer off instead of counting.
            If StatusChrono.Visible Then
                ' Each tick adds one second and carries into minutes and hours, so 00:59:59
                ' becomes 01:00:00 and 23:59:59 wraps to 00:00:00.
                S = S + 1
                If S >= 60 Then
                    S = 0
                    M = M + 1
                End If

                If M >= 60 Then
                    M = 0
                    H = H + 1
                End If

                If H >= 24 Then
                    H = 0
                End If

                StatusChrono.Text = Format(TimeSerial(H, M, S), "HH:mm:ss")
            Else
                TimerChrono.Enabled = False
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Setting chrono operation failed.", ex, Nothing, ListError)
        End Try
    End Sub

    Private Sub TimerUndisplay_Tick(sender As Object, e As EventArgs) Handles TimerUndisplay.Tick
        Try
            ' Takes two ticks: the first hides a visible label, and the second finds it hidden and
            ' turns this timer off.
            If StatusChrono.Visible = False Then
                TimerUndisplay.Enabled = False
            End If
            StatusChrono.Visible = False

        Catch ex As Exception
            CommonDataManagement.AddError("Running undisplay timer operation failed.", ex, Nothing, ListError)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, no sorting happens here: rows are appended in the tree's existing node
    ''' order, depth first, one row for each tagged node below rootNode, and rootNode itself is
    ''' never added. For example, root→A→A1→A1a yields rows A, A1, A1a. The table needs at least
    ''' three columns that accept the Name, Path and Bytes values.
    ''' </summary>
    Private Function GetSortedList(ByRef theTable As DataTable, ByVal rootNode As TreeNode) As Boolean
        Dim Succeeded As Boolean = True

        ' A Tag that is not a ClassDirectoryInfo throws on the cast and is caught below, so the
        ' method logs it and returns False.
        Try
            ' Load level 0 & 1 (childs are sorted in next call)
            For Each FolderNode As TreeNode In rootNode.Nodes
                ' Level 0
                If FolderNode.Tag IsNot Nothing Then
                    ' Untagged nodes get no row, but their children are still visited.
                    Dim newRow As DataRow = theTable.NewRow
                    If newRow IsNot Nothing Then
                        newRow(0) = CType(FolderNode.Tag, ClassDirectoryInfo).Name
                        newRow(1) = CType(FolderNode.Tag, ClassDirectoryInfo).Path
                        newRow(2) = CType(FolderNode.Tag, ClassDirectoryInfo).Bytes
                        theTable.Rows.Add(newRow)
                    End If
                End If

                ' Level 1
                For Each FolderNode1 As TreeNode In FolderNode.Nodes
                    ' Each level-1 node is passed back into this method, where its children become
                    ' level 0 and its grandchildren level 1, so every depth is reached.
                    If FolderNode1.Tag IsNot Nothing Then
                        Dim newRow As DataRow = theTable.NewRow
                        If newRow IsNot Nothing Then
                            newRow(0) = CType(FolderNode1.Tag, ClassDirectoryInfo).Name
                            newRow(1) = CType(FolderNode1.Tag, ClassDirectoryInfo).Path
                            newRow(2) = CType(FolderNode1.Tag, ClassDirectoryInfo).Bytes
                            theTable.Rows.Add(newRow)
                        End If
                    End If
                    ' Child files & directories
                    If GetSortedList(theTable, FolderNode1) = False Then Return False
                Next
            Next

        Catch ex As Exception
            ' A failed recursive call returns False straight out of the loops, so the rows added
            ' before the failure stay in the table.
            CommonDataManagement.AddError("Unable to sort Tree information by content size: " & rootNode.Text, ex, Nothing, Nothing)
            Succeeded = False
        End Try

        ' True only if no exception occurred at this level or in any nested call.
        Return Succeeded
    End Function

End Class
