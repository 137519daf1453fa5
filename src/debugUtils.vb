''' <summary>
''' Builds a debug report. Files in the base rooms folder, one archive per numbered slot folder and
''' an archive of the log folder are gathered in a temporary folder, which is then zipped to a path
''' the user picks. Returns that path, or an empty string if the save dialog is cancelled.
''' </summary>
Public Class debugUtils

    Private Shared Function getDebugDumpFolder() As String
        ' DEBUG\ is appended directly to the zip path, so it lands under whatever folder that path
        ' names; the folder is created on first use.
        Dim result As String = FileUtils.GetZIPfilePath & "DEBUG\"
        If Not IO.Directory.Exists(result) Then IO.Directory.CreateDirectory(result)
        Return result
    End Function

    Public Shared Function debugDump() As String
        'create a temporary folder in the TEMP folder
        Dim tempFolder As String = FileUtils.GetErsTempDebugFolder(True)

        'start the export dialog, put it on DATA, SAVED_ZIP\DEBUG folder by default
        Dim defaultFolder As String = getDebugDumpFolder()
        Dim defaultName As String = String.Format("{0}.{1}.zip", "DEBUG", Date.Now.ToString("yyyyMMdd HHmm"))

        Dim saveFileDialog As New SaveFileDialog With {
            .Filter = "ZIP files (*.zip)|*.zip",
            .Title = "Export debug report",
            .InitialDirectory = defaultFolder,
            .OverwritePrompt = False,
            .FileName = defaultName 'set default filename
        }
        ' Cancelling the dialog returns an empty string before anything is copied or zipped.
        If Not (saveFileDialog.ShowDialog() = DialogResult.OK) Then Return ""
        defaultFolder = FileUtils.Slash(IO.Path.GetDirectoryName(saveFileDialog.FileName))
        defaultName = saveFileDialog.FileName
        ' The check is case-sensitive: a chosen name ending in .ZIP becomes name.ZIP.zip.
        If Not defaultName.EndsWith(".zip") Then defaultName &= ".zip"

        'Get base rooms path
        Dim baseRoomsPath As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath)

        'Copy ERS root stuff
        For Each fi As IO.FileInfo In New IO.DirectoryInfo(baseRoomsPath).GetFiles
            Dim target As String = tempFolder & IO.Path.GetFileName(fi.FullName)
            fi.CopyTo(target, True)
        Next

        'Export each slot
        For Each folder As String In IO.Directory.GetDirectories(FileUtils.GetBaseRoomsPath)
            Dim di As New IO.DirectoryInfo(folder)
            ' Only folders with numeric names are treated as slots, e.g. folder 3 becomes Slot
            ' 3.zip, zipped with ERS and XML passed as the extension list.
            If IsNumeric(di.Name) Then
                Dim slot As Integer = CInt(di.Name)
                Dim slotName As String = String.Format("{0}Slot {1}.zip", tempFolder, slot)

                Dim extensions As New List(Of String)
                extensions.Add("ERS")
                extensions.Add("XML")
                FileUtils.AdvancedZipFolder(folder, slotName, extensions, True)
            End If
        Next

        'Export logfiles
        Dim logfilesName As String = String.Format("{0}Logs.zip", tempFolder)
        FileUtils.AdvancedZipFolder(logUtils.getLogfileDir, logfilesName, Nothing, False)


        'Zip the folder and remove the temporary zip file
        If FileUtils.ZipFolder(tempFolder, defaultName) Then
            Try
                IO.Directory.Delete(tempFolder, True)
            Catch ex As Exception
                logUtils.Current.log(String.Format("Something went wrong while removing temporary files." & vbCrLf & "Error: " & ex.Message), True)
            End Try
        End If

        'return the path of the report
        Return defaultName
    End Function

End Class
