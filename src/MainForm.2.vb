' Loads bead images from configured folders into shared arrays, lists them in two list boxes, and
' reads a settings file into form fields. LoadImageList scans each entry of BeadFolders for PNG
' files and records each file's path and pixel size in parallel arrays indexed across all folders.
' It also builds _folderStarts, so a folder's slice can be passed as a start and exclusive end to
' RefreshBeadsListBox or RefreshBeadsCurrentListBox. LoadSettings reads alternating name and value
' lines and passes each pair to ApplySetting, which picks the target field by name; some cases
' depend on fields set by earlier lines. Folder load failures are written by WriteLog to a
' timestamped log file rather than raised.
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ClaspCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RegistrationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircularPanel As System.Windows.Forms.Panel
    Friend WithEvents NecklaceCirPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SaveIniMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainYLabel As System.Windows.Forms.Label
    Friend WithEvents MainXLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTipsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoDesignGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AutoPatternCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoRandomRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AutoSymmetricRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ChecksPanel As System.Windows.Forms.Panel
    Friend WithEvents AutoRefreshCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MaterialsListCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BeadOrientationPanel As System.Windows.Forms.Panel
    Friend WithEvents MirrorRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LinearRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OrientationLabel As System.Windows.Forms.Label
    Friend WithEvents FileMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Swap12MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Returns the value ApplySetting stores for the "Default" setting; a blank value line leaves
    ''' it unchanged.
    ''' </summary>
    Public Function GetSourceFolder() As String
        Return LicenseKeyPart1

    End Function


    ''' <summary>
    ''' Returns the value stored for the "Load Another" setting.
    ''' </summary>
    Public Function GetTargetFolder() As String
        Return LicenseKeyPart2

    End Function

    ''' <summary>
    ''' Returns the value stored for the "Save" setting.
    ''' </summary>
    Public Function GetOutputFolder() As String
        Return LicenseKeyPart3

    End Function

    Public Function GetStoredPath() As String
        Return ActivationStatus

    End Function

    ''' <summary>
    ''' Keeps the tab control 25 pixels narrower and 70 shorter than the form, so an 800 by 600 form
    ''' gives a 775 by 530 tab control. The preview is redrawn only when AutoRefreshCheckBox is
    ''' checked, because this handler fires on every resize step.
    ''' </summary>
    Private Sub OnFormResize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        MainTabControl.Width = Me.Width - 25
        MainTabControl.Height = Me.Height - 70
        If (AutoRefreshCheckBox.Checked = True) Then
            RefreshPreview()
        End If
    End Sub

    ''' <summary>
    ''' Counts the *.png files directly inside folderPath, without subfolders. If the folder is
    ''' missing or unreadable, the error is logged with the description and 0 is returned, so
    ''' callers treat a bad folder as empty.
    ''' </summary>
    Private Function CountImageFiles(ByVal folderPath As String, ByVal description As String) As Integer
        Dim files As IO.FileInfo()
        Dim imageFile As IO.FileInfo
        Dim folderInfo As New IO.DirectoryInfo(folderPath)
        Dim count As Integer

        Try
            files = folderInfo.GetFiles("*.png")
            count = 0

            For Each imageFile In files
                count = count + 1
            Next

        Catch ex As Exception
            Call WriteLog(description & " path -" & folderPath & "- Load Error")
        End Try
        Return count
    End Function

    ''' <summary>
    ''' Needs BeadFolders and BeadFolderCount set first; with a count of 0 nothing is loaded and the
    ''' current folder and label keep their values.
    ''' </summary>
    Private Sub LoadImageList()
        Dim index As Integer = 0
        Dim startIndex, folderCounter, folderIndex As Integer
        Dim folder As String

        ' The bound is inclusive, so each of these arrays needs MaxImageCount + 1 slots.
        For index = 0 To MaxImageCount
            _beadFilePaths(index) = ""
            _beadFileWidths(index) = 0
            _beadFileHeights(index) = 0
        Next

        For index = 0 To 9
            _folderStarts(index) = 0
        Next

        If BeadFolderCount > 0 Then
            startIndex = 0
            index = 0
            folderCounter = 0

            ' index is not reset per folder, so images from all folders share one flat list.
            For folderIndex = 0 To BeadFolderCount - 1
                folder = BeadFolders(folderIndex)
                ' _folderStarts(i) is the first list index of folder i. After the loop,
                ' _folderStarts(n) is the total. For folders with 3 and 5 images this gives 0, 3, 8,
                ' so folder i covers _folderStarts(i) to _folderStarts(i + 1) - 1.
                _folderStarts(folderIndex) = startIndex

                Dim folderInfo As IO.DirectoryInfo
                Dim files As IO.FileInfo()
                Dim imageFile As IO.FileInfo
                Dim picture As Image
                Dim fileCount As Integer = 0

                folderInfo = New IO.DirectoryInfo(folder)

                Try

                    files = folderInfo.GetFiles("*.png")
                    fileCount = 0

                    For Each imageFile In files
                        ' After MaxImageCount images are stored, later files are skipped. A folder
                        ' past the cap still gets a start index, but its count is 0.
                        If index < MaxImageCount Then
                            _beadFilePaths(index) = imageFile.FullName
                            ' The image is opened only to read its size and is disposed at once to
                            ' release the file. If any file fails to load, the catch ends that
                            ' folder's scan; images already stored keep their slots and fileCount
                            ' covers only them.
                            picture = Image.FromFile(_beadFilePaths(index))
                            _beadFileWidths(index) = picture.Width
                            _beadFileHeights(index) = picture.Height
                            picture.Dispose()
                            index = index + 1
                            fileCount = fileCount + 1
                        End If

                    Next
                Catch
                    Call WriteLog("Error loading up file path " & folder & "- Load Error")
                End Try


                _folderFileCounts(folderIndex) = fileCount
                startIndex = index
                ' Ends as -1 when no image loaded at all.
                _lastBeadFileIndex = index - 1
                folderCounter = folderCounter + 1

            Next

            _folderStarts(folderCounter) = startIndex

            ' Without a saved folder, the first folder is used, and its count is _folderStarts(1),
            ' for example 3 when the folders hold 3 and 5 images. Only the fallback branches set
            ' _currentFolderFileCount here.
            If SavedBeadFolder = "" Then
                CurrentBeadFolder = BeadFolders(0)
                _currentFolderFileCount = _folderStarts(1)
            Else
                Dim savedCount As Integer
                ' The saved folder is accepted if it holds any PNG on disk, whether or not it is
                ' one of BeadFolders.
                savedCount = CountImageFiles(SavedBeadFolder, "Join Folder path")
                If savedCount > 0 Then
                    CurrentBeadFolder = SavedBeadFolder
                Else
                    CurrentBeadFolder = BeadFolders(0)
                    _currentFolderFileCount = _folderStarts(1)
                End If
            End If

            ' Runs only after the arrays and _folderStarts are filled.
            Call SelectFolder(CurrentBeadFolder)

            Me.BeadDir3Label.Text = CurrentBeadFolder

        End If

    End Sub

    ''' <summary>
    ''' Passing _folderStarts(i) and _folderStarts(i + 1) lists folder i, and equal bounds leave the
    ''' box empty. BeginUpdate and EndUpdate stop repainting while items are added.
    ''' </summary>
    Private Sub RefreshBeadsListBox(ByVal startIndex As Integer, ByVal endIndex As Integer)
        BeadsListBox.BeginUpdate()
        BeadsListBox.Items.Clear()
        Dim fileName As String
        Dim index As Integer

        ' endIndex is exclusive, which matches the _folderStarts ranges.
        For index = startIndex To endIndex - 1
            fileName = System.IO.Path.GetFileName(_beadFilePaths(index))
            BeadsListBox.Items.Add(fileName)
        Next

        BeadsListBox.EndUpdate()
    End Sub


    ''' <summary>
    ''' Same as RefreshBeadsListBox, but it fills BeadsCurrentListBox.
    ''' </summary>
    Private Sub RefreshBeadsCurrentListBox(ByVal startIndex As Integer, ByVal endIndex As Integer)
        Me.BeadsCurrentListBox.BeginUpdate()
        Me.BeadsCurrentListBox.Items.Clear()
        Dim fileName As String
        Dim index As Integer

        For index = startIndex To endIndex - 1
            fileName = System.IO.Path.GetFileName(_beadFilePaths(index))
            Me.BeadsCurrentListBox.Items.Add(fileName)
        Next

        Me.BeadsCurrentListBox.EndUpdate()
    End Sub

    ''' <summary>
    ''' Creates the log file on first use, then opens it in append mode for each message, so earlier
    ''' entries are kept and the file is closed between calls.
    ''' </summary>
    Private Sub WriteLog(ByVal message As String)
        Dim writer As System.IO.StreamWriter
        Dim timeStamp As DateTime
        Dim line As String

        If Not System.IO.File.Exists(LogFilePath) Then

            writer = System.IO.File.CreateText(LogFilePath)
            writer.Close()
        End If

        writer = System.IO.File.AppendText(LogFilePath)
        timeStamp = DateTime.Now
        ' Each entry starts with the day name, day, month name, year and 24-hour time, then " >>>
        ' " and the message.
        line = Format(timeStamp, "dddd dd MMMM yyyy HH:mm:ss") & "  >>>  " & message
        writer.WriteLine(line)
        writer.Close()
    End Sub

    ''' <summary>
    ''' Returns -1 when the settings file is absent; otherwise it returns the number of lines kept,
    ''' which is at most 30.
    ''' </summary>
    Private Function LoadSettings() As Integer
        Dim lineCount, storedCount As Integer
        Dim settingName As String
        Dim markerPos As Integer
        Dim result As Integer = -1
        Dim line As String
        Dim valueLength As Integer
        ' Has 31 slots but holds only the first 30 lines; later lines are read and discarded.
        Dim lines(30) As String
        StoredSettingCount = 0

        If System.IO.File.Exists(SettingsFilePath) Then

            Dim St As System.IO.StreamReader = New System.IO.StreamReader(SettingsFilePath)
            lineCount = 0
            storedCount = 0
            line = St.ReadLine
            Do While Not line Is Nothing

                If lineCount < 30 Then
                    lines(storedCount) = line
                    storedCount = storedCount + 1
                End If

                line = St.ReadLine
                lineCount = lineCount + 1
            Loop

            St.Close()
            St.Dispose()
            result = storedCount

            settingName = ""
            lineCount = 0
            For lineIndex As Integer = 1 To storedCount - 1 Step 2

                line = lines(lineIndex)
                ' Only lines containing a caret are taken as setting names; other odd-numbered
                ' lines are skipped along with the line after them.
                markerPos = InStr(line, "^", CompareMethod.Binary)
                If markerPos > 0 Then
                    settingName = StripDelimiters(line)
                    valueLength = Len(lines(lineIndex + 1))
                    ' StoredSettingCount ends up as the number of settings with a non-empty value, so 0
                    ' means none were set.
                    If valueLength > 0 Then StoredSettingCount += 1
                    ApplySetting(settingName, lines(lineIndex + 1))
                End If

            Next

        End If

        Return result
    End Function

    ''' <summary>
    ''' An empty value is ignored, so the field keeps its previous value, and an unknown name
    ''' matches no case and has no effect.
    ''' </summary>
    Private Sub ApplySetting(ByVal settingName As String, ByVal settingValue As String)
        Dim claspPath As String
        Dim crimpPath As String

        If settingValue <> "" Then

            Select Case settingName

                Case "Default"

                    LicenseKeyPart1 = settingValue

                Case "Load Another"

                    LicenseKeyPart2 = settingValue

                Case "Save"

                    LicenseKeyPart3 = settingValue

                Case "My Photos"

                    BeadsFolder = settingValue

                Case "Append File"

                    ' Unlike the other cases, this one also acts immediately by selecting the
                    ' folder while the settings are still loading.
                    CurrentBeadFolder = settingValue
                    SelectFolder(CurrentBeadFolder)

                Case "Wip"

                    ClaspsFolder = settingValue

                Case "Handmade"

                    CrimpsFolder = settingValue

                Case "Text File"

                    BookMarksFolder = settingValue

                Case "Backup"

                    BackupFolder = settingValue

                Case "Copy Text"

                    CacheFolder = settingValue

                Case "Wip background photo"

                    ' Only the file name is kept and is placed under ClaspsFolder. The "Wip" line
                    ' must therefore come earlier in the file.
                    claspPath = ClaspsFolder & "\" & System.IO.Path.GetFileName(settingValue)

                    If System.IO.File.Exists(claspPath) Then
                        ClaspImagePath = claspPath
                    End If

                Case "Wip photo"

                    ' Placed under CrimpsFolder, so the "Handmade" line must come first.
                    ' The image is shown only if the file exists.
                    crimpPath = CrimpsFolder & "\" & System.IO.Path.GetFileName(settingValue)

                    If System.IO.File.Exists(crimpPath) Then
                        CrimpImagePath = crimpPath
                        ' Image.FromFile keeps the file open while the picture box holds the
                        ' image.
                        CrimpPictureBox.Image = Image.FromFile(CrimpImagePath)
                        ' The tooltip shows only the file name, not the folder.
                        HintTooltip.SetToolTip(CrimpPictureBox, System.IO.Path.GetFileName(CrimpImagePath))
                    End If

            End Select

        End If

    End Sub

End Class
