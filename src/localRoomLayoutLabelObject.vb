Imports System
Imports System.Windows.Forms
''' <summary>
''' A representation of the saveable labels for layout.
''' </summary>
Public Class localRoomLayoutLabelObject
    Public Property labelType As labelTypes
    ''' <summary>
    ''' Position and size are percentages of the screen, not pixels; 25 of an 800-pixel span is 200 pixels.
    ''' </summary>
    Public Property LocationXp As Double = 0
    Public Property LocationYp As Double = 0
    Public Property SizeWidthp As Double = 0
    Public Property SizeHeightp As Double = 0
    ''' <summary>
    ''' Colours are kept as Color.Name strings rather than Color values.
    ''' </summary>
    Public Property ForeColor As String = Drawing.Color.White.Name
    Public Property BackColor As String = Drawing.Color.Transparent.Name
    Public Property FontFamily As String = "Times New Roman"
    Public Property FontSize As Integer = 24
    Public Property IsBold As Boolean = False
    Public Property IsItalic As Boolean = False
    Public Property dropShadow As Boolean = False

    Public Property Visible As Boolean = True
    Public Property Alignment As String = "TopCenter"
    Public Property OverrideDefaultSettings As Boolean = False

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Font family, bold, italic, shadow and back colour keep their defaults.
    ''' </summary>
    Public Sub New(lt As labelTypes, x As Double, y As Double, w As Double, h As Double, fs As Integer, fc As String, a As String)
        labelType = lt
        LocationXp = x
        LocationYp = y
        SizeWidthp = w
        SizeHeightp = h
        FontSize = fs
        ForeColor = fc
        Alignment = a
    End Sub
    ''' <summary>
    ''' This overload is used to create a new object with the default settings
    ''' </summary>
    Public Sub New(ff As String, b As Boolean, i As Boolean, s As Boolean, fc As String, bc As String)
        FontFamily = ff
        IsBold = b
        IsItalic = i
        dropShadow = s
        ForeColor = fc
        BackColor = bc
    End Sub

    ''' <summary>
    ''' Shallow copy; every member shown is a value type or an immutable string.
    ''' </summary>
    Public Function Clone() As localRoomLayoutLabelObject
        Return DirectCast(Me.MemberwiseClone, localRoomLayoutLabelObject)
    End Function
End Class
