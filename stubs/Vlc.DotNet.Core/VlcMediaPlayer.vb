' Stand-in for the outside library Vlc.DotNet.Core (a media renderer; not served by any registry here): only the members Brisazo calls, so that its code runs.
' Nothing is decoded: a play lasts a short fixed time on a background thread, which raises TimeChanged while it runs
' and EndReached when it ends, as a real player does from its own thread. A media set with "input-repeat=-1" plays until Stop.
Imports System.IO
Imports System.Threading

Namespace Global.Vlc.DotNet.Core

    Public Class VlcMediaPlayer
        Private Const PlayMilliseconds As Integer = 2000
        Private Const TickMilliseconds As Integer = 250

        Private mediaFile As FileInfo
        Private looped As Boolean
        Private playing As Boolean
        ' Each Play and Stop counts one up, so the thread of an earlier play ends without raising anything.
        Private playCount As Integer

        Public Event TimeChanged As EventHandler
        Public Event EndReached As EventHandler

        Public ReadOnly Property Audio As New VlcAudio

        ' The libvlc folder is only needed for real decoding, so it is not checked.
        Public Sub New(libVlcDirectory As DirectoryInfo)
        End Sub

        Public ReadOnly Property IsPlaying As Boolean
            Get
                Return playing
            End Get
        End Property

        Public Sub SetMedia(file As FileInfo, ParamArray options As String())
            mediaFile = file
            looped = options.Contains("input-repeat=-1")
        End Sub

        Public Sub Play()
            If mediaFile Is Nothing Then Return
            Dim myCount As Integer
            SyncLock Me
                playCount += 1
                myCount = playCount
                playing = True
            End SyncLock
            Dim player As New Thread(Sub() RunPlay(myCount)) With {.IsBackground = True}
            player.Start()
        End Sub

        ' The window the picture is drawn into and the position in milliseconds: kept, as nothing is drawn.
        Public Property VideoHostControlHandle As IntPtr
        Public Property Time As Long

        ' Ends the play here; Play starts it again (a real player goes on where it paused).
        Public Sub Pause()
            [Stop]()
        End Sub

        Public Sub [Stop]()
            SyncLock Me
                playCount += 1
                playing = False
            End SyncLock
        End Sub

        ' Ends any play; nothing else is held.
        Public Sub Dispose()
            [Stop]()
        End Sub

        Private Sub RunPlay(myCount As Integer)
            Dim elapsed As Integer = 0
            Do
                Thread.Sleep(TickMilliseconds)
                If Volatile.Read(playCount) <> myCount Then Return
                elapsed += TickMilliseconds
                RaiseEvent TimeChanged(Me, EventArgs.Empty)
            Loop While looped OrElse elapsed < PlayMilliseconds
            SyncLock Me
                If playCount <> myCount Then Return
                playing = False
            End SyncLock
            RaiseEvent EndReached(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Volume and mute of a player; kept, as nothing is heard.</summary>
    Public Class VlcAudio
        Public Property Volume As Integer = 100
        Public Property IsMute As Boolean
    End Class

End Namespace
