''' <summary>J8: the actions on a file listed by a background scan.</summary>
Public Class FileActionTests

    <Fact>
    Public Sub ListedFileIsShownCopiedRenamedAndDeleted()
        Dim theFolder As String = NewScanFolder()
        Dim theCopy As String = Path.Combine(NewFolder(), "copy.txt")
        Dim theRenamed As String = Path.Combine(theFolder, "sub", "renamed.txt")
        WithMainForm(Sub(theForm)
                         ' Background mode is switched on before the scan, so the actions below
                         ' run on a list filled by a background scan.
                         theForm.CheckBackgroundMode.Checked = True
                         ScanFolder(theForm, theFolder)

                         ' d.txt is in the sub folder, so selecting it shows that folder in the
                         ' label.
                         ItemOf(theForm.ListDirectoryFile, "d.txt").Selected = True
                         Assert.Equal(Path.Combine(theFolder, "sub"), theForm.LabelFileDirectory.Text)
                         ' Info switches to the File tab, with the file's full path in the box and
                         ' its name in the first detail row.
                         theForm.ToolButtonInfo.PerformClick()
                         Assert.Same(theForm.TabPageFile, theForm.TabDataType.SelectedTab)
                         Assert.Equal(Path.Combine(theFolder, "sub", "d.txt"), theForm.TextFile.Text)
                         Assert.Equal("d.txt", theForm.ListFileDetail.Items(0).SubItems(1).Text)

                         theForm.TabDataType.SelectedTab = theForm.TabPageDirectory
                         ' DoEvents lets the tab switch be handled before the list selection is
                         ' changed again.
                         Application.DoEvents()
                         ' Clearing first leaves d.txt as the only selected row for the copy,
                         ' rename and delete that follow.
                         theForm.ListDirectoryFile.SelectedItems.Clear()
                         ItemOf(theForm.ListDirectoryFile, "d.txt").Selected = True
                         Clipboard.SetText("kept")
                         PressKey(theForm.ListDirectoryFile, "a"c)
                         Assert.Equal("kept", Clipboard.GetText())
                         AnswerSaveAs(theCopy)
                         theForm.ToolButtonCopy.PerformClick()
                         ' The copy has d.txt's content.
                         Assert.Equal("different", File.ReadAllText(theCopy))

                         AnswerSaveAs(theRenamed)
                         theForm.ToolButtonRename.PerformClick()
                         Assert.True(File.Exists(theRenamed))
                         Assert.False(File.Exists(Path.Combine(theFolder, "sub", "d.txt")))
                         ' After the rename, the row's Tag holds the new full path.
                         Assert.Equal(theRenamed, ItemOf(theForm.ListDirectoryFile, "renamed.txt").Tag)

                         ' Renamed to its own name, after the overwrite question: the file keeps its
                         ' content and its row, and the refused move is reported.
                         AnswerSaveAs(theRenamed, Sub() AnswerDialog(Sub(theQuestion)
                                                                         ' The error box's answer is queued inside the
                                                                         ' question handler before OK is clicked, so it is
                                                                         ' ready when the refused move is reported.
                                                                         AnswerDialog(Sub(theError) ClickButton(theError, "OK"))
                                                                         ClickButton(theQuestion, "OK")
                                                                     End Sub))
                         theForm.ToolButtonRename.PerformClick()
                         Assert.Equal("different", File.ReadAllText(theRenamed))
                         Assert.Equal(theRenamed, ItemOf(theForm.ListDirectoryFile, "renamed.txt").Tag)

                         ' Yes confirms the deletion.
                         AnswerDialog(Sub(theBox) ClickButton(theBox, "Yes"))
                         theForm.ToolButtonDelete.PerformClick()
                         Assert.False(File.Exists(theRenamed))
                         ' The deleted file's row is removed as well, leaving three.
                         Assert.Equal(3, theForm.ListDirectoryFile.Items.Count)
                     End Sub)
    End Sub

End Class
