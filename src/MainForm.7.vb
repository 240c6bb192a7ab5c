' Builds the bead order for the necklace preview from the picture slots in ImagePaths, writes the
' chosen file indexes into _imageOrder and returns how many were written; RefreshPreview renders
' the collage only when that count is positive. BuildLabelLayout reads one row of slots, maps
' paths to file indexes with FindFileIndex, and takes the pattern size from labels that
' RecalculateCount and RefreshCounts fill in. Linear mode repeats the colours in one run, mirror
' mode joins a forward half to a reversed half, and manual mode chains three runs over slot rows 1
' and 2 sized from the neck length. In manual mode CurrentRow is switched to 1 for the label reads
' and put back on both outcome paths.
Imports ImageBrowser.StringPool

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the length of the run written to _imageOrder. It returns 0 when no slot is filled,
    ''' when the run reaches _capacity, or when manual mode finds no width in row 2. It also fills
    ''' _layoutBeadPaths, _layoutBeadWidths and _slotBeadIndexes.
    ''' </summary>
    Private Function BuildLabelLayout() As Integer
        Dim panelCount As Integer
        Dim firstHalf(), secondHalf() As Integer
        Dim skipTop, skipBottom As Integer
        Dim beadIndexes() As Integer
        Dim panelStart, beadCount, beadIndex, panelEnd, extraCount, halfRows, lowerCards, firstCount, limit, topLimit, halfWidth As Integer
        Dim names(DefaultBeadCount + 1) As String
        Dim placementMode, direction, rowCount, bandCount, pageScore As Integer
        Dim reversedIndexes() As Integer
        Dim secondCount, secondWidth, panelStep, skipCount, savedRow, result, totalRows, columns As Integer
        Dim zoom As Single
        Dim outIndex, position, cornerHeight, lowerHeight, totalHeight As Integer
        Dim beadName, beadLabel, text1, text2 As String
        Dim totalWidth As Integer
        Dim text3, text4 As String
        Dim orderedNames(DefaultBeadCount + 1) As String
        Dim foundCount As Integer
        Dim nameIndex, index, row, col, band, card As Integer
        Dim topCards, bottomCards, fitCount, cornerRows, rowsPerBand, rowsPerScore, scoreValue As Integer
        Dim fittedSize, unitSize, requestedSize As Single
        beadIndexes = New Integer(1001) {}
        firstHalf = New Integer(1001) {}
        secondHalf = New Integer(1001) {}
        reversedIndexes = New Integer(1001) {}
        beadName = ""
        text1 = ""
        text2 = ""
        beadLabel = ""
        text3 = ""
        text4 = ""
        beadCount = 0
        panelCount = 2
        zoom = 0
        placementMode = 0
        ' Manual mode always lays out slot row 1, so the current row is switched to 1 before the
        ' counts are refreshed. It is restored only after the pattern labels have been read.
        If ManualModeRadio.Checked Then
            savedRow = CurrentRow
            CurrentRow = 1
            RefreshCounts()
        End If
        RecalculateCount()
        ClearLayoutBeads()
        beadCount = 0
        If ManualModeRadio.Checked Then
            ' Cells 1 to 12 map to slots 0 to 11. Empty cells are skipped, so names and
            ' _layoutBeadPaths can have gaps.
            For nameIndex = 1 To DefaultBeadCount
                beadLabel = ImagePaths(1, nameIndex)
                If beadLabel <> "" Then
                    names(nameIndex - 1) = beadLabel
                    _layoutBeadPaths(nameIndex - 1) = beadLabel
                    _layoutBeadWidths(nameIndex - 1) = ImageWidths(1, nameIndex)
                    beadCount = beadCount + 1
                End If
            Next
        Else
            ' Linear and mirror modes read the slots of the row the user is on.
            For nameIndex = 1 To DefaultBeadCount
                beadLabel = ImagePaths(CurrentRow, nameIndex)
                If beadLabel <> "" Then
                    names(nameIndex - 1) = beadLabel
                    _layoutBeadPaths(nameIndex - 1) = beadLabel
                    _layoutBeadWidths(nameIndex - 1) = ImageWidths(CurrentRow, nameIndex)
                    beadCount = beadCount + 1
                End If
            Next
        End If
        result = 0

        If beadCount > 0 Then
            ' Compacts the filled slots into beadIndexes in slot order, which closes the gaps:
            ' filled slots 1, 4 and 9 become entries 0, 1 and 2.
            foundCount = 0
            For nameIndex = 0 To DefaultBeadCount - 1
                If names(nameIndex) <> "" Then
                    orderedNames(foundCount) = names(nameIndex)
                    beadIndex = FindFileIndex(names(nameIndex))
                    beadIndexes(foundCount) = beadIndex
                    foundCount = foundCount + 1
                End If
            Next
            ' With beadIndexes A, B, C, reversedIndexes becomes C, B, A. Only the mirror second
            ' half uses it.
            outIndex = foundCount - 1

            'this reverses the order
            For index = 0 To foundCount - 1
                reversedIndexes(index) = beadIndexes(outIndex)
                outIndex = outIndex - 1
            Next

            ' Stores a file index for every slot of rows 1 and 2, or -1 for an empty slot. The
            ' manual runs read this, whichever row was scanned above.
            For row = 1 To 2
                For col = 1 To DefaultBeadCount
                    beadName = ImagePaths(row, col)
                    beadIndex = -1
                    If beadName <> "" Then
                        beadIndex = FindFileIndex(beadName)
                    End If
                    _slotBeadIndexes(row, col) = beadIndex
                Next
            Next

            ' These labels were filled by the recalculation above. totalWidth is the product of
            ' the first two, so 12 and 3 give 36.
            result = Convert.ToInt32(NumInPatternLabel.Text)
            columns = Convert.ToInt32(CalcPatternsLabel.Text)
            bandCount = Convert.ToInt32(PatternPixelsLabel.Text)
            totalWidth = result * columns

            ' The restore must wait until now, because in manual mode the labels just read hold
            ' the counts for row 1.
            If ManualModeRadio.Checked Then
                CurrentRow = savedRow
                RefreshCounts()
            End If
            totalRows = columns * bandCount
            halfWidth = Convert.ToInt32(totalWidth / 2) 'width of each half of pattern
            rowCount = result
            ' Convert.ToInt32 rounds halves to even, so a totalWidth of 7 gives halfWidth 4 and
            ' secondWidth 3, while 5 gives 2 and 3. In the same way, 3 columns give 2 halfRows, 4
            ' give 2 and 6 give 4.
            secondWidth = totalWidth - halfWidth
            halfRows = Convert.ToInt32((columns + 1) / 2)

            Select Case True
                Case LinearRadio.Checked
                    placementMode = 0
                Case MirrorRadio.Checked
                    placementMode = 1
            End Select

            ' Manual mode overrides whichever radio is set. If neither Linear nor Mirror is
            ' checked, the mode stays 0.
            Select Case True
                Case ManualModeRadio.Checked
                    placementMode = 2
            End Select

            If placementMode = 0 Or placementMode = 2 Then
                direction = 0
                limit = totalWidth
                skipTop = Convert.ToInt32(AddSubLeftBeadsLabel.Text)

                'set skip up or down
                skipCount = -1
                ' A negative skip of -n drops the first n positions, because only positions above
                ' skipCount (n-1) are kept. A positive skip of +n lengthens the run by n. With a
                ' limit of 10, a skip of -2 keeps positions 2 to 9 (8 entries) and a skip of +2
                ' keeps 12.
                If skipTop < 0 Then
                    skipCount = (skipTop * (-1)) - 1
                End If
                If skipTop > 0 Then
                    limit = limit + skipTop
                End If

                firstCount = 0
                outIndex = 0
                position = 0
                For band = 1 To columns + 5 ' add 5 for safety
                    For index = 0 To foundCount - 1
                        ' Position counts every colour visited, whether kept or skipped, and
                        ' nothing is added once it reaches the limit. Colours cycle in slot order,
                        ' so 3 colours with a limit of 7 give A B C A B C A.
                        If position < limit Then
                            If position > skipCount Then
                                beadIndex = beadIndexes(index)
                                ' Writes past the end of firstHalf are dropped, but firstCount
                                ' still counts them, so the length test below sees the full run.
                                If outIndex < firstHalf.Length Then firstHalf(outIndex) = beadIndexes(index)
                                firstCount = firstCount + 1
                                outIndex = outIndex + 1
                            End If
                            position = position + 1
                        End If
                    Next
                Next
                result = firstCount

                ' The length is checked only after the run has been built, and positions past
                ' the work array are only counted. If it is too long, the run is logged and
                ' discarded.
                If result < _capacity Then
                    Select Case True
                        Case ManualModeRadio.Checked
                            ' A pageScore of zero means row 2 has no widths, and the manual layout
                            ' then returns 0.
                            pageScore = SumSlotWidths(2)
                            If pageScore > 0 Then
                                ' Keeps the divisions below from dividing by zero.
                                If bandCount = 0 Then
                                    bandCount = 1
                                End If
                                rowsPerBand = Convert.ToInt32(totalRows / bandCount)
                                rowsPerScore = Convert.ToInt32(totalRows / pageScore)
                                scoreValue = pageScore
                                ' The width of pattern 2 in inches: a pageScore of 300 gives
                                ' about 0.998.
                                unitSize = CSng(scoreValue / 11.833333333333334 / 25.4)
                                ' An empty neck length is replaced with a stored default, and any
                                ' value over 36 is also replaced, before the text is parsed.
                                If NeckLengthTextBox.Text = "" Then
                                    NeckLengthTextBox.Text = DecodeString(4803)
                                End If
                                If Convert.ToSingle(NeckLengthTextBox.Text) > 36 Then NeckLengthTextBox.Text = DecodeString(24008)

                                requestedSize = Convert.ToSingle(NeckLengthTextBox.Text)
                                fitCount = 0
                                ' fitCount is the number of pattern-2 widths that fit the
                                ' requested length, rounded to the nearest. A unitSize of about
                                ' 0.998 with 18 requested gives 18.
                                If unitSize > 0 Then fitCount = Convert.ToInt32(requestedSize / unitSize)

                                topCards = CountFilledSlots(1)
                                bottomCards = CountFilledSlots(2)
                                fittedSize = fitCount * unitSize
                                ' CInt also rounds halves to even, so a fitCount of 18 gives
                                ' CInt(4.75) = 5 lower cards, and 2 halfRows give CInt(1.5) = 2
                                ' corner rows.
                                lowerCards = CInt((fitCount + 1) / 4)
                                cornerRows = CInt((halfRows + 1) / 2)

                                cornerHeight = cornerRows * bandCount * 2 ' height of area for personal and for corners
                                lowerHeight = lowerCards * pageScore
                                totalHeight = cornerHeight + lowerHeight
                                ' Each check raises one count by a single step. If the first bump
                                ' is not enough, the lower section gets one more card, and the
                                ' total can still fall short after both.
                                If totalHeight < totalRows Then
                                    cornerRows = cornerRows + 1
                                    cornerHeight = cornerRows * bandCount * 2
                                    totalHeight = cornerHeight + lowerHeight
                                End If
                                If totalHeight < totalRows Then
                                    lowerCards = lowerCards + 1
                                    lowerHeight = lowerCards * pageScore
                                    totalHeight = cornerHeight + lowerHeight
                                End If

                                ' The first top run covers the filled top slots once per corner
                                ' row, so 4 filled slots and 2 corner rows give 8 positions before
                                ' the skip is applied.
                                topLimit = topCards * cornerRows
                                skipTop = Convert.ToInt32(AddSubLeftBeadsLabel.Text)
                                skipCount = -1
                                If skipTop < 0 Then
                                    skipCount = (skipTop * (-1)) - 1
                                End If
                                If skipTop > 0 Then
                                    topLimit = topLimit + skipTop
                                End If

                                ' All three runs append to _imageOrder through the shared
                                ' outIndex. Position restarts for each run, and only filled slots
                                ' advance it.
                                position = 0
                                outIndex = 0
                                ' The four extra rounds leave room for a positive skip to lengthen
                                ' the run past slots times rows.
                                For band = 1 To cornerRows + 4
                                    For card = 1 To topCards
                                        beadName = ImagePaths(1, card)
                                        If beadName <> "" Then
                                            If position < topLimit AndAlso position > skipCount Then
                                                beadIndex = _slotBeadIndexes(1, card)
                                                _imageOrder(outIndex) = beadIndex
                                                outIndex = outIndex + 1
                                            End If
                                            position = position + 1
                                        End If
                                    Next
                                Next

                                ' The bottom run repeats the filled row-2 slots once for each
                                ' lower card.
                                limit = bottomCards * lowerCards
                                ' Each run takes its skip from its own label: AddSubLeftBeadsLabel for
                                ' the first top run, AddSubPattern2Label for the bottom run and
                                ' AddSubRightBeadsLabel for the second top run.
                                skipTop = Convert.ToInt32(AddSubPattern2Label.Text)
                                skipCount = -1
                                If skipTop < 0 Then
                                    skipCount = (skipTop * (-1)) - 1
                                End If
                                If skipTop > 0 Then
                                    limit = limit + skipTop
                                End If

                                position = 0
                                For band = 1 To lowerCards + 4
                                    For card = 1 To bottomCards
                                        beadName = ImagePaths(2, card)
                                        If beadName <> "" Then
                                            If position < limit AndAlso position > skipCount Then
                                                beadIndex = _slotBeadIndexes(2, card)
                                                _imageOrder(outIndex) = beadIndex
                                                outIndex = outIndex + 1
                                            End If
                                            position = position + 1
                                        End If
                                    Next
                                Next

                                ' The second top run has the same base length as the first but its
                                ' own skip.
                                limit = topCards * cornerRows
                                skipTop = Convert.ToInt32(AddSubRightBeadsLabel.Text)
                                skipCount = -1
                                If skipTop < 0 Then
                                    skipCount = (skipTop * (-1)) - 1
                                End If
                                If skipTop > 0 Then
                                    limit = limit + skipTop
                                End If

                                position = 0
                                panelStart = 1
                                panelEnd = topCards
                                panelStep = 1
                                If placementMode = 2 Then ' go from highest to lowest
                                    ' In this branch the mode is 2, so the second top run walks
                                    ' the slots from last to first, mirroring the first.
                                    panelStart = topCards
                                    panelEnd = 1
                                    panelStep = -1
                                End If
                                For band = 1 To cornerRows + 4
                                    For card = panelStart To panelEnd Step panelStep
                                        beadName = ImagePaths(1, card)
                                        If beadName <> "" Then
                                            If position < limit AndAlso position > skipCount Then
                                                beadIndex = _slotBeadIndexes(1, card)
                                                _imageOrder(outIndex) = beadIndex
                                                outIndex = outIndex + 1
                                            End If
                                            position = position + 1
                                        End If
                                    Next
                                Next
                                ' The combined length of the three runs.
                                result = outIndex
                            Else
                                result = 0
                            End If
                        Case Else
                            ' In linear mode the forward run is copied straight into _imageOrder.
                            For index = 0 To firstCount - 1
                                _imageOrder(index) = firstHalf(index)
                            Next
                    End Select
                Else
                    ' The rejected length is written into the log message, and the preview is not
                    ' drawn.
                    WriteLog(DecodeString(24296) & result & DecodeString(24367))
                    result = 0
                End If
            ElseIf totalWidth < _capacity Then
                direction = 1
                position = 0
                limit = halfWidth
                firstCount = 0
                skipTop = Convert.ToInt32(AddSubLeftBeadsLabel.Text)
                skipCount = -1
                firstCount = 0
                If skipTop < 0 Then
                    skipCount = (skipTop * (-1)) - 1
                End If
                If skipTop > 0 Then
                    limit = limit + skipTop
                End If

                outIndex = 0
                ' The first half uses the forward colour order and the AddSubLeftBeadsLabel skip. The
                ' second half uses the reversed order and the AddSubRightBeadsLabel skip.
                For band = 1 To halfRows + 4 ' add 4 for safety
                    For index = 0 To foundCount - 1
                        If position < limit Then
                            If position > skipCount Then
                                firstHalf(outIndex) = beadIndexes(index)
                                firstCount = firstCount + 1
                                outIndex = outIndex + 1
                            End If
                            position = position + 1
                        End If
                    Next
                Next
                ' halfWidth now holds the count actually produced, which a skip can make differ
                ' from the planned half.
                halfWidth = firstCount

                position = 0
                limit = secondWidth
                ' The second half takes its skip from the right label and its length from
                ' secondWidth.
                skipBottom = Convert.ToInt32(AddSubRightBeadsLabel.Text)
                skipCount = -1
                secondCount = 0
                If skipBottom < 0 Then
                    skipCount = (skipBottom * (-1)) - 1
                End If
                If skipBottom > 0 Then
                    limit = limit + skipBottom
                End If

                outIndex = 0
                extraCount = 0
                For band = 1 To halfRows + 4 ' add 4 for safety
                    For index = 0 To foundCount - 1
                        If position < limit Then
                            If position > skipCount Then
                                secondHalf(outIndex) = reversedIndexes(index)
                                secondCount = secondCount + 1
                                outIndex = outIndex + 1
                            End If
                            position = position + 1
                        End If
                    Next
                Next
                secondWidth = secondCount
                result = firstCount + secondCount

                ' The halves are joined with the second half starting at index firstCount. With
                ' colours A B C and a width of 7, this gives A B C A followed by C B A.
                position = 0
                For index = 0 To halfWidth - 1
                    _imageOrder(position) = firstHalf(index)
                    position = position + 1
                Next
                firstCount = position
                For index = 0 To secondWidth - 1
                    _imageOrder(position) = secondHalf(index)
                    position = position + 1
                Next
            Else
                WriteLog(DecodeString(24296) & totalWidth & DecodeString(24367))
                result = 0
            End If
        Else
            ' The no-bead path must also put the row back, since the manual switch happened before
            ' any slot was read.
            If ManualModeRadio.Checked Then
                CurrentRow = savedRow
                RefreshCounts()
            End If
            NumInPatternLabel.Text = DecodeString(12210) 'if a personal color is not available - no need to message the user about every pattern.
        End If

        Return result
    End Function

    Private Sub RefreshPreview()
        ' Draws only when at least one entry was laid out, so an empty or rejected layout leaves
        ' the picture box as it was.
        Dim layoutCount = BuildLabelLayout()
        If layoutCount > 0 Then RenderCollage(NecklaceMainPictureBox.Width, NecklaceMainPictureBox.Height, 0, 215, 0)
    End Sub
End Class
