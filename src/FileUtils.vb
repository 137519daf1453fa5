' Handles the application's file-system work: it resolves the configuration, ZIP and room folders
' from the general settings, exports and imports rooms as ZIP archives, copies resources into the
' current room folder, and starts the executable or opens documents. An export goes from SaveRoom
' or SaveRoomBackup to SaveRoomFile, which runs AddFontsToRoom and then ZipFolder or
' AdvancedZipFolder; AdvancedZipFolder first stages files in a shared temp folder. An import goes
' from ImportRoom to RefreshDemoFile, an optional room deletion, UnZipRoomFolder and a room
' reload, and every archive entry passes through GetEntryExtractPath. All members are Shared, and
' the state they share is lastSaveFolder, the pending print file name and the settings and room
' singletons. Folder paths returned here end in a backslash, so callers append file names
' directly.
Imports System.IO
Imports System.ComponentModel
Imports System.IO.Compression
Imports Spire.Pdf
Imports Janus.Data

Public Class FileUtils
    ''' <summary>
    ''' Initialised when the class is first used, so that first use already runs GetZIPfilePath and
    ''' may reset ZipPath in the settings. SaveRoom updates it after each accepted dialog, but it is
    ''' never written back to the settings here.
    ''' </summary>
    Public Shared lastSaveFolder As String = GetZIPfilePath()

    Public Shared Function GetConfigPath() As String
        ' Slash makes sure the separator is present before the product name is added, so the
        ' result is always "<CommonApplicationData>\<ProductName>\".
        Dim c As String = Slash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        c = String.Format("{0}{1}\", c, Application.ProductName)

        Try
            If Not Directory.Exists(c) Then
                Directory.CreateDirectory(c)
                ' A second existence check catches a create that returned without error but left
                ' no folder. In both failure paths the path is still returned, so callers can get
                ' a folder that does not exist.
                If Not Directory.Exists(c) Then
                    logUtils.Current.log(String.Format("Could not create folder {0}.", c), True)
                End If
            End If
        Catch ex As Exception
            logUtils.Current.log(String.Format("Could not create folder {0}. Error: {1}", c, ex.Message), True)
        End Try

        Return c
    End Function
    Public Shared Function GetConfigFilePath() As String
        ' The settings file sits directly in the per-machine configuration folder.
        Return GetConfigPath() & "SETTINGS.XML"
    End Function
    Public Shared Function GetZIPfilePath() As String
        ' A missing ZIP folder is reset to Documents\Brisazo Software\. The new path is stored
        ' in the settings but not created here.
        If Not System.IO.Directory.Exists(generalSettingsSingleton.Current.ZipPath) Then
            generalSettingsSingleton.Current.ZipPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Brisazo Software\"
        End If
        ' Slash adds the trailing backslash only to the returned value; the stored setting keeps
        ' whatever form it had.
        Return Slash(generalSettingsSingleton.Current.ZipPath)
    End Function
    Public Shared Function GetBaseRoomsPath() As String
        ' A stored room path that no longer exists on disk is cleared, so the fallback below
        ' replaces it.
        If Not Directory.Exists(generalSettingsSingleton.Current.MainRoomPath) Then
            generalSettingsSingleton.Current.MainRoomPath = ""
        End If


        ' The fallback is the same CommonApplicationData\ProductName\ folder that GetConfigPath
        ' uses, so rooms and SETTINGS.XML share it.
        If generalSettingsSingleton.Current.MainRoomPath = "" Then
            Dim b As Boolean = True
            Dim c As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            If Not c.EndsWith("\") Then
                c &= "\"
            End If
            c = String.Format("{0}{1}\", c, Application.ProductName)

            Try
                If Not Directory.Exists(c) Then Directory.CreateDirectory(c)
            Catch ex As Exception
                logUtils.Current.log(String.Format("Could not create folder {0}. Error: {1}", c, ex.Message), True)
                b = False
            End Try

            ' If creating the folder failed, MainRoomPath stays "" and Slash turns it into "\".
            If b Then generalSettingsSingleton.Current.MainRoomPath = c
        End If

        Return Slash(generalSettingsSingleton.Current.MainRoomPath)
    End Function

    ''' <summary>
    ''' Value is either a plain file or "file;arguments". For example, "app.exe;-x" starts app.exe
    ''' with "-x". Any other number of semicolons passes the whole value as the file, with no
    ''' arguments. Errors are logged and not rethrown.
    ''' </summary>
    Public Shared Sub Shell(value As String)
        Try
            Dim x As String = ""
            Dim p As String = ""

            If value.Split(";").Count = 2 Then
                x = value.Split(";")(0)
                p = value.Split(";")(1)
            Else
                x = value
            End If

            ' A document path with no arguments, as LoadHelpFile passes, opens in its associated
            ' program.
            Process.Start(x, p)
        Catch ex As Exception
            logUtils.Current.log(String.Format("ERROR in function shell: {0}, {1}", ex.Message, value), False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the archive was written. If the target exists, the user decides: No
    ''' returns False and leaves the file alone, Yes deletes it first, because CreateFromDirectory
    ''' will not write over an existing file.
    ''' </summary>
    Public Shared Function ZipFolder(sourceFolder As String, destinationZIPfile As String) As Boolean
        If File.Exists(destinationZIPfile) Then
            If MessageBox.Show(String.Format("File already exists: {0}. Overwrite?", destinationZIPfile), "Export room", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                Return False
            End If
            File.Delete(destinationZIPfile)
        End If

        Try
            ' CreateFromDirectory takes subfolders as well, with paths relative to sourceFolder.
            ZipFile.CreateFromDirectory(sourceFolder, destinationZIPfile)
        Catch ex As Exception
            logUtils.Current.log($"Something went wrong while saving the .ZIP file.{vbCrLf}Error: {ex.Message}", True)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Fixed folder under the user's temp path, also used by AdvancedZipFolder and ZipFileList.
    ''' Clearing deletes the top-level files only and leaves subfolders in place.
    ''' </summary>
    Public Shared Function GetErsTempFolder(clearFolder As Boolean) As String
        Dim sTempFolder As String = Path.GetTempPath() & "TempErsExport\"
        If Not Directory.Exists(sTempFolder) Then Directory.CreateDirectory(sTempFolder)

        If clearFolder Then
            Dim aFiles() As FileInfo = New DirectoryInfo(sTempFolder).GetFiles()
            For Each fOld In aFiles
                fOld.Delete()
            Next
        End If

        Return sTempFolder
    End Function
    ''' <summary>
    ''' Same pattern as GetErsTempFolder, but in its own folder, so clearing one never touches the
    ''' other.
    ''' </summary>
    Public Shared Function GetErsTempDebugFolder(clearFolder As Boolean) As String
        Dim sTempFolder As String = Path.GetTempPath() & "TempErsDebug\"
        If Not Directory.Exists(sTempFolder) Then Directory.CreateDirectory(sTempFolder)

        If clearFolder Then
            Dim aFiles() As FileInfo = New DirectoryInfo(sTempFolder).GetFiles()
            For Each fOld In aFiles
                fOld.Delete()
            Next
        End If

        Return sTempFolder
    End Function
    ''' <summary>
    ''' When invert is False, excludeFileTypes lists the extensions to drop; when it is True, it
    ''' lists the only extensions to keep. Extensions are compared in upper case without the dot, so
    ''' list entries must be upper case, and "" matches files without an extension. Only the
    ''' top-level files of sourceFolder are staged; subfolders are not copied.
    ''' </summary>
    Public Shared Function AdvancedZipFolder(sourceFolder As String, destinationZIPfile As String, excludeFileTypes As List(Of String), invert As Boolean) As Boolean
        If excludeFileTypes Is Nothing Then excludeFileTypes = New List(Of String)

        ' Copy files that should be included to a temp folder.
        Dim sTempFolder As String = GetErsTempFolder(True)
        Dim files() As FileInfo = New DirectoryInfo(sourceFolder).GetFiles()
        For Each f In files
            ' GetExtension returns only the last extension, so "clip.final.mp4" gives "MP4" and a
            ' file with no extension gives "".
            Dim sExt As String = Path.GetExtension(f.FullName).Replace(".", "").ToUpper()
            ' Files are flattened into the temp folder by name and overwrite whatever is already
            ' there.
            Dim sNewPath As String = sTempFolder & Path.GetFileName(f.FullName)

            If invert Then
                If excludeFileTypes.Contains(sExt) Then
                    f.CopyTo(sNewPath, True)
                End If
            Else
                If Not excludeFileTypes.Contains(sExt) Then
                    f.CopyTo(sNewPath, True)
                End If
            End If
        Next

        ' Zip only the files that survived the exclude list.
        If ZipFolder(sTempFolder, destinationZIPfile) Then
            Try
                ' The staging folder is removed only after a successful zip. After a failed zip it
                ' stays, and the next GetErsTempFolder(True) clears its files.
                Directory.Delete(sTempFolder, True)
            Catch ex As Exception
                logUtils.Current.log($"Something went wrong while removing temporary files.{vbCrLf}Error: {ex.Message}", True)
                ' A failed cleanup returns False even though the archive has already been written.
                Return False
            End Try
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Uses the same TempErsExport folder as GetErsTempFolder. It clears the top-level files,
    ''' copies each listed file that exists and silently skips missing ones. Files with the same
    ''' name from different folders collapse into one, and the last one in the list wins.
    ''' </summary>
    Public Shared Function ZipFileList(destinationZIPfile As String, includeFiles As List(Of String)) As Boolean
        Dim sTempFolder As String = Path.GetTempPath() & "TempErsExport\"
        If Not Directory.Exists(sTempFolder) Then Directory.CreateDirectory(sTempFolder)

        Dim files() As FileInfo = New DirectoryInfo(sTempFolder).GetFiles()
        For Each f In files
            f.Delete()
        Next

        For Each sFilePath In includeFiles
            If File.Exists(sFilePath) Then
                Dim f As New FileInfo(sFilePath)
                Dim sNewPath As String = sTempFolder & Path.GetFileName(f.FullName)
                f.CopyTo(sNewPath, True)
            End If
        Next

        ' Zip the collected files.
        If ZipFolder(sTempFolder, destinationZIPfile) Then
            Try
                Directory.Delete(sTempFolder, True)
            Catch ex As Exception
                logUtils.Current.log($"Something went wrong while removing temporary files.{vbCrLf}Error: {ex.Message}", True)
                Return False
            End Try
            Return True
        End If

        Return False
    End Function

    ' This unziping function is used to load demo projects and extract backup.0 files.
    Public Shared Function SimpleUnZipFolder(sourceZIPfile As String, destinationFolder As String) As Boolean
        ' Extracts every entry, overwriting existing files. Returns False on any error, and
        ' entries extracted before the error stay on disk.
        Try
            ' Show Hourglass cursor
            Cursor.Current = Cursors.WaitCursor

            'write demoproject to file
            Using archive As ZipArchive = ZipFile.OpenRead(sourceZIPfile)
                ' Each entry's target path is checked by GetEntryExtractPath; an entry that
                ' resolves outside destinationFolder throws and ends up in the Catch below.
                For Each file As ZipArchiveEntry In archive.Entries
                    Dim completeFileName As String = GetEntryExtractPath(destinationFolder, file.FullName)
                    ' Entries inside subfolders need their folder created before ExtractToFile can
                    ' write to it.
                    Dim dir As String = Slash(System.IO.Path.GetDirectoryName(completeFileName))

                    If Not Directory.Exists(dir) Then
                        Directory.CreateDirectory(dir)
                    End If

                    file.ExtractToFile(completeFileName, True)
                Next
            End Using
        Catch ex As Exception
            ' The cursor is reset here before the log call and again in Finally.
            Cursor.Current = Cursors.Default
            logUtils.Current.log($"Something went wrong while loading the .ZIP file.{vbCrLf}The .ZIP file may be corrupt (damaged) or the file that you are trying to extract may not be a .ZIP file.{vbCrLf}Error: {ex.Message}", True)
            Return False
        Finally
            ' Show default cursor
            Cursor.Current = Cursors.Default
        End Try

        Return True
    End Function

    ' This unzip function is the official room import function.
    Public Shared Function UnZipRoomFolder(sourceZIPfile As String, destinationFolder As String) As Boolean
        ' Same extraction as SimpleUnZipFolder, but it skips folder entries by their empty Name
        ' and creates every parent folder unconditionally.
        Try
            ' Show Hourglass cursor
            Cursor.Current = Cursors.WaitCursor

            Using archive As ZipArchive = ZipFile.OpenRead(sourceZIPfile)
                For Each file As ZipArchiveEntry In archive.Entries
                    Dim target As String = GetEntryExtractPath(destinationFolder, file.FullName)
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    ' A folder entry has no name and holds no data.
                    If file.Name <> "" Then file.ExtractToFile(target, True)
                Next
            End Using

            'Also install fonts in room
            If MessageBox.Show("Install fonts included in the room (if any) now?", "Fonts", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The fonts question comes only after every entry was extracted. An exception
                ' thrown from the font handling also reaches the Catch, so the function returns
                ' False even though the files are already in place.
                fontUtils.IsItAFontProcessorPath(destinationFolder)
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            logUtils.Current.log($"Something went wrong while loading the .ZIP file.{vbCrLf}The .ZIP file may be corrupt (damaged) or the file that you are trying to import may not be a .ZIP file.{vbCrLf}Error: {ex.Message}", True)
            Return False
        Finally
            ' Show default cursor
            Cursor.Current = Cursors.Default
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Resolves an entry name against the destination, or the current directory when none is given,
    ''' and throws unless the full result lies inside it. For example, base "C:\Rooms\A" with entry
    ''' "..\B\x.txt" gives "C:\Rooms\B\x.txt", which does not start with "C:\Rooms\A\" and throws.
    ''' The trailing separator stops "C:\Rooms\AB\..." from matching. The comparison ignores case.
    ''' </summary>
    Private Shared Function GetEntryExtractPath(destinationFolder As String, entryName As String) As String
        Dim sBase As String = If(String.IsNullOrEmpty(destinationFolder), Directory.GetCurrentDirectory(), destinationFolder).Replace("\"c, Path.DirectorySeparatorChar)
        Dim sBaseFull As String = Path.GetFullPath(sBase).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim sTarget As String = Path.GetFullPath(Path.Combine(sBase, entryName))
        If Not sTarget.StartsWith(sBaseFull, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException($"Invalid entry in .ZIP file: {entryName}")
        End If
        Return sTarget
    End Function
    ''' <summary>
    ''' The help PDF is expected next to the executable and is opened through Shell, which relies on
    ''' the file association.
    ''' </summary>
    Public Shared Sub LoadHelpFile()
        Dim sPath As String = Slash(Application.StartupPath) & "BrisazoGuide.pdf"
        If File.Exists(sPath) Then
            Shell(sPath)
        Else
            MessageBox.Show($"Helpfile not found: {sPath}", "Help", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Appends a backslash only when one is missing, so "C:\x" becomes "C:\x\" and "C:\x\" is
    ''' returned unchanged. The separator is a backslash on every platform.
    ''' </summary>
    Public Shared Function Slash(ByVal folder As String) As String
        If Not folder.EndsWith("\") Then folder &= "\"
        Return folder
    End Function

    ' This function makes sure that opening an image does NOT put a lock on the file. This allows your to overwrite the file while the image is open.
    Public Shared Function OpenImageWithoutLocks(path As String) As System.Drawing.Image
        ' ReadAllBytes closes the file before the image is built. The MemoryStream is left open
        ' because an image made with Image.FromStream needs its stream for as long as the image
        ' lives.
        OpenImageWithoutLocks = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(path)))
    End Function

    ' Printing of documents (.pdf)
    Private Shared sPrintDocumentFileName As String
    ''' <summary>
    ''' Stores the name in the shared field and defers the print to a 1 ms WinForms timer, so
    ''' printing runs on the UI thread after the current event handler returns. Two calls before the
    ''' first tick both print the name stored last.
    ''' </summary>
    Public Shared Sub PrintDocument(f As String)
        If Not File.Exists(f) Then Return

        sPrintDocumentFileName = f
        Dim oTimer As New System.Windows.Forms.Timer()
        oTimer.Interval = 1
        AddHandler oTimer.Tick, AddressOf TimerPrint_Tick
        oTimer.Enabled = True
    End Sub
    Private Shared Sub TimerPrint_Tick(sender As Object, e As EventArgs)
        ' The timer is disabled first so that each timer fires only once. Names that do not end in
        ' .PDF, in any case, are ignored without a message.
        DirectCast(sender, System.Windows.Forms.Timer).Enabled = False

        If sPrintDocumentFileName.ToUpper.EndsWith(".PDF") Then
            PrintPDf(sPrintDocumentFileName)
        End If

    End Sub
    Private Shared Sub PrintPDf(f As String)
        ' The PDF is loaded with Spire.Pdf and sent to print through its PrintDocument.
        Dim oPdf As New PdfDocument()
        oPdf.LoadFromFile(f)
        oPdf.PrintDocument.Print()
    End Sub

    ''' <summary>
    ''' Each file is imported with the default SilentOverwrite rule, and the returned names are
    ''' discarded.
    ''' </summary>
    Public Shared Sub ImportResources(files As String())
        For Each ff In files
            ImportResource(ff)
        Next
    End Sub
    Public Shared Function ImportResource(f As String, Optional ir As importRule = importRule.SilentOverwrite, Optional ISO As String = "", Optional ISOFileName As String = "", Optional IsML As Boolean = False) As String
        ' If a fill is imported from the file selection window, the control will receive the filename only. If a file is imported by pasting, the control will receive a full path. The latter case of the 2 needs to be imported to the room folder, while the first case (filename only) does not.
        If f = "" Then Return ""
        ' A value without a backslash (or, under mono, a slash) is taken as a name already in the
        ' room folder and returned unchanged, with no copy.
        If Not f.Contains("\") AndAlso Not f.Contains(Path.DirectorySeparatorChar) Then Return f

        ' Check if the source file exists.
        If Not File.Exists(f) Then Return ""

        ' Check if source file IS already in room folder.
        If Path.GetDirectoryName(localRoomSingleton.Current.CurrentRoomPath().Replace("\"c, Path.DirectorySeparatorChar)) = Path.GetDirectoryName(f) Then Return Path.GetFileName(f)

        ' The default target is the room folder plus the source file's name. The room-folder check
        ' above works because CurrentRoomPath ends with a separator, so its GetDirectoryName is
        ' the room folder itself. With an ISO code, the name comes from ISOFileName instead:
        ' "intro.png" with ISO "NL" becomes "intro_NL.png", placed in the ML folder when IsML is
        ' set.
        Dim sDestitationFile As String = localRoomSingleton.Current.CurrentRoomPath() & Path.GetFileName(f)
        If ISO <> "" Then
            Dim sFN As String = Path.GetFileNameWithoutExtension(ISOFileName)
            Dim sExt As String = Path.GetExtension(ISOFileName)
            Dim sPath As String = localRoomSingleton.Current.CurrentRoomPath()
            If IsML Then
                sPath = localRoomSingleton.Current.CurrentRoomPathML()
            End If
            sDestitationFile = sPath & sFN & "_" & ISO & sExt
        End If

        ' Check if destination file exists.
        If File.Exists(sDestitationFile) Then
            ' Ask lets the user refuse, SilentSkip always refuses, and any other rule,
            ' SilentOverwrite included, falls through to the overwriting copy.
            Select Case ir
                Case importRule.Ask
                    If MessageBox.Show($"A file with the same name already exists: {sDestitationFile}. Overwrite?", "Import resource", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                        Return ""
                    End If
                Case importRule.SilentSkip
                    Return ""
            End Select
        End If

        ' Copy file or overwrite file.
        File.Copy(f, sDestitationFile, True)
        If ir = importRule.Ask Then fontUtils.IsItAFontProcessor(sDestitationFile) 'If we are importing manually, make sure to add fonts to the list.
        ' Returns the source file's own name even when the ISO destination name differs from it.
        Return Path.GetFileName(f)
    End Function

    ''' <summary>
    ''' vFilename is relative to the room folder, and the full path is returned. With mergeExisting,
    ''' the existing lines are appended after content, except those starting with ":AUTOGEN:" in any
    ''' case after trimming. This adds to the caller's list. The file is then recreated and every
    ''' line written. A read error is logged, and writing still proceeds with the lines read so far.
    ''' </summary>
    Public Shared Function RegenerateFile(vFilename As String, content As List(Of String), mergeExisting As Boolean) As String
        vFilename = localRoomSingleton.Current.CurrentRoomPath() & vFilename

        If File.Exists(vFilename) Then
            If mergeExisting Then
                Dim objReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(vFilename)
                Dim sline As String = Nothing

                Try
                    Do
                        sline = objReader.ReadLine()
                        If sline IsNot Nothing Then
                            If Not sline.Trim().ToUpper().StartsWith(":autogen:".ToUpper()) Then 'don't save all the :AUTOGEN: comments...
                                content.Add(sline)
                            End If
                        End If
                    Loop Until sline Is Nothing
                Catch ex As Exception
                    logUtils.Current.log($"An error occured while reading from file ({vFilename}){vbCrLf}Please make sure you have sufficient rights to access this folder.{vbCrLf}{ex.Message}", True)
                Finally
                    objReader.Close()
                    objReader.Dispose()
                End Try
            End If
        End If

        Try
            Dim objFS As FileStream = Nothing
            ' Create truncates the file to empty, so AppendText below writes a fresh file instead
            ' of adding to the old text.
            objFS = System.IO.File.Create(vFilename)
            objFS.Close()
            Dim objWriter As StreamWriter = File.AppendText(vFilename)
            For Each s In content
                objWriter.WriteLine(s)
            Next
            objWriter.Close()
        Catch ex As Exception
            logUtils.Current.log($"An error occured while writing to file ({vFilename}){vbCrLf}Please make sure you have sufficient rights to access this folder.{vbCrLf}{ex.Message}", True)
        End Try

        Return vFilename
    End Function

    ''' <summary>
    ''' Switches are appended in a fixed order; mute and same give "/SERVER /MUTE /SAME". With same,
    ''' a client is started for the same slot right after the server.
    ''' </summary>
    Public Shared Sub StartRoomServer(slot As String, same As Boolean, mute As Boolean, multi As Boolean)
        Dim com As String = "/SERVER"
        If mute Then com &= " /MUTE"
        If multi Then com &= " /MULTI"
        If same Then com &= " /SAME"

        ' It's better not to close the current console until the server reports back OK or not OK.
        StartRoom(com, slot, True)
        ' StartRoom has already called Application.Exit, which returns instead of ending the
        ' process at once, so this client start still runs.
        If same Then StartRoomClient(slot)
    End Sub

    Public Shared Sub StartRoomEditor(slot As String)
        StartRoom("/EDITOR", slot, True)
    End Sub

    Public Shared Sub StartRoomClient(slot As String)
        StartRoom("/CLIENT", slot, True)
    End Sub

    Public Shared Sub StartRoom(arguments As String, slot As String, doClose As Boolean)
        Dim p As String = Application.ExecutablePath
        ' The slot follows "/SLOT" after a semicolon: "/EDITOR" with slot "2" gives "/EDITOR
        ' /SLOT;2". Only when both inputs are empty are no arguments passed; an empty slot alone
        ' still gives "/EDITOR /SLOT;".
        Dim a As String = String.Format("{0} {1}{2}{3}", arguments, "/SLOT", ";"c, slot)
        If arguments = "" And slot = "" Then a = ""
        ' Under mono the exe is started through mono itself.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            a = $"""{p}"" {a}"
            p = "mono"
        End If
        Try
            Process.Start(p, a)
            ' The current instance exits only after Process.Start succeeded. A failed start is
            ' logged and this instance keeps running.
            If doClose Then
                Application.Exit()
            End If
        Catch ex As Exception
            logUtils.Current.log($"An error occured while starting ({p}){vbCrLf}Please make sure you have sufficient rights to access this folder.{vbCrLf}{ex.Message}", True)
        End Try
    End Sub

    ''' <summary>
    ''' Quotes are stripped, and the default result is the room path plus the whole value, including
    ''' any ";text" suffix. When the room has languages and rl is given, "&lt;ML
    ''' folder&gt;&lt;name&gt;_&lt;ISO&gt;&lt;ext&gt;" is tried: "logo.png;Hi" with ISO "FR" gives
    ''' "&lt;ML&gt;logo_FR.png;Hi" if that file exists. Otherwise the default result is kept.
    ''' </summary>
    Public Shared Function GetRoomResource(value As String, Optional rl As roomLanguage = Nothing) As String
        Dim sReturn As String = ""
        Try
            If value.Contains(Chr(34)) Then value = value.Replace(Chr(34), "")
            sReturn = localRoomSingleton.Current.CurrentRoomPath() & value

            If localRoomSingleton.Current.SupportedLanguages.Count > 0 And rl IsNot Nothing Then
                Dim sFile As String = value
                Dim sText As String = ""
                If sFile.Contains(";") Then
                    sFile = value.Split(";")(0)
                    sText = value.Split(";")(1).Trim()
                End If

                Dim sPath As String = localRoomSingleton.Current.CurrentRoomPathML
                Dim sFN As String = Path.GetFileNameWithoutExtension(sFile)
                Dim sExt As String = Path.GetExtension(sFile)
                Dim sTry As String = String.Format("{0}{1}_{2}{3}", sPath, sFN, rl.lang.ISO, sExt)
                If File.Exists(sTry) Then
                    sReturn = sTry
                    If sText <> "" Then sReturn &= ";" & sText
                End If
            End If
        Catch ex As Exception
            logUtils.Current.log($"ERROR in function getRoomResource: {ex.Message}, {value}", False)
        End Try

        Return sReturn
    End Function
    ''' <summary>
    ''' Only a bare name without a backslash counts as a room resource that may be deleted. The text
    ''' box is cleared in every case, whatever the user answers.
    ''' </summary>
    Public Shared Sub ClearFileFromTextbox(e As System.Windows.Forms.TextBox)
        If e.Text <> "" Then
            If Not e.Text.Contains("\") Then
                Dim sPath As String = localRoomSingleton.Current.CurrentRoomPath() & e.Text
                If File.Exists(sPath) Then
                    If MessageBox.Show($"Also remove file from resources? ({e.Text})", "Remove file?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        File.Delete(sPath)
                    End If
                End If
            End If
        End If
        e.Text = ""
    End Sub
    ''' <summary>
    ''' Returns False on cancel at either dialog or on a save into the room folder. The file name is
    ''' "&lt;room&gt;.&lt;Full|NoMovies|ScriptsOnly&gt;.&lt;yyyyMMdd HHmm&gt;.zip", and ImportRoom
    ''' reads its second part back to choose a full or partial import.
    ''' </summary>
    Public Shared Function SaveRoom() As Boolean
        ' Make sure the default folder exists...
        If lastSaveFolder = "" Then lastSaveFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Not Directory.Exists(lastSaveFolder) Then Directory.CreateDirectory(lastSaveFolder)

        ' Ask what type of room export to use
        Dim formX As New formSaveRoom
        formX.ShowDialog()
        Dim st As RoomExportStyles = formX.chosenRoomExportStyle
        If st = RoomExportStyles.Cancel Then Return False

        ' Define the save file dialog and it's options.
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "ZIP files (*.zip)|*.zip"
        sfd.Title = "Export room..."
        sfd.InitialDirectory = lastSaveFolder
        ' No overwrite prompt here, because ZipFolder asks before replacing an existing archive.
        sfd.OverwritePrompt = False

        ' Generate filename.
        Dim sExt As String = "Full"
        Select Case formX.chosenRoomExportStyle
            Case RoomExportStyles.Complete
                sExt = "Full"
            Case RoomExportStyles.ExccludeMovies
                sExt = "NoMovies"
            Case RoomExportStyles.ScriptsOnly
                sExt = "ScriptsOnly"
        End Select
        Dim sFileName As String = String.Format("{0}.{1}.{2}.zip", formatUtils.stripInvalidFilenameChars(localRoomSingleton.Current.RoomName), sExt, DateTime.Now.ToString("yyyyMMdd HHmm"))
        sfd.FileName = sFileName

        ' Check user response
        If sfd.ShowDialog() <> DialogResult.OK Then Return False

        ' Update settings to keep track of the last used folder.
        lastSaveFolder = Path.GetDirectoryName(sfd.FileName)

        ' Don't let user save the zip file in it's own folder.
        If Path.GetDirectoryName(sfd.FileName).ToUpper() = Path.GetDirectoryName(localRoomSingleton.Current.CurrentRoomPath().Replace("\"c, Path.DirectorySeparatorChar)).ToUpper Then
            ' Both directories are compared in upper case, so differences in letter case do not
            ' get past this check.
            MessageBox.Show("Can't save a ZIP file in the room folder itself.", "Export room", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Save the room to file.
        Dim fn As String = sfd.FileName
        ' The extension check is case-sensitive; only a name that does not end in lower-case
        ' ".zip" gets one appended.
        If Not fn.EndsWith(".zip") Then fn &= ".zip"
        Return SaveRoomFile(st, fn)
    End Function
    ''' <summary>
    ''' Writes a ScriptsOnly export, which holds only ERS, XML and extensionless files, into
    ''' "&lt;ZIP folder&gt;\Backups\" with a "Backup." prefix. No dialogs are shown unless an
    ''' archive with the same name from the same minute already exists.
    ''' </summary>
    Public Shared Function SaveRoomBackup() As Boolean
        ' Export complete backup
        Dim st As RoomExportStyles = RoomExportStyles.ScriptsOnly
        Dim sFileName As String = String.Format("Backup.{0}.{1}.{2}.zip", formatUtils.stripInvalidFilenameChars(localRoomSingleton.Current.RoomName), "ScriptsOnly", DateTime.Now.ToString("yyyyMMdd HHmm"))
        Dim sFolder As String = GetZIPfilePath() & "Backups\"
        If Not Directory.Exists(sFolder) Then Directory.CreateDirectory(sFolder)

        'Save the room to file.
        Return SaveRoomFile(st, sFolder & sFileName)
    End Function
    ''' <summary>
    ''' Returns False on any zip failure or exception. AddFontsToRoom changes the room folder itself
    ''' before any archive is built, so its font deletions and copies remain even if zipping fails.
    ''' </summary>
    Private Shared Function SaveRoomFile(iZipType As RoomExportStyles, fName As String) As Boolean
        Try
            ' Show Hourglass cursor
            Cursor.Current = Cursors.WaitCursor

            ' Complete orphan fonts and delete unused files.
            AddFontsToRoom()

            'Save the room to file.
            Select Case iZipType
                Case RoomExportStyles.Complete
                    If Not ZipFolder(localRoomSingleton.Current.CurrentRoomPath(), fName) Then
                        Return False
                    End If
                Case RoomExportStyles.ExccludeMovies
                    Dim ft As New List(Of String)
                    ' These upper-case extensions are dropped from the export; everything else at
                    ' the top level of the room folder is kept.
                    ft.Add("AVI")
                    ft.Add("MP4")
                    ft.Add("MOV")

                    If Not AdvancedZipFolder(localRoomSingleton.Current.CurrentRoomPath(), fName, ft, False) Then
                        Return False
                    End If
                Case RoomExportStyles.ScriptsOnly
                    ' With invert set, only ERS and XML files and the action scripts (no extension) are exported.
                    Dim ft As New List(Of String)
                    ft.Add("ERS")
                    ft.Add("XML")
                    ft.Add("")

                    If Not AdvancedZipFolder(localRoomSingleton.Current.CurrentRoomPath(), fName, ft, True) Then
                        Return False
                    End If
            End Select
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            logUtils.Current.log($"The room could not be saved to {fName}.{vbCrLf}Error: {ex.Message}", True)
            Return False
        Finally
            ' Show default cursor
            Cursor.Current = Cursors.Default
        End Try
        Return True
    End Function
    Public Shared Function ImportRoom() As Boolean
        ' Refresh the demo room file
        RefreshDemoFile()

        ' Define open file dialog
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "ZIP files (*.zip)|*.zip"
        ofd.Title = "Import room..."
        ofd.InitialDirectory = FileUtils.GetZIPfilePath()

        ' Check user response
        If ofd.ShowDialog() <> DialogResult.OK Then Return False

        Dim fn As String = ofd.FileName

        ' Don't let user open a zipped file to somewhere in the room folder itself.
        If Path.GetDirectoryName(ofd.FileName).ToUpper() = Path.GetDirectoryName(localRoomSingleton.Current.CurrentRoomPath().Replace("\"c, Path.DirectorySeparatorChar)).ToUpper Then
            MessageBox.Show("Can't open a ZIP file from the room folder itself.", "Export room", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Empty room folder if necesary.
        Dim bFullImport As Boolean = True
        ' The export mode is taken from the second dot-separated part of the file name:
        ' "Lab.NoMovies.<stamp>.zip" gives "NoMovies", a partial import that keeps the current
        ' room files and overwrites them with the archive's files. Any other part, such as "Full",
        ' means a full import that deletes the room first.
        Dim sName As String = Path.GetFileName(fn)
        If sName.Contains(".") Then
            Dim rt = sName.Split(".")(1)
            Select Case rt.ToUpper()
                Case "NoMovies".ToUpper()
                    bFullImport = False
                Case "ScriptsOnly".ToUpper()
                    bFullImport = False
                Case Else
            End Select
        End If
        If bFullImport = True Then
            ' The import stops if the room could not be deleted, so a full import never unpacks
            ' over old files.
            If Not formScriptEditor.DeleteRoom() Then
                MessageBox.Show("Import aborted.", "Import room", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        ' Import zip file.
        If UnZipRoomFolder(fn, localRoomSingleton.Current.CurrentRoomPath()) Then
            ' IMPORTANT: Because we've just messed with the room, we must reload it fully.
            localRoomSingleton.Reload()

            ' This reminder is shown only after the archive was extracted and the room reloaded.
            MessageBox.Show("After importing a room, please remember to:" & vbCrLf & vbCrLf &
                            " - Make sure all computers run the same version of Brisazo Software" & vbCrLf & vbCrLf &
                            " - Make sure all computers have power saving settings and screensavers disabled" & vbCrLf & vbCrLf &
                            " - When using different fonts, make sure all computers have the proper fonts installed",
                            "Import room", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return True
        Else
            MessageBox.Show("Import aborted.", "Unzip failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function
    Public Shared Function RefreshDemoFile() As Boolean
        Dim b = False
        ' The demo archive is expected next to the executable and is extracted again on each call,
        ' overwriting files that already exist.
        Dim TargetZipFile As String = Slash(Path.GetDirectoryName(Application.ExecutablePath)) & "DemoProjects.zip"
        ' Demo projects are extracted into the ZIP folder so they show up in the import dialog.
        ' ImportRoom ignores the result. An installation without demo projects has nothing to extract.
        If File.Exists(TargetZipFile) AndAlso FileUtils.SimpleUnZipFolder(TargetZipFile, FileUtils.GetZIPfilePath) Then b = True
        Return b
    End Function
    ''' <summary>
    ''' Clears the six font file types from the top of the room folder, then copies in a font file
    ''' for each distinct used font name that resolves through FontFileNameFinder. Fonts that are no
    ''' longer used therefore drop out of the room, and the remaining copies come from the installed
    ''' fonts.
    ''' </summary>
    Private Shared Sub AddFontsToRoom()
        'First, remove all used ttf fonts from the room folder to prevent double versions from getting used
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.TTF")
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.OTF")
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.TTC")
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.FON")
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.PFB")
        DeleteFileExtentionFromPath(localRoomSingleton.Current.CurrentRoomPath(), "*.PFM")

        'Secondly, add all used fonts to the room and export them
        For Each F In localRoomSingleton.Current.UsedFontList().Distinct
            ' An empty result from FontFileNameFinder fails File.Exists, so unresolved fonts are
            ' skipped.
            Dim FP As String = FontFileNameFinder(F) 'Get full path-filename at this point
            If File.Exists(FP) Then
                ImportResource(FP, importRule.SilentOverwrite)
            End If
        Next
    End Sub
    ''' <summary>
    ''' e is a search pattern such as "*.TTF", and only the top level of p is searched.
    ''' </summary>
    Private Shared Sub DeleteFileExtentionFromPath(p As String, e As String)
        For Each File As String In IO.Directory.GetFiles(p, e)
            IO.File.Delete(File)
        Next
    End Sub
    ''' <summary>
    ''' Looks up the machine-wide Windows font registry key and takes the first value name that
    ''' starts with fontname. "Arial" matches "Arial (TrueType)", but it can also match "Arial Black
    ''' (TrueType)", whichever is listed first. The value is joined to the system Fonts folder. If
    ''' nothing is found, FileName stays "", the joined path is the folder itself, File.Exists fails
    ''' and "" is returned.
    ''' </summary>
    Public Shared Function FontFileNameFinder(fontname As String) As String
        Dim FontFolderPath As String = Slash(Environment.GetFolderPath(Environment.SpecialFolder.Fonts))
        Dim FileName As String = ""
        Try
            Dim Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Fonts")
            If Reg IsNot Nothing Then

                For Each a As String In Reg.GetValueNames
                    If a.StartsWith(fontname) Then
                        FileName = Reg.GetValue(a).ToString
                        Exit For
                    End If
                Next
            End If
        Catch : End Try

        Dim FullPath As String = FontFolderPath & FileName
        If File.Exists(FullPath) Then Return FullPath
        Return ""
    End Function
End Class
