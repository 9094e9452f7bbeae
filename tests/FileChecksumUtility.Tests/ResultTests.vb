''' <summary>J5, J6 and J7: what a scan of the first folder shows besides its list.</summary>
Public Class ResultTests

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TreeSizeShowsCumulativeSizesAndRanking(ByVal backgroundMode As Boolean)
        Dim theFolder As String = NewScanFolder()
        WithMainForm(Sub(theForm)
                         theForm.CheckBackgroundMode.Checked = backgroundMode
                         ScanFolder(theForm, theFolder)
                         ' The first node under the root is the scanned folder, and its text joins
                         ' the name and the cumulative size with four spaces.
                         Dim theTop As TreeNode = theForm.TreeViewDirectories.Nodes(0).FirstNode
                         Assert.Equal(Path.GetFileName(theFolder) & "    27 Bytes", theTop.Text)
                         Assert.Equal("sub    13 Bytes", theTop.FirstNode.Text)
                         Dim theRanking As ListViewItem = theForm.ListDirectoryInfo.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "sub")
                         Assert.Equal("Largest folders #1", theRanking.Group.Header)
                         ' sub ranks first among the largest folders, holding 13 of 27 bytes,
                         ' about 48 percent, in whatever form FormatPercent gives.
                         Assert.Equal(FormatPercent(13 / 27), theRanking.SubItems(3).Text)

                         ' A click on a node, as the tree view raises it.
                         GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(theForm.TreeViewDirectories, {New TreeNodeMouseClickEventArgs(theTop.FirstNode, MouseButtons.Left, 1, 0, 0)})
                         Assert.Equal(Path.Combine(theFolder, "sub"), theForm.LabelDirInfoPath.Text)
                         Dim theSize As ListViewItem = theForm.ListDirectoryInfo.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Folder size")
                         Assert.Equal("13 Bytes", theSize.SubItems(1).Text)
                         ' The last row of the Files # group shows 2 both directly in sub and with
                         ' subfolders, because sub has no subfolder.
                         Assert.Equal({"In folder / with subfolders", "2", "2"}, theForm.ListDirectoryInfo.Items.Cast(Of ListViewItem).Last(Function(i) i.Group.Header = "Files #").SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                     End Sub)
    End Sub

    <Fact>
    Public Sub StatisticsByCountAndByVolume()
        Dim theFolder As String = NewScanFolder()
        WithMainForm(Sub(theForm)
                         ScanFolder(theForm, theFolder)
                         ' Extension keys are upper case: three .TXT files of 4, 4 and 9 bytes
                         ' make 17.
                         Dim theTxt As ListViewItem = theForm.ListExtensionCounter.Items(".TXT")
                         Assert.Equal({".TXT", "3", "17 Bytes"}, theTxt.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                         ' The total row counts two extensions, four files and 27 bytes.
                         Assert.Equal({"# 2", "4", "27 Bytes"}, theForm.ListExtensionTotal.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                         Dim theLegend = theForm.ChartDataFile.Legends(0).CustomItems
                         ' By count, 1 of 4 files is LOG (25%) and 3 of 4 are TXT (75%). The names
                         ' are sorted so their order does not matter, and the two colours must
                         ' differ.
                         Assert.Equal({"LOG 25%", "TXT 75%"}, theLegend.Select(Function(l) l.Name).OrderBy(Function(n) n).ToArray())
                         Assert.NotEqual(theLegend(0).Color, theLegend(1).Color)

                         ' By volume, 10 of 27 bytes rounds to 37% and 17 of 27 to 63%. The same
                         ' legend collection is read again after the switch.
                         theForm.RadioStatisticVolume.Checked = True
                         Assert.Equal({"LOG 37%", "TXT 63%"}, theLegend.Select(Function(l) l.Name).OrderBy(Function(n) n).ToArray())
                     End Sub)
    End Sub

    <Fact>
    Public Sub DuplicatesOnlyKeepsTheColouredRows()
        Dim theFolder As String = NewScanFolder()
        ' Two files with no duplicate in a folder of their own are listed one after the other.
        Directory.CreateDirectory(Path.Combine(theFolder, "solo"))
        File.WriteAllText(Path.Combine(theFolder, "solo", "e.txt"), "one")
        File.WriteAllText(Path.Combine(theFolder, "solo", "f.txt"), "two")
        WithMainForm(Sub(theForm)
                         ScanFolder(theForm, theFolder)
                         ' Only the two rows of equal content remain. The uncoloured e.txt, f.txt,
                         ' b.log and d.txt rows are dropped.
                         theForm.ToolButtonDuplicateResult.PerformClick()
                         Assert.Equal({"a.txt", "c.txt"}, theForm.ListDirectoryFile.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray())
                     End Sub)
    End Sub

End Class
