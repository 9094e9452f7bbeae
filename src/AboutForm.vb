' Fills an About dialog with product labels, application-domain settings, file hashes and the
' assemblies loaded in the current domain, and checks a web page for a newer release. On Load the
' entry, executing and calling assembly names are stored first, because PopulateAssemblies marks
' rows with them and selects the entry assembly in the combo box. That selection raises
' SelectedIndexChanged, which fills the details list through MatchAssemblyByName and
' PopulateAssemblyDetails. AssemblyAttribs turns an assembly's custom attributes and a few
' properties into a name/value collection that both the summary and the details views read. The
' update button loads a release page into a WebBrowser that is never added to the form, and its
' DocumentCompleted handler compares the page's dotted version text with the running version.
Imports System.IO

Public NotInheritable Class AboutForm

    ''' <summary>
    ''' Prefix for the error messages this form passes to CommonDataManagement.AddError, so logged
    ''' failures can be traced to this dialog.
    ''' </summary>
    Private Const InfoLabel As String = "AboutFCU"

    ''' <summary>
    ''' Each UpdateButton click creates a new instance. WithEvents lets LoadingCompleted handle its
    ''' DocumentCompleted event, and setting the field back to Nothing detaches that handler.
    ''' </summary>
    Private WithEvents _theWebBrowser As WebBrowser = Nothing

    ''' <summary>
    ''' Simple names without version or key, set in AboutTool_Load. PopulateAssemblySummary compares
    ''' each loaded assembly's name with these three to append "(entry)", "(executing)" or
    ''' "(calling)". The entry name stays Nothing when there is no entry assembly.
    ''' </summary>
    Private _EntryAssemblyName As String
    Private _CallingAssemblyName As String
    Private _ExecutingAssemblyName As String
    ''' <summary>
    ''' Falls back to the executing assembly in Load when GetEntryAssembly returns Nothing.
    ''' </summary>
    Private _EntryAssembly As System.Reflection.Assembly
    ''' <summary>
    ''' Keyed by the short attribute names that AssemblyAttribs produces; read only by
    ''' EntryAssemblyAttrib.
    ''' </summary>
    Private _EntryAssemblyAttribCollection As System.Collections.Specialized.NameValueCollection

    ''' <summary>
    ''' Returns the last write time of the assembly's file on disk. Any failure yields
    ''' DateTime.MaxValue, and AssemblyAttribs shows that value as "(unknown)".
    ''' </summary>
    Private Shared Function AssemblyLastWriteTime(ByVal a As System.Reflection.Assembly) As DateTime

        Try
            Return System.IO.File.GetLastWriteTime(a.Location)
        Catch ex As Exception
            Return DateTime.MaxValue
        End Try

    End Function

    ''' <summary>
    ''' Reads the version's Build number as days since the start of 2000 and its Revision as
    ''' two-second steps since midnight; ForceFileDate skips this and uses the file time instead. An
    ''' unusable derived value falls back to the file's last write time. If anything throws, the
    ''' result stays at DateTime.MinValue, set below.
    ''' </summary>
    Private Shared Function AssemblyBuildDate(ByVal a As System.Reflection.Assembly _
            , Optional ByVal ForceFileDate As Boolean = False) As DateTime

        AssemblyBuildDate = DateTime.MinValue

        Try

            Dim _AssemblyVersion As Version = a.GetName.Version
            Dim _BuildDate As DateTime
            If ForceFileDate Then
                _BuildDate = AboutForm.AssemblyLastWriteTime(a)
            Else
                ' Month and day are both 01, so this literal parses to the same date whether the
                ' culture reads month or day first.
                Dim _BuildDateValue As DateTime = CDate("01/01/2000")
                ' Example: Build 731 and Revision 1800 give the base plus 731 days plus 3600
                ' seconds, so 01:00 on that day, before the daylight saving step.
                _BuildDateValue = _BuildDateValue.AddDays(CDbl(_AssemblyVersion.Build))
                _BuildDate = _BuildDateValue.AddSeconds(CDbl(_AssemblyVersion.Revision * 2))

                ' One hour is added if the derived time falls in the local daylight saving period
                ' for its year.
                If System.TimeZone.IsDaylightSavingTime(_BuildDate, System.TimeZone.CurrentTimeZone.GetDaylightChanges(_BuildDate.Year)) Then

                    _BuildDate = _BuildDate.AddHours(1)
                End If

                ' Falls back to the file time when the derived value lies in the future, Build is
                ' below 730, or Revision is zero. Or does not short-circuit, so all three tests
                ' are evaluated.
                If _BuildDate > DateTime.Now Or _AssemblyVersion.Build < 730 Or _AssemblyVersion.Revision = 0 Then
                    _BuildDate = AssemblyLastWriteTime(a)

                End If
            End If
            AssemblyBuildDate = _BuildDate

        Catch ex As Exception
            ' The error is logged and the result remains DateTime.MinValue.
            Call CommonDataManagement.AddError(InfoLabel & "- building date assembly operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' Builds one entry per custom attribute, then adds CodeBase, BuildDate, Location, Version and
    ''' FullName. The result is Nothing if the whole build fails. A default NameValueCollection
    ''' matches keys without regard to case, so callers can read "version" or "builddate".
    ''' </summary>
    Private Function AssemblyAttribs(ByVal a As System.Reflection.Assembly) As _
            System.Collections.Specialized.NameValueCollection

        AssemblyAttribs = Nothing

        Try

            Dim AttribCollection As New System.Collections.Specialized.NameValueCollection
            ' Example: "System.Reflection.AssemblyTitleAttribute" yields Name "Title", and
            ' "System.Diagnostics.DebuggableAttribute" yields "Debuggable". The \.Assembly
            ' alternative is tried first, so that prefix is removed when it is present.
            Dim rxValueName As New System.Text.RegularExpressions.Regex("(\.Assembly|\.)(?<Name>[^.]*)Attribute$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            For Each _AssemblyAttrib As Object In a.GetCustomAttributes(False)

                Dim _AssemblyAttribValueType As String = _AssemblyAttrib.GetType.ToString
                ' A type name that does not end in "Attribute" gives an empty key.
                Dim _AssemblyAttribValueName As String = rxValueName.Match(_AssemblyAttribValueType).Groups("Name").ToString

                Dim _AssemblyAttribValueContents As String = ""

                ' Known attribute types are cast so their main property can be read as text. Any
                ' other type stores its own full type name as the value.
                Select Case _AssemblyAttribValueType

                    Case "System.CLSCompliantAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.CLSCompliantAttribute).IsCompliant.ToString


                    Case "System.Diagnostics.DebuggableAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Diagnostics.DebuggableAttribute).IsJITTrackingEnabled.ToString


                    Case "System.Reflection.AssemblyCompanyAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyCompanyAttribute).Company.ToString


                    Case "System.Reflection.AssemblyConfigurationAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyConfigurationAttribute).Configuration.ToString


                    Case "System.Reflection.AssemblyCopyrightAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyCopyrightAttribute).Copyright.ToString


                    Case "System.Reflection.AssemblyDefaultAliasAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyDefaultAliasAttribute).DefaultAlias.ToString


                    Case "System.Reflection.AssemblyDelaySignAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyDelaySignAttribute).DelaySign.ToString


                    Case "System.Reflection.AssemblyDescriptionAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyDescriptionAttribute).Description.ToString


                    Case "System.Reflection.AssemblyInformationalVersionAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyInformationalVersionAttribute).InformationalVersion.ToString


                    Case "System.Reflection.AssemblyKeyFileAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyKeyFileAttribute).KeyFile.ToString


                    Case "System.Reflection.AssemblyProductAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyProductAttribute).Product.ToString


                    Case "System.Reflection.AssemblyTrademarkAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyTrademarkAttribute).Trademark.ToString


                    Case "System.Reflection.AssemblyTitleAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Reflection.AssemblyTitleAttribute).Title.ToString


                    Case "System.Resources.NeutralResourcesLanguageAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Resources.NeutralResourcesLanguageAttribute).CultureName.ToString


                    Case "System.Resources.SatelliteContractVersionAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Resources.SatelliteContractVersionAttribute).Version.ToString


                    Case "System.Runtime.InteropServices.ComCompatibleVersionAttribute"
                        With CType(_AssemblyAttrib, System.Runtime.InteropServices.ComCompatibleVersionAttribute)
                            ' Joined as Major.Minor.Build.Revision, for example 1.0.0.0.
                            _AssemblyAttribValueContents = .MajorVersion _
                                    & "." & .MinorVersion _
                                    & "." & .BuildNumber _
                                    & "." & .RevisionNumber
                        End With


                    Case "System.Runtime.InteropServices.ComVisibleAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Runtime.InteropServices.ComVisibleAttribute).Value.ToString


                    Case "System.Runtime.InteropServices.GuidAttribute"
                        _AssemblyAttribValueContents = CType(_AssemblyAttrib, System.Runtime.InteropServices.GuidAttribute).Value.ToString


                    Case "System.Runtime.InteropServices.TypeLibVersionAttribute"
                        With CType(_AssemblyAttrib, System.Runtime.InteropServices.TypeLibVersionAttribute)
                            _AssemblyAttribValueContents = .MajorVersion _
                                    & "." & .MinorVersion
                        End With


                    Case "System.Security.AllowPartiallyTrustedCallersAttribute"
                        ' This attribute carries no value, so only its presence is recorded.
                        _AssemblyAttribValueContents = "(Present)"

                    Case Else
                        _AssemblyAttribValueContents = _AssemblyAttribValueType

                End Select

                ' Reading a missing key returns Nothing, which equals "" in VB. The first
                ' attribute with a given short name is kept, and later ones with the same name are
                ' dropped.
                If AttribCollection(_AssemblyAttribValueName) = "" Then
                    AttribCollection.Add(_AssemblyAttribValueName, _AssemblyAttribValueContents)
                End If
            Next

            ' Add on a key that already exists appends the value to that key rather than replacing
            ' it.
            With AttribCollection
                'in a separate step in case it fails the codebase attrib works on unshipped assemblies, not just shipped ones
                Try
                    .Add("CodeBase", a.CodeBase.Replace("file:///", ""))
                Catch ex As System.NotSupportedException
                    .Add("CodeBase", "(not supported)")
                End Try

                ' MaxValue comes from the failure path of AssemblyLastWriteTime. The "hh:mm tt"
                ' format uses a 12-hour clock with the AM/PM designator.
                Dim buildDate As DateTime = AboutForm.AssemblyBuildDate(a)
                If buildDate = DateTime.MaxValue Then
                    .Add("BuildDate", "(unknown)")
                Else
                    .Add("BuildDate", buildDate.ToString("yyyy-MM-dd hh:mm tt"))
                End If

                Try
                    ' Location also throws NotSupportedException for dynamic assemblies.
                    .Add("Location", a.Location)
                Catch ex As System.NotSupportedException
                    .Add("Location", "(not supported)")
                End Try

                Try
                    If a.GetName.Version.Major = 0 And a.GetName.Version.Minor = 0 Then
                        .Add("Version", "(unknown)")
                    Else
                        .Add("Version", a.GetName.Version.ToString)
                    End If
                Catch ex As Exception
                    .Add("Version", "(unknown)")
                End Try

                .Add("FullName", a.FullName)

            End With

            AssemblyAttribs = AttribCollection

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- getting assembly attributes operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' Reads a string value from a key under HKEY_LOCAL_MACHINE and returns "" when the value is
    ''' absent. If the key is missing, OpenSubKey returns Nothing and GetValue throws; the error is
    ''' logged and the function returns Nothing.
    ''' </summary>
    Private Function RegistryHklmValue(ByVal KeyName As String, ByVal SubKeyRef As String) As String
        Dim _RegistryHklmValue As String = Nothing
        Try
            _RegistryHklmValue = CStr(Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyName).GetValue(SubKeyRef, ""))
        Catch ex As Exception
            Call CommonDataManagement.AddError("Reading HKLM Registry key value operation failed.", Nothing, Nothing, Nothing)
        End Try

        Return _RegistryHklmValue
    End Function

    ''' <summary>
    ''' Adds one row to the given list view, with Key in the first column and Value in the second.
    ''' Nothing and empty values are skipped, so absent settings leave no row. A single space is not
    ''' empty, which is how the blank separator rows get in.
    ''' </summary>
    Private Sub Populate(ByVal lvw As ListView, ByVal Key As String, ByVal Value As String)

        Try
            If Value = "" Then Exit Sub

            Dim item As New ListViewItem
            If item Is Nothing Then
                Exit Sub
            End If

            item.Text = Key
            item.SubItems.Add(Value)
            lvw.Items.Add(item)

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- adding values to listview operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    Private Sub PopulateAppInfo()

        Try
            ' Any AppDomainSetup property that is Nothing or empty is skipped by Populate.
            Dim currentDomain As System.AppDomain = System.AppDomain.CurrentDomain
            Populate(AppInfoListView, "Application Name", currentDomain.SetupInformation.ApplicationName)
            Populate(AppInfoListView, "Application Base", currentDomain.SetupInformation.ApplicationBase)
            Populate(AppInfoListView, "Cache Path", currentDomain.SetupInformation.CachePath)
            Populate(AppInfoListView, "Configuration File", currentDomain.SetupInformation.ConfigurationFile)
            Populate(AppInfoListView, "Dynamic Base", currentDomain.SetupInformation.DynamicBase)
            Populate(AppInfoListView, "Friendly Name", currentDomain.FriendlyName)
            Populate(AppInfoListView, "License File", currentDomain.SetupInformation.LicenseFile)
            Populate(AppInfoListView, "Private Bin Path", currentDomain.SetupInformation.PrivateBinPath)
            Populate(AppInfoListView, "Shadow Copy Directories", currentDomain.SetupInformation.ShadowCopyDirectories)
            ' A row of single spaces serves as a visual gap between groups.
            Populate(AppInfoListView, " ", " ")
            ' AboutTool_Load must set these names before this runs; a Nothing entry name gives no
            ' row.
            Populate(AppInfoListView, "Entry Assembly", _EntryAssemblyName)
            Populate(AppInfoListView, "Executing Assembly", _ExecutingAssemblyName)
            Populate(AppInfoListView, "Calling Assembly", _CallingAssemblyName)

            Populate(AppInfoListView, " ", " ")
            ' Each digest is computed over the path made by joining the CheckPath result for the
            ' application base with the application name. The same path is rebuilt for all three
            ' digests, and an empty result leaves its row out.
            Populate(AppInfoListView, "SHA256", GetFileHash.GetHashFileSHA256(GetFileHash.CheckPath(currentDomain.SetupInformation.ApplicationBase, Nothing) & currentDomain.SetupInformation.ApplicationName, Nothing, False))
            Populate(AppInfoListView, "SHA512", GetFileHash.GetHashFileSHA512(GetFileHash.CheckPath(currentDomain.SetupInformation.ApplicationBase, Nothing) & currentDomain.SetupInformation.ApplicationName, Nothing, False))
            Populate(AppInfoListView, "RIPMED160", GetFileHash.GetHashFileRIPEMD160(GetFileHash.CheckPath(currentDomain.SetupInformation.ApplicationBase, Nothing) & currentDomain.SetupInformation.ApplicationName, Nothing, False))

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- adding application information operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a summary row and a combo entry for each loaded assembly, then selects the entry
    ''' assembly by exact name. Setting SelectedIndex raises SelectedIndexChanged, which fills the
    ''' details list. FindStringExact returns -1 when the name is absent or Nothing, and that leaves
    ''' nothing selected.
    ''' </summary>
    Private Sub PopulateAssemblies()
        Try
            Dim listOfLoadedAssemblies() As System.Reflection.Assembly = System.AppDomain.CurrentDomain.GetAssemblies()
            For Each a As System.Reflection.Assembly In listOfLoadedAssemblies
                PopulateAssemblySummary(a)
            Next
            AssemblyNamesComboBox.SelectedIndex = AssemblyNamesComboBox.FindStringExact(_EntryAssemblyName)
        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- adding assembly information operation failed.", Nothing, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Combines the AssemblyAttribs output with the name markers into one row whose columns are
    ''' name, version, build date and code base.
    ''' </summary>
    Private Sub PopulateAssemblySummary(ByVal a As System.Reflection.Assembly)

        Try
            Dim AttribCollection As System.Collections.Specialized.NameValueCollection = AssemblyAttribs(a)
            Dim assemblyName As String = a.GetName.Name

            Dim item As New ListViewItem
            If item Is Nothing Then
                Exit Sub
            End If

            With item
                .Text = assemblyName
                ' Tag keeps the bare name because Text has markers appended below, and the
                ' double-click handler looks the name up through Tag. One assembly can carry
                ' several markers, for example "App (executing) (entry)".
                .Tag = assemblyName
                If assemblyName = _CallingAssemblyName Then
                    .Text &= " (calling)"
                End If
                If assemblyName = _ExecutingAssemblyName Then
                    .Text &= " (executing)"
                End If
                If assemblyName = _EntryAssemblyName Then
                    .Text &= " (entry)"
                End If

                ' Lower-case keys work because NameValueCollection lookups ignore case. If
                ' AssemblyAttribs returned Nothing, these lookups throw, and that assembly gets
                ' neither a list row nor a combo entry.
                .SubItems.Add(AttribCollection("version"))
                .SubItems.Add(AttribCollection("builddate"))
                .SubItems.Add(AttribCollection("codebase"))
            End With
            AssemblyInfoListView.Items.Add(item)

            AssemblyNamesComboBox.Items.Add(assemblyName)

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- adding assembly summary operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the stored value for a short attribute name such as "Title". When the value is
    ''' absent it returns placeholder text such as &lt;Assembly: AssemblyTitle("")&gt;, and when the
    ''' lookup throws it returns Nothing. Exit Try jumps straight to the Return.
    ''' </summary>
    Private Function EntryAssemblyAttrib(ByVal strName As String) As String
        Dim _EntryAssemblyAttrib As String = Nothing

        Try
            If _EntryAssemblyAttribCollection(strName) = "" Then
                _EntryAssemblyAttrib = "<Assembly: Assembly" & strName & "("""")>"
                Exit Try
            End If

            _EntryAssemblyAttrib = _EntryAssemblyAttribCollection(strName).ToString

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- retrieving assembly value operation failed.", Nothing, Nothing, Nothing)
        End Try

        Return _EntryAssemblyAttrib
    End Function

    ''' <summary>
    ''' Clears the list first so that rows from the previously selected assembly are not mixed in.
    ''' It then shows the runtime version, the GAC flag and each AssemblyAttribs entry in insertion
    ''' order. A Nothing assembly fails on the first property read, which leaves the list empty and
    ''' logs an error.
    ''' </summary>
    Private Sub PopulateAssemblyDetails(ByVal a As System.Reflection.Assembly, ByVal lvw As ListView)

        Try

            lvw.Items.Clear()
            Populate(lvw, "Image Runtime Version", a.ImageRuntimeVersion)
            Populate(lvw, "Loaded from GAC", a.GlobalAssemblyCache.ToString)
            Dim Attrs As System.Collections.Specialized.NameValueCollection = AssemblyAttribs(a)
            For Each Key As String In Attrs
                Populate(lvw, Key, Attrs(Key))
            Next

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- adding assembly details operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first loaded assembly whose simple name equals the argument, or Nothing when
    ''' none matches. Exit Try leaves the loop and the Try block at once.
    ''' </summary>
    Private Function MatchAssemblyByName(ByVal AssemblyName As String) As System.Reflection.Assembly
        Dim _MatchAssemblyByName As System.Reflection.Assembly = Nothing

        Try
            Dim currentAssemblies() As System.Reflection.Assembly = System.AppDomain.CurrentDomain.GetAssemblies()
            For Each _Assembly As System.Reflection.Assembly In currentAssemblies
                If _Assembly.GetName.Name = AssemblyName Then
                    _MatchAssemblyByName = _Assembly
                    Exit Try
                End If
            Next

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- matching assembly name operation failed.", Nothing, Nothing, Nothing)
        End Try

        Return _MatchAssemblyByName
    End Function

    ''' <summary>
    ''' Selecting the combo entry triggers the details fill for the double-clicked row, and then the
    ''' details tab is brought forward.
    ''' </summary>
    Private Sub AssemblyInfoListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssemblyInfoListView.DoubleClick

        Try
            Dim strAssemblyName As String = Nothing
            If AssemblyInfoListView.SelectedItems.Count > 0 Then
                strAssemblyName = Convert.ToString(AssemblyInfoListView.SelectedItems(0).Tag)

                AssemblyNamesComboBox.SelectedIndex = AssemblyNamesComboBox.FindStringExact(strAssemblyName)
                TabPanelDetails.SelectedTab = TabPageAssemblyDetails
            End If

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- double clicking on list operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    Private Sub AssemblyNamesComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssemblyNamesComboBox.SelectedIndexChanged

        Try
            Dim strAssemblyName As String = Convert.ToString(AssemblyNamesComboBox.SelectedItem)
            PopulateAssemblyDetails(MatchAssemblyByName(strAssemblyName), AssemblyDetailsListView)

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- selecting list item operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' The sort is kept in the list's Tag as a 1-based column number, negative for descending; it
    ''' is 1-based so the first column can carry a sign. Example: clicking column 0 stores 1
    ''' (ascending), clicking it again stores -1 (descending), and a third click stores 1. Clicking
    ''' column 2 then stores 3. Assigning ListViewItemSorter sorts the list straight away.
    ''' </summary>
    Private Sub AssemblyInfoListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AssemblyInfoListView.ColumnClick

        Try
            Dim intClickedColumn As Integer = e.Column + 1
            If AssemblyInfoListView.Tag IsNot Nothing Then
                If Math.Abs(Convert.ToInt32(AssemblyInfoListView.Tag)) = intClickedColumn Then
                    intClickedColumn = -Convert.ToInt32(AssemblyInfoListView.Tag)
                End If
            End If
            AssemblyInfoListView.Tag = intClickedColumn
            AssemblyInfoListView.ListViewItemSorter = New ListViewItemComparer(intClickedColumn)

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- clicking column list operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' When the details tab becomes current, keyboard focus moves to the assembly combo box.
    ''' </summary>
    Private Sub TabPanelDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPanelDetails.SelectedIndexChanged

        Try
            If TabPanelDetails.SelectedTab Is TabPageAssemblyDetails Then
                AssemblyNamesComboBox.Focus()
            End If

        Catch ex As Exception
            Call CommonDataManagement.AddError(InfoLabel & "- selecting index tab operation failed.", Nothing, Nothing, Nothing)
        End Try

    End Sub

    Public Class ListViewItemComparer
        Implements IComparer
        Private _intCol As Integer
        Private _IsAscending As Boolean = True

        Public Sub New()
            Try
                _intCol = 0
                _IsAscending = True

            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' The column argument is 1-based and signed, as stored by the column-click handler. A
        ''' negative value forces descending order whatever ascending says, and Math.Abs(column) - 1
        ''' gives the 0-based sub-item index. Example: -3 gives sub-item 2 in descending order.
        ''' </summary>
        Public Sub New(ByVal column As Integer, Optional ByVal ascending As Boolean = True)
            Try
                If column < 0 Then
                    _IsAscending = False
                Else
                    _IsAscending = ascending
                End If

                _intCol = Math.Abs(column) - 1

            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Descending order negates the String.Compare result. Any failure, such as a row with
        ''' fewer sub-items than the index, makes the two rows compare as equal.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Compare = 0
            Try
                Dim _RetVal As Integer = String.Compare(CType(x, ListViewItem).SubItems(_intCol).Text, _
                                                 CType(y, ListViewItem).SubItems(_intCol).Text)
                If _IsAscending Then
                    Compare = _RetVal
                Else
                    Compare = -_RetVal
                End If
            Catch ex As Exception
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Handles the release page that UpdateButton_Click loads. The body text is split on "." and
    ''' compared part by part with the running version: a larger part sets DisplayReleaseWebpage, a
    ''' smaller part exits, and an equal part moves on to the next. Each Exit Sub still runs
    ''' Finally, which either opens the download page, shows the "Ok" box, or does nothing when no
    ''' release number was read.
    ''' </summary>
    Private Sub LoadingCompleted() Handles _theWebBrowser.DocumentCompleted
        Dim DisplayReleaseWebpage As Boolean = False
        ' Set once a release number is read, so an error page or a failure is not shown as Ok.
        Dim ReleaseChecked As Boolean = False

        Try
            ' Error pages are recognised by their title. Leaving here keeps ReleaseChecked False,
            ' so Finally shows nothing.
            If InStr(_theWebBrowser.DocumentTitle, "404") > 0 Then Exit Sub
            If InStr(_theWebBrowser.DocumentTitle, "403") > 0 Then Exit Sub

            Dim _bodyText As String = _theWebBrowser.Document.Body.InnerText
            If Len(_bodyText) <= 0 Then Exit Sub
            Dim _words As String() = Split(_bodyText, ".")
            ReleaseChecked = True
            If _words.Length > 0 Then
                ' Val reads leading digits and gives 0 for text that starts with none, so a
                ' non-numeric first part counts as older.
                If Val(_words(0)) > My.Application.Info.Version.Major Then
                    DisplayReleaseWebpage = True
                ElseIf Val(_words(0)) < My.Application.Info.Version.Major Then
                    Exit Sub
                End If

                If _words.Length > 1 Then
                    ' A non-numeric minor part exits with ReleaseChecked already True, so the "Ok"
                    ' box is shown.
                    If IsNumeric(_words(1)) Then
                        If CInt(_words(1)) > My.Application.Info.Version.Minor Then
                            DisplayReleaseWebpage = True
                        ElseIf CInt(_words(1)) < My.Application.Info.Version.Minor Then
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If

                    If _words.Length > 2 Then
                        If IsNumeric(_words(2)) Then
                            If CInt(_words(2)) > My.Application.Info.Version.Build Then
                                DisplayReleaseWebpage = True
                            ElseIf CInt(_words(2)) < My.Application.Info.Version.Build Then
                                Exit Sub
                            End If

                            If _words.Length > 3 Then
                                If CInt(_words(3)) > My.Application.Info.Version.Revision Then
                                    DisplayReleaseWebpage = True
                                End If

                            End If
                        End If
                    End If

                End If

            End If

        Catch ex As Exception
            ' Clearing the flag stops an "Ok" box from appearing after the error box.
            ReleaseChecked = False
            MsgBox("Loading release web page operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            If DisplayReleaseWebpage Then
                ' Cultures whose English name contains "French", such as "French (Canada)", get
                ' the French download page; every other culture gets the English one.
                If Application.CurrentCulture.EnglishName.Contains("French") Then
                    System.Diagnostics.Process.Start(ThePreferences.cHttps & ThePreferences.cWebSite & "/FileChecksumUtility/index.html#download")
                Else
                    System.Diagnostics.Process.Start(ThePreferences.cHttps & ThePreferences.cWebSite & "/FileChecksumUtility/index-EN.html#download")
                End If
            ElseIf ReleaseChecked Then
                MsgBox(LabelProductName.Text & Environment.NewLine & LabelVersion.Text & " = Ok" _
                       , MsgBoxStyle.Information, UpdateButton.Text)
            End If
            ' Releases the browser and detaches its DocumentCompleted handler; the next update
            ' check creates a new one.
            _theWebBrowser = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the labels from My.Application.Info, then records the assembly names before
    ''' PopulateAssemblies and PopulateAppInfo run, because both of them read those names.
    ''' </summary>
    Private Sub AboutTool_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            Dim ApplicationTitle As String
            ' An empty Title falls back to the assembly name without its extension.
            If My.Application.Info.Title <> "" Then
                ApplicationTitle = My.Application.Info.Title
            Else
                ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            ' Appends the title to the caption already set on the form.
            Me.Text = String.Format(Me.Text & " {0}", ApplicationTitle)

            Me.LabelProductName.Text = My.Application.Info.ProductName
            Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
            Me.LabelCopyright.Text = My.Application.Info.Copyright
            Me.LabelCompanyName.Text = My.Application.Info.CompanyName
            Me.TextBoxDescription.Text = My.Application.Info.Trademark & ":" & Environment.NewLine & My.Application.Info.Description
            Me.TextBoxDescription.Text &= Environment.NewLine & Environment.NewLine _
                & "Artists Credits:" & Environment.NewLine _
                & " * Icojam, Public Domain icons - www.icojam.com" & Environment.NewLine _
                & " * GraphicLoads, Freeware - graphicloads.com" & Environment.NewLine _
                & " * Assembly information - Jeff Atwood, www.codinghorror.com"

            If _EntryAssembly Is Nothing Then _EntryAssembly = System.Reflection.Assembly.GetEntryAssembly()
            If _EntryAssembly Is Nothing Then _EntryAssembly = System.Reflection.Assembly.GetExecutingAssembly()
            _ExecutingAssemblyName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ' GetCallingAssembly returns the assembly of the method that invoked this handler.
            _CallingAssemblyName = System.Reflection.Assembly.GetCallingAssembly.GetName.Name
            Try
                ' GetEntryAssembly can return Nothing, and then GetName throws. The name stays
                ' Nothing, so no entry row or entry marker appears.
                _EntryAssemblyName = System.Reflection.Assembly.GetEntryAssembly.GetName.Name
            Catch ex As Exception
                'This may throw a COMException
            End Try
            PopulateAssemblies()

            PopulateAppInfo()

        Catch ex As Exception
            MsgBox("Loading about dialog operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Starts the release check. The result arrives later through LoadingCompleted, and creating a
    ''' new WebBrowser on each click replaces any earlier one in the field.
    ''' </summary>
    Private Sub UpdateButton_Click(sender As Object, e As EventArgs) Handles UpdateButton.Click
        Try
            _theWebBrowser = New WebBrowser
            If _theWebBrowser IsNot Nothing Then
                _theWebBrowser.Navigate(ThePreferences.cHttps & ThePreferences.cWebSite & "/FileChecksumUtility/release.html")
            End If

        Catch ex As System.Exception
            MsgBox("Checking new release operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Try
            Me.Close()
        Catch ex As System.Exception
            MsgBox("Closing about dialog operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product site, but only when the company label has text.
    ''' </summary>
    Private Sub LabelCompanyName_Click(sender As Object, e As EventArgs) Handles LabelCompanyName.Click
        Try
            If Len(Me.LabelCompanyName.Text) > 0 Then
                Process.Start(ThePreferences.cHttps & ThePreferences.cWebSite & "/index-EN.html")
            End If

        Catch ex As Exception
            MsgBox("Launching web access operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the icon artist's site when the logo is clicked.
    ''' </summary>
    Private Sub LogoPictureBox_Click(sender As Object, e As EventArgs) Handles LogoPictureBox.Click
        Try
            Process.Start(ThePreferences.cHttps & "www.icojam.com")
        Catch ex As Exception
            MsgBox("launching web program operation failed." & Environment.NewLine _
                   & Environment.NewLine & "Source: " & ex.Source _
                   & Environment.NewLine & "Message: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' On Ctrl+C, copies the first selected row to the clipboard, with its cells joined by single
    ''' spaces. With Control held, C arrives as character code 3. ModifierKeys must equal Control
    ''' alone, so Ctrl+Shift+C is ignored. AllText starts as Nothing, which concatenates as an empty
    ''' string, and Trim removes the trailing space. Errors are swallowed.
    ''' </summary>
    Private Sub AppInfoListView_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles AppInfoListView.KeyPress

        Dim AllText As String = Nothing

        Try
            If AppInfoListView.SelectedItems.Count > 0 Then
                ' Does CTRL-C have the focus ?
                If ModifierKeys = Keys.Control Then
                    If Asc(e.KeyChar) = 3 Then
                        Clipboard.Clear()
                        ' Yes, it does.  Take whatever selected text there is and put it in the Clipboard
                        For i As Integer = 0 To AppInfoListView.SelectedItems(0).SubItems.Count - 1
                            AllText = AllText & AppInfoListView.SelectedItems(0).SubItems(i).Text & " "
                        Next
                        Clipboard.SetText(Trim(AllText))
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same Ctrl+C copy as the application list, applied to the assembly summary row, including
    ''' any name markers in its text.
    ''' </summary>
    Private Sub AssemblyInfoListView_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles AssemblyInfoListView.KeyPress

        Dim AllText As String = Nothing

        Try
            If AssemblyInfoListView.SelectedItems.Count > 0 Then
                ' Does CTRL-C have the focus ?
                If ModifierKeys = Keys.Control Then
                    If Asc(e.KeyChar) = 3 Then
                        Clipboard.Clear()
                        ' Yes, it does.  Take whatever selected text there is and put it in the Clipboard
                        For i As Integer = 0 To AssemblyInfoListView.SelectedItems(0).SubItems.Count - 1
                            AllText = AllText & AssemblyInfoListView.SelectedItems(0).SubItems(i).Text & " "
                        Next
                        Clipboard.SetText(Trim(AllText))
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The same Ctrl+C copy, applied to the selected detail row, which gives "Key Value".
    ''' </summary>
    Private Sub AssemblyDetailsListView_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles AssemblyDetailsListView.KeyPress

        Dim AllText As String = Nothing

        Try

            If AssemblyDetailsListView.SelectedItems.Count > 0 Then
                ' Does CTRL-C have the focus ?
                If ModifierKeys = Keys.Control Then
                    If Asc(e.KeyChar) = 3 Then
                        Clipboard.Clear()
                        ' Yes, it does.  Take whatever selected text there is and put it in the Clipboard
                        For i As Integer = 0 To AssemblyDetailsListView.SelectedItems(0).SubItems.Count - 1
                            AllText = AllText & AssemblyDetailsListView.SelectedItems(0).SubItems(i).Text & " "
                        Next
                        Clipboard.SetText(Trim(AllText))
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
