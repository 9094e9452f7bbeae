Imports System.Security.Cryptography
Imports File_Checksum_Utility.LanguageResourcesManagement
Imports System.IO

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Handles the FormClosing event of the MainForm control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="FormClosingEventArgs"/> instance containing the event data.</param>
	Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		Try

			' Running work is stopped before preferences are saved. Any failure is logged and
			' does not block closing.
			Call StatusStop_Click(sender, e)
			Call SavePreferences()
		Catch ex As Exception
			Call CommonDataManagement.AddError("Closing program operation failed.", ex)
		End Try
	End Sub

	''' <summary>
	''' Handles the Load event of the MainForm control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Try

			' Set form title
			Text = Application.ProductName & " v" & Application.ProductVersion

			' This default is set before LoadPreferences so that saved preferences can replace
			' it.
			If ListChecksumAlgorithm.Items.Count > 0 Then ListChecksumAlgorithm.SelectedIndex = 0
			Call LoadPreferences()

			' LoadingMode is cleared first so that the handler passes its guard. When preferences
			' are not saved, the first language is picked, and the selection change raises the
			' handler. Otherwise the handler is called directly.
			LoadingMode = False
			If Not CheckSavePreferences.Checked And ListLanguageSelection.Items.Count > 0 Then
				ListLanguageSelection.SelectedIndex = 0
			Else
				Call ListLanguageSelection_SelectedIndexChanged(sender, e)
			End If

			' Show web page
			If (InStr(ListLanguageSelection.SelectedItem.ToString, "French") > 0) Or (InStr(ListLanguageSelection.SelectedItem.ToString, "Français") > 0) Then
				WebBrowserApp.Navigate(cHttps & cWebSite & "/FileChecksumUtility/index.html")
			Else
				WebBrowserApp.Navigate(cHttps & cWebSite & "/FileChecksumUtility/index-EN.html")
			End If

		Catch ex As Exception
			Call CommonDataManagement.AddError("Loading main Form operation failed.", ex)
		Finally
			' Cleared here too, so later user picks reach the language handler even when
			' loading failed part way.
			LoadingMode = False
		End Try
	End Sub

	''' <summary>
	''' Handles the SelectedIndexChanged event of the ListLanguageSelection control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ListLanguageSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListLanguageSelection.SelectedIndexChanged

		Try
			If Not LoadingMode Then
				Application.OpenForms(0).Cursor = Cursors.WaitCursor
				' The language key is the text before the first "/", trimmed. The result
				' disables the list, so a failed load blocks further picks until resources are
				' written again. MyDocumentsDir is used only when the option is on and the
				' path is non-empty; otherwise Nothing is passed.
				ListLanguageSelection.Enabled = LoadLanguageResources(Split(ListLanguageSelection.SelectedItem.ToString, "/")(0).Trim, If(CheckUsingMyDocuments.Checked And Len(MyDocumentsDir) > 0, MyDocumentsDir, Nothing))
				Application.OpenForms(0).Cursor = Cursors.Default
			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Changing language from list operation failed.", ex, , ListError)
		End Try
	End Sub

	''' <summary>
	''' Handles the Click event of the ButtonAddLanguageFile control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ButtonAddLanguageFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddLanguageFile.Click

		Dim theStream As StreamWriter = Nothing
		Dim theExportFile As String = Nothing
		Dim theDefaultDirectory As String = Nothing

		Try

			' Get default folder, ending with a separator as MyDocumentsDir does
			theDefaultDirectory = GetFileHash.CheckPath(My.Application.Info.DirectoryPath)

			If CheckUsingMyDocuments.Checked And Len(MyDocumentsDir) > 0 Then
				theDefaultDirectory = MyDocumentsDir
			End If

			' Get file name
			theExportFile = SelectNewFileName("Text (*.txt)|*.txt", "Txt", "Resources.txt", theDefaultDirectory)

			If Len(theExportFile) > 0 Then

				Application.OpenForms(0).Cursor = Cursors.WaitCursor

				' Create a file to write to.
				theStream = New StreamWriter(theExportFile, False)

				If theStream Is Nothing Then
					' Error while creating export file
					Call CommonDataManagement.AddError(GetMessage("MsgErr14"), , theExportFile)
				Else
					theStream.WriteLine(My.Resources.LanguageResources.ToString)
				End If

			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Getting default languages file operation failed.", ex)
		Finally

			If theStream IsNot Nothing Then theStream.Close()
			theStream = Nothing

			' GetDirectoryName is applied to both sides, and the default folder ends with a
			' separator, so a file saved inside that folder matches. Resources are reloaded only
			' when an earlier failed load left the list disabled.
			If Not ListLanguageSelection.Enabled AndAlso Path.GetDirectoryName(theExportFile) = Path.GetDirectoryName(theDefaultDirectory) Then
				ListLanguageSelection.Enabled = LoadLanguageResources(Split(ListLanguageSelection.SelectedItem.ToString, "/")(0).Trim, theDefaultDirectory)
			End If

			' Open file
			If System.IO.File.Exists(theExportFile) And CheckOpenExport.Checked Then
				Process.Start(theExportFile)
				Threading.Thread.Sleep(300)
			End If

			Application.OpenForms(0).Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Handles the Click event of the ToolButtonExit control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ToolButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonExit.Click

		' End in the Finally block terminates the process even if Close or Application.Exit
		' throws.
		Try
			Close()

			Application.Exit()

		Catch ex As Exception
			Call CommonDataManagement.AddError("Exiting program operation failed.", ex)
		Finally
			End
		End Try
	End Sub

	''' <summary>
	''' Handles the Click event of the ToolButtonAbout control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ToolButtonAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonAbout.Click

		Dim theLocal As LanguageResourcesManagement.LocalizationMgnt = Nothing
		Dim WinAbout As AboutForm = Nothing

		Try

			Application.OpenForms(0).Cursor = Cursors.WaitCursor

			WinAbout = New AboutForm
			If WinAbout IsNot Nothing Then

				theLocal = New LanguageResourcesManagement.LocalizationMgnt()

				If theLocal IsNot Nothing Then

					' Charge langage choisi
					Dim theDataFile As String = Nothing

					' MyDocumentsDir is joined by plain concatenation, so it must end with a
					' path separator. When the folder is missing, OpenData receives Nothing.
					If Directory.Exists(MyDocumentsDir) Then theDataFile = MyDocumentsDir & theLocal.DefaultFileName
					If theLocal.OpenData(theDataFile) Then

						If theLocal.LoadLanguageForm(WinAbout.Name, Split(ListLanguageSelection.SelectedItem.ToString, "/")(0).Trim, WinAbout.Controls, WinAbout.ToolTipLanguage) Then
							' lastIdTable is set by the LoadLanguageForm call just above, so
							' that call must come first.
							WinAbout.Text = theLocal.GetValue(WinAbout.Name, WinAbout.Text, theLocal.lastIdTable)
						End If
					End If
				End If

				' The cursor is reset before ShowDialog because the modal dialog blocks until
				' it is closed.
				Application.OpenForms(0).Cursor = Cursors.Default

				WinAbout.ShowDialog()
			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Launching About dialog operation failed.", ex)
		Finally
			' The dialog is disposed here, so this runs on both the normal and the error path.
			If WinAbout IsNot Nothing Then
				WinAbout.Dispose()
			End If
			WinAbout = Nothing
			theLocal = Nothing
			Application.OpenForms(0).Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Handles the Click event of the ToolButtonSettings control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ToolButtonSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonSettings.Click

		Try
			TabDataType.SelectedTab = TabPageOption
		Catch ex As Exception
			Call CommonDataManagement.AddError("Unable to display settings vue.", ex)
		End Try
	End Sub

	''' <summary>
	''' Handles the Click event of the ToolButtonHelp control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ToolButtonHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonHelp.Click

		Try
			Process.Start(GetMessage("MsgInfo5"))
		Catch ex As Exception
			Call CommonDataManagement.AddError("Launching web page operation failed.", ex)
		Finally
			' The embedded page is refreshed whether or not launching the help page succeeded.
			WebBrowserApp.Refresh()
		End Try
	End Sub

	''' <summary>
	''' Check data before export.
	''' </summary>
	''' <returns>Is data OK</returns>
	Private Function CheckBeforeExport() As Boolean

		CheckBeforeExport = False

		Try

			Dim theCurrentTab As String = TabDataType.SelectedTab.Name

			' The options view has nothing to export, so the method returns False after
			' informing the user.
			If theCurrentTab = TabPageOption.Name Then

				MsgBox(GetMessage("MsgInfo1"), MsgBoxStyle.Information, Text)
				Exit Try

			ElseIf theCurrentTab = TabPageFile.Name Then

				If Len(TextFile.Text) <= 0 Then
					MsgBox(GetMessage("MsgInfo2"), MsgBoxStyle.Information, Text)
					Exit Try
				End If

			ElseIf theCurrentTab = TabPageDirectory.Name Then

				Dim theContainerHashView As ListView = Nothing

				' The same sub-tab to ListView mapping appears in four methods and must stay
				' in step. An unknown sub-tab exits without exporting.
				Select Case TabDirectory.SelectedTab.Name
					Case TabPageDirectoryResult.Name
						theContainerHashView = ListDirectoryFile
					Case TabPageDirectoryCompare.Name
						theContainerHashView = ListDirectoryFile2
					Case TabPageDirectorySize.Name
						theContainerHashView = ListDirectoryInfo
					Case TabPageDirectoryStatistic.Name
						theContainerHashView = ListExtensionCounter
					Case Else
						Exit Try
				End Select

				' Check data
				If theContainerHashView.Items.Count <= 0 Then
					MsgBox(GetMessage("MsgInfo3"), MsgBoxStyle.Information, Text)
					Exit Try
				End If

			End If

			' Ok, data ready for export
			CheckBeforeExport = True

		Catch ex As Exception
			Call CommonDataManagement.AddError("Checking before export operation failed: " & TabDataType.SelectedTab.Name, ex)
		End Try

	End Function

	''' <summary>
	''' Gets the TXT value.
	''' </summary>
	''' <returns>TXT value (checksum values).</returns>
	Private Function GetTxtValue() As String

		' The result starts as a single space, not empty, so an unknown view or an empty
		' selection returns " ". It is emptied before the selected rows are added, so the
		' length test below adds a line break before every column but the first.
		GetTxtValue = " "

		Try

			Dim theCurrentTab As String = TabDataType.SelectedTab.Name

			If theCurrentTab = TabPageFile.Name Then

				GetTxtValue = LabelFile.Text & ": " & If(CheckIncludeDirectory.Checked, TextFile.Text, Path.GetFileName(TextFile.Text)) & Environment.NewLine & LabelMD5.Text & ": " & TextMD5.Text & Environment.NewLine & LabelSHA1.Text & ": " & TextSHA1.Text & Environment.NewLine & LabelSHA256.Text & ": " & TextSHA256.Text & Environment.NewLine & LabelSHA512.Text & ": " & TextSHA512.Text & Environment.NewLine & LabelRIPEMD160.Text & ": " & TextRIPEMD160.Text

			ElseIf theCurrentTab = TabPageDirectory.Name Then

				Dim theContainerHashView As ListView = Nothing

				Select Case TabDirectory.SelectedTab.Name
					Case TabPageDirectoryResult.Name
						theContainerHashView = ListDirectoryFile
					Case TabPageDirectoryCompare.Name
						theContainerHashView = ListDirectoryFile2
					Case TabPageDirectorySize.Name
						theContainerHashView = ListDirectoryInfo
					Case TabPageDirectoryStatistic.Name
						theContainerHashView = ListExtensionCounter
					Case Else
						Exit Try
				End Select

				If theContainerHashView.SelectedItems.Count > 0 Then
					GetTxtValue = Nothing

					' Get data exported
					For Each theItem As ListViewItem In theContainerHashView.SelectedItems

						' Items with empty text are skipped, here and in both exports.
						If Len(theItem.Text) > 0 Then

							' Get columns
							For Each theColumn As ColumnHeader In theContainerHashView.Columns

								If Len(GetTxtValue) > 0 Then GetTxtValue &= Environment.NewLine
								GetTxtValue &= theColumn.Text & ": "

								' Items may have fewer sub-items than the view has columns. A
								' missing one leaves only the label.
								If theItem.SubItems.Count > theColumn.Index Then
									GetTxtValue &= theItem.SubItems(theColumn.Index).Text
								End If
							Next theColumn
						End If
					Next theItem
				End If
			End If

		Catch ex As Exception
			Call CommonDataManagement.AddError("Getting txt hash values operation failed.", ex)
		End Try

	End Function

	''' <summary>
	''' Exports to XML.
	''' </summary>
	Private Sub ExportToXML()

		Dim theXmlWriter As TextWriter = Nothing
		Dim theSerializer As System.Xml.Serialization.XmlSerializer = Nothing
		Dim theExportFile As String = Nothing

		Try

			If CheckBeforeExport() Then

				' Get file
				theExportFile = SelectNewFileName("Xml (*.xml)|*.xml", "xml", , , ToolButtonExportCSV.Text)

				If Len(theExportFile) > 0 Then

					Application.OpenForms(0).Cursor = Cursors.WaitCursor

					' Create new dataset
					Dim theDataSet As New DataSet("File_Checksum")

					If theDataSet Is Nothing Then
						' Error while initilaizing checksum data
						Call CommonDataManagement.AddError(GetMessage("MsgErr1"), , theExportFile)
					Else

						Dim theDataTable As New DataTable("Hash_Values")

						If theDataTable Is Nothing Then
							' Error while initilaizing checksum data
							Call CommonDataManagement.AddError(GetMessage("MsgErr2"), , theExportFile)
						Else

							Select Case TabDataType.SelectedTab.Name
								Case TabPageFile.Name

									If CheckIncludeDirectory.Checked Then theDataTable.Columns.Add(New DataColumn("Directory"))
									theDataTable.Columns.Add(New DataColumn("Filename"))
									' Column names come from the label texts, which change
									' with the interface language. A DataTable rejects
									' duplicate names, so these labels must stay distinct.
									theDataTable.Columns.Add(New DataColumn(LabelMD5.Text))
									theDataTable.Columns.Add(New DataColumn(LabelSHA1.Text))
									theDataTable.Columns.Add(New DataColumn(LabelSHA256.Text))
									theDataTable.Columns.Add(New DataColumn(LabelSHA512.Text))
									theDataTable.Columns.Add(New DataColumn(LabelRIPEMD160.Text))

									' Add datatable to dataset
									theDataSet.Tables.Add(theDataTable)

									' Add new row
									Dim theDataRow As DataRow = theDataTable.NewRow

									If theDataRow IsNot Nothing Then

										' The index order must follow the column order added
										' above, with Directory first only when included.
										Dim theIdxColumn As Integer = 0

										If CheckIncludeDirectory.Checked Then
											theDataRow.Item(theIdxColumn) = Path.GetDirectoryName(TextFile.Text)
											theIdxColumn += 1
										End If

										' Add data
										theDataRow.Item(theIdxColumn) = Path.GetFileName(TextFile.Text)
										theIdxColumn += 1
										theDataRow.Item(theIdxColumn) = TextMD5.Text
										theIdxColumn += 1
										theDataRow.Item(theIdxColumn) = TextSHA1.Text
										theIdxColumn += 1
										theDataRow.Item(theIdxColumn) = TextSHA256.Text
										theIdxColumn += 1
										theDataRow.Item(theIdxColumn) = TextSHA512.Text
										theIdxColumn += 1
										theDataRow.Item(theIdxColumn) = TextRIPEMD160.Text
										theIdxColumn += 1

										theDataTable.Rows.Add(theDataRow)
									Else
										' Error while creating exported data
										Call CommonDataManagement.AddError(GetMessage("MsgErr8"), , theExportFile)
										Exit Try
									End If

								Case TabPageDirectory.Name

									Dim theContainerHashView As ListView = Nothing

									Select Case TabDirectory.SelectedTab.Name
										Case TabPageDirectoryResult.Name
											theContainerHashView = ListDirectoryFile
										Case TabPageDirectoryCompare.Name
											theContainerHashView = ListDirectoryFile2
										Case TabPageDirectorySize.Name
											theContainerHashView = ListDirectoryInfo
										Case TabPageDirectoryStatistic.Name
											theContainerHashView = ListExtensionCounter
										Case Else
											Exit Try
									End Select

									' Add columns
									If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name Then theDataTable.Columns.Add(New DataColumn("Directory"))

									' Get columns
									For Each theColumn As ColumnHeader In theContainerHashView.Columns
										' Same rule as the file columns: two headers with the
										' same text would make Columns.Add throw.
										theDataTable.Columns.Add(New DataColumn(theColumn.Text))
									Next theColumn

									' Add datatable to dataset
									theDataSet.Tables.Add(theDataTable)

									' Get data exported
									For Each theItem As ListViewItem In theContainerHashView.Items

										If Len(theItem.Text) > 0 Then

											Dim theDataRow As DataRow = theDataTable.NewRow

											If theDataRow IsNot Nothing Then

												Dim theIdxColumn As Integer = 0

												If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name Then
													' The directory value comes from the item's group
													' header, so on these views each exported item is
													' expected to belong to a group.
													theDataRow.Item(theIdxColumn) = theItem.Group.Header
													theIdxColumn = 1
												End If

												' With a Directory column in front, row columns
												' shift one to the right of the sub-items. For
												' example, with 3 sub-items, row columns 1 to 3 take
												' sub-items 0 to 2. Without it, the indices match
												' one to one.
												For theIdx As Integer = theIdxColumn To theItem.SubItems.Count - 1 + theIdxColumn
													' Add data
													theDataRow.Item(theIdx) = ""
													If theItem.SubItems(theIdx - theIdxColumn) IsNot Nothing Then
														theDataRow.Item(theIdx) = theItem.SubItems(theIdx - theIdxColumn).Text
													End If
												Next
											End If

											theDataTable.Rows.Add(theDataRow)
										End If
									Next theItem

							End Select

							' Write file
							theXmlWriter = New StreamWriter(theExportFile)

							If theXmlWriter Is Nothing Then
								' Error while writting export file
								Call CommonDataManagement.AddError(GetMessage("MsgErr10"), , theExportFile)
							Else
								' The whole DataSet is serialized, so the root element carries
								' the DataSet name and the table name.
								theSerializer = New System.Xml.Serialization.XmlSerializer(GetType(System.Data.DataSet))
								If theSerializer IsNot Nothing Then
									theSerializer.Serialize(theXmlWriter, theDataSet)
								Else
									' Error while serializing data to XML
									Call CommonDataManagement.AddError(GetMessage("MsgErr9"), , theExportFile)
								End If
							End If
						End If
					End If
				End If
			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Exporting hash values to XML operation failed.", ex, theExportFile)
		Finally

			If theXmlWriter IsNot Nothing Then theXmlWriter.Close()
			theXmlWriter = Nothing
			theSerializer = Nothing

			' Open file
			If System.IO.File.Exists(theExportFile) And CheckOpenExport.Checked Then Process.Start(theExportFile)

			Application.OpenForms(0).Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Selects the name of the new file.
	''' </summary>
	''' <param name="theFilter">The new filter.</param>
	''' <param name="theExt">The new ext.</param>
	''' <param name="theFileName">Default file name.</param>
	''' <param name="theDirectory">Default folder.</param>
	''' <param name="titleDialog">Title of the dialog.</param>
	''' <returns>String.</returns>
	Private Function SelectNewFileName(ByVal theFilter As String, ByVal theExt As String, Optional ByVal theFileName As String = Nothing, Optional ByVal theDirectory As String = Nothing, Optional titleDialog As String = Nothing) As String

		SelectNewFileName = Nothing

		Dim theFileDialog As SaveFileDialog = Nothing

		Try

			Application.OpenForms(0).Cursor = Cursors.WaitCursor

			' Get new File Name
			theFileDialog = New SaveFileDialog

			If theFileDialog Is Nothing Then
				' Error while selecting new file
				Call CommonDataManagement.AddError(GetMessage("MsgErr11"))
			Else
				' Set dialog options
				theFileDialog.ShowHelp = True
				theFileDialog.AddExtension = True
				theFileDialog.CheckFileExists = False
				theFileDialog.CheckPathExists = True
				theFileDialog.RestoreDirectory = True
				' The title gets a suffix only when one is given.
				theFileDialog.Title = Text & If(Len(titleDialog) > 0, " - " & titleDialog, "")
				theFileDialog.Filter = theFilter
				theFileDialog.DefaultExt = theExt

				' With no default name supplied, the product name is used. Len treats Nothing
				' as 0.
				theFileDialog.FileName = If(Len(theFileName) > 0, theFileName, Application.ProductName)

				If CheckUsingMyDocuments.Checked Then

					' Create directory if not exists
					If Not Directory.Exists(MyDocumentsDir) Then Directory.CreateDirectory(MyDocumentsDir)

					theFileDialog.InitialDirectory = MyDocumentsDir

				End If

				' An existing theDirectory overrides MyDocumentsDir. When the argument is
				' absent, Directory.Exists returns False and the earlier choice stays.
				If Directory.Exists(theDirectory) Then theFileDialog.InitialDirectory = theDirectory

				' The wait cursor is cleared before the modal dialog is shown.
				Application.OpenForms(0).Cursor = Cursors.Default

				' On cancel the result stays Nothing. Callers test it with Len, which gives 0.
				If theFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
					' Get new file name
					SelectNewFileName = theFileDialog.FileName
				End If

			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Selecting file operation failed.", ex, theFilter)
		Finally

			If theFileDialog IsNot Nothing Then theFileDialog.Dispose()
			theFileDialog = Nothing

			Application.OpenForms(0).Cursor = Cursors.Default
		End Try

	End Function

	''' <summary>
	''' Handles the Click event of the ToolButtonExportCSV control.
	''' </summary>
	''' <param name="sender">The source of the event.</param>
	''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub ToolButtonExportCSV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonExportCSV.Click

		Dim theStreamWriter As System.IO.StreamWriter = Nothing
		Dim theExportFile As String = Nothing

		Try

			If CheckBeforeExport() Then

				theExportFile = SelectNewFileName("Csv (*.csv)|*.csv", "csv", , , ToolButtonExportCSV.Text)

				If Len(theExportFile) > 0 Then

					Application.OpenForms(0).Cursor = Cursors.WaitCursor

					' Create a file to write to.
					theStreamWriter = New System.IO.StreamWriter(theExportFile, False)

					If theStreamWriter Is Nothing Then
						' Error while writting export file
						Call CommonDataManagement.AddError(GetMessage("MsgErr12"), , theExportFile)
					Else

						Select Case TabDataType.SelectedTab.Name
							Case TabPageFile.Name

								' The header and value lines must list the same fields in the
								' same order. Directory appears first only when the option is
								' on.
								theStreamWriter.WriteLine((If(CheckIncludeDirectory.Checked, "Directory;", "")) & "File Name;" & LabelMD5.Text & ";" & LabelSHA1.Text & ";" & LabelSHA256.Text & ";" & LabelSHA512.Text & ";" & LabelRIPEMD160.Text)
								If CheckIncludeDirectory.Checked Then
									theStreamWriter.WriteLine("{0};{1};{2};{3};{4};{5};{6}", Path.GetDirectoryName(TextFile.Text), Path.GetFileName(TextFile.Text), TextMD5.Text, TextSHA1.Text, TextSHA256.Text, TextSHA512.Text, TextRIPEMD160.Text)
								Else
									theStreamWriter.WriteLine("{0};{1};{2};{3};{4};{5}", Path.GetFileName(TextFile.Text), TextMD5.Text, TextSHA1.Text, TextSHA256.Text, TextSHA512.Text, TextRIPEMD160.Text)
								End If

							Case TabPageDirectory.Name

								Dim theContainerHashView As ListView = Nothing

								Select Case TabDirectory.SelectedTab.Name
									Case TabPageDirectoryResult.Name
										theContainerHashView = ListDirectoryFile
									Case TabPageDirectoryCompare.Name
										theContainerHashView = ListDirectoryFile2
									Case TabPageDirectorySize.Name
										theContainerHashView = ListDirectoryInfo
									Case TabPageDirectoryStatistic.Name
										theContainerHashView = ListExtensionCounter
									Case Else
										Exit Try
								End Select

								' Header line
								If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name Then theStreamWriter.Write("Directory;")

								' Get columns
								For Each theColumn As ColumnHeader In theContainerHashView.Columns

									theStreamWriter.Write(theColumn.Text)

									' The separator goes only between columns, with no
									' trailing one, matching the row layout below.
									If theColumn.Index < theContainerHashView.Columns.Count - 1 Then theStreamWriter.Write(";")

								Next theColumn

								' Lines end with CRLF, the same as WriteLine on Windows.
								theStreamWriter.Write(vbCrLf)

								' Get data exported
								For Each theItem As ListViewItem In theContainerHashView.Items

									If Len(theItem.Text) > 0 Then

										If CheckIncludeDirectory.Checked And TabDirectory.SelectedTab.Name <> TabPageDirectoryStatistic.Name And TabDirectory.SelectedTab.Name <> TabPageDirectorySize.Name Then theStreamWriter.Write(theItem.Group.Header & ";")

										For theIdx As Integer = 0 To theItem.SubItems.Count - 1

											If theItem.SubItems.Count - 1 >= theIdx Then theStreamWriter.Write(theItem.SubItems(theIdx).Text)
											' No separator after the last sub-item, so each row
											' ends like the header.
											If theIdx < theItem.SubItems.Count - 1 Then theStreamWriter.Write(";")
										Next

										theStreamWriter.Write(vbCrLf)
									End If
								Next theItem
						End Select
					End If
				End If
			End If
		Catch ex As Exception
			Call CommonDataManagement.AddError("Exporting hash values to CSV operation failed.", ex, theExportFile)
		Finally

			If theStreamWriter IsNot Nothing Then theStreamWriter.Close()
			theStreamWriter = Nothing

			If System.IO.File.Exists(theExportFile) And CheckOpenExport.Checked Then Process.Start(theExportFile)

			Application.OpenForms(0).Cursor = Cursors.Default
		End Try
	End Sub

End Class
