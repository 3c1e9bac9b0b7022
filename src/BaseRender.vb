''' <summary>
''' Skins Windows Forms tool strips from bitmaps and sizes read out of resources. It draws button,
''' drop-down and menu item backgrounds through the renderer's events, and it builds a shaped
''' background for a whole strip. Button backgrounds are cut from one frame of a multi-frame image
''' and assembled from corners, edges and a stretched middle. They are then written as BMP files in
''' the temp folder and reloaded on later paints of an item with the same name, size and state.
''' ToolStrip_Background drives the strip path: ScanBitmap gets or draws the strip image,
''' baseScanBitmap leaves that image in bm and a region of its non-magenta pixels in reg, and the
''' Set/Apply methods copy bm and reg onto the strip, so a scan must come first. GetFormBitmap
''' reports a failed draw through myDrawFailed, which ScanBitmap reads to decide whether to save the
''' image.
''' </summary>
Public Class BaseRender
    Inherits ToolStripRenderer

    ''' <summary>
    ''' Region covering every non-key pixel of the last scanned strip image. baseScanBitmap rebuilds
    ''' it, and ApplyScannedBitmapRegion hands out a clone of it.
    ''' </summary>
    Private reg As Region
    ''' <summary>
    ''' Strip image from the last scan. SetFormScannedBitmapSize and ApplyScannedBitmap read it, so
    ''' it stays Nothing until ScanBitmap has run once.
    ''' </summary>
    Private bm As Bitmap
    ''' <summary>
    ''' Set by GetFormBitmap when its drawing throws. ScanBitmap checks it straight after the build
    ''' so that a partly drawn image is not written to the temp folder.
    ''' </summary>
    Private myDrawFailed As Boolean
    Private Resources As Resources.ResourceManager

    ''' <summary>
    ''' The strip's background image, sliced by the eight corner sizes that follow. Corners are
    ''' copied at their own size, the top and bottom edges are stretched between them, and the side
    ''' edges and interior are tiled in 5-pixel steps. Its centre pixel also supplies the plain fill
    ''' colour used by GetFormBitmap and by idle buttons.
    ''' </summary>
    Private myToolStrip_BackGround As Bitmap
    Private myToolStrip_TopLeftWidth As Int16
    Private myToolStrip_TopLeftHeight As Int16
    Private myToolStrip_TopRightWidth As Int16
    Private myToolStrip_TopRightHeight As Int16
    Private myToolStrip_BottomLeftWidth As Int16
    Private myToolStrip_BottomLeftHeight As Int16
    Private myToolStrip_BottomRightWidth As Int16
    Private myToolStrip_BottomRightHeight As Int16
    Private myToolStrip_ForeColor As Color

    ''' <summary>
    ''' Button skin: a horizontal strip of myToolStrip_Button_DivNo equal frames. DivNoPosition
    ''' picks the frame for pressed items and DivNo_SelPosition the frame for hovered items, counted
    ''' from zero because the source x is frame width times position. The corner sizes then slice
    ''' the chosen frame.
    ''' </summary>
    Private myToolStrip_Button As Bitmap
    Private myToolStrip_Button_DivNo As Int16
    Private myToolStrip_Button_DivNoPosition As Int16
    Private myToolStrip_Button_DivNo_SelPosition As Int16
    Private myToolStrip_Button_TopLeftWidth As Int16
    Private myToolStrip_Button_TopLeftHeight As Int16
    Private myToolStrip_Button_BottomLeftWidth As Int16
    Private myToolStrip_Button_BottomLeftHeight As Int16
    Private myToolStrip_Button_TopRightWidth As Int16
    Private myToolStrip_Button_TopRightHeight As Int16
    Private myToolStrip_Button_BottomRightWidth As Int16
    Private myToolStrip_Button_BottomRightHeight As Int16
    Private myToolStrip_Button_Pressed_ForeColor As Color
    Private myToolStrip_Button_Select_ForeColor As Color

    ''' <summary>
    ''' Menu item skin. myToolStrip_Menu is drawn behind every item, with its first LeftWidth
    ''' columns kept and the rest stretched. For selected items myToolStrip_MenuHover is laid on
    ''' top, placed by the LeftX/RightX offsets and its cap widths.
    ''' </summary>
    Private myToolStrip_Menu As Bitmap
    Private myToolStrip_MenuHover As Bitmap
    Private myToolStrip_Menu_LeftWidth As Int16
    Private myToolStrip_Menu_RightWidth As Int16
    Private myToolStrip_MenuHover_LeftX As Int16
    Private myToolStrip_MenuHover_LeftWidth As Int16
    Private myToolStrip_MenuHover_RightX As Int16
    Private myToolStrip_MenuHover_RightWidth As Int16
    Private myToolStrip_MenuHover_ForeColor As Color
    Private myToolStrip_Menu_ForeColor As Color

    ''' <summary>
    ''' Loads every theme value once per renderer. Each Object returned by GetObject is converted
    ''' implicitly on assignment. A missing resource comes back as Nothing, which leaves a size at
    ''' 0, a colour as Color.Empty and a bitmap as Nothing; a missing bitmap only shows up later,
    ''' when drawing reads it.
    ''' </summary>
    Sub New()
        MyBase.New()

        ' Values are looked up in the resource set tied to the FinalShot_WB type, not to this
        ' class.
        Resources = New Resources.ResourceManager(GetType(FinalShot_WB))

        myToolStrip_BackGround = Resources.GetObject("ToolStrip_BackGround")
        myToolStrip_TopLeftWidth = Resources.GetObject("ToolStrip_TopLeftWidth")
        myToolStrip_TopLeftHeight = Resources.GetObject("ToolStrip_TopLeftHeight")
        myToolStrip_TopRightWidth = Resources.GetObject("ToolStrip_TopRightWidth")
        myToolStrip_TopRightHeight = Resources.GetObject("ToolStrip_TopRightHeight")
        myToolStrip_BottomLeftWidth = Resources.GetObject("ToolStrip_BottomLeftWidth")
        myToolStrip_BottomLeftHeight = Resources.GetObject("ToolStrip_BottomLeftHeight")
        myToolStrip_BottomRightWidth = Resources.GetObject("ToolStrip_BottomRightWidth")
        myToolStrip_BottomRightHeight = Resources.GetObject("ToolStrip_BottomRightHeight")
        myToolStrip_ForeColor = Resources.GetObject("ToolStrip_ForeColor")

        myToolStrip_Button = Resources.GetObject("ToolStrip_Button")
        myToolStrip_Button_DivNo = Resources.GetObject("ToolStrip_Button_DivNo")
        myToolStrip_Button_DivNoPosition = Resources.GetObject("ToolStrip_Button_DivNoPosition")
        myToolStrip_Button_DivNo_SelPosition = Resources.GetObject("ToolStrip_Button_DivNo_SelPosition")
        myToolStrip_Button_TopLeftWidth = Resources.GetObject("ToolStrip_Button_TopLeftWidth")
        myToolStrip_Button_TopLeftHeight = Resources.GetObject("ToolStrip_Button_TopLeftHeight")
        myToolStrip_Button_BottomLeftWidth = Resources.GetObject("ToolStrip_Button_BottomLeftWidth")
        myToolStrip_Button_BottomLeftHeight = Resources.GetObject("ToolStrip_Button_BottomLeftHeight")
        myToolStrip_Button_TopRightWidth = Resources.GetObject("ToolStrip_Button_TopRightWidth")
        myToolStrip_Button_TopRightHeight = Resources.GetObject("ToolStrip_Button_TopRightHeight")
        myToolStrip_Button_BottomRightWidth = Resources.GetObject("ToolStrip_Button_BottomRightWidth")
        myToolStrip_Button_BottomRightHeight = Resources.GetObject("ToolStrip_Button_BottomRightHeight")
        myToolStrip_Button_Pressed_ForeColor = Resources.GetObject("ToolStrip_Button_Pressed_ForeColor")
        myToolStrip_Button_Select_ForeColor = Resources.GetObject("ToolStrip_Button_Select_ForeColor")

        myToolStrip_Menu = Resources.GetObject("ToolStrip_Menu")
        myToolStrip_MenuHover = Resources.GetObject("ToolStrip_MenuHover")
        myToolStrip_Menu_LeftWidth = Resources.GetObject("ToolStrip_Menu_LeftWidth")
        myToolStrip_Menu_RightWidth = Resources.GetObject("ToolStrip_Menu_RightWidth")
        myToolStrip_MenuHover_LeftX = Resources.GetObject("ToolStrip_MenuHover_LeftX")
        myToolStrip_MenuHover_LeftWidth = Resources.GetObject("ToolStrip_MenuHover_LeftWidth")
        myToolStrip_MenuHover_RightX = Resources.GetObject("ToolStrip_MenuHover_RightX")
        myToolStrip_MenuHover_RightWidth = Resources.GetObject("ToolStrip_MenuHover_RightWidth")
        myToolStrip_MenuHover_ForeColor = Resources.GetObject("ToolStrip_MenuHover_ForeColor")
        myToolStrip_Menu_ForeColor = Resources.GetObject("ToolStrip_Menu_ForeColor")
    End Sub

    ''' <summary>
    ''' Only right-pointing arrows are set to black. Other directions keep the colour the event
    ''' arguments already carry.
    ''' </summary>
    Private Sub BaseRender_RenderArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripArrowRenderEventArgs) Handles Me.RenderArrow
        If e.Direction = ArrowDirection.Right Then
            e.ArrowColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Builds the temp-folder cache file name. For example, an item named btnSave that is 60 by 22
    ''' and pressed gives btnSave_60x22P.bmp, and drop-down states pass DP or DH. Two items that
    ''' share a Name and a size also share one file, since nothing else enters the key.
    ''' </summary>
    Private Function ItemCachePath(ByVal Item As ToolStripItem, ByVal State As String) As String
        Return IO.Path.GetTempPath & "\" & Item.Name & "_" & Item.Width & "x" & Item.Height & State & ".bmp"
    End Function

    ''' <summary>
    ''' Paints a button background according to its state. Pressed and hovered buttons get a skinned
    ''' bitmap, built once per name, size and state and reloaded from the temp cache after that; any
    ''' other state clears the item to the strip's fill colour. Every branch also sets the item's
    ''' ForeColor, so text colour follows the state.
    ''' </summary>
    Private Sub BaseRender_RenderButtonBackground(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs) Handles Me.RenderButtonBackground
        If e.Item.Pressed Then
            ' The cache file is keyed by item Name, item size and P (pressed) or H (hover), so a
            ' resized item builds a new bitmap. Drop-down files add a D before the state letter.
            If IO.File.Exists(ItemCachePath(e.Item, "P")) Then
                Dim btnBack As Bitmap
                btnBack = New Bitmap(ItemCachePath(e.Item, "P"))
                ' Pixels the builder leaves unpainted are transparent black in memory. A BMP file
                ' does not keep that alpha, so they load back as black, and making pure black
                ' transparent hides them again, together with any black pixel of the skin itself.
                btnBack.MakeTransparent(Color.FromArgb(0, 0, 0))
                ' Drawn at the cached bitmap's own size. The size is part of the file name, so
                ' that size is the item's current size.
                e.Graphics.DrawImage(btnBack, 0, 0, btnBack.Width, btnBack.Height)
                btnBack.Dispose()
                e.Item.ForeColor = myToolStrip_Button_Pressed_ForeColor
            Else
                Dim btnBmp As Bitmap
                ' Canvas the size of the item. It starts fully transparent, so anything the pieces
                ' below do not cover stays see-through.
                btnBmp = New Bitmap(e.Item.Width, e.Item.Height)
                Dim btnGraDraw As Graphics
                btnGraDraw = Graphics.FromImage(btnBmp)

                Dim oldBtnImage As Bitmap
                oldBtnImage = myToolStrip_Button
                Dim newBtnImage As Bitmap
                ' Cuts one frame out of the button strip. For example, a 300-pixel-wide strip with
                ' DivNo 3 gives 100-pixel frames, and DivNoPosition 1 reads source x 100 to 199.
                ' Width / DivNo is a Double, rounded here by Convert.ToInt32; with a DivNo of 0
                ' that conversion throws.
                newBtnImage = New Bitmap(Convert.ToInt32(oldBtnImage.Width / myToolStrip_Button_DivNo), oldBtnImage.Height)
                Dim NewBtnGraDraw As Graphics
                NewBtnGraDraw = Graphics.FromImage(newBtnImage)
                NewBtnGraDraw.DrawImage(oldBtnImage, New Rectangle(0, 0, newBtnImage.Width, newBtnImage.Height), New Rectangle(oldBtnImage.Width / myToolStrip_Button_DivNo * myToolStrip_Button_DivNoPosition, 0, oldBtnImage.Width / myToolStrip_Button_DivNo, oldBtnImage.Height), GraphicsUnit.Pixel)
                ' Magenta is the skin's key colour. It is made transparent in the frame before any
                ' piece is copied onto the canvas.
                newBtnImage.MakeTransparent(Color.FromArgb(255, 0, 255))

                ' The frame's inner area, inside the corner sizes, is stretched over the item's
                ' inside. For example, a 60x22 item with 4x4 corners gets a destination 56 wide
                ' (60 - 8 + 4) and 14 high (22 - 8), starting at (4, 4).
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 4, e.Item.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, newBtnImage.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth), newBtnImage.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), GraphicsUnit.Pixel)
                ' The top-left corner is copied 1:1 from the frame's top-left.
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), GraphicsUnit.Pixel)
                ' The top-right corner is placed at x = Width - (TopRightWidth - 4), four pixels
                ' right of flush, matching the +4 in the middle's width. With width 60 and
                ' TopRightWidth 6 it starts at x 58, and the columns past 59 are clipped by the
                ' canvas.
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), GraphicsUnit.Pixel)
                Dim btnIntervalWidth As Integer
                ' Number of 1-pixel columns in the top edge; dividing by 1 leaves the Integer
                ' unchanged. With width 60 and 4-pixel top corners this gives 56 columns, from x 4
                ' through 59.
                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 4) / 1
                Dim i As Integer
                Dim locationY As Integer
                Dim btnLostSelectBmpRectangle As Rectangle
                ' Despite its name, locationY holds the x position of the next column. It starts
                ' just right of the top-left corner.
                locationY = myToolStrip_Button_TopLeftWidth
                'top
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_TopLeftWidth, 0, 5, myToolStrip_Button_TopLeftHeight)
                ' Each pass squeezes the same 5-pixel-wide source slice, taken just right of the
                ' frame's top-left corner, into one 1-pixel column of the top edge.
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, 0, 1, myToolStrip_Button_TopLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                'bottom
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, e.Item.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), New Rectangle(0, oldBtnImage.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), GraphicsUnit.Pixel)
                ' The bottom-right corner gets the same 4-pixel outward shift as the top-right
                ' corner.
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_BottomRightWidth - 4), e.Item.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_BottomRightWidth, oldBtnImage.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), GraphicsUnit.Pixel)

                ' Bottom edge: the same column fill as the top, sized by the bottom corner widths
                ' and taken from a 5-pixel slice of the frame's bottom band.
                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_BottomLeftWidth + myToolStrip_Button_BottomRightWidth) + 4) / 1
                locationY = myToolStrip_Button_BottomLeftWidth
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_BottomLeftWidth, newBtnImage.Height - myToolStrip_Button_BottomLeftHeight, 5, myToolStrip_Button_BottomLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, e.Item.Height - myToolStrip_Button_BottomLeftHeight, 1, myToolStrip_Button_BottomLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next

                ' Left edge, one row per pass. Each row is a 1-pixel-high copy of the frame's left
                ' band just below the top-left corner. With height 22 and 4-pixel corners that
                ' gives 14 rows, from y 4 through 17.
                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_BottomLeftHeight - myToolStrip_Button_TopLeftHeight) / 1
                locationY = myToolStrip_Button_TopLeftHeight
                btnLostSelectBmpRectangle = New Rectangle(0, myToolStrip_Button_TopLeftHeight, myToolStrip_Button_TopLeftWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                ' Right edge: the same row fill on the right side, placed with the 4-pixel shift
                ' used by the right corners.
                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_TopRightHeight - myToolStrip_Button_BottomRightHeight) / 1
                locationY = myToolStrip_Button_TopRightHeight
                btnLostSelectBmpRectangle = New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight, myToolStrip_Button_TopRightWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                ' The bitmap is cached before it is drawn, so the next paint of this item at the
                ' same size and state takes the file branch. Only the file's existence is checked,
                ' so an existing file is reused as it is.
                btnBmp.Save(ItemCachePath(e.Item, "P"), Imaging.ImageFormat.Bmp)
                e.Graphics.DrawImage(btnBmp, New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), GraphicsUnit.Pixel)
                ' Only the per-paint objects are disposed here. oldBtnImage is the shared
                ' myToolStrip_Button field and has to stay alive for later paints.
                btnGraDraw.Dispose()
                NewBtnGraDraw.Dispose()
                newBtnImage.Dispose()
                btnBmp.Dispose()

                ' Both pressed paths apply the pressed fore colour, whether the bitmap is built
                ' here or loaded from the cached file.
                e.Item.ForeColor = myToolStrip_Button_Pressed_ForeColor
            End If
        ElseIf e.Item.Selected Then
            ' The hover path mirrors the pressed path, except that it reads the DivNo_SelPosition
            ' frame, caches under H and sets the select fore colour.
            If IO.File.Exists(ItemCachePath(e.Item, "H")) Then
                Dim btnBack As Bitmap
                btnBack = New Bitmap(ItemCachePath(e.Item, "H"))
                btnBack.MakeTransparent(Color.FromArgb(0, 0, 0))
                e.Graphics.DrawImage(btnBack, 0, 0, btnBack.Width, btnBack.Height)
                btnBack.Dispose()
                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            Else
                Dim btnBmp As Bitmap
                btnBmp = New Bitmap(e.Item.Width, e.Item.Height)
                Dim btnGraDraw As Graphics
                btnGraDraw = Graphics.FromImage(btnBmp)

                Dim oldBtnImage As Bitmap
                oldBtnImage = myToolStrip_Button
                Dim newBtnImage As Bitmap
                newBtnImage = New Bitmap(Convert.ToInt32(oldBtnImage.Width / myToolStrip_Button_DivNo), oldBtnImage.Height)
                Dim NewBtnGraDraw As Graphics
                NewBtnGraDraw = Graphics.FromImage(newBtnImage)
                ' This is the only step where the frame index differs from the pressed build:
                ' DivNo_SelPosition is used instead of DivNoPosition.
                NewBtnGraDraw.DrawImage(oldBtnImage, New Rectangle(0, 0, newBtnImage.Width, newBtnImage.Height), New Rectangle(oldBtnImage.Width / myToolStrip_Button_DivNo * myToolStrip_Button_DivNo_SelPosition, 0, oldBtnImage.Width / myToolStrip_Button_DivNo, oldBtnImage.Height), GraphicsUnit.Pixel)
                newBtnImage.MakeTransparent(Color.FromArgb(255, 0, 255))

                btnGraDraw.DrawImage(newBtnImage, New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 4, e.Item.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, newBtnImage.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth), newBtnImage.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), GraphicsUnit.Pixel)
                Dim btnIntervalWidth As Integer
                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 4) / 1
                Dim i As Integer
                Dim locationY As Integer
                Dim btnLostSelectBmpRectangle As Rectangle
                locationY = myToolStrip_Button_TopLeftWidth
                'top
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_TopLeftWidth, 0, 5, myToolStrip_Button_TopLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, 0, 1, myToolStrip_Button_TopLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                'bottom
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, e.Item.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), New Rectangle(0, oldBtnImage.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_BottomRightWidth - 4), e.Item.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_BottomRightWidth, oldBtnImage.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_BottomLeftWidth + myToolStrip_Button_BottomRightWidth) + 4) / 1
                locationY = myToolStrip_Button_BottomLeftWidth
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_BottomLeftWidth, newBtnImage.Height - myToolStrip_Button_BottomLeftHeight, 5, myToolStrip_Button_BottomLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, e.Item.Height - myToolStrip_Button_BottomLeftHeight, 1, myToolStrip_Button_BottomLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_BottomLeftHeight - myToolStrip_Button_TopLeftHeight) / 1
                locationY = myToolStrip_Button_TopLeftHeight
                btnLostSelectBmpRectangle = New Rectangle(0, myToolStrip_Button_TopLeftHeight, myToolStrip_Button_TopLeftWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_TopRightHeight - myToolStrip_Button_BottomRightHeight) / 1
                locationY = myToolStrip_Button_TopRightHeight
                btnLostSelectBmpRectangle = New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight, myToolStrip_Button_TopRightWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 4), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                ' Saved under the H suffix, so it is kept apart from the pressed file of the same
                ' item.
                btnBmp.Save(ItemCachePath(e.Item, "H"), Imaging.ImageFormat.Bmp)
                e.Graphics.DrawImage(btnBmp, New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), GraphicsUnit.Pixel)
                btnGraDraw.Dispose()
                NewBtnGraDraw.Dispose()
                newBtnImage.Dispose()
                btnBmp.Dispose()

                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            End If
        Else
            ' An item that is neither pressed nor hovered is cleared to the background image's
            ' centre pixel, the same colour GetFormBitmap fills the strip with. The Double halves
            ' are rounded when passed to GetPixel; for a 101-pixel-wide image, 50.5 becomes x 50
            ' under banker's rounding.
            e.Graphics.Clear(myToolStrip_BackGround.GetPixel(myToolStrip_BackGround.Width / 2, myToolStrip_BackGround.Height / 2))
            e.Item.ForeColor = myToolStrip_ForeColor
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as the button handler, applied to drop-down buttons. It uses D-prefixed cache
    ''' files and a 5-pixel outward shift instead of 4 for the middle and the right-hand pieces. A
    ''' pressed drop-down takes the select fore colour, just as a hovered one does.
    ''' </summary>
    Private Sub BaseRender_RenderDropDownButtonBackground(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs) Handles Me.RenderDropDownButtonBackground
        If e.Item.Pressed Then
            If IO.File.Exists(ItemCachePath(e.Item, "DP")) Then
                Dim btnBack As Bitmap
                btnBack = New Bitmap(ItemCachePath(e.Item, "DP"))
                btnBack.MakeTransparent(Color.FromArgb(0, 0, 0))
                e.Graphics.DrawImage(btnBack, 0, 0, btnBack.Width, btnBack.Height)
                btnBack.Dispose()
                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            Else
                Dim btnBmp As Bitmap
                btnBmp = New Bitmap(e.Item.Width, e.Item.Height)
                Dim btnGraDraw As Graphics
                btnGraDraw = Graphics.FromImage(btnBmp)

                Dim oldBtnImage As Bitmap
                oldBtnImage = myToolStrip_Button
                Dim newBtnImage As Bitmap
                newBtnImage = New Bitmap(Convert.ToInt32(oldBtnImage.Width / myToolStrip_Button_DivNo), oldBtnImage.Height)
                Dim NewBtnGraDraw As Graphics
                NewBtnGraDraw = Graphics.FromImage(newBtnImage)
                NewBtnGraDraw.DrawImage(oldBtnImage, New Rectangle(0, 0, newBtnImage.Width, newBtnImage.Height), New Rectangle(oldBtnImage.Width / myToolStrip_Button_DivNo * myToolStrip_Button_DivNoPosition, 0, oldBtnImage.Width / myToolStrip_Button_DivNo, oldBtnImage.Height), GraphicsUnit.Pixel)
                newBtnImage.MakeTransparent(Color.FromArgb(255, 0, 255))

                ' Here the middle's width adds 5. With width 60 and 4-pixel corners it is 57
                ' columns wide (60 - 8 + 5), starting at x 4.
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 5, e.Item.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, newBtnImage.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth), newBtnImage.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), GraphicsUnit.Pixel)
                Dim btnIntervalWidth As Integer
                ' The top edge's column count carries the same +5, so the edge spans the same
                ' width as the middle.
                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 5) / 1
                Dim i As Integer
                Dim locationY As Integer
                Dim btnLostSelectBmpRectangle As Rectangle
                locationY = myToolStrip_Button_TopLeftWidth
                'top
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_TopLeftWidth, 0, 5, myToolStrip_Button_TopLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, 0, 1, myToolStrip_Button_TopLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                'bottom
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, e.Item.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), New Rectangle(0, oldBtnImage.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), GraphicsUnit.Pixel)
                ' The bottom-right corner uses the same 5-pixel shift as the top-right corner.
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_BottomRightWidth - 5), e.Item.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_BottomRightWidth, oldBtnImage.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_BottomLeftWidth + myToolStrip_Button_BottomRightWidth) + 5) / 1
                locationY = myToolStrip_Button_BottomLeftWidth
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_BottomLeftWidth, newBtnImage.Height - myToolStrip_Button_BottomLeftHeight, 5, myToolStrip_Button_BottomLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, e.Item.Height - myToolStrip_Button_BottomLeftHeight, 1, myToolStrip_Button_BottomLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_BottomLeftHeight - myToolStrip_Button_TopLeftHeight) / 1
                locationY = myToolStrip_Button_TopLeftHeight
                btnLostSelectBmpRectangle = New Rectangle(0, myToolStrip_Button_TopLeftHeight, myToolStrip_Button_TopLeftWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_TopRightHeight - myToolStrip_Button_BottomRightHeight) / 1
                locationY = myToolStrip_Button_TopRightHeight
                btnLostSelectBmpRectangle = New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight, myToolStrip_Button_TopRightWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                ' Drop-down files carry a D before the state letter, so they never share a file
                ' with plain buttons.
                btnBmp.Save(ItemCachePath(e.Item, "DP"), Imaging.ImageFormat.Bmp)
                e.Graphics.DrawImage(btnBmp, New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), GraphicsUnit.Pixel)
                btnGraDraw.Dispose()
                NewBtnGraDraw.Dispose()
                newBtnImage.Dispose()
                btnBmp.Dispose()

                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            End If
        ElseIf e.Item.Selected Then
            ' Hovered drop-down: uses the DivNo_SelPosition frame and is cached as DH.
            If IO.File.Exists(ItemCachePath(e.Item, "DH")) Then
                Dim btnBack As Bitmap
                btnBack = New Bitmap(ItemCachePath(e.Item, "DH"))
                btnBack.MakeTransparent(Color.FromArgb(0, 0, 0))
                e.Graphics.DrawImage(btnBack, 0, 0, btnBack.Width, btnBack.Height)
                btnBack.Dispose()
                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            Else
                Dim btnBmp As Bitmap
                btnBmp = New Bitmap(e.Item.Width, e.Item.Height)
                Dim btnGraDraw As Graphics
                btnGraDraw = Graphics.FromImage(btnBmp)

                Dim oldBtnImage As Bitmap
                oldBtnImage = myToolStrip_Button
                Dim newBtnImage As Bitmap
                newBtnImage = New Bitmap(Convert.ToInt32(oldBtnImage.Width / myToolStrip_Button_DivNo), oldBtnImage.Height)
                Dim NewBtnGraDraw As Graphics
                NewBtnGraDraw = Graphics.FromImage(newBtnImage)
                ' The hover build reads the DivNo_SelPosition frame, the same one that hovered
                ' plain buttons use.
                NewBtnGraDraw.DrawImage(oldBtnImage, New Rectangle(0, 0, newBtnImage.Width, newBtnImage.Height), New Rectangle(oldBtnImage.Width / myToolStrip_Button_DivNo * myToolStrip_Button_DivNo_SelPosition, 0, oldBtnImage.Width / myToolStrip_Button_DivNo, oldBtnImage.Height), GraphicsUnit.Pixel)
                newBtnImage.MakeTransparent(Color.FromArgb(255, 0, 255))

                btnGraDraw.DrawImage(newBtnImage, New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 5, e.Item.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), New Rectangle(myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight, newBtnImage.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth), newBtnImage.Height - (myToolStrip_Button_TopLeftHeight + myToolStrip_Button_BottomLeftHeight)), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), New Rectangle(0, 0, myToolStrip_Button_TopLeftWidth, myToolStrip_Button_TopLeftHeight), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, 0, myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight), GraphicsUnit.Pixel)
                Dim btnIntervalWidth As Integer
                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_TopLeftWidth + myToolStrip_Button_TopRightWidth) + 5) / 1
                Dim i As Integer
                Dim locationY As Integer
                Dim btnLostSelectBmpRectangle As Rectangle
                locationY = myToolStrip_Button_TopLeftWidth
                'top
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_TopLeftWidth, 0, 5, myToolStrip_Button_TopLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, 0, 1, myToolStrip_Button_TopLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                'bottom
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, e.Item.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), New Rectangle(0, oldBtnImage.Height - myToolStrip_Button_BottomLeftHeight, myToolStrip_Button_BottomLeftWidth, myToolStrip_Button_BottomLeftHeight), GraphicsUnit.Pixel)
                btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_BottomRightWidth - 5), e.Item.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), New Rectangle(newBtnImage.Width - myToolStrip_Button_BottomRightWidth, oldBtnImage.Height - myToolStrip_Button_BottomRightHeight, myToolStrip_Button_BottomRightWidth, myToolStrip_Button_BottomRightHeight), GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Width - (myToolStrip_Button_BottomLeftWidth + myToolStrip_Button_BottomRightWidth) + 5) / 1
                locationY = myToolStrip_Button_BottomLeftWidth
                btnLostSelectBmpRectangle = New Rectangle(myToolStrip_Button_BottomLeftWidth, newBtnImage.Height - myToolStrip_Button_BottomLeftHeight, 5, myToolStrip_Button_BottomLeftHeight)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(locationY, e.Item.Height - myToolStrip_Button_BottomLeftHeight, 1, myToolStrip_Button_BottomLeftHeight), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_BottomLeftHeight - myToolStrip_Button_TopLeftHeight) / 1
                locationY = myToolStrip_Button_TopLeftHeight
                btnLostSelectBmpRectangle = New Rectangle(0, myToolStrip_Button_TopLeftHeight, myToolStrip_Button_TopLeftWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(0, locationY, myToolStrip_Button_TopLeftWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                btnIntervalWidth = (e.Item.Height - myToolStrip_Button_TopRightHeight - myToolStrip_Button_BottomRightHeight) / 1
                locationY = myToolStrip_Button_TopRightHeight
                btnLostSelectBmpRectangle = New Rectangle(newBtnImage.Width - myToolStrip_Button_TopRightWidth, myToolStrip_Button_TopRightHeight, myToolStrip_Button_TopRightWidth, 1)
                For i = 1 To btnIntervalWidth
                    btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)
                    locationY += 1
                Next
                If InStr(btnIntervalWidth, ".") > 0 Then btnGraDraw.DrawImage(newBtnImage, New Rectangle(e.Item.Width - (myToolStrip_Button_TopRightWidth - 5), locationY, myToolStrip_Button_TopRightWidth, 1), btnLostSelectBmpRectangle, GraphicsUnit.Pixel)

                ' Saved under DH, kept apart from both the DP file and the plain button files of
                ' the same item.
                btnBmp.Save(ItemCachePath(e.Item, "DH"), Imaging.ImageFormat.Bmp)
                e.Graphics.DrawImage(btnBmp, New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), New Rectangle(0, 0, btnBmp.Width, btnBmp.Height), GraphicsUnit.Pixel)
                btnGraDraw.Dispose()
                NewBtnGraDraw.Dispose()
                newBtnImage.Dispose()
                btnBmp.Dispose()

                e.Item.ForeColor = myToolStrip_Button_Select_ForeColor
            End If
        Else
            ' Idle drop-downs get the same centre-pixel fill and default fore colour as idle
            ' buttons.
            e.Graphics.Clear(myToolStrip_BackGround.GetPixel(myToolStrip_BackGround.Width / 2, myToolStrip_BackGround.Height / 2))
            e.Item.ForeColor = myToolStrip_ForeColor
        End If
    End Sub

    ''' <summary>
    ''' Draws every menu item from myToolStrip_Menu and, when the item is selected, lays the hover
    ''' caps and middle from myToolStrip_MenuHover over it. Nothing is cached here, and both images
    ''' are shared fields, so they are not disposed.
    ''' </summary>
    Private Sub BaseRender_RenderMenuItemBackground(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs) Handles Me.RenderMenuItemBackground
        ' Filling the item with magenta first leaves the key colour wherever the theme pieces do not
        ' reach. Only the item's own rectangle: Mono does not clip an item's Graphics to the item.
        Using keyBrush As New SolidBrush(Color.FromArgb(255, 0, 255))
            e.Graphics.FillRectangle(keyBrush, New Rectangle(Point.Empty, e.Item.Size))
        End Using
        If e.Item.Selected Then
            Dim MiBack As Bitmap
            MiBack = myToolStrip_Menu
            ' The left band keeps its source width but is stretched to the item's height.
            e.Graphics.DrawImage(MiBack, New Rectangle(0, 0, myToolStrip_Menu_LeftWidth, e.Item.Height), New Rectangle(0, 0, myToolStrip_Menu_LeftWidth, MiBack.Height), GraphicsUnit.Pixel)
            ' The rest of the menu image is stretched over the remaining width. For a 120-wide
            ' item with LeftWidth 20 it covers x 20 to 119.
            e.Graphics.DrawImage(MiBack, New Rectangle(myToolStrip_Menu_LeftWidth, 0, e.Item.Width - myToolStrip_Menu_LeftWidth, e.Item.Height), New Rectangle(myToolStrip_Menu_LeftWidth, 0, MiBack.Width - myToolStrip_Menu_LeftWidth, MiBack.Height), GraphicsUnit.Pixel)

            Dim MiHoverBack As Bitmap
            MiHoverBack = myToolStrip_MenuHover
            ' Hover caps, worked for an item 120 wide with LeftX 2, LeftWidth 3, RightX 5 and
            ' RightWidth 3. The left cap covers x 2 to 4 and the right cap starts at x 115. The
            ' middle covers x 5 to 114, a width of 120 - 5 - 5 = 110.
            e.Graphics.DrawImage(MiHoverBack, New Rectangle(myToolStrip_MenuHover_LeftX, 0, myToolStrip_MenuHover_LeftWidth, e.Item.Height), New Rectangle(0, 0, myToolStrip_MenuHover_LeftWidth, MiHoverBack.Height), GraphicsUnit.Pixel)
            e.Graphics.DrawImage(MiHoverBack, New Rectangle(e.Item.Width - myToolStrip_MenuHover_RightX, 0, myToolStrip_MenuHover_RightWidth, e.Item.Height), New Rectangle(MiHoverBack.Width - myToolStrip_MenuHover_RightWidth, 0, myToolStrip_MenuHover_RightWidth, MiHoverBack.Height), GraphicsUnit.Pixel)
            ' The hover middle starts right after the left cap and is stretched up to the right cap.
            e.Graphics.DrawImage(MiHoverBack, New Rectangle(myToolStrip_MenuHover_LeftX + myToolStrip_MenuHover_LeftWidth, 0, e.Item.Width - myToolStrip_MenuHover_RightX - (myToolStrip_MenuHover_LeftX + myToolStrip_MenuHover_LeftWidth), e.Item.Height), New Rectangle(myToolStrip_MenuHover_LeftWidth, 0, MiHoverBack.Width - (myToolStrip_MenuHover_LeftWidth + myToolStrip_MenuHover_RightWidth), MiHoverBack.Height), GraphicsUnit.Pixel)
            ' Selected items take the hover fore colour, so text colour follows the highlight.
            e.Item.ForeColor = myToolStrip_MenuHover_ForeColor
        Else
            Dim MiBack As Bitmap
            MiBack = myToolStrip_Menu
            ' Unselected items get only the base menu image, drawn exactly as under a selection.
            e.Graphics.DrawImage(MiBack, New Rectangle(0, 0, myToolStrip_Menu_LeftWidth, e.Item.Height), New Rectangle(0, 0, myToolStrip_Menu_LeftWidth, MiBack.Height), GraphicsUnit.Pixel)
            e.Graphics.DrawImage(MiBack, New Rectangle(myToolStrip_Menu_LeftWidth, 0, e.Item.Width - myToolStrip_Menu_LeftWidth, e.Item.Height), New Rectangle(myToolStrip_Menu_LeftWidth, 0, MiBack.Width - myToolStrip_Menu_LeftWidth, MiBack.Height), GraphicsUnit.Pixel)
            e.Item.ForeColor = myToolStrip_Menu_ForeColor
        End If
    End Sub

    ''' <summary>
    ''' Shapes a whole strip. The scan has to run first because the next three calls read the bm and
    ''' reg it leaves behind. The key colour is built with FromArgb so that it compares equal to the
    ''' pixels the scan reads.
    ''' </summary>
    Public Sub ToolStrip_Background(ByVal TS As ToolStrip)
        ScanBitmap(TS, Color.FromArgb(255, 255, 0, 255))
        SetFormScannedBitmapSize(TS)
        ' TS.BackgroundImage and TS.Region are properties passed ByRef. VB writes the argument
        ' back into the property when the call returns, and that is how the assignments inside
        ' these methods reach the strip.
        ApplyScannedBitmap(TS.BackgroundImage)
        ApplyScannedBitmapRegion(TS.Region)
    End Sub

    Public Sub SetFormScannedBitmapSize(ByRef myToolStrip As ToolStrip)
        ' Sizes the strip to the scanned image. After ScanBitmap on the same strip, bm already has
        ' the strip's size, because both of its paths end with a bitmap of TS.Size.
        myToolStrip.Height = bm.Height
        myToolStrip.Width = bm.Width
    End Sub

    Public Sub ApplyScannedBitmap(ByRef oldImgBitmap As Bitmap)
        ' The strip receives the bm object itself, so bm and the strip's background refer to one
        ' image.
        oldImgBitmap = bm
    End Sub

    Public Sub ApplyScannedBitmapRegion(ByRef rgnRegion As Region)
        ' Clone gives the strip its own Region object, independent of reg, which the next scan
        ' replaces.
        rgnRegion = reg.Clone
    End Sub

    ''' <summary>
    ''' Gets the strip image, either from the temp file named after the strip or by drawing it, and
    ''' then scans it. The file key is TS.Name alone, so two strips with the same name share one
    ''' file.
    ''' </summary>
    Public Sub ScanBitmap(ByVal TS As ToolStrip, ByVal TransparentColor As System.Drawing.Color)
        Dim imgBitmap As Bitmap
        If IO.File.Exists(IO.Path.GetTempPath & "\" & TS.Name & ".bmp") Then
            imgBitmap = New Bitmap(IO.Path.GetTempPath & "\" & TS.Name & ".bmp")
            ' A cached image of the wrong size is dropped in favour of a fresh build. That build
            ' is not written back, so the file keeps its old size and each call at the new size
            ' draws again.
            If imgBitmap.Size <> TS.Size Then
                imgBitmap.Dispose()
                imgBitmap = GetFormBitmap(TS.Size)
            End If
        Else
            imgBitmap = GetFormBitmap(TS.Size)
            ' The bitmap is saved only when no file exists and GetFormBitmap caught no exception.
            ' GetFormBitmap fills every pixel, so saving as BMP keeps the magenta the scan relies on.
            If Not myDrawFailed Then
                imgBitmap.Save(IO.Path.GetTempPath & "\" & TS.Name & ".bmp", Imaging.ImageFormat.Bmp)
            End If
        End If
        If Not imgBitmap Is Nothing Then
            baseScanBitmap(imgBitmap, TransparentColor)
        End If
    End Sub
    ''' <summary>
    ''' Turns the image into a region row by row. Each horizontal run of non-key pixels becomes a
    ''' 1-pixel-high rectangle, unioned into reg. bm is set before the scan, so it holds the image
    ''' even when the scan finds nothing, and a fully magenta image leaves reg empty.
    ''' </summary>
    Private Sub baseScanBitmap(ByVal imgBitmap As Bitmap, ByVal TransparentColor As System.Drawing.Color)
        If Not imgBitmap Is Nothing Then
            bm = imgBitmap
            reg = New Region(New Rectangle(0, 0, 0, 0))
            Dim x As Integer
            Dim y As Integer
            Dim x1 As Integer
            Dim x2 As Integer
            Dim f As Region
            ' Color.Equals also compares whether a colour is a named one, and GetPixel returns
            ' unnamed colours, so the key must come from FromArgb. Color.Magenta would match no
            ' pixel, and the region would then cover the whole image.
            Dim transColor As Color = TransparentColor
            For y = 0 To imgBitmap.Height - 1
                ' x1 marks the start of the open run, with -1 meaning none. It resets at every
                ' row, so a run never spans two rows.
                x1 = -1
                x2 = -1
                ' The loop runs one step past the last column so that a run touching the right
                ' edge is closed at x = Width. For example, a 10-pixel row with magenta at 0, 1, 8
                ' and 9 opens a run at 2, closes it at 8 and adds the rectangle (2, y, 6, 1).
                For x = 0 To imgBitmap.Width
                    If x = imgBitmap.Width Then
                        If x1 <> -1 Then
                            x2 = x
                            ' Closes a run that reaches the right edge; its width is Width minus
                            ' the run's start.
                            f = New Region(New Rectangle(x1, y, x2 - x1, 1))
                            reg.Union(f)
                            ' Each temporary Region is disposed right after the union, because
                            ' Union merges its area into reg.
                            f.Dispose()
                            f = Nothing
                        End If
                    ElseIf Not imgBitmap.GetPixel(x, y).Equals(transColor) Then
                        If x1 = -1 Then
                            x1 = x
                        End If
                    ElseIf imgBitmap.GetPixel(x, y).Equals(transColor) Then
                        If x1 <> -1 Then
                            x2 = x
                            f = New Region(New Rectangle(x1, y, x2 - x1, 1))
                            reg.Union(f)
                            f.Dispose()
                            f = Nothing
                            x1 = -1
                            x2 = -1
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws the strip image at the requested size from myToolStrip_BackGround. It fills the bitmap
    ''' with the image's centre colour, tiles the interior in 5-pixel blocks, then draws corners and
    ''' edges last so they cover any tile that runs into the border. On an exception it records
    ''' myDrawFailed, shows the message and still returns the partly drawn bitmap.
    ''' </summary>
    Public Function GetFormBitmap(ByVal ToolStripSize As Size) As Bitmap
        Dim MyToolStripBitmap As New Bitmap(ToolStripSize.Width, ToolStripSize.Height)
        Dim MyToolStripGraphic As Graphics = Graphics.FromImage(MyToolStripBitmap)
        Dim x As Integer
        Dim y As Double
        Dim tileY As Integer
        Dim Tmp_y As Integer
        Dim TmpImage As Bitmap
        ' Reset on every build so that an earlier failure does not block later saves.
        myDrawFailed = False
        Try
            TmpImage = myToolStrip_BackGround
            ' Base fill in the image's centre colour. Gaps the tiles leave show this colour rather
            ' than transparency, and because it is not the key colour they count as part of the
            ' region.
            Using bgBrush As New SolidBrush(TmpImage.GetPixel(TmpImage.Width / 2, TmpImage.Height / 2))
                MyToolStripGraphic.FillRectangle(bgBrush, 0, 0, ToolStripSize.Width, ToolStripSize.Height)
            End Using

            ' Both tile counts are Doubles, converted to the Integer loop bound by rounding. With
            ' width 105 and 4-pixel side corners, 97 / 5 = 19.4 gives 19 tiles over x 4 to 98, and
            ' the last 2 interior columns keep the fill. With width 106, 98 / 5 = 19.6 rounds to
            ' 20, and the extra tile reaches into the right border, which is drawn over later.
            For x = 1 To (ToolStripSize.Width - (myToolStrip_TopLeftWidth + myToolStrip_TopRightWidth)) / 5
                For tileY = 1 To (ToolStripSize.Height - (myToolStrip_TopLeftHeight + myToolStrip_BottomLeftHeight)) / 5
                    ' Every tile copies the same 5x5 block just inside the top-left corner of the
                    ' background image. It is placed at (TopLeftWidth + 5(x - 1), TopLeftHeight +
                    ' 5(tileY - 1)).
                    MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(myToolStrip_TopLeftWidth + (x * 5) - 5, myToolStrip_TopLeftHeight + (tileY * 5) - 5, 5, 5), _
                              New Rectangle(myToolStrip_TopLeftWidth, myToolStrip_TopLeftHeight, 5, 5), _
                              GraphicsUnit.Pixel)
                Next
            Next

            ' The top-left corner is copied 1:1 over whatever the tiles and fill left there.
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(0, 0, myToolStrip_TopLeftWidth, myToolStrip_TopLeftHeight), _
                                       New Rectangle(0, 0, myToolStrip_TopLeftWidth, myToolStrip_TopLeftHeight), _
                                       GraphicsUnit.Pixel)
            ' The top-right corner is taken from the image's right end and placed flush with the
            ' strip's right edge.
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(ToolStripSize.Width - myToolStrip_TopRightWidth, 0, myToolStrip_TopRightWidth, myToolStrip_TopRightHeight), _
                                       New Rectangle(TmpImage.Width - myToolStrip_TopRightWidth, 0, myToolStrip_TopRightWidth, myToolStrip_TopRightHeight), _
                                       GraphicsUnit.Pixel)
            ' The top edge between the corners is stretched, not tiled, to the strip's width. Its
            ' height is TopLeftHeight along its whole length.
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(myToolStrip_TopLeftWidth, 0, ToolStripSize.Width - (myToolStrip_TopLeftWidth + myToolStrip_TopRightWidth), myToolStrip_TopLeftHeight), _
                                       New Rectangle(myToolStrip_TopLeftWidth, 0, TmpImage.Width - (myToolStrip_TopLeftWidth + myToolStrip_TopRightWidth), myToolStrip_TopLeftHeight), _
                                       GraphicsUnit.Pixel)

            ' The bottom-left corner is taken from the image's bottom rows and placed flush with
            ' the strip's bottom.
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(0, ToolStripSize.Height - myToolStrip_BottomLeftHeight, myToolStrip_BottomLeftWidth, myToolStrip_BottomLeftHeight), _
                                      New Rectangle(0, TmpImage.Height - myToolStrip_BottomLeftHeight, myToolStrip_BottomLeftWidth, myToolStrip_BottomLeftHeight), _
                                      GraphicsUnit.Pixel)
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(ToolStripSize.Width - myToolStrip_BottomRightWidth, ToolStripSize.Height - myToolStrip_BottomRightHeight, myToolStrip_BottomRightWidth, myToolStrip_BottomRightHeight), _
                                      New Rectangle(TmpImage.Width - myToolStrip_BottomRightWidth, TmpImage.Height - myToolStrip_BottomRightHeight, myToolStrip_BottomRightWidth, myToolStrip_BottomRightHeight), _
                                      GraphicsUnit.Pixel)
            ' The bottom edge is stretched like the top edge, with height BottomLeftHeight.
            MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(myToolStrip_BottomLeftWidth, ToolStripSize.Height - myToolStrip_BottomLeftHeight, ToolStripSize.Width - (myToolStrip_BottomLeftWidth + myToolStrip_BottomRightWidth), myToolStrip_BottomLeftHeight), _
                                      New Rectangle(myToolStrip_BottomLeftWidth, TmpImage.Height - myToolStrip_BottomLeftHeight, TmpImage.Width - (myToolStrip_BottomLeftWidth + myToolStrip_BottomRightWidth), myToolStrip_BottomLeftHeight), _
                                      GraphicsUnit.Pixel)

            ' The left edge height in 5-pixel tiles is kept as a Double so that the remainder
            ' stays visible. With height 27 and 4-pixel top and bottom corners, 19 / 5 = 3.8. Int
            ' floors that to 3 tiles at y 4, 9 and 14, and the leftover piece at y 19 is 27 - 4 -
            ' 19 = 4 rows high.
            y = (ToolStripSize.Height - myToolStrip_TopLeftHeight - myToolStrip_BottomLeftHeight) / 5
            Tmp_y = myToolStrip_TopLeftHeight
            For x = 1 To Int(y)
                MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(0, Tmp_y, myToolStrip_TopLeftWidth, 5), _
                                           New Rectangle(0, myToolStrip_TopLeftHeight, myToolStrip_TopLeftWidth, 5), _
                                           GraphicsUnit.Pixel)
                Tmp_y = Tmp_y + 5
            Next
            ' A fractional y means a partial span remains after the loop, so one more tile, cut
            ' to the remaining height, covers it.
            If y <> Math.Truncate(y) Then
                MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(0, Tmp_y, myToolStrip_TopLeftWidth, ToolStripSize.Height - myToolStrip_BottomLeftHeight - Tmp_y), _
                                           New Rectangle(0, myToolStrip_TopLeftHeight, myToolStrip_TopLeftWidth, ToolStripSize.Height - myToolStrip_BottomLeftHeight - Tmp_y), _
                                           GraphicsUnit.Pixel)
            End If
            ' The right edge is tiled the same way, sized by the right corners and placed flush
            ' with the strip's right edge.
            y = (ToolStripSize.Height - myToolStrip_TopRightHeight - myToolStrip_BottomRightHeight) / 5
            Tmp_y = myToolStrip_TopRightHeight
            For x = 1 To Int(y)
                MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(ToolStripSize.Width - myToolStrip_TopRightWidth, Tmp_y, myToolStrip_TopRightWidth, 5), _
                                           New Rectangle(TmpImage.Width - myToolStrip_TopRightWidth, myToolStrip_TopRightHeight, myToolStrip_TopRightWidth, 5), _
                                           GraphicsUnit.Pixel)
                Tmp_y = Tmp_y + 5
            Next
            If y <> Math.Truncate(y) Then
                MyToolStripGraphic.DrawImage(TmpImage, New Rectangle(ToolStripSize.Width - myToolStrip_TopRightWidth, Tmp_y, myToolStrip_TopRightWidth, ToolStripSize.Height - myToolStrip_BottomRightHeight - Tmp_y), _
                                           New Rectangle(TmpImage.Width - myToolStrip_TopRightWidth, myToolStrip_TopRightHeight, myToolStrip_TopRightWidth, ToolStripSize.Height - myToolStrip_BottomRightHeight - Tmp_y), _
                                           GraphicsUnit.Pixel)
            End If
        Catch ex As Exception
            ' A failed build is not saved by ScanBitmap, but it is still returned and scanned.
            ' Pixels that were never drawn are transparent black rather than the key colour, so
            ' the scan keeps them inside the region.
            myDrawFailed = True
            ' Shows the exception's own message in a modal box before the method returns.
            MsgBox(ex.Message)
        End Try

        ' The Graphics is released on both paths, and the caller owns the returned bitmap from
        ' here on.
        MyToolStripGraphic.Dispose()
        Return MyToolStripBitmap
    End Function

End Class
