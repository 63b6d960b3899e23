<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCueList
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblCueLoaded As System.Windows.Forms.Label
    Public WithEvents mnuLoadCuelist As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveCuelist As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCue As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AI_puCGCopyIns As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AI_puCGInsert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AI_puCGRenumber As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AI_PopUps As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mMnuCue As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCueList))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvCues = New System.Windows.Forms.DataGridView()
        Me.btnA = New System.Windows.Forms.Button()
        Me.btnB = New System.Windows.Forms.Button()
        Me.lblCueLoaded = New System.Windows.Forms.Label()
        Me.mMnuCue = New System.Windows.Forms.MenuStrip()
        Me.mnuCue = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadCuelist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveCuelist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewCueList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddNewCol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCueChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc64 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc128 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc256 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucc512 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteNullCols = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.AI_PopUps = New System.Windows.Forms.ToolStripMenuItem()
        Me.AI_puCGInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.AI_puCGCopyIns = New System.Windows.Forms.ToolStripMenuItem()
        Me.AI_puCGRenumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReorderColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTxtCue = New System.Windows.Forms.ToolStripTextBox()
        CType(Me.dgvCues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mMnuCue.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvCues
        '
        Me.dgvCues.AllowUserToAddRows = False
        Me.dgvCues.AllowUserToOrderColumns = True
        Me.dgvCues.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCues.ColumnHeadersHeight = 20
        Me.dgvCues.GridColor = System.Drawing.Color.Khaki
        Me.dgvCues.Location = New System.Drawing.Point(0, 27)
        Me.dgvCues.Name = "dgvCues"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCues.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvCues.RowHeadersWidth = 24
        Me.dgvCues.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.dgvCues.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCues.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Yellow
        Me.dgvCues.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.DarkOrchid
        Me.dgvCues.RowTemplate.Height = 19
        Me.dgvCues.Size = New System.Drawing.Size(651, 246)
        Me.dgvCues.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.dgvCues, "Dbl_Click Col1-Loads A Bank, Col2 loads B Bank, else Scrubs CueList")
        '
        'btnA
        '
        Me.btnA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnA.BackgroundImage = My.Resources.Resources.A
        Me.btnA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnA.Location = New System.Drawing.Point(1, 1)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(33, 25)
        Me.btnA.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnA, "Load cue to Bank A faders")
        Me.btnA.UseVisualStyleBackColor = False
        '
        'btnB
        '
        Me.btnB.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnB.BackgroundImage = My.Resources.Resources.B
        Me.btnB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnB.Location = New System.Drawing.Point(32, 1)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(33, 25)
        Me.btnB.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnB, "Load cue to Bank B faders")
        Me.btnB.UseVisualStyleBackColor = False
        '
        'lblCueLoaded
        '
        Me.lblCueLoaded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCueLoaded.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCueLoaded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCueLoaded.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCueLoaded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCueLoaded.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCueLoaded.Location = New System.Drawing.Point(389, 1)
        Me.lblCueLoaded.Name = "lblCueLoaded"
        Me.lblCueLoaded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCueLoaded.Size = New System.Drawing.Size(262, 25)
        Me.lblCueLoaded.TabIndex = 5
        Me.lblCueLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mMnuCue
        '
        Me.mMnuCue.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mMnuCue.Dock = System.Windows.Forms.DockStyle.None
        Me.mMnuCue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCue, Me.mnuHelp, Me.AI_PopUps, Me.tsTxtCue})
        Me.mMnuCue.Location = New System.Drawing.Point(64, 0)
        Me.mMnuCue.Name = "mMnuCue"
        Me.mMnuCue.Size = New System.Drawing.Size(234, 27)
        Me.mMnuCue.TabIndex = 6
        '
        'mnuCue
        '
        Me.mnuCue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadCuelist, Me.mnuSaveCuelist, Me.mnuNewCueList, Me.ToolStripSeparator1, Me.mnuAddNewCol, Me.mnuDeleteColumn, Me.mnuCueChannels, Me.mnuDeleteNullCols})
        Me.mnuCue.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuCue.Name = "mnuCue"
        Me.mnuCue.Size = New System.Drawing.Size(40, 23)
        Me.mnuCue.Text = "&Cue"
        '
        'mnuLoadCuelist
        '
        Me.mnuLoadCuelist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuLoadCuelist.Name = "mnuLoadCuelist"
        Me.mnuLoadCuelist.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuLoadCuelist.Size = New System.Drawing.Size(253, 22)
        Me.mnuLoadCuelist.Text = "Load Cuelist"
        '
        'mnuSaveCuelist
        '
        Me.mnuSaveCuelist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuSaveCuelist.Name = "mnuSaveCuelist"
        Me.mnuSaveCuelist.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveCuelist.Size = New System.Drawing.Size(253, 22)
        Me.mnuSaveCuelist.Text = "Save Cuelist"
        '
        'mnuNewCueList
        '
        Me.mnuNewCueList.Name = "mnuNewCueList"
        Me.mnuNewCueList.Size = New System.Drawing.Size(253, 22)
        Me.mnuNewCueList.Text = "New Cuelist"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(250, 6)
        '
        'mnuAddNewCol
        '
        Me.mnuAddNewCol.Name = "mnuAddNewCol"
        Me.mnuAddNewCol.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuAddNewCol.Size = New System.Drawing.Size(253, 22)
        Me.mnuAddNewCol.Text = "Add New Cue Column"
        '
        'mnuDeleteColumn
        '
        Me.mnuDeleteColumn.Name = "mnuDeleteColumn"
        Me.mnuDeleteColumn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuDeleteColumn.Size = New System.Drawing.Size(253, 22)
        Me.mnuDeleteColumn.Text = "Delete Cue Column"
        '
        'mnuCueChannels
        '
        Me.mnuCueChannels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucc8, Me.mnucc16, Me.mnucc24, Me.mnucc32, Me.mnucc48, Me.mnucc64, Me.mnucc128, Me.mnucc256, Me.mnucc512})
        Me.mnuCueChannels.Name = "mnuCueChannels"
        Me.mnuCueChannels.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuCueChannels.Size = New System.Drawing.Size(253, 22)
        Me.mnuCueChannels.Text = "Set number of  Cue Faders"
        Me.mnuCueChannels.ToolTipText = "Number of faders to be loaded"
        '
        'mnucc8
        '
        Me.mnucc8.CheckOnClick = True
        Me.mnucc8.Name = "mnucc8"
        Me.mnucc8.Size = New System.Drawing.Size(92, 22)
        Me.mnucc8.Text = "8"
        '
        'mnucc16
        '
        Me.mnucc16.CheckOnClick = True
        Me.mnucc16.Name = "mnucc16"
        Me.mnucc16.Size = New System.Drawing.Size(92, 22)
        Me.mnucc16.Text = "16"
        '
        'mnucc24
        '
        Me.mnucc24.Checked = True
        Me.mnucc24.CheckOnClick = True
        Me.mnucc24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnucc24.Name = "mnucc24"
        Me.mnucc24.Size = New System.Drawing.Size(92, 22)
        Me.mnucc24.Text = "24"
        '
        'mnucc32
        '
        Me.mnucc32.CheckOnClick = True
        Me.mnucc32.Name = "mnucc32"
        Me.mnucc32.Size = New System.Drawing.Size(92, 22)
        Me.mnucc32.Text = "32"
        '
        'mnucc48
        '
        Me.mnucc48.CheckOnClick = True
        Me.mnucc48.Name = "mnucc48"
        Me.mnucc48.Size = New System.Drawing.Size(92, 22)
        Me.mnucc48.Text = "48"
        '
        'mnucc64
        '
        Me.mnucc64.CheckOnClick = True
        Me.mnucc64.Name = "mnucc64"
        Me.mnucc64.Size = New System.Drawing.Size(92, 22)
        Me.mnucc64.Text = "64"
        '
        'mnucc128
        '
        Me.mnucc128.CheckOnClick = True
        Me.mnucc128.Name = "mnucc128"
        Me.mnucc128.Size = New System.Drawing.Size(92, 22)
        Me.mnucc128.Text = "128"
        '
        'mnucc256
        '
        Me.mnucc256.CheckOnClick = True
        Me.mnucc256.Name = "mnucc256"
        Me.mnucc256.Size = New System.Drawing.Size(92, 22)
        Me.mnucc256.Text = "256"
        '
        'mnucc512
        '
        Me.mnucc512.CheckOnClick = True
        Me.mnucc512.Name = "mnucc512"
        Me.mnucc512.Size = New System.Drawing.Size(92, 22)
        Me.mnucc512.Text = "512"
        '
        'mnuDeleteNullCols
        '
        Me.mnuDeleteNullCols.CheckOnClick = True
        Me.mnuDeleteNullCols.Name = "mnuDeleteNullCols"
        Me.mnuDeleteNullCols.Size = New System.Drawing.Size(253, 22)
        Me.mnuDeleteNullCols.Text = "Delete null columns on load"
        Me.mnuDeleteNullCols.ToolTipText = "Columns with no XML data will be removed from cue datagrid"
        '
        'mnuHelp
        '
        Me.mnuHelp.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 23)
        Me.mnuHelp.Text = "Help"
        '
        'AI_PopUps
        '
        Me.AI_PopUps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AI_puCGInsert, Me.AI_puCGCopyIns, Me.AI_puCGRenumber, Me.ReorderColumnsToolStripMenuItem})
        Me.AI_PopUps.ForeColor = System.Drawing.Color.SteelBlue
        Me.AI_PopUps.Name = "AI_PopUps"
        Me.AI_PopUps.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.AI_PopUps.Size = New System.Drawing.Size(60, 23)
        Me.AI_PopUps.Text = "PopUps"
        '
        'AI_puCGInsert
        '
        Me.AI_puCGInsert.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.AI_puCGInsert.Name = "AI_puCGInsert"
        Me.AI_puCGInsert.Size = New System.Drawing.Size(165, 22)
        Me.AI_puCGInsert.Text = "Insert (blank) cue"
        '
        'AI_puCGCopyIns
        '
        Me.AI_puCGCopyIns.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.AI_puCGCopyIns.Name = "AI_puCGCopyIns"
        Me.AI_puCGCopyIns.Size = New System.Drawing.Size(165, 22)
        Me.AI_puCGCopyIns.Text = "Insert (copy) cue"
        '
        'AI_puCGRenumber
        '
        Me.AI_puCGRenumber.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.AI_puCGRenumber.Name = "AI_puCGRenumber"
        Me.AI_puCGRenumber.Size = New System.Drawing.Size(165, 22)
        Me.AI_puCGRenumber.Text = "&Renumber cues"
        '
        'ReorderColumnsToolStripMenuItem
        '
        Me.ReorderColumnsToolStripMenuItem.Name = "ReorderColumnsToolStripMenuItem"
        Me.ReorderColumnsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ReorderColumnsToolStripMenuItem.Text = "Reorder columns"
        '
        'tsTxtCue
        '
        Me.tsTxtCue.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsTxtCue.Name = "tsTxtCue"
        Me.tsTxtCue.Size = New System.Drawing.Size(80, 23)
        Me.tsTxtCue.Text = "Action"
        '
        'frmCueList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(651, 274)
        Me.Controls.Add(Me.btnB)
        Me.Controls.Add(Me.btnA)
        Me.Controls.Add(Me.dgvCues)
        Me.Controls.Add(Me.lblCueLoaded)
        Me.Controls.Add(Me.mMnuCue)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(900, 77)
        Me.MaximizeBox = False
        Me.Name = "frmCueList"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cues"
        CType(Me.dgvCues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mMnuCue.ResumeLayout(False)
        Me.mMnuCue.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents dgvCues As System.Windows.Forms.DataGridView
    Friend WithEvents mnuAddNewCol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnA As System.Windows.Forms.Button
    Friend WithEvents btnB As System.Windows.Forms.Button
    Friend WithEvents tsTxtCue As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mnuCueChannels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc256 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucc512 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteNullCols As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewCueList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReorderColumnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
