' Builds a clickable on-screen button for a client form from a picture, a caption label, or both,
' and makes a click send a run-script command for its script file through the room client
' instance. The constructor copies the layout values and colors, then createButton adds the
' controls to the form and registers them with the form's resizer when it keeps aspect ratio.
' Remove and Dispose both detach handlers, take the controls off their form and dispose them, then
' clear the fields so later calls find nothing to do.
Imports System.IO

Public Class clientButton
    Implements IDisposable

    Private ci As roomClientInstance

    Public name As String
    Public caption As String
    Public imageFile As String
    Public left As Integer
    Public top As Integer
    Public width As Integer
    Public height As Integer
    Public scriptFile As String
    Public pb As PictureBox
    Public lb As Label
    Public defaultForeColor As Color
    Public defaultBackColor As Color


    ''' <summary>
    ''' parentForm must be a formClient, because createButton casts it with DirectCast and would
    ''' throw for any other form type.
    ''' </summary>
    Public Sub New(ByRef vCi As roomClientInstance, ByRef parentForm As Form, ByVal lf As labelFont, ByVal vName As String, ByVal vCaption As String, ByVal vImageFile As String, ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal vScriptFile As String)
        ci = vCi

        name = vName
        caption = vCaption
        imageFile = vImageFile
        left = iLeft
        top = iTop
        width = iWidth
        height = iHeight
        scriptFile = vScriptFile
        defaultForeColor = lf.myForeColor
        defaultBackColor = lf.myBackColor

        createButton(parentForm, lf.myFont)
    End Sub

    Private Sub createButton(ByVal parentForm As Form, ByVal defaultFont As Font)


        ' No picture is made when imageFile is empty or the file does not exist; the path is the
        ' current room path and the file name joined by plain concatenation.
        If imageFile <> "" Then
            Dim imageFileWithPath As String = localRoomSingleton.Current.CurrentRoomPath & imageFile
            If File.Exists(imageFileWithPath) Then
                pb = New PictureBox
                With pb
                    ' Kept hidden until it is on the form and, when needed, rescaled, so it first
                    ' appears at its final size.
                    .Visible = False
                    .Name = ci.generateObjectname
                    .BorderStyle = BorderStyle.None
                    .BackgroundImage = FileUtils.OpenImageWithoutLocks(imageFileWithPath)
                    .BackgroundImageLayout = ImageLayout.Stretch
                    .Top = top
                    .Left = left
                    .Width = width
                    .Height = height
                    AddHandler pb.Click, AddressOf broadCastScript
                End With

                parentForm.Controls.Add(pb)
                pb.BringToFront()
                ' With aspect ratio kept, the control is registered at its designed location, size
                ' and font size, then every control on the form is rescaled to the form's current
                ' size.
                If DirectCast(parentForm, formClient).keepAspectRatio Then
                    DirectCast(parentForm, formClient).rs.AddSingleControl(pb, pb.Location, pb.Size, defaultFont.Size)
                End If
                If DirectCast(parentForm, formClient).keepAspectRatio Then
                    DirectCast(parentForm, formClient).rs.ResizeAllControls(parentForm)
                End If
                pb.Visible = True
            End If
        End If

        ' When both an image and a caption are set, the label gets the same bounds and is added
        ' later, so BringToFront leaves it over the picture and it receives the clicks.
        If caption <> "" Then
            lb = New Label
            With lb
                .Visible = False
                .Name = ci.generateObjectname
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .BorderStyle = BorderStyle.FixedSingle
                .Top = top
                .Left = left
                .Width = width
                .Height = height
                .Text = caption
                .Font = defaultFont
                .ForeColor = defaultForeColor
                .BackColor = defaultBackColor
                AddHandler lb.Click, AddressOf broadCastScript
                AddHandler lb.Paint, AddressOf lbPaint
            End With

            parentForm.Controls.Add(lb)
            lb.BringToFront()

            If DirectCast(parentForm, formClient).keepAspectRatio Then
                DirectCast(parentForm, formClient).rs.AddSingleControl(lb, lb.Location, lb.Size, defaultFont.Size)
            End If
            If DirectCast(parentForm, formClient).keepAspectRatio Then
                DirectCast(parentForm, formClient).rs.ResizeAllControls(parentForm)
            End If
            lb.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Draws a solid border in the foreground color around the label; any drawing exception is
    ''' caught and ignored.
    ''' </summary>
    Private Sub lbPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ControlPaint.DrawBorder(e.Graphics, DirectCast(sender, Label).DisplayRectangle, defaultForeColor, ButtonBorderStyle.Solid)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both controls route their clicks here, so either one sends the same run-script message
    ''' naming scriptFile; the False argument is passed unchanged to easyCommand.
    ''' </summary>
    Public Sub broadCastScript(ByVal sender As Object, ByVal e As System.EventArgs)
        ci.easyCommand(ersMessageTypes.umtRunScript, scriptFile, False)
    End Sub

    ''' <summary>
    ''' Each step sits in its own Try because FindForm returns Nothing for a control no longer on a
    ''' form, which would otherwise stop the cleanup midway.
    ''' </summary>
    Public Sub Remove()
        If Not pb Is Nothing Then
            Try
                pb.Visible = False
                RemoveHandler pb.Click, AddressOf broadCastScript
            Catch
            End Try
            Try
                pb.FindForm.Controls.Remove(pb)
            Catch
            End Try
            ' The background image is taken before the control is disposed so the image loaded for
            ' it can be released as well.
            Dim img As Image = pb.BackgroundImage
            pb.Dispose()
            If Not img Is Nothing Then img.Dispose()
        End If

        If Not lb Is Nothing Then
            Try
                lb.Visible = False
                RemoveHandler lb.Click, AddressOf broadCastScript
            Catch
            End Try
            Try
                RemoveHandler lb.Paint, AddressOf lbPaint
            Catch
            End Try
            Try
                lb.FindForm.Controls.Remove(lb)
            Catch
            End Try
            lb.Dispose()
        End If

        ' Clearing both fields makes a second Remove, or a later Dispose, skip the controls.
        Try
            pb = Nothing
            lb = Nothing
        Catch ex As Exception

        End Try
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes repeat calls do nothing; it is set to True even when disposing is
        ' False.
        If Not Me.disposedValue Then
            ' Same teardown as Remove, except that the controls are not hidden first and the
            ' background image is not disposed here.
            If disposing Then
                Try
                    If Not pb Is Nothing Then
                        Try
                            RemoveHandler pb.Click, AddressOf broadCastScript
                        Catch
                        End Try
                        Try
                            pb.FindForm.Controls.Remove(pb)
                        Catch
                        End Try
                        pb.Dispose()
                    End If

                    If Not lb Is Nothing Then
                        Try
                            RemoveHandler lb.Click, AddressOf broadCastScript
                        Catch
                        End Try
                        Try
                            RemoveHandler lb.Paint, AddressOf lbPaint
                        Catch
                        End Try
                        Try
                            lb.FindForm.Controls.Remove(lb)
                        Catch
                        End Try
                        lb.Dispose()
                    End If

                    Try
                        pb = Nothing
                        lb = Nothing
                    Catch ex As Exception

                    End Try
                Catch ex As Exception
                End Try
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
#End Region
End Class
