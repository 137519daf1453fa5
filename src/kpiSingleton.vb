Imports System.IO
Imports System.Xml.Serialization

Public Class kpiSingleton
    ''' <summary>
    ''' Cached collection; Nothing means not yet loaded, and reloadKpiFile resets it to force a
    ''' fresh read from disk.
    ''' </summary>
    Shared _Current As sessionRecords

    Public Shared Function Current() As sessionRecords
        If _Current Is Nothing Then
            ' Starts as an empty collection, so a missing file or a failed read leaves an empty
            ' list rather than Nothing; a failure is only logged.
            _Current = New sessionRecords

            Dim filePath As String = getFileName()
            If File.Exists(filePath) Then
                Dim reader As StreamReader = New StreamReader(filePath)
                Try
                    ' The serializer type comes from the empty instance just made, so the file
                    ' must hold a sessionRecords document.
                    Dim serializer As XmlSerializer = New XmlSerializer(_Current.GetType)
                    _Current = serializer.Deserialize(reader)
                Catch ex As Exception
                    logUtils.Current.log($"An error occured while reading from file ({filePath})" + vbCrLf + "Please make sure you have sufficient rights to access this folder." + vbCrLf + ex.Message, True)
                Finally
                    reader.Close()
                End Try
            End If
        End If
        Return _Current
    End Function

    ''' <summary>
    ''' Header names for the session CSV; their order must match the 24 values getKpiList adds per
    ''' record, or the columns shift.
    ''' </summary>
    Private Shared Function getKpiFields() As List(Of String)
        Dim l As New List(Of String)
        l.Add("UniqueGameID")
        l.Add("Created")
        l.Add("LastModified")
        l.Add("UniqueRoomID")
        l.Add("RoomName")
        l.Add("NumberOfPlayers")
        l.Add("StartTime")
        l.Add("StopTime")
        l.Add("MinutesElapsed")
        l.Add("GameResult")
        l.Add("Year")
        l.Add("Quarter")
        l.Add("Month")
        l.Add("DayOfWeek")
        l.Add("Hour")
        l.Add("Custom1")
        l.Add("Custom2")
        l.Add("Custom3")
        l.Add("Custom4")
        l.Add("Custom5")
        l.Add("Custom6")
        l.Add("Custom7")
        l.Add("Custom8")
        l.Add("Custom9")

        Return l
    End Function

    Public Shared Sub reloadKpiFile()
        _Current = Nothing
        ' Calling Current only forces the load; the returned value is not used.
        Dim configTemp As sessionRecords = Current()
    End Sub

    ''' <summary>
    ''' Deletes the file only; the cached collection stays in memory, so the next saveKpiFile writes
    ''' it back.
    ''' </summary>
    Public Shared Sub removeKpiFile()
        Dim filePath As String = getFileName()
        If File.Exists(filePath) Then
            File.Delete(filePath)
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole collection over the file, with the records that other processes (the
    ''' servers of other rooms) saved there since; another room's records are taken as the file
    ''' has them, as only its own server changes them. One save at a time holds the lock on
    ''' SESSIONS.XML.LOCK, and the file is written beside and then put in place, so a reader never
    ''' meets half a file. On failure it waits one second and tries once more. A second failure is
    ''' dropped without a message.
    ''' </summary>
    Public Shared Sub saveKpiFile(Optional retrySave As Boolean = True)

        'make sure configuration is not empty and save in file
        Dim l As sessionRecords = kpiSingleton.Current()

        Dim filePath As String = getFileName()
        ' The lock file is opened with shared access so every process can open it; exclusion comes
        ' from the one-byte Lock below, which throws while another process holds that byte and so
        ' sends control to the retry.
        Dim lock As FileStream = New FileStream(filePath & ".LOCK", FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        Dim writer As StreamWriter = Nothing
        Try
            lock.Lock(0, 1)
            ' The reload comes after the lock is taken, so the file read is the latest and no
            ' other saver can write between this read and the replace; l still holds the cache
            ' from before.
            reloadKpiFile()
            ' Example: the cache holds A (this room) and B (another room, older copy); the file
            ' holds B (newer) and C. B is dropped here because the file has it and it is not this
            ' room's; A stays even if the file has it, so this room's copy wins.
            l.sessionRecordItems.RemoveAll(Function(x) _Current.sessionRecordItems.Exists(Function(y) y.ID = x.ID) AndAlso x.roomGUID <> localRoomSingleton.Current.GUID)
            ' Then each file record whose ID the cache lacks is added, giving A, the file's B and
            ' C; records only in the cache are kept.
            l.sessionRecordItems.AddRange(_Current.sessionRecordItems.Where(Function(x) Not l.sessionRecordItems.Exists(Function(y) y.ID = x.ID)).ToList)
            _Current = l
            ' Written to a .NEW file first; File.Replace swaps it over the existing file, and
            ' File.Move puts it in place on the first save.
            writer = New StreamWriter(filePath & ".NEW")
            Dim serializer As XmlSerializer = New XmlSerializer(_Current.GetType)
            serializer.Serialize(writer, _Current)
            writer.Close()
            If File.Exists(filePath) Then File.Replace(filePath & ".NEW", filePath, Nothing) Else File.Move(filePath & ".NEW", filePath)

        Catch ex As Exception
            ' Puts the cache back, since a failure after reloadKpiFile would otherwise leave
            ' _Current holding only the file's records.
            _Current = l
            ' The lock stream is closed before the retry so its byte lock is released and the
            ' second call can take it.
            lock.Close()
            If retrySave Then
                System.Threading.Thread.Sleep(1000)
                saveKpiFile(False)
            End If
        Finally
            writer?.Close()
            lock.Close()

        End Try

    End Sub

    ''' <summary>
    ''' SESSIONS.XML sits in the base rooms folder, not in a slot folder, so every room reads and
    ''' writes the same file; the folder is created if missing.
    ''' </summary>
    Public Shared Function getFileName() As String
        Dim RoomBase As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath())
        If Not Directory.Exists(RoomBase) Then Directory.CreateDirectory(RoomBase)
        Dim filePath As String = String.Concat(RoomBase, "SESSIONS.XML")
        Return filePath
    End Function

    Public Shared Function newRoomSession() As sessionRecord
        ' The record gets the local room's GUID and name, and the collection is saved before the
        ' record is returned.
        Dim r As sessionRecord = New sessionRecord(localRoomSingleton.Current().GUID, localRoomSingleton.Current().RoomName)
        saveKpiFile()
        Return r
    End Function

    ''' <summary>
    ''' Remove then Add moves the record to the end of the list, or just appends it if it was not
    ''' there; nothing is saved here.
    ''' </summary>
    Private Shared Sub updateSessionRecord(ByVal r As sessionRecord)
        Current.sessionRecordItems.Remove(r)
        Current.sessionRecordItems.Add(r)
    End Sub

    Public Shared Function startRoomSession(ByVal r As sessionRecord) As sessionRecord

        ' Without a record a new one is made, which already saves once; the save below then writes
        ' the started state.
        If r Is Nothing Then
            r = newRoomSession()
        End If

        r.StartRoom()
        updateSessionRecord(r)
        saveKpiFile()

        Return r

    End Function

    Public Shared Function finishRoomSession(ByVal r As sessionRecord, ByVal roomResult As sessionRoomResult)

        If r Is Nothing Then
            Return Nothing
        End If

        ' Only an unfinished record is finished and saved; a record that already has a result is
        ' returned unchanged, so a second call keeps the first result.
        If r.roomResult = sessionRoomResult.Unfinished Then
            r.FinishRoom(roomResult)
            updateSessionRecord(r)
            saveKpiFile()
        End If

        Return r

    End Function

    ''' <summary>
    ''' Changes only the cache; the value reaches the file at the next saveKpiFile.
    ''' </summary>
    Public Shared Function updateCustomVariable(ByVal r As sessionRecord, sKpiSlot As Integer, sVarValue As Object) As sessionRecord
        r.updateCustomVariable(sKpiSlot, sVarValue)
        updateSessionRecord(r)
        Return r
    End Function

    ''' <summary>
    ''' Like updateCustomVariable, the count stays in memory until the next save.
    ''' </summary>
    Public Shared Function IncreaseScriptCountStats(ByVal r As sessionRecord, scriptGUID As String) As sessionRecord
        r.increaseScriptCountStats(scriptGUID)
        updateSessionRecord(r)
        Return r
    End Function

    Public Shared Sub exportCounters()

        ' The default name carries the export time down to the minute; OverwritePrompt asks before
        ' an existing file is replaced.
        Dim startFilename As String = $"Brisazo Software counter statistics.{DateTime.Now.ToString("yyyyMMdd HHmm")}.csv"
        Dim folder As String = String.Concat(FileUtils.Slash(FileUtils.GetZIPfilePath()), "Statistics\")

        If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)

        Dim diag As SaveFileDialog = New SaveFileDialog
        diag.Filter = "CSV files (*.csv)|*.csv"
        diag.Title = "Export counter statistics records..."
        diag.InitialDirectory = folder
        diag.OverwritePrompt = True
        diag.FileName = startFilename

        ' Writing happens only when the user confirms; on a write failure the routine warns and
        ' exits before trying to open the file.
        If diag.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim kpiList As List(Of String) = getCounterList()

            Try

                System.IO.File.WriteAllLines(diag.FileName, kpiList, System.Text.Encoding.UTF8)

            Catch ex As Exception
                MessageBox.Show($"Could not export file {diag.FileName}." & vbCrLf & "Target file may be in use. Please close Microsoft Excel first.", "Export error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub

            End Try
            Try
                ' Opens the written CSV with the application the system associates with .csv; a
                ' failure here is ignored because the file is already written.
                System.Diagnostics.Process.Start(diag.FileName)
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same flow as exportCounters, with one line per session record taken from getKpiList.
    ''' </summary>
    Public Shared Sub exportSessions()

        Dim startFilename As String = $"Brisazo Software session statistics.{DateTime.Now.ToString("yyyyMMdd HHmm")}.csv"
        Dim folder As String = String.Concat(FileUtils.Slash(FileUtils.GetZIPfilePath()), "Statistics\")

        If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)

        Dim diag As SaveFileDialog = New SaveFileDialog
        diag.Filter = "CSV files (*.csv)|*.csv"
        diag.Title = "Export session statistics records..."
        diag.InitialDirectory = folder
        diag.OverwritePrompt = True
        diag.FileName = startFilename

        If diag.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim kpiList As List(Of String) = getKpiList()

            Try

                System.IO.File.WriteAllLines(diag.FileName, kpiList, System.Text.Encoding.UTF8)

            Catch ex As Exception
                MessageBox.Show($"Could not export file {diag.FileName}." & vbCrLf & "Target file may be in use. Please close Microsoft Excel first.", "Export error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub

            End Try
            Try
                System.Diagnostics.Process.Start(diag.FileName)
            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Shared Function getCounterList() As List(Of String)

        Dim sep As String = ","
        Dim sepEnding As String = ""
        ' The header has no {0} placeholder, so String.Format below returns it unchanged; like
        ' each value line, it ends in a trailing comma.
        Dim fieldString As String = $"UniqueGameID{sep}UniqueRoomID{sep}RoomName{sep}StartTime{sep}GameResult{sep}CounterName{sep}CounterValue{sep}"
        Dim myList As List(Of String) = New List(Of String)
        myList.Add(String.Format(fieldString, sep))


        For Each v As sessionValueLine In kpiSingleton.Current.getSessionValueCollection()
            ' Only the room name and counter name are quoted, with inner quotes doubled; a Nothing
            ' name gives an empty quoted field.
            Dim valueString As String = $"{v.gameID}{sep}{v.roomGUID.ToString}{sep}""{v.roomName?.Replace("""", """""")}""{sep}{v.gameDate.ToString}{sep}{utils.getRoomResult(v.roomResult)}{sep}""{v.valueName?.Replace("""", """""")}""{sep}{v.value}{sep}"
            valueString += sepEnding
            myList.Add(valueString)
        Next

        Return myList

    End Function

    Private Shared Function getKpiList() As List(Of String)

        Dim sep As String = ","
        Dim sepEnding As String = ""


        Dim i As Integer = 1
        Dim fl As String = ""
        Dim fv As String = ""
        For Each s As String In kpiSingleton.getKpiFields
            ' Builds "UniqueGameID{0}Created{0}..." so the Format call below puts the separator
            ' after every name, the last one included.
            fl = fl & s & "{0}"
            fv = fv & "{" & i & "}" & "{0}"
        Next

        fl = fl & sepEnding
        fv = fv & sepEnding

        Dim rl As List(Of String) = New List(Of String)

        Dim fieldString As String = fl
        rl.Add(String.Format(fieldString, sep))


        For Each p In kpiSingleton.Current.sessionRecordItems
            Dim kl As List(Of String) = New List(Of String)

            kl.Add(p.ID)
            kl.Add(p.recordCreated.ToString)
            kl.Add(p.recordLastModified.ToString)
            kl.Add(p.roomGUID.ToString)
            kl.Add(p.roomName)
            kl.Add(p.numberOfPlayers.ToString)
            kl.Add(p.roomStartTime.ToString)
            kl.Add(p.roomStopTime.ToString)
            kl.Add(p.roomElapsedMinutes.ToString)
            kl.Add(utils.getRoomResult(p.roomResult))
            kl.Add(p.roomStartTime.Year.ToString)
            ' Quarter from the month: August gives (8 - 1) \ 3 + 1 = 3, and December gives 4.
            kl.Add(CStr((p.roomStartTime.Month - 1) \ 3 + 1))
            kl.Add(p.roomStartTime.Month.ToString)
            kl.Add(p.roomStartTime.DayOfWeek.ToString)
            kl.Add(p.roomStartTime.Hour.ToString)
            kl.Add(utils.getStringFromObject(p.customValue1))
            kl.Add(utils.getStringFromObject(p.customValue2))
            kl.Add(utils.getStringFromObject(p.customValue3))
            kl.Add(utils.getStringFromObject(p.customValue4))
            kl.Add(utils.getStringFromObject(p.customValue5))
            kl.Add(utils.getStringFromObject(p.customValue6))
            kl.Add(utils.getStringFromObject(p.customValue7))
            kl.Add(utils.getStringFromObject(p.customValue8))
            kl.Add(utils.getStringFromObject(p.customValue9))

            Dim valueString As String = ""
            For Each v As String In kl
                ' Every value is quoted with inner quotes doubled, so a"b becomes "a""b"; a
                ' Nothing value gives an empty quoted field.
                Dim valObj As String = $"""{v?.Replace("""", """""")}""{sep}"
                valueString = valueString + valObj + sepEnding
            Next

            rl.Add(valueString)
        Next

        Return rl

    End Function

    ''' <summary>
    ''' Builds a table of the first ten session fields only, without the derived date parts and
    ''' custom values of the CSV export.
    ''' </summary>
    Public Shared Function getKpiDataSet() As DataSet

        Dim dt As DataTable = New DataTable("dtErsKPI")

        dt.Columns.Add("UniqueGameID", System.Type.GetType("System.String"))
        dt.Columns.Add("Created", System.Type.GetType("System.DateTime"))
        dt.Columns.Add("LastModified", System.Type.GetType("System.DateTime"))
        dt.Columns.Add("UniqueRoomID", System.Type.GetType("System.String"))
        dt.Columns.Add("RoomName", System.Type.GetType("System.String"))
        dt.Columns.Add("NumberOfPlayers", System.Type.GetType("System.String"))
        dt.Columns.Add("StartTime", System.Type.GetType("System.DateTime"))
        dt.Columns.Add("StopTime", System.Type.GetType("System.DateTime"))
        dt.Columns.Add("MinutesElapsed", System.Type.GetType("System.Int32"))
        dt.Columns.Add("GameResult", System.Type.GetType("System.String"))

        For Each p In kpiSingleton.Current.sessionRecordItems

            Dim res As String = utils.getRoomResult(p.roomResult)

            ' Values go in column order; the DataTable converts each one to its column's type, and
            ' a value it cannot convert throws.
            dt.Rows.Add(p.ID, p.recordCreated, p.recordLastModified, p.roomGUID.ToString, p.roomName, p.numberOfPlayers, p.roomStartTime, p.roomStopTime, p.roomElapsedMinutes, res)
        Next


        ' Create the DataSet and add the DataTable to it
        Dim ds As DataSet = New DataSet("dsErsKPI")
        ds.Tables.Add(dt)

        Return ds

    End Function


    ''' <summary>
    ''' Returns an empty string for Nothing, else the object's ToString.
    ''' </summary>
    Private Shared Function gc(o As Object) As String
        Dim res As String = ""
        If o IsNot Nothing Then
            res = o.ToString
        End If
        Return res
    End Function


End Class
