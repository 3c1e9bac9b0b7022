' Writes sent text-message records to the MobileSMS table and reads them back joined to current
' students and their classes. Insert stores one message per call with its date cut to the day.
' AbsentsSentList later matches on that same day through DateValue, so the two must agree on
' date-only values. MobileSMS_Properties carries the row from the caller into Insert. Both methods
' get their own connection from ConnectionClass and release it through Using.
Imports System.Data.OleDb
Public Class MobileSMSClass
    ''' <summary>
    ''' Returns the number of rows inserted, normally 1. Any exception is shown in a message box,
    ''' and the function then falls through and returns 0.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As MobileSMS_Properties) As Integer
        Try

            Using con As OleDbConnection = ConnectionClass.GetConnection()
                con.Open()
                ' OleDb binds parameters by position, not by name, so the AddWithValue calls must
                ' follow the column order in this statement.
                Dim cmd As New OleDbCommand("Insert into MobileSMS(ReportName, tDate, MobileNo, Message) values(@ReportName, @tDate, @MobileNo, @Message)", con)
                Dim intRowsAffected As Integer
                cmd.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                ' Stored as the date alone, with any time of day dropped.
                cmd.Parameters.AddWithValue("@tDate", InsertRecord.tDate.Date)
                cmd.Parameters.AddWithValue("@MobileNo", InsertRecord.MobileNo)
                cmd.Parameters.AddWithValue("@Message", InsertRecord.Message)
                intRowsAffected = cmd.ExecuteNonQuery
                Return intRowsAffected
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Passing "All" as MClass drops the class filter, and any other value, including Nothing,
    ''' filters on c.yea. The join goes through the mobile number, so one message sent to a number
    ''' shared by two students yields two rows. A student listed in several class rows is repeated
    ''' too.
    ''' </summary>
    Public Shared Function AbsentsSentList(ByVal tDate As Date, ByVal MClass As String, ByVal ReportName As String) As DataTable
        Using con As OleDbConnection = ConnectionClass.GetConnection()
            Dim da As OleDbDataAdapter
            Dim dt As New DataTable
            Dim cmd As String = ""
            If MClass = "All" Then
                cmd = "Select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, M.ReportName, M.MobileNo, M.tDate, M.Message, c.yea as Class from ((MobileSMS M INNER JOIN Adm_CurrentStudent s ON M.MobileNo = s.Mobile) INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1) Where M.ReportName=@ReportName and M.tDate = DateValue(@tDate)"
            Else
                cmd = "Select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, M.ReportName, M.MobileNo, M.tDate, M.Message, c.yea as Class from ((MobileSMS M INNER JOIN Adm_CurrentStudent s ON M.MobileNo = s.Mobile) INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1) Where M.ReportName=@ReportName and M.tDate = DateValue(@tDate) and c.yea=@yea"
            End If

            da = New OleDbDataAdapter(cmd, con)
            da.SelectCommand.Parameters.AddWithValue("@ReportName", If(ReportName, ""))
            ' The date is passed as text, and DateValue turns it back into a date-only value
            ' inside the query, so it matches the date-only tDate that Insert stores.
            da.SelectCommand.Parameters.AddWithValue("@tDate", CStr(tDate))
            ' @yea is added only when the query text contains it, which keeps the positional
            ' parameter count equal to the placeholders.
            If MClass <> "All" Then
                da.SelectCommand.Parameters.AddWithValue("@yea", If(MClass, ""))
            End If
            ' Fill opens and closes the connection itself, which is why the connection is never
            ' opened here.
            da.Fill(dt)
            Return dt
        End Using
    End Function
End Class

Public Class MobileSMS_Properties
    Private _Id As Integer
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    Private _ReportName As String
    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal value As String)
            _ReportName = value
        End Set
    End Property
    Private _tDate As Date
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal value As Date)
            _tDate = value
        End Set
    End Property

    Private _MobileNo As String
    Public Property MobileNo() As String
        Get
            Return _MobileNo
        End Get
        Set(ByVal value As String)
            _MobileNo = value
        End Set
    End Property

    Private _Message As String
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property

End Class
