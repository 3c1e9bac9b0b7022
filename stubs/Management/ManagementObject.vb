' Stand-in for the members of System.Management.ManagementObject that Mod_VolumeSerial calls
' (New(path), Properties and its enumerator, PropertyData.Name/Value). Mono has no WMI and its
' ManagementObject throws NotImplementedException. Declared in source so that the program's
' Management.ManagementObject binds here. It answers Win32_LogicalDisk's VolumeSerialNumber
' from this machine's root file system: the file system id that statvfs reports (its low 32
' bits, as 8 hex digits like a Windows volume serial). Every drive letter is the root file
' system here.
Imports System.Runtime.InteropServices

Namespace Global.System.Management
    Public Class ManagementObject
        Private myPath As String

        Public Sub New(ByVal path As String)
            myPath = path
        End Sub

        Public ReadOnly Property Properties() As PropertyDataCollection
            Get
                If Not myPath.StartsWith("Win32_LogicalDisk.", StringComparison.OrdinalIgnoreCase) Then
                    Throw New NotSupportedException("Only Win32_LogicalDisk is answered here: " & myPath)
                End If
                Dim list As New Global.System.Collections.Generic.List(Of PropertyData)
                list.Add(New PropertyData("VolumeSerialNumber", RootSerial()))
                Return New PropertyDataCollection(list)
            End Get
        End Property

        ' struct statvfs of 64-bit glibc: eleven 8-byte fields, f_fsid is the ninth (offset 64).
        Private Declare Function statvfs Lib "libc" (ByVal path As String, <Out()> ByVal buf() As Byte) As Integer

        Private Shared Function RootSerial() As String
            Dim buf(127) As Byte
            If statvfs("/", buf) <> 0 Then Throw New InvalidOperationException("statvfs failed on /")
            Return BitConverter.ToUInt32(buf, 64).ToString("X8")
        End Function
    End Class

    Public Class PropertyDataCollection
        Private myList As Global.System.Collections.Generic.List(Of PropertyData)

        Friend Sub New(ByVal list As Global.System.Collections.Generic.List(Of PropertyData))
            myList = list
        End Sub

        Public Function GetEnumerator() As PropertyDataEnumerator
            Return New PropertyDataEnumerator(myList)
        End Function

        Public Class PropertyDataEnumerator
            Private myList As Global.System.Collections.Generic.List(Of PropertyData)
            Private myIndex As Integer = -1

            Friend Sub New(ByVal list As Global.System.Collections.Generic.List(Of PropertyData))
                myList = list
            End Sub

            Public ReadOnly Property Current() As PropertyData
                Get
                    Return myList(myIndex)
                End Get
            End Property

            Public Function MoveNext() As Boolean
                myIndex += 1
                Return myIndex < myList.Count
            End Function
        End Class
    End Class

    Public Class PropertyData
        Private myName As String
        Private myValue As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            myName = name
            myValue = value
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return myName
            End Get
        End Property

        Public ReadOnly Property Value() As Object
            Get
                Return myValue
            End Get
        End Property
    End Class
End Namespace
