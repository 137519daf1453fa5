''' <summary>
''' Edits the room's translations into one room language: each text of the room template and of
''' its actions against its translation. Save keeps the filled ones in RoomTranslations.
''' </summary>
Public Class formLanguageEditor

    ''' <summary>
    ''' The room language being edited. prepareLanguage sets it and findTranslation reads it, so
    ''' prepareLanguage must run before the grid is filled or saved.
    ''' </summary>
    Private rl As roomLanguage

    Public Sub prepareLanguage(lang As roomLanguage)
        rl = lang
        Text = "Translations: " & lang.lang.languageName
        Dim t As localRoomTemplate = localRoomSingleton.Current.RoomTemplate
        ' The texts to translate are the template's four fixed labels, plus three texts for each
        ' action added in the loop below.
        Dim originals As New List(Of String) From {t.WaitingLabel, t.GameHeaderLabel, t.WinMessage, t.LoseMessage}
        For Each rh As roomHint In t.roomHints
            originals.AddRange({rh.MessageTextAction, rh.BroadcastMessageTextAction, rh.SceneHeaderText})
        Next
        ' Empty texts are dropped and repeated texts are merged, so a text shared by several
        ' actions gets one row and one translation.
        For Each o As String In originals.Where(Function(x) x <> "").Distinct
            Dim rt As roomTranslation = findTranslation(o)
            dgvTranslations.Rows.Add(o, If(rt Is Nothing, "", rt.translatedString))
        Next
    End Sub

    Private Function findTranslation(original As String) As roomTranslation
        ' A stored translation matches only when its original text, ISO code and language name all
        ' equal those of this editor's language.
        Return localRoomSingleton.Current.RoomTranslations.FirstOrDefault(Function(x) x.originalString = original AndAlso
            x.roomLang.lang.ISO = rl.lang.ISO AndAlso x.roomLang.lang.languageName = rl.lang.languageName)
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        For Each row As DataGridViewRow In dgvTranslations.Rows
            Dim rt As roomTranslation = findTranslation(CStr(row.Cells(0).Value))
            Dim translated As String = CStr(row.Cells(1).Value)
            ' A new translation is created only for a row with text. An existing one is
            ' overwritten even by an empty cell, so clearing a cell blanks the translation but
            ' keeps the record.
            If rt Is Nothing AndAlso translated <> "" Then
                rt = New roomTranslation With {.originalString = CStr(row.Cells(0).Value), .roomLang = rl}
                localRoomSingleton.Current.RoomTranslations.Add(rt)
            End If
            If rt IsNot Nothing Then rt.translatedString = translated
        Next
        localRoomSingleton.saveRoomConfig()
        DialogResult = DialogResult.OK
    End Sub
End Class
