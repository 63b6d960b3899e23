Partial Class frmRun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()


        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRun))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.DateTimePicker1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(1, 20)
        Me.DateTimePicker1.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.DateTimePicker1, "To set current datetime, click Mouse_R button")
        Me.DateTimePicker1.Value = New Date(2009, 2, 15, 0, 0, 0, 0)
        Me.DateTimePicker1.Visible = False
        '
        'btnTrigPause
        '
        Me.btnTrigPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTrigPause.BackColor = System.Drawing.Color.BurlyWood
        Me.btnTrigPause.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTrigPause.ForeColor = System.Drawing.Color.Black
        Me.btnTrigPause.Location = New System.Drawing.Point(251, 1)
        Me.btnTrigPause.Name = "btnTrigPause"
        Me.btnTrigPause.Size = New System.Drawing.Size(49, 23)
        Me.btnTrigPause.TabIndex = 77
        Me.btnTrigPause.Text = "Pause"
        Me.ToolTip1.SetToolTip(Me.btnTrigPause, "Pause music and cue processing")
        Me.btnTrigPause.UseVisualStyleBackColor = False
        '
        'cboTrigger
        '
        Me.cboTrigger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTrigger.BackColor = System.Drawing.Color.Black
        Me.cboTrigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTrigger.ForeColor = System.Drawing.Color.White
        Me.cboTrigger.FormattingEnabled = True
        Me.cboTrigger.Items.AddRange(New Object() {"MusicTime", "WallTime"})
        Me.cboTrigger.Location = New System.Drawing.Point(6, 19)
        Me.cboTrigger.Name = "cboTrigger"
        Me.cboTrigger.Size = New System.Drawing.Size(0, 21)
        Me.cboTrigger.Sorted = True
        Me.cboTrigger.TabIndex = 54
        Me.cboTrigger.Text = "Trigger"
        Me.ToolTip1.SetToolTip(Me.cboTrigger, "Cue trigger event")
        '
        'cboEFX
        '
        Me.cboEFX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboEFX.BackColor = System.Drawing.Color.Black
        Me.cboEFX.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEFX.ForeColor = System.Drawing.Color.White
        Me.cboEFX.FormattingEnabled = True
        Me.cboEFX.Items.AddRange(New Object() {"Bubble Up", "Cue", "Cut mp", "Flash", "Mic", "Pause", "Start mp", "Stop"})
        Me.cboEFX.Location = New System.Drawing.Point(6, 46)
        Me.cboEFX.Name = "cboEFX"
        Me.cboEFX.Size = New System.Drawing.Size(0, 21)
        Me.cboEFX.Sorted = True
        Me.cboEFX.TabIndex = 55
        Me.cboEFX.Text = "EFX"
        Me.ToolTip1.SetToolTip(Me.cboEFX, "Cue lighting effect")
        '
        'gbBuild
        '
        Me.gbBuild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBuild.Controls.Add(Me.cboEFX)
        Me.gbBuild.Controls.Add(Me.cboTrigger)
        Me.gbBuild.ForeColor = System.Drawing.Color.White
        Me.gbBuild.Location = New System.Drawing.Point(279, 45)
        Me.gbBuild.Name = "gbBuild"
        Me.gbBuild.Size = New System.Drawing.Size(1, 74)
        Me.gbBuild.TabIndex = 69
        Me.gbBuild.TabStop = False
        Me.gbBuild.Text = " Build Wizard "
        Me.ToolTip1.SetToolTip(Me.gbBuild, "Build trigger help")
        '
        'pbTstop
        '
        Me.pbTstop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTstop.BackColor = System.Drawing.Color.Red
        Me.pbTstop.Location = New System.Drawing.Point(-29, 4)
        Me.pbTstop.Name = "pbTstop"
        Me.pbTstop.Size = New System.Drawing.Size(26, 10)
        Me.pbTstop.TabIndex = 3
        Me.pbTstop.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbTstop, "NOP")
        '
        'pbTidle
        '
        Me.pbTidle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTidle.BackColor = System.Drawing.Color.YellowGreen
        Me.pbTidle.Location = New System.Drawing.Point(-123, 4)
        Me.pbTidle.Name = "pbTidle"
        Me.pbTidle.Size = New System.Drawing.Size(26, 10)
        Me.pbTidle.TabIndex = 2
        Me.pbTidle.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbTidle, "InTrigger waiting")
        '
        'pbInEFX
        '
        Me.pbInEFX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbInEFX.BackColor = System.Drawing.Color.Orange
        Me.pbInEFX.Location = New System.Drawing.Point(-61, 4)
        Me.pbInEFX.Name = "pbInEFX"
        Me.pbInEFX.Size = New System.Drawing.Size(26, 10)
        Me.pbInEFX.TabIndex = 0
        Me.pbInEFX.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbInEFX, "InEFX active")
        '
        'gbMastered
        '
        Me.gbMastered.BackColor = System.Drawing.Color.Black
        Me.gbMastered.Controls.Add(Me.GroupBox1)
        Me.gbMastered.ForeColor = System.Drawing.Color.White
        Me.gbMastered.Location = New System.Drawing.Point(6, 78)
        Me.gbMastered.Name = "gbMastered"
        Me.gbMastered.Size = New System.Drawing.Size(152, 66)
        Me.gbMastered.TabIndex = 96
        Me.gbMastered.TabStop = False
        Me.gbMastered.Text = " Master Range "
        Me.ToolTip1.SetToolTip(Me.gbMastered, "Master exerts control over channels in this range")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.numUDMend)
        Me.GroupBox1.Controls.Add(Me.numUDMbeg)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(10, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(131, 47)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Channels"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "to"
        '
        'numUDMend
        '
        Me.numUDMend.BackColor = System.Drawing.Color.Black
        Me.numUDMend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDMend.ForeColor = System.Drawing.Color.White
        Me.numUDMend.Location = New System.Drawing.Point(80, 19)
        Me.numUDMend.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.numUDMend.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numUDMend.Name = "numUDMend"
        Me.numUDMend.Size = New System.Drawing.Size(44, 21)
        Me.numUDMend.TabIndex = 2
        Me.numUDMend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDMend, "Last DMX channel for DDJ and Preset Chases")
        Me.numUDMend.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'numUDMbeg
        '
        Me.numUDMbeg.BackColor = System.Drawing.Color.Black
        Me.numUDMbeg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDMbeg.ForeColor = System.Drawing.Color.White
        Me.numUDMbeg.Location = New System.Drawing.Point(8, 19)
        Me.numUDMbeg.Maximum = New Decimal(New Integer() {511, 0, 0, 0})
        Me.numUDMbeg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDMbeg.Name = "numUDMbeg"
        Me.numUDMbeg.Size = New System.Drawing.Size(44, 21)
        Me.numUDMbeg.TabIndex = 1
        Me.numUDMbeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDMbeg, "Last DMX channel for DDJ and Preset Chases")
        Me.numUDMbeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dgvFaderPatch
        '
        Me.dgvFaderPatch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFaderPatch.BackgroundColor = System.Drawing.Color.Black
        Me.dgvFaderPatch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFaderPatch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mFader, Me.mChan, Me.mDisable})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFaderPatch.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFaderPatch.Location = New System.Drawing.Point(6, 64)
        Me.dgvFaderPatch.Name = "dgvFaderPatch"
        Me.dgvFaderPatch.RowHeadersWidth = 25
        Me.dgvFaderPatch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvFaderPatch.Size = New System.Drawing.Size(171, 319)
        Me.dgvFaderPatch.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dgvFaderPatch, "Hint = dbl_Click to reload edit changes")
        '
        'mFader
        '
        Me.mFader.HeaderText = "Fader"
        Me.mFader.Name = "mFader"
        Me.mFader.Width = 40
        '
        'mChan
        '
        Me.mChan.HeaderText = "Chan"
        Me.mChan.MaxInputLength = 3
        Me.mChan.Name = "mChan"
        Me.mChan.Width = 35
        '
        'mDisable
        '
        Me.mDisable.HeaderText = "Disable"
        Me.mDisable.Name = "mDisable"
        Me.mDisable.Width = 45
        '
        'gbTest
        '
        Me.gbTest.Controls.Add(Me.btnSetAll)
        Me.gbTest.Controls.Add(Me.numUDsetAll)
        Me.gbTest.ForeColor = System.Drawing.Color.White
        Me.gbTest.Location = New System.Drawing.Point(241, 20)
        Me.gbTest.Name = "gbTest"
        Me.gbTest.Size = New System.Drawing.Size(73, 67)
        Me.gbTest.TabIndex = 86
        Me.gbTest.TabStop = False
        Me.gbTest.Tag = "16"
        Me.gbTest.Text = " 16 Faders"
        Me.ToolTip1.SetToolTip(Me.gbTest, "Toggle either all '512' or selected 'Fader' bank channels to update")
        '
        'btnSetAll
        '
        Me.btnSetAll.AutoSize = True
        Me.btnSetAll.BackColor = System.Drawing.Color.IndianRed
        Me.btnSetAll.ForeColor = System.Drawing.Color.White
        Me.btnSetAll.Location = New System.Drawing.Point(14, 38)
        Me.btnSetAll.Name = "btnSetAll"
        Me.btnSetAll.Size = New System.Drawing.Size(48, 24)
        Me.btnSetAll.TabIndex = 1
        Me.btnSetAll.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.btnSetAll, "DMX Out  All 512| Selected Bank")
        Me.btnSetAll.UseVisualStyleBackColor = False
        '
        'numUDsetAll
        '
        Me.numUDsetAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numUDsetAll.BackColor = System.Drawing.Color.Black
        Me.numUDsetAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDsetAll.ForeColor = System.Drawing.Color.White
        Me.numUDsetAll.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numUDsetAll.Location = New System.Drawing.Point(12, 16)
        Me.numUDsetAll.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numUDsetAll.Name = "numUDsetAll"
        Me.numUDsetAll.Size = New System.Drawing.Size(53, 21)
        Me.numUDsetAll.TabIndex = 0
        Me.numUDsetAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDsetAll, "dblClick increment 50 points")
        Me.numUDsetAll.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'txtIdleCcue
        '
        Me.txtIdleCcue.BackColor = System.Drawing.Color.LightYellow
        Me.txtIdleCcue.ForeColor = System.Drawing.Color.Black
        Me.txtIdleCcue.Location = New System.Drawing.Point(68, 18)
        Me.txtIdleCcue.Name = "txtIdleCcue"
        Me.txtIdleCcue.Size = New System.Drawing.Size(30, 20)
        Me.txtIdleCcue.TabIndex = 1
        Me.txtIdleCcue.Text = "1"
        Me.txtIdleCcue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIdleCcue, "Enter Cue # and press 'Send'  (affects  'Active Channels' only")
        '
        'btnEnableMT
        '
        Me.btnEnableMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnableMT.BackColor = System.Drawing.Color.OliveDrab
        Me.btnEnableMT.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnableMT.ForeColor = System.Drawing.Color.Black
        Me.btnEnableMT.Location = New System.Drawing.Point(202, 1)
        Me.btnEnableMT.Name = "btnEnableMT"
        Me.btnEnableMT.Size = New System.Drawing.Size(49, 23)
        Me.btnEnableMT.TabIndex = 66
        Me.btnEnableMT.Text = "Run"
        Me.btnEnableMT.UseVisualStyleBackColor = False
        '
        'fChase
        '
        Me.fChase.AutoSize = True
        Me.fChase.BackColor = System.Drawing.Color.Black
        Me.fChase.Controls.Add(Me.OptChaseIdle)
        Me.fChase.Controls.Add(Me.chkChaseHot)
        Me.fChase.Controls.Add(Me.OptChaseOff)
        Me.fChase.Controls.Add(Me.gbVU)
        Me.fChase.Controls.Add(Me.OptChaseMic)
        Me.fChase.Controls.Add(Me.gbBeat)
        Me.fChase.Controls.Add(Me.OptChasePreset)
        Me.fChase.Controls.Add(Me.chkCustom)
        Me.fChase.Controls.Add(Me.gbPresets)
        Me.fChase.Controls.Add(Me.gbCustom)
        Me.fChase.Controls.Add(Me.gbDDJ)
        Me.fChase.Controls.Add(Me.gbCue)
        Me.fChase.Controls.Add(Me.OptChaseWatch)
        Me.fChase.Controls.Add(Me.OptChaseCue)
        Me.fChase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fChase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fChase.ForeColor = System.Drawing.Color.White
        Me.fChase.Location = New System.Drawing.Point(3, 3)
        Me.fChase.Name = "fChase"
        Me.fChase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fChase.Size = New System.Drawing.Size(408, 401)
        Me.fChase.TabIndex = 40
        Me.fChase.TabStop = False
        Me.fChase.Text = "   Chase"
        '
        'OptChasePreset
        '
        Me.OptChasePreset.AutoSize = True
        Me.OptChasePreset.BackColor = System.Drawing.Color.Black
        Me.OptChasePreset.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptChasePreset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptChasePreset.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChasePreset.Location = New System.Drawing.Point(164, 16)
        Me.OptChasePreset.Name = "OptChasePreset"
        Me.OptChasePreset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptChasePreset.Size = New System.Drawing.Size(62, 18)
        Me.OptChasePreset.TabIndex = 59
        Me.OptChasePreset.Text = "Presets"
        Me.OptChasePreset.UseVisualStyleBackColor = False
        '
        'gbPresets
        '
        Me.gbPresets.Controls.Add(Me.rb7)
        Me.gbPresets.Controls.Add(Me.rb5)
        Me.gbPresets.Controls.Add(Me.rb4)
        Me.gbPresets.Controls.Add(Me.rb3)
        Me.gbPresets.Controls.Add(Me.rb2)
        Me.gbPresets.Controls.Add(Me.rb1)
        Me.gbPresets.ForeColor = System.Drawing.Color.White
        Me.gbPresets.Location = New System.Drawing.Point(166, 38)
        Me.gbPresets.Name = "gbPresets"
        Me.gbPresets.Size = New System.Drawing.Size(103, 158)
        Me.gbPresets.TabIndex = 58
        Me.gbPresets.TabStop = False
        '
        'gbCustom
        '
        Me.gbCustom.Controls.Add(Me.GroupBox2)
        Me.gbCustom.Controls.Add(Me.gbMax)
        Me.gbCustom.Controls.Add(Me.gbIncrement)
        Me.gbCustom.Controls.Add(Me.gbRate)
        Me.gbCustom.Controls.Add(Me.gbChaseChannels)
        Me.gbCustom.Controls.Add(Me.gbChaseFloor)
        Me.gbCustom.ForeColor = System.Drawing.Color.White
        Me.gbCustom.Location = New System.Drawing.Point(5, 278)
        Me.gbCustom.Name = "gbCustom"
        Me.gbCustom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbCustom.Size = New System.Drawing.Size(395, 115)
        Me.gbCustom.TabIndex = 56
        Me.gbCustom.TabStop = False
        Me.gbCustom.Text = " Chase Settings"
        Me.gbCustom.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtIdleCcue)
        Me.GroupBox2.Controls.Add(Me.btnCIdleCue)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(147, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(111, 45)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Idle Chase Cue"
        '
        'btnCIdleCue
        '
        Me.btnCIdleCue.AutoSize = True
        Me.btnCIdleCue.BackColor = System.Drawing.Color.Silver
        Me.btnCIdleCue.ForeColor = System.Drawing.Color.Black
        Me.btnCIdleCue.Location = New System.Drawing.Point(12, 16)
        Me.btnCIdleCue.Name = "btnCIdleCue"
        Me.btnCIdleCue.Size = New System.Drawing.Size(45, 24)
        Me.btnCIdleCue.TabIndex = 0
        Me.btnCIdleCue.Text = "Send"
        Me.btnCIdleCue.UseVisualStyleBackColor = False
        '
        'gbMax
        '
        Me.gbMax.Controls.Add(Me.numUDCeiling)
        Me.gbMax.ForeColor = System.Drawing.Color.White
        Me.gbMax.Location = New System.Drawing.Point(72, 65)
        Me.gbMax.Name = "gbMax"
        Me.gbMax.Size = New System.Drawing.Size(62, 45)
        Me.gbMax.TabIndex = 61
        Me.gbMax.TabStop = False
        Me.gbMax.Text = " Max"
        '
        'gbChaseChannels
        '
        Me.gbChaseChannels.Controls.Add(Me.lblEnd)
        Me.gbChaseChannels.Controls.Add(Me.numUDend)
        Me.gbChaseChannels.Controls.Add(Me.numUDBeg)
        Me.gbChaseChannels.ForeColor = System.Drawing.Color.White
        Me.gbChaseChannels.Location = New System.Drawing.Point(6, 14)
        Me.gbChaseChannels.Name = "gbChaseChannels"
        Me.gbChaseChannels.Size = New System.Drawing.Size(131, 47)
        Me.gbChaseChannels.TabIndex = 55
        Me.gbChaseChannels.TabStop = False
        Me.gbChaseChannels.Text = " Active Channels"
        '
        'lblEnd
        '
        Me.lblEnd.AutoSize = True
        Me.lblEnd.Location = New System.Drawing.Point(57, 22)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(18, 14)
        Me.lblEnd.TabIndex = 3
        Me.lblEnd.Text = "to"
        '
        'gbCue
        '
        Me.gbCue.BackColor = System.Drawing.Color.Black
        Me.gbCue.Controls.Add(Me.txtCue1)
        Me.gbCue.Controls.Add(Me.txtCue3)
        Me.gbCue.Controls.Add(Me.txtCue2)
        Me.gbCue.Controls.Add(Me.txtCue4)
        Me.gbCue.Controls.Add(Me.lblCue)
        Me.gbCue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCue.ForeColor = System.Drawing.Color.White
        Me.gbCue.Location = New System.Drawing.Point(71, 37)
        Me.gbCue.Name = "gbCue"
        Me.gbCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbCue.Size = New System.Drawing.Size(83, 81)
        Me.gbCue.TabIndex = 42
        Me.gbCue.TabStop = False
        Me.gbCue.Visible = False
        '
        'OptChaseCue
        '
        Me.OptChaseCue.AutoSize = True
        Me.OptChaseCue.BackColor = System.Drawing.Color.Black
        Me.OptChaseCue.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptChaseCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptChaseCue.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChaseCue.Location = New System.Drawing.Point(73, 16)
        Me.OptChaseCue.Name = "OptChaseCue"
        Me.OptChaseCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptChaseCue.Size = New System.Drawing.Size(44, 18)
        Me.OptChaseCue.TabIndex = 40
        Me.OptChaseCue.Text = "Cue"
        Me.OptChaseCue.UseVisualStyleBackColor = False
        '
        'TimerWatch
        '
        Me.TimerWatch.Interval = 500
        '
        'timerChase
        '
        Me.timerChase.Interval = 500
        '
        'gbMaster
        '
        Me.gbMaster.BackColor = System.Drawing.Color.Black
        Me.gbMaster.Controls.Add(Me.gbIdle)
        Me.gbMaster.Controls.Add(Me.GMfader)
        Me.gbMaster.Controls.Add(Me.cmdFlash)
        Me.gbMaster.Controls.Add(Me.cmdFullOn)
        Me.gbMaster.Controls.Add(Me.PictFullOn)
        Me.gbMaster.Controls.Add(Me.cmdBlackout)
        Me.gbMaster.Controls.Add(Me.pictBlackout)
        Me.gbMaster.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMaster.ForeColor = System.Drawing.Color.White
        Me.gbMaster.Location = New System.Drawing.Point(4, 7)
        Me.gbMaster.Name = "gbMaster"
        Me.gbMaster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbMaster.Size = New System.Drawing.Size(73, 358)
        Me.gbMaster.TabIndex = 11
        Me.gbMaster.TabStop = False
        Me.gbMaster.Text = "  Master"
        '
        'PictFullOn
        '
        Me.PictFullOn.BackColor = System.Drawing.Color.Green
        Me.PictFullOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictFullOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictFullOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictFullOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictFullOn.Location = New System.Drawing.Point(6, 222)
        Me.PictFullOn.Name = "PictFullOn"
        Me.PictFullOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictFullOn.Size = New System.Drawing.Size(61, 29)
        Me.PictFullOn.TabIndex = 20
        Me.PictFullOn.TabStop = False
        Me.PictFullOn.Visible = False
        '
        'pictBlackout
        '
        Me.pictBlackout.BackColor = System.Drawing.Color.Red
        Me.pictBlackout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictBlackout.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictBlackout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictBlackout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pictBlackout.Location = New System.Drawing.Point(5, 185)
        Me.pictBlackout.Name = "pictBlackout"
        Me.pictBlackout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pictBlackout.Size = New System.Drawing.Size(63, 29)
        Me.pictBlackout.TabIndex = 14
        Me.pictBlackout.TabStop = False
        Me.pictBlackout.Visible = False
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabSubMaster)
        Me.tc.Controls.Add(Me.tabChase)
        Me.tc.Controls.Add(Me.tabShow)
        Me.tc.Controls.Add(Me.tabTrigger)
        Me.tc.Controls.Add(Me.tabPatch)
        Me.tc.Controls.Add(Me.tabMidi)
        Me.tc.Controls.Add(Me.tabLog)
        Me.tc.Location = New System.Drawing.Point(82, 7)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(422, 434)
        Me.tc.TabIndex = 40
        '
        'TabSubMaster
        '
        Me.TabSubMaster.BackColor = System.Drawing.Color.Black
        Me.TabSubMaster.Controls.Add(Me.panelSubMstr)
        Me.TabSubMaster.Location = New System.Drawing.Point(4, 23)
        Me.TabSubMaster.Name = "TabSubMaster"
        Me.TabSubMaster.Size = New System.Drawing.Size(414, 407)
        Me.TabSubMaster.TabIndex = 4
        Me.TabSubMaster.Text = "SubMasters"
        Me.TabSubMaster.UseVisualStyleBackColor = True
        '
        'panelSubMstr
        '
        Me.panelSubMstr.BackColor = System.Drawing.Color.Black
        Me.panelSubMstr.Controls.Add(Me.gbIndependent)
        Me.panelSubMstr.Controls.Add(Me.gbInstantCue)
        Me.panelSubMstr.Controls.Add(Me.gbPrecedence)
        Me.panelSubMstr.Controls.Add(Me.txtSM2)
        Me.panelSubMstr.Controls.Add(Me.txtSM3)
        Me.panelSubMstr.Controls.Add(Me.txtSM4)
        Me.panelSubMstr.Controls.Add(Me.txtSM5)
        Me.panelSubMstr.Controls.Add(Me.txtSM6)
        Me.panelSubMstr.Controls.Add(Me.txtSM7)
        Me.panelSubMstr.Controls.Add(Me.txtSM8)
        Me.panelSubMstr.Controls.Add(Me.txtSM1)
        Me.panelSubMstr.Controls.Add(Me.tbSubM8)
        Me.panelSubMstr.Controls.Add(Me.tbSubM2)
        Me.panelSubMstr.Controls.Add(Me.tbSubM7)
        Me.panelSubMstr.Controls.Add(Me.tbSubM6)
        Me.panelSubMstr.Controls.Add(Me.tbSubM3)
        Me.panelSubMstr.Controls.Add(Me.tbSubM4)
        Me.panelSubMstr.Controls.Add(Me.tbSubM5)
        Me.panelSubMstr.Controls.Add(Me.tbSubM1)
        Me.panelSubMstr.Controls.Add(Me.btnSaveSMh)
        Me.panelSubMstr.Controls.Add(Me.btnLoadSMh)
        Me.panelSubMstr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSubMstr.ForeColor = System.Drawing.Color.Navy
        Me.panelSubMstr.Location = New System.Drawing.Point(0, 0)
        Me.panelSubMstr.Name = "panelSubMstr"
        Me.panelSubMstr.Size = New System.Drawing.Size(414, 407)
        Me.panelSubMstr.TabIndex = 31
        '
        'gbPrecedence
        '
        Me.gbPrecedence.Controls.Add(Me.chkSMhelp)
        Me.gbPrecedence.Controls.Add(Me.chkTP8)
        Me.gbPrecedence.Controls.Add(Me.chkTP7)
        Me.gbPrecedence.Controls.Add(Me.chkTP6)
        Me.gbPrecedence.Controls.Add(Me.chkTP5)
        Me.gbPrecedence.Controls.Add(Me.chkTP4)
        Me.gbPrecedence.Controls.Add(Me.chkTP3)
        Me.gbPrecedence.Controls.Add(Me.chkTP2)
        Me.gbPrecedence.Controls.Add(Me.chkTP1)
        Me.gbPrecedence.Controls.Add(Me.pnlPrecedence)
        Me.gbPrecedence.ForeColor = System.Drawing.Color.DarkKhaki
        Me.gbPrecedence.Location = New System.Drawing.Point(4, 243)
        Me.gbPrecedence.Name = "gbPrecedence"
        Me.gbPrecedence.Size = New System.Drawing.Size(393, 57)
        Me.gbPrecedence.TabIndex = 86
        Me.gbPrecedence.TabStop = False
        Me.gbPrecedence.Text = "  P r e c e d e n c e "
        '
        'chkSMhelp
        '
        Me.chkSMhelp.AutoSize = True
        Me.chkSMhelp.Location = New System.Drawing.Point(14, 17)
        Me.chkSMhelp.Name = "chkSMhelp"
        Me.chkSMhelp.Size = New System.Drawing.Size(47, 18)
        Me.chkSMhelp.TabIndex = 93
        Me.chkSMhelp.Text = "Help"
        Me.chkSMhelp.UseVisualStyleBackColor = True
        '
        'chkTP8
        '
        Me.chkTP8.AutoSize = True
        Me.chkTP8.Checked = True
        Me.chkTP8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP8.ForeColor = System.Drawing.Color.White
        Me.chkTP8.Location = New System.Drawing.Point(364, 38)
        Me.chkTP8.Name = "chkTP8"
        Me.chkTP8.Size = New System.Drawing.Size(15, 14)
        Me.chkTP8.TabIndex = 92
        Me.chkTP8.ThreeState = True
        Me.chkTP8.UseVisualStyleBackColor = True
        Me.chkTP8.Visible = False
        '
        'chkTP7
        '
        Me.chkTP7.AutoSize = True
        Me.chkTP7.Checked = True
        Me.chkTP7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP7.ForeColor = System.Drawing.Color.White
        Me.chkTP7.Location = New System.Drawing.Point(314, 38)
        Me.chkTP7.Name = "chkTP7"
        Me.chkTP7.Size = New System.Drawing.Size(15, 14)
        Me.chkTP7.TabIndex = 91
        Me.chkTP7.UseVisualStyleBackColor = True
        Me.chkTP7.Visible = False
        '
        'chkTP6
        '
        Me.chkTP6.AutoSize = True
        Me.chkTP6.Checked = True
        Me.chkTP6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP6.ForeColor = System.Drawing.Color.White
        Me.chkTP6.Location = New System.Drawing.Point(264, 38)
        Me.chkTP6.Name = "chkTP6"
        Me.chkTP6.Size = New System.Drawing.Size(15, 14)
        Me.chkTP6.TabIndex = 90
        Me.chkTP6.UseVisualStyleBackColor = True
        Me.chkTP6.Visible = False
        '
        'chkTP5
        '
        Me.chkTP5.AutoSize = True
        Me.chkTP5.Checked = True
        Me.chkTP5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP5.ForeColor = System.Drawing.Color.White
        Me.chkTP5.Location = New System.Drawing.Point(214, 38)
        Me.chkTP5.Name = "chkTP5"
        Me.chkTP5.Size = New System.Drawing.Size(15, 14)
        Me.chkTP5.TabIndex = 89
        Me.chkTP5.UseVisualStyleBackColor = True
        Me.chkTP5.Visible = False
        '
        'chkTP4
        '
        Me.chkTP4.AutoSize = True
        Me.chkTP4.Checked = True
        Me.chkTP4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP4.ForeColor = System.Drawing.Color.White
        Me.chkTP4.Location = New System.Drawing.Point(164, 38)
        Me.chkTP4.Name = "chkTP4"
        Me.chkTP4.Size = New System.Drawing.Size(15, 14)
        Me.chkTP4.TabIndex = 88
        Me.chkTP4.UseVisualStyleBackColor = True
        Me.chkTP4.Visible = False
        '
        'chkTP3
        '
        Me.chkTP3.AutoSize = True
        Me.chkTP3.Checked = True
        Me.chkTP3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP3.ForeColor = System.Drawing.Color.White
        Me.chkTP3.Location = New System.Drawing.Point(114, 38)
        Me.chkTP3.Name = "chkTP3"
        Me.chkTP3.Size = New System.Drawing.Size(15, 14)
        Me.chkTP3.TabIndex = 87
        Me.chkTP3.UseVisualStyleBackColor = True
        Me.chkTP3.Visible = False
        '
        'chkTP2
        '
        Me.chkTP2.AutoSize = True
        Me.chkTP2.Checked = True
        Me.chkTP2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP2.ForeColor = System.Drawing.Color.White
        Me.chkTP2.Location = New System.Drawing.Point(64, 38)
        Me.chkTP2.Name = "chkTP2"
        Me.chkTP2.Size = New System.Drawing.Size(15, 14)
        Me.chkTP2.TabIndex = 86
        Me.chkTP2.UseVisualStyleBackColor = True
        Me.chkTP2.Visible = False
        '
        'chkTP1
        '
        Me.chkTP1.AutoSize = True
        Me.chkTP1.Checked = True
        Me.chkTP1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTP1.ForeColor = System.Drawing.Color.White
        Me.chkTP1.Location = New System.Drawing.Point(14, 38)
        Me.chkTP1.Name = "chkTP1"
        Me.chkTP1.Size = New System.Drawing.Size(15, 14)
        Me.chkTP1.TabIndex = 85
        Me.chkTP1.UseVisualStyleBackColor = True
        Me.chkTP1.Visible = False
        '
        'pnlPrecedence
        '
        Me.pnlPrecedence.BackColor = System.Drawing.Color.Black
        Me.pnlPrecedence.Controls.Add(Me.Label7)
        Me.pnlPrecedence.Controls.Add(Me.Label6)
        Me.pnlPrecedence.Controls.Add(Me.Label5)
        Me.pnlPrecedence.Controls.Add(Me.Label4)
        Me.pnlPrecedence.Controls.Add(Me.Label3)
        Me.pnlPrecedence.Controls.Add(Me.Label2)
        Me.pnlPrecedence.Enabled = False
        Me.pnlPrecedence.Location = New System.Drawing.Point(92, 12)
        Me.pnlPrecedence.Name = "pnlPrecedence"
        Me.pnlPrecedence.Size = New System.Drawing.Size(262, 22)
        Me.pnlPrecedence.TabIndex = 84
        Me.pnlPrecedence.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label7.Location = New System.Drawing.Point(121, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 14)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "LTP (lowest)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(189, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label5.Location = New System.Drawing.Point(213, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 14)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Lowest"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(96, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 14)
        Me.Label4.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label3.Location = New System.Drawing.Point(25, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "HTP (Highest)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(1, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 14)
        Me.Label2.TabIndex = 2
        '
        'tabChase
        '
        Me.tabChase.BackColor = System.Drawing.Color.Black
        Me.tabChase.Controls.Add(Me.fChase)
        Me.tabChase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabChase.Location = New System.Drawing.Point(4, 23)
        Me.tabChase.Name = "tabChase"
        Me.tabChase.Padding = New System.Windows.Forms.Padding(3)
        Me.tabChase.Size = New System.Drawing.Size(414, 407)
        Me.tabChase.TabIndex = 0
        Me.tabChase.Text = "Chase"
        Me.tabChase.UseVisualStyleBackColor = True
        '
        'tabShow
        '
        Me.tabShow.BackColor = System.Drawing.Color.Black
        Me.tabShow.Controls.Add(Me.fShow)
        Me.tabShow.Location = New System.Drawing.Point(4, 23)
        Me.tabShow.Name = "tabShow"
        Me.tabShow.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShow.Size = New System.Drawing.Size(414, 407)
        Me.tabShow.TabIndex = 1
        Me.tabShow.Text = "Cues"
        Me.tabShow.UseVisualStyleBackColor = True
        '
        'fShow
        '
        Me.fShow.BackColor = System.Drawing.Color.Black
        Me.fShow.Controls.Add(Me.gbCues)
        Me.fShow.Controls.Add(Me.gbRun)
        Me.fShow.Controls.Add(Me.gbCrossFade)
        Me.fShow.Controls.Add(Me.fCycle)
        Me.fShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fShow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fShow.ForeColor = System.Drawing.Color.White
        Me.fShow.Location = New System.Drawing.Point(3, 3)
        Me.fShow.Name = "fShow"
        Me.fShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fShow.Size = New System.Drawing.Size(408, 401)
        Me.fShow.TabIndex = 1
        Me.fShow.TabStop = False
        Me.fShow.Text = "  Show Cues"
        '
        'gbCues
        '
        Me.gbCues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCues.Controls.Add(Me.shapeA)
        Me.gbCues.Controls.Add(Me.shapeB)
        Me.gbCues.Controls.Add(Me.cmdSaveB)
        Me.gbCues.Controls.Add(Me.NumUpDownHoldB)
        Me.gbCues.Controls.Add(Me.cmdSceneB)
        Me.gbCues.Controls.Add(Me.NumUpDownFadeB)
        Me.gbCues.Controls.Add(Me.lblTimeHold)
        Me.gbCues.Controls.Add(Me.lblTime)
        Me.gbCues.Controls.Add(Me.chkBankAhot)
        Me.gbCues.Controls.Add(Me.cmdSaveA)
        Me.gbCues.Controls.Add(Me.chkHold)
        Me.gbCues.Controls.Add(Me.cmdSceneA)
        Me.gbCues.Controls.Add(Me.lblPrev)
        Me.gbCues.Controls.Add(Me.lblB)
        Me.gbCues.Controls.Add(Me.NumUpDownHold)
        Me.gbCues.Controls.Add(Me.lblA)
        Me.gbCues.Controls.Add(Me.NumUpDownFade)
        Me.gbCues.Controls.Add(Me.dgv3Cues)
        Me.gbCues.ForeColor = System.Drawing.Color.White
        Me.gbCues.Location = New System.Drawing.Point(74, 100)
        Me.gbCues.Name = "gbCues"
        Me.gbCues.Size = New System.Drawing.Size(328, 156)
        Me.gbCues.TabIndex = 68
        Me.gbCues.TabStop = False
        Me.gbCues.Text = " Workng Cues "
        '
        'shapeA
        '
        Me.shapeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.shapeA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shapeA.ForeColor = System.Drawing.Color.Black
        Me.shapeA.Location = New System.Drawing.Point(213, 69)
        Me.shapeA.Name = "shapeA"
        Me.shapeA.Size = New System.Drawing.Size(10, 21)
        Me.shapeA.TabIndex = 51
        Me.shapeA.Visible = False
        '
        'shapeB
        '
        Me.shapeB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.shapeB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shapeB.ForeColor = System.Drawing.Color.Black
        Me.shapeB.Location = New System.Drawing.Point(263, 69)
        Me.shapeB.Name = "shapeB"
        Me.shapeB.Size = New System.Drawing.Size(10, 21)
        Me.shapeB.TabIndex = 52
        Me.shapeB.Visible = False
        '
        'lblTimeHold
        '
        Me.lblTimeHold.BackColor = System.Drawing.Color.DimGray
        Me.lblTimeHold.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeHold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeHold.ForeColor = System.Drawing.Color.Lime
        Me.lblTimeHold.Location = New System.Drawing.Point(225, 70)
        Me.lblTimeHold.Name = "lblTimeHold"
        Me.lblTimeHold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeHold.Size = New System.Drawing.Size(50, 19)
        Me.lblTimeHold.TabIndex = 49
        Me.lblTimeHold.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.DimGray
        Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Lime
        Me.lblTime.Location = New System.Drawing.Point(174, 70)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTime.Size = New System.Drawing.Size(50, 19)
        Me.lblTime.TabIndex = 44
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkBankAhot
        '
        Me.chkBankAhot.Checked = True
        Me.chkBankAhot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBankAhot.ForeColor = System.Drawing.Color.Red
        Me.chkBankAhot.Location = New System.Drawing.Point(58, 24)
        Me.chkBankAhot.Name = "chkBankAhot"
        Me.chkBankAhot.Size = New System.Drawing.Size(85, 18)
        Me.chkBankAhot.TabIndex = 81
        Me.chkBankAhot.Text = "Bank A Hot"
        Me.chkBankAhot.UseVisualStyleBackColor = True
        Me.chkBankAhot.Visible = False
        '
        'chkHold
        '
        Me.chkHold.AutoSize = True
        Me.chkHold.Location = New System.Drawing.Point(159, 24)
        Me.chkHold.Name = "chkHold"
        Me.chkHold.Size = New System.Drawing.Size(89, 18)
        Me.chkHold.TabIndex = 50
        Me.chkHold.Text = "Enable Hold"
        Me.chkHold.UseVisualStyleBackColor = True
        '
        'lblPrev
        '
        Me.lblPrev.AutoSize = True
        Me.lblPrev.Location = New System.Drawing.Point(12, 74)
        Me.lblPrev.Name = "lblPrev"
        Me.lblPrev.Size = New System.Drawing.Size(32, 14)
        Me.lblPrev.TabIndex = 72
        Me.lblPrev.Text = "Prev"
        Me.lblPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPrev.Visible = False
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblB.Location = New System.Drawing.Point(16, 113)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(31, 14)
        Me.lblB.TabIndex = 71
        Me.lblB.Text = "Next"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblA
        '
        Me.lblA.AutoSize = True
        Me.lblA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblA.Location = New System.Drawing.Point(2, 94)
        Me.lblA.Name = "lblA"
        Me.lblA.Size = New System.Drawing.Size(50, 14)
        Me.lblA.TabIndex = 70
        Me.lblA.Text = "Current"
        Me.lblA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgv3Cues
        '
        Me.dgv3Cues.AllowUserToAddRows = False
        Me.dgv3Cues.AllowUserToDeleteRows = False
        Me.dgv3Cues.AllowUserToResizeColumns = False
        Me.dgv3Cues.AllowUserToResizeRows = False
        Me.dgv3Cues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv3Cues.BackgroundColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv3Cues.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv3Cues.ColumnHeadersHeight = 20
        Me.dgv3Cues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv3Cues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mLoad, Me.Save, Me.cue, Me.cFade, Me.cHold, Me.cCueName})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv3Cues.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv3Cues.GridColor = System.Drawing.Color.White
        Me.dgv3Cues.Location = New System.Drawing.Point(55, 48)
        Me.dgv3Cues.Name = "dgv3Cues"
        Me.dgv3Cues.RowHeadersWidth = 4
        Me.dgv3Cues.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.dgv3Cues.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgv3Cues.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgv3Cues.RowTemplate.Height = 21
        Me.dgv3Cues.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv3Cues.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv3Cues.Size = New System.Drawing.Size(269, 93)
        Me.dgv3Cues.TabIndex = 69
        '
        'mLoad
        '
        Me.mLoad.HeaderText = "Load"
        Me.mLoad.Name = "mLoad"
        Me.mLoad.Width = 40
        '
        'Save
        '
        Me.Save.HeaderText = "Save"
        Me.Save.Name = "Save"
        Me.Save.Width = 40
        '
        'cue
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.NullValue = "0"
        Me.cue.DefaultCellStyle = DataGridViewCellStyle5
        Me.cue.HeaderText = "Cue"
        Me.cue.MaxInputLength = 6
        Me.cue.Name = "Cue"
        Me.cue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cue.Width = 35
        '
        'cFade
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N1"
        DataGridViewCellStyle6.NullValue = "0"
        Me.cFade.DefaultCellStyle = DataGridViewCellStyle6
        Me.cFade.HeaderText = "Fade"
        Me.cFade.MaxInputLength = 6
        Me.cFade.Name = "cFade"
        Me.cFade.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cFade.Width = 50
        '
        'cHold
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N1"
        DataGridViewCellStyle7.NullValue = "0"
        Me.cHold.DefaultCellStyle = DataGridViewCellStyle7
        Me.cHold.HeaderText = "Hold"
        Me.cHold.MaxInputLength = 6
        Me.cHold.Name = "cHold"
        Me.cHold.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cHold.Width = 50
        '
        'cCueName
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.NullValue = Nothing
        Me.cCueName.DefaultCellStyle = DataGridViewCellStyle1
        Me.cCueName.HeaderText = "Cue Name"
        Me.cCueName.MaxInputLength = 100
        Me.cCueName.Name = "cCueName"
        Me.cCueName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cCueName.Width = 150
        '
        'gbRun
        '
        Me.gbRun.Controls.Add(Me.chkLoop)
        Me.gbRun.Controls.Add(Me.rbSCstop)
        Me.gbRun.Controls.Add(Me.cmdGo)
        Me.gbRun.Controls.Add(Me.cmdAuto)
        Me.gbRun.Controls.Add(Me.cmdCut)
        Me.gbRun.Controls.Add(Me.rbSC1)
    End Sub

End Class
