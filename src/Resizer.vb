Imports System.Windows.Forms

''' <summary>
''' Stores each control's position and size as fractions of the original form size and scales them
''' on resize. Entries are keyed by control Name.
''' </summary>
Public Class Resizer
    Private Structure ControlInfo
        Public name As String
        Public parentName As String
        Public leftOffsetPercent As Double
        Public topOffsetPercent As Double
        Public heightPercent As Double
        Public originalHeight As Integer
        Public originalWidth As Integer
        Public widthPercent As Double
        Public originalFontSize As Single
    End Structure

    Public backwardCompatible As Boolean = False
    ''' <summary>
    ''' Set this with saveOriginalParentSize before recording controls. At 0x0 the Double divisions
    ''' give Infinity or NaN instead of throwing.
    ''' </summary>
    Private originalParentSize As New Size(0, 0)

    ' Collection to store all of the child control sizing and positioning info.
    Private ctrlDict As New Dictionary(Of String, ControlInfo)

    ' Fonts created by ResizeAllControls, per control, so the previous one can be released.
    Private createdFonts As New Dictionary(Of Control, Font)

    ''' <summary>
    ''' Re-records a control at the given location and size. It keeps the font size recorded first,
    ''' so repeated updates do not compound the scaling.
    ''' </summary>
    Public Sub updateControl(thisCtrl As Control, l As Point, s As Size)

        Dim originalFontSize As Single = thisCtrl.Font.Size

        Dim info As New ControlInfo
        Dim bRead As Boolean = False

        Try
            bRead = ctrlDict.TryGetValue(thisCtrl.Name, info)
            If bRead Then
                originalFontSize = info.originalFontSize
            End If
        Catch ex As Exception
        End Try

        ctrlDict.Remove(thisCtrl.Name)
        AddSingleControl(thisCtrl, l, s, originalFontSize)

    End Sub

    ''' <summary>
    ''' Sets a new base font size, then returns it scaled to the control's current size. An
    ''' unrecorded control gets f unchanged.
    ''' </summary>
    Public Function updateOriginalFontSize(thisCtrl As Control, f As Font) As Font

        Dim s As String = thisCtrl.Name
        Dim info As New ControlInfo
        Dim bRead As Boolean = ctrlDict.TryGetValue(s, info)
        If bRead Then
            info.originalFontSize = f.Size
            ctrlDict.Remove(s)
            ctrlDict.Add(s, info)
        End If

        Return getCalculatedFontSize(thisCtrl, f)

    End Function

    Private Function getCalculatedFontSize(ctl As Control, f As Font) As Font

        Dim widthRatio As Single
        Dim heightRatio As Single
        Dim ratio As Single

        Dim info As New ControlInfo
        Dim bRead As Boolean = False
        Try
            bRead = ctrlDict.TryGetValue(ctl.Name, info)
            If bRead Then
                widthRatio = ctl.Width / info.originalWidth
                heightRatio = ctl.Height / info.originalHeight
                ' The mean of the two ratios: width 200 to 300 (1.5) and height 50 to 50 (1.0)
                ' give 1.25, so 10pt becomes 12.5pt.
                ratio = (widthRatio + heightRatio) / 2
                f = New Font(f.FontFamily, info.originalFontSize * ratio, f.Style)
            End If

        Catch ex As Exception
        End Try

        Return f
    End Function


    ' Let the caller save this control's original form size so we can resize it later.
    ' This is not necessary for child controls on a tab page or panel control.
    Public Sub saveOriginalParentSize(s As Size)
        originalParentSize = s
    End Sub
    Public Sub clear()
        ctrlDict.Clear()
    End Sub

    ' Find all the child controls and save their sizes and locations.
    Public Sub FindAllControls(ByVal thisCtrl As Control)

        ' Exclude from resize (contorl inside containers should be excluded in the FindAll)
        If thisCtrl.Tag = "1" Then Exit Sub

        ' For the control go through each child control. This will pick up child controls of the TabPage for example and discard the TabPage entry.
        thisCtrl.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

        ' Tag "1" excludes a control and its whole subtree. Anchor is reset to Left and Top so
        ' built-in anchoring does not also move or stretch the control.
        For Each ctrl As Control In thisCtrl.Controls

            Try
                If Not IsNothing(ctrl.Parent) Then
                    ' Using the controls parent size, get the percentage of 
                    ' the parent this control takes up.
                    Dim parentHeight As Integer = originalParentSize.Height
                    Dim parentWidth As Integer = originalParentSize.Width
                    If Not TypeOf ctrl.Parent Is Form Then
                        parentHeight = ctrl.Parent.Height
                        parentWidth = ctrl.Parent.Width
                    End If
                    Dim info As New ControlInfo
                    info.name = ctrl.Name
                    info.parentName = ctrl.Parent.Name
                    ' Fractions are taken against originalParentSize for controls directly on the
                    ' form, and against the direct parent's size for nested controls.
                    info.topOffsetPercent = Convert.ToDouble(ctrl.Top) / Convert.ToDouble(parentHeight)
                    info.leftOffsetPercent = Convert.ToDouble(ctrl.Left) / Convert.ToDouble(parentWidth)
                    info.heightPercent = Convert.ToDouble(ctrl.Height) / Convert.ToDouble(parentHeight)
                    info.widthPercent = Convert.ToDouble(ctrl.Width) / Convert.ToDouble(parentWidth)
                    info.originalFontSize = ctrl.Font.Size
                    info.originalHeight = ctrl.Height
                    info.originalWidth = ctrl.Width
                    ' Add throws on a repeated Name. The error is only printed and the first entry
                    ' is kept, so call clear() before recording the same form again.
                    ctrlDict.Add(info.name, info)
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try

            ' If this control has child controls call this routine recursively.
            If ctrl.Controls.Count > 0 Then FindAllControls(ctrl)
        Next ctrl
    End Sub

    ''' <summary>
    ''' Same as FindAllControls, but it records a single control from the given location and size
    ''' instead of its current bounds. Any existing entry must be removed first.
    ''' </summary>
    Public Sub AddSingleControl(ctl As Control, l As Point, s As Size, fontsize As Single)

        ' Exclude from resize (contorl inside containers should be excluded in the FindAll)
        If ctl.Tag = "1" Then Exit Sub

        Try
            If Not IsNothing(ctl.Parent) Then
                ' Using the controls parent size, get the percentage of 
                ' the parent this control takes up.
                Dim parentHeight As Integer = originalParentSize.Height
                Dim parentWidth As Integer = originalParentSize.Width
                Dim info As New ControlInfo
                info.name = ctl.Name
                info.parentName = ctl.Parent.Name
                info.topOffsetPercent = Convert.ToDouble(l.Y) / Convert.ToDouble(parentHeight)
                info.leftOffsetPercent = Convert.ToDouble(l.X) / Convert.ToDouble(parentWidth)
                info.heightPercent = Convert.ToDouble(s.Height) / Convert.ToDouble(parentHeight)
                info.widthPercent = Convert.ToDouble(s.Width) / Convert.ToDouble(parentWidth)
                info.originalFontSize = fontsize
                info.originalHeight = s.Height
                info.originalWidth = s.Width
                ctrlDict.Add(info.name, info)
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try

    End Sub

    Public Sub ResizeAllControls(ByVal thisCtrl As Control)

        ' Exclude from resize (contorl inside containers should be excluded in the FindAll)
        If thisCtrl.Tag = "1" Then Exit Sub

        Dim widthRatio As Single
        Dim heightRatio As Single
        Dim ratio As Single

        For Each ctl As Control In thisCtrl.Controls
            If ctl.Tag = "1" Then
            Else
                Try
                    If Not IsNothing(ctl.Parent) Then
                        ' Rescaling uses the parent's current size.
                        Dim parentHeight As Integer = ctl.Parent.Height
                        Dim parentWidth As Integer = ctl.Parent.Width

                        ' Find this control in the dictionary.
                        Dim info As New ControlInfo
                        Dim bRead As Boolean = False
                        Try
                            bRead = ctrlDict.TryGetValue(ctl.Name, info)
                            If bRead Then
                                ' Int truncates, so 0.25 of 801 gives 200.
                                ctl.Width = Int(parentWidth * info.widthPercent)
                                ctl.Height = Int(parentHeight * info.heightPercent)
                                ctl.Top = Int(parentHeight * info.topOffsetPercent)
                                ctl.Left = Int(parentWidth * info.leftOffsetPercent)

                                'resize font probabilistically:
                                Dim currentF As Font = ctl.Font
                                widthRatio = ctl.Width / info.originalWidth
                                heightRatio = ctl.Height / info.originalHeight
                                ratio = (widthRatio + heightRatio) / 2
                                ' Each resize starts from the recorded original font size, so
                                ' repeated resizes do not build up rounding errors.
                                Dim newF As New Font(currentF.FontFamily, info.originalFontSize * ratio, currentF.Style)
                                ctl.Font = newF
                                Dim oldF As Font = Nothing
                                If createdFonts.TryGetValue(ctl, oldF) Then oldF.Dispose()
                                createdFonts(ctl) = newF

                            End If
                        Catch ex As Exception
                        End Try

                    End If
                Catch ex As Exception
                End Try


                ' If the control has childen, recursively call this routine.
                If ctl.Controls.Count > 0 Then ResizeAllControls(ctl)
            End If
        Next ctl
    End Sub
End Class
