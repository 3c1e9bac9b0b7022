''' <summary>
''' Shows the comma-separated names in AllColumns as a checklist, pre-checking those found in
''' SelectedColumns, which the caller must set before the form loads. The Show button writes the
''' checked names to ChangedSelColumns as a comma-terminated list, or leaves it empty when
''' unchanged.
''' </summary>
Public Class FeeDailyTransReqColumnsForm
    Public AllColumns As String
    Public SelectedColumns As String
    Public ChangedSelColumns As String
    Private myItem As ListViewItem


    Private Sub FeeDailyTransReqColumnsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strArr() As String = AllColumns.Split(",")
        For Each str As String In strArr
            If str <> "" Then
                myItem = ColumnsListView.Items.Add(str)
                myItem.SubItems.Add("No")
                ' The leading comma lets the first name match. SelectedColumns must end with a
                ' comma, so "A,B," matches B as ",B,".
                If ("," & SelectedColumns).Contains("," & str & ",") Then
                    myItem.Checked = True
                End If
            End If
        Next str
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ChangedSelColumns = ""
        For Each myItem In ColumnsListView.CheckedItems
            ChangedSelColumns = ChangedSelColumns + myItem.Text & ","
        Next
        ' An empty string means no change. The match is order-sensitive, so reordered names count
        ' as changed.
        If SelectedColumns = ChangedSelColumns Then
            ChangedSelColumns = ""
        End If
        Me.Close()
    End Sub

End Class
