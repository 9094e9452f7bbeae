' Declares part of the main window: native calls that fetch a file's shell icon and release that
' handle, two table names, a DataSet, three integer fields, and the buttons of an error toolbar
' and a file command toolbar.
Imports System.IO
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Shell32.dll is used to obtain the icon of a file
    <System.Runtime.InteropServices.DllImport("Shell32.dll", EntryPoint:="SHGetFileInfo")> _
    Private Shared Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As UInt32, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As UInt32, ByVal uFlags As UInt32) As IntPtr
    End Function

    'User32.dll releases the icon handle that SHGetFileInfo gives
    <System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="DestroyIcon")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' A DataSet rejects two tables with the same name, so these constants must stay different if
    ''' both tables are held in one set.
    ''' </summary>
    Private Const TABLE1_NAME As String = "FILES1"
    Private Const TABLE2_NAME As String = "FILES2"

    ''' <summary>
    ''' This starts as Nothing, so it must be assigned before any table is read from it.
    ''' </summary>
    Private theDataSet As DataSet

    Private H As Integer
    Private M As Integer
    Private S As Integer

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolErrorBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolErrorExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolErrorHide As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolErrorClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolCommandFolderBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolButtonCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonRename As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolFilesSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolFilesSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonDuplicateResult As System.Windows.Forms.ToolStripButton
End Class
