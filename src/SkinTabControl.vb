''' <summary>
''' Builds a skinned bitmap at a requested size from the resource image "TabPane", then scans it for
''' the control's window region. GetFormBitmap stretches the skin's centre, copies the four square
''' corners, and repeats 2-pixel source strips along each edge. ScanBitmap passes that bitmap to
''' baseScanBitmap, which stores it in bm and stores the union of its non-magenta row runs in reg.
''' ApplyScannedBitmap and ApplyScannedBitmapRegion only copy those fields out, so ScanBitmap must
''' run before them.
''' </summary>
Public Class SkinTabControl

    ''' <summary>
    ''' Null until baseScanBitmap runs, so ApplyScannedBitmapRegion called earlier fails on
    ''' reg.Clone.
    ''' </summary>
    Private reg As Region
    Private bm As Bitmap
    Dim Resources As New System.Resources.ResourceManager(GetType(FinalShot_WB))
    ''' <summary>
    ''' Each corner width is used as both the width and the height of a square corner, and
    ''' TopLeftWidth and TopRightWidth also set the thickness of the left and right edges.
    ''' </summary>
    Dim myTabPaneBitmap As Bitmap = CType(Resources.GetObject("TabPane"), Image)
    Dim myTabPane_TopLeftWidth As Short = CShort(Resources.GetObject("TabPane_TopLeftWidth"))
    Dim myTabPane_TopRightWidth As Short = CShort(Resources.GetObject("TabPane_TopRightWidth"))
    Dim myTabPane_BottomLeftWidth As Short = CShort(Resources.GetObject("TabPane_BottomLeftWidth"))
    Dim myTabPane_BottomRightWidth As Short = CShort(Resources.GetObject("TabPane_BottomRightWidth"))

    ''' <summary>
    ''' The order matters: ScanBitmap fills bm and reg, and the next two calls only hand those
    ''' fields to the base control.
    ''' </summary>
    Public Sub ApplyRegion()
        'scan bitmap and apply region
        ScanBitmap(MyBase.Size)
        ' BackgroundImage is a property passed ByRef, so VB writes the assigned value back and the
        ' property becomes bm.
        ApplyScannedBitmap(MyBase.BackgroundImage)
        ' The control receives a clone, so reg stays separate from the region the control holds.
        ApplyScannedBitmapRegion(MyBase.Region)
    End Sub

    Public Function GetFormBitmap(ByVal TabSize As System.Drawing.Size) As Bitmap
        Dim myNewTabPaneBitmap As New Bitmap(TabSize.Width, TabSize.Height)
        Dim myGraphics As Graphics = Graphics.FromImage(myNewTabPaneBitmap)
        Dim WidthOfCentralPortion As Double
        Dim ptdest As Rectangle
        Dim CentralPortionDividedBy As Short = 5
        Try
            ' The centre is stretched from the skin's inset area and drawn first, so the edges and
            ' corners drawn afterwards paint over its borders.
            myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(myTabPane_TopLeftWidth, myTabPane_TopLeftWidth, TabSize.Width - myTabPane_TopLeftWidth - myTabPane_TopRightWidth, TabSize.Height - myTabPane_TopLeftWidth - myTabPane_TopRightWidth), New Rectangle(myTabPane_TopLeftWidth, myTabPane_TopLeftWidth, myTabPaneBitmap.Width - myTabPane_TopLeftWidth - myTabPane_TopRightWidth, myTabPaneBitmap.Height - myTabPane_TopLeftWidth - myTabPane_TopRightWidth), GraphicsUnit.Pixel)
            'Draw Top Left Corner
            myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(0, 0, myTabPane_TopLeftWidth, myTabPane_TopLeftWidth), New Rectangle(0, 0, myTabPane_TopLeftWidth, myTabPane_TopLeftWidth), GraphicsUnit.Pixel)


            'Draw Top Central Portion
            WidthOfCentralPortion = (TabSize.Width - (myTabPane_TopLeftWidth + myTabPane_TopRightWidth)) / 2
            ' The span between the corners is tiled in 2-pixel steps. For a width of 100 with
            ' corners of 10 and 12, (100-22)/2 = 39 strips run from x=10 to x=88, which is where
            ' the right corner starts.
            Dim left As Integer = myTabPane_TopLeftWidth
            ' This is the source block: the 2-pixel column next to the skin's top-left corner.
            ' Every strip copies that same block, so the edge keeps its pixel pattern instead of
            ' being stretched.
            ptdest = New Rectangle(myTabPane_TopLeftWidth, 0, 2, myTabPane_TopLeftWidth)
            For i As Integer = 1 To WidthOfCentralPortion
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(left, 0, 2, myTabPane_TopLeftWidth), ptdest, GraphicsUnit.Pixel)
                left += 2
            Next
            ' An odd span gives a .5 quotient, and one more strip is drawn at the current left to
            ' cover the leftover pixel.
            If WidthOfCentralPortion <> Math.Floor(WidthOfCentralPortion) Then
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(left, 0, 2, myTabPane_TopLeftWidth), ptdest, GraphicsUnit.Pixel)
            End If

            'Draw Top Right Corner
            myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(TabSize.Width - myTabPane_TopRightWidth, 0, myTabPane_TopRightWidth, myTabPane_TopRightWidth), New Rectangle(myTabPaneBitmap.Width - myTabPane_TopRightWidth, 0, myTabPane_TopRightWidth, myTabPane_TopRightWidth), GraphicsUnit.Pixel)

            'Draw Bottom Left Corner
            myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(0, TabSize.Height - myTabPane_BottomLeftWidth, myTabPane_BottomLeftWidth, myTabPane_BottomLeftWidth), New Rectangle(0, myTabPaneBitmap.Height - myTabPane_BottomLeftWidth, myTabPane_BottomLeftWidth, myTabPane_BottomLeftWidth), GraphicsUnit.Pixel)

            'Draw Bottom Central Portion
            WidthOfCentralPortion = (TabSize.Width - (myTabPane_BottomLeftWidth + myTabPane_BottomRightWidth)) / 2
            left = myTabPane_BottomLeftWidth
            ' The bottom edge is copied from the skin's bottom rows and spaced by the two bottom
            ' corner widths, not the top ones.
            ptdest = New Rectangle(myTabPane_BottomLeftWidth, myTabPaneBitmap.Height - myTabPane_BottomLeftWidth, 2, myTabPane_BottomLeftWidth)
            For i As Integer = 1 To WidthOfCentralPortion
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(left, TabSize.Height - myTabPane_BottomLeftWidth, 2, myTabPane_BottomLeftWidth), ptdest, GraphicsUnit.Pixel)
                left += 2
            Next
            If WidthOfCentralPortion <> Math.Floor(WidthOfCentralPortion) Then
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(left, TabSize.Height - myTabPane_BottomLeftWidth, 2, myTabPane_BottomLeftWidth), ptdest, GraphicsUnit.Pixel)
            End If

            'Draw Bottom Right Corner
            myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(TabSize.Width - myTabPane_BottomRightWidth, TabSize.Height - myTabPane_BottomRightWidth, myTabPane_BottomRightWidth, myTabPane_BottomRightWidth), New Rectangle(myTabPaneBitmap.Width - myTabPane_BottomRightWidth, myTabPaneBitmap.Height - myTabPane_BottomRightWidth, myTabPane_BottomRightWidth, myTabPane_BottomRightWidth), GraphicsUnit.Pixel)

            'Draw Left Center Portion
            WidthOfCentralPortion = (TabSize.Height - (myTabPane_TopLeftWidth + myTabPane_TopRightWidth)) / 2
            ' From here on, left holds a y coordinate. The vertical span of the side edges is
            ' counted with the two top corner widths only.
            left = myTabPane_TopLeftWidth
            ' Each source block TopLeftWidth wide and 2 tall is drawn into a strip of the same
            ' size, so it is copied 1:1.
            ptdest = New Rectangle(0, myTabPane_TopLeftWidth, myTabPane_TopLeftWidth, 2)
            For i As Integer = 1 To WidthOfCentralPortion
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(0, left, myTabPane_TopLeftWidth, 2), ptdest, GraphicsUnit.Pixel)
                left += 2
            Next
            If WidthOfCentralPortion <> Math.Floor(WidthOfCentralPortion) Then
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(0, left, myTabPane_TopLeftWidth, 2), ptdest, GraphicsUnit.Pixel)
            End If

            'Draw Right Center Portion
            WidthOfCentralPortion = (TabSize.Height - (myTabPane_TopLeftWidth + myTabPane_TopRightWidth)) / 2
            left = myTabPane_TopLeftWidth
            ' The source column is the TopRightWidth-wide band at the skin's right edge, just
            ' below its top-right corner.
            ptdest = New Rectangle(myTabPaneBitmap.Width - myTabPane_TopRightWidth, myTabPane_TopRightWidth, myTabPane_TopRightWidth, 2)
            For i As Integer = 1 To WidthOfCentralPortion
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(TabSize.Width - myTabPane_TopRightWidth, left, myTabPane_TopRightWidth, 2), ptdest, GraphicsUnit.Pixel)
                left += 2
            Next
            If WidthOfCentralPortion <> Math.Floor(WidthOfCentralPortion) Then
                myGraphics.DrawImage(myTabPaneBitmap, New Rectangle(TabSize.Width - myTabPane_TopRightWidth, left, myTabPane_TopRightWidth, 2), ptdest, GraphicsUnit.Pixel)
            End If

        Catch Ex As Exception
            ' After a drawing error the message is shown, and the partly drawn bitmap is still
            ' returned.
            MsgBox(Ex.Message)
        End Try


        myGraphics.Dispose()
        Return myNewTabPaneBitmap
    End Function

    Sub ScanBitmap(ByVal TabSize As System.Drawing.Size)
        '//scan all pixel of the bitmap
        Dim ibp As Bitmap = GetFormBitmap(TabSize)
        ' Pixels of exactly (255,0,255) become holes in the region. Color equality also compares
        ' alpha, so a magenta pixel with any other alpha counts as part of the shape.
        If Not ibp Is Nothing Then Me.baseScanBitmap(ibp, Color.FromArgb(255, 0, 255))
    End Sub

    '//scan all pixel of the bitmap
    Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As Color)
        '//see if form bitmap is valid
        If Not imgBitmap Is Nothing Then
            '//save reference to form bitmap
            bm = imgBitmap

            '//initialize with an empty region
            reg = New Region(New Rectangle(0, 0, 0, 0))

            Dim c As Color = TransparentColor, rgn As Region

            ' Each row is scanned for runs of non-key pixels. x0 = -1 means no run is open.
            For y As Integer = 0 To imgBitmap.Height - 1
                Dim x0 As Integer = -1, x1 As Integer = -1
                ' The loop goes one past the last column, so x = Width acts as a sentinel that
                ' closes a run reaching the right edge.
                For x As Integer = 0 To imgBitmap.Width
                    If (x = imgBitmap.Width) Then
                        If (x0 <> -1) Then
                            x1 = x
                            ' Example: in a row 8 pixels wide with pixels 3 to 7 opaque, x0 = 3
                            ' and the sentinel at x = 8 adds the rectangle (3, y, 5, 1).
                            rgn = New Region(New Rectangle(x0, y, (x1 - x0), 1))
                            ' GetPixel is called for each pixel, and each run adds one Union, so
                            ' the scan cost grows with the bitmap's area.
                            reg.Union(rgn)
                            rgn.Dispose()
                            rgn = Nothing
                        End If
                    ElseIf (imgBitmap.GetPixel(x, y) <> c) Then
                        ' Only the first non-key pixel of a run sets x0; later ones extend the run
                        ' implicitly.
                        If (x0 = -1) Then x0 = x

                    ElseIf (imgBitmap.GetPixel(x, y) = c) Then
                        If (x0 <> -1) Then
                            ' The first key pixel after a run ends it, and the run's width is x1 -
                            ' x0.
                            x1 = x
                            rgn = New Region(New Rectangle(x0, y, (x1 - x0), 1))
                            reg.Union(rgn)
                            rgn.Dispose()
                            rgn = Nothing
                            ' Resetting x0 lets the next non-key pixel in the same row open a new
                            ' run.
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
        oldImgBitmap = bm
    End Sub

    '//apply scanned region to the form

    Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
        '//copy the reference from the private member to the provided reference
        rgnRegion = reg.Clone
    End Sub
End Class
