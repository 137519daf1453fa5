''' <summary>
''' Finds, removes and swaps external controllers in the current room's ExternalControllers
''' collection, and builds a default port from a constant and the room's slot. Removing and swapping
''' both find controllers by ID through the linear lookup, change the collection, then call
''' saveRoomConfig so the change is saved.
''' </summary>
Public Class externalControllerUtils

    ''' <summary>
    ''' Scans in collection order and returns the first controller with a matching ID, or Nothing
    ''' when none matches.
    ''' </summary>
    Public Shared Function findExternalControllerByID(ByVal ID As Integer) As externalController
        For Each externalController As externalController In Brisazo.localRoomSingleton.Current.ExternalControllers
            If externalController.ID = ID Then
                Return externalController
            End If
        Next
        Return Nothing
    End Function


    Public Shared Sub removeExternalController(ByVal ID As Integer)

        Dim extController As externalController = Brisazo.externalControllerUtils.findExternalControllerByID(ID)

        If (extController IsNot Nothing) Then
            localRoomSingleton.Current.ExternalControllers.Remove(extController)
            localRoomSingleton.saveRoomConfig()
        End If

    End Sub

    Public Shared Sub switchExternalControllerSortOrder(ByVal iCurrent As Integer, ByVal iTarget As Integer)
        Dim extControllerCurrent As externalController = externalControllerUtils.findExternalControllerByID(iCurrent)
        Dim extControllerTarget As externalController = externalControllerUtils.findExternalControllerByID(iTarget)

        If extControllerCurrent IsNot Nothing And extControllerTarget IsNot Nothing Then

            ' Each clone takes the other's ID, so the two controllers' settings trade IDs; the
            ' originals are removed and the clones appended to the end of the collection.
            Dim extController1 As externalController = findExternalControllerByID(iCurrent).clone
            extController1.ID = iTarget
            Dim extController2 As externalController = findExternalControllerByID(iTarget).clone
            extController2.ID = iCurrent
            localRoomSingleton.Current.ExternalControllers.Remove(extControllerCurrent)
            localRoomSingleton.Current.ExternalControllers.Remove(extControllerTarget)
            localRoomSingleton.Current.ExternalControllers.Add(extController1)
            localRoomSingleton.Current.ExternalControllers.Add(extController2)

            localRoomSingleton.saveRoomConfig()
        End If
    End Sub

    Public Shared Function getExternalControllerDefaultPort() As Integer

        Dim defaultPort As String = constants.DEFAULT_ExternalControllerPort
        ' TrimEnd removes every trailing "1", so a hypothetical "4011" becomes "40".
        defaultPort = defaultPort.TrimEnd("1")

        ' The slot is appended as text, so "40" with slot 3 gives "403", which is converted to
        ' Integer on return.
        Dim port As String = defaultPort & localRoomSingleton.Current.Slot
        Return port
    End Function
End Class
