Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Constantes (Versão 2) "

#End Region

#Region " Variáveis (Versão 2) "

#End Region

#Region " Funções / Sub-rotinas (Versão 2) "

    Private Sub OnSlot7Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton15.Click
        ' The snapshot is taken before the slot changes, so it records the grid as it was before
        ' this click.
        SaveSnapshotCommand()
        LoadSlot(7)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSlot8Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton14.Click
        SaveSnapshotCommand()
        LoadSlot(8)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSlot9Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton11.Click
        SaveSnapshotCommand()
        LoadSlot(9)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSlot10Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        SaveSnapshotCommand()
        ' MaxMagnifyLevel is passed for its value 10. Changing that constant also moves this
        ' button to a different slot.
        LoadSlot(MaxMagnifyLevel)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSlot11Click(ByVal sender As Object, ByVal e As EventArgs) Handles MoveDownButton.Click
        SaveSnapshotCommand()
        LoadSlot(11)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSlot12Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveButton.Click
        SaveSnapshotCommand()
        ' DefaultBeadCount is passed for its value 12, which is also the highest slot LoadSlot
        ' accepts.
        LoadSlot(DefaultBeadCount)
        ClearSelection()
        RefreshCounts()
    End Sub
    ''' <summary>
    ''' Copies the picture held in cell (0, 0) into the given slot of CurrentRow, along with its
    ''' path, width, height and file index. Slots run 1 to DefaultBeadCount, so anything above 12 is
    ''' ignored.
    ''' </summary>
    Private Sub LoadSlot(ByVal slot As Integer)
        Dim row As Integer, fileIndex As Integer
        Dim path As String = ""

        If slot <= DefaultBeadCount Then

            row = CurrentRow
            path = ImagePaths(0, 0)

            ' A missing file leaves the slot as it was, but the previews below are still
            ' re-rendered.
            If System.IO.File.Exists(path) Then
                ImagePaths(row, slot) = path
                ImageWidths(row, slot) = ImageWidths(0, 0)
                ImageHeights(row, slot) = ImageHeights(0, 0)
                ' Stores -1 in the grid state when the path is not in _imagePaths.
                fileIndex = FindFileIndex(path)
                _gridStates(row, slot) = fileIndex
                SetSlotImage(slot, path)

                SetPictureTooltip(slot, path)

                If AutoAdvanceCheckBox.Checked Then
                    RefreshPreview()
                End If

            End If

            RenderPreviews()

        End If

    End Sub

    Private Sub OnPage1Click(ByVal sender As Object, ByVal e As EventArgs) Handles FourthButton.Click
        SaveSnapshotCommand()
        RemovePicture(1)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage2Click(ByVal sender As Object, ByVal e As EventArgs) Handles ThirdButton.Click
        SaveSnapshotCommand()
        RemovePicture(2)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage3Click(ByVal sender As Object, ByVal e As EventArgs) Handles SecondButton.Click
        SaveSnapshotCommand()
        RemovePicture(3)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage4Click(ByVal sender As Object, ByVal e As EventArgs) Handles FirstButton.Click
        SaveSnapshotCommand()
        RemovePicture(4)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage5Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton17.Click
        SaveSnapshotCommand()
        RemovePicture(5)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage6Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton16.Click
        SaveSnapshotCommand()
        RemovePicture(6)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage7Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton13.Click
        SaveSnapshotCommand()
        RemovePicture(7)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage8Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton12.Click
        SaveSnapshotCommand()
        RemovePicture(8)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage9Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton10.Click
        SaveSnapshotCommand()
        RemovePicture(9)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage10Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseButton.Click
        SaveSnapshotCommand()
        RemovePicture(MaxMagnifyLevel)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage11Click(ByVal sender As Object, ByVal e As EventArgs) Handles MoveUpButton.Click
        SaveSnapshotCommand()
        RemovePicture(11)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnPage12Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        SaveSnapshotCommand()
        RemovePicture(DefaultBeadCount)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnStartSlideshowClick(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton6.Click
        ' Setting Enabled when it is already True has no further effect.
        RefreshTimer.Enabled = True
    End Sub
    Private Sub OnStopSlideshowClick(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton5.Click
        RefreshTimer.Enabled = False
    End Sub
    Private Sub OnIncrementSizeClick(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton4.Click
        ' An empty box, or a value below MaxMagnifyLevel, is reset to the pooled starting value
        ' before the step. For example, "20" becomes 25, and "3" or non-numeric text restarts from
        ' the pooled value.
        If AnswerTextBox1.Text = "" Then
            AnswerTextBox1.Text = StringPool.DecodeString(24291)
        Else
            Dim size As Integer
            Integer.TryParse(AnswerTextBox1.Text, size)
            If size < MaxMagnifyLevel Then
                AnswerTextBox1.Text = StringPool.DecodeString(24291)
            End If
        End If

        ' The integer result is written back into Text by implicit conversion.
        AnswerTextBox1.Text = Convert.ToInt32(AnswerTextBox1.Text) + 5

        ' Both previews are recomposed at their own box sizes, with indices 0 and 1.
        ComposePreview(FirstPictureBox.Width, FirstPictureBox.Height, 0)
        ComposePreview(EleventhPictureBox.Width, EleventhPictureBox.Height, 1)

    End Sub
    Private Sub OnDecrementSizeClick(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton3.Click
        ' Same reset rule as the increment button. The floor check happens before the step, so a
        ' value of 10 to 14 can drop below 10 here.
        If AnswerTextBox1.Text = "" Then
            AnswerTextBox1.Text = StringPool.DecodeString(24291)
        Else
            Dim size As Integer
            Integer.TryParse(AnswerTextBox1.Text, size)
            If size < MaxMagnifyLevel Then
                AnswerTextBox1.Text = StringPool.DecodeString(24291)
            End If
        End If

        AnswerTextBox1.Text = Convert.ToInt32(AnswerTextBox1.Text) - 5

        ComposePreview(FirstPictureBox.Width, FirstPictureBox.Height, 0)
        ComposePreview(EleventhPictureBox.Width, EleventhPictureBox.Height, 1)

    End Sub
    Private Sub OnFileListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FileListBox2.SelectedIndexChanged
        If FileListBox2.SelectedItems.Count > 0 Then
            Dim selectedName As String
            ' Only the first selected name is used when several are selected.
            selectedName = FileListBox2.SelectedItems(0)
            ' The full path is the folder, then a pooled string, then the file name.
            PrimaryImagePath = _folderPath & StringPool.DecodeString(22479) & selectedName

            If System.IO.File.Exists(PrimaryImagePath) Then

                ShowImage(PrimaryImagePath)

                If AutoAdvanceCheckBox.Checked Then
                    RefreshPreview()
                End If

            End If
        End If
    End Sub
    Private Sub OnFieldListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FieldList.SelectedIndexChanged
        If FieldList.SelectedItems.Count > 0 Then
            SecondaryImagePath = SecondaryImagesFolder & StringPool.DecodeString(22479) & FieldList.SelectedItems(0)
            If System.IO.File.Exists(SecondaryImagePath) Then
                ShowPreviewImage(SecondaryImagePath)
                If AutoAdvanceCheckBox.Checked Then RefreshPreview()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Image.FromFile keeps the file open until the image is disposed. Each box loads its own copy,
    ''' so the two boxes never share one Image object.
    ''' </summary>
    Private Sub ShowImage(ByVal imagePath As String)
        ImageLogo.Image = Nothing
        ImageLogo.Image = System.Drawing.Image.FromFile(imagePath)
        ImagePictureBox1.Image = System.Drawing.Image.FromFile(imagePath)
        HintTooltip.SetToolTip(ImagePictureBox1, System.IO.Path.GetFileName(imagePath))
        HintTooltip.SetToolTip(ImageLogo, System.IO.Path.GetFileName(imagePath))
    End Sub
    Private Sub ShowPreviewImage(ByVal imagePath As String)
        FooterImage.Image = System.Drawing.Image.FromFile(imagePath)
        HintTooltip.SetToolTip(FooterImage, System.IO.Path.GetFileName(imagePath))
    End Sub
    Public Function GetTimestampTicks(ByVal value As Date) As Long
        Dim baseDay As Long = 2013335
        Dim result As Long
        Return result
    End Function
    Private Function FindFileIndex(ByVal fileName As String) As Integer
        Dim index As Integer = -1
        Dim target As String = fileName
        Dim current As String = _imagePaths(0)
        ' The bound is inclusive, so _fileCount must be a valid index of _imagePaths. Setting i to
        ' _fileCount ends the loop after the first match, so the lowest matching index wins.
        For i As Integer = 0 To _fileCount
            current = _imagePaths(i)
            If current = target Then
                index = i
                i = _fileCount
            End If
        Next i
        Return index
    End Function
    Private Function GetSortOrder() As Integer
        ' Select Case True takes the first checked button. The result is 0 when neither of the two
        ' is checked.
        Dim mode As Integer = 0
        Select Case True
            Case RadioOption2.Checked : mode = 1
            Case ManualModeRadio.Checked : mode = 2
        End Select
        Return mode
    End Function
    Private Function GetSizeMode() As Integer
        ' The result is 0 when no size button is checked, the same as the small mode.
        Dim mode As Integer
        Select Case True
            Case ModeSmallRadio.Checked : mode = 0
            Case ModeMediumRadio.Checked : mode = 1
            Case ModeLargeRadio.Checked : mode = 2
        End Select
        Return mode
    End Function
    ''' <summary>
    ''' Runs on RenderButton clicks. The header collage is always drawn. The footer collage is drawn
    ''' only when InfoLabel4 differs from the pooled string.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles ActionButton9.Click
        RenderCollage(HeaderPictureBox.Width, HeaderPictureBox.Height, 0.0, 215, 0)
        If InfoLabel4.Text <> StringPool.DecodeString(12210) Then
            RenderCollage(FooterPictureBox.Width, FooterPictureBox.Height, 0.0, 215, 2)
        End If
    End Sub
    ''' <summary>
    ''' Sums the stored widths of slots 1 to 12 of one row and skips column 0, which holds the
    ''' current picture. For example, widths 40 and 60 with every other slot at 0 give 100.
    ''' </summary>
    Private Function SumPageScores(ByVal row As Integer) As Integer
        Dim total As Integer = 0, value As Integer
        For i As Integer = 1 To DefaultBeadCount
            value = ImageWidths(row, i)
            total += value
        Next
        Return total
    End Function
    ''' <summary>
    ''' Counts the slots in a row with a width above 0. A slot still at the Integer default of 0 is
    ''' not counted.
    ''' </summary>
    Private Function CountPositiveScores(ByVal row As Integer) As Integer
        Dim count As Integer = 0, value As Integer
        For i As Integer = 1 To DefaultBeadCount
            value = ImageWidths(row, i)
            If value > 0 Then
                count += 1
            End If
        Next
        Return count
    End Function

#End Region

End Class
