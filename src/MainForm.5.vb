Imports System.IO

Partial Public NotInheritable Class MainForm
    Inherits Form

    Private Sub RecalculateCount()

        'set the number of beads in the cuff
        Dim beadCount As Integer = Convert.ToInt32(PatternPixelsLabel.Text)
        ' 142 beads give 142 / 11.8333 = 12.0, then 12 / 25.4 = 0.4724.
        Dim strandWidth As Single = beadCount / 11.83333333333333333333 / 25.4
        If NeckLengthTextBox.Text = "" Then NeckLengthTextBox.Text = "4803"
        ' Text that is not a number throws here.
        If Convert.ToSingle(NeckLengthTextBox.Text) > 36.0 Then NeckLengthTextBox.Text = "24008"
        Dim maxWidth As Single = Convert.ToSingle(NeckLengthTextBox.Text)

        'determine the maximum number of strands that will fit
        Dim maxStrands As Integer = 0
        ' Assigning a Single to an Integer rounds to the nearest whole number; 4.0 / 0.4724 = 8.47
        ' gives 8. Zero beads leave 0 rather than dividing by zero.
        If strandWidth > 0.0 Then maxStrands = maxWidth / strandWidth
        CalcPatternsLabel.Text = maxStrands
        'get the number of strands in the pattern
        Dim patternStrands As Integer = Convert.ToInt32(NumInPatternLabel.Text)
        Dim totalWidth As Single = maxStrands * strandWidth

    End Sub

    Private Sub OnSaveBeadFileMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBeadFileMenuItem.Click
        Dim saveResult As Integer = SaveListToFile()
    End Sub

    Private Sub OnBeadFoldersQuitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeadFoldersQuitButton.Click
        ConfirmExit()
    End Sub

    Private Sub UpdateImageTooltip()
        If Bead00PictureBox.Image IsNot Nothing Then
            Dim imagePath As String = ImagePaths(0, 0)
            Dim fileName As String = System.IO.Path.GetFileName(imagePath)
            HintTooltip.SetToolTip(Bead00PictureBox, fileName)
        End If
    End Sub

    Private Function SaveListToFile() As Integer
        Dim saved As Integer = 0
        FileSaveDialog.Title = "Save File"
        FileSaveDialog.Filter = "BBP files (*.bbp)|*.bbp*"
        FileSaveDialog.FilterIndex = 1
        FileSaveDialog.OverwritePrompt = True
        Dim result As DialogResult = FileSaveDialog.ShowDialog()
        ' Any result other than Cancel writes the file.
        If result <> Windows.Forms.DialogResult.Cancel Then
            Dim lastIndex As Integer = BuildSaveData()
            ' StreamWriter replaces an existing file with this name.
            Dim myFile As New StreamWriter(FileSaveDialog.FileName)
            For index As Integer = 0 To lastIndex
                myFile.WriteLine(_patternLines(index))
            Next
            myFile.Close()
            myFile.Dispose()
            saved = 1
            Me.Text = "Bunch-a-Bead Design - " & ActivationStatus & " (" & FileSaveDialog.FileName & ")"
        End If
        ' 1 means written, 0 means cancelled.
        Return saved
    End Function

    Private Sub OnAutoPatternChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPatternCheckBox.CheckedChanged
        ReloadPreservingCheck()
    End Sub

    Private Function FindEntryIndex(ByVal target As String) As Integer
        Dim found As Integer = -1
        ' The bound is inclusive. Empty entries are skipped, so an empty target never matches; the
        ' first match wins on duplicates, and -1 means not found.
        For index As Integer = 0 To MaxImageCount
            Dim entry As String = _beadFilePaths(index)
            If entry <> "" Then
                If entry = target Then found = index : Exit For
            End If
        Next
        Return found
    End Function

    Private Sub OnAutoMakeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoMakeButton.Click
        ReloadPreservingCheck()
    End Sub

    Private Sub ReloadPreservingCheck()
        Dim wasChecked As Integer = 0
        If AutoRefreshCheckBox.Checked Then wasChecked = 1
        ' The reload runs with the box cleared, and it is set again only if it was checked before.
        AutoRefreshCheckBox.Checked = False
        ShuffleAndLoadImages()
        RenderPreviews()
        If wasChecked = 1 Then AutoRefreshCheckBox.Checked = True
    End Sub

    Private Sub ClampRangeInputs()
        Dim minValue As Integer = Convert.ToInt32(MinBeadsTextBox.Text)
        Dim maxValue As Integer = Convert.ToInt32(MaxBeadsTextBox.Text)
        Dim limit As Integer = 7
        ' The limit is DefaultBeadCount \ 2 + 1, so a mirrored layout of n strands, which uses 2n
        ' - 2 slots, still fits; 12 beads give 7, and 7 * 2 - 2 = 12. Counts not listed keep 7.
        Select Case DefaultBeadCount
            Case 12 : limit = 7
            Case 11 : limit = 6
            Case 10 : limit = 6
            Case 9 : limit = 5
            Case 8 : limit = 5
            Case 7 : limit = 4
            Case 6 : limit = 4
            Case 5 : limit = 3
            Case 4 : limit = 3
        End Select
        ' The maximum is capped at DefaultBeadCount, then the minimum at the maximum; the large
        ' layout caps both at the limit.
        If maxValue > DefaultBeadCount Then maxValue = DefaultBeadCount : MaxBeadsTextBox.Text = maxValue
        If minValue > maxValue Then minValue = maxValue : MinBeadsTextBox.Text = minValue
        If maxValue < minValue Then maxValue = minValue
        If minValue > maxValue Then minValue = maxValue
        If AutoSymmetricRadio.Checked = True Then
            If minValue > limit Then minValue = limit
            If maxValue > limit Then maxValue = limit
        End If
        MinBeadsTextBox.Text = minValue
        MaxBeadsTextBox.Text = maxValue
    End Sub

    Private Sub ShuffleAndLoadImages()
        Dim fileName As String
        'create temporary names of files that we want to move
        Dim maxFiles As Integer = 202
        ' Both arrays hold 203 names; more non-empty entries in the range overflow candidates.
        Dim candidates(maxFiles) As String
        Dim compacted(maxFiles) As String

        Dim candidateCount As Integer = 0
        Dim chosen(12) As String
        Dim slotNames(12) As String
        Dim placedCount As Integer = 0
        Dim firstIndex As Integer = 0
        Dim clearIndex As Integer
        Dim position As Integer = 0
        Dim pickIndex As Integer
        Dim slotPath As String
        Dim lastIndex As Integer = _lastBeadFileIndex + 1
        If AutoPatternCheckBox.Checked Then
            ' In recursive mode only this folder's block is used, from _folderStarts(i) up to
            ' _folderStarts(i + 1) - 1. An unknown folder keeps the full range.
            Dim folderIndex As Integer = FindFolderIndex(CurrentBeadFolder)
            If folderIndex >= 0 Then
                firstIndex = _folderStarts(folderIndex)
                lastIndex = _folderStarts(folderIndex + 1)
            End If
        End If


        Dim targetIndex As Integer = 0
        For index As Integer = firstIndex To lastIndex - 1
            fileName = _beadFilePaths(index)
            If fileName <> "" Then
                candidates(targetIndex) = _beadFilePaths(index)
                candidateCount += 1
                targetIndex += 1
            End If
        Next
        ClampRangeInputs()
        Dim minStrands As Integer = Convert.ToInt32(MinBeadsTextBox.Text)
        Dim maxStrands As Integer = Convert.ToInt32(MaxBeadsTextBox.Text)
        ' The list is backed up before the reload and restored after it. The pattern labels are
        ' also saved here and written back afterwards, so the reload does not leave them changed.
        CopyListToBackup()

        'get the deisgn datanames
        Dim savedCount As String = AddSubLeftBeadsLabel.Text
        Dim savedFooter As String = AddSubRightBeadsLabel.Text
        Dim savedGap As String = AddSubPattern2Label.Text

        'determine how many stands we are going to use
        Dim generator As New Random(My.Computer.Clock.TickCount)
        Dim strandCount As Integer
        If minStrands <> maxStrands Then
            Randomize()
            ' The upper bound of Next is exclusive, so maxStrands itself is never drawn; min 3 and
            ' max 5 give 3 or 4.
            strandCount = generator.Next(minStrands, maxStrands)
        Else
            strandCount = minStrands
        End If

        'get a random number of stands
        Dim slotCount As Integer
        Randomize()
        ' The result runs from strandCount to DefaultBeadCount - 1, and Next throws if strandCount
        ' is larger than DefaultBeadCount.
        slotCount = generator.Next(strandCount, DefaultBeadCount)

        Randomize()


        ' Next(1, remaining) never returns remaining, so picks run from 1 to candidateCount; after
        ' the minus one, 5 candidates give index 0 to 4. With fewer candidates than strands, a
        ' pick can take an empty name, and Next throws once remaining falls below 1.
        Dim remaining As Integer = candidateCount + 1
        Dim fixedLayout As Integer
        ' Fixed slot counts equal 2n - 2 for two to five strands, to match the mirrored table; one
        ' strand uses one slot.
        If AutoSymmetricRadio.Enabled Then
            fixedLayout = 0
            Select Case strandCount
                Case 7 : slotCount = 12
                Case 6 : slotCount = 10
                Case 5 : slotCount = 8
                Case 4 : slotCount = 6
                Case 3 : slotCount = 4
                Case 2 : slotCount = 2
                Case 1 : slotCount = 1
            End Select
        Else
            fixedLayout = 1
        End If

        ' Draws strandCount distinct files without replacement: each pick is blanked, then the
        ' list is packed so the next draw only sees what is left.
        For pick As Integer = 1 To strandCount
            pickIndex = generator.Next(1, remaining) - 1
            fileName = candidates(pickIndex)
            candidates(pickIndex) = ""
            chosen(pick - 1) = fileName
            Dim readIndex As Integer = 0
            Dim writeIndex As Integer = 0
            For clearIndex = 0 To maxFiles - 1
                compacted(clearIndex) = ""
            Next
            'now move the data in the temp array back to the temporary array to close the gaps created by the removal of the random data value
            For scan As Integer = 1 To remaining
                If candidates(readIndex) <> "" Then
                    compacted(writeIndex) = candidates(readIndex)
                    writeIndex += 1
                End If
                readIndex += 1
            Next
            For clearIndex = 0 To maxFiles - 1
                candidates(clearIndex) = compacted(clearIndex)
                compacted(clearIndex) = ""
            Next
            remaining -= 1
        Next
        For slot As Integer = 0 To 11
            slotNames(slot) = ""
        Next
        placedCount = 0
        ' compacted now marks which chosen files are still unplaced.
        For copyIndex As Integer = 1 To strandCount
            compacted(copyIndex - 1) = chosen(copyIndex - 1)
        Next
        ' Only the first checked option runs; with neither checked every slot stays empty.
        Select Case True
            Case AutoSymmetricRadio.Checked
                'use 1-2-3-4-5-6-7-6-5-4-3-2
                BuildPermutationTable(strandCount)
                candidateCount = 0
                ' The last zero wins rather than the first, so with position 13 cleared this gives
                ' 12; the position test below skips the unused tail.
                For orderIndex As Integer = 1 To 13
                    If _beadPositions(orderIndex) = 0 Then candidateCount = orderIndex - 1
                Next
                For slotIndex As Integer = 1 To candidateCount
                    position = _beadPositions(slotIndex)
                    If position > 0 Then slotNames(slotIndex) = chosen(position - 1)
                Next
            Case AutoRandomRadio.Checked
                'put in all the values randomly
                For fillIndex As Integer = 1 To slotCount
                    ' The new Random is seeded from the clock tick, so the pause keeps consecutive
                    ' seeds apart; two generators made within the same tick would give the same
                    ' sequence. Each slot adds this delay while the UI thread is blocked.
                    System.Threading.Thread.Sleep(157)
                    Dim slotGenerator As New Random(My.Computer.Clock.TickCount)
                    ' This gives 1 to strandCount - 1, so the first chosen file is only placed by
                    ' the second pass below.
                    pickIndex = slotGenerator.Next(1, strandCount)
                    slotNames(fillIndex) = chosen(pickIndex)
                    compacted(pickIndex) = ""
                Next
                ' Any chosen file the first pass missed gets a random slot from 1 to slotCount -
                ' 1, overwriting whatever was there.
                For leftIndex As Integer = 1 To strandCount
                    If compacted(leftIndex - 1) <> "" Then
                        System.Threading.Thread.Sleep(157)
                        Dim slotGenerator As New Random(My.Computer.Clock.TickCount)
                        pickIndex = slotGenerator.Next(1, slotCount)
                        slotNames(pickIndex) = chosen(leftIndex - 1)
                        compacted(leftIndex - 1) = ""
                    End If
                Next
        End Select
        'We need to reload the picture box data structures
        For clearSlot As Integer = 1 To DefaultBeadCount
            RemovePicture(clearSlot)
        Next
        'load the values back to the picture boxes
        fileName = slotNames(1)
        If System.IO.File.Exists(fileName) = True Then
            Bead00PictureBox.Image = System.Drawing.Image.FromFile(fileName)
            ImagePaths(0, 0) = fileName

            Dim firstBitmap As New Bitmap(fileName)
            ImageWidths(0, 0) = firstBitmap.Width

            ImageHeights(0, 0) = firstBitmap.Height
            firstBitmap.Dispose()
        End If

        LoadImageSlot(slotNames(1), 1)
        LoadImageSlot(slotNames(2), 2)
        LoadImageSlot(slotNames(3), 3)
        LoadImageSlot(slotNames(4), 4)
        LoadImageSlot(slotNames(5), 5)
        LoadImageSlot(slotNames(6), 6)
        LoadImageSlot(slotNames(7), 7)
        LoadImageSlot(slotNames(8), 8)
        LoadImageSlot(slotNames(9), 9)
        LoadImageSlot(slotNames(10), 10)
        LoadImageSlot(slotNames(11), 11)
        LoadImageSlot(slotNames(12), 12)

        Dim row As Integer = CurrentRow
        For column As Integer = 1 To DefaultBeadCount
            If ImagePaths(row, column) <> "" Then
                slotPath = ImagePaths(row, column)
                ' An unreadable file is logged and its size left as it was, so one bad file does
                ' not stop the reload.
                Try
                    Dim slotBitmap As New Bitmap(slotPath)
                    ImageWidths(row, column) = slotBitmap.Width
                    ImageHeights(row, column) = slotBitmap.Height
                    slotBitmap.Dispose()
                Catch
                    WriteLog("Missing file " & slotPath & " multiview stream")
                End Try
            End If
        Next
        LoadAllPictures(row) : UpdateImageTooltip() : RefreshCounts()
        'set up the image of the image if required

        LinearPictureBox.Image = Nothing : NecklaceMainPictureBox.Image = Nothing 'clear the image obejct if there is one
        'restore the patter dname and other important data
        AddSubLeftBeadsLabel.Text = savedCount
        AddSubRightBeadsLabel.Text = savedFooter
        AddSubPattern2Label.Text = savedGap
        RefreshSlotLabels()
        RestoreFromBackup()

        ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
        ComposePreview(Linear1PictureBox.Width, Linear1PictureBox.Height, 1)

        RenderCollage(NecklaceMainPictureBox.Width, NecklaceMainPictureBox.Height, 0.0, 215, 0)
        RenderCollage(NecklaceCirPictureBox.Width, NecklaceCirPictureBox.Height, 0.0, 215, 2)

    End Sub

    Private Sub CopyListToBackup()
        ' BuildSaveData fills _patternLines and returns its last index, inclusive. _backupLines
        ' keeps the copy that RestoreFromBackup puts back.
        Dim lastIndex As Integer = BuildSaveData()
        For index As Integer = 0 To lastIndex
            _snapshotLines(index) = _patternLines(index)
            _backupLines(index) = _patternLines(index)
        Next
        _cursorY = 1
    End Sub

    ''' <summary>
    ''' Takes the snapshot of the pattern that is made before every slot change.
    ''' </summary>
    Private Sub SaveSnapshotCommand()
        CopyListToBackup()
    End Sub

    Private Sub RestoreFromBackup()
        Dim lastIndex As Integer = BuildSaveData()
        For index As Integer = 0 To lastIndex
            _snapshotLines(index) = _backupLines(index)
        Next
        _cursorY = 1
    End Sub

    ''' <summary>
    ''' Fills _beadPositions with 1 to n going up, then n - 1 down to 2, and zero after that; five
    ''' strands give 1,2,3,4,5,4,3,2. Positions past DefaultBeadCount are never written, and one
    ''' strand leaves only position 1.
    ''' </summary>
    Private Sub BuildPermutationTable(ByVal strandCount As Integer)

        Dim peak As Integer = 2
        Dim nextSlot As Integer
        Dim span As Integer = 2
        Dim limit As Integer = DefaultBeadCount

        For index As Integer = 1 To 13
            _beadPositions(index) = 0
        Next
        _beadPositions(1) = 1
        If strandCount > 1 Then
            Select Case strandCount
                Case 2 : peak = 2 : span = 2
                Case 3 : peak = 3 : span = 4
                Case 4 : peak = 4 : span = 6
                Case 5 : peak = 5 : span = 8
                Case 6 : peak = 6 : span = 10
                Case 7 : peak = 7 : span = 12
                Case Else : peak = 8 : span = 12
            End Select
            For index As Integer = 1 To strandCount
                _beadPositions(index) = index
            Next
            nextSlot = strandCount + 1
            If nextSlot <= limit Then
                For mirrored As Integer = strandCount - 1 To 2 Step -1
                    If nextSlot <= limit Then
                        _beadPositions(nextSlot) = mirrored
                    End If

                    nextSlot += 1
                Next
            End If
        End If

    End Sub


    Private Sub LoadImageSlot(ByVal fileName As String, ByVal slot As Integer)
        If fileName <> "" Then
            Dim imageWidth As Integer
            Dim imageHeight As Integer
            Dim row As Integer = CurrentRow
            ' A missing file still records its path, with width and height left at 0.
            If System.IO.File.Exists(fileName) = True Then
                Dim bitmap As New Bitmap(fileName)
                imageWidth = bitmap.Width
                imageHeight = bitmap.Height
                bitmap.Dispose()
                Select Case slot
                    Case 1
                        Bead01PictureBox.Image = Nothing : Bead01PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 2
                        Bead02PictureBox.Image = Nothing : Bead02PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 3
                        Bead03PictureBox.Image = Nothing : Bead03PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 4
                        Bead04PictureBox.Image = Nothing : Bead04PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 5
                        Bead05PictureBox.Image = Nothing : Bead05PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 6
                        Bead06PictureBox.Image = Nothing : Bead06PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 7
                        Bead07PictureBox.Image = Nothing : Bead07PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 8
                        Bead08PictureBox.Image = Nothing : Bead08PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 9
                        Bead09PictureBox.Image = Nothing : Bead09PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 10
                        Bead10PictureBox.Image = Nothing : Bead10PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                    Case 11
                        Bead11PictureBox.Image = Nothing : Bead11PictureBox.Image = System.Drawing.Image.FromFile(fileName)
                End Select
            End If

            ' Set again for every slot, so the last slot loaded wins; -1 if the path is not in the
            ' list.
            _beadOrder(2) = FindEntryIndex(fileName)
            UpdateSizeFields()
            ImagePaths(row, slot) = fileName
            ImageWidths(row, slot) = imageWidth
            ImageHeights(row, slot) = imageHeight
        End If
    End Sub

    Private Sub OnSlideShowTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlideShowTimer.Tick
        ReloadPreservingCheck()
    End Sub

    Private Sub OnCircularQuitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirQuitButton.Click
        ConfirmExit()
    End Sub


    Private Sub OnImageSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeadsListBox.SelectedIndexChanged
        If BeadsListBox.SelectedItems.Count > 0 Then
            Dim itemName As String = BeadsListBox.SelectedItems(0)
            Dim fullPath As String = CurrentBeadFolder & IO.Path.DirectorySeparatorChar & itemName
            If IO.File.Exists(fullPath) = True Then
                Bead00PictureBox.Image = Nothing
                Bead00PictureBox.Image = System.Drawing.Image.FromFile(fullPath)
                ImagePaths(0, 0) = fullPath

                Dim bitmap As New Bitmap(fullPath)
                ImageWidths(0, 0) = bitmap.Width
                ImageHeights(0, 0) = bitmap.Height

                HintTooltip.SetToolTip(Bead00PictureBox, System.IO.Path.GetFileName(fullPath))
                bitmap.Dispose()
            End If
        End If
    End Sub

    Private Sub OnSelect01Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select01Button.Click


        ' The snapshot is taken before LoadSlot, so it holds the state from before the load.
        SaveSnapshotCommand()

        LoadSlot(1)

        ClearSelection()
        RefreshCounts()

    End Sub

    Private Sub OnSelect02Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select02Button.Click


        SaveSnapshotCommand()

        LoadSlot(2)
        ClearSelection()
        RefreshCounts()

    End Sub

    Private Sub OnSelect03Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select03Button.Click


        SaveSnapshotCommand()

        LoadSlot(3)
        ClearSelection()
        RefreshCounts()

    End Sub

    Private Sub OnSelect04Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select04Button.Click


        SaveSnapshotCommand()

        LoadSlot(4)
        ClearSelection()
        RefreshCounts()

    End Sub

    Private Sub OnSelect05Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select05Button.Click


        SaveSnapshotCommand()

        LoadSlot(5)
        ClearSelection()
        RefreshCounts()

    End Sub

    Private Sub OnSelect06Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select06Button.Click


        SaveSnapshotCommand()

        LoadSlot(6)
        ClearSelection()
        RefreshCounts()

    End Sub


End Class
