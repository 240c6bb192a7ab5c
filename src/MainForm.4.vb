' Shows, removes and measures up to DefaultBeadCount bead pictures per pattern row, kept in
' parallel arrays indexed by row and slot (path, width, height, bead index, edge), with row 0 slot
' 0 holding the picture last shown in Bead00PictureBox. LoadAllPictures clears the twelve slot
' boxes and then calls LoadPictureIntoSlot for each slot. That call fills one box through
' SetSlotImage, updates Bead00PictureBox, records the file index, recomputes the labels through
' UpdateSizeFields and redraws through RenderPreviews. RemovePicture does the reverse for one
' slot, and the button helpers only recolour a single Select button. Most of these methods read
' CurrentRow, so it must name the intended row first.
Partial Class MainForm
    Inherits Form

#Region " Which Pattern ID is clicked "
    ''' <summary>
    ''' Resets one row's stored slot data, its preview box and its filled-slot total. It clears the
    ''' on-screen boxes only when that row is CurrentRow, so clearing a background row leaves the
    ''' visible beads untouched.
    ''' </summary>
    Private Sub ClearSlotData(ByVal rowIndex As Integer)
        'One Paint Over All
        If rowIndex = CurrentRow Then
            'remove the image from Paint Box 1-12
            Bead01PictureBox.Image = Nothing
            Bead02PictureBox.Image = Nothing
            Bead03PictureBox.Image = Nothing
            Bead04PictureBox.Image = Nothing
            Bead05PictureBox.Image = Nothing
            Bead06PictureBox.Image = Nothing
            Bead07PictureBox.Image = Nothing
            Bead08PictureBox.Image = Nothing
            Bead09PictureBox.Image = Nothing
            Bead10PictureBox.Image = Nothing
            Bead11PictureBox.Image = Nothing
            Bead12PictureBox.Image = Nothing

            ' The five larger preview boxes are emptied together with the slot boxes, so a cleared
            ' current row leaves no picture of its old pattern anywhere on screen.
            NecklaceMainPictureBox.Image = Nothing
            BookMarkPictureBox.Image = Nothing
            NecklaceCirPictureBox.Image = Nothing
            LinearPictureBox.Image = Nothing
            Linear1PictureBox.Image = Nothing

        End If
        'same image location - Off all image 
        Dim slotIndex As Integer = 1
        ' Slots run from 1 to DefaultBeadCount. Index 0 is left alone here, so the row-0, slot-0
        ' record of the shown picture survives a clear.
        Do While (slotIndex <= DefaultBeadCount)
            ImagePaths(rowIndex, slotIndex) = ""
            ImageWidths(rowIndex, slotIndex) = 0
            ImageHeights(rowIndex, slotIndex) = 0
            _slotBeadIndexes(rowIndex, slotIndex) = 0
            ' Edges reset to -1, while every other array resets to 0 or an empty string. Code that
            ' tests the edge of an empty slot will see -1, not 0.
            _slotEdges(rowIndex, slotIndex) = -1

            slotIndex = slotIndex + 1
        Loop

        'Remove Image from Preview Box 
        ' Row 1 clears Preview1PictureBox, row 2 clears Preview2PictureBox, and any other row
        ' clears neither.
        Select Case True
            Case rowIndex = 1
                Preview1PictureBox.Image = Nothing
            Case rowIndex = 2
                Preview2PictureBox.Image = Nothing
        End Select

        'Off Total Photo
        _rowTotals(rowIndex) = 0

    End Sub


#End Region

#Region "reset location"
    ''' <summary>
    ''' Redraws the twelve slot boxes from stored data. Every box is emptied first, and
    ''' LoadPictureIntoSlot only assigns a box whose file exists, so slots with missing or empty
    ''' paths stay blank rather than keeping an older picture.
    ''' </summary>
    Public Sub LoadAllPictures(ByVal rowIndex As Integer)
        'remove image - Block 1-12
        Bead01PictureBox.Image = Nothing
        Bead02PictureBox.Image = Nothing
        Bead03PictureBox.Image = Nothing
        Bead04PictureBox.Image = Nothing
        Bead05PictureBox.Image = Nothing
        Bead06PictureBox.Image = Nothing
        Bead07PictureBox.Image = Nothing
        Bead08PictureBox.Image = Nothing
        Bead09PictureBox.Image = Nothing
        Bead10PictureBox.Image = Nothing
        Bead11PictureBox.Image = Nothing
        Bead12PictureBox.Image = Nothing
        
        ' Nothing is loaded unless SumSlotWidths returns more than zero.
        If SumSlotWidths(rowIndex) > 0 Then
            ' Slots load in ascending order, so Bead00PictureBox and the row-0, slot-0 record end
            ' up holding the highest-numbered slot whose file exists. For example, if only slots 3
            ' and 7 exist, both end up showing slot 7. Each call also runs RenderPreviews, so a
            ' full reload renders up to twelve times.
            LoadPictureIntoSlot(1, rowIndex)
            LoadPictureIntoSlot(2, rowIndex)
            LoadPictureIntoSlot(3, rowIndex)
            LoadPictureIntoSlot(4, rowIndex)
            LoadPictureIntoSlot(5, rowIndex)
            LoadPictureIntoSlot(6, rowIndex)
            LoadPictureIntoSlot(7, rowIndex)
            LoadPictureIntoSlot(8, rowIndex)
            LoadPictureIntoSlot(9, rowIndex)
            LoadPictureIntoSlot(10, rowIndex)
            LoadPictureIntoSlot(11, rowIndex)
            LoadPictureIntoSlot(12, rowIndex)
        End If

    End Sub
#End Region
#Region " Get Image for each same pattern ID "
    ''' <summary>
    ''' Loads one slot of CurrentRow into its own box and into Bead00PictureBox. Slots above
    ''' DefaultBeadCount do nothing at all, not even RenderPreviews.
    ''' </summary>
    Private Sub LoadPictureIntoSlot(ByVal slotIndex As Integer, ByVal rowIndex As Integer)
        ' Stays empty when the slot is above DefaultBeadCount, and in that case the whole body is
        ' skipped.
        Dim imagePath As String = ""

        If slotIndex <= DefaultBeadCount Then
            ' Paths and sizes are read from CurrentRow. The bead index is also written back to
            ' CurrentRow.
            Dim currentRowIndex As Integer = CurrentRow
            imagePath = ImagePaths(currentRowIndex, slotIndex)
            ' A missing file, including an empty path, skips the box update and the size
            ' recalculation, but RenderPreviews below still runs.
            If System.IO.File.Exists(imagePath) Then
                Dim nWidth As Integer = ImageWidths(currentRowIndex, slotIndex)
                Dim nheight As Integer = ImageHeights(currentRowIndex, slotIndex)

                ' SetSlotImage catches its own errors, so a failure there still lets
                ' Bead00PictureBox and the stored values update.
                SetSlotImage(slotIndex, imagePath)

                'show image in paint box 
                Try

                    ' The new image is assigned before the old one is disposed, so the box never
                    ' points at a disposed image. If FromFile throws, the old image is kept and
                    ' the catch below logs the error.
                    Dim previous As Image = Bead00PictureBox.Image
                    Bead00PictureBox.Image = Image.FromFile(imagePath)
                    If previous IsNot Nothing Then previous.Dispose()
                    
                    'store image path
                    ImagePaths(0, 0) = imagePath
                    ' Together with the path set just above, row 0 slot 0 becomes the record of
                    ' whatever Bead00PictureBox now shows. Its width and height are copied from
                    ' the slot's stored sizes, not measured from the loaded image.
                    ImageWidths(0, 0) = nWidth
                    ImageHeights(0, 0) = nheight

                    ' The index returned by FindFileIndex overwrites the slot's stored bead index
                    ' each time the slot is loaded.
                    Dim fileIndex As Integer = FindFileIndex(imagePath)
                    _slotBeadIndexes(currentRowIndex, slotIndex) = fileIndex

                    ' Runs after the image and index are stored, so the recounted totals and
                    ' labels include this slot's width.
                    UpdateSizeFields()

                    'tool tips
                    HintTooltip.SetToolTip(Bead00PictureBox, System.IO.Path.GetFileName(imagePath))

                    ' RefreshPreview runs only while the checkbox is ticked. Otherwise the larger
                    ' preview waits for its own trigger.
                    If AutoRefreshCheckBox.Checked Then
                        Call RefreshPreview()
                    End If

                Catch ex As Exception
                    ' Any failure inside the block lands here, including from UpdateSizeFields or
                    ' RefreshPreview. Steps after the failing line are skipped, so, for example, a
                    ' failed FromFile leaves the row-0, slot-0 record unchanged.
                    WriteLog("LOAD Image Error")
                End Try
            End If
            ' Runs even when the file was missing, so the preview boxes always reflect the current
            ' stored state of the row.
            RenderPreviews()
        End If
    End Sub
#End Region
#Region " Paint Image to Paint Box "
    ''' <summary>
    ''' Slot-to-box map: 1 to 6 are Bead01PictureBox down to Bead06PictureBox, 7 to 9 are
    ''' Bead07PictureBox down to Bead09PictureBox, then Bead10PictureBox, Bead11PictureBox and Bead12PictureBox.
    ''' Slots outside 1 to 12 change nothing.
    ''' </summary>
    Private Sub SetSlotImage(ByVal slotIndex As Integer, ByVal imagePath As String)
        ' Slots above DefaultBeadCount are rejected here. A zero or negative slot passes this
        ' check but matches no case, so it also changes nothing.
        If slotIndex <= DefaultBeadCount Then
            Try
            Select Case slotIndex
                Case Is = 1
                        'BLOCK1
                        If Bead01PictureBox.Image IsNot Nothing Then Bead01PictureBox.Image.Dispose()
                        ' The old image is disposed and the property cleared before loading. If
                        ' FromFile then throws, the box is left empty instead of holding a
                        ' disposed image.
                        Bead01PictureBox.Image = Nothing
                        Bead01PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 2
                        'BLOCK2
                        If Bead02PictureBox.Image IsNot Nothing Then Bead02PictureBox.Image.Dispose()
                        Bead02PictureBox.Image = Nothing
                        Bead02PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 3
                        'BLOCK3
                        If Bead03PictureBox.Image IsNot Nothing Then Bead03PictureBox.Image.Dispose()
                        Bead03PictureBox.Image = Nothing
                        Bead03PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 4
                        'BLOCK4
                        If Bead04PictureBox.Image IsNot Nothing Then Bead04PictureBox.Image.Dispose()
                        Bead04PictureBox.Image = Nothing
                        Bead04PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 5
                        'BLOCK5
                        If Bead05PictureBox.Image IsNot Nothing Then Bead05PictureBox.Image.Dispose()
                        Bead05PictureBox.Image = Nothing
                        Bead05PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 6
                        'BLOCK6
                        If Bead06PictureBox.Image IsNot Nothing Then Bead06PictureBox.Image.Dispose()
                        Bead06PictureBox.Image = Nothing
                        Bead06PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 7
                        'BLOCK7
                        If Bead07PictureBox.Image IsNot Nothing Then Bead07PictureBox.Image.Dispose()
                        Bead07PictureBox.Image = Nothing
                        Bead07PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 8
                        'BLOCK8
                        If Bead08PictureBox.Image IsNot Nothing Then Bead08PictureBox.Image.Dispose()
                        Bead08PictureBox.Image = Nothing
                        Bead08PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 9
                        'BLOCK9
                        If Bead09PictureBox.Image IsNot Nothing Then Bead09PictureBox.Image.Dispose()
                        Bead09PictureBox.Image = Nothing
                        Bead09PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 10
                        'BLOCK10
                        If Bead10PictureBox.Image IsNot Nothing Then Bead10PictureBox.Image.Dispose()
                        Bead10PictureBox.Image = Nothing
                        Bead10PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 11
                        'BLOCK11
                        If Bead11PictureBox.Image IsNot Nothing Then Bead11PictureBox.Image.Dispose()
                        Bead11PictureBox.Image = Nothing
                        Bead11PictureBox.Image = Image.FromFile(imagePath)
                        
                Case Is = 12
                        'BLOCK12
                        If Bead12PictureBox.Image IsNot Nothing Then Bead12PictureBox.Image.Dispose()
                        Bead12PictureBox.Image = Nothing
                        Bead12PictureBox.Image = Image.FromFile(imagePath)
                End Select
            Catch ex As Exception
                ' The log line carries the slot number and path, so a failed load can be matched
                ' to its file. The exception itself is not rethrown.
                WriteLog("Load Image " & CStr(slotIndex) & " Error " & imagePath)
            End Try
        End If
    End Sub
#End Region

#Region " When repeat click the Pattern - remove image and turn off the flag "
    ''' <summary>
    ''' Empties one slot of CurrentRow: box, tooltip, path and sizes. Unlike ClearSlotData,
    ''' _slotBeadIndexes and _slotEdges keep their values.
    ''' </summary>
    Private Sub RemovePicture(ByVal slotIndex As Integer)
        ' The box and its tooltip are cleared first. The stored path and sizes for CurrentRow are
        ' emptied after.
        ClearSlotImage(slotIndex)
        Dim rowIndex As Integer = CurrentRow
        ImagePaths(rowIndex, slotIndex) = ""
        ImageWidths(rowIndex, slotIndex) = 0
        ImageHeights(rowIndex, slotIndex) = 0
        ' The width is zeroed before this call so SumFilledSlotWidths drops the slot from the count
        ' and the total.
        UpdateSizeFields()
        ' Runs after the counts are refreshed, so the preview is drawn without the removed slot.
        RenderPreviews()

        ' As in LoadPictureIntoSlot, the larger preview is only rebuilt when auto-refresh is
        ' ticked.
        If AutoRefreshCheckBox.Checked Then
            Call RefreshPreview()
        End If

    End Sub
#End Region
#Region " Remove Image from Paint Box - Pattern ID "
    ''' <summary>
    ''' Empties one slot box and resets its tooltip to a placeholder. Slots outside 1 to 12 fall
    ''' through the Select, so nothing changes for them.
    ''' </summary>
    Private Sub ClearSlotImage(ByVal slotIndex As Integer)

        ' The placeholder is the slot number placed between two pooled strings. SetPictureTooltip
        ' builds the same text, so an empty slot reads the same whichever method cleared it.
        Dim tipText As String = StringPool.DecodeString(23732) + CStr(slotIndex) + StringPool.DecodeString(23777)
        Try

                Select Case slotIndex
                    Case Is = 1
                        'BLOCK1
                        Bead01PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead01PictureBox, tipText)
                        
                    Case Is = 2
                        'BLOCK2
                        Bead02PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead02PictureBox, tipText)
                        
                        
                    Case Is = 3
                        'BLOCK3
                        Bead03PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead03PictureBox, tipText)
                        
                    Case Is = 4
                        'BLOCK4
                        Bead04PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead04PictureBox, tipText)
                        
                    Case Is = 5
                        'BLOCK5
                        Bead05PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead05PictureBox, tipText)
                        
                    Case Is = 6
                        'BLOCK6
                        Bead06PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead06PictureBox, tipText)
                        
                    Case Is = 7
                        'BLOCK7
                        Bead07PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead07PictureBox, tipText)
                        
                    Case Is = 8
                        'BLOCK8
                        Bead08PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead08PictureBox, tipText)
                        
                    Case Is = 9
                        'BLOCK9
                        Bead09PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead09PictureBox, tipText)
                        
                    Case Is = 10
                        'BLOCK10
                        Bead10PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead10PictureBox, tipText)
                        
                    Case Is = 11
                        'BLOCK11
                        Bead11PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead11PictureBox, tipText)
                        
                    Case Is = 12
                        'BLOCK12
                        Bead12PictureBox.Image = Nothing
                            HintTooltip.SetToolTip(Bead12PictureBox, tipText)
                        
                End Select

        Catch ex As Exception
            ' Only the slot number is logged. The exception is swallowed, so the caller goes on to
            ' clear the stored data regardless.
            WriteLog("Remove Image pattern " & CStr(slotIndex))
            
        End Try

    End Sub
#End Region

#Region " Set Tool Tip for each Paint Box "
    ''' <summary>
    ''' Sets a slot box's tooltip to the file name when the file exists, and otherwise to the same
    ''' numbered placeholder used by ClearSlotImage.
    ''' </summary>
    Private Sub SetPictureTooltip(ByVal slotIndex As Integer, ByVal imagePath As String)
        Dim tipText As String = StringPool.DecodeString(23732) + CStr(slotIndex) + StringPool.DecodeString(23777)
        ' For example, a path of beads\red.png that exists gives the tooltip red.png. A missing
        ' file or an empty path keeps the placeholder.
        If System.IO.File.Exists(imagePath) Then
            tipText = System.IO.Path.GetFileName(imagePath)
        End If

        ' The same slot-to-box order as SetSlotImage. A slot outside 1 to 12 sets no tooltip.
        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                HintTooltip.SetToolTip(Bead01PictureBox, tipText)
            Case Is = 2
                'BLOCK2
                HintTooltip.SetToolTip(Bead02PictureBox, tipText)
            Case Is = 3
                'BLOCK3
                HintTooltip.SetToolTip(Bead03PictureBox, tipText)
            Case Is = 4
                'BLOCK4
                HintTooltip.SetToolTip(Bead04PictureBox, tipText)
            Case Is = 5
                'BLOCK5
                HintTooltip.SetToolTip(Bead05PictureBox, tipText)
            Case Is = 6
                'BLOCK6
                HintTooltip.SetToolTip(Bead06PictureBox, tipText)
            Case Is = 7
                'BLOCK7
                HintTooltip.SetToolTip(Bead07PictureBox, tipText)
            Case Is = 8
                'BLOCK8
                HintTooltip.SetToolTip(Bead08PictureBox, tipText)
            Case Is = 9
                'BLOCK9
                HintTooltip.SetToolTip(Bead09PictureBox, tipText)
            Case Is = 10
                'BLOCK10
                HintTooltip.SetToolTip(Bead10PictureBox, tipText)
            Case Is = 11
                'BLOCK11
                HintTooltip.SetToolTip(Bead11PictureBox, tipText)
            Case Is = 12
                'BLOCK12
                HintTooltip.SetToolTip(Bead12PictureBox, tipText)
        End Select
    End Sub
#End Region

#Region " Repeat Color for each Pattern ID = Current Pattern ID "
    ''' <summary>
    ''' Slot-to-button map: 1 to 6 are Select01Button down to Select06Button, 7 to 9 are
    ''' Select07Button, Select08Button and Select09Button, then Select10Button, Select11Button and
    ''' Select12Button. Only that button changes; the others keep their colour.
    ''' </summary>
    Private Sub HighlightSlot(ByVal slotIndex As Integer)
        ' A slot outside 1 to 12 recolours nothing. Resetting the other buttons is left to the
        ' caller.
        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                Select01Button.BackColor = SystemColors.Highlight
            Case Is = 2
                'BLOCK2
                Select02Button.BackColor = SystemColors.Highlight
            Case Is = 3
                'BLOCK3
                Select03Button.BackColor = SystemColors.Highlight
            Case Is = 4
                'BLOCK4
                Select04Button.BackColor = SystemColors.Highlight
            Case Is = 5
                'BLOCK5
                Select05Button.BackColor = SystemColors.Highlight
            Case Is = 6
                'BLOCK6
                Select06Button.BackColor = SystemColors.Highlight
            Case Is = 7
                'BLOCK7
                Select07Button.BackColor = SystemColors.Highlight
            Case Is = 8
                'BLOCK8
                Select08Button.BackColor = SystemColors.Highlight
            Case Is = 9
                'BLOCK9
                Select09Button.BackColor = SystemColors.Highlight
            Case Is = 10
                'BLOCK10
                Select10Button.BackColor = SystemColors.Highlight
            Case Is = 11
                'BLOCK11
                Select11Button.BackColor = SystemColors.Highlight
            Case Is = 12
                'BLOCK12
                Select12Button.BackColor = SystemColors.Highlight
        End Select
    End Sub
#End Region
#Region " Set Current Color Pattern - LightSkyBlue "
    ''' <summary>
    ''' Same slot-to-button order as HighlightSlot but with LightSkyBlue. It only sets the one
    ''' button, so clearing an earlier mark has to be done by the caller.
    ''' </summary>
    Private Sub MarkSlotSkyBlue(ByVal slotIndex As Integer)

        Select Case slotIndex
            Case Is = 1
                'BLOCK1
                Select01Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 2
                'BLOCK2
                Select02Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 3
                'BLOCK3
                Select03Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 4
                'BLOCK4
                Select04Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 5
                'BLOCK5
                Select05Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 6
                'BLOCK6
                Select06Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 7
                'BLOCK7
                Select07Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 8
                'BLOCK8
                Select08Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 9
                'BLOCK9
                Select09Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 10
                'BLOCK10
                Select10Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 11
                'BLOCK11
                Select11Button.BackColor = System.Drawing.Color.LightSkyBlue
            Case Is = 12
                'BLOCK12
                Select12Button.BackColor = System.Drawing.Color.LightSkyBlue
        End Select
    
    End Sub
#End Region

#Region " Check Same Pattern - get Max Width & height - calculate Total and average "
    ''' <summary>
    ''' Label text is parsed with Convert.ToInt32, which throws on non-numeric text. RefreshCounts
    ''' writes PatternPixelsLabel and NumInPatternLabel as plain integers, so it must run first.
    ''' </summary>
    Private Sub UpdateSizeFields()
       
        ' Rewrites PatternPixelsLabel and NumInPatternLabel from CurrentRow's stored widths before
        ' they are parsed below.
        Call RefreshCounts()

        ' CalcPatternsLabel is read only after RecalculateCount has run.
        Call RecalculateCount()

        ' Any label holding empty or non-numeric text makes Convert.ToInt32 throw here. When
        ' called from LoadPictureIntoSlot, that exception is caught and logged there.
        Dim columnCount As Integer = Convert.ToInt32(CalcPatternsLabel.Text)
        Dim totalWidth As Integer = Convert.ToInt32(PatternPixelsLabel.Text)

        ' The pixel total is divided by 11.8333… and then by 25.4, the millimetres in an inch. For
        ' example, 284 gives 284 / 11.8333 = 24, then 24 / 25.4 ≈ 0.945. The Double result is
        ' narrowed to Single.
        Dim widthInInches As Single = (totalWidth / 11.833333333333334 / 25.4)

        Dim numBar As Integer = Convert.ToInt32(NumInPatternLabel.Text)

        ' Multiplies the per-pattern width by the column count. For example, 3 × 0.945 ≈ 2.835.
        Dim scaledWidth As Single = (columnCount * widthInInches)


    End Sub
#End Region

#Region " Get Max Pattern ID Width "
    ''' <summary>
    ''' Writes the row's total width to PatternPixelsLabel and its filled-slot count to NumInPatternLabel. It then
    ''' caps the count or gap label and AddSubRightBeadsLabel so neither exceeds that count.
    ''' </summary>
    Private Sub RefreshCounts()

        'Max Width % Total Width
        PatternPixelsLabel.Text = "0"

        ' All counting uses CurrentRow, not a parameter, so it must already point at the row being
        ' edited.
        Dim rowIndex As Integer = CurrentRow

        Dim totalWidth As Integer = 0
        Dim barCount As Integer = 0

        'max width
        totalWidth = SumFilledSlotWidths(rowIndex)
        ' Must be read after SumFilledSlotWidths, which sets _rowTotals for this row. Reversing the
        ' two reads a stale count.
        barCount = _rowTotals(rowIndex)

        ' Both labels are written as plain integers, which is what the Convert.ToInt32 calls in
        ' UpdateSizeFields rely on.
        PatternPixelsLabel.Text = CStr(totalWidth)
        NumInPatternLabel.Text = CStr(barCount)

        Dim firstValue As Integer
        Dim secondValue As Integer
        ' Row 1 caps AddSubLeftBeadsLabel and every other row caps AddSubPattern2Label; AddSubRightBeadsLabel is capped for
        ' all rows. CInt throws if any of these labels holds non-numeric text.
        If rowIndex = 1 Then
            firstValue = CInt(AddSubLeftBeadsLabel.Text)
            secondValue = CInt(AddSubRightBeadsLabel.Text)
            ' The test uses greater than or equal to. A value equal to the count is rewritten
            ' unchanged, and a larger one is lowered. For example, with a count of 4, a label
            ' reading 6 becomes 4 and one reading 2 stays 2.
            If firstValue >= barCount Then
                'Set Max
                AddSubLeftBeadsLabel.Text = CStr(barCount)
            End If
            If secondValue >= barCount Then
                'Set Max
                AddSubRightBeadsLabel.Text = CStr(barCount)
            End If

        Else
            firstValue = CInt(AddSubPattern2Label.Text)
            secondValue = CInt(AddSubRightBeadsLabel.Text)
            If firstValue >= barCount Then
                'Set Max
                AddSubPattern2Label.Text = CStr(barCount)
            End If
            If secondValue >= barCount Then
                'Set Max
                AddSubRightBeadsLabel.Text = CStr(barCount)
            End If
        End If
    End Sub
#End Region

#Region " Total Width for each pattern ID - "
    ''' <summary>
    ''' Returns the summed width of the row's filled slots. As a side effect it stores how many
    ''' slots were filled in _rowTotals for that row, which RefreshCounts reads right after.
    ''' </summary>
    Private Function SumFilledSlotWidths(ByVal rowIndex As Integer) As Integer
        Dim filledCount As Integer = 0
        Dim totalWidth As Integer = 0
        Dim slotIndex As Integer = 1
        ' Slot 0 is never counted. For example, widths 30, 0 and 25 in slots 1 to 3 give a total
        ' of 55 and a count of 2.
        Do While (slotIndex <= DefaultBeadCount)
            Dim slotWidth As Integer = ImageWidths(rowIndex, slotIndex)
            If slotWidth > 0 Then
                totalWidth = totalWidth + slotWidth
                filledCount = filledCount + 1
            End If
            slotIndex = slotIndex + 1
        Loop
        ' Overwritten on every call, so the count always matches the widths read in this pass. A
        ' row with no widths above zero stores 0.
        _rowTotals(rowIndex) = filledCount
        'Return Total Width
        Return totalWidth
    End Function
#End Region

#Region " Get Max Height for PID "
    ''' <summary>
    ''' Returns the tallest stored height among slots 1 to DefaultBeadCount of the given row, or 0
    ''' when none is above zero.
    ''' </summary>
    Private Function GetMaxSlotHeight(ByVal rowIndex As Integer) As Integer
        Dim slotHeight As Integer = 0
        Dim maxHeight As Integer = 0

        Dim slotIndex As Integer = 1
        Do While (slotIndex <= DefaultBeadCount)
            slotHeight = ImageHeights(rowIndex, slotIndex)
            ' Strict less-than keeps the first maximum. For example, heights 40, 55 and 0 give 55.
            If maxHeight < slotHeight Then
                maxHeight = slotHeight
            End If
            slotIndex = slotIndex + 1
        Loop
        Return maxHeight
    End Function
#End Region

End Class
