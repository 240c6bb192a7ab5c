Imports System.IO
Imports System.Drawing.Imaging

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Private Const DefaultBeadCount As Integer = 12
    Private Const MaxMagnifyLevel As Integer = 10

    Private Function LoadImageSettings(ByVal ImagePath As String, ByVal ImageWidth As Integer, ByVal ImageHeight As Integer) As Integer
        Dim SettingsFile As String ' settings file that belongs to the image
        Dim Result As Integer = 0
        Dim PosTemp As Integer
        Dim Parsed As Integer
        Dim ReadFileName As String
        Dim LineNumber As Integer
        Dim HeightText As String
        Dim LineLength As Integer
        Dim RestText As String
        Dim SpacingText As String
        Dim ReadString(6) As String ' lines read from the settings file
        Dim ReadLine As String = ""

        ' The passed width is the default, so callers can always read _currentWidth after this
        ' call, even when no settings file exists.
        _currentWidth = ImageWidth
        If File.Exists(ImagePath) Then
            ' _extraSpacing is only reset when the image exists. For a missing image, the previous
            ' bead's value is kept.
            _extraSpacing = 0
            Dim WidthText As String
            Dim n As Integer
            For n = 1 To 4
                ReadString(n) = ""
            Next n
            ReadFileName = Path.GetFileName(ImagePath)
            PosTemp = InStr(ReadFileName, StringPool.DecodeString(25747))
            ' The settings file sits next to the image and is named from the image file name up to
            ' the marker, plus a fixed suffix.
            SettingsFile = Path.GetDirectoryName(ImagePath) + StringPool.DecodeString(22479) + Strings.Left(ReadFileName, PosTemp - 1) + StringPool.DecodeString(25904)
            If File.Exists(SettingsFile) Then
                Dim Reader As New StreamReader(SettingsFile)
                LineNumber = 1
                ReadLine = Reader.ReadLine()
                While ReadLine IsNot Nothing
                    ' Only the first four lines are kept, in ReadString(1) to ReadString(4).
                    ' Longer files are still read to the end.
                    If LineNumber < 5 Then
                        ReadString(LineNumber) = ReadLine
                    End If
                    ReadLine = Reader.ReadLine()
                    LineNumber = LineNumber + 1
                End While
                Reader.Close()
                Reader.Dispose()
                ' The fourth line holds the vertical offset
                If ReadString(4) <> "" Then
                    PosTemp = InStr(ReadString(4), StringPool.DecodeString(25913))
                    HeightText = Strings.Left(ReadString(4), PosTemp - 1)
                    If Integer.TryParse(HeightText, Parsed) Then
                        Result = System.Convert.ToInt32(HeightText)
                    End If
                End If
                ' The second line holds the width and the extra spacing
                If ReadString(2) <> "" Then
                    PosTemp = InStr(ReadString(2), StringPool.DecodeString(25913))
                    WidthText = Strings.Left(ReadString(2), PosTemp - 1)
                    If Integer.TryParse(WidthText, Parsed) Then
                        _currentWidth = System.Convert.ToInt32(WidthText)
                    End If
                    LineLength = Len(ReadString(2))
                    ' RestText is everything after the first separator, so the spacing is the text
                    ' up to the next separator.
                    RestText = Trim(Strings.Right(ReadString(2), LineLength - PosTemp))
                    PosTemp = InStr(RestText, StringPool.DecodeString(25913))
                    SpacingText = Strings.Left(RestText, PosTemp - 1)
                    If Integer.TryParse(SpacingText, Parsed) Then
                        _extraSpacing = System.Convert.ToInt32(SpacingText)
                    End If
                End If
            End If
        End If
        Return Result
    End Function

    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' Each preview is composed from the size of its own box. Index 0 fills LinearPictureBox and
        ' index 1 fills Linear1PictureBox.
        ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
        ComposePreview(Linear1PictureBox.Width, Linear1PictureBox.Height, 1)
    End Sub

    Public Sub ComposePreview(ByVal ImageWidth As Integer, ByVal ImageHeight As Integer, ByVal PictureCtrlIndex As Integer)
        Dim i As Integer ' loop index
        Dim j As Integer ' loop index
        Dim k As Integer ' loop index
        Dim m As Integer ' loop index
        Dim FileName As String ' general purpose file name
        Dim CurrCell As Integer ' index of the image that is being processed
        Dim ReadFileName As String ' temporary file name
        Dim pp As String ' temporary string to hold a file name
        Dim PosTemp As Integer ' temporary integer
        Dim BeadSize As Integer ' bead height
        Dim BeadWidth As Integer ' bead width
        Dim BeadSizeTemp As Integer
        Dim Spacing As Integer ' vertical offset read from the settings of a bead file
        Dim TempString As String ' file name of the top image
        Dim BottomBead As String ' file name of the bottom image
        Dim NumCells As Integer ' total width of the beads
        Dim NumBeads As Integer ' number of beads to be used
        Dim TotalRows As Integer ' total width of all images
        Dim BeadMidHeight As Integer ' vertical position of an image
        Dim LeftBound As Integer
        Dim CurrHorizPos As Integer ' next horizontal drawing position
        Dim PicY As Integer ' middle line of the image
        Dim DrawnCount As Integer ' number of beads drawn
        Dim ErrorFlag As Integer
        Dim MagnifyPercent As Integer
        Dim MagnifyFactor As Single
        Dim ScalingFactor As Single
        Dim TopRowHeight As Integer
        Dim TopRowWidth As Integer
        Dim BotRowHeight As Integer
        Dim BotRowWidth As Integer
        Dim BodyBeadHeight As Integer
        Dim BodyBeadWidth As Integer
        Dim BodyBeadCount As Integer
        Dim TextbrushBitmap As Bitmap
        Dim BeadBitmap As Bitmap
        Dim TextBeadHeight As Integer
        Dim TextbeadWidth As Integer

        ' Make sure that a valid magnification is entered
        If MagnifyTextBox.Text = "" Then
            MagnifyTextBox.Text = StringPool.DecodeString(24291)
        Else
            Integer.TryParse(MagnifyTextBox.Text, MagnifyPercent)
            ' Any percentage below MaxMagnifyLevel, or text that is not a number, is replaced by
            ' the default text before it is used.
            If MagnifyPercent < MaxMagnifyLevel Then
                MagnifyTextBox.Text = StringPool.DecodeString(24291)
            End If
        End If
        MagnifyPercent = System.Convert.ToInt32(MagnifyTextBox.Text)
        ' 150 percent gives a factor of 1.5. Every drawn size is multiplied by this and by
        ' ScalingFactor.
        MagnifyFactor = CSng(MagnifyPercent / 100)

        RecalculateCount()
        ' Initialize the image order array to -1
        For i = 0 To MaxImageCount
            _imageOrder(i) = -1
        Next i
        ' The order is cleared and the count recalculated even when the box has no size.
        If ImageWidth <= 0 Or ImageHeight <= 0 Then
            Exit Sub
        End If
        ' Get the number of beads that were entered by the user
        NumBeads = BuildLabelLayout()
        If (NumBeads <= 0) Then
            MessageBox.Show(StringPool.DecodeString(25664), StringPool.DecodeString(25633), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        ' Step through each bead and add up the widths
        NumCells = 0
        For i = 0 To NumBeads - 1
            CurrCell = _imageOrder(i) ' Current bead index
            ' Empty slots are logged and add no width.
            If CurrCell >= 0 Then
                ' Get the file name associated with the bead index
                FileName = _beadFilePaths(CurrCell)
                If File.Exists(FileName) Then
                    BeadWidth = _beadFileWidths(CurrCell)
                    BeadSize = _beadFileHeights(CurrCell)
                    Spacing = LoadImageSettings(FileName, BeadWidth, BeadSizeTemp)
                    ' Use the width from the settings of the bead
                    If BeadWidth <> _currentWidth Then
                        BeadWidth = _currentWidth
                    End If

                    NumCells = NumCells + BeadWidth
                Else
                    WriteLog(StringPool.DecodeString(25916) + _
                        FileName + StringPool.DecodeString(22032))
                End If
            Else
                WriteLog(StringPool.DecodeString(25993) + _
                    CStr(i))
            End If
        Next i

        ' Both labels must hold integers, or the conversion throws.
        TextbeadWidth = System.Convert.ToInt32(CalcPatternsLabel.Text)
        TextBeadHeight = System.Convert.ToInt32(PatternPixelsLabel.Text)

        ' Define the top and bottom image file names and determine their sizes
        TempString = ""
        BottomBead = ""
        If File.Exists(ClaspImagePath) = True Then
            pp = ClaspImagePath
            ' Parse the file base from the path
            ReadFileName = Path.GetFileName(pp)
            ' The top and bottom image names are built from the primary image name up to the
            ' marker, in ClaspsFolder. When an image can't be read, its width and height stay 0.
            PosTemp = InStr(ReadFileName, StringPool.DecodeString(25780))
            TempString = ClaspsFolder + _
                StringPool.DecodeString(22479) + Strings.Left(ReadFileName, PosTemp - 1) + StringPool.DecodeString(26143)
            BottomBead = ClaspsFolder + _
                StringPool.DecodeString(22479) + Strings.Left(ReadFileName, PosTemp - 1) + StringPool.DecodeString(26162)
            Try
                ' Determine the size of the top image
                TextbrushBitmap = New Bitmap(TempString)
                TopRowHeight = TextbrushBitmap.Height
                TopRowWidth = TextbrushBitmap.Width
                TextbrushBitmap.Dispose()
            Catch
                WriteLog(StringPool.DecodeString(26183) + TempString + _
                    StringPool.DecodeString(22032))
            End Try
            Try
                ' Determine the size of the bottom image
                TextbrushBitmap = New Bitmap(BottomBead)
                BotRowHeight = TextbrushBitmap.Height
                BotRowWidth = TextbrushBitmap.Width
                TextbrushBitmap.Dispose()
            Catch
                WriteLog(StringPool.DecodeString(26266) + _
                    BottomBead + StringPool.DecodeString(22032))
            End Try
        End If
        BodyBeadWidth = 0
        BodyBeadHeight = 0
        ' Check for the presence of the body image file
        BodyBeadCount = GetCrimpMode()
        ' GetCrimpMode gives the number of body beads drawn on each side of the strand.
        If BodyBeadCount > 0 Then
            If File.Exists(CrimpImagePath) Then
                ' Determine the size of the body bead
                TextbrushBitmap = New Bitmap(CrimpImagePath)
                BodyBeadWidth = TextbrushBitmap.Width
                BodyBeadHeight = TextbrushBitmap.Height
                TextbrushBitmap.Dispose()
            Else
                ' Body bead file does not exist
                WriteLog(StringPool.DecodeString(26351) + CrimpImagePath + _
                    StringPool.DecodeString(22032))
            End If
        End If

        ' Determine the total width (in pixels) of the images
        BodyBeadCount = GetCrimpMode()
        If ClaspCheckBox.Checked = True Then
            ' The body beads are counted twice because BodyBeadCount of them are drawn before the
            ' strand and again after it. The end images and 5 extra units only count when they are
            ' drawn.
            TotalRows = NumCells + TopRowWidth + BodyBeadWidth * (BodyBeadCount * 2) + BotRowWidth + 5
        Else
            ' Without the end images, only the strand and the body beads on both sides take up
            ' width.
            TotalRows = NumCells + BodyBeadWidth * (BodyBeadCount * 2)
        End If
        If TotalRows > 0 Then
            ' The 40 pixels are kept as margin. For example, a box 840 wide and a TotalRows of 400
            ' give 2.0. With 150 percent magnification, a 30 pixel bead is then drawn 90 wide.
            ScalingFactor = (ImageWidth - 40) / TotalRows
            ' Scale the body bead by the scaling factor and the magnification
            BodyBeadWidth = CInt(BodyBeadWidth * ScalingFactor * MagnifyFactor)
            BodyBeadHeight = CInt(BodyBeadHeight * ScalingFactor * MagnifyFactor)

            ' Create the Bitmap image, graphics and set the rectangle to the size of the image
            TextbrushBitmap = New Bitmap(ImageWidth, ImageHeight, PixelFormat.Format32bppArgb)
            Dim TextGraphics As Graphics = Graphics.FromImage(TextbrushBitmap)
            Dim TextRectf As New Rectangle(0, 0, ImageWidth, ImageHeight)

            ' The first checked radio button wins. If none is checked, the new 32-bit ARGB bitmap
            ' stays transparent.
            Select Case True
                Case BackgroundWhiteRadio.Checked
                    TextGraphics.FillRectangle(Brushes.White, TextRectf)
                Case BackgroundBlackRadio.Checked
                    TextGraphics.FillRectangle(Brushes.Black, TextRectf)
                Case BackgroundLightBlueRadio.Checked
                    ' LightBlue
                    TextGraphics.FillRectangle(Brushes.LightBlue, TextRectf)
                Case BackgroundLightGreenRadio.Checked
                    TextGraphics.FillRectangle(Brushes.LightGreen, TextRectf)
            End Select
            ' Initialize the current horiz pos to 5
            ' PicY is the vertical placement of the middle of the strand.
            CurrHorizPos = 5
            ' Every image is centred vertically on this line by subtracting half its scaled
            ' height.
            PicY = CInt(TextbrushBitmap.Height / 2)

            ' Draw the top image if it is used
            If ClaspCheckBox.Checked = True Then
                If File.Exists(TempString) Then
                    ' The top image is only scaled when it is drawn. Its unscaled width was
                    ' already counted in TotalRows.
                    TopRowHeight = CInt(TopRowHeight * ScalingFactor * MagnifyFactor)
                    TopRowWidth = CInt(TopRowWidth * ScalingFactor * MagnifyFactor)
                    ' Set the top vertical offset that will locate the image in the center of the strand
                    BeadMidHeight = CInt(PicY - TopRowHeight / 2)
                    ' draw the image
                    Using TopImage As Image = Image.FromFile(TempString)
                        TextGraphics.DrawImage(TopImage, CurrHorizPos, BeadMidHeight, TopRowWidth, TopRowHeight)
                    End Using
                    CurrHorizPos += TopRowWidth
                Else
                    WriteLog(StringPool.DecodeString(26430) + ClaspImagePath + StringPool.DecodeString(25150))
                    WriteLog(StringPool.DecodeString(26495) + TempString + _
                        StringPool.DecodeString(22032))
                End If
            End If
            ' The CurrHorizPos points to the next position to draw the next bead
            ' from the left edge of the image
            DrawnCount = 0
            ' Draw the body beads before the strand
            If BodyBeadCount > 0 Then
                If File.Exists(CrimpImagePath) Then
                    BeadMidHeight = CInt(PicY - BodyBeadHeight / 2)
                    Using BodyImage As Image = Image.FromFile(CrimpImagePath)
                        For j = 1 To BodyBeadCount
                            TextGraphics.DrawImage(BodyImage, CurrHorizPos, BeadMidHeight, BodyBeadWidth, BodyBeadHeight)
                            CurrHorizPos = CurrHorizPos + BodyBeadWidth
                        Next j
                    End Using
                Else
                    WriteLog(StringPool.DecodeString(26564) + CrimpImagePath + StringPool.DecodeString(22032))
                End If
            End If
            ' Draw each bead of the strand
            ErrorFlag = 0
            For k = 0 To NumBeads - 1
                CurrCell = _imageOrder(k)
                FileName = ""
                If CurrCell >= 0 Then FileName = _beadFilePaths(CurrCell)
                If File.Exists(FileName) AndAlso DrawnCount < NumBeads Then
                    Try
                        BeadBitmap = New Bitmap(FileName)
                        BeadWidth = BeadBitmap.Width
                        BeadSize = BeadBitmap.Height
                        BeadMidHeight = CInt(PicY - BeadSize / 2 * ScalingFactor * MagnifyFactor)
                        BeadWidth = CInt(BeadBitmap.Width * ScalingFactor * MagnifyFactor)
                        BeadSizeTemp = BeadSize
                        ' BeadWidth is passed in already scaled, so that scaled value becomes the
                        ' default _currentWidth when the settings give no width. The returned
                        ' vertical offset is still in source pixels.
                        Spacing = LoadImageSettings(FileName, BeadWidth, BeadSizeTemp)
                        BeadSize = CInt(BeadBitmap.Height * ScalingFactor * MagnifyFactor)
                        BeadBitmap.Dispose()
                        ' LoadImageSettings resets _extraSpacing for each bead, so scaling it in
                        ' place here does not compound from one bead to the next.
                        _extraSpacing = CInt(_extraSpacing * ScalingFactor * MagnifyFactor)
                        ' BeadWidth was already scaled before LoadImageSettings ran, so
                        ' _currentWidth only differs from it when the settings file supplied a
                        ' width. That width is in source pixels and has to be scaled here.
                        If _currentWidth <> BeadWidth Then
                            _currentWidth = CInt(_currentWidth * ScalingFactor * MagnifyFactor)
                        End If
                        ' The offset from the settings moves the bead down from the centre line,
                        ' or up when the offset is negative.
                        BeadMidHeight = CInt(BeadMidHeight + Spacing * ScalingFactor * MagnifyFactor)
                        CurrHorizPos = CurrHorizPos + _extraSpacing
                        LeftBound = _extraSpacing * -1
                        Using BeadImage As Image = Image.FromFile(FileName)
                            TextGraphics.DrawImage(BeadImage, CurrHorizPos, BeadMidHeight, BeadWidth, BeadSize)
                        End Using
                        ' The advance here is _currentWidth minus the spacing already added above,
                        ' so each bead moves the position by exactly _currentWidth and the spacing
                        ' only shifts the image inside its slot. For example, width 20 and spacing
                        ' 4 draw the bead at x+4, and the next bead starts at x+20.
                        CurrHorizPos = CurrHorizPos + (_currentWidth + LeftBound)
                        DrawnCount = DrawnCount + 1
                    Catch
                        WriteLog(StringPool.DecodeString(26663) + FileName + StringPool.DecodeString(26748))
                        ErrorFlag = 1
                        ' The first bead that fails stops the loop. The trailing body beads, the
                        ' bottom image, the count and the picture box update are then skipped, so
                        ' the box keeps its previous image.
                        Exit For
                    End Try
                End If
            Next k
            If ErrorFlag = 0 Then
                ' The count shows the beads actually drawn, not the beads requested.
                TotalBeadsLabel.Text = CStr(DrawnCount)
                ' Draw the body beads after the strand
                If BodyBeadCount > 0 Then
                    If File.Exists(CrimpImagePath) Then
                        BeadMidHeight = CInt(PicY - BodyBeadHeight / 2)
                        Using BodyImage As Image = Image.FromFile(CrimpImagePath)
                            For m = 1 To BodyBeadCount
                                TextGraphics.DrawImage(BodyImage, CurrHorizPos, BeadMidHeight, BodyBeadWidth, BodyBeadHeight)
                                CurrHorizPos = CurrHorizPos + BodyBeadWidth
                            Next m
                        End Using
                    Else
                        WriteLog(StringPool.DecodeString(26771) + CrimpImagePath + StringPool.DecodeString(22032))
                    End If
                End If
                ' Draw the bottom image if it is used
                If ClaspCheckBox.Checked = True Then
                    If File.Exists(BottomBead) Then
                        BotRowHeight = CInt(BotRowHeight * ScalingFactor * MagnifyFactor)
                        BotRowWidth = CInt(BotRowWidth * ScalingFactor * MagnifyFactor)
                        BeadMidHeight = CInt(PicY - BotRowHeight / 2)
                        Using BottomImage As Image = Image.FromFile(BottomBead)
                            TextGraphics.DrawImage(BottomImage, CurrHorizPos, BeadMidHeight, BotRowWidth, BotRowHeight)
                        End Using
                    Else
                        WriteLog(StringPool.DecodeString(26430) + ClaspImagePath + StringPool.DecodeString(25150))
                        WriteLog(StringPool.DecodeString(26870) + BottomBead + _
                            StringPool.DecodeString(22032))
                    End If
                End If
                TextGraphics.ResetTransform()

                Select Case PictureCtrlIndex
                    Case 0
                        If LinearPictureBox.Image IsNot Nothing Then LinearPictureBox.Image.Dispose()
                        LinearPictureBox.Image = TextbrushBitmap
                    Case 1
                        If Linear1PictureBox.Image IsNot Nothing Then Linear1PictureBox.Image.Dispose()
                        Linear1PictureBox.Image = TextbrushBitmap
                End Select
            Else
                TextbrushBitmap.Dispose()
            End If
            TextGraphics.Dispose()
        Else
            WriteLog(StringPool.DecodeString(26941) + CStr(TotalRows))
        End If
    End Sub

    Private Sub ClearLayoutBeads()
        ' Indexes 0 to 13 are cleared, so both arrays need at least 14 elements.
        _layoutBeadPaths(0) = ""
        _layoutBeadPaths(1) = ""
        _layoutBeadPaths(2) = ""
        _layoutBeadPaths(3) = ""
        _layoutBeadPaths(4) = ""
        _layoutBeadPaths(5) = ""
        _layoutBeadPaths(6) = ""
        _layoutBeadPaths(7) = ""
        _layoutBeadPaths(8) = ""
        _layoutBeadPaths(9) = ""
        _layoutBeadPaths(10) = ""
        _layoutBeadPaths(11) = ""
        _layoutBeadPaths(12) = ""
        _layoutBeadPaths(13) = ""
        _layoutBeadWidths(0) = 0
        _layoutBeadWidths(1) = 0
        _layoutBeadWidths(2) = 0
        _layoutBeadWidths(3) = 0
        _layoutBeadWidths(4) = 0
        _layoutBeadWidths(5) = 0
        _layoutBeadWidths(6) = 0
        _layoutBeadWidths(7) = 0
        _layoutBeadWidths(8) = 0
        _layoutBeadWidths(9) = 0
        _layoutBeadWidths(10) = 0
        _layoutBeadWidths(11) = 0
        _layoutBeadWidths(12) = 0
        _layoutBeadWidths(13) = 0
    End Sub

    Private Sub LoadBookMarkList()
        Dim Files() As FileInfo
        Dim FileItem As FileInfo
        Dim Folder As New DirectoryInfo(BookMarksFolder)
        ' The label shows the folder even when listing it fails.
        BookMarkDirLabel.Text = BookMarksFolder
        Try
            Files = Folder.GetFiles(StringPool.DecodeString(27030))
            BookMarksListBox.BeginUpdate()
            BookMarksListBox.Items.Clear()
            For Each FileItem In Files
                ' Only file names are listed, without the folder.
                BookMarksListBox.Items.Add(FileItem.Name)
            Next
            BookMarksListBox.EndUpdate()
        Catch
            WriteLog(StringPool.DecodeString(27041) + BookMarksFolder + StringPool.DecodeString(22032))
        End Try
    End Sub

    Private Sub OnBookMarkClick(ByVal sender As Object, ByVal e As EventArgs) Handles BookMarkButton.Click
        Dim ReportPath As String
        Dim ReportName As String
        Dim NamePrefix As String = ""
        Dim NameCount As Integer
        Dim LastIndex As Integer
        Dim InfoText As String
        Dim CurrentTime As DateTime = DateTime.Now
        Dim NamePart As String
        Dim Message As String
        Dim TimeStamp As String = CurrentTime.ToString(StringPool.DecodeString(27201))
        Dim idx As Integer

        ' Build the report name from the first three group names
        NameCount = 0
        ' The prefix takes the first 5 characters of up to three non-empty names among indexes 0
        ' to 8, so it is at most 15 characters.
        For idx = 0 To 8
            If _layoutBeadPaths(idx) <> "" AndAlso NameCount < 3 Then
                NamePart = Path.GetFileName(_layoutBeadPaths(idx))
                NamePrefix += Strings.Left(NamePart, 5)
                NameCount = NameCount + 1
            End If
        Next idx
        LastIndex = BuildSaveData()
        InfoText = NumInPatternLabel.Text
        Dim Writer As StreamWriter
        Dim LineIndex As Integer
        ReportName = NamePrefix + StringPool.DecodeString(25780) + InfoText + StringPool.DecodeString(25780) + TimeStamp + StringPool.DecodeString(25904)
        ReportPath = BookMarksFolder + StringPool.DecodeString(22479) + ReportName
        If Directory.Exists(BookMarksFolder) Then
            ' An existing report with the same name is overwritten.
            Writer = New StreamWriter(ReportPath)
            For LineIndex = 0 To LastIndex
                Writer.WriteLine(_patternLines(LineIndex))
            Next LineIndex
            Writer.Close()
            Writer.Dispose()
        Else
            ' When the folder is missing, nothing is written and the message is both logged and
            ' shown.
            Message = StringPool.DecodeString(27224) + BookMarksFolder + StringPool.DecodeString(22032)
            WriteLog(Message)
            MessageBox.Show(Message, StringPool.DecodeString(27335))
        End If
    End Sub
End Class
