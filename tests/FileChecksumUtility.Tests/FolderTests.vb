''' <summary>J2, J3 and J4: folder scans in both modes, and folder comparison.</summary>
Public Class FolderTests

    ''' <summary>
    ''' These shared checks cover a scan of NewScanFolder with SHA-256 selected. Both the direct and
    ''' the background test call them, so the two modes must give identical results.
    ''' </summary>
    Private Shared Sub CheckScan(ByVal theForm As MainForm, ByVal theFolder As String)
        With theForm
            Assert.Equal(4, .ListDirectoryFile.Items.Count)
            ' There are four files and two folders, since the scanned folder is counted alongside
            ' sub.
            Assert.Equal("4", .LabelFilesCountValue.Text)
            Assert.Equal("2", .LabelDirectoriesCountValue.Text)
            Assert.Equal(2, .ListDirectoryFile.Groups.Count)
            ' The first group is the scanned folder itself: a.txt and b.log make two files and sub
            ' makes one folder. c.txt falls in the second group, that of sub.
            Assert.Equal(theFolder & " = Files #2, Folders #1", .ListDirectoryFile.Groups(0).Header)
            Assert.Same(.ListDirectoryFile.Groups(1), ItemOf(.ListDirectoryFile, "c.txt").Group)
            ' SHA-256 of "same", the algorithm chosen in Settings.
            Assert.Equal("0967115F2813A3541EAEF77DE9D9D5773F1C0C04314B0BBFE4FF3B3B1C55B5D5", ItemOf(.ListDirectoryFile, "a.txt").SubItems(1).Text)
            ' The size column shows the four bytes of "same".
            Assert.Equal("4 Bytes", ItemOf(.ListDirectoryFile, "a.txt").SubItems(2).Text)
            ' a.txt and sub/c.txt have the same content. One takes the colour of
            ' ButtonDuplicateFile and the other that of ButtonDuplicateFileOther. The unique d.txt
            ' keeps the list's own background.
            Assert.Equal(.ButtonDuplicateFile.BackColor, ItemOf(.ListDirectoryFile, "a.txt").BackColor)
            Assert.Equal(.ButtonDuplicateFileOther.BackColor, ItemOf(.ListDirectoryFile, "c.txt").BackColor)
            Assert.Equal(.ListDirectoryFile.BackColor, ItemOf(.ListDirectoryFile, "d.txt").BackColor)
            ' The Tag holds the full path, because the item text is only the file name.
            Assert.Equal(Path.Combine(theFolder, "sub", "c.txt"), ItemOf(.ListDirectoryFile, "c.txt").Tag)
            ' Both are hidden again by the time these checks run, in either mode.
            Assert.False(.StatusStop.Visible)
            Assert.False(.StatusLabel.Visible)
        End With
    End Sub

    <Fact>
    Public Sub ScanListsGroupsCountsAndDuplicates()
        Dim theFolder As String = NewScanFolder()
        WithMainForm(Sub(theForm)
                         ' Index 2 selects SHA-256, which the hash checked in CheckScan expects.
                         theForm.ListChecksumAlgorithm.SelectedIndex = 2
                         ScanFolder(theForm, theFolder)
                         CheckScan(theForm, theFolder)

                         ' With the filter on, a rescan keeps only names matching "log". Single
                         ' fails unless b.log is the one item left.
                         theForm.CheckFilterExploration.Checked = True
                         theForm.TextExplorationFilter.Text = "log"
                         theForm.ButtonDirectoryExplore.PerformClick()
                         Assert.Equal("b.log", theForm.ListDirectoryFile.Items.Cast(Of ListViewItem).Single().Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundScanGivesTheSameList()
        Dim theFolder As String = NewScanFolder()
        WithMainForm(Sub(theForm)
                         theForm.ListChecksumAlgorithm.SelectedIndex = 2
                         ' Background mode must produce the same list as the direct scan, checked
                         ' by the same routine.
                         theForm.CheckBackgroundMode.Checked = True
                         ScanFolder(theForm, theFolder)
                         CheckScan(theForm, theFolder)

                         ' A subfolder of the same name has a group of its own.
                         Directory.CreateDirectory(Path.Combine(theFolder, "sub", "sub"))
                         File.WriteAllText(Path.Combine(theFolder, "sub", "sub", "e.txt"), "e")
                         theForm.ButtonDirectoryExplore.PerformClick()
                         ' sub now holds c.txt, d.txt and the folder sub, hence Files #2, Folders
                         ' #1. The inner sub holds only e.txt, hence Files #1, Folders #0.
                         Assert.Equal(Path.Combine(theFolder, "sub") & " = Files #2, Folders #1", ItemOf(theForm.ListDirectoryFile, "c.txt").Group.Header)
                         Assert.Equal(Path.Combine(theFolder, "sub", "sub") & " = Files #1, Folders #0", ItemOf(theForm.ListDirectoryFile, "e.txt").Group.Header)
                     End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ComparisonColoursBothLists(ByVal backgroundMode As Boolean)
        Dim theFolder As String = NewScanFolder()
        Dim theOther As String = NewFolder()
        ' copy.txt has the content of a.txt and sub/c.txt, while alone.txt matches nothing in the
        ' first folder.
        File.WriteAllText(Path.Combine(theOther, "copy.txt"), "same")
        File.WriteAllText(Path.Combine(theOther, "alone.txt"), "alone")
        WithMainForm(Sub(theForm)
                         theForm.CheckBackgroundMode.Checked = backgroundMode
                         theForm.TabDataType.SelectedTab = theForm.TabPageDirectory
                         theForm.TabDirectory.SelectedTab = theForm.TabPageDirectoryCompare
                         theForm.TextDirectory.Text = theFolder
                         theForm.TextDirectory2.Text = theOther
                         theForm.ButtonDirectoryCompare.PerformClick()
                         Dim inBoth As Color = theForm.ButtonDirFileCompareDuplicate.BackColor
                         Dim inOne As Color = theForm.ButtonDirFileCompareSingle.BackColor
                         ' Files whose content appears in both folders take one colour and files
                         ' found in only one folder take the other. The second list counts its two
                         ' files.
                         Assert.Equal(inBoth, ItemOf(theForm.ListDirectoryFile, "c.txt").BackColor)
                         Assert.Equal(inOne, ItemOf(theForm.ListDirectoryFile, "d.txt").BackColor)
                         Assert.Equal(inBoth, ItemOf(theForm.ListDirectoryFile2, "copy.txt").BackColor)
                         Assert.Equal(inOne, ItemOf(theForm.ListDirectoryFile2, "alone.txt").BackColor)
                         Assert.Equal("2", theForm.LabelFilesCountValue2.Text)

                         ' The handler is armed before the click, so its timer finds the message
                         ' box that comparing against an empty folder opens. DoEvents lets the
                         ' timer run before the captured text is checked.
                         Dim theMessage As String = Nothing
                         AnswerDialog(Sub(theBox)
                                          theMessage = MessageText(theBox)
                                          ClickButton(theBox, "OK")
                                      End Sub)
                         theForm.TabDirectory.SelectedTab = theForm.TabPageDirectoryCompare
                         theForm.TextDirectory2.Text = NewFolder()
                         theForm.ButtonDirectoryCompare.PerformClick()
                         Application.DoEvents()
                         Assert.Equal(theForm.GetMessage("MsgInfo4"), theMessage)
                     End Sub)
    End Sub

End Class
