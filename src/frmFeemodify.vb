''' <summary>
''' Windows form whose load and ButReSave click handlers do nothing; clicking ButClear closes the
''' form.
''' </summary>
Public Class frmFeemodify

    Private Sub frmFeemodify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub ButReSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReSave.Click


    End Sub

    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        ' Closes the form instead of clearing it, and nothing in this handler saves the form's
        ' input first.
        Me.Close()
    End Sub
End Class
