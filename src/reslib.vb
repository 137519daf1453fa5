''' <summary>
''' Maps a free-text category name to a bitmap from the project's embedded resources. One method
''' covers room genres and the other covers clue categories. Each method upper-cases its input
''' first, so matching ignores case, and "under construction" must include the space. An unknown
''' name never fails: genres fall back to the _Default image and clue categories fall back to Clue.
''' A null argument throws at ToUpper. Some names differ from their resource: HISTORICAL returns
''' Historic and LIKE returns _Like. Adding a category means adding both a Case label and a matching
''' resource.
''' </summary>
Public Class reslib
    Public Shared Function getGenreImage(ByVal searchvalue As String) As System.Drawing.Image

        Dim searchresult As String = searchvalue.ToUpper

        Select Case searchresult
            Case "DEFAULT"
                Return My.Resources._Default
            Case "ARMY"
                Return My.Resources.Army
            Case "BOMB"
                Return My.Resources.Bomb
            Case "FAMILY"
                Return My.Resources.Family
            Case "FANTASY"
                Return My.Resources.Fantasy
            Case "HISTORICAL"
                Return My.Resources.Historic
            Case "HORROR"
                Return My.Resources.Horror
            Case "LABORATORY"
                Return My.Resources.Laboratory
            Case "LADIES"
                Return My.Resources.Ladies
            Case "MOVIES"
                Return My.Resources.Movies
            Case "MUSIC"
                Return My.Resources.Music
            Case "MYSTERY"
                Return My.Resources.Mystery
            Case "NOIR"
                Return My.Resources.Noir
            Case "OFFICE"
                Return My.Resources.Office
            Case "RETRO"
                Return My.Resources.Retro
            Case "ROBBERY"
                Return My.Resources.Robbery
            Case "SCIFI"
                Return My.Resources.Scifi
            Case "SPACE"
                Return My.Resources.Space
            Case "SPY"
                Return My.Resources.Spy
            Case "STEAMPUNK"
                Return My.Resources.Steampunk
            Case "TREASURE"
                Return My.Resources.Treasure
            Case "VIRUS"
                Return My.Resources.Virus
            Case "UNDER CONSTRUCTION"
                Return My.Resources.UNDER_CONSTRUCTION
            Case Else
                Return My.Resources._Default
        End Select
    End Function

    Public Shared Function getClueCategoryImages(ByVal searchvalue As String) As System.Drawing.Image

        Dim searchresult As String = searchvalue.ToUpper

        Select Case searchresult
            Case "CLUE"
                Return My.Resources.Clue
            Case "AUDIO"
                Return My.Resources.Audio
            Case "AUTOMATION"
                Return My.Resources.Automation
            Case "EXTERNAL"
                Return My.Resources.External
            Case "IMAGE"
                Return My.Resources.Image
            Case "LIKE"
                Return My.Resources._Like
            Case "MOVIE"
                Return My.Resources.Movie
            Case "PUZZLE"
                Return My.Resources.Puzzle
            Case "RESET"
                Return My.Resources.Reset
            Case "TEXT"
                Return My.Resources.Text
            Case "TIMER"
                Return My.Resources.Timer
            Case "WARNING"
                Return My.Resources.Warning
            Case Else
                Return My.Resources.Clue
        End Select
    End Function
End Class
