''' <summary>
''' Plain holder that pairs a Size and a Point as public fields.
''' </summary>
Public Class screenSizeTemplate
    Public s As Size
    Public p As Point
End Class
