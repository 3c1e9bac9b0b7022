' Loads Report.txt from the startup folder into the editor as plain text. Print sends that same
' file to PrintComLaser or PrintCom, chosen by LaserPrint.
Imports System.Windows.Forms
Public Class ReportViewerForm

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("Report.txt")
        End If
    End Sub

    Private Sub ReportViewerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportEditorRichTextBox.LoadFile(Application.StartupPath + "\Report.txt", RichTextBoxStreamType.PlainText)
    End Sub
End Class
