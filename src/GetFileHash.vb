' Computes uppercase hex digests of file contents with RIPEMD160, SHA512, SHA256, SHA1 and MD5,
' and normalizes directory paths to end in a separator. Each hash function checks that the file
' exists, opens it read-only while letting other processes read and write it, and passes the
' stream to the hash algorithm. It then turns the digest bytes into a hex string with no
' separators. A missing file yields Nothing silently, while a caught exception yields Nothing and
' is reported through AddError only when displayErr is true. The functions keep no shared state,
' so they can be called in any order.
Imports System.Security
Imports System.IO
Imports System.Security.Cryptography

Public Module GetFileHash


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Check path comforms to required format
    ''' </summary>
    ''' <param name="thePath">Path used for operation.</param>
    ''' <param name="pathSeparator">Path character separator used; defaults to current separator.</param>
    ''' -----------------------------------------------------------------------------
    Function CheckPath(ByVal thePath As String, Optional ByVal pathSeparator As String = Nothing) As String
        '--- setup function
        CheckPath = thePath
        ' Trim turns a Nothing argument into an empty string, so an omitted pathSeparator reaches
        ' the length test below as zero length rather than failing.
        Dim sPath As String = Trim(thePath)
        Dim sChar As String = Trim(pathSeparator)

        '--- perform action
        Try
            ' The Char separator converts to a one-character string. On Windows it is a backslash.
            If Len(sChar) <= 0 Then sChar = System.IO.Path.DirectorySeparatorChar
            ' Only forward slashes are rewritten, and backslashes are left alone. With the default
            ' separator on Windows, "C:/data/logs" becomes "C:\data\logs".
            sPath = Replace(sPath, "/", sChar)
            ' A separator is added only when the path does not already end in one, so "C:\data\"
            ' stays as it is and "C:\data" gains one. An empty or blank path yields just the
            ' separator.
            If Microsoft.VisualBasic.Right$(sPath, 1) <> sChar Then
                sPath &= sChar
            End If
        Catch ex As Exception
            ' AddError is called here with only a message and the exception, without a file name
            ' or list.
            AddError("Checking path operation failed: " & ex.Message, ex)
        Finally
            ' Because this runs in Finally, a failure still returns whatever sPath had reached,
            ' not the untrimmed input.
            CheckPath = sPath
        End Try

    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the selected file hash address for RIPEMD160.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Function GetHashFileRIPEMD160(ByVal theFile As String, Optional ByVal objErrList As ListView = Nothing, Optional ByVal displayErr As Boolean = True) As String
        '--- setup function
        GetHashFileRIPEMD160 = Nothing
        Dim objStream As FileStream = Nothing

        Try
            ' A file that does not exist skips the whole block, so the result stays Nothing and no
            ' error is reported. Callers cannot tell this apart from a suppressed failure.
            If File.Exists(theFile) = True Then
                '--- Open file for reading
                objStream = New FileStream(theFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If Not objStream Is Nothing Then
                    Dim objCSP As New RIPEMD160Managed
                    '--- Hash contents of this stream
                    If Not objCSP Is Nothing Then
                        ' ComputeHash reads the stream from its current position to the end. An
                        ' empty file still produces the digest of zero bytes.
                        Dim m_ShaByteHash() As Byte = objCSP.ComputeHash(objStream)
                        ' BitConverter gives uppercase pairs joined by dashes, such as "AB-0F".
                        ' Removing the dashes leaves 40 characters for the 20-byte RIPEMD160
                        ' digest.
                        GetHashFileRIPEMD160 = Replace(BitConverter.ToString(m_ShaByteHash), "-", "")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors such as access denied or a read failure land here. The result stays Nothing,
            ' and the message goes to the optional list view only when displayErr is set.
            If displayErr Then AddError("Getting RIPEMD160 hash value on file operation failed.", ex, theFile, objErrList)
        Finally
            ' Closing in Finally releases the file handle on both the success and exception paths.
            If objStream IsNot Nothing Then objStream.Close()
            objStream = Nothing
        End Try

        Return GetHashFileRIPEMD160

    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the selected file hash address for SHA512.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Function GetHashFileSHA512(ByVal theFile As String, Optional ByVal objErrList As ListView = Nothing, Optional ByVal displayErr As Boolean = True) As String
        '--- setup function
        GetHashFileSHA512 = Nothing
        Dim objStream As FileStream = Nothing

        Try
            If File.Exists(theFile) = True Then
                '--- Open file for reading
                objStream = New FileStream(theFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If Not objStream Is Nothing Then
                    Dim objCSP As New SHA512Managed
                    '--- Hash contents of this stream
                    If Not objCSP Is Nothing Then
                        Dim m_ShaByteHash() As Byte = objCSP.ComputeHash(objStream)
                        ' SHA512 produces 64 bytes, which become 128 hex characters.
                        GetHashFileSHA512 = Replace(BitConverter.ToString(m_ShaByteHash), "-", "")
                    End If
                End If
            End If
        Catch ex As Exception
            If displayErr Then AddError("Getting SHA512 hash value on file operation failed.", ex, theFile, objErrList)
        Finally
            If objStream IsNot Nothing Then objStream.Close()
            objStream = Nothing
        End Try

        Return GetHashFileSHA512

    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the selected file hash address for SHA256.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Function GetHashFileSHA256(ByVal theFile As String, Optional ByVal objErrList As ListView = Nothing, Optional ByVal displayErr As Boolean = True) As String
        '--- setup function
        GetHashFileSHA256 = Nothing
        Dim objStream As FileStream = Nothing

        Try
            If File.Exists(theFile) = True Then
                '--- Open file for reading
                objStream = New FileStream(theFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If Not objStream Is Nothing Then
                    Dim objCSP As New SHA256Managed
                    '--- Hash contents of this stream
                    If Not objCSP Is Nothing Then
                        Dim m_ShaByteHash() As Byte = objCSP.ComputeHash(objStream)
                        ' SHA256 produces 32 bytes, which become 64 hex characters.
                        GetHashFileSHA256 = Replace(BitConverter.ToString(m_ShaByteHash), "-", "")
                    End If
                End If
            End If
        Catch ex As Exception
            If displayErr Then AddError("Getting SHA256 hash value on file operation failed.", ex, theFile, objErrList)
        Finally
            If objStream IsNot Nothing Then objStream.Close()
            objStream = Nothing
        End Try

        Return GetHashFileSHA256

    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the selected file hash address for SHA1.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Function GetHashFileSHA1(ByVal theFile As String, Optional ByVal objErrList As ListView = Nothing, Optional ByVal displayErr As Boolean = True) As String
        '--- setup function
        GetHashFileSHA1 = Nothing
        Dim objStream As FileStream = Nothing

        Try
            If File.Exists(theFile) = True Then
                '--- Open file for reading
                objStream = File.Open(theFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If Not objStream Is Nothing Then
                    Dim objCSP As New SHA1CryptoServiceProvider
                    '--- Hash contents of this stream
                    Dim sha1Data As Byte() = objCSP.ComputeHash(objStream)
                    ' The string starts as Nothing, and the & operator treats it as empty on the
                    ' first concatenation.
                    Dim sha1String As String = Nothing
                    For Each sha1Byte As Byte In sha1Data
                        ' The "X" format drops leading zeros, so values below 16 are padded by
                        ' hand. For example, byte 10 gives "A", padded to "0A", while byte 171
                        ' gives "AB". The output matches the dash-free BitConverter format used by
                        ' the other functions.
                        If sha1Byte < 16 Then
                            sha1String = sha1String & "0" & sha1Byte.ToString("X")
                        Else
                            sha1String = sha1String & sha1Byte.ToString("X")
                        End If
                    Next sha1Byte
                    ' 20 digest bytes give a 40-character uppercase string.
                    GetHashFileSHA1 = sha1String
                End If
            End If
        Catch ex As Exception
            ' On failure the result is still Nothing, because the assignment above is never
            ' reached.
            If displayErr Then AddError("Getting SHA1 hash value on file operation failed.", ex, theFile, objErrList)
        Finally
            If objStream IsNot Nothing Then objStream.Close()
            objStream = Nothing
        End Try

        Return GetHashFileSHA1

    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the selected file hash address for MD5.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Function GetHashFileMD5(ByVal theFile As String, Optional ByVal objErrList As ListView = Nothing, Optional ByVal displayErr As Boolean = True) As String
        '--- setup function
        GetHashFileMD5 = Nothing
        Dim objStream As FileStream = Nothing

        Try
            If File.Exists(theFile) = True Then
                '--- Open file for reading
                objStream = File.Open(theFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If Not objStream Is Nothing Then
                    Dim objCSP As New MD5CryptoServiceProvider
                    '--- Hash contents of this stream
                    Dim md5Data As Byte() = objCSP.ComputeHash(objStream)
                    Dim md5String As String = Nothing
                    For Each md5Byte As Byte In md5Data
                        ' Same zero padding as the SHA1 loop: byte 5 becomes "05", so each byte
                        ' always takes exactly two characters.
                        If md5Byte < 16 Then
                            md5String = md5String & "0" & md5Byte.ToString("X")
                        Else
                            md5String = md5String & md5Byte.ToString("X")
                        End If
                    Next md5Byte
                    ' MD5 gives 16 bytes, which become 32 hex characters.
                    GetHashFileMD5 = md5String
                End If
            End If
        Catch ex As Exception
            If displayErr Then AddError("Getting MD5 hash value on file operation failed.", ex, theFile, objErrList)
        Finally
            ' The stream is closed here whether hashing succeeded or threw.
            If objStream IsNot Nothing Then objStream.Close()
            objStream = Nothing
        End Try

        Return GetHashFileMD5

    End Function

End Module
