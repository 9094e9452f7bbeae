' Event handlers and helpers on the main form for two areas: the error list and the directory file
' list. The error list can be written out as a semicolon-separated file, cleared or hidden. File
' actions take the full path from the selected list item's Tag, copy it into TextFile, and work
' from that text box. Copy and rename go through CopyTheFile and MoveTheFile, which report
' problems through CommonDataManagement.AddError and return a Boolean instead of throwing.
' Handlers that set the wait cursor on the first open form reset it in Finally, so every exit path
' restores the default cursor.
#Region "Imports directives"
Imports System.ComponentModel
Imports System.Resources
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.FileIO
Imports File_Checksum_Utility.MainForm
#End Region

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub ToolErrorExport_Click(sender As Object, e As EventArgs) Handles ToolErrorExport.Click
        Dim sw As System.IO.StreamWriter = Nothing
        Dim outputFile As String = Nothing

        Try

            ' An empty result from the save dialog ends the export. The Exit Sub still passes
            ' through Finally, where File.Exists on the empty name is false, so nothing is opened.
            outputFile = SelectNewFileName("Csv (*.csv)|*.csv", "csv", Nothing, Nothing, Nothing)
            If Len(outputFile) <= 0 Then Exit Sub
            Application.OpenForms(0).Cursor = Cursors.WaitCursor

            sw = New System.IO.StreamWriter(outputFile, False)

            If sw Is Nothing Then
                CommonDataManagement.AddError(GetMessage("MsgErr14"), Nothing, outputFile, Nothing)
                Exit Sub
            End If

            ' The header row puts a semicolon after every column except the last. With columns A,
            ' B and C it writes "A;B;C" followed by CRLF.
            For Each header As ColumnHeader In ListError.Columns
                sw.Write(header.Text)
                If header.Index < ListError.Columns.Count - 1 Then sw.Write(";")
            Next
            sw.Write(vbCrLf)

            For Each item As ListViewItem In ListError.Items
                ' Rows whose first column text is empty are left out of the export.
                If Len(item.Text) > 0 Then

                    For i As Integer = 0 To item.SubItems.Count - 1

                        If item.SubItems.Count - 1 >= i Then sw.Write(item.SubItems(i).Text)
                        ' Sub-items are separated the same way as the headers, so the row's
                        ' sub-item count sets its number of fields.
                        If i < item.SubItems.Count - 1 Then sw.Write(";")
                    Next

                    sw.Write(vbCrLf)
                End If
            Next

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to export error list content: " & outputFile, ex, Nothing, Nothing)
        Finally
            ' Closing the writer here flushes the file before it is checked and possibly opened
            ' below.
            If sw IsNot Nothing Then sw.Close()
            sw = Nothing

            ' The open-after-export option applies to whatever file exists at this point,
            ' including one that an exception left partly written.
            If System.IO.File.Exists(outputFile) And (CheckOpenExport.Checked = True) Then Diagnostics.Process.Start(outputFile)
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ToolErrorClear_Click(sender As Object, e As EventArgs) Handles ToolErrorClear.Click

        Try

            ListError.Items.Clear()
        Catch ex As Exception
            CommonDataManagement.AddError("Unable to hide error zone.", ex, Nothing, Nothing)
        End Try


    End Sub

    Private Sub ToolErrorHide_Click(sender As Object, e As EventArgs) Handles ToolErrorHide.Click

        Try

            PanelErrorView.Visible = False
        Catch ex As Exception
            CommonDataManagement.AddError("Unable to hide error zone.", ex, Nothing, Nothing)
        End Try

    End Sub

    Public Function RenameTheFile(ByVal thePreviousFile As String, ByVal theNewFile As String) As Boolean
        ' The function returns False when the source file does not exist or when any step throws.
        ' In that case the exception is only logged.
        RenameTheFile = False

        Try
            If System.IO.File.Exists(thePreviousFile) Then
                ' Only the file name part of theNewFile is used. The file therefore stays in the
                ' source's directory, and the directory from CheckPath is joined directly to that
                ' name.
                Dim theDirectory As String = GetFileHash.CheckPath(System.IO.Path.GetDirectoryName(thePreviousFile), System.IO.Path.DirectorySeparatorChar)
                Dim tempFileName As String = System.IO.Path.GetFileName(theNewFile)

                ' RenameFile does not overwrite, so a file already carrying the target name is
                ' removed first, unless that name is the source's own, in any letter case.
                If System.IO.File.Exists(theDirectory & tempFileName) AndAlso Not String.Equals(tempFileName, System.IO.Path.GetFileName(thePreviousFile), StringComparison.OrdinalIgnoreCase) Then FileSystem.DeleteFile(theDirectory & tempFileName)
                FileSystem.RenameFile(thePreviousFile, tempFileName)
                RenameTheFile = True
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Renaming file operation failed: " & ex.Message, ex, Nothing, Nothing)
        End Try

    End Function

    Public Function MoveTheFile(ByVal thePreviousFile As String, ByVal theNewFile As String) As Boolean
        ' The function returns False when the source is missing, when the paths match, or when the
        ' move fails. It returns True only after MoveFile completes.
        MoveTheFile = False

        Try
            If System.IO.File.Exists(thePreviousFile) Then
                ' Paths that are equal ignoring case are refused. Otherwise the file would replace
                ' itself and lose its content.
                If UCase(thePreviousFile) = UCase(theNewFile) Then
                    CommonDataManagement.AddError("Unable to move source file to the same filename location: " & theNewFile, Nothing, Nothing, Nothing)
                    Exit Try
                End If

                ' The overwrite flag lets the move replace a different file that already sits at
                ' the target path.
                FileIO.FileSystem.MoveFile(thePreviousFile, theNewFile, True)
                MoveTheFile = True
            End If
        Catch ex As Exception
            CommonDataManagement.AddError("Moving file operation failed: " & ex.Message, ex, theNewFile, Nothing)
        End Try

    End Function

    Public Function CopyTheFile(ByVal theSource As String, ByVal theDestination As String) As Boolean
        CopyTheFile = False

        Try
            ' An empty source or destination ends the copy quietly with False, without logging an
            ' error.
            If Not Len(theSource) > 0 Or Not Len(theDestination) > 0 Then Exit Try
            ' The paths are compared after upper-casing, so paths differing only in letter case
            ' count as the same location.
            If Not UCase(theSource) <> UCase(theDestination) Then
                CommonDataManagement.AddError("Unable to copy source file to the same filename location: " & theDestination, Nothing, Nothing, Nothing)
                Exit Try
            End If

            If Not System.IO.File.Exists(theSource) Then
                CommonDataManagement.AddError("Unable to copy source file, it does not exist: " & theSource, Nothing, Nothing, Nothing)
                Exit Try
            End If

            ' An existing destination is deleted first, even though CopyFile is also told to
            ' overwrite.
            If System.IO.File.Exists(theDestination) Then FileIO.FileSystem.DeleteFile(theDestination)
            FileIO.FileSystem.CopyFile(theSource, theDestination, True)
            ' Success is judged by the destination existing after the copy, not only by CopyFile
            ' returning.
            If System.IO.File.Exists(theDestination) Then CopyTheFile = True

        Catch ex As Exception
            CommonDataManagement.AddError("Copying file operation failed: " & ex.Message, ex, Nothing, Nothing)
        End Try

    End Function

    Private Function DisplaySelectedFileDetails() As Boolean
        ' With no selection the function returns False. With a selection it returns True, even
        ' when the item has no Tag and nothing is shown.
        DisplaySelectedFileDetails = False

        Try
            If ListDirectoryFile.SelectedItems.Count = 0 Then Exit Try

            ' File
            If ListDirectoryFile.SelectedItems(0).Tag IsNot Nothing Then
                ' The Tag holds the item's full path. Placing it in TextFile and switching to the
                ' file tab shows that path as the current file.
                TextFile.Text = ListDirectoryFile.SelectedItems(0).Tag
                TabDataType.SelectedTab = TabPageFile
            End If

            DisplaySelectedFileDetails = True

        Catch ex As Exception
            CommonDataManagement.AddError("Displaying file details operation failed.", ex, Nothing, Nothing)
        End Try

    End Function
    Private Sub ToolButtonInfo_Click(sender As Object, e As EventArgs) Handles ToolButtonInfo.Click

        Try
            DisplaySelectedFileDetails()
        Catch ex As Exception
            CommonDataManagement.AddError("Unable to display details on selected file.", ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub ToolButtonOpen_Click(sender As Object, e As EventArgs) Handles ToolButtonOpen.Click

        Try
            ' Process.Start is given only a path to an existing file, so the system opens it with
            ' whatever program is associated with it.
            Application.OpenForms.Item(0).Cursor = Cursors.WaitCursor

            If ListDirectoryFile.SelectedItems.Count > 0 AndAlso ListDirectoryFile.SelectedItems(0).Tag IsNot Nothing Then
                TextFile.Text = ListDirectoryFile.SelectedItems(0).Tag

                If System.IO.File.Exists(TextFile.Text) Then
                    Diagnostics.Process.Start(TextFile.Text)
                End If
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to launch opening program on selected file.", ex, Nothing, Nothing)
        Finally
            Application.OpenForms.Item(0).Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolButtonCopy_Click(sender As Object, e As EventArgs) Handles ToolButtonCopy.Click
        Dim newFileLocation As String = Nothing

        Try
            ' If the Tag's file no longer exists, the handler ends before any dialog is shown.
            If ListDirectoryFile.SelectedItems.Count > 0 And ListDirectoryFile.SelectedItems(0).Tag IsNot Nothing Then
                TextFile.Text = ListDirectoryFile.SelectedItems(0).Tag

                If Not System.IO.File.Exists(TextFile.Text) Then
                    Exit Sub
                End If
            End If

            ' Select new directory setting
            Dim fileExt As String = System.IO.Path.GetExtension(TextFile.Text).Replace(".", "")
            ' The item's text, the shown directory and the button's tooltip go to
            ' SelectNewFileName along with the filter.
            newFileLocation = SelectNewFileName(fileExt & " (*." & fileExt & ")|*." & fileExt & "|All files (*.*)|*.*", fileExt, ListDirectoryFile.SelectedItems(0).Text, LabelFileDirectory.Text, ToolButtonCopy.ToolTipText)
            If Len(newFileLocation) <= 0 Then Exit Sub

            Application.OpenForms(0).Cursor = Cursors.WaitCursor
            ' The result of CopyTheFile is not checked. Failures appear only through the entries
            ' CopyTheFile adds to the error list.
            CopyTheFile(TextFile.Text, newFileLocation)

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to copy the selected file: " & newFileLocation, ex, Nothing, Nothing)
        Finally
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolButtonRename_Click(sender As Object, e As EventArgs) Handles ToolButtonRename.Click
        Dim newFileLocation As String = Nothing

        Try
            If ListDirectoryFile.SelectedItems.Count > 0 And ListDirectoryFile.SelectedItems(0).Tag IsNot Nothing Then
                TextFile.Text = ListDirectoryFile.SelectedItems(0).Tag

                If Not System.IO.File.Exists(TextFile.Text) Then
                    Exit Sub
                End If
            End If

            ' Select new directory setting
            Dim fileExt As String = System.IO.Path.GetExtension(TextFile.Text).Replace(".", "")
            ' Rename reuses the copy dialog set-up. The chosen path can lie in another directory,
            ' which makes the action a move.
            newFileLocation = SelectNewFileName(fileExt & " (*." & fileExt & ")|*." & fileExt & "|All files (*.*)|*.*", fileExt, ListDirectoryFile.SelectedItems(0).Text, LabelFileDirectory.Text, ToolButtonRename.ToolTipText)
            If Len(newFileLocation) <= 0 Then Exit Sub

            Application.OpenForms(0).Cursor = Cursors.WaitCursor
            If MoveTheFile(TextFile.Text, newFileLocation) Then
                ' After a successful move, the list entry is updated in place when the new
                ' directory equals the shown directory. For example, a label of "C:\Data" and a
                ' new path of "C:\Data\x.txt" match. Otherwise the entry is removed, because the
                ' file has left the listed directory.
                If System.IO.Path.GetDirectoryName(newFileLocation) = LabelFileDirectory.Text Then
                    TextFile.Text = newFileLocation
                    ListDirectoryFile.SelectedItems(0).Tag = newFileLocation
                    ListDirectoryFile.SelectedItems(0).Text = System.IO.Path.GetFileName(newFileLocation)
                Else
                    TextFile.Text = Nothing
                    ListDirectoryFile.Items.Remove(ListDirectoryFile.SelectedItems(0))
                End If
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to rename/move the selected file: " & newFileLocation, ex, Nothing, Nothing)
        Finally
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ToolButtonDelete_Click(sender As Object, e As EventArgs) Handles ToolButtonDelete.Click
        Dim fileToDelete As String = Nothing

        Try
            If ListDirectoryFile.SelectedItems.Count > 0 And ListDirectoryFile.SelectedItems(0).Tag IsNot Nothing Then
                TextFile.Text = ListDirectoryFile.SelectedItems(0).Tag

                If Not System.IO.File.Exists(TextFile.Text) Then
                    Exit Sub
                End If
            End If

            fileToDelete = TextFile.Text

            ' The confirmation shows the path and defaults to No. Only an explicit Yes goes on to
            ' the delete.
            If MsgBox(GetMessage("MsgLabel48") & vbNewLine & vbNewLine & fileToDelete, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, ToolButtonDelete.ToolTipText) = vbYes Then

                Application.OpenForms(0).Cursor = Cursors.WaitCursor

                ' The file is sent to the recycle bin with the shell's dialogs. If the user
                ' cancels one of them, an exception is thrown, which the Catch below logs.
                FileSystem.DeleteFile(fileToDelete, UIOption.AllDialogs, RecycleOption.SendToRecycleBin, UICancelOption.ThrowException)
                ' The list entry is removed only when the file is really gone afterwards.
                If Not System.IO.File.Exists(fileToDelete) Then
                    TextFile.Text = Nothing
                    ListDirectoryFile.Items.Remove(ListDirectoryFile.SelectedItems(0))
                End If
            End If

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to delete the selected files: " & fileToDelete, ex, Nothing, Nothing)
        Finally
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolButtonDuplicateResult_Click(sender As Object, e As EventArgs) Handles ToolButtonDuplicateResult.Click

        Try
            ' With an empty list there is nothing to filter, and the cursor is never changed.
            If ListDirectoryFile.Items.Count = 0 Then Exit Sub

            Application.OpenForms(0).Cursor = Cursors.WaitCursor

            ' The items are walked from the last one, so a removal never skips the item after it.
            For i As Integer = ListDirectoryFile.Items.Count - 1 To 0 Step -1
                ' Items whose background matches the list's own background are removed. Only items
                ' drawn with a different back colour stay in the list.
                If ListDirectoryFile.Items(i).BackColor = ListDirectoryFile.BackColor Then ListDirectoryFile.Items.RemoveAt(i)
            Next

            ' The button is disabled once the filter has run, because the removed items are not
            ' brought back here.
            ToolButtonDuplicateResult.Enabled = False

        Catch ex As Exception
            CommonDataManagement.AddError("Unable to show the duplicate files.", ex, Nothing, Nothing)
        Finally
            Application.OpenForms(0).Cursor = Cursors.Default
        End Try

    End Sub

    'NOTE : The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally, so it still runs if disposing the components
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
