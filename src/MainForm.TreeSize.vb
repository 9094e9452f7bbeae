' Shows details for the directory tree on the main form: when a tree node is clicked, it fills the
' info list and its path label, and it handles the clickable path labels, the list's column
' widths, copying to the clipboard and double-click opening. The node click handler passes the
' node to TreeViewDirectoriesDisplay. That method rebuilds ListDirectoryInfo from scratch in
' titled groups. A volume node (one with no Tag) gets drive capacity rows, plus the cumulative
' size of its first folder. A folder node (one whose Tag holds its scanned data) gets owner,
' creation date, counts of folders and files, and size rows. Both kinds then end with a ranking,
' largest first, of the entries that GetSortedList returns. Each rank row keeps its path in Tag,
' and the double-click handler opens that path.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports VB = Microsoft.VisualBasic
Imports MenuStrip = System.Windows.Forms.MenuStrip
Imports StatusStrip = System.Windows.Forms.StatusStrip


Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Rebuilds the whole info panel for one node, keeping the wait cursor up while it works. An
    ''' early Exit Function inside the Try still runs the Finally, so every path restores the
    ''' default cursor. Errors from the steps that are not guarded separately end up in the outer
    ''' Catch, which logs them with the current label path.
    ''' </summary>
    Private Function TreeViewDirectoriesDisplay(theNode As TreeNode) As Boolean
        Try
            ' A click on empty space can pass no node, so nothing is cleared or changed in that
            ' case.
            If theNode Is Nothing Then Exit Function
            Application.OpenForms(0).Cursor = Cursors.WaitCursor

            Dim currentGroup As ListViewGroup = Nothing
            Dim subNode As TreeNode = Nothing
            Dim listItem As ListViewItem = Nothing
            Dim currentDirInfo As DirectoryInformaion.ClassDirectoryInfo = Nothing

            ' Clearing the groups and items first means the list never mixes rows from the
            ' previous node with the new one.
            ListDirectoryInfo.Groups.Clear()
            ListDirectoryInfo.Items.Clear()
            LabelDirInfoPath.Text = Nothing

            If Not theNode.IsExpanded Then theNode.Expand()                 ' Need to expand the folder if not done before so that it gets populated
            ' Selecting the node in code keeps the tree's highlight in step with the panel, for
            ' example when this method is reached by a mouse click on an unselected node.
            If Not theNode.IsSelected Then TreeViewDirectories.SelectedNode = theNode

            ' In this tree, a node without a Tag is treated as a volume. Its first child is its
            ' top folder, and it stands in for that folder in the cumulative row and in the
            ' ranking at the end.
            If theNode.Tag Is Nothing Then
                ' When a volume is selected, simulates select on the top folder
                subNode = theNode.FirstNode
                LabelDirInfoPath.Text = theNode.Text
                ' DoEvents lets the cleared list and the new label text paint before the drive
                ' queries run. The wait cursor is set again after the message pump runs.
                Application.DoEvents()
                Application.OpenForms(0).Cursor = Cursors.WaitCursor

                Dim currentDriveInfo As DriveInfo = Nothing
                ' The drive letter is the first character of the node text, so "C:\" gives "C". A
                ' node text that starts with the separator character, such as a UNC path, gives no
                ' DriveInfo, and the whole drive section is then skipped.
                Dim drive As String = Strings.Left(LabelDirInfoPath.Text, 1)        ' If there is an issue with this line, this because the drive is not ready
                If Not drive = IO.Path.DirectorySeparatorChar Then
                    currentDriveInfo = New DriveInfo(drive)
                End If

                '''''''''''
                ' DRIVE ' 
                '''''''''''
                If currentDriveInfo IsNot Nothing Then
                    ' A ListViewGroup is only shown when ListView groups are enabled. Items are
                    ' tied to their group as they are added, so the rows line up under each header
                    ' in the order they were created.
                    currentGroup = New ListViewGroup
                    If currentGroup IsNot Nothing Then
                        currentGroup.Name = "Drive"
                        currentGroup.Header = GetMessage("MsgLabel45")
                        ListDirectoryInfo.Groups.Add(currentGroup)
                    End If
                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel27"))            ' Name
                    If listItem IsNot Nothing Then
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        listItem.SubItems.Add(currentDriveInfo.Name)
                        listItem.SubItems.Add(currentDriveInfo.VolumeLabel)
                    End If
                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel28"))                     ' Format
                    If listItem IsNot Nothing Then                                                       ' Type
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        listItem.SubItems.Add(currentDriveInfo.DriveFormat)
                        Dim driveType As String = Nothing
                        ' Any DriveType value not listed here leaves driveType as Nothing, and the
                        ' type column is then added with no text.
                        Select Case currentDriveInfo.DriveType
                            Case IO.DriveType.Unknown
                                driveType = GetMessage("MsgLabel31")
                            Case IO.DriveType.NoRootDirectory
                                driveType = GetMessage("MsgLabel32")
                            Case IO.DriveType.Removable
                                driveType = GetMessage("MsgLabel33")
                            Case IO.DriveType.Fixed
                                driveType = GetMessage("MsgLabel34")
                            Case IO.DriveType.Network
                                driveType = GetMessage("MsgLabel35")
                            Case IO.DriveType.CDRom
                                driveType = GetMessage("MsgLabel36")
                            Case IO.DriveType.Ram
                                driveType = GetMessage("MsgLabel37")
                        End Select
                        listItem.SubItems.Add(driveType)
                    End If
                    currentGroup = New ListViewGroup
                    If currentGroup IsNot Nothing Then
                        currentGroup.Name = "DriveSize"
                        currentGroup.Header = GetMessage("MsgLabel38")
                        ListDirectoryInfo.Groups.Add(currentGroup)
                    End If
                    ''''''''''''''
                    ' DRIVE SIZE ' 
                    ''''''''''''''
                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel9"))             ' Size
                    If listItem IsNot Nothing Then                                              ' Total Size
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        ' Each size row has three columns: the human-readable size, the exact byte
                        ' count, and the share of the drive.
                        listItem.SubItems.Add(DirectoryInformaion.FormatBytesText(currentDriveInfo.TotalSize, True))
                        listItem.SubItems.Add(FormatNumString(currentDriveInfo.TotalSize, True))
                        ' The total divided by itself is 1, so this row always shows 100 percent.
                        ' Dividing two Long values with / gives a Double, so a drive reporting
                        ' zero size would give NaN here rather than an exception.
                        listItem.SubItems.Add(FormatPercent(currentDriveInfo.TotalSize / currentDriveInfo.TotalSize))
                    End If

                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel40"))            ' Used Size
                    If listItem IsNot Nothing Then                                              ' Total Used Size is the Total Size minus the
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup        ' Total Free Space
                        listItem.SubItems.Add(DirectoryInformaion.FormatBytesText(currentDriveInfo.TotalSize - currentDriveInfo.TotalFreeSpace, True))
                        listItem.SubItems.Add(FormatNumString(currentDriveInfo.TotalSize - currentDriveInfo.TotalFreeSpace, True))
                        ' Used space is the total minus the free space. For example, with a 500 GB
                        ' total and 200 GB free, used is 300 GB, and 300/500 = 0.6 is shown as 60
                        ' percent by FormatPercent.
                        listItem.SubItems.Add(FormatPercent((currentDriveInfo.TotalSize - currentDriveInfo.TotalFreeSpace) / currentDriveInfo.TotalSize))
                    End If

                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel39"))            ' Free Size
                    If listItem IsNot Nothing Then                                              ' Total free Space
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        listItem.SubItems.Add(DirectoryInformaion.FormatBytesText(currentDriveInfo.TotalFreeSpace, True))
                        listItem.SubItems.Add(FormatNumString(currentDriveInfo.TotalFreeSpace, True))
                        listItem.SubItems.Add(FormatPercent(currentDriveInfo.TotalFreeSpace / currentDriveInfo.TotalSize))
                    End If

                    ' A volume with no child folder stops after the drive rows. The Finally block
                    ' still restores the cursor.
                    If subNode Is Nothing Then Exit Function
                    ' The top folder only carries data once it has been scanned. Without that
                    ' data, the cumulative row is left out and the ranking below also exits early.
                    If Not subNode.Tag Is Nothing Then
                        currentDirInfo = CType(subNode.Tag, DirectoryInformaion.ClassDirectoryInfo)

                        currentGroup = New ListViewGroup
                        If currentGroup IsNot Nothing Then
                            currentGroup.Name = "DirInfo"
                            currentGroup.Header = TabPageDirectory.Text             ' Directory Information
                            ListDirectoryInfo.Groups.Add(currentGroup)
                        End If

                        ''''''''''''''''''''''
                        ' CUMULATIVE CONTENT '   Cumulative information is added here in regards to the percentage of the drive
                        ''''''''''''''''''''''
                        listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel26"))        ' Cumulative Size
                        If listItem IsNot Nothing Then                                          ' Cumulative Bytes
                            If currentGroup IsNot Nothing Then listItem.Group = currentGroup    ' Cumulative Percentage
                            listItem.SubItems.Add(currentDirInfo.FormattedCumulativeBytes())
                            listItem.SubItems.Add(FormatNumString(currentDirInfo.CumulativeBytes, True))
                            ' This share is measured against the drive's total capacity, not
                            ' against the used space. For example, 120 GB in the top folder of a
                            ' 500 GB drive shows as 24 percent.
                            listItem.SubItems.Add(FormatPercent(currentDirInfo.CumulativeBytes / currentDriveInfo.TotalSize))
                        End If
                    End If

                End If
            Else
                ' Regular node, not volume

                Application.DoEvents()
                Application.OpenForms(0).Cursor = Cursors.WaitCursor
                subNode = theNode
                ' A folder node's Tag is cast straight to the directory info type. If the Tag
                ' holds any other object type, the cast throws and the outer Catch handles it.
                currentDirInfo = CType(theNode.Tag, DirectoryInformaion.ClassDirectoryInfo)

                If currentDirInfo IsNot Nothing Then
                    Dim volumeSize As Long = 0
                    ' The base for every percentage in this branch is the cumulative size of the
                    ' first child of the tree's first root, whichever root holds the selected
                    ' node. If that child has no data, the base stays 0.
                    If TreeViewDirectories.Nodes(0).FirstNode.Tag IsNot Nothing Then
                        volumeSize = CType(TreeViewDirectories.Nodes(0).FirstNode.Tag, DirectoryInformaion.ClassDirectoryInfo).CumulativeBytes
                    End If

                    ' The live checks below (owner, dates and enumeration) only run when the
                    ' folder still exists on disk. The size rows further down always come from the
                    ' scanned data, even when the folder is gone.
                    If Directory.Exists(currentDirInfo.Path) Then
                        LabelDirInfoPath.Text = currentDirInfo.Path

                        currentGroup = New ListViewGroup
                        If currentGroup IsNot Nothing Then
                            currentGroup.Name = "Directory"
                            ' An empty header keeps this group untitled, so owner and date rows
                            ' appear without a caption.
                            currentGroup.Header = ""
                            ListDirectoryInfo.Groups.Add(currentGroup)
                        End If
                        '''''''''
                        ' OWNER '
                        '''''''''
                        Dim strErrorMsg As String = Nothing
                        Try
                            listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel47"))
                            If listItem IsNot Nothing Then
                                If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                                ' The owner is first read as a SID from the access control data,
                                ' then translated to an account name. That translation throws
                                ' IdentityNotMappedException when the SID has no account, which is
                                ' why that exception has its own Catch.
                                Dim ownerSID As IdentityReference = IO.File.GetAccessControl(currentDirInfo.Path).GetOwner(GetType(SecurityIdentifier))
                                Dim ownerAccount As IdentityReference = ownerSID.Translate(GetType(NTAccount))
                                ' The account name is split at the backslash into a domain column
                                ' and a user column. For example, "BUILTIN\Administrators" gives
                                ' "BUILTIN" and "Administrators".
                                listItem.SubItems.Add(Split(ownerAccount.Value, "\")(0))
                                listItem.SubItems.Add(Split(ownerAccount.Value, "\")(1))
                            End If
                        Catch argumentException As ArgumentException
                            strErrorMsg = "Argument Error: unable to get information on owner"
                        Catch unauthorizedException As UnauthorizedAccessException
                            strErrorMsg = "Error: Unauthorized Access, unable to get information on owner"
                        Catch identityException As IdentityNotMappedException
                            strErrorMsg = "Error: Identity Not Mapped, unable to get information on owner"
                        Catch systemException As SystemException
                            strErrorMsg = "System Error: unable to get information on owner"
                        Catch ex As Exception
                            strErrorMsg = "Error: unable to get information on owner"
                        Finally
                            ' A new ListViewItem already has one subitem, its own text. So fewer
                            ' than two means no owner column was added, and the error message
                            ' fills that column in red so the failure is visible in the list.
                            If listItem.SubItems.Count < 2 Then
                                listItem.SubItems.Add(strErrorMsg)
                                listItem.BackColor = Color.Red
                                listItem.ForeColor = Color.White
                                Application.DoEvents()
                                Application.OpenForms(0).Cursor = Cursors.WaitCursor
                            End If
                        End Try
                        ''''''''
                        ' DATE '
                        ''''''''
                        listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel22"))                    ' Created Date
                        If listItem IsNot Nothing Then
                            If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                            ' Short date and long time use the current culture, so their format
                            ' follows the user's regional settings.
                            listItem.SubItems.Add(currentDirInfo.CreatedDate.ToShortDateString())
                            listItem.SubItems.Add(currentDirInfo.CreatedDate.ToLongTimeString())
                        End If
                        '''''''''''''
                        ' ENUMERATE '  Enumeration of files and folders in the directory and subdirectories
                        '''''''''''''  Depending on the number this can take a lot of time when run on network directories
                        currentGroup = New ListViewGroup
                        If currentGroup IsNot Nothing Then
                            currentGroup.Name = "DirEnumerate"
                            currentGroup.Header = GetMessage("MsgLabel23")                  ' Number of Files and Folders
                            ListDirectoryInfo.Groups.Add(currentGroup)
                        End If
                        listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel42"))                   ' Folders - including subfolders
                        If listItem IsNot Nothing Then
                            If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                            Try
                                ' The enumerations are lazy and counted in full by Count.
                                ' AllDirectories walks the whole subtree, so one folder that
                                ' cannot be read throws and ends the row early. When that happens,
                                ' the top-level count may already be shown without the recursive
                                ' count.
                                listItem.SubItems.Add(Directory.EnumerateDirectories(LabelDirInfoPath.Text, "*", SearchOption.TopDirectoryOnly).Count)
                                listItem.SubItems.Add(Directory.EnumerateDirectories(LabelDirInfoPath.Text, "*", SearchOption.AllDirectories).Count)
                            Catch ex1 As SecurityException
                                ' Hiding the progress bar and logging through AddError with the
                                ' path into ListError lets the rest of the panel keep building
                                ' after a failed count.
                                StatusProgressBar.Visible = False
                                AddError("Getting number of folders operation failed. Security access to one or several folders.", ex1, LabelDirInfoPath.Text, ListError)
                            Catch ex2 As UnauthorizedAccessException
                                StatusProgressBar.Visible = False
                                AddError("Getting number of folders operation failed. Unauthorized access to one or several folders.", ex2, LabelDirInfoPath.Text, ListError)
                            Catch ex4 As PathTooLongException
                                StatusProgressBar.Visible = False
                                AddError("Getting number of folders operation failed. Path too long to get the number of folders.", ex4, LabelDirInfoPath.Text, ListError)
                            Catch ex5 As Exception
                                StatusProgressBar.Visible = False
                                AddError("Getting number of  folders operation failed. Unable to obtain the number of folders.", ex5, LabelDirInfoPath.Text, ListError)
                            Finally
                                ' This runs whether or not the count succeeded. It lets the UI
                                ' repaint between the two potentially long walks and then sets the
                                ' wait cursor again.
                                Application.DoEvents()
                                Application.OpenForms(0).Cursor = Cursors.WaitCursor
                            End Try
                        End If
                        currentGroup = New ListViewGroup
                        If currentGroup IsNot Nothing Then
                            currentGroup.Name = "DirEnumerate"
                            currentGroup.Header = GetMessage("MsgLabel24")              ' including subfolders
                            ListDirectoryInfo.Groups.Add(currentGroup)
                        End If
                        listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel42"))                   ' Files - including subfolders
                        If listItem IsNot Nothing Then
                            If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                            Try
                                ' The pattern "*.*" matches all files, including names without an
                                ' extension, so the two counts give direct files and then all
                                ' files below the folder.
                                listItem.SubItems.Add(Directory.EnumerateFiles(LabelDirInfoPath.Text, "*.*", SearchOption.TopDirectoryOnly).Count)
                                listItem.SubItems.Add(Directory.EnumerateFiles(LabelDirInfoPath.Text, "*.*", SearchOption.AllDirectories).Count)
                            Catch ex1 As SecurityException
                                StatusProgressBar.Visible = False
                                AddError("Getting number of files operation failed. Security access to one or several files.", ex1, LabelDirInfoPath.Text, ListError)
                            Catch ex2 As UnauthorizedAccessException
                                StatusProgressBar.Visible = False
                                AddError("Getting number of files operation failed. Unauthorized access to one or several files.", ex2, LabelDirInfoPath.Text, ListError)
                            Catch ex4 As PathTooLongException
                                StatusProgressBar.Visible = False
                                AddError("Getting number of files operation failed. Path too long to get the number of files.", ex4, LabelDirInfoPath.Text, ListError)
                            Catch ex5 As Exception
                                StatusProgressBar.Visible = False
                                AddError("Getting number of  files operation failed. Unable to obtain the number of files.", ex5, LabelDirInfoPath.Text, ListError)
                            Finally
                                Application.DoEvents()
                                Application.OpenForms(0).Cursor = Cursors.WaitCursor
                            End Try
                        End If
                    Else
                        ' When the folder is missing, the label shows a message instead of a path.
                        ' The TextChanged handler then hides the label because Directory.Exists is
                        ' false.
                        LabelDirInfoPath.Text = GetMessage("MsgLabel46")
                    End If
                    ''''''''''''''''''
                    ' CONTENT - SIZE ' Information about number of files and size
                    ''''''''''''''''''
                    currentGroup = New ListViewGroup
                    If currentGroup IsNot Nothing Then
                        currentGroup.Name = "DirSize"
                        currentGroup.Header = GetMessage("MsgLabel43")
                        ListDirectoryInfo.Groups.Add(currentGroup)
                    End If
                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel25"))                ' Directory Size
                    If listItem IsNot Nothing Then
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        listItem.SubItems.Add(currentDirInfo.FormattedBytes())
                        listItem.SubItems.Add(FormatNumString(currentDirInfo.Bytes, True))
                        ' The directory's own bytes and its cumulative bytes are both expressed
                        ' against volumeSize. When volumeSize is 0, what is displayed depends on
                        ' GetPercentage and GetCumulativePercentage.
                        listItem.SubItems.Add(currentDirInfo.GetPercentage(volumeSize))
                    End If

                    listItem = ListDirectoryInfo.Items.Add(GetMessage("MsgLabel26"))                ' Cumulative Size
                    If listItem IsNot Nothing Then
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        listItem.SubItems.Add(currentDirInfo.FormattedCumulativeBytes())
                        listItem.SubItems.Add(FormatNumString(currentDirInfo.CumulativeBytes, True))
                        listItem.SubItems.Add(currentDirInfo.GetCumulativePercentage(volumeSize))
                    End If

                End If

            End If

            '''''''''''''''''''''
            ' FORMAT & FILL VES '  Format the content as a DataTable in order to fill the ListViewDirectoriesContent
            '''''''''''''''''''''  which will contain the sorted technical information
            If subNode Is Nothing Then Exit Function
            ' The ranking needs scanned data on the node that was shown (the top folder for a
            ' volume, the node itself otherwise). Without that data the panel ends after the
            ' detail rows.
            If subNode.Tag Is Nothing Then Exit Function
            currentDirInfo = CType(subNode.Tag, DirectoryInformaion.ClassDirectoryInfo)    ' Treeviews store the items (entiies) in the Tag object. So currentDirInfo contains the metadata we want to crete the ListViewDirectoriesContent

            ' The ListViewDirectoriesContent object is used to store the top folders as well as the directories that make up most of the space. It fills the software's listview components.
            ' In the ListViewDirectoriesContent we store in a column whether the information is a file, Subdirectory, or top level directory along with its path, size in bytes, formatted size and percentage of the directory in which it is included.
            Dim ListViewDirectoriesContent As New DataTable("TreeValues")
            ' This check can never be true right after New, so execution always continues to build
            ' the columns.
            If ListViewDirectoriesContent Is Nothing Then Exit Function

            Application.DoEvents()
            Application.OpenForms(0).Cursor = Cursors.WaitCursor

            ' Create the ListViewDirectoriesContent
            ListViewDirectoriesContent.Columns.Add(New DataColumn("Name", GetType(System.String)))
            ListViewDirectoriesContent.Columns.Add(New DataColumn("Path", GetType(System.String)))
            ' Size is typed Int64 so that the DataView below sorts numerically. A string column
            ' would sort "9" above "10".
            ListViewDirectoriesContent.Columns.Add(New DataColumn("Size", GetType(System.Int64)))

            ' Select the largest directories to fill the ListViewDirectoriesContent
            GetSortedList(ListViewDirectoriesContent, subNode)

            If ListViewDirectoriesContent.Rows.Count > 0 Then
                currentGroup = New ListViewGroup
                If currentGroup IsNot Nothing Then
                    currentGroup.Name = "Rank"
                    ' The row count is appended to the group header. For example, 12 ranked rows
                    ' give the MsgLabel44 text followed by "12".
                    currentGroup.Header = GetMessage("MsgLabel44") & CStr(ListViewDirectoriesContent.Rows.Count)
                    ListDirectoryInfo.Groups.Add(currentGroup)
                End If

                Dim currentView As DataView = New DataView(ListViewDirectoriesContent)
                ' Sorting the view by Size descending lists the largest entries first. The
                ' DataTable itself stays in the order it was filled.
                currentView.Sort = "Size DESC"
                Application.DoEvents()


                Dim row As DataRowView
                For Each row In currentView
                    listItem = ListDirectoryInfo.Items.Add(row.Item("Name").ToString())   ' Name
                    If listItem IsNot Nothing Then
                        If currentGroup IsNot Nothing Then listItem.Group = currentGroup
                        ' Keeping the full path in Tag is what lets the double-click handler open
                        ' the entry. The tooltip shows the same path because the row only displays
                        ' the name.
                        listItem.Tag = row.Item("Path").ToString()
                        listItem.ToolTipText = row.Item("Path").ToString()
                        listItem.SubItems.Add(DirectoryInformaion.FormatBytesText(CLng(row.Item("Size")), True))
                        listItem.SubItems.Add(FormatNumString(CLng(row.Item("Size")), True))
                        ' Each entry's share is taken against the displayed folder's cumulative
                        ' bytes, not the drive. For example, 2 GB inside an 8 GB folder shows as
                        ' 25 percent.
                        listItem.SubItems.Add(FormatPercent(CLng(row.Item("Size")) / currentDirInfo.CumulativeBytes))
                    End If
                Next
            End If
        Catch ex As Exception
            ' Passing Nothing for the path and list sends this failure through AddError without
            ' the ListError target used by the enumeration errors.
            AddError("Unable to display directory information: " & LabelDirInfoPath.Text, ex, Nothing, Nothing)
        Finally
            Application.DoEvents()
            ' Returning to the default cursor here covers every exit, including the early Exit
            ' Function statements and the exceptions caught above.
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Function                                                             ' This procedure fills the LabelDirInfoPath and ListDirectoryInfo when a new directory or volume is selected 

    Private Sub TreeViewDirectories_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewDirectories.AfterSelect

    End Sub

    ''' <summary>
    ''' Using NodeMouseClick instead of AfterSelect means clicking the node that is already selected
    ''' still rebuilds the panel, which refreshes its live values.
    ''' </summary>
    Private Sub TreeViewDirectories_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewDirectories.NodeMouseClick
        Try
            TreeViewDirectoriesDisplay(e.Node)
        Catch ex As Exception
            AddError("Unable to display folder information: " & LabelDirInfoPath.Text, ex, Nothing, Nothing)
        End Try
    End Sub                     ' This procedure fills the LabelDirInfoPath and ListDirectoryInfo when a new directory or volume is selected 

    Private Sub LabelDirInfoPath_Click(sender As Object, e As EventArgs) Handles LabelDirInfoPath.Click             ' This makes  LabelDirInfoPath clickable and opens the associated directory
        Try
            ' Process.Start with a folder path hands it to the shell, which opens it in the file
            ' browser. The existence check keeps a message text, such as the "missing folder"
            ' label, from being started.
            If Directory.Exists(LabelDirInfoPath.Text) Then Process.Start(LabelDirInfoPath.Text)
        Catch ex As Exception
            AddError("Unable to open the directory: " & LabelDirInfoPath.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub LabelDirInfoPath_TextChanged(sender As Object, e As EventArgs) Handles LabelDirInfoPath.TextChanged
        Try
            ' The label is only visible when its text is an existing directory. This hides it both
            ' for the message shown for a missing folder and when the text is cleared to Nothing.
            LabelDirInfoPath.Visible = Directory.Exists(LabelDirInfoPath.Text)  ' LabelDirInfoPath is only visible when a directory is selected
        Catch ex As Exception
            AddError("Unable to check directory: " & LabelDirInfoPath.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub LabelFileDirectory_Click(sender As Object, e As EventArgs) Handles LabelFileDirectory.Click         ' This makes  LabelFileDirectory clickable and opens the associated directory
        Try
            ' As with the path label, only an existing directory is opened. Any other text is
            ' ignored without a message.
            If Directory.Exists(LabelFileDirectory.Text) Then Process.Start(LabelFileDirectory.Text)
        Catch ex As Exception
            AddError("Unable to open the directory of selectd file: " & LabelFileDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub LabelFileDirectory_TextChanged(sender As Object, e As EventArgs) Handles LabelFileDirectory.TextChanged     ' LabelFileDirectory is only visible when a file is selected
        Try
            ' The same visibility rule as LabelDirInfoPath applies here: shown only when the text
            ' names an existing directory.
            If Directory.Exists(LabelFileDirectory.Text) Then
                LabelFileDirectory.Visible = True
            Else : LabelFileDirectory.Visible = False
            End If
        Catch ex As Exception
            AddError("Unable to check main directory: " & LabelFileDirectory.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub LabelFileDirectory2_Click(sender As Object, e As EventArgs) Handles LabelFileDirectory2.Click    ' This makes  LabelFileDirectory2 clickable and opens the associated directory
        Try
            ' This opens the folder of the comparison file, using the same existence check as the
            ' other clickable labels.
            If Directory.Exists(LabelFileDirectory2.Text) Then Process.Start(LabelFileDirectory2.Text)
        Catch ex As Exception
            AddError("Unable to open the comparison directory of selected file: " & LabelFileDirectory2.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub LabelFileDirectory2_TextChanged(sender As Object, e As EventArgs) Handles LabelFileDirectory2.TextChanged             ' LabelFileDirectory2 is only visible when a comparison file is selected
        Try
            ' The label is shown or hidden as its text does or does not name an existing
            ' directory.
            If Directory.Exists(LabelFileDirectory2.Text) Then
                LabelFileDirectory2.Visible = True
            Else : LabelFileDirectory2.Visible = False
            End If
        Catch ex As Exception
            AddError("Unable to check comparison directory: " & LabelFileDirectory2.Text, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryInfo_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListDirectoryInfo.ColumnWidthChanged
        Try
            ' Columns cannot be narrowed below 50 pixels, so a column cannot be dragged out of
            ' sight. Setting the width raises this event again, but 50 is not below 50, so the
            ' loop stops there. LoadingMode skips the check while widths are being restored.
            If Not LoadingMode AndAlso ListDirectoryInfo.Columns(e.ColumnIndex).Width < 50 Then
                ListDirectoryInfo.Columns(e.ColumnIndex).Width = 50
            End If
        Catch ex As Exception
            AddError("Setting File TreeSize column width operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryInfo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListDirectoryInfo.KeyPress
        ' Allow copying to clipboard of list item(s) content
        Try
            If ListDirectoryInfo.SelectedItems.Count > 0 Then
                ' Asc 3 is the control character that Ctrl+C produces. ModifierKeys must equal
                ' Control alone, so Ctrl+Shift+C is ignored. Only the first selected row is
                ' copied, its columns joined by spaces.
                If (Control.ModifierKeys = Keys.Control) AndAlso (Asc(e.KeyChar) = 3) Then
                    Clipboard.Clear()
                    Dim clipboardText = ""
                    For i = 0 To ListDirectoryInfo.SelectedItems(0).SubItems.Count - 1
                        clipboardText = clipboardText + ListDirectoryInfo.SelectedItems(0).SubItems(i).Text + " "
                    Next
                    ' Trim removes the space left after the last column. For example, a row with
                    ' "Name", "C:\" and "Data" becomes "Name C:\ Data".
                    Clipboard.SetText(Trim(clipboardText))
                End If
            End If
        Catch ex As Exception
            AddError("Copying folder information row to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryInfo_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListDirectoryInfo.MouseDoubleClick
        Try
            ' Only rank rows carry a path in Tag, so double-clicking a drive, owner, date or size
            ' row does nothing. The existence check skips paths that have been deleted since the
            ' scan.
            If ListDirectoryInfo.SelectedItems(0).Tag IsNot Nothing AndAlso Directory.Exists(ListDirectoryInfo.SelectedItems(0).Tag.ToString()) Then
                Process.Start(ListDirectoryInfo.SelectedItems(0).Tag.ToString())
            End If
        Catch ex As Exception
            AddError("Unable to open the directory of selected item: " & ListDirectoryInfo.SelectedItems(0).ToolTipText, ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ListDirectoryInfo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListDirectoryInfo.SelectedIndexChanged

    End Sub

    Private Sub CheckFilterExploration_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFilterExploration.CheckedChanged
        Try
            ' The filter text box can only be edited while filtering is switched on. Turning
            ' filtering off disables the box but keeps its text.
            TextExplorationFilter.Enabled = CheckFilterExploration.Checked
        Catch ex As Exception
            AddError("Unable to set filter option.", ex, Nothing, Nothing)
        End Try
    End Sub                                         ' This gives a user some control over filtering top level directories visible in the top level treeviews with respect to their path. 


End Class
