Partial Class MainForm
    Inherits Form

#Region " Which Pattern ID is clicked "
    ''' <summary>
    ''' Empties one row. The slot arrays for slots 1 to DefaultBeadCount and the row total are
    ''' always cleared. The picture boxes are cleared only when rowIndex is the row on screen. Index
    ''' 0 of the arrays is never touched here.
    ''' </summary>
    Private Sub ClearSlotData(ByVal rowIndex As Integer)
        'One Paint Over All
        If rowIndex = CurrentRow Then
            'remove the image from Paint Box 1-12
            EighthPictureBox.Image = Nothing
            SeventhPictureBox.Image = Nothing
            SixthPictureBox.Image = Nothing
            FifthPictureBox.Image = Nothing
            FourthPictureBox.Image = Nothing
            ThirdPictureBox.Image = Nothing
            ImagePictureBox5.Image = Nothing
            ImagePictureBox4.Image = Nothing
            ImagePictureBox3.Image = Nothing
            PreviewImage.Image = Nothing
            StatusImage.Image = Nothing
            LogoImage.Image = Nothing

            HeaderPictureBox.Image = Nothing
            ImagePreview.Image = Nothing
            FooterPictureBox.Image = Nothing
            FirstPictureBox.Image = Nothing
            EleventhPictureBox.Image = Nothing

        End If
        'same image location - Off all image 
        Dim slotIndex As Integer = 1
        ' Slots are 1-based. A state of 0 and a limit of -1 are the values this method writes for
        ' an empty slot.
        Do While (slotIndex <= DefaultBeadCount)
            ImagePaths(rowIndex, slotIndex) = ""
            ImageWidths(rowIndex, slotIndex) = 0
            ImageHeights(rowIndex, slotIndex) = 0
            _gridStates(rowIndex, slotIndex) = 0
            _gridLimits(rowIndex, slotIndex) = -1

            slotIndex = slotIndex + 1
        Loop

        'Remove Image from Preview Box 
        Dim isMatch As Boolean = True
        ' Select Case True runs the first Case whose condition is True. Row 1 clears
        ' TenthPictureBox, row 2 clears NinthPictureBox, and any other row clears neither.
        Select Case isMatch
            Case rowIndex = 1
                TenthPictureBox.Image = Nothing
            Case rowIndex = 2
                NinthPictureBox.Image = Nothing
        End Select

        'Off Total Photo
        _rowTotals(rowIndex) = 0

    End Sub


#End Region

#Region "reset location"
    ''' <summary>
    ''' The twelve slot boxes are emptied first, so a row with no pictures, or a slot whose file is
    ''' gone, shows blank instead of the previous row's picture.
    ''' </summary>
    Public Sub LoadAllPictures(ByVal rowIndex As Integer)
        'remove image - Block 1-12
        EighthPictureBox.Image = Nothing
        SeventhPictureBox.Image = Nothing
        SixthPictureBox.Image = Nothing
        FifthPictureBox.Image = Nothing
        FourthPictureBox.Image = Nothing
        ThirdPictureBox.Image = Nothing
        ImagePictureBox5.Image = Nothing
        ImagePictureBox4.Image = Nothing
        ImagePictureBox3.Image = Nothing
        PreviewImage.Image = Nothing
        StatusImage.Image = Nothing
        LogoImage.Image = Nothing
        
        ' Nothing is loaded unless SumPageScores returns more than zero.
        Dim totalScore As Integer = SumPageScores(rowIndex)
        Dim hasPictures As Boolean = (totalScore > 0)
        If hasPictures Then
            LoadPictureIntoSlot(1, rowIndex)
            LoadPictureIntoSlot(2, rowIndex)
            LoadPictureIntoSlot(3, rowIndex)
            LoadPictureIntoSlot(4, rowIndex)
            LoadPictureIntoSlot(5, rowIndex)
            LoadPictureIntoSlot(6, rowIndex)
            LoadPictureIntoSlot(7, rowIndex)
            LoadPictureIntoSlot(8, rowIndex)
            LoadPictureIntoSlot(9, rowIndex)
            ' LoadPictureIntoSlot ignores any slot number above DefaultBeadCount, so these
            ' constants only load when they are within it.
            LoadPictureIntoSlot(MaxMagnifyLevel, rowIndex)
            LoadPictureIntoSlot(11, rowIndex)
            LoadPictureIntoSlot(DefaultBeadCount, rowIndex)
        End If

    End Sub
#End Region
#Region " Get Image for each same pattern ID "
    ''' <summary>
    ''' Loads one slot of CurrentRow into its own box and into SecondPictureBox. Slots above
    ''' DefaultBeadCount do nothing at all, not even RenderPreviews.
    ''' </summary>
    Private Sub LoadPictureIntoSlot(ByVal slotIndex As Integer, ByVal rowIndex As Integer)
        Dim imagePath As String = ""

        Dim isValidSlot As Boolean = (slotIndex <= DefaultBeadCount)
        If isValidSlot Then
            Dim currentRowIndex As Integer = CurrentRow
            imagePath = ImagePaths(currentRowIndex, slotIndex)
            ' File.Exists is False for an empty path, so slots cleared to "" are skipped without
            ' an exception.
            Dim fileFound As Boolean = System.IO.File.Exists(imagePath)
            If fileFound Then
                Dim nWidth As Integer = ImageWidths(currentRowIndex, slotIndex)
                Dim nheight As Integer = ImageHeights(currentRowIndex, slotIndex)

                ' SetSlotImage catches its own errors, so a failure there still lets
                ' SecondPictureBox and the stored values update.
                SetSlotImage(slotIndex, imagePath)

                'show image in paint box 
                Try

                    ' Image.FromFile keeps the file open while the Image is alive, so the file
                    ' cannot be replaced while it is shown.
                    Dim previous As Image = SecondPictureBox.Image
                    SecondPictureBox.Image = Image.FromFile(imagePath)
                    If previous IsNot Nothing Then previous.Dispose()
                    
                    'store image path
                    ImagePaths(0, 0) = imagePath
                    ' Index (0, 0) holds the last picture loaded, whatever its row and slot. The
                    ' sizes were read before loading, so they belong to the same path.
                    ImageWidths(0, 0) = nWidth
                    ImageHeights(0, 0) = nheight

                    Dim fileIndex As Integer = FindFileIndex(imagePath)
                    _gridStates(currentRowIndex, slotIndex) = fileIndex

                    ' Runs after the sizes are stored so the totals include them. Slots are
                    ' counted by width, so a slot with width 0 is not counted.
                    UpdateSizeFields()

                    'tool tips
                    HintTooltip.SetToolTip(SecondPictureBox, System.IO.Path.GetFileName(imagePath))

                    Dim autoAdvance As Boolean = AutoAdvanceCheckBox.Checked
                    If autoAdvance Then
                        Call RefreshPreview()
                    End If

                Catch ex As Exception
                    ' A load error here is only logged. The slot box keeps whatever SetSlotImage
                    ' put in it.
                    WriteLog("LOAD Image Error")
                End Try
            End If
            ' Runs for every valid slot, with or without a file, so LoadAllPictures renders up to
            ' twelve times.
            RenderPreviews()
        End If
    End Sub
#End Region
#Region " Paint Image to Paint Box "
    ''' <summary>
    ''' Slot-to-box map: 1 to 6 are EighthPictureBox down to ThirdPictureBox, 7 to 9 are
    ''' ImagePictureBox5 down to ImagePictureBox3, then PreviewImage, StatusImage and LogoImage.
    ''' Slots outside 1 to 12 change nothing.
    ''' </summary>
    Private Sub SetSlotImage(ByVal slotIndex As Integer, ByVal imagePath As String)
        Dim isValidSlot As Boolean = (slotIndex <= DefaultBeadCount)
        If isValidSlot Then
            Try
            Select Case slotIndex
                Case Is = 1
                        'BLOCK1
                        If EighthPictureBox.Image IsNot Nothing Then EighthPictureBox.Image.Dispose()
                        EighthPictureBox.Image = Nothing
                        ' Clearing first means a file that fails to load leaves the box empty
                        ' rather than showing the previous picture.
                        EighthPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 2
                        'BLOCK2
                        If SeventhPictureBox.Image IsNot Nothing Then SeventhPictureBox.Image.Dispose()
                        SeventhPictureBox.Image = Nothing
                        SeventhPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 3
                        'BLOCK3
                        If SixthPictureBox.Image IsNot Nothing Then SixthPictureBox.Image.Dispose()
                        SixthPictureBox.Image = Nothing
                        SixthPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 4
                        'BLOCK4
                        If FifthPictureBox.Image IsNot Nothing Then FifthPictureBox.Image.Dispose()
                        FifthPictureBox.Image = Nothing
                        FifthPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 5
                        'BLOCK5
                        If FourthPictureBox.Image IsNot Nothing Then FourthPictureBox.Image.Dispose()
                        FourthPictureBox.Image = Nothing
                        FourthPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 6
                        'BLOCK6
                        If ThirdPictureBox.Image IsNot Nothing Then ThirdPictureBox.Image.Dispose()
                        ThirdPictureBox.Image = Nothing
                        ThirdPictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 7
                        'BLOCK7
                        If ImagePictureBox5.Image IsNot Nothing Then ImagePictureBox5.Image.Dispose()
                        ImagePictureBox5.Image = Nothing
                        ImagePictureBox5.Image = Image.FromFile(imagePath)
                        
                Case Is = 8
                        'BLOCK8
                        If ImagePictureBox4.Image IsNot Nothing Then ImagePictureBox4.Image.Dispose()
                        ImagePictureBox4.Image = Nothing
                        ImagePictureBox4.Image = Image.FromFile(imagePath)
                        
                Case Is = 9
                        'BLOCK9
                        If ImagePictureBox3.Image IsNot Nothing Then ImagePictureBox3.Image.Dispose()
                        ImagePictureBox3.Image = Nothing
                        ImagePictureBox3.Image = Image.FromFile(imagePath)
                        
                Case Is = 10
                        'BLOCK10
                        If PreviewImage.Image IsNot Nothing Then PreviewImage.Image.Dispose()
                        PreviewImage.Image = Nothing
                        PreviewImage.Image = Image.FromFile(imagePath)
                        
                Case Is = 11
                        'BLOCK11
                        If StatusImage.Image IsNot Nothing Then StatusImage.Image.Dispose()
                        StatusImage.Image = Nothing
                        StatusImage.Image = Image.FromFile(imagePath)
                        
                Case Is = 12
                        'BLOCK12
                        If LogoImage.Image IsNot Nothing Then LogoImage.Image.Dispose()
                        LogoImage.Image = Nothing
                        LogoImage.Image = Image.FromFile(imagePath)
                End Select
            Catch ex As Exception
                ' Image.FromFile throws for a missing file or one that is not a valid image. The
                ' error is logged and not rethrown.
                WriteLog("Load Image " & CStr(slotIndex) & " Error " & imagePath)
            End Try
        End If
    End Sub
#End Region

#Region " When repeat click the Pattern - remove image and turn off the flag "
    ''' <summary>
    ''' Empties one slot of CurrentRow: box, tooltip, path and sizes. Unlike ClearSlotData,
    ''' _gridStates and _gridLimits keep their values.
    ''' </summary>
    Private Sub RemovePicture(ByVal slotIndex As Integer)
        ClearSlotImage(slotIndex)
        Dim rowIndex As Integer = CurrentRow
        ImagePaths(rowIndex, slotIndex) = ""
        ImageWidths(rowIndex, slotIndex) = 0
        ImageHeights(rowIndex, slotIndex) = 0
        ' The width is zeroed before this call so CountFilledPages drops the slot from the count
        ' and the total.
        UpdateSizeFields()
        RenderPreviews()

        Dim autoAdvance As Boolean = AutoAdvanceCheckBox.Checked
        If autoAdvance Then
            Call RefreshPreview()
        End If

    End Sub
#End Region
#Region " Remove Image from Paint Box - Pattern ID "
    ''' <summary>
    ''' Removes the picture and resets the tooltip to the same numbered text that SetPictureTooltip
    ''' uses when no file exists.
    ''' </summary>
    Private Sub ClearSlotImage(ByVal slotIndex As Integer)

        Dim tipText As String = StringPool.DecodeString(23732) + CStr(slotIndex) + StringPool.DecodeString(23777)
        Try

                Select Case slotIndex
                    Case Is = 1
                        'BLOCK1
                        EighthPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(EighthPictureBox, tipText)
                        
                    Case Is = 2
                        'BLOCK2
                        SeventhPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(SeventhPictureBox, tipText)
                        
                        
                    Case Is = 3
                        'BLOCK3
                        SixthPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(SixthPictureBox, tipText)
                        
                    Case Is = 4
                        'BLOCK4
                        FifthPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(FifthPictureBox, tipText)
                        
                    Case Is = 5
                        'BLOCK5
                        FourthPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(FourthPictureBox, tipText)
                        
                    Case Is = 6
                        'BLOCK6
                        ThirdPictureBox.Image = Nothing
                            HintTooltip.SetToolTip(ThirdPictureBox, tipText)
                        
                    Case Is = 7
                        'BLOCK7
                        ImagePictureBox5.Image = Nothing
                            HintTooltip.SetToolTip(ImagePictureBox5, tipText)
                        
                    Case Is = 8
                        'BLOCK8
                        ImagePictureBox4.Image = Nothing
                            HintTooltip.SetToolTip(ImagePictureBox4, tipText)
                        
                    Case Is = 9
                        'BLOCK9
                        ImagePictureBox3.Image = Nothing
                            HintTooltip.SetToolTip(ImagePictureBox3, tipText)
                        
                    Case Is = 10
                        'BLOCK10
                        PreviewImage.Image = Nothing
                            HintTooltip.SetToolTip(PreviewImage, tipText)
                        
                    Case Is = 11
                        'BLOCK11
                        StatusImage.Image = Nothing
                            HintTooltip.SetToolTip(StatusImage, tipText)
                        
                    Case Is = 12
                        'BLOCK12
                        LogoImage.Image = Nothing
                            HintTooltip.SetToolTip(LogoImage, tipText)
                        
                End Select

        Catch ex As Exception
            WriteLog("Remove Image pattern " & CStr(slotIndex))
            
        End Try

    End Sub
#End Region

#Region " Set Tool Tip for each Paint Box "
    ''' <summary>
    ''' The tooltip shows only the file name, not the full path. It falls back to the numbered text
    ''' when the file does not exist, including for an empty path.
    ''' </summary>
    Private Sub SetPictureTooltip(ByVal slotIndex As Integer, ByVal imagePath As String)
        Dim tipText As String = StringPool.DecodeString(23732) + CStr(slotIndex) + StringPool.DecodeString(23777)
        Dim fileFound As Boolean = System.IO.File.Exists(imagePath)
        If fileFound Then
            tipText = System.IO.Path.GetFileName(imagePath)
        End If

        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                HintTooltip.SetToolTip(EighthPictureBox, tipText)
            Case Is = 2
                'BLOCK2
                HintTooltip.SetToolTip(SeventhPictureBox, tipText)
            Case Is = 3
                'BLOCK3
                HintTooltip.SetToolTip(SixthPictureBox, tipText)
            Case Is = 4
                'BLOCK4
                HintTooltip.SetToolTip(FifthPictureBox, tipText)
            Case Is = 5
                'BLOCK5
                HintTooltip.SetToolTip(FourthPictureBox, tipText)
            Case Is = 6
                'BLOCK6
                HintTooltip.SetToolTip(ThirdPictureBox, tipText)
            Case Is = 7
                'BLOCK7
                HintTooltip.SetToolTip(ImagePictureBox5, tipText)
            Case Is = 8
                'BLOCK8
                HintTooltip.SetToolTip(ImagePictureBox4, tipText)
            Case Is = 9
                'BLOCK9
                HintTooltip.SetToolTip(ImagePictureBox3, tipText)
            Case Is = 10
                'BLOCK10
                HintTooltip.SetToolTip(PreviewImage, tipText)
            Case Is = 11
                'BLOCK11
                HintTooltip.SetToolTip(StatusImage, tipText)
            Case Is = 12
                'BLOCK12
                HintTooltip.SetToolTip(LogoImage, tipText)
        End Select
    End Sub
#End Region

#Region " Repeat Color for each Pattern ID = Current Pattern ID "
    ''' <summary>
    ''' Slot-to-button map: 1 to 6 are EleventhButton down to SixthButton, 7 to 9 are
    ''' ActionButton15, ActionButton14 and ActionButton11, then ApplyButton, MoveDownButton and
    ''' RemoveButton. Only that button changes; the others keep their colour.
    ''' </summary>
    Private Sub HighlightSlot(ByVal slotIndex As Integer)
        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                EleventhButton.BackColor = SystemColors.Highlight
            Case Is = 2
                'BLOCK2
                TenthButton.BackColor = SystemColors.Highlight
            Case Is = 3
                'BLOCK3
                NinthButton.BackColor = SystemColors.Highlight
            Case Is = 4
                'BLOCK4
                EighthButton.BackColor = SystemColors.Highlight
            Case Is = 5
                'BLOCK5
                SeventhButton.BackColor = SystemColors.Highlight
            Case Is = 6
                'BLOCK6
                SixthButton.BackColor = SystemColors.Highlight
            Case Is = 7
                'BLOCK7
                ActionButton15.BackColor = SystemColors.Highlight
            Case Is = 8
                'BLOCK8
                ActionButton14.BackColor = SystemColors.Highlight
            Case Is = 9
                'BLOCK9
                ActionButton11.BackColor = SystemColors.Highlight
            Case Is = 10
                'BLOCK10
                ApplyButton.BackColor = SystemColors.Highlight
            Case Is = 11
                'BLOCK11
                MoveDownButton.BackColor = SystemColors.Highlight
            Case Is = 12
                'BLOCK12
                RemoveButton.BackColor = SystemColors.Highlight
        End Select
    End Sub
#End Region
#Region " Set Current Color Pattern - LightSkyBlue "
    ''' <summary>
    ''' Uses the same slot-to-button map as HighlightSlot, with LightSkyBlue instead of the system
    ''' highlight colour.
    ''' </summary>
    Private Sub MarkSlotSkyBlue(ByVal slotIndex As Integer)

        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                EleventhButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 2
                'BLOCK2
                TenthButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 3
                'BLOCK3
                NinthButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 4
                'BLOCK4
                EighthButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 5
                'BLOCK5
                SeventhButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 6
                'BLOCK6
                SixthButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 7
                'BLOCK7
                ActionButton15.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 8
                'BLOCK8
                ActionButton14.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 9
                'BLOCK9
                ActionButton11.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 10
                'BLOCK10
                ApplyButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 11
                'BLOCK11
                MoveDownButton.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 12
                'BLOCK12
                RemoveButton.BackColor = System.Drawing.Color.LightSkyBlue
        End Select
    
    End Sub
#End Region

#Region " Check Same Pattern - get Max Width & height - calculate Total and average "
    ''' <summary>
    ''' Label text is parsed with Convert.ToInt32, which throws on non-numeric text. RefreshCounts
    ''' writes InfoLabel12 and InfoLabel4 as plain integers, so it must run first.
    ''' </summary>
    Private Sub UpdateSizeFields()
       
        Call RefreshCounts()

        Call RecalculateCount()

        Dim columnCount As Integer = Convert.ToInt32(ColumnCountLabel.Text)
        Dim totalWidth As Integer = Convert.ToInt32(InfoLabel12.Text)

        ' For example, a total width of 300 gives 300 / 11.8333 = 25.35, then 25.35 / 25.4 =
        ' 0.998.
        Dim widthInInches As Single = (totalWidth / 11.833333333333334 / 25.4)

        Dim numBar As Integer = Convert.ToInt32(InfoLabel4.Text)

        Dim scaledWidth As Single = (columnCount * widthInInches)


    End Sub
#End Region

#Region " Get Max Pattern ID Width "
    ''' <summary>
    ''' Writes the row's total width to InfoLabel12 and its filled-slot count to InfoLabel4. It then
    ''' caps the count or gap label and LabelFooter so neither exceeds that count.
    ''' </summary>
    Private Sub RefreshCounts()

        'Max Width % Total Width
        InfoLabel12.Text = "0"

        Dim rowIndex As Integer = CurrentRow

        Dim totalWidth As Integer = 0
        Dim barCount As Integer = 0

        'max width
        totalWidth = CountFilledPages(rowIndex)
        ' Must be read after CountFilledPages, which sets _rowTotals for this row. Reversing the
        ' two reads a stale count.
        barCount = _rowTotals(rowIndex)

        InfoLabel12.Text = CStr(totalWidth)
        InfoLabel4.Text = CStr(barCount)

        Dim firstValue As Integer
        Dim secondValue As Integer
        ' Row 1 caps LabelCount and every other row caps ColumnGapLabel; LabelFooter is capped for
        ' all rows. CInt throws if any of these labels holds non-numeric text.
        If rowIndex = 1 Then
            firstValue = CInt(LabelCount.Text)
            secondValue = CInt(LabelFooter.Text)
            ' For example, with 5 filled slots a label showing 7 becomes 5, and one showing 3
            ' stays 3.
            If firstValue >= barCount Then
                'Set Max
                LabelCount.Text = CStr(barCount)
            End If
            If secondValue >= barCount Then
                'Set Max
                LabelFooter.Text = CStr(barCount)
            End If

        Else
            firstValue = CInt(ColumnGapLabel.Text)
            secondValue = CInt(LabelFooter.Text)
            If firstValue >= barCount Then
                'Set Max
                ColumnGapLabel.Text = CStr(barCount)
            End If
            If secondValue >= barCount Then
                'Set Max
                LabelFooter.Text = CStr(barCount)
            End If
        End If
    End Sub
#End Region

#Region " Total Width for each pattern ID - "
    ''' <summary>
    ''' Returns the summed width of slots whose width is above 0, and stores how many there were in
    ''' _rowTotals. For example, widths 40, 0 and 35 give 75 with a count of 2.
    ''' </summary>
    Private Function CountFilledPages(ByVal rowIndex As Integer) As Integer
        Dim numBar As Integer = 0
        Dim ciTotal As Integer = 0
        Dim slotIndex As Integer = 1
        Do While (slotIndex <= DefaultBeadCount)
            Dim slotWidth As Integer = ImageWidths(rowIndex, slotIndex)
            Dim hasWidth As Boolean = (slotWidth > 0)
            If hasWidth Then
                ciTotal = ciTotal + slotWidth
                numBar = numBar + 1
            End If
            slotIndex = slotIndex + 1
        Loop
        _rowTotals(rowIndex) = numBar
        'Return Total Width
        Return ciTotal
    End Function
#End Region

#Region " Get Max Height for PID "
    ''' <summary>
    ''' Returns the tallest height among slots 1 to DefaultBeadCount of the row, or 0 when none is
    ''' positive. For example, heights 20, 55 and 30 give 55.
    ''' </summary>
    Private Function GetMaxValue(ByVal rowIndex As Integer) As Integer
        Dim slotHeight As Integer = 0
        Dim ciRelay As Integer = 0
        Dim maxHeight As Integer = 0

        maxHeight = 0
        Dim slotIndex As Integer = 1
        Do While (slotIndex <= DefaultBeadCount)
            slotHeight = ImageHeights(rowIndex, slotIndex)
            Dim isTaller As Boolean = (maxHeight < slotHeight)
            If isTaller Then
                maxHeight = slotHeight
            End If
            slotIndex = slotIndex + 1
        Loop
        Return maxHeight
    End Function
#End Region

End Class
