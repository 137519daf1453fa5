Imports System.ComponentModel
Imports System.Xml.Linq

' Stand-in for Janus.Windows.GridEX: an unbound grid on top of a DataGridView.
Namespace Global.Janus.Data
    ''' <summary>Only here so that "Imports Janus.Data" resolves.</summary>
    Public NotInheritable Class JanusDataNamespace
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace Global.Janus.Windows.GridEX
    Public Enum VisualStyle
        Standard
        Office2007
        Office2010
    End Enum
    <Flags> Public Enum ThemedArea
        None = 0
    End Enum
    Public Enum AlphaMode
        UseAlpha
        Opaque
        Transparent
        Translucent
        [Global]
        Ignore
        NoAlpha
        Use8BitAlpha
    End Enum
    Public Enum FocusStyle
        None
        Solid
        Dotted
        ContinuousCell
        YellowHighlight
        LightBorderNoFocusCell
        ListWithLines
    End Enum
    Public Enum FocusCellDisplayMode
        Always
        RowFocus
        UseSelectedFormatStyle
        UseSolidStyle
        HideAlways
        AllowFromMouse
        Project
    End Enum
    Public Enum BorderStyle
        None
        FixedSingle
        Flat
        FlatBorder
    End Enum
    Public Enum BoundMode
        Bound
        Unbound
    End Enum
    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum
    Public Enum RowType
        Record = 0
    End Enum
    Public Enum BackgroundGradientMode
        None
        ForwardDiagonal
    End Enum

    Public Class GridEXFormatStyle
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property BackColorGradient As Color
        Public Property BackgroundGradientMode As BackgroundGradientMode
        Public Property BackColorAlphaMode As AlphaMode
        Public Property Alpha As Integer

        ''' <summary>Copies the opaque colours onto a cell style (a gradient shows as its end colour).</summary>
        Friend Sub ApplyTo(st As DataGridViewCellStyle)
            Dim bc = If(BackColor.IsEmpty, BackColorGradient, BackColor)
            If bc.A = 255 Then st.BackColor = bc
            If ForeColor.A = 255 Then st.ForeColor = ForeColor
        End Sub
    End Class

    ''' <summary>
    ''' Holds the layout text: &lt;GridEXLayoutData&gt;&lt;RootTable [SortKey=".."]&gt;&lt;Columns&gt; with one
    ''' &lt;Column Key=".." Caption=".." Width=".." [Visible="False"] [ColumnType="CheckBox"] /&gt; a column.
    ''' </summary>
    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As GridEXRow
        Public Sub New(row As GridEXRow)
            Me.Row = row
        End Sub
    End Class

    Public Class GridEXCell
        Private ReadOnly c As DataGridViewCell
        Private img As Image, fs As GridEXFormatStyle
        Friend Sub New(cell As DataGridViewCell)
            c = cell
        End Sub
        Public Property Value As Object
            Get
                Return c.Value
            End Get
            Set(value As Object)
                c.Value = value
                CType(c.OwningRow.Tag, GridEXRow).Dirty = True
            End Set
        End Property
        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                c.DataGridView?.InvalidateCell(c)
            End Set
        End Property
        Public Property FormatStyle As GridEXFormatStyle
            Get
                Return fs
            End Get
            Set(value As GridEXFormatStyle)
                fs = value
                c.DataGridView?.InvalidateCell(c)
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly r As GridEXRow
        Friend Sub New(row As GridEXRow)
            r = row
        End Sub
        Default Public ReadOnly Property Item(key As String) As GridEXCell
            Get
                Return Item(r.Grid.ColumnIndex(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As GridEXCell
            Get
                Dim c = r.DGVRow.Cells(index)
                If c.Tag Is Nothing Then c.Tag = New GridEXCell(c)
                Return CType(c.Tag, GridEXCell)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return r.DGVRow.Cells.Count
            End Get
        End Property
    End Class

    Public Class GridEXRow
        Friend ReadOnly Grid As GridEX, DGVRow As DataGridViewRow
        Friend Dirty As Boolean = True
        Private rs As GridEXFormatStyle
        Friend Sub New(grid As GridEX, row As DataGridViewRow)
            Me.Grid = grid
            DGVRow = row
            Cells = New GridEXCellCollection(Me)
        End Sub
        Public ReadOnly Property Cells As GridEXCellCollection
        Public ReadOnly Property RowType As RowType = RowType.Record
        Public ReadOnly Property Position As Integer
            Get
                Return DGVRow.Index
            End Get
        End Property
        Public ReadOnly Property RowIndex As Integer
            Get
                Return DGVRow.Index
            End Get
        End Property
        ''' <summary>Style of the whole row (cell FormatStyles take precedence).</summary>
        Public Property RowStyle As GridEXFormatStyle
            Get
                Return rs
            End Get
            Set(value As GridEXFormatStyle)
                rs = value
                If DGVRow.Index >= 0 Then Grid.G.InvalidateRow(DGVRow.Index)
            End Set
        End Property
        Public Sub BeginEdit()
        End Sub
        ''' <summary>Re-applies the layout's sort key, if any.</summary>
        Public Sub EndEdit()
            Grid.ApplySort()
        End Sub
    End Class

    Public Class GridEXSelectedItemCollection
        Private ReadOnly grid As GridEX
        Friend Sub New(grid As GridEX)
            Me.grid = grid
        End Sub
        Public Sub Add(position As Integer)
            grid.G.Rows(position).Selected = True
        End Sub
        Public Sub Clear()
            grid.G.ClearSelection()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return grid.G.SelectedRows.Count
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unbound grid: columns come from DesignTimeLayout, rows from AddItem. FormattingRow is raised
    ''' for a row when it is first shown and again after its values change.
    ''' </summary>
    <DefaultEvent("FormattingRow")>
    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Friend WithEvents G As New DataGridView With {
            .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AllowUserToResizeRows = False, .RowHeadersVisible = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .ReadOnly = True,
            .EnableHeadersVisualStyles = False, .BackgroundColor = SystemColors.Window}
        Private lay As GridEXLayout, sortCol As Integer = -1
        Private ab As InheritableBoolean, bs As BorderStyle = BorderStyle.FixedSingle

        Public Event FormattingRow As EventHandler(Of RowLoadEventArgs)
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            Controls.Add(G)
            SelectedItems = New GridEXSelectedItemCollection(Me)
        End Sub

        Public Property VisualStyle As VisualStyle
        Public Property ThemedAreas As ThemedArea
        Public Property FocusStyle As FocusStyle
        Public Property FocusCellDisplayMode As FocusCellDisplayMode
        Public Property BoundMode As BoundMode
        Public Property AllowCardSizing As Boolean
        Public Property AllowColumnDrag As Boolean
        Public Property GroupByBoxVisible As Boolean
        Public Property AutomaticSort As Boolean
        Public Property AlternatingColors As Boolean
        Public ReadOnly Property HeaderFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property SelectedFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property RowHeaderFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property RowFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property AlternatingRowFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property SelectedItems As GridEXSelectedItemCollection

        Public Property GridLineColor As Color
            Get
                Return G.GridColor
            End Get
            Set(value As Color)
                If value.A = 255 Then G.GridColor = value
            End Set
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return bs
            End Get
            Set(value As BorderStyle)
                bs = value
                G.BorderStyle = If(value = BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property AllowEdit As InheritableBoolean
            Get
                Return ab
            End Get
            Set(value As InheritableBoolean)
                ab = value
                G.ReadOnly = value <> InheritableBoolean.True
            End Set
        End Property

        Public Property ColumnAutoResize As Boolean
            Get
                Return G.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(value As Boolean)
                G.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>Setting it (re)creates the columns from its LayoutString.</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return lay
            End Get
            Set(value As GridEXLayout)
                lay = value
                G.Rows.Clear()
                G.Columns.Clear()
                sortCol = -1
                If value Is Nothing OrElse String.IsNullOrEmpty(value.LayoutString) Then Return
                Try
                    LoadLayout(value.LayoutString)
                Catch ex As Exception ' unreadable layout: columns are then created on first use of a key
                    Debug.WriteLine("GridEX layout: " & ex.Message)
                End Try
            End Set
        End Property

        Private Sub LoadLayout(s As String)
            Dim root = XElement.Parse(s).<RootTable>
            For Each c In root.<Columns>.Elements()
                Dim w = Math.Max(5, CInt(Val(If(c.@Width, "100"))))
                Dim col As DataGridViewColumn = If(c.@ColumnType = "CheckBox", New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                col.Name = c.@Key
                col.HeaderText = c.@Caption
                col.Width = w
                col.FillWeight = w
                col.Visible = c.@Visible <> "False"
                G.Columns.Add(col)
            Next
            If root.@SortKey IsNot Nothing Then sortCol = ColumnIndex(root.@SortKey)
        End Sub

        ''' <summary>Index of the column with this key (case-insensitive); unknown keys get a new column.</summary>
        Friend Function ColumnIndex(key As String) As Integer
            For Each c As DataGridViewColumn In G.Columns
                If String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase) Then Return c.Index
            Next
            Return G.Columns.Add(key, key)
        End Function

        Friend Sub ApplySort()
            If sortCol < 0 OrElse sortCol >= G.ColumnCount Then Return
            Try
                G.Sort(G.Columns(sortCol), ListSortDirection.Ascending)
            Catch ex As Exception
            End Try
        End Sub

        Public Function AddItem() As GridEXRow
            If G.ColumnCount = 0 Then G.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "", .Visible = False})
            Dim r = G.Rows(G.Rows.Add())
            Dim x As New GridEXRow(Me, r)
            r.Tag = x
            Return x
        End Function

        Public Sub ClearItems()
            G.Rows.Clear()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return G.Rows.Count
            End Get
        End Property

        ''' <summary>The current row, or Nothing.</summary>
        Public Function GetRow() As GridEXRow
            Return If(G.CurrentRow Is Nothing, Nothing, CType(G.CurrentRow.Tag, GridEXRow))
        End Function

        Public Function GetRow(position As Integer) As GridEXRow
            Return CType(G.Rows(position).Tag, GridEXRow)
        End Function

        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Return GetRow()
            End Get
        End Property

        Public Function GetRows() As GridEXRow()
            Return G.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.Tag, GridEXRow)).ToArray()
        End Function

        Public Sub MoveTo(row As GridEXRow)
            If row IsNot Nothing Then MoveToPosition(row.Position)
        End Sub

        Public Sub MoveLast()
            MoveToPosition(G.Rows.Count - 1)
        End Sub

        Private Sub MoveToPosition(i As Integer)
            If i < 0 OrElse i >= G.Rows.Count Then Return
            Dim c = G.Rows(i).Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(x) x.Visible)
            If c IsNot Nothing Then G.CurrentCell = c
        End Sub

        Private Sub G_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles G.CellFormatting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim r = GetRow(e.RowIndex)
            If r.Dirty Then
                r.Dirty = False
                RaiseEvent FormattingRow(Me, New RowLoadEventArgs(r))
            End If
            RowFormatStyle.ApplyTo(e.CellStyle)
            If AlternatingColors AndAlso e.RowIndex Mod 2 = 1 Then AlternatingRowFormatStyle.ApplyTo(e.CellStyle)
            r.RowStyle?.ApplyTo(e.CellStyle)
            r.Cells(e.ColumnIndex).FormatStyle?.ApplyTo(e.CellStyle)
            If SelectedFormatStyle.BackColor.A = 255 Then e.CellStyle.SelectionBackColor = SelectedFormatStyle.BackColor
        End Sub

        Private Sub G_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles G.CellPainting
            If e.RowIndex < 0 Then HeaderFormatStyle.ApplyTo(e.CellStyle)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim img = GetRow(e.RowIndex).Cells(e.ColumnIndex).Image
            If img Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim b = e.CellBounds, h = Math.Min(b.Height - 2, img.Height)
            e.Graphics.DrawImage(img, b.X + 2, b.Y + (b.Height - h) \ 2, img.Width * h \ Math.Max(1, img.Height), h)
            e.Handled = True
        End Sub

        Private Sub G_SelectionChanged(sender As Object, e As EventArgs) Handles G.SelectionChanged
            RaiseEvent SelectionChanged(Me, e)
        End Sub

        Private Sub G_DoubleClick(sender As Object, e As EventArgs) Handles G.DoubleClick
            OnDoubleClick(e)
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            G.ContextMenuStrip = ContextMenuStrip
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If BackColor.A = 255 Then G.BackgroundColor = BackColor
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
