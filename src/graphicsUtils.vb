Imports Janus.Windows.EditControls

''' <summary>
''' Drawing helpers shared by the editors and the settings dialogs.
''' </summary>
Public Class graphicsUtils

    ''' <summary>
    ''' Shows the image file in the picture box and keeps its path in Tag. An empty or missing
    ''' file clears both.
    ''' </summary>
    Public Shared Sub peviewImage(pb As PictureBox, filename As String)
        pb.Image = Nothing
        pb.Tag = ""
        If filename = "" Then Return
        ' A bare name is a file in the room folder, as the media fields hold after a save.
        If Not IO.File.Exists(filename) Then filename = FileUtils.GetRoomResource(filename)
        If Not IO.File.Exists(filename) Then Return
        Try
            pb.Image = FileUtils.OpenImageWithoutLocks(filename)
            pb.Tag = filename
        Catch ex As Exception
            logUtils.Current.log(String.Format("Cannot preview {0}: {1}", filename, ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Draws the label's text again, offset and in black, behind its own text.
    ''' </summary>
    Public Shared Sub labelShadow(g As Graphics, l As Label)
        Dim r As Rectangle = l.ClientRectangle
        r.Offset(2, 2)
        ' Placed as the label's TextAlign places its own text (centre, right, middle, bottom bits).
        Dim flags As TextFormatFlags = TextFormatFlags.WordBreak
        If (l.TextAlign And &H222) <> 0 Then flags = flags Or TextFormatFlags.HorizontalCenter
        If (l.TextAlign And &H444) <> 0 Then flags = flags Or TextFormatFlags.Right
        If (l.TextAlign And &H70) <> 0 Then flags = flags Or TextFormatFlags.VerticalCenter
        If (l.TextAlign And &H700) <> 0 Then flags = flags Or TextFormatFlags.Bottom
        TextRenderer.DrawText(g, l.Text, l.Font, r, Color.Black, flags)
        TextRenderer.DrawText(g, l.Text, l.Font, l.ClientRectangle, l.ForeColor, flags)
    End Sub

    Public Shared Sub addImagesCb(cb As UIComboBox, caption As String, img As Image)
        cb.Items.Add(New UIComboBoxItem(caption, img))
    End Sub

    ''' <summary>
    ''' Screen 0 is the primary screen, n the n-th screen. sl1a is the whole working area, sl4a-d
    ''' its quarters and sl6a-f its sixths (three across, two down), counted left to right, top to
    ''' bottom. A form for an unknown location keeps its own size and position.
    ''' </summary>
    Public Shared Function getScreenSizeTemplate(screenNumber As Integer, location As screenLocations, f As Form) As screenSizeTemplate
        Dim sc As Screen = Screen.PrimaryScreen
        If screenNumber > 0 AndAlso screenNumber <= Screen.AllScreens.Length Then sc = Screen.AllScreens(screenNumber - 1)
        Dim wa As Rectangle = sc.WorkingArea
        Dim t As New screenSizeTemplate With {.s = f.Size, .p = f.Location}
        Dim columns, rows, index As Integer
        Select Case location
            Case screenLocations.sl1a
                columns = 1 : rows = 1
            Case screenLocations.sl4a To screenLocations.sl4d
                columns = 2 : rows = 2 : index = location - screenLocations.sl4a
            Case screenLocations.sl6a To screenLocations.sl6f
                columns = 3 : rows = 2 : index = location - screenLocations.sl6a
            Case Else
                Return t
        End Select
        t.s = New Size(wa.Width \ columns, wa.Height \ rows)
        t.p = New Point(wa.X + (index Mod columns) * t.s.Width, wa.Y + (index \ columns) * t.s.Height)
        Return t
    End Function

    ''' <summary>
    ''' Shows each screen's number, as the settings count them, on that screen for three seconds.
    ''' </summary>
    Public Shared Sub showScreenNumbers()
        For i As Integer = 0 To Screen.AllScreens.Length - 1
            Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .TopMost = True,
                .BackColor = Color.Black, .Size = New Size(200, 200), .ShowInTaskbar = False,
                .Location = Screen.AllScreens(i).Bounds.Location + New Size(20, 20)}
            f.Controls.Add(New Label With {.Text = (i + 1).ToString, .Dock = DockStyle.Fill, .ForeColor = Color.White,
                .Font = New Font(constants.defaultFont, 96), .TextAlign = ContentAlignment.MiddleCenter})
            Dim t As New Timer With {.Interval = 3000}
            AddHandler t.Tick, Sub()
                                   t.Dispose()
                                   f.Close()
                               End Sub
            f.Show()
            t.Start()
        Next
    End Sub

    ''' <summary>
    ''' Fills the combo with the named colours and selects the given one.
    ''' </summary>
    Public Shared Sub fillComboWithColors(cb As ComboBox, selected As String)
        cb.Items.Clear()
        For Each c As KnownColor In [Enum].GetValues(GetType(KnownColor))
            If Not Color.FromKnownColor(c).IsSystemColor Then cb.Items.Add(c.ToString)
        Next
        cb.SelectedItem = selected
    End Sub
End Class
