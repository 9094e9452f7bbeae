''' <summary>J11 and J12: preferences kept from one start to the next, and the options.</summary>
Public Class OptionTests

    <Fact>
    Public Sub SavedPreferencesComeBackAtTheNextStart()
        Dim theFolder As String = NewFolder()
        WithMainForm(Sub(theForm)
                         ' With saving on, closing the form at the end of WithMainForm stores
                         ' these values for the next start.
                         theForm.CheckSavePreferences.Checked = True
                         theForm.DurationBarOldFiles.Value = 3
                         theForm.CheckColorLargeFiles.Checked = True
                         theForm.ListChecksumAlgorithm.SelectedIndex = 4
                         theForm.ListLanguageSelection.SelectedIndex = 1
                         theForm.TextDirectory.Text = theFolder
                     End Sub)
        ' The program's My Documents folder, there without a Preferences.txt, leaves the file
        ' beside the program in use.
        Dim theMyDocuments As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "File Checksum Utility")
        ' This is remembered so that the Finally block deletes the folder only when this test
        ' created it.
        Dim theMyDocumentsWasThere As Boolean = Directory.Exists(theMyDocuments)
        Directory.CreateDirectory(theMyDocuments)
        Try
            WithMainForm(Sub(theForm)
                             ' A second form reads the saved values back: index 4 shows as
                             ' RIPEMD-160 and the French caption returns.
                             Assert.True(theForm.CheckSavePreferences.Checked)
                             Assert.Equal(3, theForm.DurationBarOldFiles.Value)
                             Assert.True(theForm.CheckColorLargeFiles.Checked)
                             Assert.Equal("RIPEMD-160", theForm.ListChecksumAlgorithm.Text)
                             Assert.Equal("Fichier", theForm.TabPageFile.Text)
                             Assert.Equal(theFolder, theForm.TextDirectory.Text)
                             ' Saving is turned off again for the tests that follow.
                             theForm.CheckSavePreferences.Checked = False
                         End Sub)
        Finally
            ' This runs even when an assertion fails, leaving My Documents as it was before the
            ' test.
            If Not theMyDocumentsWasThere Then Directory.Delete(theMyDocuments, True)
        End Try
        ' With saving off, the first language is loaded at the start: its window title shows.
        WithMainForm(Sub(theForm)
                         ' The previous close stored saving as off, so this start falls back to
                         ' the default language.
                         Assert.False(theForm.CheckSavePreferences.Checked)
                         Assert.Equal("File Checksum Utility", theForm.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ColourChosenInTheDialogMarksDuplicates()
        Dim theFolder As String = NewScanFolder()
        WithMainForm(Sub(theForm)
                         ' The settings button must select the options tab, from which the colours
                         ' page is then chosen.
                         theForm.ToolButtonSettings.PerformClick()
                         Assert.Same(theForm.TabPageOption, theForm.TabDataType.SelectedTab)
                         theForm.TabPreferences.SelectedTab = theForm.TabPageColors
                         ' The first of the dialog's base colours, then OK.
                         AnswerDialog(Sub(theDialog)
                                          ' Among the dialog's swatch controls, the one with the
                                          ' smallest Top, then the smallest Left, is clicked
                                          ' through the protected OnClick, as a mouse click would
                                          ' raise it.
                                          Dim theBaseColour As Control = AllControls(theDialog).Where(Function(c) c.GetType().Name = "SmallColorControl").OrderBy(Function(c) c.Top).ThenBy(Function(c) c.Left).First()
                                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(theBaseColour, {EventArgs.Empty})
                                          ClickButton(theDialog, "OK")
                                      End Sub)
                         ' The click opens the colour dialog that the timer answers. The button
                         ' then keeps the chosen colour as its BackColor, compared by ARGB value.
                         theForm.ButtonDuplicateFile.PerformClick()
                         Assert.Equal(Color.FromArgb(255, 128, 128).ToArgb, theForm.ButtonDuplicateFile.BackColor.ToArgb)

                         ScanFolder(theForm, theFolder)
                         ' A new scan paints the duplicate a.txt in that chosen colour.
                         Assert.Equal(theForm.ButtonDuplicateFile.BackColor, ItemOf(theForm.ListDirectoryFile, "a.txt").BackColor)
                     End Sub)
    End Sub

End Class
