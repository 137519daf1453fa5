''' <summary>
''' Keeps a shared registry of mediaPlayer instances and applies stop, mute and volume changes to
''' every registered player.
''' </summary>
Public Class mediaPlayers
    Private Shared mps As New List(Of mediaPlayer)

    Public Shared Function GetMediaPlayer(Optional channel As Integer = 0) As mediaPlayer
        Dim mp As mediaPlayer = Nothing

        ' Channel 0, the default, is never looked up, so each call with 0 creates and registers a
        ' new player. For example, GetMediaPlayer(2) twice returns the same player, while
        ' GetMediaPlayer() twice returns two separate players.
        If channel <> 0 Then
            For Each player As mediaPlayer In mps
                If player.Channel = channel Then
                    mp = player
                    Exit For
                End If
            Next
        End If

        If mp Is Nothing Then
            mp = New mediaPlayer(channel)
            mps.Add(mp)
        End If

        Return mp
    End Function

    Public Shared Sub StopPlayingAllChannels()
        ' The loop includes the channel-0 players as well.
        For Each mp As mediaPlayer In mps
            mp.StopPlaying()
        Next
    End Sub

    Public Shared Sub MuteAllChannels(setMuted As Boolean)
        For Each mp As mediaPlayer In mps
            mp.mute(setMuted)
        Next
    End Sub

    Public Shared Sub ChangeAllVolumes(volume As Integer)
        For Each mp As mediaPlayer In mps
            mp.changeVolume(volume)
        Next
    End Sub
End Class
