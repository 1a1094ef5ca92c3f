<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQuotes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuotes))
        Me.tbrQuotes = New System.Windows.Forms.ToolStrip()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.txtQCode = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLookup = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.txtQuote = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAuthor = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddedBy = New DevExpress.XtraEditors.TextEdit()
        Me.dtpLastShown = New DevExpress.XtraEditors.DateEdit()
        Me.txtModifiedBy = New DevExpress.XtraEditors.TextEdit()
        Me.spinVotes = New DevExpress.XtraEditors.SpinEdit()
        Me.spinScore = New DevExpress.XtraEditors.SpinEdit()
        Me.spinAverage = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciQuote = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAuthor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddedBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciVotes = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciScore = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAverage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastShown = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciModifiedBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrQuotes.SuspendLayout()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.txtQuote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastShown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastShown.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModifiedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinVotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinScore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAverage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastShown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciModifiedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrQuotes
        '
        Me.tbrQuotes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdAdd})
        Me.tbrQuotes.Location = New System.Drawing.Point(0, 0)
        Me.tbrQuotes.Name = "tbrQuotes"
        Me.tbrQuotes.Size = New System.Drawing.Size(596, 25)
        Me.tbrQuotes.TabIndex = 2
        Me.tbrQuotes.Text = "ToolStrip1"
        '
        'cmdFirst
        '
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 22)
        Me.cmdFirst.Text = "|<"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 22)
        Me.cmdPrevious.Text = "<"
        '
        'txtQCode
        '
        Me.txtQCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtQCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLayout
        '
        Me.cmdLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeLayout, Me.mnuSaveLayout, Me.mnuLoadLayout, Me.ToolStripSeparator5})
        Me.cmdLayout.Image = CType(My.Resources.Resources.design2, System.Drawing.Image)
        Me.cmdLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(29, 22)
        Me.cmdLayout.Text = "Layout"
        '
        'mnuCustomizeLayout
        '
        Me.mnuCustomizeLayout.Name = "mnuCustomizeLayout"
        Me.mnuCustomizeLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuCustomizeLayout.Text = "Customize Layout"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Name = "mnuSaveLayout"
        Me.mnuSaveLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadLayout
        '
        Me.mnuLoadLayout.Name = "mnuLoadLayout"
        Me.mnuLoadLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuLoadLayout.Text = "Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "&Save"
        '
        'cmdNext
        '
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 22)
        Me.cmdNext.Text = ">"
        '
        'cmdLast
        '
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 22)
        Me.cmdLast.Text = ">|"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLookup
        '
        Me.cmdLookup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLookup.Image = CType(My.Resources.Resources.lookup, System.Drawing.Image)
        Me.cmdLookup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookup.Text = "ToolStripButton3"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = CType(My.Resources.Resources.delete, System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "&Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = CType(My.Resources.Resources.add, System.Drawing.Image)
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "&Add"
        '
        'LayoutControlMain
        '
        Me.LayoutControlMain.Controls.Add(Me.txtQuote)
        Me.LayoutControlMain.Controls.Add(Me.txtAuthor)
        Me.LayoutControlMain.Controls.Add(Me.txtAddedBy)
        Me.LayoutControlMain.Controls.Add(Me.dtpLastShown)
        Me.LayoutControlMain.Controls.Add(Me.txtModifiedBy)
        Me.LayoutControlMain.Controls.Add(Me.spinVotes)
        Me.LayoutControlMain.Controls.Add(Me.spinScore)
        Me.LayoutControlMain.Controls.Add(Me.spinAverage)
        Me.LayoutControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMain.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.Root = Me.Root
        Me.LayoutControlMain.Size = New System.Drawing.Size(596, 227)
        Me.LayoutControlMain.TabIndex = 3
        Me.LayoutControlMain.Text = "LayoutControl1"
        '
        'txtQuote
        '
        Me.txtQuote.Location = New System.Drawing.Point(71, 12)
        Me.txtQuote.Name = "txtQuote"
        Me.txtQuote.Size = New System.Drawing.Size(513, 131)
        Me.txtQuote.StyleController = Me.LayoutControlMain
        Me.txtQuote.TabIndex = 4
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(71, 147)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(513, 20)
        Me.txtAuthor.StyleController = Me.LayoutControlMain
        Me.txtAuthor.TabIndex = 5
        '
        'txtAddedBy
        '
        Me.txtAddedBy.Location = New System.Drawing.Point(71, 171)
        Me.txtAddedBy.Name = "txtAddedBy"
        Me.txtAddedBy.Size = New System.Drawing.Size(133, 20)
        Me.txtAddedBy.StyleController = Me.LayoutControlMain
        Me.txtAddedBy.TabIndex = 6
        '
        'dtpLastShown
        '
        Me.dtpLastShown.EditValue = Nothing
        Me.dtpLastShown.Location = New System.Drawing.Point(267, 171)
        Me.dtpLastShown.Name = "dtpLastShown"
        Me.dtpLastShown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastShown.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastShown.Size = New System.Drawing.Size(130, 20)
        Me.dtpLastShown.StyleController = Me.LayoutControlMain
        Me.dtpLastShown.TabIndex = 7
        '
        'txtModifiedBy
        '
        Me.txtModifiedBy.Location = New System.Drawing.Point(460, 171)
        Me.txtModifiedBy.Name = "txtModifiedBy"
        Me.txtModifiedBy.Size = New System.Drawing.Size(124, 20)
        Me.txtModifiedBy.StyleController = Me.LayoutControlMain
        Me.txtModifiedBy.TabIndex = 8
        '
        'spinVotes
        '
        Me.spinVotes.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinVotes.Location = New System.Drawing.Point(71, 195)
        Me.spinVotes.Name = "spinVotes"
        Me.spinVotes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinVotes.Properties.MaskSettings.Set("mask", "n2")
        Me.spinVotes.Properties.UseMaskAsDisplayFormat = True
        Me.spinVotes.Size = New System.Drawing.Size(133, 20)
        Me.spinVotes.StyleController = Me.LayoutControlMain
        Me.spinVotes.TabIndex = 9
        '
        'spinScore
        '
        Me.spinScore.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinScore.Location = New System.Drawing.Point(267, 195)
        Me.spinScore.Name = "spinScore"
        Me.spinScore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinScore.Properties.MaskSettings.Set("mask", "n2")
        Me.spinScore.Properties.UseMaskAsDisplayFormat = True
        Me.spinScore.Size = New System.Drawing.Size(130, 20)
        Me.spinScore.StyleController = Me.LayoutControlMain
        Me.spinScore.TabIndex = 10
        '
        'spinAverage
        '
        Me.spinAverage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAverage.Location = New System.Drawing.Point(460, 195)
        Me.spinAverage.Name = "spinAverage"
        Me.spinAverage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinAverage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAverage.Properties.MaskSettings.Set("mask", "n2")
        Me.spinAverage.Properties.UseMaskAsDisplayFormat = True
        Me.spinAverage.Size = New System.Drawing.Size(124, 20)
        Me.spinAverage.StyleController = Me.LayoutControlMain
        Me.spinAverage.TabIndex = 11
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciQuote, Me.lciAuthor, Me.lciAddedBy, Me.lciVotes, Me.lciScore, Me.lciAverage, Me.lciLastShown, Me.lciModifiedBy})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(596, 227)
        Me.Root.TextVisible = False
        '
        'lciQuote
        '
        Me.lciQuote.Control = Me.txtQuote
        Me.lciQuote.Location = New System.Drawing.Point(0, 0)
        Me.lciQuote.Name = "lciQuote"
        Me.lciQuote.Size = New System.Drawing.Size(576, 135)
        Me.lciQuote.Text = "Quote"
        Me.lciQuote.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciQuote.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciAuthor
        '
        Me.lciAuthor.Control = Me.txtAuthor
        Me.lciAuthor.Location = New System.Drawing.Point(0, 135)
        Me.lciAuthor.Name = "lciAuthor"
        Me.lciAuthor.Size = New System.Drawing.Size(576, 24)
        Me.lciAuthor.Text = "Author"
        Me.lciAuthor.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciAddedBy
        '
        Me.lciAddedBy.Control = Me.txtAddedBy
        Me.lciAddedBy.Location = New System.Drawing.Point(0, 159)
        Me.lciAddedBy.Name = "lciAddedBy"
        Me.lciAddedBy.Size = New System.Drawing.Size(196, 24)
        Me.lciAddedBy.Text = "Added By"
        Me.lciAddedBy.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciVotes
        '
        Me.lciVotes.Control = Me.spinVotes
        Me.lciVotes.Location = New System.Drawing.Point(0, 183)
        Me.lciVotes.Name = "lciVotes"
        Me.lciVotes.Size = New System.Drawing.Size(196, 24)
        Me.lciVotes.Text = "Votes"
        Me.lciVotes.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciScore
        '
        Me.lciScore.Control = Me.spinScore
        Me.lciScore.Location = New System.Drawing.Point(196, 183)
        Me.lciScore.Name = "lciScore"
        Me.lciScore.Size = New System.Drawing.Size(193, 24)
        Me.lciScore.Text = "Score"
        Me.lciScore.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciAverage
        '
        Me.lciAverage.Control = Me.spinAverage
        Me.lciAverage.Location = New System.Drawing.Point(389, 183)
        Me.lciAverage.Name = "lciAverage"
        Me.lciAverage.Size = New System.Drawing.Size(187, 24)
        Me.lciAverage.Text = "Average"
        Me.lciAverage.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciLastShown
        '
        Me.lciLastShown.Control = Me.dtpLastShown
        Me.lciLastShown.Location = New System.Drawing.Point(196, 159)
        Me.lciLastShown.Name = "lciLastShown"
        Me.lciLastShown.Size = New System.Drawing.Size(193, 24)
        Me.lciLastShown.Text = "Last Shown"
        Me.lciLastShown.TextSize = New System.Drawing.Size(55, 13)
        '
        'lciModifiedBy
        '
        Me.lciModifiedBy.Control = Me.txtModifiedBy
        Me.lciModifiedBy.Location = New System.Drawing.Point(389, 159)
        Me.lciModifiedBy.Name = "lciModifiedBy"
        Me.lciModifiedBy.Size = New System.Drawing.Size(187, 24)
        Me.lciModifiedBy.Text = "Modified By"
        Me.lciModifiedBy.TextSize = New System.Drawing.Size(55, 13)
        '
        'frmQuotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 252)
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Controls.Add(Me.tbrQuotes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmQuotes"
        Me.Text = "Quote of the Day"
        Me.tbrQuotes.ResumeLayout(False)
        Me.tbrQuotes.PerformLayout()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.txtQuote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastShown.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastShown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtModifiedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinVotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinScore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAverage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQuote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastShown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciModifiedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrQuotes As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtQCode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdLayout As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuCustomizeLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLookup As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents LayoutControlMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtQuote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtAuthor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpLastShown As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtModifiedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciQuote As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAuthor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAddedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLastShown As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciModifiedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents spinVotes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinScore As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinAverage As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lciVotes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciScore As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAverage As DevExpress.XtraLayout.LayoutControlItem
End Class
