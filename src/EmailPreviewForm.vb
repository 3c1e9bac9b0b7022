''' <summary>
''' On load, wraps Message in a minimal HTML page, writes it to test.htm in the startup folder, and
''' shows that file in WebBrowser1.
''' </summary>
Public Class EmailPreviewForm
    Public Message As String

    Private Sub EmailPreviewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        EmailPreview(Message)
    End Sub
    Private Sub EmailPreview(ByVal Message As String)
        Dim Str As String = Application.StartupPath & "\test.htm"
        FileOpen(1, Str, OpenMode.Output)
        ' Message goes in unescaped, so any markup it holds is rendered.
        PrintLine(1, "<html><head></head><body>" & Message & "</body></html>")
        FileClose(1)
        WebBrowser1.Navigate(Application.StartupPath & "\test.htm")
    End Sub
End Class
