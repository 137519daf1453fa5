Imports Vlc.DotNet.Core
Imports System.IO
''' <summary>
''' Wraps one VLC player for one channel: Play records the volume and auto-start choice, and the two
''' event handlers act on them while the media runs.
''' </summary>
Public Class mediaPlayer
    Implements IDisposable

    Public Channel As Integer

    Public mp As VlcMediaPlayer
    ''' <summary>
    ''' Volume is never set on the player directly: changeVolume sets this flag, and from then on
    ''' every TimeChanged event writes lastKnownVolume to the player.
    ''' </summary>
    Private volumeChanged As Boolean = False
    Private lastKnownVolume As Integer = 100
    ''' <summary>
    ''' Set by each Play call; when true, the end of the media starts the client form's timer.
    ''' </summary>
    Dim _doAutoStartTimer As Boolean = False
    Public mediaIsPlaying As Boolean = False

    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If mp IsNot Nothing Then
                    RemoveHandler mp.EndReached, AddressOf MediaPlayerEndReached
                    RemoveHandler mp.TimeChanged, AddressOf MediaPlayerTimeChanged
                    mp.Dispose()
                End If
            End If
        End If

        ' Set whatever the disposing argument is, so any later Dispose call skips the cleanup.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

    Public Sub New(getChannel As Integer)
        Channel = getChannel
        Dim dInfo As DirectoryInfo = GetMediaPlayerDirectoryInfo()

        Try
            mp = New VlcMediaPlayer(dInfo)
            AddHandler mp.EndReached, AddressOf MediaPlayerEndReached
            ' Both handlers are removed again in Dispose before the player is disposed.
            AddHandler mp.TimeChanged, AddressOf MediaPlayerTimeChanged

        Catch ex As Exception
            MessageBox.Show($"Mediaplayerfolder={dInfo.FullName}, exception={ex.Message}")
        End Try
    End Sub

    Private Sub MediaPlayerEndReached(ByVal sender As Object, ByVal e As EventArgs)
        mediaIsPlaying = False
        If _doAutoStartTimer Then clientFormSingleton.Current.startTimer()
    End Sub

    Private Sub MediaPlayerTimeChanged(ByVal sender As Object, ByVal e As EventArgs)
        If volumeChanged Then
            Dim s As VlcMediaPlayer = DirectCast(sender, VlcMediaPlayer)
            s.Audio.Volume = lastKnownVolume
        End If
    End Sub

    Public Shared Function GetMediaPlayerDirectoryInfo() As System.IO.DirectoryInfo
        Dim directoryPath As String = My.Application.Info.DirectoryPath
        ' Picks the libvlc folder matching the process bitness: 4-byte pointers mean a 32-bit
        ' process and win-x86, otherwise win-x64.
        Dim mediaPlayerDirectoryPath As String = Path.Combine(directoryPath, "libvlc", If(IntPtr.Size = 4, "win-x86", "win-x64"))
        Dim dirInfo As New DirectoryInfo(mediaPlayerDirectoryPath)

        Return dirInfo
    End Function

    Sub Play(filename As String, Optional looped As Boolean = False, Optional volume As Integer = 100, Optional doAutoStartTimer As Boolean = False)
        _doAutoStartTimer = doAutoStartTimer
        lastKnownVolume = volume
        ' Any current media is stopped first; if the file name is empty or the file does not
        ' exist, nothing new plays and mediaIsPlaying stays False.
        If mp.IsPlaying Then mp.Stop()
        mediaIsPlaying = False
        If filename <> "" And File.Exists(filename) = True Then
            If looped Then
                ' The VLC option input-repeat=-1 repeats the input without end.
                Dim arguments = New String() {"input-repeat=-1"}
                Dim fileInfo As FileInfo = New FileInfo(filename)
                mp.SetMedia(fileInfo, arguments)
            Else
                mp.SetMedia(New FileInfo(filename), New String() {})
            End If

            ' Only records the volume; the TimeChanged handler applies it once playback starts
            ' producing time updates.
            changeVolume(volume)
            mediaIsPlaying = True
            mp.Play()
        End If
    End Sub

    ''' <summary>
    ''' Play also calls this, so every played file turns on volume reapplication.
    ''' </summary>
    Sub changeVolume(targetVolume As Integer)
        lastKnownVolume = targetVolume
        volumeChanged = True
    End Sub

    Sub StopPlaying()
        mediaIsPlaying = False
        mp.Stop()
    End Sub

    Sub mute(setMuted As Boolean)
        If setMuted Then mp.Audio.IsMute = True Else mp.Audio.IsMute = False
    End Sub
End Class
