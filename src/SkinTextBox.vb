Public Class SkinTextBox

    Private reg As Region
    Private bm As Bitmap
    Dim Resources As New System.Resources.ResourceManager(GetType(FinalShot_WB))
    Dim myTextBoxBitmap As Bitmap = CType(Resources.GetObject("TextBox"), Image)

    Public Sub ApplyRegion()
    End Sub

    ''' <summary>
    ''' Draws an 8-pixel left cap, a middle stretched from a 5-pixel source band, and an 8-pixel
    ''' right cap. All three are 20 rows high whatever TextBoxSize.Height is.
    ''' </summary>
    Public Function GetFormBitmap(ByVal TextBoxSize As System.Drawing.Size) As Bitmap
        Dim myNewTextBoxBitmap As New Bitmap(TextBoxSize.Width, TextBoxSize.Height)
        Dim myGraphics As Graphics = Graphics.FromImage(myNewTextBoxBitmap)

        ' At width 100, source x 8 to 13 is stretched across x 8 to 100. The right cap, drawn
        ' last, then covers x 92 to 100 with the last 8 source columns.
        Try
            'Draw Left Image
            myGraphics.DrawImage(myTextBoxBitmap, New Rectangle(0, 0, 8, 20), New Rectangle(0, 0, 8, 20), GraphicsUnit.Pixel)

            'Draw Center Bank
            myGraphics.DrawImage(myTextBoxBitmap, New Rectangle(8, 0, TextBoxSize.Width - 8, 20), New Rectangle(8, 0, 5, 20), GraphicsUnit.Pixel)

            'Draw Right Image
            myGraphics.DrawImage(myTextBoxBitmap, New Rectangle(TextBoxSize.Width - 8, 0, 8, 20), New Rectangle(myTextBoxBitmap.Width - 8, 0, 8, 20), GraphicsUnit.Pixel)

        Catch Ex As Exception
            ' On error the partly drawn bitmap is still returned after the message box.
            MsgBox(Ex.Message)
        Finally
            myGraphics.Dispose()
        End Try

        Return myNewTextBoxBitmap
    End Function

    ''' <summary>
    ''' Sets bm and reg. GetPixel runs once or twice per pixel.
    ''' </summary>
    Sub ScanBitmap(ByVal TextBoxSize As System.Drawing.Size)
        '//scan all pixel of the bitmap
        Dim ibp As Bitmap = GetFormBitmap(TextBoxSize)
        If Not ibp Is Nothing Then Me.baseScanBitmap(ibp, Color.FromArgb(255, 0, 255))
    End Sub

    '//scan all pixel of the bitmap
    Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As Color)
        '//see if form bitmap is valid
        If Not imgBitmap Is Nothing Then
            '//save reference to form bitmap
            Me.bm = imgBitmap

            '//initialize with an empty region
            Me.reg = New Region(New Rectangle(0, 0, 0, 0))

            ' Only an exact ARGB match with opaque magenta is left out of the region.
            Dim c As Color = TransparentColor, rgn As Region

            For y As Integer = 0 To imgBitmap.Height - 1
                Dim x0 As Integer = -1, x1 As Integer = -1
                ' x goes one past the last column so that a run touching the right edge is still
                ' added.
                For x As Integer = 0 To imgBitmap.Width
                    If (x = imgBitmap.Width) Then
                        If (x0 <> -1) Then
                            x1 = x
                            rgn = New Region(New Rectangle(x0, y, (x1 - x0), 1))
                            reg.Union(rgn)
                            rgn.Dispose()
                            rgn = Nothing
                        End If
                    ElseIf (imgBitmap.GetPixel(x, y) <> c) Then
                        If (x0 = -1) Then x0 = x

                    ElseIf (imgBitmap.GetPixel(x, y) = c) Then
                        If (x0 <> -1) Then
                            x1 = x
                            rgn = New Region(New Rectangle(x0, y, (x1 - x0), 1))
                            reg.Union(rgn)
                            rgn.Dispose()
                            rgn = Nothing
                            x0 = -1
                            x1 = -1
                        End If

                    End If
                Next
            Next
        End If
    End Sub

    '//apply scanned bitmap to the form

    Public Sub ApplyScannedBitmap(ByRef oldImgBitmap As Bitmap)
        '//copy the reference from the private member to the provided reference
        oldImgBitmap = Me.bm
    End Sub

    '//apply scanned region to the form

    Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
        '//copy the reference from the private member to the provided reference
        rgnRegion = reg.Clone
    End Sub
End Class
