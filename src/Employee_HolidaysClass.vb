' Keeps one academic year's holidays in a shared DataSet that GetHolidays replaces and SaveUnits
' writes back. AttendanceExists also reads it to skip holidays, so GetHolidays must run before
' either of them.
Imports System.Data
Imports System.Data.OleDb

Public Class Employee_HolidaysClass
    Public Shared Employee_Holidays As DataSet

    Public Shared Function GetHolidays(ByVal AcademicYear As String) As DataSet
        Employee_Holidays = New DataSet
        Dim unitAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Employee_Holidays where academicyear=@academicyear Order By tDate", ConnectionClass.GetConnection)
        unitAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        unitAdapter.Fill(Employee_Holidays)
        ' New rows added to the table take this academic year unless it is set otherwise.
        Employee_Holidays.Tables(0).Columns("academicyear").DefaultValue = AcademicYear
        Return Employee_Holidays
    End Function

    ''' <summary>
    ''' Sends pending changes through a command builder generated from the select and returns 1;
    ''' with no changes nothing is sent and the result is 0.
    ''' </summary>
    Public Shared Function SaveUnits() As Integer
        If Employee_Holidays.HasChanges Then
            'Get Changes
            Dim unitAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from Employee_Holidays", ConnectionClass.GetConnection)
            Dim cbuilder As OleDbCommandBuilder = New OleDbCommandBuilder(unitAdapter)
            ConnectionClass.ReadBackNewIds(unitAdapter, "Id")
            'Update Changes
            unitAdapter.Update(Employee_Holidays)
            Return 1
        Else
            'No Changes
        End If
    End Function

End Class
