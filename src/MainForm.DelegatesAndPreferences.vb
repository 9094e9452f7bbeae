Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' New delegate to display the files/folder information when an info is modified/added
    ''' </summary>
    ''' <param name="theListV">The list view control to update</param>
    ''' <param name="theCountF">The count label control to update</param>
    ''' <param name="theVolumeF">The volume label control to update</param>
    ''' <param name="theValue">The information to add to the list view</param>
    ''' <param name="idGroup">The group to which the value needs to be added</param>
    Public Delegate Sub AddFileValueList _
   (ByRef theListV As ListView, ByRef theCountF As Label, ByRef theVolumeF As Label, theValue As FileInfo, idGroup As Integer)
    ''' <summary>
    ''' New delegate to add a row value in the data table different from opening/saving/rebinding 
    ''' </summary>
    ''' <param name="theTable">The table to update</param>
    ''' <param name="theFileInfo">The value to add inside the table</param>
    Public Delegate Sub AddFileValueTable _
   (ByRef theTable As DataTable, theFileInfo As FileInfo)

#Region "Worker Arguments"

    ''' <summary>
    ''' Create a private object for directory information in a list
    ''' </summary>
    ''' <param name="worker">Allows the call to report every time a new value is found or if the user cancel</param>
    ''' <param name="e">Event Arguments</param>
    ''' <param name="lstArguments">List of arguments</param>
    Private Delegate Sub DirectoryChecksumList _
   (worker As BackgroundWorker, e As DoWorkEventArgs, lstArguments As List(Of Object))


    ''' <summary>
    ''' Create a private object for directory information in a table
    ''' </summary>
    ''' <param name="worker">Allows the call to report every time a new value is found or if the user cancel</param>
    ''' <param name="e">Event Arguments</param>
    ''' <param name="theTable">Table where the data need to be add/updated</param>
    ''' <param name="dirEntry">Directory to explore</param>
    ''' <param name="addSubDirectories">Add sub directories information as well</param>
    ''' <param name="filterList">List of extension to filter</param>
    ''' <param name="mainNode">Tree node of the directory, or Nothing</param>
    ''' <param name="progressBar">Progress Bar to update</param>
    Private Delegate Sub DirectoryChecksumTable _
   (worker As BackgroundWorker, e As DoWorkEventArgs, ByRef theTable As DataTable, dirEntry As String, addSubDirectories As Boolean,
   filterList As Collection, mainNode As TreeNode, progressBar As ToolStripProgressBar)

#End Region

#Region "Process Table Information"

    ''' <summary>
    ''' Update the number of directories information
    ''' </summary>
    ''' <param name="destLabelDir">Controller to modify</param>
    ''' <param name="progressBar">Progress Bar to update</param>
    ''' <param name="worker">Background worker object</param>
    Public Delegate Sub IncreaseDirectoriesCounterInfo _
   (ByRef destLabelDir As Label, progressBar As ToolStripProgressBar, worker As BackgroundWorker)

    ''' <summary>
    ''' Update the directories information with delegate
    ''' </summary>
    ''' <param name="destLabelDir">Controller to modify</param>
    Public Delegate Sub LabelDirectoryDisplay _
   (ByRef destLabelDir As String)

#End Region

    ''' <summary>
    ''' Shell file information
    ''' </summary>
    Private Structure SHFILEINFO
        ''' <summary>
        ''' The structure is marshalled field by field in declaration order, so do not reorder, add
        ''' or remove fields.
        ''' </summary>
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As UInteger
        ''' <summary>
        ''' These two strings are fixed-length buffers inside the structure, so their sizes must
        ''' stay equal to the native buffer lengths. Longer text is cut to fit.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure

End Class

''' <summary>
''' The members of a module are shared by the whole program without qualification. These link parts
''' are public fields rather than constants, so any code can change them at run time.
''' </summary>
Public Module ThePreferences

#Region "Preferences"

    ''' <summary>
    ''' Object to manage the data for the Preferences file
    ''' </summary>
    ''' <remarks>
    ''' Example of usage:
    ''' Open the preferences
    ''' ManagementPref.OpenPreferences()
    ''' </remarks>
    Public Class PreferencesMgnt
        Inherits CommonDataManagement.CommonMgnt

        ''' <summary>
        ''' Default name for the preferences file
        ''' </summary>
        Public ReadOnly DefaultFileName As String = "Preferences.txt"

        ''' <summary>
        ''' Default constructor for Preferences Manager
        ''' </summary>
        Public Sub New()
            ' Visual Basic requires the base constructor call to be the first statement, so it
            ' cannot sit inside the Try.
            MyBase.New()
            ' A failure here is recorded with AddError instead of thrown, so the object is still
            ' created, but Filename is left as the base class set it.
            Try
                'Preferences full name
                ' Set the name for the Preferences file name
                Filename = Application.StartupPath & "\" & DefaultFileName
            Catch ex As Exception
                ' Display the error message
                AddError("Creating class object Preferences operation failed.", ex, Nothing, Nothing)
            End Try
        End Sub

        ''' <summary>
        ''' Open the preferences input file into the main data set.
        ''' </summary>
        ''' <param name="theFile">File to use instead of the default one.</param>
        Public Function OpenPreferences(Optional ByVal theFile As String = Nothing) As Boolean
            ' Open the preferences
            OpenPreferences = False

            Try
                ' A Nothing theFile is handed on to OpenData unchanged. Any exception is caught
                ' below, so callers see only False and never the exception.
                OpenPreferences = OpenData(theFile)
            Catch ex As Exception
                'Display error message
                AddError("Reading preferences file operation failed: " & Filename, ex, Nothing, Nothing)
            End Try
        End Function

        ''' <summary>
        ''' Save into the preferences output file the content of the main data set.
        ''' </summary>
        ''' <param name="theFile">File to use instead of the default one.</param>
        Public Function SavePreferences(Optional ByVal theFile As String = Nothing) As Boolean
            ' Save the preferences
            SavePreferences = False

            ' The result starts as False, so any exception from the rename or from SaveData leaves
            ' the call returning False.
            Try
                ' Set the table name with Preferences values
                mainDS.Tables(0).TableName = "Preferences"
                SavePreferences = SaveData(theFile)
            Catch ex As Exception
                'Display error message
                AddError("Saving preferences content operation failed: " & Filename, ex, Nothing, Nothing)
            End Try
        End Function

    End Class

#End Region

#Region "Internet preferences"

    ''' <summary>
    ''' Specific http value
    ''' </summary>
    Public cHttp As String = "http://"

    ''' <summary>
    ''' Specific https value
    ''' </summary>
    Public cHttps As String = "https://"

    ''' <summary>
    ''' Web site link
    ''' </summary>
    Public cWebSite As String = "www.checksum-tool.example"

#End Region

End Module
