Imports System.Net
Imports System.IO
''' <summary>
''' Activates the program on this machine by pairing a product key derived from the system drive's
''' volume serial with a serial key tied to a school name. On load the form shows the product key,
''' keeps the volume in the product key box's Tag, and skips straight to the login form when the
''' activation file in the system folder already holds a matching key. The link posts the CD number,
''' product key and school name to an activation service and fills in the returned serial key. The
''' activate button checks that key and saves it, and the other button opens login without a valid
''' key.
''' </summary>
Public Class SerialKeyForm
    ''' <summary>
    ''' System folder path, used both for the drive letter and as the folder of the activation file.
    ''' </summary>
    Dim Sys_path As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If ProductKeyTextBox.Text = String.Empty Then
            MessageBox.Show("Product Key should be filled")
            Exit Sub
        End If
        If SchoolNameTextBox.Text = String.Empty Then
            MessageBox.Show("School Name should be filled")
            Exit Sub
        End If
        Try
            ' Escaping each value keeps any "&" or "=" typed by the user from splitting the form
            ' fields.
            Dim strJsonRequest As String = "CDNo=" & Uri.EscapeDataString(CDNoTextBox.Text) & "&ProductKey=" & Uri.EscapeDataString(ProductKeyTextBox.Text) & "&SchoolName=" & Uri.EscapeDataString(SchoolNameTextBox.Text)
            Dim httpRequest As HttpWebRequest = HttpWebRequest.Create("http://www.school-activation.example/Default.aspx")
            httpRequest.Method = "POST"
            httpRequest.ContentType = "application/x-www-form-urlencoded"
            ' Character count equals byte count here because the escaped body is pure ASCII and is
            ' written with ASCII encoding.
            httpRequest.ContentLength = strJsonRequest.Length
            Dim sw As New StreamWriter(httpRequest.GetRequestStream, System.Text.Encoding.ASCII)
            sw.Write(strJsonRequest)
            ' Closing the writer completes the request body, which must happen before GetResponse.
            sw.Close()
            Dim httpResponse As HttpWebResponse = httpRequest.GetResponse
            Dim stream As New StreamReader(httpResponse.GetResponseStream)
            Dim strJsonResponse As String = stream.ReadToEnd
            stream.Close()
            REM get key
            Dim strValue() As String = strJsonResponse.Split("|")
            ' The reply is read as "|"-separated fields whose first is "name=value"; for example
            ' "SerialKey=abc|x" puts "abc" in the box. A reply without "|" is ignored silently.
            If strValue.Length > 1 Then
                If strValue(0).Contains("SerialKey") Then
                    SerialKeyTextBox.Text = strValue(0).Split("=")(1)
                Else
                    MessageBox.Show(strValue(0).Split("=")(1), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Catch ex As Exception
            ' Network failures and malformed replies (a first field without "=") end up here as a
            ' message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SerialKeyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first character of the system path is its drive letter, e.g. "C:\Windows\system32"
        ' gives "C"; the appended "C" is the fallback when the path is empty.
        Dim Volume As String = GetVolumeSerial((Sys_path & "C").Substring(0, 1))
        Dim Mykey_Value = GetProductKeyByVolume(Volume)
        ProductKeyTextBox.Text = Mykey_Value
        ProductKeyTextBox.Tag = Volume

        If System.IO.File.Exists(Sys_path & "\sysdignisatt.ini") = True Then
            Dim key As String = GetSerialKeyByVolume(Volume)
            Dim line As String = ""
            ' Input reads delimited values one by one, so only the last value in the file is kept.
            FileOpen(1, Sys_path & "\sysdignisatt.ini", OpenMode.Input)
            Do While Not EOF(1)
                Input(1, line)
            Loop
            FileClose(1)
            ' The saved text is the serial key as entered, so decoding and reversing give the same
            ' "key:school" layout that the activate button splits.
            line = Enc_Dec_String(line, False)
            line = StrReverse(line)
            Dim txt_Vals() As String = line.Split(":")

            ' On a mismatch the form simply stays visible for manual activation.
            If key = txt_Vals(0) Then
                m_ValidSerialKey = True
                Dim objeEn As New SerialKeyClass
                SchoolInfo.SchoolName = objeEn.GetActivationKeyDecrypt(txt_Vals(1))
                Me.WindowState = FormWindowState.Minimized
                Me.ShowInTaskbar = False
                Me.Opacity = 0
                Me.Hide()
                Dim loginform As New frmlogin
                loginform.Show()
                loginform.WindowState = FormWindowState.Normal
                loginform.Activate()
                loginform.Focus()
            End If
        End If
    End Sub
    Private Sub RTB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_9.Click
        If CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If ProductKeyTextBox.Text = String.Empty Then
            MessageBox.Show("Product Key should be filled")
            Exit Sub
        End If
        If SchoolNameTextBox.Text = String.Empty Then
            MessageBox.Show("School Name should be filled")
            Exit Sub
        End If

        Dim objeEn As New SerialKeyClass
        ' A colon guarantees the split below yields a second part.
        If SerialKeyTextBox.Text.Contains(":") = False Then
            MessageBox.Show("Invalid Serial Key", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Encrypted As String = StrReverse(SerialKeyTextBox.Text).Trim()
        Dim txt_Vals() As String = Encrypted.Split(":")
        Dim SchoolName As String = objeEn.GetActivationKeyDecrypt(txt_Vals(1))

        Dim SerialKey = GetSerialKeyByVolume(CStr(ProductKeyTextBox.Tag))
        ' Both the volume's serial key and the decrypted school name must match; otherwise the
        ' volume check is reported first.
        If SerialKey = txt_Vals(0) And SchoolName = SchoolNameTextBox.Text Then
            Dim Encrypted1 As String = Enc_Dec_String(SerialKeyTextBox.Text.Trim, True)
            ' Output mode replaces any earlier activation file.
            FileOpen(1, Sys_path & "\sysdignisatt.ini", OpenMode.Output)
            PrintLine(1, Encrypted1)
            FileClose(1)
            m_ValidSerialKey = True
            SchoolInfo.SchoolName = SchoolName
            Me.Hide()
            Dim loginform As New frmlogin
            loginform.Show()
        ElseIf SerialKey <> txt_Vals(0) Then
            MessageBox.Show("Invalid Product Key", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf SchoolName <> SchoolNameTextBox.Text Then
            MessageBox.Show("Invalid School Name", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Invalid Serial Key", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RTB_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_10.Click
        ' Runs without activation, so the valid flag is cleared and a fixed school name is used.
        m_ValidSerialKey = False
        SchoolInfo.SchoolName = "JalveTo Technologies"
        Dim count As Integer = StudentAdminClass.GetAdminRecordsCount()
        ' With more than six admin records the program ends at once instead of opening login.
        If count > 6 Then
            MessageBox.Show("You can't login, Please contact administrator", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        Me.Hide()
        Dim loginform As New frmlogin
        loginform.Show()

    End Sub
End Class
