''' <summary>
''' Month lists and the fixed account numbers shared by several forms.
''' </summary>
Public Class CommonClass

    ''' <summary>
    ''' heads.HId of the Cash and Bank heads (HeadsClass.GetHeadsBankCashList: HId in (12, 10)),
    ''' whose ledgers SubHeadsClass.GetSubHeadsListByHead lists.
    ''' </summary>
    Public Const CashAccNo As Integer = 12
    Public Const BankAccNo As Integer = 10
    ''' <summary>
    ''' The month transport fees start from, as Transport_SettingsClass defaults it.
    ''' </summary>
    Public Const Transport_StartMonth As String = "April"

    ''' <summary>
    ''' The twelve months: MonthNo 1 to 12 and MonthName in the current culture.
    ''' </summary>
    Public Shared Function GetMonths() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("MonthNo", GetType(Integer))
        dt.Columns.Add("MonthName", GetType(String))
        For i As Integer = 1 To 12
            dt.Rows.Add(i, MonthName(i))
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Upper-case month names from StartMonth to EndMonth, both included, wrapping past December:
    ''' "April", "March" gives APRIL ... DECEMBER, JANUARY ... MARCH. The names are matched without
    ''' regard to case; an unknown StartMonth gives an empty list, an unknown EndMonth all twelve.
    ''' </summary>
    Public Shared Function GetMonthsRange(ByVal StartMonth As String, ByVal EndMonth As String) As String()
        Dim Months As New List(Of String)
        Dim StartNo As Integer = 0
        Dim EndNo As Integer = 0
        For i As Integer = 1 To 12
            If String.Compare(MonthName(i), StartMonth, True) = 0 Then StartNo = i
            If String.Compare(MonthName(i), EndMonth, True) = 0 Then EndNo = i
        Next
        If StartNo = 0 Then Return Months.ToArray()
        Dim m As Integer = StartNo
        For i As Integer = 1 To 12
            Months.Add(MonthName(m).ToUpper())
            If m = EndNo Then Exit For
            m = m Mod 12 + 1
        Next
        Return Months.ToArray()
    End Function

End Class
