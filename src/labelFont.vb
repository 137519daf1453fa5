''' <summary>
''' Holds a label's text style: a font, a shadow flag, and fore and back colors. Each rebuild method
''' changes one font attribute by building a new Font from the current family name, size, and bold
''' and italic flags, so myFont must be set before any of them is called.
''' </summary>
Public Class labelFont


    Property myFont As Font
    Public Property myShadow As Boolean = False
    Property myForeColor As Color = Color.White
    Property myBackColor As Color = Color.Transparent

    Public Sub New()


    End Sub

    Public Sub New(ByVal iFont As Font, isShadow As Boolean, iForeColor As Color, iBackColor As Color)

        myFont = iFont
        myShadow = isShadow
        myForeColor = iForeColor
        myBackColor = iBackColor

    End Sub

    Public Sub rebuildFontFamily(ByVal ff As String)

        rebuildFont(ff, myFont.Size, myFont.Bold, myFont.Italic)

    End Sub

    ''' <summary>
    ''' The size arrives as whole points and replaces any fractional size the font had.
    ''' </summary>
    Public Sub rebuildFontSize(ByVal s As Integer)

        rebuildFont(myFont.FontFamily.Name, s, myFont.Bold, myFont.Italic)

    End Sub

    Public Sub rebuildFontBold(ByVal b As Boolean)

        rebuildFont(myFont.FontFamily.Name, myFont.Size, b, myFont.Italic)

    End Sub

    Public Sub rebuildFontItalic(ByVal i As Boolean)

        rebuildFont(myFont.FontFamily.Name, myFont.Size, myFont.Bold, i)

    End Sub

    ''' <summary>
    ''' Only bold and italic carry over: true and true give Bold Or Italic, false and false give
    ''' Regular, and any underline or strikeout on the old font is dropped.
    ''' </summary>
    Public Sub rebuildFont(ByVal f As String, ByVal s As Single, ByVal b As Boolean, ByVal i As Boolean)

        Dim FontStyle As FontStyle = System.Drawing.FontStyle.Regular

        If b = True And i = False Then
            FontStyle = System.Drawing.FontStyle.Bold
        End If

        If b = False And i = True Then
            FontStyle = System.Drawing.FontStyle.Italic
        End If

        If b = True And i = True Then
            FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
        End If

        Dim newFont As Font = New Font(f, s, FontStyle)
        myFont = newFont

    End Sub

End Class
