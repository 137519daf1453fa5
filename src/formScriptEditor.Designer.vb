<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formScriptEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formScriptEditor))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.tvRoomScripts = New System.Windows.Forms.TreeView()
        Me.cmScript = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmNewScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRenameScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDeleteScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnRemoveScript = New System.Windows.Forms.Button()
        Me.btnAddScript = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.tbEditor = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.cmEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblGUID = New System.Windows.Forms.Label()
        Me.btnCopyGUID = New System.Windows.Forms.Button()
        Me.btnSaveScript = New System.Windows.Forms.Button()
        Me.lOpenFile = New System.Windows.Forms.Label()
        Me.lDemoMode = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.tvResources = New System.Windows.Forms.TreeView()
        Me.cmResource = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.btnDeleteResource = New System.Windows.Forms.Button()
        Me.btnAddResource = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.tvFunctions = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.tbSummary = New System.Windows.Forms.RichTextBox()
        Me.lblFunction = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.btnConfiguration = New System.Windows.Forms.Button()
        Me.btnPlayRoom = New System.Windows.Forms.Button()
        Me.btnRoomEditor = New System.Windows.Forms.Button()
        Me.btnExportRoom = New System.Windows.Forms.Button()
        Me.btnImportRoom = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.demoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.cmScript.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.cmResource.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(196, 464)
        Me.Panel1.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.tvRoomScripts)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 19)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(196, 404)
        Me.Panel8.TabIndex = 12
        '
        'tvRoomScripts
        '
        Me.tvRoomScripts.ContextMenuStrip = Me.cmScript
        Me.tvRoomScripts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvRoomScripts.ImageIndex = 0
        Me.tvRoomScripts.ImageList = Me.ImageList1
        Me.tvRoomScripts.Location = New System.Drawing.Point(0, 0)
        Me.tvRoomScripts.Margin = New System.Windows.Forms.Padding(2)
        Me.tvRoomScripts.Name = "tvRoomScripts"
        Me.tvRoomScripts.SelectedImageIndex = 0
        Me.tvRoomScripts.Size = New System.Drawing.Size(196, 404)
        Me.tvRoomScripts.TabIndex = 0
        '
        'cmScript
        '
        Me.cmScript.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmScript.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNewScript, Me.tsmRenameScript, Me.ToolStripSeparator2, Me.tsmDeleteScript})
        Me.cmScript.Name = "cm"
        Me.cmScript.Size = New System.Drawing.Size(158, 100)
        '
        'tsmNewScript
        '
        Me.tsmNewScript.Image = My.Resources.Resources.engineering_24
        Me.tsmNewScript.Name = "tsmNewScript"
        Me.tsmNewScript.Size = New System.Drawing.Size(157, 30)
        Me.tsmNewScript.Text = "New script"
        '
        'tsmRenameScript
        '
        Me.tsmRenameScript.Name = "tsmRenameScript"
        Me.tsmRenameScript.Size = New System.Drawing.Size(157, 30)
        Me.tsmRenameScript.Text = "Rename script"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(154, 6)
        '
        'tsmDeleteScript
        '
        Me.tsmDeleteScript.Image = My.Resources.Resources.engineering_delete24
        Me.tsmDeleteScript.Name = "tsmDeleteScript"
        Me.tsmDeleteScript.Size = New System.Drawing.Size(157, 30)
        Me.tsmDeleteScript.Text = "Delete script"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder-16.png")
        Me.ImageList1.Images.SetKeyName(1, "folder-16.png")
        Me.ImageList1.Images.SetKeyName(2, "picture-16.png")
        Me.ImageList1.Images.SetKeyName(3, "speaker-16.png")
        Me.ImageList1.Images.SetKeyName(4, "film_reel-16.png")
        Me.ImageList1.Images.SetKeyName(5, "file-16.png")
        Me.ImageList1.Images.SetKeyName(6, "info-16.png")
        Me.ImageList1.Images.SetKeyName(7, "clock-16.png")
        Me.ImageList1.Images.SetKeyName(8, "engineering-16.png")
        Me.ImageList1.Images.SetKeyName(9, "idea-16.png")
        Me.ImageList1.Images.SetKeyName(10, "home-16.png")
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnRemoveScript)
        Me.Panel5.Controls.Add(Me.btnAddScript)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 423)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(196, 41)
        Me.Panel5.TabIndex = 2
        '
        'btnRemoveScript
        '
        Me.btnRemoveScript.Image = My.Resources.Resources.engineering_delete24
        Me.btnRemoveScript.Location = New System.Drawing.Point(97, 3)
        Me.btnRemoveScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveScript.Name = "btnRemoveScript"
        Me.btnRemoveScript.Size = New System.Drawing.Size(90, 34)
        Me.btnRemoveScript.TabIndex = 1
        Me.btnRemoveScript.Tag = "0"
        Me.btnRemoveScript.Text = "Delete script"
        Me.btnRemoveScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveScript.UseVisualStyleBackColor = True
        '
        'btnAddScript
        '
        Me.btnAddScript.Image = My.Resources.Resources.engineering_24
        Me.btnAddScript.Location = New System.Drawing.Point(3, 3)
        Me.btnAddScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddScript.Name = "btnAddScript"
        Me.btnAddScript.Size = New System.Drawing.Size(90, 34)
        Me.btnAddScript.TabIndex = 0
        Me.btnAddScript.Tag = "0"
        Me.btnAddScript.Text = "&Add script"
        Me.btnAddScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddScript.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Script files"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.lOpenFile)
        Me.Panel2.Controls.Add(Me.lDemoMode)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(198, 41)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(531, 688)
        Me.Panel2.TabIndex = 4
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.tbEditor)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 19)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(529, 613)
        Me.Panel9.TabIndex = 13
        '
        'tbEditor
        '
        Me.tbEditor.AllowMacroRecording = False
        Me.tbEditor.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.tbEditor.AutoIndent = False
        Me.tbEditor.AutoIndentChars = False
        Me.tbEditor.AutoIndentCharsPatterns = "" & Global.Microsoft.VisualBasic.ChrW(10) & "^\s*[\w\.\(\)]+\s*(?<range>=)\s*(?<range>.+)" & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.tbEditor.AutoScrollMinSize = New System.Drawing.Size(25, 15)
        Me.tbEditor.BackBrush = Nothing
        Me.tbEditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEditor.CharHeight = 15
        Me.tbEditor.CharWidth = 7
        Me.tbEditor.ContextMenuStrip = Me.cmEditor
        Me.tbEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbEditor.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.tbEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbEditor.Enabled = False
        Me.tbEditor.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.tbEditor.IsReplaceMode = False
        Me.tbEditor.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.tbEditor.Location = New System.Drawing.Point(0, 0)
        Me.tbEditor.Name = "tbEditor"
        Me.tbEditor.Paddings = New System.Windows.Forms.Padding(0)
        Me.tbEditor.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.tbEditor.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbEditor.ServiceColors = CType(resources.GetObject("tbEditor.ServiceColors"), FastColoredTextBoxNS.ServiceColors)
        Me.tbEditor.Size = New System.Drawing.Size(529, 613)
        Me.tbEditor.TabIndex = 0
        Me.tbEditor.Zoom = 100
        '
        'cmEditor
        '
        Me.cmEditor.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmEditor.Name = "cm"
        Me.cmEditor.Size = New System.Drawing.Size(61, 4)
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblGUID)
        Me.Panel4.Controls.Add(Me.btnCopyGUID)
        Me.Panel4.Controls.Add(Me.btnSaveScript)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 632)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(529, 41)
        Me.Panel4.TabIndex = 1
        '
        'lblGUID
        '
        Me.lblGUID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGUID.AutoSize = True
        Me.lblGUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGUID.ForeColor = System.Drawing.Color.DimGray
        Me.lblGUID.Location = New System.Drawing.Point(34, 18)
        Me.lblGUID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(27, 9)
        Me.lblGUID.TabIndex = 42
        Me.lblGUID.Text = "GUID:"
        Me.ToolTip1.SetToolTip(Me.lblGUID, "Each action has an unique ID (called a GUID) that never changes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this GUID when programming external devices (microcont" &
        "rollers) to trigger this action.")
        '
        'btnCopyGUID
        '
        Me.btnCopyGUID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopyGUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyGUID.ForeColor = System.Drawing.Color.Red
        Me.btnCopyGUID.Image = My.Resources.Resources.copytoclipboard16
        Me.btnCopyGUID.Location = New System.Drawing.Point(3, 9)
        Me.btnCopyGUID.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCopyGUID.Name = "btnCopyGUID"
        Me.btnCopyGUID.Size = New System.Drawing.Size(27, 22)
        Me.btnCopyGUID.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.btnCopyGUID, "Copy GUID to clipboard." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Each acti" &
        "on has an unique ID (called a GUID) that never changes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this GUID when programming external devices (microc" &
        "ontrollers) to trigger this action.")
        Me.btnCopyGUID.UseVisualStyleBackColor = True
        '
        'btnSaveScript
        '
        Me.btnSaveScript.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveScript.Image = My.Resources.Resources.checkmark_24
        Me.btnSaveScript.Location = New System.Drawing.Point(435, 3)
        Me.btnSaveScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSaveScript.Name = "btnSaveScript"
        Me.btnSaveScript.Size = New System.Drawing.Size(90, 34)
        Me.btnSaveScript.TabIndex = 0
        Me.btnSaveScript.Tag = "0"
        Me.btnSaveScript.Text = "&Save script"
        Me.btnSaveScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveScript.UseVisualStyleBackColor = True
        '
        'lOpenFile
        '
        Me.lOpenFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.lOpenFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOpenFile.Location = New System.Drawing.Point(0, 0)
        Me.lOpenFile.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lOpenFile.Name = "lOpenFile"
        Me.lOpenFile.Size = New System.Drawing.Size(529, 19)
        Me.lOpenFile.TabIndex = 0
        '
        'lDemoMode
        '
        Me.lDemoMode.BackColor = System.Drawing.Color.Red
        Me.lDemoMode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lDemoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDemoMode.ForeColor = System.Drawing.Color.White
        Me.lDemoMode.Location = New System.Drawing.Point(0, 673)
        Me.lDemoMode.Name = "lDemoMode"
        Me.lDemoMode.Size = New System.Drawing.Size(529, 13)
        Me.lDemoMode.TabIndex = 14
        Me.lDemoMode.Text = "Demo mode"
        Me.lDemoMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lDemoMode.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Splitter3)
        Me.Panel10.Controls.Add(Me.Panel1)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(0, 41)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(198, 688)
        Me.Panel10.TabIndex = 5
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Location = New System.Drawing.Point(0, 462)
        Me.Splitter3.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(196, 2)
        Me.Splitter3.TabIndex = 0
        Me.Splitter3.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(0, 464)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(196, 222)
        Me.Panel11.TabIndex = 7
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.tvResources)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 19)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(194, 201)
        Me.Panel12.TabIndex = 13
        '
        'tvResources
        '
        Me.tvResources.AllowDrop = True
        Me.tvResources.ContextMenuStrip = Me.cmResource
        Me.tvResources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvResources.ImageIndex = 0
        Me.tvResources.ImageList = Me.ImageList1
        Me.tvResources.Location = New System.Drawing.Point(0, 0)
        Me.tvResources.Margin = New System.Windows.Forms.Padding(2)
        Me.tvResources.Name = "tvResources"
        Me.tvResources.SelectedImageIndex = 0
        Me.tvResources.Size = New System.Drawing.Size(194, 160)
        Me.tvResources.TabIndex = 0
        '
        'cmResource
        '
        Me.cmResource.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmResource.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmDelete, Me.ToolStripSeparator1, Me.tsmPreview})
        Me.cmResource.Name = "cm"
        Me.cmResource.Size = New System.Drawing.Size(164, 100)
        '
        'tsmAdd
        '
        Me.tsmAdd.Image = My.Resources.Resources.folder_24
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Size = New System.Drawing.Size(163, 30)
        Me.tsmAdd.Text = "Add resource"
        '
        'tsmDelete
        '
        Me.tsmDelete.Image = My.Resources.Resources.folder_delete24
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Size = New System.Drawing.Size(163, 30)
        Me.tsmDelete.Text = "Delete resource"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'tsmPreview
        '
        Me.tsmPreview.Image = My.Resources.Resources.search_24
        Me.tsmPreview.Name = "tsmPreview"
        Me.tsmPreview.Size = New System.Drawing.Size(163, 30)
        Me.tsmPreview.Text = "Preview"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.btnDeleteResource)
        Me.Panel13.Controls.Add(Me.btnAddResource)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel13.Location = New System.Drawing.Point(0, 160)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(194, 41)
        Me.Panel13.TabIndex = 1
        '
        'btnDeleteResource
        '
        Me.btnDeleteResource.Image = My.Resources.Resources.folder_delete24
        Me.btnDeleteResource.Location = New System.Drawing.Point(97, 3)
        Me.btnDeleteResource.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteResource.Name = "btnDeleteResource"
        Me.btnDeleteResource.Size = New System.Drawing.Size(90, 34)
        Me.btnDeleteResource.TabIndex = 1
        Me.btnDeleteResource.Tag = "0"
        Me.btnDeleteResource.Text = "Delete resource"
        Me.btnDeleteResource.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteResource.UseVisualStyleBackColor = True
        '
        'btnAddResource
        '
        Me.btnAddResource.Image = My.Resources.Resources.folder_24
        Me.btnAddResource.Location = New System.Drawing.Point(3, 3)
        Me.btnAddResource.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddResource.Name = "btnAddResource"
        Me.btnAddResource.Size = New System.Drawing.Size(90, 34)
        Me.btnAddResource.TabIndex = 0
        Me.btnAddResource.Tag = "0"
        Me.btnAddResource.Text = "Add &resource"
        Me.btnAddResource.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddResource.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 19)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Resource files"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(729, 41)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(279, 688)
        Me.Panel3.TabIndex = 7
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Splitter4)
        Me.Panel7.Controls.Add(Me.tvFunctions)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 19)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(277, 501)
        Me.Panel7.TabIndex = 12
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter4.Location = New System.Drawing.Point(0, 499)
        Me.Splitter4.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(277, 2)
        Me.Splitter4.TabIndex = 1
        Me.Splitter4.TabStop = False
        '
        'tvFunctions
        '
        Me.tvFunctions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFunctions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFunctions.ImageIndex = 0
        Me.tvFunctions.ImageList = Me.ImageList2
        Me.tvFunctions.Location = New System.Drawing.Point(0, 0)
        Me.tvFunctions.Margin = New System.Windows.Forms.Padding(2)
        Me.tvFunctions.Name = "tvFunctions"
        Me.tvFunctions.SelectedImageIndex = 0
        Me.tvFunctions.Size = New System.Drawing.Size(277, 501)
        Me.tvFunctions.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tvFunctions, "Double-click to write function in script editor.")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "sms-24.png")
        Me.ImageList2.Images.SetKeyName(1, "clock-24.png")
        Me.ImageList2.Images.SetKeyName(2, "picture-24.png")
        Me.ImageList2.Images.SetKeyName(3, "speaker-24.png")
        Me.ImageList2.Images.SetKeyName(4, "clapperboard-24.png")
        Me.ImageList2.Images.SetKeyName(5, "template-24.png")
        Me.ImageList2.Images.SetKeyName(6, "menu-24.png")
        Me.ImageList2.Images.SetKeyName(7, "about-24.png")
        Me.ImageList2.Images.SetKeyName(8, "workflow-24.png")
        Me.ImageList2.Images.SetKeyName(9, "link-24.png")
        Me.ImageList2.Images.SetKeyName(10, "home-24.png")
        Me.ImageList2.Images.SetKeyName(11, "display-24.png")
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.tbSummary)
        Me.Panel6.Controls.Add(Me.lblFunction)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(0, 520)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(277, 166)
        Me.Panel6.TabIndex = 2
        '
        'tbSummary
        '
        Me.tbSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSummary.BackColor = System.Drawing.SystemColors.Control
        Me.tbSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbSummary.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSummary.ForeColor = System.Drawing.Color.Gray
        Me.tbSummary.Location = New System.Drawing.Point(8, 33)
        Me.tbSummary.Margin = New System.Windows.Forms.Padding(5, 2, 2, 2)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.ReadOnly = True
        Me.tbSummary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.tbSummary.Size = New System.Drawing.Size(269, 133)
        Me.tbSummary.TabIndex = 0
        Me.tbSummary.Text = ""
        '
        'lblFunction
        '
        Me.lblFunction.AutoSize = True
        Me.lblFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunction.ForeColor = System.Drawing.Color.DimGray
        Me.lblFunction.Location = New System.Drawing.Point(5, 9)
        Me.lblFunction.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFunction.Name = "lblFunction"
        Me.lblFunction.Size = New System.Drawing.Size(0, 13)
        Me.lblFunction.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(277, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Function glossary"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.btnMainMenu)
        Me.Panel14.Controls.Add(Me.btnConfiguration)
        Me.Panel14.Controls.Add(Me.btnPlayRoom)
        Me.Panel14.Controls.Add(Me.btnRoomEditor)
        Me.Panel14.Controls.Add(Me.btnExportRoom)
        Me.Panel14.Controls.Add(Me.btnImportRoom)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1008, 41)
        Me.Panel14.TabIndex = 1
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMainMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu.Image = My.Resources.Resources.previous_24
        Me.btnMainMenu.Location = New System.Drawing.Point(905, 3)
        Me.btnMainMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(95, 34)
        Me.btnMainMenu.TabIndex = 5
        Me.btnMainMenu.Tag = "0"
        Me.btnMainMenu.Text = "Return to &main menu"
        Me.btnMainMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMainMenu.UseVisualStyleBackColor = True
        '
        'btnConfiguration
        '
        Me.btnConfiguration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguration.Image = My.Resources.Resources.support_24
        Me.btnConfiguration.Location = New System.Drawing.Point(99, 3)
        Me.btnConfiguration.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConfiguration.Name = "btnConfiguration"
        Me.btnConfiguration.Size = New System.Drawing.Size(95, 34)
        Me.btnConfiguration.TabIndex = 1
        Me.btnConfiguration.Tag = "0"
        Me.btnConfiguration.Text = "&Room settings"
        Me.btnConfiguration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnConfiguration, "This button is enabled when at least one alternate language has been added to the " &
        "room configuration.")
        Me.btnConfiguration.UseVisualStyleBackColor = True
        '
        'btnPlayRoom
        '
        Me.btnPlayRoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlayRoom.Image = My.Resources.Resources.flash_on_24
        Me.btnPlayRoom.Location = New System.Drawing.Point(806, 3)
        Me.btnPlayRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayRoom.Name = "btnPlayRoom"
        Me.btnPlayRoom.Size = New System.Drawing.Size(95, 34)
        Me.btnPlayRoom.TabIndex = 4
        Me.btnPlayRoom.Tag = "0"
        Me.btnPlayRoom.Text = "&Play room"
        Me.btnPlayRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlayRoom.UseVisualStyleBackColor = True
        '
        'btnRoomEditor
        '
        Me.btnRoomEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRoomEditor.Image = My.Resources.Resources.workflow_24
        Me.btnRoomEditor.Location = New System.Drawing.Point(5, 3)
        Me.btnRoomEditor.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRoomEditor.Name = "btnRoomEditor"
        Me.btnRoomEditor.Size = New System.Drawing.Size(90, 34)
        Me.btnRoomEditor.TabIndex = 0
        Me.btnRoomEditor.Tag = "0"
        Me.btnRoomEditor.Text = "&Wizard mode"
        Me.btnRoomEditor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRoomEditor.UseVisualStyleBackColor = True
        '
        'btnExportRoom
        '
        Me.btnExportRoom.Image = My.Resources.Resources.export_24
        Me.btnExportRoom.Location = New System.Drawing.Point(292, 3)
        Me.btnExportRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExportRoom.Name = "btnExportRoom"
        Me.btnExportRoom.Size = New System.Drawing.Size(90, 34)
        Me.btnExportRoom.TabIndex = 3
        Me.btnExportRoom.Tag = "0"
        Me.btnExportRoom.Text = "&Export room"
        Me.btnExportRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportRoom.UseVisualStyleBackColor = True
        '
        'btnImportRoom
        '
        Me.btnImportRoom.Image = My.Resources.Resources.folder_24
        Me.btnImportRoom.Location = New System.Drawing.Point(198, 3)
        Me.btnImportRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnImportRoom.Name = "btnImportRoom"
        Me.btnImportRoom.Size = New System.Drawing.Size(90, 34)
        Me.btnImportRoom.TabIndex = 2
        Me.btnImportRoom.Tag = "0"
        Me.btnImportRoom.Text = "&Import room"
        Me.btnImportRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImportRoom.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(198, 41)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(2, 688)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(727, 41)
        Me.Splitter2.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(2, 688)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "ZIP files (*.zip)|*.zip"
        '
        'demoTimer
        '
        Me.demoTimer.Interval = 60000
        '
        'formScriptEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel14)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "formScriptEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Script editor"
        Me.Panel1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.cmScript.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.cmResource.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lOpenFile As Label
    Friend WithEvents tbEditor As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnSaveScript As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents tvRoomScripts As TreeView
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents btnRemoveScript As Button
    Friend WithEvents btnAddScript As Button
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Panel13 As Panel
    Friend WithEvents btnDeleteResource As Button
    Friend WithEvents btnAddResource As Button
    Friend WithEvents tvResources As TreeView
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents tvFunctions As TreeView
    Friend WithEvents Panel6 As Panel
    Friend WithEvents tbSummary As RichTextBox
    Friend WithEvents lblFunction As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents btnExportRoom As Button
    Friend WithEvents btnImportRoom As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Splitter3 As Splitter
    Friend WithEvents Splitter4 As Splitter
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents Splitter2 As Splitter
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents cmResource As ContextMenuStrip
    Friend WithEvents tsmAdd As ToolStripMenuItem
    Friend WithEvents tsmDelete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmPreview As ToolStripMenuItem
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cmScript As ContextMenuStrip
    Friend WithEvents tsmNewScript As ToolStripMenuItem
    Friend WithEvents tsmDeleteScript As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents btnRoomEditor As Button
    Friend WithEvents btnPlayRoom As Button
    Friend WithEvents lDemoMode As Label
    Friend WithEvents demoTimer As Timer
    Friend WithEvents tsmRenameScript As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnConfiguration As Button
    Friend WithEvents btnMainMenu As Button
    Friend WithEvents lblGUID As Label
    Friend WithEvents btnCopyGUID As Button
    Friend WithEvents cmEditor As ContextMenuStrip
End Class
