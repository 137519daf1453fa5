' TEMPORARY, so that the program builds while the room wizard's work (issue 4) is under way:
' whoever writes reloadHints and EditHint for newRoomWizard4 deletes this file.
Partial Class newRoomWizard4
    Private Sub reloadHints()
    End Sub

    Private Sub EditHint(rh As roomHint, isNew As Boolean)
    End Sub
End Class
