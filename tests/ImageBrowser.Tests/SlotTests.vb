Public Class SlotTests

    Private Shared ReadOnly Red As Color = BeadWindow.Colors(0)
    Private Shared ReadOnly Green As Color = BeadWindow.Colors(1)
    Private Shared ReadOnly Blue As Color = BeadWindow.Colors(2)

    <Fact>
    Public Sub ABeadPickedInTheListBecomesTheCurrentBead()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            beads.Pick(1)
            Assert.Equal(Green, BeadWindow.ColorAt(beads.Window.SecondPictureBox.Image, 0, 0))
            Assert.Equal("bead1.png", beads.Window.HintTooltip.GetToolTip(beads.Window.SecondPictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub APlacedBeadFillsItsSlotCountAndRowPreviewUntilRemoved()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            Assert.Equal(Red, beads.SlotColors()(0))
            Assert.Equal("1", w.InfoLabel4.Text)
            Assert.Equal(Red, BeadWindow.ColorAt(w.TenthPictureBox.Image, 10, 32))
            w.FourthButton.PerformClick()
            Assert.Null(w.EighthPictureBox.Image)
            Assert.Equal("0", w.InfoLabel4.Text)
            Assert.Equal(0, BeadWindow.ColorAt(w.TenthPictureBox.Image, 10, 32).A)
        End Using
    End Sub

    <Fact>
    Public Sub EachPatternKeepsItsOwnSlots()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.RadioOption3.PerformClick()
            Assert.Null(w.EighthPictureBox.Image)
            beads.Place(1, 1)
            Assert.Equal(Green, BeadWindow.ColorAt(w.NinthPictureBox.Image, 10, 32))
            Assert.Equal(Red, BeadWindow.ColorAt(w.TenthPictureBox.Image, 10, 32))
            w.RadioOption4.PerformClick()
            Assert.Equal(Red, beads.SlotColors()(0))
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnTheRowPreviewPicksTheBeadUnderTheMouse()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            BeadWindow.Raise(w.TenthPictureBox, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 60, 20, 0))
            BeadWindow.Raise(w.TenthPictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead1.png", w.HintTooltip.GetToolTip(w.SecondPictureBox))
            BeadWindow.Raise(w.TenthPictureBox, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 20, 0))
            BeadWindow.Raise(w.TenthPictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead0.png", w.HintTooltip.GetToolTip(w.SecondPictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedSlotsShiftTogether()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            beads.Place(2, 4)
            w.NineteenthButton.PerformClick()
            BeadWindow.Raise(w.EighthPictureBox, "OnClick", EventArgs.Empty)
            BeadWindow.Raise(w.SeventhPictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead1.png", w.HintTooltip.GetToolTip(w.SecondPictureBox))
            Assert.Equal(SystemColors.Highlight, w.TenthButton.BackColor)
            w.TwentiethButton.PerformClick()
            Assert.Equal({Color.Empty, Red, Green, Blue}, beads.SlotColors().Take(4))
            Assert.Equal(SystemColors.Highlight, w.NinthButton.BackColor)
            Assert.Equal(Color.LightSkyBlue, w.EleventhButton.BackColor)
            w.TwentySecondButton.PerformClick()
            w.TwentyFirstButton.PerformClick()
            Assert.Equal({Red, Green, Blue, Color.Empty}, beads.SlotColors().Take(4))
        End Using
    End Sub

    <Fact>
    Public Sub TheEndSlotsNeitherShiftOutNorKeepARemovedBead()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 12)
            w.TwentySecondButton.PerformClick()
            w.TwentiethButton.PerformClick()
            Assert.Equal(Green, beads.SlotColors()(11))
            Assert.Equal(Red, beads.SlotColors()(1))
            w.TwentyFirstButton.PerformClick()
            w.TwentyFirstButton.PerformClick()
            Assert.Equal(Red, beads.SlotColors()(0))
            w.AddButton.PerformClick()
            Assert.Null(w.LogoImage.Image)
            Assert.Equal("12", w.HintTooltip.GetToolTip(w.LogoImage))
        End Using
    End Sub

    <Fact>
    Public Sub ReorderMovesTheLastBeadToTheFront()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 3)
            beads.Place(2, 5)
            w.MainTabControl.SelectedTab = w.SecondTabPage
            w.SixteenthButton.PerformClick()
            Assert.Equal({Blue, Red, Green, Color.Empty, Color.Empty}, beads.SlotColors().Take(5))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateCopiesPattern1IntoPattern2()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            w.RadioOption3.PerformClick()
            w.HelpMenuItem.PerformClick()
            Assert.Equal({Red, Green}, beads.SlotColors().Take(2))
            Assert.Equal(Green, BeadWindow.ColorAt(w.NinthPictureBox.Image, 60, 32))
            Assert.Equal("2", w.InfoLabel4.Text)
        End Using
    End Sub

End Class
