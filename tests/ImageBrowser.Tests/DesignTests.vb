Public Class DesignTests

    <Fact>
    Public Sub CountersStepWithinTheFilledSlotsAndTheRightHalfOnlyWorksForMirror()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            For Each plus As Button In {w.ButtonTen, w.ButtonTen, w.ButtonTen, w.ButtonFive}
                plus.PerformClick()
            Next
            w.ButtonNine.PerformClick()
            w.ButtonSix.PerformClick()
            w.ButtonSix.PerformClick()
            Assert.Equal({"1", "-1"}, {w.LabelCount.Text, w.ColumnGapLabel.Text})
            Assert.False(w.ButtonEight.Enabled)
            w.BottomUpRadio.Checked = True
            Assert.True(w.ButtonEight.Enabled)
            w.ButtonEight.PerformClick()
            w.ButtonSeven.PerformClick()
            w.ButtonSeven.PerformClick()
            Assert.Equal("-1", w.LabelFooter.Text)
            w.SortByDateRadioButton.Checked = True
            Assert.False(w.ButtonSeven.Enabled)
        End Using
    End Sub

    <Theory>
    <InlineData(False, 2, 0, 166)>
    <InlineData(False, -3, 0, 161)>
    <InlineData(True, -3, 1, 162)>
    <InlineData(True, 1, -2, 163)>
    Public Sub TheLinearDesignDrawsTheLayoutCountLessOrMoreTheCounters(mirror As Boolean, left As Integer, right As Integer, drawn As Integer)
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            w.BottomUpRadio.Checked = mirror
            w.LabelCount.Text = CStr(left)
            w.LabelFooter.Text = CStr(right)
            w.ActionButton8.PerformClick()
            Assert.Equal("82", w.ColumnCountLabel.Text)
            Assert.Equal(CStr(drawn), w.CountLabel2.Text)
            Assert.NotNull(w.EleventhPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub MagnifyStepsByFiveAndRedrawsTheLinearDesign()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.ActionButton4.PerformClick()
            Dim larger As Image = w.FirstPictureBox.Image
            Assert.Equal("105", w.AnswerTextBox1.Text)
            w.ActionButton3.PerformClick()
            w.ActionButton3.PerformClick()
            Assert.Equal("95", w.AnswerTextBox1.Text)
            Assert.NotSame(larger, w.FirstPictureBox.Image)
            Assert.Equal(BeadWindow.Colors(0), BeadWindow.ColorAt(w.FirstPictureBox.Image, 10, 60))
        End Using
    End Sub

    <Fact>
    Public Sub TheCircularDesignDrawsTheNecklaceAndItsLength()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            w.ActionButton9.PerformClick()
            Assert.Equal("164", w.CountLabel2.Text)
            Assert.Equal((82 * (30 + 36) / 300.0).ToString("0.00"), w.InfoLabel6.Text)
            Assert.Equal(Color.White.ToArgb(), BeadWindow.ColorAt(w.HeaderPictureBox.Image, 1, 1).ToArgb())
            Assert.NotNull(w.FooterPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TheSymmetricAutoDesignMirrorsItsBeads()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48), New Size(30, 30))
            Dim w = beads.Window
            w.AnswerTextBox3.Text = "4"
            w.AnswerTextBox2.Text = "4"
            w.ActionButton7.PerformClick()
            Dim colors() As Color = beads.SlotColors()
            Assert.Equal(4, colors.Distinct().Count(Function(c) c <> Color.Empty))
            Assert.Equal({colors(0), colors(1), colors(2), colors(3), colors(2), colors(1), Color.Empty}, colors.Take(7))
        End Using
    End Sub

    <Fact>
    Public Sub TheThisFolderOnlyBoxMakesANewDesignFromTheCurrentFolder()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            beads.Window.AnswerTextBox2.Text = "3"
            beads.Window.RecursiveCheckBox.Checked = True
            Assert.Equal(4, beads.SlotColors().Count(Function(c) c <> Color.Empty))
        End Using
    End Sub

    <Theory>
    <InlineData(True, "9", "8", "7", "7")>
    <InlineData(False, "9", "8", "8", "8")>
    <InlineData(False, "2", "20", "2", "12")>
    Public Sub AutoDesignClampsMinimumAndMaximum(symmetric As Boolean, minimum As String, maximum As String, clampedMinimum As String, clampedMaximum As String)
        Using beads As New BeadWindow(Enumerable.Repeat(New Size(30, 30), 12).ToArray())
            Dim w = beads.Window
            w.LargeSizeRadioButton.Checked = symmetric
            w.SmallSizeRadioButton.Checked = Not symmetric
            w.AnswerTextBox3.Text = minimum
            w.AnswerTextBox2.Text = maximum
            w.ActionButton7.PerformClick()
            Assert.Equal({clampedMinimum, clampedMaximum}, {w.AnswerTextBox3.Text, w.AnswerTextBox2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TheRandomAutoDesignUsesBetweenMinimumAndMaximumBeads()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48), New Size(30, 30))
            Dim w = beads.Window
            w.SmallSizeRadioButton.Checked = True
            w.AnswerTextBox3.Text = "2"
            w.AnswerTextBox2.Text = "4"
            w.ActionButton7.PerformClick()
            Dim used As Integer = beads.SlotColors().Distinct().Count(Function(c) c <> Color.Empty)
            Assert.InRange(used, 2, 3)
            Assert.Equal(CStr(beads.SlotColors().Count(Function(c) c <> Color.Empty)), w.InfoLabel4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheSlideShowMakesDesignsUntilStopped()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            w.AnswerTextBox2.Text = "3"
            w.RefreshTimer.Interval = 500
            w.ActionButton6.PerformClick()
            Dim deadline As Date = Date.Now.AddSeconds(20)
            Do While w.InfoLabel4.Text = "0" AndAlso Date.Now < deadline
                Application.DoEvents()
            Loop
            w.ActionButton5.PerformClick()
            Assert.False(w.RefreshTimer.Enabled)
            Assert.NotEqual("0", w.InfoLabel4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoRefreshRedrawsTheCircularDesignWhenAnOptionChanges()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.AutoAdvanceCheckBox.Checked = True
            Assert.Equal(Color.White.ToArgb(), BeadWindow.ColorAt(w.HeaderPictureBox.Image, 1, 1).ToArgb())
            w.BackgroundBlackRadio.Checked = True
            Assert.Equal(Color.Black.ToArgb(), BeadWindow.ColorAt(w.HeaderPictureBox.Image, 1, 1).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ManualModeDrawsPattern1ThenAsManyPattern2AsTheLengthHoldsThenPattern1Again()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.RadioOption3.PerformClick()
            beads.Place(1, 1)
            w.ManualModeRadio.Checked = True
            w.ActionButton8.PerformClick()
            ' 47 of pattern 1, then 39 of pattern 2 (18 inches hold 150 of its 36 pixels), then 47.
            Assert.Equal("133", w.CountLabel2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ManualModeWithAnEmptyPattern1KeepsPattern2Shown()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            w.ManualModeRadio.Checked = True
            w.RadioOption3.PerformClick()
            beads.Place(0, 1)
            w.AutoAdvanceCheckBox.Checked = True
            w.AutoAdvanceCheckBox.Checked = False
            beads.Place(1, 2)
            Assert.Equal(BeadWindow.Colors(1), BeadWindow.ColorAt(w.NinthPictureBox.Image, 60, 32))
        End Using
    End Sub

    <Fact>
    Public Sub ALayoutLongerThanTheWorkArraysIsLeftUndrawn()
        Using beads As New BeadWindow(New Size(10, 40))
            Dim w = beads.Window
            w.AnswerTextBox4.Text = "36"
            beads.Place(0, 1)
            w.AutoAdvanceCheckBox.Checked = True
            Assert.Equal("1082", w.ColumnCountLabel.Text)
            Assert.Null(w.HeaderPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ABeadWhoseFileIsGoneIsLeftOutOfTheLinearDesign()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            IO.File.Delete(beads.Files(0))
            w.MainTabControl.SelectedTab = w.DetailsTab
            w.DownButton.PerformClick()
            w.MainTabControl.SelectedTab = w.TabOutput
            w.ActionButton8.PerformClick()
            Assert.Equal("82", w.CountLabel2.Text)
        End Using
    End Sub

End Class
