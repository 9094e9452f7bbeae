' Runs a background scan of one or two folders into DataSet tables, then fills the form's file
' lists, folder groups, extension statistics and comparison colours from those tables; the small
' event handlers for this part of the form sit alongside. DoWork unpacks a positional argument
' list, builds the tables and calls ExploreDirectoryTable on the UI thread through Invoke. The
' first folder is scanned first, then the second if it exists and no cancel is pending.
' RunWorkerCompleted reads the form's theDataSet, adds one ListView group per folder path and
' passes each row to AddFileRowValueToList. In compare mode it then colours the items of both
' lists by whether their key appears in the other list, and its Finally block restores the
' controls, cursor and button states.
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region "Directory Compare"

    ''' <summary>
    ''' Arguments arrive as a positional list. Index 0 holds the comma-separated extension filter, 6
    ''' and 9 the first and second folder, and 7 a flag passed to ExploreDirectoryTable. Index 8 is
    ''' a tree node used only for the first scan, 15 the progress bar and 16 the DataSet to fill; no
    ''' other index is read here.
    ''' </summary>
    Private Sub BgWrkrTable_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgWrkrTable.DoWork
        Try
            Dim theSender As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim theArguments As List(Of Object) = CType(e.Argument, List(Of Object))

            ' An empty list ends the work at once, and the Finally block still sets the result to
            ' True.
            If theArguments.Count <= 0 Then Return

            ' dataset parameters

            Dim theDataSet2Use As DataSet = CType(theArguments(16), DataSet)

            ' check file table

            If Not BuildFilesTable(theDataSet2Use, TABLE1_NAME) Then
                ' When the first table cannot be built, no folder is scanned and the worker ends;
                ' the completion handler still runs afterwards.
                AddError("Enable to build first Table... " & CStr(theArguments(6)), Nothing, Nothing, ListError)
                Return
            End If

            ' load file extensions

            Dim hExtensions As Collection = Nothing
            Dim theExtensions As String

            ' Extensions are stored upper-cased under a key with a leading dot. For example, "
            ' txt, Jpg ,txt" gives keys ".TXT" and ".JPG", and the repeated txt is skipped. A
            ' blank filter leaves hExtensions as Nothing.
            theExtensions = Trim(CStr(theArguments(0)))
            If Len(theExtensions) > 0 Then
                Dim theExtensionItems() As String = Split(theExtensions, ",")
                For Each extItem As String In theExtensionItems
                    If hExtensions Is Nothing Then hExtensions = New Collection
                    ' The Contains test is needed because Collection.Add raises an error when the
                    ' key already exists.
                    If Not (hExtensions.Contains("." & Trim(extItem).ToUpper)) Then hExtensions.Add(Trim(extItem).ToUpper, "." & Trim(extItem).ToUpper)
                Next
            End If

            ' launch directory exploration into table 1

            Me.Invoke(New DirectoryChecksumTable(AddressOf ExploreDirectoryTable), theSender, e, theDataSet2Use.Tables(TABLE1_NAME), CStr(theArguments(6)), CBool(theArguments(7)), hExtensions, CType(theArguments(8), TreeNode), CType(theArguments(15), ToolStripProgressBar))

            ' launch directory exploration into table 2

            If Directory.Exists(CStr(theArguments(9))) And Not theSender.CancellationPending Then

                ' check file table

                If Not BuildFilesTable(theDataSet2Use, TABLE2_NAME) Then
                    ' The first table is already filled at this point, so a failure here leaves
                    ' only the first folder's results to list.
                    AddError("Enable to build second Table... " & CStr(theArguments(9)), Nothing, Nothing, ListError)
                    Return
                End If

                ' Invoke runs ExploreDirectoryTable on the UI thread and blocks this worker until
                ' it returns, so the first table is complete before this second scan starts. This
                ' scan is given no tree node.
                Me.Invoke(New DirectoryChecksumTable(AddressOf ExploreDirectoryTable), theSender, e, theDataSet2Use.Tables(TABLE2_NAME), CStr(theArguments(9)), CBool(theArguments(7)), hExtensions, Nothing, CType(theArguments(15), ToolStripProgressBar))
            End If

        Catch ex As Exception
            ' Exceptions are logged here rather than left to reach e.Error, so the completion
            ' handler reports no error for failures raised inside this method.
            AddError("Launching directory exploration to Table operation failed.", ex, Nothing, ListError)
        Finally
            ' The result is set on every exit from the Try, including the early returns above.
            e.Result = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the worker finishes, whether the work completed, failed or was cancelled.
    ''' </summary>
    Private Sub BgWrkrTable_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgWrkrTable.RunWorkerCompleted
        Try
            StatusStop.Visible = False

            ' A worker error is reported only for a run that was not cancelled.
            If Not e.Cancelled Then
                If e.Error IsNot Nothing Then AddError("Directory exploring operation failed: " & e.Error.Message, Nothing, Nothing, ListError)
            End If

            ' The wait cursor is set on the first open form and reset in the outer Finally, which
            ' also runs for the early returns below.
            Application.OpenForms(0).Cursor = Cursors.WaitCursor


            ' Without a DataSet nothing is listed, but the outer Finally still re-enables the
            ' controls.
            If theDataSet Is Nothing Then Return
            If theDataSet.Tables Is Nothing Then Return


            ' add file details from table 1 directories

            Try

                If theDataSet.Tables.Contains(TABLE1_NAME) Then

                    Dim hItemCounter As Integer = -1
                    Dim theGroup As ListViewGroup = Nothing
                    Dim theItem As ListViewItem = Nothing
                    Dim theItemText As String = Nothing

                    ' Groups are matched by the row's whole folder, so "C:\a\bin" and "C:\b\bin"
                    ' each get their own group. The group Tag holds its index as a string, and -1
                    ' means no group was found yet.
                    For Each theRow As DataRow In theDataSet.Tables(TABLE1_NAME).Rows
                        theGroup = Nothing
                        ' Both values are reset for each row so a group found for an earlier row
                        ' is never reused for a different path.
                        hItemCounter = -1

                        ' if does not exist, create new Group (subdir)

                        For Each theItemGroup As ListViewGroup In ListDirectoryFile.Groups
                            ' Group names hold the full path text, and the match compares whole
                            ' strings.
                            If theItemGroup.Name = theRow("Path").ToString Then

                                ' update existing groups

                                If theItemGroup.Tag Is Nothing Then
                                    ' A matching group with no Tag leaves the counter at -1, so
                                    ' another group with the same name is created below.
                                    Exit For
                                End If

                                ' get file count

                                hItemCounter = CInt(theItemGroup.Tag)
                                Exit For
                            End If
                        Next

                        ' For example, if the list starts with no groups, rows for C:\a, C:\a\b
                        ' and C:\a create two groups; the third row finds the first group by name
                        ' and reuses index 0.
                        If hItemCounter < 0 Then

                            ' create new group

                            theGroup = New ListViewGroup
                            If theGroup Is Nothing Then Continue For

                            theGroup.Name = theRow("Path").ToString
                            theGroup.Header = theRow("Path").ToString
                            Try
                                With theGroup
                                    ' The counts cover only the folder's direct files and
                                    ' subfolders. If enumeration fails, for example on a folder
                                    ' that has gone or cannot be read, the header keeps just the
                                    ' path.
                                    .Header &= " = " & GetMessage("MsgLabel24") & CStr(Directory.EnumerateFiles(theRow("Path").ToString, "*.*").Count) & ", " & GetMessage("MsgLabel23") & Directory.EnumerateDirectories(theRow("Path").ToString).Count
                                End With
                            Catch ex As Exception
                            End Try

                            ' Groups.Add returns the new group's index; stored as a string in the
                            ' Tag, this is what later rows with the same path read back.
                            hItemCounter = ListDirectoryFile.Groups.Add(theGroup)
                            theGroup.Tag = CStr(hItemCounter)
                        End If

                        ' updating Item file list

                        AddFileRowValueToList(ListDirectoryFile, LabelFilesCountValue, LabelFilesVolumeValue, theRow, hItemCounter)

                        ' update file Extension stats

                        Try
                            theItem = Nothing
                            ' Extension rows are keyed by the upper-cased extension, so .txt and
                            ' .TXT files share one row.
                            theItemText = theRow("Ext").ToString.ToUpper

                            If Not ListExtensionCounter.Items.ContainsKey(theItemText) Then
                                theItem = ListExtensionCounter.Items.Add(theItemText)
                                If theItem IsNot Nothing Then
                                    theItem.Name = theItemText
                                    ' Sub-item 1 holds the file count and sub-item 2 the total
                                    ' size, and the Tag of sub-item 2 carries the running total.
                                    theItem.SubItems.Add("1")
                                    theItem.SubItems.Add(theRow("Size").ToString)

                                    ' update tages
                                    theItem.SubItems(2).Tag = theItem.SubItems(2).Text
                                End If
                            Else
                                theItem = ListExtensionCounter.Items(ListExtensionCounter.Items.IndexOfKey(theItemText))
                                If theItem IsNot Nothing Then
                                    ' For example, a first .TXT file of 100 bytes shows 1 and 100;
                                    ' a second of 50 bytes makes the count 2 and both the Tag and
                                    ' the text 150.
                                    theItem.SubItems(1).Text = CStr(CInt(theItem.SubItems(1).Text) + 1)

                                    ' update tag
                                    If theItem.SubItems(2).Tag Is Nothing Then
                                        theItem.SubItems(2).Tag = 0
                                    End If
                                    ' Size is converted through its string form, so a row whose
                                    ' Size is not numeric throws. That row's statistics are then
                                    ' logged and skipped, and the loop carries on with the next
                                    ' row.
                                    theItem.SubItems(2).Tag = CStr(CLng(theItem.SubItems(2).Tag) + CLng(theRow("Size").ToString))

                                    ' update value
                                    theItem.SubItems(2).Text = theItem.SubItems(2).Tag.ToString
                                End If
                            End If

                        Catch ex As Exception
                            AddError("Getting file statistics from Table operation failed: " & theRow("Name").ToString, ex, Nothing, ListError)
                        End Try
                    Next
                End If

            Catch ex As Exception
                AddError("From Table, accessing directory exploration operation failed: " & TextDirectory.Text, ex, Nothing, ListError)
            Finally
                ' EndUpdate runs even when listing stops part way, so the list draws again.
                ListDirectoryFile.EndUpdate()
            End Try


            ' add file details from Table 2 directories

            If CompareDirectories Then

                ' The second table is listed the same way but adds no extension statistics. Its
                ' group headers take their wording from the form's count labels rather than from
                ' GetMessage.
                Try

                    If theDataSet.Tables.Contains(TABLE2_NAME) Then

                        Dim hItemCounter As Integer = -1
                        Dim theGroup As ListViewGroup = Nothing

                        For Each theRow As DataRow In theDataSet.Tables(TABLE2_NAME).Rows

                            theGroup = Nothing
                            hItemCounter = -1

                            ' if does not exist, create new Group (subdir)

                            For Each theItemGroup As ListViewGroup In ListDirectoryFile2.Groups
                                If theItemGroup.Name = theRow("Path").ToString Then

                                    ' update existing groups

                                    If theItemGroup.Tag Is Nothing Then
                                        Exit For
                                    End If

                                    ' get file count

                                    hItemCounter = CInt(theItemGroup.Tag)
                                    Exit For
                                End If
                            Next

                            If hItemCounter < 0 Then

                                ' create new group

                                theGroup = New ListViewGroup
                                If theGroup Is Nothing Then Continue For

                                theGroup.Name = theRow("Path").ToString
                                theGroup.Header = theRow("Path").ToString
                                Try
                                    With theGroup
                                        .Header &= " = " & LabelFilesCount.Text & CStr(Directory.EnumerateFiles(theRow("Path").ToString, "*.*").Count) & ", " & LabelDirectoriesCount.Text & Directory.EnumerateDirectories(theRow("Path").ToString).Count
                                    End With
                                Catch ex As Exception
                                End Try

                                hItemCounter = ListDirectoryFile2.Groups.Add(theGroup)
                                theGroup.Tag = hItemCounter.ToString
                            End If

                            ' updating Item file list

                            AddFileRowValueToList(ListDirectoryFile2, LabelFilesCountValue2, LabelFilesVolumeValue2, theRow, hItemCounter)
                        Next
                    End If

                Catch ex As Exception
                    AddError("From Table, accessing second directory exploration operation failed: " & TextDirectory2.Text, ex, Nothing, ListError)

                Finally
                    ListDirectoryFile2.EndUpdate()
                End Try


                ' if some fields are EMPTY
                If ListDirectoryFile.Items.Count <= 0 Or ListDirectoryFile2.Items.Count <= 0 Then
                    ' When either list is empty, the colouring below is skipped; this return still
                    ' passes through the outer Finally.
                    MsgBox(GetMessage("MsgInfo4"), MsgBoxStyle.Exclamation, Text)
                    Return
                End If

                ' check directory 1 items if also exist in directory 2

                For Each theItem As ListViewItem In ListDirectoryFile.Items
                    ' An item counts as shared when the other list holds an item with the same
                    ' Name key. The colours are taken from the BackColor of the two buttons, so
                    ' changing those buttons changes the marking.
                    If ListDirectoryFile2.Items.ContainsKey(theItem.Name) Then
                        theItem.BackColor = ButtonDirFileCompareDuplicate.BackColor
                    Else
                        theItem.BackColor = ButtonDirFileCompareSingle.BackColor
                    End If
                Next

                ' check directory 2 items if also exist in directory 1

                For Each theItem As ListViewItem In ListDirectoryFile2.Items
                    ' This second pass is needed because items found only in the second list would
                    ' otherwise keep their default colour.
                    If ListDirectoryFile.Items.ContainsKey(theItem.Name) Then
                        theItem.BackColor = ButtonDirFileCompareDuplicate.BackColor
                    Else
                        theItem.BackColor = ButtonDirFileCompareSingle.BackColor
                    End If
                Next
            End If

        Catch ex As Exception
            AddError("From Table, completing directory exploration operation failed: " & TextDirectory.Text, ex, Nothing, ListError)

        Finally
            ' Extension totals are refreshed even when listing failed part way.
            UpdateFileExtStats()
            StatusLabel.Visible = False

            ' re-enable text box
            TextDirectory.Enabled = True
            TextDirectory2.Enabled = True
            ButtonDirectorySelect.Enabled = True

            ' check compare button status
            TextDirectory_TextChanged(sender, e)
            ' Together with the call above, this recomputes the compare and swap button states now
            ' that the text boxes are enabled again.
            TextDirectory2_TextChanged(sender, e)

            Application.OpenForms(0).Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub StatusStop_Click(sender As Object, e As EventArgs) Handles StatusStop.Click
        Try
            ' When background mode is unchecked, the list worker is cancelled; when checked, the
            ' table worker is. This is only a request: DoWork itself checks CancellationPending
            ' only before the second scan.
            If Not CheckBackgroundMode.Checked Then
                If bgWrkrList IsNot Nothing AndAlso bgWrkrList.WorkerSupportsCancellation Then bgWrkrList.CancelAsync()
            Else
                If bgWrkrTable IsNot Nothing AndAlso bgWrkrTable.WorkerSupportsCancellation Then bgWrkrTable.CancelAsync()
            End If

        Catch ex As Exception
            AddError("Stopping directory exploration operation failed.", ex, Nothing, ListError)
        End Try
    End Sub

    Private Sub TextDirectory2_TextChanged(sender As Object, e As EventArgs) Handles TextDirectory2.TextChanged
        Try
            ' Comparing needs both folders to exist, and And evaluates both checks every time.
            ButtonDirectoryCompare.Enabled = (Directory.Exists(TextDirectory.Text) And Directory.Exists(TextDirectory2.Text))
            ButtonFoldersSwap.Enabled = (Len(TextDirectory2.Text) > 0)

            ' For example, with an existing first folder and a missing second one, the box turns
            ' light coral. The colour follows both folders, but an empty box always shows the
            ' normal window colour.
            TextDirectory2.BackColor = If(ButtonDirectoryCompare.Enabled, SystemColors.Window, Color.LightCoral)

            If Len(TextDirectory2.Text) <= 0 Then TextDirectory2.BackColor = SystemColors.Window
        Catch ex As Exception
            AddError("Checking folder operation failed: " & TextDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonDirectorySelect2_Click(sender As Object, e As EventArgs) Handles ButtonDirectorySelect2.Click
        Dim theDialog As FolderBrowserDialog = Nothing
        Try
            theDialog = New FolderBrowserDialog
            If theDialog IsNot Nothing Then
                ' Reset clears any earlier dialog settings. The current text is used as the start
                ' folder only when it names an existing directory.
                theDialog.Reset()

                theDialog.ShowNewFolderButton = False
                theDialog.Description = GetMessage("MsgLabel1")

                Dim theDir As String = TextDirectory2.Text()

                If Directory.Exists(theDir) Then theDialog.SelectedPath = theDir

                If theDialog.ShowDialog = DialogResult.OK Then
                    ' Setting the text raises TextDirectory2_TextChanged, which updates the
                    ' compare button and the box colour.
                    TextDirectory2.Text = theDialog.SelectedPath
                End If
            End If

        Catch ex As Exception
            AddError("Selecting second folder operation failed.", ex, Nothing, Nothing)
        Finally
            If theDialog IsNot Nothing Then theDialog.Dispose()
            theDialog = Nothing
        End Try
    End Sub

    Private Sub ButtonDirectoryCompare_Click(sender As Object, e As EventArgs) Handles ButtonDirectoryCompare.Click
        Try
            ' Errors raised while starting the comparison are logged without a target list.
            LaunchMainDirExploration(True)
        Catch ex As Exception
            AddError("Launching folders comparison operation failed: " & TextDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ButtonFoldersSwap_Click(sender As Object, e As EventArgs) Handles ButtonFoldersSwap.Click
        Try
            ' Each assignment raises that box's TextChanged handler, so button states are
            ' recomputed twice. Between the two steps, both boxes hold the same path.
            Dim theStore = TextDirectory.Text
            TextDirectory.Text = TextDirectory2.Text
            TextDirectory2.Text = theStore
        Catch ex As Exception
            AddError("Unable to swap folders.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListFileDetail_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListFileDetail.ColumnWidthChanged
        Try
            If Not LoadingMode Then
                ' Columns are kept at least 50 pixels wide except while LoadingMode is set. The
                ' assignment raises this event again, but that second pass finds 50 and makes no
                ' change.
                If ListFileDetail.Columns(e.ColumnIndex).Width < 50 Then
                    ListFileDetail.Columns(e.ColumnIndex).Width = 50
                End If
            End If
        Catch ex As Exception
            AddError("Setting File Detail column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Character 3 with Control alone copies the first selected row, with its cells joined by
    ''' spaces; other keys leave the clipboard as it is. Ctrl+Shift+C does not match.
    ''' </summary>
    Private Sub ListFileDetail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListFileDetail.KeyPress
        Try
            If ListFileDetail.SelectedItems.Count > 0 Then
                If ModifierKeys = Keys.Control AndAlso Asc(e.KeyChar) = 3 Then
                    Clipboard.Clear()
                    Dim theString As String = Nothing
                    ' Cells are joined in column order, and Trim removes the trailing space left
                    ' by the last one.
                    For i As Integer = 0 To ListFileDetail.SelectedItems(0).SubItems.Count - 1
                        theString &= ListFileDetail.SelectedItems(0).SubItems(i).Text & " "
                    Next
                    Clipboard.SetText(Trim(theString))
                End If
            End If
        Catch ex As Exception
            AddError("Copying file detail row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListFileDetail_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListFileDetail.MouseDoubleClick
        Try
            ' A double-click does nothing without a selection, when the row has fewer than two
            ' cells, or when the row has no Tag.
            If ListFileDetail.SelectedItems.Count = 0 Then Return

            If ListFileDetail.SelectedItems(0).SubItems.Count < 2 Then Return
            If ListFileDetail.SelectedItems(0).SubItems(0) Is Nothing Then Return

            If ListFileDetail.SelectedItems(0).Tag Is Nothing Then Return

            Select Case CStr(ListFileDetail.SelectedItems(0).Tag)

                ' For a file row, the path opened is the one in TextFile, not a value from the
                ' row; the shell opens it with its associated program.
                Case "File"
                    If Not File.Exists(TextFile.Text) Then Return

                    ' open file
                    Process.Start(TextFile.Text)

                ' A directory row opens the path held in its second cell, provided that folder
                ' exists.
                Case "Dir"

                    If Directory.Exists(ListFileDetail.SelectedItems(0).SubItems(1).Text) Then

                        ' open directory
                        Process.Start(ListFileDetail.SelectedItems(0).SubItems(1).Text)
                    End If

            End Select
        Catch ex As Exception
            AddError("Checking file's value operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListFileDetail_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListFileDetail.SelectedIndexChanged

    End Sub

    Private Sub ListDirectoryFile2_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListDirectoryFile2.ColumnWidthChanged
        Try
            If Not LoadingMode Then
                If ListDirectoryFile2.Columns(e.ColumnIndex).Width < 50 Then
                    ListDirectoryFile2.Columns(e.ColumnIndex).Width = 50
                End If
            End If
        Catch ex As Exception
            AddError("Setting second Directory column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile2_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListDirectoryFile2.ItemSelectionChanged
        Try

            ' The label is cleared first because this event fires for deselection as well as
            ' selection.
            LabelFileDirectory2.Text = Nothing
            If e.Item.Tag IsNot Nothing Then
                ' The item Tag holds a file path; the label shows that file's folder, or a message
                ' when the folder no longer exists.
                LabelFileDirectory2.Text = New FileInfo(CStr(e.Item.Tag)).DirectoryName

                If Not Directory.Exists(LabelFileDirectory2.Text) Then LabelFileDirectory2.Text = GetMessage("MsgLabel46")
            End If

        Catch ex As Exception
            AddError("Selecting item from comparison list operation failed: " & LabelFileDirectory2.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListDirectoryFile2.KeyPress
        Try
            If ListDirectoryFile2.SelectedItems.Count > 0 Then
                ' Character 3 is what Ctrl+C produces in KeyPress, and requiring exactly Control
                ' leaves Ctrl+Shift and Ctrl+Alt combinations alone. Only the first selected row
                ' is copied.
                If ModifierKeys = Keys.Control AndAlso Asc(e.KeyChar) = 3 Then
                    Clipboard.Clear()
                    Dim theString As String = Nothing
                    For i As Integer = 0 To ListDirectoryFile2.SelectedItems(0).SubItems.Count - 1
                        theString &= ListDirectoryFile2.SelectedItems(0).SubItems(i).Text & " "
                    Next
                    Clipboard.SetText(Trim(theString))
                End If
            End If
        Catch ex As Exception
            AddError("Copying comparison row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile2_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListDirectoryFile2.MouseDoubleClick
        Try
            If ListDirectoryFile2.SelectedItems.Count = 0 Then Return

            If ListDirectoryFile2.SelectedItems(0).Tag IsNot Nothing Then
                ' The file path from the Tag goes into TextFile and the file tab is shown, passing
                ' the file over to the single-file view.
                TextFile.Text = CStr(ListDirectoryFile2.SelectedItems(0).Tag)

                ' select 2nd directory file check group
                TabDataType.SelectedTab = TabPageFile

            End If
        Catch ex As Exception
            AddError("Selecting file from comparison list operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListDirectoryFile2.SelectedIndexChanged

    End Sub

    Private Sub ListExtensionCounter_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListExtensionCounter.ColumnWidthChanged
        Try
            If Not LoadingMode Then
                If ListExtensionCounter.Columns(e.ColumnIndex).Width < 50 Then
                    ListExtensionCounter.Columns(e.ColumnIndex).Width = 50

                End If

                ' scale second

                For Each theColumn As ColumnHeader In ListExtensionTotal.Columns
                    ' Each column of ListExtensionTotal takes the width of the column with the
                    ' same index here. If the totals list has more columns than this one, the
                    ' extra index raises an error, which is logged.
                    theColumn.Width = ListExtensionCounter.Columns(theColumn.Index).Width
                Next
            End If
        Catch ex As Exception
            AddError("Setting Statistics column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Same copy rule as the other lists: only the first selected row is copied, and only Ctrl+C
    ''' clears the clipboard.
    ''' </summary>
    Private Sub ListExtensionCounter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListExtensionCounter.KeyPress
        Try
            If ListExtensionCounter.SelectedItems.Count > 0 Then
                If ModifierKeys = Keys.Control AndAlso Asc(e.KeyChar) = 3 Then
                    Clipboard.Clear()
                    Dim theString As String = Nothing
                    For i As Integer = 0 To ListExtensionCounter.SelectedItems(0).SubItems.Count - 1
                        theString &= ListExtensionCounter.SelectedItems(0).SubItems(i).Text & " "
                    Next
                    Clipboard.SetText(Trim(theString))
                End If
            End If
        Catch ex As Exception
            AddError("Copying statistics row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListExtensionCounter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListExtensionCounter.SelectedIndexChanged

    End Sub

    Private Sub ListError_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) Handles ListError.ColumnWidthChanged
        Try
            If Not LoadingMode Then
                ' This list keeps the same 50-pixel minimum as the other lists, also suspended
                ' while LoadingMode is set.
                If ListError.Columns(e.ColumnIndex).Width < 50 Then
                    ListError.Columns(e.ColumnIndex).Width = 50
                End If
            End If
        Catch ex As Exception
            AddError("Setting File Detail column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

#End Region

End Class
