' Supplies the main form's translated messages and language loading, the callbacks that turn
' scanned files into list rows or table rows, the checksum choice, and preference load and save. A
' file reaches a ListView in one of two ways: directly through AddFileValueToList, or first as a
' DataTable row through AddFileValueToTable and later through AddFileRowValueToList. Both paths
' hash with GetChecksumFile and store the hash as the item's key, so repeated content is found and
' colored. MyDocumentsDir is set by the constructor and read by GetMessage, LoadPreferences and
' SavePreferences. CheckUsingMyDocuments decides whether that folder holds the language and
' preference files.
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Language messages"

    ''' <summary>
    ''' Returns the message for idMsg in the selected language. GetMessage is set to idMsg before
    ''' anything else, so a failed lookup still returns the id itself rather than Nothing. The
    ''' resource folder is passed only when My Documents storage is checked and the folder path is
    ''' known; otherwise Nothing is passed.
    ''' </summary>
    Friend Function GetMessage(idMsg As String) As String
        GetMessage = idMsg
        Try
            Dim LanSelection As String = "English"
            Dim DirResourcesLanguage As String = Nothing

            If Me.ListLanguageSelection.SelectedItem IsNot Nothing Then
                ' The language name is the text before the first "/", trimmed, so an item such as
                ' "English / Anglais" gives "English". An item with no "/" is used whole.
                LanSelection = Split(Me.ListLanguageSelection.SelectedItem.ToString(), "/")(0).Trim
            End If
            ' Len of a Nothing string is 0, so this also covers a failed constructor that left
            ' MyDocumentsDir unset.
            If CheckUsingMyDocuments.Checked And Len(MyDocumentsDir) > 0 Then
                DirResourcesLanguage = MyDocumentsDir
            End If

            GetMessage = LanguageResourcesManagement.GetLanguageMessage(idMsg, LanSelection, DirResourcesLanguage)

        Catch ex As Exception
            CommonDataManagement.AddError("Reading message operation failed: " + idMsg, ex, Nothing, Me.ListError)
        End Try
    End Function

#End Region

#Region "Languages settings"

    Private Property CompareDirectories As Boolean = False  ' Chek Single or Double directories
    Private Property LoadingMode As Boolean = True
    ''' <summary>
    ''' Always ends with a backslash once set, so file names are appended by plain concatenation.
    ''' </summary>
    Private Property MyDocumentsDir As String = Nothing

    ''' <summary>
    ''' Returns True only when the resource file opened and no exception occurred. The form caption
    ''' is translated only when LoadLanguageForm reports success; a False there still returns True.
    ''' </summary>
    Private Function LoadLanguageResources(Optional theLanguage As String = "English", Optional dirResources As String = Nothing) As Boolean
        LoadLanguageResources = False
        Dim LanguageMgnt As LanguageResourcesManagement.LocalizationMgnt = Nothing
        Try
            LanguageMgnt = New LanguageResourcesManagement.LocalizationMgnt
            If LanguageMgnt Is Nothing Then
                Exit Function
            End If
            Dim dirFileResources As String = Nothing
            ' Directory.Exists returns False for Nothing or a missing folder, leaving Nothing for
            ' OpenData. The folder path is joined to the file name without a separator, so it must
            ' already end with one, as MyDocumentsDir does.
            If Directory.Exists(dirResources) Then
                dirFileResources = dirResources + LanguageMgnt.DefaultFileName
            End If

            If LanguageMgnt.OpenData(dirFileResources) = False Then
                Exit Function
            End If
            If LanguageMgnt.LoadLanguageForm(Me.Name, theLanguage, Me.Controls, Me.ToolTipLanguage) Then
                ' The current caption is passed as the fallback value, so the title is unchanged
                ' if no translation exists.
                Me.Text = LanguageMgnt.GetValue(Me.Name, Me.Text, LanguageMgnt.lastIdTable)
            End If
            LoadLanguageResources = True
        Catch ex As Exception
            CommonDataManagement.AddError("Loading Form's language operation failed.", ex, Nothing, Me.ListError)
        Finally
            LanguageMgnt = Nothing
        End Try
    End Function

#End Region

#Region "CALLBACK FUNCTION"

    'Handler (function) is launched in following part of code outside of calling Thread
    Public Sub AddFileValueToList(ByRef theListV As ListView, ByRef theCountFile As Label, ByRef theVolumeFile As Label, fInfo As FileInfo, idGroup As Integer)
        ' Add datas in Listview
        ' Call back
        Try
            ' Only the ListView is checked. A Nothing fInfo fails inside the Try and is logged to
            ' the error list.
            If theListV Is Nothing Then
                Exit Sub
            End If
            ' The hash is computed first because it becomes the item's key for duplicate detection
            ' below.
            Dim theHash As String = GetChecksumFile(fInfo)

            Dim theItem As ListViewItem = theListV.Items.Add(fInfo.Name)
            If theItem IsNot Nothing Then
                If theListV.Groups IsNot Nothing Then
                    ' The group is chosen by position in the group collection. An out-of-range
                    ' idGroup throws and is logged, and the item stays ungrouped.
                    theItem.Group = theListV.Groups.Item(idGroup)
                End If
                ' Note 
                theItem.Tag = fInfo.FullName
                ' Hash
                theItem.SubItems.Add(theHash)
                ' Size
                Dim theItemSize As ListViewItem.ListViewSubItem = theItem.SubItems.Add(FormatFileSize(fInfo.Length, False, True))
                ' Colors are applied in order and later ones overwrite earlier ones: size first,
                ' then age, then duplicate. The two-letter unit suffix decides the size color, so
                ' "3.20 GB" gives "GB". Files shown in KB or bytes keep the default color.
                If theItemSize IsNot Nothing And CheckColorLargeFiles.Checked = True Then
                    Select Case Strings.Right(theItemSize.Text, 2)
                        Case "GB", "Go", "Gi", "TB", "To", "Ti"
                            theItem.BackColor = ButtonFileSizeGBcolor.BackColor
                        Case "MB", "Mo", "Mi"
                            theItem.BackColor = ButtonFileSizeMBcolor.BackColor
                    End Select
                End If

                ' Stored as yyyy-MM-dd so that AddFileRowValueToList and the table path can parse
                ' the same text back with CDate.
                theItem.SubItems.Add(Format(fInfo.LastAccessTime, "yyyy-MM-dd"))
                If CheckColorOldFiles.Checked = True Then
                    ' The cutoff is today minus the slider value in months. With a value of 6, a
                    ' file last accessed 7 months ago compares below the cutoff and is colored.
                    If fInfo.LastAccessTime.CompareTo(Now.AddMonths(DurationBarOldFiles.Value * (-1))) < 0 Then
                        theItem.BackColor = ButtonOldFilesColor.BackColor
                    End If

                End If

                ' The new item has no Name yet, so a match is always an earlier item with the same
                ' hash, and Items(key) returns the first such item. With three identical files,
                ' the first is recolored as the duplicate on the second and third additions. The
                ' second and third get the "other" color.
                If theListV.Items.ContainsKey(theHash) = True Then
                    theListV.Items(theHash).BackColor = ButtonDuplicateFile.BackColor
                    If CheckDuplicateFileWhite.Checked = True Then
                        theListV.Items(theHash).ForeColor = Color.White
                    End If
                    theItem.Name = theHash
                    theItem.BackColor = ButtonDuplicateFileOther.BackColor
                    If CheckDuplicateFileOtherWhite.Checked = True Then
                        theItem.ForeColor = Color.White
                    End If
                Else
                    theItem.Name = theHash
                End If

                ' Set counter 
                If theCountFile IsNot Nothing Then
                    ' The count lives in the label text, which must start as a number such as "0".
                    ' Non-numeric text throws and is logged.
                    theCountFile.Text = (CInt(theCountFile.Text) + 1).ToString
                End If

                ' Set Volume
                If theVolumeFile IsNot Nothing Then
                    ' The running byte total is kept in Tag as a string, and only its formatted
                    ' form is shown. A Tag of Nothing converts to 0, so a Tag of "1000" plus a
                    ' 24-byte file gives "1024".
                    theVolumeFile.Tag = (CLng(theVolumeFile.Tag) + fInfo.Length).ToString
                    theVolumeFile.Text = FormatFileSize(CLng(theVolumeFile.Tag), False, True)
                End If
            End If
        Catch ex As Exception
            CommonDataManagement.AddError("Setting file checksum values in List operation failed.", ex, Nothing, Me.ListError)
        Finally
            ' DoEvents runs in Finally so the UI repaints after every file, including failed ones.
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a list item from a row written by AddFileValueToTable, reusing the stored hash
    ''' instead of reading the file again. Unlike the FileInfo version, it checks the row rather
    ''' than the ListView. It also assigns the group last and does not check that Groups exists.
    ''' </summary>
    Public Sub AddFileRowValueToList(ByRef theListV As ListView, ByRef theCountFile As Label, ByRef theVolumeFile As Label, theRow As DataRow, idGroup As Integer)
        ' Add datas in Listview
        ' Call back
        Try
            If theRow Is Nothing Then
                Exit Sub
            End If
            ' Column names must match those written in AddFileValueToTable. A missing column
            ' throws and is logged.
            Dim theHash As String = theRow("Hash").ToString

            ' The Tag is rebuilt as the full path by combining the stored folder and the file
            ' name.
            Dim theItem As ListViewItem = theListV.Items.Add(theRow("Name").ToString)
            If theItem IsNot Nothing Then
                ' Note 
                theItem.Tag = Path.Combine(theRow("Path").ToString, theRow("Name").ToString)
                ' Hash
                theItem.SubItems.Add(theHash)
                ' Size
                Dim theItemSize As ListViewItem.ListViewSubItem = theItem.SubItems.Add(FormatFileSize(CLng(theRow("Size")), False, True))
                ' Size was stored as a string of bytes, so CLng parses it back before formatting.
                ' The same suffix test as the FileInfo path then chooses the color.
                If theItemSize IsNot Nothing And CheckColorLargeFiles.Checked = True Then
                    Select Case Strings.Right(theItemSize.Text, 2)
                        Case "GB", "Go", "Gi", "TB", "To", "Ti"
                            theItem.BackColor = ButtonFileSizeGBcolor.BackColor
                        Case "MB", "Mo", "Mi"
                            theItem.BackColor = ButtonFileSizeMBcolor.BackColor
                    End Select
                End If

                theItem.SubItems.Add(theRow("Access").ToString)
                If CheckColorOldFiles.Checked = True Then
                    ' Access text is parsed with CDate. It is written as yyyy-MM-dd, which CDate
                    ' reads independent of the culture's day and month order.
                    If CDate(theRow("Access").ToString).CompareTo(Now.AddMonths(DurationBarOldFiles.Value * (-1))) < 0 Then
                        theItem.BackColor = ButtonOldFilesColor.BackColor
                    End If

                End If
                ' Duplicate handling is the same as in AddFileValueToList: the first item sharing
                ' the hash gets the duplicate color and the new item gets the "other" color.
                If theListV.Items.ContainsKey(theHash) = True Then
                    theListV.Items(theHash).BackColor = ButtonDuplicateFile.BackColor
                    If CheckDuplicateFileWhite.Checked = True Then
                        theListV.Items(theHash).ForeColor = Color.White
                    End If
                    theItem.Name = theHash
                    theItem.BackColor = ButtonDuplicateFileOther.BackColor
                    If CheckDuplicateFileOtherWhite.Checked = True Then
                        theItem.ForeColor = Color.White
                    End If
                Else
                    theItem.Name = theHash
                End If

                ' Set counter 
                If theCountFile IsNot Nothing Then
                    theCountFile.Text = (CInt(theCountFile.Text) + 1).ToString
                End If

                ' Set Volume
                If theVolumeFile IsNot Nothing Then
                    theVolumeFile.Tag = (CLng(theVolumeFile.Tag) + CLng(theRow("Size"))).ToString
                    theVolumeFile.Text = FormatFileSize(CLng(theVolumeFile.Tag), False, True)
                End If
                ' The group is assigned after counters and volume are updated. An invalid idGroup
                ' throws here, after the item and totals have already been added, and is logged.
                theItem.Group = theListV.Groups.Item(idGroup)
            End If
        Catch ex As Exception
            CommonDataManagement.AddError("From Table, setting file checksum values in List operation failed.", ex, Nothing, Me.ListError)
        Finally
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' The table must have the columns Path, Name, Ext, Size, Access and Hash. A missing column
    ''' throws in the inner block, which logs the error together with the file name.
    ''' </summary>
    Public Sub AddFileValueToTable(ByRef theTable As DataTable, fInfo As FileInfo)
        ' Add datas in Listview
        ' Call back
        Try
            If theTable Is Nothing Or fInfo Is Nothing Then
                Exit Sub
            End If
            Try
                If theTable Is Nothing Then
                    Exit Try
                End If
                ' NewRow only takes the schema and the row joins the table at Rows.Add. A failure
                ' while filling it, including in hashing, therefore leaves the table unchanged.
                Dim theRow As DataRow = theTable.NewRow

                ' Path holds the folder, not the full file name: the grouping reads it, and the
                ' rebuilt item joins it to Name for its Tag.
                theRow.Item("Path") = fInfo.DirectoryName
                theRow.Item("Name") = fInfo.Name
                theRow.Item("Ext") = fInfo.Extension
                ' Size is stored as text. AddFileRowValueToList converts it back with CLng.
                theRow.Item("Size") = fInfo.Length.ToString
                theRow.Item("Access") = Format(fInfo.LastAccessTime, "yyyy-MM-dd")
                ' The hash uses the algorithm selected at scan time. Rows made under different
                ' selections are not comparable.
                theRow.Item("Hash") = GetChecksumFile(fInfo)

                theTable.Rows.Add(theRow)
            Catch ex As Exception
                CommonDataManagement.AddError("Adding file values in Table operation failed: " + fInfo.Name, ex, Nothing, Me.ListError)
            End Try
        Catch ex As Exception
            CommonDataManagement.AddError("Setting file values in Table operation failed: " + fInfo.Name, ex, Nothing, Me.ListError)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one to the numeric label text and advances the progress bar by one. Maximum is raised
    ''' just before the limit would be passed, so Value never exceeds it. For example, Value 100
    ''' with Maximum 100 becomes Maximum 101 and then Value 101.
    ''' </summary>
    Public Sub IncreaseDirectoriesCounterText(ByRef theLabelDir As Label, theProgressBar As ToolStripProgressBar, currentWorker As BackgroundWorker)
        ' Set counter 
        Try
            If theLabelDir Is Nothing Then
                Exit Sub
            End If
            Dim theCounter As Integer = CInt(theLabelDir.Text) + 1
            theLabelDir.Text = theCounter.ToString

            If theProgressBar.Value + 1 > theProgressBar.Maximum Then
                theProgressBar.Maximum = theProgressBar.Value + 1
            End If
            theProgressBar.Value += 1

        Catch ex As Exception
            CommonDataManagement.AddError("Increasing directories counter text operation failed: " + theLabelDir.Text, ex, Nothing, Me.ListError)
        Finally
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the given directory name in the status strip. The ByRef string is only read.
    ''' </summary>
    Public Sub LabelDirectoryDisplayText(ByRef theLabelDir As String)
        Try
            Me.StatusLabel.Text = theLabelDir
        Catch ex As Exception
            CommonDataManagement.AddError("Displaying directory name operation failed: " + theLabelDir, ex, Nothing, Me.ListError)
        End Try
    End Sub

    ''' <summary>
    ''' Delegate instances bound to this form's callbacks, created with the form so they can be
    ''' handed out as ordinary delegate objects.
    ''' </summary>
    Private myAddFileValueList As AddFileValueList = AddressOf Me.AddFileValueToList
    Private myAddFileValueTable As AddFileValueTable = AddressOf Me.AddFileValueToTable
    Private myIncreaseDirectoriesCounter As IncreaseDirectoriesCounterInfo = AddressOf Me.IncreaseDirectoriesCounterText
    Private myLabelDirectorysDisplay As LabelDirectoryDisplay = AddressOf Me.LabelDirectoryDisplayText

#End Region

#Region "Start Form"

    ''' <summary>
    ''' The designer components must exist before MyDocumentsDir is computed. If either step throws,
    ''' a message box reports it and MyDocumentsDir stays Nothing, which every later reader treats
    ''' as no My Documents folder.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        Try
            InitializeComponent()

            ' The path is the Documents folder plus the application title, with a trailing
            ' backslash so file names can be appended directly.
            MyDocumentsDir = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\" + My.Application.Info.Title + "\"
        Catch ex As Exception
            MsgBox("Loading program operation failed." + System.Environment.NewLine + System.Environment.NewLine + "Source: " + ex.Source + Environment.NewLine + "Message: " + ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    ''' <summary>
    ''' Maps the algorithm list index in order: 0 MD5, 1 SHA1, 2 SHA256, 3 SHA512, 4 RIPEMD160. Any
    ''' other index, such as -1 with nothing selected, falls back to the FileInfo object's hash
    ''' code. That value depends on the object, not the file bytes, so duplicates are not matched by
    ''' content. An exception returns Nothing.
    ''' </summary>
    Private Function GetChecksumFile(fInfo As FileInfo) As String
        GetChecksumFile = Nothing
        Try
            Select Case ListChecksumAlgorithm.SelectedIndex
                Case 0
                    GetChecksumFile = GetFileHash.GetHashFileMD5(fInfo.FullName, Me.ListError, True)
                Case 1
                    GetChecksumFile = GetFileHash.GetHashFileSHA1(fInfo.FullName, Me.ListError, True)
                Case 2
                    GetChecksumFile = GetFileHash.GetHashFileSHA256(fInfo.FullName, Me.ListError, True)
                Case 3
                    GetChecksumFile = GetFileHash.GetHashFileSHA512(fInfo.FullName, Me.ListError, True)
                Case 4
                    GetChecksumFile = GetFileHash.GetHashFileRIPEMD160(fInfo.FullName, Me.ListError, True)
                Case Else
                    GetChecksumFile = fInfo.GetHashCode.ToString
            End Select
        Catch ex As Exception
            CommonDataManagement.AddError("Calculating file checksum value operation failed.", ex, Nothing, Me.ListError)
        End Try
    End Function

#End Region

#Region "Preferences saving"

    ''' <summary>
    ''' Chooses the preference file, opens it, and reads the saved flag first. If the flag is False
    ''' it stops, leaving every other control at its current value. After loading, the window
    ''' position is clamped so the form stays reachable.
    ''' </summary>
    Private Sub LoadPreferences()
        Dim prefMgnt As ThePreferences.PreferencesMgnt = Nothing
        Try
            prefMgnt = New ThePreferences.PreferencesMgnt
            If prefMgnt Is Nothing Then
                Exit Sub
            End If
            ' load from My Documents dir by default
            Dim dirFileResources As String = MyDocumentsDir + prefMgnt.DefaultFileName

            ' Without the Documents folder, Nothing is passed and the manager uses its own default
            ' location.
            If System.IO.Directory.Exists(MyDocumentsDir) = False Then
                dirFileResources = Nothing
            Else
                ' An existing file at the manager's own default location, with none in My
                ' Documents, switches storage away from My Documents and is the one read.
                If System.IO.File.Exists(dirFileResources) = False And System.IO.File.Exists(prefMgnt.Filename) = True Then
                    CheckUsingMyDocuments.Checked = False
                    dirFileResources = Nothing
                Else
                    CheckUsingMyDocuments.Checked = True
                End If
            End If

            If prefMgnt.OpenPreferences(dirFileResources) = False Then
                Exit Sub
            End If
            ' Each value is read with the control's current value as the fallback, so a missing
            ' key leaves the control as it is.
            CheckSavePreferences.Checked = prefMgnt.GetValue(CheckSavePreferences.Name, CheckSavePreferences.Checked.ToString, 0)
            If CheckSavePreferences.Checked = False Then
                Exit Sub
            End If

            ' The language is restored only when the list has been filled. Setting Text on an
            ' empty list would not find the item.
            If ListLanguageSelection.Items.Count > 0 Then
                ListLanguageSelection.Text = prefMgnt.GetValue(ListLanguageSelection.Name, ListLanguageSelection.Text, 0)
            End If

            ' The stored choice overrides the location decided above, which affects where the next
            ' save goes.
            CheckUsingMyDocuments.Checked = prefMgnt.GetValue(CheckUsingMyDocuments.Name, CheckUsingMyDocuments.Checked.ToString, 0)
            CheckIncludeDirectory.Checked = prefMgnt.GetValue(CheckIncludeDirectory.Name, CheckIncludeDirectory.Checked.ToString, 0)
            CheckOpenExport.Checked = prefMgnt.GetValue(CheckOpenExport.Name, CheckOpenExport.Checked.ToString, 0)

            CheckColorOldFiles.Checked = prefMgnt.GetValue(CheckColorOldFiles.Name, CheckColorOldFiles.Checked.ToString, 0)
            DurationBarOldFiles.Value = prefMgnt.GetValue(DurationBarOldFiles.Name, DurationBarOldFiles.Value.ToString, 0)
            CheckColorLargeFiles.Checked = prefMgnt.GetValue(CheckColorLargeFiles.Name, CheckColorLargeFiles.Checked.ToString, 0)

            ' Colors are stored as signed ARGB integers; opaque red, for example, is -65536. This
            ' list must match the one in SavePreferences for the keys to line up.
            For Each oneButton As Button In {ButtonDirFileCompareSingle, ButtonDirFileCompareDuplicate, ButtonDuplicateFile, ButtonDuplicateFileOther, ButtonFileSizeGBcolor, ButtonFileSizeMBcolor, ButtonOldFilesColor}
                oneButton.BackColor = Color.FromArgb(prefMgnt.GetValue(oneButton.Name, oneButton.BackColor.ToArgb.ToString, 0))
            Next
            CheckDuplicateFileWhite.Checked = prefMgnt.GetValue(CheckDuplicateFileWhite.Name, CheckDuplicateFileWhite.Checked.ToString, 0)
            CheckDuplicateFileOtherWhite.Checked = prefMgnt.GetValue(CheckDuplicateFileOtherWhite.Name, CheckDuplicateFileOtherWhite.Checked.ToString, 0)
            CheckSubDirectory.Checked = prefMgnt.GetValue(CheckSubDirectory.Name, CheckSubDirectory.Checked.ToString, 0)
            CheckBackgroundMode.Checked = prefMgnt.GetValue(CheckBackgroundMode.Name, CheckBackgroundMode.Checked.ToString, 0)
            CheckFilterExploration.Checked = prefMgnt.GetValue(CheckFilterExploration.Name, CheckFilterExploration.Checked.ToString, 0)
            CheckTreeSize.Checked = prefMgnt.GetValue(CheckTreeSize.Name, CheckTreeSize.Checked.ToString, 0)
            TextExplorationFilter.Text = prefMgnt.GetValue(TextExplorationFilter.Name, TextExplorationFilter.Text, 0)

            ListChecksumAlgorithm.Text = prefMgnt.GetValue(ListChecksumAlgorithm.Name, ListChecksumAlgorithm.Text, 0)
            TextFile.Text = prefMgnt.GetValue(TextFile.Name, TextFile.Text, 0)
            TextDirectory.Text = prefMgnt.GetValue(TextDirectory.Name, TextDirectory.Text, 0)
            TextDirectory2.Text = prefMgnt.GetValue(TextDirectory2.Name, TextDirectory2.Text, 0)

            ' Column widths are keyed by the list name plus the column index, such as
            ' "ListError0". The list order and column counts must match SavePreferences.
            For Each oneListView As ListView In {ListFileDetail, ListDirectoryFile, ListDirectoryFile2, ListDirectoryInfo, ListExtensionCounter, ListError}
                For iLoop As Integer = 0 To oneListView.Columns.Count - 1
                    oneListView.Columns(iLoop).Width = prefMgnt.GetValue(oneListView.Name & iLoop, oneListView.Columns(iLoop).Width.ToString, 0)
                Next
            Next

            Me.Top = prefMgnt.GetValue(Me.Name + "Top", Me.Top.ToString, 0)
            Me.Left = prefMgnt.GetValue(Me.Name + "Left", Me.Left.ToString, 0)
            Me.Height = prefMgnt.GetValue(Me.Name + "Height", Me.Height.ToString, 0)
            Me.Width = prefMgnt.GetValue(Me.Name + "Width", Me.Width.ToString, 0)

            ' A zero or negative coordinate is reset to 50. This also rules out negative positions
            ' from a monitor to the left.
            If Me.Top <= 0 Then
                Me.Top = 50
            End If
            If Me.Left <= 0 Then
                Me.Left = 50
            End If
            ' The working-area check is done only with a single screen. A saved Left of 2500 on a
            ' 1920-wide single screen becomes 50, while on several screens it is kept.
            If Screen.AllScreens.Length <= 1 Then
                If Me.Top > Screen.PrimaryScreen.WorkingArea.Height Then
                    Me.Top = 50
                End If
                If Me.Left > Screen.PrimaryScreen.WorkingArea.Width Then
                    Me.Left = 50
                End If
            End If
        Catch ex As Exception
            CommonDataManagement.AddError("Loading preferences values operation failed.", ex, Nothing, Me.ListError)
        Finally
            prefMgnt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the manager's save result, or False on an exception. The file goes to My Documents
    ''' only when that option is checked; otherwise the manager keeps its own Filename.
    ''' </summary>
    Private Function SavePreferences() As Boolean
        SavePreferences = False
        Dim prefMgnt As ThePreferences.PreferencesMgnt = Nothing
        Try
            prefMgnt = New ThePreferences.PreferencesMgnt
            If prefMgnt Is Nothing Then
                Exit Function
            End If

            Dim dirFileResources As String = MyDocumentsDir + prefMgnt.DefaultFileName

            If CheckUsingMyDocuments.Checked = True Then
                If System.IO.Directory.Exists(MyDocumentsDir) = False Then
                    ' The folder is created first so the save can write into it.
                    System.IO.Directory.CreateDirectory(MyDocumentsDir)
                End If
                prefMgnt.Filename = dirFileResources
            End If

            ' The flag is always written, even when it is False, so LoadPreferences can read it
            ' and stop early.
            prefMgnt.SetValue(CheckSavePreferences.Name, CheckSavePreferences.Checked.ToString, 0)
            If CheckSavePreferences.Checked = True Then
                prefMgnt.SetValue(ListLanguageSelection.Name, ListLanguageSelection.Text, 0)

                prefMgnt.SetValue(CheckUsingMyDocuments.Name, CheckUsingMyDocuments.Checked.ToString, 0)
                prefMgnt.SetValue(CheckIncludeDirectory.Name, CheckIncludeDirectory.Checked.ToString, 0)
                prefMgnt.SetValue(CheckOpenExport.Name, CheckOpenExport.Checked.ToString, 0)


                prefMgnt.SetValue(CheckColorOldFiles.Name, CheckColorOldFiles.Checked.ToString, 0)
                prefMgnt.SetValue(DurationBarOldFiles.Name, DurationBarOldFiles.Value.ToString, 0)
                prefMgnt.SetValue(CheckColorLargeFiles.Name, CheckColorLargeFiles.Checked.ToString, 0)

                ' The same buttons in the same order as LoadPreferences, so each color is saved
                ' under the key it is read from.
                For Each oneButton As Button In {ButtonDirFileCompareSingle, ButtonDirFileCompareDuplicate, ButtonDuplicateFile, ButtonDuplicateFileOther, ButtonFileSizeGBcolor, ButtonFileSizeMBcolor, ButtonOldFilesColor}
                    prefMgnt.SetValue(oneButton.Name, oneButton.BackColor.ToArgb.ToString, 0)
                Next

                prefMgnt.SetValue(CheckDuplicateFileWhite.Name, CheckDuplicateFileWhite.Checked.ToString, 0)
                prefMgnt.SetValue(CheckDuplicateFileOtherWhite.Name, CheckDuplicateFileOtherWhite.Checked.ToString, 0)
                prefMgnt.SetValue(CheckSubDirectory.Name, CheckSubDirectory.Checked.ToString, 0)
                prefMgnt.SetValue(CheckBackgroundMode.Name, CheckBackgroundMode.Checked.ToString, 0)
                prefMgnt.SetValue(CheckFilterExploration.Name, CheckFilterExploration.Checked.ToString, 0)
                prefMgnt.SetValue(CheckTreeSize.Name, CheckTreeSize.Checked.ToString, 0)

                prefMgnt.SetValue(TextExplorationFilter.Name, TextExplorationFilter.Text, 0)

                prefMgnt.SetValue(ListChecksumAlgorithm.Name, ListChecksumAlgorithm.Text, 0)
                prefMgnt.SetValue(TextFile.Name, TextFile.Text, 0)
                prefMgnt.SetValue(TextDirectory.Name, TextDirectory.Text, 0)
                prefMgnt.SetValue(TextDirectory2.Name, TextDirectory2.Text, 0)

                For Each oneListView As ListView In {ListFileDetail, ListDirectoryFile, ListDirectoryFile2, ListDirectoryInfo, ListExtensionCounter, ListError}
                    For iLoop As Integer = 0 To oneListView.Columns.Count - 1
                        prefMgnt.SetValue(oneListView.Name & iLoop, oneListView.Columns(iLoop).Width.ToString, 0)
                    Next
                Next

                ' Bounds are saved as they are. Off-screen values are corrected only when loading.
                prefMgnt.SetValue(Me.Name + "Top", Me.Top.ToString, 0)
                prefMgnt.SetValue(Me.Name + "Left", Me.Left.ToString, 0)
                prefMgnt.SetValue(Me.Name + "Height", Me.Height.ToString, 0)
                prefMgnt.SetValue(Me.Name + "Width", Me.Width.ToString, 0)
            End If

            SavePreferences = prefMgnt.SavePreferences(Nothing)
        Catch ex As Exception
            CommonDataManagement.AddError("Saving preferences values operation failed.", ex, Nothing, Me.ListError)
        Finally
            prefMgnt = Nothing
        End Try
    End Function

#End Region

End Class
