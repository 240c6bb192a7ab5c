' Saves and restores a bead pattern as a flat list of text lines held in _patternLines.
' BuildSaveData writes a signature line, the directory label and the selected bead index, then
' three lines per image slot for two columns, then 31 settings lines ending with an end marker.
' Opening a file goes from ChooseAndLoadFile to ReadSaveFile, which checks the signature, copies
' every line into _patternLines and calls ApplyLoadedData to put the values back into the slot
' arrays and controls before the previews are redrawn. Both directions rely on the same index
' layout, so a change on one side must be matched on the other.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills _patternLines and returns the index of its last written line, which is also kept in
    ''' _positionCount. For example, with DefaultBeadCount of 12 the image triplets take indices 3
    ''' to 74, the settings take 75 to 105, and 105 is returned. ApplyLoadedData reads the settings
    ''' back at fixed offsets from the end of the image block, so their order here must not change.
    ''' </summary>
    Private Function BuildSaveData() As Integer
        Dim i As Integer

        _patternLines(0) = StringPool.DecodeString(27679) 'first item will always be this signature
        _patternLines(1) = DirectoryLabel.Text
        _patternLines(2) = BeadsListBox.SelectedIndex

        ' Each slot takes exactly three lines (path, then width, then height), so the reader can
        ' step by 3 without knowing which slots were empty.
        i = 3
        For x As Integer = 1 To 2
            For Y As Integer = 1 To DefaultBeadCount
                _patternLines(i) = ImagePaths(x, Y)
                i = i + 1
                If ImagePaths(x, Y) <> "" Then
                    _patternLines(i) = ImageWidths(x, Y)
                    i = i + 1
                    _patternLines(i) = ImageHeights(x, Y)
                Else
                    ' An empty slot still writes two placeholder lines so the three-line stride is
                    ' kept.
                    _patternLines(i) = StringPool.DecodeString(12210)
                    i = i + 1
                    _patternLines(i) = StringPool.DecodeString(12210)
                End If
                i = i + 1
            Next Y
        Next x


        'save other values not in selected row
        _patternLines(i) = ClaspImagePath
        ' ApplyLoadedData reads ClaspImagePath and this line back as k-30 and k-29, where k is the
        ' index of the end marker written at i + 30.
        _patternLines(i + 1) = CrimpImagePath
        _patternLines(i + 2) = NeckLengthTextBox.Text
        _patternLines(i + 3) = MagnifyTextBox.Text
        _patternLines(i + 4) = MinBeadsTextBox.Text
        _patternLines(i + 5) = MaxBeadsTextBox.Text
        _patternLines(i + 6) = CurrentPattern1Radio.Checked
        _patternLines(i + 7) = CurrentPattern2Radio.Checked
        _patternLines(i + 8) = OnePatternRadio.Checked
        _patternLines(i + 9) = ManualModeRadio.Checked
        ' These four blank lines only hold their positions; ApplyLoadedData reads nothing from
        ' k-20 to k-17.
        _patternLines(i + 10) = ""
        _patternLines(i + 11) = ""
        _patternLines(i + 12) = ""
        _patternLines(i + 13) = ""
        _patternLines(i + 14) = LinearRadio.Checked
        _patternLines(i + 15) = MirrorRadio.Checked
        _patternLines(i + 16) = MaterialsListCheckBox.Checked
        _patternLines(i + 17) = AddSubLeftBeadsLabel.Text
        _patternLines(i + 18) = AddSubRightBeadsLabel.Text
        _patternLines(i + 19) = AddSubPattern2Label.Text
        _patternLines(i + GridSpacing) = Crimp0Radio.Checked
        _patternLines(i + 21) = Crimp1Radio.Checked
        _patternLines(i + 22) = Crimp2Radio.Checked
        _patternLines(i + 23) = BackgroundWhiteRadio.Checked
        _patternLines(i + 24) = BackgroundBlackRadio.Checked
        _patternLines(i + 25) = BackgroundLightGreenRadio.Checked
        _patternLines(i + 26) = BackgroundLightBlueRadio.Checked
        _patternLines(i + 27) = AutoSymmetricRadio.Checked
        _patternLines(i + 28) = AutoRandomRadio.Checked
        _patternLines(i + 29) = ClaspCheckBox.Checked
        _patternLines(i + 30) = StringPool.DecodeString(27738)

        ' _positionCount is the last index written, one less than the number of lines filled.
        _positionCount = i + 30
        BuildSaveData = _positionCount

    End Function

    Private Sub OnOpenBeadFileMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles OpenBeadFileMenuItem.Click
        ChooseAndLoadFile()
    End Sub

    Private Sub OnOpenBeadFileButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles OpenBeadFileButton.Click
        ChooseAndLoadFile()
    End Sub

    ''' <summary>
    ''' The window title is a fixed prefix plus ActivationStatus; once a file has been chosen, the
    ''' path held in _defaultDirectory is appended between two more fixed pieces.
    ''' </summary>
    Public Sub UpdateTitle()
        If _defaultDirectory = "" Then
            Me.Text = StringPool.DecodeString(24133) & ActivationStatus
        Else
            Me.Text = StringPool.DecodeString(24133) & ActivationStatus & StringPool.DecodeString(24196) & _defaultDirectory & StringPool.DecodeString(24201)
        End If

    End Sub

    Private Sub ChooseAndLoadFile()

        Dim UsingRecentFile As Integer

        If FileOpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' _defaultDirectory receives the full file name, not just its folder. The title is
            ' updated before the file is read, so it shows the new path even if the file is then
            ' rejected.
            _defaultDirectory = FileOpenDialog.FileName
            UpdateTitle()

            'the checkbox is turned off while loading and set back at the end of this routine
            UsingRecentFile = 0
            If AutoRefreshCheckBox.Checked = True Then UsingRecentFile = 1
            AutoRefreshCheckBox.Checked = False
            ' LoadAllPictures(1) runs here whether or not ReadSaveFile accepted the signature. If
            ' the read throws, the restore step below is skipped and the check box stays
            ' unchecked.
            ReadSaveFile(FileOpenDialog.FileName)
            LoadAllPictures(1)

            If UsingRecentFile = 1 Then AutoRefreshCheckBox.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file only when its first line equals the signature BuildSaveData writes;
    ''' otherwise it shows a message naming the path and leaves _patternLines as it was.
    ''' </summary>
    Private Sub ReadSaveFile(ByVal TextFilePath As String)

        Dim DataFile As System.IO.StreamReader = New System.IO.StreamReader(TextFilePath)
        Dim s As String
        Dim i As Integer
        Dim Text As String
        Dim d As System.Windows.Forms.DialogResult

        s = DataFile.ReadLine()
        ' The signature line itself is stored at index 0, so the saved layout's indices are kept.
        ' The file must not have more lines than _patternLines holds.
        If s = StringPool.DecodeString(27679) Then '1st inserted line to identify
            i = 0
            Do While Not s Is Nothing
                _patternLines(i) = s
                s = DataFile.ReadLine()
                i = i + 1
            Loop
            ' The reader is closed before ApplyLoadedData runs. After that the sizes, pictures and
            ' labels are rebuilt, and the two linear previews and the two collage views are
            ' redrawn with index 0 and index 1.
            DataFile.Close()
            DataFile.Dispose()
            ApplyLoadedData()
            UpdateSizeFields()
            LoadAllPictures(1)
            BuildLabelLayout()
            Call ComposePreview(LinearPictureBox.Width, LinearPictureBox.Height, 0)
            Call ComposePreview(Linear1PictureBox.Width, Linear1PictureBox.Height, 1)
            Call RenderCollage(NecklaceMainPictureBox.Width, NecklaceMainPictureBox.Height, 0.0F, 215, 0)
            Call RenderCollage(NecklaceCirPictureBox.Width, NecklaceCirPictureBox.Height, 0.0F, 215, 1)

        Else 'not the match line
            DataFile.Close()
            DataFile.Dispose()
            Text = TextFilePath & StringPool.DecodeString(27745)
            d = System.Windows.Forms.MessageBox.Show(Text, _
                                   StringPool.DecodeString(27804), _
                                   System.Windows.Forms.MessageBoxButtons.OK, _
                                   System.Windows.Forms.MessageBoxIcon.Information)
        End If 'text match check

    End Sub

    ''' <summary>
    ''' Turns the lines in _patternLines back into slot data and control states, assuming the layout
    ''' BuildSaveData produces: image triplets from index 3, then 30 settings lines and the end
    ''' marker. Both slot columns are cleared first, so a slot whose saved path is blank stays as
    ''' ClearSlotData left it.
    ''' </summary>
    Private Sub ApplyLoadedData()

        Dim x As Integer
        Dim y As Integer
        Dim n As Integer
        Dim j As Integer
        Dim C As Integer
        Dim Part_Length As Integer
        Dim k As Integer
        Dim parts() As Integer
        Dim uboundParts As Integer
        Dim filename_part As String
        Dim filepath As String
        Dim CheckColumn As Integer
        Dim m As Integer = 0

        ClearSlotData(1)
        ClearSlotData(2)

        uboundParts = 120
        ReDim parts(uboundParts)
        Part_Length = 12
        j = 0
        For C = 110 To 0 Step -1
            'if the data matches this last item then get image linecount
            If _patternLines(C) = StringPool.DecodeString(27738) Then
                j = C
                C = 0
            End If
        Next C
        x = 3
        If _patternLines(0) = StringPool.DecodeString(27847) Then Part_Length = 9
        If _patternLines(0) = StringPool.DecodeString(27906) Then Part_Length = 10

        C = 0
        For n = 0 To j
            parts(n) = 0
            filename_part = _patternLines(n)

            k = InStr(filename_part, StringPool.DecodeString(27965))
            parts(n) = k
            If k > 0 Then
                C = n
            End If
        Next n

        ' x walks the triplets from index 3 and advances by 3 for every entry, blank or not. With
        ' Part_Length 12, column 2 slot 1 is read at 3 + 12 * 3 = 39, and the loop ends with x at
        ' 75.
        For CheckColumn = 1 To 2
            For y = 1 To Part_Length
                If _patternLines(x) <> "" Then
                    ' The saved folder is dropped, and FindFileDirectory supplies the path that is
                    ' checked. Width and height go through Convert.ToInt32, which throws on
                    ' non-numeric text.
                    filename_part = System.IO.Path.GetFileName(_patternLines(x))
                    filepath = FindFileDirectory(filename_part)
                    If System.IO.File.Exists(filepath) Then
                        ImagePaths(CheckColumn, y) = filepath
                        ImageWidths(CheckColumn, y) = Convert.ToInt32(_patternLines(x + 1))
                        ImageHeights(CheckColumn, y) = Convert.ToInt32(_patternLines(x + 2))
                    Else
                        ' A named file that no longer exists empties the slot instead of keeping a
                        ' path that cannot be loaded.
                        ImagePaths(CheckColumn, y) = ""
                        ImageWidths(CheckColumn, y) = 0
                        ImageHeights(CheckColumn, y) = 0
                    End If 'check image file
                End If ' check for blank entry in saved row data
                x = x + 3 'skip to next image X data
            Next y
        Next CheckColumn


        ' Clear old images out of picture boxes before we load new ones in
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
        ' PatternPixelsLabel is reset along with the bead pictures so that no value from the
        ' previous pattern remains on screen.
        PatternPixelsLabel.Text = StringPool.DecodeString(12210)

        ' begin reading remaining values
        k = x + 30 ' after the last x index of the data we are starting for the settings
        ' The saved directory is dropped and the file is looked for under ClaspsFolder. If it is
        ' missing, ClaspImagePath keeps its previous value.
        filepath = ClaspsFolder & StringPool.DecodeString(22479) & System.IO.Path.GetFileName(_patternLines(k - 30))
        ' k = x + 30 lands on the end-marker index, so the settings are read back as k-30 to k-1.
        ' With Part_Length 12, x is 75 and k is 105, matching BuildSaveData. A Part_Length
        ' different from the count used when saving shifts every settings offset.
        If System.IO.File.Exists(filepath) Then
            ClaspImagePath = filepath
        End If
        filepath = CrimpsFolder & StringPool.DecodeString(22479) & System.IO.Path.GetFileName(_patternLines(k - 29))
        If System.IO.File.Exists(filepath) Then
            CrimpImagePath = filepath
            ' The previous crimp image is disposed before the new one replaces it, which releases
            ' the file that Image.FromFile keeps open.
            If CrimpPictureBox.Image IsNot Nothing Then CrimpPictureBox.Image.Dispose()
            CrimpPictureBox.Image = Image.FromFile(CrimpImagePath)
            HintTooltip.SetToolTip(CrimpPictureBox, System.IO.Path.GetFileName(CrimpImagePath))
        End If

        ' Each number is applied only when TryParse succeeds, so Convert.ToInt32 never sees bad
        ' text; m only receives the parsed value. A saved neck length of 0 or less leaves the
        ' current text.
        Select Case Int32.TryParse(_patternLines(k - 28), m)
            Case True
                If Convert.ToInt32(_patternLines(k - 28)) > 0 Then NeckLengthTextBox.Text = _patternLines(k - 28)
        End Select
        Select Case Int32.TryParse(_patternLines(k - 27), m)
            Case True
                If Convert.ToInt32(_patternLines(k - 27)) > MaxMagnifyLevel Then MagnifyTextBox.Text = _patternLines(k - 27)
        End Select
        Select Case Int32.TryParse(_patternLines(k - 26), m)
            Case True
                ' A saved minimum of 0 or less is ignored and the previous value stays.
                If Convert.ToInt32(_patternLines(k - 26)) > 0 Then MinBeadsTextBox.Text = _patternLines(k - 26)
        End Select
        ' This must run after MinBeadsTextBox is set. For example, a saved 3 when MinBeadsTextBox is
        ' 5 gives 5.
        Select Case Int32.TryParse(_patternLines(k - 25), m)
            Case True
                ' Non-numeric text in MinBeadsTextBox counts as 0.
                If Convert.ToInt32(_patternLines(k - 25)) >= Val(MinBeadsTextBox.Text) Then
                    MaxBeadsTextBox.Text = _patternLines(k - 25)
                Else
                    'y can't be < x else y = x
                    MaxBeadsTextBox.Text = MinBeadsTextBox.Text
                End If
        End Select

        ' Every option is unchecked first, so any option that SelectLayoutOption leaves alone ends
        ' up off instead of keeping its state from before the load.
        CurrentPattern1Radio.Checked = False
        CurrentPattern2Radio.Checked = False
        OnePatternRadio.Checked = False
        ManualModeRadio.Checked = False
        LinearRadio.Checked = False
        MirrorRadio.Checked = False
        MaterialsListCheckBox.Checked = False
        Crimp0Radio.Checked = False
        Crimp1Radio.Checked = False
        Crimp2Radio.Checked = False
        BackgroundWhiteRadio.Checked = False
        BackgroundBlackRadio.Checked = False
        BackgroundLightGreenRadio.Checked = False
        BackgroundLightBlueRadio.Checked = False
        AutoSymmetricRadio.Checked = False
        AutoRandomRadio.Checked = False
        ClaspCheckBox.Checked = False

        ' The offsets k-24 to k-1 are the lines BuildSaveData filled from radio button and check
        ' box states. The blank lines k-20 to k-17 and the label texts at k-13 to k-11 are not
        ' passed here.
        Call SelectLayoutOption(StringPool.DecodeString(13514), _patternLines(k - 24))
        Call SelectLayoutOption(StringPool.DecodeString(13493), _patternLines(k - 23))
        Call SelectLayoutOption(StringPool.DecodeString(13129), _patternLines(k - 22))
        Call SelectLayoutOption(StringPool.DecodeString(13020), _patternLines(k - 21))
        Call SelectLayoutOption(StringPool.DecodeString(8341), _patternLines(k - 16))
        Call SelectLayoutOption(StringPool.DecodeString(8186), _patternLines(k - 15))
        Call SelectLayoutOption(StringPool.DecodeString(7977), _patternLines(k - 14))
        Call SelectLayoutOption(StringPool.DecodeString(7323), _patternLines(k - 10))
        Call SelectLayoutOption(StringPool.DecodeString(7176), _patternLines(k - 9))
        Call SelectLayoutOption(StringPool.DecodeString(7025), _patternLines(k - 8))
        Call SelectLayoutOption(StringPool.DecodeString(6813), _patternLines(k - 7))
        Call SelectLayoutOption(StringPool.DecodeString(6686), _patternLines(k - 6))
        Call SelectLayoutOption(StringPool.DecodeString(6529), _patternLines(k - 5))
        Call SelectLayoutOption(StringPool.DecodeString(6386), _patternLines(k - 4))
        Call SelectLayoutOption(StringPool.DecodeString(8954), _patternLines(k - 3))
        Call SelectLayoutOption(StringPool.DecodeString(8767), _patternLines(k - 2))
        Call SelectLayoutOption(StringPool.DecodeString(20817), _patternLines(k - 1))

        ' The three adjustment labels take their saved text unchanged, with no numeric check.
        AddSubLeftBeadsLabel.Text = _patternLines(k - 13)
        AddSubRightBeadsLabel.Text = _patternLines(k - 12)
        AddSubPattern2Label.Text = _patternLines(k - 11)
        ' ShowImage gets ClaspImagePath as it stands after all settings have been applied.
        ShowImage(ClaspImagePath)

    End Sub


End Class
