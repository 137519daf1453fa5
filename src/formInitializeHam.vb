' Opens the Z-Wave connection on the room's HAM port on a background worker while the label shows
' that port, then ends the dialog with Yes if Open returned or No if it threw. Load creates and
' wires the worker only once and starts it only when it is idle. Button1 lets the user return No
' without waiting for the result.
Imports System.ComponentModel

Public Class formInitializeHam
    Dim bw As BackgroundWorker

    Private Sub formInitializeHam_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = String.Format("Details: Z-Wave on port {0}", localRoomSingleton.Current().HAMPort)
        If bw Is Nothing Then
            bw = New BackgroundWorker()
            bw.WorkerSupportsCancellation = True
            AddHandler bw.DoWork, AddressOf bw_DoWork
            AddHandler bw.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
        End If
        If (bw.IsBusy <> True) Then bw.RunWorkerAsync()
    End Sub

    Private Sub bw_DoWork(sender As System.Object, e As DoWorkEventArgs)
        hamSingleton.Current.Open(localRoomSingleton.Current.HAMPort)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub bw_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        ' An exception thrown by Open arrives here as e.Error and is not rethrown, so a failed
        ' open becomes a No result.
        If e.Error IsNot Nothing Then
            Me.DialogResult = DialogResult.No
        Else
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.No
    End Sub

End Class
