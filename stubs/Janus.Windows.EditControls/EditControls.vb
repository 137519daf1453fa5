' Stand-in for Janus.Windows.EditControls: combo boxes, a font picker and a colour button.
Namespace Global.Janus.Windows.EditControls
    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Class UIComboBoxItem
        Public Property Text As String
        Public Property Image As Image
        Public Sub New(text As String, Optional image As Image = Nothing)
            Me.Text = text
            Me.Image = image
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>ComboBox drawing each item's image (UIComboBoxItem.Image) before its text.</summary>
    Public Class UIComboBox
        Inherits ComboBox

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property ComboStyle As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>
        ''' In this stub ReadOnly is only stored and never read, so the user can still change the
        ''' value. In Janus, setting it stops the user from changing the combo's value.
        ''' </summary>
        Public Property [ReadOnly] As Boolean

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim item As Object = Items(e.Index), x As Integer = e.Bounds.X + 1
                Dim img As Image = TryCast(item, UIComboBoxItem)?.Image
                If img IsNot Nothing Then
                    Dim h As Integer = e.Bounds.Height - 2
                    e.Graphics.DrawImage(img, x, e.Bounds.Y + 1, h, h)
                    x += h + 3
                End If
                TextRenderer.DrawText(e.Graphics, GetItemText(item), e.Font, New Point(x, e.Bounds.Y + 1), e.ForeColor)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>Combo of the installed font families; SelectedValue is the chosen FontFamily.</summary>
    Public Class UIFontPicker
        Inherits UIComboBox

        Public Shadows Event SelectedValueChanged As EventHandler

        Public Sub New()
            DisplayMember = "Name"
            Items.AddRange(FontFamily.Families)
        End Sub

        Public Shadows Property SelectedValue As FontFamily
            Get
                Return TryCast(SelectedItem, FontFamily)
            End Get
            Set(value As FontFamily)
                SelectedIndex = If(value Is Nothing, -1, Items.Cast(Of FontFamily).ToList().FindIndex(
                    Function(f) String.Equals(f.Name, value.Name, StringComparison.OrdinalIgnoreCase)))
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedValueChanged(Me, e)
        End Sub
    End Class

    ''' <summary>The drop-down part of a UIColorButton; SelectedColor is the button's colour.</summary>
    Public Class UIColorPicker
        Private ReadOnly owner As UIColorButton
        Friend Sub New(owner As UIColorButton)
            Me.owner = owner
        End Sub
        Public Property SelectedColor As Color
            Get
                Return owner.SelectedColor
            End Get
            Set(value As Color)
                owner.SelectedColor = value
            End Set
        End Property
        Public Property AutomaticColor As Color
        Public Property BorderStyle As Janus.Windows.UI.BorderStyle
        Public Property Location As Point
        Public Property Size As Size
        Public Property Name As String
        Public Property TabIndex As Integer
    End Class

    ''' <summary>
    ''' Button showing SelectedColor. A click opens a menu of basic colours plus "Automatic"
    ''' (raises AutomaticButtonClick) and "More Colors..." (raises MoreColorsButtonClick, or opens a
    ''' ColorDialog when nobody handles it).
    ''' </summary>
    Public Class UIColorButton
        Inherits Button

        Private chosenColor As Color
        Private ReadOnly menu As New ContextMenuStrip()
        Public Event SelectedColorChanged As EventHandler
        Public Event MoreColorsButtonClick As EventHandler
        Public Event AutomaticButtonClick As EventHandler

        Public ReadOnly Property ColorPicker As UIColorPicker
        ''' <summary>
        ''' Appearance here and ShowFocusRectangle below are only stored and never read, so the
        ''' button is always drawn as a plain Button with its colour box. In Janus, both properties
        ''' change how the button is drawn.
        ''' </summary>
        Public Property Appearance As Janus.Windows.UI.Appearance
        Public Property UseColorName As Boolean = True
        Public Property ShowFocusRectangle As Boolean = True

        Public Sub New()
            ColorPicker = New UIColorPicker(Me)
            For Each n In {"Black", "White", "Gray", "Red", "Orange", "Yellow", "Green", "Blue", "Purple"}
                Dim col As Color = Color.FromName(n), bmp As New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(col)
                End Using
                menu.Items.Add(n, bmp, Sub() SelectedColor = col)
            Next
            menu.Items.Add(New ToolStripSeparator())
            menu.Items.Add("Automatic", Nothing, AddressOf Automatic)
            menu.Items.Add("More Colors...", Nothing, AddressOf MoreColors)
        End Sub

        Public Property SelectedColor As Color
            Get
                Return chosenColor
            End Get
            Set(value As Color)
                If value = chosenColor Then Return
                chosenColor = value
                Invalidate()
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Automatic(sender As Object, e As EventArgs)
            If AutomaticButtonClickEvent Is Nothing Then SelectedColor = ColorPicker.AutomaticColor
            RaiseEvent AutomaticButtonClick(Me, e)
        End Sub

        Private Sub MoreColors(sender As Object, e As EventArgs)
            If MoreColorsButtonClickEvent IsNot Nothing Then
                RaiseEvent MoreColorsButtonClick(Me, e)
                Return
            End If
            Using d As New ColorDialog With {.Color = chosenColor}
                If d.ShowDialog(Me) = DialogResult.OK Then SelectedColor = d.Color
            End Using
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            menu.Show(Me, 0, Height)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(4, 4, Width - 9, Height - 9)
            If chosenColor.A > 0 Then
                Using b As New SolidBrush(chosenColor)
                    e.Graphics.FillRectangle(b, r)
                End Using
            End If
            e.Graphics.DrawRectangle(Pens.Gray, r)
            If UseColorName AndAlso Not chosenColor.IsEmpty Then TextRenderer.DrawText(e.Graphics, chosenColor.Name, Font, r,
                If(chosenColor.GetBrightness() > 0.5 OrElse chosenColor.A < 128, Color.Black, Color.White))
        End Sub
    End Class
End Namespace
