''' <summary>
''' Prints a ledger report for one account and date range to Report.txt and sends it to a printer.
''' Ledger_Date_Vochers_Add_In_Listview calls OpeningBalanceCalculate twice: first up to the day
''' before FromDate for the opening line, then up to ToDate for the closing line. The results pass
''' through the shared fields myOpBal and myBalType, so the second call overwrites the first. Both
''' methods also share the reader and command objects myCmd and myReader, and each closes its reader
''' before the next query runs.
''' </summary>
Public Class LedgerClass
    ''' <summary>
    ''' Outputs of OpeningBalanceCalculate: a non-negative amount with its side, "Dr" or "Cr". They
    ''' are 0 and "" when the account has no opening balance and no vouchers.
    ''' </summary>
    Public Shared myOpBal As Double
    Public Shared myBalType As String
    ''' <summary>
    ''' Lower bound of both voucher sums in OpeningBalanceCalculate, so balances always accumulate
    ''' from this date, whatever FromDate is.
    ''' </summary>
    Private Shared Fin_Start As Date = #4/1/2007#
    Public Shared Sub Ledger_Date_Vochers_Add_In_Listview(ByVal AccNo As Integer, ByVal AccName As String, ByVal FromDate As Date, ByVal ToDate As Date)
        Dim CrTotal, DrTotal As Double
        Dim CharCount As Integer

        'Call Procedure For Calculation Of Opening Balance
        OpeningBalanceCalculate(DateAdd(DateInterval.Day, -1, FromDate.Date), AccNo)

        'Read Data Between Dates & Show In List View
        myCmd = New OleDb.OleDbCommand("Select tDate,transType,transNo,Debit,Credit,amount,Narration from Vouchers where (Debit=" & AccNo & " or Credit=" & AccNo & ") and tDate between datevalue(""" & FromDate & """) and datevalue(""" & ToDate & """) order by tDate,transID", myCon)
        ' The opening balance was summed only to the day before FromDate, so this period's rows
        ' aren't counted in it as well. A row is returned when the account is on either side,
        ' ordered by date and then transID.
        myReader = myCmd.ExecuteReader

        ' Closing file number 1 first keeps FileOpen from failing if that number was left open.
        FileClose(1)
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)

        ' Centres the name in a 95-column line; for example, a 35-character name leaves 60
        ' columns, so 30 spaces are printed before it.
        CharCount = 95 - Len(SchoolInfo.SchoolName)
        PrintLine(1, SPC(CharCount / 2), SchoolInfo.SchoolName)
        PrintLine(1)
        Print(1, "Account Name: ")
        Print(1, AccName)
        PrintLine(1)
        Print(1, "Ledger Account for the Period: ")
        Print(1, FromDate.Date)
        Print(1, " to ")
        PrintLine(1, ToDate.Date)
        PrintLine(1, StrDup(91, "-"))
        Print(1, "   Date          Narration")
        Print(1, SPC(25))
        Print(1, "Transaction")
        Print(1, SPC(10), "Debit")
        PrintLine(1, SPC(6), "Credit")
        PrintLine(1, StrDup(91, "-"))
        '1   Date           Narration                      transaction   Debit      Credit
        '.....................................opening Balance.....................................


        Print(1, SPC(15))
        Print(1, "Opening Balance", SPC(44 - Len("Opening Balance")))
        Print(1, SPC(7))
        ' A "Dr" amount is right-aligned in the 12-wide debit column; otherwise 24 is used so it
        ' lands in the credit column. For example, 1500 gives "1500.00", padded by 5 or 17 spaces.
        ' An empty type also takes the credit branch.
        If myBalType = "Dr" Then
            PrintLine(1, SPC(12 - Len(FormatNumber(myOpBal, 2, , , TriState.False))), FormatNumber(myOpBal, 2, , , TriState.False))
        Else
            PrintLine(1, SPC(24 - Len(FormatNumber(myOpBal, 2, , , TriState.False))), FormatNumber(myOpBal, 2, , , TriState.False))
        End If

        Do While myReader.Read

            ' The fixed widths are date 12, narration 38 and type 13, followed by the debit and
            ' credit columns, each 12 wide.
            Print(1, CStr(myReader("tDate")), SPC(12 - Len(CStr(myReader("tDate")))))
            Print(1, myReader("Narration"), SPC(38 - Len(myReader("Narration"))))
            Print(1, myReader("transType"), SPC(13 - Len(myReader("transType"))))
            ' When both Debit and Credit equal AccNo, the amount appears in both columns and is
            ' added to both totals.
            If myReader("Debit") = AccNo Then
                Print(1, SPC(12 - Len(FormatNumber(myReader("amount"), 2, , , TriState.False))), FormatNumber(myReader("amount"), 2, , , TriState.False))
                DrTotal = DrTotal + Val(myReader("amount"))
            Else
                Print(1, SPC(12))
            End If

            If myReader("Credit") = AccNo Then
                PrintLine(1, SPC(12 - Len(FormatNumber(myReader("amount"), 2, , , TriState.False))), FormatNumber(myReader("amount"), 2, , , TriState.False))
                CrTotal = CrTotal + Val(myReader("amount"))
            Else
                PrintLine(1, SPC(12))
            End If

        Loop
        myReader.Close()
        'Call Procedure For Calculation Of Closing Balance
        OpeningBalanceCalculate(ToDate.Date, AccNo)
        ' The preceding call ran to ToDate, so myOpBal and myBalType now hold the closing balance
        ' used below.
        PrintLine(1, StrDup(91, "-"))
        Print(1, SPC(15))
        Print(1, "Grand Total", SPC(33))
        Print(1, SPC(7))
        ' A zero total leaves its column blank rather than printing 0.00.
        If DrTotal = 0 Then
            Print(1, SPC(12))
        Else
            Print(1, SPC(12 - Len(FormatNumber(DrTotal, 2, , , TriState.False))), FormatNumber(DrTotal, 2, , , TriState.False))
        End If
        If CrTotal = 0 Then
            PrintLine(1, SPC(12))
        Else
            PrintLine(1, SPC(12 - Len(FormatNumber(CrTotal, 2, , , TriState.False))), FormatNumber(CrTotal, 2, , , TriState.False))
        End If
        PrintLine(1, StrDup(91, "-"))

        ' The amount is concatenated unformatted; it is already rounded to two places, so 1500
        ' prints "1500 Dr". An empty type prints "Cr".
        If myBalType = "Dr" Then
            Print(1, "Closing Balance: ")
            PrintLine(1, (myOpBal) & " Dr")
        Else
            Print(1, "Closing Balance: ")
            PrintLine(1, (myOpBal) & " Cr")
        End If

        PrintLine(1)
        FileClose(1)
        FileClose(1)


        ' LaserPrint selects which Mod_Main routine receives Report.txt.
        If LaserPrint = True Then
            Mod_Main.PrintComLaser("Report.txt")
        Else
            Mod_Main.PrintCom("Report.txt")
        End If



    End Sub
    ''' <summary>
    ''' Balance as of ToDate inclusive: the SubHeads opening balance plus all debits and credits
    ''' from Fin_Start onward.
    ''' </summary>
    Public Shared Sub OpeningBalanceCalculate(ByVal ToDate As Date, ByVal AccNo As Integer)
        'Declare Variable
        Dim OpBAl As Double
        Dim OpBalType As String
        Dim DrTotal, CrTotal As Double

        myOpBal = 0.0
        myBalType = ""
        'Get Opening Balance 
        myCmd = New OleDb.OleDbCommand("Select OPBal,OPBalType from SubHeads where SHNo=" & AccNo & "", myCon)
        myReader = myCmd.ExecuteReader

        OpBalType = ""
        ' With no SubHeads row, OpBAl stays 0 and the type stays "". With several rows, the last
        ' one read is kept.
        Do While myReader.Read
            OpBAl = CDbl(myReader.Item(0))
            If IsDBNull(myReader.Item(1)) = False Then
                OpBalType = CStr(myReader.Item(1))
            Else
                ' An opening balance with no type is treated as a debit, as is the empty type that
                ' SubHeadsForm saves for a ledger with no opening balance (the Else below).
                OpBalType = "Dr"
            End If
        Loop
        myReader.Close()

        'get total debit from opening date to todate
        myCmd = New OleDb.OleDbCommand("Select sum(amount) from Vouchers where Debit=" & AccNo & " and tDate between datevalue(""" & Fin_Start & """) and datevalue(""" & ToDate & """)", myCon)
        myReader = myCmd.ExecuteReader
        ' SUM returns a single NULL row when nothing matches, so the IsDBNull check leaves the
        ' total at 0.
        DrTotal = 0.0
        Do While myReader.Read
            If Not IsDBNull(myReader.Item(0)) Then
                DrTotal = CDbl(myReader.Item(0))
            End If
        Loop
        myReader.Close()

        'get total credit from opening date to todate
        myCmd = New OleDb.OleDbCommand("Select sum(amount) from Vouchers where Credit=" & AccNo & " and tDate between datevalue(""" & Fin_Start & """) and datevalue(""" & ToDate & """)", myCon)
        myReader = myCmd.ExecuteReader
        CrTotal = 0.0
        Do While myReader.Read
            If Not IsDBNull(myReader.Item(0)) Then
                CrTotal = CDbl(myReader.Item(0))
            End If
        Loop
        myReader.Close()

        ' Only a zero balance with no movement at all yields an empty type; any other combination
        ' produces a side.
        If DrTotal = 0.0 And CrTotal = 0.0 And OpBAl = 0.0 Then
            myOpBal = 0.0
            myBalType = ""
        Else

            ' For example, Cr 1000 with credits 200 and debits 1500 gives 1000 + 200 - 1500 =
            ' -300, which becomes 300 Dr.
            If OpBalType = "Cr" Then
                OpBAl = CrTotal + OpBAl - DrTotal
                If OpBAl >= 0.0 Then
                    OpBalType = "Cr"
                Else
                    OpBAl = Math.Abs(OpBAl)
                    OpBalType = "Dr"
                End If
            Else
                ' Every type other than "Cr", including "", is treated as a debit opening here.
                OpBAl = DrTotal + OpBAl - CrTotal
                If OpBAl >= 0.0 Then
                    OpBalType = "Dr"
                Else
                    OpBAl = Math.Abs(OpBAl)
                    OpBalType = "Cr"
                End If
            End If
            ' Rounds to two decimals; TriState.False drops digit grouping so that CDbl can read
            ' the text back.
            myOpBal = CDbl(FormatNumber(OpBAl, 2, , , TriState.False))
            myBalType = OpBalType

        End If
    End Sub
End Class
