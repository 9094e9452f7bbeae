Imports System.Security.Cryptography

''' <summary>J14: the About dialog.</summary>
Public Class AboutTests

    ''' <summary>
    ''' Runs in a domain set up as the program's own, so that the application is the program file.
    ''' </summary>
    Private Shared Sub ShowAbout()
        ' ShowAbout is run in the other domain through DoCallBack, so it hands its results back
        ' with SetData, one string array per list view, stored under that list view's name.
        WithMainForm(Sub(theForm)
                         AnswerDialog(Sub(theAbout)
                                          For Each theList As String In {"AssemblyInfoListView", "AppInfoListView"}
                                              AppDomain.CurrentDomain.SetData(theList, AllControls(theAbout).OfType(Of ListView).First(Function(l) l.Name = theList).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ": " & i.SubItems(1).Text).ToArray())
                                          Next
                                          ClickButton(theAbout, "OK")
                                      End Sub)
                         theForm.ToolButtonAbout.PerformClick()
                     End Sub)
    End Sub

    <Fact>
    Public Sub AboutListsTheProgramAndItsChecksum()
        Dim theProgram As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FileChecksumUtility.exe")
        ' The new domain has the program's folder as its base and the program's file name as its
        ' application name, so the About dialog describes that program.
        Dim theDomain As AppDomain = AppDomain.CreateDomain("Program", Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(theProgram), .ApplicationName = Path.GetFileName(theProgram)})
        Try
            theDomain.DoCallBack(AddressOf ShowAbout)
            Assert.Contains("FileChecksumUtility (executing): 1.0.0.0", CType(theDomain.GetData("AssemblyInfoListView"), String()))
            Using theHash As SHA256 = SHA256.Create()
                ' The expected value is the SHA-256 of the program file's bytes, written as
                ' BitConverter hex with the dashes removed.
                Assert.Contains("SHA256: " & BitConverter.ToString(theHash.ComputeHash(File.ReadAllBytes(theProgram))).Replace("-", ""), CType(theDomain.GetData("AppInfoListView"), String()))
            End Using
        Finally
            ' Unloading in Finally removes the domain even when an assertion fails.
            AppDomain.Unload(theDomain)
        End Try
    End Sub

End Class
