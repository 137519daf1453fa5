' Saves and restores a room session's running state as XML, using one file per startup slot in the
' base rooms path. SaveRoomSnapshot deletes any existing file and then serializes the whole
' object. LoadRoomSnapshot deserializes that file, or returns a fresh default snapshot when the
' file is missing or cannot be read. Variables are kept as a list of name/value objects, and
' getVariables and setVariables convert between that list and a dictionary. File errors are logged
' rather than thrown.
Imports System.Xml.Serialization
Imports System.IO

Public Class roomSessionSnapshot

    Public Property roomActive As Boolean
    Public Property roomPaused As Boolean
    Public Property savedRemoteIP As String
    Public Property SecondsElapsed As Integer
    Public Property activeKpiRecord As sessionRecord
    Public Property processedRoomHintsTimedGUID As List(Of String)
    Public Property variables As List(Of variable)

    Public Property ClueStrikeThroughGUIDs As List(Of String)

    ''' <summary>
    ''' Dictionary.Add throws if two stored variables share a name, and iterating fails if variables
    ''' was never set.
    ''' </summary>
    Function getVariables() As Dictionary(Of String, Object)
        Dim res As New Dictionary(Of String, Object)
        For Each v In Me.variables
            res.Add(v.Name, v.Value)
        Next

        Return res
    End Function

    ''' <summary>
    ''' Replaces the whole list; any earlier entries are discarded rather than merged.
    ''' </summary>
    Sub setVariables(ByVal d As Dictionary(Of String, Object))
        If Not Me.variables Is Nothing Then
            Me.variables = Nothing
        End If

        Me.variables = New List(Of variable)

        For Each pair As KeyValuePair(Of String, Object) In d
            Dim v As New variable
            v.Name = pair.Key
            v.Value = pair.Value

            Me.variables.Add(v)
        Next


    End Sub

    Public Shared Sub SaveRoomSnapshot(ByVal rs As roomSessionSnapshot)
        Dim filename As String = generateFileName()
        Dim writer As System.IO.StreamWriter = Nothing
        Try
            ' The previous snapshot is deleted before writing, so if serialization then fails, no
            ' snapshot remains on disk.
            filename = getFileName(True) 'First delete any saved position

            'now save position
            writer = New System.IO.StreamWriter(filename)

            Dim x As New XmlSerializer(rs.GetType)
            x.Serialize(writer, rs)
            writer.Close()

        Catch ex As Exception
            logUtils.Current.log("An error occured while writing to file (" & filename & ")" & vbCrLf &
                                 "Please make sure you have sufficient rights to access this folder." & vbCrLf &
                                 ex.Message, True)
        Finally
            ' Closes the writer when an exception skipped the Close inside the Try block.
            If writer IsNot Nothing Then writer.Close()
        End Try
    End Sub

    Public Shared Function LoadRoomSnapshot() As roomSessionSnapshot
        Dim tmp As New roomSessionSnapshot
        Dim filename As String = getFileName(False)
        If IO.File.Exists(filename) Then
            Dim reader As System.IO.StreamReader = Nothing
            Try
                reader = New System.IO.StreamReader(filename)

                Dim x As New XmlSerializer(tmp.GetType)
                ' If deserialization throws, tmp stays the default instance created above.
                tmp = CType(x.Deserialize(reader), roomSessionSnapshot)

            Catch ex As Exception
                logUtils.Current.log("An error occured while reading from file (" & filename & ")" & vbCrLf &
                                     "Please make sure you have sufficient rights to access this folder." & vbCrLf &
                                     ex.Message, True)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try


        End If

        Return tmp
    End Function

    Private Shared Function getFileName(ByVal removeFileIfExists As Boolean) As String
        Dim name As String = generateFileName()
        If removeFileIfExists Then
            deleteFile(name)
        End If
        Return name
    End Function

    ''' <summary>
    ''' Always loads the snapshot as well, so when no file exists SecondsElapsed comes back 0 and
    ''' SnapShotDateTime keeps its default value.
    ''' </summary>
    Shared Function CheckForSnapshot() As snapShotFileInfo
        Dim tmp As New snapShotFileInfo
        tmp.SnapShotFileName = generateFileName()
        tmp.SnapShotDetected = IO.File.Exists(generateFileName())
        If tmp.SnapShotDetected Then
            tmp.SnapShotDateTime = FileDateTime(generateFileName)
        End If

        'Get number of seconds elapsed in game...
        Dim rs As roomSessionSnapshot = roomSessionSnapshot.LoadRoomSnapshot
        tmp.SecondsElapsed = rs.SecondsElapsed

        Return tmp
    End Function

    Shared Sub deleteSnapshotFile()
        deleteFile(generateFileName)
    End Sub


    Private Shared Sub deleteFile(ByVal f As String)
        If IO.File.Exists(f) Then
            IO.File.Delete(f)
        End If
    End Sub

    Private Shared Function generateFileName() As String
        Dim tmp As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath())
        ' The slot number keeps each slot's snapshot separate; for example, slot 2 gives
        ' SNAPSHOT_SLOT2.XML.
        tmp = tmp & String.Format("SNAPSHOT_SLOT{0}.XML", startupParametersSingleton.Current.Slot)
        Return tmp
    End Function
End Class

''' <summary>
''' Result of CheckForSnapshot: path, whether the file exists, its timestamp and the elapsed game
''' seconds.
''' </summary>
Public Class snapShotFileInfo
    Public SnapShotFileName As String = ""
    Public SnapShotDetected As Boolean = False
    Public SnapShotDateTime As Date
    Public SecondsElapsed As Integer = 0
End Class
