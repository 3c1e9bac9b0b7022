''' <summary>
''' Edits one transport fee record. The caller sets the public my* fields before showing the form,
''' and Load copies them into the controls. ModifyButton then writes status, route, point and amount
''' back through Transport_FeeClass.Modify_SingleRecord. The point list depends on the selected
''' route, so it is rebuilt whenever the route changes. The form returns DialogResult.OK only when
''' the update reports at least one altered row.
''' </summary>
Public Class frmFeeTransportModify

    Public myTransId As Integer
    Public myRouteId As Integer
    Public myPointId As Integer
    Public myAdminNo As String
    Public myStatus As String
    Public myMonth As String
    Public myAmount As Double

    Private Sub frmFeeTransportModify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RouteComboBox.DataSource = RouteMasterClass.GetRouteList()
        RouteComboBox.DisplayMember = "routeName"
        RouteComboBox.ValueMember = "ID"
        RouteComboBox.SelectedValue = myRouteId
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the handler is
        ' called directly to load this route's points before myPointId is selected on the next
        ' line.
        RouteComboBox_SelectionChangeCommitted(Nothing, Nothing)
        PointComboBox.SelectedValue = myPointId

        MonthComboBox.Items.Clear()
        MonthComboBox.Items.AddRange(Transport_SettingsClass.GetMonthsByAcademicYears(acadamicyear))

        AmountTextBox.Text = CStr(myAmount)
        StatusComboBox.Text = myStatus
        MonthComboBox.Text = myMonth
        Dim adminNo As String = ""
        Dim stuName As String = ""
        ' CInt throws if myAdminNo is not numeric; the admin number returned by the lookup is kept
        ' in the textbox Tag while the text shows myAdminNo.
        StudentAdminClass.GetStudentNameByAdminNo(CInt(myAdminNo), adminNo, stuName)
        AdminNoTextBox.Text = myAdminNo
        AdminNoTextBox.Tag = adminNo

        StudentNameTextBox.Text = stuName


    End Sub

    Private Sub RouteComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RouteComboBox.SelectionChangeCommitted
        PointComboBox.DataSource = PointMasterClass.GetPointsList(Convert.ToInt32(RouteComboBox.SelectedValue))
        PointComboBox.DisplayMember = "pointName"
        PointComboBox.ValueMember = "ID"
    End Sub

    Private Sub ModifyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButton.Click
        Dim fees As New Transport_FeeClass_Properties
        fees.ID = myTransId
        fees.status = StatusComboBox.Text
        fees.route = CInt(RouteComboBox.SelectedValue)
        fees.point = CInt(PointComboBox.SelectedValue)
        ' An empty or non-numeric amount is rejected before saving.
        Dim amount As Double
        If Not Double.TryParse(AmountTextBox.Text, amount) Then
            MessageBox.Show("Please enter a valid amount.")
            AmountTextBox.Focus()
            Return
        End If
        fees.amount = amount
        Dim rowsAltered As Integer = Transport_FeeClass.Modify_SingleRecord(fees)
        ' With zero rows altered the form stays open and shows no message.
        If rowsAltered > 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Closing here leaves DialogResult other than OK, so the caller can tell no update was
        ' saved.
        Me.Close()
    End Sub
End Class
