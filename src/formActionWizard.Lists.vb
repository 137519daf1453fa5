' Fills the action wizard's lists and pickers, and handles the script function tree. The
' constructor calls InitializeComponent before any fill step, so the controls exist before data
' goes into them. It then loads scripts into two combos, seeds the HAM lists, and fills the syntax
' tree, clue category images, clue categories and external devices. Selecting a function node
' shows its definition and summary, and double-clicking it inserts its syntax into the editor.
' PreloadForm loads background images and then either selects the third tab page or refreshes the
' controls, as RebuildAndRestartMyself decides.
Imports FastColoredTextBoxNS
Imports helpers.YalmHighlighter

Partial Public Class formActionWizard
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()

        fillComboWithScripts(cKeyPadFalse)
        fillComboWithScripts(cFollowUpAction)

        ' Add dummy option which sets all actions back to start off
        cHAMSensor.Items.Add("(no action)")
        cHAMAction.Items.Add("(no action)")

        Dim enable = localRoomSingleton.Current().EnableHAM
        ' HAM controls open only when the current room enables HAM and the HAM singleton is
        ' active. If either is false, openHAMControls gets False.
        If Not hamSingleton.Active Then enable = False
        openHAMControls(enable)

        fillSyntaxPanel()
        fillClueCategoryImages()
        fillCLueCategories()
        fillExternalDevices()

    End Sub
    Public Function getSelectedImage(ByVal value As String) As Janus.Windows.EditControls.UIComboBoxItem
        ' An empty value falls back to "CLUE". Because both sides are uppercased, this matches the
        ' "Clue" item added by fillClueCategoryImages. Returns Nothing when no item text matches.
        If value = "" Then value = "CLUE"
        For Each cb As Janus.Windows.EditControls.UIComboBoxItem In cbClueCategoryImages.Items
            If cb.Text.ToUpper = value.ToUpper Then
                Return cb
            End If
        Next
        Return Nothing
    End Function
    Private Sub fillClueCategoryImages()

        addImagesCb("Clue")
        addImagesCb("Audio")
        addImagesCb("Automation")
        addImagesCb("External")
        addImagesCb("Image")
        addImagesCb("Like")
        addImagesCb("Movie")
        addImagesCb("Puzzle")
        addImagesCb("Reset")
        addImagesCb("Text")
        addImagesCb("Timer")
        addImagesCb("Warning")
    End Sub
    Private Sub addImagesCb(ByVal caption As String)
        graphicsUtils.addImagesCb(cbClueCategoryImages, caption, reslib.getClueCategoryImages(caption))
    End Sub
    Private Sub fillCLueCategories()
        Me.cbClueCategory.Items.Clear()
        ' just add a whole lot
        For Each rh As roomHint In (From x As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints Order By x.Name)
            ' The Contains check keeps one entry per category even when several hints share it.
            ' The query orders hints by name, not by category, so Sorted = True below is what puts
            ' the categories in order.
            If Not cbClueCategory.Items.Contains(rh.Category) Then cbClueCategory.Items.Add(rh.Category)
        Next

        cbClueCategory.Sorted = True
    End Sub
    Private Sub fillExternalDevices()
        Dim dt As New Data.DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))


        'All devices
        Dim s As String = String.Format("{0} - {1}", 0, "All")


        ' The row labeled All carries value 0 and comes first. Each controller then adds "ID -
        ' Description" with its ID as the value, so a controller with ID 3 and description "Door"
        ' shows "3 - Door" and has value 3.
        dt.Rows.Add({s, 0})

        For Each cont As externalController In localRoomSingleton.Current().ExternalControllers

            s = String.Format("{0} - {1}", cont.ID, cont.Description)
            dt.Rows.Add({s, cont.ID})
        Next

        cExternalMessageDevice.Items.Clear()

        ' DisplayMember and ValueMember are set before DataSource, so the binding picks up the
        ' Text and Value columns of the table.
        cExternalMessageDevice.DisplayMember = "Text"
        cExternalMessageDevice.ValueMember = "Value"
        cExternalMessageDevice.DataSource = dt

    End Sub
    Private Sub fillSyntaxPanel()
        scriptEditorHelpers.fillSyntax(tvFunctions)
        tvFunctions.CollapseAll()
        scriptEditorHelpers.tvScrollToTop(tvFunctions)
    End Sub
    Private Sub tvFunctions_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvFunctions.AfterSelect
        If scriptEditorHelpers.categorySelected(tvFunctions) Then
            lblFunction.Text = ""
            tbSummary.Text = ""
        Else
            ' Nodes without a Tag leave the label and summary as they were.
            If Not tvFunctions.SelectedNode.Tag Is Nothing Then
                Dim sf As scriptFunction = CType(tvFunctions.SelectedNode.Tag, scriptFunction)
                lblFunction.Text = sf.functionName()
                tbSummary.Text = "Definition: " & vbCrLf & sf.SampleCode & vbCrLf & vbCrLf & "Summary: " & vbCrLf & sf.Summary & vbCrLf & vbCrLf
            End If
        End If
    End Sub
    Private Sub tvFunctions_DoubleClick(sender As Object, e As System.EventArgs) Handles tvFunctions.DoubleClick
        If scriptEditorHelpers.categorySelected(tvFunctions) = True Then Exit Sub

        If Not tvFunctions.SelectedNode.Tag Is Nothing Then
            Dim sf As scriptFunction = CType(tvFunctions.SelectedNode.Tag, scriptFunction)
            ' Replaces the editor's current selection, or inserts at the caret, with a line break
            ' followed by the function's syntax.
            tbEditor.SelectedText = vbCrLf + sf.Syntax
        End If
    End Sub
    Public RebuildAndRestartMyself As Boolean = False
    Dim isRestarting As Boolean = False
    Public Sub PreloadForm()
        loadBackgroundImages()
        If RebuildAndRestartMyself Then
            isRestarting = True 'keep from recursing infinitely
            UiTabPage3.Selected = True
            isRestarting = False
        Else
            refreshControls(False)
        End If
        ' The flag is cleared after either branch, so each request to rebuild is handled only
        ' once.
        RebuildAndRestartMyself = False

    End Sub


    Friend scriptFileName As String = ""

    Dim GreenStyle As New FastColoredTextBoxNS.TextStyle(Brushes.Green, Nothing, FontStyle.Italic)
    Dim BlueStyle As New FastColoredTextBoxNS.TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)
    Dim MaroonStyle As New FastColoredTextBoxNS.TextStyle(Brushes.Maroon, Nothing, FontStyle.Regular)
    Dim GrayStyle As New FastColoredTextBoxNS.TextStyle(Brushes.Gray, Nothing, FontStyle.Italic)

End Class
