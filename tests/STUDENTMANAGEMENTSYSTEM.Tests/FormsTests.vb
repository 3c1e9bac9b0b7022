''' <summary>Every form of the program can be created (InitializeComponent, resources) and shown.</summary>
Public Class FormsTests

    ''' <summary>Forms whose Load reads what their opener hands them (a table, a report file).</summary>
    Private Shared ReadOnly ChildForms As String() = {"AbsentsBetweenEMailForm", "AbsentsBetweenSMSForm", "AttendanceBetweenEMailForm", "AttendanceBetweenSMSForm", _
        "TodayAbsentsEMailForm", "TodayAbsentsSMSForm", "AdmissionReportViewForm", "ClassFeeInstModifyForm", "FeeDailyTransReqColumnsForm", "MarksGraphForm", "ReportViewerForm", "frmClassFeeDetails", "frmClassFeeConcessionDetails"}

    <Fact>
    Public Sub EveryFormOpens()
        StartAsAdmin()
        Sql("insert into MEDIUM values('English')").ExecuteNonQuery()
        Dim failed As New List(Of String)
        Dim current As String = ""
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) failed.Add(current & ": " & e.Exception.GetBaseException().Message)
        AddHandler Application.ThreadException, onError
        Dim forms = GetType(MainMenuForm).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing)
        ' RestoreForm closes the shared connection while it is open, so it comes last.
        For Each t As Type In forms.OrderBy(Function(x) x Is GetType(RestoreForm)).ThenBy(Function(x) x.Name)
            current = t.Name
            Try
                Dim frm As Form = CType(Activator.CreateInstance(t), Form)
                Answering(Sub() frm.Show())
                Assert.True(frm.Visible, t.Name)
                ' RestoreForm opens the shared connection again as it closes.
                If t Is GetType(RestoreForm) Then frm.Close() Else frm.Dispose()
            Catch ex As Exception
                failed.Add(t.Name & ": " & ex.GetBaseException().Message)
            End Try
        Next
        RemoveHandler Application.ThreadException, onError
        Assert.True(forms.Count() > 110)
        Assert.Empty(failed.Where(Function(f) Not ChildForms.Contains(f.Split(":"c)(0))))
    End Sub

    <Fact>
    Public Sub EveryMenuEntryOpensItsForm()
        Dim menu As MainMenuForm = StartAsAdmin()
        Sql("insert into MEDIUM values('English')").ExecuteNonQuery()
        Dim entries = menu.MenuStrip1.Items.Cast(Of ToolStripItem)().OfType(Of ToolStripMenuItem)().SelectMany(Function(a) a.DropDownItems.Cast(Of ToolStripItem)()).Where(Function(i) TypeOf i.Tag Is Type).ToList()
        Assert.True(entries.Count > 60)
        ' RestoreForm closes the shared connection while it is open, so it comes last.
        For Each item As ToolStripItem In entries.OrderBy(Function(i) i.Tag Is GetType(RestoreForm))
            Dim formType As Type = CType(item.Tag, Type)
            Answering(Sub() item.PerformClick())
            Dim frm As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType() Is formType)
            Assert.True(frm IsNot Nothing AndAlso frm.Visible, item.Text)
            If formType Is GetType(RestoreForm) Then frm.Close() Else frm.Dispose()
        Next
    End Sub
End Class
