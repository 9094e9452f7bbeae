''' <summary>J1: checksums and details of one file.</summary>
Public Class FileTests

    <Fact>
    Public Sub TypedPathShowsTheFiveChecksums()
        ' The file holds the three bytes "abc", so each checksum box is compared with one fixed
        ' digest per algorithm.
        Dim theFile As String = Path.Combine(NewFolder(), "abc.txt")
        File.WriteAllText(theFile, "abc")
        WithMainForm(Sub(theForm)
                         ' Setting the path text is enough to fill every box: no button is
                         ' clicked, so the form must react to the text change itself.
                         theForm.TextFile.Text = theFile
                         Assert.Equal("900150983CD24FB0D6963F7D28E17F72", theForm.TextMD5.Text)
                         Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", theForm.TextSHA1.Text)
                         Assert.Equal("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD", theForm.TextSHA256.Text)
                         Assert.Equal("DDAF35A193617ABACC417349AE20413112E6FA4E89A97EA20A9EEEE64B55D39A2192992A274FC1A836BA3C23A3FEEBBD454D4423643CE80E2A9AC94FA54CA49F", theForm.TextSHA512.Text)
                         Assert.Equal("8EB208F7E05D987A9B044A8E98C6B087F15A0BFC", theForm.TextRIPEMD160.Text)
                         ' SubItems(1) of the first detail row holds the file name without its
                         ' folder.
                         Assert.Equal("abc.txt", theForm.ListFileDetail.Items(0).SubItems(1).Text)

                         ' A path that does not exist turns the box light coral and clears both
                         ' the checksums and the detail list left by the previous file.
                         theForm.TextFile.Text = theFile & ".missing"
                         Assert.Equal(Color.LightCoral, theForm.TextFile.BackColor)
                         Assert.Equal("", theForm.TextMD5.Text & theForm.TextSHA256.Text & theForm.TextRIPEMD160.Text)
                         Assert.Equal(0, theForm.ListFileDetail.Items.Count)
                     End Sub)
    End Sub

End Class
