<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub StartListsTheFolderAndItsBeadsAndWritesTheLog()
        Using beads As New BeadWindow(New Size(30, 40), New Size(36, 30), New Size(24, 48))
            Assert.Equal({BeadWindow.Folder}, beads.Window.BeadDirListBox.Items.Cast(Of String))
            Assert.Equal(beads.Files.Select(AddressOf IO.Path.GetFileName).OrderBy(Function(name) name),
                         beads.Window.BeadsListBox.Items.Cast(Of String).OrderBy(Function(name) name))
            Assert.True(IO.File.Exists(IO.Path.Combine(BeadWindow.Folder, "ImageBrowser.log")))
        End Using
    End Sub

    <Fact>
    Public Sub BeadFoldersListAFolderUseItAndSaveTheSettings()
        Dim subfolder As String = IO.Path.Combine(BeadWindow.Folder, "more beads")
        IO.Directory.CreateDirectory(subfolder)
        Try
            Using beads As New BeadWindow(New Size(30, 40))
                Dim w = beads.Window
                IO.File.Copy(beads.Files(0), IO.Path.Combine(subfolder, "extra.png"))
                w.MainTabControl.SelectedTab = w.BeadDirsTab
                w.SaveBeadDirsButton.PerformClick()
                Assert.Equal({BeadWindow.Folder, subfolder}, w.BeadDirListBox.Items.Cast(Of String))
                Assert.True(IO.File.Exists(IO.Path.Combine(BeadWindow.Folder, "ImageBrowser.ini")))
                w.BeadDirListBox.SelectedItem = subfolder
                Assert.Equal({"extra.png"}, w.BeadsCurrentListBox.Items.Cast(Of String))
                Assert.Equal(subfolder, w.BeadDir3Label.Text)
                w.SelCurBeadDirButton.PerformClick()
                Assert.Equal({"extra.png"}, w.BeadsListBox.Items.Cast(Of String))
            End Using
        Finally
            IO.Directory.Delete(subfolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub SaveSettingsWritesTheFoldersToTheSettingsFile()
        Using beads As New BeadWindow(New Size(30, 40))
            beads.Window.SaveIniMenuItem.PerformClick()
            Dim lines() As String = IO.File.ReadAllLines(IO.Path.Combine(BeadWindow.Folder, "ImageBrowser.ini"))
            Assert.Equal(27, lines.Length)
            Assert.Equal(BeadWindow.Folder, lines(8))
        End Using
    End Sub

    <Fact>
    Public Sub TheToolTipsBoxTurnsEveryTipOffAndOn()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            w.ToolTipsCheckBox.Checked = False
            Assert.False(w.HintTooltip.Active)
            w.ToolTipsCheckBox.Checked = True
            Assert.True(w.HintTooltip.Active)
        End Using
    End Sub

    <Fact>
    Public Sub ResizingTheWindowResizesTheTabs()
        Using beads As New BeadWindow(New Size(30, 40))
            Dim w = beads.Window
            w.Size = New Size(900, 650)
            Assert.Equal(New Size(875, 580), w.MainTabControl.Size)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsTitleAndVersion()
        Using beads As New BeadWindow(New Size(30, 40))
            beads.Window.AboutMenuItem.PerformClick()
            Using about As AboutForm = Application.OpenForms.OfType(Of AboutForm)().Single()
                Console.WriteLine(about.Text & "|" & about.VersionLabel.Text & "|" & about.ProductNameLabel.Text & "|" & about.CopyrightLabel.Text)
                Assert.Equal("About ImageBrowser", about.Text)
                Assert.Equal("Version " & GetType(MainForm).Assembly.GetName().Version.ToString(), about.VersionLabel.Text)
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData("Ann", "ann@example.org", "0000-1111-2222-3333-4444-5555")>
    <InlineData("Ann", "", "0000-1111-2222-3333-4444-5555")>
    Public Sub RegistrationRefusesAKeyThatDoesNotMatch(name As String, email As String, key As String)
        Using registration As New RegistrationForm()
            registration.Show()
            registration.RegNameTextBox.Text = name
            registration.EmailTextBox.Text = email
            registration.RegNumTextBox.Text = key
            registration.RegisterButton.PerformClick()
            Assert.Equal(Color.Red, registration.RegStatusLabel.ForeColor)
            Assert.Equal("", registration.ThankYouLabel.Text)
        End Using
    End Sub

End Class
