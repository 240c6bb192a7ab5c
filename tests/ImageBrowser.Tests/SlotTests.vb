Public Class SlotTests

    Private Shared ReadOnly Red As Color = BeadWindow.Colors(0)
    Private Shared ReadOnly Green As Color = BeadWindow.Colors(1)
    Private Shared ReadOnly Blue As Color = BeadWindow.Colors(2)

    <Fact>
    Public Sub ABeadPickedInTheListBecomesTheCurrentBead()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            beads.Pick(1)
            Assert.Equal(Green, BeadWindow.ColorAt(beads.Window.Bead00PictureBox.Image, 0, 0))
            Assert.Equal("bead1.png", beads.Window.HintTooltip.GetToolTip(beads.Window.Bead00PictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub APlacedBeadFillsItsSlotCountAndRowPreviewUntilRemoved()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            beads.Place(0, 1)
            Assert.Equal(Red, beads.SlotColors()(0))
            Assert.Equal("1", w.NumInPatternLabel.Text)
            Assert.Equal(Red, BeadWindow.ColorAt(w.Preview1PictureBox.Image, 10, 32))
            w.Rem01Button.PerformClick()
            Assert.Null(w.Bead01PictureBox.Image)
            Assert.Equal("0", w.NumInPatternLabel.Text)
            Assert.Equal(0, BeadWindow.ColorAt(w.Preview1PictureBox.Image, 10, 32).A)
        End Using
    End Sub

    <Fact>
    Public Sub EachPatternKeepsItsOwnSlots()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            w.CurrentPattern2Radio.PerformClick()
            Assert.Null(w.Bead01PictureBox.Image)
            beads.Place(1, 1)
            Assert.Equal(Green, BeadWindow.ColorAt(w.Preview2PictureBox.Image, 10, 32))
            Assert.Equal(Red, BeadWindow.ColorAt(w.Preview1PictureBox.Image, 10, 32))
            w.CurrentPattern1Radio.PerformClick()
            Assert.Equal(Red, beads.SlotColors()(0))
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnTheRowPreviewPicksTheBeadUnderTheMouse()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            BeadWindow.Raise(w.Preview1PictureBox, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 60, 20, 0))
            BeadWindow.Raise(w.Preview1PictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead1.png", w.HintTooltip.GetToolTip(w.Bead00PictureBox))
            BeadWindow.Raise(w.Preview1PictureBox, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 20, 0))
            BeadWindow.Raise(w.Preview1PictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead0.png", w.HintTooltip.GetToolTip(w.Bead00PictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedSlotsShiftTogether()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            beads.Place(2, 4)
            w.SelDeselectButton.PerformClick()
            BeadWindow.Raise(w.Bead01PictureBox, "OnClick", EventArgs.Empty)
            BeadWindow.Raise(w.Bead02PictureBox, "OnClick", EventArgs.Empty)
            Assert.Equal("bead1.png", w.HintTooltip.GetToolTip(w.Bead00PictureBox))
            Assert.Equal(SystemColors.Highlight, w.Select02Button.BackColor)
            w.ShiftRightButton.PerformClick()
            Assert.Equal({Color.Empty, Red, Green, Blue}, beads.SlotColors().Take(4))
            Assert.Equal(SystemColors.Highlight, w.Select03Button.BackColor)
            Assert.Equal(Color.LightSkyBlue, w.Select01Button.BackColor)
            w.SelectAllButton.PerformClick()
            w.ShiftLeftButton.PerformClick()
            Assert.Equal({Red, Green, Blue, Color.Empty}, beads.SlotColors().Take(4))
        End Using
    End Sub

    <Fact>
    Public Sub TheEndSlotsNeitherShiftOutNorKeepARemovedBead()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 12)
            w.SelectAllButton.PerformClick()
            w.ShiftRightButton.PerformClick()
            Assert.Equal(Green, beads.SlotColors()(11))
            Assert.Equal(Red, beads.SlotColors()(1))
            w.ShiftLeftButton.PerformClick()
            w.ShiftLeftButton.PerformClick()
            Assert.Equal(Red, beads.SlotColors()(0))
            w.Rem12Button.PerformClick()
            Assert.Null(w.Bead12PictureBox.Image)
            Assert.Equal("12", w.HintTooltip.GetToolTip(w.Bead12PictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub ReorderMovesTheLastBeadToTheFront()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 3)
            beads.Place(2, 5)
            w.MainTabControl.SelectedTab = w.LinearTab
            w.ReorderButton.PerformClick()
            Assert.Equal({Blue, Red, Green, Color.Empty, Color.Empty}, beads.SlotColors().Take(5))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateCopiesPattern1IntoPattern2()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30))
            Dim w = beads.Window
            beads.Place(0, 1)
            beads.Place(1, 2)
            w.CurrentPattern2Radio.PerformClick()
            w.DuplicatePatternMenuItem.PerformClick()
            Assert.Equal({Red, Green}, beads.SlotColors().Take(2))
            Assert.Equal(Green, BeadWindow.ColorAt(w.Preview2PictureBox.Image, 60, 32))
            Assert.Equal("2", w.NumInPatternLabel.Text)
        End Using
    End Sub

End Class
