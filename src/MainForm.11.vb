' Links saved option names to the form's radio buttons and check boxes, draws the two row previews
' from the per-row image path arrays, and moves images between slots of the current row. The slot
' state is shared through ImagePaths, ImageWidths, ImageHeights and _slotBeadIndexes, indexed by
' row and slot from 1, along with SelectedFlags and SelectionMode for the current selection. The
' shift handlers call SaveSnapshotCommand before any array changes. The move routines then do
' nothing unless SelectionMode is 1, which is set by the select toggle or by SelectAllFilled.
' After the arrays change, LoadAllPictures and RefreshSlotLabels redraw the row. Exit goes through
' ConfirmExit, which logs the elapsed session time and closes the form when the user declines to
' save or the save returns 1.
Option Explicit On
Imports System.IO


Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Acts only when settingName is "DesignBackgroundColourAdd", and each recognised colour name
    ''' checks exactly one control. An unrecognised name, or any other setting name, leaves every
    ''' control as it was. Nothing here unchecks controls, so a check box such as ClaspCheckBox can
    ''' only be turned on by this routine.
    ''' </summary>
    Private Sub SelectLayoutOption(ByVal optionName As String, ByVal settingName As String)
        If settingName = "DesignBackgroundColourAdd" Then
            Select Case optionName
                Case "Grey"
                    CurrentPattern1Radio.Checked = True
                Case "Khaki"
                    CurrentPattern2Radio.Checked = True
                Case "Brown"
                    OnePatternRadio.Checked = True
                Case "Cyan"
                    ManualModeRadio.Checked = True
                Case "Purple"
                    LinearRadio.Checked = True
                Case "Pink"
                    MirrorRadio.Checked = True
                Case "Red"
                    MaterialsListCheckBox.Checked = True
                Case "Orange"
                    Crimp0Radio.Checked = True
                Case "Yellow"
                    Crimp1Radio.Checked = True
                Case "Lime"
                    Crimp2Radio.Checked = True
                Case "Green"
                    BackgroundWhiteRadio.Checked = True
                Case "Turquoise"
                    BackgroundBlackRadio.Checked = True
                Case "Light_Blue"
                    BackgroundLightGreenRadio.Checked = True
                Case "Blue"
                    BackgroundLightBlueRadio.Checked = True
                Case "Violet"
                    AutoSymmetricRadio.Checked = True
                Case "Them_Bright_Blue"
                    AutoRandomRadio.Checked = True
                Case "Them_Purple"
                    ClaspCheckBox.Checked = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds both preview boxes, each at Preview1PictureBox's size. For each row, all images are
    ''' scaled by one factor so the whole row fits both across and down. Images are laid out left to
    ''' right, centred on the bitmap's middle line. The left edge of each image drawn is recorded in
    ''' _slotEdges so a click position can be matched back to a slot.
    ''' </summary>
    Private Sub RenderPreviews()
        Dim frameRect As Rectangle
        Dim drawWidth As Integer, xPos As Integer, filledCount As Integer, maxValue As Integer, widthAdjust As Integer
        Dim drawHeight As Integer, imageHeight As Integer, rowTotal As Integer, midLine As Integer, drawnCount As Integer
        Dim areaHeight As Integer, areaWidth As Integer, imagePath As String, scaleFactor As Single, heightScale As Single
        Dim yPos As Integer, verticalOffset As Integer
        Dim framePen As New Pen(Color.Black, 2)
        framePen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot

        areaWidth = Preview1PictureBox.Width
        areaHeight = Preview1PictureBox.Height
        frameRect = New Rectangle(0, 0, areaWidth, areaHeight)
        ' A Bitmap cannot be created with a zero width or height, so a collapsed box is left
        ' untouched.
        If areaWidth > 0 And areaHeight > 0 Then
            Preview1PictureBox.Image = Nothing
            Preview2PictureBox.Image = Nothing
            For rowIndex = 1 To 2
                filledCount = SumFilledSlotWidths(rowIndex)
                rowTotal = _rowTotals(rowIndex)
                maxValue = GetMaxSlotHeight(rowIndex)
                ' A row with no filled width gets a frame-only bitmap. A row with filled width but
                ' a maximum height of 0 gets no new image, so its box stays blank after the
                ' clearing above.
                If filledCount <> 0 Then
                    If maxValue <> 0 Then
                        For slot = 1 To DefaultBeadCount
                            ' Every slot starts at -1 so slots that are empty or whose file is
                            ' missing report "not there" to the click lookup.
                            _slotEdges(rowIndex, slot) = -1
                        Next
                        scaleFactor = areaWidth / filledCount
                        heightScale = areaHeight / maxValue
                        ' The smaller scale wins. For example, a 400x100 area with 800 px of total
                        ' width and a tallest image of 50 px gives 0.5 across and 2 down, so 0.5
                        ' is used and the row just fills the width.
                        If heightScale < scaleFactor Then
                            scaleFactor = heightScale
                        End If
                        Dim previewBitmap As New Bitmap(areaWidth, areaHeight, Imaging.PixelFormat.Format32bppArgb) 'array for the image
                        Dim previewGraphics As Graphics = Graphics.FromImage(previewBitmap)
                        Dim fillRect As Rectangle = New Rectangle(0, 0, areaWidth, areaHeight)
                        'fill colour behind design
                        Select Case True
                            ' The first checked background wins. With none checked, the new 32bpp
                            ' ARGB bitmap stays fully transparent behind the design.
                            Case BackgroundWhiteRadio.Checked = True
                                previewGraphics.FillRectangle(Brushes.White, fillRect)
                            Case BackgroundBlackRadio.Checked = True
                                previewGraphics.FillRectangle(Brushes.Black, fillRect)
                            Case BackgroundLightBlueRadio.Checked = True
                                previewGraphics.FillRectangle(Brushes.LightBlue, fillRect)
                            Case BackgroundLightGreenRadio.Checked = True
                                previewGraphics.FillRectangle(Brushes.LightGreen, fillRect)
                            Case Else
                        End Select
                        'draw a rectangle over it
                        previewGraphics.DrawRectangle(framePen, frameRect)
                        drawnCount = 0
                        Dim thickPen As New Pen(Color.Black, 3)
                        xPos = 0
                        ' The division gives a Double that is rounded into the Integer, so a 101
                        ' px high bitmap puts the middle line at 50.
                        midLine = previewBitmap.Height / 2
                        'cycle thru all images saved for this row
                        For slot = 1 To DefaultBeadCount                         'used to position images in grid
                            imagePath = ImagePaths(rowIndex, slot)
                            'check that there is an image to create
                            If imagePath <> "" Then
                                If File.Exists(imagePath) = True Then 'write image only if file with that name exists
                                    Dim sourceBitmap As New Bitmap(imagePath)
                                    ' The source bitmap is only opened to read its size, and it is
                                    ' disposed at once so the file is not held open.
                                    drawWidth = CInt(sourceBitmap.Width * scaleFactor)
                                    drawHeight = CInt(sourceBitmap.Height * scaleFactor)
                                    sourceBitmap.Dispose()
                                    imageHeight = drawHeight
                                    ' These fields are seeded before LoadImageSettings, and the
                                    ' lines after it scale whatever values they then hold. This
                                    ' stops a previous slot's spacing or width from carrying into
                                    ' this one.
                                    _extraSpacing = 0
                                    widthAdjust = 0
                                    _currentWidth = drawWidth
                                    yPos = midLine - (drawHeight / 2)
                                    ' A positive offset from the image settings pushes the image
                                    ' down by the offset times the row scale. Zero or a negative
                                    ' value leaves it centred.
                                    verticalOffset = LoadImageSettings(imagePath, drawWidth, imageHeight)
                                    If verticalOffset > 0 Then
                                        yPos = CInt(yPos + (verticalOffset * scaleFactor))
                                    End If
                                    _extraSpacing = CInt(_extraSpacing * scaleFactor)
                                    ' drawWidth is already scaled, so _currentWidth is scaled only
                                    ' when it no longer matches drawWidth. For example, with a
                                    ' scale of 0.5, a width of 60 becomes 30.
                                    If drawWidth <> _currentWidth Then
                                        _currentWidth = CInt(_currentWidth * scaleFactor)
                                    End If
                                    ' The extra spacing shifts this image right without widening
                                    ' the row. With xPos 0, spacing 5 and width 30, the image is
                                    ' drawn at 5 and the next one starts at 5 + 30 - 5 = 30.
                                    xPos = xPos + _extraSpacing
                                    widthAdjust = _extraSpacing * -1
                                    'used so can get index by clicking on image on screen ...0 -1 = not there...
                                    _slotEdges(rowIndex, slot) = xPos
                                    ' Using releases the file as soon as the image is drawn.
                                    Using partImage As Image = Image.FromFile(imagePath)
                                        previewGraphics.DrawImage(partImage, xPos, yPos, drawWidth, drawHeight)
                                    End Using
                                    xPos = xPos + (_currentWidth + widthAdjust)
                                    drawnCount = drawnCount + 1
                                End If
                            End If
                        Next
                        previewGraphics.ResetTransform()
                        If rowIndex = 1 Then
                            Preview1PictureBox.Image = previewBitmap
                        Else
                            Preview2PictureBox.Image = previewBitmap
                        End If
                        ' Only the Graphics is disposed here, because the bitmap now belongs to
                        ' the picture box that shows it.
                        previewGraphics.Dispose()
                        thickPen.Dispose()
                    End If
                Else
                    ' An empty row still gets a dotted frame on a transparent bitmap, so the box
                    ' shows where the row would go.
                    Dim emptyBitmap As New Bitmap(areaWidth, areaHeight, Imaging.PixelFormat.Format32bppArgb)  'array for the image
                    Dim emptyGraphics As Graphics = Graphics.FromImage(emptyBitmap)
                    emptyGraphics.ResetTransform()
                    emptyGraphics.DrawRectangle(framePen, frameRect)
                    Select Case rowIndex
                        Case 1
                            Preview1PictureBox.Image = emptyBitmap
                        Case 2
                            Preview2PictureBox.Image = emptyBitmap
                    End Select
                    emptyGraphics.Dispose()
                End If
            Next
        End If
        framePen.Dispose()
    End Sub
    Private Sub OnDrawPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawPreviewButton.Click
        RenderPreviews()
    End Sub
    Private Sub OnQuitMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitMenuItem.Click
        ConfirmExit()
    End Sub
    Private Function FindImageIndex(ByVal fileName As String) As Integer
        'returns the index of where a file name is in the file name array
        Dim storedName As String
        FindImageIndex = -1
        If fileName <> "" Then
            ' Searches 0 to _lastBeadFileIndex inclusive. Setting index to _lastBeadFileIndex ends the loop, so
            ' the first match wins. An empty name or no match gives -1.
            For index = 0 To _lastBeadFileIndex
                storedName = _beadFilePaths(index)
                If storedName = fileName Then
                    FindImageIndex = index
                    index = _lastBeadFileIndex
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Rotates the first targetCount filled images of the row one place right, bringing the
    ''' targetCount-th one to slot 1, and sets the row total to targetCount. For example, with A, B
    ''' and C in slots 1 to 3 and a count of 3, C is removed and the slots are reloaded as C, A, B.
    ''' A snapshot is taken first so the change can be undone.
    ''' </summary>
    Private Sub OnReorderClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReorderButton.Click
        SaveSnapshotCommand()
        Dim sourceIndex As Integer
        Dim nextIndex As Integer
        Dim slot As Integer
        Dim filledCount As Integer
        Dim filledSlots() As Integer
        Dim fileIndexes() As Integer
        Dim row As Integer = 1
        ' Both arrays run 0 to 13 and are read up to position targetCount + 1, so the count cannot
        ' go above 12.
        ReDim fileIndexes(13)
        ReDim filledSlots(13)
        If CurrentPattern2Radio.Checked = True Then
            row = 2
        End If
        RefreshCounts()
        Dim targetCount As Integer
        ' NumInPatternLabel must hold a whole number, because Convert.ToInt32 throws on any other text.
        targetCount = Convert.ToInt32(NumInPatternLabel.Text)
        ' Starts at 1 so the first filled slot is stored at position 1 and filledSlots(n) gives
        ' the nth filled slot.
        filledCount = 1
        For index = 1 To DefaultBeadCount
            fileIndexes(index) = -1
            filledSlots(index) = -1
        Next
        For index = 1 To DefaultBeadCount
            ' A slot counts as filled only when its path is found in _beadFilePaths. Empty paths
            ' and unknown paths both give -1.
            fileIndexes(index) = FindImageIndex(ImagePaths(row, index))
            If fileIndexes(index) <> -1 Then
                filledSlots(filledCount) = index
                filledCount = filledCount + 1
            End If
        Next
        slot = filledSlots(targetCount)
        sourceIndex = fileIndexes(slot)
        ' Only slots 1 to 12 clear a picture. Any other value, such as -1, removes nothing.
        Select Case True
            Case slot = 1
                RemovePicture(1)
            Case slot = 2
                RemovePicture(2)
            Case slot = 3
                RemovePicture(3)
            Case slot = 4
                RemovePicture(4)
            Case slot = 5
                RemovePicture(5)
            Case slot = 6
                RemovePicture(6)
            Case slot = 7
                RemovePicture(7)
            Case slot = 8
                RemovePicture(8)
            Case slot = 9
                RemovePicture(9)
            Case slot = 10
                RemovePicture(10)
            Case slot = 11
                RemovePicture(11)
            Case slot = 12
                RemovePicture(12)
        End Select
        ' Each pass loads the file carried over from the previous filled slot into this position,
        ' then carries this slot's own file forward. Positions whose filledSlots entry is -1 load
        ' nothing but still pass the carried index on.
        For position = 1 To (targetCount + 1)
            '+1 as we are deling with the next index on
            slot = filledSlots(position)
            If slot > -1 Then
                'if -1 then not valid
                nextIndex = fileIndexes(slot)
                Select Case True
                    'this code make sure that the file name is passed out
                    Case position = 1
                        LoadImageIntoSlot(sourceIndex, 2, 1)
                    Case position = 2
                        LoadImageIntoSlot(sourceIndex, 2, 2)
                    Case position = 3
                        LoadImageIntoSlot(sourceIndex, 2, 3)
                    Case position = 4
                        LoadImageIntoSlot(sourceIndex, 2, 4)
                    Case position = 5
                        LoadImageIntoSlot(sourceIndex, 2, 5)
                    Case position = 6
                        LoadImageIntoSlot(sourceIndex, 2, 6)
                    Case position = 7
                        LoadImageIntoSlot(sourceIndex, 2, 7)
                    Case position = 8
                        LoadImageIntoSlot(sourceIndex, 2, 8)
                    Case position = 9
                        LoadImageIntoSlot(sourceIndex, 2, 9)
                    Case position = 10
                        LoadImageIntoSlot(sourceIndex, 2, 10)
                    Case position = 11
                        LoadImageIntoSlot(sourceIndex, 2, 11)
                    Case position = 12
                        LoadImageIntoSlot(sourceIndex, 2, 12)
                End Select
            End If
            sourceIndex = nextIndex
        Next
        ' The new total is stored before RefreshCounts so the counts and the redrawn previews
        ' match the reordered row.
        _rowTotals(row) = targetCount
        RefreshCounts()
        RenderPreviews()
    End Sub
    ''' <summary>
    ''' Loads file number fileIndex from _beadFilePaths into the given slot of CurrentRow, records
    ''' its path and pixel size, and redraws the collage when auto refresh is on. A file that no
    ''' longer exists changes nothing.
    ''' </summary>
    Private Sub LoadImageIntoSlot(ByVal fileIndex As Integer, ByVal mode As Integer, ByVal slot As Integer)
        Dim imagePath As String = ""
        Dim scale As Single = 1
        Dim thumbSize, imageHeight As Integer
        Dim thumbBitmap As Bitmap
        Dim thumbGraphics As Graphics
        Dim imageWidth As Integer
        Dim rowIndex As Integer
        ' The thumbnail is 71 px square. Only the width is limited, so a 142x100 image draws at
        ' 71x50, while a 50x200 image keeps its size and is cut off by the square.
        thumbSize = 71
        rowIndex = CurrentRow
        thumbBitmap = New Bitmap(thumbSize, thumbSize, Imaging.PixelFormat.Format32bppArgb) 'array for the image
        thumbGraphics = Graphics.FromImage(thumbBitmap)
        imagePath = _beadFilePaths(fileIndex)
        If File.Exists(imagePath) = True Then 'write image only if file with that name exists
            SetSlotImage(slot, imagePath)
            Dim sourceBitmap As New Bitmap(imagePath)
            imageWidth = sourceBitmap.Width
            imageHeight = sourceBitmap.Height
            sourceBitmap.Dispose()
            ' set the images path to new variable so when thumbs are sorted the original image path is not lost
            ImagePaths(rowIndex, slot) = imagePath

            ' The original pixel sizes are stored, not the thumbnail sizes, so the previews can
            ' scale from the real image.
            ImageWidths(rowIndex, slot) = imageWidth
            ImageHeights(rowIndex, slot) = imageHeight
            If imageWidth > 71 Then
                scale = 71 / imageWidth
            End If
            Using sourceImage As Image = Image.FromFile(imagePath)
                thumbGraphics.DrawImage(sourceImage, 0, 0, imageWidth * scale, imageHeight * scale)
            End Using
            UpdateSizeFields()
            UpdateImageTooltip()
            If AutoRefreshCheckBox.Checked = True Then
                RenderCollage(NecklaceMainPictureBox.Width, NecklaceMainPictureBox.Height, 0.0F, 215, 0)
            End If
        End If
        thumbGraphics.Dispose()
        thumbBitmap.Dispose()
    End Sub
    ''' <summary>
    ''' Settings are saved before the question is asked, so they are written even when the user
    ''' cancels. Choosing No logs the time and closes. Choosing Yes closes only when SaveListToFile
    ''' returns 1; any other result shows a message and keeps the form open.
    ''' </summary>
    Private Sub ConfirmExit()
        'cancel then do nothing
        'no then close 
        'yes then save and close
        SaveSettings()
        Dim elapsed As String
        Dim ReturnValue As DialogResult = MessageBox.Show("Do You Want To Save This Pattern Before Closing ?", "Save Pattern Before Exit ?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Select Case ReturnValue
            Case Windows.Forms.DialogResult.Cancel 'cancel the save
                'do nothing
            Case Windows.Forms.DialogResult.No 'then quit down not save
                elapsed = GetElapsedTime()
                WriteLog("Day : " + elapsed)
                Me.Close()
            Case Windows.Forms.DialogResult.Yes
                'save then quit
                Dim saveResult As Integer
                saveResult = SaveListToFile()
                Select Case saveResult
                    Case 1
                        elapsed = GetElapsedTime()
                        WriteLog("Day : " + elapsed)
                        Me.Close()
                    Case Else
                        ReturnValue = MessageBox.Show("Error In Saving Pattern So Data Not Lost After Close Down Option Lost !", "File Files Just Saved Ok")
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Also stamps _lastClickTime with the current time as a side effect. The span since
    ''' LastLoadTime is shown as days padded to three digits, then hours and minutes, so 1 day, 2
    ''' hours and 5 minutes gives "001 02:05". TimeSpan custom formats need the space and colon
    ''' escaped.
    ''' </summary>
    Private Function GetElapsedTime() As String
        _lastClickTime = System.DateTime.Now()
        Dim elapsedSpan As TimeSpan
        elapsedSpan = _lastClickTime.Subtract(LastLoadTime)
        Dim elapsedText As String
        elapsedText = elapsedSpan.ToString("ddd\ hh\:mm")
        Return elapsedText
    End Function
    Private Sub OnOptionsQuitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptQuitButton.Click
        ConfirmExit()
    End Sub
    ''' <summary>
    ''' Runs only when MagnifyTextBox.AcceptsTab changes.
    ''' </summary>
    Private Sub OnMagnifyAcceptsTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MagnifyTextBox.AcceptsTabChanged
        ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
    End Sub
    ''' <summary>
    ''' Toggles selection. Mode 0 turns it on and highlights the button; any other value clears
    ''' every selection through ClearSelection.
    ''' </summary>
    Private Sub OnSelDeselectClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelDeselectButton.Click
        'turn on lockpattern (showing) so that parts (thumbs) can be moved around
        Select Case SelectionMode 'turned off
            Case 0
                SelectionMode = 1
                SelDeselectButton.BackColor = SystemColors.Highlight
            Case Else
                ClearSelection()
        End Select
    End Sub
    ''' <summary>
    ''' Moves each selected slot of the current row one place to a higher slot. The work is done in
    ''' copies of the row arrays, which are written back afterwards.
    ''' </summary>
    Private Sub MoveSelectedDown()
        Dim selectedFlag As Integer
        Dim rowIndex As Integer
        Dim movingName As String
        Dim slotNames(13) As String
        Dim slotWidths(13) As Integer
        Dim slotHeights(13) As Integer
        Dim slotBeadIndexes(13) As Integer
        Dim movingHeight As Integer
        Dim movingState As Integer
        Dim movingWidth As Integer
        Dim slot As Integer
        rowIndex = CurrentRow
        If SelectionMode = 1 Then
            For slot = 1 To DefaultBeadCount
                'get details out of array (temp)
                slotNames(slot) = ImagePaths(rowIndex, slot)
                slotWidths(slot) = ImageWidths(rowIndex, slot)
                slotHeights(slot) = ImageHeights(rowIndex, slot)
                slotBeadIndexes(slot) = _slotBeadIndexes(rowIndex, slot)
            Next
            ' Walking from slot 11 down lets a run of selected slots move as a block. With slots 3
            ' and 4 selected, 4 moves to 5 before 3 moves to 4. Slot 12 is never a source, so a
            ' selected image there stays put. Each moved entry replaces whatever the next slot
            ' held, and the slot it left is emptied.
            For slot = 11 To 1 Step -1
                selectedFlag = SelectedFlags(slot)
                If selectedFlag = 1 Then
                    'items here coded to move up
                    movingName = slotNames(slot)
                    movingWidth = slotWidths(slot)
                    movingHeight = slotHeights(slot)
                    movingState = slotBeadIndexes(slot)
                    slotNames(slot + 1) = movingName
                    slotWidths(slot + 1) = movingWidth
                    slotHeights(slot + 1) = movingHeight
                    slotBeadIndexes(slot + 1) = movingState
                    SelectedFlags(slot + 1) = 1
                    'wipe out originally
                    slotNames(slot) = ""
                    slotWidths(slot) = 0
                    slotHeights(slot) = 0
                    slotBeadIndexes(slot) = 0
                    SelectedFlags(slot) = 0
                    'deselect image that has moved
                    MarkSlotSkyBlue(slot)
                    'select image that is moved up
                    HighlightSlot(slot + 1)
                End If
            Next
            ' The arrays are written back before LoadAllPictures because that redraw reads the row
            ' arrays.
            For slot = 1 To DefaultBeadCount
                ImagePaths(rowIndex, slot) = slotNames(slot)
                ImageWidths(rowIndex, slot) = slotWidths(slot)
                ImageHeights(rowIndex, slot) = slotHeights(slot)
                _slotBeadIndexes(rowIndex, slot) = slotBeadIndexes(slot)
            Next
            'this will put each part back into its right column
            LoadAllPictures(rowIndex)
            RefreshSlotLabels()
        End If
    End Sub
    ''' <summary>
    ''' Tooltips follow CurrentRow, so this must run after a row's arrays change or the current row
    ''' switches.
    ''' </summary>
    Private Sub RefreshSlotLabels()
        For slot = 1 To DefaultBeadCount
            SetPictureTooltip(slot, ImagePaths(CurrentRow, slot))
        Next
    End Sub
    ''' <summary>
    ''' The snapshot is taken before any arrays change so the previous layout can be restored. The
    ''' button is disabled while the move runs.
    ''' </summary>
    Private Sub OnShiftRightClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShiftRightButton.Click
        'up takes values and puts in temp arrays moves up 1 in arrays puts temp back, recalls
        SaveSnapshotCommand()
        ShiftRightButton.Enabled = False
        MoveSelectedDown()
        ShiftRightButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of MoveSelectedDown: each selected slot moves one place to a lower slot, using the
    ''' same copy and write-back steps.
    ''' </summary>
    Private Sub MoveSelectedUp()
        Dim selectedFlag As Integer
        Dim rowIndex As Integer
        Dim movingName As String
        Dim slotNames(13) As String
        Dim slotWidths(13) As Integer
        Dim slotHeights(13) As Integer
        Dim slotBeadIndexes(13) As Integer
        Dim movingHeight As Integer
        Dim movingState As Integer
        Dim movingWidth As Integer
        Dim slot As Integer
        rowIndex = CurrentRow
        If SelectionMode = 1 Then
            For slot = 1 To DefaultBeadCount
                'get details out of array (temp)
                slotNames(slot) = ImagePaths(rowIndex, slot)
                slotWidths(slot) = ImageWidths(rowIndex, slot)
                slotHeights(slot) = ImageHeights(rowIndex, slot)
                slotBeadIndexes(slot) = _slotBeadIndexes(rowIndex, slot)
            Next
            ' Walking upward from slot 2 keeps a selected run together. With slots 4 and 5
            ' selected, 4 moves to 3 before 5 moves to 4. Slot 1 is never a source, and the slot
            ' moved into loses its previous contents.
            For slot = 2 To DefaultBeadCount
                selectedFlag = SelectedFlags(slot)
                If selectedFlag = 1 Then
                    'items here coded to move down
                    movingName = slotNames(slot)
                    movingWidth = slotWidths(slot)
                    movingHeight = slotHeights(slot)
                    movingState = slotBeadIndexes(slot)
                    slotNames(slot - 1) = movingName
                    slotWidths(slot - 1) = movingWidth
                    slotHeights(slot - 1) = movingHeight
                    slotBeadIndexes(slot - 1) = movingState
                    SelectedFlags(slot - 1) = 1
                    'wipe out originally
                    slotNames(slot) = ""
                    slotWidths(slot) = 0
                    slotHeights(slot) = 0
                    slotBeadIndexes(slot) = 0
                    SelectedFlags(slot) = 0
                    'deselect image that has moved
                    MarkSlotSkyBlue(slot)
                    'select image that is moved down
                    HighlightSlot(slot - 1)
                End If
            Next
            For slot = 1 To DefaultBeadCount
                ImagePaths(rowIndex, slot) = slotNames(slot)
                ImageWidths(rowIndex, slot) = slotWidths(slot)
                ImageHeights(rowIndex, slot) = slotHeights(slot)
                _slotBeadIndexes(rowIndex, slot) = slotBeadIndexes(slot)
            Next
            'this will put each part back into its right column
            LoadAllPictures(rowIndex)
            RefreshSlotLabels()
        End If
    End Sub
    ''' <summary>
    ''' Same order as the right shift: take the snapshot, then disable the button while the selected
    ''' images move to lower slots.
    ''' </summary>
    Private Sub OnShiftLeftClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShiftLeftButton.Click
        'down takes values and puts in temp arrays moves down 1 in arrays puts temp back, recalls
        SaveSnapshotCommand()
        ShiftLeftButton.Enabled = False
        MoveSelectedUp()
        ShiftLeftButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the selection mode, the last selected index and every slot's flag and colour, so the
    ''' shift routines do nothing until selection is turned on again.
    ''' </summary>
    Private Sub ClearSelection()
        SelectionMode = 0
        LastSelectedIndex = 0
        'reset all parts to be not selected (0)
        For slot = 1 To DefaultBeadCount
            SelectedFlags(slot) = 0
            MarkSlotSkyBlue(slot)
        Next
        'change colour of the selection button back to show selection is off
        SelDeselectButton.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' Puts the select buttons and the slot tips in their start state.
    ''' </summary>
    Private Sub UpdateDisplay()
        ClearSelection()
        RefreshSlotLabels()
    End Sub
    ''' <summary>
    ''' Turns selection on and flags every slot of the current row that has a path.
    ''' LastSelectedIndex ends as the highest filled slot. Unfilled slots are unflagged, but their
    ''' colour is not reset here.
    ''' </summary>
    Private Sub SelectAllFilled()
        Dim rowIndex As Integer = CurrentRow
        SelectionMode = 1
        SelDeselectButton.BackColor = SystemColors.Highlight
        Dim slotPath As String
        'reset all parts to be not selected (0)
        For slot = 1 To DefaultBeadCount
            SelectedFlags(slot) = 0
        Next
        'select every part that holds an image
        For slot = 1 To DefaultBeadCount
            slotPath = ImagePaths(rowIndex, slot)
            If slotPath <> "" Then
                SelectedFlags(slot) = 1
                LastSelectedIndex = slot
                HighlightSlot(slot)
            End If
        Next
    End Sub
    Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllButton.Click
        SelectAllFilled()
    End Sub
End Class
