' The program keeps its state in shared singletons, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestRooms
    ''' <summary>Points the program at a new, empty rooms folder and returns it.</summary>
    Public Function UseNewRoomsFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "brisazo-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        generalSettingsSingleton.Current.MainRoomPath = folder
        localRoomSingleton.Free()
        Return folder
    End Function

    ''' <summary>A new rooms folder with the given slot as the current room; returns the room's folder.</summary>
    Public Function UseNewRoom(Optional slot As Integer = 1) As String
        UseNewRoomsFolder()
        startupParametersSingleton.Current.Slot = slot
        Return localRoomSingleton.Current.CurrentRoomPath
    End Function

    ''' <summary>A 4x4 PNG of this name in a new folder of its own.</summary>
    Public Function NewImage(name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "brisazo-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>Runs the window messages of this thread until the condition holds, ten seconds unless told.</summary>
    Public Function PumpUntil(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not condition() AndAlso sw.Elapsed.TotalSeconds < seconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>Raises an event as Windows Forms does: a form's handler (sender, e) or a control's On* method (e).</summary>
    Public Sub Raise(o As Object, method As String, Optional e As EventArgs = Nothing)
        Dim m As Reflection.MethodInfo = o.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(o, If(m.GetParameters.Length = 2, {Nothing, If(e, EventArgs.Empty)}, {If(e, EventArgs.Empty)}))
    End Sub

    ''' <summary>Calls a shared method of the program, Public or not.</summary>
    Public Function CallShared(t As Type, name As String, ParamArray args As Object()) As Object
        Return t.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
    End Function

    ''' <summary>A TCP port on this machine that nothing listens on.</summary>
    Public Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function
End Module

''' <summary>Closes every dialog the program opens while it is alive and keeps their titles; Reply answers one instead.</summary>
Public Class DialogCatcher
    Implements IDisposable
    Public ReadOnly Titles As New List(Of String)
    ''' <summary>The answer given to each dialog; None closes it (Cancel).</summary>
    Public Property Answer As DialogResult = DialogResult.None
    Private handOver As Func(Of Form, Boolean)
    Private running As Boolean = True
    Private ReadOnly closed As New HashSet(Of Form)
    Private ReadOnly watcher As Threading.Thread

    Public Sub New()
        watcher = New Threading.Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
    End Sub

    Private Sub Watch()
        While running
            Threading.Thread.Sleep(100)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If f.Modal AndAlso Not closed.Contains(f) Then
                    closed.Add(f)
                    SyncLock Titles
                        Titles.Add(f.Text)
                    End SyncLock
                    f.BeginInvoke(Sub()
                                      If handOver IsNot Nothing AndAlso handOver(f) Then Return
                                      If Answer = DialogResult.None Then f.Close() Else f.DialogResult = Answer
                                  End Sub)
                End If
            Next
        End While
    End Sub

    ''' <summary>The first modal T the program opens goes to handle instead, on the window's thread.</summary>
    Public Sub Reply(Of T As Form)(handle As Action(Of T))
        handOver = Function(f As Form)
                       If Not TypeOf f Is T Then Return False
                       handOver = Nothing
                       handle(CType(f, T))
                       Return True
                   End Function
    End Sub

    ''' <summary>Waits up to five seconds for a dialog with this title.</summary>
    Public Function Saw(title As String) As Boolean
        For i As Integer = 1 To 50
            SyncLock Titles
                If Titles.Contains(title) Then Return True
            End SyncLock
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        running = False
        watcher.Join()
    End Sub
End Class
