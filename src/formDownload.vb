Imports System.Net

Public Class formDownload

    ''' <summary>
    ''' One client serves the whole form; initiateDownload wires its progress and completion events
    ''' here, and the closing handler cancels it.
    ''' </summary>
    Dim client As New WebClient
    Dim targetDownloadPath As String = ""
    ''' <summary>
    ''' Set when the form closes so that the completion handler neither logs an error nor launches
    ''' the file.
    ''' </summary>
    Dim isCancelled As Boolean = False

    Private Sub formDownload_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' targetPath is both where the file is saved and what gets launched once the download
    ''' finishes.
    ''' </summary>
    Public Sub initiateDownload(captionFileName As String, targetPath As String, downloadUrl As String)
        Me.lblFileName.Text = captionFileName
        Me.targetDownloadPath = targetPath
        AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted
        client.DownloadFileAsync(New Uri(downloadUrl), targetPath)
    End Sub

    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = CDbl(e.BytesReceived)
        Dim totalBytes As Double = CDbl(e.TotalBytesToReceive)
        ' Sizes use 1,000,000 bytes per MB, so 2,500,000 of 10,000,000 bytes shows "2.5 MB of 10.0
        ' MB".
        Me.lblProgress.Text = String.Format("{0} MB of {1} MB", Math.Round(bytesIn / 1000000, 1).ToString("N1"), Math.Round(totalBytes / 1000000, 1).ToString("N1"))
        ' The total is not positive when the server sends no length, so the bar only moves when
        ' the total is known; e.g. 2,500,000/10,000,000 gives 25.
        If totalBytes > 0 Then
            Dim percentage As Double = bytesIn / totalBytes * 100
            Me.ProgressBar1.Value = CInt(Math.Truncate(percentage))
        End If
    End Sub

    Private Sub client_DownloadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        If Not isCancelled AndAlso e.Error IsNot Nothing Then
            logUtils.Current.log($"An error occured while downloading ({targetDownloadPath})" & vbCrLf &
                                 e.Error.Message, True)
        ElseIf Not isCancelled Then
            Try
                System.Diagnostics.Process.Start(targetDownloadPath)
            Catch ex As Exception
                logUtils.Current.log($"An error occured while starting ({targetDownloadPath})" & vbCrLf &
                                     "Please make sure you have sufficient rights to access this folder." & vbCrLf &
                                     ex.Message, True)
            End Try
            ' Runs whether or not the launch succeeded, ending the whole application after a
            ' successful download.
            Application.Exit()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    'Terminate active download
    Private Sub formDownload_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancelling still fires the completion event, which the flag makes a no-op.
        client.CancelAsync()
        isCancelled = True
    End Sub

End Class
