Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
		Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
		Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
		Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
		Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "", ""}, -1)
		Me.TextFile = New System.Windows.Forms.TextBox()
		Me.ButtonFileSelect = New System.Windows.Forms.Button()
		Me.LabelFile = New System.Windows.Forms.Label()
		Me.TextMD5 = New System.Windows.Forms.TextBox()
		Me.TextSHA1 = New System.Windows.Forms.TextBox()
		Me.LabelMD5 = New System.Windows.Forms.Label()
		Me.LabelSHA1 = New System.Windows.Forms.Label()
		Me.LabelSHA256 = New System.Windows.Forms.Label()
		Me.TextSHA256 = New System.Windows.Forms.TextBox()
		Me.LabelSHA512 = New System.Windows.Forms.Label()
		Me.TextSHA512 = New System.Windows.Forms.TextBox()
		Me.ToolTipLanguage = New System.Windows.Forms.ToolTip(Me.components)
		Me.ButtonDirectorySelect = New System.Windows.Forms.Button()
		Me.TextExplorationFilter = New System.Windows.Forms.TextBox()
		Me.ButtonDirectoryExplore = New System.Windows.Forms.Button()
		Me.ButtonDirectoryCompare = New System.Windows.Forms.Button()
		Me.ButtonDirectorySelect2 = New System.Windows.Forms.Button()
		Me.TextRIPEMD160 = New System.Windows.Forms.TextBox()
		Me.ButtonAddLanguageFile = New System.Windows.Forms.Button()
		Me.CheckUsingMyDocuments = New System.Windows.Forms.CheckBox()
		Me.ButtonOldFilesColor = New System.Windows.Forms.Button()
		Me.CheckDuplicateFileWhite = New System.Windows.Forms.CheckBox()
		Me.CheckDuplicateFileOtherWhite = New System.Windows.Forms.CheckBox()
		Me.ButtonFoldersSwap = New System.Windows.Forms.Button()
		Me.ButtonDuplicateFile = New System.Windows.Forms.Button()
		Me.ButtonFileSizeGBcolor = New System.Windows.Forms.Button()
		Me.ButtonDuplicateFileOther = New System.Windows.Forms.Button()
		Me.CheckColorOldFiles = New System.Windows.Forms.CheckBox()
		Me.ToolMainBar = New System.Windows.Forms.ToolStrip()
		Me.ToolButtonExit = New System.Windows.Forms.ToolStripButton()
		Me.ToolMainSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolButtonAbout = New System.Windows.Forms.ToolStripButton()
		Me.ToolButtonHelp = New System.Windows.Forms.ToolStripButton()
		Me.ToolMainSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolButtonSettings = New System.Windows.Forms.ToolStripButton()
		Me.ToolButtonExport = New System.Windows.Forms.ToolStripSplitButton()
		Me.ToolButtonExportCSV = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolButtonExportHTML = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolButtonExportTXT = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolButtonExportXML = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolButtonExportSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolButtonExportClipboard = New System.Windows.Forms.ToolStripMenuItem()
		Me.PictureTool = New System.Windows.Forms.PictureBox()
		Me.LabelTool = New System.Windows.Forms.Label()
		Me.TabDataType = New System.Windows.Forms.TabControl()
		Me.TabPageFile = New System.Windows.Forms.TabPage()
		Me.PictureIconFile = New System.Windows.Forms.PictureBox()
		Me.LabelFileDetails = New System.Windows.Forms.Label()
		Me.ListFileDetail = New System.Windows.Forms.ListView()
		Me.ColumnHeaderInfo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeaderValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ImageListTab = New System.Windows.Forms.ImageList(Me.components)
		Me.LabelRIPEMD160 = New System.Windows.Forms.Label()
		Me.TabPageDirectory = New System.Windows.Forms.TabPage()
		Me.TabDirectory = New System.Windows.Forms.TabControl()
		Me.TabPageDirectoryResult = New System.Windows.Forms.TabPage()
		Me.ListDirectoryFile = New System.Windows.Forms.ListView()
		Me.ColumnFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnChecksum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ToolCommandFolderBar = New System.Windows.Forms.ToolStrip()
		Me.ToolButtonInfo = New System.Windows.Forms.ToolStripButton()
		Me.ToolFilesSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolButtonOpen = New System.Windows.Forms.ToolStripButton()
		Me.ToolButtonCopy = New System.Windows.Forms.ToolStripButton()
		Me.ToolButtonRename = New System.Windows.Forms.ToolStripButton()
		Me.ToolFilesSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolButtonDelete = New System.Windows.Forms.ToolStripButton()
		Me.ToolButtonDuplicateResult = New System.Windows.Forms.ToolStripButton()
		Me.PanelFileListInfo = New System.Windows.Forms.Panel()
		Me.LabelFileDirectory = New System.Windows.Forms.Label()
		Me.LabelFilesVolumeValue = New System.Windows.Forms.Label()
		Me.LabelFilesVolume = New System.Windows.Forms.Label()
		Me.LabelFilesCount = New System.Windows.Forms.Label()
		Me.LabelDirectoriesCount = New System.Windows.Forms.Label()
		Me.LabelDirectoriesCountValue = New System.Windows.Forms.Label()
		Me.LabelFilesCountValue = New System.Windows.Forms.Label()
		Me.TabPageDirectoryCompare = New System.Windows.Forms.TabPage()
		Me.ListDirectoryFile2 = New System.Windows.Forms.ListView()
		Me.ColumnFileCompare = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnChecksumCompare = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnSizeCompare = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnDateCompare = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.PanelFileListCompare = New System.Windows.Forms.Panel()
		Me.LabelFileDirectory2 = New System.Windows.Forms.Label()
		Me.LabelDirectory2 = New System.Windows.Forms.Label()
		Me.LabelFilesVolumeValue2 = New System.Windows.Forms.Label()
		Me.LabelFilesVolume2 = New System.Windows.Forms.Label()
		Me.LabelDirectoriesCount2 = New System.Windows.Forms.Label()
		Me.LabelDirectoriesCountValue2 = New System.Windows.Forms.Label()
		Me.TextDirectory2 = New System.Windows.Forms.TextBox()
		Me.LabelFilesCount2 = New System.Windows.Forms.Label()
		Me.LabelFilesCountValue2 = New System.Windows.Forms.Label()
		Me.TabPageDirectorySize = New System.Windows.Forms.TabPage()
		Me.LabelDirInfoPath = New System.Windows.Forms.Label()
		Me.ListDirectoryInfo = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.TreeViewDirectories = New System.Windows.Forms.TreeView()
		Me.TabPageDirectoryStatistic = New System.Windows.Forms.TabPage()
		Me.ChartDataFile = New System.Windows.Forms.DataVisualization.Charting.Chart()
		Me.PanelStatisticChart = New System.Windows.Forms.Panel()
		Me.RadioStatisticVolume = New System.Windows.Forms.RadioButton()
		Me.RadioStatisticType = New System.Windows.Forms.RadioButton()
		Me.PanelStatisticLists = New System.Windows.Forms.Panel()
		Me.ListExtensionCounter = New System.Windows.Forms.ListView()
		Me.ColumnStatisticExtension = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnStatisticCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnStatisticVolume = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ListExtensionTotal = New System.Windows.Forms.ListView()
		Me.ColumnTotalExt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnTotalCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnTotalVolume = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.PanelDirectorySelection = New System.Windows.Forms.Panel()
		Me.LabelDirectory = New System.Windows.Forms.Label()
		Me.TextDirectory = New System.Windows.Forms.TextBox()
		Me.TabPageOption = New System.Windows.Forms.TabPage()
		Me.TabPreferences = New System.Windows.Forms.TabControl()
		Me.TabPageSetting = New System.Windows.Forms.TabPage()
		Me.ListLanguageSelection = New System.Windows.Forms.ComboBox()
		Me.GroupDirPreferences = New System.Windows.Forms.GroupBox()
		Me.CheckFilterExploration = New System.Windows.Forms.CheckBox()
		Me.CheckTreeSize = New System.Windows.Forms.CheckBox()
		Me.CheckBackgroundMode = New System.Windows.Forms.CheckBox()
		Me.ListChecksumAlgorithm = New System.Windows.Forms.ComboBox()
		Me.LabelChecksumAlgorithm = New System.Windows.Forms.Label()
		Me.CheckSubDirectory = New System.Windows.Forms.CheckBox()
		Me.LabelLanguage = New System.Windows.Forms.Label()
		Me.CheckSavePreferences = New System.Windows.Forms.CheckBox()
		Me.CheckOpenExport = New System.Windows.Forms.CheckBox()
		Me.CheckIncludeDirectory = New System.Windows.Forms.CheckBox()
		Me.TabPageColors = New System.Windows.Forms.TabPage()
		Me.CheckColorLargeFiles = New System.Windows.Forms.CheckBox()
		Me.PanelDirFileCompareDuplicate = New System.Windows.Forms.Panel()
		Me.LabelDirFileCompareDuplicate = New System.Windows.Forms.Label()
		Me.ButtonDirFileCompareDuplicate = New System.Windows.Forms.Button()
		Me.PanelDirFileCompareSingle = New System.Windows.Forms.Panel()
		Me.LabelDirFileCompareSingle = New System.Windows.Forms.Label()
		Me.ButtonDirFileCompareSingle = New System.Windows.Forms.Button()
		Me.PanelDuplicateFileOther = New System.Windows.Forms.Panel()
		Me.LabelDuplicateFileOther = New System.Windows.Forms.Label()
		Me.PanelDuplicateFile = New System.Windows.Forms.Panel()
		Me.LabelDuplicateFile = New System.Windows.Forms.Label()
		Me.PanelFileSizeGBcolor = New System.Windows.Forms.Panel()
		Me.LabelFileSizeGBcolor = New System.Windows.Forms.Label()
		Me.PanelFileSizeMB = New System.Windows.Forms.Panel()
		Me.LabelFileSizeMBcolor = New System.Windows.Forms.Label()
		Me.ButtonFileSizeMBcolor = New System.Windows.Forms.Button()
		Me.PanelDurationOldFiles = New System.Windows.Forms.Panel()
		Me.DurationBarOldFiles = New System.Windows.Forms.TrackBar()
		Me.ValueDurationOldFiles = New System.Windows.Forms.Label()
		Me.LabelDurationOldFiles = New System.Windows.Forms.Label()
		Me.TabPageWeb = New System.Windows.Forms.TabPage()
		Me.WebBrowserApp = New System.Windows.Forms.WebBrowser()
		Me.bgWrkrList = New System.ComponentModel.BackgroundWorker()
		Me.MainStatusStrip = New System.Windows.Forms.StatusStrip()
		Me.StatusChrono = New System.Windows.Forms.ToolStripStatusLabel()
		Me.StatusStop = New System.Windows.Forms.ToolStripStatusLabel()
		Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar()
		Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ListError = New System.Windows.Forms.ListView()
		Me.ColumnErrorHour = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnErrorMsg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnErrorInfo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnErrorSource = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.PanelTitle = New System.Windows.Forms.Panel()
		Me.bgWrkrTable = New System.ComponentModel.BackgroundWorker()
		Me.TimerChrono = New System.Windows.Forms.Timer(Me.components)
		Me.TimerUndisplay = New System.Windows.Forms.Timer(Me.components)
		Me.PanelErrorView = New System.Windows.Forms.Panel()
		Me.ToolErrorBar = New System.Windows.Forms.ToolStrip()
		Me.ToolErrorExport = New System.Windows.Forms.ToolStripButton()
		Me.ToolErrorHide = New System.Windows.Forms.ToolStripButton()
		Me.ToolErrorClear = New System.Windows.Forms.ToolStripButton()
		Me.ToolMainBar.SuspendLayout
		CType(Me.PictureTool,System.ComponentModel.ISupportInitialize).BeginInit
		Me.TabDataType.SuspendLayout
		Me.TabPageFile.SuspendLayout
		CType(Me.PictureIconFile,System.ComponentModel.ISupportInitialize).BeginInit
		Me.TabPageDirectory.SuspendLayout
		Me.TabDirectory.SuspendLayout
		Me.TabPageDirectoryResult.SuspendLayout
		Me.ToolCommandFolderBar.SuspendLayout
		Me.PanelFileListInfo.SuspendLayout
		Me.TabPageDirectoryCompare.SuspendLayout
		Me.PanelFileListCompare.SuspendLayout
		Me.TabPageDirectorySize.SuspendLayout
		Me.TabPageDirectoryStatistic.SuspendLayout
		CType(Me.ChartDataFile,System.ComponentModel.ISupportInitialize).BeginInit
		Me.PanelStatisticChart.SuspendLayout
		Me.PanelStatisticLists.SuspendLayout
		Me.PanelDirectorySelection.SuspendLayout
		Me.TabPageOption.SuspendLayout
		Me.TabPreferences.SuspendLayout
		Me.TabPageSetting.SuspendLayout
		Me.GroupDirPreferences.SuspendLayout
		Me.TabPageColors.SuspendLayout
		Me.PanelDirFileCompareDuplicate.SuspendLayout
		Me.PanelDirFileCompareSingle.SuspendLayout
		Me.PanelDuplicateFileOther.SuspendLayout
		Me.PanelDuplicateFile.SuspendLayout
		Me.PanelFileSizeGBcolor.SuspendLayout
		Me.PanelFileSizeMB.SuspendLayout
		Me.PanelDurationOldFiles.SuspendLayout
		CType(Me.DurationBarOldFiles,System.ComponentModel.ISupportInitialize).BeginInit
		Me.TabPageWeb.SuspendLayout
		Me.MainStatusStrip.SuspendLayout
		Me.PanelTitle.SuspendLayout
		Me.PanelErrorView.SuspendLayout
		Me.ToolErrorBar.SuspendLayout
		Me.SuspendLayout
		'
		'TextFile
		'
		Me.TextFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextFile.Location = New System.Drawing.Point(81, 23)
		Me.TextFile.Name = "TextFile"
		Me.TextFile.Size = New System.Drawing.Size(535, 21)
		Me.TextFile.TabIndex = 8
		'
		'ButtonFileSelect
		'
		Me.ButtonFileSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonFileSelect.FlatAppearance.BorderSize = 0
		Me.ButtonFileSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonFileSelect.Image = CType(resources.GetObject("ButtonFileSelect.Image"),System.Drawing.Image)
		Me.ButtonFileSelect.Location = New System.Drawing.Point(622, 17)
		Me.ButtonFileSelect.Name = "ButtonFileSelect"
		Me.ButtonFileSelect.Size = New System.Drawing.Size(30, 30)
		Me.ButtonFileSelect.TabIndex = 9
		Me.ToolTipLanguage.SetToolTip(Me.ButtonFileSelect, "Click to select one file...")
		Me.ButtonFileSelect.UseVisualStyleBackColor = true
		'
		'LabelFile
		'
		Me.LabelFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.LabelFile.AutoEllipsis = true
		Me.LabelFile.BackColor = System.Drawing.Color.Transparent
		Me.LabelFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFile.Location = New System.Drawing.Point(6, 5)
		Me.LabelFile.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFile.Name = "LabelFile"
		Me.LabelFile.Size = New System.Drawing.Size(543, 15)
		Me.LabelFile.TabIndex = 10
		Me.LabelFile.Text = "File path and name"
		Me.LabelFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TextMD5
		'
		Me.TextMD5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextMD5.Location = New System.Drawing.Point(81, 51)
		Me.TextMD5.Name = "TextMD5"
		Me.TextMD5.ReadOnly = true
		Me.TextMD5.Size = New System.Drawing.Size(571, 21)
		Me.TextMD5.TabIndex = 11
		Me.ToolTipLanguage.SetToolTip(Me.TextMD5, "Right mouse click to copy content")
		'
		'TextSHA1
		'
		Me.TextSHA1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextSHA1.Location = New System.Drawing.Point(81, 79)
		Me.TextSHA1.Name = "TextSHA1"
		Me.TextSHA1.ReadOnly = true
		Me.TextSHA1.Size = New System.Drawing.Size(571, 21)
		Me.TextSHA1.TabIndex = 12
		Me.ToolTipLanguage.SetToolTip(Me.TextSHA1, "Right mouse click to copy content")
		'
		'LabelMD5
		'
		Me.LabelMD5.BackColor = System.Drawing.Color.Transparent
		Me.LabelMD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelMD5.Location = New System.Drawing.Point(6, 51)
		Me.LabelMD5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelMD5.Name = "LabelMD5"
		Me.LabelMD5.Size = New System.Drawing.Size(70, 16)
		Me.LabelMD5.TabIndex = 13
		Me.LabelMD5.Text = "MD5"
		Me.LabelMD5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelSHA1
		'
		Me.LabelSHA1.BackColor = System.Drawing.Color.Transparent
		Me.LabelSHA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelSHA1.Location = New System.Drawing.Point(6, 79)
		Me.LabelSHA1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelSHA1.Name = "LabelSHA1"
		Me.LabelSHA1.Size = New System.Drawing.Size(70, 16)
		Me.LabelSHA1.TabIndex = 14
		Me.LabelSHA1.Text = "SHA-1"
		Me.LabelSHA1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelSHA256
		'
		Me.LabelSHA256.BackColor = System.Drawing.Color.Transparent
		Me.LabelSHA256.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelSHA256.Location = New System.Drawing.Point(6, 105)
		Me.LabelSHA256.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelSHA256.Name = "LabelSHA256"
		Me.LabelSHA256.Size = New System.Drawing.Size(70, 16)
		Me.LabelSHA256.TabIndex = 16
		Me.LabelSHA256.Text = "SHA-256"
		Me.LabelSHA256.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TextSHA256
		'
		Me.TextSHA256.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextSHA256.Location = New System.Drawing.Point(81, 105)
		Me.TextSHA256.Name = "TextSHA256"
		Me.TextSHA256.ReadOnly = true
		Me.TextSHA256.Size = New System.Drawing.Size(571, 21)
		Me.TextSHA256.TabIndex = 15
		Me.ToolTipLanguage.SetToolTip(Me.TextSHA256, "Right mouse click to copy content")
		'
		'LabelSHA512
		'
		Me.LabelSHA512.BackColor = System.Drawing.Color.Transparent
		Me.LabelSHA512.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelSHA512.Location = New System.Drawing.Point(6, 131)
		Me.LabelSHA512.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelSHA512.Name = "LabelSHA512"
		Me.LabelSHA512.Size = New System.Drawing.Size(70, 16)
		Me.LabelSHA512.TabIndex = 18
		Me.LabelSHA512.Text = "SHA-512"
		Me.LabelSHA512.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TextSHA512
		'
		Me.TextSHA512.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextSHA512.Location = New System.Drawing.Point(81, 131)
		Me.TextSHA512.Name = "TextSHA512"
		Me.TextSHA512.ReadOnly = true
		Me.TextSHA512.Size = New System.Drawing.Size(571, 21)
		Me.TextSHA512.TabIndex = 17
		Me.ToolTipLanguage.SetToolTip(Me.TextSHA512, "Right mouse click to copy content")
		'
		'ButtonDirectorySelect
		'
		Me.ButtonDirectorySelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonDirectorySelect.FlatAppearance.BorderSize = 0
		Me.ButtonDirectorySelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirectorySelect.Image = CType(resources.GetObject("ButtonDirectorySelect.Image"),System.Drawing.Image)
		Me.ButtonDirectorySelect.Location = New System.Drawing.Point(594, 14)
		Me.ButtonDirectorySelect.Name = "ButtonDirectorySelect"
		Me.ButtonDirectorySelect.Size = New System.Drawing.Size(30, 30)
		Me.ButtonDirectorySelect.TabIndex = 12
		Me.ToolTipLanguage.SetToolTip(Me.ButtonDirectorySelect, "Click to select one folder...")
		Me.ButtonDirectorySelect.UseVisualStyleBackColor = true
		'
		'TextExplorationFilter
		'
		Me.TextExplorationFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextExplorationFilter.Enabled = false
		Me.TextExplorationFilter.Location = New System.Drawing.Point(254, 78)
		Me.TextExplorationFilter.Name = "TextExplorationFilter"
		Me.TextExplorationFilter.Size = New System.Drawing.Size(380, 21)
		Me.TextExplorationFilter.TabIndex = 18
		Me.TextExplorationFilter.Text = "exe, pdf, jpg, png, gif, doc, docx, html, xml, txt, csv, zip, pptx, xlsm"
		Me.ToolTipLanguage.SetToolTip(Me.TextExplorationFilter, "Set empty for all files or add extension and comma to separate value")
		'
		'ButtonDirectoryExplore
		'
		Me.ButtonDirectoryExplore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonDirectoryExplore.Enabled = false
		Me.ButtonDirectoryExplore.FlatAppearance.BorderSize = 0
		Me.ButtonDirectoryExplore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirectoryExplore.Image = CType(resources.GetObject("ButtonDirectoryExplore.Image"),System.Drawing.Image)
		Me.ButtonDirectoryExplore.Location = New System.Drawing.Point(630, 14)
		Me.ButtonDirectoryExplore.Name = "ButtonDirectoryExplore"
		Me.ButtonDirectoryExplore.Size = New System.Drawing.Size(30, 30)
		Me.ButtonDirectoryExplore.TabIndex = 20
		Me.ToolTipLanguage.SetToolTip(Me.ButtonDirectoryExplore, "Launch folder exploring...")
		Me.ButtonDirectoryExplore.UseVisualStyleBackColor = true
		'
		'ButtonDirectoryCompare
		'
		Me.ButtonDirectoryCompare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonDirectoryCompare.Enabled = false
		Me.ButtonDirectoryCompare.FlatAppearance.BorderSize = 0
		Me.ButtonDirectoryCompare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirectoryCompare.Image = CType(resources.GetObject("ButtonDirectoryCompare.Image"),System.Drawing.Image)
		Me.ButtonDirectoryCompare.Location = New System.Drawing.Point(614, 16)
		Me.ButtonDirectoryCompare.Name = "ButtonDirectoryCompare"
		Me.ButtonDirectoryCompare.Size = New System.Drawing.Size(30, 30)
		Me.ButtonDirectoryCompare.TabIndex = 24
		Me.ToolTipLanguage.SetToolTip(Me.ButtonDirectoryCompare, "Launch folder comparing...")
		Me.ButtonDirectoryCompare.UseVisualStyleBackColor = true
		'
		'ButtonDirectorySelect2
		'
		Me.ButtonDirectorySelect2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonDirectorySelect2.Enabled = false
		Me.ButtonDirectorySelect2.FlatAppearance.BorderSize = 0
		Me.ButtonDirectorySelect2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirectorySelect2.Image = CType(resources.GetObject("ButtonDirectorySelect2.Image"),System.Drawing.Image)
		Me.ButtonDirectorySelect2.Location = New System.Drawing.Point(578, 16)
		Me.ButtonDirectorySelect2.Name = "ButtonDirectorySelect2"
		Me.ButtonDirectorySelect2.Size = New System.Drawing.Size(30, 30)
		Me.ButtonDirectorySelect2.TabIndex = 22
		Me.ToolTipLanguage.SetToolTip(Me.ButtonDirectorySelect2, "Click to select the second one folder...")
		Me.ButtonDirectorySelect2.UseVisualStyleBackColor = true
		'
		'TextRIPEMD160
		'
		Me.TextRIPEMD160.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextRIPEMD160.Location = New System.Drawing.Point(81, 157)
		Me.TextRIPEMD160.Name = "TextRIPEMD160"
		Me.TextRIPEMD160.ReadOnly = true
		Me.TextRIPEMD160.Size = New System.Drawing.Size(571, 21)
		Me.TextRIPEMD160.TabIndex = 19
		Me.ToolTipLanguage.SetToolTip(Me.TextRIPEMD160, "Right mouse click to copy content")
		'
		'ButtonAddLanguageFile
		'
		Me.ButtonAddLanguageFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ButtonAddLanguageFile.FlatAppearance.BorderSize = 0
		Me.ButtonAddLanguageFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonAddLanguageFile.Image = CType(resources.GetObject("ButtonAddLanguageFile.Image"),System.Drawing.Image)
		Me.ButtonAddLanguageFile.Location = New System.Drawing.Point(499, 11)
		Me.ButtonAddLanguageFile.Name = "ButtonAddLanguageFile"
		Me.ButtonAddLanguageFile.Size = New System.Drawing.Size(30, 30)
		Me.ButtonAddLanguageFile.TabIndex = 22
		Me.ToolTipLanguage.SetToolTip(Me.ButtonAddLanguageFile, "Click here to get language resources file...")
		Me.ButtonAddLanguageFile.UseVisualStyleBackColor = true
		'
		'CheckUsingMyDocuments
		'
		Me.CheckUsingMyDocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckUsingMyDocuments.AutoEllipsis = true
		Me.CheckUsingMyDocuments.FlatAppearance.BorderSize = 0
		Me.CheckUsingMyDocuments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckUsingMyDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckUsingMyDocuments.Location = New System.Drawing.Point(12, 74)
		Me.CheckUsingMyDocuments.Name = "CheckUsingMyDocuments"
		Me.CheckUsingMyDocuments.Size = New System.Drawing.Size(632, 21)
		Me.CheckUsingMyDocuments.TabIndex = 23
		Me.CheckUsingMyDocuments.Text = "Use the My Documents folder for external files."
		Me.ToolTipLanguage.SetToolTip(Me.CheckUsingMyDocuments, "Otherwise the directory of the executable will be used - Attention to access righ"& _ 
        "ts!")
		Me.CheckUsingMyDocuments.UseVisualStyleBackColor = true
		'
		'ButtonOldFilesColor
		'
		Me.ButtonOldFilesColor.BackColor = System.Drawing.Color.NavajoWhite
		Me.ButtonOldFilesColor.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonOldFilesColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonOldFilesColor.Location = New System.Drawing.Point(3, 3)
		Me.ButtonOldFilesColor.Name = "ButtonOldFilesColor"
		Me.ButtonOldFilesColor.Size = New System.Drawing.Size(29, 33)
		Me.ButtonOldFilesColor.TabIndex = 29
		Me.ToolTipLanguage.SetToolTip(Me.ButtonOldFilesColor, "Change the dedicated color...")
		Me.ButtonOldFilesColor.UseVisualStyleBackColor = false
		'
		'CheckDuplicateFileWhite
		'
		Me.CheckDuplicateFileWhite.AutoSize = true
		Me.CheckDuplicateFileWhite.BackColor = System.Drawing.Color.White
		Me.CheckDuplicateFileWhite.Checked = true
		Me.CheckDuplicateFileWhite.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckDuplicateFileWhite.Dock = System.Windows.Forms.DockStyle.Right
		Me.CheckDuplicateFileWhite.Location = New System.Drawing.Point(590, 3)
		Me.CheckDuplicateFileWhite.Name = "CheckDuplicateFileWhite"
		Me.CheckDuplicateFileWhite.Size = New System.Drawing.Size(15, 22)
		Me.CheckDuplicateFileWhite.TabIndex = 31
		Me.ToolTipLanguage.SetToolTip(Me.CheckDuplicateFileWhite, "Foreground color is set White or default")
		Me.CheckDuplicateFileWhite.UseVisualStyleBackColor = false
		'
		'CheckDuplicateFileOtherWhite
		'
		Me.CheckDuplicateFileOtherWhite.AutoSize = true
		Me.CheckDuplicateFileOtherWhite.BackColor = System.Drawing.Color.White
		Me.CheckDuplicateFileOtherWhite.Checked = true
		Me.CheckDuplicateFileOtherWhite.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckDuplicateFileOtherWhite.Dock = System.Windows.Forms.DockStyle.Right
		Me.CheckDuplicateFileOtherWhite.Location = New System.Drawing.Point(590, 3)
		Me.CheckDuplicateFileOtherWhite.Name = "CheckDuplicateFileOtherWhite"
		Me.CheckDuplicateFileOtherWhite.Size = New System.Drawing.Size(15, 22)
		Me.CheckDuplicateFileOtherWhite.TabIndex = 32
		Me.ToolTipLanguage.SetToolTip(Me.CheckDuplicateFileOtherWhite, "Foreground color is set White or default")
		Me.CheckDuplicateFileOtherWhite.UseVisualStyleBackColor = false
		'
		'ButtonFoldersSwap
		'
		Me.ButtonFoldersSwap.Enabled = false
		Me.ButtonFoldersSwap.FlatAppearance.BorderSize = 0
		Me.ButtonFoldersSwap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonFoldersSwap.Image = CType(resources.GetObject("ButtonFoldersSwap.Image"),System.Drawing.Image)
		Me.ButtonFoldersSwap.Location = New System.Drawing.Point(6, 16)
		Me.ButtonFoldersSwap.Name = "ButtonFoldersSwap"
		Me.ButtonFoldersSwap.Size = New System.Drawing.Size(30, 30)
		Me.ButtonFoldersSwap.TabIndex = 33
		Me.ToolTipLanguage.SetToolTip(Me.ButtonFoldersSwap, "Click here to swap first and second folders")
		Me.ButtonFoldersSwap.UseVisualStyleBackColor = true
		'
		'ButtonDuplicateFile
		'
		Me.ButtonDuplicateFile.BackColor = System.Drawing.Color.DarkBlue
		Me.ButtonDuplicateFile.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonDuplicateFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDuplicateFile.Location = New System.Drawing.Point(3, 3)
		Me.ButtonDuplicateFile.Name = "ButtonDuplicateFile"
		Me.ButtonDuplicateFile.Size = New System.Drawing.Size(29, 22)
		Me.ButtonDuplicateFile.TabIndex = 29
		Me.ButtonDuplicateFile.UseVisualStyleBackColor = false
		'
		'ButtonFileSizeGBcolor
		'
		Me.ButtonFileSizeGBcolor.BackColor = System.Drawing.Color.Red
		Me.ButtonFileSizeGBcolor.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonFileSizeGBcolor.Enabled = false
		Me.ButtonFileSizeGBcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonFileSizeGBcolor.Location = New System.Drawing.Point(3, 3)
		Me.ButtonFileSizeGBcolor.Name = "ButtonFileSizeGBcolor"
		Me.ButtonFileSizeGBcolor.Size = New System.Drawing.Size(29, 22)
		Me.ButtonFileSizeGBcolor.TabIndex = 29
		Me.ButtonFileSizeGBcolor.UseVisualStyleBackColor = false
		'
		'ButtonDuplicateFileOther
		'
		Me.ButtonDuplicateFileOther.BackColor = System.Drawing.Color.DarkOliveGreen
		Me.ButtonDuplicateFileOther.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonDuplicateFileOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDuplicateFileOther.Location = New System.Drawing.Point(3, 3)
		Me.ButtonDuplicateFileOther.Name = "ButtonDuplicateFileOther"
		Me.ButtonDuplicateFileOther.Size = New System.Drawing.Size(29, 22)
		Me.ButtonDuplicateFileOther.TabIndex = 29
		Me.ButtonDuplicateFileOther.UseVisualStyleBackColor = false
		'
		'CheckColorOldFiles
		'
		Me.CheckColorOldFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckColorOldFiles.AutoEllipsis = true
		Me.CheckColorOldFiles.BackColor = System.Drawing.Color.Transparent
		Me.CheckColorOldFiles.FlatAppearance.BorderSize = 0
		Me.CheckColorOldFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckColorOldFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckColorOldFiles.Location = New System.Drawing.Point(11, 5)
		Me.CheckColorOldFiles.Name = "CheckColorOldFiles"
		Me.CheckColorOldFiles.Size = New System.Drawing.Size(638, 21)
		Me.CheckColorOldFiles.TabIndex = 24
		Me.CheckColorOldFiles.Text = "On folder exploring, the old files are highlighted with a dedicated background co"& _ 
    "lor:"
		Me.CheckColorOldFiles.UseVisualStyleBackColor = false
		'
		'ToolMainBar
		'
		Me.ToolMainBar.AllowMerge = false
		Me.ToolMainBar.BackColor = System.Drawing.Color.Transparent
		Me.ToolMainBar.Dock = System.Windows.Forms.DockStyle.Left
		Me.ToolMainBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolMainBar.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.ToolMainBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonExit, Me.ToolMainSeparator1, Me.ToolButtonAbout, Me.ToolButtonHelp, Me.ToolMainSeparator2, Me.ToolButtonSettings, Me.ToolButtonExport})
		Me.ToolMainBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
		Me.ToolMainBar.Location = New System.Drawing.Point(3, 3)
		Me.ToolMainBar.Name = "ToolMainBar"
		Me.ToolMainBar.Size = New System.Drawing.Size(58, 575)
		Me.ToolMainBar.TabIndex = 19
		'
		'ToolButtonExit
		'
		Me.ToolButtonExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolButtonExit.Image = CType(resources.GetObject("ToolButtonExit.Image"),System.Drawing.Image)
		Me.ToolButtonExit.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonExit.Name = "ToolButtonExit"
		Me.ToolButtonExit.Size = New System.Drawing.Size(55, 51)
		Me.ToolButtonExit.Text = "Exit"
		Me.ToolButtonExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ToolButtonExit.ToolTipText = "Exit software"
		'
		'ToolMainSeparator1
		'
		Me.ToolMainSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolMainSeparator1.Name = "ToolMainSeparator1"
		Me.ToolMainSeparator1.Size = New System.Drawing.Size(55, 6)
		'
		'ToolButtonAbout
		'
		Me.ToolButtonAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolButtonAbout.Image = CType(resources.GetObject("ToolButtonAbout.Image"),System.Drawing.Image)
		Me.ToolButtonAbout.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonAbout.Name = "ToolButtonAbout"
		Me.ToolButtonAbout.Size = New System.Drawing.Size(55, 51)
		Me.ToolButtonAbout.Text = "About..."
		Me.ToolButtonAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ToolButtonAbout.ToolTipText = "About the software..."
		'
		'ToolButtonHelp
		'
		Me.ToolButtonHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolButtonHelp.Image = CType(resources.GetObject("ToolButtonHelp.Image"),System.Drawing.Image)
		Me.ToolButtonHelp.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonHelp.Name = "ToolButtonHelp"
		Me.ToolButtonHelp.Size = New System.Drawing.Size(55, 51)
		Me.ToolButtonHelp.Text = "Help"
		Me.ToolButtonHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ToolButtonHelp.ToolTipText = "Display software web page..."
		'
		'ToolMainSeparator2
		'
		Me.ToolMainSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolMainSeparator2.Name = "ToolMainSeparator2"
		Me.ToolMainSeparator2.Size = New System.Drawing.Size(55, 6)
		'
		'ToolButtonSettings
		'
		Me.ToolButtonSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolButtonSettings.Image = CType(resources.GetObject("ToolButtonSettings.Image"),System.Drawing.Image)
		Me.ToolButtonSettings.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonSettings.Name = "ToolButtonSettings"
		Me.ToolButtonSettings.Size = New System.Drawing.Size(55, 51)
		Me.ToolButtonSettings.Text = "Settings"
		Me.ToolButtonSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'ToolButtonExport
		'
		Me.ToolButtonExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonExportCSV, Me.ToolButtonExportHTML, Me.ToolButtonExportTXT, Me.ToolButtonExportXML, Me.ToolButtonExportSeparator, Me.ToolButtonExportClipboard})
		Me.ToolButtonExport.Image = CType(resources.GetObject("ToolButtonExport.Image"),System.Drawing.Image)
		Me.ToolButtonExport.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonExport.Name = "ToolButtonExport"
		Me.ToolButtonExport.Size = New System.Drawing.Size(55, 51)
		Me.ToolButtonExport.Text = "Export"
		Me.ToolButtonExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ToolButtonExport.ToolTipText = "Export Checksum values to..."
		'
		'ToolButtonExportCSV
		'
		Me.ToolButtonExportCSV.Name = "ToolButtonExportCSV"
		Me.ToolButtonExportCSV.ShortcutKeys = System.Windows.Forms.Keys.F5
		Me.ToolButtonExportCSV.Size = New System.Drawing.Size(145, 22)
		Me.ToolButtonExportCSV.Text = "&CSV..."
		'
		'ToolButtonExportHTML
		'
		Me.ToolButtonExportHTML.Name = "ToolButtonExportHTML"
		Me.ToolButtonExportHTML.ShortcutKeys = System.Windows.Forms.Keys.F6
		Me.ToolButtonExportHTML.Size = New System.Drawing.Size(145, 22)
		Me.ToolButtonExportHTML.Text = "&HTML..."
		'
		'ToolButtonExportTXT
		'
		Me.ToolButtonExportTXT.Name = "ToolButtonExportTXT"
		Me.ToolButtonExportTXT.ShortcutKeys = System.Windows.Forms.Keys.F7
		Me.ToolButtonExportTXT.Size = New System.Drawing.Size(145, 22)
		Me.ToolButtonExportTXT.Text = "&TXT..."
		'
		'ToolButtonExportXML
		'
		Me.ToolButtonExportXML.Name = "ToolButtonExportXML"
		Me.ToolButtonExportXML.ShortcutKeys = System.Windows.Forms.Keys.F8
		Me.ToolButtonExportXML.Size = New System.Drawing.Size(145, 22)
		Me.ToolButtonExportXML.Text = "&XML..."
		'
		'ToolButtonExportSeparator
		'
		Me.ToolButtonExportSeparator.Name = "ToolButtonExportSeparator"
		Me.ToolButtonExportSeparator.Size = New System.Drawing.Size(142, 6)
		'
		'ToolButtonExportClipboard
		'
		Me.ToolButtonExportClipboard.Name = "ToolButtonExportClipboard"
		Me.ToolButtonExportClipboard.ShortcutKeys = System.Windows.Forms.Keys.F9
		Me.ToolButtonExportClipboard.Size = New System.Drawing.Size(145, 22)
		Me.ToolButtonExportClipboard.Text = "Cli&pboard"
		'
		'PictureTool
		'
		Me.PictureTool.Dock = System.Windows.Forms.DockStyle.Right
		Me.PictureTool.Image = CType(resources.GetObject("PictureTool.Image"),System.Drawing.Image)
		Me.PictureTool.Location = New System.Drawing.Point(611, 3)
		Me.PictureTool.Name = "PictureTool"
		Me.PictureTool.Size = New System.Drawing.Size(64, 63)
		Me.PictureTool.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureTool.TabIndex = 20
		Me.PictureTool.TabStop = false
		'
		'LabelTool
		'
		Me.LabelTool.AutoEllipsis = true
		Me.LabelTool.BackColor = System.Drawing.Color.Transparent
		Me.LabelTool.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelTool.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelTool.Location = New System.Drawing.Point(3, 3)
		Me.LabelTool.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelTool.Name = "LabelTool"
		Me.LabelTool.Size = New System.Drawing.Size(608, 63)
		Me.LabelTool.TabIndex = 21
		Me.LabelTool.Text = "File Checksum Utility is a freeware. It calculates hash values of files."
		Me.LabelTool.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabDataType
		'
		Me.TabDataType.Controls.Add(Me.TabPageFile)
		Me.TabDataType.Controls.Add(Me.TabPageDirectory)
		Me.TabDataType.Controls.Add(Me.TabPageOption)
		Me.TabDataType.Controls.Add(Me.TabPageWeb)
		Me.TabDataType.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabDataType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.TabDataType.ImageList = Me.ImageListTab
		Me.TabDataType.Location = New System.Drawing.Point(61, 72)
		Me.TabDataType.Name = "TabDataType"
		Me.TabDataType.SelectedIndex = 0
		Me.TabDataType.Size = New System.Drawing.Size(678, 402)
		Me.TabDataType.TabIndex = 22
		'
		'TabPageFile
		'
		Me.TabPageFile.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageFile.Controls.Add(Me.PictureIconFile)
		Me.TabPageFile.Controls.Add(Me.LabelFileDetails)
		Me.TabPageFile.Controls.Add(Me.ListFileDetail)
		Me.TabPageFile.Controls.Add(Me.LabelRIPEMD160)
		Me.TabPageFile.Controls.Add(Me.TextRIPEMD160)
		Me.TabPageFile.Controls.Add(Me.TextMD5)
		Me.TabPageFile.Controls.Add(Me.ButtonFileSelect)
		Me.TabPageFile.Controls.Add(Me.TextFile)
		Me.TabPageFile.Controls.Add(Me.LabelFile)
		Me.TabPageFile.Controls.Add(Me.LabelSHA512)
		Me.TabPageFile.Controls.Add(Me.TextSHA1)
		Me.TabPageFile.Controls.Add(Me.TextSHA512)
		Me.TabPageFile.Controls.Add(Me.LabelMD5)
		Me.TabPageFile.Controls.Add(Me.LabelSHA256)
		Me.TabPageFile.Controls.Add(Me.LabelSHA1)
		Me.TabPageFile.Controls.Add(Me.TextSHA256)
		Me.TabPageFile.ImageKey = "File"
		Me.TabPageFile.Location = New System.Drawing.Point(4, 24)
		Me.TabPageFile.Name = "TabPageFile"
		Me.TabPageFile.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageFile.Size = New System.Drawing.Size(670, 374)
		Me.TabPageFile.TabIndex = 0
		Me.TabPageFile.Text = "File"
		'
		'PictureIconFile
		'
		Me.PictureIconFile.Location = New System.Drawing.Point(30, 226)
		Me.PictureIconFile.Name = "PictureIconFile"
		Me.PictureIconFile.Size = New System.Drawing.Size(36, 36)
		Me.PictureIconFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.PictureIconFile.TabIndex = 23
		Me.PictureIconFile.TabStop = false
		Me.PictureIconFile.Visible = false
		'
		'LabelFileDetails
		'
		Me.LabelFileDetails.BackColor = System.Drawing.Color.Transparent
		Me.LabelFileDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFileDetails.Location = New System.Drawing.Point(5, 197)
		Me.LabelFileDetails.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFileDetails.Name = "LabelFileDetails"
		Me.LabelFileDetails.Size = New System.Drawing.Size(70, 16)
		Me.LabelFileDetails.TabIndex = 22
		Me.LabelFileDetails.Text = "File Details"
		Me.LabelFileDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ListFileDetail
		'
		Me.ListFileDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ListFileDetail.BackColor = System.Drawing.SystemColors.Window
		Me.ListFileDetail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderInfo, Me.ColumnHeaderValue})
		Me.ListFileDetail.FullRowSelect = true
		Me.ListFileDetail.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListFileDetail.HideSelection = false
		Me.ListFileDetail.Location = New System.Drawing.Point(81, 197)
		Me.ListFileDetail.MultiSelect = false
		Me.ListFileDetail.Name = "ListFileDetail"
		Me.ListFileDetail.ShowItemToolTips = true
		Me.ListFileDetail.Size = New System.Drawing.Size(571, 171)
		Me.ListFileDetail.SmallImageList = Me.ImageListTab
		Me.ListFileDetail.TabIndex = 21
		Me.ListFileDetail.UseCompatibleStateImageBehavior = false
		Me.ListFileDetail.View = System.Windows.Forms.View.Details
		'
		'ColumnHeaderInfo
		'
		Me.ColumnHeaderInfo.Text = "Information"
		Me.ColumnHeaderInfo.Width = 150
		'
		'ColumnHeaderValue
		'
		Me.ColumnHeaderValue.Text = ""
		Me.ColumnHeaderValue.Width = 180
		'
		'ImageListTab
		'
		Me.ImageListTab.ImageStream = CType(resources.GetObject("ImageListTab.ImageStream"),System.Windows.Forms.ImageListStreamer)
		Me.ImageListTab.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageListTab.Images.SetKeyName(0, "File")
		Me.ImageListTab.Images.SetKeyName(1, "directory")
		Me.ImageListTab.Images.SetKeyName(2, "option")
		Me.ImageListTab.Images.SetKeyName(3, "list")
		Me.ImageListTab.Images.SetKeyName(4, "compare")
		Me.ImageListTab.Images.SetKeyName(5, "graph")
		Me.ImageListTab.Images.SetKeyName(6, "color")
		Me.ImageListTab.Images.SetKeyName(7, "setting")
		Me.ImageListTab.Images.SetKeyName(8, "Earth.ico")
		Me.ImageListTab.Images.SetKeyName(9, "folder")
		Me.ImageListTab.Images.SetKeyName(10, "FolderGreen")
		Me.ImageListTab.Images.SetKeyName(11, "Info")
		'
		'LabelRIPEMD160
		'
		Me.LabelRIPEMD160.BackColor = System.Drawing.Color.Transparent
		Me.LabelRIPEMD160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelRIPEMD160.Location = New System.Drawing.Point(6, 157)
		Me.LabelRIPEMD160.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelRIPEMD160.Name = "LabelRIPEMD160"
		Me.LabelRIPEMD160.Size = New System.Drawing.Size(70, 16)
		Me.LabelRIPEMD160.TabIndex = 20
		Me.LabelRIPEMD160.Text = "RIPEMD"
		Me.LabelRIPEMD160.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TabPageDirectory
		'
		Me.TabPageDirectory.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageDirectory.Controls.Add(Me.TabDirectory)
		Me.TabPageDirectory.Controls.Add(Me.PanelDirectorySelection)
		Me.TabPageDirectory.ImageKey = "directory"
		Me.TabPageDirectory.Location = New System.Drawing.Point(4, 24)
		Me.TabPageDirectory.Name = "TabPageDirectory"
		Me.TabPageDirectory.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageDirectory.Size = New System.Drawing.Size(670, 374)
		Me.TabPageDirectory.TabIndex = 2
		Me.TabPageDirectory.Text = "Folder"
		'
		'TabDirectory
		'
		Me.TabDirectory.Controls.Add(Me.TabPageDirectoryResult)
		Me.TabDirectory.Controls.Add(Me.TabPageDirectoryCompare)
		Me.TabDirectory.Controls.Add(Me.TabPageDirectorySize)
		Me.TabDirectory.Controls.Add(Me.TabPageDirectoryStatistic)
		Me.TabDirectory.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.TabDirectory.ImageList = Me.ImageListTab
		Me.TabDirectory.Location = New System.Drawing.Point(3, 53)
		Me.TabDirectory.Name = "TabDirectory"
		Me.TabDirectory.SelectedIndex = 0
		Me.TabDirectory.Size = New System.Drawing.Size(664, 318)
		Me.TabDirectory.TabIndex = 21
		'
		'TabPageDirectoryResult
		'
		Me.TabPageDirectoryResult.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageDirectoryResult.Controls.Add(Me.ListDirectoryFile)
		Me.TabPageDirectoryResult.Controls.Add(Me.ToolCommandFolderBar)
		Me.TabPageDirectoryResult.Controls.Add(Me.PanelFileListInfo)
		Me.TabPageDirectoryResult.ImageKey = "list"
		Me.TabPageDirectoryResult.Location = New System.Drawing.Point(4, 24)
		Me.TabPageDirectoryResult.Name = "TabPageDirectoryResult"
		Me.TabPageDirectoryResult.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageDirectoryResult.Size = New System.Drawing.Size(656, 290)
		Me.TabPageDirectoryResult.TabIndex = 0
		Me.TabPageDirectoryResult.Text = "Main files list"
		'
		'ListDirectoryFile
		'
		Me.ListDirectoryFile.BackColor = System.Drawing.SystemColors.Window
		Me.ListDirectoryFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnFile, Me.ColumnChecksum, Me.ColumnSize, Me.ColumnDate})
		Me.ListDirectoryFile.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListDirectoryFile.FullRowSelect = true
		Me.ListDirectoryFile.GridLines = true
		Me.ListDirectoryFile.HideSelection = false
		Me.ListDirectoryFile.Location = New System.Drawing.Point(27, 25)
		Me.ListDirectoryFile.MultiSelect = false
		Me.ListDirectoryFile.Name = "ListDirectoryFile"
		Me.ListDirectoryFile.ShowItemToolTips = true
		Me.ListDirectoryFile.Size = New System.Drawing.Size(626, 262)
		Me.ListDirectoryFile.TabIndex = 15
		Me.ListDirectoryFile.UseCompatibleStateImageBehavior = false
		Me.ListDirectoryFile.View = System.Windows.Forms.View.Details
		'
		'ColumnFile
		'
		Me.ColumnFile.Text = "File"
		Me.ColumnFile.Width = 140
		'
		'ColumnChecksum
		'
		Me.ColumnChecksum.Text = "Checksum"
		Me.ColumnChecksum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ColumnChecksum.Width = 160
		'
		'ColumnSize
		'
		Me.ColumnSize.Text = "Size"
		Me.ColumnSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnDate
		'
		Me.ColumnDate.Text = "Access"
		Me.ColumnDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ColumnDate.Width = 70
		'
		'ToolCommandFolderBar
		'
		Me.ToolCommandFolderBar.Dock = System.Windows.Forms.DockStyle.Left
		Me.ToolCommandFolderBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolCommandFolderBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonInfo, Me.ToolFilesSeparator1, Me.ToolButtonOpen, Me.ToolButtonCopy, Me.ToolButtonRename, Me.ToolFilesSeparator2, Me.ToolButtonDelete, Me.ToolButtonDuplicateResult})
		Me.ToolCommandFolderBar.Location = New System.Drawing.Point(3, 25)
		Me.ToolCommandFolderBar.Name = "ToolCommandFolderBar"
		Me.ToolCommandFolderBar.Size = New System.Drawing.Size(24, 262)
		Me.ToolCommandFolderBar.TabIndex = 23
		'
		'ToolButtonInfo
		'
		Me.ToolButtonInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonInfo.Enabled = false
		Me.ToolButtonInfo.Image = CType(resources.GetObject("ToolButtonInfo.Image"),System.Drawing.Image)
		Me.ToolButtonInfo.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonInfo.Name = "ToolButtonInfo"
		Me.ToolButtonInfo.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonInfo.ToolTipText = "Information..."
		'
		'ToolFilesSeparator1
		'
		Me.ToolFilesSeparator1.Name = "ToolFilesSeparator1"
		Me.ToolFilesSeparator1.Size = New System.Drawing.Size(21, 6)
		'
		'ToolButtonOpen
		'
		Me.ToolButtonOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonOpen.Enabled = false
		Me.ToolButtonOpen.Image = CType(resources.GetObject("ToolButtonOpen.Image"),System.Drawing.Image)
		Me.ToolButtonOpen.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonOpen.Name = "ToolButtonOpen"
		Me.ToolButtonOpen.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonOpen.ToolTipText = "Open"
		'
		'ToolButtonCopy
		'
		Me.ToolButtonCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonCopy.Enabled = false
		Me.ToolButtonCopy.Image = CType(resources.GetObject("ToolButtonCopy.Image"),System.Drawing.Image)
		Me.ToolButtonCopy.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonCopy.Name = "ToolButtonCopy"
		Me.ToolButtonCopy.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonCopy.ToolTipText = "Copy..."
		'
		'ToolButtonRename
		'
		Me.ToolButtonRename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonRename.Enabled = false
		Me.ToolButtonRename.Image = CType(resources.GetObject("ToolButtonRename.Image"),System.Drawing.Image)
		Me.ToolButtonRename.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonRename.Name = "ToolButtonRename"
		Me.ToolButtonRename.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonRename.ToolTipText = "Rename / Move ..."
		'
		'ToolFilesSeparator2
		'
		Me.ToolFilesSeparator2.Name = "ToolFilesSeparator2"
		Me.ToolFilesSeparator2.Size = New System.Drawing.Size(21, 6)
		'
		'ToolButtonDelete
		'
		Me.ToolButtonDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonDelete.Enabled = false
		Me.ToolButtonDelete.Image = CType(resources.GetObject("ToolButtonDelete.Image"),System.Drawing.Image)
		Me.ToolButtonDelete.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonDelete.Name = "ToolButtonDelete"
		Me.ToolButtonDelete.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonDelete.ToolTipText = "Delete..."
		'
		'ToolButtonDuplicateResult
		'
		Me.ToolButtonDuplicateResult.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolButtonDuplicateResult.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolButtonDuplicateResult.Enabled = false
		Me.ToolButtonDuplicateResult.Image = CType(resources.GetObject("ToolButtonDuplicateResult.Image"),System.Drawing.Image)
		Me.ToolButtonDuplicateResult.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolButtonDuplicateResult.Name = "ToolButtonDuplicateResult"
		Me.ToolButtonDuplicateResult.Size = New System.Drawing.Size(21, 20)
		Me.ToolButtonDuplicateResult.ToolTipText = "Show only surligned items (duplicate, large file, etc.)"
		'
		'PanelFileListInfo
		'
		Me.PanelFileListInfo.Controls.Add(Me.LabelFileDirectory)
		Me.PanelFileListInfo.Controls.Add(Me.LabelFilesVolumeValue)
		Me.PanelFileListInfo.Controls.Add(Me.LabelFilesVolume)
		Me.PanelFileListInfo.Controls.Add(Me.LabelFilesCount)
		Me.PanelFileListInfo.Controls.Add(Me.LabelDirectoriesCount)
		Me.PanelFileListInfo.Controls.Add(Me.LabelDirectoriesCountValue)
		Me.PanelFileListInfo.Controls.Add(Me.LabelFilesCountValue)
		Me.PanelFileListInfo.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelFileListInfo.Location = New System.Drawing.Point(3, 3)
		Me.PanelFileListInfo.Name = "PanelFileListInfo"
		Me.PanelFileListInfo.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelFileListInfo.Size = New System.Drawing.Size(650, 22)
		Me.PanelFileListInfo.TabIndex = 22
		'
		'LabelFileDirectory
		'
		Me.LabelFileDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.LabelFileDirectory.AutoEllipsis = true
		Me.LabelFileDirectory.BackColor = System.Drawing.Color.Transparent
		Me.LabelFileDirectory.Cursor = System.Windows.Forms.Cursors.Hand
		Me.LabelFileDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFileDirectory.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LabelFileDirectory.Location = New System.Drawing.Point(454, 3)
		Me.LabelFileDirectory.Name = "LabelFileDirectory"
		Me.LabelFileDirectory.Size = New System.Drawing.Size(190, 15)
		Me.LabelFileDirectory.TabIndex = 26
		Me.LabelFileDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.LabelFileDirectory.Visible = false
		'
		'LabelFilesVolumeValue
		'
		Me.LabelFilesVolumeValue.AutoSize = true
		Me.LabelFilesVolumeValue.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesVolumeValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesVolumeValue.Location = New System.Drawing.Point(389, 3)
		Me.LabelFilesVolumeValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesVolumeValue.Name = "LabelFilesVolumeValue"
		Me.LabelFilesVolumeValue.Size = New System.Drawing.Size(13, 13)
		Me.LabelFilesVolumeValue.TabIndex = 21
		Me.LabelFilesVolumeValue.Tag = "0"
		Me.LabelFilesVolumeValue.Text = "0"
		Me.LabelFilesVolumeValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LabelFilesVolume
		'
		Me.LabelFilesVolume.AutoEllipsis = true
		Me.LabelFilesVolume.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesVolume.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelFilesVolume.Location = New System.Drawing.Point(310, 3)
		Me.LabelFilesVolume.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesVolume.Name = "LabelFilesVolume"
		Me.LabelFilesVolume.Size = New System.Drawing.Size(75, 15)
		Me.LabelFilesVolume.TabIndex = 20
		Me.LabelFilesVolume.Text = "Volume #"
		Me.LabelFilesVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelFilesCount
		'
		Me.LabelFilesCount.AutoEllipsis = true
		Me.LabelFilesCount.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesCount.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelFilesCount.Location = New System.Drawing.Point(11, 3)
		Me.LabelFilesCount.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesCount.Name = "LabelFilesCount"
		Me.LabelFilesCount.Size = New System.Drawing.Size(66, 15)
		Me.LabelFilesCount.TabIndex = 16
		Me.LabelFilesCount.Text = "Files #"
		Me.LabelFilesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelDirectoriesCount
		'
		Me.LabelDirectoriesCount.AutoEllipsis = true
		Me.LabelDirectoriesCount.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectoriesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectoriesCount.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelDirectoriesCount.Location = New System.Drawing.Point(150, 3)
		Me.LabelDirectoriesCount.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectoriesCount.Name = "LabelDirectoriesCount"
		Me.LabelDirectoriesCount.Size = New System.Drawing.Size(82, 15)
		Me.LabelDirectoriesCount.TabIndex = 18
		Me.LabelDirectoriesCount.Text = "Folders #"
		Me.LabelDirectoriesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelDirectoriesCountValue
		'
		Me.LabelDirectoriesCountValue.AutoEllipsis = true
		Me.LabelDirectoriesCountValue.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectoriesCountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectoriesCountValue.Location = New System.Drawing.Point(236, 3)
		Me.LabelDirectoriesCountValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectoriesCountValue.Name = "LabelDirectoriesCountValue"
		Me.LabelDirectoriesCountValue.Size = New System.Drawing.Size(60, 15)
		Me.LabelDirectoriesCountValue.TabIndex = 19
		Me.LabelDirectoriesCountValue.Text = "0"
		Me.LabelDirectoriesCountValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LabelFilesCountValue
		'
		Me.LabelFilesCountValue.AutoEllipsis = true
		Me.LabelFilesCountValue.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesCountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesCountValue.Location = New System.Drawing.Point(76, 3)
		Me.LabelFilesCountValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesCountValue.Name = "LabelFilesCountValue"
		Me.LabelFilesCountValue.Size = New System.Drawing.Size(60, 15)
		Me.LabelFilesCountValue.TabIndex = 17
		Me.LabelFilesCountValue.Text = "0"
		Me.LabelFilesCountValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TabPageDirectoryCompare
		'
		Me.TabPageDirectoryCompare.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageDirectoryCompare.Controls.Add(Me.ListDirectoryFile2)
		Me.TabPageDirectoryCompare.Controls.Add(Me.PanelFileListCompare)
		Me.TabPageDirectoryCompare.ImageKey = "compare"
		Me.TabPageDirectoryCompare.Location = New System.Drawing.Point(4, 24)
		Me.TabPageDirectoryCompare.Name = "TabPageDirectoryCompare"
		Me.TabPageDirectoryCompare.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageDirectoryCompare.Size = New System.Drawing.Size(656, 290)
		Me.TabPageDirectoryCompare.TabIndex = 1
		Me.TabPageDirectoryCompare.Text = "Comparison"
		'
		'ListDirectoryFile2
		'
		Me.ListDirectoryFile2.BackColor = System.Drawing.SystemColors.Window
		Me.ListDirectoryFile2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnFileCompare, Me.ColumnChecksumCompare, Me.ColumnSizeCompare, Me.ColumnDateCompare})
		Me.ListDirectoryFile2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListDirectoryFile2.FullRowSelect = true
		Me.ListDirectoryFile2.GridLines = true
		Me.ListDirectoryFile2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListDirectoryFile2.HideSelection = false
		Me.ListDirectoryFile2.Location = New System.Drawing.Point(3, 71)
		Me.ListDirectoryFile2.MultiSelect = false
		Me.ListDirectoryFile2.Name = "ListDirectoryFile2"
		Me.ListDirectoryFile2.ShowItemToolTips = true
		Me.ListDirectoryFile2.Size = New System.Drawing.Size(650, 216)
		Me.ListDirectoryFile2.TabIndex = 25
		Me.ListDirectoryFile2.UseCompatibleStateImageBehavior = false
		Me.ListDirectoryFile2.View = System.Windows.Forms.View.Details
		'
		'ColumnFileCompare
		'
		Me.ColumnFileCompare.Text = "File"
		Me.ColumnFileCompare.Width = 140
		'
		'ColumnChecksumCompare
		'
		Me.ColumnChecksumCompare.Text = "Checksum"
		Me.ColumnChecksumCompare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ColumnChecksumCompare.Width = 160
		'
		'ColumnSizeCompare
		'
		Me.ColumnSizeCompare.Text = "Size"
		Me.ColumnSizeCompare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnDateCompare
		'
		Me.ColumnDateCompare.Text = "Access"
		Me.ColumnDateCompare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'PanelFileListCompare
		'
		Me.PanelFileListCompare.Controls.Add(Me.LabelFileDirectory2)
		Me.PanelFileListCompare.Controls.Add(Me.ButtonFoldersSwap)
		Me.PanelFileListCompare.Controls.Add(Me.LabelDirectory2)
		Me.PanelFileListCompare.Controls.Add(Me.ButtonDirectoryCompare)
		Me.PanelFileListCompare.Controls.Add(Me.LabelFilesVolumeValue2)
		Me.PanelFileListCompare.Controls.Add(Me.ButtonDirectorySelect2)
		Me.PanelFileListCompare.Controls.Add(Me.LabelFilesVolume2)
		Me.PanelFileListCompare.Controls.Add(Me.LabelDirectoriesCount2)
		Me.PanelFileListCompare.Controls.Add(Me.LabelDirectoriesCountValue2)
		Me.PanelFileListCompare.Controls.Add(Me.TextDirectory2)
		Me.PanelFileListCompare.Controls.Add(Me.LabelFilesCount2)
		Me.PanelFileListCompare.Controls.Add(Me.LabelFilesCountValue2)
		Me.PanelFileListCompare.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelFileListCompare.Location = New System.Drawing.Point(3, 3)
		Me.PanelFileListCompare.Name = "PanelFileListCompare"
		Me.PanelFileListCompare.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelFileListCompare.Size = New System.Drawing.Size(650, 68)
		Me.PanelFileListCompare.TabIndex = 32
		'
		'LabelFileDirectory2
		'
		Me.LabelFileDirectory2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.LabelFileDirectory2.AutoEllipsis = true
		Me.LabelFileDirectory2.BackColor = System.Drawing.Color.Transparent
		Me.LabelFileDirectory2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.LabelFileDirectory2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFileDirectory2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LabelFileDirectory2.Location = New System.Drawing.Point(451, 48)
		Me.LabelFileDirectory2.Name = "LabelFileDirectory2"
		Me.LabelFileDirectory2.Size = New System.Drawing.Size(196, 15)
		Me.LabelFileDirectory2.TabIndex = 34
		Me.LabelFileDirectory2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.LabelFileDirectory2.Visible = false
		'
		'LabelDirectory2
		'
		Me.LabelDirectory2.AutoEllipsis = true
		Me.LabelDirectory2.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectory2.Dock = System.Windows.Forms.DockStyle.Top
		Me.LabelDirectory2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectory2.Location = New System.Drawing.Point(3, 3)
		Me.LabelDirectory2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectory2.Name = "LabelDirectory2"
		Me.LabelDirectory2.Size = New System.Drawing.Size(644, 15)
		Me.LabelDirectory2.TabIndex = 23
		Me.LabelDirectory2.Text = "Folder path and name to compare with main folder"
		Me.LabelDirectory2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LabelFilesVolumeValue2
		'
		Me.LabelFilesVolumeValue2.AutoSize = true
		Me.LabelFilesVolumeValue2.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesVolumeValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesVolumeValue2.Location = New System.Drawing.Point(375, 48)
		Me.LabelFilesVolumeValue2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesVolumeValue2.Name = "LabelFilesVolumeValue2"
		Me.LabelFilesVolumeValue2.Size = New System.Drawing.Size(13, 13)
		Me.LabelFilesVolumeValue2.TabIndex = 31
		Me.LabelFilesVolumeValue2.Tag = "0"
		Me.LabelFilesVolumeValue2.Text = "0"
		Me.LabelFilesVolumeValue2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LabelFilesVolume2
		'
		Me.LabelFilesVolume2.AutoEllipsis = true
		Me.LabelFilesVolume2.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesVolume2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesVolume2.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelFilesVolume2.Location = New System.Drawing.Point(296, 48)
		Me.LabelFilesVolume2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesVolume2.Name = "LabelFilesVolume2"
		Me.LabelFilesVolume2.Size = New System.Drawing.Size(75, 15)
		Me.LabelFilesVolume2.TabIndex = 30
		Me.LabelFilesVolume2.Text = "Volume #"
		Me.LabelFilesVolume2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelDirectoriesCount2
		'
		Me.LabelDirectoriesCount2.AutoEllipsis = true
		Me.LabelDirectoriesCount2.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectoriesCount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectoriesCount2.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelDirectoriesCount2.Location = New System.Drawing.Point(139, 48)
		Me.LabelDirectoriesCount2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectoriesCount2.Name = "LabelDirectoriesCount2"
		Me.LabelDirectoriesCount2.Size = New System.Drawing.Size(81, 15)
		Me.LabelDirectoriesCount2.TabIndex = 28
		Me.LabelDirectoriesCount2.Text = "Folders #"
		Me.LabelDirectoriesCount2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelDirectoriesCountValue2
		'
		Me.LabelDirectoriesCountValue2.AutoEllipsis = true
		Me.LabelDirectoriesCountValue2.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectoriesCountValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectoriesCountValue2.Location = New System.Drawing.Point(224, 48)
		Me.LabelDirectoriesCountValue2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectoriesCountValue2.Name = "LabelDirectoriesCountValue2"
		Me.LabelDirectoriesCountValue2.Size = New System.Drawing.Size(60, 15)
		Me.LabelDirectoriesCountValue2.TabIndex = 29
		Me.LabelDirectoriesCountValue2.Text = "0"
		Me.LabelDirectoriesCountValue2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TextDirectory2
		'
		Me.TextDirectory2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextDirectory2.Location = New System.Drawing.Point(36, 21)
		Me.TextDirectory2.Name = "TextDirectory2"
		Me.TextDirectory2.Size = New System.Drawing.Size(536, 21)
		Me.TextDirectory2.TabIndex = 21
		'
		'LabelFilesCount2
		'
		Me.LabelFilesCount2.AutoEllipsis = true
		Me.LabelFilesCount2.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesCount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesCount2.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.LabelFilesCount2.Location = New System.Drawing.Point(5, 48)
		Me.LabelFilesCount2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesCount2.Name = "LabelFilesCount2"
		Me.LabelFilesCount2.Size = New System.Drawing.Size(66, 15)
		Me.LabelFilesCount2.TabIndex = 26
		Me.LabelFilesCount2.Text = "Files #"
		Me.LabelFilesCount2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelFilesCountValue2
		'
		Me.LabelFilesCountValue2.AutoEllipsis = true
		Me.LabelFilesCountValue2.BackColor = System.Drawing.Color.Transparent
		Me.LabelFilesCountValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFilesCountValue2.Location = New System.Drawing.Point(75, 48)
		Me.LabelFilesCountValue2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFilesCountValue2.Name = "LabelFilesCountValue2"
		Me.LabelFilesCountValue2.Size = New System.Drawing.Size(60, 15)
		Me.LabelFilesCountValue2.TabIndex = 27
		Me.LabelFilesCountValue2.Text = "0"
		Me.LabelFilesCountValue2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TabPageDirectorySize
		'
		Me.TabPageDirectorySize.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageDirectorySize.Controls.Add(Me.LabelDirInfoPath)
		Me.TabPageDirectorySize.Controls.Add(Me.ListDirectoryInfo)
		Me.TabPageDirectorySize.Controls.Add(Me.TreeViewDirectories)
		Me.TabPageDirectorySize.ImageKey = "FolderGreen"
		Me.TabPageDirectorySize.Location = New System.Drawing.Point(4, 24)
		Me.TabPageDirectorySize.Name = "TabPageDirectorySize"
		Me.TabPageDirectorySize.Size = New System.Drawing.Size(656, 290)
		Me.TabPageDirectorySize.TabIndex = 3
		Me.TabPageDirectorySize.Text = "Tree size"
		'
		'LabelDirInfoPath
		'
		Me.LabelDirInfoPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.LabelDirInfoPath.AutoEllipsis = true
		Me.LabelDirInfoPath.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirInfoPath.Cursor = System.Windows.Forms.Cursors.Hand
		Me.LabelDirInfoPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirInfoPath.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LabelDirInfoPath.Location = New System.Drawing.Point(206, 5)
		Me.LabelDirInfoPath.Name = "LabelDirInfoPath"
		Me.LabelDirInfoPath.Size = New System.Drawing.Size(447, 15)
		Me.LabelDirInfoPath.TabIndex = 35
		Me.LabelDirInfoPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.LabelDirInfoPath.Visible = false
		'
		'ListDirectoryInfo
		'
		Me.ListDirectoryInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ListDirectoryInfo.BackColor = System.Drawing.SystemColors.Window
		Me.ListDirectoryInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
		Me.ListDirectoryInfo.FullRowSelect = true
		Me.ListDirectoryInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListDirectoryInfo.HideSelection = false
		Me.ListDirectoryInfo.Location = New System.Drawing.Point(206, 23)
		Me.ListDirectoryInfo.MultiSelect = false
		Me.ListDirectoryInfo.Name = "ListDirectoryInfo"
		Me.ListDirectoryInfo.ShowItemToolTips = true
		Me.ListDirectoryInfo.Size = New System.Drawing.Size(447, 264)
		Me.ListDirectoryInfo.SmallImageList = Me.ImageListTab
		Me.ListDirectoryInfo.TabIndex = 22
		Me.ListDirectoryInfo.UseCompatibleStateImageBehavior = false
		Me.ListDirectoryInfo.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Information"
		Me.ColumnHeader1.Width = 140
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = ""
		Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader2.Width = 100
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = ""
		Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader3.Width = 76
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = ""
		Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TreeViewDirectories
		'
		Me.TreeViewDirectories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TreeViewDirectories.FullRowSelect = true
		Me.TreeViewDirectories.HideSelection = false
		Me.TreeViewDirectories.ImageKey = "folder"
		Me.TreeViewDirectories.ImageList = Me.ImageListTab
		Me.TreeViewDirectories.Indent = 22
		Me.TreeViewDirectories.ItemHeight = 20
		Me.TreeViewDirectories.Location = New System.Drawing.Point(3, 3)
		Me.TreeViewDirectories.Name = "TreeViewDirectories"
		Me.TreeViewDirectories.SelectedImageKey = "FolderGreen"
		Me.TreeViewDirectories.ShowNodeToolTips = true
		Me.TreeViewDirectories.ShowPlusMinus = false
		Me.TreeViewDirectories.Size = New System.Drawing.Size(197, 284)
		Me.TreeViewDirectories.TabIndex = 0
		'
		'TabPageDirectoryStatistic
		'
		Me.TabPageDirectoryStatistic.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageDirectoryStatistic.Controls.Add(Me.ChartDataFile)
		Me.TabPageDirectoryStatistic.Controls.Add(Me.PanelStatisticChart)
		Me.TabPageDirectoryStatistic.Controls.Add(Me.PanelStatisticLists)
		Me.TabPageDirectoryStatistic.ImageKey = "graph"
		Me.TabPageDirectoryStatistic.Location = New System.Drawing.Point(4, 24)
		Me.TabPageDirectoryStatistic.Name = "TabPageDirectoryStatistic"
		Me.TabPageDirectoryStatistic.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageDirectoryStatistic.Size = New System.Drawing.Size(656, 290)
		Me.TabPageDirectoryStatistic.TabIndex = 2
		Me.TabPageDirectoryStatistic.Text = "Statistic"
		'
		'ChartDataFile
		'
		Me.ChartDataFile.BackColor = System.Drawing.Color.Transparent
		Me.ChartDataFile.BorderlineColor = System.Drawing.Color.Black
		Me.ChartDataFile.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
		Me.ChartDataFile.BorderlineWidth = 0
		ChartArea1.Area3DStyle.Enable3D = true
		ChartArea1.BackColor = System.Drawing.Color.Transparent
		ChartArea1.BorderWidth = 0
		ChartArea1.Name = "ChartAreaData"
		Me.ChartDataFile.ChartAreas.Add(ChartArea1)
		Me.ChartDataFile.Dock = System.Windows.Forms.DockStyle.Fill
		Legend1.BackColor = System.Drawing.Color.Transparent
		Legend1.BorderWidth = 0
		Legend1.ItemColumnSpacing = 30
		Legend1.Name = "theLegend"
		Legend1.TextWrapThreshold = 20
		Me.ChartDataFile.Legends.Add(Legend1)
		Me.ChartDataFile.Location = New System.Drawing.Point(251, 3)
		Me.ChartDataFile.Margin = New System.Windows.Forms.Padding(0)
		Me.ChartDataFile.Name = "ChartDataFile"
		Me.ChartDataFile.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
		Series1.ChartArea = "ChartAreaData"
		Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
		Series1.IsVisibleInLegend = false
		Series1.Legend = "theLegend"
		Series1.Name = "SeriesTypeData"
		Me.ChartDataFile.Series.Add(Series1)
		Me.ChartDataFile.Size = New System.Drawing.Size(402, 242)
		Me.ChartDataFile.TabIndex = 68
		Title1.BackColor = System.Drawing.Color.Transparent
		Title1.Name = "TitleGraphData"
		Me.ChartDataFile.Titles.Add(Title1)
		'
		'PanelStatisticChart
		'
		Me.PanelStatisticChart.BackColor = System.Drawing.Color.Transparent
		Me.PanelStatisticChart.Controls.Add(Me.RadioStatisticVolume)
		Me.PanelStatisticChart.Controls.Add(Me.RadioStatisticType)
		Me.PanelStatisticChart.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelStatisticChart.Location = New System.Drawing.Point(251, 245)
		Me.PanelStatisticChart.Name = "PanelStatisticChart"
		Me.PanelStatisticChart.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelStatisticChart.Size = New System.Drawing.Size(402, 42)
		Me.PanelStatisticChart.TabIndex = 70
		'
		'RadioStatisticVolume
		'
		Me.RadioStatisticVolume.AutoSize = true
		Me.RadioStatisticVolume.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.RadioStatisticVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.RadioStatisticVolume.Location = New System.Drawing.Point(3, 22)
		Me.RadioStatisticVolume.Name = "RadioStatisticVolume"
		Me.RadioStatisticVolume.Size = New System.Drawing.Size(396, 17)
		Me.RadioStatisticVolume.TabIndex = 1
		Me.RadioStatisticVolume.Text = "Nominal distribution of file Volume"
		Me.RadioStatisticVolume.UseVisualStyleBackColor = true
		'
		'RadioStatisticType
		'
		Me.RadioStatisticType.AutoSize = true
		Me.RadioStatisticType.Checked = true
		Me.RadioStatisticType.Dock = System.Windows.Forms.DockStyle.Top
		Me.RadioStatisticType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.RadioStatisticType.Location = New System.Drawing.Point(3, 3)
		Me.RadioStatisticType.Name = "RadioStatisticType"
		Me.RadioStatisticType.Size = New System.Drawing.Size(396, 17)
		Me.RadioStatisticType.TabIndex = 0
		Me.RadioStatisticType.TabStop = true
		Me.RadioStatisticType.Text = "Nominal distribution of file Type"
		Me.RadioStatisticType.UseVisualStyleBackColor = true
		'
		'PanelStatisticLists
		'
		Me.PanelStatisticLists.Controls.Add(Me.ListExtensionCounter)
		Me.PanelStatisticLists.Controls.Add(Me.ListExtensionTotal)
		Me.PanelStatisticLists.Dock = System.Windows.Forms.DockStyle.Left
		Me.PanelStatisticLists.Location = New System.Drawing.Point(3, 3)
		Me.PanelStatisticLists.Name = "PanelStatisticLists"
		Me.PanelStatisticLists.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelStatisticLists.Size = New System.Drawing.Size(248, 284)
		Me.PanelStatisticLists.TabIndex = 69
		'
		'ListExtensionCounter
		'
		Me.ListExtensionCounter.BackColor = System.Drawing.SystemColors.Window
		Me.ListExtensionCounter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnStatisticExtension, Me.ColumnStatisticCount, Me.ColumnStatisticVolume})
		Me.ListExtensionCounter.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListExtensionCounter.FullRowSelect = true
		Me.ListExtensionCounter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListExtensionCounter.HideSelection = false
		Me.ListExtensionCounter.Location = New System.Drawing.Point(3, 3)
		Me.ListExtensionCounter.MultiSelect = false
		Me.ListExtensionCounter.Name = "ListExtensionCounter"
		Me.ListExtensionCounter.ShowItemToolTips = true
		Me.ListExtensionCounter.Size = New System.Drawing.Size(242, 257)
		Me.ListExtensionCounter.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListExtensionCounter.TabIndex = 22
		Me.ListExtensionCounter.UseCompatibleStateImageBehavior = false
		Me.ListExtensionCounter.View = System.Windows.Forms.View.Details
		'
		'ColumnStatisticExtension
		'
		Me.ColumnStatisticExtension.Text = "Extension"
		Me.ColumnStatisticExtension.Width = 70
		'
		'ColumnStatisticCount
		'
		Me.ColumnStatisticCount.Text = "#"
		Me.ColumnStatisticCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnStatisticVolume
		'
		Me.ColumnStatisticVolume.Text = "Size"
		Me.ColumnStatisticVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnStatisticVolume.Width = 80
		'
		'ListExtensionTotal
		'
		Me.ListExtensionTotal.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.ListExtensionTotal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnTotalExt, Me.ColumnTotalCount, Me.ColumnTotalVolume})
		Me.ListExtensionTotal.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.ListExtensionTotal.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.ListExtensionTotal.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListExtensionTotal.HideSelection = false
		Me.ListExtensionTotal.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4})
		Me.ListExtensionTotal.Location = New System.Drawing.Point(3, 260)
		Me.ListExtensionTotal.MultiSelect = false
		Me.ListExtensionTotal.Name = "ListExtensionTotal"
		Me.ListExtensionTotal.Size = New System.Drawing.Size(242, 21)
		Me.ListExtensionTotal.TabIndex = 23
		Me.ListExtensionTotal.UseCompatibleStateImageBehavior = false
		Me.ListExtensionTotal.View = System.Windows.Forms.View.Details
		'
		'ColumnTotalExt
		'
		Me.ColumnTotalExt.Text = ""
		Me.ColumnTotalExt.Width = 70
		'
		'ColumnTotalCount
		'
		Me.ColumnTotalCount.Text = ""
		Me.ColumnTotalCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnTotalCount.Width = 50
		'
		'ColumnTotalVolume
		'
		Me.ColumnTotalVolume.Text = ""
		Me.ColumnTotalVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnTotalVolume.Width = 70
		'
		'PanelDirectorySelection
		'
		Me.PanelDirectorySelection.Controls.Add(Me.LabelDirectory)
		Me.PanelDirectorySelection.Controls.Add(Me.TextDirectory)
		Me.PanelDirectorySelection.Controls.Add(Me.ButtonDirectoryExplore)
		Me.PanelDirectorySelection.Controls.Add(Me.ButtonDirectorySelect)
		Me.PanelDirectorySelection.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelDirectorySelection.Location = New System.Drawing.Point(3, 3)
		Me.PanelDirectorySelection.Name = "PanelDirectorySelection"
		Me.PanelDirectorySelection.Size = New System.Drawing.Size(664, 50)
		Me.PanelDirectorySelection.TabIndex = 22
		'
		'LabelDirectory
		'
		Me.LabelDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.LabelDirectory.AutoEllipsis = true
		Me.LabelDirectory.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirectory.Location = New System.Drawing.Point(2, 1)
		Me.LabelDirectory.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirectory.Name = "LabelDirectory"
		Me.LabelDirectory.Size = New System.Drawing.Size(588, 17)
		Me.LabelDirectory.TabIndex = 13
		Me.LabelDirectory.Text = "Folder path and name"
		Me.LabelDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TextDirectory
		'
		Me.TextDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TextDirectory.Location = New System.Drawing.Point(7, 21)
		Me.TextDirectory.Name = "TextDirectory"
		Me.TextDirectory.Size = New System.Drawing.Size(584, 21)
		Me.TextDirectory.TabIndex = 11
		'
		'TabPageOption
		'
		Me.TabPageOption.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageOption.Controls.Add(Me.TabPreferences)
		Me.TabPageOption.ImageKey = "option"
		Me.TabPageOption.Location = New System.Drawing.Point(4, 24)
		Me.TabPageOption.Name = "TabPageOption"
		Me.TabPageOption.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageOption.Size = New System.Drawing.Size(670, 374)
		Me.TabPageOption.TabIndex = 1
		Me.TabPageOption.Text = "Settings"
		'
		'TabPreferences
		'
		Me.TabPreferences.Controls.Add(Me.TabPageSetting)
		Me.TabPreferences.Controls.Add(Me.TabPageColors)
		Me.TabPreferences.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabPreferences.ImageList = Me.ImageListTab
		Me.TabPreferences.Location = New System.Drawing.Point(3, 3)
		Me.TabPreferences.Name = "TabPreferences"
		Me.TabPreferences.SelectedIndex = 0
		Me.TabPreferences.Size = New System.Drawing.Size(664, 368)
		Me.TabPreferences.TabIndex = 28
		'
		'TabPageSetting
		'
		Me.TabPageSetting.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageSetting.Controls.Add(Me.ListLanguageSelection)
		Me.TabPageSetting.Controls.Add(Me.GroupDirPreferences)
		Me.TabPageSetting.Controls.Add(Me.CheckUsingMyDocuments)
		Me.TabPageSetting.Controls.Add(Me.LabelLanguage)
		Me.TabPageSetting.Controls.Add(Me.CheckSavePreferences)
		Me.TabPageSetting.Controls.Add(Me.ButtonAddLanguageFile)
		Me.TabPageSetting.Controls.Add(Me.CheckOpenExport)
		Me.TabPageSetting.Controls.Add(Me.CheckIncludeDirectory)
		Me.TabPageSetting.ImageKey = "setting"
		Me.TabPageSetting.Location = New System.Drawing.Point(4, 24)
		Me.TabPageSetting.Name = "TabPageSetting"
		Me.TabPageSetting.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageSetting.Size = New System.Drawing.Size(656, 340)
		Me.TabPageSetting.TabIndex = 0
		Me.TabPageSetting.Text = "Settings"
		'
		'ListLanguageSelection
		'
		Me.ListLanguageSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ListLanguageSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ListLanguageSelection.FormattingEnabled = true
		Me.ListLanguageSelection.Items.AddRange(New Object() {"English / Anglais / en-EN", "French / Français / fr-FR"})
		Me.ListLanguageSelection.Location = New System.Drawing.Point(104, 17)
		Me.ListLanguageSelection.Name = "ListLanguageSelection"
		Me.ListLanguageSelection.Size = New System.Drawing.Size(389, 23)
		Me.ListLanguageSelection.TabIndex = 21
		'
		'GroupDirPreferences
		'
		Me.GroupDirPreferences.Controls.Add(Me.CheckFilterExploration)
		Me.GroupDirPreferences.Controls.Add(Me.CheckTreeSize)
		Me.GroupDirPreferences.Controls.Add(Me.CheckBackgroundMode)
		Me.GroupDirPreferences.Controls.Add(Me.ListChecksumAlgorithm)
		Me.GroupDirPreferences.Controls.Add(Me.LabelChecksumAlgorithm)
		Me.GroupDirPreferences.Controls.Add(Me.TextExplorationFilter)
		Me.GroupDirPreferences.Controls.Add(Me.CheckSubDirectory)
		Me.GroupDirPreferences.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.GroupDirPreferences.Location = New System.Drawing.Point(3, 205)
		Me.GroupDirPreferences.Name = "GroupDirPreferences"
		Me.GroupDirPreferences.Size = New System.Drawing.Size(650, 132)
		Me.GroupDirPreferences.TabIndex = 18
		Me.GroupDirPreferences.TabStop = false
		Me.GroupDirPreferences.Text = "Folder browsing"
		'
		'CheckFilterExploration
		'
		Me.CheckFilterExploration.AutoEllipsis = true
		Me.CheckFilterExploration.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CheckFilterExploration.FlatAppearance.BorderSize = 0
		Me.CheckFilterExploration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckFilterExploration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckFilterExploration.Location = New System.Drawing.Point(12, 78)
		Me.CheckFilterExploration.Name = "CheckFilterExploration"
		Me.CheckFilterExploration.Size = New System.Drawing.Size(235, 21)
		Me.CheckFilterExploration.TabIndex = 17
		Me.CheckFilterExploration.Text = "File filter (exe, jpg, pdf, ...)"
		Me.CheckFilterExploration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CheckFilterExploration.UseVisualStyleBackColor = true
		'
		'CheckTreeSize
		'
		Me.CheckTreeSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckTreeSize.Checked = true
		Me.CheckTreeSize.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckTreeSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckTreeSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckTreeSize.Location = New System.Drawing.Point(12, 49)
		Me.CheckTreeSize.Name = "CheckTreeSize"
		Me.CheckTreeSize.Size = New System.Drawing.Size(244, 17)
		Me.CheckTreeSize.TabIndex = 16
		Me.CheckTreeSize.Text = "Include TreeSize view displaying"
		Me.CheckTreeSize.UseVisualStyleBackColor = true
		'
		'CheckBackgroundMode
		'
		Me.CheckBackgroundMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckBackgroundMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckBackgroundMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckBackgroundMode.Location = New System.Drawing.Point(377, 22)
		Me.CheckBackgroundMode.Name = "CheckBackgroundMode"
		Me.CheckBackgroundMode.Size = New System.Drawing.Size(257, 17)
		Me.CheckBackgroundMode.TabIndex = 22
		Me.CheckBackgroundMode.Text = "Data exploring in background mode."
		Me.CheckBackgroundMode.UseVisualStyleBackColor = true
		Me.CheckBackgroundMode.Visible = false
		'
		'ListChecksumAlgorithm
		'
		Me.ListChecksumAlgorithm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.ListChecksumAlgorithm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ListChecksumAlgorithm.FormattingEnabled = true
		Me.ListChecksumAlgorithm.Items.AddRange(New Object() {"MD5", "SHA-1", "SHA-256", "SHA-512", "RIPEMD-160", "Windows"})
		Me.ListChecksumAlgorithm.Location = New System.Drawing.Point(254, 105)
		Me.ListChecksumAlgorithm.Name = "ListChecksumAlgorithm"
		Me.ListChecksumAlgorithm.Size = New System.Drawing.Size(380, 23)
		Me.ListChecksumAlgorithm.TabIndex = 19
		'
		'LabelChecksumAlgorithm
		'
		Me.LabelChecksumAlgorithm.AutoEllipsis = true
		Me.LabelChecksumAlgorithm.BackColor = System.Drawing.Color.Transparent
		Me.LabelChecksumAlgorithm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelChecksumAlgorithm.Location = New System.Drawing.Point(12, 106)
		Me.LabelChecksumAlgorithm.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelChecksumAlgorithm.Name = "LabelChecksumAlgorithm"
		Me.LabelChecksumAlgorithm.Size = New System.Drawing.Size(235, 20)
		Me.LabelChecksumAlgorithm.TabIndex = 18
		Me.LabelChecksumAlgorithm.Text = "Default checksum algorithm"
		Me.LabelChecksumAlgorithm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'CheckSubDirectory
		'
		Me.CheckSubDirectory.AutoEllipsis = true
		Me.CheckSubDirectory.Checked = true
		Me.CheckSubDirectory.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckSubDirectory.FlatAppearance.BorderSize = 0
		Me.CheckSubDirectory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckSubDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckSubDirectory.Location = New System.Drawing.Point(13, 22)
		Me.CheckSubDirectory.Name = "CheckSubDirectory"
		Me.CheckSubDirectory.Size = New System.Drawing.Size(244, 21)
		Me.CheckSubDirectory.TabIndex = 15
		Me.CheckSubDirectory.Text = "Include the files of subfolders"
		Me.CheckSubDirectory.UseVisualStyleBackColor = true
		'
		'LabelLanguage
		'
		Me.LabelLanguage.AutoEllipsis = true
		Me.LabelLanguage.BackColor = System.Drawing.Color.Transparent
		Me.LabelLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelLanguage.Location = New System.Drawing.Point(15, 18)
		Me.LabelLanguage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelLanguage.Name = "LabelLanguage"
		Me.LabelLanguage.Size = New System.Drawing.Size(84, 20)
		Me.LabelLanguage.TabIndex = 20
		Me.LabelLanguage.Text = "Language"
		Me.LabelLanguage.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'CheckSavePreferences
		'
		Me.CheckSavePreferences.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckSavePreferences.AutoEllipsis = true
		Me.CheckSavePreferences.FlatAppearance.BorderSize = 0
		Me.CheckSavePreferences.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckSavePreferences.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckSavePreferences.Location = New System.Drawing.Point(12, 49)
		Me.CheckSavePreferences.Name = "CheckSavePreferences"
		Me.CheckSavePreferences.Size = New System.Drawing.Size(632, 21)
		Me.CheckSavePreferences.TabIndex = 19
		Me.CheckSavePreferences.Text = "Save preferences  in external file: Preferences.txt"
		Me.CheckSavePreferences.UseVisualStyleBackColor = true
		'
		'CheckOpenExport
		'
		Me.CheckOpenExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckOpenExport.AutoEllipsis = true
		Me.CheckOpenExport.FlatAppearance.BorderSize = 0
		Me.CheckOpenExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckOpenExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckOpenExport.Location = New System.Drawing.Point(12, 124)
		Me.CheckOpenExport.Name = "CheckOpenExport"
		Me.CheckOpenExport.Size = New System.Drawing.Size(632, 21)
		Me.CheckOpenExport.TabIndex = 1
		Me.CheckOpenExport.Text = "Open file after export operation."
		Me.CheckOpenExport.UseVisualStyleBackColor = true
		'
		'CheckIncludeDirectory
		'
		Me.CheckIncludeDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckIncludeDirectory.AutoEllipsis = true
		Me.CheckIncludeDirectory.Checked = true
		Me.CheckIncludeDirectory.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckIncludeDirectory.FlatAppearance.BorderSize = 0
		Me.CheckIncludeDirectory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckIncludeDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckIncludeDirectory.Location = New System.Drawing.Point(12, 99)
		Me.CheckIncludeDirectory.Name = "CheckIncludeDirectory"
		Me.CheckIncludeDirectory.Size = New System.Drawing.Size(632, 21)
		Me.CheckIncludeDirectory.TabIndex = 0
		Me.CheckIncludeDirectory.Text = "Include folder information in export operation."
		Me.CheckIncludeDirectory.UseVisualStyleBackColor = true
		'
		'TabPageColors
		'
		Me.TabPageColors.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageColors.Controls.Add(Me.CheckColorLargeFiles)
		Me.TabPageColors.Controls.Add(Me.PanelDirFileCompareDuplicate)
		Me.TabPageColors.Controls.Add(Me.PanelDirFileCompareSingle)
		Me.TabPageColors.Controls.Add(Me.PanelDuplicateFileOther)
		Me.TabPageColors.Controls.Add(Me.PanelDuplicateFile)
		Me.TabPageColors.Controls.Add(Me.PanelFileSizeGBcolor)
		Me.TabPageColors.Controls.Add(Me.PanelFileSizeMB)
		Me.TabPageColors.Controls.Add(Me.CheckColorOldFiles)
		Me.TabPageColors.Controls.Add(Me.PanelDurationOldFiles)
		Me.TabPageColors.ImageKey = "color"
		Me.TabPageColors.Location = New System.Drawing.Point(4, 24)
		Me.TabPageColors.Name = "TabPageColors"
		Me.TabPageColors.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageColors.Size = New System.Drawing.Size(656, 340)
		Me.TabPageColors.TabIndex = 1
		Me.TabPageColors.Text = "Colors"
		'
		'CheckColorLargeFiles
		'
		Me.CheckColorLargeFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.CheckColorLargeFiles.AutoEllipsis = true
		Me.CheckColorLargeFiles.BackColor = System.Drawing.Color.Transparent
		Me.CheckColorLargeFiles.FlatAppearance.BorderSize = 0
		Me.CheckColorLargeFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CheckColorLargeFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CheckColorLargeFiles.Location = New System.Drawing.Point(8, 147)
		Me.CheckColorLargeFiles.Name = "CheckColorLargeFiles"
		Me.CheckColorLargeFiles.Size = New System.Drawing.Size(638, 21)
		Me.CheckColorLargeFiles.TabIndex = 25
		Me.CheckColorLargeFiles.Text = "Highlight or not large files (MB, GB, ...):"
		Me.CheckColorLargeFiles.UseVisualStyleBackColor = false
		'
		'PanelDirFileCompareDuplicate
		'
		Me.PanelDirFileCompareDuplicate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelDirFileCompareDuplicate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelDirFileCompareDuplicate.Controls.Add(Me.LabelDirFileCompareDuplicate)
		Me.PanelDirFileCompareDuplicate.Controls.Add(Me.ButtonDirFileCompareDuplicate)
		Me.PanelDirFileCompareDuplicate.Location = New System.Drawing.Point(23, 115)
		Me.PanelDirFileCompareDuplicate.Name = "PanelDirFileCompareDuplicate"
		Me.PanelDirFileCompareDuplicate.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelDirFileCompareDuplicate.Size = New System.Drawing.Size(610, 30)
		Me.PanelDirFileCompareDuplicate.TabIndex = 33
		'
		'LabelDirFileCompareDuplicate
		'
		Me.LabelDirFileCompareDuplicate.AutoEllipsis = true
		Me.LabelDirFileCompareDuplicate.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirFileCompareDuplicate.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelDirFileCompareDuplicate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirFileCompareDuplicate.Location = New System.Drawing.Point(32, 3)
		Me.LabelDirFileCompareDuplicate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirFileCompareDuplicate.Name = "LabelDirFileCompareDuplicate"
		Me.LabelDirFileCompareDuplicate.Size = New System.Drawing.Size(573, 22)
		Me.LabelDirFileCompareDuplicate.TabIndex = 28
		Me.LabelDirFileCompareDuplicate.Text = " Compared folders: duplicate file."
		Me.LabelDirFileCompareDuplicate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ButtonDirFileCompareDuplicate
		'
		Me.ButtonDirFileCompareDuplicate.BackColor = System.Drawing.Color.Yellow
		Me.ButtonDirFileCompareDuplicate.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonDirFileCompareDuplicate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirFileCompareDuplicate.Location = New System.Drawing.Point(3, 3)
		Me.ButtonDirFileCompareDuplicate.Name = "ButtonDirFileCompareDuplicate"
		Me.ButtonDirFileCompareDuplicate.Size = New System.Drawing.Size(29, 22)
		Me.ButtonDirFileCompareDuplicate.TabIndex = 29
		Me.ButtonDirFileCompareDuplicate.UseVisualStyleBackColor = false
		'
		'PanelDirFileCompareSingle
		'
		Me.PanelDirFileCompareSingle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelDirFileCompareSingle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelDirFileCompareSingle.Controls.Add(Me.LabelDirFileCompareSingle)
		Me.PanelDirFileCompareSingle.Controls.Add(Me.ButtonDirFileCompareSingle)
		Me.PanelDirFileCompareSingle.Location = New System.Drawing.Point(23, 81)
		Me.PanelDirFileCompareSingle.Name = "PanelDirFileCompareSingle"
		Me.PanelDirFileCompareSingle.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelDirFileCompareSingle.Size = New System.Drawing.Size(610, 30)
		Me.PanelDirFileCompareSingle.TabIndex = 32
		'
		'LabelDirFileCompareSingle
		'
		Me.LabelDirFileCompareSingle.AutoEllipsis = true
		Me.LabelDirFileCompareSingle.BackColor = System.Drawing.Color.Transparent
		Me.LabelDirFileCompareSingle.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelDirFileCompareSingle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDirFileCompareSingle.Location = New System.Drawing.Point(32, 3)
		Me.LabelDirFileCompareSingle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDirFileCompareSingle.Name = "LabelDirFileCompareSingle"
		Me.LabelDirFileCompareSingle.Size = New System.Drawing.Size(573, 22)
		Me.LabelDirFileCompareSingle.TabIndex = 28
		Me.LabelDirFileCompareSingle.Text = " Compared folders: single file"
		Me.LabelDirFileCompareSingle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ButtonDirFileCompareSingle
		'
		Me.ButtonDirFileCompareSingle.BackColor = System.Drawing.Color.GreenYellow
		Me.ButtonDirFileCompareSingle.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonDirFileCompareSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonDirFileCompareSingle.Location = New System.Drawing.Point(3, 3)
		Me.ButtonDirFileCompareSingle.Name = "ButtonDirFileCompareSingle"
		Me.ButtonDirFileCompareSingle.Size = New System.Drawing.Size(29, 22)
		Me.ButtonDirFileCompareSingle.TabIndex = 29
		Me.ButtonDirFileCompareSingle.UseVisualStyleBackColor = false
		'
		'PanelDuplicateFileOther
		'
		Me.PanelDuplicateFileOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelDuplicateFileOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelDuplicateFileOther.Controls.Add(Me.CheckDuplicateFileOtherWhite)
		Me.PanelDuplicateFileOther.Controls.Add(Me.LabelDuplicateFileOther)
		Me.PanelDuplicateFileOther.Controls.Add(Me.ButtonDuplicateFileOther)
		Me.PanelDuplicateFileOther.Location = New System.Drawing.Point(24, 307)
		Me.PanelDuplicateFileOther.Name = "PanelDuplicateFileOther"
		Me.PanelDuplicateFileOther.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelDuplicateFileOther.Size = New System.Drawing.Size(610, 30)
		Me.PanelDuplicateFileOther.TabIndex = 31
		'
		'LabelDuplicateFileOther
		'
		Me.LabelDuplicateFileOther.AutoEllipsis = true
		Me.LabelDuplicateFileOther.BackColor = System.Drawing.Color.Transparent
		Me.LabelDuplicateFileOther.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelDuplicateFileOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDuplicateFileOther.Location = New System.Drawing.Point(32, 3)
		Me.LabelDuplicateFileOther.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDuplicateFileOther.Name = "LabelDuplicateFileOther"
		Me.LabelDuplicateFileOther.Size = New System.Drawing.Size(573, 22)
		Me.LabelDuplicateFileOther.TabIndex = 28
		Me.LabelDuplicateFileOther.Text = " Same folder: file identified as the duplicate of another file."
		Me.LabelDuplicateFileOther.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PanelDuplicateFile
		'
		Me.PanelDuplicateFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelDuplicateFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelDuplicateFile.Controls.Add(Me.CheckDuplicateFileWhite)
		Me.PanelDuplicateFile.Controls.Add(Me.LabelDuplicateFile)
		Me.PanelDuplicateFile.Controls.Add(Me.ButtonDuplicateFile)
		Me.PanelDuplicateFile.Location = New System.Drawing.Point(24, 271)
		Me.PanelDuplicateFile.Name = "PanelDuplicateFile"
		Me.PanelDuplicateFile.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelDuplicateFile.Size = New System.Drawing.Size(610, 30)
		Me.PanelDuplicateFile.TabIndex = 30
		'
		'LabelDuplicateFile
		'
		Me.LabelDuplicateFile.AutoEllipsis = true
		Me.LabelDuplicateFile.BackColor = System.Drawing.Color.Transparent
		Me.LabelDuplicateFile.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelDuplicateFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDuplicateFile.Location = New System.Drawing.Point(32, 3)
		Me.LabelDuplicateFile.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDuplicateFile.Name = "LabelDuplicateFile"
		Me.LabelDuplicateFile.Size = New System.Drawing.Size(573, 22)
		Me.LabelDuplicateFile.TabIndex = 28
		Me.LabelDuplicateFile.Text = " Same folder: identical file with at least one other file."
		Me.LabelDuplicateFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PanelFileSizeGBcolor
		'
		Me.PanelFileSizeGBcolor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelFileSizeGBcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelFileSizeGBcolor.Controls.Add(Me.LabelFileSizeGBcolor)
		Me.PanelFileSizeGBcolor.Controls.Add(Me.ButtonFileSizeGBcolor)
		Me.PanelFileSizeGBcolor.Location = New System.Drawing.Point(24, 210)
		Me.PanelFileSizeGBcolor.Name = "PanelFileSizeGBcolor"
		Me.PanelFileSizeGBcolor.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelFileSizeGBcolor.Size = New System.Drawing.Size(610, 30)
		Me.PanelFileSizeGBcolor.TabIndex = 29
		'
		'LabelFileSizeGBcolor
		'
		Me.LabelFileSizeGBcolor.AutoEllipsis = true
		Me.LabelFileSizeGBcolor.BackColor = System.Drawing.Color.Transparent
		Me.LabelFileSizeGBcolor.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelFileSizeGBcolor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFileSizeGBcolor.Location = New System.Drawing.Point(32, 3)
		Me.LabelFileSizeGBcolor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFileSizeGBcolor.Name = "LabelFileSizeGBcolor"
		Me.LabelFileSizeGBcolor.Size = New System.Drawing.Size(573, 22)
		Me.LabelFileSizeGBcolor.TabIndex = 28
		Me.LabelFileSizeGBcolor.Text = " File of Giga byte (GB) size level."
		Me.LabelFileSizeGBcolor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PanelFileSizeMB
		'
		Me.PanelFileSizeMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelFileSizeMB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelFileSizeMB.Controls.Add(Me.LabelFileSizeMBcolor)
		Me.PanelFileSizeMB.Controls.Add(Me.ButtonFileSizeMBcolor)
		Me.PanelFileSizeMB.Location = New System.Drawing.Point(24, 174)
		Me.PanelFileSizeMB.Name = "PanelFileSizeMB"
		Me.PanelFileSizeMB.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelFileSizeMB.Size = New System.Drawing.Size(610, 30)
		Me.PanelFileSizeMB.TabIndex = 28
		'
		'LabelFileSizeMBcolor
		'
		Me.LabelFileSizeMBcolor.AutoEllipsis = true
		Me.LabelFileSizeMBcolor.BackColor = System.Drawing.Color.Transparent
		Me.LabelFileSizeMBcolor.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelFileSizeMBcolor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelFileSizeMBcolor.Location = New System.Drawing.Point(32, 3)
		Me.LabelFileSizeMBcolor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelFileSizeMBcolor.Name = "LabelFileSizeMBcolor"
		Me.LabelFileSizeMBcolor.Size = New System.Drawing.Size(573, 22)
		Me.LabelFileSizeMBcolor.TabIndex = 28
		Me.LabelFileSizeMBcolor.Text = " File of Mega byte (MB) size level."
		Me.LabelFileSizeMBcolor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ButtonFileSizeMBcolor
		'
		Me.ButtonFileSizeMBcolor.BackColor = System.Drawing.Color.Cyan
		Me.ButtonFileSizeMBcolor.Dock = System.Windows.Forms.DockStyle.Left
		Me.ButtonFileSizeMBcolor.Enabled = false
		Me.ButtonFileSizeMBcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButtonFileSizeMBcolor.Location = New System.Drawing.Point(3, 3)
		Me.ButtonFileSizeMBcolor.Name = "ButtonFileSizeMBcolor"
		Me.ButtonFileSizeMBcolor.Size = New System.Drawing.Size(29, 22)
		Me.ButtonFileSizeMBcolor.TabIndex = 29
		Me.ButtonFileSizeMBcolor.UseVisualStyleBackColor = false
		'
		'PanelDurationOldFiles
		'
		Me.PanelDurationOldFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.PanelDurationOldFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PanelDurationOldFiles.Controls.Add(Me.DurationBarOldFiles)
		Me.PanelDurationOldFiles.Controls.Add(Me.ButtonOldFilesColor)
		Me.PanelDurationOldFiles.Controls.Add(Me.ValueDurationOldFiles)
		Me.PanelDurationOldFiles.Controls.Add(Me.LabelDurationOldFiles)
		Me.PanelDurationOldFiles.Location = New System.Drawing.Point(24, 28)
		Me.PanelDurationOldFiles.Name = "PanelDurationOldFiles"
		Me.PanelDurationOldFiles.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelDurationOldFiles.Size = New System.Drawing.Size(610, 41)
		Me.PanelDurationOldFiles.TabIndex = 27
		'
		'DurationBarOldFiles
		'
		Me.DurationBarOldFiles.AutoSize = false
		Me.DurationBarOldFiles.BackColor = System.Drawing.SystemColors.Window
		Me.DurationBarOldFiles.Cursor = System.Windows.Forms.Cursors.Hand
		Me.DurationBarOldFiles.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DurationBarOldFiles.Enabled = false
		Me.DurationBarOldFiles.Location = New System.Drawing.Point(32, 3)
		Me.DurationBarOldFiles.Maximum = 60
		Me.DurationBarOldFiles.Minimum = 1
		Me.DurationBarOldFiles.Name = "DurationBarOldFiles"
		Me.DurationBarOldFiles.Size = New System.Drawing.Size(487, 33)
		Me.DurationBarOldFiles.TabIndex = 25
		Me.DurationBarOldFiles.TickStyle = System.Windows.Forms.TickStyle.TopLeft
		Me.DurationBarOldFiles.Value = 12
		'
		'ValueDurationOldFiles
		'
		Me.ValueDurationOldFiles.BackColor = System.Drawing.Color.Transparent
		Me.ValueDurationOldFiles.Dock = System.Windows.Forms.DockStyle.Right
		Me.ValueDurationOldFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ValueDurationOldFiles.Location = New System.Drawing.Point(519, 3)
		Me.ValueDurationOldFiles.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.ValueDurationOldFiles.Name = "ValueDurationOldFiles"
		Me.ValueDurationOldFiles.Size = New System.Drawing.Size(21, 33)
		Me.ValueDurationOldFiles.TabIndex = 26
		Me.ValueDurationOldFiles.Text = "12"
		Me.ValueDurationOldFiles.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LabelDurationOldFiles
		'
		Me.LabelDurationOldFiles.AutoEllipsis = true
		Me.LabelDurationOldFiles.BackColor = System.Drawing.Color.Transparent
		Me.LabelDurationOldFiles.Dock = System.Windows.Forms.DockStyle.Right
		Me.LabelDurationOldFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LabelDurationOldFiles.Location = New System.Drawing.Point(540, 3)
		Me.LabelDurationOldFiles.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LabelDurationOldFiles.Name = "LabelDurationOldFiles"
		Me.LabelDurationOldFiles.Size = New System.Drawing.Size(65, 33)
		Me.LabelDurationOldFiles.TabIndex = 28
		Me.LabelDurationOldFiles.Text = "Month(s)"
		'
		'TabPageWeb
		'
		Me.TabPageWeb.BackColor = System.Drawing.Color.WhiteSmoke
		Me.TabPageWeb.Controls.Add(Me.WebBrowserApp)
		Me.TabPageWeb.ImageKey = "Earth.ico"
		Me.TabPageWeb.Location = New System.Drawing.Point(4, 24)
		Me.TabPageWeb.Name = "TabPageWeb"
		Me.TabPageWeb.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPageWeb.Size = New System.Drawing.Size(670, 374)
		Me.TabPageWeb.TabIndex = 3
		Me.TabPageWeb.Text = "Web Site"
		'
		'WebBrowserApp
		'
		Me.WebBrowserApp.AllowWebBrowserDrop = false
		Me.WebBrowserApp.Dock = System.Windows.Forms.DockStyle.Fill
		Me.WebBrowserApp.Location = New System.Drawing.Point(3, 3)
		Me.WebBrowserApp.MinimumSize = New System.Drawing.Size(20, 20)
		Me.WebBrowserApp.Name = "WebBrowserApp"
		Me.WebBrowserApp.ScriptErrorsSuppressed = true
		Me.WebBrowserApp.Size = New System.Drawing.Size(664, 368)
		Me.WebBrowserApp.TabIndex = 0
		Me.WebBrowserApp.TabStop = false
		'
		'bgWrkrList
		'
		Me.bgWrkrList.WorkerReportsProgress = true
		Me.bgWrkrList.WorkerSupportsCancellation = true
		'
		'MainStatusStrip
		'
		Me.MainStatusStrip.BackColor = System.Drawing.Color.Transparent
		Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusChrono, Me.StatusStop, Me.StatusProgressBar, Me.StatusLabel})
		Me.MainStatusStrip.Location = New System.Drawing.Point(3, 578)
		Me.MainStatusStrip.Name = "MainStatusStrip"
		Me.MainStatusStrip.Size = New System.Drawing.Size(736, 22)
		Me.MainStatusStrip.TabIndex = 23
		'
		'StatusChrono
		'
		Me.StatusChrono.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.StatusChrono.Name = "StatusChrono"
		Me.StatusChrono.Size = New System.Drawing.Size(49, 20)
		Me.StatusChrono.Text = "00:00:00"
		Me.StatusChrono.Visible = false
		'
		'StatusStop
		'
		Me.StatusStop.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me.StatusStop.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.StatusStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.StatusStop.Image = CType(resources.GetObject("StatusStop.Image"),System.Drawing.Image)
		Me.StatusStop.Name = "StatusStop"
		Me.StatusStop.Size = New System.Drawing.Size(20, 20)
		Me.StatusStop.ToolTipText = "Click Here to Stop directory exploration..."
		Me.StatusStop.Visible = false
		'
		'StatusProgressBar
		'
		Me.StatusProgressBar.AutoToolTip = true
		Me.StatusProgressBar.Name = "StatusProgressBar"
		Me.StatusProgressBar.Size = New System.Drawing.Size(100, 19)
		Me.StatusProgressBar.Step = 1
		Me.StatusProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
		Me.StatusProgressBar.Visible = false
		'
		'StatusLabel
		'
		Me.StatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.StatusLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.StatusLabel.Name = "StatusLabel"
		Me.StatusLabel.Size = New System.Drawing.Size(16, 17)
		Me.StatusLabel.Text = "..."
		Me.StatusLabel.Visible = false
		'
		'ListError
		'
		Me.ListError.BackColor = System.Drawing.SystemColors.Info
		Me.ListError.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnErrorHour, Me.ColumnErrorMsg, Me.ColumnErrorInfo, Me.ColumnErrorSource})
		Me.ListError.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListError.FullRowSelect = true
		Me.ListError.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListError.HideSelection = false
		Me.ListError.Location = New System.Drawing.Point(3, 28)
		Me.ListError.Name = "ListError"
		Me.ListError.ShowItemToolTips = true
		Me.ListError.Size = New System.Drawing.Size(672, 73)
		Me.ListError.TabIndex = 24
		Me.ListError.UseCompatibleStateImageBehavior = false
		Me.ListError.View = System.Windows.Forms.View.Details
		'
		'ColumnErrorHour
		'
		Me.ColumnErrorHour.Text = "Hour"
		'
		'ColumnErrorMsg
		'
		Me.ColumnErrorMsg.Text = "Message"
		Me.ColumnErrorMsg.Width = 140
		'
		'ColumnErrorInfo
		'
		Me.ColumnErrorInfo.Text = "Information"
		Me.ColumnErrorInfo.Width = 160
		'
		'ColumnErrorSource
		'
		Me.ColumnErrorSource.Text = "Source"
		Me.ColumnErrorSource.Width = 90
		'
		'PanelTitle
		'
		Me.PanelTitle.Controls.Add(Me.LabelTool)
		Me.PanelTitle.Controls.Add(Me.PictureTool)
		Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelTitle.Location = New System.Drawing.Point(61, 3)
		Me.PanelTitle.Name = "PanelTitle"
		Me.PanelTitle.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelTitle.Size = New System.Drawing.Size(678, 69)
		Me.PanelTitle.TabIndex = 25
		'
		'bgWrkrTable
		'
		Me.bgWrkrTable.WorkerReportsProgress = true
		Me.bgWrkrTable.WorkerSupportsCancellation = true
		'
		'TimerChrono
		'
		Me.TimerChrono.Interval = 1000
		'
		'TimerUndisplay
		'
		Me.TimerUndisplay.Interval = 3000
		'
		'PanelErrorView
		'
		Me.PanelErrorView.Controls.Add(Me.ListError)
		Me.PanelErrorView.Controls.Add(Me.ToolErrorBar)
		Me.PanelErrorView.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelErrorView.Location = New System.Drawing.Point(61, 474)
		Me.PanelErrorView.Name = "PanelErrorView"
		Me.PanelErrorView.Padding = New System.Windows.Forms.Padding(3)
		Me.PanelErrorView.Size = New System.Drawing.Size(678, 104)
		Me.PanelErrorView.TabIndex = 26
		Me.PanelErrorView.Visible = false
		'
		'ToolErrorBar
		'
		Me.ToolErrorBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolErrorBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolErrorExport, Me.ToolErrorHide, Me.ToolErrorClear})
		Me.ToolErrorBar.Location = New System.Drawing.Point(3, 3)
		Me.ToolErrorBar.Name = "ToolErrorBar"
		Me.ToolErrorBar.Size = New System.Drawing.Size(672, 25)
		Me.ToolErrorBar.TabIndex = 25
		'
		'ToolErrorExport
		'
		Me.ToolErrorExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolErrorExport.Image = CType(resources.GetObject("ToolErrorExport.Image"),System.Drawing.Image)
		Me.ToolErrorExport.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolErrorExport.Name = "ToolErrorExport"
		Me.ToolErrorExport.Size = New System.Drawing.Size(23, 22)
		Me.ToolErrorExport.ToolTipText = "Export error list content..."
		'
		'ToolErrorHide
		'
		Me.ToolErrorHide.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolErrorHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolErrorHide.Image = CType(resources.GetObject("ToolErrorHide.Image"),System.Drawing.Image)
		Me.ToolErrorHide.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolErrorHide.Name = "ToolErrorHide"
		Me.ToolErrorHide.Size = New System.Drawing.Size(23, 22)
		Me.ToolErrorHide.ToolTipText = "Hide error list"
		'
		'ToolErrorClear
		'
		Me.ToolErrorClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolErrorClear.Image = CType(resources.GetObject("ToolErrorClear.Image"),System.Drawing.Image)
		Me.ToolErrorClear.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolErrorClear.Name = "ToolErrorClear"
		Me.ToolErrorClear.Size = New System.Drawing.Size(23, 22)
		Me.ToolErrorClear.ToolTipText = "Clear error list"
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(742, 603)
		Me.Controls.Add(Me.TabDataType)
		Me.Controls.Add(Me.PanelErrorView)
		Me.Controls.Add(Me.PanelTitle)
		Me.Controls.Add(Me.ToolMainBar)
		Me.Controls.Add(Me.MainStatusStrip)
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.MinimumSize = New System.Drawing.Size(750, 620)
		Me.Name = "MainForm"
		Me.Padding = New System.Windows.Forms.Padding(3)
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.Text = "File Checksum Utility"
		Me.ToolMainBar.ResumeLayout(false)
		Me.ToolMainBar.PerformLayout
		CType(Me.PictureTool,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabDataType.ResumeLayout(false)
		Me.TabPageFile.ResumeLayout(false)
		Me.TabPageFile.PerformLayout
		CType(Me.PictureIconFile,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPageDirectory.ResumeLayout(false)
		Me.TabDirectory.ResumeLayout(false)
		Me.TabPageDirectoryResult.ResumeLayout(false)
		Me.TabPageDirectoryResult.PerformLayout
		Me.ToolCommandFolderBar.ResumeLayout(false)
		Me.ToolCommandFolderBar.PerformLayout
		Me.PanelFileListInfo.ResumeLayout(false)
		Me.PanelFileListInfo.PerformLayout
		Me.TabPageDirectoryCompare.ResumeLayout(false)
		Me.PanelFileListCompare.ResumeLayout(false)
		Me.PanelFileListCompare.PerformLayout
		Me.TabPageDirectorySize.ResumeLayout(false)
		Me.TabPageDirectoryStatistic.ResumeLayout(false)
		CType(Me.ChartDataFile,System.ComponentModel.ISupportInitialize).EndInit
		Me.PanelStatisticChart.ResumeLayout(false)
		Me.PanelStatisticChart.PerformLayout
		Me.PanelStatisticLists.ResumeLayout(false)
		Me.PanelDirectorySelection.ResumeLayout(false)
		Me.PanelDirectorySelection.PerformLayout
		Me.TabPageOption.ResumeLayout(false)
		Me.TabPreferences.ResumeLayout(false)
		Me.TabPageSetting.ResumeLayout(false)
		Me.GroupDirPreferences.ResumeLayout(false)
		Me.GroupDirPreferences.PerformLayout
		Me.TabPageColors.ResumeLayout(false)
		Me.PanelDirFileCompareDuplicate.ResumeLayout(false)
		Me.PanelDirFileCompareSingle.ResumeLayout(false)
		Me.PanelDuplicateFileOther.ResumeLayout(false)
		Me.PanelDuplicateFileOther.PerformLayout
		Me.PanelDuplicateFile.ResumeLayout(false)
		Me.PanelDuplicateFile.PerformLayout
		Me.PanelFileSizeGBcolor.ResumeLayout(false)
		Me.PanelFileSizeMB.ResumeLayout(false)
		Me.PanelDurationOldFiles.ResumeLayout(false)
		CType(Me.DurationBarOldFiles,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPageWeb.ResumeLayout(false)
		Me.MainStatusStrip.ResumeLayout(false)
		Me.MainStatusStrip.PerformLayout
		Me.PanelTitle.ResumeLayout(false)
		Me.PanelTitle.PerformLayout
		Me.PanelErrorView.ResumeLayout(false)
		Me.PanelErrorView.PerformLayout
		Me.ToolErrorBar.ResumeLayout(false)
		Me.ToolErrorBar.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
End Class
