''' <summary>J10: the error list, its export, hiding and clearing.</summary>
Public Class ErrorListTests

    <Fact>
    Public Sub ErrorsAreListedExportedHiddenAndCleared()
        Dim theFolder As String = NewFolder()
        Dim theExport As String = Path.Combine(NewFolder(), "errors.csv")
        WithMainForm(Sub(theForm)
                         theForm.TabDataType.SelectedTab = theForm.TabPageDirectory
                         theForm.TextDirectory.Text = theFolder
                         ' The folder goes away after it was chosen, so its scan fails.
                         Directory.Delete(theFolder)
                         theForm.ButtonDirectoryExplore.PerformClick()
                         Assert.True(theForm.PanelErrorView.Visible)
                         Dim theError As ListViewItem = theForm.ListError.Items(0)
                         ' The first column is the time of day, written as two digits each for
                         ' hours, minutes and seconds.
                         Assert.Matches("^\d\d:\d\d:\d\d$", theError.Text)
                         Assert.Contains(theFolder, theError.SubItems(1).Text)
                         ' A key other than Ctrl+C leaves the clipboard as it was.
                         Clipboard.SetText("kept")
                         theError.Selected = True
                         ' The row is selected first, so a plain "a" is tested against a real
                         ' selection rather than an empty list.
                         PressKey(theForm.ListError, "a"c)
                         Assert.Equal("kept", Clipboard.GetText())

                         AnswerSaveAs(theExport)
                         theForm.ToolErrorExport.PerformClick()
                         ' RemoveEmptyEntries drops the empty piece after the final line break, so
                         ' only the header and the data lines are counted.
                         Dim theLines As String() = File.ReadAllText(theExport).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                         Assert.Equal("Hour;Message;Information;Source", theLines(0))
                         ' One header line plus one line per listed error.
                         Assert.Equal(theForm.ListError.Items.Count + 1, theLines.Length)
                         ' StartsWith, because the Information and Source columns follow the hour
                         ' and the message.
                         Assert.StartsWith(theError.Text & ";" & theError.SubItems(1).Text, theLines(1))

                         theForm.ToolErrorHide.PerformClick()
                         Assert.False(theForm.PanelErrorView.Visible)
                         ' The list is cleared after the panel is hidden, and the count is read
                         ' from the list itself.
                         theForm.ToolErrorClear.PerformClick()
                         Assert.Equal(0, theForm.ListError.Items.Count)
                     End Sub)
    End Sub

End Class
