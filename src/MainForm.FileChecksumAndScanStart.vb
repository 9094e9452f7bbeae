' Fills the single-file view whenever the path text changes, and starts and feeds the directory
' scan. The text-change handler clears the previous results, computes five digests and lists the
' file's name, folder, type, size, timestamps and attribute flags in four ListView groups.
' FormatFileSize and FormatNumString turn a byte count into the size text for that list.
' LaunchMainDirExploration resets the scan controls, sizes the progress bar from a folder count,
' packs controls and settings into a positional List(Of Object) and runs one of two
' BackgroundWorkers, pumping messages until it ends. ExploreDirectoryList reads that same list by
' index, so the order of the Add calls is a contract between the two methods.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports File_Checksum_Utility.GetFileHash

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' Calculate file checksum
    Private Sub TextFile_TextChanged(sender As Object, e As EventArgs) Handles TextFile.TextChanged

        ' Any exception from clearing, hashing or reading file details is logged to ListError, and
        ' the Finally below always restores the cursor.
        Try

            ' The wait cursor is set on the first entry of Application.OpenForms, and the Finally
            ' resets that same form.
            Application.OpenForms.Item(0).Cursor = Cursors.WaitCursor

            ' All outputs are cleared before the existence check, so a missing or empty path
            ' leaves every box blank rather than showing the previous file.
            TextMD5.Text = Nothing
            TextSHA1.Text = Nothing
            TextSHA256.Text = Nothing
            TextSHA512.Text = Nothing
            TextRIPEMD160.Text = Nothing

            PictureIconFile.Visible = False
            ' The previous icon is released once it is no longer shown.
            Dim thePreviousIcon As Image = PictureIconFile.Image
            PictureIconFile.Image = Nothing
            ' The image is detached from the PictureBox before it is disposed, so the control
            ' never holds a disposed image.
            If thePreviousIcon IsNot Nothing Then thePreviousIcon.Dispose()

            TextFile.BackColor = SystemColors.Window
            ' Groups and items are both cleared because every path change rebuilds the detail list
            ' from nothing.
            ListFileDetail.Groups.Clear()
            ListFileDetail.Items.Clear()

            ' Lets the cleared controls and the wait cursor repaint before the hashing, which
            ' blocks the UI thread.
            Application.DoEvents()

            ' An empty path also fails File.Exists; only a non-empty missing path colours the box
            ' LightCoral, while an empty one keeps the Window colour set above.
            If Not File.Exists(TextFile.Text) Then

                If Len(TextFile.Text) > 0 Then

                    TextFile.BackColor = Color.LightCoral

                End If

            Else

                ' The five digests are computed one after another on the UI thread, so the wait
                ' grows with the file size.
                TextMD5.Text = GetHashFileMD5(TextFile.Text, Nothing, True)
                TextSHA1.Text = GetHashFileSHA1(TextFile.Text, Nothing, True)
                TextSHA256.Text = GetHashFileSHA256(TextFile.Text, Nothing, True)
                TextSHA512.Text = GetHashFileSHA512(TextFile.Text, Nothing, True)
                TextRIPEMD160.Text = GetHashFileRIPEMD160(TextFile.Text, Nothing, True)

                Dim theFileItem As ListViewItem = Nothing

                Dim theFileInfo As New FileInfo(TextFile.Text)

                If theFileInfo IsNot Nothing Then

                    Dim theGroup As ListViewGroup = Nothing

                    ' The group Name is set but the Header is empty, so the four groups (File,
                    ' Size, Date, Properties) act only as unlabelled separators.
                    theGroup = New ListViewGroup()

                    If theGroup IsNot Nothing Then
                        theGroup.Name = "File"
                        theGroup.Header = ""
                        ListFileDetail.Groups.Add(theGroup)
                    End If

                    ' Row labels come from GetMessage resource keys; only the name and directory
                    ' rows get a Tag, the other rows carry none.
                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel29"))
                    theFileItem.Tag = "File"
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(theFileInfo.Name)

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel30"))
                    theFileItem.Tag = "Dir"
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(theFileInfo.DirectoryName)

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel8"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    ' Extension keeps its leading dot, so the text reads like ".txt, " followed by
                    ' whatever GetFileType returns.
                    theFileItem.SubItems.Add(theFileInfo.Extension & ", " & GetFileType(TextFile.Text))

                    ' ###############################################################################################
                    theGroup = New ListViewGroup()

                    If theGroup IsNot Nothing Then
                        theGroup.Name = "Size"
                        theGroup.Header = ""
                        ListFileDetail.Groups.Add(theGroup)
                    End If

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel9"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    ' With displayDetail on, 1536 bytes gives 1.5 rounded by N0 to "2" plus the
                    ' MsgLabel4 unit, then "(1,536" and the MsgLabel3 unit in parentheses.
                    theFileItem.SubItems.Add(FormatFileSize(theFileInfo.Length, True, True))

                    ' ###############################################################################################
                    theGroup = New ListViewGroup()

                    If theGroup IsNot Nothing Then
                        theGroup.Name = "Date"
                        theGroup.Header = ""
                        ListFileDetail.Groups.Add(theGroup)
                    End If

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel10"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    ' Timestamps are local time, written with the current culture's long date and
                    ' long time patterns.
                    theFileItem.SubItems.Add(theFileInfo.CreationTime.ToLongDateString & ", " & theFileInfo.CreationTime.ToLongTimeString)

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel11"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(theFileInfo.LastWriteTime.ToLongDateString & ", " & theFileInfo.LastWriteTime.ToLongTimeString)

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel12"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(theFileInfo.LastAccessTime.ToLongDateString & ", " & theFileInfo.LastAccessTime.ToLongTimeString)

                    ' ###############################################################################################

                    theGroup = New ListViewGroup()

                    If theGroup IsNot Nothing Then
                        theGroup.Name = "Properties"
                        theGroup.Header = ""
                        ListFileDetail.Groups.Add(theGroup)
                    End If

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel13"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If(theFileInfo.IsReadOnly = True, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel14"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    ' This row is inverted: it shows MsgTrue when the NotContentIndexed bit is
                    ' clear and MsgFalse when it is set.
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.NotContentIndexed) = FileAttributes.NotContentIndexed, GetMessage("MsgFalse"), GetMessage("MsgTrue")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel15"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    ' Each flag row masks one bit out of Attributes and compares it with that
                    ' flag, so other set bits do not affect the answer.
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Compressed) = FileAttributes.Compressed, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel16"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Encrypted) = FileAttributes.Encrypted, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel17"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel18"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.System) = FileAttributes.System, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel19"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Temporary) = FileAttributes.Temporary, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel20"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Archive) = FileAttributes.Archive, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                    theFileItem = ListFileDetail.Items.Add(GetMessage("MsgLabel21"))
                    If theGroup IsNot Nothing Then theFileItem.Group = theGroup
                    theFileItem.SubItems.Add(If((theFileInfo.Attributes And FileAttributes.Offline) = FileAttributes.Offline, GetMessage("MsgTrue"), GetMessage("MsgFalse")))

                End If

                ' Runs only for an existing file; an extraction failure is caught below and logged
                ' as a checksum failure. The bitmap is a copy, so the icon is released after it.
                Using theIcon As Icon = Icon.ExtractAssociatedIcon(TextFile.Text)
                    ' ExtractAssociatedIcon returns the icon Windows associates with the file.
                    PictureIconFile.Image = theIcon.ToBitmap
                End Using

                ' The box is shown only after a bitmap has been assigned; a missing file leaves it
                ' hidden from the reset above.
                If PictureIconFile.Image IsNot Nothing Then PictureIconFile.Visible = True

            End If

            ' Tooltips are refreshed in both branches, so after a missing path they hold the path
            ' text and empty digest text.
            ToolTipLanguage.SetToolTip(TextFile, TextFile.Text)
            ToolTipLanguage.SetToolTip(TextMD5, TextMD5.Text)
            ToolTipLanguage.SetToolTip(TextSHA1, TextSHA1.Text)
            ToolTipLanguage.SetToolTip(TextSHA256, TextSHA256.Text)
            ToolTipLanguage.SetToolTip(TextSHA512, TextSHA512.Text)
            ToolTipLanguage.SetToolTip(TextRIPEMD160, TextRIPEMD160.Text)

        Catch exp As Exception

            AddError("Calculating file checksum operation failed.", exp, Nothing, ListError)

        Finally

            ' Runs even when hashing or icon extraction throws, so the wait cursor never stays on.
            Application.OpenForms.Item(0).Cursor = Cursors.Default

        End Try

    End Sub

    ' Format a double String
    Private Function FormatNumString(theValue As Double, Optional removeDotZero As Boolean = True) As String

        ' Stays Nothing if formatting throws, and Nothing is then returned.
        Dim theText As String = Nothing

        Try

            ' A new NumberFormatInfo is culture independent, so this text uses "." and ","
            ' whatever the user's culture, unlike the unit part built in FormatFileSize.
            Dim theNumberFormat As New NumberFormatInfo()

            If theNumberFormat IsNot Nothing Then

                ' Groups are counted from the right: two groups of three, then 0 leaves the rest
                ' ungrouped, so 1234567890 becomes "1234,567,890.0".
                theNumberFormat.NumberGroupSizes = {3, 3, 0}

                ' "N" with one decimal digit rounds the value, so 1536 becomes "1,536.0".
                theNumberFormat.NumberDecimalDigits = 1

                theText = theValue.ToString("N", theNumberFormat)

                If removeDotZero Then

                    ' With one decimal digit, ".0" can only be the whole fraction, so "1,536.0"
                    ' becomes "1,536" while "12.5" is left as it is.
                    theText = theText.Replace(theNumberFormat.NumberDecimalSeparator & "0", "")

                End If

            End If

        Catch exp As Exception

            AddError("Unable to format String: " & theValue, exp, Nothing, ListError)

        End Try

        Return theText

    End Function

    ' Format a file size in Bytes, kiloBytes, MegaBytes, GigaBytes, TeraBytes
    Private Function FormatFileSize(bytes As Long, Optional displayDetail As Boolean = False, Optional removeDotZero As Boolean = True) As String

        ' Stays Nothing when no branch matches, that is for negative counts below 1 or for 1024^5
        ' bytes and above; the detail text is then appended to Nothing.
        Dim theText As String = Nothing

        Try

            ' Thresholds are powers of 1024 as Double; the bytes and KB branches use N0 (no
            ' decimals), the larger units N2, all in the current culture.
            If bytes < Math.Pow(1024, 1) Then ' Bytes
                theText = (bytes / Math.Pow(1024, 0)).ToString("N0") & " " & GetMessage("MsgLabel3")
            ElseIf bytes < Math.Pow(1024, 2) Then ' KB
                theText = (bytes / Math.Pow(1024, 1)).ToString("N0") & " " & GetMessage("MsgLabel4")
            ElseIf bytes < Math.Pow(1024, 3) Then ' MB
                ' 5242880 bytes is 5 × 1024^2, below 1024^3, so it gives "5.00" followed by the
                ' MsgLabel5 unit.
                theText = (bytes / Math.Pow(1024, 2)).ToString("N2") & " " & GetMessage("MsgLabel5")
            ElseIf bytes < Math.Pow(1024, 4) Then ' GB
                theText = (bytes / Math.Pow(1024, 3)).ToString("N2") & " " & GetMessage("MsgLabel6")
            ElseIf bytes < Math.Pow(1024, 5) Then ' TB
                theText = (bytes / Math.Pow(1024, 4)).ToString("N2") & " " & GetMessage("MsgLabel7")
            End If

            If displayDetail Then
                ' The exact count is added in parentheses through FormatNumString, with the same
                ' removeDotZero choice.
                theText = theText & " (" & FormatNumString(bytes, removeDotZero) & " " & GetMessage("MsgLabel3") & ")"
            End If

        Catch exp As Exception

            AddError("Unable to format File size value: " & bytes, exp, Nothing, ListError)

        Finally

            ' Assigning the function name in Finally sets the return value on every path,
            ' including after a caught exception, to whatever theText held then.
            FormatFileSize = theText

        End Try

    End Function

    ' Launch list of files to detect duplicate
    Private Sub LaunchMainDirExploration(Optional compareDir As Boolean = False)

        Try

            Application.OpenForms.Item(0).Cursor = Cursors.WaitCursor

            ' The result tab is brought forward before the reset, so the user watches the lists
            ' fill.
            TabDirectory.SelectedTab = TabPageDirectoryResult

            ListDirectoryFile.Items.Clear()
            ListDirectoryFile.Groups.Clear()
            ' Each BeginUpdate here is paired with an EndUpdate in the Finally, which also runs
            ' after the early Exit Sub or an exception.
            ListDirectoryFile.BeginUpdate()

            ListDirectoryFile2.Items.Clear()
            ListDirectoryFile2.Groups.Clear()
            ListDirectoryFile2.BeginUpdate()

            ListDirectoryInfo.Items.Clear()

            ListExtensionCounter.Items.Clear()
            ListExtensionCounter.Groups.Clear()
            ListExtensionCounter.BeginUpdate()

            LabelFileDirectory.Text = Nothing
            LabelDirInfoPath.Text = Nothing

            TreeViewDirectories.Nodes.Clear()
            TreeViewDirectories.BeginUpdate()

            PanelErrorView.Visible = False

            ListError.Items.Clear()

            ' Both directory inputs and their buttons stay disabled while the wait loop below
            ' pumps messages, so a second scan cannot be started.
            TextDirectory.Enabled = False

            ButtonDirectorySelect.Enabled = False
            ButtonDirectoryExplore.Enabled = False

            LabelFilesCountValue.Text = "0"
            LabelDirectoriesCountValue.Text = "0"
            LabelFilesVolumeValue.Text = "0"
            LabelFilesVolumeValue.Tag = "0"

            TextDirectory2.Enabled = False

            ButtonDirectorySelect2.Enabled = False
            ButtonDirectoryCompare.Enabled = False

            LabelFilesCountValue2.Text = "0"
            LabelDirectoriesCountValue2.Text = "0"
            LabelFilesVolumeValue2.Text = "0"
            LabelFilesVolumeValue2.Tag = "0"

            ToolButtonDuplicateResult.Enabled = False

            ' Progress bar initialization
            StatusProgressBar.Minimum = 0
            ' Value is set to 0 before Maximum is assigned, keeping it inside the Minimum–Maximum
            ' range whatever the new count is.
            StatusProgressBar.Value = 0
            StatusProgressBar.Visible = True

            Try

                ' Maximum is the recursive count of every folder below the root, root excluded,
                ' taken whether or not subfolders are scanned; a root with two subfolders of three
                ' each gives 8.
                StatusProgressBar.Maximum = Directory.EnumerateDirectories(TextDirectory.Text, "*", SearchOption.AllDirectories).Count

            Catch secExp As System.Security.SecurityException

                ' When the count fails the bar is hidden and the error logged, but the scan below
                ' still starts.
                StatusProgressBar.Visible = False

                AddError("Initializing enumerate folders operation failed. Security access to one or several folders.", secExp, TextDirectory.Text, ListError)

            Catch unExp As UnauthorizedAccessException

                StatusProgressBar.Visible = False

                AddError("Initializing enumerate folders operation failed. Unauthorized access to one or several folders.", unExp, TextDirectory.Text, ListError)

            Catch pathExp As PathTooLongException

                StatusProgressBar.Visible = False

                AddError("Initializing enumerate folders operation failed. Path too long to get the number of folders.", pathExp, TextDirectory.Text, ListError)

            Catch exp As Exception

                StatusProgressBar.Visible = False

                AddError("Initializing enumerate folders operation failed. Unable to obtain the number of folders.", exp, TextDirectory.Text, ListError)

            End Try

            If compareDir Then

                Try

                    ' In compare mode the second tree's folder count is added to the same bar; a
                    ' failure here only logs and leaves the bar visible.
                    StatusProgressBar.Maximum += Directory.EnumerateDirectories(TextDirectory2.Text, "*", SearchOption.AllDirectories).Count

                Catch secExp As System.Security.SecurityException

                    AddError("Enumeration initialization for comparing files failed. Security access to one or several folders.", secExp, TextDirectory2.Text, ListError)

                Catch unExp As UnauthorizedAccessException

                    AddError("Enumeration initialization for comparing files failed. Unauthorized access to one or several folders.", unExp, TextDirectory2.Text, ListError)

                Catch pathExp As PathTooLongException

                    AddError("Enumeration initialization for comparing files failed. Path too long to get the number of folders.", pathExp, TextDirectory2.Text, ListError)

                Catch exp As Exception

                    AddError("Enumeration initialization for comparing files failed. Unable to obtain the number of folders.", exp, TextDirectory2.Text, ListError)

                End Try

            End If

            Dim theArguments As New List(Of Object)

            If theArguments Is Nothing Then Exit Sub

            ' Index order: 0 filter text, empty when the filter box is off; 1 and 2 result lists;
            ' 3 to 5 count labels; 6 root path; 7 subfolder flag; 8 tree root or Nothing.
            theArguments.Add(If(CheckFilterExploration.Checked, TextExplorationFilter.Text, ""))
            theArguments.Add(ListDirectoryFile)
            theArguments.Add(ListExtensionCounter)
            theArguments.Add(LabelFilesCountValue)
            theArguments.Add(LabelDirectoriesCountValue)
            theArguments.Add(LabelFilesVolumeValue)
            theArguments.Add(TextDirectory.Text)
            theArguments.Add(CheckSubDirectory.Checked)
            ' The tree root node is created here on the UI thread only when CheckTreeSize is on;
            ' the Finally later displays node 0.
            theArguments.Add(If(CheckTreeSize.Checked, TreeViewDirectories.Nodes.Add(TextDirectory.Text), Nothing))
            ' Indexes 9 to 15 hold the compared path or "", the second list, its three labels, the
            ' second path text and the progress bar; an empty index 9 skips the second pass.
            theArguments.Add(If(compareDir, TextDirectory2.Text, ""))
            theArguments.Add(ListDirectoryFile2)
            theArguments.Add(LabelFilesCountValue2)
            theArguments.Add(LabelDirectoriesCountValue2)
            theArguments.Add(LabelFilesVolumeValue2)
            theArguments.Add(TextDirectory2.Text)
            theArguments.Add(StatusProgressBar)

            ' The compare mode is stored in the form-level field before any worker starts.
            CompareDirectories = compareDir

            StatusLabel.Visible = True
            StatusStop.Visible = True

            Application.DoEvents()
            Application.OpenForms.Item(0).Cursor = Cursors.AppStarting

            ' CheckBackgroundMode chooses the worker: unchecked uses bgWrkrList, checked uses
            ' bgWrkrTable with a new DataSet appended as index 16.
            If Not CheckBackgroundMode.Checked Then

                bgWrkrList.WorkerReportsProgress = True

                bgWrkrList.WorkerSupportsCancellation = True

                ' If the worker is already busy no new run starts, but the loop below still waits
                ' for the one in progress.
                If Not bgWrkrList.IsBusy Then

                    InitChrono()

                    bgWrkrList.RunWorkerAsync(theArguments)

                End If

                ' The loop keeps this method on the stack until the worker ends, handling queued
                ' UI events every 300 ms, so the Finally cleanup runs only after the scan.
                While bgWrkrList.IsBusy

                    Application.DoEvents()
                    Threading.Thread.Sleep(300)

                End While

            Else

                bgWrkrTable.WorkerReportsProgress = True

                bgWrkrTable.WorkerSupportsCancellation = True

                If Not bgWrkrTable.IsBusy Then

                    ' theDataSet is replaced on every table-mode run, so it holds only the latest
                    ' scan.
                    theDataSet = New DataSet("Data")

                    theArguments.Add(theDataSet)

                    InitChrono()

                    bgWrkrTable.RunWorkerAsync(theArguments)

                End If

                While bgWrkrTable.IsBusy

                    Application.DoEvents()
                    Threading.Thread.Sleep(300)

                End While

            End If

        Catch exp As Exception

            AddError("Calculating root directory's files checksum operation failed.", exp, Nothing, ListError)

        Finally

            ' The timer is stopped first, then the bar hidden and each BeginUpdate from above
            ' closed before the results are checked.
            TimerChrono.Enabled = False

            StatusProgressBar.Visible = False

            ListDirectoryFile.EndUpdate()
            ListDirectoryFile2.EndUpdate()
            TreeViewDirectories.EndUpdate()
            ListExtensionCounter.EndUpdate()

            Application.DoEvents()
            Application.OpenForms.Item(0).Cursor = Cursors.AppStarting

            ' The duplicate-results button is enabled only when the main list received at least
            ' one item.
            If ListDirectoryFile.Items.Count > 0 Then
                ToolButtonDuplicateResult.Enabled = True
            End If

            ' Val reads the leading number in the count label; the tree is drawn only when it has
            ' a root and that number is below 500.
            If TreeViewDirectories.Nodes.Count > 0 And Val(LabelFilesCountValue.Text) < 500 Then
                TreeViewDirectoriesDisplay(TreeViewDirectories.Nodes.Item(0))
            End If

            Application.OpenForms.Item(0).Cursor = Cursors.Default

            StopChrono()

        End Try

    End Sub

    ' Launch process to explore directory list
    Private Sub ExploreDirectoryList(worker As BackgroundWorker, e As DoWorkEventArgs, theArguments As List(Of Object))

        Try

            ' Retrieve list of exploration file type
            Dim theCollection As Collection = Nothing

            ' Index 0 carries the filter text, empty when the filter box was off.
            Dim theList As String = Trim(CType(theArguments(0), String))

            If Len(theList) > 0 Then

                ' Each comma-separated entry is trimmed and uppercased and stored under the key
                ' "." plus that entry; "jpg, PNG,jpg" yields keys ".JPG" and ".PNG".
                For Each extensionType In Split(theList, ",")

                    If theCollection Is Nothing Then theCollection = New Collection()

                    ' Collection.Add throws on an existing key, so repeated entries are skipped
                    ' here; an empty entry adds the key "." once.
                    If Not theCollection.Contains("." & Trim(extensionType).ToUpper) Then
                        theCollection.Add(Trim(extensionType).ToUpper, "." & Trim(extensionType).ToUpper)
                    End If

                Next

            End If

            ' The main pass gets the extension counter list and the tree node, and theCollection
            ' stays Nothing when the filter text is empty.
            ExploreDirectories(worker, e, CType(theArguments(1), Global.System.Windows.Forms.ListView), CType(theArguments(2), Global.System.Windows.Forms.ListView), CType(theArguments(3), Global.System.Windows.Forms.Label), CType(theArguments(4), Global.System.Windows.Forms.Label), CType(theArguments(5), Global.System.Windows.Forms.Label), CType(theArguments(6), String), CType(theArguments(7), Boolean), theCollection, CType(theArguments(8), Global.System.Windows.Forms.TreeNode), CType(theArguments(15), ToolStripProgressBar))

            ' Launch sub-directory exploration
            Dim theDirectory As String = CType(theArguments(9), String)

            ' The second pass runs only for a non-empty compared path and only if cancellation was
            ' not requested during the first pass.
            If Len(theDirectory) > 0 And Not worker.CancellationPending Then

                ' A compared path that no longer exists ends the method without logging an error.
                If Not Directory.Exists(theDirectory) Then
                    Exit Sub
                End If

                ' The second pass gets Nothing for the extension list and tree node, so those
                ' reflect only the main directory; it reuses the subfolder flag, filter and shared
                ' progress bar.
                ExploreDirectories(worker, e, CType(theArguments(10), Global.System.Windows.Forms.ListView), Nothing, CType(theArguments(11), Global.System.Windows.Forms.Label), CType(theArguments(12), Global.System.Windows.Forms.Label), CType(theArguments(13), Global.System.Windows.Forms.Label), theDirectory, CType(theArguments(7), Boolean), theCollection, Nothing, CType(theArguments(15), ToolStripProgressBar))

            End If

        Catch exp As Exception

            ' Errors are logged with the main directory path, even when they come from the second
            ' pass.
            AddError("Starting calculation of files checksum operation failed: " & CType(theArguments(6), String), exp, Nothing, ListError)

        End Try

    End Sub

End Class
