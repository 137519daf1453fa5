' Buffers log messages in a shared list and appends them, timestamped, to a per-day text file
' under the temp folder. Calling log adds a message and flushes at once, and saveLogFile writes a
' header when the file is new and then drains the buffer. The isSaving flag keeps a flush from
' starting while one is running on the same instance, and Current gives one lazily created
' instance.
Option Explicit On


Public Class logUtils
    Private Shared _Current As logUtils

    Public Shared ReadOnly Property Current As logUtils
        Get
            If _Current Is Nothing Then _Current = New logUtils
            Return _Current
        End Get
    End Property

    Shared logdump As New List(Of String)
    Private isSaving As Boolean = False

    Public Shared Function getLogfileDir() As String
        Dim startupDir As String = IO.Path.GetTempPath() & Application.ProductName & "\"
        IO.Directory.CreateDirectory(startupDir)
        Return startupDir
    End Function
    Public Shared Function getLogfilePath()
        Dim appendum As String = ""
        If startupParametersSingleton.Current.StartupType = Brisazo.StartupTypes.Editor Then appendum = "E"
        If startupParametersSingleton.Current.StartupType = Brisazo.StartupTypes.Server Then appendum = "S"
        If startupParametersSingleton.Current.StartupType = Brisazo.StartupTypes.Client Then appendum = "C"


        ' The name is the product name, a space, the year with two-digit month and day, an
        ' underscore and E, S or C for the startup type, plus ".slot" when a local room exists;
        ' each new day starts a new file.
        Dim logPath As String = getLogfileDir() & Application.ProductName & " " & Year(Date.Now) & Month(Date.Now).ToString.PadLeft(2, "0"c) & DateAndTime.Day(Date.Now).ToString.PadLeft(2, "0"c) & "_" & appendum
        If localRoomSingleton.Current IsNot Nothing Then logPath += "." & localRoomSingleton.Current.Slot.ToString

        logPath += ".txt"
        Return logPath
    End Function

    Public Sub log(value As String, Optional showMessage As Boolean = False)
        logdump.Add(value)

        If Not isSaving Then saveLogFile()
        If showMessage Then
            MessageBox.Show(value, "An error occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub saveLogFile()
        If logdump.Count = 0 Then Exit Sub
        Try
            isSaving = True
            Dim logPath As String = CStr(getLogfilePath())

            Dim objWriter As IO.StreamWriter
            Dim fs As IO.FileStream = Nothing

            ' The version and run mode header is written only when the file is first created.
            If Not IO.File.Exists(logPath) Then
                Try
                    fs = IO.File.Create(logPath)
                    fs.Close()
                    objWriter = IO.File.AppendText(logPath)
                    Dim sysinfo As String = String.Format("Brisazo Software (v{0}) log ", Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)
                    objWriter.WriteLine(sysinfo)

                    Dim runMode As String = "Startup mode"

                    Select Case startupParametersSingleton.Current.StartupType
                        Case Brisazo.StartupTypes.Client : runMode = "Client mode"
                        Case Brisazo.StartupTypes.Editor : runMode = "Editor mode"
                        Case Brisazo.StartupTypes.Server : runMode = "Server mode"
                    End Select

                    objWriter.WriteLine(String.Format("Runmode: {0}", runMode))

                    objWriter.Close()
                Catch ex As Exception
                    ' The error box appears only when extensive logging is off; either way the
                    ' code goes on to append the messages.
                    If Not generalSettingsSingleton.Current.ExtensiveLogging Then MsgBox("Error Creating Log File")
                End Try
            End If

            objWriter = IO.File.AppendText(logPath)

            Try
                ' Each entry is removed only after its line is written, so if writing throws, the
                ' unwritten entries stay for the next flush.
                While logdump.Count > 0
                    objWriter.WriteLine(Date.Now & " " & logdump(0))
                    logdump.RemoveAt(0)
                End While
            Finally
                objWriter.Close()
            End Try
            logdump.Clear()
        Catch ex As Exception
        Finally
            ' Reset in Finally so later calls can flush even after an error.
            isSaving = False
        End Try
    End Sub
End Class
