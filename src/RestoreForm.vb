' Restores the application database from a backup archive the user picks. Loading the form closes
' the shared connection in ModDatabase and sets it to Nothing, and closing the form opens a new
' one, so the program holds no connection while the form is open. A restore extracts the archive
' into the startup folder, launches RestoreFile.exe and ends this process.
Imports System.IO

Public Class RestoreForm

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then BackUpFileTextBox.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub RestoreButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click
        If BackUpFileTextBox.Text = String.Empty Then
            MessageBox.Show("BackUp File should be selected")
        Else
            ' Removes any earlier tempDb.mdb from the startup folder before the archive is
            ' extracted there.
            If System.IO.File.Exists(Application.StartupPath & "\tempDb.mdb") Then
                File.Delete(Application.StartupPath & "\tempDb.mdb")
            End If

            ' When UnzipIT returns False, nothing else happens and no message is shown.
            If (clsZip.UnzipIT(BackUpFileTextBox.Text, Application.StartupPath + "\")) Then
                If System.IO.Directory.Exists(Application.StartupPath & "\BackUp") = False Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\BackUp")
                End If
                ' The End statement below stops the application right after the launch, so
                ' FormClosed does not run and the connection is not reopened.
                System.Diagnostics.Process.Start(Application.StartupPath & "\RestoreFile.exe")
                End
            End If
        End If
    End Sub

    Private Sub RestoreForm_FormClosed(sender As Object, e As  System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A new connection is needed because Load set myCon to Nothing.
        ModDatabase.myCon = New Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\SMGS.mdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        ModDatabase.myCon.Open()
        ' The shared command still holds the connection closed on Load; Items_Add_Query and the rest run on it.
        ModDatabase.myCmd.Connection = ModDatabase.myCon
    End Sub

    Private Sub RestoreForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ModDatabase.myCon.Close()
        ModDatabase.myCon = Nothing
        System.Threading.Thread.Sleep(2000)
    End Sub
End Class
