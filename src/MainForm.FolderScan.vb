' Walks a folder tree for the form's list and table background workers. Each file goes to a
' delegate that adds it to a ListView or a DataTable, and a TreeNode hierarchy is built whose
' ClassDirectoryInfo tags hold per-folder and cumulative byte, file and folder counts.
' BgWrkrList_DoWork hands its parameters to ExploreDirectoryList, and both recursive explorers
' check the worker's CancellationPending at each folder and each file. When the list worker
' completes, the completion handler can colour the two lists to show which entries appear in both,
' then restores the input controls. The other handlers keep the directory box, folder picker,
' column widths, toolbar buttons and clipboard copy in step with the user, and BuildFilesTable
' prepares the table that the table explorer fills.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography
Imports CommonDataManagement
Imports DirectoryDefinitions
Imports DirectoryInformaion
Imports File_Checksum_Utility.FileSetsDefinitions

Partial Public Class MainForm
    Inherits Form

#Disable Warning IDE0060 ' Supprimer le paramètre inutilisé
    ''' <summary>
    ''' Recursive depth-first visit of mainDir. It records the folder, adds a group to theListV, and
    ''' sends each file that passes filterList to myAddFileValueList while keeping per-extension
    ''' totals in theListS. When addSubDirectories is set it then descends into the subfolders. When
    ''' mainNode is Nothing no node is created, and because the child calls receive that Nothing as
    ''' their parent, the whole subtree is walked without any tree bookkeeping. A failure on one
    ''' file is logged and the loop moves on.
    ''' </summary>
    Private Sub ExploreDirectories(worker As BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs,
                                   ByRef theListV As ListView, ByRef theListS As ListView,
                                   ByRef countFile As Label, ByRef countDirectory As Label, ByRef volumeFiles As Label,
                                   ByVal mainDir As String, Optional addSubDirectories As Boolean = False,
                                   Optional filterList As Collection = Nothing,
                                   Optional mainNode As TreeNode = Nothing,
                                   Optional aProgressBar As ToolStripProgressBar = Nothing)
#Enable Warning IDE0060 ' Supprimer le paramètre inutilisé
        Try
            ' Checked before any output, so a cancelled walk stops adding groups and nodes as soon
            ' as the next folder is entered; the recursion relies on this to unwind.
            If worker.CancellationPending() Then
                e.Cancel = True
                Return
            End If
            myLabelDirectorysDisplay.Invoke(mainDir & "...")

            myIncreaseDirectoriesCounter.Invoke(countDirectory, aProgressBar, worker)

            Dim theSubNode As TreeNode = Nothing
            ' The last path segment names the node and the group; for a path ending in a
            ' separator, Split leaves an empty last element.
            Dim theShortDirName = Split(mainDir, Path.DirectorySeparatorChar).Last
            ' Starts as the count of immediate subfolders only; descendants are added during the
            ' sub-total step. If the folder can't be listed the exception is swallowed and the
            ' count stays 0.
            Dim theCumulativeNumberOfDirectories As Long = 0
            Try
                theCumulativeNumberOfDirectories = Directory.EnumerateDirectories(mainDir).Count
            Catch ex As Exception

            End Try
            If (IsNothing(mainNode) = False) Then
                mainNode.Expand()
                theSubNode = mainNode.Nodes.Add(theShortDirName)
                If (IsNothing(theSubNode) = False) Then
                    theSubNode.Tag = New ClassDirectoryInfo(mainDir, theCumulativeNumberOfDirectories, 0)
                    If (IsNothing(theSubNode.Tag) = False) Then
                        CType(theSubNode.Tag, ClassDirectoryInfo).Name = theShortDirName
                        CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories = theCumulativeNumberOfDirectories
                    End If
                End If
            End If

            ' Holds the index returned by Groups.Add, which is passed to the add delegate so that
            ' each file lands in this folder's group.
            Dim myGroup = -1
            Dim myNewGroup As New ListViewGroup()
            If (IsNothing(myNewGroup) = False) Then
                myNewGroup.Name = theShortDirName
                Dim myFilesCount As Integer = 0
                Try
                    ' Counts every file in the folder regardless of filterList, so the header can
                    ' show more files than the group actually receives.
                    myFilesCount = Directory.EnumerateFiles(mainDir, "*.*").Count
                Catch ex As Exception
                End Try
                myNewGroup.Header = mainDir & " = " & GetMessage("MsgLabel24") & myFilesCount & ", " & GetMessage("MsgLabel23") & theCumulativeNumberOfDirectories
                myGroup = theListV.Groups.Add(myNewGroup)
            End If

            '
            ' list of the files
            '
            For Each fileItem In New DirectoryInfo(mainDir).GetFiles()
                Try
                    If (IsNothing(theSubNode) = False) Then
                        If (IsNothing(theSubNode.Tag) = False) Then
                            ' Sizes and counts are added before the cancellation and filter
                            ' checks, so the tree totals include files the filter skips.
                            CType(theSubNode.Tag, ClassDirectoryInfo).Bytes += fileItem.Length
                            CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeBytes += fileItem.Length
                            CType(theSubNode.Tag, ClassDirectoryInfo).NumberOfFiles += 1
                            CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles += 1
                        End If
                    End If
                    If (worker.CancellationPending()) Then
                        e.Cancel = True
                        ' Exit For only leaves the file loop; each recursive call into a subfolder
                        ' then returns at its first cancellation check, and this folder's
                        ' sub-total step still runs.
                        Exit For
                    End If

                    ' A VB Collection's Contains looks up by key, so filterList must be keyed by
                    ' upper-case extensions with the leading dot, such as ".TXT".
                    If (IsNothing(filterList) = False) AndAlso (filterList.Contains(fileItem.Extension.ToUpper) = False) Then
                        Continue For
                    End If

                    '
                    ' update stats
                    '
                    If (IsNothing(theListS) = False) Then
                        Dim myLVItem As ListViewItem = Nothing
                        Try
                            ' One row per upper-case extension, keyed by Name: column 1 holds the
                            ' file count and column 2 the total size, whose running value is kept
                            ' in the sub-item Tag. Example: two ".JPG" files of 100 and 250 bytes
                            ' leave the row at count 2 and size 350.
                            If (theListS.Items.ContainsKey(fileItem.Extension.ToUpper) = False) Then
                                myLVItem = theListS.Items.Add(fileItem.Extension.ToUpper)
                                If (IsNothing(myLVItem) = False) Then
                                    myLVItem.Name = fileItem.Extension.ToUpper
                                    myLVItem.SubItems.Add("1")
                                    myLVItem.SubItems.Add(fileItem.Length.ToString)
                                    myLVItem.SubItems(2).Tag = fileItem.Length
                                End If
                            Else
                                myLVItem = theListS.Items(theListS.Items.IndexOfKey(fileItem.Extension.ToUpper))
                                If (IsNothing(myLVItem) = False) Then
                                    ' CInt parses the displayed count, and the sum is converted
                                    ' back to text when it is assigned.
                                    myLVItem.SubItems(1).Text = CInt(myLVItem.SubItems(1).Text) + 1
                                    If (IsNothing(myLVItem.SubItems(2).Tag)) Then
                                        myLVItem.SubItems(2).Tag = 0
                                    End If
                                    ' After the first update the Tag holds a string; CLng accepts
                                    ' both the initial Long and that numeric string.
                                    myLVItem.SubItems(2).Tag = CStr(CLng(myLVItem.SubItems(2).Tag) + fileItem.Length)
                                    myLVItem.SubItems(2).Text = myLVItem.SubItems(2).Tag.ToString
                                End If
                            End If
                        Catch ex As Exception
                            AddError("Getting file statistics operation failed: " & fileItem.Name, ex, Nothing, ListError)
                        End Try
                    End If
                    If (myAddFileValueList IsNot Nothing) Then
                        ' Control.Invoke runs the delegate on the form's UI thread and waits for
                        ' it to finish; myGroup ties the file to this folder's group.
                        Invoke(myAddFileValueList, New Object() {theListV, countFile, volumeFiles, fileItem, myGroup})
                    End If
                Catch ex As Exception
                    AddError("Adding file checksum to List operation failed: " & fileItem.Name, ex, Nothing, ListError)
                End Try
            Next
            If (addSubDirectories) Then
                '
                ' list of the directories
                '
                Try
                    ' Subfolders are visited in order of their full path under the default string
                    ' comparer, and theSubNode becomes their parent node. If enumeration fails,
                    ' the exception is swallowed and the remaining subfolders of this folder are
                    ' skipped.
                    For Each subDirItem In Directory.EnumerateDirectories(mainDir).OrderBy(Function(x) x)
                        ExploreDirectories(worker, e, theListV, theListS,
                                           countFile, countDirectory, volumeFiles,
                                           subDirItem, addSubDirectories, filterList, theSubNode, aProgressBar)
                    Next
                Catch ex As Exception
                End Try
            End If

            '
            ' output the sub total
            '
            If (IsNothing(theSubNode) = False And IsNothing(mainNode) = False) Then
                ' Only folders without subfolders are labelled here; a parent is relabelled each
                ' time one of its children adds its totals to it.
                If (CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories <= 0) Then
                    theSubNode.Text = CType(theSubNode.Tag, ClassDirectoryInfo).Name & "    " &
                                      CType(theSubNode.Tag, ClassDirectoryInfo).FormattedCumulativeBytes()
                End If
                If (IsNothing(theSubNode.Tag) = False And IsNothing(mainNode.Tag) = False) Then
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeBytes += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeBytes
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories
                    ' Rewritten after each child, so the parent's label shows the running total as
                    ' its children finish.
                    mainNode.Text = CType(mainNode.Tag, ClassDirectoryInfo).Name & "    " &
                                    CType(mainNode.Tag, ClassDirectoryInfo).FormattedCumulativeBytes()
                End If
            End If
        Catch ex As Exception
            AddError("Calculating directory's files checksum to List operation failed: " & mainDir, ex, Nothing, ListError)
        End Try
    End Sub
#Disable Warning IDE0060 ' Supprimer le paramètre inutilisé
    ''' <summary>
    ''' Table variant of the same walk with the same tree bookkeeping. Each file that passes the
    ''' filter goes to myAddFileValueTable together with theTable, and there are no groups or
    ''' extension statistics. Cancellation inside the file loop returns at once, skipping both the
    ''' subfolders and this folder's sub-total.
    ''' </summary>
    Private Sub ExploreDirectoryTable(worker As BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs,
                                      ByRef theTable As DataTable,
                                      ByVal mainDir As String, Optional addSubDirectories As Boolean = False,
                                      Optional filterList As Collection = Nothing,
                                      Optional mainNode As TreeNode = Nothing,
                                      Optional aProgressBar As ToolStripProgressBar = Nothing)
#Enable Warning IDE0060 ' Supprimer le paramètre inutilisé
        Try
            If worker.CancellationPending() Then
                e.Cancel = True
                Return
            End If
            myLabelDirectorysDisplay.Invoke(mainDir & "...")
            ' As in the list version, each folder visited counts once, on the counter of the
            ' folder that the table belongs to.
            myIncreaseDirectoriesCounter.Invoke(If(theTable.TableName = TABLE2_NAME, LabelDirectoriesCountValue2, LabelDirectoriesCountValue), aProgressBar, worker)
            Dim theSubNode As TreeNode = Nothing
            Dim theShortDirName = Split(mainDir, Path.DirectorySeparatorChar).Last
            Dim theCumulativeNumberOfDirectories As Long = 0
            Try
                theCumulativeNumberOfDirectories = Directory.EnumerateDirectories(mainDir).Count
            Catch ex As Exception

            End Try
            If (IsNothing(mainNode) = False) Then
                mainNode.Expand()
                theSubNode = mainNode.Nodes.Add(theShortDirName)
                If (IsNothing(theSubNode) = False) Then
                    theSubNode.Tag = New ClassDirectoryInfo(mainDir, theCumulativeNumberOfDirectories, 0)
                    If (IsNothing(theSubNode.Tag) = False) Then
                        CType(theSubNode.Tag, ClassDirectoryInfo).Name = theShortDirName
                        CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories = theCumulativeNumberOfDirectories
                    End If
                End If
            End If
            '
            ' list of the files
            '
            For Each fileItem In New DirectoryInfo(mainDir).GetFiles()
                ' As in the list version, files are counted before the filter applies, so the tree
                ' totals include skipped files.
                If (IsNothing(theSubNode) = False) Then
                    If (IsNothing(theSubNode.Tag) = False) Then
                        CType(theSubNode.Tag, ClassDirectoryInfo).Bytes += fileItem.Length
                        CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeBytes += fileItem.Length
                        CType(theSubNode.Tag, ClassDirectoryInfo).NumberOfFiles += 1
                        CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles += 1
                    End If
                End If
                If (worker.CancellationPending()) Then
                    e.Cancel = True
                    ' Unlike the Exit For in the list version, this Return means the partly filled
                    ' node never adds its figures to its parent.
                    Return
                End If
                Try
                    ' filterList is searched by key, so its keys must be upper-case extensions
                    ' with the leading dot.
                    If (IsNothing(filterList) = False) AndAlso (filterList.Contains(fileItem.Extension.ToUpper) = False) Then
                        Continue For
                    End If
                    ' The delegate runs on the UI thread through Control.Invoke, which waits for
                    ' the row to be added.
                    If (myAddFileValueTable IsNot Nothing) Then
                        Invoke(myAddFileValueTable,
                               New Object() {theTable, fileItem})
                    End If
                Catch ex As Exception
                    AddError("Adding file in Table operation failed: " & fileItem.Name, ex, Nothing, ListError)
                End Try
            Next
            If (addSubDirectories) Then
                '
                ' list of the directories
                '
                Try
                    For Each subDirItem In Directory.EnumerateDirectories(mainDir).OrderBy(Function(x) x)
                        ' This folder's node is passed as the parent, so children nest under it,
                        ' as in the list version.
                        ExploreDirectoryTable(worker, e, theTable,
                                              subDirItem, addSubDirectories, filterList, theSubNode, aProgressBar)
                    Next
                Catch ex As Exception
                End Try
            End If

            '
            ' output the sub total
            '
            If (IsNothing(theSubNode) = False And IsNothing(mainNode) = False) Then
                If (CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories <= 0) Then
                    theSubNode.Text = CType(theSubNode.Tag, ClassDirectoryInfo).Name & "    " &
                                      CType(theSubNode.Tag, ClassDirectoryInfo).FormattedCumulativeBytes()
                End If
                If (IsNothing(theSubNode.Tag) = False And IsNothing(mainNode.Tag) = False) Then
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeBytes += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeBytes
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfFiles
                    CType(mainNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories += CType(theSubNode.Tag, ClassDirectoryInfo).CumulativeNumberOfDirectories
                    mainNode.Text = CType(mainNode.Tag, ClassDirectoryInfo).Name & "    " &
                                    CType(mainNode.Tag, ClassDirectoryInfo).FormattedCumulativeBytes()
                End If
            End If
        Catch ex As Exception
            AddError("Calculating directory's files checksum to Table operation failed: " & mainDir, ex, Nothing, ListError)
        End Try
    End Sub

    ''' <summary>
    ''' The explore button and the second selection button are enabled only when the text names an
    ''' existing folder. Non-empty invalid text is tinted light coral, while empty text keeps the
    ''' normal background. The completion handler also calls this to re-derive button states.
    ''' </summary>
    Private Sub TextDirectory_TextChanged(sender As Object, e As EventArgs) Handles TextDirectory.TextChanged
        Try
            ButtonDirectoryExplore.Enabled = Directory.Exists(TextDirectory.Text)
            ButtonDirectorySelect2.Enabled = ButtonDirectoryExplore.Enabled
            TextDirectory.BackColor = If(ButtonDirectoryExplore.Enabled, SystemColors.Window, Color.LightCoral)
            If (Len(TextDirectory.Text) <= 0) Then
                TextDirectory.BackColor = SystemColors.Window
            End If
        Catch ex As Exception
            AddError("Checking directory operation failed: " & TextDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub
    ''' <summary>
    ''' The picker opens on the current folder when it exists. Choosing OK writes the path into
    ''' TextDirectory, which raises TextChanged to revalidate it, and the dialog is disposed in
    ''' Finally even when an error occurs.
    ''' </summary>
    Private Sub ButtonDirectorySelect_Click(sender As Object, e As EventArgs) Handles ButtonDirectorySelect.Click
        Dim myFolderBrowserDialog As FolderBrowserDialog = Nothing
        Try
            myFolderBrowserDialog = New FolderBrowserDialog
            If (IsNothing(myFolderBrowserDialog) = False) Then
                myFolderBrowserDialog.Reset()
                myFolderBrowserDialog.ShowNewFolderButton = False
                myFolderBrowserDialog.Description = GetMessage("MsgLabel2")
                Dim theDir As String = TextDirectory.Text
                If (Directory.Exists(theDir)) Then
                    myFolderBrowserDialog.SelectedPath = theDir
                End If
                If (myFolderBrowserDialog.ShowDialog() = DialogResult.OK) Then
                    TextDirectory.Text = myFolderBrowserDialog.SelectedPath
                End If
            End If
        Catch ex As Exception
            AddError("Selecting directory operation failed.", ex, Nothing, Nothing)
        Finally
            If (IsNothing(myFolderBrowserDialog) = False) Then
                myFolderBrowserDialog.Dispose()
            End If
            myFolderBrowserDialog = Nothing
        End Try
    End Sub
    Private Sub ButtonDirectoryExplore_Click(sender As Object, e As EventArgs) Handles ButtonDirectoryExplore.Click
        Try
            LaunchMainDirExploration(False)
        Catch ex As Exception
            AddError("Launching directory exploration operation failed: " & TextDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListDirectoryFile.ColumnWidthChanged
        Try
            ' Enforces a 50-pixel minimum except in LoadingMode. Setting the width raises this
            ' event again, but the second pass sees 50 and changes nothing.
            If ((LoadingMode = False) AndAlso (ListDirectoryFile.Columns(e.ColumnIndex).Width < 50)) Then
                ListDirectoryFile.Columns(e.ColumnIndex).Width = 50
            End If
        Catch ex As Exception
            AddError("Setting Directory column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' All toolbar buttons are reset first and then enabled together, only when the item's Tag
    ''' holds the path of a file that still exists. The label shows that file's folder, or the
    ''' MsgLabel46 text when the folder no longer exists.
    ''' </summary>
    Private Sub ListDirectoryFile_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListDirectoryFile.ItemSelectionChanged
        Try
            Me.LabelFileDirectory.Text = Nothing
            ToolButtonInfo.Enabled = False
            ToolButtonOpen.Enabled = False
            ToolButtonCopy.Enabled = False
            ToolButtonRename.Enabled = False
            ToolButtonDelete.Enabled = False
            If (IsNothing(e.Item.Tag) = False) Then
                ToolButtonInfo.Enabled = File.Exists(e.Item.Tag)
                ToolButtonOpen.Enabled = ToolButtonInfo.Enabled
                ToolButtonCopy.Enabled = ToolButtonInfo.Enabled
                ToolButtonRename.Enabled = ToolButtonInfo.Enabled
                ToolButtonDelete.Enabled = ToolButtonInfo.Enabled
                Me.LabelFileDirectory.Text = New FileInfo(e.Item.Tag).DirectoryName
                If Not (Directory.Exists(Me.LabelFileDirectory.Text)) Then
                    Me.LabelFileDirectory.Text = GetMessage("MsgLabel46")
                End If
            End If
        Catch ex As Exception
            AddError("Selecting item from list operation failed: " & Me.LabelFileDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub
    Private Sub ListDirectoryFile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListDirectoryFile.KeyPress
        Try
            If (ListDirectoryFile.SelectedItems.Count > 0) Then
                ' Ctrl+C reaches KeyPress as character code 3. The equality test requires Control
                ' alone, so Ctrl+Shift+C is ignored; only the first selected row is copied, its
                ' sub-item texts joined by spaces with the trailing space trimmed.
                If (Control.ModifierKeys = Keys.Control AndAlso Asc(e.KeyChar) = 3) Then
                    Clipboard.Clear()
                    Dim myText As String = Nothing
                    For I = 0 To ListDirectoryFile.SelectedItems(0).SubItems.Count - 1
                        myText &= ListDirectoryFile.SelectedItems(0).SubItems(I).Text & " "
                    Next
                    Clipboard.SetText(Trim(myText))
                End If
            End If
        Catch ex As Exception
            AddError("Copying file row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub
    Private Sub ListDirectoryFile_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListDirectoryFile.MouseDoubleClick
        Try
            DisplaySelectedFileDetails()
        Catch ex As Exception
            AddError("Displaying file information operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListDirectoryFile.SelectedIndexChanged
    End Sub


    Private Sub BgWrkrList_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bgWrkrList.ProgressChanged
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and expects e.Argument to be a List(Of Object), which is passed on
    ''' unchanged; an empty list does nothing. Control.Invoke runs ExploreDirectoryList on the UI
    ''' thread and blocks the worker until it returns. e.Result is set to True in Finally whatever
    ''' happens.
    ''' </summary>
    Private Sub BgWrkrList_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgWrkrList.DoWork
        Try
            Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim theParameters = CType(e.Argument, List(Of Object))
            If (theParameters.Count <= 0) Then
                Return
            End If
            Invoke(New DirectoryChecksumList(AddressOf ExploreDirectoryList), New Object() {worker, e, theParameters})
        Catch ex As Exception
            AddError("Launching directory exploration to List operation failed.", ex, Nothing, ListError)
        Finally
            e.Result = True
        End Try
    End Sub

    Private Sub BgWrkrList_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgWrkrList.RunWorkerCompleted
        Try
            StatusStop.Visible = False
            ' DoEvents lets the hidden Stop button repaint before the comparison loop runs.
            Application.DoEvents()

            ' A run error is reported only when the run wasn't cancelled.
            If (e.Cancelled = False) Then
                If (IsNothing(e.Error) = False) Then
                    AddError("Directory exploring operation failed: " & e.Error.Message, Nothing, Nothing, ListError)
                End If
            End If

            ' Each item in both lists is coloured by whether the other list holds an item with the
            ' same Name key, using the colours of the duplicate and single buttons. The progress
            ' maximum is the total of both lists with one step per item, so Value ends exactly at
            ' Maximum.
            If (CompareDirectories) Then
                StatusProgressBar.Value = 0
                StatusProgressBar.Maximum = ListDirectoryFile.Items.Count + ListDirectoryFile2.Items.Count
                StatusLabel.Text = TabPageDirectoryCompare.Text & "..."
                Application.DoEvents()

                ' When either list is empty the message is shown and Return leaves, but Finally
                ' still restores the controls.
                If (ListDirectoryFile.Items.Count <= 0) Or (ListDirectoryFile2.Items.Count <= 0) Then
                    MsgBox(GetMessage("MsgInfo4"), MsgBoxStyle.Exclamation, Text)
                    Return
                End If
                For Each itemFile1 As ListViewItem In ListDirectoryFile.Items
                    StatusProgressBar.Value += 1
                    If (ListDirectoryFile2.Items.ContainsKey(itemFile1.Name)) Then
                        itemFile1.BackColor = ButtonDirFileCompareDuplicate.BackColor
                    Else
                        itemFile1.BackColor = ButtonDirFileCompareSingle.BackColor
                    End If
                Next
                For Each itemFile2 As ListViewItem In ListDirectoryFile2.Items
                    StatusProgressBar.Value += 1
                    If (ListDirectoryFile.Items.ContainsKey(itemFile2.Name)) Then
                        itemFile2.BackColor = ButtonDirFileCompareDuplicate.BackColor
                    Else
                        itemFile2.BackColor = ButtonDirFileCompareSingle.BackColor
                    End If
                Next
            End If
        Catch ex As Exception
            AddError("From List, completing directory exploration operation failed: " & TextDirectory.Text, ex, Nothing, ListError)
        Finally
            ' Runs on every path, including the early Return above, so the inputs and the cursor
            ' are always restored.
            StatusProgressBar.Visible = False
            UpdateFileExtStats()
            StatusLabel.Visible = False

            TextDirectory.Enabled = True
            TextDirectory2.Enabled = True
            ButtonDirectorySelect.Enabled = True

            ' Re-running the TextChanged handlers recomputes the button states from the current
            ' text instead of simply enabling them.
            TextDirectory_TextChanged(sender, e)
            TextDirectory2_TextChanged(sender, e)
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Makes a table named theTableName ready in theTableSet and returns True on success. An
    ''' existing table is reused with its rows cleared and its columns kept. A new table gets six
    ''' string columns, so Size is held as text. Returns False when the dataset is Nothing or when
    ''' an exception is logged.
    ''' </summary>
    Private Function BuildFilesTable(ByRef theTableSet As DataSet, theTableName As String) As Boolean
        Dim aResult As Boolean = False
        Try
            If (IsNothing(theTableSet)) Then
                Return aResult
            End If
            If (theTableSet.Tables.Contains(theTableName)) Then
                theTableSet.Tables(theTableName).Rows.Clear()
                aResult = True
                Return aResult
            End If
            Dim myDataTable As New System.Data.DataTable(theTableName)
            If (IsNothing(myDataTable) = False) Then
                myDataTable.Columns.Add("Path", Type.GetType("System.String"))
                myDataTable.Columns.Add("Name", Type.GetType("System.String"))
                myDataTable.Columns.Add("Hash", Type.GetType("System.String"))
                myDataTable.Columns.Add("Ext", Type.GetType("System.String"))
                myDataTable.Columns.Add("Size", Type.GetType("System.String"))
                myDataTable.Columns.Add("Access", Type.GetType("System.String"))
                theTableSet.Tables.Add(myDataTable)
                theTableSet.AcceptChanges()
                aResult = True
            End If
        Catch ex As Exception
            AddError("Building new Table operation failed: " & theTableName, ex, Nothing, Nothing)
        End Try
        Return aResult
    End Function

    Private Sub BgWrkrTable_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bgWrkrTable.ProgressChanged
    End Sub


End Class
