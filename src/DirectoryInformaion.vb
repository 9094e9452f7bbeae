' Gathers size and item-count figures for directories and turns them into display text: byte
' counts scaled to a unit, and percentages of the drive's space. ClassDirectoryInfo holds figures
' assigned by its caller. The drive figures come from a single module-level ClassDriveInfo, which
' setting Path creates, and replaces when the path's first character differs from the stored drive
' letter. Because that drive object is shared, every ClassDirectoryInfo computes its percentages
' against the drive of the path assigned most recently. FormatBytesText builds the display strings
' and looks up their unit words through the main form's GetMessage.
Imports System.IO
Imports System.Security
Imports Microsoft.Win32

''' <summary>Class for handling all common useful procedure for Directory / File information</summary>
Public Module DirectoryInformaion

    ''' <summary>
    ''' Shared by every ClassDirectoryInfo. It is created from the first path assigned and made
    ''' again when a path on another drive is assigned.
    ''' </summary>
    Private DiskDriveInfo As ClassDriveInfo = Nothing

    ''' <summary>Get formatted string of a number of bytes (or of items when no unit is added)</summary>
    Friend Function FormatBytesText(ByVal bytes As Long, Optional ByVal addUnit As Boolean = True) As String
        ' The MsgLabel41 text is returned for zero or negative values, for values of 1024^5 or
        ' more that no branch covers, and when an exception occurs.
        FormatBytesText = My.Forms.MainForm.GetMessage("MsgLabel41")
        Try
            If bytes <= 0 Then Exit Function
            ' Each branch divides by the largest power of 1024 below the value. The two smallest
            ' ranges get no decimals and the larger ones get two. Example: 1,600 / 1024 = 1.5625,
            ' shown as 2, and 1,572,864 / 1024^2 = 1.5, shown as 1.50 in an English culture, each
            ' followed by the unit text for its range. With addUnit False, no unit text follows
            ' the number.
            If bytes < Math.Pow(1024, 1) Then
                FormatBytesText = (bytes / Math.Pow(1024, 0)).ToString("N0") & CStr(IIf(addUnit, " " & My.Forms.MainForm.GetMessage("MsgLabel3"), ""))
            ElseIf bytes < Math.Pow(1024, 2) Then
                FormatBytesText = (bytes / Math.Pow(1024, 1)).ToString("N0") & CStr(IIf(addUnit, " " & My.Forms.MainForm.GetMessage("MsgLabel4"), ""))
            ElseIf bytes < Math.Pow(1024, 3) Then
                FormatBytesText = (bytes / Math.Pow(1024, 2)).ToString("N2") & CStr(IIf(addUnit, " " & My.Forms.MainForm.GetMessage("MsgLabel5"), ""))
            ElseIf bytes < Math.Pow(1024, 4) Then
                FormatBytesText = (bytes / Math.Pow(1024, 3)).ToString("N2") & CStr(IIf(addUnit, " " & My.Forms.MainForm.GetMessage("MsgLabel6"), ""))
            ElseIf bytes < Math.Pow(1024, 5) Then
                FormatBytesText = (bytes / Math.Pow(1024, 4)).ToString("N2") & CStr(IIf(addUnit, " " & My.Forms.MainForm.GetMessage("MsgLabel7"), ""))
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>Class for managing selected Drive information</summary>
    Private Class ClassDriveInfo
        ''' <summary>
        ''' A snapshot of the drive taken when DriveLetter is set; it is not refreshed later. Sizes
        ''' are in bytes, and UsedDriveSize is the total size minus TotalFreeSpace.
        ''' </summary>
        Public DiskDriveName As String = Nothing, DiskDriveLabel As String = Nothing, DiskDriveFormat As String = Nothing,
            UsedDriveSize As Long = 0, FreeDriveSize As Long = 0, TotalDriveSize As Long = 0
        Private _Path As String = Nothing
        Public Property DriveLetter As String
            Set(ByVal value As String)
                Dim workDriveInfo As IO.DriveInfo = Nothing
                Try
                    ' An empty value is stored and nothing else changes, so the fields keep any
                    ' earlier figures.
                    _Path = value : If Len(_Path) = 0 Then Exit Property
                    ' The value is reduced to its first character: D:\Music becomes D, and so does
                    ' Data, which has no colon. That single letter is what DriveInfo receives.
                    If InStr(_Path, ":\") > 0 Then _Path = Left(_Path, InStr(_Path, ":\") - 1)
                    If InStr(_Path, ":") > 0 Then _Path = Left(_Path, InStr(_Path, ":") - 1)
                    If Len(_Path) > 1 Then _Path = Left(_Path, 1)
                    ' DriveInfo throws for a value that is not a drive letter. Reading the label,
                    ' format or sizes throws for a drive that is not ready. Either way the Catch
                    ' clears the letter to Nothing, and any fields already assigned keep their new
                    ' values.
                    workDriveInfo = New IO.DriveInfo(_Path) : If workDriveInfo Is Nothing Then Exit Property
                    With workDriveInfo
                        DiskDriveName = .Name : DiskDriveLabel = .VolumeLabel
                        DiskDriveFormat = .DriveFormat : TotalDriveSize = .TotalSize : FreeDriveSize = .TotalFreeSpace : UsedDriveSize = TotalDriveSize - FreeDriveSize
                    End With
                Catch ex As Exception
                    _Path = Nothing
                Finally
                    workDriveInfo = Nothing
                End Try
            End Set
            Get
                Return _Path
            End Get
        End Property
        ''' <summary>
        ''' Failures are handled inside the DriveLetter setter; an object whose drive could not be
        ''' read has DriveLetter set to Nothing.
        ''' </summary>
        Sub New(ByVal theDrive As String)
            Try
                DriveLetter = theDrive
            Catch ex As Exception

            End Try
        End Sub
    End Class

    ''' <summary>Class for handling directory information</summary>
    Public NotInheritable Class ClassDirectoryInfo
        Private _Name As String = Nothing
        Public Property Name As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Private _Path As String = Nothing
        Public Property Path As String
            Get
                Return _Path
            End Get
            Set(ByVal value As String)
                Try
                    ' A DriveLetter of Nothing, left by a failed read, differs from any non-empty
                    ' first character, so the next assignment tries to read the drive again.
                    _Path = value
                    ' The drive letter is the path's first character, as ClassDriveInfo reduces it.
                    If DiskDriveInfo Is Nothing OrElse DiskDriveInfo.DriveLetter <> Left(value, 1) Then DiskDriveInfo = New ClassDriveInfo(value)
                Catch ex As Exception

                End Try
            End Set
        End Property

        Public ReadOnly Property CreatedDate As Date
            Get
                ' Queried from the file system on every access rather than stored.
                Return IO.Directory.GetCreationTime(Path)
            End Get
        End Property

        ''' <summary>
        ''' These counts and byte totals are plain values set by the caller; nothing in this class
        ''' computes them.
        ''' </summary>
        Private _NumberOfFiles As Long = 0
        Public Property NumberOfFiles As Long
            Get
                Return _NumberOfFiles
            End Get
            Set(ByVal value As Long)
                _NumberOfFiles = value
            End Set
        End Property

        Private _CumulativeNumberOfFiles As Long = 0
        Public Property CumulativeNumberOfFiles As Long
            Get
                Return _CumulativeNumberOfFiles
            End Get
            Set(value As Long)
                _CumulativeNumberOfFiles = value
            End Set
        End Property

        Private _NumberOfDirectories As Long = 0
        Public Property NumberOfDirectories As Long
            Get
                Return _NumberOfDirectories
            End Get
            Set(ByVal value As Long)
                _NumberOfDirectories = value
            End Set
        End Property

        Private _CumulativeNumberOfDirectories As Long = 0
        Public Property CumulativeNumberOfDirectories As Long
            Get
                Return _CumulativeNumberOfDirectories
            End Get
            Set(value As Long)
                _CumulativeNumberOfDirectories = value
            End Set
        End Property

        Private _Bytes As Long = 0
        Public Property Bytes As Long
            Get
                Return _Bytes
            End Get
            Set(ByVal value As Long)
                _Bytes = value
            End Set
        End Property

        Private _CumulativeBytes As Long = 0
        Public Property CumulativeBytes As Long
            Get
                Return _CumulativeBytes
            End Get
            Set(value As Long)
                _CumulativeBytes = value
            End Set
        End Property

        ''' <summary>Get the current drive letter from Path</summary>
        Public Function GetCurrentDriveLetter() As String
            ' Builds the shared drive info from this Path only when none exists yet. Otherwise it
            ' returns the letter of the drive read last, which may come from another instance's
            ' path.
            GetCurrentDriveLetter = Nothing
            Try
                If DiskDriveInfo Is Nothing AndAlso Len(Path) > 0 Then DiskDriveInfo = New ClassDriveInfo(Path)
                If DiskDriveInfo IsNot Nothing Then GetCurrentDriveLetter = DiskDriveInfo.DriveLetter
            Catch ex As Exception

            End Try
        End Function

        ''' <summary>Get percentage of size in bytes of file or directory</summary>
        Public Function GetPercentage(Optional ByVal TotalDriveSize As Boolean = False) As String
            ' Returns Nothing until a drive has been read.
            GetPercentage = Nothing
            Try
                If DiskDriveInfo IsNot Nothing Then
                    ' Divides Bytes by the drive's used space, or by its total size when asked.
                    ' VB's / on Long values gives a Double. Example: 50 GiB against 200 GiB used
                    ' gives 0.25, which FormatPercent shows as a percentage such as 25.00%.
                    GetPercentage = FormatPercent(Bytes / CLng(IIf(TotalDriveSize, DiskDriveInfo.TotalDriveSize, DiskDriveInfo.UsedDriveSize)))
                End If
            Catch ex As Exception

            End Try
        End Function

        Public Function GetPercentage(ByVal totalBytesToUse As Long) As String
            GetPercentage = Nothing
            Try
                ' A zero or negative total falls back to the used-space percentage. A drive must
                ' still have been read for any result, even though it does not enter the ratio
                ' here.
                If totalBytesToUse <= 0 Then GetPercentage = GetPercentage(False) : Exit Function
                If DiskDriveInfo IsNot Nothing Then
                    GetPercentage = FormatPercent(Bytes / totalBytesToUse)
                End If
            Catch ex As Exception

            End Try
        End Function

        Public Function GetCumulativePercentage(Optional ByVal TotalDriveSize As Boolean = False) As String
            GetCumulativePercentage = Nothing
            Try
                If DiskDriveInfo IsNot Nothing Then
                    ' Same as GetPercentage, but based on CumulativeBytes.
                    GetCumulativePercentage = FormatPercent(CumulativeBytes / CLng(IIf(TotalDriveSize, DiskDriveInfo.TotalDriveSize, DiskDriveInfo.UsedDriveSize)))
                End If
            Catch ex As Exception

            End Try
        End Function

        Public Function GetCumulativePercentage(ByVal totalBytesToUse As Long) As String
            GetCumulativePercentage = Nothing
            Try
                ' A zero or negative total falls back to the cumulative percentage of used space.
                If totalBytesToUse <= 0 Then GetCumulativePercentage = GetCumulativePercentage(False) : Exit Function
                If DiskDriveInfo IsNot Nothing Then
                    GetCumulativePercentage = FormatPercent(CumulativeBytes / totalBytesToUse)
                End If
            Catch ex As Exception

            End Try
        End Function

        ''' <summary>Get formatted string values based on number of Bytes of files or directories</summary>
        Public Function FormattedBytes() As String
            ' A formatting failure gives Nothing instead of an exception.
            Try : Return FormatBytesText(Bytes) : Catch ex As Exception : Return Nothing : End Try
        End Function

        Public Function FormattedCumulativeBytes() As String
            Try : Return FormatBytesText(CumulativeBytes) : Catch ex As Exception : Return Nothing : End Try
        End Function

        Public Function FormattedCumulativeFiles() As String
            ' Passes addUnit False, so the number is scaled the same way but shown without unit
            ' text.
            Try : Return FormatBytesText(CumulativeNumberOfFiles, False) : Catch ex As Exception : Return Nothing : End Try
        End Function

        Public Function FormattedCumulativeDirectories() As String
            Try : Return FormatBytesText(CumulativeNumberOfDirectories, False) : Catch ex As Exception : Return Nothing : End Try
        End Function

        ''' <summary>
        ''' Setting Path here also creates or replaces the shared drive info.
        ''' </summary>
        Sub New(ByVal thePath As String)
            Try
                Path = thePath
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Also sets the two directory counts; the cumulative count defaults to 0.
        ''' </summary>
        Sub New(ByVal thePath As String, ByVal numDir As Long, Optional ByVal numCumulativeDir As Long = 0)
            Try
                Path = thePath
                NumberOfDirectories = numDir
                CumulativeNumberOfDirectories = numCumulativeDir
            Catch ex As Exception

            End Try
        End Sub

    End Class

End Module
