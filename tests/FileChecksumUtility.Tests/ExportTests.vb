''' <summary>J9: exports of the File tab and of a Folder sub-tab, and their messages.</summary>
Public Class ExportTests

    ''' <summary>
    ''' The Save As answer is set up before the click, and the written file is read back whole.
    ''' </summary>
    Private Shared Function Export(ByVal theButton As ToolStripItem, ByVal theFile As String) As String
        AnswerSaveAs(theFile)
        theButton.PerformClick()
        Return File.ReadAllText(theFile)
    End Function

    ''' <summary>
    ''' Captures the text of the box that the click shows and closes it with OK; if no box appears,
    ''' Nothing is returned.
    ''' </summary>
    Private Shared Function MessageOf(ByVal theButton As ToolStripItem) As String
        Dim theMessage As String = Nothing
        AnswerDialog(Sub(theBox)
                         theMessage = MessageText(theBox)
                         ClickButton(theBox, "OK")
                     End Sub)
        theButton.PerformClick()
        Return theMessage
    End Function

    <Fact>
    Public Sub ExportsHoldTheShownValues()
        Dim theFolder As String = NewScanFolder()
        Dim theOutput As String = NewFolder()
        Dim theFile As String = Path.Combine(theFolder, "a.txt")
        ' The expected MD5 of a.txt, in upper-case hex, checked in every export format and in the
        ' list.
        Const SameMD5 As String = "51037A4A37730F52C8732586D3AAA316"
        WithMainForm(Sub(theForm)
                         ' With no file chosen yet, a CSV export only shows the MsgInfo2 message.
                         Assert.Equal(theForm.GetMessage("MsgInfo2"), MessageOf(theForm.ToolButtonExportCSV))
                         theForm.TextFile.Text = theFile
                         Assert.Equal(SameMD5, theForm.TextMD5.Text)
                         ' Splitting on both CRLF and LF accepts either line ending in the CSV.
                         Dim theCsv As String() = Export(theForm.ToolButtonExportCSV, Path.Combine(theOutput, "file.csv")).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                         Assert.Equal("Directory;File Name;MD5;SHA-1;SHA-256;SHA-512;RIPEMD", theCsv(0))
                         ' The SHA-1 value is taken from the form rather than fixed; the SHA-256,
                         ' SHA-512 and RIPEMD columns follow, hence StartsWith.
                         Assert.StartsWith(theFolder & ";a.txt;" & SameMD5 & ";" & theForm.TextSHA1.Text, theCsv(1))
                         Assert.Contains("<MD5>" & SameMD5 & "</MD5>", Export(theForm.ToolButtonExportXML, Path.Combine(theOutput, "file.xml")))
                         Assert.Contains("<td>" & SameMD5 & "</td>", Export(theForm.ToolButtonExportHTML, Path.Combine(theOutput, "file.html")))
                         Assert.Contains("MD5: " & SameMD5, Export(theForm.ToolButtonExportTXT, Path.Combine(theOutput, "file.txt")))
                         theForm.ToolButtonExportClipboard.PerformClick()
                         Assert.Contains("MD5: " & SameMD5, Clipboard.GetText())

                         theForm.TabDataType.SelectedTab = theForm.TabPageDirectory
                         theForm.TabDirectory.SelectedTab = theForm.TabPageDirectoryCompare
                         ' On the Compare sub-tab, before any folder has been scanned, the TXT
                         ' export gives MsgInfo3.
                         Assert.Equal(theForm.GetMessage("MsgInfo3"), MessageOf(theForm.ToolButtonExportTXT))
                         theForm.TextDirectory.Text = theFolder
                         theForm.ButtonDirectoryExplore.PerformClick()
                         Dim theList As String() = Export(theForm.ToolButtonExportCSV, Path.Combine(theOutput, "list.csv")).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                         Assert.Equal("Directory;File;Checksum;Size;Access", theList(0))
                         ' The directory column holds the header of the list's first group, and
                         ' the size is written as "4 Bytes", followed by the Access column.
                         Assert.Contains(theForm.ListDirectoryFile.Groups(0).Header & ";a.txt;" & SameMD5 & ";4 Bytes;", theList.Skip(1).First(Function(l) l.Contains(";a.txt;")))
                         ' Five lines: the header plus four data rows.
                         Assert.Equal(5, theList.Length)
                         Assert.Contains("<td>" & SameMD5 & "</td>", Export(theForm.ToolButtonExportHTML, Path.Combine(theOutput, "list.html")))

                         theForm.TabDataType.SelectedTab = theForm.TabPageOption
                         ' On the Options tab, the XML export answers with MsgInfo1.
                         Assert.Equal(theForm.GetMessage("MsgInfo1"), MessageOf(theForm.ToolButtonExportXML))
                     End Sub)
    End Sub

End Class
