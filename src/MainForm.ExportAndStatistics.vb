' Exports the current checksum result to HTML, plain text, XML or the clipboard, and rebuilds the
' file-extension totals and pie chart; it also has helpers for a shell icon, a registry file-type
' description and a file picker. Each export uses the selected tabs to pick its source: on the
' file tab it uses the hash text boxes, and on the directory tab it uses one list view chosen by
' the directory sub-tab. The HTML and text exports follow the same order: CheckBeforeExport, then
' SelectNewFileName, then writing the file, then a Finally that closes the file and may open it.
' UpdateFileExtStats reads ListExtensionCounter rows and writes the single totals row of
' ListExtensionTotal and series 0 of ChartDataFile.
Imports System.IO
Imports System.Threading
Imports File_Checksum_Utility.CommonDataManagement
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Export file data"

    ''' <summary>
    ''' Writes a two-column HTML table: a fixed label/value row per hash on the file tab, or one row
    ''' per column of every item in the chosen list view on the directory tab.
    ''' </summary>
    Private Sub ToolButtonExportHTML_Click(sender As Object, e As EventArgs) Handles ToolButtonExportHTML.Click
        Dim StreamOutput As StreamWriter = Nothing
        Dim ResultOutputFile As String = Nothing
        Dim CurrentDirectoryPrevious As String
        Dim currentListView As ListView

        Dim currentListViewName As String

        Try

            If Not CheckBeforeExport() Then Exit Sub
            ResultOutputFile = SelectNewFileName("Html (*.Html)|*.Html", "Html", Nothing, Nothing, ToolButtonExportCSV.Text)
            ' An empty path means the dialog was cancelled. Exit Sub still runs the Finally, where
            ' File.Exists on this Nothing path is False, so nothing is launched.
            If Len(ResultOutputFile) <= 0 Then Exit Sub

            Application.OpenForms(0).Cursor = Cursors.WaitCursor
            ' Append is False, so an existing file is overwritten. StreamWriter's default UTF-8
            ' encoding agrees with the charset declared in the meta tag below.
            StreamOutput = New StreamWriter(ResultOutputFile, False)

            If StreamOutput Is Nothing Then
                AddError(GetMessage("MsgErr13"), Nothing, ResultOutputFile, Nothing)
                Exit Sub
            End If

            StreamOutput.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.1 Strict//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">")
            StreamOutput.WriteLine("<html>" & Environment.NewLine & vbTab & "<head>")
            StreamOutput.WriteLine(vbTab & vbTab & "<title>" & Application.ProductName & "</title>")
            StreamOutput.WriteLine(vbTab & vbTab & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" />")
            StreamOutput.WriteLine(vbTab & "</head>" & Environment.NewLine & vbTab & "<body>")
            StreamOutput.WriteLine(vbTab & vbTab & "<table style=""font-size: small; border-style: hidden; border-width: thin; width: 100%; border-spacing: 2px; empty-cells: show"">")

            Select Case TabDataType.SelectedTab.Name
                Case TabPageFile.Name

                    ' The directory cell shows only the folder part of the path in TextFile; the
                    ' next row shows the file name part.
                    If CheckIncludeDirectory.Checked Then

                        StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                        StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">Directory</td>")
                        StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & Path.GetDirectoryName(TextFile.Text) & "</td>")
                        StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    End If

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">File name</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & Path.GetFileName(TextFile.Text) & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    ' Row headings take the text of the form's labels, so they read the same as
                    ' the UI.
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">" & LabelMD5.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & TextMD5.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">" & LabelSHA1.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & TextSHA1.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">" & LabelSHA256.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & TextSHA256.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">" & LabelSHA512.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & TextSHA512.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                    StreamOutput.WriteLine(vbTab & vbTab & "<tr>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: center;"">" & LabelRIPEMD160.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & TextRIPEMD160.Text & "</td>")
                    StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                Case TabPageDirectory.Name

                    ' Resetting the previous header before the loop makes the first grouped item
                    ' always get a directory heading.
                    CurrentDirectoryPrevious = Nothing
                    currentListView = Nothing
                    currentListViewName = TabDirectory.SelectedTab.Name

                    ' Maps the directory sub-tab to its list view. An unrecognised sub-tab exits
                    ' here, after the page header has already been written.
                    Select Case currentListViewName
                        Case TabPageDirectoryResult.Name
                            currentListView = ListDirectoryFile
                        Case TabPageDirectoryCompare.Name
                            currentListView = ListDirectoryFile2
                        Case TabPageDirectorySize.Name
                            currentListView = ListDirectoryInfo
                        Case TabPageDirectoryStatistic.Name
                            currentListView = ListExtensionCounter
                        Case Else
                            Exit Sub
                    End Select

                    For Each listItem As ListViewItem In currentListView.Items

                        ' Items whose first column is empty are skipped entirely.
                        If Len(listItem.Text) > 0 Then

                            ' And and AndAlso share precedence and group left to right, so
                            ' Group.Header is read only when the first three tests hold. That
                            ' means statistics and size items never reach it. A heading is written
                            ' only when the group changes, so consecutive items of one group share
                            ' one heading.
                            If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name AndAlso CurrentDirectoryPrevious <> listItem.Group.Header Then

                                CurrentDirectoryPrevious = listItem.Group.Header
                                StreamOutput.WriteLine(vbTab & vbTab & "<tr style=""background-color: #666666; color: #FFFFFF;"">")
                                StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: right; font-weight: bold"">Directory</td>")
                                StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""font-weight: bold"">" & listItem.Group.Header & "</td>")
                                StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                            End If

                            ' Each column becomes its own row holding the column header and that
                            ' item's cell, so a list view with 4 columns gives 4 rows per item.
                            For Each currentColumnHeader As ColumnHeader In currentListView.Columns
                                StreamOutput.WriteLine(vbTab & vbTab & "<tr style=""border-color: #000000"">")
                                StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td style=""text-align: right;"">" & currentColumnHeader.Text & "</td>")
                                ' SubItems can be shorter than Columns. For example, with 3
                                ' subitems the column at index 3 fails 2 >= 3 and gets a
                                ' non-breaking space, so every row keeps two cells.
                                If listItem.SubItems.Count - 1 >= currentColumnHeader.Index Then
                                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>" & listItem.SubItems(currentColumnHeader.Index).Text & "</td>")
                                Else
                                    StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td>&nbsp;</td>")
                                End If
                                StreamOutput.WriteLine(vbTab & vbTab & "</tr>")
                            Next

                            ' A thin grey row after each item separates one item's block of rows
                            ' from the next.
                            StreamOutput.WriteLine(vbTab & vbTab & "<tr style=""background-color: #CCCCCC; height: 1px"">")
                            StreamOutput.WriteLine(vbTab & vbTab & vbTab & "<td colspan=" & ListDirectoryFile.Columns.Count & "></td>")
                            StreamOutput.WriteLine(vbTab & vbTab & "</tr>")

                        End If

                    Next

                Case Else
            End Select

            StreamOutput.WriteLine(vbTab & vbTab & "</table>")
            StreamOutput.WriteLine(vbTab & "</body>" & Environment.NewLine & "</html>")

        Catch ex As Exception
            AddError("Exporting hash values to HTML operation failed.", ex, ResultOutputFile, Nothing)
        Finally
            ' Closing in Finally flushes whatever was written, even when an exception stopped the
            ' export part-way.
            If StreamOutput IsNot Nothing Then StreamOutput.Close()
            StreamOutput = Nothing
            ' And does not short-circuit, so File.Exists runs either way. The export is opened
            ' with its associated program only when the file exists and CheckOpenExport is ticked.
            ' The UI thread then sleeps 300 ms before the cursor is restored.
            If File.Exists(ResultOutputFile) And CheckOpenExport.Checked Then
                Process.Start(ResultOutputFile)
                Thread.Sleep(300)
            End If
            ' Reached on every path, including the early exits, so the wait cursor set above is
            ' always cleared.
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Produces the same content as the HTML export as plain text. The file tab writes GetTxtValue,
    ''' the same text the clipboard export uses, and the directory tab writes one "Column: value"
    ''' line per column.
    ''' </summary>
    Private Sub ToolButtonExportTXT_Click(sender As Object, e As EventArgs) Handles ToolButtonExportTXT.Click
        Dim StreamOutput As StreamWriter = Nothing
        Dim ResultOutputFile As String = Nothing
        Dim CurrentDirectoryPrevious As String
        Dim currentListView As ListView

        Dim currentListViewName As String

        Try
            If Not CheckBeforeExport() Then Exit Sub
            ResultOutputFile = SelectNewFileName("Text (*.txt)|*.txt", "txt", Nothing, Nothing, ToolButtonExportCSV.Text)
            If Len(ResultOutputFile) <= 0 Then Exit Sub

            Application.OpenForms(0).Cursor = Cursors.WaitCursor
            StreamOutput = New StreamWriter(ResultOutputFile, False)

            If StreamOutput Is Nothing Then
                AddError(GetMessage("MsgErr14"), Nothing, ResultOutputFile, Nothing)
                Exit Sub
            End If

            Select Case TabDataType.SelectedTab.Name
                Case TabPageFile.Name
                    StreamOutput.WriteLine(GetTxtValue)
                Case TabPageDirectory.Name

                    CurrentDirectoryPrevious = Nothing
                    currentListView = Nothing
                    currentListViewName = TabDirectory.SelectedTab.Name

                    Select Case currentListViewName
                        Case TabPageDirectoryResult.Name
                            currentListView = ListDirectoryFile
                        Case TabPageDirectoryCompare.Name
                            currentListView = ListDirectoryFile2
                        Case TabPageDirectorySize.Name
                            currentListView = ListDirectoryInfo
                        Case TabPageDirectoryStatistic.Name
                            currentListView = ListExtensionCounter
                        Case Else
                            Exit Sub
                    End Select

                    For Each listItem As ListViewItem In currentListView.Items

                        If Len(listItem.Text) > 0 Then

                            If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name AndAlso CurrentDirectoryPrevious <> listItem.Group.Header Then
                                CurrentDirectoryPrevious = listItem.Group.Header
                                ' NewLine on both sides puts a blank line before and after each
                                ' directory heading.
                                StreamOutput.WriteLine(ControlChars.NewLine & "Directory: " & listItem.Group.Header & ControlChars.NewLine)
                            End If

                            For Each currentColumnHeader As ColumnHeader In currentListView.Columns
                                If listItem.SubItems.Count - 1 >= currentColumnHeader.Index Then
                                    StreamOutput.WriteLine(currentColumnHeader.Text & ": " & listItem.SubItems(currentColumnHeader.Index).Text)
                                Else
                                    ' A missing subitem still writes its column name with an empty
                                    ' value, so every item has the same number of lines.
                                    StreamOutput.WriteLine(currentColumnHeader.Text & ": ")
                                End If
                            Next

                            ' Writing a Nothing string emits only a line terminator, giving a
                            ' blank line between items.
                            StreamOutput.WriteLine(CStr(Nothing))

                        End If
                    Next
                Case Else
            End Select

        Catch ex As Exception
            AddError("Exporting hash values to TEXT operation failed.", ex, ResultOutputFile, Nothing)
        Finally
            If StreamOutput IsNot Nothing Then StreamOutput.Close()
            StreamOutput = Nothing
            If File.Exists(ResultOutputFile) And CheckOpenExport.Checked Then
                Process.Start(ResultOutputFile)
                Thread.Sleep(300)
            End If
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' All XML work, including any checks, happens in ExportToXML. This handler only reports its
    ''' exceptions.
    ''' </summary>
    Private Sub ToolButtonExportXML_Click(sender As Object, e As EventArgs) Handles ToolButtonExportXML.Click
        Try
            ExportToXML()
        Catch ex As Exception
            AddError("Exporting hash values to XML operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ToolButtonExportClipboard_Click(sender As Object, e As EventArgs) Handles ToolButtonExportClipboard.Click
        Try
            If Not CheckBeforeExport() Then Exit Sub
            ' Clipboard.SetText throws on a null or empty string, so an empty GetTxtValue ends up
            ' in the Catch below.
            Clipboard.SetText(GetTxtValue)
        Catch ex As Exception
            AddError("Copy to clipboard operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

#End Region

#Region "File extension statistics"

    ''' <summary>
    ''' Reads each ListExtensionCounter row: Text is the extension, SubItems(1).Text is the file
    ''' count and SubItems(2).Tag is the byte size. From these it sums totals into
    ''' ListExtensionTotal and adds one chart point and one custom legend entry per extension.
    ''' RadioStatisticType selects share by count; otherwise the share is by size.
    ''' </summary>
    Private Function UpdateFileExtStats() As Boolean
        Dim result As Boolean = Nothing

        Dim tableFileExt As Dictionary(Of String, String) = Nothing
        Dim tableFileExtFileSize As Dictionary(Of String, Long) = Nothing
        Dim currentLegend As Legend = ChartDataFile.Legends(0)
        Dim currentPoint As DataPoint
        Dim currentFileChartValue As Double
        Dim currentLegendItem As LegendItem
        Dim fileTypeCount As Integer = 0
        Dim fileTypeTotalSize As Long = 0

        Try

            StatusLabel.Text = TabPageDirectoryStatistic.Text & "..."
            ' DoEvents lets the status label repaint before the work starts on the UI thread.
            Application.DoEvents()
            ' With no extension rows, the chart, legend and totals are left as they were.
            If ListExtensionCounter.Items.Count <= 0 Then Exit Function

            Application.OpenForms(0).Cursor = Cursors.WaitCursor

            ChartDataFile.Series(0).Points.Clear()
            currentLegend.CustomItems.Clear()

            ' Zeroes the text and tag of every cell in the totals row before re-summing. This
            ' needs ListExtensionTotal to hold at least one item.
            For i As Integer = 0 To ListExtensionTotal.Items(0).SubItems.Count - 1
                ListExtensionTotal.Items(0).SubItems(i).Text = "0"
                ListExtensionTotal.Items(0).SubItems(i).Tag = "0"
            Next

            ' The first totals cell shows the number of extension rows, for example "# 5".
            ListExtensionTotal.Items(0).Text = "# " & ListExtensionCounter.Items.Count.ToString

            tableFileExt = New Dictionary(Of String, String)
            tableFileExtFileSize = New Dictionary(Of String, Long)

            If tableFileExt Is Nothing Or tableFileExtFileSize Is Nothing Then
                AddError("Allocating statistics list operation failed.", Nothing, Nothing, Nothing)
                Exit Function
            End If

            For Each currentFileExtItem As ListViewItem In ListExtensionCounter.Items
                With currentFileExtItem
                    ' The key is the extension with every dot removed, so ".txt" becomes "txt".
                    ' Two rows that map to the same key make Add throw, and the Catch reports it.
                    Dim tmpKey As String = .Text.Replace(".", "")
                    ' The displayed size is re-rendered from the raw byte count kept in Tag, so
                    ' repeated runs do not reformat already formatted text.
                    .SubItems(2).Text = FormatFileSize(CType(.SubItems(2).Tag, Long), False, True)
                    tableFileExt.Add(tmpKey, .SubItems(1).Text)
                    tableFileExtFileSize.Add(tmpKey, CType(.SubItems(2).Tag, Long))
                    ' CType converts the count text, so non-numeric text throws. Running totals go
                    ' into the Tags on each pass; the texts are set once after the loop.
                    fileTypeCount += CType(tableFileExt(tmpKey), Integer)
                    ListExtensionTotal.Items(0).SubItems(1).Tag = fileTypeCount.ToString
                    fileTypeTotalSize += tableFileExtFileSize(tmpKey)
                    ListExtensionTotal.Items(0).SubItems(2).Tag = fileTypeTotalSize.ToString
                End With
            Next

            ListExtensionTotal.Items(0).SubItems(1).Text = ListExtensionTotal.Items(0).SubItems(1).Tag.ToString
            ListExtensionTotal.Items(0).SubItems(2).Text = FormatFileSize(CType(ListExtensionTotal.Items(0).SubItems(2).Tag, Long), False, True)

            currentPoint = Nothing
            currentFileChartValue = 0
            currentLegendItem = Nothing

            If RadioStatisticType.Checked Then

                If tableFileExt.Count > 0 Then

                    For Each eachFileType As String In tableFileExt.Keys
                        ' Share of files, rounded to one decimal. For example, 3 of 8 files gives
                        ' 3 / 8 * 100 = 37.5.
                        currentFileChartValue = Math.Round(Val(tableFileExt(eachFileType)) / fileTypeCount * 100, 1)
                        currentPoint = ChartDataFile.Series(0).Points.Add(currentFileChartValue)
                        ' ApplyPaletteColors gives the new point its palette colour now, so
                        ' currentPoint.Color holds a real colour when it is copied to the legend
                        ' entry.
                        ChartDataFile.ApplyPaletteColors()
                        currentLegendItem = New LegendItem
                        If currentLegendItem IsNot Nothing Then
                            ' Legend text is the key and its percent, for example "txt 37.5%".
                            currentLegendItem.Name = eachFileType & " " & currentFileChartValue & "%"
                            currentLegendItem.Color = currentPoint.Color
                            currentLegend.CustomItems.Add(currentLegendItem)
                        End If
                    Next

                End If

            Else

                If tableFileExtFileSize.Count > 0 Then

                    For Each eachFileType As String In tableFileExtFileSize.Keys
                        ' Share of total bytes. For example, 200 of 1000 bytes gives 20.
                        currentFileChartValue = Math.Round(Val(tableFileExtFileSize(eachFileType)) / fileTypeTotalSize * 100, 1)
                        currentPoint = ChartDataFile.Series(0).Points.Add(currentFileChartValue)
                        ChartDataFile.ApplyPaletteColors()
                        currentLegendItem = New LegendItem
                        If currentLegendItem IsNot Nothing Then
                            currentLegendItem.Name = eachFileType & " " & currentFileChartValue & "%"
                            currentLegendItem.Color = currentPoint.Color
                            currentLegend.CustomItems.Add(currentLegendItem)
                        End If
                    Next

                End If

            End If

            Application.OpenForms(0).Cursor = Cursors.Default

        Catch ex As Exception
            ' Errors are also passed ListError.
            AddError("Updating file extension statistics operation failed.", ex, Nothing, ListError)
        Finally
            If tableFileExt IsNot Nothing Then tableFileExt.Clear()
            tableFileExt = Nothing
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Either radio button changing triggers a full rebuild of the totals and chart.
    ''' </summary>
    Private Sub RadioStatisticType_CheckedChanged(sender As Object, e As EventArgs) Handles RadioStatisticType.CheckedChanged
        Try
            UpdateFileExtStats()
        Catch ex As Exception
            AddError("Choosing statistics type operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub RadioStatisticVolume_CheckedChanged(sender As Object, e As EventArgs) Handles RadioStatisticVolume.CheckedChanged
        Try
            UpdateFileExtStats()
        Catch ex As Exception
            AddError("Choosing statistics volume operation failed.", ex, Nothing, Nothing)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Shared, so it can be called without a form instance. It asks the shell for an icon from the
    ''' file's extension only, not its full path, and returns it as a Bitmap, or Nothing on failure.
    ''' </summary>
    Public Shared Function GetIcon(theFile As String) As Bitmap
        Dim result As Bitmap = Nothing
        Dim SHinfo As New SHFILEINFO
        Try
            SHinfo = New SHFILEINFO
            ' The structure size is passed as the marshalled size of SHFILEINFO so the shell knows
            ' how much it may fill.
            SHGetFileInfo(System.IO.Path.GetExtension(theFile), &H80, SHinfo, Convert.ToUInt32(Marshal.SizeOf(SHinfo)), Convert.ToUInt32(&H111))
            ' If the call fails to fill hIcon, FromHandle throws, and the Catch returns Nothing.
            ' The bitmap is a copy, so the Icon and the shell's handle are released after it.
            Using theIcon As Icon = Icon.FromHandle(SHinfo.hIcon)
                result = theIcon.ToBitmap
            End Using
        Catch ex As Exception
            AddError("Getting file icon operation failed: " & theFile, ex, Nothing, Nothing)
        Finally
            ' Runs on success and on failure, and only when the call returned a handle.
            If SHinfo.hIcon <> IntPtr.Zero Then DestroyIcon(SHinfo.hIcon)
            SHinfo = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Builds a readable type name. The registry default value for the extension is used, or the
    ''' bare extension when that lookup fails, each in proper case. A trailing "file" is then
    ''' dropped and " File" appended. For example, ".txt" with the value "txtfile" gives "Txtfile",
    ''' then "Txt", then "Txt File".
    ''' </summary>
    Private Function GetFileType(theFile As String) As String
        Dim result As String = Nothing
        Try
            Dim fileType As String = System.IO.Path.GetExtension(theFile)
            Try
                ' The key is the extension under HKEY_CLASSES_ROOT, read for its default value. A
                ' missing key makes OpenSubKey return Nothing, and the resulting exception falls
                ' through to the fallback. The key is closed once read.
                Using theKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.OpenSubKey(fileType, False)
                    result = StrConv(theKey.GetValue("").ToString(), VbStrConv.ProperCase)
                End Using
            Catch ex As Exception
                ' Also taken when the key exists but has no default value, because ToString on
                ' Nothing throws. For example, ".log" gives "Log".
                result = StrConv(fileType.Replace(".", ""), VbStrConv.ProperCase)
            End Try
            ' The comparison is case-insensitive through ToLower. Right returns the whole string
            ' when it is shorter than 4 characters.
            If Strings.Right(result.ToLower, 4) = "file" Then result = result.Substring(0, result.Length - 4)
            result &= " " & "File"
        Catch ex As Exception
            ' A failure here leaves whatever result held when the exception occurred.
            AddError("Getting file type operation failed: " & theFile, ex, Nothing, ListError)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Opens a single-file picker that starts at the current file's folder and name when that file
    ''' exists, and writes the chosen path back to TextFile.
    ''' </summary>
    Private Sub ButtonFileSelect_Click(sender As Object, e As EventArgs) Handles ButtonFileSelect.Click
        Dim fileDialog As OpenFileDialog = Nothing
        Dim currentFile As String
        Try
            fileDialog = New OpenFileDialog
            If fileDialog IsNot Nothing Then
                ' Reset clears any prior state before the options below are applied.
                fileDialog.Reset()
                fileDialog.ShowHelp = True
                fileDialog.Multiselect = False
                fileDialog.CheckFileExists = True
                fileDialog.CheckPathExists = True
                fileDialog.Title = Me.Text
                fileDialog.Filter = "File (*.*)|*.*"
                fileDialog.DefaultExt = "*"
                currentFile = TextFile.Text
                If File.Exists(currentFile) Then
                    fileDialog.InitialDirectory = Path.GetDirectoryName(currentFile)
                    ' The name is preset without its extension, while the filter shows all files.
                    fileDialog.FileName = Path.GetFileNameWithoutExtension(currentFile)
                End If
                If fileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then TextFile.Text = fileDialog.FileName
            End If
        Catch ex As Exception
            AddError("Selecting file operation failed.", ex, Nothing, Nothing)
        Finally
            ' The dialog is disposed on every path, including failures.
            If fileDialog IsNot Nothing Then fileDialog.Dispose()
            fileDialog = Nothing
        End Try
    End Sub

End Class
