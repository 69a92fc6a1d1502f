Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tbSelect As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSort As System.Windows.Forms.Label
    Friend WithEvents lblReverse As System.Windows.Forms.Label
    Friend WithEvents lblCompressBlanks As System.Windows.Forms.Label
    Friend WithEvents lblLRTrim As System.Windows.Forms.Label
    Friend WithEvents lblClear As System.Windows.Forms.Label
    Friend WithEvents lblUndo As System.Windows.Forms.Label
    Friend WithEvents lblToLower As System.Windows.Forms.Label
    Friend WithEvents lblToUpper As System.Windows.Forms.Label
    Friend WithEvents lblPunt As System.Windows.Forms.Label
    Friend WithEvents lbl1Line As System.Windows.Forms.Label
    Friend WithEvents lblRemoveBlankLines As System.Windows.Forms.Label
    Friend WithEvents lblKeepLinesWith As System.Windows.Forms.Label
    Friend WithEvents OneLineFieldSeparator As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDefaultFieldSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAltFieldSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents lblReplace As System.Windows.Forms.Label
    Friend WithEvents replaceFrom As System.Windows.Forms.TextBox
    Friend WithEvents replaceTo As System.Windows.Forms.TextBox
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents replaceArrow As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructionsManual As System.Windows.Forms.MenuItem
    Friend WithEvents lblSplit As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWrapLongLines As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUnwrapLongLines As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents mnuQuotedAndCommaSeparated As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.tbSelect = New System.Windows.Forms.TextBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblSplit = New System.Windows.Forms.Label
        Me.replaceArrow = New System.Windows.Forms.Label
        Me.btnReplace = New System.Windows.Forms.Button
        Me.replaceTo = New System.Windows.Forms.TextBox
        Me.replaceFrom = New System.Windows.Forms.TextBox
        Me.lblReplace = New System.Windows.Forms.Label
        Me.OneLineFieldSeparator = New System.Windows.Forms.TextBox
        Me.lblKeepLinesWith = New System.Windows.Forms.Label
        Me.lblRemoveBlankLines = New System.Windows.Forms.Label
        Me.lbl1Line = New System.Windows.Forms.Label
        Me.lblPunt = New System.Windows.Forms.Label
        Me.lblToUpper = New System.Windows.Forms.Label
        Me.lblToLower = New System.Windows.Forms.Label
        Me.lblUndo = New System.Windows.Forms.Label
        Me.lblClear = New System.Windows.Forms.Label
        Me.lblLRTrim = New System.Windows.Forms.Label
        Me.lblCompressBlanks = New System.Windows.Forms.Label
        Me.lblReverse = New System.Windows.Forms.Label
        Me.lblSort = New System.Windows.Forms.Label
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuWrapLongLines = New System.Windows.Forms.MenuItem
        Me.mnuUnwrapLongLines = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuDefaultFieldSeparator = New System.Windows.Forms.MenuItem
        Me.mnuAltFieldSeparator = New System.Windows.Forms.MenuItem
        Me.mnuQuotedAndCommaSeparated = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ViewInstructionsManual = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(80, 216)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox.Size = New System.Drawing.Size(656, 560)
        Me.TextBox.TabIndex = 0
        Me.TextBox.Text = ""
        Me.TextBox.WordWrap = False
        '
        'tbSelect
        '
        Me.tbSelect.Location = New System.Drawing.Point(232, 112)
        Me.tbSelect.Name = "tbSelect"
        Me.tbSelect.Size = New System.Drawing.Size(112, 20)
        Me.tbSelect.TabIndex = 2
        Me.tbSelect.Text = ""
        Me.tbSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbSelect.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.Goldenrod
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSelect.Location = New System.Drawing.Point(352, 112)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(56, 24)
        Me.btnSelect.TabIndex = 4
        Me.btnSelect.Text = "Select"
        Me.btnSelect.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblSplit)
        Me.Panel1.Controls.Add(Me.replaceArrow)
        Me.Panel1.Controls.Add(Me.btnReplace)
        Me.Panel1.Controls.Add(Me.replaceTo)
        Me.Panel1.Controls.Add(Me.replaceFrom)
        Me.Panel1.Controls.Add(Me.lblReplace)
        Me.Panel1.Controls.Add(Me.OneLineFieldSeparator)
        Me.Panel1.Controls.Add(Me.lblKeepLinesWith)
        Me.Panel1.Controls.Add(Me.lblRemoveBlankLines)
        Me.Panel1.Controls.Add(Me.lbl1Line)
        Me.Panel1.Controls.Add(Me.lblPunt)
        Me.Panel1.Controls.Add(Me.lblToUpper)
        Me.Panel1.Controls.Add(Me.lblToLower)
        Me.Panel1.Controls.Add(Me.lblUndo)
        Me.Panel1.Controls.Add(Me.lblClear)
        Me.Panel1.Controls.Add(Me.lblLRTrim)
        Me.Panel1.Controls.Add(Me.lblCompressBlanks)
        Me.Panel1.Controls.Add(Me.lblReverse)
        Me.Panel1.Controls.Add(Me.lblSort)
        Me.Panel1.Controls.Add(Me.tbSelect)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.PictureBox)
        Me.Panel1.Location = New System.Drawing.Point(80, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 152)
        Me.Panel1.TabIndex = 5
        '
        'lblSplit
        '
        Me.lblSplit.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplit.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblSplit.Location = New System.Drawing.Point(232, 16)
        Me.lblSplit.Name = "lblSplit"
        Me.lblSplit.Size = New System.Drawing.Size(176, 23)
        Me.lblSplit.TabIndex = 18
        Me.lblSplit.Text = "Split"
        '
        'replaceArrow
        '
        Me.replaceArrow.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.replaceArrow.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.replaceArrow.Location = New System.Drawing.Point(544, 64)
        Me.replaceArrow.Name = "replaceArrow"
        Me.replaceArrow.Size = New System.Drawing.Size(24, 23)
        Me.replaceArrow.TabIndex = 17
        Me.replaceArrow.Text = "a"
        Me.replaceArrow.Visible = False
        '
        'btnReplace
        '
        Me.btnReplace.BackColor = System.Drawing.Color.Goldenrod
        Me.btnReplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnReplace.Location = New System.Drawing.Point(600, 64)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(40, 24)
        Me.btnReplace.TabIndex = 16
        Me.btnReplace.Text = "Hit"
        Me.btnReplace.Visible = False
        '
        'replaceTo
        '
        Me.replaceTo.Location = New System.Drawing.Point(568, 64)
        Me.replaceTo.Name = "replaceTo"
        Me.replaceTo.Size = New System.Drawing.Size(24, 20)
        Me.replaceTo.TabIndex = 15
        Me.replaceTo.Text = ""
        Me.replaceTo.Visible = False
        '
        'replaceFrom
        '
        Me.replaceFrom.Location = New System.Drawing.Point(520, 64)
        Me.replaceFrom.Name = "replaceFrom"
        Me.replaceFrom.Size = New System.Drawing.Size(24, 20)
        Me.replaceFrom.TabIndex = 14
        Me.replaceFrom.Text = ""
        Me.replaceFrom.Visible = False
        '
        'lblReplace
        '
        Me.lblReplace.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReplace.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblReplace.Location = New System.Drawing.Point(448, 64)
        Me.lblReplace.Name = "lblReplace"
        Me.lblReplace.Size = New System.Drawing.Size(152, 23)
        Me.lblReplace.TabIndex = 13
        Me.lblReplace.Text = "Replace"
        '
        'OneLineFieldSeparator
        '
        Me.OneLineFieldSeparator.Location = New System.Drawing.Point(512, 40)
        Me.OneLineFieldSeparator.Name = "OneLineFieldSeparator"
        Me.OneLineFieldSeparator.Size = New System.Drawing.Size(48, 20)
        Me.OneLineFieldSeparator.TabIndex = 12
        Me.OneLineFieldSeparator.Text = ", "
        Me.OneLineFieldSeparator.Visible = False
        '
        'lblKeepLinesWith
        '
        Me.lblKeepLinesWith.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeepLinesWith.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblKeepLinesWith.Location = New System.Drawing.Point(232, 88)
        Me.lblKeepLinesWith.Name = "lblKeepLinesWith"
        Me.lblKeepLinesWith.Size = New System.Drawing.Size(152, 23)
        Me.lblKeepLinesWith.TabIndex = 11
        Me.lblKeepLinesWith.Text = "Keep lines with..."
        '
        'lblRemoveBlankLines
        '
        Me.lblRemoveBlankLines.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoveBlankLines.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblRemoveBlankLines.Location = New System.Drawing.Point(232, 40)
        Me.lblRemoveBlankLines.Name = "lblRemoveBlankLines"
        Me.lblRemoveBlankLines.Size = New System.Drawing.Size(176, 23)
        Me.lblRemoveBlankLines.TabIndex = 10
        Me.lblRemoveBlankLines.Text = "Remove blank lines"
        '
        'lbl1Line
        '
        Me.lbl1Line.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1Line.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lbl1Line.Location = New System.Drawing.Point(448, 40)
        Me.lbl1Line.Name = "lbl1Line"
        Me.lbl1Line.Size = New System.Drawing.Size(152, 23)
        Me.lbl1Line.TabIndex = 9
        Me.lbl1Line.Text = "1-line"
        '
        'lblPunt
        '
        Me.lblPunt.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPunt.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblPunt.Location = New System.Drawing.Point(448, 16)
        Me.lblPunt.Name = "lblPunt"
        Me.lblPunt.Size = New System.Drawing.Size(152, 23)
        Me.lblPunt.TabIndex = 8
        Me.lblPunt.Text = "Punt"
        '
        'lblToUpper
        '
        Me.lblToUpper.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToUpper.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblToUpper.Location = New System.Drawing.Point(104, 88)
        Me.lblToUpper.Name = "lblToUpper"
        Me.lblToUpper.Size = New System.Drawing.Size(72, 23)
        Me.lblToUpper.TabIndex = 7
        Me.lblToUpper.Text = "UPPER"
        '
        'lblToLower
        '
        Me.lblToLower.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToLower.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblToLower.Location = New System.Drawing.Point(24, 88)
        Me.lblToLower.Name = "lblToLower"
        Me.lblToLower.Size = New System.Drawing.Size(64, 23)
        Me.lblToLower.TabIndex = 6
        Me.lblToLower.Text = "lower"
        '
        'lblUndo
        '
        Me.lblUndo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUndo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblUndo.Location = New System.Drawing.Point(448, 88)
        Me.lblUndo.Name = "lblUndo"
        Me.lblUndo.Size = New System.Drawing.Size(56, 23)
        Me.lblUndo.TabIndex = 5
        Me.lblUndo.Text = "Undo"
        '
        'lblClear
        '
        Me.lblClear.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClear.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblClear.Location = New System.Drawing.Point(520, 88)
        Me.lblClear.Name = "lblClear"
        Me.lblClear.Size = New System.Drawing.Size(64, 23)
        Me.lblClear.TabIndex = 4
        Me.lblClear.Text = "Clear"
        '
        'lblLRTrim
        '
        Me.lblLRTrim.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLRTrim.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblLRTrim.Location = New System.Drawing.Point(24, 16)
        Me.lblLRTrim.Name = "lblLRTrim"
        Me.lblLRTrim.Size = New System.Drawing.Size(152, 23)
        Me.lblLRTrim.TabIndex = 3
        Me.lblLRTrim.Text = "l/r Trim"
        '
        'lblCompressBlanks
        '
        Me.lblCompressBlanks.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressBlanks.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblCompressBlanks.Location = New System.Drawing.Point(232, 64)
        Me.lblCompressBlanks.Name = "lblCompressBlanks"
        Me.lblCompressBlanks.Size = New System.Drawing.Size(152, 23)
        Me.lblCompressBlanks.TabIndex = 2
        Me.lblCompressBlanks.Text = "Compress blanks"
        '
        'lblReverse
        '
        Me.lblReverse.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReverse.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblReverse.Location = New System.Drawing.Point(24, 64)
        Me.lblReverse.Name = "lblReverse"
        Me.lblReverse.Size = New System.Drawing.Size(152, 23)
        Me.lblReverse.TabIndex = 1
        Me.lblReverse.Text = "Reverse"
        '
        'lblSort
        '
        Me.lblSort.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSort.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblSort.Location = New System.Drawing.Point(24, 40)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(152, 23)
        Me.lblSort.TabIndex = 0
        Me.lblSort.Text = "Sort"
        '
        'PictureBox
        '
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(552, 112)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(96, 32)
        Me.PictureBox.TabIndex = 6
        Me.PictureBox.TabStop = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem5, Me.MenuItem6, Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileOpen, Me.mnuFileSaveAs})
        Me.MenuItem3.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 0
        Me.mnuFileOpen.Text = "Open..."
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 1
        Me.mnuFileSaveAs.Text = "Save as..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWrapLongLines, Me.mnuUnwrapLongLines})
        Me.MenuItem5.Text = "Wrap long lines"
        '
        'mnuWrapLongLines
        '
        Me.mnuWrapLongLines.Index = 0
        Me.mnuWrapLongLines.Text = "Yes"
        '
        'mnuUnwrapLongLines
        '
        Me.mnuUnwrapLongLines.Checked = True
        Me.mnuUnwrapLongLines.Index = 1
        Me.mnuUnwrapLongLines.Text = "No"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem8})
        Me.MenuItem6.Text = "New formation"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem7.Text = "# words / line"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "8"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "10"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "12"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "15"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16})
        Me.MenuItem8.Text = "# characters  / line"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.Text = "80"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.Text = "100"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "120"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.Text = "140"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "Options"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDefaultFieldSeparator, Me.mnuAltFieldSeparator, Me.mnuQuotedAndCommaSeparated})
        Me.MenuItem2.Text = "One-line field separator"
        '
        'mnuDefaultFieldSeparator
        '
        Me.mnuDefaultFieldSeparator.Checked = True
        Me.mnuDefaultFieldSeparator.Index = 0
        Me.mnuDefaultFieldSeparator.Text = "Use default space"
        '
        'mnuAltFieldSeparator
        '
        Me.mnuAltFieldSeparator.Index = 1
        Me.mnuAltFieldSeparator.Text = "Use alternate character(s)"
        '
        'mnuQuotedAndCommaSeparated
        '
        Me.mnuQuotedAndCommaSeparated.Index = 2
        Me.mnuQuotedAndCommaSeparated.Text = "Quoted && Comma-separated"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructionsManual})
        Me.MenuItem4.Text = "Help"
        '
        'ViewInstructionsManual
        '
        Me.ViewInstructionsManual.Index = 0
        Me.ViewInstructionsManual.Text = "View Instructions Manual (.pdf)"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(824, 897)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "MyFieldGoal"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
