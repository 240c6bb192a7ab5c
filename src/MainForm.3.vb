' Runs startup for the main window and handles clicks on the bead image slots. On Load it calls
' LoadSettings, checks the license key parts and empties an oversized log. It then swaps any
' missing folder path for a default under BaseDirectory and builds the bead folder list. Only when
' the beads, clasps and crimps folders all exist does it fill the clasp and crimp lists, blank the
' image grid, show the splash and render the display. ImagePaths, ImageWidths and ImageHeights are
' shared: OnFormLoad blanks them, GetImagePath reads them for CurrentRow, and LoadSlotImage copies
' the chosen slot into row 0, column 0.
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new string from text, keeping the characters in their original order; an empty text
    ''' gives an empty result.
    ''' </summary>
    Private Function StripDelimiters(ByVal text As String) As String
        Dim result As String = ""
        'Characters matching either delimiter are skipped, all others are kept.
        For Each ch As Char In text
            If ch = StringPool.DecodeString(22225) Or ch = StringPool.DecodeString(22493) Then
                Continue For
            End If
            result += ch
        Next ch
        Return result
    End Function

    ''' <summary>
    ''' For each configured folder that does not exist, substitutes BaseDirectory joined with a
    ''' fixed pool suffix. Nothing is created on disk, so the fallback may be missing too, which is
    ''' why OnFormLoad checks every folder again afterwards.
    ''' </summary>
    Private Sub EnsureDirectories()
        If System.IO.Directory.Exists(BeadsFolder) = False Then
            ' A missing beads folder also resets CurrentBeadFolder to the same fallback, which
            ' OnFormLoad undoes by restoring SavedBeadFolder.
            BeadsFolder = BaseDirectory & StringPool.DecodeString(22496)
            CurrentBeadFolder = BaseDirectory & StringPool.DecodeString(22496)
        End If
        If System.IO.Directory.Exists(ClaspsFolder) = False Then
            ClaspsFolder = BaseDirectory & StringPool.DecodeString(22509)
        End If
        If System.IO.Directory.Exists(CrimpsFolder) = False Then
            CrimpsFolder = BaseDirectory & StringPool.DecodeString(22524)
        End If
        If System.IO.Directory.Exists(BookMarksFolder) = False Then
            BookMarksFolder = BaseDirectory & StringPool.DecodeString(22539)
        End If
        If System.IO.Directory.Exists(BackupFolder) = False Then
            BackupFolder = BaseDirectory & StringPool.DecodeString(22560)
        End If
        If System.IO.Directory.Exists(CacheFolder) = False Then
            CacheFolder = BaseDirectory & StringPool.DecodeString(22575)
        End If
    End Sub


    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim foundCount As Integer
        Dim counter As Integer
        Dim settingsResult As Integer
        Dim licenseResult As Integer = 0
        Dim todayText As String
        ' LastRunDate keeps only the date part, while LastLoadTime below records the full time.
        LastRunDate = System.DateTime.Today
        todayText = Format(Date.Now, StringPool.DecodeString(22610))
        settingsResult = LoadSettings()
        SavedBeadFolder = CurrentBeadFolder  'save incase it gets overwritten
        ' ValidateLicense runs after LoadSettings, so it checks whatever key parts the settings
        ' supplied; parts 1 and 2 are copied back when they are non-empty, even if the check
        ' fails.
        licenseResult = ValidateLicense(LicenseKeyPart1, LicenseKeyPart2, LicenseKeyPart3)
        counter = 0 'set counter to zero
        'now we empty the log file if it is big
        If System.IO.File.Exists(LogFilePath) Then
            Dim logInfo As New System.IO.FileInfo(LogFilePath) 'read in the properties of the filename
            Dim logSize As Long 'size of log file
            logSize = logInfo.Length
            ' The limit is 1,048,576 bytes (1 MiB); CreateText truncates the existing file to zero
            ' length, so the startup entry written below begins the fresh log.
            If logSize > 1048576 Then
                'log file > than 1MB empty it
                Dim writer As System.IO.StreamWriter = System.IO.File.CreateText(LogFilePath)
                writer.Close()
            End If
        End If

        LastLoadTime = System.DateTime.Now

        WriteLog(StringPool.DecodeString(22643))
        ' This label is set before EnsureDirectories, so it shows the configured path even when
        ' that path is then replaced by the default.
        BeadDir2Label.Text = BeadsFolder 'display beads folder Name
        'add files to listboxes dont recurse 
        EnsureDirectories() ' test for existence of imagesource directories

        LoadFolderList()

        ' Restoring here keeps the folder chosen in the settings as the current one, even when
        ' EnsureDirectories swapped BeadsFolder for its default.
        CurrentBeadFolder = SavedBeadFolder  'restore bead folder value

        'test if required default folders/directories exist

        foundCount = 0
        BeadsFolderFound = 0 'default to beads folder n/exist
        ClaspsFolderFound = 0 'default to clasps folder n/exist
        CrimpsFolderFound = 0 'crimps folder n/exist
        If System.IO.Directory.Exists(BeadsFolder) Then 'Does beads folder Exist
            foundCount = 1
            BeadsFolderFound = 1
        End If
        If (System.IO.Directory.Exists(ClaspsFolder)) Then 'Does clasps folder Exist
            foundCount = foundCount + 1
            ClaspsFolderFound = 1
        End If
        If (System.IO.Directory.Exists(CrimpsFolder)) Then 'Does crimps folder Exist
            foundCount = foundCount + 1
            CrimpsFolderFound = 1 ' Does crimps folder Exist

        End If
        DirectoryLabel.Text = BaseDirectory
        ' foundCount can reach 3 only when all three folders exist; any other value takes the Else
        ' branch, which logs each missing folder and shows no images.
        If foundCount = 3 Then
            LoadImageList()

            Dim claspFiles As IO.FileInfo()

            Dim claspsDir As IO.DirectoryInfo

            Dim claspFile As IO.FileInfo
            claspsDir = New IO.DirectoryInfo(ClaspsFolder)
            claspFiles = claspsDir.GetFiles(StringPool.DecodeString(22674))

            counter = 0
            For Each claspFile In claspFiles
                ' counter keeps counting past 25 but only the first 25 names are stored, so
                ' ClaspFileNames needs at least 25 slots.
                If counter < 25 Then 'store max files = 25
                    ClaspsListBox.Items.Add(claspFile.Name)
                    ClaspFileNames(counter) = claspFile.Name
                End If

                counter = counter + 1
            Next

            ' With no matching files nothing is written to ClaspFileNames, so the fallback
            ' takes whatever entry 0 already holds.
            If System.IO.File.Exists(ClaspImagePath) = False Then 'test for previous image display setting
                ' ClaspImagePath is replaced only when the stored path no longer points to a file,
                ' so a previously chosen clasp image survives restarts.
                ClaspImagePath = ClaspsFolder & StringPool.DecodeString(22479) & ClaspFileNames(0)  'set image filename for main menu screen display

            End If
            If System.IO.File.Exists(ClaspImagePath) Then
                ' Image.FromFile keeps the file open for as long as the image lives, and each box
                ' gets its own Image instance read from the same file.
                ClaspsPictureBox.Image = Image.FromFile(ClaspImagePath) 'display on main screen main menu
                ClaspPictureBox.Image = Image.FromFile(ClaspImagePath) 'display on main screen main menu
                HintTooltip.SetToolTip(ClaspPictureBox, System.IO.Path.GetFileName(ClaspImagePath))
                HintTooltip.SetToolTip(ClaspsPictureBox, System.IO.Path.GetFileName(ClaspImagePath))
            End If
            Dim crimpsDir As IO.DirectoryInfo
            Dim crimpFiles As IO.FileInfo()

            crimpsDir = New IO.DirectoryInfo(CrimpsFolder)
            crimpFiles = crimpsDir.GetFiles(StringPool.DecodeString(21883))
            Dim crimpFile As IO.FileInfo

            counter = 0
            ' The same rule as the clasp loop applies: CrimpFileNames needs at least 25 slots, and
            ' only the first 25 matching files reach the list box.
            For Each crimpFile In crimpFiles
                If counter < 25 Then 'store max files = 25

                    CrimpsListBox.Items.Add(crimpFile.Name)
                    CrimpFileNames(counter) = crimpFile.Name
                End If

                counter = counter + 1
            Next
            If System.IO.File.Exists(CrimpImagePath) = False Then 'test for previous crimp setting
                CrimpImagePath = CrimpsFolder & StringPool.DecodeString(22479) & CrimpFileNames(0)  'set image filename for crimps screen display

            End If
            If System.IO.File.Exists(CrimpImagePath) Then
                CrimpPictureBox.Image = Image.FromFile(CrimpImagePath) 'display on main screen main menu
                HintTooltip.SetToolTip(CrimpPictureBox, System.IO.Path.GetFileName(CrimpImagePath))

            End If

            'zero all images dimensions

            For row As Integer = 0 To 7
                For column As Integer = 0 To DefaultBeadCount
                    ImagePaths(row, column) = "" 'zero name location @ all pos
                    ImageWidths(row, column) = 0
                    ImageHeights(row, column) = 0
                Next


            Next


            Me.Hide()
            SplashForm.Show()

            ' Sleep runs on the UI thread, so the splash stays up for 3 seconds while the form
            ' processes no messages.
            System.Threading.Thread.Sleep(3000)


            SplashForm.Close()
            Me.Show()
            ' Settings are saved only when StoredSettingCount is 0.
            If StoredSettingCount = 0 Then 'test if loading from start script
                SaveSettings() ' record file pathsAndNamesToCurrentlyUsed folders
            End If
            If System.IO.Directory.Exists(BookMarksFolder) Then
                LoadBookMarkList() ' Load bookmark Dirs

            End If
            UpdateDisplay()

            RenderPreviews()

        Else
            If System.IO.Directory.Exists(BeadsFolder) = False Then
                WriteLog(StringPool.DecodeString(22695) & BeadsFolder & StringPool.DecodeString(22738))
            End If
            If System.IO.Directory.Exists(ClaspsFolder) = False Then
                WriteLog(StringPool.DecodeString(22759) & ClaspsFolder & StringPool.DecodeString(22738))
            End If

            If System.IO.Directory.Exists(CrimpsFolder) = False Then
                WriteLog(StringPool.DecodeString(22804) & CrimpsFolder & StringPool.DecodeString(22738))
            End If

            ' The message names BeadsFolder whichever folder was missing, and the button that was
            ' pressed is not acted on.
            Dim answer As DialogResult = MessageBox.Show(BeadsFolder & StringPool.DecodeString(22849), StringPool.DecodeString(22987))
        End If
    End Sub
    ''' <summary>
    ''' Fills BeadFolders and BeadDirListBox with at most 10 folders, while AllFolders keeps every
    ''' subfolder found. For example, a beads root holding matching images and 15 subfolders gives
    ''' slot 0 = root and slots 1 to 9 = the first nine collected subfolders, so BeadFolderCount =
    ''' 10 and the other six are not listed.
    ''' </summary>
    Private Sub LoadFolderList()
        Dim imageCount As Integer

        Dim folders As New ArrayList()

        If System.IO.Directory.Exists(BeadsFolder) Then  'beads folder
            'the resources folder has been found build the listbox

            CollectSubdirectories(BeadsFolder, folders)

            AllFolders = DirectCast(folders.ToArray(GetType(String)), String())

            Dim folderTotal As Integer = AllFolders.Length
            BeadFolderCount = 0
            Dim slot As Integer
            ' With no subfolders the root is listed whether or not it contains images; with
            ' subfolders it is listed only when CountImageFiles finds at least one match.
            If folderTotal > 0 Then
                slot = 0
                imageCount = CountImageFiles(BeadsFolder, StringPool.DecodeString(23030))
                If imageCount > 0 Then
                    BeadFolders(0) = BeadsFolder
                    slot = 1
                End If
                BeadFolderCount = slot
                For index As Integer = 0 To folderTotal - 1
                    ' slot keeps advancing past the limit, but only the first 10
                    ' entries are stored, so BeadFolders needs at least that many slots.
                    If slot < 10 Then
                        BeadFolders(slot) = AllFolders(index)
                        BeadFolderCount = BeadFolderCount + 1
                    End If
                    slot = slot + 1
                Next

            Else

                BeadFolders(0) = BeadsFolder
                BeadFolderCount = 1

            End If

            ' BeginUpdate and EndUpdate stop the list box from redrawing after each Add while it
            ' is being refilled.
            BeadDirListBox.BeginUpdate()
            BeadDirListBox.Items.Clear()
            For listIndex As Integer = 0 To BeadFolderCount - 1
                BeadDirListBox.Items.Add(BeadFolders(listIndex))
            Next
            BeadDirListBox.EndUpdate()

        Else
            WriteLog(StringPool.DecodeString(23065) & BeadsFolder & StringPool.DecodeString(22738))
            Dim answer As DialogResult = MessageBox.Show(BeadsFolder & StringPool.DecodeString(22849), StringPool.DecodeString(22987))
        End If
    End Sub
    ''' <summary>
    ''' Each directory's direct children are added before the walk descends into any of them, so a
    ''' root holding A and B, where A holds A1, yields A, B, A1. An exception from GetDirectories,
    ''' such as a denied folder, ends the whole walk.
    ''' </summary>
    Private Sub CollectSubdirectories(ByVal rootPath As String, ByRef folders As ArrayList)

        Dim subdirectories() As String = System.IO.Directory.GetDirectories(rootPath)

        folders.AddRange(subdirectories)

        For Each subdirectory As String In subdirectories
            CollectSubdirectories(subdirectory, folders)
        Next subdirectory

    End Sub

    Public Sub SaveSettings()
        ' This constructor overwrites any existing settings file rather than appending to it.
        Dim writer As New System.IO.StreamWriter(SettingsFilePath)
        ' Each value is written after its own pool line, in a fixed order: three key parts, six
        ' folders, then the clasp and crimp image paths, followed by a closing pool line and an
        ' empty line.
        writer.WriteLine(StringPool.DecodeString(23128))
        writer.WriteLine(StringPool.DecodeString(23233))
        writer.WriteLine(LicenseKeyPart1)

        writer.WriteLine(StringPool.DecodeString(23254))
        writer.WriteLine(LicenseKeyPart2)

        writer.WriteLine(StringPool.DecodeString(23285))
        writer.WriteLine(LicenseKeyPart3)


        writer.WriteLine(StringPool.DecodeString(23328))
        writer.WriteLine(BeadsFolder)

        writer.WriteLine(StringPool.DecodeString(23355))
        writer.WriteLine(CurrentBeadFolder)

        writer.WriteLine(StringPool.DecodeString(23398))
        writer.WriteLine(ClaspsFolder)

        writer.WriteLine(StringPool.DecodeString(23427))
        writer.WriteLine(CrimpsFolder)

        writer.WriteLine(StringPool.DecodeString(23456))
        writer.WriteLine(BookMarksFolder)

        writer.WriteLine(StringPool.DecodeString(23493))
        writer.WriteLine(BackupFolder)

        writer.WriteLine(StringPool.DecodeString(23524))

        writer.WriteLine(CacheFolder)

        writer.WriteLine(StringPool.DecodeString(23575))
        writer.WriteLine(ClaspImagePath)

        writer.WriteLine(StringPool.DecodeString(23590))
        writer.WriteLine(CrimpImagePath)

        writer.WriteLine(StringPool.DecodeString(23605))
        writer.WriteLine("")
        writer.Close()
        writer.Dispose()
    End Sub
    ''' <summary>
    ''' Returns 1 when keyPart3 equals a code derived from SHA-1 over keyPart1, keyPart2, HashSalt
    ''' and GetDefaultSalt, and returns 0 otherwise. The derivation uppercases the parts and
    ''' concatenates them, Base64-encodes the UTF-8 bytes, then hashes the ASCII bytes of that
    ''' Base64 text.
    ''' </summary>
    Public Function ValidateLicense(ByVal keyPart1 As String, ByVal keyPart2 As String, ByVal keyPart3 As String) As Integer
        Dim hashChar As Char
        Dim result As Integer = 0
        Dim groupCount As Integer
        Dim filledCount As Integer = 0
        Dim timestampTicks As Long

        Dim hasher As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim saltText As String
        Dim hashLength As Integer
        Dim partOneUpper, partTwoUpper, partThreeUpper As String
        partTwoUpper = "" : partOneUpper = "" : partThreeUpper = "" 'for text versions of test values
        timestampTicks = GetTimestampTicks(InstallDate)
        saltText = timestampTicks 'Convert to string
        If keyPart1 <> "" Then
            filledCount = filledCount + 1
            LicenseKeyPart1 = keyPart1
        End If
        If keyPart2 <> "" Then
            filledCount = filledCount + 1
            LicenseKeyPart2 = keyPart2
        End If
        ' Unlike parts 1 and 2, part 3 is stored in LicenseKeyPart3 only after it matches.
        If keyPart3 <> "" Then
            filledCount = filledCount + 1
        End If

        ' If any part is empty, nothing is hashed and the result stays 0.
        If filledCount = 3 Then 'all key parts present then start encoding
            Try
                partOneUpper = keyPart1.ToUpper
                partTwoUpper = keyPart2.ToUpper
                partThreeUpper = keyPart3.ToUpper
            Catch
                WriteLog(StringPool.DecodeString(23616))
            End Try

            saltText = GetDefaultSalt()

            Dim combined As String = ""

            combined = partOneUpper & partTwoUpper & HashSalt & saltText

            Dim encoded As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(combined))
            Dim encodedBytes() As Byte = System.Text.Encoding.ASCII.GetBytes(encoded)
            ' BitConverter.ToString renders each hash byte as two uppercase hex digits; the same
            ' pool string is then removed here and inserted between groups below.
            Dim hashText = BitConverter.ToString(hasher.ComputeHash(encodedBytes))
            hashText = Replace(hashText, StringPool.DecodeString(11962), "")
            hashLength = Len(hashText)
            groupCount = 0
            Dim charCount As Integer = 0
            Dim formatted As String = ""
            ' Every fourth character closes a group. After each of the first five groups the pool
            ' string is appended; when the sixth group fills, position is set to hashLength, so
            ' Next steps past the bound and the loop ends. Given enough hash text, this yields six
            ' groups of four characters joined by five separators.
            For position As Integer = 1 To hashLength

                hashChar = GetChar(hashText, position)
                formatted = formatted & hashChar
                charCount = charCount + 1
                If charCount = 4 Then

                    If groupCount < 5 Then

                        formatted = formatted & StringPool.DecodeString(11962)
                        charCount = 0
                        groupCount = groupCount + 1
                    Else
                        position = hashLength

                    End If
                End If
            Next
            Try
                formatted = formatted.ToUpper()
            Catch
                WriteLog(StringPool.DecodeString(23649))
            End Try

            'convert back to UpperCase

            If (partThreeUpper = formatted) Then
                result = 1
                LicenseKeyPart1 = keyPart1
                LicenseKeyPart2 = keyPart2
                LicenseKeyPart3 = keyPart3
                ActivationStatus = StringPool.DecodeString(23696)
                UpdateTitle()
                ' A successful match is written to the settings file at once, together with all
                ' three key parts.
                SaveSettings()
            End If

        End If

        Return result
    End Function
    Private Function GetDefaultSalt() As String
        Dim salt As String = StringPool.DecodeString(23717)
        Return salt

    End Function
    ''' <summary>
    ''' The path is returned whether or not the file exists, and may be empty, so callers must check
    ''' it, as LoadSlotImage does.
    ''' </summary>
    Private Function GetImagePath(ByVal slot As Integer) As String
        'given slot Returns File  location
        Dim imagePath As String = ""

        Dim fileFound As Integer = 0
        Dim row As Integer = CurrentRow

        imagePath = ImagePaths(row, slot)
        If System.IO.File.Exists(imagePath) = True Then
            fileFound = 1
        End If

        Return imagePath
    End Function

    ''' <summary>
    ''' The path and size of the chosen slot are copied into row 0, column 0, alongside the image
    ''' shown in Bead00PictureBox. When SelectionMode is 1 and clickType is 0, the slot's
    ''' SelectedFlags entry toggles between 0 and 1 and it is highlighted or marked sky blue. The
    ''' toggle runs for any non-empty path, even when its file is missing.
    ''' </summary>
    Private Sub LoadSlotImage(ByVal slot As Integer, ByVal clickType As Integer)
        'Change Screen Image for user
        Dim flag As Integer

        Dim imagePath As String = ""
        Dim spare As Integer = 71
        imagePath = GetImagePath(slot)
        If imagePath <> "" Then
            If System.IO.File.Exists(imagePath) = True Then
                Dim previous As Image = Bead00PictureBox.Image
                Bead00PictureBox.Image = Image.FromFile(imagePath)
                ' The old image is disposed only after the new one is assigned, so the box never
                ' shows a disposed image and the earlier file is released.
                If previous IsNot Nothing Then previous.Dispose()
                ImagePaths(0, 0) = imagePath
                ' A separate Bitmap is opened just to read the dimensions and is disposed at once,
                ' releasing its hold on the file.
                Dim picture As New Bitmap(imagePath)
                ImageWidths(0, 0) = picture.Width
                ImageHeights(0, 0) = picture.Height
                picture.Dispose()
                SetPictureTooltip(slot, imagePath)

                HintTooltip.SetToolTip(Bead00PictureBox, System.IO.Path.GetFileName(imagePath))

            End If
            If SelectionMode = 1 Then
                If clickType = 0 Then
                    'in doubleClickMode
                    flag = SelectedFlags(slot)
                    If flag = 0 Then
                        SelectedFlags(slot) = 1
                        LastSelectedIndex = slot 'indicates which screen has the eldest colourChange
                        HighlightSlot(slot)

                    Else
                        SelectedFlags(slot) = 0
                        ' Deselecting clears LastSelectedIndex to 0 whichever slot had set it.
                        LastSelectedIndex = 0
                        MarkSlotSkyBlue(slot)

                    End If
                End If
            End If

        End If


    End Sub

    Private Sub OnSlotPictureClick(ByVal sender As Object, ByVal e As EventArgs) Handles Bead01PictureBox.Click, Bead02PictureBox.Click, Bead03PictureBox.Click, Bead04PictureBox.Click, Bead05PictureBox.Click, Bead06PictureBox.Click, Bead07PictureBox.Click, Bead08PictureBox.Click, Bead09PictureBox.Click, Bead10PictureBox.Click, Bead11PictureBox.Click, Bead12PictureBox.Click
        ' The boxes are listed in slot order, so slot n is the box at index n - 1.
        Dim slotBoxes() As PictureBox = {Bead01PictureBox, Bead02PictureBox, Bead03PictureBox, Bead04PictureBox, Bead05PictureBox, Bead06PictureBox, Bead07PictureBox, Bead08PictureBox, Bead09PictureBox, Bead10PictureBox, Bead11PictureBox, Bead12PictureBox}
        ' Every handled box is in the array, so slot is always 1 to 12; Bead00PictureBox is not
        ' handled here, because it is where the chosen image is shown.
        LoadSlotImage(Array.IndexOf(slotBoxes, sender) + 1, 0)
    End Sub

End Class
