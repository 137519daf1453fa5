' Plays sounds through numbered media player channels, with sound values given as path;volume.
' One-shot sounds are wrapped in playSoundEffect objects kept in SingleSoundsPlaying so they can
' be muted or stopped together, while looping sounds start on a channel without being tracked.
' Each playSoundEffect remembers its channel so later mute and stop calls reach the same player,
' and stopping one removes it from the shared list.
Option Explicit On

Public Class mediaUtils
    Public Shared SingleSoundsPlaying As New List(Of playSoundEffect)

    Public Shared Sub PlayBackgroundSoundFileOnce(value As String, mute As Boolean, Optional channel As Integer = 1, Optional andStartTimer As Boolean = False)
        Dim audioUrl As String = value
        Dim volume As Integer = 100

        ' A value such as "a.wav";40 yields the path a.wav (quotes stripped below) and volume 40;
        ' a non-numeric volume keeps 100 and mute forces 0.
        If audioUrl.Contains(";") Then
            audioUrl = value.Split(";"c)(0)
            Dim volumeText As String = value.Split(";"c)(1).Trim
            If IsNumeric(volumeText) Then volume = CInt(volumeText)
        End If
        If mute Then volume = 0
        audioUrl = audioUrl.Replace("""", "")

        Dim PlayingSoundEffect = New playSoundEffect(audioUrl, volume, channel, andStartTimer)
        SingleSoundsPlaying.Add(PlayingSoundEffect)
    End Sub

    Public Shared Sub PlayBackgroundSoundFileLoop(channel As Integer, value As String, mute As Boolean)
        Dim audioUrl As String = value
        Dim volume As Integer = 100

        If audioUrl.Contains(";") Then
            audioUrl = value.Split(";"c)(0)
            Dim volumeText As String = value.Split(";"c)(1).Trim
            If IsNumeric(volumeText) Then volume = CInt(volumeText)
        End If
        If mute Then volume = 0

        audioUrl = audioUrl.Replace("""", "")
        ' The second argument True here asks for looping, where one-shot playback passes False.
        mediaPlayers.GetMediaPlayer(channel).Play(audioUrl, True, volume, False)
    End Sub

    Public Shared Sub StopSound(channel As Integer)
        mediaPlayers.GetMediaPlayer(channel).StopPlaying()
        ' Stops every tracked one-shot sound, not only those on this channel.
        stopSingleSoundsPlaying()
    End Sub
    Public Shared Sub StopAllSounds()
        mediaPlayers.StopPlayingAllChannels()
        stopSingleSoundsPlaying()
    End Sub

    Public Shared Function stopSingleSoundsPlaying() As Boolean
        Dim iDidStopSomeSounds As Boolean = False
        ' The loop ends because stopMe removes each sound from the list through removeMe; without
        ' that the first item would be stopped over and over.
        While SingleSoundsPlaying.Count > 0
            Dim SoundPlaying = SingleSoundsPlaying(0)
            SoundPlaying.stopMe()
            iDidStopSomeSounds = True
        End While
        Return iDidStopSomeSounds
    End Function

    Public Shared Sub muteSingleSoundsPlaying(doMute As Boolean)
        For Each SoundPlaying As playSoundEffect In SingleSoundsPlaying
            SoundPlaying.muteMe(doMute)
        Next
    End Sub


End Class

Public Class playSoundEffect
    Implements IDisposable

    Private requestedVolume As Integer = 100
    Private _channel As Integer = 1

    ''' <summary>
    ''' Playback starts in the constructor, so creating the object plays the sound on the given
    ''' channel.
    ''' </summary>
    Public Sub New(audioUrl As String, volume As Integer, channel As Integer, andStartTimer As Boolean)
        _channel = channel
        requestedVolume = volume
        mediaPlayers.GetMediaPlayer(channel).Play(audioUrl, False, requestedVolume, andStartTimer)
    End Sub

    Public Sub muteMe(doMute As Boolean)
        If doMute Then
            mediaPlayers.GetMediaPlayer(_channel).mute(True)
        Else
            mediaPlayers.GetMediaPlayer(_channel).mute(False)
        End If
    End Sub

    Public Sub stopMe()
        mediaPlayers.GetMediaPlayer(_channel).StopPlaying()
        removeMe()
    End Sub
    Private Sub removeMe()
        mediaUtils.SingleSoundsPlaying.Remove(Me)
    End Sub

#Region "disposer"
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only marks the object disposed; it neither stops playback nor removes it from the list.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
    End Sub
#End Region

End Class
