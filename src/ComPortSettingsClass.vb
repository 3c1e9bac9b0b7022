Imports System.Data.OleDb
''' <summary>
''' The serial ports of the GSM modems or phones that send SMS, one row per device in table
''' ComPortSettings: MobileNo is shown to the user and CommPort names the port.
''' </summary>
Public Class ComPortSettingsClass

    Public Shared Function GetCommPortData() As DataTable
        Dim dt As New DataTable
        Dim myAdapter As New OleDbDataAdapter("Select MobileNo, CommPort from ComPortSettings order by Id", ConnectionClass.GetConnection())
        myAdapter.Fill(dt)
        Return dt
    End Function

End Class
