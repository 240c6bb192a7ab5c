Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Events to implement selection from listboxes, changes in combo box or listbox selction etc"

    Private Sub OnSelBeadDirsClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelBeadDirsButton.Click
        Dim AllFileNames As New ArrayList
        FolderPicker.SelectedPath = BaseDirectory
        FolderPicker.Description = StringPool.DecodeString(28827)
        If FolderPicker.ShowDialog() = DialogResult.OK Then

            BeadsFolder = FolderPicker.SelectedPath
            BeadDir2Label.Text = BeadsFolder

            CollectSubdirectories(BeadsFolder, AllFileNames)
            BeadFolders = DirectCast(AllFileNames.ToArray(GetType(String)), String())
            ' The first collected folder becomes the initial selection, and SavedBeadFolder
            ' keeps a copy of it.
            CurrentBeadFolder = BeadFolders(0)

            SavedBeadFolder = CurrentBeadFolder
            Dim cnt As Integer = BeadFolders.Length
            BeadFolderCount = BeadFolders.Length

            BeadDirListBox.Items.Clear()
            ' The list is cleared before BeginUpdate, and repainting is held off until EndUpdate
            ' so the adds do not redraw one by one.
            BeadDirListBox.BeginUpdate()
            For index As Integer = 0 To cnt - 1
                BeadDirListBox.Items.Add(BeadFolders(index))
            Next
            BeadDirListBox.EndUpdate()

            BeadDir3Label.Text = CurrentBeadFolder

            If (Directory.Exists(CurrentBeadFolder)) Then
                SelectFolder(CurrentBeadFolder)
            End If
            LoadImageList()

            ' SelectFolder is called again without the Exists check. It changes nothing when the
            ' folder is not among BeadFolders.
            SelectFolder(CurrentBeadFolder)

        End If
    End Sub

    Private Sub OnLinearQuitClick(ByVal sender As Object, ByVal e As EventArgs) Handles LinQuitButton.Click
        ConfirmExit()
    End Sub

    Private Sub OnFolderSelected(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) _
        Handles BeadDirListBox.SelectedIndexChanged


        If (BeadDirListBox.SelectedItems.Count > 0) Then

            Dim ImageFileNameAndPath As String
            ImageFileNameAndPath = CStr(BeadDirListBox.SelectedItems(0))
            Dim SelectedImageFilePath As String
            SelectedImageFilePath = ImageFileNameAndPath

            If (Directory.Exists(SelectedImageFilePath)) Then
                Dim indexFound As Integer = FindFolderIndex(SelectedImageFilePath)

                If indexFound >= 0 Then
                    ' Folder i owns the range from _folderStarts(i) to _folderStarts(i + 1), so
                    ' _folderStarts needs one more entry than there are folders.
                    RefreshBeadsCurrentListBox(_folderStarts(indexFound), _
                                             _folderStarts(indexFound + 1))
                    BeadDir3Label.Text = SelectedImageFilePath
                End If
            End If

        End If

    End Sub

    Private Function FindFolderIndex(ImageFileFullPath As String) As Integer

        Dim returnvalue As Integer = -1
        Dim index As Integer = 0
        ' Setting index to BeadFolderCount ends the loop, so the first matching folder wins.
        ' The function returns -1 when nothing matches.
        For index = 0 To BeadFolderCount - 1
            If (ImageFileFullPath = BeadFolders(index)) Then
                returnvalue = index
                index = BeadFolderCount
            End If
        Next

        Return returnvalue
    End Function

    Private Sub OnFileSelected(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) _
        Handles BeadsCurrentListBox.SelectedIndexChanged


        If (BeadsCurrentListBox.SelectedItems.Count > 0) Then

            Dim ImageFileNameAndDirectory As String
            Dim selectedItem As String = CStr(BeadsCurrentListBox.SelectedItems(0))
            ' BeadDir3Label.Text doubles as the current folder path. The selected file name is joined
            ' to it with the pooled separator.
            ImageFileNameAndDirectory = BeadDir3Label.Text & StringPool.DecodeString(22479) & selectedItem

            If (File.Exists(ImageFileNameAndDirectory)) Then
                If BeadFoldersPictureBox.Image IsNot Nothing Then BeadFoldersPictureBox.Image.Dispose()
                BeadFoldersPictureBox.Image = Nothing
                BeadFoldersPictureBox.Image = Image.FromFile(ImageFileNameAndDirectory)
            End If

        End If

    End Sub

    Private Sub SelectFolder(directoryName As String)
        Dim slocation As Integer

        slocation = FindFolderIndex(directoryName)

        If (slocation >= 0) Then
            RefreshBeadsListBox(_folderStarts(slocation), _folderStarts(slocation + 1))
            RefreshBeadsCurrentListBox(_folderStarts(slocation), _folderStarts(slocation + 1))
            ' The preview counter follows the pattern count of the selected folder.
            _currentFolderFileCount = _folderFileCounts(slocation)
        End If

    End Sub

    Private Sub OnSelCurBeadDirClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelCurBeadDirButton.Click
        ' CurrentBeadFolder takes the label text even when that path does not exist. Only the folder
        ' refresh is skipped.
        CurrentBeadFolder = BeadDir3Label.Text
        If Directory.Exists(CurrentBeadFolder) Then
            SelectFolder(CurrentBeadFolder)
        End If
    End Sub

    Private Function FindFileDirectory(fileName As String) As String

        Dim returnvalue As String = ""
        Dim currentFileName As String
        Dim directoryName As String = ""
        ' The bound is inclusive, so _beadFilePaths must hold at least _lastBeadFileIndex + 1 entries. The
        ' first entry with a matching file name wins, and an empty string is returned when none
        ' matches.
        For index As Integer = 0 To _lastBeadFileIndex
            currentFileName = System.IO.Path.GetFileName(_beadFilePaths(index))
            If (fileName = currentFileName) Then
                directoryName = System.IO.Path.GetDirectoryName(_beadFilePaths(index))
                index = _lastBeadFileIndex
            End If
        Next

        If directoryName <> "" Then
            returnvalue = directoryName & StringPool.DecodeString(22479) & fileName
        End If

        Return returnvalue
    End Function

#End Region 'Events to implement selection from listboxes, changes in combo box or listbox selection etc

#Region "All Display Image Related Functions"

    Private Sub OnSaveBeadDirsClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveBeadDirsButton.Click
        CurrentBeadFolder = BeadDir3Label.Text
        ' The folder is recorded before reloading so that SaveSettings runs last and stores the
        ' folder that was just reloaded.
        SavedBeadFolder = CurrentBeadFolder
        LoadFolderList()
        LoadImageList()
        SaveSettings()
    End Sub

    Private Sub OnRegistrationMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles RegistrationMenuItem.Click
        My.Forms.RegistrationForm.RegStatusLabel.ForeColor = Color.Black
        Dim result As DialogResult = My.Forms.RegistrationForm.ShowDialog()
    End Sub

    Private Sub OnAboutMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        My.Forms.AboutForm.Show()
    End Sub

    Private Sub OnSaveIniMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveIniMenuItem.Click
        SaveSettings()
    End Sub

    Private Sub OnCurrentPattern1Click(ByVal sender As Object, ByVal e As EventArgs) Handles CurrentPattern1Radio.Click
        ' CurrentRow is set before LoadAllPictures and the slot labels are refreshed. The preview
        ' is redrawn only in auto refresh mode.
        CurrentRow = 1
        LoadAllPictures(1)
        CurrentPattern1Radio.Checked = True
        RefreshSlotLabels()
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnCurrentPattern2Click(ByVal sender As Object, ByVal e As EventArgs) Handles CurrentPattern2Radio.Click
        CurrentRow = 2
        LoadAllPictures(2)
        CurrentPattern2Radio.Checked = True
        RefreshSlotLabels()
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnPreview1MouseLeave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Preview1PictureBox.MouseLeave
        MainXLabel.Text = ""
        MainYLabel.Text = ""
    End Sub

    Private Sub OnPreview1MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles Preview1PictureBox.MouseMove
        ' X goes into MainXLabel and Y into MainYLabel. PlaceBeads reads X back from
        ' MainXLabel, so a click relies on a MouseMove having filled it first.
        MainXLabel.Text = CStr(e.X)
        MainYLabel.Text = CStr(e.Y)
    End Sub


    Private Sub OnPreview1Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Preview1PictureBox.Click
        PlaceBeads(1, StringPool.DecodeString(7549))
    End Sub

    Private Sub OnPreview2MouseLeave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Preview2PictureBox.MouseLeave
        MainXLabel.Text = ""
        MainYLabel.Text = ""
    End Sub

    Private Sub OnPreview2MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles Preview2PictureBox.MouseMove
        MainXLabel.Text = CStr(e.X)
        MainYLabel.Text = CStr(e.Y)
    End Sub


    Private Sub OnPreview2Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Preview2PictureBox.Click
        PlaceBeads(2, StringPool.DecodeString(7549))
    End Sub

    ''' <summary>
    ''' row selects the row of _slotEdges and _slotBeadIndexes. Clicks on Preview1PictureBox pass 1 and
    ''' clicks on Preview2PictureBox pass 2.
    ''' </summary>
    Private Sub PlaceBeads(row As Integer, direction As String)
        Dim shiftedvalue As Integer = 0
        Dim RightVisibleEnd, LeftVisibleEnd As Integer


        Dim XLocationClicked As Integer = CInt(Me.MainXLabel.Text)

        ' Nothing is placed unless SumFilledSlotWidths reports at least one filled page for this row.
        shiftedvalue = SumFilledSlotWidths(row)

        If (shiftedvalue > 0) Then

            Dim valueofindex As Integer

            For index As Integer = 1 To DefaultBeadCount
                ' Slot index spans from limit(index) to limit(index + 1), so the second dimension
                ' must reach DefaultBeadCount + 1.
                LeftVisibleEnd = _slotEdges(row, index)
                RightVisibleEnd = _slotEdges(row, index + 1)

                ' A right limit of zero or less means the slot runs to the width of the
                ' Preview1PictureBox image, whichever row is used.
                If RightVisibleEnd <= 0 Then
                    RightVisibleEnd = Preview1PictureBox.Image.Width
                End If

                ' Slots with a negative left limit are skipped.
                If LeftVisibleEnd >= 0 Then

                    Dim RightOfCursorToRightEnd, RightOfCursorToLeftEnd As Integer

                    RightOfCursorToRightEnd = XLocationClicked - LeftVisibleEnd
                    RightOfCursorToLeftEnd = XLocationClicked - RightVisibleEnd

                    'Image is on the left of the cursor size and RightVisibleEnd has been passed
                    If RightOfCursorToRightEnd > 0 And RightOfCursorToLeftEnd < 0 Then

                        valueofindex = _slotBeadIndexes(row, index)
                        If valueofindex >= 0 And valueofindex <= MaxImageCount Then
                            Dim pathtofilename As String = _beadFilePaths(valueofindex)
                            If (File.Exists(pathtofilename)) Then
                                If Bead00PictureBox.Image IsNot Nothing Then Bead00PictureBox.Image.Dispose()
                                Bead00PictureBox.Image = Nothing
                                Bead00PictureBox.Image = Image.FromFile(pathtofilename)
                                HintTooltip.SetToolTip(Bead00PictureBox, System.IO.Path.GetFileName(pathtofilename))

                                ' Row 0, column 0 of the grids holds the picture picked by the
                                ' last click.
                                _slotBeadIndexes(0, 0) = valueofindex
                                ImagePaths(0, 0) = pathtofilename
                                ' The bitmap is opened only to read its size, and it is disposed
                                ' right after.
                                Dim bt As System.Drawing.Bitmap = New Bitmap(pathtofilename)
                                ImageWidths(0, 0) = bt.Width
                                ImageHeights(0, 0) = bt.Height
                                bt.Dispose()

                            End If
                            ' The loop stops at the first hit slot, but only when its image index
                            ' is in range.
                            index = DefaultBeadCount
                        End If
                    End If
                End If
            Next


        End If


    End Sub

    Private Sub OnToolTipToggled(sender As Object, e As EventArgs) Handles ToolTipsCheckBox.CheckedChanged
        If ToolTipsCheckBox.Checked Then
            Me.HintTooltip.Active = True
        Else
            Me.HintTooltip.Active = False
        End If
    End Sub

    Private Sub ResetLabelColors(sender As Object, e As EventArgs) Handles MirrorRadio.CheckedChanged
        RightHalfLabel.ForeColor = SystemColors.ControlText
        AddSubRightBeadsLabel.ForeColor = SystemColors.ControlText
        AddRightBeadsButton.ForeColor = SystemColors.ControlText
        SubRightBeadsButton.ForeColor = SystemColors.ControlText
        AddRightBeadsLabel.ForeColor = SystemColors.ControlText
        AddRightBeadsButton.Enabled = True
        SubRightBeadsButton.Enabled = True

        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If

    End Sub

    Private Sub UpdateLabelColors(sender As Object, e As EventArgs) Handles LinearRadio.CheckedChanged
        ' When GetPatternMode returns 2 or more, the colours and enabled state are left as they are.
        Dim div As Integer = GetPatternMode()

        If div < 2 Then
            RightHalfLabel.ForeColor = SystemColors.InactiveCaption
            AddSubRightBeadsLabel.ForeColor = SystemColors.InactiveCaption
            AddRightBeadsButton.ForeColor = SystemColors.InactiveCaption
            SubRightBeadsButton.ForeColor = SystemColors.InactiveCaption
            AddRightBeadsLabel.ForeColor = SystemColors.InactiveCaption
            AddRightBeadsButton.Enabled = False
            SubRightBeadsButton.Enabled = False

        End If

        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If

    End Sub

    ''' <summary>
    ''' Each layout option redraws the preview only while auto refresh is checked.
    ''' </summary>
    Private Sub OnGridOptionChanged(sender As Object, e As EventArgs) Handles GridCheckBox.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If

    End Sub

    Private Sub OnMaterialsListChanged(sender As Object, e As EventArgs) Handles MaterialsListCheckBox.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    ''' <summary>
    ''' Checking auto refresh redraws at once. Unchecking it does not redraw.
    ''' </summary>
    Private Sub OnAutoRefreshChanged(sender As Object, e As EventArgs) Handles AutoRefreshCheckBox.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    ''' <summary>
    ''' The + and - buttons of the left half, the right half and pattern 2 add a bead to their
    ''' counter or take one away. RefreshCounts then caps the counter at the filled slots.
    ''' </summary>
    Private Sub OnCounterClicked(sender As Object, e As EventArgs) Handles AddLeftBeadsButton.Click, SubLeftBeadsButton.Click, AddRightBeadsButton.Click, SubRightBeadsButton.Click, AddPattern2BeadsButton.Click, SubPattern2BeadsButton.Click
        Dim counter As Label = AddSubLeftBeadsLabel
        If sender Is AddRightBeadsButton Or sender Is SubRightBeadsButton Then counter = AddSubRightBeadsLabel
        If sender Is AddPattern2BeadsButton Or sender Is SubPattern2BeadsButton Then counter = AddSubPattern2Label
        counter.Text = CStr(CInt(counter.Text) + If(sender Is AddLeftBeadsButton Or sender Is AddRightBeadsButton Or sender Is AddPattern2BeadsButton, 1, -1))
        RefreshCounts()
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnDuplicatePatternMenuClick(sender As Object, e As EventArgs) Handles DuplicatePatternMenuItem.Click
        ' The snapshot is saved before the pattern file is generated.
        SaveSnapshotCommand()
        DuplicatePattern(1, 2)
    End Sub

    ''' <summary>
    ''' Copies slots 1 to DefaultBeadCount of one pattern row into another, then redraws.
    ''' </summary>
    Private Sub DuplicatePattern(ByVal sourceRow As Integer, ByVal targetRow As Integer)
        For slot As Integer = 1 To DefaultBeadCount
            ImagePaths(targetRow, slot) = ImagePaths(sourceRow, slot)
            ImageWidths(targetRow, slot) = ImageWidths(sourceRow, slot)
            ImageHeights(targetRow, slot) = ImageHeights(sourceRow, slot)
            _slotBeadIndexes(targetRow, slot) = _slotBeadIndexes(sourceRow, slot)
        Next
        If CurrentRow = targetRow Then
            LoadAllPictures(targetRow)
        End If
        RefreshCounts()
        RenderPreviews()
    End Sub

    Private Sub OnWhiteBackgroundChanged(sender As Object, e As EventArgs) Handles BackgroundWhiteRadio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnBlackBackgroundChanged(sender As Object, e As EventArgs) Handles BackgroundBlackRadio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnLightBlueBackgroundChanged(sender As Object, e As EventArgs) Handles BackgroundLightBlueRadio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnLightGreenBackgroundChanged(sender As Object, e As EventArgs) Handles BackgroundLightGreenRadio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnCrimp0Changed(sender As Object, e As EventArgs) Handles Crimp0Radio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnCrimp1Changed(sender As Object, e As EventArgs) Handles Crimp1Radio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnCrimp2Changed(sender As Object, e As EventArgs) Handles Crimp2Radio.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

    Private Sub OnClaspChanged(sender As Object, e As EventArgs) Handles ClaspCheckBox.CheckedChanged
        If AutoRefreshCheckBox.Checked Then
            RefreshPreview()
        End If
    End Sub

#End Region 'All Display Image Related Functions
End Class
