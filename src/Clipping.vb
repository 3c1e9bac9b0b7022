''' <summary>
''' Shapes a form to a bitmap file: ScanBitmap loads the bitmap and builds a region from every
''' pixel that differs from its top-left pixel; the other members size the form to the bitmap and
''' hand back the bitmap and the region.
''' </summary>
Public Class Clipping
    Private reg As Region
    Private bm As Bitmap

    Public Sub ScanBitmap(ByVal path As String)
        Dim imgBitmap As New Bitmap(path)
        ' The top-left pixel defines the transparent colour.
        baseScanBitmap(imgBitmap, imgBitmap.GetPixel(0, 0))
    End Sub

    Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As Color)
        If imgBitmap IsNot Nothing Then
            bm = imgBitmap
            Dim X As Integer
            Dim Y As Integer
            Dim StartingX As Integer
            Dim EndingX As Integer
            reg = New Region(New Rectangle(0, 0, 0, 0))
            ' The region is a union of one-pixel-high runs of non-transparent pixels, one pass per
            ' row; X runs one past the last column so a run that reaches the right edge is closed.
            For Y = 0 To imgBitmap.Height - 1
                StartingX = -1
                EndingX = -1
                For X = 0 To imgBitmap.Width
                    If X = imgBitmap.Width Then
                        If StartingX <> -1 Then
                            EndingX = X
                            Dim rg As New Region(New Rectangle(StartingX, Y, EndingX - StartingX, 1))
                            reg.Union(rg)
                            rg.Dispose()
                            rg = Nothing
                        End If
                    ElseIf Not imgBitmap.GetPixel(X, Y).Equals(TransparentColor) Then
                        If StartingX = -1 Then StartingX = X
                    ElseIf StartingX <> -1 Then
                        EndingX = X
                        Dim rg As New Region(New Rectangle(StartingX, Y, EndingX - StartingX, 1))
                        reg.Union(rg)
                        rg.Dispose()
                        rg = Nothing
                        StartingX = -1
                        EndingX = -1
                    End If
                Next
            Next
        End If
    End Sub

    Public Sub SetFormScannedBitmapSize(ByVal frm As Form)
        frm.Width = bm.Width
        frm.Height = bm.Height
    End Sub

    ''' <summary>
    ''' Hands back the scanned bitmap itself, not a copy.
    ''' </summary>
    Public Sub ApplyScannedBitmap(ByRef oldImgBitmap As Image)
        oldImgBitmap = bm
    End Sub

    Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
        ' The region is cloned, so the form's Region and the stored reg are separate objects.
        rgnRegion = reg.Clone
    End Sub
End Class
