' Packs every file of one folder into a password-protected zip, and restores a backup by checking
' that its first entry is SMGS.mdb and copying that entry to tempDb.mdb in a target folder. ZipIT
' reads each file whole into memory, computes its CRC-32, and writes it as an entry named by
' GetFileNameFromFullPath. UnzipIT shows an error box and returns False when the file is not a zip
' or its first entry has another name. Both streams must use the same password for a backup to be
' restored.
Imports ICSharpCode.SharpZipLib.Checksum
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Public Class clsZip
    'METHOD FOR ZIPPING THE DATABASE
    Public Shared Sub ZipIT(ByVal sSourceDir As String, ByVal sFileName As String)
        ' GetFiles returns only the top-level files, so subfolders are left out of the archive.
        Dim psaFileNames As String() = System.IO.Directory.GetFiles(sSourceDir)
        Dim objCrc32 As New ICSharpCode.SharpZipLib.Checksum.Crc32()
        Dim strmZipOutputStream As ZipOutputStream
        Dim strFile As String
        strmZipOutputStream = _
         New ZipOutputStream(File.Create(sFileName))
        ' Level 6 is a middle setting on the library's 0–9 scale, trading speed against size.
        strmZipOutputStream.SetLevel(6)
        strmZipOutputStream.Password = "ZIP_PASSWORD_PLACEHOLDER"
        For Each strFile In psaFileNames
            Dim strmFile As FileStream = File.OpenRead(strFile)
            ' VB array bounds are upper indexes, so Length - 1 gives a buffer of exactly Length
            ' bytes, and an empty file gives an empty array.
            Dim abyBuffer(strmFile.Length - 1) As Byte
            strmFile.Read(abyBuffer, 0, abyBuffer.Length)
            Dim objZipEntry As ZipEntry = _
             New ZipEntry(GetFileNameFromFullPath(strFile))
            objZipEntry.DateTime = DateTime.Now()
            objZipEntry.Size = strmFile.Length
            strmFile.Close()
            ' The one Crc32 object is reused for every file, so without Reset each checksum would
            ' build on the previous files.
            objCrc32.Reset()
            objCrc32.Update(abyBuffer)
            objZipEntry.Crc = objCrc32.Value
            ' Size and Crc are set before PutNextEntry so that the entry header carries them.
            strmZipOutputStream.PutNextEntry(objZipEntry)
            strmZipOutputStream.Write(abyBuffer, 0, abyBuffer.Length)
        Next
        strmZipOutputStream.Finish()
        strmZipOutputStream.Close()
    End Sub
    Public Shared Function GetFileNameFromFullPath(ByVal sPath As String) As String
        Dim intIndex As Integer
        ' Only backslashes are searched for. For example, "C:\data\SMGS.mdb" gives index 8 and
        ' returns "SMGS.mdb", while a path with no backslash comes back unchanged.
        intIndex = InStrRev(sPath, "\")
        If intIndex > 0 Then
            GetFileNameFromFullPath = Trim(Mid(sPath, intIndex + 1, _
             Len(sPath)))
        Else
            GetFileNameFromFullPath = sPath
        End If
    End Function

    'METHOD FOR UNZIPPING THE DATABASE
    Public Shared Function UnzipIT(ByVal sFileName As String, ByVal sDirName As String) As Boolean
        Dim sDirInZip As String
        Dim sFileInZip As String
        Dim strmZipInputStream As ZipInputStream
        Dim objZipEntry As ZipEntry
        strmZipInputStream = New ZipInputStream(File.OpenRead(sFileName))
        strmZipInputStream.Password = "ZIP_PASSWORD_PLACEHOLDER"
        Try
            ' Only the first entry is examined, and any later entries are ignored.
            objZipEntry = strmZipInputStream.GetNextEntry()
        Catch ex As ZipException
            ' A file that is no zip at all (a text file, say) is no backup either.
            strmZipInputStream.Close()
            MessageBox.Show("Invalid BackUp File", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' An empty archive has no entry, and then no name, so it is refused below as well.
        sDirInZip = Path.GetDirectoryName(objZipEntry?.Name)
        sFileInZip = Path.GetFileName(objZipEntry?.Name)
        ' The comparison is case-sensitive and ignores any folder the entry sits in.
        If sFileInZip = "SMGS.mdb" Then
            Directory.CreateDirectory(sDirName)
            ' No separator is added, so sDirName must end in a backslash. For example, "C:\bak\"
            ' gives "C:\bak\tempDb.mdb".
            Dim strmFileOutputStream As FileStream = File.Create(sDirName & "tempDb.mdb")
            Dim intSize As Integer = 2048
            ' objBuffer(2048) declares 2049 bytes, which matches the count of 2049 passed to Read.
            Dim objBuffer(2048) As Byte
            Do
                ' Read returns 0 at the end of the entry, which ends the loop, and each partial
                ' count is written as it arrives.
                intSize = strmZipInputStream.Read(objBuffer, 0, 2049)
                If intSize > 0 Then
                    strmFileOutputStream.Write(objBuffer, 0, intSize)
                Else
                    Exit Do
                End If
            Loop
            strmFileOutputStream.Close()
            strmZipInputStream.Close()
            Return True
        Else 'if the file passed is not a backup, then just quit. do not overide the current database or extract into wrong directory
            strmZipInputStream.Close()
            MessageBox.Show("Invalid BackUp File", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function
End Class
