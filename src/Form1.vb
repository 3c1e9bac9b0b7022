''' <summary>
''' Shows a borderless window drawn from main_bg.gif by scanning the image with a Clipping instance,
''' then handing it the form to size and the form's background image and region to fill.
''' </summary>
Public Class Form1
    Dim ClsClip As New Clipping
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ClsClip.ScanBitmap("main_bg.gif")
        ClsClip.SetFormScannedBitmapSize(Me)
        ClsClip.ApplyScannedBitmap(Me.BackgroundImage)
        ClsClip.ApplyScannedBitmapRegion(Me.Region)
    End Sub

    ''' <summary>
    ''' The form has no border or title bar, so clicking anywhere on it is the way to end the
    ''' program.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        End
    End Sub
End Class
