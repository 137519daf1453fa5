' Keeps the local room's settings as one cached object, read lazily from SETTINGS.XML in the
' room's slot folder and written back by saveRoomConfig. On load, an empty GUID is replaced by a
' new one, and the slot is always taken from the startup parameters. Free drops the cache, and
' Reload re-reads it and then runs startupClass.convertAll.
Imports System.IO
Imports System.Xml.Serialization


Public Class localRoomSingleton
    Shared _Current As localRoomObject

    Public Shared Function Current() As localRoomObject

        If _Current Is Nothing Then

            ' A failed read leaves this default object in place; the error is only logged.
            _Current = New localRoomObject


            Dim RoomBase As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
            Dim filePath As String = String.Concat(RoomBase, "SETTINGS.XML")
            If System.IO.File.Exists(filePath) Then
                Dim reader As StreamReader = New StreamReader(filePath)
                Try
                    Dim serializer As XmlSerializer = New XmlSerializer(_Current.GetType)
                    _Current = serializer.Deserialize(reader)
                Catch ex As Exception
                    logUtils.Current.log($"An error occured while reading from file ({filePath})" + vbCrLf + "" + vbCrLf + "Common issues:" + vbCrLf + " - Make sure you have imported a valid file" + vbCrLf + " - Make sure you have sufficient rights to access the ProgramData folder" + vbCrLf + ex.Message, True)
                Finally
                    reader.Close()
                End Try

            End If

            ' A room whose file is missing or has no GUID gets a new one here; it lasts across
            ' runs only once saveRoomConfig writes it.
            If _Current.GUID = Guid.Empty Then
                _Current.GUID = Guid.NewGuid()
            End If

            _Current.Slot = startupParametersSingleton.Current().Slot

        End If
        Return _Current
    End Function
    Public Shared Sub Free()
        _Current = Nothing
    End Sub

    Public Shared Sub saveRoomConfig()

        Dim filePath As String = Current.CurrentRoomPath & "SETTINGS.XML"
        Dim writer As StreamWriter = New StreamWriter(filePath)

        Try
            ' _Current is set by now because the Current call above loads it first.
            Dim serializer As XmlSerializer = New XmlSerializer(_Current.GetType)
            serializer.Serialize(writer, _Current)
            writer.Close()
        Catch ex As Exception
            logUtils.Current.log($"An error occured while writing to file ({filePath})" + vbCrLf + "Please make sure you have sufficient rights to access this folder." + vbCrLf + ex.Message, True)
        Finally
            writer.Close()
        End Try

    End Sub

    Public Shared Sub Reload()
        _Current = Nothing
        Dim thisInstance = Current()
        startupClass.convertAll()

    End Sub

End Class
