Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelStatisticChart As System.Windows.Forms.Panel
    Friend WithEvents RadioStatisticVolume As System.Windows.Forms.RadioButton
    Friend WithEvents RadioStatisticType As System.Windows.Forms.RadioButton
    Friend WithEvents ImageListTab As System.Windows.Forms.ImageList
    Friend WithEvents TabPreferences As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSetting As System.Windows.Forms.TabPage
    Friend WithEvents TabPageColors As System.Windows.Forms.TabPage
    Friend WithEvents PanelFileSizeMB As System.Windows.Forms.Panel
    Friend WithEvents ButtonFileSizeMBcolor As System.Windows.Forms.Button
    Friend WithEvents LabelFileSizeMBcolor As System.Windows.Forms.Label
    Friend WithEvents PanelFileSizeGBcolor As System.Windows.Forms.Panel
    Friend WithEvents LabelFileSizeGBcolor As System.Windows.Forms.Label
    Friend WithEvents ButtonFileSizeGBcolor As System.Windows.Forms.Button
    Friend WithEvents PanelDuplicateFile As System.Windows.Forms.Panel
    Friend WithEvents LabelDuplicateFile As System.Windows.Forms.Label
    Friend WithEvents ButtonDuplicateFile As System.Windows.Forms.Button
    Friend WithEvents PanelDuplicateFileOther As System.Windows.Forms.Panel
    Friend WithEvents LabelDuplicateFileOther As System.Windows.Forms.Label
    Friend WithEvents ButtonDuplicateFileOther As System.Windows.Forms.Button
    Friend WithEvents PanelDirFileCompareDuplicate As System.Windows.Forms.Panel
    Friend WithEvents LabelDirFileCompareDuplicate As System.Windows.Forms.Label
    Friend WithEvents ButtonDirFileCompareDuplicate As System.Windows.Forms.Button
    Friend WithEvents PanelDirFileCompareSingle As System.Windows.Forms.Panel
    Friend WithEvents LabelDirFileCompareSingle As System.Windows.Forms.Label
    Friend WithEvents ButtonDirFileCompareSingle As System.Windows.Forms.Button
    Friend WithEvents CheckDuplicateFileWhite As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDuplicateFileOtherWhite As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageWeb As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowserApp As System.Windows.Forms.WebBrowser
    Friend WithEvents bgWrkrTable As System.ComponentModel.BackgroundWorker
    Friend WithEvents CheckBackgroundMode As System.Windows.Forms.CheckBox
    Friend WithEvents StatusChrono As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerChrono As System.Windows.Forms.Timer
    Friend WithEvents CheckColorLargeFiles As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageDirectorySize As System.Windows.Forms.TabPage
    Friend WithEvents TreeViewDirectories As System.Windows.Forms.TreeView
    Friend WithEvents ListDirectoryInfo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckTreeSize As System.Windows.Forms.CheckBox
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TimerUndisplay As System.Windows.Forms.Timer
    Friend WithEvents ButtonFoldersSwap As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelFileDirectory As System.Windows.Forms.Label
    Friend WithEvents LabelFileDirectory2 As System.Windows.Forms.Label
    Friend WithEvents LabelDirInfoPath As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckFilterExploration As System.Windows.Forms.CheckBox
    Friend WithEvents ToolMainSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelErrorView As System.Windows.Forms.Panel

End Class
