' Draws a ZedGraph chart of marks from a DataSet that the caller puts in StudentExams, picking one
' of three graphs by _GraphType when the form loads. Each graph takes its x-axis labels from the
' "Classes" table, one category per row. It builds one series per row of the "Subjects" table,
' reading each value from the Classes column named "S_" plus that subject's ID. StudentExams,
' _GraphType and Bar must be set before the form loads, because Load reads them only once; series
' colors come from GetColor by series index.
Imports ZedGraph
Imports System.Drawing
Public Class MarksGraphForm
    ''' <summary>
    ''' Must hold a "Classes" and a "Subjects" table, and Classes needs an "S_&lt;ID&gt;" column for
    ''' every subject ID, or the Item lookups throw.
    ''' </summary>
    Public StudentExams As DataSet
    ''' <summary>
    ''' Any value other than the three handled in Load leaves the pane empty and the form caption
    ''' unchanged.
    ''' </summary>
    Public _GraphType As GraphType
    ''' <summary>
    ''' Only CreateStudentExamsBarGraph reads this; False switches it to lines with rotated value
    ''' labels and no legend.
    ''' </summary>
    Public Bar As Boolean = True
    Private Sub MarksGraphForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If _GraphType = GraphType.StudentExams Then
            Me.Text = "Student Marks"
            CreateStudentExamsBarGraph(ZedGraphControl1)
        ElseIf _GraphType = GraphType.SectionAverage Then
            Me.Text = "Sections Average Marks"
            CreateSectionsBarGraph(ZedGraphControl1)
        ElseIf _GraphType = GraphType.ExamsAverage Then
            Me.Text = "Exams Average Marks"
            CreateExamsBarGraph(ZedGraphControl1)
        End If
    End Sub
    Private Sub CreateExamsBarGraph(ByVal zg1 As ZedGraphControl)
        ' Get a reference to the GraphPane
        Dim pane As GraphPane = zg1.GraphPane

        ' Set the titles and axis labels
        pane.Title.Text = "Exams Marks Average Graph"
        pane.XAxis.Title.Text = "Exams"
        pane.YAxis.Title.Text = "Average"

        ' The upper bound is Count - 1, so there is one label per Classes row; with zero rows this
        ' makes an empty array and the axis has no categories.
        Dim Exams(StudentExams.Tables("Classes").Rows.Count - 1) As String
        Dim cnt As Integer = 0, subCnt As Integer = 0
        For Each dr As DataRow In StudentExams.Tables("Classes").Rows
            Exams(cnt) = dr.Item("ExamName").ToString
            cnt += 1
        Next
        Dim bar1 As BarItem

        For Each subjectdr As DataRow In StudentExams.Tables("Subjects").Rows

            ' Parallel to Exams: index cnt holds the value for the row whose label sits at the
            ' same index, so each series lines up under the same labels.
            Dim values(StudentExams.Tables("Classes").Rows.Count - 1) As Double
            cnt = 0

            For Each dr As DataRow In StudentExams.Tables("Classes").Rows
                ' Null cells are plotted as 0, a zero-height bar, rather than being left out;
                ' every other cell must convert to Double on the assignment below.
                If IsDBNull(dr.Item("S_" & subjectdr.Item("ID"))) Then
                    values(cnt) = 0
                Else
                    values(cnt) = dr.Item("S_" & subjectdr.Item("ID"))
                End If
                cnt += 1
            Next
            ' With Nothing for X, ZedGraph places point k at ordinal position k+1, which matches
            ' the text axis set below.
            bar1 = pane.AddBar(subjectdr("SUBJECT"), Nothing, values, GetColor(subCnt))
            ' Gives each bar a gradient from the series color through white and back.
            bar1.Bar.Fill = New Fill(GetColor(subCnt), Color.White, GetColor(subCnt))

            subCnt += 1
        Next
        ' AxisType.Text makes each tick show Exams(i) at position i+1, so label order follows the
        ' Classes row order.
        pane.XAxis.MajorTic.IsBetweenLabels = True
        pane.XAxis.Scale.TextLabels = Exams
        pane.XAxis.Type = AxisType.Text

        ' Fill the axis background with a gradient
        pane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

        ' Fill the pane background with a color
        pane.Fill = New Fill(Color.FromArgb(250, 250, 255))

        ' Calculate the Axis Scale Ranges
        zg1.AxisChange()

        ' Runs after AxisChange because the label positions depend on the computed scale; "f1"
        ' shows one decimal, for example 72.38 as "72.4".
        BarItem.CreateBarLabels(pane, False, "f1")
    End Sub
    Private Sub CreateSectionsBarGraph(ByVal zg1 As ZedGraphControl)
        ' Get a reference to the GraphPane
        Dim pane As GraphPane = zg1.GraphPane

        ' Set the titles and axis labels
        pane.Title.Text = "Sections Marks Average Graph"
        pane.XAxis.Title.Text = "Sections"
        pane.YAxis.Title.Text = "Average"

        ' Same as the exams graph except that the labels come from the "Sec" column, so each
        ' Classes row is one section.
        Dim Exams(StudentExams.Tables("Classes").Rows.Count - 1) As String
        Dim cnt As Integer = 0, subCnt As Integer = 0
        For Each dr As DataRow In StudentExams.Tables("Classes").Rows
            Exams(cnt) = dr.Item("Sec").ToString
            cnt += 1
        Next
        Dim bar1 As BarItem

        For Each subjectdr As DataRow In StudentExams.Tables("Subjects").Rows

            Dim values(StudentExams.Tables("Classes").Rows.Count - 1) As Double
            cnt = 0

            For Each dr As DataRow In StudentExams.Tables("Classes").Rows
                If IsDBNull(dr.Item("S_" & subjectdr.Item("ID"))) Then
                    values(cnt) = 0
                Else
                    values(cnt) = dr.Item("S_" & subjectdr.Item("ID"))
                End If
                cnt += 1
            Next
            bar1 = pane.AddBar(subjectdr("SUBJECT"), Nothing, values, GetColor(subCnt))
            bar1.Bar.Fill = New Fill(GetColor(subCnt), Color.White, GetColor(subCnt))

            subCnt += 1
        Next
        pane.XAxis.MajorTic.IsBetweenLabels = True
        pane.XAxis.Scale.TextLabels = Exams
        pane.XAxis.Type = AxisType.Text

        ' Fill the axis background with a gradient
        pane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

        ' Fill the pane background with a color
        pane.Fill = New Fill(Color.FromArgb(250, 250, 255))

        ' Calculate the Axis Scale Ranges
        zg1.AxisChange()

        BarItem.CreateBarLabels(pane, False, "f1")
    End Sub
    Private Sub CreateStudentExamsBarGraph(ByVal zg1 As ZedGraphControl)
        ' Get a reference to the GraphPane
        Dim pane As GraphPane = zg1.GraphPane

        ' Set the titles and axis labels
        pane.Title.Text = "Student Marks Graph"
        pane.XAxis.Title.Text = "Exams"
        pane.YAxis.Title.Text = "Marks"

        Dim Exams(StudentExams.Tables("Classes").Rows.Count - 1) As String
        Dim cnt As Integer = 0, subCnt As Integer = 0
        For Each dr As DataRow In StudentExams.Tables("Classes").Rows
            Exams(cnt) = dr.Item("ExamName").ToString
            cnt += 1
        Next
        ' Raises each value label by one Y-scale unit above its point; a mark of 45 puts its label
        ' at y = 46.
        Dim offset As Double = 1.0

        Dim bar1 As BarItem
        Dim line1 As LineItem
        For Each subjectdr As DataRow In StudentExams.Tables("Subjects").Rows

            Dim values(StudentExams.Tables("Classes").Rows.Count - 1) As Double
            cnt = 0

            For Each dr As DataRow In StudentExams.Tables("Classes").Rows

                ' Text marks count as 0 here, and only numeric cells reach the conversion below.
                If IsDBNull(dr.Item("S_" & subjectdr.Item("ID"))) Then
                    values(cnt) = 0
                ElseIf Not IsNumeric(dr.Item("S_" & subjectdr.Item("ID"))) Then
                    ' "NA" (no marks) and "A" (absent) are drawn as 0.
                    values(cnt) = 0
                Else
                    values(cnt) = dr.Item("S_" & subjectdr.Item("ID"))
                End If
                ' In line mode, every point of every subject gets its own text label in the pane's
                ' object list.
                If Not Bar Then
                    ' Create the text labels for the data values
                    ' X is the string label index, Y is the data value
                    Dim txt As New TextObj(values(cnt).ToString("f2"), cnt + 1, values(cnt) + offset, CoordType.AxisXYScale, _
                        AlignH.Left, AlignV.Center)
                    txt.ZOrder = ZOrder.A_InFront
                    ' Hide the border and fill
                    txt.FontSpec.Border.IsVisible = False
                    txt.FontSpec.Fill.IsVisible = False
                    ' rotate the text 90 degrees
                    txt.FontSpec.Angle = 90
                    ' Add the text object to the graph's GraphObjList collection
                    pane.GraphObjList.Add(txt)
                End If
                cnt += 1

            Next
            ' Bar mode adds a gradient bar series; otherwise a 2-pixel antialiased line with
            ' filled size-7 symbols is drawn in the same color.
            If Bar Then
                bar1 = pane.AddBar(subjectdr("SUBJECT"), Nothing, values, GetColor(subCnt))
                bar1.Bar.Fill = New Fill(GetColor(subCnt), Color.White, GetColor(subCnt))
            Else
                line1 = pane.AddCurve(subjectdr("SUBJECT"), Nothing, values, GetColor(subCnt))
                line1.Symbol.Fill = New Fill(GetColor(subCnt))
                ' Increase the symbol sizes
                line1.Symbol.Size = 7
                line1.Line.Width = 2
                line1.Line.IsAntiAlias = True
            End If
            subCnt += 1
        Next
        ' In line mode only the per-point text labels identify the values, because the legend is
        ' turned off.
        If Not Bar Then
            pane.Legend.IsVisible = False
        End If

        pane.XAxis.MajorTic.IsBetweenLabels = True
        pane.XAxis.Scale.TextLabels = Exams
        pane.XAxis.Type = AxisType.Text

        ' Fill the axis background with a gradient
        pane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

        ' Fill the pane background with a color
        pane.Fill = New Fill(Color.FromArgb(250, 250, 255))

        ' Calculate the Axis Scale Ranges
        zg1.AxisChange()

        ' Bar value labels are added only in bar mode, since line mode already placed its own
        ' TextObj labels.
        If Bar Then
            BarItem.CreateBarLabels(pane, False, "f1")
        End If


    End Sub
    ''' <summary>
    ''' Indexes 0 to 10 map to distinct colors; any other index, including a twelfth subject or
    ''' beyond, returns Black, so those series share one color.
    ''' </summary>
    Private Function GetColor(ByVal SNo As Integer) As Color
        If SNo = 0 Then
            Return Color.Red
        ElseIf SNo = 1 Then
            Return Color.Blue
        ElseIf SNo = 2 Then
            Return Color.Green
        ElseIf SNo = 3 Then
            Return Color.Navy
        ElseIf SNo = 4 Then
            Return Color.Orchid
        ElseIf SNo = 5 Then
            Return Color.DarkGray
        ElseIf SNo = 6 Then
            Return Color.Honeydew
        ElseIf SNo = 7 Then
            Return Color.Maroon
        ElseIf SNo = 8 Then
            Return Color.PaleGreen
        ElseIf SNo = 9 Then
            Return Color.Tan
        ElseIf SNo = 10 Then
            Return Color.Violet
        Else : Return Color.Black
        End If
    End Function
    ''' <summary>
    ''' Draws three fixed series (English, Telugu, Hindi) over six fixed unit labels, using the same
    ''' axis and fill settings as the other graphs but without bar labels.
    ''' </summary>
    Private Sub CreateBarGraph(ByVal zg1 As ZedGraphControl)
        ' Get a reference to the GraphPane
        Dim pane As GraphPane = zg1.GraphPane

        ' Set the titles and axis labels
        pane.Title.Text = "Student Marks Graph"
        pane.XAxis.Title.Text = "Exams"
        pane.YAxis.Title.Text = "Marks"

        'Sample Data
        Dim english() As Double, telugu() As Double, hindi() As Double

        Dim names() As String = New String() {"Unit I", "Unit II", "Unit III", "Unit IV", "Unit V", "Unit VI"}
        english = New Double() {100.0, 90.0, 80.0, 70.0, 60.0, 50.0}
        telugu = New Double() {90.0, 80.0, 70.0, 60.0, 50.0, 40.0}
        hindi = New Double() {80.0, 70.0, 60.0, 50.0, 40.0, 30.0}


        Dim bar1 As BarItem
        bar1 = pane.AddBar("English", Nothing, english, Color.Red)
        bar1.Bar.Fill = New Fill(Color.Red, Color.White, Color.Red)

        bar1 = pane.AddBar("Telugu", Nothing, telugu, Color.Blue)
        bar1.Bar.Fill = New Fill(Color.Blue, Color.White, Color.Blue)

        bar1 = pane.AddBar("Hindi", Nothing, hindi, Color.Green)
        bar1.Bar.Fill = New Fill(Color.Green, Color.White, Color.Green)

        pane.XAxis.MajorTic.IsBetweenLabels = True
        pane.XAxis.Scale.TextLabels = names
        pane.XAxis.Type = AxisType.Text

        ' Fill the axis background with a gradient
        pane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

        ' Fill the pane background with a color
        pane.Fill = New Fill(Color.FromArgb(250, 250, 255))

        ' Calculate the Axis Scale Ranges
        zg1.AxisChange()
    End Sub


    ''' <summary>
    ''' Prints the chart through the control's PrintDocument and then calls the control's SaveAs, in
    ''' that order, on each click.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ZedGraphControl1.PrintDocument.Print()
        ZedGraphControl1.SaveAs()
    End Sub
End Class
