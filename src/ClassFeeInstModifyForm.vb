''' <summary>
''' Edits the due date of one fee installment. The caller sets Id, InstNo, tDate and Concession
''' before showing the form, and Load copies InstNo and tDate into the controls. Modify builds a
''' property object holding Id and the picked date. It sends that object to the concession or the
''' regular ModifyInstallment, depending on Concession. Only a positive return sets DialogResult to
''' OK and closes the form; otherwise the form stays open. Cancel just closes the form.
''' </summary>
Public Class ClassFeeInstModifyForm
    Public Id, InstNo As Integer
    Public tDate As Date
    Public Concession As Boolean = False
    Private Sub ClassFeeInstModifyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InstNoTextBox.Text = InstNo
        tDateTimePicker.Value = tDate
    End Sub

    Private Sub ModifyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifyButton.Click
        If Concession Then
            Dim FeeParticularsConcessionClass_Properties_Obj As New FeeParticularsConcessionClass_Properties
            FeeParticularsConcessionClass_Properties_Obj.ID = Id
            FeeParticularsConcessionClass_Properties_Obj.duedt = tDateTimePicker.Value

            If FeeParticularsConcessionClass.ModifyInstallment(FeeParticularsConcessionClass_Properties_Obj) > 0 Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            Dim FeeParticularsClass_Properties_Obj As New FeeParticularsClass_Properties
            FeeParticularsClass_Properties_Obj.ID = Id
            FeeParticularsClass_Properties_Obj.duedt = tDateTimePicker.Value

            If FeeParticularsClass.ModifyInstallment(FeeParticularsClass_Properties_Obj) > 0 Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
