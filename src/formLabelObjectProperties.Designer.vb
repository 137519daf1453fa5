<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLabelObjectProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLabelObjectProperties))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uBackColorBase = New Janus.Windows.EditControls.UIColorButton()
        Me.uFontColorBase = New Janus.Windows.EditControls.UIColorButton()
        Me.pShadow = New System.Windows.Forms.CheckBox()
        Me.pItalic = New System.Windows.Forms.CheckBox()
        Me.pBold = New System.Windows.Forms.CheckBox()
        Me.pBackColor = New System.Windows.Forms.Label()
        Me.pFontColor = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pFont = New Janus.Windows.EditControls.UIFontPicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnClearBackColor = New System.Windows.Forms.Button()
        Me.btnClearFontColor = New System.Windows.Forms.Button()
        Me.uBackColor = New Janus.Windows.EditControls.UIColorButton()
        Me.uFontColor = New Janus.Windows.EditControls.UIColorButton()
        Me.cAlignment = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cOverride = New System.Windows.Forms.CheckBox()
        Me.cSize = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cShadow = New System.Windows.Forms.CheckBox()
        Me.cItalic = New System.Windows.Forms.CheckBox()
        Me.cBold = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cFont = New Janus.Windows.EditControls.UIFontPicker()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uBackColorBase)
        Me.GroupBox1.Controls.Add(Me.uFontColorBase)
        Me.GroupBox1.Controls.Add(Me.pShadow)
        Me.GroupBox1.Controls.Add(Me.pItalic)
        Me.GroupBox1.Controls.Add(Me.cOverride)
        Me.GroupBox1.Controls.Add(Me.pBold)
        Me.GroupBox1.Controls.Add(Me.pBackColor)
        Me.GroupBox1.Controls.Add(Me.pFontColor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.pFont)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(258, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parent settings"
        '
        'uBackColorBase
        '
        Me.uBackColorBase.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        '
        '
        '
        Me.uBackColorBase.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uBackColorBase.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uBackColorBase.ColorPicker.Name = ""
        Me.uBackColorBase.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uBackColorBase.ColorPicker.TabIndex = 0
        Me.uBackColorBase.Enabled = False
        Me.uBackColorBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uBackColorBase.Location = New System.Drawing.Point(74, 100)
        Me.uBackColorBase.Name = "uBackColorBase"
        Me.uBackColorBase.ShowFocusRectangle = False
        Me.uBackColorBase.Size = New System.Drawing.Size(173, 23)
        Me.uBackColorBase.TabIndex = 5
        Me.uBackColorBase.TabStop = False
        '
        'uFontColorBase
        '
        Me.uFontColorBase.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        '
        '
        '
        Me.uFontColorBase.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uFontColorBase.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uFontColorBase.ColorPicker.Name = ""
        Me.uFontColorBase.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uFontColorBase.ColorPicker.TabIndex = 0
        Me.uFontColorBase.Enabled = False
        Me.uFontColorBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uFontColorBase.Location = New System.Drawing.Point(74, 71)
        Me.uFontColorBase.Name = "uFontColorBase"
        Me.uFontColorBase.ShowFocusRectangle = False
        Me.uFontColorBase.Size = New System.Drawing.Size(173, 23)
        Me.uFontColorBase.TabIndex = 4
        Me.uFontColorBase.TabStop = False
        '
        'pShadow
        '
        Me.pShadow.AutoSize = True
        Me.pShadow.BackColor = System.Drawing.SystemColors.Control
        Me.pShadow.Enabled = False
        Me.pShadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pShadow.ForeColor = System.Drawing.Color.DimGray
        Me.pShadow.Location = New System.Drawing.Point(182, 48)
        Me.pShadow.Margin = New System.Windows.Forms.Padding(2)
        Me.pShadow.Name = "pShadow"
        Me.pShadow.Size = New System.Drawing.Size(65, 17)
        Me.pShadow.TabIndex = 3
        Me.pShadow.TabStop = False
        Me.pShadow.Text = "Shadow"
        Me.pShadow.UseVisualStyleBackColor = False
        '
        'pItalic
        '
        Me.pItalic.AutoSize = True
        Me.pItalic.BackColor = System.Drawing.SystemColors.Control
        Me.pItalic.Enabled = False
        Me.pItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pItalic.ForeColor = System.Drawing.Color.DimGray
        Me.pItalic.Location = New System.Drawing.Point(132, 48)
        Me.pItalic.Margin = New System.Windows.Forms.Padding(2)
        Me.pItalic.Name = "pItalic"
        Me.pItalic.Size = New System.Drawing.Size(48, 17)
        Me.pItalic.TabIndex = 2
        Me.pItalic.TabStop = False
        Me.pItalic.Text = "Italic"
        Me.pItalic.UseVisualStyleBackColor = False
        '
        'pBold
        '
        Me.pBold.AutoSize = True
        Me.pBold.BackColor = System.Drawing.SystemColors.Control
        Me.pBold.Enabled = False
        Me.pBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pBold.ForeColor = System.Drawing.Color.DimGray
        Me.pBold.Location = New System.Drawing.Point(75, 48)
        Me.pBold.Margin = New System.Windows.Forms.Padding(2)
        Me.pBold.Name = "pBold"
        Me.pBold.Size = New System.Drawing.Size(47, 17)
        Me.pBold.TabIndex = 1
        Me.pBold.TabStop = False
        Me.pBold.Text = "Bold"
        Me.pBold.UseVisualStyleBackColor = False
        '
        'pBackColor
        '
        Me.pBackColor.AutoSize = True
        Me.pBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pBackColor.Location = New System.Drawing.Point(10, 100)
        Me.pBackColor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.pBackColor.Name = "pBackColor"
        Me.pBackColor.Size = New System.Drawing.Size(58, 13)
        Me.pBackColor.TabIndex = 7
        Me.pBackColor.Text = "Backcolor:"
        '
        'pFontColor
        '
        Me.pFontColor.AutoSize = True
        Me.pFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pFontColor.Location = New System.Drawing.Point(10, 73)
        Me.pFontColor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.pFontColor.Name = "pFontColor"
        Me.pFontColor.Size = New System.Drawing.Size(57, 13)
        Me.pFontColor.TabIndex = 5
        Me.pFontColor.Text = "Font color:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Font:"
        '
        'pFont
        '
        Me.pFont.BackColor = System.Drawing.SystemColors.Control
        Me.pFont.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.pFont.Enabled = False
        Me.pFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pFont.ForeColor = System.Drawing.Color.DimGray
        Me.pFont.Location = New System.Drawing.Point(75, 21)
        Me.pFont.Name = "pFont"
        Me.pFont.ReadOnly = True
        Me.pFont.Size = New System.Drawing.Size(170, 22)
        Me.pFont.TabIndex = 0
        Me.pFont.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnClearBackColor)
        Me.GroupBox2.Controls.Add(Me.btnClearFontColor)
        Me.GroupBox2.Controls.Add(Me.uBackColor)
        Me.GroupBox2.Controls.Add(Me.uFontColor)
        Me.GroupBox2.Controls.Add(Me.cShadow)
        Me.GroupBox2.Controls.Add(Me.cItalic)
        Me.GroupBox2.Controls.Add(Me.cBold)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cFont)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(276, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(258, 152)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Overridable properties"
        '
        'btnClearBackColor
        '
        Me.btnClearBackColor.AllowDrop = True
        Me.btnClearBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearBackColor.ForeColor = System.Drawing.Color.Red
        Me.btnClearBackColor.Image = CType(resources.GetObject("btnClearBackColor.Image"), System.Drawing.Image)
        Me.btnClearBackColor.Location = New System.Drawing.Point(219, 100)
        Me.btnClearBackColor.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearBackColor.Name = "btnClearBackColor"
        Me.btnClearBackColor.Size = New System.Drawing.Size(27, 23)
        Me.btnClearBackColor.TabIndex = 10
        Me.btnClearBackColor.UseVisualStyleBackColor = True
        '
        'btnClearFontColor
        '
        Me.btnClearFontColor.AllowDrop = True
        Me.btnClearFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFontColor.ForeColor = System.Drawing.Color.Red
        Me.btnClearFontColor.Image = CType(resources.GetObject("btnClearFontColor.Image"), System.Drawing.Image)
        Me.btnClearFontColor.Location = New System.Drawing.Point(219, 71)
        Me.btnClearFontColor.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearFontColor.Name = "btnClearFontColor"
        Me.btnClearFontColor.Size = New System.Drawing.Size(27, 23)
        Me.btnClearFontColor.TabIndex = 8
        Me.btnClearFontColor.UseVisualStyleBackColor = True
        '
        'uBackColor
        '
        Me.uBackColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        '
        '
        '
        Me.uBackColor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.uBackColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uBackColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uBackColor.ColorPicker.Name = ""
        Me.uBackColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uBackColor.ColorPicker.TabIndex = 0
        Me.uBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uBackColor.Location = New System.Drawing.Point(73, 100)
        Me.uBackColor.Name = "uBackColor"
        Me.uBackColor.SelectedColor = System.Drawing.Color.Transparent
        Me.uBackColor.Size = New System.Drawing.Size(147, 23)
        Me.uBackColor.TabIndex = 9
        '
        'uFontColor
        '
        Me.uFontColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        '
        '
        '
        Me.uFontColor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.uFontColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uFontColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uFontColor.ColorPicker.Name = ""
        Me.uFontColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uFontColor.ColorPicker.TabIndex = 0
        Me.uFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uFontColor.Location = New System.Drawing.Point(73, 71)
        Me.uFontColor.Name = "uFontColor"
        Me.uFontColor.SelectedColor = System.Drawing.Color.Transparent
        Me.uFontColor.Size = New System.Drawing.Size(147, 23)
        Me.uFontColor.TabIndex = 7
        '
        'cAlignment
        '
        Me.cAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cAlignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cAlignment.FormattingEnabled = True
        Me.cAlignment.Items.AddRange(New Object() {"BottomCenter", "BottomLeft", "BottomRight", "MiddleCenter", "MiddleLeft", "MiddleRight", "TopCenter", "TopLeft", "TopRight"})
        Me.cAlignment.Location = New System.Drawing.Point(75, 51)
        Me.cAlignment.Name = "cAlignment"
        Me.cAlignment.Size = New System.Drawing.Size(171, 21)
        Me.cAlignment.Sorted = True
        Me.cAlignment.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 54)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Alignment:"
        '
        'cOverride
        '
        Me.cOverride.AutoSize = True
        Me.cOverride.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cOverride.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cOverride.Location = New System.Drawing.Point(85, 128)
        Me.cOverride.Margin = New System.Windows.Forms.Padding(2)
        Me.cOverride.Name = "cOverride"
        Me.cOverride.Size = New System.Drawing.Size(162, 17)
        Me.cOverride.TabIndex = 0
        Me.cOverride.Text = "Override parent settings"
        Me.cOverride.UseVisualStyleBackColor = True
        '
        'cSize
        '
        Me.cSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSize.Location = New System.Drawing.Point(75, 25)
        Me.cSize.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.cSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.cSize.Name = "cSize"
        Me.cSize.Size = New System.Drawing.Size(58, 20)
        Me.cSize.TabIndex = 0
        Me.cSize.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 27)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Size:"
        '
        'cShadow
        '
        Me.cShadow.AutoSize = True
        Me.cShadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cShadow.Location = New System.Drawing.Point(181, 49)
        Me.cShadow.Margin = New System.Windows.Forms.Padding(2)
        Me.cShadow.Name = "cShadow"
        Me.cShadow.Size = New System.Drawing.Size(65, 17)
        Me.cShadow.TabIndex = 4
        Me.cShadow.Text = "Shadow"
        Me.cShadow.UseVisualStyleBackColor = True
        '
        'cItalic
        '
        Me.cItalic.AutoSize = True
        Me.cItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cItalic.Location = New System.Drawing.Point(131, 49)
        Me.cItalic.Margin = New System.Windows.Forms.Padding(2)
        Me.cItalic.Name = "cItalic"
        Me.cItalic.Size = New System.Drawing.Size(48, 17)
        Me.cItalic.TabIndex = 3
        Me.cItalic.Text = "Italic"
        Me.cItalic.UseVisualStyleBackColor = True
        '
        'cBold
        '
        Me.cBold.AutoSize = True
        Me.cBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cBold.Location = New System.Drawing.Point(74, 49)
        Me.cBold.Margin = New System.Windows.Forms.Padding(2)
        Me.cBold.Name = "cBold"
        Me.cBold.Size = New System.Drawing.Size(47, 17)
        Me.cBold.TabIndex = 2
        Me.cBold.Text = "Bold"
        Me.cBold.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 105)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Backcolor:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 76)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Font color:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 27)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Font:"
        '
        'cFont
        '
        Me.cFont.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFont.Location = New System.Drawing.Point(74, 22)
        Me.cFont.Name = "cFont"
        Me.cFont.Size = New System.Drawing.Size(170, 22)
        Me.cFont.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(350, 266)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Tag = "0"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Image = My.Resources.Resources.checkmark_24
        Me.btnSave.Location = New System.Drawing.Point(444, 266)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cSize)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.cAlignment)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(522, 91)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General settings"
        '
        'formLabelObjectProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 312)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "formLabelObjectProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Properties"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents pShadow As CheckBox
    Friend WithEvents pItalic As CheckBox
    Friend WithEvents pBold As CheckBox
    Friend WithEvents pFont As Janus.Windows.EditControls.UIFontPicker
    Friend WithEvents pBackColor As Label
    Friend WithEvents pFontColor As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cOverride As CheckBox
    Friend WithEvents cSize As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents cShadow As CheckBox
    Friend WithEvents cItalic As CheckBox
    Friend WithEvents cBold As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cFont As Janus.Windows.EditControls.UIFontPicker
    Friend WithEvents cAlignment As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents uBackColorBase As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents uFontColorBase As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents uBackColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents uFontColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents btnClearBackColor As Button
    Friend WithEvents btnClearFontColor As Button
    Friend WithEvents GroupBox3 As GroupBox
End Class
