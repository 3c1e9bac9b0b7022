Imports System.Data.OleDb
''' <summary>
''' Remembers the chosen grid columns per report name in table Report_Columns.
''' </summary>
Public Class ColumnsClass

    ''' <summary>
    ''' Returns the stored column list, or "" when the report has none.
    ''' </summary>
    Public Shared Function GetColumns(ByVal ReportName As String) As String
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myCommand As New OleDbCommand("Select Columns from Report_Columns Where ReportName=@ReportName", myCon)
            myCommand.Parameters.AddWithValue("@ReportName", ReportName)
            myCon.Open()
            Dim ObjResult As Object = myCommand.ExecuteScalar()
            If ObjResult Is Nothing OrElse IsDBNull(ObjResult) Then
                Return ""
            End If
            Return ObjResult.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Inserts the report's row, or updates its column list when the report already has one.
    ''' </summary>
    Public Shared Function Insert_Modify(ByVal InsertRecord As Columns_Properties) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myCommand As New OleDbCommand("Select ReportName from Report_Columns Where ReportName=@ReportName", myCon)
            myCommand.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
            myCon.Open()
            If myCommand.ExecuteScalar() Is Nothing Then
                myCommand = New OleDbCommand("Insert into Report_Columns(ReportName, Columns) values(@ReportName, @Columns)", myCon)
                myCommand.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                myCommand.Parameters.AddWithValue("@Columns", InsertRecord.Columns)
            Else
                ' OleDb binds by position: Columns first, then ReportName.
                myCommand = New OleDbCommand("Update Report_Columns set Columns=@Columns Where ReportName=@ReportName", myCon)
                myCommand.Parameters.AddWithValue("@Columns", InsertRecord.Columns)
                myCommand.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
            End If
            Return myCommand.ExecuteNonQuery()
        End Using
    End Function

End Class
