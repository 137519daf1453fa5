' Holds two small helpers. APICallUtils sends a GET request to a URL and logs the outcome.
' apiUtils asks Windows, through user32 calls, to power the monitor off or on.
Imports System.Runtime.InteropServices
Imports System.Net.Http
Public Class APICallUtils

    ''' <summary>
    ''' Being an Async Sub, callers cannot await it and regain control at its first Await; every
    ''' failure, including a malformed URL, is logged here rather than thrown.
    ''' </summary>
    Public Shared Async Sub APICall(ByVal value As String)
        Try
            logUtils.Current.log("APICall: " & value, False)
            Using httpClient As New HttpClient()
                Using response As HttpResponseMessage = Await httpClient.GetAsync(value)
                    If response.IsSuccessStatusCode Then
                        Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                        logUtils.Current.log("APICall SUCCESS: " & responseContent, False)
                    Else
                        ' Logs only the numeric status, e.g. 404, not the response body.
                        logUtils.Current.log("APICall ERROR: " & CInt(response.StatusCode), False)
                    End If
                End Using
            End Using

        Catch ex As Exception
            logUtils.Current.log(String.Format("ERROR in APICall: {0}, {1}", ex.Message, value), False)
        End Try
    End Sub

End Class

Public Class apiUtils
    <DllImport("user32.dll", EntryPoint:="FindWindow", SetLastError:=True)>
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(ByVal hWnd As Integer, ByVal hMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    Private Shared SC_MONITORPOWER As Integer = &HF170
    Private Shared WM_SYSCOMMAND As Integer = &H112

    Public Shared Sub TurnOffLCD()
        Dim result As Integer = 0
        ' FindWindow with two null arguments matches a top-level window; SC_MONITORPOWER with
        ' lParam 2 asks the display to power off, and TurnOnLCD's -1 asks it to power on.
        result = SendMessage(FindWindow(Nothing, Nothing).ToInt32(), WM_SYSCOMMAND, SC_MONITORPOWER, 2)
    End Sub

    Public Shared Sub TurnOnLCD()
        Dim result As Integer = 0
        result = SendMessage(FindWindow(Nothing, Nothing).ToInt32(), WM_SYSCOMMAND, SC_MONITORPOWER, -1)
    End Sub

End Class
