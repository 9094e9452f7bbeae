''' <summary>J13 and J16: languages, the default language file, and the public calls.</summary>
Public Class LanguageTests

    <Fact>
    Public Sub LanguageSwitchesBothWaysAndItsFileIsWritten()
        Dim theSaved As String = Path.Combine(NewFolder(), "Resources.txt")
        WithMainForm(Sub(theForm)
                         ' Index 1 is French: both a control caption and a message string change.
                         ' Going back to index 0 restores the English ones.
                         theForm.ListLanguageSelection.SelectedIndex = 1
                         Assert.Equal("Fichier", theForm.TabPageFile.Text)
                         Assert.Equal("Mo", theForm.GetMessage("MsgLabel5"))
                         theForm.ListLanguageSelection.SelectedIndex = 0
                         Assert.Equal("File", theForm.TabPageFile.Text)
                         Assert.Equal("MB", theForm.GetMessage("MsgLabel5"))

                         theForm.TabDataType.SelectedTab = theForm.TabPageOption
                         ' The save dialog is answered before the click that opens it. The written
                         ' file must carry the French section header.
                         AnswerSaveAs(theSaved)
                         theForm.ButtonAddLanguageFile.PerformClick()
                         Assert.Contains("[MainForm=French/Français/fr-FR]", File.ReadAllText(theSaved))
                     End Sub)
    End Sub

    <Fact>
    Public Sub CollectControlsAndRenameTheFile()
        Dim theFile As String = Path.Combine(NewFolder(), "old.txt")
        File.WriteAllText(theFile, "content")
        WithMainForm(Sub(theForm)
                         ' Afterwards the assertions read Resources.txt beside the test host,
                         ' which must hold the form's section and its captions.
                         LanguageResourcesManagement.CollectControls()
                         Dim theCollected As String = File.ReadAllText(Path.Combine(Application.StartupPath, "Resources.txt"))
                         Assert.Contains("[MainForm=", theCollected)
                         Assert.Contains("TabPageFile.Text=File", theCollected)
                         ' Controls inside a panel, and radio buttons, are collected too.
                         Assert.Contains("LabelDirectory.Text=Folder path and name", theCollected)
                         Assert.Contains("RadioStatisticType.Text=", theCollected)

                         ' Only the name part of the second path is used: new.txt ends up in the
                         ' original file's folder, not in the new folder passed, and the old file
                         ' is gone.
                         Assert.True(theForm.RenameTheFile(theFile, Path.Combine(NewFolder(), "new.txt")))
                         Assert.Equal("content", File.ReadAllText(Path.Combine(Path.GetDirectoryName(theFile), "new.txt")))
                         Assert.False(File.Exists(theFile))

                         ' A new name that is the file's own keeps the file; the failed rename is reported.
                         Dim theRenamed As String = Path.Combine(Path.GetDirectoryName(theFile), "new.txt")
                         ' Renaming a file to its own path returns False and shows a message,
                         ' which the timer answers with OK.
                         AnswerDialog(Sub(theBox) ClickButton(theBox, "OK"))
                         Assert.False(theForm.RenameTheFile(theRenamed, theRenamed))
                         Assert.Equal("content", File.ReadAllText(theRenamed))
                     End Sub)
    End Sub

End Class
