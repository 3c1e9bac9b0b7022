Imports System.Data.OleDb
''' <summary>
''' Holds one row of the EmailsSent table; Insert sends every value except Id, so Id plays no part
''' in adding a row.
''' </summary>
Public Class EmailsSent_Properties

    Private _Id As Integer
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            _Id = Value
        End Set
    End Property


    Private _ReportName As String
    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal Value As String)
            _ReportName = Value
        End Set
    End Property


    ''' <summary>
    ''' This can carry a time of day, but Insert keeps only the date part, so two values on the same
    ''' day are stored alike.
    ''' </summary>
    Private _tDate As Date
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal Value As Date)
            _tDate = Value
        End Set
    End Property

    Private _Email As String
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal Value As String)
            _Email = Value
        End Set
    End Property

    Private _Message As String
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal Value As String)
            _Message = Value
        End Set
    End Property

End Class

Public Class EmailsSentClass

    ''' <summary>
    ''' Returns the number of rows inserted. On any error the message is shown and the default
    ''' Integer 0 is returned.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As EmailsSent_Properties) As Integer

        Try
            ' The Using block disposes the connection when it is left, whether by the Return or by
            ' an exception.
            Using myCon As OleDbConnection = ConnectionClass.GetConnection

                myCon.Open()

                ' OleDb matches parameters by the order they are added, not by their names, so the
                ' four Add calls must stay in the same order as the columns in this statement.
                Dim myCmd As New OleDb.OleDbCommand("Insert into EmailsSent(ReportName, tDate, Email, Message) values(@ReportName, @tDate, @Email, @Message)", myCon)
                myCmd.Parameters.AddWithValue("@ReportName", InsertRecord.ReportName)
                ' The date is sent as a typed date value with the time part removed, so it does
                ' not depend on regional settings.
                myCmd.Parameters.Add("@tDate", OleDbType.Date).Value = InsertRecord.tDate.Date
                myCmd.Parameters.AddWithValue("@Email", InsertRecord.Email)
                myCmd.Parameters.AddWithValue("@Message", InsertRecord.Message)

                Dim myResult As Integer
                ' For this single-row insert a success normally gives 1.
                myResult = myCmd.ExecuteNonQuery
                Return myResult

            End Using
        Catch ex As Exception
            ' Failures in getting or opening the connection land here too.
            MessageBox.Show(ex.Message)

        End Try

    End Function

End Class
