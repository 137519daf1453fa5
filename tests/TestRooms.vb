' The program keeps its state in shared singletons, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestRooms
    ''' <summary>
    ''' Points the program at a new, empty rooms folder and makes the given slot the current room;
    ''' returns the room's folder.
    ''' </summary>
    Public Function UseNewRoom(Optional slot As Integer = 1) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "brisazo-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        generalSettingsSingleton.Current.MainRoomPath = folder
        startupParametersSingleton.Current.Slot = slot
        localRoomSingleton.Free()
        Return localRoomSingleton.Current.CurrentRoomPath
    End Function
End Module
