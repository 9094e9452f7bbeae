' Keeps key/value settings in an in-memory DataSet, with one DataTable per section, and reads and
' writes them as INI-style text. Any error is passed to AddError, which shows it in a message box
' or adds it as a timestamped row to a ListView. OpenData parses a file into tables through
' NewTable. GetValue and SetValue read and update rows by key within a table chosen by index, and
' SaveData writes the tables back. OpenData and SaveData both call AcceptChanges, so SaveData
' rewrites the file only when rows changed after the last load or save. Filename and the index of
' the table last used are kept on the instance between calls.
Imports System.IO
Imports System.Windows.Forms
Imports System.Data

Public Module CommonDataManagement

    ''' <summary>Displaying final error information to user.</summary>
    ''' <param name="destList">ListView in which shows error message</param>
    Sub AddError(ByVal errMessage As String, Optional ByVal Err As Exception = Nothing,
                 Optional ByVal otherInfo As String = Nothing, Optional destList As ListView = Nothing)

        ' Failures during reporting itself, such as having no open form or a list without a
        ' parent, land in the Catch below, which falls back to a basic message box.
        Try
            ' An empty or Nothing message counts as nothing to report, since Len of Nothing is 0.
            If Len(errMessage) <= 0 Then Exit Sub
            ' Restores the normal cursor on the first open form, so a wait cursor set for a long
            ' operation does not stay after an error.
            Application.OpenForms(0).Cursor = Cursors.Default
            If Err Is Nothing Then
                'Write user message on MsgBox
                If destList Is Nothing Then
                    ' When extra info is given it goes on its own line under the message. The
                    ' exclamation icon is used here, while the exception branch uses the critical
                    ' icon.
                    MsgBox(errMessage & If(Len(otherInfo) > 0, Environment.NewLine & otherInfo, Nothing),
                           vbExclamation, My.Application.Info.Title)
                Else
                    ' Makes the list's container visible so the new entry can be seen.
                    destList.Parent.Visible = True
                    ' The first column holds the time formatted as hh:mm:ss, which is a 12-hour
                    ' clock without an AM/PM marker.
                    Dim thisItem = destList.Items.Add(Format(Now, "hh:mm:ss"))
                    If thisItem IsNot Nothing Then
                        ' Sub-items are added only for columns that exist: column 2 gets the
                        ' message and column 3 the extra info, so a one-column list shows only the
                        ' time.
                        If destList.Columns.Count > 1 Then thisItem.SubItems.Add(errMessage)
                        If Len(otherInfo) > 0 And destList.Columns.Count > 2 Then thisItem.SubItems.Add(otherInfo)
                        thisItem.EnsureVisible()
                    End If
                End If
            Else
                'Write exception error (both system and user messages) on MsgBox
                If destList Is Nothing Then
                    ' The box shows the message, then the optional extra line, then a blank line,
                    ' then the exception's Source and Message.
                    MsgBox(errMessage & Environment.NewLine & If(Len(otherInfo) > 0, otherInfo & Environment.NewLine, Nothing) &
                           Environment.NewLine & "Source: " & Err.Source & Environment.NewLine & "Message: " & Err.Message,
                           vbCritical, My.Application.Info.Title)
                Else
                    destList.Parent.Visible = True
                    Dim thisItem = destList.Items.Add(Format(Now, "hh:mm:ss"))
                    If thisItem IsNot Nothing Then
                        ' In list mode the extra info is appended to the message after a space
                        ' instead of taking its own column. This is because columns 3 and 4 hold
                        ' the exception's Message and Source.
                        If destList.Columns.Count > 1 Then thisItem.SubItems.Add(errMessage & If(Len(otherInfo) > 0, " " & otherInfo, ""))
                        If destList.Columns.Count > 2 Then thisItem.SubItems.Add(Err.Message)
                        If destList.Columns.Count > 3 Then thisItem.SubItems.Add(Err.Source)
                        thisItem.EnsureVisible()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Last-resort report showing the exception raised while the original error was being
            ' displayed.
            MsgBox("Displaying error message operation failed." & Environment.NewLine & Environment.NewLine &
                   "Source: " & ex.Source & Environment.NewLine & "Message: " & ex.Message,
                   vbCritical, My.Application.Info.Title)
        End Try

    End Sub

    ''' <summary>Subroutine for management of some common procedures like INI, PREF and CONFIG files
    ''' </summary>
    Public Class CommonMgnt

        Public Const cERR As String = "ERROR"
        ''' <summary>
        ''' Backing store for Filename. OpenData and SaveData use it when they are called without a
        ''' file name.
        ''' </summary>
        Private Property mainStrFileName As String = Nothing
        ''' <summary>Full name of container file</summary>
        Public Property Filename As String
            Set(value As String)
                mainStrFileName = value
            End Set
            Get
                Return mainStrFileName
            End Get
        End Property
        ''' <summary>
        ''' Holds one DataTable per section, each with the Key, Value1 and Value2 text columns that
        ''' NewTable creates. Every other method of the class works on this DataSet.
        ''' </summary>
        Public Property mainDS As DataSet = Nothing
        ''' <summary>
        ''' Index of the table last touched. SetValue sets it when it writes, and GetValue sets it
        ''' when the key is not found. It is exposed read-only as lastIdTable.
        ''' </summary>
        Private Property mainLastIdTable As Integer = 0
        Public ReadOnly Property lastIdTable As Integer
            Get
                Return mainLastIdTable
            End Get
        End Property

        ''' <summary>
        ''' Column names used by every table. The RowFilter strings below spell the key column as
        ''' Key literally, so renaming keyCol also means changing those filters.
        ''' </summary>
        Public Const keyCol As String = "Key" : Public Const valueCol1 As String = "Value1" : Public Const valueCol2 As String = "Value2"

#Region " PUBLIC METHODS / FUNCTIONS "

        Public Sub New()
            Try
                mainDS = New DataSet
                If mainDS Is Nothing Then AddError(My.Resources.MsgErr4)
            Catch ex As Exception
                AddError("Creating class object INI operation failed.", ex)
            End Try
        End Sub

        ''' <summary>
        ''' Adds an empty table with the given name to mainDS and returns True. On failure, for
        ''' example when the name is already used in the DataSet, the error is reported and False is
        ''' returned.
        ''' </summary>
        Private Function NewTable(ByVal nameTable As String) As Boolean
            NewTable = False
            Try
                Dim createTable = New DataTable
                If createTable Is Nothing Then AddError(My.Resources.MsgErr5) : Exit Function
                createTable.TableName = nameTable
                createTable.Columns.Add(CommonMgnt.keyCol) : createTable.Columns.Add(CommonMgnt.valueCol1) : createTable.Columns.Add(CommonMgnt.valueCol2)
                mainDS.Tables.Add(createTable)
                NewTable = True
            Catch ex As Exception
                AddError("Adding new table operation failed: " & nameTable, ex)
            End Try
        End Function

        ''' <summary>
        ''' Table names hold a name and contexts in the form name=context1/context2. A table matches
        ''' when the part before '=' equals theName and theContext equals one of the '/'-separated
        ''' entries. Example: a table named Grid=Main/Detail returns its index for (Grid, Detail)
        ''' but not for (Grid, Mai). The result is -1 when nothing matches or the DataSet is missing
        ''' or empty.
        ''' </summary>
        Public Function GetIdTable(ByVal theName As String, ByVal theContext As String) As Integer
            GetIdTable = -1
            Try
                If mainDS Is Nothing Then Exit Function
                If Not mainDS.Tables.Count > 0 Then Exit Function
                For Each workTable As DataTable In mainDS.Tables
                    If Split(workTable.TableName, "=")(0) = theName Then
                        If Split(Split(workTable.TableName, "=")(1), "/").Contains(theContext) Then GetIdTable = mainDS.Tables.IndexOf(workTable.TableName) : Exit Function
                    End If
                Next workTable
            Catch ex As Exception
                AddError("Getting table id from name and context operation failed: " & theName & "/" & theContext, ex)
            End Try
        End Function

        ''' <summary>Get value of user preferences item</summary>
        ''' <param name="Key">Search Key</param>
        ''' <param name="Value">Default search Value if Key not exists (optional)</param>
        ''' <param name="idTable">id table (integer)</param>
        Public Function GetValue(ByVal Key As String, Optional ByVal Value As String = Nothing,
                                 Optional ByVal idTable As Integer = 0) As String
            ' The caller's default is the result unless a matching row is found, so an
            ' out-of-range idTable and a missing key both return Value unchanged.
            GetValue = Value
            Try
                If mainDS.Tables.Count - 1 < idTable Then Exit Function
                Dim tFind = New DataView
                If tFind IsNot Nothing Then
                    tFind.Table = mainDS.Tables(idTable)
                    ' Single quotes in the key are doubled so the filter stays a valid string
                    ' literal: the key it's becomes Key = 'it''s'.
                    tFind.RowFilter = "Key = '" & Replace(Key, "'", "''") & "'"
                    ' Only the first matching row is used, and its Value1 is returned as text.
                    If tFind.Count > 0 Then GetValue = tFind(0)(valueCol1).ToString : Exit Function
                    mainLastIdTable = idTable
                Else : AddError(My.Resources.MsgErr3)
                End If
            Catch ex As Exception
                AddError("Getting preference value operation failed: " & Key, ex)
            End Try
        End Function

        ''' <summary>
        ''' Stores Value in Value1 of the row with the given key, adding the row when none exists,
        ''' and returns True. When idTable is past the last table, one new table is appended before
        ''' the lookup.
        ''' </summary>
        Public Function SetValue(ByVal Key As String, ByVal Value As String,
                                 Optional ByVal idTable As Integer = 0) As Boolean
            SetValue = False
            Try
                Dim tFind = New DataView
                If tFind IsNot Nothing Then
                    If mainDS.Tables.Count - 1 < idTable Then
                        If Not NewTable(ToString()(idTable)) Then AddError(My.Resources.MsgErr5) : Exit Function
                    End If
                    tFind.Table = mainDS.Tables(idTable) : mainLastIdTable = idTable : tFind.RowFilter = "Key = '" & Replace(Key, "'", "''") & "'"
                    ' Editing through the DataView changes the underlying row and marks it
                    ' modified, so SaveData's GetChanges picks it up.
                    If tFind.Count > 0 Then
                        tFind(0)(valueCol1) = Value
                    Else
                        ' A new row is added in the Added state, which also counts as a change for
                        ' SaveData.
                        Dim theNewRow = mainDS.Tables(idTable).NewRow()
                        If theNewRow IsNot Nothing Then
                            theNewRow(CommonMgnt.keyCol) = Key : theNewRow(CommonMgnt.valueCol1) = Value
                            mainDS.Tables(idTable).Rows.Add(theNewRow) : mainLastIdTable = idTable
                        End If
                    End If
                    SetValue = True
                Else : AddError(My.Resources.MsgErr3)
                End If
            Catch ex As Exception
                AddError("Setting preference value operation failed: " & Key & "/" & Value, ex)
            End Try
        End Function

        ''' <summary>Read all user preferences data or other information in DataSet structure</summary>
        ''' <param name="theFile">Filename to read</param>
        Public Function OpenData(Optional ByVal theFile As String = Nothing) As Boolean
            ' The result stays False unless the whole file is read. A missing file or a missing
            ' DataSet returns False without any message.
            OpenData = False : Dim srPref As StreamReader = Nothing
            Try
                ' A file name given here replaces the stored Filename, so a later SaveData call
                ' without an argument writes back to the same file.
                If Len(theFile) > 0 Then Filename = theFile
                If Not File.Exists(Filename) Then Exit Function
                If mainDS Is Nothing Then Exit Function
                srPref = New StreamReader(Filename)
                If srPref Is Nothing Then AddError(My.Resources.MsgErr6 & Filename) : Exit Function
                Dim indTable As Integer = -1
                While srPref.Peek >= 0
                    Dim workLine As String = srPref.ReadLine()
                    ' After trimming, blank lines and lines starting with # or ; are treated as
                    ' comments and skipped.
                    If (workLine.Trim.StartsWith("#", StringComparison.InvariantCultureIgnoreCase) _
                            Or workLine.Trim.StartsWith(";", StringComparison.InvariantCultureIgnoreCase) Or Len(workLine.Trim) <= 0) Then Continue While
                    ' Each [section] line starts a new table named after the text inside the
                    ' brackets.
                    If workLine.Trim.StartsWith("[", StringComparison.InvariantCultureIgnoreCase) Then
                        indTable += 1
                        ' If the table cannot be created, the index is stepped back, so the
                        ' following keys go into the previous section.
                        If Not NewTable(workLine.Replace("[", "").Replace("]", "").Trim) Then indTable -= 1 : AddError(My.Resources.MsgErr5)
                    Else
                        ' Key lines that come before any section header get a default table
                        ' created first.
                        If indTable < 0 Then
                            indTable += 1
                            If Not NewTable(ToString()(indTable)) Then indTable -= 1 : AddError(My.Resources.MsgErr5) : Continue While
                        End If
                        Dim addRow = mainDS.Tables(indTable).NewRow()
                        If addRow IsNot Nothing Then
                            ' The line is split on '=' and only the first two parts are kept,
                            ' trimmed: Size = 10 = x gives key Size and value 10. A line without
                            ' '=' throws here, which ends the read with an error and a False
                            ' result, keeping the rows already added.
                            addRow(CommonMgnt.keyCol) = Split(workLine, "=")(0).Trim : addRow(CommonMgnt.valueCol1) = Split(workLine, "=")(1).Trim
                            mainDS.Tables(indTable).Rows.Add(addRow)
                        End If
                    End If
                End While
                ' AcceptChanges marks the loaded rows as unchanged, so SaveData treats a freshly
                ' opened file as having nothing to save.
                mainDS.AcceptChanges() : OpenData = True
            Catch ex As Exception
                AddError("Reading preferences file operation failed: " & Filename, ex)
            Finally
                ' Runs on every exit, including early exits and errors, so the file handle is
                ' released.
                If srPref IsNot Nothing Then srPref.Close()
                srPref = Nothing
            End Try
        End Function

        ''' <summary>Save current generic data file</summary>
        ''' <param name="theFile">Filename to save</param>
        Public Function SaveData(Optional ByVal theFile As String = Nothing) As Boolean
            ' Starts as True, so having no changes counts as success. Only an exception turns it
            ' False.
            SaveData = True : Dim swPref As StreamWriter = Nothing
            Try
                If Len(theFile) > 0 Then Filename = theFile
                ' GetChanges returns Nothing when no row was added, changed or deleted since the
                ' last AcceptChanges, and in that case the file is left untouched.
                If Not IsNothing(mainDS.GetChanges()) Then
                    ' The file is deleted and written anew, so anything that is not in the DataSet
                    ' is lost, including comment lines.
                    If File.Exists(Filename) Then File.Delete(Filename)
                    swPref = New StreamWriter(Filename)
                    If swPref IsNot Nothing Then
                        Dim tFind = New DataView
                        For iTable = 0 To mainDS.Tables.Count - 1
                            If Len(mainDS.Tables(iTable).TableName) <= 0 Then mainDS.Tables(iTable).TableName = ToString()(iTable)
                            swPref.WriteLine("[" & mainDS.Tables(iTable).TableName & "]")
                            ' Rows are written sorted by key, one key=Value1 line each, under the
                            ' section header. Value2 is not written.
                            tFind.Table = mainDS.Tables(iTable) : tFind.RowFilter = "" : tFind.Sort = "KEY ASC"
                            For iField = 0 To tFind.Count - 1
                                swPref.WriteLine(tFind(iField)(CommonMgnt.keyCol).ToString() & "=" & tFind(iField)(CommonMgnt.valueCol1).ToString)
                            Next iField
                        Next iTable
                    Else : AddError(My.Resources.MsgErr7 & Filename)
                    End If
                    ' Clearing the change state after writing stops the next SaveData from
                    ' rewriting the file unless rows change again.
                    mainDS.AcceptChanges()
                End If
            Catch ex As Exception
                SaveData = False : AddError("Saving data table content operation failed: " & Filename, ex)
            Finally
                ' Closing the writer flushes the buffered lines to disk.
                If swPref IsNot Nothing Then swPref.Close()
            End Try
        End Function
#End Region

    End Class

End Module
