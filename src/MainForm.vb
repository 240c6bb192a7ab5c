<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        BaseDirectory = System.IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location)
        SettingsFilePath = System.IO.Path.Combine(BaseDirectory, "ImageBrowser.ini")
        LogFilePath = System.IO.Path.Combine(BaseDirectory, "ImageBrowser.log")
        CurrentRow = 1
        _capacity = 1000
        ReDim _imagePaths(MaxImageCount), _imageWidths(MaxImageCount), _imageHeights(MaxImageCount)
        ReDim DisplayFolders(MaxMagnifyLevel), _beadCounts(MaxMagnifyLevel), _patternCounts(MaxMagnifyLevel)
        ReDim ImagePaths(7, DefaultBeadCount), ImageWidths(7, DefaultBeadCount), ImageHeights(7, DefaultBeadCount)
        ReDim _gridStates(7, DefaultBeadCount + 1), _gridLimits(7, DefaultBeadCount + 1), _rowTotals(7)
        ReDim SelectedFlags(13), _beadPositions(13), _groupNames(13), _groupCodes(13), _beadOrder(2), _imageOrder(1001)
        ReDim _bead1Names(120), _bead2Names(120), _clasp2Names(120), PrimaryFileNames(24), SecondaryFileNames(24)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.MenuEntryFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntrySecond = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntryThird = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntryFourth = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntryFifth = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HintTooltip = New System.Windows.Forms.ToolTip(Me._components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FileOpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FileSaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderPicker = New System.Windows.Forms.FolderBrowserDialog()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabOutput = New System.Windows.Forms.TabPage()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.TabAdvanced = New System.Windows.Forms.TabPage()
        Me.DetailsTab = New System.Windows.Forms.TabPage()
        Me.EighthPictureBox = New System.Windows.Forms.PictureBox()
        Me.EleventhButton = New System.Windows.Forms.Button()
        Me.FourthButton = New System.Windows.Forms.Button()
        Me.SeventhPictureBox = New System.Windows.Forms.PictureBox()
        Me.TenthButton = New System.Windows.Forms.Button()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.SixthPictureBox = New System.Windows.Forms.PictureBox()
        Me.NinthButton = New System.Windows.Forms.Button()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.FifthPictureBox = New System.Windows.Forms.PictureBox()
        Me.EighthButton = New System.Windows.Forms.Button()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.FourthPictureBox = New System.Windows.Forms.PictureBox()
        Me.SeventhButton = New System.Windows.Forms.Button()
        Me.ActionButton17 = New System.Windows.Forms.Button()
        Me.ThirdPictureBox = New System.Windows.Forms.PictureBox()
        Me.SixthButton = New System.Windows.Forms.Button()
        Me.ActionButton16 = New System.Windows.Forms.Button()
        Me.ImagePictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ActionButton15 = New System.Windows.Forms.Button()
        Me.ActionButton13 = New System.Windows.Forms.Button()
        Me.ImagePictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ActionButton14 = New System.Windows.Forms.Button()
        Me.ActionButton12 = New System.Windows.Forms.Button()
        Me.ImagePictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ActionButton11 = New System.Windows.Forms.Button()
        Me.ActionButton10 = New System.Windows.Forms.Button()
        Me.PreviewImage = New System.Windows.Forms.PictureBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.StatusImage = New System.Windows.Forms.PictureBox()
        Me.MoveDownButton = New System.Windows.Forms.Button()
        Me.MoveUpButton = New System.Windows.Forms.Button()
        Me.LogoImage = New System.Windows.Forms.PictureBox()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.SecondPictureBox = New System.Windows.Forms.PictureBox()
        Me.NineteenthButton = New System.Windows.Forms.Button()
        Me.TwentySecondButton = New System.Windows.Forms.Button()
        Me.TwentyFirstButton = New System.Windows.Forms.Button()
        Me.TwentiethButton = New System.Windows.Forms.Button()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.ItemListBox = New System.Windows.Forms.ListBox()
        Me.TwelfthButton = New System.Windows.Forms.Button()
        Me.SecondInfoLabel = New System.Windows.Forms.Label()
        Me.TenthPictureBox = New System.Windows.Forms.PictureBox()
        Me.FirstInfoLabel = New System.Windows.Forms.Label()
        Me.NinthPictureBox = New System.Windows.Forms.PictureBox()
        Me.ThirteenthButton = New System.Windows.Forms.Button()
        Me.FileCountLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.OptionsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioOption4 = New System.Windows.Forms.RadioButton()
        Me.RadioOption3 = New System.Windows.Forms.RadioButton()
        Me.GroupSettings = New System.Windows.Forms.GroupBox()
        Me.RadioOption2 = New System.Windows.Forms.RadioButton()
        Me.ManualModeRadio = New System.Windows.Forms.RadioButton()
        Me.PanelOptions = New System.Windows.Forms.Panel()
        Me.LabelValue = New System.Windows.Forms.Label()
        Me.ButtonNine = New System.Windows.Forms.Button()
        Me.LabelCount = New System.Windows.Forms.Label()
        Me.ButtonTen = New System.Windows.Forms.Button()
        Me.LabelError = New System.Windows.Forms.Label()
        Me.PanelSide = New System.Windows.Forms.Panel()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.ButtonSeven = New System.Windows.Forms.Button()
        Me.LabelFooter = New System.Windows.Forms.Label()
        Me.ButtonEight = New System.Windows.Forms.Button()
        Me.LabelNote = New System.Windows.Forms.Label()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.ButtonSix = New System.Windows.Forms.Button()
        Me.ColumnGapLabel = New System.Windows.Forms.Label()
        Me.ButtonFive = New System.Windows.Forms.Button()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.InfoLabel2 = New System.Windows.Forms.Label()
        Me.AnswerTextBox1 = New System.Windows.Forms.TextBox()
        Me.ActionButton3 = New System.Windows.Forms.Button()
        Me.ActionButton4 = New System.Windows.Forms.Button()
        Me.InfoLabel10 = New System.Windows.Forms.Label()
        Me.AnswerTextBox4 = New System.Windows.Forms.TextBox()
        Me.InfoLabel3 = New System.Windows.Forms.Label()
        Me.AnswerTextBox3 = New System.Windows.Forms.TextBox()
        Me.InfoLabel1 = New System.Windows.Forms.Label()
        Me.AnswerTextBox2 = New System.Windows.Forms.TextBox()
        Me.ActionButton8 = New System.Windows.Forms.Button()
        Me.InfoLabel5 = New System.Windows.Forms.Label()
        Me.InfoLabel4 = New System.Windows.Forms.Label()
        Me.InfoLabel11 = New System.Windows.Forms.Label()
        Me.InfoLabel12 = New System.Windows.Forms.Label()
        Me.InfoLabel9 = New System.Windows.Forms.Label()
        Me.ColumnCountLabel = New System.Windows.Forms.Label()
        Me.InfoLabel8 = New System.Windows.Forms.Label()
        Me.InfoLabel6 = New System.Windows.Forms.Label()
        Me.InfoLabel13 = New System.Windows.Forms.Label()
        Me.CountLabel2 = New System.Windows.Forms.Label()
        Me.ActionButton9 = New System.Windows.Forms.Button()
        Me.ActionButton7 = New System.Windows.Forms.Button()
        Me.ActionButton6 = New System.Windows.Forms.Button()
        Me.ActionButton5 = New System.Windows.Forms.Button()
        Me.ActionButton2 = New System.Windows.Forms.Button()
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.RecursiveCheckBox = New System.Windows.Forms.CheckBox()
        Me.SmallSizeRadioButton = New System.Windows.Forms.RadioButton()
        Me.LargeSizeRadioButton = New System.Windows.Forms.RadioButton()
        Me.ThumbnailPanel = New System.Windows.Forms.Panel()
        Me.AutoAdvanceCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoPlayCheckBox = New System.Windows.Forms.CheckBox()
        Me.CaptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.CenterImageCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowHiddenCheckBox = New System.Windows.Forms.CheckBox()
        Me.ControlPanel = New System.Windows.Forms.Panel()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.SortByDateRadioButton = New System.Windows.Forms.RadioButton()
        Me.BottomUpRadio = New System.Windows.Forms.RadioButton()
        Me.FirstPictureBox = New System.Windows.Forms.PictureBox()
        Me.ImagePictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox()
        Me.ImagePanel = New System.Windows.Forms.Panel()
        Me.FooterPictureBox = New System.Windows.Forms.PictureBox()
        Me.FifteenthButton = New System.Windows.Forms.Button()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.EleventhPictureBox = New System.Windows.Forms.PictureBox()
        Me.SixteenthButton = New System.Windows.Forms.Button()
        Me.SeventeenthButton = New System.Windows.Forms.Button()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.ImagePreview = New System.Windows.Forms.PictureBox()
        Me.FolderLabel = New System.Windows.Forms.Label()
        Me.FileListBox = New System.Windows.Forms.ListBox()
        Me.GroupOptions = New System.Windows.Forms.GroupBox()
        Me.BackgroundWhiteRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundBlackRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundLightBlueRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundLightGreenRadio = New System.Windows.Forms.RadioButton()
        Me.GroupDetails = New System.Windows.Forms.GroupBox()
        Me.ModeSmallRadio = New System.Windows.Forms.RadioButton()
        Me.ModeMediumRadio = New System.Windows.Forms.RadioButton()
        Me.ModeLargeRadio = New System.Windows.Forms.RadioButton()
        Me.FieldList = New System.Windows.Forms.ListBox()
        Me.FooterImage = New System.Windows.Forms.PictureBox()
        Me.FileListBox2 = New System.Windows.Forms.ListBox()
        Me.ImageLogo = New System.Windows.Forms.PictureBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.StatusLabel2 = New System.Windows.Forms.Label()
        Me.FolderList = New System.Windows.Forms.ListBox()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.ColumnList = New System.Windows.Forms.ListBox()
        Me.ThumbnailImage = New System.Windows.Forms.PictureBox()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.MainMenu.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabOutput.SuspendLayout()
        Me.FirstTabPage.SuspendLayout()
        Me.SecondTabPage.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.TabAdvanced.SuspendLayout()
        Me.DetailsTab.SuspendLayout()
        Me.OptionsGroupBox2.SuspendLayout()
        Me.GroupSettings.SuspendLayout()
        Me.PanelOptions.SuspendLayout()
        Me.PanelSide.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.OptionsGroupBox.SuspendLayout()
        Me.ThumbnailPanel.SuspendLayout()
        Me.ControlPanel.SuspendLayout()
        Me.ImagePanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.GroupOptions.SuspendLayout()
        Me.GroupDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntryFirst, Me.OpenMenuItem, Me.MenuEntryFifth})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1016, 24)
        Me.MainMenu.TabIndex = 0
        '
        'MenuEntryFirst
        '
        Me.MenuEntryFirst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntrySecond, Me.MenuEntryThird, Me.ExitMenuItem, Me.MenuEntryFourth})
        Me.MenuEntryFirst.Name = "MenuEntryFirst"
        Me.MenuEntryFirst.Text = "&File"
        '
        'MenuEntrySecond
        '
        Me.MenuEntrySecond.Name = "MenuEntrySecond"
        Me.MenuEntrySecond.Text = "&Open Pattern..."
        '
        'MenuEntryThird
        '
        Me.MenuEntryThird.Name = "MenuEntryThird"
        Me.MenuEntryThird.Text = "&Save Pattern..."
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Text = "Save Se&ttings"
        '
        'MenuEntryFourth
        '
        Me.MenuEntryFourth.Name = "MenuEntryFourth"
        Me.MenuEntryFourth.Text = "&Quit"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem})
        Me.OpenMenuItem.Name = "OpenMenuItem"
        Me.OpenMenuItem.Text = "&Edit"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Text = "&Duplicate Pattern 1 to 2"
        '
        'MenuEntryFifth
        '
        Me.MenuEntryFifth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFolderMenuItem, Me.SaveSettingsMenuItem})
        Me.MenuEntryFifth.Name = "MenuEntryFifth"
        Me.MenuEntryFifth.Text = "&Help"
        '
        'OpenFolderMenuItem
        '
        Me.OpenFolderMenuItem.Name = "OpenFolderMenuItem"
        Me.OpenFolderMenuItem.Text = "&Registration..."
        '
        'SaveSettingsMenuItem
        '
        Me.SaveSettingsMenuItem.Name = "SaveSettingsMenuItem"
        Me.SaveSettingsMenuItem.Text = "&About..."
        '
        'HintTooltip
        '
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 3000
        '
        'FileOpenDialog
        '
        Me.FileOpenDialog.Filter = "Pattern files (*.bbp)|*.bbp|All files (*.*)|*.*"
        '
        'FileSaveDialog
        '
        '
        'FolderPicker
        '
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabOutput)
        Me.MainTabControl.Controls.Add(Me.FirstTabPage)
        Me.MainTabControl.Controls.Add(Me.SecondTabPage)
        Me.MainTabControl.Controls.Add(Me.TabGeneral)
        Me.MainTabControl.Controls.Add(Me.TabAdvanced)
        Me.MainTabControl.Controls.Add(Me.DetailsTab)
        Me.MainTabControl.Location = New System.Drawing.Point(8, 30)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Size = New System.Drawing.Size(999, 670)
        Me.MainTabControl.TabIndex = 1
        '
        'TabOutput
        '
        Me.TabOutput.Controls.Add(Me.EighthPictureBox)
        Me.TabOutput.Controls.Add(Me.EleventhButton)
        Me.TabOutput.Controls.Add(Me.FourthButton)
        Me.TabOutput.Controls.Add(Me.SeventhPictureBox)
        Me.TabOutput.Controls.Add(Me.TenthButton)
        Me.TabOutput.Controls.Add(Me.ThirdButton)
        Me.TabOutput.Controls.Add(Me.SixthPictureBox)
        Me.TabOutput.Controls.Add(Me.NinthButton)
        Me.TabOutput.Controls.Add(Me.SecondButton)
        Me.TabOutput.Controls.Add(Me.FifthPictureBox)
        Me.TabOutput.Controls.Add(Me.EighthButton)
        Me.TabOutput.Controls.Add(Me.FirstButton)
        Me.TabOutput.Controls.Add(Me.FourthPictureBox)
        Me.TabOutput.Controls.Add(Me.SeventhButton)
        Me.TabOutput.Controls.Add(Me.ActionButton17)
        Me.TabOutput.Controls.Add(Me.ThirdPictureBox)
        Me.TabOutput.Controls.Add(Me.SixthButton)
        Me.TabOutput.Controls.Add(Me.ActionButton16)
        Me.TabOutput.Controls.Add(Me.ImagePictureBox5)
        Me.TabOutput.Controls.Add(Me.ActionButton15)
        Me.TabOutput.Controls.Add(Me.ActionButton13)
        Me.TabOutput.Controls.Add(Me.ImagePictureBox4)
        Me.TabOutput.Controls.Add(Me.ActionButton14)
        Me.TabOutput.Controls.Add(Me.ActionButton12)
        Me.TabOutput.Controls.Add(Me.ImagePictureBox3)
        Me.TabOutput.Controls.Add(Me.ActionButton11)
        Me.TabOutput.Controls.Add(Me.ActionButton10)
        Me.TabOutput.Controls.Add(Me.PreviewImage)
        Me.TabOutput.Controls.Add(Me.ApplyButton)
        Me.TabOutput.Controls.Add(Me.BrowseButton)
        Me.TabOutput.Controls.Add(Me.StatusImage)
        Me.TabOutput.Controls.Add(Me.MoveDownButton)
        Me.TabOutput.Controls.Add(Me.MoveUpButton)
        Me.TabOutput.Controls.Add(Me.LogoImage)
        Me.TabOutput.Controls.Add(Me.RemoveButton)
        Me.TabOutput.Controls.Add(Me.AddButton)
        Me.TabOutput.Controls.Add(Me.SecondPictureBox)
        Me.TabOutput.Controls.Add(Me.NineteenthButton)
        Me.TabOutput.Controls.Add(Me.TwentySecondButton)
        Me.TabOutput.Controls.Add(Me.TwentyFirstButton)
        Me.TabOutput.Controls.Add(Me.TwentiethButton)
        Me.TabOutput.Controls.Add(Me.FirstLabel)
        Me.TabOutput.Controls.Add(Me.ItemListBox)
        Me.TabOutput.Controls.Add(Me.TwelfthButton)
        Me.TabOutput.Controls.Add(Me.SecondInfoLabel)
        Me.TabOutput.Controls.Add(Me.TenthPictureBox)
        Me.TabOutput.Controls.Add(Me.FirstInfoLabel)
        Me.TabOutput.Controls.Add(Me.NinthPictureBox)
        Me.TabOutput.Controls.Add(Me.ThirteenthButton)
        Me.TabOutput.Controls.Add(Me.FileCountLabel)
        Me.TabOutput.Controls.Add(Me.StatusLabel)
        Me.TabOutput.Controls.Add(Me.OptionsGroupBox2)
        Me.TabOutput.Controls.Add(Me.GroupSettings)
        Me.TabOutput.Controls.Add(Me.PanelOptions)
        Me.TabOutput.Controls.Add(Me.PanelSide)
        Me.TabOutput.Controls.Add(Me.PanelFooter)
        Me.TabOutput.Controls.Add(Me.InfoLabel2)
        Me.TabOutput.Controls.Add(Me.AnswerTextBox1)
        Me.TabOutput.Controls.Add(Me.ActionButton3)
        Me.TabOutput.Controls.Add(Me.ActionButton4)
        Me.TabOutput.Controls.Add(Me.InfoLabel10)
        Me.TabOutput.Controls.Add(Me.AnswerTextBox4)
        Me.TabOutput.Controls.Add(Me.InfoLabel3)
        Me.TabOutput.Controls.Add(Me.AnswerTextBox3)
        Me.TabOutput.Controls.Add(Me.InfoLabel1)
        Me.TabOutput.Controls.Add(Me.AnswerTextBox2)
        Me.TabOutput.Controls.Add(Me.ActionButton8)
        Me.TabOutput.Controls.Add(Me.InfoLabel5)
        Me.TabOutput.Controls.Add(Me.InfoLabel4)
        Me.TabOutput.Controls.Add(Me.InfoLabel11)
        Me.TabOutput.Controls.Add(Me.InfoLabel12)
        Me.TabOutput.Controls.Add(Me.InfoLabel9)
        Me.TabOutput.Controls.Add(Me.ColumnCountLabel)
        Me.TabOutput.Controls.Add(Me.InfoLabel8)
        Me.TabOutput.Controls.Add(Me.InfoLabel6)
        Me.TabOutput.Controls.Add(Me.InfoLabel13)
        Me.TabOutput.Controls.Add(Me.CountLabel2)
        Me.TabOutput.Controls.Add(Me.ActionButton9)
        Me.TabOutput.Controls.Add(Me.ActionButton7)
        Me.TabOutput.Controls.Add(Me.ActionButton6)
        Me.TabOutput.Controls.Add(Me.ActionButton5)
        Me.TabOutput.Controls.Add(Me.ActionButton2)
        Me.TabOutput.Controls.Add(Me.OptionsGroupBox)
        Me.TabOutput.Controls.Add(Me.ThumbnailPanel)
        Me.TabOutput.Controls.Add(Me.ControlPanel)
        Me.TabOutput.Controls.Add(Me.FirstPictureBox)
        Me.TabOutput.Controls.Add(Me.ImagePictureBox1)
        Me.TabOutput.Controls.Add(Me.HeaderPictureBox)
        Me.TabOutput.Location = New System.Drawing.Point(4, 22)
        Me.TabOutput.Name = "TabOutput"
        Me.TabOutput.Size = New System.Drawing.Size(991, 644)
        Me.TabOutput.TabIndex = 0
        Me.TabOutput.Text = "Main"
        '
        'FirstTabPage
        '
        Me.FirstTabPage.Controls.Add(Me.ImagePanel)
        Me.FirstTabPage.Controls.Add(Me.FifteenthButton)
        Me.FirstTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FirstTabPage.Name = "FirstTabPage"
        Me.FirstTabPage.Size = New System.Drawing.Size(991, 644)
        Me.FirstTabPage.TabIndex = 1
        Me.FirstTabPage.Text = "Circular"
        '
        'SecondTabPage
        '
        Me.SecondTabPage.Controls.Add(Me.MainPanel)
        Me.SecondTabPage.Controls.Add(Me.SixteenthButton)
        Me.SecondTabPage.Controls.Add(Me.SeventeenthButton)
        Me.SecondTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SecondTabPage.Name = "SecondTabPage"
        Me.SecondTabPage.Size = New System.Drawing.Size(991, 644)
        Me.SecondTabPage.TabIndex = 2
        Me.SecondTabPage.Text = "Linear"
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.PanelMain)
        Me.TabGeneral.Controls.Add(Me.FolderLabel)
        Me.TabGeneral.Controls.Add(Me.FileListBox)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Size = New System.Drawing.Size(991, 644)
        Me.TabGeneral.TabIndex = 3
        Me.TabGeneral.Text = "Bookmarks"
        '
        'TabAdvanced
        '
        Me.TabAdvanced.Controls.Add(Me.GroupOptions)
        Me.TabAdvanced.Controls.Add(Me.GroupDetails)
        Me.TabAdvanced.Controls.Add(Me.FileListBox2)
        Me.TabAdvanced.Controls.Add(Me.ImageLogo)
        Me.TabAdvanced.Controls.Add(Me.CancelButton)
        Me.TabAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.TabAdvanced.Name = "TabAdvanced"
        Me.TabAdvanced.Size = New System.Drawing.Size(991, 644)
        Me.TabAdvanced.TabIndex = 4
        Me.TabAdvanced.Text = "Options"
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.RefreshButton)
        Me.DetailsTab.Controls.Add(Me.StatusLabel2)
        Me.DetailsTab.Controls.Add(Me.FolderList)
        Me.DetailsTab.Controls.Add(Me.CountLabel)
        Me.DetailsTab.Controls.Add(Me.ColumnList)
        Me.DetailsTab.Controls.Add(Me.ThumbnailImage)
        Me.DetailsTab.Controls.Add(Me.UpButton)
        Me.DetailsTab.Controls.Add(Me.DownButton)
        Me.DetailsTab.Controls.Add(Me.ResetButton)
        Me.DetailsTab.Location = New System.Drawing.Point(4, 22)
        Me.DetailsTab.Name = "DetailsTab"
        Me.DetailsTab.Size = New System.Drawing.Size(991, 644)
        Me.DetailsTab.TabIndex = 5
        Me.DetailsTab.Text = "Bead Folders"
        '
        'EighthPictureBox
        '
        Me.EighthPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EighthPictureBox.Location = New System.Drawing.Point(6, 6)
        Me.EighthPictureBox.Name = "EighthPictureBox"
        Me.EighthPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.EighthPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EighthPictureBox.TabIndex = 0
        '
        'EleventhButton
        '
        Me.EleventhButton.Location = New System.Drawing.Point(6, 64)
        Me.EleventhButton.Name = "EleventhButton"
        Me.EleventhButton.Size = New System.Drawing.Size(56, 22)
        Me.EleventhButton.TabIndex = 1
        Me.EleventhButton.Text = "1"
        '
        'FourthButton
        '
        Me.FourthButton.Location = New System.Drawing.Point(6, 88)
        Me.FourthButton.Name = "FourthButton"
        Me.FourthButton.Size = New System.Drawing.Size(56, 22)
        Me.FourthButton.TabIndex = 2
        Me.FourthButton.Text = "Remove"
        '
        'SeventhPictureBox
        '
        Me.SeventhPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeventhPictureBox.Location = New System.Drawing.Point(68, 6)
        Me.SeventhPictureBox.Name = "SeventhPictureBox"
        Me.SeventhPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SeventhPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SeventhPictureBox.TabIndex = 3
        '
        'TenthButton
        '
        Me.TenthButton.Location = New System.Drawing.Point(68, 64)
        Me.TenthButton.Name = "TenthButton"
        Me.TenthButton.Size = New System.Drawing.Size(56, 22)
        Me.TenthButton.TabIndex = 4
        Me.TenthButton.Text = "2"
        '
        'ThirdButton
        '
        Me.ThirdButton.Location = New System.Drawing.Point(68, 88)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Size = New System.Drawing.Size(56, 22)
        Me.ThirdButton.TabIndex = 5
        Me.ThirdButton.Text = "Remove"
        '
        'SixthPictureBox
        '
        Me.SixthPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SixthPictureBox.Location = New System.Drawing.Point(130, 6)
        Me.SixthPictureBox.Name = "SixthPictureBox"
        Me.SixthPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SixthPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SixthPictureBox.TabIndex = 6
        '
        'NinthButton
        '
        Me.NinthButton.Location = New System.Drawing.Point(130, 64)
        Me.NinthButton.Name = "NinthButton"
        Me.NinthButton.Size = New System.Drawing.Size(56, 22)
        Me.NinthButton.TabIndex = 7
        Me.NinthButton.Text = "3"
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(130, 88)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(56, 22)
        Me.SecondButton.TabIndex = 8
        Me.SecondButton.Text = "Remove"
        '
        'FifthPictureBox
        '
        Me.FifthPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FifthPictureBox.Location = New System.Drawing.Point(192, 6)
        Me.FifthPictureBox.Name = "FifthPictureBox"
        Me.FifthPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.FifthPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FifthPictureBox.TabIndex = 9
        '
        'EighthButton
        '
        Me.EighthButton.Location = New System.Drawing.Point(192, 64)
        Me.EighthButton.Name = "EighthButton"
        Me.EighthButton.Size = New System.Drawing.Size(56, 22)
        Me.EighthButton.TabIndex = 10
        Me.EighthButton.Text = "4"
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(192, 88)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(56, 22)
        Me.FirstButton.TabIndex = 11
        Me.FirstButton.Text = "Remove"
        '
        'FourthPictureBox
        '
        Me.FourthPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FourthPictureBox.Location = New System.Drawing.Point(254, 6)
        Me.FourthPictureBox.Name = "FourthPictureBox"
        Me.FourthPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.FourthPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FourthPictureBox.TabIndex = 12
        '
        'SeventhButton
        '
        Me.SeventhButton.Location = New System.Drawing.Point(254, 64)
        Me.SeventhButton.Name = "SeventhButton"
        Me.SeventhButton.Size = New System.Drawing.Size(56, 22)
        Me.SeventhButton.TabIndex = 13
        Me.SeventhButton.Text = "5"
        '
        'ActionButton17
        '
        Me.ActionButton17.Location = New System.Drawing.Point(254, 88)
        Me.ActionButton17.Name = "ActionButton17"
        Me.ActionButton17.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton17.TabIndex = 14
        Me.ActionButton17.Text = "Remove"
        '
        'ThirdPictureBox
        '
        Me.ThirdPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ThirdPictureBox.Location = New System.Drawing.Point(316, 6)
        Me.ThirdPictureBox.Name = "ThirdPictureBox"
        Me.ThirdPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.ThirdPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ThirdPictureBox.TabIndex = 15
        '
        'SixthButton
        '
        Me.SixthButton.Location = New System.Drawing.Point(316, 64)
        Me.SixthButton.Name = "SixthButton"
        Me.SixthButton.Size = New System.Drawing.Size(56, 22)
        Me.SixthButton.TabIndex = 16
        Me.SixthButton.Text = "6"
        '
        'ActionButton16
        '
        Me.ActionButton16.Location = New System.Drawing.Point(316, 88)
        Me.ActionButton16.Name = "ActionButton16"
        Me.ActionButton16.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton16.TabIndex = 17
        Me.ActionButton16.Text = "Remove"
        '
        'ImagePictureBox5
        '
        Me.ImagePictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImagePictureBox5.Location = New System.Drawing.Point(378, 6)
        Me.ImagePictureBox5.Name = "ImagePictureBox5"
        Me.ImagePictureBox5.Size = New System.Drawing.Size(56, 56)
        Me.ImagePictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImagePictureBox5.TabIndex = 18
        '
        'ActionButton15
        '
        Me.ActionButton15.Location = New System.Drawing.Point(378, 64)
        Me.ActionButton15.Name = "ActionButton15"
        Me.ActionButton15.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton15.TabIndex = 19
        Me.ActionButton15.Text = "7"
        '
        'ActionButton13
        '
        Me.ActionButton13.Location = New System.Drawing.Point(378, 88)
        Me.ActionButton13.Name = "ActionButton13"
        Me.ActionButton13.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton13.TabIndex = 20
        Me.ActionButton13.Text = "Remove"
        '
        'ImagePictureBox4
        '
        Me.ImagePictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImagePictureBox4.Location = New System.Drawing.Point(440, 6)
        Me.ImagePictureBox4.Name = "ImagePictureBox4"
        Me.ImagePictureBox4.Size = New System.Drawing.Size(56, 56)
        Me.ImagePictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImagePictureBox4.TabIndex = 21
        '
        'ActionButton14
        '
        Me.ActionButton14.Location = New System.Drawing.Point(440, 64)
        Me.ActionButton14.Name = "ActionButton14"
        Me.ActionButton14.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton14.TabIndex = 22
        Me.ActionButton14.Text = "8"
        '
        'ActionButton12
        '
        Me.ActionButton12.Location = New System.Drawing.Point(440, 88)
        Me.ActionButton12.Name = "ActionButton12"
        Me.ActionButton12.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton12.TabIndex = 23
        Me.ActionButton12.Text = "Remove"
        '
        'ImagePictureBox3
        '
        Me.ImagePictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImagePictureBox3.Location = New System.Drawing.Point(502, 6)
        Me.ImagePictureBox3.Name = "ImagePictureBox3"
        Me.ImagePictureBox3.Size = New System.Drawing.Size(56, 56)
        Me.ImagePictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImagePictureBox3.TabIndex = 24
        '
        'ActionButton11
        '
        Me.ActionButton11.Location = New System.Drawing.Point(502, 64)
        Me.ActionButton11.Name = "ActionButton11"
        Me.ActionButton11.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton11.TabIndex = 25
        Me.ActionButton11.Text = "9"
        '
        'ActionButton10
        '
        Me.ActionButton10.Location = New System.Drawing.Point(502, 88)
        Me.ActionButton10.Name = "ActionButton10"
        Me.ActionButton10.Size = New System.Drawing.Size(56, 22)
        Me.ActionButton10.TabIndex = 26
        Me.ActionButton10.Text = "Remove"
        '
        'PreviewImage
        '
        Me.PreviewImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewImage.Location = New System.Drawing.Point(564, 6)
        Me.PreviewImage.Name = "PreviewImage"
        Me.PreviewImage.Size = New System.Drawing.Size(56, 56)
        Me.PreviewImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PreviewImage.TabIndex = 27
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(564, 64)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(56, 22)
        Me.ApplyButton.TabIndex = 28
        Me.ApplyButton.Text = "10"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(564, 88)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(56, 22)
        Me.BrowseButton.TabIndex = 29
        Me.BrowseButton.Text = "Remove"
        '
        'StatusImage
        '
        Me.StatusImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusImage.Location = New System.Drawing.Point(626, 6)
        Me.StatusImage.Name = "StatusImage"
        Me.StatusImage.Size = New System.Drawing.Size(56, 56)
        Me.StatusImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.StatusImage.TabIndex = 30
        '
        'MoveDownButton
        '
        Me.MoveDownButton.Location = New System.Drawing.Point(626, 64)
        Me.MoveDownButton.Name = "MoveDownButton"
        Me.MoveDownButton.Size = New System.Drawing.Size(56, 22)
        Me.MoveDownButton.TabIndex = 31
        Me.MoveDownButton.Text = "11"
        '
        'MoveUpButton
        '
        Me.MoveUpButton.Location = New System.Drawing.Point(626, 88)
        Me.MoveUpButton.Name = "MoveUpButton"
        Me.MoveUpButton.Size = New System.Drawing.Size(56, 22)
        Me.MoveUpButton.TabIndex = 32
        Me.MoveUpButton.Text = "Remove"
        '
        'LogoImage
        '
        Me.LogoImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoImage.Location = New System.Drawing.Point(688, 6)
        Me.LogoImage.Name = "LogoImage"
        Me.LogoImage.Size = New System.Drawing.Size(56, 56)
        Me.LogoImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoImage.TabIndex = 33
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(688, 64)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(56, 22)
        Me.RemoveButton.TabIndex = 34
        Me.RemoveButton.Text = "12"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(688, 88)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(56, 22)
        Me.AddButton.TabIndex = 35
        Me.AddButton.Text = "Remove"
        '
        'SecondPictureBox
        '
        Me.SecondPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondPictureBox.Location = New System.Drawing.Point(756, 6)
        Me.SecondPictureBox.Name = "SecondPictureBox"
        Me.SecondPictureBox.Size = New System.Drawing.Size(70, 70)
        Me.SecondPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SecondPictureBox.TabIndex = 36
        '
        'NineteenthButton
        '
        Me.NineteenthButton.Location = New System.Drawing.Point(836, 6)
        Me.NineteenthButton.Name = "NineteenthButton"
        Me.NineteenthButton.Size = New System.Drawing.Size(72, 24)
        Me.NineteenthButton.TabIndex = 37
        Me.NineteenthButton.Text = "Select"
        '
        'TwentySecondButton
        '
        Me.TwentySecondButton.Location = New System.Drawing.Point(912, 6)
        Me.TwentySecondButton.Name = "TwentySecondButton"
        Me.TwentySecondButton.Size = New System.Drawing.Size(72, 24)
        Me.TwentySecondButton.TabIndex = 38
        Me.TwentySecondButton.Text = "Select All"
        '
        'TwentyFirstButton
        '
        Me.TwentyFirstButton.Location = New System.Drawing.Point(836, 34)
        Me.TwentyFirstButton.Name = "TwentyFirstButton"
        Me.TwentyFirstButton.Size = New System.Drawing.Size(72, 24)
        Me.TwentyFirstButton.TabIndex = 39
        Me.TwentyFirstButton.Text = "Shift Left"
        '
        'TwentiethButton
        '
        Me.TwentiethButton.Location = New System.Drawing.Point(912, 34)
        Me.TwentiethButton.Name = "TwentiethButton"
        Me.TwentiethButton.Size = New System.Drawing.Size(72, 24)
        Me.TwentiethButton.TabIndex = 40
        Me.TwentiethButton.Text = "Shift Right"
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoEllipsis = True
        Me.FirstLabel.Location = New System.Drawing.Point(6, 118)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(180, 16)
        Me.FirstLabel.TabIndex = 41
        '
        'ItemListBox
        '
        Me.ItemListBox.Location = New System.Drawing.Point(6, 136)
        Me.ItemListBox.Name = "ItemListBox"
        Me.ItemListBox.Size = New System.Drawing.Size(180, 160)
        Me.ItemListBox.TabIndex = 42
        '
        'TwelfthButton
        '
        Me.TwelfthButton.Location = New System.Drawing.Point(6, 300)
        Me.TwelfthButton.Name = "TwelfthButton"
        Me.TwelfthButton.Size = New System.Drawing.Size(80, 24)
        Me.TwelfthButton.TabIndex = 43
        Me.TwelfthButton.Text = "Open..."
        '
        'SecondInfoLabel
        '
        Me.SecondInfoLabel.Location = New System.Drawing.Point(196, 118)
        Me.SecondInfoLabel.Name = "SecondInfoLabel"
        Me.SecondInfoLabel.Size = New System.Drawing.Size(120, 16)
        Me.SecondInfoLabel.TabIndex = 44
        Me.SecondInfoLabel.Text = "Pattern 1"
        '
        'TenthPictureBox
        '
        Me.TenthPictureBox.Location = New System.Drawing.Point(196, 136)
        Me.TenthPictureBox.Name = "TenthPictureBox"
        Me.TenthPictureBox.Size = New System.Drawing.Size(520, 64)
        Me.TenthPictureBox.TabIndex = 45
        '
        'FirstInfoLabel
        '
        Me.FirstInfoLabel.Location = New System.Drawing.Point(196, 204)
        Me.FirstInfoLabel.Name = "FirstInfoLabel"
        Me.FirstInfoLabel.Size = New System.Drawing.Size(120, 16)
        Me.FirstInfoLabel.TabIndex = 46
        Me.FirstInfoLabel.Text = "Pattern 2"
        '
        'NinthPictureBox
        '
        Me.NinthPictureBox.Location = New System.Drawing.Point(196, 222)
        Me.NinthPictureBox.Name = "NinthPictureBox"
        Me.NinthPictureBox.Size = New System.Drawing.Size(520, 64)
        Me.NinthPictureBox.TabIndex = 47
        '
        'ThirteenthButton
        '
        Me.ThirteenthButton.Location = New System.Drawing.Point(196, 292)
        Me.ThirteenthButton.Name = "ThirteenthButton"
        Me.ThirteenthButton.Size = New System.Drawing.Size(70, 24)
        Me.ThirteenthButton.TabIndex = 48
        Me.ThirteenthButton.Text = "Draw"
        '
        'FileCountLabel
        '
        Me.FileCountLabel.Location = New System.Drawing.Point(276, 296)
        Me.FileCountLabel.Name = "FileCountLabel"
        Me.FileCountLabel.Size = New System.Drawing.Size(40, 16)
        Me.FileCountLabel.TabIndex = 49
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(320, 296)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(40, 16)
        Me.StatusLabel.TabIndex = 50
        '
        'OptionsGroupBox2
        '
        Me.OptionsGroupBox2.Controls.Add(Me.RadioOption4)
        Me.OptionsGroupBox2.Controls.Add(Me.RadioOption3)
        Me.OptionsGroupBox2.Location = New System.Drawing.Point(726, 114)
        Me.OptionsGroupBox2.Name = "OptionsGroupBox2"
        Me.OptionsGroupBox2.Size = New System.Drawing.Size(80, 70)
        Me.OptionsGroupBox2.TabIndex = 51
        Me.OptionsGroupBox2.Text = "Pattern"
        '
        'RadioOption4
        '
        Me.RadioOption4.Checked = True
        Me.RadioOption4.Location = New System.Drawing.Point(10, 18)
        Me.RadioOption4.Name = "RadioOption4"
        Me.RadioOption4.Size = New System.Drawing.Size(60, 20)
        Me.RadioOption4.TabIndex = 0
        Me.RadioOption4.Text = "1"
        '
        'RadioOption3
        '
        Me.RadioOption3.Location = New System.Drawing.Point(10, 42)
        Me.RadioOption3.Name = "RadioOption3"
        Me.RadioOption3.Size = New System.Drawing.Size(60, 20)
        Me.RadioOption3.TabIndex = 1
        Me.RadioOption3.Text = "2"
        '
        'GroupSettings
        '
        Me.GroupSettings.Controls.Add(Me.RadioOption2)
        Me.GroupSettings.Controls.Add(Me.ManualModeRadio)
        Me.GroupSettings.Location = New System.Drawing.Point(812, 114)
        Me.GroupSettings.Name = "GroupSettings"
        Me.GroupSettings.Size = New System.Drawing.Size(172, 70)
        Me.GroupSettings.TabIndex = 52
        Me.GroupSettings.Text = "Patterns used"
        '
        'RadioOption2
        '
        Me.RadioOption2.Checked = True
        Me.RadioOption2.Location = New System.Drawing.Point(10, 18)
        Me.RadioOption2.Name = "RadioOption2"
        Me.RadioOption2.Size = New System.Drawing.Size(150, 20)
        Me.RadioOption2.TabIndex = 0
        Me.RadioOption2.Text = "One pattern"
        '
        'ManualModeRadio
        '
        Me.ManualModeRadio.Location = New System.Drawing.Point(10, 42)
        Me.ManualModeRadio.Name = "ManualModeRadio"
        Me.ManualModeRadio.Size = New System.Drawing.Size(150, 20)
        Me.ManualModeRadio.TabIndex = 1
        Me.ManualModeRadio.Text = "Patterns 1 and 2"
        '
        'PanelOptions
        '
        Me.PanelOptions.Controls.Add(Me.LabelValue)
        Me.PanelOptions.Controls.Add(Me.ButtonNine)
        Me.PanelOptions.Controls.Add(Me.LabelCount)
        Me.PanelOptions.Controls.Add(Me.ButtonTen)
        Me.PanelOptions.Controls.Add(Me.LabelError)
        Me.PanelOptions.Location = New System.Drawing.Point(726, 190)
        Me.PanelOptions.Name = "PanelOptions"
        Me.PanelOptions.Size = New System.Drawing.Size(258, 28)
        Me.PanelOptions.TabIndex = 53
        '
        'LabelValue
        '
        Me.LabelValue.Location = New System.Drawing.Point(2, 6)
        Me.LabelValue.Name = "LabelValue"
        Me.LabelValue.Size = New System.Drawing.Size(70, 16)
        Me.LabelValue.TabIndex = 0
        Me.LabelValue.Text = "Left half"
        '
        'ButtonNine
        '
        Me.ButtonNine.Location = New System.Drawing.Point(74, 2)
        Me.ButtonNine.Name = "ButtonNine"
        Me.ButtonNine.Size = New System.Drawing.Size(26, 24)
        Me.ButtonNine.TabIndex = 1
        Me.ButtonNine.Text = "-"
        '
        'LabelCount
        '
        Me.LabelCount.Location = New System.Drawing.Point(102, 6)
        Me.LabelCount.Name = "LabelCount"
        Me.LabelCount.Size = New System.Drawing.Size(30, 16)
        Me.LabelCount.TabIndex = 2
        Me.LabelCount.Text = "0"
        Me.LabelCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonTen
        '
        Me.ButtonTen.Location = New System.Drawing.Point(134, 2)
        Me.ButtonTen.Name = "ButtonTen"
        Me.ButtonTen.Size = New System.Drawing.Size(26, 24)
        Me.ButtonTen.TabIndex = 3
        Me.ButtonTen.Text = "+"
        '
        'LabelError
        '
        Me.LabelError.Location = New System.Drawing.Point(164, 6)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(90, 16)
        Me.LabelError.TabIndex = 4
        Me.LabelError.Text = "beads added"
        '
        'PanelSide
        '
        Me.PanelSide.Controls.Add(Me.LabelDescription)
        Me.PanelSide.Controls.Add(Me.ButtonSeven)
        Me.PanelSide.Controls.Add(Me.LabelFooter)
        Me.PanelSide.Controls.Add(Me.ButtonEight)
        Me.PanelSide.Controls.Add(Me.LabelNote)
        Me.PanelSide.Location = New System.Drawing.Point(726, 220)
        Me.PanelSide.Name = "PanelSide"
        Me.PanelSide.Size = New System.Drawing.Size(258, 28)
        Me.PanelSide.TabIndex = 54
        '
        'LabelDescription
        '
        Me.LabelDescription.Location = New System.Drawing.Point(2, 6)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(70, 16)
        Me.LabelDescription.TabIndex = 0
        Me.LabelDescription.Text = "Right half"
        '
        'ButtonSeven
        '
        Me.ButtonSeven.Location = New System.Drawing.Point(74, 2)
        Me.ButtonSeven.Name = "ButtonSeven"
        Me.ButtonSeven.Size = New System.Drawing.Size(26, 24)
        Me.ButtonSeven.TabIndex = 1
        Me.ButtonSeven.Text = "-"
        '
        'LabelFooter
        '
        Me.LabelFooter.Location = New System.Drawing.Point(102, 6)
        Me.LabelFooter.Name = "LabelFooter"
        Me.LabelFooter.Size = New System.Drawing.Size(30, 16)
        Me.LabelFooter.TabIndex = 2
        Me.LabelFooter.Text = "0"
        Me.LabelFooter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonEight
        '
        Me.ButtonEight.Location = New System.Drawing.Point(134, 2)
        Me.ButtonEight.Name = "ButtonEight"
        Me.ButtonEight.Size = New System.Drawing.Size(26, 24)
        Me.ButtonEight.TabIndex = 3
        Me.ButtonEight.Text = "+"
        '
        'LabelNote
        '
        Me.LabelNote.Location = New System.Drawing.Point(164, 6)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.Size = New System.Drawing.Size(90, 16)
        Me.LabelNote.TabIndex = 4
        Me.LabelNote.Text = "beads added"
        '
        'PanelFooter
        '
        Me.PanelFooter.Controls.Add(Me.LabelCaption)
        Me.PanelFooter.Controls.Add(Me.ButtonSix)
        Me.PanelFooter.Controls.Add(Me.ColumnGapLabel)
        Me.PanelFooter.Controls.Add(Me.ButtonFive)
        Me.PanelFooter.Controls.Add(Me.LabelStatus)
        Me.PanelFooter.Location = New System.Drawing.Point(726, 250)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(258, 28)
        Me.PanelFooter.TabIndex = 55
        '
        'LabelCaption
        '
        Me.LabelCaption.Location = New System.Drawing.Point(2, 6)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(70, 16)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Pattern 2"
        '
        'ButtonSix
        '
        Me.ButtonSix.Location = New System.Drawing.Point(74, 2)
        Me.ButtonSix.Name = "ButtonSix"
        Me.ButtonSix.Size = New System.Drawing.Size(26, 24)
        Me.ButtonSix.TabIndex = 1
        Me.ButtonSix.Text = "-"
        '
        'ColumnGapLabel
        '
        Me.ColumnGapLabel.Location = New System.Drawing.Point(102, 6)
        Me.ColumnGapLabel.Name = "ColumnGapLabel"
        Me.ColumnGapLabel.Size = New System.Drawing.Size(30, 16)
        Me.ColumnGapLabel.TabIndex = 2
        Me.ColumnGapLabel.Text = "0"
        Me.ColumnGapLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonFive
        '
        Me.ButtonFive.Location = New System.Drawing.Point(134, 2)
        Me.ButtonFive.Name = "ButtonFive"
        Me.ButtonFive.Size = New System.Drawing.Size(26, 24)
        Me.ButtonFive.TabIndex = 3
        Me.ButtonFive.Text = "+"
        '
        'LabelStatus
        '
        Me.LabelStatus.Location = New System.Drawing.Point(164, 6)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(90, 16)
        Me.LabelStatus.TabIndex = 4
        Me.LabelStatus.Text = "beads added"
        '
        'InfoLabel2
        '
        Me.InfoLabel2.Location = New System.Drawing.Point(6, 333)
        Me.InfoLabel2.Name = "InfoLabel2"
        Me.InfoLabel2.Size = New System.Drawing.Size(92, 16)
        Me.InfoLabel2.TabIndex = 56
        Me.InfoLabel2.Text = "Magnify %"
        '
        'AnswerTextBox1
        '
        Me.AnswerTextBox1.Location = New System.Drawing.Point(100, 330)
        Me.AnswerTextBox1.Name = "AnswerTextBox1"
        Me.AnswerTextBox1.Size = New System.Drawing.Size(44, 20)
        Me.AnswerTextBox1.TabIndex = 57
        Me.AnswerTextBox1.Text = "100"
        '
        'ActionButton3
        '
        Me.ActionButton3.Location = New System.Drawing.Point(148, 329)
        Me.ActionButton3.Name = "ActionButton3"
        Me.ActionButton3.Size = New System.Drawing.Size(24, 22)
        Me.ActionButton3.TabIndex = 58
        Me.ActionButton3.Text = "-"
        '
        'ActionButton4
        '
        Me.ActionButton4.Location = New System.Drawing.Point(174, 329)
        Me.ActionButton4.Name = "ActionButton4"
        Me.ActionButton4.Size = New System.Drawing.Size(24, 22)
        Me.ActionButton4.TabIndex = 59
        Me.ActionButton4.Text = "+"
        '
        'InfoLabel10
        '
        Me.InfoLabel10.Location = New System.Drawing.Point(6, 359)
        Me.InfoLabel10.Name = "InfoLabel10"
        Me.InfoLabel10.Size = New System.Drawing.Size(92, 16)
        Me.InfoLabel10.TabIndex = 60
        Me.InfoLabel10.Text = "Length (inches)"
        '
        'AnswerTextBox4
        '
        Me.AnswerTextBox4.Location = New System.Drawing.Point(100, 356)
        Me.AnswerTextBox4.Name = "AnswerTextBox4"
        Me.AnswerTextBox4.Size = New System.Drawing.Size(44, 20)
        Me.AnswerTextBox4.TabIndex = 61
        Me.AnswerTextBox4.Text = "18"
        '
        'InfoLabel3
        '
        Me.InfoLabel3.Location = New System.Drawing.Point(6, 385)
        Me.InfoLabel3.Name = "InfoLabel3"
        Me.InfoLabel3.Size = New System.Drawing.Size(92, 16)
        Me.InfoLabel3.TabIndex = 62
        Me.InfoLabel3.Text = "Min beads"
        '
        'AnswerTextBox3
        '
        Me.AnswerTextBox3.Location = New System.Drawing.Point(100, 382)
        Me.AnswerTextBox3.Name = "AnswerTextBox3"
        Me.AnswerTextBox3.Size = New System.Drawing.Size(44, 20)
        Me.AnswerTextBox3.TabIndex = 63
        Me.AnswerTextBox3.Text = "3"
        '
        'InfoLabel1
        '
        Me.InfoLabel1.Location = New System.Drawing.Point(6, 411)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(92, 16)
        Me.InfoLabel1.TabIndex = 64
        Me.InfoLabel1.Text = "Max beads"
        '
        'AnswerTextBox2
        '
        Me.AnswerTextBox2.Location = New System.Drawing.Point(100, 408)
        Me.AnswerTextBox2.Name = "AnswerTextBox2"
        Me.AnswerTextBox2.Size = New System.Drawing.Size(44, 20)
        Me.AnswerTextBox2.TabIndex = 65
        Me.AnswerTextBox2.Text = "7"
        '
        'ActionButton8
        '
        Me.ActionButton8.Location = New System.Drawing.Point(148, 356)
        Me.ActionButton8.Name = "ActionButton8"
        Me.ActionButton8.Size = New System.Drawing.Size(50, 24)
        Me.ActionButton8.TabIndex = 66
        Me.ActionButton8.Text = "OK"
        '
        'InfoLabel5
        '
        Me.InfoLabel5.Location = New System.Drawing.Point(6, 438)
        Me.InfoLabel5.Name = "InfoLabel5"
        Me.InfoLabel5.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel5.TabIndex = 67
        Me.InfoLabel5.Text = "Beads in pattern"
        '
        'InfoLabel4
        '
        Me.InfoLabel4.Location = New System.Drawing.Point(130, 438)
        Me.InfoLabel4.Name = "InfoLabel4"
        Me.InfoLabel4.Size = New System.Drawing.Size(60, 16)
        Me.InfoLabel4.TabIndex = 68
        Me.InfoLabel4.Text = "0"
        '
        'InfoLabel11
        '
        Me.InfoLabel11.Location = New System.Drawing.Point(6, 458)
        Me.InfoLabel11.Name = "InfoLabel11"
        Me.InfoLabel11.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel11.TabIndex = 69
        Me.InfoLabel11.Text = "Pattern width"
        '
        'InfoLabel12
        '
        Me.InfoLabel12.Location = New System.Drawing.Point(130, 458)
        Me.InfoLabel12.Name = "InfoLabel12"
        Me.InfoLabel12.Size = New System.Drawing.Size(60, 16)
        Me.InfoLabel12.TabIndex = 70
        Me.InfoLabel12.Text = "0"
        '
        'InfoLabel9
        '
        Me.InfoLabel9.Location = New System.Drawing.Point(6, 478)
        Me.InfoLabel9.Name = "InfoLabel9"
        Me.InfoLabel9.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel9.TabIndex = 71
        Me.InfoLabel9.Text = "Patterns in length"
        '
        'ColumnCountLabel
        '
        Me.ColumnCountLabel.Location = New System.Drawing.Point(130, 478)
        Me.ColumnCountLabel.Name = "ColumnCountLabel"
        Me.ColumnCountLabel.Size = New System.Drawing.Size(60, 16)
        Me.ColumnCountLabel.TabIndex = 72
        Me.ColumnCountLabel.Text = "0"
        '
        'InfoLabel8
        '
        Me.InfoLabel8.Location = New System.Drawing.Point(6, 498)
        Me.InfoLabel8.Name = "InfoLabel8"
        Me.InfoLabel8.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel8.TabIndex = 73
        Me.InfoLabel8.Text = "Actual length"
        '
        'InfoLabel6
        '
        Me.InfoLabel6.Location = New System.Drawing.Point(130, 498)
        Me.InfoLabel6.Name = "InfoLabel6"
        Me.InfoLabel6.Size = New System.Drawing.Size(60, 16)
        Me.InfoLabel6.TabIndex = 74
        Me.InfoLabel6.Text = "0"
        '
        'InfoLabel13
        '
        Me.InfoLabel13.Location = New System.Drawing.Point(6, 518)
        Me.InfoLabel13.Name = "InfoLabel13"
        Me.InfoLabel13.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel13.TabIndex = 75
        Me.InfoLabel13.Text = "Beads drawn"
        '
        'CountLabel2
        '
        Me.CountLabel2.Location = New System.Drawing.Point(130, 518)
        Me.CountLabel2.Name = "CountLabel2"
        Me.CountLabel2.Size = New System.Drawing.Size(60, 16)
        Me.CountLabel2.TabIndex = 76
        Me.CountLabel2.Text = "0"
        '
        'ActionButton9
        '
        Me.ActionButton9.Location = New System.Drawing.Point(6, 544)
        Me.ActionButton9.Name = "ActionButton9"
        Me.ActionButton9.Size = New System.Drawing.Size(94, 24)
        Me.ActionButton9.TabIndex = 77
        Me.ActionButton9.Text = "Circular"
        '
        'ActionButton7
        '
        Me.ActionButton7.Location = New System.Drawing.Point(104, 544)
        Me.ActionButton7.Name = "ActionButton7"
        Me.ActionButton7.Size = New System.Drawing.Size(94, 24)
        Me.ActionButton7.TabIndex = 78
        Me.ActionButton7.Text = "Auto Design"
        '
        'ActionButton6
        '
        Me.ActionButton6.Location = New System.Drawing.Point(6, 572)
        Me.ActionButton6.Name = "ActionButton6"
        Me.ActionButton6.Size = New System.Drawing.Size(94, 24)
        Me.ActionButton6.TabIndex = 79
        Me.ActionButton6.Text = "Slide Show"
        '
        'ActionButton5
        '
        Me.ActionButton5.Location = New System.Drawing.Point(104, 572)
        Me.ActionButton5.Name = "ActionButton5"
        Me.ActionButton5.Size = New System.Drawing.Size(94, 24)
        Me.ActionButton5.TabIndex = 80
        Me.ActionButton5.Text = "Stop"
        '
        'ActionButton2
        '
        Me.ActionButton2.Location = New System.Drawing.Point(6, 600)
        Me.ActionButton2.Name = "ActionButton2"
        Me.ActionButton2.Size = New System.Drawing.Size(94, 24)
        Me.ActionButton2.TabIndex = 81
        Me.ActionButton2.Text = "Bookmark"
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.Controls.Add(Me.RecursiveCheckBox)
        Me.OptionsGroupBox.Controls.Add(Me.SmallSizeRadioButton)
        Me.OptionsGroupBox.Controls.Add(Me.LargeSizeRadioButton)
        Me.OptionsGroupBox.Location = New System.Drawing.Point(210, 326)
        Me.OptionsGroupBox.Name = "OptionsGroupBox"
        Me.OptionsGroupBox.Size = New System.Drawing.Size(180, 90)
        Me.OptionsGroupBox.TabIndex = 82
        Me.OptionsGroupBox.Text = "Auto design"
        '
        'RecursiveCheckBox
        '
        Me.RecursiveCheckBox.Location = New System.Drawing.Point(10, 18)
        Me.RecursiveCheckBox.Name = "RecursiveCheckBox"
        Me.RecursiveCheckBox.Size = New System.Drawing.Size(160, 20)
        Me.RecursiveCheckBox.TabIndex = 0
        Me.RecursiveCheckBox.Text = "This folder only"
        '
        'SmallSizeRadioButton
        '
        Me.SmallSizeRadioButton.Location = New System.Drawing.Point(10, 40)
        Me.SmallSizeRadioButton.Name = "SmallSizeRadioButton"
        Me.SmallSizeRadioButton.Size = New System.Drawing.Size(160, 20)
        Me.SmallSizeRadioButton.TabIndex = 1
        Me.SmallSizeRadioButton.Text = "Random"
        '
        'LargeSizeRadioButton
        '
        Me.LargeSizeRadioButton.Checked = True
        Me.LargeSizeRadioButton.Location = New System.Drawing.Point(10, 62)
        Me.LargeSizeRadioButton.Name = "LargeSizeRadioButton"
        Me.LargeSizeRadioButton.Size = New System.Drawing.Size(160, 20)
        Me.LargeSizeRadioButton.TabIndex = 2
        Me.LargeSizeRadioButton.Text = "Symmetric"
        '
        'ThumbnailPanel
        '
        Me.ThumbnailPanel.Controls.Add(Me.AutoAdvanceCheckBox)
        Me.ThumbnailPanel.Controls.Add(Me.AutoPlayCheckBox)
        Me.ThumbnailPanel.Controls.Add(Me.CaptionCheckBox)
        Me.ThumbnailPanel.Controls.Add(Me.CenterImageCheckBox)
        Me.ThumbnailPanel.Controls.Add(Me.ShowHiddenCheckBox)
        Me.ThumbnailPanel.Location = New System.Drawing.Point(210, 422)
        Me.ThumbnailPanel.Name = "ThumbnailPanel"
        Me.ThumbnailPanel.Size = New System.Drawing.Size(180, 112)
        Me.ThumbnailPanel.TabIndex = 83
        '
        'AutoAdvanceCheckBox
        '
        Me.AutoAdvanceCheckBox.Location = New System.Drawing.Point(4, 2)
        Me.AutoAdvanceCheckBox.Name = "AutoAdvanceCheckBox"
        Me.AutoAdvanceCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.AutoAdvanceCheckBox.TabIndex = 0
        Me.AutoAdvanceCheckBox.Text = "Auto refresh"
        '
        'AutoPlayCheckBox
        '
        Me.AutoPlayCheckBox.Location = New System.Drawing.Point(4, 24)
        Me.AutoPlayCheckBox.Name = "AutoPlayCheckBox"
        Me.AutoPlayCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.AutoPlayCheckBox.TabIndex = 1
        Me.AutoPlayCheckBox.Text = "Grid"
        '
        'CaptionCheckBox
        '
        Me.CaptionCheckBox.Location = New System.Drawing.Point(4, 46)
        Me.CaptionCheckBox.Name = "CaptionCheckBox"
        Me.CaptionCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.CaptionCheckBox.TabIndex = 2
        Me.CaptionCheckBox.Text = "Materials list"
        '
        'CenterImageCheckBox
        '
        Me.CenterImageCheckBox.Location = New System.Drawing.Point(4, 68)
        Me.CenterImageCheckBox.Name = "CenterImageCheckBox"
        Me.CenterImageCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.CenterImageCheckBox.TabIndex = 3
        Me.CenterImageCheckBox.Text = "Clasp"
        '
        'ShowHiddenCheckBox
        '
        Me.ShowHiddenCheckBox.Checked = True
        Me.ShowHiddenCheckBox.Location = New System.Drawing.Point(4, 90)
        Me.ShowHiddenCheckBox.Name = "ShowHiddenCheckBox"
        Me.ShowHiddenCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.ShowHiddenCheckBox.TabIndex = 4
        Me.ShowHiddenCheckBox.Text = "Tool tips"
        '
        'ControlPanel
        '
        Me.ControlPanel.Controls.Add(Me.InfoLabel)
        Me.ControlPanel.Controls.Add(Me.SortByDateRadioButton)
        Me.ControlPanel.Controls.Add(Me.BottomUpRadio)
        Me.ControlPanel.Location = New System.Drawing.Point(210, 540)
        Me.ControlPanel.Name = "ControlPanel"
        Me.ControlPanel.Size = New System.Drawing.Size(180, 70)
        Me.ControlPanel.TabIndex = 84
        '
        'InfoLabel
        '
        Me.InfoLabel.Location = New System.Drawing.Point(4, 4)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(170, 16)
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Text = "Orientation"
        '
        'SortByDateRadioButton
        '
        Me.SortByDateRadioButton.Checked = True
        Me.SortByDateRadioButton.Location = New System.Drawing.Point(4, 22)
        Me.SortByDateRadioButton.Name = "SortByDateRadioButton"
        Me.SortByDateRadioButton.Size = New System.Drawing.Size(170, 20)
        Me.SortByDateRadioButton.TabIndex = 1
        Me.SortByDateRadioButton.Text = "Linear"
        '
        'BottomUpRadio
        '
        Me.BottomUpRadio.Location = New System.Drawing.Point(4, 44)
        Me.BottomUpRadio.Name = "BottomUpRadio"
        Me.BottomUpRadio.Size = New System.Drawing.Size(170, 20)
        Me.BottomUpRadio.TabIndex = 2
        Me.BottomUpRadio.Text = "Mirror"
        '
        'FirstPictureBox
        '
        Me.FirstPictureBox.Location = New System.Drawing.Point(400, 330)
        Me.FirstPictureBox.Name = "FirstPictureBox"
        Me.FirstPictureBox.Size = New System.Drawing.Size(270, 120)
        Me.FirstPictureBox.TabIndex = 85
        '
        'ImagePictureBox1
        '
        Me.ImagePictureBox1.Location = New System.Drawing.Point(400, 460)
        Me.ImagePictureBox1.Name = "ImagePictureBox1"
        Me.ImagePictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.ImagePictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImagePictureBox1.TabIndex = 86
        '
        'HeaderPictureBox
        '
        Me.HeaderPictureBox.Location = New System.Drawing.Point(676, 326)
        Me.HeaderPictureBox.Name = "HeaderPictureBox"
        Me.HeaderPictureBox.Size = New System.Drawing.Size(306, 306)
        Me.HeaderPictureBox.TabIndex = 87
        '
        'ImagePanel
        '
        Me.ImagePanel.AutoScroll = True
        Me.ImagePanel.Controls.Add(Me.FooterPictureBox)
        Me.ImagePanel.Location = New System.Drawing.Point(6, 6)
        Me.ImagePanel.Name = "ImagePanel"
        Me.ImagePanel.Size = New System.Drawing.Size(900, 630)
        Me.ImagePanel.TabIndex = 0
        '
        'FooterPictureBox
        '
        Me.FooterPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.FooterPictureBox.Name = "FooterPictureBox"
        Me.FooterPictureBox.Size = New System.Drawing.Size(620, 620)
        Me.FooterPictureBox.TabIndex = 0
        '
        'FifteenthButton
        '
        Me.FifteenthButton.Location = New System.Drawing.Point(912, 6)
        Me.FifteenthButton.Name = "FifteenthButton"
        Me.FifteenthButton.Size = New System.Drawing.Size(70, 24)
        Me.FifteenthButton.TabIndex = 1
        Me.FifteenthButton.Text = "Quit"
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Controls.Add(Me.EleventhPictureBox)
        Me.MainPanel.Location = New System.Drawing.Point(6, 6)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(976, 260)
        Me.MainPanel.TabIndex = 0
        '
        'EleventhPictureBox
        '
        Me.EleventhPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.EleventhPictureBox.Name = "EleventhPictureBox"
        Me.EleventhPictureBox.Size = New System.Drawing.Size(1800, 200)
        Me.EleventhPictureBox.TabIndex = 0
        '
        'SixteenthButton
        '
        Me.SixteenthButton.Location = New System.Drawing.Point(6, 272)
        Me.SixteenthButton.Name = "SixteenthButton"
        Me.SixteenthButton.Size = New System.Drawing.Size(80, 24)
        Me.SixteenthButton.TabIndex = 1
        Me.SixteenthButton.Text = "Reorder"
        '
        'SeventeenthButton
        '
        Me.SeventeenthButton.Location = New System.Drawing.Point(92, 272)
        Me.SeventeenthButton.Name = "SeventeenthButton"
        Me.SeventeenthButton.Size = New System.Drawing.Size(70, 24)
        Me.SeventeenthButton.TabIndex = 2
        Me.SeventeenthButton.Text = "Quit"
        '
        'PanelMain
        '
        Me.PanelMain.AutoScroll = True
        Me.PanelMain.Controls.Add(Me.ImagePreview)
        Me.PanelMain.Location = New System.Drawing.Point(6, 6)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(620, 630)
        Me.PanelMain.TabIndex = 0
        '
        'ImagePreview
        '
        Me.ImagePreview.Location = New System.Drawing.Point(0, 0)
        Me.ImagePreview.Name = "ImagePreview"
        Me.ImagePreview.Size = New System.Drawing.Size(600, 600)
        Me.ImagePreview.TabIndex = 0
        '
        'FolderLabel
        '
        Me.FolderLabel.AutoEllipsis = True
        Me.FolderLabel.Location = New System.Drawing.Point(636, 6)
        Me.FolderLabel.Name = "FolderLabel"
        Me.FolderLabel.Size = New System.Drawing.Size(346, 16)
        Me.FolderLabel.TabIndex = 1
        '
        'FileListBox
        '
        Me.FileListBox.Location = New System.Drawing.Point(636, 26)
        Me.FileListBox.Name = "FileListBox"
        Me.FileListBox.Size = New System.Drawing.Size(346, 400)
        Me.FileListBox.TabIndex = 2
        '
        'GroupOptions
        '
        Me.GroupOptions.Controls.Add(Me.BackgroundWhiteRadio)
        Me.GroupOptions.Controls.Add(Me.BackgroundBlackRadio)
        Me.GroupOptions.Controls.Add(Me.BackgroundLightBlueRadio)
        Me.GroupOptions.Controls.Add(Me.BackgroundLightGreenRadio)
        Me.GroupOptions.Location = New System.Drawing.Point(6, 6)
        Me.GroupOptions.Name = "GroupOptions"
        Me.GroupOptions.Size = New System.Drawing.Size(160, 118)
        Me.GroupOptions.TabIndex = 0
        Me.GroupOptions.Text = "Background"
        '
        'BackgroundWhiteRadio
        '
        Me.BackgroundWhiteRadio.Checked = True
        Me.BackgroundWhiteRadio.Location = New System.Drawing.Point(10, 20)
        Me.BackgroundWhiteRadio.Name = "BackgroundWhiteRadio"
        Me.BackgroundWhiteRadio.Size = New System.Drawing.Size(140, 20)
        Me.BackgroundWhiteRadio.TabIndex = 0
        Me.BackgroundWhiteRadio.Text = "White"
        '
        'BackgroundBlackRadio
        '
        Me.BackgroundBlackRadio.Location = New System.Drawing.Point(10, 44)
        Me.BackgroundBlackRadio.Name = "BackgroundBlackRadio"
        Me.BackgroundBlackRadio.Size = New System.Drawing.Size(140, 20)
        Me.BackgroundBlackRadio.TabIndex = 1
        Me.BackgroundBlackRadio.Text = "Black"
        '
        'BackgroundLightBlueRadio
        '
        Me.BackgroundLightBlueRadio.Location = New System.Drawing.Point(10, 68)
        Me.BackgroundLightBlueRadio.Name = "BackgroundLightBlueRadio"
        Me.BackgroundLightBlueRadio.Size = New System.Drawing.Size(140, 20)
        Me.BackgroundLightBlueRadio.TabIndex = 2
        Me.BackgroundLightBlueRadio.Text = "Light blue"
        '
        'BackgroundLightGreenRadio
        '
        Me.BackgroundLightGreenRadio.Location = New System.Drawing.Point(10, 92)
        Me.BackgroundLightGreenRadio.Name = "BackgroundLightGreenRadio"
        Me.BackgroundLightGreenRadio.Size = New System.Drawing.Size(140, 20)
        Me.BackgroundLightGreenRadio.TabIndex = 3
        Me.BackgroundLightGreenRadio.Text = "Light green"
        '
        'GroupDetails
        '
        Me.GroupDetails.Controls.Add(Me.ModeSmallRadio)
        Me.GroupDetails.Controls.Add(Me.ModeMediumRadio)
        Me.GroupDetails.Controls.Add(Me.ModeLargeRadio)
        Me.GroupDetails.Controls.Add(Me.FieldList)
        Me.GroupDetails.Controls.Add(Me.FooterImage)
        Me.GroupDetails.Location = New System.Drawing.Point(176, 6)
        Me.GroupDetails.Name = "GroupDetails"
        Me.GroupDetails.Size = New System.Drawing.Size(330, 230)
        Me.GroupDetails.TabIndex = 1
        Me.GroupDetails.Text = "Crimps"
        '
        'ModeSmallRadio
        '
        Me.ModeSmallRadio.Checked = True
        Me.ModeSmallRadio.Location = New System.Drawing.Point(10, 20)
        Me.ModeSmallRadio.Name = "ModeSmallRadio"
        Me.ModeSmallRadio.Size = New System.Drawing.Size(140, 20)
        Me.ModeSmallRadio.TabIndex = 0
        Me.ModeSmallRadio.Text = "None"
        '
        'ModeMediumRadio
        '
        Me.ModeMediumRadio.Location = New System.Drawing.Point(10, 44)
        Me.ModeMediumRadio.Name = "ModeMediumRadio"
        Me.ModeMediumRadio.Size = New System.Drawing.Size(140, 20)
        Me.ModeMediumRadio.TabIndex = 1
        Me.ModeMediumRadio.Text = "One each side"
        '
        'ModeLargeRadio
        '
        Me.ModeLargeRadio.Location = New System.Drawing.Point(10, 68)
        Me.ModeLargeRadio.Name = "ModeLargeRadio"
        Me.ModeLargeRadio.Size = New System.Drawing.Size(140, 20)
        Me.ModeLargeRadio.TabIndex = 2
        Me.ModeLargeRadio.Text = "Two each side"
        '
        'FieldList
        '
        Me.FieldList.Location = New System.Drawing.Point(10, 96)
        Me.FieldList.Name = "FieldList"
        Me.FieldList.Size = New System.Drawing.Size(200, 124)
        Me.FieldList.TabIndex = 3
        '
        'FooterImage
        '
        Me.FooterImage.Location = New System.Drawing.Point(220, 96)
        Me.FooterImage.Name = "FooterImage"
        Me.FooterImage.Size = New System.Drawing.Size(100, 100)
        Me.FooterImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FooterImage.TabIndex = 4
        '
        'FileListBox2
        '
        Me.FileListBox2.Location = New System.Drawing.Point(516, 14)
        Me.FileListBox2.Name = "FileListBox2"
        Me.FileListBox2.Size = New System.Drawing.Size(200, 222)
        Me.FileListBox2.TabIndex = 2
        '
        'ImageLogo
        '
        Me.ImageLogo.Location = New System.Drawing.Point(726, 14)
        Me.ImageLogo.Name = "ImageLogo"
        Me.ImageLogo.Size = New System.Drawing.Size(100, 100)
        Me.ImageLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImageLogo.TabIndex = 3
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(6, 246)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(70, 24)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = "Quit"
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(6, 6)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(110, 24)
        Me.RefreshButton.TabIndex = 0
        Me.RefreshButton.Text = "Beads Folder..."
        '
        'StatusLabel2
        '
        Me.StatusLabel2.AutoEllipsis = True
        Me.StatusLabel2.Location = New System.Drawing.Point(122, 10)
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.Size = New System.Drawing.Size(560, 16)
        Me.StatusLabel2.TabIndex = 1
        '
        'FolderList
        '
        Me.FolderList.Location = New System.Drawing.Point(6, 36)
        Me.FolderList.Name = "FolderList"
        Me.FolderList.Size = New System.Drawing.Size(400, 300)
        Me.FolderList.TabIndex = 2
        '
        'CountLabel
        '
        Me.CountLabel.AutoEllipsis = True
        Me.CountLabel.Location = New System.Drawing.Point(416, 36)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(400, 16)
        Me.CountLabel.TabIndex = 3
        '
        'ColumnList
        '
        Me.ColumnList.Location = New System.Drawing.Point(416, 56)
        Me.ColumnList.Name = "ColumnList"
        Me.ColumnList.Size = New System.Drawing.Size(250, 280)
        Me.ColumnList.TabIndex = 4
        '
        'ThumbnailImage
        '
        Me.ThumbnailImage.Location = New System.Drawing.Point(676, 56)
        Me.ThumbnailImage.Name = "ThumbnailImage"
        Me.ThumbnailImage.Size = New System.Drawing.Size(120, 120)
        Me.ThumbnailImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ThumbnailImage.TabIndex = 5
        '
        'UpButton
        '
        Me.UpButton.Location = New System.Drawing.Point(6, 344)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(100, 24)
        Me.UpButton.TabIndex = 6
        Me.UpButton.Text = "Use Folder"
        '
        'DownButton
        '
        Me.DownButton.Location = New System.Drawing.Point(112, 344)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(100, 24)
        Me.DownButton.TabIndex = 7
        Me.DownButton.Text = "Save Folders"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(218, 344)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(70, 24)
        Me.ResetButton.TabIndex = 8
        Me.ResetButton.Text = "Quit"
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 710)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.MainTabControl)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageBrowser"
        Me.GroupDetails.ResumeLayout(False)
        Me.GroupDetails.PerformLayout()
        Me.GroupOptions.ResumeLayout(False)
        Me.GroupOptions.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ImagePanel.ResumeLayout(False)
        Me.ImagePanel.PerformLayout()
        Me.ControlPanel.ResumeLayout(False)
        Me.ControlPanel.PerformLayout()
        Me.ThumbnailPanel.ResumeLayout(False)
        Me.ThumbnailPanel.PerformLayout()
        Me.OptionsGroupBox.ResumeLayout(False)
        Me.OptionsGroupBox.PerformLayout()
        Me.PanelFooter.ResumeLayout(False)
        Me.PanelFooter.PerformLayout()
        Me.PanelSide.ResumeLayout(False)
        Me.PanelSide.PerformLayout()
        Me.PanelOptions.ResumeLayout(False)
        Me.PanelOptions.PerformLayout()
        Me.GroupSettings.ResumeLayout(False)
        Me.GroupSettings.PerformLayout()
        Me.OptionsGroupBox2.ResumeLayout(False)
        Me.OptionsGroupBox2.PerformLayout()
        Me.DetailsTab.ResumeLayout(False)
        Me.DetailsTab.PerformLayout()
        Me.TabAdvanced.ResumeLayout(False)
        Me.TabAdvanced.PerformLayout()
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        Me.SecondTabPage.ResumeLayout(False)
        Me.SecondTabPage.PerformLayout()
        Me.FirstTabPage.ResumeLayout(False)
        Me.FirstTabPage.PerformLayout()
        Me.TabOutput.ResumeLayout(False)
        Me.TabOutput.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Holds Nothing until assigned. String operations on it before that throw
    ''' NullReferenceException.
    ''' </summary>
    Private BaseDirectory As String     'new 1.0.6.0

    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until ReDim runs. Reading Length or an
    ''' element before then throws NullReferenceException.
    ''' </summary>
    Dim AllFolders() As String   'Changed to () so contents and duplicated
    Dim DisplayFolders() As String   'Sharing files so need 2 bead directories
    Dim _beadCounts() As Integer
    Dim _patternCounts() As Integer

    Dim DisplayedFolderCount As Integer
    Dim SettingsFilePath As String
    ''' <summary>
    ''' Integer fields start at 0, so code that tests these flags sees 0 until a value is assigned.
    ''' </summary>
    Dim IsFirstRun As Integer

    Dim LogFilePath As String
    Dim _defaultDirectory As String
    Dim LicenseKeyPart1 As String
    Dim LicenseKeyPart2 As String
    Dim LicenseKeyPart3 As String
    Dim ActivationStatus As String
    Dim PicturesFolder As String
    Dim PreviousFolder As String
    Dim SavedPreviousFolder As String
    Dim _previewCounter As Integer
    Dim _folderPath As String
    Dim SecondaryImagesFolder As String
    Dim LogsFolder As String
    Dim BackupFolder As String
    Dim CacheFolder As String
    Dim _patternText As String
    Dim _displayColumns As Integer
    Dim PrimaryImagePath As String
    Dim SecondaryImagePath As String
    Dim _captionText As String
    Dim _maxLabelLength As Integer
    Dim _beadSelectionText As String
    Dim _activeBeadIndex As Integer
    Dim _fontSize As Integer
    ''' <summary>
    ''' Date fields start at Date.MinValue. Any elapsed-time calculation from an unset date yields a
    ''' very large span rather than failing.
    ''' </summary>
    Dim InstallDate As Date

    ''' <summary>
    ''' Found flags are Integer, not Boolean. They read as 0 before any folder check has run.
    ''' </summary>
    Dim PicturesFolderFound As Integer
    Dim PrimaryImagesFolderFound As Integer
    Dim SecondaryImagesFolderFound As Integer

    'Declare module-level dynamic arrays:
    Dim _bead1Names() As String
    Dim _bead2Names() As String
    Dim _clasp1Names() As String
    Dim _clasp2Names() As String
    Dim _beadPositions() As Integer
    Dim _positionCount As Integer
    Dim _beadOrder() As Integer
    Dim _groupNames() As String
    Dim _groupCodes() As Integer
    ''' <summary>
    ''' Differs from ImagePaths(,) only by the leading underscore and by rank. VB ignores case but
    ''' not underscores, so the two are separate fields.
    ''' </summary>
    Dim _imagePaths() As String
    Dim _imageWidths() As Integer
    Dim _imageHeights() As Integer
    Dim LastRunDate As Date
    Dim CurrentRow As Integer
    Dim _cursorY As Integer
    ''' <summary>
    ''' ReDim Preserve on a two-dimensional array can change only the last dimension. Changing the
    ''' first dimension requires ReDim without Preserve, which clears the data.
    ''' </summary>
    Dim ImagePaths(,) As String
    Dim ImageWidths(,) As Integer
    Dim ImageHeights(,) As Integer
    Dim _rowTotals() As Integer
    ''' <summary>
    ''' _gridStates and _gridLimits are two-dimensional like ImagePaths, so the same rule applies:
    ''' Preserve can resize only the last dimension.
    ''' </summary>
    Dim _gridStates(,) As Integer
    Dim _gridLimits(,) As Integer
    Dim _capacity As Integer
    Dim _imageOrder() As Integer
    Dim _fileCount As Integer

    Dim PrimaryFileNames() As String
    Dim SecondaryFileNames() As String
    Dim HashSalt As String
    Dim _currentWidth As Integer
    Dim _extraSpacing As Integer
    Dim SelectionMode As Integer
    Dim SelectedFlags() As Integer
    Dim LastSelectedIndex As Integer
    Dim LastLoadTime As Date
    Dim _lastClickTime As Date
    ''' <summary>
    ''' Point is a structure, so this field starts at (0, 0) rather than Nothing, and assigning it
    ''' copies the coordinates.
    ''' </summary>
    Dim _mouseLocation As Point

    ''' <summary>
    ''' These are compile-time constants. The compiler substitutes their values wherever they are
    ''' used, so changing one affects every such use in the project.
    ''' </summary>
    Const DefaultStepCount = 5   '# of patterns to read from ini file
    Const MinBeadCount = 25   'Default min num bds in pattern
    Const ScrollStepPixels = 25
    Const MaxNeckLength = 120            'Dimension for max # of patterns

End Class
