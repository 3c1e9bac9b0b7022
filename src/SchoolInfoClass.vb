' Copies the first row of the schoolname table, column by column, into the shared SchoolInfo
' properties.
Imports System.Data.OleDb
Public Class SchoolInfoClass
    Public Shared Sub GetSchool()
        Using Con As OleDbConnection = ConnectionClass.GetConnection()
            Dim Cmd As New OleDbCommand("Select * from schoolname", Con)
            Con.Open()
            Dim Reader As OleDbDataReader = Cmd.ExecuteReader
            Using Reader
                ' With no rows nothing is assigned and SchoolInfo keeps its earlier values; any
                ' rows after the first are ignored.
                If Reader.HasRows Then
                    Reader.Read()
                    SchoolInfo.Address1 = Reader("address1").ToString()
                    SchoolInfo.Address2 = Reader("address2").ToString()
                    SchoolInfo.City = Reader("cityortown").ToString()
                    SchoolInfo.PhoneNo = Reader("phonenum").ToString()
                    SchoolInfo.EmailId = Reader("email").ToString()
                    ' A null logo is skipped rather than cast, because DBNull cannot be converted
                    ' to Byte().
                    If Not IsDBNull(Reader("logo")) Then
                        SchoolInfo.Logo = CType(Reader("logo"), Byte())
                    End If
                    SchoolInfo.Website = Reader("website").ToString()
                End If
            End Using
        End Using
    End Sub
End Class
