Imports System.ComponentModel

Public Class formCloseHam
    Dim bw As BackgroundWorker

    ''' <summary>
    ''' Only the finished worker closes this dialog, because the cancel button is hidden and the
    ''' control box is off.
    ''' </summary>
    Private Sub formCloseHam_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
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
        hamSingleton.Current.Close()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This runs on the UI thread, and setting DialogResult ends a modal dialog, so the caller gets
    ''' Yes when the close succeeded and No when it failed.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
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
