' Draws a circular bead-pattern preview onto a new bitmap and gives it to one of three picture
' boxes, chosen by targetPicture, with an optional caption listing the materials. RenderCollage
' first measures each selected ring image, the place-holder image and the optional centre image to
' get the circumference in image pixels. From that it derives the wheel size and a scale that fits
' the canvas. It then lays leading place holders, the ring images and trailing place holders
' around the circle while one shared angle counts down from the top. BuildMaterialsList groups
' ring files by the text before their first underscore and builds the caption and tooltip text. It
' also leaves the longest line and a line count in form fields, which the font-fitting loop in
' RenderCollage reads right after the call.
Option Explicit On

Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Divides the circumference in image pixels to give the length shown in CalcLengthLabel and in
    ''' the caption, e.g. 1000 / 300 gives 3.33, printed as "3.33m".
    ''' </summary>
    Private Const CirclePixelSize As Single = 300.0F
    ''' <summary>
    ''' Used both to turn the circumference into the wheel size and to convert degrees to radians
    ''' for Math.Cos, Math.Sin and Math.Tan.
    ''' </summary>
    Private Const PiSingle As Single = 3.1415927F
    ''' <summary>
    ''' Upper bound of the _imageOrder reset loop, so slots 0 to 200 inclusive (201 entries) are
    ''' cleared on each render.
    ''' </summary>
    Private Const MaxImageCount As Integer = 200
    ''' <summary>
    ''' Distance in canvas pixels between the dotted alignment grid lines, drawn both across and
    ''' down.
    ''' </summary>
    Private Const GridSpacing As Integer = 20

    '-----------------------------------------------------------------------------------------------------------------------
    'Print the circular bead pattern and place holding images
    Public Sub RenderCollage(ByVal canvasWidth As Integer, ByVal canvasHeight As Integer, ByVal scaleFactor As Single, ByVal startIndex As Integer, ByVal targetPicture As Integer)

        '-------------------------------------------------------------------------------------------------------------------
        Const DegreesToRadians As Double = PiSingle / 180.0F

        Dim radius As Single, beadCount As Integer, usedWidth As Integer
        Dim startAngle As Single, angleOffset As Single, halfHolderAngle As Single
        Dim holderHeight As Integer, holderCount As Integer, holderWidth As Integer
        Dim normalAngle As Single, currentAngle As Single
        Dim backgroundModes() As Integer, beadWidths() As Integer, imageDensities() As Integer
        Dim maxHeight As Integer, primaryHeight As Integer, ringOffset As Integer, lineWidth As Integer, primaryWidth As Integer
        Dim tangentOffset As Single
        Dim imageIndex As Integer, ringTotal As Integer
        Dim halfImageAngle As Single
        Dim imageHeight As Integer, sortOrder As Integer, centreOffset As Integer, imageSetting As Integer
        Dim patternLabels(13) As String
        Dim columnCount As Integer, patternWidth As Integer
        Dim patternCodes() As String
        Dim imageAngle As Single
        Dim selectedCount As Integer, imageWidth As Integer
        Dim posX As Single, savedX As Single, centreX As Single
        Dim spacingAdjust As Integer
        Dim posY As Single, savedY As Single, centreY As Single
        Dim drawnCount As Integer
        Dim textHeight As Single, textBlockHeight As Single, pixelScale As Single, beadLength As Single, halfRadius As Single, captionHeight As Single, captionWidth As Single, drawScale As Single, extraOffset As Single, textWidth As Single
        Dim imagePath As String, statusText As String, patternName As String, logText As String, lengthText As String, footerText As String, headerText As String
        Dim patternNames(13) As String
        Dim orderIndex As Integer, ringIndex As Integer, previousWidth As Integer
        Dim gridPosition As Integer, holderIndex As Integer, imageSlot As Integer, trailingHolderIndex As Integer, fontStep As Integer
        Dim primaryImage As Bitmap, ringImage As Bitmap, holderImage As Bitmap, canvas As Bitmap
        Dim captionRect As RectangleF, canvasRect As Rectangle
        Dim canvasGraphics As Graphics
        Dim captionFont As Font
        Dim outlinePen As Pen, gridPen As Pen
        Dim textSize As SizeF

        '-------------------------------------------------------------------------------------------------------------------
        'initialise arrays
        ReDim imageDensities(201)
        ReDim backgroundModes(201)
        ReDim beadWidths(201)
        ReDim patternCodes(13)

        '--------------------------------------------------------------------------------------------------------------------
        'initialise variables
        startAngle = 270.0F
        patternName = ""
        statusText = ""
        footerText = ""
        headerText = ""
        ringOffset = 0
        ringTotal = 0
        holderCount = 0
        posX = 0.0F
        holderWidth = 35
        holderHeight = 24
        lineWidth = 2

        'assign a -1 value to pattern image index
        For orderIndex = 0 To MaxImageCount
            ' Every slot is cleared to -1, so the ring loops below treat any slot still at -1 as
            ' an unassigned ring: they log it and skip it.
            _imageOrder(orderIndex) = -1
        Next orderIndex

        ' A zero or negative canvas size, as a collapsed picture box can give, leaves the current
        ' picture untouched and draws nothing.
        If canvasWidth <= 0 Or canvasHeight <= 0 Then
            Exit Sub
        End If

        ' The returned count is the number of _imageOrder slots that the ring loops and
        ' BuildMaterialsList walk. Slots at -1 still count toward it.
        selectedCount = BuildLabelLayout() ' get number of image selected
        If selectedCount <= 0 Then
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'no images are selected for the bead rows
            sortOrder = GetPatternMode()
            ' Only the wording of the prompt depends on the pattern mode: mode 2 names column A
            ' and every other mode names column B. The render is abandoned either way.
            Select Case sortOrder
                Case 2
                    'column A 
                    Dim columnAResult As DialogResult = MessageBox.Show("Select a Bead Pattern Image" & vbCrLf & "Column A" &
                                                             vbCrLf & vbCrLf, "Circular Bead Pattern", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    'column B
                    Dim columnBResult As DialogResult = MessageBox.Show("Select a Bead Pattern Image" & vbCrLf & "Column B" &
                                                             vbCrLf & vbCrLf, "Circular Bead Pattern", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
            Exit Sub
        End If

        primaryWidth = 0
        primaryHeight = 0
        ' The centre image is measured even when ClaspCheckBox is unchecked. Its height still
        ' seeds maxHeight for the caption area, but its width counts toward the circumference only
        ' when the box is checked.
        If File.Exists(ClaspImagePath) Then
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'there is an place holding image
            primaryImage = New Bitmap(ClaspImagePath)
            primaryHeight = primaryImage.Height
            primaryWidth = primaryImage.Width
            ' Disposing straight after reading the size releases the file, which a Bitmap made
            ' from a path keeps open while it lives.
            primaryImage.Dispose()
        End If

        patternWidth = Convert.ToInt32(PatternPixelsLabel.Text)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Find the total ring thickness by summing the individual ring widths
        usedWidth = 0
        ' First pass over the selected slots: it only adds up ring widths so the circumference is
        ' known before anything is drawn.
        For ringIndex = 0 To selectedCount - 1
            imageIndex = _imageOrder(ringIndex)
            If imageIndex >= 0 Then
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                'ring exists
                imagePath = _beadFilePaths(imageIndex)
                If File.Exists(imagePath) Then
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    'file exists so density may be selected
                    ringImage = New Bitmap(imagePath)
                    imageWidth = ringImage.Width
                    imageHeight = ringImage.Height
                    imageSetting = LoadImageSettings(imagePath, imageWidth, centreOffset)
                    ringImage.Dispose()
                    previousWidth = usedWidth
                    ' The sum adds _currentWidth as it stands after LoadImageSettings, not the
                    ' bitmap width read just above. The width used for the circumference is
                    ' therefore the same one the drawing loop uses to advance the angle.
                    usedWidth = usedWidth + _currentWidth
                Else
                    ' A missing ring file is logged and adds nothing to usedWidth, so the wheel
                    ' closes up without it.
                    WriteLog("Bead pattern ring image file " & imagePath & " not Found")
                End If

            Else
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                'a ring is not assigned to a selected photo
                logText = "Bead pattern ring index: " & CStr(ringIndex)
                WriteLog(logText)
            End If
        Next ringIndex

        'initialise holder and bead dimensions
        holderWidth = 0
        holderHeight = 0
        ' holderCount is the number of place holders on each side of the rings. Both sides are
        ' drawn, which is why the width sums below double it.
        holderCount = GetCrimpMode()

        'Read holder dimensions
        If File.Exists(CrimpImagePath) Then
            holderImage = New Bitmap(CrimpImagePath)
            holderWidth = holderImage.Width
            holderHeight = holderImage.Height
            holderImage.Dispose()
        Else
            ' With no holder image, holderWidth and holderHeight stay 0, so the holders take no
            ' space in the circumference and none are drawn.
            WriteLog("Holder image file " & CrimpImagePath & " not Found")
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Calculate circumference or number of beads around the wheel
        If ClaspCheckBox.Checked = True Then
            ' Circumference in image pixels, e.g. rings 800 + centre image 100 + holders 25 × (2 ×
            ' 2) = 1000.
            beadCount = usedWidth + primaryWidth + holderWidth * (holderCount * 2)
            Try
                ' Share of the circle taken by the centre image, in degrees: 100 / 1000 × 360 =
                ' 36°. The wheel later leaves this gap at the top.
                angleOffset = Convert.ToSingle(Convert.ToSingle(primaryWidth) / Convert.ToSingle(beadCount) * 360.0)
            Catch
                WriteLog("Bead pattern divisor error, beads around Wheel: " & CStr(beadCount))
            End Try
        Else
            ' Without the centre image the rings and holders close the full circle, so no gap is
            ' left.
            beadCount = usedWidth + holderWidth * (holderCount * 2)
            angleOffset = 0.0F
        End If

        ' Zero means nothing measurable was found, which would break every division by beadCount
        ' below, so the render stops here.
        If beadCount <= 0 Then
            WriteLog("Place holding image file " & CStr(beadCount))
            Exit Sub
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Display number of beads around edge of Wheel
        beadLength = beadCount / CirclePixelSize
        ' beadLength = 1000 / 300 = 3.333…, shown as "3.33". BuildMaterialsList reads this label
        ' back to work out the photo count.
        CalcLengthLabel.Text = String.Format("{0:0.00}", beadLength)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'calculate wheel radius
        radius = Convert.ToSingle(beadCount) / PiSingle

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'scale the wheel so that it fits the canvas
        If canvasWidth < canvasHeight Then
            ' radius holds beadCount / π, which is the circle's diameter in image pixels;
            ' halfRadius below is the true radius. The scale fits that diameter into the smaller
            ' canvas side less 100 px, leaving a 50 px margin all round.
            drawScale = Convert.ToSingle(canvasWidth - 100) / radius
        Else
            drawScale = Convert.ToSingle(canvasHeight - 100) / radius
        End If
        ' Wider canvases keep a 75 px margin instead, e.g. a 600×500 canvas with beadCount 1000:
        ' (500 − 150) / 318.3 ≈ 1.0996.
        If canvasWidth > 460 Then
            If canvasWidth < canvasHeight Then
                drawScale = Convert.ToSingle(canvasWidth - 150) / radius
            Else
                drawScale = Convert.ToSingle(canvasHeight - 150) / radius
            End If
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'scale color image dimensions
        halfRadius = CSng(radius / 2.0)
        ' Positions below are worked out in unscaled image pixels and multiplied by drawScale only
        ' when drawn. The canvas centre is therefore divided by drawScale here, e.g. 300 × 0.9095
        ' ≈ 272.8.
        pixelScale = CSng(1.0 / drawScale)
        centreX = CSng(pixelScale * (canvasWidth / 2.0))
        ' The wheel centre sits 5 canvas pixels below the canvas middle.
        centreY = CSng(pixelScale * (canvasHeight / 2.0) + pixelScale * 5.0)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Create a new photo canvas and Graphics for this canvas
        columnCount = Convert.ToInt32(CalcPatternsLabel.Text)
        ' The bitmap is 32-bit ARGB. It is later handed to a picture box rather than disposed
        ' here.
        canvas = New Bitmap(canvasWidth, canvasHeight, Imaging.PixelFormat.Format32bppArgb)

        'Draw the ring image using the graphics of the image
        canvasGraphics = Graphics.FromImage(canvas)

        'draw background
        canvasRect = New Rectangle(0, 0, canvasWidth, canvasHeight)

        ' Select Case True takes the first checked radio button in this order; if none of the four
        ' is checked, no fill is made.
        Select Case True
            Case BackgroundWhiteRadio.Checked
                canvasGraphics.FillRectangle(Brushes.White, canvasRect)
            Case BackgroundBlackRadio.Checked
                canvasGraphics.FillRectangle(Brushes.Black, canvasRect)
            Case BackgroundLightBlueRadio.Checked
                canvasGraphics.FillRectangle(Brushes.LightBlue, canvasRect)
            Case BackgroundLightGreenRadio.Checked
                canvasGraphics.FillRectangle(Brushes.LightGreen, canvasRect)
        End Select

        'Draw the grid lines if selected
        If GridCheckBox.Checked = True Then

            gridPen = New Pen(LightGray, 2.0F)
            gridPen.DashStyle = Drawing2D.DashStyle.Dot

            ' Lines run up to the larger canvas side in both directions, e.g. to 600 on a 600×500
            ' canvas; parts outside the bitmap are clipped.
            For gridPosition = GridSpacing To Math.Max(canvasWidth, canvasHeight) Step GridSpacing
                'draw grid lines to assist in the alignment and placement
                canvasGraphics.DrawLine(gridPen, 0, gridPosition, canvasWidth, gridPosition)
                canvasGraphics.DrawLine(gridPen, gridPosition, 0, gridPosition, canvasHeight)
            Next gridPosition
            gridPen.Dispose()
        End If

        'Calculate the wheel image offset around the wheel
        halfHolderAngle = CSng(Convert.ToSingle(holderWidth) / 2.0 / Convert.ToSingle(beadCount) * 360.0)

        'Set the first image position to 270 degree
        'OR adjust by the centre image angle.
        currentAngle = CSng(startAngle - angleOffset / 2.0)
        'set image counter
        drawnCount = 0
        'choose a pen for the place holding image
        outlinePen = New Pen(Drawing.Color.Black, 3)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'position the place holding image
        If holderCount > 0 Then
            ' currentAngle starts at 270° minus half the centre-image gap. In screen coordinates,
            ' with y pointing down, 270° is straight above the centre, so with a 36° gap the first
            ' holder starts at 252°. Each item then lowers the angle, laying the wheel
            ' anticlockwise on screen.
            If File.Exists(CrimpImagePath) Then
                holderImage = New Bitmap(CrimpImagePath)
                For holderIndex = 1 To holderCount
                    'for each place holder
                    halfImageAngle = CSng(holderWidth / 2.0 / beadCount * 360.0)
                    ' The anchor sits holderHeight/2 inside the circle of radius halfRadius, so
                    ' the holder straddles the circle line.
                    posX = CSng(centreX + (halfRadius - holderHeight / 2.0) * Math.Cos(currentAngle * DegreesToRadians))
                    posY = CSng(centreY + (halfRadius - holderHeight / 2.0) * Math.Sin(currentAngle * DegreesToRadians))

                    ' Translate and rotate put the bitmap's top-left at the anchor. Rotating by
                    ' currentAngle − 90° turns its y axis outward along the radius and its x axis
                    ' toward lower angles. The extra −halfImageAngle tilts the image to lie on the
                    ' chord between its start and end angles.
                    canvasGraphics.TranslateTransform(posX * drawScale, posY * drawScale)
                    canvasGraphics.RotateTransform(CSng(currentAngle - (90.0 + halfImageAngle)))
                    canvasGraphics.DrawImage(holderImage, 0.0F, 0.0F, Convert.ToSingle(holderWidth * drawScale), Convert.ToSingle(holderHeight * drawScale))
                    canvasGraphics.ResetTransform()
                    ' Advances by the holder's full angle, e.g. 25 / 1000 × 360 = 9° per holder.
                    currentAngle = currentAngle - (halfHolderAngle * 2.0F)

                Next holderIndex
                holderImage.Dispose()
            Else
                WriteLog("Place holder image file " & CrimpImagePath & " not Found")
            End If

        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'PRINT WHEEL
        'Print the individual bead row images
        maxHeight = primaryHeight
        ' Second pass over the same slots, now drawing each ring at the angle left by the previous
        ' item.
        For imageSlot = 0 To selectedCount - 1
            imageIndex = _imageOrder(imageSlot)
            If imageIndex >= 0 Then
                'ring exists
                imagePath = _beadFilePaths(imageIndex)
            Else
                imagePath = ""
                WriteLog("Get bead file: " & CStr(imageIndex))
            End If
            If File.Exists(imagePath) Then
                If drawnCount < selectedCount Then
                    'ring exists
                    'capture image dimensions
                    imageWidth = _beadFileWidths(imageIndex)
                    imageHeight = _beadFileHeights(imageIndex)
                    ' maxHeight ends as the tallest ring or centre image and sets how far inside
                    ' the wheel the caption area is placed.
                    If imageHeight > maxHeight Then
                        maxHeight = imageHeight
                    End If

                    'Set offset distance for centreing wheel line images
                    centreOffset = CInt(imageHeight / 2)
                    posY = CSng(imageHeight / 2)

                    'reset the displacement value
                    _extraSpacing = 0
                    spacingAdjust = 0

                    ' _extraSpacing was zeroed just above, so any nonzero value after this call
                    ' belongs to this image.
                    imageSetting = LoadImageSettings(imagePath, imageWidth, centreOffset)
                    'Calculate rotation angle to centre image width
                    imageAngle = CSng(imageWidth / beadCount * 360)
                    halfImageAngle = CSng(imageAngle / 2.0F)

                    ' centreOffset is the image row that lands on the circle line. With no setting
                    ' it is the middle row; a setting moves it up, e.g. height 40 with setting 5
                    ' puts row 15 on the line and pushes the image 5 pixels outward.
                    If imageSetting = 0 Then
                        centreOffset = CInt(posY)
                    Else
                        centreOffset = CInt(imageHeight / 2 - imageSetting)
                    End If

                    'convert displacement value to degree by adjusting the radius and calculate offset right
                    extraOffset = 0.0F
                    ' Extra spacing moves this image further along before drawing, and
                    ' spacingAdjust takes the same amount off the advance afterwards. The next
                    ' image's start is therefore unchanged, e.g. 10 px = 3.6° before and 100 − 10
                    ' = 90 px = 32.4° after, 36° in total.
                    If _extraSpacing <> 0 Then
                        extraOffset = _extraSpacing
                        spacingAdjust = _extraSpacing * -1
                        'adjust photo centre position
                        currentAngle = CSng(currentAngle - _extraSpacing / beadCount * 360)
                    End If

                    ' Radial anchor at distance halfRadius − centreOffset from the wheel centre,
                    ' along currentAngle.
                    posX = CSng(centreX + (halfRadius - centreOffset) * Math.Cos(currentAngle * DegreesToRadians))
                    posY = CSng(centreY + (halfRadius - centreOffset) * Math.Sin(currentAngle * DegreesToRadians))

                    'calculate rotation point offset right (opposite direction to wheel direction)
                    tangentOffset = CSng(centreOffset * Math.Tan(halfImageAngle * DegreesToRadians))
                    normalAngle = CSng(currentAngle + 90.0)
                    savedX = posX
                    savedY = posY
                    ' currentAngle + 90° points against the direction of travel. The anchor is
                    ' moved back by centreOffset × tan(halfImageAngle), offsetting the tilt so the
                    ' image's circle-line row starts near currentAngle's radius, e.g. 20 ×
                    ' tan(1.8°) ≈ 0.63 image pixels.
                    posX = CSng(savedX + tangentOffset * Math.Cos(normalAngle * DegreesToRadians))
                    posY = CSng(savedY + tangentOffset * Math.Sin(normalAngle * DegreesToRadians))

                    'position centre of image holder with point of rotation
                    canvasGraphics.TranslateTransform(Convert.ToSingle(posX * drawScale), Convert.ToSingle(posY * drawScale))

                    'image is rotated by adjusting location layout to 270 degree at the bottom. 
                    'rotating by anticlockwise increases image angle
                    canvasGraphics.RotateTransform(CSng(Convert.ToSingle(currentAngle) - (90.0 + Convert.ToSingle(halfImageAngle))))
                    'Draw the sector into the graphics at the correct rotation angle
                    ringImage = New Bitmap(imagePath)
                    ' The ring is drawn at its full size times drawScale, with the same rotation
                    ' rule as the holders.
                    canvasGraphics.DrawImage(ringImage, 0.0F, 0.0F, Convert.ToSingle(imageWidth * drawScale), Convert.ToSingle(imageHeight * drawScale))
                    ' Disposing releases the ring file straight after drawing.
                    ringImage.Dispose()
                    ' Translate and rotate add to the current transform, so it must be reset
                    ' before the next image is placed.
                    canvasGraphics.ResetTransform()

                    'Increment the counter accumulator for recording the total image count for bead ring
                    drawnCount += 1
                    ' _currentWidth is read again after LoadImageSettings, less any extra spacing
                    ' already applied.
                    imageWidth = _currentWidth + spacingAdjust
                    currentAngle = CSng(currentAngle - imageWidth / beadCount * 360)

                    If currentAngle > 360.0 Then
                        currentAngle = CSng(currentAngle - 360.0)
                    End If

                End If

            End If

        Next imageSlot

        'record the number of images drawn
        TotalBeadsLabel.Text = CStr(drawnCount)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'position place holding image
        If holderCount > 0 Then
            ' Trailing holders continue from where the last ring ended and fill the rest of the
            ' circle up to the centre-image gap.
            If File.Exists(CrimpImagePath) Then
                holderImage = New Bitmap(CrimpImagePath)
                For trailingHolderIndex = 1 To holderCount
                    'for each place holder
                    halfImageAngle = CSng(holderWidth / 2.0 / beadCount * 360.0)
                    posX = CSng(centreX + (halfRadius - holderHeight / 2.0) * Math.Cos(currentAngle * DegreesToRadians))
                    posY = CSng(centreY + (halfRadius - holderHeight / 2.0) * Math.Sin(currentAngle * DegreesToRadians))

                    canvasGraphics.TranslateTransform(posX * drawScale, posY * drawScale)
                    ' Same orientation rule as the leading holders.
                    canvasGraphics.RotateTransform(CSng(Convert.ToSingle(currentAngle) - (90.0 + Convert.ToSingle(halfImageAngle))))
                    canvasGraphics.DrawImage(holderImage, 0.0F, 0.0F, Convert.ToSingle(holderWidth * drawScale), Convert.ToSingle(holderHeight * drawScale))
                    canvasGraphics.ResetTransform()
                    ' With the example numbers the angle ends at 252 − 4 × 9 − 288 = −72, i.e.
                    ' 288° = 270 + 18, the right edge of the centre-image gap.
                    currentAngle = CSng(currentAngle - holderWidth / beadCount * 360)

                Next trailingHolderIndex
                holderImage.Dispose()
            Else
                WriteLog("Place holder image file " & CrimpImagePath & " not Found")
            End If
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Display the centre place holding image
        If ClaspCheckBox.Checked = True Then
            ' The centre image is drawn unrotated, centred horizontally on the wheel and
            ' vertically on the top of the circle, 2 canvas pixels lower.
            If File.Exists(ClaspImagePath) Then
                posX = CSng((centreX - primaryWidth / 2.0) * drawScale)
                posY = CSng((centreY - halfRadius - primaryHeight / 2.0) * drawScale + 2.0)
                primaryImage = New Bitmap(ClaspImagePath)
                canvasGraphics.DrawImage(primaryImage, posX, posY, Convert.ToSingle(primaryWidth * drawScale), Convert.ToSingle(primaryHeight * drawScale))
                primaryImage.Dispose()
                canvasGraphics.ResetTransform()
            Else
                WriteLog("Minder image file " & ClaspImagePath & Chr(13) & "not Found")
            End If
        End If

        'caption area
        centreOffset = CInt(maxHeight / 2)
        ' The caption box is inscribed in the inner circle (radius halfRadius − maxHeight/2). Its
        ' corners sit at 230° (upper left on screen) and 410° = 50° (lower right).
        posX = CSng(centreX + (halfRadius - centreOffset) * Math.Cos(230 * DegreesToRadians))
        posY = CSng(centreY + (halfRadius - centreOffset) * Math.Sin(230 * DegreesToRadians))
        savedX = CSng(centreX + (halfRadius - centreOffset) * Math.Cos(410 * DegreesToRadians))
        savedY = CSng(centreY + (halfRadius - centreOffset) * Math.Sin(410 * DegreesToRadians))

        ' With inner radius 139.2 and scale 1.0996 the box is about 2 × 0.643 × 139.2 × 1.0996 ≈
        ' 197 px wide and 2 × 0.766 × 139.2 × 1.0996 ≈ 235 px high. The translate that follows is
        ' not reset, so the caption is drawn relative to its upper-left corner.
        captionWidth = (savedX - posX) * drawScale
        captionHeight = (savedY - posY) * drawScale

        'set graphic origin
        canvasGraphics.TranslateTransform(Convert.ToSingle(posX * drawScale), Convert.ToSingle(posY * drawScale))

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'set up drawing variables for image text

        captionRect = New RectangleF(0.0F, 0.0F, captionWidth, captionHeight)
        outlinePen.DashStyle = Drawing2D.DashStyle.Dot

        ' Besides returning the text, this call sets _longestCaptionLine to the longest line and
        ' _captionLineCount to the line estimate used in the fit below.
        _captionText = BuildMaterialsList(selectedCount, holderCount)

        textSize = New SizeF
        _fontSize = 2
        ' Tries whole sizes from 2 upward and keeps the last size at which the longest line fits
        ' the box width and all lines fit its height. If every size fits, _fontSize stays 100; if
        ' size 2 already fails, it becomes 1.
        For fontStep = 2 To 100

            _fontSize = fontStep
            captionFont = New Font("Times New Roman", _fontSize, FontStyle.Bold Or FontStyle.Italic)
            canvasGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            textSize = canvasGraphics.MeasureString(_longestCaptionLine, captionFont)
            textWidth = textSize.Width
            textHeight = textSize.Height
            ' The block height is the line count times the measured line height, with 20% added
            ' for line spacing.
            textBlockHeight = CSng(_captionLineCount * textHeight * 1.2)
            captionFont.Dispose()

            If textWidth > captionWidth Or textBlockHeight > captionHeight Then
                _fontSize = fontStep - 1
                ' Setting the loop variable to 100 makes Next step it past the limit, ending the
                ' search after the first size that no longer fits.
                fontStep = 100
            End If
        Next fontStep
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'print the caption if selected
        If MaterialsListCheckBox.Checked Then
            ' The length line goes on top of the materials text. _captionLineCount already allows
            ' one line for it, so the fitted size still holds.
            lengthText = String.Format("{0:0.00}", beadLength) & "m"
            _captionText = lengthText & Chr(13) & _captionText
            captionFont = New Font("Times New Roman", _fontSize, FontStyle.Bold Or FontStyle.Italic)
            ' White text on the black background and black text otherwise, with wrapping inside
            ' captionRect.
            If BackgroundBlackRadio.Checked Then
                'black background so set text colour to white
                canvasGraphics.DrawString(_captionText, captionFont, Brushes.White, captionRect)
            Else
                canvasGraphics.DrawString(_captionText, captionFont, Brushes.Black, captionRect)
            End If
            captionFont.Dispose()

        End If
        ' targetPicture chooses the picture box. The previous image there is disposed before the
        ' new canvas replaces it, so the old bitmap is released.
        Select Case targetPicture
            'print Universal pattern
            Case 0
                If NecklaceMainPictureBox.Image IsNot Nothing Then NecklaceMainPictureBox.Image.Dispose()
                NecklaceMainPictureBox.Image = Nothing
                NecklaceMainPictureBox.Image = canvas
            Case 1
                If BookMarkPictureBox.Image IsNot Nothing Then BookMarkPictureBox.Image.Dispose()
                BookMarkPictureBox.Image = Nothing
                BookMarkPictureBox.Image = canvas
            Case 2
                If NecklaceCirPictureBox.Image IsNot Nothing Then NecklaceCirPictureBox.Image.Dispose()
                NecklaceCirPictureBox.Image = Nothing
                NecklaceCirPictureBox.Image = canvas
        End Select
        ' The bitmap stays alive as the picture box's image.
        canvasGraphics.Dispose()
        ' Only the Graphics and the pen are released; the canvas now belongs to the picture box.
        outlinePen.Dispose()
    End Sub

    'Universal pattern name allocation
    Private Function BuildMaterialsList(ByVal ringCount As Integer, ByVal placeHolderCount As Integer) As String

        '-------------------------------------------------------------------------------------------------------------------
        Dim ringNames() As String, tooltipText As String, nameCounts() As Integer
        Dim nameCount As Integer, imageIndex As Integer, found As Integer, textLength As Integer, nameTotal As Integer, charPosition As Integer, beadsInPattern As Integer
        Dim ringName As String, holderName As String, ringList As String, beadText As String, photoText As String, lineText As String
        Dim photoCount As Integer
        Dim clearIndex As Integer, ringIndex As Integer, compareIndex As Integer, countIndex As Integer, matchIndex As Integer, listIndex As Integer

        ' Reads CalcLengthLabel as RenderCollage wrote it, both in the current culture. Convert.ToInt32
        ' rounds to the nearest integer, e.g. 3.67 + 6.5 = 10.17 gives 10 photos.
        photoCount = Convert.ToInt32(Convert.ToSingle(CalcLengthLabel.Text) + 6.5)
        ' photoText holds just the number at first; " * Photos" is added further down.
        photoText = CStr(photoCount)

        ' Both arrays have slots 0 to 30. The clearing loop and the duplicate check cover 0 to 29.
        ReDim ringNames(30)
        ringList = ""
        ReDim nameCounts(30)
        beadsInPattern = Convert.ToInt32(NumInPatternLabel.Text)

        For clearIndex = 0 To 29
            nameCounts(clearIndex) = 0
            ringNames(clearIndex) = ""

        Next clearIndex

        nameTotal = 0
        ' First pass collects each distinct ring name once, in first-seen order, with nameTotal as
        ' the next free slot.
        For ringIndex = 0 To ringCount - 1

            imageIndex = _imageOrder(ringIndex)
            If imageIndex > -1 Then
                'ring exists
                ringName = System.IO.Path.GetFileName(_beadFilePaths(imageIndex))
                ' A name is the file name up to its first underscore, e.g. "Red_01.png" gives
                ' "Red"; with no underscore the whole file name, extension included, is kept.
                charPosition = InStr(ringName, "_")
                If charPosition > 0 Then
                    ringName = (Strings.Left(ringName, charPosition - 1))
                End If
                found = 0
                ' All 30 slots are compared, not only the filled ones, so a name already listed is
                ' not added twice.
                For compareIndex = 0 To 29
                    If ringName = ringNames(compareIndex) Then
                        found = 1
                    End If
                Next compareIndex
                If found = 0 Then
                    ringNames(nameTotal) = ringName
                    nameTotal = nameTotal + 1
                End If
            End If
        Next ringIndex

        ' Second pass counts the rings under each name, e.g. Red_1, Blue_2 and Red_3 give Red 2
        ' and Blue 1.
        For countIndex = 0 To ringCount - 1
            imageIndex = _imageOrder(countIndex)
            If imageIndex > -1 Then
                'ring exists
                ringName = System.IO.Path.GetFileName(_beadFilePaths(imageIndex))
                charPosition = InStr(ringName, "_")
                If charPosition > 0 Then
                    ringName = (Strings.Left(ringName, charPosition - 1))
                End If
                For matchIndex = 0 To nameTotal
                    If ringName = ringNames(matchIndex) Then
                        nameCounts(matchIndex) = nameCounts(matchIndex) + 1
                    End If
                Next matchIndex
            End If
        Next countIndex
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Concatenate returned image count and name text
        ringList = ""
        ' Both fields are reset on each call. The count starts at 9 for the fixed lines of the
        ' final text and gains one per listed name.
        _longestLineLength = 0
        _captionLineCount = 9

        ' Names with a zero count are skipped, so only names actually used reach the list.
        For listIndex = 0 To nameTotal
            nameCount = nameCounts(listIndex)
            If nameCount <> 0 Then
                'Image Exists 
                ringName = ringNames(listIndex)
                _captionLineCount = _captionLineCount + 1
                ' Each line reads "count * name", e.g. "2 * Red".
                lineText = CStr(nameCount) & " * " & ringName
                textLength = Len(lineText)
                ' The longest line is chosen by character count, not measured width, and the
                ' strict comparison keeps the first of equal lengths.
                If textLength > _longestLineLength Then
                    _longestLineLength = textLength
                    _longestCaptionLine = lineText
                End If
                ringList = ringList & Chr(13) & lineText
            End If
        Next listIndex

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Add the ring count
        lineText = CStr(ringCount) & " Rings"
        ' The ring count is ringCount as passed in, so slots without an assigned ring are counted
        ' too.
        ringList = ringList & Chr(13) & lineText & Chr(13)
        'Add the centre place holding image name
        If ClaspCheckBox.Checked = True Then
            'Get file name of place holding image
            holderName = System.IO.Path.GetFileName(ClaspImagePath)
            ' The centre image name is its file name cut at the first dot, e.g. "Clasp.png" gives
            ' "Clasp".
            charPosition = InStr(holderName, ".")
            If charPosition > 0 Then
                holderName = (Strings.Left(holderName, charPosition - 1))
            End If
        Else
            holderName = ""
        End If

        ' Only the names, the centre image name, the bead line and the photo line compete for the
        ' longest line.
        textLength = Len(holderName)
        If textLength > _longestLineLength Then
            _longestLineLength = textLength
            _longestCaptionLine = holderName
        End If
        'Get journey length
        beadText = CStr(placeHolderCount * 2) & " * Beads"
        ' Two beads are listed per place holder pair, e.g. 2 holders per side give "4 * Beads".
        textLength = Len(beadText)
        If textLength > _longestLineLength Then
            _longestLineLength = textLength
            _longestCaptionLine = beadText
        End If

        photoText = photoText & " * Photos"
        ' photoText is never empty, so _longestCaptionLine is always set by the end of a call even
        ' if every earlier candidate is empty.
        textLength = Len(photoText)
        If textLength > _longestLineLength Then
            _longestLineLength = textLength
            _longestCaptionLine = photoText
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Concatenate name text
        tooltipText = Chr(13) & " Peyote The Main" & Chr(13) & photoText & Chr(13)
        ' The text is separated by Chr(13): an empty first line, the title, photos, beads, the
        ' name list, the ring count, an empty line and the centre image name. That is 8 lines plus
        ' one per name.
        tooltipText = tooltipText & beadText & Chr(13)
        tooltipText = tooltipText & ringList & Chr(13) & holderName
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Add tooltip to picture
        Me.HintTooltip.SetToolTip(NecklaceMainPictureBox, tooltipText)

        ' The same text becomes the tooltip on NecklaceMainPictureBox, whichever picture box is
        ' being drawn, and is returned as the caption.
        Return tooltipText

    End Function

End Class
