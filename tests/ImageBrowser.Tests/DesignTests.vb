Public Class DesignTests

    <Fact>
    Public Sub CountersStepWithinTheFilledSlotsAndTheRightHalfOnlyWorksForMirror()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            For Each plus As Button In {w.AddLeftBeadsButton, w.AddLeftBeadsButton, w.AddLeftBeadsButton, w.AddPattern2BeadsButton}
                plus.PerformClick()
            Next
            w.SubLeftBeadsButton.PerformClick()
            w.SubPattern2BeadsButton.PerformClick()
            w.SubPattern2BeadsButton.PerformClick()
            Assert.Equal({"1", "-1"}, {w.AddSubLeftBeadsLabel.Text, w.AddSubPattern2Label.Text})
            Assert.False(w.AddRightBeadsButton.Enabled)
            w.MirrorRadio.Checked = True
            Assert.True(w.AddRightBeadsButton.Enabled)
            w.AddRightBeadsButton.PerformClick()
            w.SubRightBeadsButton.PerformClick()
            w.SubRightBeadsButton.PerformClick()
            Assert.Equal("-1", w.AddSubRightBeadsLabel.Text)
            w.LinearRadio.Checked = True
            Assert.False(w.SubRightBeadsButton.Enabled)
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
            w.MirrorRadio.Checked = mirror
            w.AddSubLeftBeadsLabel.Text = CStr(left)
            w.AddSubRightBeadsLabel.Text = CStr(right)
            w.OkButton.PerformClick()
            Assert.Equal("82", w.CalcPatternsLabel.Text)
            Assert.Equal(CStr(drawn), w.TotalBeadsLabel.Text)
            Assert.NotNull(w.Linear1PictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub MagnifyStepsByFiveAndRedrawsTheLinearDesign()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.MagnifyUpButton.PerformClick()
            Dim larger As Image = w.LinearPictureBox.Image
            Assert.Equal("105", w.MagnifyTextBox.Text)
            w.MagnifyDownButton.PerformClick()
            w.MagnifyDownButton.PerformClick()
            Assert.Equal("95", w.MagnifyTextBox.Text)
            Assert.NotSame(larger, w.LinearPictureBox.Image)
            Assert.Equal(BeadWindow.Colors(0), BeadWindow.ColorAt(w.LinearPictureBox.Image, 10, 60))
        End Using
    End Sub

    <Fact>
    Public Sub TheCircularDesignDrawsTheNecklaceAndItsLength()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            w.CirPatternButton.PerformClick()
            Assert.Equal("164", w.TotalBeadsLabel.Text)
            Assert.Equal((82 * (30 + 36) / 300.0).ToString("0.00"), w.CalcLengthLabel.Text)
            Assert.Equal(Color.White.ToArgb(), BeadWindow.ColorAt(w.NecklaceMainPictureBox.Image, 1, 1).ToArgb())
            Assert.NotNull(w.NecklaceCirPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TheSymmetricAutoDesignMirrorsItsBeads()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48), New Size(30, 30))
            Dim w = beads.Window
            w.MinBeadsTextBox.Text = "4"
            w.MaxBeadsTextBox.Text = "4"
            w.AutoMakeButton.PerformClick()
            Dim colors() As Color = beads.SlotColors()
            Assert.Equal(4, colors.Distinct().Count(Function(c) c <> Color.Empty))
            Assert.Equal({colors(0), colors(1), colors(2), colors(3), colors(2), colors(1), Color.Empty}, colors.Take(7))
        End Using
    End Sub

    <Fact>
    Public Sub TheThisFolderOnlyBoxMakesANewDesignFromTheCurrentFolder()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            beads.Window.MaxBeadsTextBox.Text = "3"
            beads.Window.AutoPatternCheckBox.Checked = True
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
            w.AutoSymmetricRadio.Checked = symmetric
            w.AutoRandomRadio.Checked = Not symmetric
            w.MinBeadsTextBox.Text = minimum
            w.MaxBeadsTextBox.Text = maximum
            w.AutoMakeButton.PerformClick()
            Assert.Equal({clampedMinimum, clampedMaximum}, {w.MinBeadsTextBox.Text, w.MaxBeadsTextBox.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TheRandomAutoDesignUsesBetweenMinimumAndMaximumBeads()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48), New Size(30, 30))
            Dim w = beads.Window
            w.AutoRandomRadio.Checked = True
            w.MinBeadsTextBox.Text = "2"
            w.MaxBeadsTextBox.Text = "4"
            w.AutoMakeButton.PerformClick()
            Dim used As Integer = beads.SlotColors().Distinct().Count(Function(c) c <> Color.Empty)
            Assert.InRange(used, 2, 3)
            Assert.Equal(CStr(beads.SlotColors().Count(Function(c) c <> Color.Empty)), w.NumInPatternLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheSlideShowMakesDesignsUntilStopped()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            w.MaxBeadsTextBox.Text = "3"
            w.SlideShowTimer.Interval = 500
            w.SlideShowButton.PerformClick()
            Dim deadline As Date = Date.Now.AddSeconds(20)
            Do While w.NumInPatternLabel.Text = "0" AndAlso Date.Now < deadline
                Application.DoEvents()
            Loop
            w.StopSlidesButton.PerformClick()
            Assert.False(w.SlideShowTimer.Enabled)
            Assert.NotEqual("0", w.NumInPatternLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoRefreshRedrawsTheCircularDesignWhenAnOptionChanges()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.AutoRefreshCheckBox.Checked = True
            Assert.Equal(Color.White.ToArgb(), BeadWindow.ColorAt(w.NecklaceMainPictureBox.Image, 1, 1).ToArgb())
            w.BackgroundBlackRadio.Checked = True
            Assert.Equal(Color.Black.ToArgb(), BeadWindow.ColorAt(w.NecklaceMainPictureBox.Image, 1, 1).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ManualModeDrawsPattern1ThenAsManyPattern2AsTheLengthHoldsThenPattern1Again()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.CurrentPattern2Radio.PerformClick()
            beads.Place(1, 1)
            w.ManualModeRadio.Checked = True
            w.OkButton.PerformClick()
            ' 47 of pattern 1, then 39 of pattern 2 (18 inches hold 150 of its 36 pixels), then 47.
            Assert.Equal("133", w.TotalBeadsLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ManualModeWithAnEmptyPattern1KeepsPattern2Shown()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            w.ManualModeRadio.Checked = True
            w.CurrentPattern2Radio.PerformClick()
            beads.Place(0, 1)
            w.AutoRefreshCheckBox.Checked = True
            w.AutoRefreshCheckBox.Checked = False
            beads.Place(1, 2)
            Assert.Equal(BeadWindow.Colors(1), BeadWindow.ColorAt(w.Preview2PictureBox.Image, 60, 32))
        End Using
    End Sub

    <Fact>
    Public Sub ALayoutLongerThanTheWorkArraysIsLeftUndrawn()
        Using beads As New BeadWindow(New Size(10, 40))
            Dim w = beads.Window
            w.NeckLengthTextBox.Text = "36"
            beads.Place(0, 1)
            w.AutoRefreshCheckBox.Checked = True
            Assert.Equal("1082", w.CalcPatternsLabel.Text)
            Assert.Null(w.NecklaceMainPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ABeadWhoseFileIsGoneIsLeftOutOfTheLinearDesign()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            IO.File.Delete(beads.Files(0))
            w.MainTabControl.SelectedTab = w.BeadDirsTab
            w.SaveBeadDirsButton.PerformClick()
            w.MainTabControl.SelectedTab = w.MainTab
            w.OkButton.PerformClick()
            Assert.Equal("82", w.TotalBeadsLabel.Text)
        End Using
    End Sub

End Class
