<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs InitializeComponent first so every control exists before the rest of the constructor
    ''' runs. It then sizes the shared arrays. A VB ReDim bound is the highest index, so ReDim X(10)
    ''' yields 11 slots, 0 through 10.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' File paths are built from the folder holding the running assembly, not the working
        ' directory, so the settings and log files sit beside the executable.
        BaseDirectory = System.IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location)
        SettingsFilePath = System.IO.Path.Combine(BaseDirectory, "ImageBrowser.ini")
        LogFilePath = System.IO.Path.Combine(BaseDirectory, "ImageBrowser.log")
        CurrentRow = 1
        _capacity = 1000
        ' These three arrays are parallel: index i in each describes the same bead file.
        ReDim _beadFilePaths(MaxImageCount), _beadFileWidths(MaxImageCount), _beadFileHeights(MaxImageCount)
        ' BeadFolders and its start and count arrays share one index per folder, 0 through 10.
        ReDim BeadFolders(10), _folderStarts(10), _folderFileCounts(10)
        ReDim ImagePaths(7, DefaultBeadCount), ImageWidths(7, DefaultBeadCount), ImageHeights(7, DefaultBeadCount)
        ' The slot arrays get one more column than ImagePaths, so column DefaultBeadCount + 1 is
        ' addressable without overflow.
        ReDim _slotBeadIndexes(7, DefaultBeadCount + 1), _slotEdges(7, DefaultBeadCount + 1), _rowTotals(7)
        ' _imageOrder has indices 0 through 1001, which is more than the 1000 set in _capacity
        ' just above.
        ReDim SelectedFlags(13), _beadPositions(13), _layoutBeadPaths(13), _layoutBeadWidths(13), _beadOrder(2), _imageOrder(1001)
        ' The 120 bound on the line arrays equals MaxNeckLength, giving 121 entries, 0 through
        ' 120.
        ReDim _patternLines(120), _snapshotLines(120), _backupLines(120), ClaspFileNames(24), CrimpFileNames(24)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization and the managed components
            ' are left alone.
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
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenBeadFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveBeadFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveIniMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicatePatternMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HintTooltip = New System.Windows.Forms.ToolTip(Me._components)
        Me.SlideShowTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FileOpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FileSaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderPicker = New System.Windows.Forms.FolderBrowserDialog()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.MainTab = New System.Windows.Forms.TabPage()
        Me.CircularTab = New System.Windows.Forms.TabPage()
        Me.LinearTab = New System.Windows.Forms.TabPage()
        Me.BookMarksTab = New System.Windows.Forms.TabPage()
        Me.OptionsTab = New System.Windows.Forms.TabPage()
        Me.BeadDirsTab = New System.Windows.Forms.TabPage()
        Me.Bead01PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select01Button = New System.Windows.Forms.Button()
        Me.Rem01Button = New System.Windows.Forms.Button()
        Me.Bead02PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select02Button = New System.Windows.Forms.Button()
        Me.Rem02Button = New System.Windows.Forms.Button()
        Me.Bead03PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select03Button = New System.Windows.Forms.Button()
        Me.Rem03Button = New System.Windows.Forms.Button()
        Me.Bead04PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select04Button = New System.Windows.Forms.Button()
        Me.Rem04Button = New System.Windows.Forms.Button()
        Me.Bead05PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select05Button = New System.Windows.Forms.Button()
        Me.Rem05Button = New System.Windows.Forms.Button()
        Me.Bead06PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select06Button = New System.Windows.Forms.Button()
        Me.Rem06Button = New System.Windows.Forms.Button()
        Me.Bead07PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select07Button = New System.Windows.Forms.Button()
        Me.Rem07Button = New System.Windows.Forms.Button()
        Me.Bead08PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select08Button = New System.Windows.Forms.Button()
        Me.Rem08Button = New System.Windows.Forms.Button()
        Me.Bead09PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select09Button = New System.Windows.Forms.Button()
        Me.Rem09Button = New System.Windows.Forms.Button()
        Me.Bead10PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select10Button = New System.Windows.Forms.Button()
        Me.Rem10Button = New System.Windows.Forms.Button()
        Me.Bead11PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select11Button = New System.Windows.Forms.Button()
        Me.Rem11Button = New System.Windows.Forms.Button()
        Me.Bead12PictureBox = New System.Windows.Forms.PictureBox()
        Me.Select12Button = New System.Windows.Forms.Button()
        Me.Rem12Button = New System.Windows.Forms.Button()
        Me.Bead00PictureBox = New System.Windows.Forms.PictureBox()
        Me.SelDeselectButton = New System.Windows.Forms.Button()
        Me.SelectAllButton = New System.Windows.Forms.Button()
        Me.ShiftLeftButton = New System.Windows.Forms.Button()
        Me.ShiftRightButton = New System.Windows.Forms.Button()
        Me.DirectoryLabel = New System.Windows.Forms.Label()
        Me.BeadsListBox = New System.Windows.Forms.ListBox()
        Me.OpenBeadFileButton = New System.Windows.Forms.Button()
        Me.Preview1Label = New System.Windows.Forms.Label()
        Me.Preview1PictureBox = New System.Windows.Forms.PictureBox()
        Me.Preview2Label = New System.Windows.Forms.Label()
        Me.Preview2PictureBox = New System.Windows.Forms.PictureBox()
        Me.DrawPreviewButton = New System.Windows.Forms.Button()
        Me.MainXLabel = New System.Windows.Forms.Label()
        Me.MainYLabel = New System.Windows.Forms.Label()
        Me.PatternNumberGroupBox = New System.Windows.Forms.GroupBox()
        Me.CurrentPattern1Radio = New System.Windows.Forms.RadioButton()
        Me.CurrentPattern2Radio = New System.Windows.Forms.RadioButton()
        Me.PatternsUsedGroupBox = New System.Windows.Forms.GroupBox()
        Me.OnePatternRadio = New System.Windows.Forms.RadioButton()
        Me.ManualModeRadio = New System.Windows.Forms.RadioButton()
        Me.LeftAddSubPanel = New System.Windows.Forms.Panel()
        Me.LeftHalfLabel = New System.Windows.Forms.Label()
        Me.SubLeftBeadsButton = New System.Windows.Forms.Button()
        Me.AddSubLeftBeadsLabel = New System.Windows.Forms.Label()
        Me.AddLeftBeadsButton = New System.Windows.Forms.Button()
        Me.AddLeftBeadsLabel = New System.Windows.Forms.Label()
        Me.RightAddSubPanel = New System.Windows.Forms.Panel()
        Me.RightHalfLabel = New System.Windows.Forms.Label()
        Me.SubRightBeadsButton = New System.Windows.Forms.Button()
        Me.AddSubRightBeadsLabel = New System.Windows.Forms.Label()
        Me.AddRightBeadsButton = New System.Windows.Forms.Button()
        Me.AddRightBeadsLabel = New System.Windows.Forms.Label()
        Me.Pattern2AddSubPanel = New System.Windows.Forms.Panel()
        Me.Pattern2Label = New System.Windows.Forms.Label()
        Me.SubPattern2BeadsButton = New System.Windows.Forms.Button()
        Me.AddSubPattern2Label = New System.Windows.Forms.Label()
        Me.AddPattern2BeadsButton = New System.Windows.Forms.Button()
        Me.AddPattern2BeadsLabel = New System.Windows.Forms.Label()
        Me.MagnifyLabel = New System.Windows.Forms.Label()
        Me.MagnifyTextBox = New System.Windows.Forms.TextBox()
        Me.MagnifyDownButton = New System.Windows.Forms.Button()
        Me.MagnifyUpButton = New System.Windows.Forms.Button()
        Me.NeckLengthLabel = New System.Windows.Forms.Label()
        Me.NeckLengthTextBox = New System.Windows.Forms.TextBox()
        Me.MinBeadsLabel = New System.Windows.Forms.Label()
        Me.MinBeadsTextBox = New System.Windows.Forms.TextBox()
        Me.MaxBeadsLabel = New System.Windows.Forms.Label()
        Me.MaxBeadsTextBox = New System.Windows.Forms.TextBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.NumBeadsLabel = New System.Windows.Forms.Label()
        Me.NumInPatternLabel = New System.Windows.Forms.Label()
        Me.PatternInchesLabel = New System.Windows.Forms.Label()
        Me.PatternPixelsLabel = New System.Windows.Forms.Label()
        Me.NumPatternsLabel = New System.Windows.Forms.Label()
        Me.CalcPatternsLabel = New System.Windows.Forms.Label()
        Me.ActualLengthLabel = New System.Windows.Forms.Label()
        Me.CalcLengthLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.TotalBeadsLabel = New System.Windows.Forms.Label()
        Me.CirPatternButton = New System.Windows.Forms.Button()
        Me.AutoMakeButton = New System.Windows.Forms.Button()
        Me.SlideShowButton = New System.Windows.Forms.Button()
        Me.StopSlidesButton = New System.Windows.Forms.Button()
        Me.BookMarkButton = New System.Windows.Forms.Button()
        Me.AutoDesignGroupBox = New System.Windows.Forms.GroupBox()
        Me.AutoPatternCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoRandomRadio = New System.Windows.Forms.RadioButton()
        Me.AutoSymmetricRadio = New System.Windows.Forms.RadioButton()
        Me.ChecksPanel = New System.Windows.Forms.Panel()
        Me.AutoRefreshCheckBox = New System.Windows.Forms.CheckBox()
        Me.GridCheckBox = New System.Windows.Forms.CheckBox()
        Me.MaterialsListCheckBox = New System.Windows.Forms.CheckBox()
        Me.ClaspCheckBox = New System.Windows.Forms.CheckBox()
        Me.ToolTipsCheckBox = New System.Windows.Forms.CheckBox()
        Me.BeadOrientationPanel = New System.Windows.Forms.Panel()
        Me.OrientationLabel = New System.Windows.Forms.Label()
        Me.LinearRadio = New System.Windows.Forms.RadioButton()
        Me.MirrorRadio = New System.Windows.Forms.RadioButton()
        Me.LinearPictureBox = New System.Windows.Forms.PictureBox()
        Me.ClaspPictureBox = New System.Windows.Forms.PictureBox()
        Me.NecklaceMainPictureBox = New System.Windows.Forms.PictureBox()
        Me.CircularPanel = New System.Windows.Forms.Panel()
        Me.NecklaceCirPictureBox = New System.Windows.Forms.PictureBox()
        Me.CirQuitButton = New System.Windows.Forms.Button()
        Me.LinearPanel = New System.Windows.Forms.Panel()
        Me.Linear1PictureBox = New System.Windows.Forms.PictureBox()
        Me.ReorderButton = New System.Windows.Forms.Button()
        Me.LinQuitButton = New System.Windows.Forms.Button()
        Me.BookMarkPanel = New System.Windows.Forms.Panel()
        Me.BookMarkPictureBox = New System.Windows.Forms.PictureBox()
        Me.BookMarkDirLabel = New System.Windows.Forms.Label()
        Me.BookMarksListBox = New System.Windows.Forms.ListBox()
        Me.BackgroundGroupBox = New System.Windows.Forms.GroupBox()
        Me.BackgroundWhiteRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundBlackRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundLightBlueRadio = New System.Windows.Forms.RadioButton()
        Me.BackgroundLightGreenRadio = New System.Windows.Forms.RadioButton()
        Me.CrimpsGroupBox = New System.Windows.Forms.GroupBox()
        Me.Crimp0Radio = New System.Windows.Forms.RadioButton()
        Me.Crimp1Radio = New System.Windows.Forms.RadioButton()
        Me.Crimp2Radio = New System.Windows.Forms.RadioButton()
        Me.CrimpsListBox = New System.Windows.Forms.ListBox()
        Me.CrimpPictureBox = New System.Windows.Forms.PictureBox()
        Me.ClaspsListBox = New System.Windows.Forms.ListBox()
        Me.ClaspsPictureBox = New System.Windows.Forms.PictureBox()
        Me.OptQuitButton = New System.Windows.Forms.Button()
        Me.SelBeadDirsButton = New System.Windows.Forms.Button()
        Me.BeadDir2Label = New System.Windows.Forms.Label()
        Me.BeadDirListBox = New System.Windows.Forms.ListBox()
        Me.BeadDir3Label = New System.Windows.Forms.Label()
        Me.BeadsCurrentListBox = New System.Windows.Forms.ListBox()
        Me.BeadFoldersPictureBox = New System.Windows.Forms.PictureBox()
        Me.SelCurBeadDirButton = New System.Windows.Forms.Button()
        Me.SaveBeadDirsButton = New System.Windows.Forms.Button()
        Me.BeadFoldersQuitButton = New System.Windows.Forms.Button()
        Me.MainMenu.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.MainTab.SuspendLayout()
        Me.CircularTab.SuspendLayout()
        Me.LinearTab.SuspendLayout()
        Me.BookMarksTab.SuspendLayout()
        Me.OptionsTab.SuspendLayout()
        Me.BeadDirsTab.SuspendLayout()
        Me.PatternNumberGroupBox.SuspendLayout()
        Me.PatternsUsedGroupBox.SuspendLayout()
        Me.LeftAddSubPanel.SuspendLayout()
        Me.RightAddSubPanel.SuspendLayout()
        Me.Pattern2AddSubPanel.SuspendLayout()
        Me.AutoDesignGroupBox.SuspendLayout()
        Me.ChecksPanel.SuspendLayout()
        Me.BeadOrientationPanel.SuspendLayout()
        Me.CircularPanel.SuspendLayout()
        Me.LinearPanel.SuspendLayout()
        Me.BookMarkPanel.SuspendLayout()
        Me.BackgroundGroupBox.SuspendLayout()
        Me.CrimpsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.EditMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1016, 24)
        Me.MainMenu.TabIndex = 0
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenBeadFileMenuItem, Me.SaveBeadFileMenuItem, Me.SaveIniMenuItem, Me.QuitMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Text = "&File"
        '
        'OpenBeadFileMenuItem
        '
        Me.OpenBeadFileMenuItem.Name = "OpenBeadFileMenuItem"
        Me.OpenBeadFileMenuItem.Text = "&Open Pattern..."
        '
        'SaveBeadFileMenuItem
        '
        Me.SaveBeadFileMenuItem.Name = "SaveBeadFileMenuItem"
        Me.SaveBeadFileMenuItem.Text = "&Save Pattern..."
        '
        'SaveIniMenuItem
        '
        Me.SaveIniMenuItem.Name = "SaveIniMenuItem"
        Me.SaveIniMenuItem.Text = "Save Se&ttings"
        '
        'QuitMenuItem
        '
        Me.QuitMenuItem.Name = "QuitMenuItem"
        Me.QuitMenuItem.Text = "&Quit"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DuplicatePatternMenuItem})
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Text = "&Edit"
        '
        'DuplicatePatternMenuItem
        '
        Me.DuplicatePatternMenuItem.Name = "DuplicatePatternMenuItem"
        Me.DuplicatePatternMenuItem.Text = "&Duplicate Pattern 1 to 2"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrationMenuItem, Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Text = "&Help"
        '
        'RegistrationMenuItem
        '
        Me.RegistrationMenuItem.Name = "RegistrationMenuItem"
        Me.RegistrationMenuItem.Text = "&Registration..."
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Text = "&About..."
        '
        'HintTooltip
        '
        '
        'SlideShowTimer
        '
        Me.SlideShowTimer.Interval = 3000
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
        Me.MainTabControl.Controls.Add(Me.MainTab)
        Me.MainTabControl.Controls.Add(Me.CircularTab)
        Me.MainTabControl.Controls.Add(Me.LinearTab)
        Me.MainTabControl.Controls.Add(Me.BookMarksTab)
        Me.MainTabControl.Controls.Add(Me.OptionsTab)
        Me.MainTabControl.Controls.Add(Me.BeadDirsTab)
        Me.MainTabControl.Location = New System.Drawing.Point(8, 30)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Size = New System.Drawing.Size(999, 670)
        Me.MainTabControl.TabIndex = 1
        '
        'MainTab
        '
        Me.MainTab.Controls.Add(Me.Bead01PictureBox)
        Me.MainTab.Controls.Add(Me.Select01Button)
        Me.MainTab.Controls.Add(Me.Rem01Button)
        Me.MainTab.Controls.Add(Me.Bead02PictureBox)
        Me.MainTab.Controls.Add(Me.Select02Button)
        Me.MainTab.Controls.Add(Me.Rem02Button)
        Me.MainTab.Controls.Add(Me.Bead03PictureBox)
        Me.MainTab.Controls.Add(Me.Select03Button)
        Me.MainTab.Controls.Add(Me.Rem03Button)
        Me.MainTab.Controls.Add(Me.Bead04PictureBox)
        Me.MainTab.Controls.Add(Me.Select04Button)
        Me.MainTab.Controls.Add(Me.Rem04Button)
        Me.MainTab.Controls.Add(Me.Bead05PictureBox)
        Me.MainTab.Controls.Add(Me.Select05Button)
        Me.MainTab.Controls.Add(Me.Rem05Button)
        Me.MainTab.Controls.Add(Me.Bead06PictureBox)
        Me.MainTab.Controls.Add(Me.Select06Button)
        Me.MainTab.Controls.Add(Me.Rem06Button)
        Me.MainTab.Controls.Add(Me.Bead07PictureBox)
        Me.MainTab.Controls.Add(Me.Select07Button)
        Me.MainTab.Controls.Add(Me.Rem07Button)
        Me.MainTab.Controls.Add(Me.Bead08PictureBox)
        Me.MainTab.Controls.Add(Me.Select08Button)
        Me.MainTab.Controls.Add(Me.Rem08Button)
        Me.MainTab.Controls.Add(Me.Bead09PictureBox)
        Me.MainTab.Controls.Add(Me.Select09Button)
        Me.MainTab.Controls.Add(Me.Rem09Button)
        Me.MainTab.Controls.Add(Me.Bead10PictureBox)
        Me.MainTab.Controls.Add(Me.Select10Button)
        Me.MainTab.Controls.Add(Me.Rem10Button)
        Me.MainTab.Controls.Add(Me.Bead11PictureBox)
        Me.MainTab.Controls.Add(Me.Select11Button)
        Me.MainTab.Controls.Add(Me.Rem11Button)
        Me.MainTab.Controls.Add(Me.Bead12PictureBox)
        Me.MainTab.Controls.Add(Me.Select12Button)
        Me.MainTab.Controls.Add(Me.Rem12Button)
        Me.MainTab.Controls.Add(Me.Bead00PictureBox)
        Me.MainTab.Controls.Add(Me.SelDeselectButton)
        Me.MainTab.Controls.Add(Me.SelectAllButton)
        Me.MainTab.Controls.Add(Me.ShiftLeftButton)
        Me.MainTab.Controls.Add(Me.ShiftRightButton)
        Me.MainTab.Controls.Add(Me.DirectoryLabel)
        Me.MainTab.Controls.Add(Me.BeadsListBox)
        Me.MainTab.Controls.Add(Me.OpenBeadFileButton)
        Me.MainTab.Controls.Add(Me.Preview1Label)
        Me.MainTab.Controls.Add(Me.Preview1PictureBox)
        Me.MainTab.Controls.Add(Me.Preview2Label)
        Me.MainTab.Controls.Add(Me.Preview2PictureBox)
        Me.MainTab.Controls.Add(Me.DrawPreviewButton)
        Me.MainTab.Controls.Add(Me.MainXLabel)
        Me.MainTab.Controls.Add(Me.MainYLabel)
        Me.MainTab.Controls.Add(Me.PatternNumberGroupBox)
        Me.MainTab.Controls.Add(Me.PatternsUsedGroupBox)
        Me.MainTab.Controls.Add(Me.LeftAddSubPanel)
        Me.MainTab.Controls.Add(Me.RightAddSubPanel)
        Me.MainTab.Controls.Add(Me.Pattern2AddSubPanel)
        Me.MainTab.Controls.Add(Me.MagnifyLabel)
        Me.MainTab.Controls.Add(Me.MagnifyTextBox)
        Me.MainTab.Controls.Add(Me.MagnifyDownButton)
        Me.MainTab.Controls.Add(Me.MagnifyUpButton)
        Me.MainTab.Controls.Add(Me.NeckLengthLabel)
        Me.MainTab.Controls.Add(Me.NeckLengthTextBox)
        Me.MainTab.Controls.Add(Me.MinBeadsLabel)
        Me.MainTab.Controls.Add(Me.MinBeadsTextBox)
        Me.MainTab.Controls.Add(Me.MaxBeadsLabel)
        Me.MainTab.Controls.Add(Me.MaxBeadsTextBox)
        Me.MainTab.Controls.Add(Me.OkButton)
        Me.MainTab.Controls.Add(Me.NumBeadsLabel)
        Me.MainTab.Controls.Add(Me.NumInPatternLabel)
        Me.MainTab.Controls.Add(Me.PatternInchesLabel)
        Me.MainTab.Controls.Add(Me.PatternPixelsLabel)
        Me.MainTab.Controls.Add(Me.NumPatternsLabel)
        Me.MainTab.Controls.Add(Me.CalcPatternsLabel)
        Me.MainTab.Controls.Add(Me.ActualLengthLabel)
        Me.MainTab.Controls.Add(Me.CalcLengthLabel)
        Me.MainTab.Controls.Add(Me.TotalLabel)
        Me.MainTab.Controls.Add(Me.TotalBeadsLabel)
        Me.MainTab.Controls.Add(Me.CirPatternButton)
        Me.MainTab.Controls.Add(Me.AutoMakeButton)
        Me.MainTab.Controls.Add(Me.SlideShowButton)
        Me.MainTab.Controls.Add(Me.StopSlidesButton)
        Me.MainTab.Controls.Add(Me.BookMarkButton)
        Me.MainTab.Controls.Add(Me.AutoDesignGroupBox)
        Me.MainTab.Controls.Add(Me.ChecksPanel)
        Me.MainTab.Controls.Add(Me.BeadOrientationPanel)
        Me.MainTab.Controls.Add(Me.LinearPictureBox)
        Me.MainTab.Controls.Add(Me.ClaspPictureBox)
        Me.MainTab.Controls.Add(Me.NecklaceMainPictureBox)
        Me.MainTab.Location = New System.Drawing.Point(4, 22)
        Me.MainTab.Name = "MainTab"
        Me.MainTab.Size = New System.Drawing.Size(991, 644)
        Me.MainTab.TabIndex = 0
        Me.MainTab.Text = "Main"
        '
        'CircularTab
        '
        Me.CircularTab.Controls.Add(Me.CircularPanel)
        Me.CircularTab.Controls.Add(Me.CirQuitButton)
        Me.CircularTab.Location = New System.Drawing.Point(4, 22)
        Me.CircularTab.Name = "CircularTab"
        Me.CircularTab.Size = New System.Drawing.Size(991, 644)
        Me.CircularTab.TabIndex = 1
        Me.CircularTab.Text = "Circular"
        '
        'LinearTab
        '
        Me.LinearTab.Controls.Add(Me.LinearPanel)
        Me.LinearTab.Controls.Add(Me.ReorderButton)
        Me.LinearTab.Controls.Add(Me.LinQuitButton)
        Me.LinearTab.Location = New System.Drawing.Point(4, 22)
        Me.LinearTab.Name = "LinearTab"
        Me.LinearTab.Size = New System.Drawing.Size(991, 644)
        Me.LinearTab.TabIndex = 2
        Me.LinearTab.Text = "Linear"
        '
        'BookMarksTab
        '
        Me.BookMarksTab.Controls.Add(Me.BookMarkPanel)
        Me.BookMarksTab.Controls.Add(Me.BookMarkDirLabel)
        Me.BookMarksTab.Controls.Add(Me.BookMarksListBox)
        Me.BookMarksTab.Location = New System.Drawing.Point(4, 22)
        Me.BookMarksTab.Name = "BookMarksTab"
        Me.BookMarksTab.Size = New System.Drawing.Size(991, 644)
        Me.BookMarksTab.TabIndex = 3
        Me.BookMarksTab.Text = "Bookmarks"
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.BackgroundGroupBox)
        Me.OptionsTab.Controls.Add(Me.CrimpsGroupBox)
        Me.OptionsTab.Controls.Add(Me.ClaspsListBox)
        Me.OptionsTab.Controls.Add(Me.ClaspsPictureBox)
        Me.OptionsTab.Controls.Add(Me.OptQuitButton)
        Me.OptionsTab.Location = New System.Drawing.Point(4, 22)
        Me.OptionsTab.Name = "OptionsTab"
        Me.OptionsTab.Size = New System.Drawing.Size(991, 644)
        Me.OptionsTab.TabIndex = 4
        Me.OptionsTab.Text = "Options"
        '
        'BeadDirsTab
        '
        Me.BeadDirsTab.Controls.Add(Me.SelBeadDirsButton)
        Me.BeadDirsTab.Controls.Add(Me.BeadDir2Label)
        Me.BeadDirsTab.Controls.Add(Me.BeadDirListBox)
        Me.BeadDirsTab.Controls.Add(Me.BeadDir3Label)
        Me.BeadDirsTab.Controls.Add(Me.BeadsCurrentListBox)
        Me.BeadDirsTab.Controls.Add(Me.BeadFoldersPictureBox)
        Me.BeadDirsTab.Controls.Add(Me.SelCurBeadDirButton)
        Me.BeadDirsTab.Controls.Add(Me.SaveBeadDirsButton)
        Me.BeadDirsTab.Controls.Add(Me.BeadFoldersQuitButton)
        Me.BeadDirsTab.Location = New System.Drawing.Point(4, 22)
        Me.BeadDirsTab.Name = "BeadDirsTab"
        Me.BeadDirsTab.Size = New System.Drawing.Size(991, 644)
        Me.BeadDirsTab.TabIndex = 5
        Me.BeadDirsTab.Text = "Bead Folders"
        '
        'Bead01PictureBox
        '
        Me.Bead01PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead01PictureBox.Location = New System.Drawing.Point(6, 6)
        Me.Bead01PictureBox.Name = "Bead01PictureBox"
        Me.Bead01PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead01PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead01PictureBox.TabIndex = 0
        '
        'Select01Button
        '
        Me.Select01Button.Location = New System.Drawing.Point(6, 64)
        Me.Select01Button.Name = "Select01Button"
        Me.Select01Button.Size = New System.Drawing.Size(56, 22)
        Me.Select01Button.TabIndex = 1
        Me.Select01Button.Text = "1"
        '
        'Rem01Button
        '
        Me.Rem01Button.Location = New System.Drawing.Point(6, 88)
        Me.Rem01Button.Name = "Rem01Button"
        Me.Rem01Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem01Button.TabIndex = 2
        Me.Rem01Button.Text = "Remove"
        '
        'Bead02PictureBox
        '
        Me.Bead02PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead02PictureBox.Location = New System.Drawing.Point(68, 6)
        Me.Bead02PictureBox.Name = "Bead02PictureBox"
        Me.Bead02PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead02PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead02PictureBox.TabIndex = 3
        '
        'Select02Button
        '
        Me.Select02Button.Location = New System.Drawing.Point(68, 64)
        Me.Select02Button.Name = "Select02Button"
        Me.Select02Button.Size = New System.Drawing.Size(56, 22)
        Me.Select02Button.TabIndex = 4
        Me.Select02Button.Text = "2"
        '
        'Rem02Button
        '
        Me.Rem02Button.Location = New System.Drawing.Point(68, 88)
        Me.Rem02Button.Name = "Rem02Button"
        Me.Rem02Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem02Button.TabIndex = 5
        Me.Rem02Button.Text = "Remove"
        '
        'Bead03PictureBox
        '
        Me.Bead03PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead03PictureBox.Location = New System.Drawing.Point(130, 6)
        Me.Bead03PictureBox.Name = "Bead03PictureBox"
        Me.Bead03PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead03PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead03PictureBox.TabIndex = 6
        '
        'Select03Button
        '
        Me.Select03Button.Location = New System.Drawing.Point(130, 64)
        Me.Select03Button.Name = "Select03Button"
        Me.Select03Button.Size = New System.Drawing.Size(56, 22)
        Me.Select03Button.TabIndex = 7
        Me.Select03Button.Text = "3"
        '
        'Rem03Button
        '
        Me.Rem03Button.Location = New System.Drawing.Point(130, 88)
        Me.Rem03Button.Name = "Rem03Button"
        Me.Rem03Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem03Button.TabIndex = 8
        Me.Rem03Button.Text = "Remove"
        '
        'Bead04PictureBox
        '
        Me.Bead04PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead04PictureBox.Location = New System.Drawing.Point(192, 6)
        Me.Bead04PictureBox.Name = "Bead04PictureBox"
        Me.Bead04PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead04PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead04PictureBox.TabIndex = 9
        '
        'Select04Button
        '
        Me.Select04Button.Location = New System.Drawing.Point(192, 64)
        Me.Select04Button.Name = "Select04Button"
        Me.Select04Button.Size = New System.Drawing.Size(56, 22)
        Me.Select04Button.TabIndex = 10
        Me.Select04Button.Text = "4"
        '
        'Rem04Button
        '
        Me.Rem04Button.Location = New System.Drawing.Point(192, 88)
        Me.Rem04Button.Name = "Rem04Button"
        Me.Rem04Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem04Button.TabIndex = 11
        Me.Rem04Button.Text = "Remove"
        '
        'Bead05PictureBox
        '
        Me.Bead05PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead05PictureBox.Location = New System.Drawing.Point(254, 6)
        Me.Bead05PictureBox.Name = "Bead05PictureBox"
        Me.Bead05PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead05PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead05PictureBox.TabIndex = 12
        '
        'Select05Button
        '
        Me.Select05Button.Location = New System.Drawing.Point(254, 64)
        Me.Select05Button.Name = "Select05Button"
        Me.Select05Button.Size = New System.Drawing.Size(56, 22)
        Me.Select05Button.TabIndex = 13
        Me.Select05Button.Text = "5"
        '
        'Rem05Button
        '
        Me.Rem05Button.Location = New System.Drawing.Point(254, 88)
        Me.Rem05Button.Name = "Rem05Button"
        Me.Rem05Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem05Button.TabIndex = 14
        Me.Rem05Button.Text = "Remove"
        '
        'Bead06PictureBox
        '
        Me.Bead06PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead06PictureBox.Location = New System.Drawing.Point(316, 6)
        Me.Bead06PictureBox.Name = "Bead06PictureBox"
        Me.Bead06PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead06PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead06PictureBox.TabIndex = 15
        '
        'Select06Button
        '
        Me.Select06Button.Location = New System.Drawing.Point(316, 64)
        Me.Select06Button.Name = "Select06Button"
        Me.Select06Button.Size = New System.Drawing.Size(56, 22)
        Me.Select06Button.TabIndex = 16
        Me.Select06Button.Text = "6"
        '
        'Rem06Button
        '
        Me.Rem06Button.Location = New System.Drawing.Point(316, 88)
        Me.Rem06Button.Name = "Rem06Button"
        Me.Rem06Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem06Button.TabIndex = 17
        Me.Rem06Button.Text = "Remove"
        '
        'Bead07PictureBox
        '
        Me.Bead07PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead07PictureBox.Location = New System.Drawing.Point(378, 6)
        Me.Bead07PictureBox.Name = "Bead07PictureBox"
        Me.Bead07PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead07PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead07PictureBox.TabIndex = 18
        '
        'Select07Button
        '
        Me.Select07Button.Location = New System.Drawing.Point(378, 64)
        Me.Select07Button.Name = "Select07Button"
        Me.Select07Button.Size = New System.Drawing.Size(56, 22)
        Me.Select07Button.TabIndex = 19
        Me.Select07Button.Text = "7"
        '
        'Rem07Button
        '
        Me.Rem07Button.Location = New System.Drawing.Point(378, 88)
        Me.Rem07Button.Name = "Rem07Button"
        Me.Rem07Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem07Button.TabIndex = 20
        Me.Rem07Button.Text = "Remove"
        '
        'Bead08PictureBox
        '
        Me.Bead08PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead08PictureBox.Location = New System.Drawing.Point(440, 6)
        Me.Bead08PictureBox.Name = "Bead08PictureBox"
        Me.Bead08PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead08PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead08PictureBox.TabIndex = 21
        '
        'Select08Button
        '
        Me.Select08Button.Location = New System.Drawing.Point(440, 64)
        Me.Select08Button.Name = "Select08Button"
        Me.Select08Button.Size = New System.Drawing.Size(56, 22)
        Me.Select08Button.TabIndex = 22
        Me.Select08Button.Text = "8"
        '
        'Rem08Button
        '
        Me.Rem08Button.Location = New System.Drawing.Point(440, 88)
        Me.Rem08Button.Name = "Rem08Button"
        Me.Rem08Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem08Button.TabIndex = 23
        Me.Rem08Button.Text = "Remove"
        '
        'Bead09PictureBox
        '
        Me.Bead09PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead09PictureBox.Location = New System.Drawing.Point(502, 6)
        Me.Bead09PictureBox.Name = "Bead09PictureBox"
        Me.Bead09PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead09PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead09PictureBox.TabIndex = 24
        '
        'Select09Button
        '
        Me.Select09Button.Location = New System.Drawing.Point(502, 64)
        Me.Select09Button.Name = "Select09Button"
        Me.Select09Button.Size = New System.Drawing.Size(56, 22)
        Me.Select09Button.TabIndex = 25
        Me.Select09Button.Text = "9"
        '
        'Rem09Button
        '
        Me.Rem09Button.Location = New System.Drawing.Point(502, 88)
        Me.Rem09Button.Name = "Rem09Button"
        Me.Rem09Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem09Button.TabIndex = 26
        Me.Rem09Button.Text = "Remove"
        '
        'Bead10PictureBox
        '
        Me.Bead10PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead10PictureBox.Location = New System.Drawing.Point(564, 6)
        Me.Bead10PictureBox.Name = "Bead10PictureBox"
        Me.Bead10PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead10PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead10PictureBox.TabIndex = 27
        '
        'Select10Button
        '
        Me.Select10Button.Location = New System.Drawing.Point(564, 64)
        Me.Select10Button.Name = "Select10Button"
        Me.Select10Button.Size = New System.Drawing.Size(56, 22)
        Me.Select10Button.TabIndex = 28
        Me.Select10Button.Text = "10"
        '
        'Rem10Button
        '
        Me.Rem10Button.Location = New System.Drawing.Point(564, 88)
        Me.Rem10Button.Name = "Rem10Button"
        Me.Rem10Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem10Button.TabIndex = 29
        Me.Rem10Button.Text = "Remove"
        '
        'Bead11PictureBox
        '
        Me.Bead11PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead11PictureBox.Location = New System.Drawing.Point(626, 6)
        Me.Bead11PictureBox.Name = "Bead11PictureBox"
        Me.Bead11PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead11PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead11PictureBox.TabIndex = 30
        '
        'Select11Button
        '
        Me.Select11Button.Location = New System.Drawing.Point(626, 64)
        Me.Select11Button.Name = "Select11Button"
        Me.Select11Button.Size = New System.Drawing.Size(56, 22)
        Me.Select11Button.TabIndex = 31
        Me.Select11Button.Text = "11"
        '
        'Rem11Button
        '
        Me.Rem11Button.Location = New System.Drawing.Point(626, 88)
        Me.Rem11Button.Name = "Rem11Button"
        Me.Rem11Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem11Button.TabIndex = 32
        Me.Rem11Button.Text = "Remove"
        '
        'Bead12PictureBox
        '
        Me.Bead12PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead12PictureBox.Location = New System.Drawing.Point(688, 6)
        Me.Bead12PictureBox.Name = "Bead12PictureBox"
        Me.Bead12PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.Bead12PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead12PictureBox.TabIndex = 33
        '
        'Select12Button
        '
        Me.Select12Button.Location = New System.Drawing.Point(688, 64)
        Me.Select12Button.Name = "Select12Button"
        Me.Select12Button.Size = New System.Drawing.Size(56, 22)
        Me.Select12Button.TabIndex = 34
        Me.Select12Button.Text = "12"
        '
        'Rem12Button
        '
        Me.Rem12Button.Location = New System.Drawing.Point(688, 88)
        Me.Rem12Button.Name = "Rem12Button"
        Me.Rem12Button.Size = New System.Drawing.Size(56, 22)
        Me.Rem12Button.TabIndex = 35
        Me.Rem12Button.Text = "Remove"
        '
        'Bead00PictureBox
        '
        Me.Bead00PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bead00PictureBox.Location = New System.Drawing.Point(756, 6)
        Me.Bead00PictureBox.Name = "Bead00PictureBox"
        Me.Bead00PictureBox.Size = New System.Drawing.Size(70, 70)
        Me.Bead00PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bead00PictureBox.TabIndex = 36
        '
        'SelDeselectButton
        '
        Me.SelDeselectButton.Location = New System.Drawing.Point(836, 6)
        Me.SelDeselectButton.Name = "SelDeselectButton"
        Me.SelDeselectButton.Size = New System.Drawing.Size(72, 24)
        Me.SelDeselectButton.TabIndex = 37
        Me.SelDeselectButton.Text = "Select"
        '
        'SelectAllButton
        '
        Me.SelectAllButton.Location = New System.Drawing.Point(912, 6)
        Me.SelectAllButton.Name = "SelectAllButton"
        Me.SelectAllButton.Size = New System.Drawing.Size(72, 24)
        Me.SelectAllButton.TabIndex = 38
        Me.SelectAllButton.Text = "Select All"
        '
        'ShiftLeftButton
        '
        Me.ShiftLeftButton.Location = New System.Drawing.Point(836, 34)
        Me.ShiftLeftButton.Name = "ShiftLeftButton"
        Me.ShiftLeftButton.Size = New System.Drawing.Size(72, 24)
        Me.ShiftLeftButton.TabIndex = 39
        Me.ShiftLeftButton.Text = "Shift Left"
        '
        'ShiftRightButton
        '
        Me.ShiftRightButton.Location = New System.Drawing.Point(912, 34)
        Me.ShiftRightButton.Name = "ShiftRightButton"
        Me.ShiftRightButton.Size = New System.Drawing.Size(72, 24)
        Me.ShiftRightButton.TabIndex = 40
        Me.ShiftRightButton.Text = "Shift Right"
        '
        'DirectoryLabel
        '
        Me.DirectoryLabel.AutoEllipsis = True
        Me.DirectoryLabel.Location = New System.Drawing.Point(6, 118)
        Me.DirectoryLabel.Name = "DirectoryLabel"
        Me.DirectoryLabel.Size = New System.Drawing.Size(180, 16)
        Me.DirectoryLabel.TabIndex = 41
        '
        'BeadsListBox
        '
        Me.BeadsListBox.Location = New System.Drawing.Point(6, 136)
        Me.BeadsListBox.Name = "BeadsListBox"
        Me.BeadsListBox.Size = New System.Drawing.Size(180, 160)
        Me.BeadsListBox.TabIndex = 42
        '
        'OpenBeadFileButton
        '
        Me.OpenBeadFileButton.Location = New System.Drawing.Point(6, 300)
        Me.OpenBeadFileButton.Name = "OpenBeadFileButton"
        Me.OpenBeadFileButton.Size = New System.Drawing.Size(80, 24)
        Me.OpenBeadFileButton.TabIndex = 43
        Me.OpenBeadFileButton.Text = "Open..."
        '
        'Preview1Label
        '
        Me.Preview1Label.Location = New System.Drawing.Point(196, 118)
        Me.Preview1Label.Name = "Preview1Label"
        Me.Preview1Label.Size = New System.Drawing.Size(120, 16)
        Me.Preview1Label.TabIndex = 44
        Me.Preview1Label.Text = "Pattern 1"
        '
        'Preview1PictureBox
        '
        Me.Preview1PictureBox.Location = New System.Drawing.Point(196, 136)
        Me.Preview1PictureBox.Name = "Preview1PictureBox"
        Me.Preview1PictureBox.Size = New System.Drawing.Size(520, 64)
        Me.Preview1PictureBox.TabIndex = 45
        '
        'Preview2Label
        '
        Me.Preview2Label.Location = New System.Drawing.Point(196, 204)
        Me.Preview2Label.Name = "Preview2Label"
        Me.Preview2Label.Size = New System.Drawing.Size(120, 16)
        Me.Preview2Label.TabIndex = 46
        Me.Preview2Label.Text = "Pattern 2"
        '
        'Preview2PictureBox
        '
        Me.Preview2PictureBox.Location = New System.Drawing.Point(196, 222)
        Me.Preview2PictureBox.Name = "Preview2PictureBox"
        Me.Preview2PictureBox.Size = New System.Drawing.Size(520, 64)
        Me.Preview2PictureBox.TabIndex = 47
        '
        'DrawPreviewButton
        '
        Me.DrawPreviewButton.Location = New System.Drawing.Point(196, 292)
        Me.DrawPreviewButton.Name = "DrawPreviewButton"
        Me.DrawPreviewButton.Size = New System.Drawing.Size(70, 24)
        Me.DrawPreviewButton.TabIndex = 48
        Me.DrawPreviewButton.Text = "Draw"
        '
        'MainXLabel
        '
        Me.MainXLabel.Location = New System.Drawing.Point(276, 296)
        Me.MainXLabel.Name = "MainXLabel"
        Me.MainXLabel.Size = New System.Drawing.Size(40, 16)
        Me.MainXLabel.TabIndex = 49
        '
        'MainYLabel
        '
        Me.MainYLabel.Location = New System.Drawing.Point(320, 296)
        Me.MainYLabel.Name = "MainYLabel"
        Me.MainYLabel.Size = New System.Drawing.Size(40, 16)
        Me.MainYLabel.TabIndex = 50
        '
        'PatternNumberGroupBox
        '
        Me.PatternNumberGroupBox.Controls.Add(Me.CurrentPattern1Radio)
        Me.PatternNumberGroupBox.Controls.Add(Me.CurrentPattern2Radio)
        Me.PatternNumberGroupBox.Location = New System.Drawing.Point(726, 114)
        Me.PatternNumberGroupBox.Name = "PatternNumberGroupBox"
        Me.PatternNumberGroupBox.Size = New System.Drawing.Size(80, 70)
        Me.PatternNumberGroupBox.TabIndex = 51
        Me.PatternNumberGroupBox.Text = "Pattern"
        '
        'CurrentPattern1Radio
        '
        Me.CurrentPattern1Radio.Checked = True
        Me.CurrentPattern1Radio.Location = New System.Drawing.Point(10, 18)
        Me.CurrentPattern1Radio.Name = "CurrentPattern1Radio"
        Me.CurrentPattern1Radio.Size = New System.Drawing.Size(60, 20)
        Me.CurrentPattern1Radio.TabIndex = 0
        Me.CurrentPattern1Radio.Text = "1"
        '
        'CurrentPattern2Radio
        '
        Me.CurrentPattern2Radio.Location = New System.Drawing.Point(10, 42)
        Me.CurrentPattern2Radio.Name = "CurrentPattern2Radio"
        Me.CurrentPattern2Radio.Size = New System.Drawing.Size(60, 20)
        Me.CurrentPattern2Radio.TabIndex = 1
        Me.CurrentPattern2Radio.Text = "2"
        '
        'PatternsUsedGroupBox
        '
        Me.PatternsUsedGroupBox.Controls.Add(Me.OnePatternRadio)
        Me.PatternsUsedGroupBox.Controls.Add(Me.ManualModeRadio)
        Me.PatternsUsedGroupBox.Location = New System.Drawing.Point(812, 114)
        Me.PatternsUsedGroupBox.Name = "PatternsUsedGroupBox"
        Me.PatternsUsedGroupBox.Size = New System.Drawing.Size(172, 70)
        Me.PatternsUsedGroupBox.TabIndex = 52
        Me.PatternsUsedGroupBox.Text = "Patterns used"
        '
        'OnePatternRadio
        '
        Me.OnePatternRadio.Checked = True
        Me.OnePatternRadio.Location = New System.Drawing.Point(10, 18)
        Me.OnePatternRadio.Name = "OnePatternRadio"
        Me.OnePatternRadio.Size = New System.Drawing.Size(150, 20)
        Me.OnePatternRadio.TabIndex = 0
        Me.OnePatternRadio.Text = "One pattern"
        '
        'ManualModeRadio
        '
        Me.ManualModeRadio.Location = New System.Drawing.Point(10, 42)
        Me.ManualModeRadio.Name = "ManualModeRadio"
        Me.ManualModeRadio.Size = New System.Drawing.Size(150, 20)
        Me.ManualModeRadio.TabIndex = 1
        Me.ManualModeRadio.Text = "Patterns 1 and 2"
        '
        'LeftAddSubPanel
        '
        Me.LeftAddSubPanel.Controls.Add(Me.LeftHalfLabel)
        Me.LeftAddSubPanel.Controls.Add(Me.SubLeftBeadsButton)
        Me.LeftAddSubPanel.Controls.Add(Me.AddSubLeftBeadsLabel)
        Me.LeftAddSubPanel.Controls.Add(Me.AddLeftBeadsButton)
        Me.LeftAddSubPanel.Controls.Add(Me.AddLeftBeadsLabel)
        Me.LeftAddSubPanel.Location = New System.Drawing.Point(726, 190)
        Me.LeftAddSubPanel.Name = "LeftAddSubPanel"
        Me.LeftAddSubPanel.Size = New System.Drawing.Size(258, 28)
        Me.LeftAddSubPanel.TabIndex = 53
        '
        'LeftHalfLabel
        '
        Me.LeftHalfLabel.Location = New System.Drawing.Point(2, 6)
        Me.LeftHalfLabel.Name = "LeftHalfLabel"
        Me.LeftHalfLabel.Size = New System.Drawing.Size(70, 16)
        Me.LeftHalfLabel.TabIndex = 0
        Me.LeftHalfLabel.Text = "Left half"
        '
        'SubLeftBeadsButton
        '
        Me.SubLeftBeadsButton.Location = New System.Drawing.Point(74, 2)
        Me.SubLeftBeadsButton.Name = "SubLeftBeadsButton"
        Me.SubLeftBeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.SubLeftBeadsButton.TabIndex = 1
        Me.SubLeftBeadsButton.Text = "-"
        '
        'AddSubLeftBeadsLabel
        '
        Me.AddSubLeftBeadsLabel.Location = New System.Drawing.Point(102, 6)
        Me.AddSubLeftBeadsLabel.Name = "AddSubLeftBeadsLabel"
        Me.AddSubLeftBeadsLabel.Size = New System.Drawing.Size(30, 16)
        Me.AddSubLeftBeadsLabel.TabIndex = 2
        Me.AddSubLeftBeadsLabel.Text = "0"
        Me.AddSubLeftBeadsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddLeftBeadsButton
        '
        Me.AddLeftBeadsButton.Location = New System.Drawing.Point(134, 2)
        Me.AddLeftBeadsButton.Name = "AddLeftBeadsButton"
        Me.AddLeftBeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.AddLeftBeadsButton.TabIndex = 3
        Me.AddLeftBeadsButton.Text = "+"
        '
        'AddLeftBeadsLabel
        '
        Me.AddLeftBeadsLabel.Location = New System.Drawing.Point(164, 6)
        Me.AddLeftBeadsLabel.Name = "AddLeftBeadsLabel"
        Me.AddLeftBeadsLabel.Size = New System.Drawing.Size(90, 16)
        Me.AddLeftBeadsLabel.TabIndex = 4
        Me.AddLeftBeadsLabel.Text = "beads added"
        '
        'RightAddSubPanel
        '
        Me.RightAddSubPanel.Controls.Add(Me.RightHalfLabel)
        Me.RightAddSubPanel.Controls.Add(Me.SubRightBeadsButton)
        Me.RightAddSubPanel.Controls.Add(Me.AddSubRightBeadsLabel)
        Me.RightAddSubPanel.Controls.Add(Me.AddRightBeadsButton)
        Me.RightAddSubPanel.Controls.Add(Me.AddRightBeadsLabel)
        Me.RightAddSubPanel.Location = New System.Drawing.Point(726, 220)
        Me.RightAddSubPanel.Name = "RightAddSubPanel"
        Me.RightAddSubPanel.Size = New System.Drawing.Size(258, 28)
        Me.RightAddSubPanel.TabIndex = 54
        '
        'RightHalfLabel
        '
        Me.RightHalfLabel.Location = New System.Drawing.Point(2, 6)
        Me.RightHalfLabel.Name = "RightHalfLabel"
        Me.RightHalfLabel.Size = New System.Drawing.Size(70, 16)
        Me.RightHalfLabel.TabIndex = 0
        Me.RightHalfLabel.Text = "Right half"
        '
        'SubRightBeadsButton
        '
        Me.SubRightBeadsButton.Location = New System.Drawing.Point(74, 2)
        Me.SubRightBeadsButton.Name = "SubRightBeadsButton"
        Me.SubRightBeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.SubRightBeadsButton.TabIndex = 1
        Me.SubRightBeadsButton.Text = "-"
        '
        'AddSubRightBeadsLabel
        '
        Me.AddSubRightBeadsLabel.Location = New System.Drawing.Point(102, 6)
        Me.AddSubRightBeadsLabel.Name = "AddSubRightBeadsLabel"
        Me.AddSubRightBeadsLabel.Size = New System.Drawing.Size(30, 16)
        Me.AddSubRightBeadsLabel.TabIndex = 2
        Me.AddSubRightBeadsLabel.Text = "0"
        Me.AddSubRightBeadsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddRightBeadsButton
        '
        Me.AddRightBeadsButton.Location = New System.Drawing.Point(134, 2)
        Me.AddRightBeadsButton.Name = "AddRightBeadsButton"
        Me.AddRightBeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.AddRightBeadsButton.TabIndex = 3
        Me.AddRightBeadsButton.Text = "+"
        '
        'AddRightBeadsLabel
        '
        Me.AddRightBeadsLabel.Location = New System.Drawing.Point(164, 6)
        Me.AddRightBeadsLabel.Name = "AddRightBeadsLabel"
        Me.AddRightBeadsLabel.Size = New System.Drawing.Size(90, 16)
        Me.AddRightBeadsLabel.TabIndex = 4
        Me.AddRightBeadsLabel.Text = "beads added"
        '
        'Pattern2AddSubPanel
        '
        Me.Pattern2AddSubPanel.Controls.Add(Me.Pattern2Label)
        Me.Pattern2AddSubPanel.Controls.Add(Me.SubPattern2BeadsButton)
        Me.Pattern2AddSubPanel.Controls.Add(Me.AddSubPattern2Label)
        Me.Pattern2AddSubPanel.Controls.Add(Me.AddPattern2BeadsButton)
        Me.Pattern2AddSubPanel.Controls.Add(Me.AddPattern2BeadsLabel)
        Me.Pattern2AddSubPanel.Location = New System.Drawing.Point(726, 250)
        Me.Pattern2AddSubPanel.Name = "Pattern2AddSubPanel"
        Me.Pattern2AddSubPanel.Size = New System.Drawing.Size(258, 28)
        Me.Pattern2AddSubPanel.TabIndex = 55
        '
        'Pattern2Label
        '
        Me.Pattern2Label.Location = New System.Drawing.Point(2, 6)
        Me.Pattern2Label.Name = "Pattern2Label"
        Me.Pattern2Label.Size = New System.Drawing.Size(70, 16)
        Me.Pattern2Label.TabIndex = 0
        Me.Pattern2Label.Text = "Pattern 2"
        '
        'SubPattern2BeadsButton
        '
        Me.SubPattern2BeadsButton.Location = New System.Drawing.Point(74, 2)
        Me.SubPattern2BeadsButton.Name = "SubPattern2BeadsButton"
        Me.SubPattern2BeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.SubPattern2BeadsButton.TabIndex = 1
        Me.SubPattern2BeadsButton.Text = "-"
        '
        'AddSubPattern2Label
        '
        Me.AddSubPattern2Label.Location = New System.Drawing.Point(102, 6)
        Me.AddSubPattern2Label.Name = "AddSubPattern2Label"
        Me.AddSubPattern2Label.Size = New System.Drawing.Size(30, 16)
        Me.AddSubPattern2Label.TabIndex = 2
        Me.AddSubPattern2Label.Text = "0"
        Me.AddSubPattern2Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddPattern2BeadsButton
        '
        Me.AddPattern2BeadsButton.Location = New System.Drawing.Point(134, 2)
        Me.AddPattern2BeadsButton.Name = "AddPattern2BeadsButton"
        Me.AddPattern2BeadsButton.Size = New System.Drawing.Size(26, 24)
        Me.AddPattern2BeadsButton.TabIndex = 3
        Me.AddPattern2BeadsButton.Text = "+"
        '
        'AddPattern2BeadsLabel
        '
        Me.AddPattern2BeadsLabel.Location = New System.Drawing.Point(164, 6)
        Me.AddPattern2BeadsLabel.Name = "AddPattern2BeadsLabel"
        Me.AddPattern2BeadsLabel.Size = New System.Drawing.Size(90, 16)
        Me.AddPattern2BeadsLabel.TabIndex = 4
        Me.AddPattern2BeadsLabel.Text = "beads added"
        '
        'MagnifyLabel
        '
        Me.MagnifyLabel.Location = New System.Drawing.Point(6, 333)
        Me.MagnifyLabel.Name = "MagnifyLabel"
        Me.MagnifyLabel.Size = New System.Drawing.Size(92, 16)
        Me.MagnifyLabel.TabIndex = 56
        Me.MagnifyLabel.Text = "Magnify %"
        '
        'MagnifyTextBox
        '
        Me.MagnifyTextBox.Location = New System.Drawing.Point(100, 330)
        Me.MagnifyTextBox.Name = "MagnifyTextBox"
        Me.MagnifyTextBox.Size = New System.Drawing.Size(44, 20)
        Me.MagnifyTextBox.TabIndex = 57
        Me.MagnifyTextBox.Text = "100"
        '
        'MagnifyDownButton
        '
        Me.MagnifyDownButton.Location = New System.Drawing.Point(148, 329)
        Me.MagnifyDownButton.Name = "MagnifyDownButton"
        Me.MagnifyDownButton.Size = New System.Drawing.Size(24, 22)
        Me.MagnifyDownButton.TabIndex = 58
        Me.MagnifyDownButton.Text = "-"
        '
        'MagnifyUpButton
        '
        Me.MagnifyUpButton.Location = New System.Drawing.Point(174, 329)
        Me.MagnifyUpButton.Name = "MagnifyUpButton"
        Me.MagnifyUpButton.Size = New System.Drawing.Size(24, 22)
        Me.MagnifyUpButton.TabIndex = 59
        Me.MagnifyUpButton.Text = "+"
        '
        'NeckLengthLabel
        '
        Me.NeckLengthLabel.Location = New System.Drawing.Point(6, 359)
        Me.NeckLengthLabel.Name = "NeckLengthLabel"
        Me.NeckLengthLabel.Size = New System.Drawing.Size(92, 16)
        Me.NeckLengthLabel.TabIndex = 60
        Me.NeckLengthLabel.Text = "Length (inches)"
        '
        'NeckLengthTextBox
        '
        Me.NeckLengthTextBox.Location = New System.Drawing.Point(100, 356)
        Me.NeckLengthTextBox.Name = "NeckLengthTextBox"
        Me.NeckLengthTextBox.Size = New System.Drawing.Size(44, 20)
        Me.NeckLengthTextBox.TabIndex = 61
        Me.NeckLengthTextBox.Text = "18"
        '
        'MinBeadsLabel
        '
        Me.MinBeadsLabel.Location = New System.Drawing.Point(6, 385)
        Me.MinBeadsLabel.Name = "MinBeadsLabel"
        Me.MinBeadsLabel.Size = New System.Drawing.Size(92, 16)
        Me.MinBeadsLabel.TabIndex = 62
        Me.MinBeadsLabel.Text = "Min beads"
        '
        'MinBeadsTextBox
        '
        Me.MinBeadsTextBox.Location = New System.Drawing.Point(100, 382)
        Me.MinBeadsTextBox.Name = "MinBeadsTextBox"
        Me.MinBeadsTextBox.Size = New System.Drawing.Size(44, 20)
        Me.MinBeadsTextBox.TabIndex = 63
        Me.MinBeadsTextBox.Text = "3"
        '
        'MaxBeadsLabel
        '
        Me.MaxBeadsLabel.Location = New System.Drawing.Point(6, 411)
        Me.MaxBeadsLabel.Name = "MaxBeadsLabel"
        Me.MaxBeadsLabel.Size = New System.Drawing.Size(92, 16)
        Me.MaxBeadsLabel.TabIndex = 64
        Me.MaxBeadsLabel.Text = "Max beads"
        '
        'MaxBeadsTextBox
        '
        Me.MaxBeadsTextBox.Location = New System.Drawing.Point(100, 408)
        Me.MaxBeadsTextBox.Name = "MaxBeadsTextBox"
        Me.MaxBeadsTextBox.Size = New System.Drawing.Size(44, 20)
        Me.MaxBeadsTextBox.TabIndex = 65
        Me.MaxBeadsTextBox.Text = "7"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(148, 356)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(50, 24)
        Me.OkButton.TabIndex = 66
        Me.OkButton.Text = "OK"
        '
        'NumBeadsLabel
        '
        Me.NumBeadsLabel.Location = New System.Drawing.Point(6, 438)
        Me.NumBeadsLabel.Name = "NumBeadsLabel"
        Me.NumBeadsLabel.Size = New System.Drawing.Size(120, 16)
        Me.NumBeadsLabel.TabIndex = 67
        Me.NumBeadsLabel.Text = "Beads in pattern"
        '
        'NumInPatternLabel
        '
        Me.NumInPatternLabel.Location = New System.Drawing.Point(130, 438)
        Me.NumInPatternLabel.Name = "NumInPatternLabel"
        Me.NumInPatternLabel.Size = New System.Drawing.Size(60, 16)
        Me.NumInPatternLabel.TabIndex = 68
        Me.NumInPatternLabel.Text = "0"
        '
        'PatternInchesLabel
        '
        Me.PatternInchesLabel.Location = New System.Drawing.Point(6, 458)
        Me.PatternInchesLabel.Name = "PatternInchesLabel"
        Me.PatternInchesLabel.Size = New System.Drawing.Size(120, 16)
        Me.PatternInchesLabel.TabIndex = 69
        Me.PatternInchesLabel.Text = "Pattern width"
        '
        'PatternPixelsLabel
        '
        Me.PatternPixelsLabel.Location = New System.Drawing.Point(130, 458)
        Me.PatternPixelsLabel.Name = "PatternPixelsLabel"
        Me.PatternPixelsLabel.Size = New System.Drawing.Size(60, 16)
        Me.PatternPixelsLabel.TabIndex = 70
        Me.PatternPixelsLabel.Text = "0"
        '
        'NumPatternsLabel
        '
        Me.NumPatternsLabel.Location = New System.Drawing.Point(6, 478)
        Me.NumPatternsLabel.Name = "NumPatternsLabel"
        Me.NumPatternsLabel.Size = New System.Drawing.Size(120, 16)
        Me.NumPatternsLabel.TabIndex = 71
        Me.NumPatternsLabel.Text = "Patterns in length"
        '
        'CalcPatternsLabel
        '
        Me.CalcPatternsLabel.Location = New System.Drawing.Point(130, 478)
        Me.CalcPatternsLabel.Name = "CalcPatternsLabel"
        Me.CalcPatternsLabel.Size = New System.Drawing.Size(60, 16)
        Me.CalcPatternsLabel.TabIndex = 72
        Me.CalcPatternsLabel.Text = "0"
        '
        'ActualLengthLabel
        '
        Me.ActualLengthLabel.Location = New System.Drawing.Point(6, 498)
        Me.ActualLengthLabel.Name = "ActualLengthLabel"
        Me.ActualLengthLabel.Size = New System.Drawing.Size(120, 16)
        Me.ActualLengthLabel.TabIndex = 73
        Me.ActualLengthLabel.Text = "Actual length"
        '
        'CalcLengthLabel
        '
        Me.CalcLengthLabel.Location = New System.Drawing.Point(130, 498)
        Me.CalcLengthLabel.Name = "CalcLengthLabel"
        Me.CalcLengthLabel.Size = New System.Drawing.Size(60, 16)
        Me.CalcLengthLabel.TabIndex = 74
        Me.CalcLengthLabel.Text = "0"
        '
        'TotalLabel
        '
        Me.TotalLabel.Location = New System.Drawing.Point(6, 518)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(120, 16)
        Me.TotalLabel.TabIndex = 75
        Me.TotalLabel.Text = "Beads drawn"
        '
        'TotalBeadsLabel
        '
        Me.TotalBeadsLabel.Location = New System.Drawing.Point(130, 518)
        Me.TotalBeadsLabel.Name = "TotalBeadsLabel"
        Me.TotalBeadsLabel.Size = New System.Drawing.Size(60, 16)
        Me.TotalBeadsLabel.TabIndex = 76
        Me.TotalBeadsLabel.Text = "0"
        '
        'CirPatternButton
        '
        Me.CirPatternButton.Location = New System.Drawing.Point(6, 544)
        Me.CirPatternButton.Name = "CirPatternButton"
        Me.CirPatternButton.Size = New System.Drawing.Size(94, 24)
        Me.CirPatternButton.TabIndex = 77
        Me.CirPatternButton.Text = "Circular"
        '
        'AutoMakeButton
        '
        Me.AutoMakeButton.Location = New System.Drawing.Point(104, 544)
        Me.AutoMakeButton.Name = "AutoMakeButton"
        Me.AutoMakeButton.Size = New System.Drawing.Size(94, 24)
        Me.AutoMakeButton.TabIndex = 78
        Me.AutoMakeButton.Text = "Auto Design"
        '
        'SlideShowButton
        '
        Me.SlideShowButton.Location = New System.Drawing.Point(6, 572)
        Me.SlideShowButton.Name = "SlideShowButton"
        Me.SlideShowButton.Size = New System.Drawing.Size(94, 24)
        Me.SlideShowButton.TabIndex = 79
        Me.SlideShowButton.Text = "Slide Show"
        '
        'StopSlidesButton
        '
        Me.StopSlidesButton.Location = New System.Drawing.Point(104, 572)
        Me.StopSlidesButton.Name = "StopSlidesButton"
        Me.StopSlidesButton.Size = New System.Drawing.Size(94, 24)
        Me.StopSlidesButton.TabIndex = 80
        Me.StopSlidesButton.Text = "Stop"
        '
        'BookMarkButton
        '
        Me.BookMarkButton.Location = New System.Drawing.Point(6, 600)
        Me.BookMarkButton.Name = "BookMarkButton"
        Me.BookMarkButton.Size = New System.Drawing.Size(94, 24)
        Me.BookMarkButton.TabIndex = 81
        Me.BookMarkButton.Text = "Bookmark"
        '
        'AutoDesignGroupBox
        '
        Me.AutoDesignGroupBox.Controls.Add(Me.AutoPatternCheckBox)
        Me.AutoDesignGroupBox.Controls.Add(Me.AutoRandomRadio)
        Me.AutoDesignGroupBox.Controls.Add(Me.AutoSymmetricRadio)
        Me.AutoDesignGroupBox.Location = New System.Drawing.Point(210, 326)
        Me.AutoDesignGroupBox.Name = "AutoDesignGroupBox"
        Me.AutoDesignGroupBox.Size = New System.Drawing.Size(180, 90)
        Me.AutoDesignGroupBox.TabIndex = 82
        Me.AutoDesignGroupBox.Text = "Auto design"
        '
        'AutoPatternCheckBox
        '
        Me.AutoPatternCheckBox.Location = New System.Drawing.Point(10, 18)
        Me.AutoPatternCheckBox.Name = "AutoPatternCheckBox"
        Me.AutoPatternCheckBox.Size = New System.Drawing.Size(160, 20)
        Me.AutoPatternCheckBox.TabIndex = 0
        Me.AutoPatternCheckBox.Text = "This folder only"
        '
        'AutoRandomRadio
        '
        Me.AutoRandomRadio.Location = New System.Drawing.Point(10, 40)
        Me.AutoRandomRadio.Name = "AutoRandomRadio"
        Me.AutoRandomRadio.Size = New System.Drawing.Size(160, 20)
        Me.AutoRandomRadio.TabIndex = 1
        Me.AutoRandomRadio.Text = "Random"
        '
        'AutoSymmetricRadio
        '
        Me.AutoSymmetricRadio.Checked = True
        Me.AutoSymmetricRadio.Location = New System.Drawing.Point(10, 62)
        Me.AutoSymmetricRadio.Name = "AutoSymmetricRadio"
        Me.AutoSymmetricRadio.Size = New System.Drawing.Size(160, 20)
        Me.AutoSymmetricRadio.TabIndex = 2
        Me.AutoSymmetricRadio.Text = "Symmetric"
        '
        'ChecksPanel
        '
        Me.ChecksPanel.Controls.Add(Me.AutoRefreshCheckBox)
        Me.ChecksPanel.Controls.Add(Me.GridCheckBox)
        Me.ChecksPanel.Controls.Add(Me.MaterialsListCheckBox)
        Me.ChecksPanel.Controls.Add(Me.ClaspCheckBox)
        Me.ChecksPanel.Controls.Add(Me.ToolTipsCheckBox)
        Me.ChecksPanel.Location = New System.Drawing.Point(210, 422)
        Me.ChecksPanel.Name = "ChecksPanel"
        Me.ChecksPanel.Size = New System.Drawing.Size(180, 112)
        Me.ChecksPanel.TabIndex = 83
        '
        'AutoRefreshCheckBox
        '
        Me.AutoRefreshCheckBox.Location = New System.Drawing.Point(4, 2)
        Me.AutoRefreshCheckBox.Name = "AutoRefreshCheckBox"
        Me.AutoRefreshCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.AutoRefreshCheckBox.TabIndex = 0
        Me.AutoRefreshCheckBox.Text = "Auto refresh"
        '
        'GridCheckBox
        '
        Me.GridCheckBox.Location = New System.Drawing.Point(4, 24)
        Me.GridCheckBox.Name = "GridCheckBox"
        Me.GridCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.GridCheckBox.TabIndex = 1
        Me.GridCheckBox.Text = "Grid"
        '
        'MaterialsListCheckBox
        '
        Me.MaterialsListCheckBox.Location = New System.Drawing.Point(4, 46)
        Me.MaterialsListCheckBox.Name = "MaterialsListCheckBox"
        Me.MaterialsListCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.MaterialsListCheckBox.TabIndex = 2
        Me.MaterialsListCheckBox.Text = "Materials list"
        '
        'ClaspCheckBox
        '
        Me.ClaspCheckBox.Location = New System.Drawing.Point(4, 68)
        Me.ClaspCheckBox.Name = "ClaspCheckBox"
        Me.ClaspCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.ClaspCheckBox.TabIndex = 3
        Me.ClaspCheckBox.Text = "Clasp"
        '
        'ToolTipsCheckBox
        '
        Me.ToolTipsCheckBox.Checked = True
        Me.ToolTipsCheckBox.Location = New System.Drawing.Point(4, 90)
        Me.ToolTipsCheckBox.Name = "ToolTipsCheckBox"
        Me.ToolTipsCheckBox.Size = New System.Drawing.Size(170, 20)
        Me.ToolTipsCheckBox.TabIndex = 4
        Me.ToolTipsCheckBox.Text = "Tool tips"
        '
        'BeadOrientationPanel
        '
        Me.BeadOrientationPanel.Controls.Add(Me.OrientationLabel)
        Me.BeadOrientationPanel.Controls.Add(Me.LinearRadio)
        Me.BeadOrientationPanel.Controls.Add(Me.MirrorRadio)
        Me.BeadOrientationPanel.Location = New System.Drawing.Point(210, 540)
        Me.BeadOrientationPanel.Name = "BeadOrientationPanel"
        Me.BeadOrientationPanel.Size = New System.Drawing.Size(180, 70)
        Me.BeadOrientationPanel.TabIndex = 84
        '
        'OrientationLabel
        '
        Me.OrientationLabel.Location = New System.Drawing.Point(4, 4)
        Me.OrientationLabel.Name = "OrientationLabel"
        Me.OrientationLabel.Size = New System.Drawing.Size(170, 16)
        Me.OrientationLabel.TabIndex = 0
        Me.OrientationLabel.Text = "Orientation"
        '
        'LinearRadio
        '
        Me.LinearRadio.Checked = True
        Me.LinearRadio.Location = New System.Drawing.Point(4, 22)
        Me.LinearRadio.Name = "LinearRadio"
        Me.LinearRadio.Size = New System.Drawing.Size(170, 20)
        Me.LinearRadio.TabIndex = 1
        Me.LinearRadio.Text = "Linear"
        '
        'MirrorRadio
        '
        Me.MirrorRadio.Location = New System.Drawing.Point(4, 44)
        Me.MirrorRadio.Name = "MirrorRadio"
        Me.MirrorRadio.Size = New System.Drawing.Size(170, 20)
        Me.MirrorRadio.TabIndex = 2
        Me.MirrorRadio.Text = "Mirror"
        '
        'LinearPictureBox
        '
        Me.LinearPictureBox.Location = New System.Drawing.Point(400, 330)
        Me.LinearPictureBox.Name = "LinearPictureBox"
        Me.LinearPictureBox.Size = New System.Drawing.Size(270, 120)
        Me.LinearPictureBox.TabIndex = 85
        '
        'ClaspPictureBox
        '
        Me.ClaspPictureBox.Location = New System.Drawing.Point(400, 460)
        Me.ClaspPictureBox.Name = "ClaspPictureBox"
        Me.ClaspPictureBox.Size = New System.Drawing.Size(64, 64)
        Me.ClaspPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClaspPictureBox.TabIndex = 86
        '
        'NecklaceMainPictureBox
        '
        Me.NecklaceMainPictureBox.Location = New System.Drawing.Point(676, 326)
        Me.NecklaceMainPictureBox.Name = "NecklaceMainPictureBox"
        Me.NecklaceMainPictureBox.Size = New System.Drawing.Size(306, 306)
        Me.NecklaceMainPictureBox.TabIndex = 87
        '
        'CircularPanel
        '
        Me.CircularPanel.AutoScroll = True
        Me.CircularPanel.Controls.Add(Me.NecklaceCirPictureBox)
        Me.CircularPanel.Location = New System.Drawing.Point(6, 6)
        Me.CircularPanel.Name = "CircularPanel"
        Me.CircularPanel.Size = New System.Drawing.Size(900, 630)
        Me.CircularPanel.TabIndex = 0
        '
        'NecklaceCirPictureBox
        '
        Me.NecklaceCirPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.NecklaceCirPictureBox.Name = "NecklaceCirPictureBox"
        Me.NecklaceCirPictureBox.Size = New System.Drawing.Size(620, 620)
        Me.NecklaceCirPictureBox.TabIndex = 0
        '
        'CirQuitButton
        '
        Me.CirQuitButton.Location = New System.Drawing.Point(912, 6)
        Me.CirQuitButton.Name = "CirQuitButton"
        Me.CirQuitButton.Size = New System.Drawing.Size(70, 24)
        Me.CirQuitButton.TabIndex = 1
        Me.CirQuitButton.Text = "Quit"
        '
        'LinearPanel
        '
        Me.LinearPanel.AutoScroll = True
        Me.LinearPanel.Controls.Add(Me.Linear1PictureBox)
        Me.LinearPanel.Location = New System.Drawing.Point(6, 6)
        Me.LinearPanel.Name = "LinearPanel"
        Me.LinearPanel.Size = New System.Drawing.Size(976, 260)
        Me.LinearPanel.TabIndex = 0
        '
        'Linear1PictureBox
        '
        Me.Linear1PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.Linear1PictureBox.Name = "Linear1PictureBox"
        Me.Linear1PictureBox.Size = New System.Drawing.Size(1800, 200)
        Me.Linear1PictureBox.TabIndex = 0
        '
        'ReorderButton
        '
        Me.ReorderButton.Location = New System.Drawing.Point(6, 272)
        Me.ReorderButton.Name = "ReorderButton"
        Me.ReorderButton.Size = New System.Drawing.Size(80, 24)
        Me.ReorderButton.TabIndex = 1
        Me.ReorderButton.Text = "Reorder"
        '
        'LinQuitButton
        '
        Me.LinQuitButton.Location = New System.Drawing.Point(92, 272)
        Me.LinQuitButton.Name = "LinQuitButton"
        Me.LinQuitButton.Size = New System.Drawing.Size(70, 24)
        Me.LinQuitButton.TabIndex = 2
        Me.LinQuitButton.Text = "Quit"
        '
        'BookMarkPanel
        '
        Me.BookMarkPanel.AutoScroll = True
        Me.BookMarkPanel.Controls.Add(Me.BookMarkPictureBox)
        Me.BookMarkPanel.Location = New System.Drawing.Point(6, 6)
        Me.BookMarkPanel.Name = "BookMarkPanel"
        Me.BookMarkPanel.Size = New System.Drawing.Size(620, 630)
        Me.BookMarkPanel.TabIndex = 0
        '
        'BookMarkPictureBox
        '
        Me.BookMarkPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.BookMarkPictureBox.Name = "BookMarkPictureBox"
        Me.BookMarkPictureBox.Size = New System.Drawing.Size(600, 600)
        Me.BookMarkPictureBox.TabIndex = 0
        '
        'BookMarkDirLabel
        '
        Me.BookMarkDirLabel.AutoEllipsis = True
        Me.BookMarkDirLabel.Location = New System.Drawing.Point(636, 6)
        Me.BookMarkDirLabel.Name = "BookMarkDirLabel"
        Me.BookMarkDirLabel.Size = New System.Drawing.Size(346, 16)
        Me.BookMarkDirLabel.TabIndex = 1
        '
        'BookMarksListBox
        '
        Me.BookMarksListBox.Location = New System.Drawing.Point(636, 26)
        Me.BookMarksListBox.Name = "BookMarksListBox"
        Me.BookMarksListBox.Size = New System.Drawing.Size(346, 400)
        Me.BookMarksListBox.TabIndex = 2
        '
        'BackgroundGroupBox
        '
        Me.BackgroundGroupBox.Controls.Add(Me.BackgroundWhiteRadio)
        Me.BackgroundGroupBox.Controls.Add(Me.BackgroundBlackRadio)
        Me.BackgroundGroupBox.Controls.Add(Me.BackgroundLightBlueRadio)
        Me.BackgroundGroupBox.Controls.Add(Me.BackgroundLightGreenRadio)
        Me.BackgroundGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.BackgroundGroupBox.Name = "BackgroundGroupBox"
        Me.BackgroundGroupBox.Size = New System.Drawing.Size(160, 118)
        Me.BackgroundGroupBox.TabIndex = 0
        Me.BackgroundGroupBox.Text = "Background"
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
        'CrimpsGroupBox
        '
        Me.CrimpsGroupBox.Controls.Add(Me.Crimp0Radio)
        Me.CrimpsGroupBox.Controls.Add(Me.Crimp1Radio)
        Me.CrimpsGroupBox.Controls.Add(Me.Crimp2Radio)
        Me.CrimpsGroupBox.Controls.Add(Me.CrimpsListBox)
        Me.CrimpsGroupBox.Controls.Add(Me.CrimpPictureBox)
        Me.CrimpsGroupBox.Location = New System.Drawing.Point(176, 6)
        Me.CrimpsGroupBox.Name = "CrimpsGroupBox"
        Me.CrimpsGroupBox.Size = New System.Drawing.Size(330, 230)
        Me.CrimpsGroupBox.TabIndex = 1
        Me.CrimpsGroupBox.Text = "Crimps"
        '
        'Crimp0Radio
        '
        Me.Crimp0Radio.Checked = True
        Me.Crimp0Radio.Location = New System.Drawing.Point(10, 20)
        Me.Crimp0Radio.Name = "Crimp0Radio"
        Me.Crimp0Radio.Size = New System.Drawing.Size(140, 20)
        Me.Crimp0Radio.TabIndex = 0
        Me.Crimp0Radio.Text = "None"
        '
        'Crimp1Radio
        '
        Me.Crimp1Radio.Location = New System.Drawing.Point(10, 44)
        Me.Crimp1Radio.Name = "Crimp1Radio"
        Me.Crimp1Radio.Size = New System.Drawing.Size(140, 20)
        Me.Crimp1Radio.TabIndex = 1
        Me.Crimp1Radio.Text = "One each side"
        '
        'Crimp2Radio
        '
        Me.Crimp2Radio.Location = New System.Drawing.Point(10, 68)
        Me.Crimp2Radio.Name = "Crimp2Radio"
        Me.Crimp2Radio.Size = New System.Drawing.Size(140, 20)
        Me.Crimp2Radio.TabIndex = 2
        Me.Crimp2Radio.Text = "Two each side"
        '
        'CrimpsListBox
        '
        Me.CrimpsListBox.Location = New System.Drawing.Point(10, 96)
        Me.CrimpsListBox.Name = "CrimpsListBox"
        Me.CrimpsListBox.Size = New System.Drawing.Size(200, 124)
        Me.CrimpsListBox.TabIndex = 3
        '
        'CrimpPictureBox
        '
        Me.CrimpPictureBox.Location = New System.Drawing.Point(220, 96)
        Me.CrimpPictureBox.Name = "CrimpPictureBox"
        Me.CrimpPictureBox.Size = New System.Drawing.Size(100, 100)
        Me.CrimpPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CrimpPictureBox.TabIndex = 4
        '
        'ClaspsListBox
        '
        Me.ClaspsListBox.Location = New System.Drawing.Point(516, 14)
        Me.ClaspsListBox.Name = "ClaspsListBox"
        Me.ClaspsListBox.Size = New System.Drawing.Size(200, 222)
        Me.ClaspsListBox.TabIndex = 2
        '
        'ClaspsPictureBox
        '
        Me.ClaspsPictureBox.Location = New System.Drawing.Point(726, 14)
        Me.ClaspsPictureBox.Name = "ClaspsPictureBox"
        Me.ClaspsPictureBox.Size = New System.Drawing.Size(100, 100)
        Me.ClaspsPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClaspsPictureBox.TabIndex = 3
        '
        'OptQuitButton
        '
        Me.OptQuitButton.Location = New System.Drawing.Point(6, 246)
        Me.OptQuitButton.Name = "OptQuitButton"
        Me.OptQuitButton.Size = New System.Drawing.Size(70, 24)
        Me.OptQuitButton.TabIndex = 4
        Me.OptQuitButton.Text = "Quit"
        '
        'SelBeadDirsButton
        '
        Me.SelBeadDirsButton.Location = New System.Drawing.Point(6, 6)
        Me.SelBeadDirsButton.Name = "SelBeadDirsButton"
        Me.SelBeadDirsButton.Size = New System.Drawing.Size(110, 24)
        Me.SelBeadDirsButton.TabIndex = 0
        Me.SelBeadDirsButton.Text = "Beads Folder..."
        '
        'BeadDir2Label
        '
        Me.BeadDir2Label.AutoEllipsis = True
        Me.BeadDir2Label.Location = New System.Drawing.Point(122, 10)
        Me.BeadDir2Label.Name = "BeadDir2Label"
        Me.BeadDir2Label.Size = New System.Drawing.Size(560, 16)
        Me.BeadDir2Label.TabIndex = 1
        '
        'BeadDirListBox
        '
        Me.BeadDirListBox.Location = New System.Drawing.Point(6, 36)
        Me.BeadDirListBox.Name = "BeadDirListBox"
        Me.BeadDirListBox.Size = New System.Drawing.Size(400, 300)
        Me.BeadDirListBox.TabIndex = 2
        '
        'BeadDir3Label
        '
        Me.BeadDir3Label.AutoEllipsis = True
        Me.BeadDir3Label.Location = New System.Drawing.Point(416, 36)
        Me.BeadDir3Label.Name = "BeadDir3Label"
        Me.BeadDir3Label.Size = New System.Drawing.Size(400, 16)
        Me.BeadDir3Label.TabIndex = 3
        '
        'BeadsCurrentListBox
        '
        Me.BeadsCurrentListBox.Location = New System.Drawing.Point(416, 56)
        Me.BeadsCurrentListBox.Name = "BeadsCurrentListBox"
        Me.BeadsCurrentListBox.Size = New System.Drawing.Size(250, 280)
        Me.BeadsCurrentListBox.TabIndex = 4
        '
        'BeadFoldersPictureBox
        '
        Me.BeadFoldersPictureBox.Location = New System.Drawing.Point(676, 56)
        Me.BeadFoldersPictureBox.Name = "BeadFoldersPictureBox"
        Me.BeadFoldersPictureBox.Size = New System.Drawing.Size(120, 120)
        Me.BeadFoldersPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.BeadFoldersPictureBox.TabIndex = 5
        '
        'SelCurBeadDirButton
        '
        Me.SelCurBeadDirButton.Location = New System.Drawing.Point(6, 344)
        Me.SelCurBeadDirButton.Name = "SelCurBeadDirButton"
        Me.SelCurBeadDirButton.Size = New System.Drawing.Size(100, 24)
        Me.SelCurBeadDirButton.TabIndex = 6
        Me.SelCurBeadDirButton.Text = "Use Folder"
        '
        'SaveBeadDirsButton
        '
        Me.SaveBeadDirsButton.Location = New System.Drawing.Point(112, 344)
        Me.SaveBeadDirsButton.Name = "SaveBeadDirsButton"
        Me.SaveBeadDirsButton.Size = New System.Drawing.Size(100, 24)
        Me.SaveBeadDirsButton.TabIndex = 7
        Me.SaveBeadDirsButton.Text = "Save Folders"
        '
        'BeadFoldersQuitButton
        '
        Me.BeadFoldersQuitButton.Location = New System.Drawing.Point(218, 344)
        Me.BeadFoldersQuitButton.Name = "BeadFoldersQuitButton"
        Me.BeadFoldersQuitButton.Size = New System.Drawing.Size(70, 24)
        Me.BeadFoldersQuitButton.TabIndex = 8
        Me.BeadFoldersQuitButton.Text = "Quit"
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
        Me.CrimpsGroupBox.ResumeLayout(False)
        Me.CrimpsGroupBox.PerformLayout()
        Me.BackgroundGroupBox.ResumeLayout(False)
        Me.BackgroundGroupBox.PerformLayout()
        Me.BookMarkPanel.ResumeLayout(False)
        Me.BookMarkPanel.PerformLayout()
        Me.LinearPanel.ResumeLayout(False)
        Me.LinearPanel.PerformLayout()
        Me.CircularPanel.ResumeLayout(False)
        Me.CircularPanel.PerformLayout()
        Me.BeadOrientationPanel.ResumeLayout(False)
        Me.BeadOrientationPanel.PerformLayout()
        Me.ChecksPanel.ResumeLayout(False)
        Me.ChecksPanel.PerformLayout()
        Me.AutoDesignGroupBox.ResumeLayout(False)
        Me.AutoDesignGroupBox.PerformLayout()
        Me.Pattern2AddSubPanel.ResumeLayout(False)
        Me.Pattern2AddSubPanel.PerformLayout()
        Me.RightAddSubPanel.ResumeLayout(False)
        Me.RightAddSubPanel.PerformLayout()
        Me.LeftAddSubPanel.ResumeLayout(False)
        Me.LeftAddSubPanel.PerformLayout()
        Me.PatternsUsedGroupBox.ResumeLayout(False)
        Me.PatternsUsedGroupBox.PerformLayout()
        Me.PatternNumberGroupBox.ResumeLayout(False)
        Me.PatternNumberGroupBox.PerformLayout()
        Me.BeadDirsTab.ResumeLayout(False)
        Me.BeadDirsTab.PerformLayout()
        Me.OptionsTab.ResumeLayout(False)
        Me.OptionsTab.PerformLayout()
        Me.BookMarksTab.ResumeLayout(False)
        Me.BookMarksTab.PerformLayout()
        Me.LinearTab.ResumeLayout(False)
        Me.LinearTab.PerformLayout()
        Me.CircularTab.ResumeLayout(False)
        Me.CircularTab.PerformLayout()
        Me.MainTab.ResumeLayout(False)
        Me.MainTab.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private BaseDirectory As String     'new 1.0.6.0

    ''' <summary>
    ''' The constructor gives this array no bounds, so it stays Nothing until it is assigned or
    ''' ReDim'd.
    ''' </summary>
    Dim AllFolders() As String   'Changed to () so contents and duplicated
    Dim BeadFolders() As String   'Sharing files so need 2 bead directories
    Dim _folderStarts() As Integer
    Dim _folderFileCounts() As Integer

    Dim BeadFolderCount As Integer
    Dim SettingsFilePath As String
    Dim StoredSettingCount As Integer

    Dim LogFilePath As String
    Dim _defaultDirectory As String
    Dim LicenseKeyPart1 As String
    Dim LicenseKeyPart2 As String
    Dim LicenseKeyPart3 As String
    Dim ActivationStatus As String
    Dim BeadsFolder As String
    Dim CurrentBeadFolder As String
    Dim SavedBeadFolder As String
    Dim _currentFolderFileCount As Integer
    Dim ClaspsFolder As String
    Dim CrimpsFolder As String
    Dim BookMarksFolder As String
    Dim BackupFolder As String
    Dim CacheFolder As String
    Dim _patternText As String
    Dim _displayColumns As Integer
    Dim ClaspImagePath As String
    Dim CrimpImagePath As String
    Dim _captionText As String
    Dim _longestLineLength As Integer
    Dim _longestCaptionLine As String
    Dim _captionLineCount As Integer
    Dim _fontSize As Integer
    Dim InstallDate As Date

    Dim BeadsFolderFound As Integer
    Dim ClaspsFolderFound As Integer
    Dim CrimpsFolderFound As Integer

    'Declare module-level dynamic arrays:
    Dim _patternLines() As String
    Dim _snapshotLines() As String
    Dim _clasp1Names() As String
    Dim _backupLines() As String
    Dim _beadPositions() As Integer
    Dim _positionCount As Integer
    Dim _beadOrder() As Integer
    Dim _layoutBeadPaths() As String
    Dim _layoutBeadWidths() As Integer
    Dim _beadFilePaths() As String
    Dim _beadFileWidths() As Integer
    Dim _beadFileHeights() As Integer
    Dim LastRunDate As Date
    Dim CurrentRow As Integer
    Dim _cursorY As Integer
    ''' <summary>
    ''' ImagePaths, ImageWidths and ImageHeights share bounds, and entry (row, column) in each
    ''' describes one image.
    ''' </summary>
    Dim ImagePaths(,) As String
    Dim ImageWidths(,) As Integer
    Dim ImageHeights(,) As Integer
    Dim _rowTotals() As Integer
    ''' <summary>
    ''' Is sized one column wider than ImagePaths, together with _slotEdges.
    ''' </summary>
    Dim _slotBeadIndexes(,) As Integer
    Dim _slotEdges(,) As Integer
    Dim _capacity As Integer
    Dim _imageOrder() As Integer
    Dim _lastBeadFileIndex As Integer

    Dim ClaspFileNames() As String
    Dim CrimpFileNames() As String
    Dim HashSalt As String
    Dim _currentWidth As Integer
    Dim _extraSpacing As Integer
    Dim SelectionMode As Integer
    Dim SelectedFlags() As Integer
    Dim LastSelectedIndex As Integer
    Dim LastLoadTime As Date
    Dim _lastClickTime As Date
    Dim _mouseLocation As Point

    Const DefaultStepCount = 5   '# of patterns to read from ini file
    Const MinBeadCount = 25   'Default min num bds in pattern
    Const ScrollStepPixels = 25
    ''' <summary>
    ''' Matches the 120 upper bound given to the pattern line arrays in the constructor.
    ''' </summary>
    Const MaxNeckLength = 120            'Dimension for max # of patterns

End Class
