Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test the way the program runs: a MainForm shown on the one window thread, driven
''' through its controls, and closed at the end, which saves the preferences as the program does.
''' </summary>
Friend Module TheUi

    ''' <summary>
    ''' All windows live on one thread with its message loop, as in the program: Mono posts the
    ''' background workers' completion to the first thread that made a window.
    ''' </summary>
    Private theUiControl As Control

    Private Sub StartUi()
        Dim theReady As New ManualResetEvent(False)
        Dim theThread As New Thread(Sub()
                                        theUiControl = New Control
                                        theUiControl.CreateControl()
                                        theReady.Set()
                                        Application.Run()
                                    End Sub)
        theThread.SetApartmentState(ApartmentState.STA)
        theThread.IsBackground = True
        theThread.Start()
        theReady.WaitOne()
    End Sub

    Friend Sub WithMainForm(ByVal theBody As Action(Of MainForm))
        ' The program finds its default language file beside the running executable, which
        ' here is the test host.
        Dim theLanguageFile As String = Path.Combine(Application.StartupPath, "Resources.txt")
        Dim theShippedFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources.txt")
        If theLanguageFile <> theShippedFile Then File.Copy(theShippedFile, theLanguageFile, True)
        If theUiControl Is Nothing Then StartUi()
        Dim theError As Exception = Nothing
        Dim theRun As IAsyncResult = theUiControl.BeginInvoke(New Action(Sub()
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
                                                                         End Sub))
        ' A message box that nobody answers would hold the thread: the test fails instead.
        If Not theRun.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The window did not come back.")
        If theError IsNot Nothing Then ExceptionDispatchInfo.Capture(theError).Throw()
    End Sub

    ''' <summary>
    ''' Answers the next dialog or message box that opens over the main window, the newest when
    ''' one opens over another, from a timer on the window's thread, the way a user would.
    ''' </summary>
    Friend Sub AnswerDialog(ByVal theAnswer As Action(Of Form))
        Dim theTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler theTimer.Tick, Sub()
                                      Dim theDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not TypeOf f Is MainForm)
                                      If theDialog Is Nothing Then Exit Sub
                                      theTimer.Stop()
                                      theTimer.Dispose()
                                      theAnswer(theDialog)
                                  End Sub
        theTimer.Start()
    End Sub

    ''' <summary>Clicks the button of the dialog that shows this text.</summary>
    Friend Sub ClickButton(ByVal theDialog As Control, ByVal theText As String)
        AllControls(theDialog).OfType(Of Button).First(Function(b) b.Text = theText).PerformClick()
    End Sub

    ''' <summary>
    ''' Types the file name into the save dialog and clicks Save. Mono's dialog first forgets the
    ''' folder and names it keeps in ~/.mono/mwf_config: a kept folder that is gone opens it behind
    ''' a warning box. theNext, run before the click, answers what Save opens.
    ''' </summary>
    Friend Sub AnswerSaveAs(ByVal theFile As String, Optional ByVal theNext As Action = Nothing)
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("RemoveClass", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {"FileDialog"})
        AnswerDialog(Sub(theDialog)
                         AllControls(theDialog).OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = theFile
                         If theNext IsNot Nothing Then theNext()
                         ClickButton(theDialog, "Save")
                     End Sub)
    End Sub

    ''' <summary>The text of a message box, which Mono paints itself.</summary>
    Friend Function MessageText(ByVal theBox As Form) As String
        Return CStr(theBox.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(theBox))
    End Function

    ''' <summary>Types one character into the control, as a key press reaches it.</summary>
    Friend Sub PressKey(ByVal theControl As Control, ByVal theKey As Char)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(theControl, {New KeyPressEventArgs(theKey)})
    End Sub

    Friend Function AllControls(ByVal theParent As Control) As IEnumerable(Of Control)
        Return theParent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' A folder to scan: a.txt, b.log, sub/c.txt equal to a.txt, and sub/d.txt.
    ''' </summary>
    Friend Function NewScanFolder() As String
        NewScanFolder = NewFolder()
        Directory.CreateDirectory(Path.Combine(NewScanFolder, "sub"))
        File.WriteAllText(Path.Combine(NewScanFolder, "a.txt"), "same")
        File.WriteAllText(Path.Combine(NewScanFolder, "b.log"), "a log line")
        File.WriteAllText(Path.Combine(NewScanFolder, "sub", "c.txt"), "same")
        File.WriteAllText(Path.Combine(NewScanFolder, "sub", "d.txt"), "different")
    End Function

    ''' <summary>Scans the folder from the Folder tab, as a user does.</summary>
    Friend Sub ScanFolder(ByVal theForm As MainForm, ByVal theFolder As String)
        theForm.TabDataType.SelectedTab = theForm.TabPageDirectory
        theForm.TextDirectory.Text = theFolder
        theForm.ButtonDirectoryExplore.PerformClick()
    End Sub

    ''' <summary>The listed item of a file name.</summary>
    Friend Function ItemOf(ByVal theList As ListView, ByVal theName As String) As ListViewItem
        Return theList.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = theName)
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Friend Function NewFolder() As String
        NewFolder = Path.Combine(Path.GetTempPath(), "fcu-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(NewFolder)
    End Function

End Module
