' A stand-in for the Jet 4.0 OLE DB provider, which Mono lacks: the OleDb classes in this folder hand
' the work to SQLite through Mono.Data.Sqlite. This file turns the Access SQL that the program sends
' into SQLite SQL, and gives SQLite the Access functions it uses (DateValue, Format, Val, Mid).
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' One statement of Access SQL, translated: the SQLite text (placeholders renamed @p0, @p1...
    ''' in text order), the placeholder names as written, which of them stand for a date column,
    ''' and the names and expressions of the top-level select list.
    ''' </summary>
    Friend Class JetSql
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Public Text As String
        Public ParamNames As New List(Of String)
        Public DateParams As New List(Of Boolean)
        Public ColumnNames As List(Of String)
        Public ColumnExprs As List(Of String)

        Private Shared ReadOnly Tokens As New Regex("\s+|'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|[A-Za-z_]\w*(?:\.(?:\w+|\[[^\]]*\]|\*))*|\d+(?:\.\d+)?|\?|@@\w+|@\w+|<>|<=|>=|.", RegexOptions.Compiled)
        Private t As New List(Of String)    ' tokens as written
        Private out As New List(Of String)  ' tokens as sent to SQLite
        Private ReadOnly schema As OleDbConnection

        Private Sub New(sql As String, connection As OleDbConnection)
            schema = connection
            For Each m As Match In Tokens.Matches(sql)
                If Not Char.IsWhiteSpace(m.Value(0)) Then t.Add(m.Value) : out.Add(m.Value)
            Next
        End Sub

        Friend Shared Function Translate(sql As String, connection As OleDbConnection) As JetSql
            Dim j As New JetSql(If(sql, ""), connection)
            j.Run()
            Return j
        End Function

        Private Sub Run()
            For i As Integer = 0 To t.Count - 1
                Dim tok As String = t(i)
                If tok.StartsWith("""") Then
                    ' "text" is a string literal in Access.
                    out(i) = "'" & tok.Substring(1, tok.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
                End If
                If tok.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                    ' The AutoNumber of the connection's last insert.
                    out(i) = "last_insert_rowid()"
                ElseIf tok = "?" OrElse tok.StartsWith("@") Then
                    out(i) = "@p" & ParamNames.Count
                    ParamNames.Add(tok)
                    DateParams.Add(IsDateSlot(i))
                ElseIf out(i).StartsWith("'") AndAlso IsDateSlot(i) Then
                    ' A text literal given to a date column is stored as a date, as Jet does.
                    Dim d As Date
                    If ParseDate(out(i).Substring(1, out(i).Length - 2).Replace("''", "'"), d) Then out(i) = "'" & d.ToString(DateFormat, CultureInfo.InvariantCulture) & "'"
                ElseIf tok.Equals("isnull", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < t.Count AndAlso t(i + 1) = "(" Then
                    ' IsNull(x) becomes (x IS NULL); ISNULL is a keyword in SQLite.
                    out(i) = ""
                    out(Close(i + 1)) = "IS NULL )"
                End If
            Next
            ' a & b: text join in which Null counts as "".
            Dim wrapped As New HashSet(Of String)
            For i As Integer = 1 To t.Count - 2
                If t(i) = "&" Then
                    Wrap(OperandStart(i - 1), i - 1, wrapped)
                    Wrap(i + 1, OperandEnd(i + 1), wrapped)
                    out(i) = "||"
                End If
            Next
            SelectList()
            Text = String.Join(" ", out.FindAll(Function(s) s <> ""))
        End Sub

        Private Sub Wrap(a As Integer, b As Integer, done As HashSet(Of String))
            If done.Add(a & ":" & b) Then
                out(a) = "IFNULL(" & out(a)
                out(b) = out(b) & ",'')"
            End If
        End Sub

        Private Function Close(open As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = open To t.Count - 1
                If t(k) = "(" Then depth += 1
                If t(k) = ")" Then depth -= 1 : If depth = 0 Then Return k
            Next
            Return t.Count - 1
        End Function

        Private Function OperandStart(j As Integer) As Integer
            If t(j) <> ")" Then Return j
            Dim depth As Integer = 0
            For k As Integer = j To 0 Step -1
                If t(k) = ")" Then depth += 1
                If t(k) = "(" Then depth -= 1
                If depth = 0 Then Return If(k > 0 AndAlso IsName(t(k - 1)) AndAlso Not IsWord(t(k - 1)), k - 1, k)
            Next
            Return 0
        End Function

        Private Function OperandEnd(j As Integer) As Integer
            If t(j) = "(" Then Return Close(j)
            If IsName(t(j)) AndAlso j + 1 < t.Count AndAlso t(j + 1) = "(" Then Return Close(j + 1)
            Return j
        End Function

        Private Shared Function IsName(tok As String) As Boolean
            Return Char.IsLetter(tok(0)) OrElse tok(0) = "_"c OrElse tok(0) = "["c
        End Function

        Private Shared Function IsWord(tok As String) As Boolean
            Return Array.IndexOf({"and", "or", "not", "in", "select", "where", "on", "when", "then", "else"}, tok.ToLowerInvariant()) >= 0
        End Function

        Private Shared Function Bare(tok As String) As String
            tok = tok.Substring(tok.LastIndexOf("."c) + 1)
            Return tok.Trim("["c, "]"c)
        End Function

        ''' <summary>Does token i give a value to, or compare with, a date column?</summary>
        Private Function IsDateSlot(i As Integer) As Boolean
            Dim col As String = Nothing
            Dim p As Integer = i - 1
            Dim prev As String = If(p >= 0, t(p).ToLowerInvariant(), "")
            If p >= 1 AndAlso (prev = "=" OrElse prev = "<" OrElse prev = ">" OrElse prev = "<=" OrElse prev = ">=" OrElse prev = "<>" OrElse prev = "between") Then
                col = t(p - 1)
            ElseIf p >= 3 AndAlso prev = "and" AndAlso t(p - 2).Equals("between", StringComparison.OrdinalIgnoreCase) Then
                col = t(p - 3)
            ElseIf t.Count > 3 AndAlso t(0).Equals("insert", StringComparison.OrdinalIgnoreCase) Then
                col = InsertColumn(i)
            End If
            Return col IsNot Nothing AndAlso IsName(col) AndAlso schema.IsDateColumn(Bare(col))
        End Function

        ''' <summary>INSERT INTO t [(cols)] VALUES (...): the column that token i is the value of.</summary>
        Private Function InsertColumn(i As Integer) As String
            Dim v As Integer = t.FindIndex(Function(s) s.Equals("values", StringComparison.OrdinalIgnoreCase))
            If v < 0 OrElse i <= v + 1 OrElse t(i - 1) <> "(" AndAlso t(i - 1) <> "," Then Return Nothing
            Dim n As Integer = 0
            For k As Integer = v + 2 To i - 1
                If t(k) = "," Then n += 1
            Next
            Dim cols As New List(Of String)
            If t(3) = "(" Then
                For k As Integer = 4 To v - 1
                    If t(k) <> "," AndAlso t(k) <> ")" Then cols.Add(t(k))
                Next
            Else
                cols = schema.TableColumns(Bare(t(2)))
            End If
            Return If(n < cols.Count, cols(n), Nothing)
        End Function

        ''' <summary>
        ''' The top-level select list: the names Jet gives its columns, the expressions (for typing),
        ''' and an alias used again later in the list replaced by its expression (SQLite has no such
        ''' reuse).
        ''' </summary>
        Private Sub SelectList()
            If t.Count = 0 OrElse Not t(0).Equals("select", StringComparison.OrdinalIgnoreCase) Then Return
            Dim items As New List(Of Integer())
            Dim start As Integer = If(t.Count > 1 AndAlso t(1).Equals("distinct", StringComparison.OrdinalIgnoreCase), 2, 1)
            Dim depth As Integer = 0
            Dim k As Integer = start
            Do While k < t.Count
                If t(k) = "(" Then depth += 1
                If t(k) = ")" Then depth -= 1
                If depth = 0 AndAlso (t(k) = "," OrElse t(k).Equals("from", StringComparison.OrdinalIgnoreCase)) Then
                    items.Add({start, k - 1})
                    start = k + 1
                    If t(k) <> "," Then Exit Do
                End If
                k += 1
            Loop
            If k >= t.Count Then items.Add({start, t.Count - 1})
            ColumnNames = New List(Of String)
            ColumnExprs = New List(Of String)
            Dim aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim unnamed As Integer = 0
            For Each it As Integer() In items
                Dim s As Integer = it(0), e As Integer = it(1)
                Dim name As String = Nothing
                If e - s >= 2 AndAlso t(e - 1).Equals("as", StringComparison.OrdinalIgnoreCase) Then
                    name = Bare(t(e))
                    e -= 2
                End If
                For q As Integer = s To e
                    If aliases.ContainsKey(t(q)) AndAlso Not t(q).Contains(".") AndAlso (q + 1 > e OrElse t(q + 1) <> "(") Then out(q) = "(" & aliases(t(q)) & ")"
                Next
                If t(e).EndsWith("*") Then ColumnNames = Nothing : ColumnExprs = Nothing : Return
                Dim expr As String = String.Join(" ", out.GetRange(s, e - s + 1).FindAll(Function(x) x <> ""))
                If name IsNot Nothing Then
                    aliases(name) = expr
                ElseIf s = e AndAlso IsName(t(s)) Then
                    name = Bare(t(s))
                Else
                    name = "Expr" & (1000 + unnamed)
                    unnamed += 1
                End If
                ColumnNames.Add(name)
                ColumnExprs.Add(expr)
            Next
        End Sub

        ''' <summary>A date as Jet reads text: the stored form, the current culture, day-first, ISO.</summary>
        Friend Shared Function ParseDate(s As String, ByRef d As Date) As Boolean
            s = s.Trim()
            Return Date.TryParseExact(s, {DateFormat, "yyyy-MM-dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
                Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
                Date.TryParse(s, CultureInfo.GetCultureInfo("en-GB"), DateTimeStyles.AllowWhiteSpaces, d) OrElse
                Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        Friend Shared Sub RegisterFunctions()
            SqliteFunction.RegisterFunction(GetType(JetDateValue))
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetVal))
            SqliteFunction.RegisterFunction(GetType(JetMid))
        End Sub
    End Class

    ''' <summary>DateValue(x): the day of a date or of date text, at midnight.</summary>
    <SqliteFunction(Name:="DATEVALUE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateValue
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d As Date
            If args(0) Is Nothing OrElse IsDBNull(args(0)) OrElse Not JetSql.ParseDate(Convert.ToString(args(0), CultureInfo.InvariantCulture), d) Then Return DBNull.Value
            Return d.Date.ToString(JetSql.DateFormat, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Format(date, 'MMMM') and the like, in the current culture.</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d As Date
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            If TypeOf args(0) Is String AndAlso JetSql.ParseDate(CStr(args(0)), d) Then Return d.ToString(CStr(args(1)), CultureInfo.CurrentCulture)
            Return Convert.ToDouble(args(0), CultureInfo.InvariantCulture).ToString(CStr(args(1)), CultureInfo.CurrentCulture)
        End Function
    End Class

    ''' <summary>Val(x): the number at the start of the text, or 0.</summary>
    <SqliteFunction(Name:="VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetVal
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.Conversion.Val(Convert.ToString(args(0), CultureInfo.InvariantCulture))
        End Function
    End Class

    ''' <summary>Mid(text, start[, length]), 1-based.</summary>
    <SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            Dim s As String = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            Dim start As Integer = Convert.ToInt32(args(1))
            If args.Length > 2 Then Return Microsoft.VisualBasic.Strings.Mid(s, start, Convert.ToInt32(args(2)))
            Return Microsoft.VisualBasic.Strings.Mid(s, start)
        End Function
    End Class

End Namespace
