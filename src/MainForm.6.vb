Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Constantes (Versão 2) "

#End Region

#Region " Variáveis (Versão 2) "

#End Region

#Region " Funções / Sub-rotinas (Versão 2) "

    Private Sub OnSelect07Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select07Button.Click
        ' The snapshot is taken before the slot changes, so it records the grid as it was before
        ' this click.
        SaveSnapshotCommand()
        LoadSlot(7)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSelect08Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select08Button.Click
        SaveSnapshotCommand()
        LoadSlot(8)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSelect09Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select09Button.Click
        SaveSnapshotCommand()
        LoadSlot(9)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSelect10Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select10Button.Click
        SaveSnapshotCommand()
        LoadSlot(10)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSelect11Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select11Button.Click
        SaveSnapshotCommand()
        LoadSlot(11)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnSelect12Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select12Button.Click
        SaveSnapshotCommand()
        LoadSlot(12)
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
                ' Stores -1 in the grid state when the path is not in _beadFilePaths.
                fileIndex = FindFileIndex(path)
                _slotBeadIndexes(row, slot) = fileIndex
                SetSlotImage(slot, path)

                SetPictureTooltip(slot, path)

                If AutoRefreshCheckBox.Checked Then
                    RefreshPreview()
                End If

            End If

            RenderPreviews()

        End If

    End Sub

    Private Sub OnRem01Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem01Button.Click
        SaveSnapshotCommand()
        RemovePicture(1)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem02Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem02Button.Click
        SaveSnapshotCommand()
        RemovePicture(2)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem03Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem03Button.Click
        SaveSnapshotCommand()
        RemovePicture(3)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem04Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem04Button.Click
        SaveSnapshotCommand()
        RemovePicture(4)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem05Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem05Button.Click
        SaveSnapshotCommand()
        RemovePicture(5)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem06Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem06Button.Click
        SaveSnapshotCommand()
        RemovePicture(6)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem07Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem07Button.Click
        SaveSnapshotCommand()
        RemovePicture(7)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem08Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem08Button.Click
        SaveSnapshotCommand()
        RemovePicture(8)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem09Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem09Button.Click
        SaveSnapshotCommand()
        RemovePicture(9)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem10Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem10Button.Click
        SaveSnapshotCommand()
        RemovePicture(10)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem11Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem11Button.Click
        SaveSnapshotCommand()
        RemovePicture(11)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnRem12Click(ByVal sender As Object, ByVal e As EventArgs) Handles Rem12Button.Click
        SaveSnapshotCommand()
        RemovePicture(12)
        ClearSelection()
        RefreshCounts()
    End Sub
    Private Sub OnStartSlideshowClick(ByVal sender As Object, ByVal e As EventArgs) Handles SlideShowButton.Click
        ' Setting Enabled when it is already True has no further effect.
        SlideShowTimer.Enabled = True
    End Sub
    Private Sub OnStopSlideshowClick(ByVal sender As Object, ByVal e As EventArgs) Handles StopSlidesButton.Click
        SlideShowTimer.Enabled = False
    End Sub
    Private Sub OnIncrementSizeClick(ByVal sender As Object, ByVal e As EventArgs) Handles MagnifyUpButton.Click
        ' An empty box, or a value below MaxMagnifyLevel, is reset to the pooled starting value
        ' before the step. For example, "20" becomes 25, and "3" or non-numeric text restarts from
        ' the pooled value.
        If MagnifyTextBox.Text = "" Then
            MagnifyTextBox.Text = StringPool.DecodeString(24291)
        Else
            Dim size As Integer
            Integer.TryParse(MagnifyTextBox.Text, size)
            If size < MaxMagnifyLevel Then
                MagnifyTextBox.Text = StringPool.DecodeString(24291)
            End If
        End If

        ' The integer result is written back into Text by implicit conversion.
        MagnifyTextBox.Text = Convert.ToInt32(MagnifyTextBox.Text) + 5

        ' Both previews are recomposed at their own box sizes, with indices 0 and 1.
        ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
        ComposePreview(Linear1PictureBox.Width, Linear1PictureBox.Height, 1)

    End Sub
    Private Sub OnDecrementSizeClick(ByVal sender As Object, ByVal e As EventArgs) Handles MagnifyDownButton.Click
        ' Same reset rule as the increment button. The floor check happens before the step, so a
        ' value of 10 to 14 can drop below 10 here.
        If MagnifyTextBox.Text = "" Then
            MagnifyTextBox.Text = StringPool.DecodeString(24291)
        Else
            Dim size As Integer
            Integer.TryParse(MagnifyTextBox.Text, size)
            If size < MaxMagnifyLevel Then
                MagnifyTextBox.Text = StringPool.DecodeString(24291)
            End If
        End If

        MagnifyTextBox.Text = Convert.ToInt32(MagnifyTextBox.Text) - 5

        ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
        ComposePreview(Linear1PictureBox.Width, Linear1PictureBox.Height, 1)

    End Sub
    Private Sub OnClaspsListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ClaspsListBox.SelectedIndexChanged
        If ClaspsListBox.SelectedItems.Count > 0 Then
            Dim selectedName As String
            ' Only the first selected name is used when several are selected.
            selectedName = ClaspsListBox.SelectedItems(0)
            ' The full path is the folder, then a pooled string, then the file name.
            ClaspImagePath = ClaspsFolder & StringPool.DecodeString(22479) & selectedName

            If System.IO.File.Exists(ClaspImagePath) Then

                ShowImage(ClaspImagePath)

                If AutoRefreshCheckBox.Checked Then
                    RefreshPreview()
                End If

            End If
        End If
    End Sub
    Private Sub OnCrimpsListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CrimpsListBox.SelectedIndexChanged
        If CrimpsListBox.SelectedItems.Count > 0 Then
            CrimpImagePath = CrimpsFolder & StringPool.DecodeString(22479) & CrimpsListBox.SelectedItems(0)
            If System.IO.File.Exists(CrimpImagePath) Then
                ShowPreviewImage(CrimpImagePath)
                If AutoRefreshCheckBox.Checked Then RefreshPreview()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Image.FromFile keeps the file open until the image is disposed. Each box loads its own copy,
    ''' so the two boxes never share one Image object.
    ''' </summary>
    Private Sub ShowImage(ByVal imagePath As String)
        ClaspsPictureBox.Image = Nothing
        ClaspsPictureBox.Image = System.Drawing.Image.FromFile(imagePath)
        ClaspPictureBox.Image = System.Drawing.Image.FromFile(imagePath)
        HintTooltip.SetToolTip(ClaspPictureBox, System.IO.Path.GetFileName(imagePath))
        HintTooltip.SetToolTip(ClaspsPictureBox, System.IO.Path.GetFileName(imagePath))
    End Sub
    Private Sub ShowPreviewImage(ByVal imagePath As String)
        CrimpPictureBox.Image = System.Drawing.Image.FromFile(imagePath)
        HintTooltip.SetToolTip(CrimpPictureBox, System.IO.Path.GetFileName(imagePath))
    End Sub
    Public Function GetTimestampTicks(ByVal value As Date) As Long
        Dim baseDay As Long = 2013335
        Dim result As Long
        Return result
    End Function
    Private Function FindFileIndex(ByVal fileName As String) As Integer
        Dim index As Integer = -1
        ' The bound is inclusive, so _lastBeadFileIndex must be a valid index of _beadFilePaths. Setting i to
        ' _lastBeadFileIndex ends the loop after the first match, so the lowest matching index wins.
        For i As Integer = 0 To _lastBeadFileIndex
            If _beadFilePaths(i) = fileName Then
                index = i
                i = _lastBeadFileIndex
            End If
        Next i
        Return index
    End Function
    Private Function GetPatternMode() As Integer
        ' Select Case True takes the first checked button. The result is 0 when neither of the two
        ' is checked.
        Dim mode As Integer = 0
        Select Case True
            Case OnePatternRadio.Checked : mode = 1
            Case ManualModeRadio.Checked : mode = 2
        End Select
        Return mode
    End Function
    Private Function GetCrimpMode() As Integer
        ' The result is 0 when no size button is checked, the same as the small mode.
        Dim mode As Integer
        Select Case True
            Case Crimp0Radio.Checked : mode = 0
            Case Crimp1Radio.Checked : mode = 1
            Case Crimp2Radio.Checked : mode = 2
        End Select
        Return mode
    End Function
    ''' <summary>
    ''' The main tab's necklace is always drawn. The Circular tab's necklace is drawn only when
    ''' NumInPatternLabel differs from the pooled string.
    ''' </summary>
    Private Sub OnCirPatternClick(ByVal sender As Object, ByVal e As EventArgs) Handles CirPatternButton.Click
        RenderCollage(NecklaceMainPictureBox.Width, NecklaceMainPictureBox.Height, 0.0, 215, 0)
        If NumInPatternLabel.Text <> StringPool.DecodeString(12210) Then
            RenderCollage(NecklaceCirPictureBox.Width, NecklaceCirPictureBox.Height, 0.0, 215, 2)
        End If
    End Sub
    ''' <summary>
    ''' Sums the stored widths of slots 1 to 12 of one row and skips column 0, which holds the
    ''' current picture. For example, widths 40 and 60 with every other slot at 0 give 100.
    ''' </summary>
    Private Function SumSlotWidths(ByVal row As Integer) As Integer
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
    Private Function CountFilledSlots(ByVal row As Integer) As Integer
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
