Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRun))
        Me.chkSM6.Location = New System.Drawing.Point(263, 19)
        Me.chkSM6.Name = "chkSM6"
        Me.chkSM6.Size = New System.Drawing.Size(15, 14)
        Me.chkSM6.TabIndex = 68
        Me.chkSM6.UseVisualStyleBackColor = True
        Me.chkSM7.AutoSize = True
        Me.chkSM7.Checked = True
        Me.chkSM7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM7.ForeColor = System.Drawing.Color.White
        Me.chkSM7.Location = New System.Drawing.Point(313, 19)
        Me.chkSM7.Name = "chkSM7"
        Me.chkSM7.Size = New System.Drawing.Size(15, 14)
        Me.chkSM7.TabIndex = 67
        Me.chkSM7.UseVisualStyleBackColor = True
        Me.chkSM8.AutoSize = True
        Me.chkSM8.Checked = True
        Me.chkSM8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM8.ForeColor = System.Drawing.Color.White
        Me.chkSM8.Location = New System.Drawing.Point(363, 19)
        Me.chkSM8.Name = "chkSM8"
        Me.chkSM8.Size = New System.Drawing.Size(15, 14)
        Me.chkSM8.TabIndex = 66
        Me.chkSM8.UseVisualStyleBackColor = True
        Me.chkSM1.AutoSize = True
        Me.chkSM1.Checked = True
        Me.chkSM1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM1.ForeColor = System.Drawing.Color.White
        Me.chkSM1.Location = New System.Drawing.Point(13, 19)
        Me.chkSM1.Name = "chkSM1"
        Me.chkSM1.Size = New System.Drawing.Size(15, 14)
        Me.chkSM1.TabIndex = 65
        Me.chkSM1.UseVisualStyleBackColor = True
        Me.numUDIncrement.BackColor = System.Drawing.Color.Black
        Me.numUDIncrement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDIncrement.ForeColor = System.Drawing.Color.White
        Me.numUDIncrement.Location = New System.Drawing.Point(9, 19)
        Me.numUDIncrement.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.numUDIncrement.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDIncrement.Name = "numUDIncrement"
        Me.numUDIncrement.Size = New System.Drawing.Size(44, 21)
        Me.numUDIncrement.TabIndex = 3
        Me.numUDIncrement.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDIncrement, "Rate increment, applies to Jump,Smooth,Wave. etc.")
        Me.numUDIncrement.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.cmdSaveA.BackColor = System.Drawing.Color.Silver
        Me.cmdSaveA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveA.Location = New System.Drawing.Point(100, 89)
        Me.cmdSaveA.Name = "cmdSaveA"
        Me.cmdSaveA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveA.Size = New System.Drawing.Size(40, 21)
        Me.cmdSaveA.TabIndex = 48
        Me.cmdSaveA.Text = "Cue"
        Me.ToolTip1.SetToolTip(Me.cmdSaveA, "Add or Update cue")
        Me.cmdSaveA.UseVisualStyleBackColor = False
        Me.cmdSceneA.BackColor = System.Drawing.Color.Silver
        Me.cmdSceneA.BackgroundImage = CType(resources.GetObject("cmdSceneA.BackgroundImage"), System.Drawing.Image)
        Me.cmdSceneA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSceneA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceneA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceneA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceneA.Location = New System.Drawing.Point(59, 89)
        Me.cmdSceneA.Name = "cmdSceneA"
        Me.cmdSceneA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceneA.Size = New System.Drawing.Size(40, 21)
        Me.cmdSceneA.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.cmdSceneA, "Load bank A faders")
        Me.cmdSceneA.UseVisualStyleBackColor = False
        Me.cmdSaveB.BackColor = System.Drawing.Color.Silver
        Me.cmdSaveB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveB.Location = New System.Drawing.Point(100, 110)
        Me.cmdSaveB.Name = "cmdSaveB"
        Me.cmdSaveB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveB.Size = New System.Drawing.Size(40, 21)
        Me.cmdSaveB.TabIndex = 49
        Me.cmdSaveB.Text = "Cue"
        Me.ToolTip1.SetToolTip(Me.cmdSaveB, "Add or Update Cue")
        Me.cmdSaveB.UseVisualStyleBackColor = False
        Me.cmdSceneB.BackColor = System.Drawing.Color.Silver
        Me.cmdSceneB.BackgroundImage = CType(resources.GetObject("cmdSceneB.BackgroundImage"), System.Drawing.Image)
        Me.cmdSceneB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSceneB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSceneB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSceneB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSceneB.Location = New System.Drawing.Point(59, 110)
        Me.cmdSceneB.Name = "cmdSceneB"
        Me.cmdSceneB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSceneB.Size = New System.Drawing.Size(40, 21)
        Me.cmdSceneB.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.cmdSceneB, "Load bank B faders")
        Me.cmdSceneB.UseVisualStyleBackColor = False
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(5, 13)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(73, 18)
        Me.rb4.TabIndex = 6
        Me.rb4.Text = "Jump Up"
        Me.ToolTip1.SetToolTip(Me.rb4, "Slow fade to floor, Sharp rise to ceiling")
        Me.rb4.UseVisualStyleBackColor = True
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(5, 73)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(68, 18)
        Me.rb3.TabIndex = 4
        Me.rb3.Text = "Stagger"
        Me.ToolTip1.SetToolTip(Me.rb3, "Walk 0,25,50,75,100 values")
        Me.rb3.UseVisualStyleBackColor = True
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(5, 93)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(80, 18)
        Me.rb2.TabIndex = 2
        Me.rb2.Text = "Walk 1-0's"
        Me.ToolTip1.SetToolTip(Me.rb2, "Alternate Full On, Full Off")
        Me.rb2.UseVisualStyleBackColor = True
        Me.rb1.AutoSize = True
        Me.rb1.Checked = True
        Me.rb1.Location = New System.Drawing.Point(5, 33)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(70, 18)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Random"
        Me.ToolTip1.SetToolTip(Me.rb1, "Random Number each channel")
        Me.rb1.UseVisualStyleBackColor = True
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(5, 113)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(54, 18)
        Me.rb5.TabIndex = 9
        Me.rb5.Text = "Wave"
        Me.ToolTip1.SetToolTip(Me.rb5, "Slow undulate")
        Me.rb5.UseVisualStyleBackColor = True
        Me.cmdFlash.BackColor = System.Drawing.Color.Silver
        Me.cmdFlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFlash.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFlash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFlash.Location = New System.Drawing.Point(10, 261)
        Me.cmdFlash.Name = "cmdFlash"
        Me.cmdFlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFlash.Size = New System.Drawing.Size(53, 21)
        Me.cmdFlash.TabIndex = 28
        Me.cmdFlash.Text = "&Flash"
        Me.ToolTip1.SetToolTip(Me.cmdFlash, "Caution! Monentary flash 512 channels Full On")
        Me.cmdFlash.UseVisualStyleBackColor = False
        Me.cmdFullOn.BackColor = System.Drawing.Color.Silver
        Me.cmdFullOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFullOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFullOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFullOn.Location = New System.Drawing.Point(9, 226)
        Me.cmdFullOn.Name = "cmdFullOn"
        Me.cmdFullOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFullOn.Size = New System.Drawing.Size(53, 21)
        Me.cmdFullOn.TabIndex = 19
        Me.cmdFullOn.TabStop = False
        Me.cmdFullOn.Text = "Full &On"
        Me.ToolTip1.SetToolTip(Me.cmdFullOn, "Caution! Sends Master level to all 512 channels")
        Me.cmdFullOn.UseVisualStyleBackColor = False
        Me.cmdBlackout.BackColor = System.Drawing.Color.Silver
        Me.cmdBlackout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBlackout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBlackout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBlackout.Location = New System.Drawing.Point(8, 189)
        Me.cmdBlackout.Name = "cmdBlackout"
        Me.cmdBlackout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBlackout.Size = New System.Drawing.Size(57, 21)
        Me.cmdBlackout.TabIndex = 13
        Me.cmdBlackout.TabStop = False
        Me.cmdBlackout.Text = "&Blackout"
        Me.ToolTip1.SetToolTip(Me.cmdBlackout, "Blackout - All 512 DMX channels")
        Me.cmdBlackout.UseVisualStyleBackColor = False
        Me.numUDCeiling.BackColor = System.Drawing.Color.Black
        Me.numUDCeiling.ForeColor = System.Drawing.Color.White
        Me.numUDCeiling.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numUDCeiling.Location = New System.Drawing.Point(6, 19)
        Me.numUDCeiling.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numUDCeiling.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numUDCeiling.Name = "numUDCeiling"
        Me.numUDCeiling.Size = New System.Drawing.Size(46, 20)
        Me.numUDCeiling.TabIndex = 0
        Me.numUDCeiling.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDCeiling, "Maximum DMX value honored for all Chases")
        Me.numUDCeiling.Value = New Decimal(New Integer() {250, 0, 0, 0})
        Me.gbChaseFloor.Controls.Add(Me.numUDfloor)
        Me.gbChaseFloor.ForeColor = System.Drawing.Color.White
        Me.gbChaseFloor.Location = New System.Drawing.Point(7, 65)
        Me.gbChaseFloor.Name = "gbChaseFloor"
        Me.gbChaseFloor.Size = New System.Drawing.Size(62, 45)
        Me.gbChaseFloor.TabIndex = 44
        Me.gbChaseFloor.TabStop = False
        Me.gbChaseFloor.Text = " Min"
        Me.ToolTip1.SetToolTip(Me.gbChaseFloor, "Floor is always 0 for staggered chases including " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Random', 'Walk 1-0' & 'Stagger'")
        Me.rb7.AutoSize = True
        Me.rb7.Location = New System.Drawing.Point(5, 53)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(68, 18)
        Me.rb7.TabIndex = 11
        Me.rb7.Text = "Smooth"
        Me.ToolTip1.SetToolTip(Me.rb7, "Smooth transitions")
        Me.rb7.UseVisualStyleBackColor = True
        Me.rbSC2.AutoSize = True
        Me.rbSC2.Location = New System.Drawing.Point(98, 19)
        Me.rbSC2.Name = "rbSC2"
        Me.rbSC2.Size = New System.Drawing.Size(51, 18)
        Me.rbSC2.TabIndex = 65
        Me.rbSC2.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.rbSC2, "Auto cycle using  Fade & Hold times")
        Me.rbSC2.UseVisualStyleBackColor = True
        Me.rbSC1.AutoSize = True
        Me.rbSC1.Location = New System.Drawing.Point(6, 19)
        Me.rbSC1.Name = "rbSC1"
        Me.rbSC1.Size = New System.Drawing.Size(64, 18)
        Me.rbSC1.TabIndex = 64
        Me.rbSC1.Text = "Manual"
        Me.ToolTip1.SetToolTip(Me.rbSC1, "Immediate 'Cut' or fade 'Go'")
        Me.rbSC1.UseVisualStyleBackColor = True
        Me.fCycle.BackColor = System.Drawing.Color.Black
        Me.fCycle.Controls.Add(Me.txtEndCue)
        Me.fCycle.Controls.Add(Me.txtStartCue)
        Me.fCycle.Controls.Add(Me.lblEndCue)
        Me.fCycle.Controls.Add(Me.lblStartCue)
        Me.fCycle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fCycle.ForeColor = System.Drawing.Color.White
        Me.fCycle.Location = New System.Drawing.Point(7, 186)
        Me.fCycle.Name = "fCycle"
        Me.fCycle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fCycle.Size = New System.Drawing.Size(62, 70)
        Me.fCycle.TabIndex = 30
        Me.fCycle.TabStop = False
        Me.fCycle.Text = " Range"
        Me.ToolTip1.SetToolTip(Me.fCycle, "Cue Range - '0' Start and Stop runs all cues")
        Me.lblEndCue.BackColor = System.Drawing.Color.Black
        Me.lblEndCue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEndCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndCue.ForeColor = System.Drawing.Color.White
        Me.lblEndCue.Location = New System.Drawing.Point(2, 49)
        Me.lblEndCue.Name = "lblEndCue"
        Me.lblEndCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEndCue.Size = New System.Drawing.Size(34, 16)
        Me.lblEndCue.TabIndex = 31
        Me.lblEndCue.Text = "End"
        Me.lblStartCue.BackColor = System.Drawing.Color.Black
        Me.lblStartCue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartCue.ForeColor = System.Drawing.Color.White
        Me.lblStartCue.Location = New System.Drawing.Point(2, 22)
        Me.lblStartCue.Name = "lblStartCue"
        Me.lblStartCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartCue.Size = New System.Drawing.Size(34, 18)
        Me.lblStartCue.TabIndex = 30
        Me.lblStartCue.Text = "Beg"
        Me.txtIC1.BackColor = System.Drawing.Color.DarkKhaki
        Me.txtIC1.ForeColor = System.Drawing.Color.Black
        Me.txtIC1.Location = New System.Drawing.Point(14, 19)
        Me.txtIC1.Name = "txtIC1"
        Me.txtIC1.Size = New System.Drawing.Size(64, 20)
        Me.txtIC1.TabIndex = 39
        Me.txtIC1.Text = "1"
        Me.txtIC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIC1, "1 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtIC1.WordWrap = False
        Me.txtIC2.BackColor = System.Drawing.Color.DarkKhaki
        Me.txtIC2.ForeColor = System.Drawing.Color.Black
        Me.txtIC2.Location = New System.Drawing.Point(90, 19)
        Me.txtIC2.Name = "txtIC2"
        Me.txtIC2.Size = New System.Drawing.Size(64, 20)
        Me.txtIC2.TabIndex = 41
        Me.txtIC2.Text = "2"
        Me.txtIC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIC2, "2 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtIC2.WordWrap = False
        Me.txtIC3.BackColor = System.Drawing.Color.DarkKhaki
        Me.txtIC3.ForeColor = System.Drawing.Color.Black
        Me.txtIC3.Location = New System.Drawing.Point(166, 19)
        Me.txtIC3.Name = "txtIC3"
        Me.txtIC3.Size = New System.Drawing.Size(64, 20)
        Me.txtIC3.TabIndex = 42
        Me.txtIC3.Text = "3"
        Me.txtIC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIC3, "3 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtIC3.WordWrap = False
        Me.txtIC4.BackColor = System.Drawing.Color.DarkKhaki
        Me.txtIC4.ForeColor = System.Drawing.Color.Black
        Me.txtIC4.Location = New System.Drawing.Point(242, 19)
        Me.txtIC4.Name = "txtIC4"
        Me.txtIC4.Size = New System.Drawing.Size(64, 20)
        Me.txtIC4.TabIndex = 43
        Me.txtIC4.Text = "4"
        Me.txtIC4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIC4, "4 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtIC4.WordWrap = False
        Me.txtIC5.BackColor = System.Drawing.Color.DarkKhaki
        Me.txtIC5.ForeColor = System.Drawing.Color.Black
        Me.txtIC5.Location = New System.Drawing.Point(315, 19)
        Me.txtIC5.Name = "txtIC5"
        Me.txtIC5.Size = New System.Drawing.Size(64, 20)
        Me.txtIC5.TabIndex = 47
        Me.txtIC5.Text = "5"
        Me.txtIC5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIC5, "5 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtIC5.WordWrap = False
        Me.btnSaveKeys.AutoSize = True
        Me.btnSaveKeys.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btnSaveKeys.Location = New System.Drawing.Point(27, 19)
        Me.btnSaveKeys.Name = "btnSaveKeys"
        Me.btnSaveKeys.Size = New System.Drawing.Size(43, 26)
        Me.btnSaveKeys.TabIndex = 65
        Me.btnSaveKeys.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveKeys, "Save current settings to belvelioLC_Options.xml")
        Me.btnSaveKeys.UseVisualStyleBackColor = False
        Me.gbSoundIn.Controls.Add(Me.cboLine)
        Me.gbSoundIn.Controls.Add(Me.cboDevice)
        Me.gbSoundIn.ForeColor = System.Drawing.Color.White
        Me.gbSoundIn.Location = New System.Drawing.Point(6, 152)
        Me.gbSoundIn.Name = "gbSoundIn"
        Me.gbSoundIn.Size = New System.Drawing.Size(152, 76)
        Me.gbSoundIn.TabIndex = 95
        Me.gbSoundIn.TabStop = False
        Me.gbSoundIn.Text = " Microphone "
        Me.ToolTip1.SetToolTip(Me.gbSoundIn, "Specify 'Sound In' device and mixer input")
        Me.cboLine.BackColor = System.Drawing.Color.Black
        Me.cboLine.ForeColor = System.Drawing.Color.White
        Me.cboLine.FormattingEnabled = True
        Me.cboLine.Location = New System.Drawing.Point(6, 46)
        Me.cboLine.Name = "cboLine"
        Me.cboLine.Size = New System.Drawing.Size(135, 22)
        Me.cboLine.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboLine, "Mixer line, microphone to monitor")
        Me.cboDevice.BackColor = System.Drawing.Color.Black
        Me.cboDevice.ForeColor = System.Drawing.Color.White
        Me.cboDevice.FormattingEnabled = True
        Me.cboDevice.Location = New System.Drawing.Point(6, 19)
        Me.cboDevice.Name = "cboDevice"
        Me.cboDevice.Size = New System.Drawing.Size(135, 22)
        Me.cboDevice.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboDevice, "Sound device (sound card)")
        Me.gbOptions.Controls.Add(Me.btnSaveKeys)
        Me.gbOptions.ForeColor = System.Drawing.Color.White
        Me.gbOptions.Location = New System.Drawing.Point(6, 17)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(102, 53)
        Me.gbOptions.TabIndex = 94
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = " Save Settings "
        Me.ToolTip1.SetToolTip(Me.gbOptions, "Includes Master, FadrBank,16Faders,most Chase settings,, CueList channels and usb" & _
                " port")
        Me.gbComputer.Controls.Add(Me.btnComputer)
        Me.gbComputer.Controls.Add(Me.btnDomain)
        Me.gbComputer.Controls.Add(Me.lblWatchFolder)
        Me.gbComputer.Controls.Add(Me.lblWatch)
        Me.gbComputer.Controls.Add(Me.cboComputers)
        Me.gbComputer.Controls.Add(Me.cboDomains)
        Me.gbComputer.ForeColor = System.Drawing.Color.White
        Me.gbComputer.Location = New System.Drawing.Point(172, 14)
        Me.gbComputer.Name = "gbComputer"
        Me.gbComputer.Size = New System.Drawing.Size(232, 102)
        Me.gbComputer.TabIndex = 93
        Me.gbComputer.TabStop = False
        Me.gbComputer.Text = " Remote Computer "
        Me.ToolTip1.SetToolTip(Me.gbComputer, "Watch music (for belvelio Chase) on networked computer")
        Me.btnComputer.AutoSize = True
        Me.btnComputer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnComputer.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btnComputer.Location = New System.Drawing.Point(3, 44)
        Me.btnComputer.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnComputer.Name = "btnComputer"
        Me.btnComputer.Size = New System.Drawing.Size(80, 24)
        Me.btnComputer.TabIndex = 99
        Me.btnComputer.Text = "Computers"
        Me.ToolTip1.SetToolTip(Me.btnComputer, "Load Computers")
        Me.btnComputer.UseVisualStyleBackColor = False
        Me.btnDomain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDomain.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btnDomain.Location = New System.Drawing.Point(3, 19)
        Me.btnDomain.Name = "btnDomain"
        Me.btnDomain.Size = New System.Drawing.Size(80, 24)
        Me.btnDomain.TabIndex = 98
        Me.btnDomain.Text = "Domains"
        Me.ToolTip1.SetToolTip(Me.btnDomain, "Load Domains")
        Me.btnDomain.UseVisualStyleBackColor = False
        Me.lblWatchFolder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblWatchFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWatchFolder.ForeColor = System.Drawing.Color.Navy
        Me.lblWatchFolder.Location = New System.Drawing.Point(84, 75)
        Me.lblWatchFolder.Name = "lblWatchFolder"
        Me.lblWatchFolder.Size = New System.Drawing.Size(140, 22)
        Me.lblWatchFolder.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.lblWatchFolder, "Create and share a belvelio folder on your watchcompute")
        Me.lblWatch.AutoSize = True
        Me.lblWatch.Location = New System.Drawing.Point(7, 78)
        Me.lblWatch.Name = "lblWatch"
        Me.lblWatch.Size = New System.Drawing.Size(75, 14)
        Me.lblWatch.TabIndex = 97
        Me.lblWatch.Text = "WatchFolder"
        Me.cboComputers.BackColor = System.Drawing.Color.Black
        Me.cboComputers.ForeColor = System.Drawing.Color.White
        Me.cboComputers.FormattingEnabled = True
        Me.cboComputers.Location = New System.Drawing.Point(84, 46)
        Me.cboComputers.Name = "cboComputers"
        Me.cboComputers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboComputers.Size = New System.Drawing.Size(140, 22)
        Me.cboComputers.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.cboComputers, "Master computer")
        Me.cboDomains.BackColor = System.Drawing.Color.Black
        Me.cboDomains.ForeColor = System.Drawing.Color.White
        Me.cboDomains.FormattingEnabled = True
        Me.cboDomains.Location = New System.Drawing.Point(84, 19)
        Me.cboDomains.Name = "cboDomains"
        Me.cboDomains.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDomains.Size = New System.Drawing.Size(140, 22)
        Me.cboDomains.TabIndex = 93
        Me.gbInstantCue.Controls.Add(Me.btnIC5)
        Me.gbInstantCue.Controls.Add(Me.txtIC5)
        Me.gbInstantCue.Controls.Add(Me.btnIC4)
        Me.gbInstantCue.Controls.Add(Me.btnIC3)
        Me.gbInstantCue.Controls.Add(Me.btnIC2)
        Me.gbInstantCue.Controls.Add(Me.txtIC4)
        Me.gbInstantCue.Controls.Add(Me.txtIC3)
        Me.gbInstantCue.Controls.Add(Me.txtIC2)
        Me.gbInstantCue.Controls.Add(Me.btnIC1)
        Me.gbInstantCue.Controls.Add(Me.txtIC1)
        Me.gbInstantCue.ForeColor = System.Drawing.Color.DarkKhaki
        Me.gbInstantCue.Location = New System.Drawing.Point(4, 300)
        Me.gbInstantCue.Name = "gbInstantCue"
        Me.gbInstantCue.Size = New System.Drawing.Size(393, 75)
        Me.gbInstantCue.TabIndex = 87
        Me.gbInstantCue.TabStop = False
        Me.gbInstantCue.Text = " Instant Cues"
        Me.ToolTip1.SetToolTip(Me.gbInstantCue, "Handy cues. 1) Select a Cue from Cuelist and 2) dblClick Instant Cue text label (" & _
                "above the Send button)")
        Me.btnIC5.BackColor = System.Drawing.Color.IndianRed
        Me.btnIC5.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIC5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIC5.ForeColor = System.Drawing.Color.White
        Me.btnIC5.Location = New System.Drawing.Point(326, 42)
        Me.btnIC5.Name = "btnIC5"
        Me.btnIC5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIC5.Size = New System.Drawing.Size(41, 22)
        Me.btnIC5.TabIndex = 44
        Me.btnIC5.Text = "Send"
        Me.btnIC5.UseVisualStyleBackColor = False
        Me.btnIC4.BackColor = System.Drawing.Color.IndianRed
        Me.btnIC4.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIC4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIC4.ForeColor = System.Drawing.Color.White
        Me.btnIC4.Location = New System.Drawing.Point(254, 42)
        Me.btnIC4.Name = "btnIC4"
        Me.btnIC4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIC4.Size = New System.Drawing.Size(41, 22)
        Me.btnIC4.TabIndex = 43
        Me.btnIC4.Text = "Send"
        Me.btnIC4.UseVisualStyleBackColor = False
        Me.btnIC3.BackColor = System.Drawing.Color.IndianRed
        Me.btnIC3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIC3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIC3.ForeColor = System.Drawing.Color.White
        Me.btnIC3.Location = New System.Drawing.Point(177, 42)
        Me.btnIC3.Name = "btnIC3"
        Me.btnIC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIC3.Size = New System.Drawing.Size(41, 22)
        Me.btnIC3.TabIndex = 42
        Me.btnIC3.Text = "Send"
        Me.btnIC3.UseVisualStyleBackColor = False
        Me.btnIC2.BackColor = System.Drawing.Color.IndianRed
        Me.btnIC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIC2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIC2.ForeColor = System.Drawing.Color.White
        Me.btnIC2.Location = New System.Drawing.Point(100, 42)
        Me.btnIC2.Name = "btnIC2"
        Me.btnIC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIC2.Size = New System.Drawing.Size(41, 22)
        Me.btnIC2.TabIndex = 41
        Me.btnIC2.Text = "Send"
        Me.btnIC2.UseVisualStyleBackColor = False
        Me.btnIC1.BackColor = System.Drawing.Color.IndianRed
        Me.btnIC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnIC1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIC1.ForeColor = System.Drawing.Color.White
        Me.btnIC1.Location = New System.Drawing.Point(24, 42)
        Me.btnIC1.Name = "btnIC1"
        Me.btnIC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnIC1.Size = New System.Drawing.Size(41, 22)
        Me.btnIC1.TabIndex = 40
        Me.btnIC1.Text = "Send"
        Me.btnIC1.UseVisualStyleBackColor = False
        Me.btnSaveSMh.AutoSize = True
        Me.btnSaveSMh.BackColor = System.Drawing.Color.Silver
        Me.btnSaveSMh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveSMh.Location = New System.Drawing.Point(57, 381)
        Me.btnSaveSMh.Name = "btnSaveSMh"
        Me.btnSaveSMh.Size = New System.Drawing.Size(53, 24)
        Me.btnSaveSMh.TabIndex = 82
        Me.btnSaveSMh.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveSMh, "Saves all Submaster & Instant Cues (values & colors)")
        Me.btnSaveSMh.UseVisualStyleBackColor = False
        Me.NumUpDownFadeB.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.NumUpDownFadeB.DecimalPlaces = 1
        Me.NumUpDownFadeB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDownFadeB.Location = New System.Drawing.Point(172, 111)
        Me.NumUpDownFadeB.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumUpDownFadeB.Name = "NumUpDownFadeB"
        Me.NumUpDownFadeB.Size = New System.Drawing.Size(50, 21)
        Me.NumUpDownFadeB.TabIndex = 79
        Me.NumUpDownFadeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumUpDownFadeB, "DblClick to update Cue Fadetime")
        Me.NumUpDownHoldB.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.NumUpDownHoldB.DecimalPlaces = 1
        Me.NumUpDownHoldB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDownHoldB.Location = New System.Drawing.Point(223, 111)
        Me.NumUpDownHoldB.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumUpDownHoldB.Name = "NumUpDownHoldB"
        Me.NumUpDownHoldB.Size = New System.Drawing.Size(50, 21)
        Me.NumUpDownHoldB.TabIndex = 80
        Me.NumUpDownHoldB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumUpDownHoldB, "DblClick to update Cue Fadetime")
        Me.gbIncrement.Controls.Add(Me.numUDIncrement)
        Me.gbIncrement.ForeColor = System.Drawing.Color.White
        Me.gbIncrement.Location = New System.Drawing.Point(141, 14)
        Me.gbIncrement.Name = "gbIncrement"
        Me.gbIncrement.Size = New System.Drawing.Size(63, 47)
        Me.gbIncrement.TabIndex = 59
        Me.gbIncrement.TabStop = False
        Me.gbIncrement.Text = " Rate"
        Me.ToolTip1.SetToolTip(Me.gbIncrement, "Change Rate (bigger = faster)")
        Me.gbBeat.Controls.Add(Me.lblComputer)
        Me.gbBeat.Controls.Add(Me.btnTap)
        Me.gbBeat.Controls.Add(Me.rb_watch)
        Me.gbBeat.Controls.Add(Me.rb_tap)
        Me.gbBeat.Controls.Add(Me.lblSync)
        Me.gbBeat.ForeColor = System.Drawing.Color.White
        Me.gbBeat.Location = New System.Drawing.Point(5, 117)
        Me.gbBeat.Name = "gbBeat"
        Me.gbBeat.Size = New System.Drawing.Size(151, 79)
        Me.gbBeat.TabIndex = 70
        Me.gbBeat.TabStop = False
        Me.gbBeat.Text = " Beat  Source"
        Me.ToolTip1.SetToolTip(Me.gbBeat, "Tap 'Tap Sync' button to set tempo or use Watch tempo")
        Me.lblComputer.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblComputer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblComputer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComputer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComputer.ForeColor = System.Drawing.Color.Navy
        Me.lblComputer.Location = New System.Drawing.Point(63, 57)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComputer.Size = New System.Drawing.Size(84, 16)
        Me.lblComputer.TabIndex = 57
        Me.lblComputer.Text = "not available"
        Me.lblComputer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblComputer, "see Options->Watch Compter")
        Me.btnTap.BackColor = System.Drawing.Color.DarkKhaki
        Me.btnTap.ForeColor = System.Drawing.Color.Black
        Me.btnTap.Location = New System.Drawing.Point(63, 15)
        Me.btnTap.Name = "btnTap"
        Me.btnTap.Size = New System.Drawing.Size(84, 22)
        Me.btnTap.TabIndex = 3
        Me.btnTap.Text = "Tap Sync"
        Me.btnTap.UseVisualStyleBackColor = False
        Me.rb_watch.AutoSize = True
        Me.rb_watch.Location = New System.Drawing.Point(6, 55)
        Me.rb_watch.Name = "rb_watch"
        Me.rb_watch.Size = New System.Drawing.Size(58, 18)
        Me.rb_watch.TabIndex = 2
        Me.rb_watch.Tag = "False"
        Me.rb_watch.Text = "Watch"
        Me.ToolTip1.SetToolTip(Me.rb_watch, "Use tempo of Watch computer")
        Me.rb_watch.UseVisualStyleBackColor = True
        Me.rb_tap.AutoSize = True
        Me.rb_tap.Checked = True
        Me.rb_tap.Location = New System.Drawing.Point(10, 18)
        Me.rb_tap.Name = "rb_tap"
        Me.rb_tap.Size = New System.Drawing.Size(45, 18)
        Me.rb_tap.TabIndex = 0
        Me.rb_tap.TabStop = True
        Me.rb_tap.Text = "Tap"
        Me.ToolTip1.SetToolTip(Me.rb_tap, "Tap Sync")
        Me.rb_tap.UseVisualStyleBackColor = True
        Me.lblSync.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSync.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSync.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSync.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSync.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSync.Location = New System.Drawing.Point(63, 39)
        Me.lblSync.Name = "lblSync"
        Me.lblSync.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSync.Size = New System.Drawing.Size(84, 13)
        Me.lblSync.TabIndex = 49
        Me.lblSync.Text = "100"
        Me.lblSync.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSync, "Current 'Tap Sync tempo'")
        Me.OptChaseMic.AutoSize = True
        Me.OptChaseMic.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChaseMic.Location = New System.Drawing.Point(242, 16)
        Me.OptChaseMic.Name = "OptChaseMic"
        Me.OptChaseMic.Size = New System.Drawing.Size(44, 18)
        Me.OptChaseMic.TabIndex = 1
        Me.OptChaseMic.Text = "Mic"
        Me.ToolTip1.SetToolTip(Me.OptChaseMic, "Microphone")
        Me.OptChaseMic.UseVisualStyleBackColor = True
        Me.gbVU.Controls.Add(Me.lblMicSensitive)
        Me.gbVU.Controls.Add(Me.lblVU)
        Me.gbVU.Controls.Add(Me.tbMicSntvty)
        Me.gbVU.Controls.Add(Me.tbVolIn)
        Me.gbVU.Controls.Add(Me.lblSpectrum)
        Me.gbVU.ForeColor = System.Drawing.Color.White
        Me.gbVU.Location = New System.Drawing.Point(5, 197)
        Me.gbVU.Name = "gbVU"
        Me.gbVU.Size = New System.Drawing.Size(281, 75)
        Me.gbVU.TabIndex = 73
        Me.gbVU.TabStop = False
        Me.gbVU.Text = " Mic In "
        Me.ToolTip1.SetToolTip(Me.gbVU, "Mic input  as VU and Spectrum (see Options)")
        Me.lblMicSensitive.AutoSize = True
        Me.lblMicSensitive.BackColor = System.Drawing.Color.IndianRed
        Me.lblMicSensitive.Location = New System.Drawing.Point(17, 27)
        Me.lblMicSensitive.Name = "lblMicSensitive"
        Me.lblMicSensitive.Size = New System.Drawing.Size(19, 14)
        Me.lblMicSensitive.TabIndex = 77
        Me.lblMicSensitive.Text = "88"
        Me.lblMicSensitive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMicSensitive.Visible = False
        Me.lblVU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVU.BackColor = System.Drawing.Color.Black
        Me.lblVU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVU.Location = New System.Drawing.Point(42, 12)
        Me.lblVU.Name = "lblVU"
        Me.lblVU.Size = New System.Drawing.Size(24, 56)
        Me.lblVU.TabIndex = 69
        Me.lblVU.Text = "VU"
        Me.tbMicSntvty.AutoSize = False
        Me.tbMicSntvty.Location = New System.Drawing.Point(249, 13)
        Me.tbMicSntvty.Maximum = 1000
        Me.tbMicSntvty.Minimum = 10
        Me.tbMicSntvty.Name = "tbMicSntvty"
        Me.tbMicSntvty.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbMicSntvty.Size = New System.Drawing.Size(21, 52)
        Me.tbMicSntvty.TabIndex = 75
        Me.tbMicSntvty.Tag = "100"
        Me.tbMicSntvty.TickFrequency = 200
        Me.ToolTip1.SetToolTip(Me.tbMicSntvty, "VU spectrum speed")
        Me.tbMicSntvty.Value = 970
        Me.tbVolIn.AutoSize = False
        Me.tbVolIn.Location = New System.Drawing.Point(9, 13)
        Me.tbVolIn.Maximum = 100
        Me.tbVolIn.Minimum = 1
        Me.tbVolIn.Name = "tbVolIn"
        Me.tbVolIn.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbVolIn.Size = New System.Drawing.Size(21, 52)
        Me.tbVolIn.TabIndex = 70
        Me.tbVolIn.TickFrequency = 30
        Me.ToolTip1.SetToolTip(Me.tbVolIn, "Mic sensitivity")
        Me.tbVolIn.Value = 10
        Me.lblSpectrum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpectrum.BackColor = System.Drawing.Color.Black
        Me.lblSpectrum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSpectrum.Location = New System.Drawing.Point(70, 12)
        Me.lblSpectrum.Name = "lblSpectrum"
        Me.lblSpectrum.Size = New System.Drawing.Size(173, 56)
        Me.lblSpectrum.TabIndex = 68
        Me.lblSpectrum.Text = "Spectrum"
        Me.rbSCstop.AutoSize = True
        Me.rbSCstop.Checked = True
        Me.rbSCstop.Location = New System.Drawing.Point(168, 19)
        Me.rbSCstop.Name = "rbSCstop"
        Me.rbSCstop.Size = New System.Drawing.Size(50, 18)
        Me.rbSCstop.TabIndex = 68
        Me.rbSCstop.TabStop = True
        Me.rbSCstop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.rbSCstop, "Stop Show Timer")
        Me.rbSCstop.UseVisualStyleBackColor = True
        Me.OptChaseOff.AutoSize = True
        Me.OptChaseOff.Checked = True
        Me.OptChaseOff.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChaseOff.Location = New System.Drawing.Point(15, 39)
        Me.OptChaseOff.Name = "OptChaseOff"
        Me.OptChaseOff.Size = New System.Drawing.Size(41, 18)
        Me.OptChaseOff.TabIndex = 74
        Me.OptChaseOff.TabStop = True
        Me.OptChaseOff.Text = "Off"
        Me.ToolTip1.SetToolTip(Me.OptChaseOff, "Off all chases")
        Me.OptChaseOff.UseVisualStyleBackColor = True
        Me.chkChaseHot.AutoSize = True
        Me.chkChaseHot.Checked = True
        Me.chkChaseHot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChaseHot.Location = New System.Drawing.Point(296, 235)
        Me.chkChaseHot.Name = "chkChaseHot"
        Me.chkChaseHot.Size = New System.Drawing.Size(44, 18)
        Me.chkChaseHot.TabIndex = 75
        Me.chkChaseHot.Text = "Hot"
        Me.ToolTip1.SetToolTip(Me.chkChaseHot, "Output to DMX")
        Me.chkChaseHot.UseVisualStyleBackColor = True
        Me.gbRate.Controls.Add(Me.rb_t2X)
        Me.gbRate.Controls.Add(Me.rb_tQ)
        Me.gbRate.Controls.Add(Me.rb_tH)
        Me.gbRate.Controls.Add(Me.rb_tFull)
        Me.gbRate.ForeColor = System.Drawing.Color.White
        Me.gbRate.Location = New System.Drawing.Point(209, 14)
        Me.gbRate.Name = "gbRate"
        Me.gbRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbRate.Size = New System.Drawing.Size(178, 47)
        Me.gbRate.TabIndex = 58
        Me.gbRate.TabStop = False
        Me.gbRate.Text = " Tempo Modifier "
        Me.ToolTip1.SetToolTip(Me.gbRate, "Adjust chase response rate")
        Me.rb_t2X.AutoSize = True
        Me.rb_t2X.Location = New System.Drawing.Point(6, 19)
        Me.rb_t2X.Name = "rb_t2X"
        Me.rb_t2X.Size = New System.Drawing.Size(38, 18)
        Me.rb_t2X.TabIndex = 4
        Me.rb_t2X.Text = "2X"
        Me.rb_t2X.UseVisualStyleBackColor = True
        Me.rb_tQ.AutoSize = True
        Me.rb_tQ.Location = New System.Drawing.Point(132, 19)
        Me.rb_tQ.Name = "rb_tQ"
        Me.rb_tQ.Size = New System.Drawing.Size(40, 18)
        Me.rb_tQ.TabIndex = 3
        Me.rb_tQ.Text = "1/4"
        Me.rb_tQ.UseVisualStyleBackColor = True
        Me.rb_tH.AutoSize = True
        Me.rb_tH.Location = New System.Drawing.Point(91, 19)
        Me.rb_tH.Name = "rb_tH"
        Me.rb_tH.Size = New System.Drawing.Size(40, 18)
        Me.rb_tH.TabIndex = 2
        Me.rb_tH.Text = "1/2"
        Me.rb_tH.UseVisualStyleBackColor = True
        Me.rb_tFull.AutoSize = True
        Me.rb_tFull.Checked = True
        Me.rb_tFull.Location = New System.Drawing.Point(46, 19)
        Me.rb_tFull.Name = "rb_tFull"
        Me.rb_tFull.Size = New System.Drawing.Size(44, 18)
        Me.rb_tFull.TabIndex = 1
        Me.rb_tFull.TabStop = True
        Me.rb_tFull.Text = "Full"
        Me.rb_tFull.UseVisualStyleBackColor = True
        Me.OptChaseIdle.AutoSize = True
        Me.OptChaseIdle.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChaseIdle.Location = New System.Drawing.Point(15, 16)
        Me.OptChaseIdle.Name = "OptChaseIdle"
        Me.OptChaseIdle.Size = New System.Drawing.Size(45, 18)
        Me.OptChaseIdle.TabIndex = 76
        Me.OptChaseIdle.Text = "Idle"
        Me.ToolTip1.SetToolTip(Me.OptChaseIdle, "Idle to default Cue")
        Me.OptChaseIdle.UseVisualStyleBackColor = True
        Me.gbIdle.Controls.Add(Me.txtIdleCue)
        Me.gbIdle.Controls.Add(Me.btnMIdleCue)
        Me.gbIdle.ForeColor = System.Drawing.Color.White
        Me.gbIdle.Location = New System.Drawing.Point(11, 285)
        Me.gbIdle.Name = "gbIdle"
        Me.gbIdle.Size = New System.Drawing.Size(49, 68)
        Me.gbIdle.TabIndex = 62
        Me.gbIdle.TabStop = False
        Me.gbIdle.Text = " Idle"
        Me.ToolTip1.SetToolTip(Me.gbIdle, "Idle Master Cue Either1. Enter Cue # and press 'Load' or 2. Select Cuelist Cue an" & _
                "d dblClick to load")
        Me.txtIdleCue.BackColor = System.Drawing.Color.LightYellow
        Me.txtIdleCue.ForeColor = System.Drawing.Color.Black
        Me.txtIdleCue.Location = New System.Drawing.Point(9, 40)
        Me.txtIdleCue.Name = "txtIdleCue"
        Me.txtIdleCue.Size = New System.Drawing.Size(30, 20)
        Me.txtIdleCue.TabIndex = 1
        Me.txtIdleCue.Text = "1"
        Me.txtIdleCue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIdleCue, "Enter Cue # and press 'Send'. Affects  'Master Range' channels only")
        Me.btnMIdleCue.AutoSize = True
        Me.btnMIdleCue.BackColor = System.Drawing.Color.Silver
        Me.btnMIdleCue.ForeColor = System.Drawing.Color.Black
        Me.btnMIdleCue.Location = New System.Drawing.Point(2, 14)
        Me.btnMIdleCue.Name = "btnMIdleCue"
        Me.btnMIdleCue.Size = New System.Drawing.Size(45, 24)
        Me.btnMIdleCue.TabIndex = 0
        Me.btnMIdleCue.Text = "Send"
        Me.btnMIdleCue.UseVisualStyleBackColor = False
        Me.chkMusicHot.AutoSize = True
        Me.chkMusicHot.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMusicHot.ForeColor = System.Drawing.Color.White
        Me.chkMusicHot.Location = New System.Drawing.Point(19, 208)
        Me.chkMusicHot.Name = "chkMusicHot"
        Me.chkMusicHot.Size = New System.Drawing.Size(42, 18)
        Me.chkMusicHot.TabIndex = 70
        Me.chkMusicHot.Text = "Hot"
        Me.ToolTip1.SetToolTip(Me.chkMusicHot, "Output to DMX")
        Me.chkMusicHot.UseVisualStyleBackColor = True
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackColor = System.Drawing.Color.DarkKhaki
        Me.btnReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnReset.ForeColor = System.Drawing.Color.Black
        Me.btnReset.Location = New System.Drawing.Point(300, 1)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(49, 23)
        Me.btnReset.TabIndex = 68
        Me.btnReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset all")
        Me.btnReset.UseVisualStyleBackColor = False
        Me.btnXML_SavM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXML_SavM.BackColor = System.Drawing.Color.IndianRed
        Me.btnXML_SavM.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnXML_SavM.ForeColor = System.Drawing.Color.White
        Me.btnXML_SavM.Location = New System.Drawing.Point(356, 1)
        Me.btnXML_SavM.Name = "btnXML_SavM"
        Me.btnXML_SavM.Size = New System.Drawing.Size(55, 23)
        Me.btnXML_SavM.TabIndex = 64
        Me.btnXML_SavM.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnXML_SavM, "Saves grid cues. Default is same directory , same song name with an ""xml"" extensi" & _
                "on")
        Me.btnXML_SavM.UseVisualStyleBackColor = False
        Me.DateTimePicker1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.CalendarForeColor = System.Drawing.Color.DarkOliveGreen
        Me.DateTimePicker1.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.DateTimePicker1.CalendarTitleForeColor = System.Drawing.Color.IndianRed
        Me.DateTimePicker1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DateTimePicker1.CustomFormat = "MMM/dd/yyyy hh:mm:ss tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(279, 206)
    End Sub

End Class
