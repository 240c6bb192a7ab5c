<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Windows Forms Designer owns these declarations. Renaming one means updating
    ''' InitializeComponent and every Handles clause that names it, or the form will not compile.
    ''' </summary>
    Friend WithEvents _menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _openBeadFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveBeadFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _quitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _openBeadFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _saveBeadFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single ToolTip component holds the tip text for every control it is attached to, so
    ''' turning it off silences all tips at once.
    ''' </summary>
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' This Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly. A long handler delays redraws and input while it runs.
    ''' </summary>
    Friend WithEvents _slideShowTimer As System.Windows.Forms.Timer
    Friend WithEvents _bookMarkFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _colorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents _bookMarksTab As System.Windows.Forms.TabPage
    Friend WithEvents _panelPic01 As System.Windows.Forms.Panel
    Friend WithEvents _necklaceCirPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _saveBookMarkImageButton As System.Windows.Forms.Button
    Friend WithEvents _bookMarkOkButton As System.Windows.Forms.Button
    Friend WithEvents _bookMarkDirLabel As System.Windows.Forms.Label
    Friend WithEvents _selectBookMarkDirButton As System.Windows.Forms.Button
    Friend WithEvents _bookMarksListBox As System.Windows.Forms.ListBox
    Friend WithEvents _optionsTab As System.Windows.Forms.TabPage
    Friend WithEvents _picColorGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _lightBlueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _lightGreenRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _blackRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _whiteRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _crimpsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _crimp2Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _crimp1Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _crimp0Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _clasp00PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _claspsListBox As System.Windows.Forms.ListBox
    Friend WithEvents _mainTab As System.Windows.Forms.TabPage
    Friend WithEvents _swap12Button As System.Windows.Forms.Button
    Friend WithEvents _panel1 As System.Windows.Forms.Panel
    Friend WithEvents _addDp2BeadsButton As System.Windows.Forms.Button
    Friend WithEvents _subDp2BeadsButton As System.Windows.Forms.Button
    Friend WithEvents _addBeadsDp2Label As System.Windows.Forms.Label
    Friend WithEvents _addSubDp2Label As System.Windows.Forms.Label
    Friend WithEvents _diffPat2Label As System.Windows.Forms.Label
    Friend WithEvents _mirrorAddSubPanel As System.Windows.Forms.Panel
    Friend WithEvents _rightHalfLabel As System.Windows.Forms.Label
    Friend WithEvents _addSubRightBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _subRightBeadsButton As System.Windows.Forms.Button
    Friend WithEvents _addRightBeadsButton As System.Windows.Forms.Button
    Friend WithEvents _addRightBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _leftAddSubPanel As System.Windows.Forms.Panel
    Friend WithEvents _leftHalfLabel As System.Windows.Forms.Label
    Friend WithEvents _addSubLeftBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _subLeftBeadsButton As System.Windows.Forms.Button
    Friend WithEvents _addLeftBeadsButton As System.Windows.Forms.Button
    Friend WithEvents _addLeftBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _differentPatsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _diffPat2Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _diffPat1Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _patNumGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _curPat2Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _curPat1Radio As System.Windows.Forms.RadioButton
    Friend WithEvents _saveImageButton As System.Windows.Forms.Button
    Friend WithEvents _bookMarkButton As System.Windows.Forms.Button
    Friend WithEvents _claspPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _maxBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _magnifyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _maxBeadsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _minBeadsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _neckLenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _magnifyLabel As System.Windows.Forms.Label
    Friend WithEvents _magNegButton As System.Windows.Forms.Button
    Friend WithEvents _magPosButton As System.Windows.Forms.Button
    Friend WithEvents _minBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _stopSlidesButton As System.Windows.Forms.Button
    Friend WithEvents _slideShowButton As System.Windows.Forms.Button
    Friend WithEvents _autoMakeButton As System.Windows.Forms.Button
    Friend WithEvents _numInPatLabel As System.Windows.Forms.Label
    Friend WithEvents _numBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _okButton As System.Windows.Forms.Button
    Friend WithEvents _calcLenLabel As System.Windows.Forms.Label
    Friend WithEvents _calcPatLabel As System.Windows.Forms.Label
    Friend WithEvents _actLenLabel As System.Windows.Forms.Label
    Friend WithEvents _numPatLabel As System.Windows.Forms.Label
    Friend WithEvents _neckLenLabel As System.Windows.Forms.Label
    Friend WithEvents _patInLenLabel As System.Windows.Forms.Label
    Friend WithEvents _patPixLenLabel As System.Windows.Forms.Label
    Friend WithEvents _totalLabel As System.Windows.Forms.Label
    Friend WithEvents _totBeadsLabel As System.Windows.Forms.Label
    Friend WithEvents _cirPatternButton As System.Windows.Forms.Button
    Friend WithEvents _necklaceCirPictureBoxMain As System.Windows.Forms.PictureBox
    Friend WithEvents _rem09Button As System.Windows.Forms.Button
    Friend WithEvents _select09Button As System.Windows.Forms.Button
    Friend WithEvents _bead09PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _rem08Button As System.Windows.Forms.Button
    Friend WithEvents _rem07Button As System.Windows.Forms.Button
    Friend WithEvents _select08Button As System.Windows.Forms.Button
    Friend WithEvents _select07Button As System.Windows.Forms.Button
    Friend WithEvents _bead08PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead07PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _rem06Button As System.Windows.Forms.Button
    Friend WithEvents _rem05Button As System.Windows.Forms.Button
    Friend WithEvents _rem04Button As System.Windows.Forms.Button
    Friend WithEvents _rem03Button As System.Windows.Forms.Button
    Friend WithEvents _rem02Button As System.Windows.Forms.Button
    Friend WithEvents _rem01Button As System.Windows.Forms.Button
    Friend WithEvents _addButton As System.Windows.Forms.Button
    Friend WithEvents _linearPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _directoryLabel As System.Windows.Forms.Label
    Friend WithEvents _bead00PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _select06Button As System.Windows.Forms.Button
    Friend WithEvents _select05Button As System.Windows.Forms.Button
    Friend WithEvents _select04Button As System.Windows.Forms.Button
    Friend WithEvents _select03Button As System.Windows.Forms.Button
    Friend WithEvents _select02Button As System.Windows.Forms.Button
    Friend WithEvents _select01Button As System.Windows.Forms.Button
    Friend WithEvents _bead06PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead05PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead04PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead03PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead02PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _openBeadFileButton As System.Windows.Forms.Button
    Friend WithEvents _bead01PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _beadsListBox As System.Windows.Forms.ListBox
    Friend WithEvents _optionsTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _preview2PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _preview1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _drawPreviewButton As System.Windows.Forms.Button
    Friend WithEvents _preview2Label As System.Windows.Forms.Label
    Friend WithEvents _preview1Label As System.Windows.Forms.Label
    Friend WithEvents _circularTab As System.Windows.Forms.TabPage
    Friend WithEvents _linearTab As System.Windows.Forms.TabPage
    Friend WithEvents _saveCirImageButton As System.Windows.Forms.Button
    Friend WithEvents _cirQuitButton As System.Windows.Forms.Button
    Friend WithEvents _picLinearPanel As System.Windows.Forms.Panel
    Friend WithEvents _linear1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _reorderButton As System.Windows.Forms.Button
    Friend WithEvents _linQuitButton As System.Windows.Forms.Button
    Friend WithEvents _saveLinImageButton As System.Windows.Forms.Button
    Friend WithEvents _selDeselectButton As System.Windows.Forms.Button
    Friend WithEvents _shiftRightButton As System.Windows.Forms.Button
    Friend WithEvents _shiftLeftButton As System.Windows.Forms.Button
    Friend WithEvents _selectAllButton As System.Windows.Forms.Button
    Friend WithEvents _toolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _selectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _shiftLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _shiftRightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _deselectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dup1to2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _rem10Button As System.Windows.Forms.Button
    Friend WithEvents _select10Button As System.Windows.Forms.Button
    Friend WithEvents _bead10PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _rem12Button As System.Windows.Forms.Button
    Friend WithEvents _select12Button As System.Windows.Forms.Button
    Friend WithEvents _rem11Button As System.Windows.Forms.Button
    Friend WithEvents _select11Button As System.Windows.Forms.Button
    Friend WithEvents _bead12PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _bead11PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _clearPat1MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _clearPat2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _clearAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveImageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _undoRedoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _foldersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _whichDirGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _defDirsListBox As System.Windows.Forms.ListBox
    Friend WithEvents _selDefDirButton As System.Windows.Forms.Button
    Friend WithEvents _optQuitButton As System.Windows.Forms.Button
    Friend WithEvents _saveDefDirButton As System.Windows.Forms.Button
    Friend WithEvents _autoDgnDirRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _imagesDirRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _bkMarkDirRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _crimpsDirRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _claspDirRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _defDirsLabel As System.Windows.Forms.Label
    Friend WithEvents _defDirInfoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _defDirInfoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _crimpPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _crimpsListBox As System.Windows.Forms.ListBox
    Friend WithEvents _beadDirsTab As System.Windows.Forms.TabPage
    Friend WithEvents _beadDirListBox As System.Windows.Forms.ListBox
    Friend WithEvents _selBeadDirsButton As System.Windows.Forms.Button
    Friend WithEvents _beadDir2Label As System.Windows.Forms.Label
    Friend WithEvents _bfOkButton As System.Windows.Forms.Button
    Friend WithEvents _beadsCurrentListBox As System.Windows.Forms.ListBox
    Friend WithEvents _selCurBeadDirButton As System.Windows.Forms.Button
    Friend WithEvents _saveBeadDirsButton As System.Windows.Forms.Button
    Friend WithEvents _beadBfPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _beadDir3Label As System.Windows.Forms.Label
    Friend WithEvents _claspCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _registrationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panelPic02 As System.Windows.Forms.Panel
    Friend WithEvents _necklaceCirPictureBox02 As System.Windows.Forms.PictureBox
    Friend WithEvents _saveIniMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainYLabel As System.Windows.Forms.Label
    Friend WithEvents _mainXLabel As System.Windows.Forms.Label
    Friend WithEvents _toolTipsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _autoDgnOptGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _autoPatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _autoRandRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _autoSymRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _checksPanel As System.Windows.Forms.Panel
    Friend WithEvents _autoRefreshCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _gridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _matListCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _beadOrientPanel As System.Windows.Forms.Panel
    Friend WithEvents _mirrorRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _linearRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _orientLabel As System.Windows.Forms.Label
    Friend WithEvents _toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _swap12MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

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
    ''' Declared as Single so arithmetic with PiSingle stays in Single without conversions.
    ''' </summary>
    Const CirclePixelSize As Single = 300

    ''' <summary>
    ''' These are compile-time constants. The compiler substitutes their values wherever they are
    ''' used, so changing one affects every such use in the project.
    ''' </summary>
    Const DefaultStepCount = 5   '# of patterns to read from ini file
    Const MinBeadCount = 25   'Default min num bds in pattern
    Const ScrollStepPixels = 25
    Const MaxNeckLength = 120            'Dimension for max # of patterns

End Class
