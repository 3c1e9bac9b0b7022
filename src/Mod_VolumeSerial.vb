''' <summary>
''' Reads a drive's volume serial number and converts strings to and from digit-only keys. Each
''' encoder subtracts a position-dependent offset from each character code, and its paired decoder
''' adds the same offset back.
''' </summary>
Module Mod_VolumeSerial

    Private Declare Function GetVolumeSerialNumber Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByVal lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long
    ''' <summary>
    ''' Calls GetVolumeInformationA through the declaration above. A nonzero result returns the
    ''' serial in hex, and a failure returns "0000-0000".
    ''' </summary>
    Public Function VolumeSerialNumber(ByVal RootPath As String) As String
        Dim lpVolumeNameBuffer As String, nVolumeNameSize As Long
        Dim lpVolumeSerialNumber As Long, lpMaximumComponentLength As Long, lpFileSystemFlags As Long
        Dim lpFileSystemNameBuffer As String, nFileSystemNameSize As Long
        Dim ReturnVal As String
        If GetVolumeSerialNumber(RootPath, lpVolumeNameBuffer, nVolumeNameSize, _
                                lpVolumeSerialNumber, lpMaximumComponentLength, _
                                lpFileSystemFlags, lpFileSystemNameBuffer, _
                                nFileSystemNameSize) Then
            ReturnVal = Format(Hex(lpVolumeSerialNumber), "00000000")
            Return ReturnVal
        Else
            Return "0000-0000"
        End If
    End Function

    ''' <summary>
    ''' Reads the drive's serial number from WMI's Win32_LogicalDisk, returning Nothing for a
    ''' lowercase or multi-character letter. An empty string also returns Nothing: IndexOf finds it
    ''' at 0, and the length check then rejects it.
    ''' </summary>
    Public Function GetVolumeSerial(ByVal DriveLetter As String) As String

        Dim dl As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ" 'drive letters to check


        If dl.IndexOf(DriveLetter) = (-1) Then Return Nothing   'if invalid drive letter

        If DriveLetter.Length = 1 Then 'if driveletter is valid

            Dim di As New Management.ManagementObject("Win32_LogicalDisk.DeviceID=""" & DriveLetter & ":""")
            Dim pi As Management.PropertyData 'get property data ie Volume Serial Number

            ' Walks the property list until VolumeSerialNumber is found; if it is never found, the
            ' function falls through to Nothing.
            With di.Properties.GetEnumerator
                Do While .MoveNext
                    pi = .Current
                    If pi.Name = "VolumeSerialNumber" Then Return pi.Value.ToString
                Loop
            End With

        End If
        Return Nothing 'returns null or null obj if fell thru
    End Function
    ''' <summary>
    ''' Subtracts an offset that starts at the string length and drops by 1 per character, then
    ''' concatenates the decimal results. For example, "AB" gives 65-2=63 and 66-1=65, so the result
    ''' is "6365".
    ''' </summary>
    Public Function GetProductKeyByVolume(ByVal Volume As String) As String
        Dim I As Integer
        Dim StrTemp As String
        Dim RetVal As String
        Dim Offset As Integer
        Dim Pos As Integer

        RetVal = ""

        Offset = Volume.Length
        For Pos = 0 To Volume.Length - 1
            StrTemp = Volume.Substring(Pos, 1)
            I = Asc(StrTemp)
            RetVal &= (I - Offset)
            Offset = Offset - 1
        Next Pos
        Return RetVal

    End Function
    ''' <summary>
    ''' Reverses GetProductKeyByVolume by reading two-digit groups and adding an offset that starts
    ''' at half the key length. For example, "6365" gives 63+2=65 'A' and 65+1=66 'B'. A round trip
    ''' needs every encoded value to have exactly two digits.
    ''' </summary>
    Public Function GetVolumeByProductKey(ByVal ProductKey As String) As String
        Dim StrTemp As String
        Dim I As Integer
        Dim RetVal As String
        Dim Offset As Integer
        Dim Pos As Integer

        RetVal = ""

        Offset = ProductKey.Length / 2
        For Pos = 0 To ProductKey.Length - 1 Step 2
            I = ProductKey.Substring(Pos, 2)
            I += Offset
            StrTemp = Chr(I)
            RetVal &= StrTemp
            Offset = Offset - 1
        Next Pos
        Return RetVal

    End Function
    ''' <summary>
    ''' Like GetProductKeyByVolume, but the offset starts at twice the length and drops by 2. For
    ''' example, "AB" gives 65-4=61 and 66-2=64, so the result is "6164".
    ''' </summary>
    Public Function GetSerialKeyByVolume(ByVal Volume As String) As String
        Dim I As Integer
        Dim StrTemp As String
        Dim RetVal As String
        Dim Offset As Integer
        Dim Pos As Integer

        RetVal = ""

        Offset = Volume.Length * 2
        For Pos = 0 To Volume.Length - 1
            StrTemp = Volume.Substring(Pos, 1)
            I = Asc(StrTemp)
            RetVal &= (I - Offset)
            Offset = Offset - 2
        Next Pos
        Return RetVal

    End Function
    ''' <summary>
    ''' Reverses GetSerialKeyByVolume; with two-digit groups the key length equals twice the
    ''' character count. For example, "6164" gives 61+4=65 and 64+2=66, so the result is "AB".
    ''' </summary>
    Public Function GetVolumeBySerialKey(ByVal SerialKey As String) As String
        Dim StrTemp As String
        Dim I As Integer
        Dim RetVal As String
        Dim Offset As Integer
        Dim Pos As Integer

        RetVal = ""

        Offset = SerialKey.Length
        For Pos = 0 To SerialKey.Length - 1 Step 2
            I = SerialKey.Substring(Pos, 2)
            I += Offset
            StrTemp = Chr(I)
            RetVal &= StrTemp
            Offset = Offset - 2
        Next Pos
        Return RetVal

    End Function
End Module
