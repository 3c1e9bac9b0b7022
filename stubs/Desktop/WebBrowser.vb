' Stand-in for System.Windows.Forms.WebBrowser, declared in source so that the designer's
' New System.Windows.Forms.WebBrowser() binds here. Mono's WebBrowser draws through the Gecko glue
' library (libgluezilla), which Debian does not ship, so there it stays blank. The one caller,
' EmailPreviewForm, navigates to the page it has just written (an e-mail body in test.htm); this
' reads that file and shows its text, markup taken out and line breaks kept, in a read-only box.
Imports System.Text.RegularExpressions

Namespace Global.System.Windows.Forms
    Public Class WebBrowser
        Inherits TextBox

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Public Sub Navigate(ByVal urlString As String)
            Dim html As String = IO.File.ReadAllText(urlString)
            html = Regex.Replace(html, "<br\s*/?>|</p>|</div>", vbCrLf, RegexOptions.IgnoreCase)
            Text = Net.WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", "")).Trim()
        End Sub
    End Class
End Namespace
