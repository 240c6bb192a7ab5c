Option Strict Off
Option Explicit On
Imports System.IO
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Private Function BuildSaveData() As Integer
        Dim i As Integer

        ' ReadSaveFile rejects any file whose first line is not this signature.
        _bead1Names(0) = StringPool.DecodeString(27679) 'first item will always be this signature
        _bead1Names(1) = FirstLabel.Text
        ' Indices 1 and 2 are not read back by ApplyLoadedData.
        _bead1Names(2) = ItemListBox.SelectedIndex

        ' Each slot always takes exactly three entries (path, width, height), blank or not.
        ' ApplyLoadedData steps x by 3 and relies on this fixed stride.
        i = 3
        For x As Integer = 1 To 2
            For Y As Integer = 1 To DefaultBeadCount
                _bead1Names(i) = ImagePaths(x, Y)
                i = i + 1
                If ImagePaths(x, Y) <> "" Then
                    _bead1Names(i) = ImageWidths(x, Y)
                    i = i + 1
                    _bead1Names(i) = ImageHeights(x, Y)
                Else
                    _bead1Names(i) = StringPool.DecodeString(12210)
                    i = i + 1
                    _bead1Names(i) = StringPool.DecodeString(12210)
                End If
                i = i + 1
            Next Y
        Next x


        'save other values not in selected row
        _bead1Names(i) = PrimaryImagePath
        _bead1Names(i + 1) = SecondaryImagePath
        _bead1Names(i + 2) = AnswerTextBox4.Text
        _bead1Names(i + 3) = AnswerTextBox1.Text
        _bead1Names(i + 4) = AnswerTextBox3.Text
        _bead1Names(i + 5) = AnswerTextBox2.Text
        _bead1Names(i + 6) = RadioOption4.Checked
        _bead1Names(i + 7) = RadioOption3.Checked
        _bead1Names(i + 8) = RadioOption2.Checked
        _bead1Names(i + 9) = ManualModeRadio.Checked
        _bead1Names(i + MaxMagnifyLevel) = ""
        _bead1Names(i + 11) = ""
        _bead1Names(i + DefaultBeadCount) = ""
        _bead1Names(i + 13) = ""
        _bead1Names(i + 14) = SortByDateRadioButton.Checked
        _bead1Names(i + 15) = BottomUpRadio.Checked
        _bead1Names(i + 16) = CaptionCheckBox.Checked
        _bead1Names(i + 17) = LabelCount.Text
        _bead1Names(i + 18) = LabelFooter.Text
        _bead1Names(i + 19) = ColumnGapLabel.Text
        _bead1Names(i + GridSpacing) = ModeSmallRadio.Checked
        _bead1Names(i + 21) = ModeMediumRadio.Checked
        _bead1Names(i + 22) = ModeLargeRadio.Checked
        _bead1Names(i + 23) = BackgroundWhiteRadio.Checked
        _bead1Names(i + 24) = BackgroundBlackRadio.Checked
        _bead1Names(i + 25) = BackgroundLightGreenRadio.Checked
        _bead1Names(i + 26) = BackgroundLightBlueRadio.Checked
        _bead1Names(i + 27) = LargeSizeRadioButton.Checked
        _bead1Names(i + 28) = SmallSizeRadioButton.Checked
        _bead1Names(i + 29) = CenterImageCheckBox.Checked
        ' The end marker closes the data, and ApplyLoadedData searches for it only at indices 0 to
        ' 110. The settings offsets here must stay in step with the k - n reads there.
        _bead1Names(i + 30) = StringPool.DecodeString(27738)

        ' This is the index of the last entry, not a count, so entries 0 through this value
        ' inclusive make up the file.
        _positionCount = i + 30
        BuildSaveData = _positionCount

    End Function

    Private Sub OnOpenClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntrySecond.Click
        ChooseAndLoadFile()
    End Sub

    Private Sub OnLoadButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TwelfthButton.Click
        ChooseAndLoadFile()
    End Sub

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
            ' This holds the full file name. It is kept and shown in the title even if
            ' ReadSaveFile then rejects the file.
            _defaultDirectory = FileOpenDialog.FileName
            UpdateTitle()

            'the checkbox is turned off while loading and set back at the end of this routine
            UsingRecentFile = 0
            If AutoAdvanceCheckBox.Checked = True Then UsingRecentFile = 1
            ' If ReadSaveFile throws, the checkbox is left unchecked.
            AutoAdvanceCheckBox.Checked = False
            ReadSaveFile(FileOpenDialog.FileName)
            LoadAllPictures(1)

            If UsingRecentFile = 1 Then AutoAdvanceCheckBox.Checked = True
        End If
    End Sub

    Private Sub ReadSaveFile(ByVal TextFilePath As String)

        Dim DataFile As System.IO.StreamReader = New System.IO.StreamReader(TextFilePath)
        Dim s As String
        Dim i As Integer
        Dim Text As String
        Dim d As System.Windows.Forms.DialogResult

        s = DataFile.ReadLine()
        ' The signature line itself is stored at index 0, so the saved layout's indices are kept.
        ' The file must not have more lines than _bead1Names holds.
        If s = StringPool.DecodeString(27679) Then '1st inserted line to identify
            i = 0
            Do While Not s Is Nothing
                _bead1Names(i) = s
                s = DataFile.ReadLine()
                i = i + 1
            Loop
            DataFile.Close()
            DataFile.Dispose()
            ApplyLoadedData()
            UpdateSizeFields()
            LoadAllPictures(1)
            BuildLabelLayout()
            ' The previews are redrawn last, after the settings, sizes and pictures have been
            ' applied.
            Call ComposePreview(FirstPictureBox.Width, FirstPictureBox.Height, 0)
            Call ComposePreview(EleventhPictureBox.Width, EleventhPictureBox.Height, 1)
            Call RenderCollage(HeaderPictureBox.Width, HeaderPictureBox.Height, 0.0F, 215, 0)
            Call RenderCollage(FooterPictureBox.Width, FooterPictureBox.Height, 0.0F, 215, 1)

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
        Part_Length = DefaultBeadCount
        j = 0
        ' Scan down from 110 for the end marker, so the marker must sit at index 110 or lower or j
        ' stays 0. Setting C to 0 ends the loop after the first match.
        For C = 110 To 0 Step -1
            'if the data matches this last item then get image linecount
            If _bead1Names(C) = StringPool.DecodeString(27738) Then
                j = C
                C = 0
            End If
        Next C
        x = 3
        ' The row count per column follows the first-line signature. It sets how far x advances,
        ' and with it where the settings block is read.
        If _bead1Names(0) = StringPool.DecodeString(27847) Then Part_Length = 9
        If _bead1Names(0) = StringPool.DecodeString(27906) Then Part_Length = MaxMagnifyLevel

        C = 0
        For n = 0 To j
            parts(n) = 0
            filename_part = _bead1Names(n)

            k = InStr(filename_part, StringPool.DecodeString(27965))
            parts(n) = k
            If k > 0 Then
                C = n
            End If
        Next n

        For CheckColumn = 1 To 2
            For y = 1 To Part_Length
                ' A blank path leaves the slot as ClearSlotData left it, but x still advances by
                ' 3.
                If _bead1Names(x) <> "" Then
                    ' Only the file name is kept and its directory is looked up again. A slot
                    ' whose file is missing is emptied rather than keeping the saved size.
                    filename_part = System.IO.Path.GetFileName(_bead1Names(x))
                    filepath = FindFileDirectory(filename_part)
                    If System.IO.File.Exists(filepath) Then
                        ImagePaths(CheckColumn, y) = filepath
                        ImageWidths(CheckColumn, y) = Convert.ToInt32(_bead1Names(x + 1))
                        ImageHeights(CheckColumn, y) = Convert.ToInt32(_bead1Names(x + 2))
                    Else
                        ImagePaths(CheckColumn, y) = ""
                        ImageWidths(CheckColumn, y) = 0
                        ImageHeights(CheckColumn, y) = 0
                    End If 'check image file
                End If ' check for blank entry in saved row data
                x = x + 3 'skip to next image X data
            Next y
        Next CheckColumn


        ' Clear old images out of picture boxes before we load new ones in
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
        InfoLabel12.Text = StringPool.DecodeString(12210)

        ' begin reading remaining values
        k = x + 30 ' after the last x index of the data we are starting for the settings
        ' The saved directory is dropped and the file is looked for under _folderPath. If it is
        ' missing, PrimaryImagePath keeps its previous value.
        filepath = _folderPath & StringPool.DecodeString(22479) & System.IO.Path.GetFileName(_bead1Names(k - 30))
        If System.IO.File.Exists(filepath) Then
            PrimaryImagePath = filepath
        End If
        filepath = SecondaryImagesFolder & StringPool.DecodeString(22479) & System.IO.Path.GetFileName(_bead1Names(k - 29))
        If System.IO.File.Exists(filepath) Then
            SecondaryImagePath = filepath
            ' Image.FromFile keeps the file locked until the image is disposed.
            If FooterImage.Image IsNot Nothing Then FooterImage.Image.Dispose()
            FooterImage.Image = Image.FromFile(SecondaryImagePath)
            HintTooltip.SetToolTip(FooterImage, System.IO.Path.GetFileName(SecondaryImagePath))
        End If

        ' TryParse guards the Convert calls. A non-numeric or non-positive value leaves the box's
        ' current text unchanged.
        Select Case Int32.TryParse(_bead1Names(k - 28), m)
            Case True
                If Convert.ToInt32(_bead1Names(k - 28)) > 0 Then AnswerTextBox4.Text = _bead1Names(k - 28)
        End Select
        Select Case Int32.TryParse(_bead1Names(k - 27), m)
            Case True
                If Convert.ToInt32(_bead1Names(k - 27)) > MaxMagnifyLevel Then AnswerTextBox1.Text = _bead1Names(k - 27)
        End Select
        Select Case Int32.TryParse(_bead1Names(k - 26), m)
            Case True
                If Convert.ToInt32(_bead1Names(k - 26)) > 0 Then AnswerTextBox3.Text = _bead1Names(k - 26)
        End Select
        ' This must run after AnswerTextBox3 is set. For example, a saved 3 when AnswerTextBox3 is
        ' 5 gives 5.
        Select Case Int32.TryParse(_bead1Names(k - 25), m)
            Case True
                ' Non-numeric text in AnswerTextBox3 counts as 0.
                If Convert.ToInt32(_bead1Names(k - 25)) >= Val(AnswerTextBox3.Text) Then
                    AnswerTextBox2.Text = _bead1Names(k - 25)
                Else
                    'y can't be < x else y = x
                    AnswerTextBox2.Text = AnswerTextBox3.Text
                End If
        End Select

        ' Every option is cleared first, so the result depends on the stored values passed below
        ' rather than on the prior checks.
        RadioOption4.Checked = False
        RadioOption3.Checked = False
        RadioOption2.Checked = False
        ManualModeRadio.Checked = False
        SortByDateRadioButton.Checked = False
        BottomUpRadio.Checked = False
        CaptionCheckBox.Checked = False
        ModeSmallRadio.Checked = False
        ModeMediumRadio.Checked = False
        ModeLargeRadio.Checked = False
        BackgroundWhiteRadio.Checked = False
        BackgroundBlackRadio.Checked = False
        BackgroundLightGreenRadio.Checked = False
        BackgroundLightBlueRadio.Checked = False
        LargeSizeRadioButton.Checked = False
        SmallSizeRadioButton.Checked = False
        CenterImageCheckBox.Checked = False

        ' The blank entries saved at i + 11 and i + 13 are never read here.
        Call SelectLayoutOption(StringPool.DecodeString(13514), _bead1Names(k - 24))
        Call SelectLayoutOption(StringPool.DecodeString(13493), _bead1Names(k - 23))
        Call SelectLayoutOption(StringPool.DecodeString(13129), _bead1Names(k - 22))
        Call SelectLayoutOption(StringPool.DecodeString(13020), _bead1Names(k - 21))
        Call SelectLayoutOption(StringPool.DecodeString(8341), _bead1Names(k - 16))
        Call SelectLayoutOption(StringPool.DecodeString(8186), _bead1Names(k - 15))
        Call SelectLayoutOption(StringPool.DecodeString(7977), _bead1Names(k - 14))
        Call SelectLayoutOption(StringPool.DecodeString(7323), _bead1Names(k - MaxMagnifyLevel))
        Call SelectLayoutOption(StringPool.DecodeString(7176), _bead1Names(k - 9))
        Call SelectLayoutOption(StringPool.DecodeString(7025), _bead1Names(k - 8))
        Call SelectLayoutOption(StringPool.DecodeString(6813), _bead1Names(k - 7))
        Call SelectLayoutOption(StringPool.DecodeString(6686), _bead1Names(k - 6))
        Call SelectLayoutOption(StringPool.DecodeString(6529), _bead1Names(k - 5))
        Call SelectLayoutOption(StringPool.DecodeString(6386), _bead1Names(k - 4))
        Call SelectLayoutOption(StringPool.DecodeString(8954), _bead1Names(k - 3))
        Call SelectLayoutOption(StringPool.DecodeString(8767), _bead1Names(k - 2))
        Call SelectLayoutOption(StringPool.DecodeString(20817), _bead1Names(k - 1))

        LabelCount.Text = _bead1Names(k - 13)
        LabelFooter.Text = _bead1Names(k - DefaultBeadCount)
        ColumnGapLabel.Text = _bead1Names(k - 11)
        ShowImage(PrimaryImagePath)

    End Sub


End Class
