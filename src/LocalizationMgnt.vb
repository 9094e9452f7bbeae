''' <summary>
''' This module retrieves controls strings
''' </summary>
Public Module LanguageResourcesManagement

    ''' <summary>
    ''' Extends the base data manager to read the display strings of Windows Forms controls into a
    ''' table of key/value pairs and write them back. Keys are built from the control or item Name
    ''' plus a suffix such as ".Text" or ".ToolTip". Both directions use the same key scheme, so a
    ''' table filled by GetAllFormControls can be applied by LoadLanguageForm.
    ''' </summary>
    Public Class LocalizationMgnt
        Inherits CommonDataManagement.CommonMgnt

        ''' <summary>
        ''' Holds only the file name. The constructor joins it to the application start-up folder,
        ''' and GetLanguageMessage joins it to a caller-supplied folder.
        ''' </summary>
        Public ReadOnly DefaultFileName As String = "Resources.txt"

        Public Sub New()
            Try
                ' The path is built by plain concatenation with a backslash. For example, a
                ' start-up folder of C:\App gives C:\App\Resources.txt.
                Filename = System.Windows.Forms.Application.StartupPath + "\" + DefaultFileName
            Catch ex As Exception
                AddError("Creating class object Language operation failed: " + Filename, ex)
            End Try

        End Sub

        ''' <summary>
        ''' Passes the optional path straight to the base OpenData and returns its result. If the
        ''' call throws, the error is logged and the result stays False.
        ''' </summary>
        Public Function OpenLanguages(Optional theFile As String = Nothing) As Boolean
            OpenLanguages = False
            Try
                OpenLanguages = OpenData(theFile)
            Catch ex As Exception
                AddError("Reading languages file operation failed: " + Filename, ex)
            End Try

        End Function

        ''' <summary>
        ''' Mirrors OpenLanguages for writing. Returns False when SaveData throws, after logging the
        ''' error against the current Filename.
        ''' </summary>
        Public Function SaveLanguages(Optional theFile As String = Nothing) As Boolean
            SaveLanguages = False
            Try
                SaveLanguages = SaveData(theFile)
            Catch ex As Exception
                AddError("Saving languages content operation failed: " + Filename, ex)
            End Try
        End Function

        ''' <summary>
        ''' Walks a control collection and stores each non-empty visible string into table idTable
        ''' through SetValue. It recurses into container controls. Returns True only when the whole
        ''' collection is processed without an exception. A Nothing or empty collection returns
        ''' False without writing anything.
        ''' </summary>
        Public Function GetAllFormControls(theControls As System.Windows.Forms.Control.ControlCollection, Optional theToolTipLanguage As System.Windows.Forms.ToolTip = Nothing, Optional idTable As Integer = 0) As Boolean
            GetAllFormControls = False
            Try

                ' Both guards exit before the loop, so the function result stays False for these
                ' inputs.
                If theControls Is Nothing Then Exit Function
                If theControls.Count <= 0 Then Exit Function

                For Each aCtrl As System.Windows.Forms.Control In theControls
                    ' Matching is done on the runtime type name with the namespace prefix removed.
                    ' A control whose type is derived from, say, TextBox but declared elsewhere
                    ' keeps its own name, matches no Case, and is skipped.
                    Dim strType As String = aCtrl.GetType().ToString.Replace("System.Windows.Forms.", "")
                    Select Case strType
                        Case "TextBox", "Label", "CheckBox", "Button", "RadioButton"
                            ' Key example: a Button named okButton with Text "OK" is stored as
                            ' okButton.Text = OK. Empty texts are not stored, so loading leaves
                            ' them as designed.
                            If Len(aCtrl.Text) > 0 Then SetValue(aCtrl.Name + ".Text", aCtrl.Text, idTable)
                            If theToolTipLanguage IsNot Nothing Then
                                Dim strTooltip As String = theToolTipLanguage.GetToolTip(aCtrl)
                                If Len(strTooltip) > 0 Then SetValue(aCtrl.Name + ".ToolTip", strTooltip, idTable)
                            End If
                        Case "ToolStrip"
                            ' Only ToolStripButton and ToolStripSplitButton items are read. Other
                            ' item kinds on the strip fall through the inner Select and are
                            ' ignored.
                            If CType(aCtrl, System.Windows.Forms.ToolStrip).Items IsNot Nothing Then
                                For Each anItem As System.Windows.Forms.ToolStripItem In CType(aCtrl, System.Windows.Forms.ToolStrip).Items
                                    Select Case anItem.GetType().ToString.Replace("System.Windows.Forms.", "")
                                        Case "ToolStripButton"
                                            If Len(anItem.Text) > 0 Then SetValue(anItem.Name + ".Text", anItem.Text, idTable)
                                            If Len(anItem.ToolTipText) > 0 Then SetValue(anItem.Name + ".ToolTip", anItem.ToolTipText, idTable)
                                        Case "ToolStripSplitButton"
                                            If Len(anItem.Text) > 0 Then SetValue(anItem.Name + ".Text", anItem.Text, idTable)
                                            If Len(anItem.ToolTipText) > 0 Then SetValue(anItem.Name + ".ToolTip", anItem.ToolTipText, idTable)
                                            ' Drop-down items of a split button are read one level
                                            ' deep, whatever their type. Their keys use the
                                            ' sub-item Name alone, so names must be unique across
                                            ' the form.
                                            For Each aSubItem As System.Windows.Forms.ToolStripItem In CType(anItem, System.Windows.Forms.ToolStripSplitButton).DropDownItems
                                                If Len(aSubItem.Text) > 0 Then SetValue(aSubItem.Name + ".Text", aSubItem.Text, idTable)
                                                If Len(aSubItem.ToolTipText) > 0 Then SetValue(aSubItem.Name + ".ToolTip", aSubItem.ToolTipText, idTable)
                                            Next
                                    End Select
                                Next
                            End If
                        ' Pure containers contribute no text of their own; only their children are
                        ' read. The nested call's Boolean result is ignored. An exception inside
                        ' it is logged there, and the outer loop continues.
                        Case "TabControl", "TableLayoutPanel", "Panel"
                            GetAllFormControls(aCtrl.Controls, theToolTipLanguage, idTable)
                        ' GroupBox and TabPage carry a caption and also hold children, so they are
                        ' stored and then recursed into.
                        Case "GroupBox", "TabPage"
                            If Len(aCtrl.Text) > 0 Then SetValue(aCtrl.Name + ".Text", aCtrl.Text, idTable)
                            If theToolTipLanguage IsNot Nothing Then
                                Dim strTooltip As String = theToolTipLanguage.GetToolTip(aCtrl)
                                If Len(strTooltip) > 0 Then SetValue(aCtrl.Name + ".ToolTip", strTooltip, idTable)
                            End If
                            GetAllFormControls(aCtrl.Controls, theToolTipLanguage, idTable)
                        Case "ComboBox"
                            Dim aCb As System.Windows.Forms.ComboBox = CType(aCtrl, System.Windows.Forms.ComboBox)
                            For anItem As Integer = 0 To aCb.Items.Count - 1
                                ' Every item is stored, including empty ones, under a zero-based
                                ' index. For example, three items in cbUnits give
                                ' cbUnits-Item-0.Value to cbUnits-Item-2.Value. The loader relies
                                ' on these indexes being consecutive.
                                SetValue(aCb.Name + "-Item-" + CStr(anItem) + ".Value", aCb.Items(anItem).ToString, idTable)
                            Next
                            ' SelectedText is the highlighted text in the edit portion. It is
                            ' stored only when something is highlighted at collection time.
                            If Len(aCb.SelectedText) > 0 Then SetValue(aCb.Name + ".SelectedText", aCb.SelectedText, idTable)
                            If theToolTipLanguage IsNot Nothing Then
                                Dim strTooltip As String = theToolTipLanguage.GetToolTip(aCb)
                                If Len(strTooltip) > 0 Then SetValue(aCb.Name + ".ToolTip", strTooltip, idTable)
                            End If
                        Case "ListView"
                            For Each aCHeader As System.Windows.Forms.ColumnHeader In CType(aCtrl, System.Windows.Forms.ListView).Columns
                                ' Column keys include the ListView name and the column Index, so
                                ' the same column order must exist when the strings are loaded
                                ' back.
                                If Len(aCHeader.Text) > 0 Then SetValue(aCtrl.Name + "-Column-" + CStr(aCHeader.Index) + ".Text", aCHeader.Text, idTable)
                            Next
                            For Each aLVGroup As System.Windows.Forms.ListViewGroup In CType(aCtrl, System.Windows.Forms.ListView).Groups
                                ' Group keys use only the group's Name, without the ListView name.
                                If Len(aLVGroup.Header) > 0 Then SetValue(aLVGroup.Name + ".Header", aLVGroup.Header, idTable)
                            Next
                            If theToolTipLanguage IsNot Nothing Then
                                Dim strTooltip As String = theToolTipLanguage.GetToolTip(aCtrl)
                                If Len(strTooltip) > 0 Then SetValue(aCtrl.Name + ".ToolTip", strTooltip, idTable)
                            End If
                    End Select
                Next

                ' Reached only after every control in this collection has been visited without an
                ' exception.
                GetAllFormControls = True
            Catch ex As Exception
                AddError("Collecting strings of Form operation failed.", ex)
            End Try
        End Function

        ''' <summary>
        ''' Reverse of GetAllFormControls, using the identical key scheme. A control's property is
        ''' changed only when GetValue returns something other than cERR, which the code treats as
        ''' "no entry". Anything missing from the table keeps its designer value.
        ''' </summary>
        Private Function LoadLanguageControls(idTable As Integer, theControls As System.Windows.Forms.Control.ControlCollection, Optional theToolTipLanguage As System.Windows.Forms.ToolTip = Nothing) As Boolean
            LoadLanguageControls = False
            Try
                ' A negative table id is rejected before any control is touched. LoadLanguageForm
                ' depends on this for unknown form/language pairs.
                If idTable < 0 Then Exit Function
                If theControls Is Nothing Then Exit Function
                If theControls.Count <= 0 Then Exit Function
                Dim datum As String = Nothing
                For Each aCtrl As System.Windows.Forms.Control In theControls
                    Dim strType As String = aCtrl.GetType().ToString.Replace("System.Windows.Forms.", "")
                    Select Case strType
                        Case "TextBox", "Label", "CheckBox", "Button", "RadioButton"
                            ' cERR is passed as the default and then compared, so a missing key
                            ' leaves the Text untouched rather than blanking it.
                            datum = GetValue(aCtrl.Name + ".Text", cERR, idTable)
                            If datum <> cERR Then aCtrl.Text = datum
                            If theToolTipLanguage IsNot Nothing Then
                                datum = GetValue(aCtrl.Name + ".ToolTip", cERR, idTable)
                                If datum <> cERR Then theToolTipLanguage.SetToolTip(aCtrl, datum)
                            End If
                        Case "ToolStrip"
                            If CType(aCtrl, System.Windows.Forms.ToolStrip).Items IsNot Nothing Then
                                For Each anItem As System.Windows.Forms.ToolStripItem In CType(aCtrl, System.Windows.Forms.ToolStrip).Items
                                    Select Case anItem.GetType().ToString.Replace("System.Windows.Forms.", "")
                                        Case "ToolStripButton"
                                            datum = GetValue(anItem.Name + ".Text", cERR, idTable)
                                            If datum <> cERR Then anItem.Text = datum
                                            datum = GetValue(anItem.Name + ".ToolTip", cERR, idTable)
                                            If datum <> cERR Then anItem.ToolTipText = datum
                                        Case "ToolStripSplitButton"
                                            datum = GetValue(anItem.Name + ".Text", cERR, idTable)
                                            If datum <> cERR Then anItem.Text = datum
                                            datum = GetValue(anItem.Name + ".ToolTip", cERR, idTable)
                                            If datum <> cERR Then anItem.ToolTipText = datum
                                            For Each aSubItem As System.Windows.Forms.ToolStripItem In CType(anItem, System.Windows.Forms.ToolStripSplitButton).DropDownItems
                                                datum = GetValue(aSubItem.Name + ".Text", cERR, idTable)
                                                If datum <> cERR Then aSubItem.Text = datum
                                                datum = GetValue(aSubItem.Name + ".ToolTip", cERR, idTable)
                                                If datum <> cERR Then aSubItem.ToolTipText = datum
                                            Next
                                    End Select
                                Next
                            End If
                        Case "TabControl", "TableLayoutPanel", "Panel"
                            ' Nested containers are filled from the same table. A failure inside
                            ' one is logged by that call, and the remaining siblings are still
                            ' processed.
                            LoadLanguageControls(idTable, aCtrl.Controls, theToolTipLanguage)
                        Case "GroupBox", "TabPage"
                            datum = GetValue(aCtrl.Name + ".Text", cERR, idTable)
                            If datum <> cERR Then aCtrl.Text = datum
                            If theToolTipLanguage IsNot Nothing Then
                                datum = GetValue(aCtrl.Name + ".ToolTip", cERR, idTable)
                                If datum <> cERR Then theToolTipLanguage.SetToolTip(aCtrl, datum)
                            End If
                            LoadLanguageControls(idTable, aCtrl.Controls, theToolTipLanguage)
                        Case "ComboBox"
                            Dim aCb As System.Windows.Forms.ComboBox = CType(aCtrl, System.Windows.Forms.ComboBox)
                            Dim idx As Integer = 0
                            Dim clr As Boolean = True
                            datum = Nothing
                            ' Reads the indexes 0, 1, 2 and so on until the first missing key.
                            ' With entries for indexes 0 and 1, the loop adds two items and stops
                            ' when index 2 returns cERR. A gap at index 1 would stop after the
                            ' first item.
                            While datum <> cERR
                                datum = GetValue(aCb.Name + "-Item-" + CStr(idx) + ".Value", cERR, idTable)
                                If datum <> cERR Then
                                    ' The designer items are cleared only once the first entry is
                                    ' found. A ComboBox with no stored items therefore keeps its
                                    ' original list.
                                    If clr Then
                                        aCb.Items.Clear()
                                        clr = False
                                    End If
                                    aCb.Items.Add(datum)
                                End If
                                idx = idx + 1
                            End While
                            ' The selection is restored only when the list has items.
                            ' FindStringExact returns -1 for text not in the list, which leaves
                            ' nothing selected.
                            If aCb.Items.Count > 0 Then
                                datum = GetValue(aCb.Name + ".SelectedText", cERR, idTable)
                                If datum <> cERR Then aCb.SelectedIndex = aCb.FindStringExact(datum)
                            End If
                            If theToolTipLanguage IsNot Nothing Then
                                datum = GetValue(aCb.Name + ".ToolTip", cERR, idTable)
                                If datum <> cERR Then theToolTipLanguage.SetToolTip(aCb, datum)
                            End If
                        Case "ListView"
                            For Each aCHeader As System.Windows.Forms.ColumnHeader In CType(aCtrl, System.Windows.Forms.ListView).Columns
                                ' Columns are matched by position, so a column added or reordered
                                ' after collection picks up another column's text.
                                datum = GetValue(aCtrl.Name + "-Column-" + CStr(aCHeader.Index) + ".Text", cERR, idTable)
                                If datum <> cERR Then aCHeader.Text = datum
                            Next
                            For Each aLVGroup As System.Windows.Forms.ListViewGroup In CType(aCtrl, System.Windows.Forms.ListView).Groups
                                datum = GetValue(aLVGroup.Name + ".Header", cERR, idTable)
                                If datum <> cERR Then aLVGroup.Header = datum
                            Next
                            If theToolTipLanguage IsNot Nothing Then
                                datum = GetValue(aCtrl.Name + ".ToolTip", cERR, idTable)
                                If datum <> cERR Then theToolTipLanguage.SetToolTip(aCtrl, datum)
                            End If
                    End Select
                Next
                ' As in the collector, True means the loop ran to the end. It does not mean that
                ' any key was found.
                LoadLanguageControls = True
            Catch ex As Exception
                AddError("Loading Controls's strings operation failed: " + CStr(idTable), ex)
            End Try
        End Function

        ''' <summary>
        ''' Resolves the table for a form name and language, then applies it to the given controls.
        ''' Returns False when no table id is found, when loading fails, or when an exception is
        ''' caught.
        ''' </summary>
        Public Function LoadLanguageForm(theFormName As String, theLanguage As String, theControls As System.Windows.Forms.Control.ControlCollection, Optional theToolTipLanguage As System.Windows.Forms.ToolTip = Nothing) As Boolean
            LoadLanguageForm = False
            Try
                ' The form name and language are passed to GetIdTable. A negative result means no
                ' matching table, and the form is left unchanged.
                Dim idTable As Integer = GetIdTable(theFormName, theLanguage)
                If idTable < 0 Then Exit Function
                LoadLanguageForm = LoadLanguageControls(idTable, theControls, theToolTipLanguage)
            Catch ex As Exception
                AddError("Loading Form's strings of language operation failed: " + theFormName + "/" + theLanguage, ex)
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Builds a resource file from the designer strings of a new MainForm instance and saves it to
    ''' the default file in the start-up folder. Errors are logged, and the form is always disposed.
    ''' </summary>
    Public Sub CollectControls()

        Dim aLang As LocalizationMgnt = Nothing
        Dim f As MainForm = Nothing
        Try
            aLang = New LocalizationMgnt()

            ' This instance is only read for its designer texts, is never shown, and is
            ' disposed at the end.
            f = New MainForm

            If aLang IsNot Nothing Then
                ' Writing the form caption first under the form's own Name sets up the table that
                ' lastIdTable points to afterwards. The following lines depend on this order.
                aLang.SetValue(f.Name, f.Text, 0)
                ' The table name encodes the form and the current culture. For example, a form
                ' named MainForm gives MainForm= followed by the culture's English name, native
                ' name and culture code, separated by slashes.
                aLang.mainDS.Tables(aLang.lastIdTable).TableName = f.Name + "=" + My.Application.Culture.EnglishName + "/" + My.Application.Culture.NativeName + "/" + My.Application.Culture.ToString

                ' All control strings go into the same table as the caption, via lastIdTable, and
                ' use MainForm's ToolTip component for tooltip texts.
                aLang.GetAllFormControls(f.Controls, f.ToolTipLanguage, aLang.lastIdTable)

                ' Saves to Filename as set by the constructor, because no explicit file is passed.
                aLang.SaveLanguages()
            End If


        Catch ex As Exception
            AddError("Collecting Form's controls list operation failed.", ex)
        Finally
            ' The form is disposed whether collection succeeded or threw, so its handles and
            ' components are released.
            If f IsNot Nothing Then f.Dispose()
            aLang = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns a localized message for idMsg. The lookup order is the resource file's MSG table for
    ''' theLanguage, then the application resources. On any exception, the method returns whatever
    ''' value it had reached, starting with idMsg itself.
    ''' </summary>
    Public Function GetLanguageMessage(idMsg As String, Optional theLanguage As String = "English", Optional originalDir As String = Nothing) As String
        Dim theMsg As String
        theMsg = idMsg
        Dim aLang As LocalizationMgnt = Nothing
        Try
            aLang = New LocalizationMgnt()

            If aLang IsNot Nothing Then
                ' originalDir is joined to the file name without a separator, so it must end with
                ' one. When it is Nothing or does not exist, the start-up folder path from the
                ' constructor is kept.
                If IO.Directory.Exists(originalDir) Then
                    aLang.Filename = originalDir + aLang.DefaultFileName
                End If
                If aLang.OpenData() Then
                    ' idMsg doubles as the default, so a missing key returns the id unchanged.
                    ' That result triggers the fallback below.
                    theMsg = aLang.GetValue(idMsg, idMsg, aLang.GetIdTable("MSG", theLanguage))
                    ' A stored text identical to its own id cannot be told apart from a missing
                    ' one and also falls back. ResourceManager.GetString returns Nothing when the
                    ' resources lack the name.
                    If theMsg = idMsg Then
                        theMsg = My.Resources.ResourceManager.GetString(idMsg)
                    End If
                Else
                    ' When the file cannot be opened, only the application resources are
                    ' consulted.
                    theMsg = My.Resources.ResourceManager.GetString(idMsg)
                End If
            End If

        Catch ex As Exception
            AddError("Reading specific message operation failed: " + idMsg + "/" + theLanguage, ex)
        Finally
            aLang = Nothing
        End Try

        ' This can be idMsg, the table text, or the value from the resources, which may be
        ' Nothing.
        Return theMsg

    End Function

End Module
