Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test the way the program runs: a MainForm shown on a thread of its own, driven through
''' its controls, and closed at the end, which saves the preferences as the program does.
''' </summary>
Friend Module TheUi

    Friend Sub WithMainForm(ByVal theBody As Action(Of MainForm))
        ' The program finds its default language file beside the running executable, which
        ' here is the test host.
        Dim theLanguageFile As String = Path.Combine(Application.StartupPath, "Resources.txt")
        Dim theShippedFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources.txt")
        If theLanguageFile <> theShippedFile Then File.Copy(theShippedFile, theLanguageFile, True)
        Dim theError As Exception = Nothing
        Dim theThread As New Thread(Sub()
                                        Dim theForm As New MainForm
                                        Try
                                            theForm.Show()
                                            Application.DoEvents()
                                            theBody(theForm)
                                        Catch ex As Exception
                                            theError = ex
                                        Finally
                                            theForm.Close()
                                            theForm.Dispose()
                                        End Try
                                    End Sub)
        theThread.SetApartmentState(ApartmentState.STA)
        theThread.IsBackground = True
        theThread.Start()
        ' A message box that nobody answers would hold the thread: the test fails instead.
        If Not theThread.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The window did not come back.")
        If theError IsNot Nothing Then ExceptionDispatchInfo.Capture(theError).Throw()
    End Sub

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Friend Function NewFolder() As String
        NewFolder = Path.Combine(Path.GetTempPath(), "fcu-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(NewFolder)
    End Function

End Module
