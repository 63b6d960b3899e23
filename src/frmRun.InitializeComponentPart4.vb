Partial Class frmRun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRun))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.gbRun.Controls.Add(Me.rbSC2)
        Me.gbRun.ForeColor = System.Drawing.Color.White
        Me.gbRun.Location = New System.Drawing.Point(74, 19)
        Me.gbRun.Name = "gbRun"
        Me.gbRun.Size = New System.Drawing.Size(224, 77)
        Me.gbRun.TabIndex = 67
        Me.gbRun.TabStop = False
        Me.gbRun.Text = " Show Run Mode"
        '
        'chkLoop
        '
        Me.chkLoop.AutoSize = True
        Me.chkLoop.Checked = True
        Me.chkLoop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLoop.Location = New System.Drawing.Point(163, 45)
        Me.chkLoop.Name = "chkLoop"
        Me.chkLoop.Size = New System.Drawing.Size(54, 18)
        Me.chkLoop.TabIndex = 70
        Me.chkLoop.Text = "Loop"
        Me.chkLoop.UseVisualStyleBackColor = True
        Me.chkLoop.Visible = False
        '
        'gbCrossFade
        '
        Me.gbCrossFade.BackColor = System.Drawing.Color.Black
        Me.gbCrossFade.Controls.Add(Me.sliderXfader)
        Me.gbCrossFade.ForeColor = System.Drawing.Color.White
        Me.gbCrossFade.Location = New System.Drawing.Point(7, 19)
        Me.gbCrossFade.Name = "gbCrossFade"
        Me.gbCrossFade.Size = New System.Drawing.Size(62, 164)
        Me.gbCrossFade.TabIndex = 42
        Me.gbCrossFade.TabStop = False
        Me.gbCrossFade.Text = " X fade"
        '
        'sliderXfader
        '
        Me.sliderXfader.AutoSize = False
        Me.sliderXfader.BackColor = System.Drawing.Color.Black
        Me.sliderXfader.Location = New System.Drawing.Point(11, 19)
        Me.sliderXfader.Maximum = 255
        Me.sliderXfader.Name = "sliderXfader"
        Me.sliderXfader.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.sliderXfader.Size = New System.Drawing.Size(45, 136)
        Me.sliderXfader.TabIndex = 42
        Me.sliderXfader.TickFrequency = 20
        Me.sliderXfader.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.sliderXfader.Value = 255
        '
        'tabTrigger
        '
        Me.tabTrigger.BackColor = System.Drawing.Color.Black
        Me.tabTrigger.Controls.Add(Me.btnTrigPause)
        Me.tabTrigger.Controls.Add(Me.pnlStatus)
        Me.tabTrigger.Controls.Add(Me.dgvMedia)
        Me.tabTrigger.Controls.Add(Me.chkTriggerHelp)
        Me.tabTrigger.Controls.Add(Me.DateTimePicker1)
        Me.tabTrigger.Controls.Add(Me.chkMusicHot)
        Me.tabTrigger.Controls.Add(Me.gbBuild)
        Me.tabTrigger.Controls.Add(Me.btnReset)
        Me.tabTrigger.Controls.Add(Me.btnEnableMT)
        Me.tabTrigger.Controls.Add(Me.asr)
        Me.tabTrigger.Controls.Add(Me.btnXML_SavM)
        Me.tabTrigger.Controls.Add(Me.txtFileName)
        Me.tabTrigger.Controls.Add(Me.lblMusicDragDrop)
        Me.tabTrigger.Controls.Add(Me.lblHdr)
        Me.tabTrigger.Controls.Add(Me.wmp1)
        Me.tabTrigger.Controls.Add(Me.lbTrigger)
        Me.tabTrigger.Location = New System.Drawing.Point(4, 23)
        Me.tabTrigger.Name = "tabTrigger"
        Me.tabTrigger.Size = New System.Drawing.Size(414, 407)
        Me.tabTrigger.TabIndex = 7
        Me.tabTrigger.Text = "TriggerMe"
        Me.tabTrigger.UseVisualStyleBackColor = True
        '
        'pnlStatus
        '
        Me.pnlStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatus.BackColor = System.Drawing.Color.Maroon
        Me.pnlStatus.Controls.Add(Me.lblTriggerStatus2)
        Me.pnlStatus.Controls.Add(Me.lblTriggerStatus)
        Me.pnlStatus.Controls.Add(Me.pbTstop)
        Me.pnlStatus.Controls.Add(Me.pbTidle)
        Me.pnlStatus.Controls.Add(Me.pbTactive)
        Me.pnlStatus.Controls.Add(Me.pbInEFX)
        Me.pnlStatus.Location = New System.Drawing.Point(279, 141)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(1, 63)
        Me.pnlStatus.TabIndex = 76
        Me.pnlStatus.Visible = False
        '
        'lblTriggerStatus2
        '
        Me.lblTriggerStatus2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTriggerStatus2.BackColor = System.Drawing.Color.Black
        Me.lblTriggerStatus2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTriggerStatus2.ForeColor = System.Drawing.Color.White
        Me.lblTriggerStatus2.Location = New System.Drawing.Point(6, 40)
        Me.lblTriggerStatus2.Name = "lblTriggerStatus2"
        Me.lblTriggerStatus2.Size = New System.Drawing.Size(0, 18)
        Me.lblTriggerStatus2.TabIndex = 74
        Me.lblTriggerStatus2.Text = "Status 2"
        Me.lblTriggerStatus2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTriggerStatus
        '
        Me.lblTriggerStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTriggerStatus.BackColor = System.Drawing.Color.Black
        Me.lblTriggerStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTriggerStatus.ForeColor = System.Drawing.Color.White
        Me.lblTriggerStatus.Location = New System.Drawing.Point(5, 19)
        Me.lblTriggerStatus.Name = "lblTriggerStatus"
        Me.lblTriggerStatus.Size = New System.Drawing.Size(0, 18)
        Me.lblTriggerStatus.TabIndex = 73
        Me.lblTriggerStatus.Text = "Status 1"
        Me.lblTriggerStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbTactive
        '
        Me.pbTactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTactive.BackColor = System.Drawing.Color.Yellow
        Me.pbTactive.Location = New System.Drawing.Point(-91, 4)
        Me.pbTactive.Name = "pbTactive"
        Me.pbTactive.Size = New System.Drawing.Size(26, 10)
        Me.pbTactive.TabIndex = 1
        Me.pbTactive.TabStop = False
        '
        'dgvMedia
        '
        Me.dgvMedia.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dgvMedia.AllowUserToOrderColumns = True
        Me.dgvMedia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMedia.BackgroundColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMedia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMedia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMedia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Num, Me.mTag, Me.Description, Me.EFX, Me.BegTime, Me.EndTime, Me.Trigger, Me.FadeIn, Me.CueNo, Me.mMod})
        Me.dgvMedia.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DarkViolet
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMedia.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMedia.Location = New System.Drawing.Point(2, 227)
        Me.dgvMedia.Name = "dgvMedia"
        Me.dgvMedia.RowHeadersWidth = 25
        Me.dgvMedia.Size = New System.Drawing.Size(406, 180)
        Me.dgvMedia.TabIndex = 75
        Me.dgvMedia.VirtualMode = True
        '
        'Num
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Num.DefaultCellStyle = DataGridViewCellStyle3
        Me.Num.Frozen = True
        Me.Num.HeaderText = "#"
        Me.Num.MaxInputLength = 6
        Me.Num.Name = "Num"
        Me.Num.Width = 30
        '
        'mTag
        '
        DataGridViewCellStyle4.NullValue = "False"
        Me.mTag.DefaultCellStyle = DataGridViewCellStyle4
        Me.mTag.Frozen = True
        Me.mTag.HeaderText = "Tag"
        Me.mTag.MaxInputLength = 5
        Me.mTag.Name = "mTag"
        Me.mTag.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.mTag.ToolTipText = "Row processing complete"
        Me.mTag.Width = 30
        '
        'Description
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Description.DefaultCellStyle = DataGridViewCellStyle5
        Me.Description.Frozen = True
        Me.Description.HeaderText = "Description"
        Me.Description.MaxInputLength = 100
        Me.Description.Name = "Description"
        Me.Description.Width = 60
        '
        'EFX
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.EFX.DefaultCellStyle = DataGridViewCellStyle6
        Me.EFX.HeaderText = "EFX"
        Me.EFX.Items.AddRange(New Object() {"cue", "fireworks", "flash"})
        Me.EFX.Name = "EFX"
        Me.EFX.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EFX.Sorted = True
        Me.EFX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EFX.ToolTipText = "Effect"
        Me.EFX.Width = 75
        '
        'BegTime
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.BegTime.DefaultCellStyle = DataGridViewCellStyle7
        Me.BegTime.HeaderText = "Beg"
        Me.BegTime.MaxInputLength = 6
        Me.BegTime.Name = "BegTime"
        Me.BegTime.ToolTipText = "dbl_click to Load (secs) Beginning time"
        Me.BegTime.Width = 35
        '
        'EndTime
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.EndTime.DefaultCellStyle = DataGridViewCellStyle8
        Me.EndTime.HeaderText = "End"
        Me.EndTime.MaxInputLength = 6
        Me.EndTime.Name = "EndTime"
        Me.EndTime.ToolTipText = "dblClick to Load (secs) End time"
        Me.EndTime.Width = 35
        '
        'Trigger
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Trigger.DefaultCellStyle = DataGridViewCellStyle9
        Me.Trigger.HeaderText = "Trigger"
        Me.Trigger.Items.AddRange(New Object() {"Mic", "MusicTime", "WallTime"})
        Me.Trigger.Name = "Trigger"
        Me.Trigger.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Trigger.Sorted = True
        Me.Trigger.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Trigger.Width = 55
        '
        'FadeIn
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.FadeIn.DefaultCellStyle = DataGridViewCellStyle10
        Me.FadeIn.HeaderText = "FadeIn"
        Me.FadeIn.MaxInputLength = 6
        Me.FadeIn.Name = "FadeIn"
        Me.FadeIn.ToolTipText = "Fade In (crossfade) in secs"
        Me.FadeIn.Width = 45
        '
        'CueNo
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.CueNo.DefaultCellStyle = DataGridViewCellStyle11
        Me.CueNo.HeaderText = "Cue"
        Me.CueNo.MaxInputLength = 6
        Me.CueNo.Name = "CueNo"
        Me.CueNo.ToolTipText = "dbl_click to Load/Test(cue from current CueList)"
        Me.CueNo.Width = 40
        '
        'mMod
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.mMod.DefaultCellStyle = DataGridViewCellStyle12
        Me.mMod.HeaderText = "Mod"
        Me.mMod.MaxInputLength = 100
        Me.mMod.Name = "mMod"
        Me.mMod.ToolTipText = "Modifer for effect or trigger"
        Me.mMod.Width = 500
        '
        'chkTriggerHelp
        '
        Me.chkTriggerHelp.AutoSize = True
        Me.chkTriggerHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTriggerHelp.ForeColor = System.Drawing.Color.White
        Me.chkTriggerHelp.Location = New System.Drawing.Point(88, 208)
        Me.chkTriggerHelp.Name = "chkTriggerHelp"
        Me.chkTriggerHelp.Size = New System.Drawing.Size(79, 18)
        Me.chkTriggerHelp.TabIndex = 73
        Me.chkTriggerHelp.Text = "Show Help"
        Me.chkTriggerHelp.UseVisualStyleBackColor = True
        '
        'asr
        '
        Me.asr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asr.EncodeOggQuality = 3.0!
        Me.asr.Location = New System.Drawing.Point(224, 71)
        Me.asr.Name = "asr"
        Me.asr.SilenceThreshold = CType(0, Short)
        Me.asr.Size = New System.Drawing.Size(48, 48)
        Me.asr.TabIndex = 65
        '
        'txtFileName
        '
        Me.txtFileName.AcceptsTab = True
        Me.txtFileName.AllowDrop = True
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.BackColor = System.Drawing.Color.Khaki
        Me.txtFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtFileName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.Location = New System.Drawing.Point(3, 21)
        Me.txtFileName.MinimumSize = New System.Drawing.Size(4, 24)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(405, 21)
        Me.txtFileName.TabIndex = 63
        '
        'lblMusicDragDrop
        '
        Me.lblMusicDragDrop.AutoSize = True
        Me.lblMusicDragDrop.BackColor = System.Drawing.Color.SteelBlue
        Me.lblMusicDragDrop.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMusicDragDrop.ForeColor = System.Drawing.Color.White
        Me.lblMusicDragDrop.Location = New System.Drawing.Point(3, 0)
        Me.lblMusicDragDrop.Name = "lblMusicDragDrop"
        Me.lblMusicDragDrop.Size = New System.Drawing.Size(164, 15)
        Me.lblMusicDragDrop.TabIndex = 62
        Me.lblMusicDragDrop.Text = "Drag_Drop Musi or Video here"
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHdr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHdr.Image = CType(resources.GetObject("lblHdr.Image"), System.Drawing.Image)
        Me.lblHdr.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHdr.Location = New System.Drawing.Point(6, -2)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(192, 23)
        Me.lblHdr.TabIndex = 61
        '
        'wmp1
        '
        Me.wmp1.AllowDrop = True
        Me.wmp1.Enabled = True
        Me.wmp1.Location = New System.Drawing.Point(3, 46)
        Me.wmp1.Name = "wmp1"
        Me.wmp1.OcxState = CType(resources.GetObject("wmp1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmp1.Size = New System.Drawing.Size(205, 159)
        Me.wmp1.TabIndex = 60
        Me.wmp1.UseWaitCursor = True
        '
        'lbTrigger
        '
        Me.lbTrigger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTrigger.BackColor = System.Drawing.SystemColors.Info
        Me.lbTrigger.FormattingEnabled = True
        Me.lbTrigger.ItemHeight = 14
        Me.lbTrigger.Items.AddRange(New Object() {"Music Trigger Help ", "Note! - This version of Lighting Controller SC has limited Trigger " & _
                            " funtionality.", "", "The TriggerMe model is  a Trigger->Effect sequence. Trigger examples", "include music elapsed time, wall clock time or time elapsed from a selected start", "time. ", "", "Both of the Triggers, in this version, are time based. MusicTime refers to the elapsed", " time since the music started. Walltime  is your computer time of day.  EFXs have", "various parameters or Mods.  The easiest way see and test this to simply drag-drop", " your music to the yellow bar and press 'Run'", "", "EFXs with  Mods include:", "  Flash  -  'Level=150 , Repeat=05, Interval=50' ", "                  (DMX level 0-255, Interval in ms)", "  Cue  - Crossfade  time (in secs) entered in Fade column .", "", "  Player - 1) Start mp, Stop mp and Cut mp  (mp = media player)", "              Cut will fade out, stop is immediate", "", "EFXs with no Mods (this version)", "  Mic  -  Adjust mic sensitivity as required.", "  Bubble Up -Transfers console Bank B settings to Bank A .", "              Without a fade this is more like a Burp.", " Pause - restart by pressing the 'Pause' button", " Stop  - Stop and reset all (Handy to break a large file into shorter segments)", "", "The 'Trigger Me' tab is quite versatile. The media player supports a wide", " variety of audio and  video types and overall trigger accuracy is often", " sub-second with no special preformance tuning;.", "", "Note that wall time settings are easily constructed using the datetime bar and", "MusicTime time sets can are entered by dblClickng the Beg or End times when the ", "music is playing. Also check your idle cue (between cues). This is set in the Chase tab."})
        Me.lbTrigger.Location = New System.Drawing.Point(254, 44)
        Me.lbTrigger.Name = "lbTrigger"
        Me.lbTrigger.Size = New System.Drawing.Size(154, 186)
        Me.lbTrigger.TabIndex = 74
        Me.lbTrigger.Visible = False
        '
        'tabPatch
        '
        Me.tabPatch.BackColor = System.Drawing.Color.Black
        Me.tabPatch.Controls.Add(Me.panelPatch)
        Me.tabPatch.Location = New System.Drawing.Point(4, 23)
        Me.tabPatch.Name = "tabPatch"
        Me.tabPatch.Size = New System.Drawing.Size(414, 407)
        Me.tabPatch.TabIndex = 3
        Me.tabPatch.Text = "Patch"
        Me.tabPatch.UseVisualStyleBackColor = True
        '
        'panelPatch
        '
        Me.panelPatch.Controls.Add(Me.gbTest)
        Me.panelPatch.Controls.Add(Me.lbFassigns)
        Me.panelPatch.Controls.Add(Me.btnSaveF)
        Me.panelPatch.Controls.Add(Me.btnLoadF)
        Me.panelPatch.Controls.Add(Me.dgvFaderPatch)
        Me.panelPatch.Controls.Add(Me.lblXMfile)
        Me.panelPatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPatch.Location = New System.Drawing.Point(0, 0)
        Me.panelPatch.Name = "panelPatch"
        Me.panelPatch.Size = New System.Drawing.Size(414, 407)
        Me.panelPatch.TabIndex = 58
        '
        'lblXMfile
        '
        Me.lblXMfile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblXMfile.ForeColor = System.Drawing.Color.White
        Me.lblXMfile.Location = New System.Drawing.Point(3, 428)
        Me.lblXMfile.Name = "lblXMfile"
        Me.lblXMfile.Size = New System.Drawing.Size(109, 12)
        Me.lblXMfile.TabIndex = 1
        Me.lblXMfile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabMidi
        '
        Me.tabMidi.BackColor = System.Drawing.Color.Black
        Me.tabMidi.Controls.Add(Me.gbMidi)
        Me.tabMidi.Location = New System.Drawing.Point(4, 23)
        Me.tabMidi.Name = "tabMidi"
        Me.tabMidi.Size = New System.Drawing.Size(414, 407)
        Me.tabMidi.TabIndex = 5
        Me.tabMidi.Text = "Options"
        Me.tabMidi.UseVisualStyleBackColor = True
        '
        'gbMidi
        '
        Me.gbMidi.Controls.Add(Me.gbMastered)
        Me.gbMidi.Controls.Add(Me.gbSoundIn)
        Me.gbMidi.Controls.Add(Me.gbOptions)
        Me.gbMidi.Controls.Add(Me.gbComputer)
        Me.gbMidi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMidi.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMidi.ForeColor = System.Drawing.Color.White
        Me.gbMidi.Location = New System.Drawing.Point(0, 0)
        Me.gbMidi.Name = "gbMidi"
        Me.gbMidi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbMidi.Size = New System.Drawing.Size(414, 407)
        Me.gbMidi.TabIndex = 1
        Me.gbMidi.TabStop = False
        Me.gbMidi.Text = " Misc "
        '
        'tabLog
        '
        Me.tabLog.BackColor = System.Drawing.Color.Black
        Me.tabLog.Controls.Add(Me.panelTab)
        Me.tabLog.Location = New System.Drawing.Point(4, 23)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Size = New System.Drawing.Size(414, 407)
        Me.tabLog.TabIndex = 6
        Me.tabLog.Text = "Log"
        Me.tabLog.UseVisualStyleBackColor = True
        '
        'panelTab
        '
        Me.panelTab.BackColor = System.Drawing.Color.Black
        Me.panelTab.Controls.Add(Me.Combo1)
        Me.panelTab.Controls.Add(Me.Combo2)
        Me.panelTab.Controls.Add(Me.lbHistory)
        Me.panelTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelTab.Location = New System.Drawing.Point(0, 0)
        Me.panelTab.Name = "panelTab"
        Me.panelTab.Size = New System.Drawing.Size(414, 407)
        Me.panelTab.TabIndex = 0
        '
        'Combo1
        '
        Me.Combo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Items.AddRange(New Object() {"Channel 1 Color", "White        6", "Red         19", "Blue         31", "Green      44", "Yellow      56", "Orange   69", "Magenta  81", "Purple      94", "Channel 2 Dim"})
        Me.Combo1.Location = New System.Drawing.Point(328, 108)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(82, 22)
        Me.Combo1.TabIndex = 47
        Me.Combo1.Text = "Chavet Spot"
        Me.Combo1.Visible = False
        '
        'Combo2
        '
        Me.Combo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Items.AddRange(New Object() {"Chan 1 color 0-233 ", "Chan 2 Chase", "Chan 3 Speed", "Chan 4 Dim"})
        Me.Combo2.Location = New System.Drawing.Point(328, 80)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(82, 22)
        Me.Combo2.TabIndex = 46
        Me.Combo2.Text = "Chavet 900"
        Me.Combo2.Visible = False
        '
        'lbHistory
        '
        Me.lbHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHistory.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lbHistory.FormattingEnabled = True
        Me.lbHistory.HorizontalScrollbar = True
        Me.lbHistory.ItemHeight = 14
        Me.lbHistory.Location = New System.Drawing.Point(2, 3)
        Me.lbHistory.Name = "lbHistory"
        Me.lbHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbHistory.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbHistory.Size = New System.Drawing.Size(320, 382)
        Me.lbHistory.TabIndex = 3
        '
        'fbd1
        '
        Me.fbd1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ofd_SMh
        '
        Me.ofd_SMh.DefaultExt = "xml"
        Me.ofd_SMh.FileName = "subMHeads_default"
        Me.ofd_SMh.Filter = " SubMHeads|SubMHeads*.xml"
        Me.ofd_SMh.SupportMultiDottedExtensions = True
        '
        'sfd_SMh
        '
        Me.sfd_SMh.DefaultExt = "xml"
        Me.sfd_SMh.FileName = "SubMHeads_default"
        Me.sfd_SMh.Filter = "SubMHeads|SubMHeads*.xml"
        Me.sfd_SMh.SupportMultiDottedExtensions = True
        '
        'ofd_fPatch
        '
        Me.ofd_fPatch.FileName = "faders_default"
        Me.ofd_fPatch.Filter = "Fader (*.xml)|*.xml|All files (*.*)|*.*"
        '
        'sfd_fPatch
        '
        Me.sfd_fPatch.Filter = "Fader (*.xml)|*.xml|All files (*.*)|*.*"
        Me.sfd_fPatch.InitialDirectory = "c:\program files\belvelio\ShowControl"
        '
        'ofd_SMa
        '
        Me.ofd_SMa.DefaultExt = "xml"
        Me.ofd_SMa.FileName = "subMassigns_default"
        Me.ofd_SMa.Filter = "SubMassigns|SubMassigns*.xml"
        Me.ofd_SMa.SupportMultiDottedExtensions = True
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Cataneo BT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Red
        Me.lblVersion.Location = New System.Drawing.Point(25, 415)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(28, 21)
        Me.lblVersion.TabIndex = 59
        Me.lblVersion.Text = "V2"
        '
        'frmRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(506, 445)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.gbMaster)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(479, 272)
        Me.MaximizeBox = False
        Me.Name = "frmRun"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Command Console"
        CType(Me.NumUpDownHold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownFade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GMfader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBELVELIO.ResumeLayout(False)
        CType(Me.numUDfloor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDBeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSubM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIndependent.ResumeLayout(False)
        Me.gbIndependent.PerformLayout()
        CType(Me.numUDIncrement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDCeiling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbChaseFloor.ResumeLayout(False)
        Me.fCycle.ResumeLayout(False)
        Me.fCycle.PerformLayout()
        Me.gbSoundIn.ResumeLayout(False)
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.gbComputer.ResumeLayout(False)
        Me.gbComputer.PerformLayout()
        Me.gbInstantCue.ResumeLayout(False)
        Me.gbInstantCue.PerformLayout()
        CType(Me.NumUpDownFadeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownHoldB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIncrement.ResumeLayout(False)
        Me.gbBeat.ResumeLayout(False)
        Me.gbBeat.PerformLayout()
        Me.gbVU.ResumeLayout(False)
        Me.gbVU.PerformLayout()
        CType(Me.tbMicSntvty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbVolIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRate.ResumeLayout(False)
        Me.gbRate.PerformLayout()
        Me.gbIdle.ResumeLayout(False)
        Me.gbIdle.PerformLayout()
        Me.gbBuild.ResumeLayout(False)
        CType(Me.pbTstop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTidle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbInEFX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMastered.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numUDMend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDMbeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFaderPatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTest.ResumeLayout(False)
        Me.gbTest.PerformLayout()
        CType(Me.numUDsetAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fChase.ResumeLayout(False)
        Me.fChase.PerformLayout()
        Me.gbPresets.ResumeLayout(False)
        Me.gbPresets.PerformLayout()
        Me.gbCustom.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbMax.ResumeLayout(False)
        Me.gbChaseChannels.ResumeLayout(False)
        Me.gbChaseChannels.PerformLayout()
        Me.gbCue.ResumeLayout(False)
        Me.gbCue.PerformLayout()
        Me.gbMaster.ResumeLayout(False)
        CType(Me.PictFullOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBlackout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptChase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.TabSubMaster.ResumeLayout(False)
        Me.panelSubMstr.ResumeLayout(False)
        Me.panelSubMstr.PerformLayout()
        Me.gbPrecedence.ResumeLayout(False)
        Me.gbPrecedence.PerformLayout()
        Me.pnlPrecedence.ResumeLayout(False)
        Me.pnlPrecedence.PerformLayout()
        Me.tabChase.ResumeLayout(False)
        Me.tabChase.PerformLayout()
        Me.tabShow.ResumeLayout(False)
        Me.fShow.ResumeLayout(False)
        Me.gbCues.ResumeLayout(False)
        Me.gbCues.PerformLayout()
        CType(Me.dgv3Cues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRun.ResumeLayout(False)
        Me.gbRun.PerformLayout()
        Me.gbCrossFade.ResumeLayout(False)
        CType(Me.sliderXfader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTrigger.ResumeLayout(False)
        Me.tabTrigger.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        CType(Me.pbTactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wmp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatch.ResumeLayout(False)
        Me.panelPatch.ResumeLayout(False)
        Me.panelPatch.PerformLayout()
        Me.tabMidi.ResumeLayout(False)
        Me.gbMidi.ResumeLayout(False)
        Me.tabLog.ResumeLayout(False)
        Me.panelTab.ResumeLayout(False)
        CType(Me.MusicCuesDataTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
