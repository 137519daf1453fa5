' Stand-in for Janus.Windows.GridEX: an unbound grid on top of a DataGridView.
Imports System.ComponentModel
Imports System.Xml.Linq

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
            Dim bc As Color = If(BackColor.IsEmpty, BackColorGradient, BackColor)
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
        Private ReadOnly cell As DataGridViewCell
        Private picture As Image, style As GridEXFormatStyle
        Friend Sub New(cell As DataGridViewCell)
            Me.cell = cell
        End Sub
        Public Property Value As Object
            Get
                Return cell.Value
            End Get
            Set(value As Object)
                cell.Value = value
                CType(cell.OwningRow.Tag, GridEXRow).Dirty = True
            End Set
        End Property
        Public Property Image As Image
            Get
                Return picture
            End Get
            Set(value As Image)
                picture = value
                cell.DataGridView?.InvalidateCell(cell)
            End Set
        End Property
        Public Property FormatStyle As GridEXFormatStyle
            Get
                Return style
            End Get
            Set(value As GridEXFormatStyle)
                style = value
                cell.DataGridView?.InvalidateCell(cell)
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly row As GridEXRow
        Friend Sub New(row As GridEXRow)
            Me.row = row
        End Sub
        Default Public ReadOnly Property Item(key As String) As GridEXCell
            Get
                Return Item(row.Grid.ColumnIndex(key))
            End Get
        End Property
        Default Friend ReadOnly Property Item(index As Integer) As GridEXCell
            Get
                Dim c As DataGridViewCell = row.DGVRow.Cells(index)
                If c.Tag Is Nothing Then c.Tag = New GridEXCell(c)
                Return CType(c.Tag, GridEXCell)
            End Get
        End Property
    End Class

    Public Class GridEXRow
        Friend ReadOnly Grid As GridEX, DGVRow As DataGridViewRow
        Friend Dirty As Boolean = True
        Private style As GridEXFormatStyle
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
                Return style
            End Get
            Set(value As GridEXFormatStyle)
                style = value
                If DGVRow.Index >= 0 Then Grid.View.InvalidateRow(DGVRow.Index)
            End Set
        End Property
        ''' <summary>
        ''' BeginEdit does nothing in this stub, because values set through GridEXCell.Value go
        ''' straight into the DataGridView cell. In the Janus grid, BeginEdit and EndEdit bracket
        ''' the changes made to a row.
        ''' </summary>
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
            grid.View.Rows(position).Selected = True
        End Sub
    End Class

    ''' <summary>
    ''' Unbound grid: columns come from DesignTimeLayout, rows from AddItem. FormattingRow is raised
    ''' for a row when it is first shown and again after its values change.
    ''' </summary>
    <DefaultEvent("FormattingRow")>
    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Friend WithEvents View As New DataGridView With {
            .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AllowUserToResizeRows = False, .RowHeadersVisible = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .ReadOnly = True,
            .EnableHeadersVisualStyles = False, .BackgroundColor = SystemColors.Window}
        Private designLayout As GridEXLayout, sortCol As Integer = -1
        Private allowEditing As InheritableBoolean, border As BorderStyle = BorderStyle.FixedSingle

        Public Event FormattingRow As EventHandler(Of RowLoadEventArgs)
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            Controls.Add(View)
            SelectedItems = New GridEXSelectedItemCollection(Me)
        End Sub

        ''' <summary>
        ''' VisualStyle, ThemedAreas, FocusStyle, FocusCellDisplayMode, BoundMode, AllowCardSizing,
        ''' AllowColumnDrag, GroupByBoxVisible and AutomaticSort are only stored in this stub and
        ''' change nothing in the DataGridView. The Janus control draws and behaves by them, for
        ''' instance showing a group-by box when GroupByBoxVisible is True.
        ''' </summary>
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
                Return View.GridColor
            End Get
            Set(value As Color)
                If value.A = 255 Then View.GridColor = value
            End Set
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return border
            End Get
            Set(value As BorderStyle)
                border = value
                View.BorderStyle = If(value = BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property AllowEdit As InheritableBoolean
            Get
                Return allowEditing
            End Get
            Set(value As InheritableBoolean)
                allowEditing = value
                View.ReadOnly = value <> InheritableBoolean.True
            End Set
        End Property

        Public Property ColumnAutoResize As Boolean
            Get
                Return View.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(value As Boolean)
                View.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>Setting it (re)creates the columns from its LayoutString.</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return designLayout
            End Get
            Set(value As GridEXLayout)
                designLayout = value
                View.Rows.Clear()
                View.Columns.Clear()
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
            Dim root As IEnumerable(Of XElement) = XElement.Parse(s).<RootTable>
            For Each c As XElement In root.<Columns>.Elements()
                Dim w As Integer = Math.Max(5, CInt(Val(If(c.@Width, "100"))))
                Dim col As DataGridViewColumn = If(c.@ColumnType = "CheckBox", New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                col.Name = c.@Key
                col.HeaderText = c.@Caption
                col.Width = w
                col.FillWeight = w
                col.Visible = c.@Visible <> "False"
                View.Columns.Add(col)
            Next
            If root.@SortKey IsNot Nothing Then sortCol = ColumnIndex(root.@SortKey)
        End Sub

        ''' <summary>Index of the column with this key (case-insensitive); unknown keys get a new column.</summary>
        Friend Function ColumnIndex(key As String) As Integer
            For Each c As DataGridViewColumn In View.Columns
                If String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase) Then Return c.Index
            Next
            Return View.Columns.Add(key, key)
        End Function

        Friend Sub ApplySort()
            If sortCol < 0 OrElse sortCol >= View.ColumnCount Then Return
            Try
                View.Sort(View.Columns(sortCol), ListSortDirection.Ascending)
            Catch ex As Exception
            End Try
        End Sub

        Public Function AddItem() As GridEXRow
            If View.ColumnCount = 0 Then View.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "", .Visible = False})
            Dim r As DataGridViewRow = View.Rows(View.Rows.Add())
            Dim x As New GridEXRow(Me, r)
            r.Tag = x
            Return x
        End Function

        Public Sub ClearItems()
            View.Rows.Clear()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return View.Rows.Count
            End Get
        End Property

        ''' <summary>The current row, or Nothing.</summary>
        Public Function GetRow() As GridEXRow
            Return If(View.CurrentRow Is Nothing, Nothing, CType(View.CurrentRow.Tag, GridEXRow))
        End Function

        Friend Function GetRow(position As Integer) As GridEXRow
            Return CType(View.Rows(position).Tag, GridEXRow)
        End Function

        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Return GetRow()
            End Get
        End Property

        Public Function GetRows() As GridEXRow()
            Return View.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.Tag, GridEXRow)).ToArray()
        End Function

        Public Sub MoveTo(row As GridEXRow)
            If row IsNot Nothing Then MoveToPosition(row.Position)
        End Sub

        Public Sub MoveLast()
            MoveToPosition(View.Rows.Count - 1)
        End Sub

        Private Sub MoveToPosition(i As Integer)
            If i < 0 OrElse i >= View.Rows.Count Then Return
            Dim c As DataGridViewCell = View.Rows(i).Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(x) x.Visible)
            If c IsNot Nothing Then View.CurrentCell = c
        End Sub

        Private Sub View_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles View.CellFormatting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim r As GridEXRow = GetRow(e.RowIndex)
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

        Private Sub View_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles View.CellPainting
            If e.RowIndex < 0 Then HeaderFormatStyle.ApplyTo(e.CellStyle)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim img As Image = GetRow(e.RowIndex).Cells(e.ColumnIndex).Image
            If img Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim b As Rectangle = e.CellBounds, h As Integer = Math.Min(b.Height - 2, img.Height)
            e.Graphics.DrawImage(img, b.X + 2, b.Y + (b.Height - h) \ 2, img.Width * h \ Math.Max(1, img.Height), h)
            e.Handled = True
        End Sub

        Private Sub View_SelectionChanged(sender As Object, e As EventArgs) Handles View.SelectionChanged
            RaiseEvent SelectionChanged(Me, e)
        End Sub

        Private Sub View_DoubleClick(sender As Object, e As EventArgs) Handles View.DoubleClick
            OnDoubleClick(e)
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            View.ContextMenuStrip = ContextMenuStrip
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If BackColor.A = 255 Then View.BackgroundColor = BackColor
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
