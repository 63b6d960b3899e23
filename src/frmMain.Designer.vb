Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._txtLevel_0 = New System.Windows.Forms.TextBox
        Me._txtChanLabel_0 = New System.Windows.Forms.TextBox
        Me._cmdBump_0 = New System.Windows.Forms.Button
        Me._txtLevel_1000 = New System.Windows.Forms.TextBox
        Me._txtChanLabel_1000 = New System.Windows.Forms.TextBox
        Me._cmdBump_1000 = New System.Windows.Forms.Button
        Me.mnuMenu = New System.Windows.Forms.MenuStrip
        Me.Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLoadFaderInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveFaderInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRegistration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDMXLevels = New System.Windows.Forms.ToolStripMenuItem
        Me.Windows = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRunConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCueList = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutput = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeviceConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.Help = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.pbBankA = New System.Windows.Forms.PictureBox
        Me.pbBankB = New System.Windows.Forms.PictureBox
        Me.pbBubbleDn = New System.Windows.Forms.PictureBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.lblBankEnd = New System.Windows.Forms.Label
        Me.chkBsync = New System.Windows.Forms.CheckBox
        Me.lblBankBeg = New System.Windows.Forms.Label
        Me.pbBubbleUp = New System.Windows.Forms.PictureBox
        Me.MSComm1 = New AxMSCommLib.AxMSComm
        Me.cmdBump = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.txtChanLabel = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtLevel = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.tBar_0 = New System.Windows.Forms.TrackBar
        Me.tBar_1 = New System.Windows.Forms.TrackBar
        Me.tBar_2 = New System.Windows.Forms.TrackBar
        Me.tBar_3 = New System.Windows.Forms.TrackBar
        Me.tBar_4 = New System.Windows.Forms.TrackBar
        Me.tBar_5 = New System.Windows.Forms.TrackBar
        Me.tBar_6 = New System.Windows.Forms.TrackBar
        Me.tBar_7 = New System.Windows.Forms.TrackBar
        Me.tBar_23 = New System.Windows.Forms.TrackBar
        Me.tBar_22 = New System.Windows.Forms.TrackBar
        Me.tBar_21 = New System.Windows.Forms.TrackBar
        Me.tBar_20 = New System.Windows.Forms.TrackBar
        Me.tBar_19 = New System.Windows.Forms.TrackBar
        Me.tBar_18 = New System.Windows.Forms.TrackBar
        Me.tBar_17 = New System.Windows.Forms.TrackBar
        Me.tBar_16 = New System.Windows.Forms.TrackBar
        Me.tBar_8 = New System.Windows.Forms.TrackBar
        Me.tBar_9 = New System.Windows.Forms.TrackBar
        Me.tBar_10 = New System.Windows.Forms.TrackBar
        Me.tBar_11 = New System.Windows.Forms.TrackBar
        Me.tBar_12 = New System.Windows.Forms.TrackBar
        Me.tBar_13 = New System.Windows.Forms.TrackBar
        Me.tBar_14 = New System.Windows.Forms.TrackBar
        Me.tBar_15 = New System.Windows.Forms.TrackBar
        Me.tBar_24 = New System.Windows.Forms.TrackBar
        Me.tBar_25 = New System.Windows.Forms.TrackBar
        Me.tBar_30 = New System.Windows.Forms.TrackBar
        Me.tBar_26 = New System.Windows.Forms.TrackBar
        Me.tBar_27 = New System.Windows.Forms.TrackBar
        Me.tBar_28 = New System.Windows.Forms.TrackBar
        Me.tBar_29 = New System.Windows.Forms.TrackBar
        Me.tBar_31 = New System.Windows.Forms.TrackBar
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.tsCueUp = New System.Windows.Forms.ToolStripButton
        Me.tsCueLbl = New System.Windows.Forms.ToolStripLabel
        Me.tsCueNo = New System.Windows.Forms.ToolStripTextBox
        Me.tsCueDwn = New System.Windows.Forms.ToolStripButton
        Me.tsCueDesc = New System.Windows.Forms.ToolStripTextBox
        Me.tsCut = New System.Windows.Forms.ToolStripButton
        Me.tsFade = New System.Windows.Forms.ToolStripButton
        Me.tsFadeLbl = New System.Windows.Forms.ToolStripLabel
        Me.tsFadelen = New System.Windows.Forms.ToolStripTextBox
        Me.tsCountdown = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsBankL = New System.Windows.Forms.ToolStripButton
        Me.tsBankLbl = New System.Windows.Forms.ToolStripLabel
        Me.tsBank = New System.Windows.Forms.ToolStripTextBox
        Me.tsBankR = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsddBtn = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsPercent = New System.Windows.Forms.ToolStripMenuItem
        Me.tbBank = New System.Windows.Forms.TrackBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMenu.SuspendLayout()
        CType(Me.pbBankA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBankB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBubbleDn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBubbleUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSComm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBump, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChanLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBar_31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        CType(Me.tbBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtLevel_0
        '
        Me._txtLevel_0.AcceptsReturn = True
        Me._txtLevel_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtLevel_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLevel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLevel_0.ForeColor = System.Drawing.Color.DimGray
        Me.txtLevel.SetIndex(Me._txtLevel_0, CType(0, Short))
        Me._txtLevel_0.Location = New System.Drawing.Point(2, 59)
        Me._txtLevel_0.MaxLength = 0
        Me._txtLevel_0.Name = "_txtLevel_0"
        Me._txtLevel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLevel_0.Size = New System.Drawing.Size(31, 20)
        Me._txtLevel_0.TabIndex = 3
        Me._txtLevel_0.Text = "0"
        Me._txtLevel_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._txtLevel_0, "Channel 1 Level")
        Me._txtLevel_0.WordWrap = False
        '
        '_txtChanLabel_0
        '
        Me._txtChanLabel_0.AcceptsReturn = True
        Me._txtChanLabel_0.BackColor = System.Drawing.Color.Teal
        Me._txtChanLabel_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtChanLabel_0.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtChanLabel_0.ForeColor = System.Drawing.Color.Yellow
        Me.txtChanLabel.SetIndex(Me._txtChanLabel_0, CType(0, Short))
        Me._txtChanLabel_0.Location = New System.Drawing.Point(2, 26)
        Me._txtChanLabel_0.MaxLength = 0
        Me._txtChanLabel_0.Name = "_txtChanLabel_0"
        Me._txtChanLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtChanLabel_0.Size = New System.Drawing.Size(31, 20)
        Me._txtChanLabel_0.TabIndex = 2
        Me._txtChanLabel_0.Text = "0"
        Me._txtChanLabel_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._txtChanLabel_0, "Mouse R button to set Color")
        '
        '_cmdBump_0
        '
        Me._cmdBump_0.BackColor = System.Drawing.Color.LightGray
        Me._cmdBump_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdBump_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdBump_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBump.SetIndex(Me._cmdBump_0, CType(0, Short))
        Me._cmdBump_0.Location = New System.Drawing.Point(11, 209)
        Me._cmdBump_0.Name = "_cmdBump_0"
        Me._cmdBump_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdBump_0.Size = New System.Drawing.Size(25, 23)
        Me._cmdBump_0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me._cmdBump_0, " Bump Button && Mouse R toggle")
        Me._cmdBump_0.UseVisualStyleBackColor = False
        '
        '_txtLevel_1000
        '
        Me._txtLevel_1000.AcceptsReturn = True
        Me._txtLevel_1000.BackColor = System.Drawing.Color.LemonChiffon
        Me._txtLevel_1000.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLevel_1000.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLevel_1000.ForeColor = System.Drawing.Color.DimGray
        Me._txtLevel_1000.Location = New System.Drawing.Point(2, 259)
        Me._txtLevel_1000.MaxLength = 0
        Me._txtLevel_1000.Multiline = True
        Me._txtLevel_1000.Name = "_txtLevel_1000"
        Me._txtLevel_1000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLevel_1000.Size = New System.Drawing.Size(31, 20)
        Me._txtLevel_1000.TabIndex = 23
        Me._txtLevel_1000.Text = "dummy"
        Me.ToolTip1.SetToolTip(Me._txtLevel_1000, "Channel 1 Level")
        Me._txtLevel_1000.Visible = False
        '
        '_txtChanLabel_1000
        '
        Me._txtChanLabel_1000.AcceptsReturn = True
        Me._txtChanLabel_1000.BackColor = System.Drawing.Color.IndianRed
        Me._txtChanLabel_1000.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtChanLabel_1000.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtChanLabel_1000.ForeColor = System.Drawing.Color.White
        Me._txtChanLabel_1000.Location = New System.Drawing.Point(2, 239)
        Me._txtChanLabel_1000.MaxLength = 0
        Me._txtChanLabel_1000.Name = "_txtChanLabel_1000"
        Me._txtChanLabel_1000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtChanLabel_1000.Size = New System.Drawing.Size(31, 21)
        Me._txtChanLabel_1000.TabIndex = 22
        Me._txtChanLabel_1000.Text = "dummy"
        Me._txtChanLabel_1000.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._txtChanLabel_1000, "DMX Channel")
        Me._txtChanLabel_1000.Visible = False
        '
        '_cmdBump_1000
        '
        Me._cmdBump_1000.AllowDrop = True
        Me._cmdBump_1000.BackColor = System.Drawing.Color.LightGray
        Me._cmdBump_1000.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdBump_1000.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdBump_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdBump_1000.Location = New System.Drawing.Point(11, 409)
        Me._cmdBump_1000.Name = "_cmdBump_1000"
        Me._cmdBump_1000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdBump_1000.Size = New System.Drawing.Size(25, 23)
        Me._cmdBump_1000.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me._cmdBump_1000, "Channel 1 Bump Button")
        Me._cmdBump_1000.UseVisualStyleBackColor = False
        Me._cmdBump_1000.Visible = False
        '
        'mnuMenu
        '
        Me.mnuMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Settings, Me.Windows, Me.Help})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(508, 24)
        Me.mnuMenu.TabIndex = 21
        Me.mnuMenu.Text = "Main Menu"
        Me.ToolTip1.SetToolTip(Me.mnuMenu, "1. Mouse R button to Hide|Show Bank B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Mouse Dlb_Click to toggle transparency")
        '
        'Settings
        '
        Me.Settings.AutoSize = False
        Me.Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadFaderInfo, Me.mnuSaveFaderInfo, Me.ToolStripSeparator1, Me.mnuRegistration, Me.mnuDMXLevels})
        Me.Settings.ForeColor = System.Drawing.Color.DarkBlue
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(50, 20)
        Me.Settings.Text = "Settings"
        '
        'mnuLoadFaderInfo
        '
        Me.mnuLoadFaderInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuLoadFaderInfo.Name = "mnuLoadFaderInfo"
        Me.mnuLoadFaderInfo.Size = New System.Drawing.Size(178, 22)
        Me.mnuLoadFaderInfo.Text = "Load Fader Headers"
        '
        'mnuSaveFaderInfo
        '
        Me.mnuSaveFaderInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuSaveFaderInfo.Name = "mnuSaveFaderInfo"
        Me.mnuSaveFaderInfo.Size = New System.Drawing.Size(178, 22)
        Me.mnuSaveFaderInfo.Text = "Save Fader Headers"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        'mnuRegistration
        '
        Me.mnuRegistration.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuRegistration.Name = "mnuRegistration"
        Me.mnuRegistration.Size = New System.Drawing.Size(178, 22)
        Me.mnuRegistration.Text = "Registration"
        '
        'mnuDMXLevels
        '
        Me.mnuDMXLevels.CheckOnClick = True
        Me.mnuDMXLevels.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuDMXLevels.Name = "mnuDMXLevels"
        Me.mnuDMXLevels.Size = New System.Drawing.Size(178, 22)
        Me.mnuDMXLevels.Text = "Show DMX  levels "
        Me.mnuDMXLevels.ToolTipText = "Output displays in 'Run Console' on 'Chase' tab"
        Me.mnuDMXLevels.Visible = False
        '
        'Windows
        '
        Me.Windows.AutoSize = False
        Me.Windows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRunConsole, Me.mnuCueList, Me.mnuOutput, Me.ToolStripSeparator2, Me.mnuDeviceConfig})
        Me.Windows.ForeColor = System.Drawing.Color.DarkBlue
        Me.Windows.Name = "Windows"
        Me.Windows.Size = New System.Drawing.Size(50, 20)
        Me.Windows.Text = "Window"
        '
        'mnuRunConsole
        '
        Me.mnuRunConsole.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuRunConsole.Name = "mnuRunConsole"
        Me.mnuRunConsole.Size = New System.Drawing.Size(177, 22)
        Me.mnuRunConsole.Text = "Command Console"
        '
        'mnuCueList
        '
        Me.mnuCueList.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuCueList.Name = "mnuCueList"
        Me.mnuCueList.Size = New System.Drawing.Size(177, 22)
        Me.mnuCueList.Text = "Cuelist"
        '
        'mnuOutput
        '
        Me.mnuOutput.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuOutput.Name = "mnuOutput"
        Me.mnuOutput.Size = New System.Drawing.Size(177, 22)
        Me.mnuOutput.Text = "Output Monitor"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(174, 6)
        '
        'mnuDeviceConfig
        '
        Me.mnuDeviceConfig.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuDeviceConfig.Name = "mnuDeviceConfig"
        Me.mnuDeviceConfig.Size = New System.Drawing.Size(177, 22)
        Me.mnuDeviceConfig.Text = "DMX Configuration"
        '
        'Help
        '
        Me.Help.AutoSize = False
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuHelp})
        Me.Help.ForeColor = System.Drawing.Color.DarkBlue
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(30, 20)
        Me.Help.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuAbout.Text = "About"
        '
        'mnuHelp
        '
        Me.mnuHelp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelp.Text = "Help"
        '
        'pbBankA
        '
        Me.pbBankA.BackColor = System.Drawing.Color.Transparent
        Me.pbBankA.Image = My.Resources.Resources.A
        Me.pbBankA.Location = New System.Drawing.Point(244, 126)
        Me.pbBankA.Name = "pbBankA"
        Me.pbBankA.Size = New System.Drawing.Size(22, 30)
        Me.pbBankA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBankA.TabIndex = 41
        Me.pbBankA.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbBankA, "Update selected cue or R_mouse to append new cue")
        '
        'pbBankB
        '
        Me.pbBankB.BackColor = System.Drawing.Color.Transparent
        Me.pbBankB.Image = My.Resources.Resources.B
        Me.pbBankB.Location = New System.Drawing.Point(244, 336)
        Me.pbBankB.Name = "pbBankB"
        Me.pbBankB.Size = New System.Drawing.Size(22, 30)
        Me.pbBankB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBankB.TabIndex = 42
        Me.pbBankB.TabStop = False
        Me.pbBankB.Tag = ""
        Me.ToolTip1.SetToolTip(Me.pbBankB, "Update selected cue or R_mouse to append new cue")
        '
        'pbBubbleDn
        '
        Me.pbBubbleDn.BackColor = System.Drawing.Color.Transparent
        Me.pbBubbleDn.Image = My.Resources.Resources.bubblesDn_x
        Me.pbBubbleDn.Location = New System.Drawing.Point(248, 158)
        Me.pbBubbleDn.Name = "pbBubbleDn"
        Me.pbBubbleDn.Size = New System.Drawing.Size(14, 53)
        Me.pbBubbleDn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBubbleDn.TabIndex = 51
        Me.pbBubbleDn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbBubbleDn, "Bubble Down. L_mouse current bank, R_mouse Master range")
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblBank.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBank.Location = New System.Drawing.Point(267, 4)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(22, 17)
        Me.lblBank.TabIndex = 72
        Me.lblBank.Text = "B1"
        Me.ToolTip1.SetToolTip(Me.lblBank, "Fader Bank")
        '
        'lblBankEnd
        '
        Me.lblBankEnd.AutoSize = True
        Me.lblBankEnd.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBankEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBankEnd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankEnd.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblBankEnd.Location = New System.Drawing.Point(474, 3)
        Me.lblBankEnd.Name = "lblBankEnd"
        Me.lblBankEnd.Size = New System.Drawing.Size(24, 18)
        Me.lblBankEnd.TabIndex = 1
        Me.lblBankEnd.Tag = "R"
        Me.lblBankEnd.Text = "16"
        Me.ToolTip1.SetToolTip(Me.lblBankEnd, "Click to select display")
        '
        'chkBsync
        '
        Me.chkBsync.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkBsync.Checked = True
        Me.chkBsync.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBsync.ForeColor = System.Drawing.Color.DarkBlue
        Me.chkBsync.Location = New System.Drawing.Point(150, 3)
        Me.chkBsync.Name = "chkBsync"
        Me.chkBsync.Size = New System.Drawing.Size(67, 18)
        Me.chkBsync.TabIndex = 75
        Me.chkBsync.Text = "Prefetch"
        Me.ToolTip1.SetToolTip(Me.chkBsync, "Bank B faders track current cue")
        Me.chkBsync.UseVisualStyleBackColor = False
        '
        'lblBankBeg
        '
        Me.lblBankBeg.AutoSize = True
        Me.lblBankBeg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBankBeg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBankBeg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankBeg.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblBankBeg.Location = New System.Drawing.Point(221, 3)
        Me.lblBankBeg.Name = "lblBankBeg"
        Me.lblBankBeg.Size = New System.Drawing.Size(17, 18)
        Me.lblBankBeg.TabIndex = 0
        Me.lblBankBeg.Text = "1"
        Me.ToolTip1.SetToolTip(Me.lblBankBeg, "L_mouse up, r_mouse down, mid_mouse = 1")
        '
        'pbBubbleUp
        '
        Me.pbBubbleUp.BackColor = System.Drawing.Color.Transparent
        Me.pbBubbleUp.Image = CType(resources.GetObject("pbBubbleUp.Image"), System.Drawing.Image)
        Me.pbBubbleUp.Location = New System.Drawing.Point(249, 278)
        Me.pbBubbleUp.Name = "pbBubbleUp"
        Me.pbBubbleUp.Size = New System.Drawing.Size(14, 53)
        Me.pbBubbleUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBubbleUp.TabIndex = 52
        Me.pbBubbleUp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbBubbleUp, "Bubble Up. L_mouse current bank, R_mouse Master range")
        '
        'MSComm1
        '
        Me.MSComm1.Enabled = True
        Me.MSComm1.Location = New System.Drawing.Point(354, 237)
        Me.MSComm1.Name = "MSComm1"
        Me.MSComm1.OcxState = CType(resources.GetObject("MSComm1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSComm1.Size = New System.Drawing.Size(38, 38)
        Me.MSComm1.TabIndex = 0
        '
        'tBar_0
        '
        Me.tBar_0.AutoSize = False
        Me.tBar_0.BackColor = System.Drawing.Color.Black
        Me.tBar_0.LargeChange = 10
        Me.tBar_0.Location = New System.Drawing.Point(2, 81)
        Me.tBar_0.Maximum = 255
        Me.tBar_0.Name = "tBar_0"
        Me.tBar_0.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_0.Size = New System.Drawing.Size(31, 121)
        Me.tBar_0.TabIndex = 5
        Me.tBar_0.Tag = "0"
        Me.tBar_0.TickFrequency = 20
        Me.tBar_0.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_0.Value = 255
        '
        'tBar_1
        '
        Me.tBar_1.AutoSize = False
        Me.tBar_1.BackColor = System.Drawing.Color.Black
        Me.tBar_1.LargeChange = 10
        Me.tBar_1.Location = New System.Drawing.Point(33, 81)
        Me.tBar_1.Maximum = 255
        Me.tBar_1.Name = "tBar_1"
        Me.tBar_1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_1.Size = New System.Drawing.Size(31, 121)
        Me.tBar_1.TabIndex = 6
        Me.tBar_1.Tag = "1"
        Me.tBar_1.TickFrequency = 20
        Me.tBar_1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_1.Value = 255
        '
        'tBar_2
        '
        Me.tBar_2.AutoSize = False
        Me.tBar_2.BackColor = System.Drawing.Color.Black
        Me.tBar_2.LargeChange = 10
        Me.tBar_2.Location = New System.Drawing.Point(64, 81)
        Me.tBar_2.Maximum = 255
        Me.tBar_2.Name = "tBar_2"
        Me.tBar_2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_2.Size = New System.Drawing.Size(31, 121)
        Me.tBar_2.TabIndex = 7
        Me.tBar_2.Tag = "2"
        Me.tBar_2.TickFrequency = 20
        Me.tBar_2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_2.Value = 255
        '
        'tBar_3
        '
        Me.tBar_3.AutoSize = False
        Me.tBar_3.BackColor = System.Drawing.Color.Black
        Me.tBar_3.LargeChange = 10
        Me.tBar_3.Location = New System.Drawing.Point(95, 81)
        Me.tBar_3.Maximum = 255
        Me.tBar_3.Name = "tBar_3"
        Me.tBar_3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_3.Size = New System.Drawing.Size(31, 121)
        Me.tBar_3.TabIndex = 8
        Me.tBar_3.Tag = "3"
        Me.tBar_3.TickFrequency = 20
        Me.tBar_3.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_3.Value = 255
        '
        'tBar_4
        '
        Me.tBar_4.AutoSize = False
        Me.tBar_4.BackColor = System.Drawing.Color.Black
        Me.tBar_4.LargeChange = 10
        Me.tBar_4.Location = New System.Drawing.Point(126, 81)
        Me.tBar_4.Maximum = 255
        Me.tBar_4.Name = "tBar_4"
        Me.tBar_4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_4.Size = New System.Drawing.Size(31, 121)
        Me.tBar_4.TabIndex = 9
        Me.tBar_4.Tag = "4"
        Me.tBar_4.TickFrequency = 20
        Me.tBar_4.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_4.Value = 255
        '
        'tBar_5
        '
        Me.tBar_5.AutoSize = False
        Me.tBar_5.BackColor = System.Drawing.Color.Black
        Me.tBar_5.LargeChange = 10
        Me.tBar_5.Location = New System.Drawing.Point(157, 81)
        Me.tBar_5.Maximum = 255
        Me.tBar_5.Name = "tBar_5"
        Me.tBar_5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_5.Size = New System.Drawing.Size(31, 121)
        Me.tBar_5.TabIndex = 10
        Me.tBar_5.Tag = "5"
        Me.tBar_5.TickFrequency = 20
        Me.tBar_5.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_5.Value = 255
        '
        'tBar_6
        '
        Me.tBar_6.AutoSize = False
        Me.tBar_6.BackColor = System.Drawing.Color.Black
        Me.tBar_6.LargeChange = 10
        Me.tBar_6.Location = New System.Drawing.Point(188, 81)
        Me.tBar_6.Maximum = 255
        Me.tBar_6.Name = "tBar_6"
        Me.tBar_6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_6.Size = New System.Drawing.Size(31, 121)
        Me.tBar_6.TabIndex = 11
        Me.tBar_6.Tag = "6"
        Me.tBar_6.TickFrequency = 20
        Me.tBar_6.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_6.Value = 255
        '
        'tBar_7
        '
        Me.tBar_7.AutoSize = False
        Me.tBar_7.BackColor = System.Drawing.Color.Black
        Me.tBar_7.LargeChange = 10
        Me.tBar_7.Location = New System.Drawing.Point(219, 81)
        Me.tBar_7.Maximum = 255
        Me.tBar_7.Name = "tBar_7"
        Me.tBar_7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_7.Size = New System.Drawing.Size(31, 121)
        Me.tBar_7.TabIndex = 12
        Me.tBar_7.Tag = "7"
        Me.tBar_7.TickFrequency = 20
        Me.tBar_7.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_7.Value = 255
        '
        'tBar_23
        '
        Me.tBar_23.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_23.AutoSize = False
        Me.tBar_23.BackColor = System.Drawing.Color.Black
        Me.tBar_23.Location = New System.Drawing.Point(219, 281)
        Me.tBar_23.Maximum = 255
        Me.tBar_23.Name = "tBar_23"
        Me.tBar_23.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_23.Size = New System.Drawing.Size(31, 121)
        Me.tBar_23.TabIndex = 20
        Me.tBar_23.TickFrequency = 20
        Me.tBar_23.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_23.Value = 255
        '
        'tBar_22
        '
        Me.tBar_22.AutoSize = False
        Me.tBar_22.BackColor = System.Drawing.Color.Black
        Me.tBar_22.Location = New System.Drawing.Point(188, 281)
        Me.tBar_22.Maximum = 255
        Me.tBar_22.Name = "tBar_22"
        Me.tBar_22.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_22.Size = New System.Drawing.Size(31, 121)
        Me.tBar_22.TabIndex = 19
        Me.tBar_22.TickFrequency = 20
        Me.tBar_22.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_22.Value = 255
        '
        'tBar_21
        '
        Me.tBar_21.AutoSize = False
        Me.tBar_21.BackColor = System.Drawing.Color.Black
        Me.tBar_21.Location = New System.Drawing.Point(157, 281)
        Me.tBar_21.Maximum = 255
        Me.tBar_21.Name = "tBar_21"
        Me.tBar_21.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_21.Size = New System.Drawing.Size(31, 121)
        Me.tBar_21.TabIndex = 18
        Me.tBar_21.TickFrequency = 20
        Me.tBar_21.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_21.Value = 255
        '
        'tBar_20
        '
        Me.tBar_20.AutoSize = False
        Me.tBar_20.BackColor = System.Drawing.Color.Black
        Me.tBar_20.Location = New System.Drawing.Point(126, 281)
        Me.tBar_20.Maximum = 255
        Me.tBar_20.Name = "tBar_20"
        Me.tBar_20.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_20.Size = New System.Drawing.Size(31, 121)
        Me.tBar_20.TabIndex = 17
        Me.tBar_20.TickFrequency = 20
        Me.tBar_20.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_20.Value = 255
        '
        'tBar_19
        '
        Me.tBar_19.AutoSize = False
        Me.tBar_19.BackColor = System.Drawing.Color.Black
        Me.tBar_19.Location = New System.Drawing.Point(95, 281)
        Me.tBar_19.Maximum = 255
        Me.tBar_19.Name = "tBar_19"
        Me.tBar_19.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_19.Size = New System.Drawing.Size(31, 121)
        Me.tBar_19.TabIndex = 16
        Me.tBar_19.TickFrequency = 20
        Me.tBar_19.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_19.Value = 255
        '
        'tBar_18
        '
        Me.tBar_18.AutoSize = False
        Me.tBar_18.BackColor = System.Drawing.Color.Black
        Me.tBar_18.Location = New System.Drawing.Point(64, 281)
        Me.tBar_18.Maximum = 255
        Me.tBar_18.Name = "tBar_18"
        Me.tBar_18.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_18.Size = New System.Drawing.Size(31, 121)
        Me.tBar_18.TabIndex = 15
        Me.tBar_18.TickFrequency = 20
        Me.tBar_18.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_18.Value = 255
        '
        'tBar_17
        '
        Me.tBar_17.AutoSize = False
        Me.tBar_17.BackColor = System.Drawing.Color.Black
        Me.tBar_17.Location = New System.Drawing.Point(33, 281)
        Me.tBar_17.Maximum = 255
        Me.tBar_17.Name = "tBar_17"
        Me.tBar_17.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_17.Size = New System.Drawing.Size(31, 121)
        Me.tBar_17.TabIndex = 14
        Me.tBar_17.TickFrequency = 20
        Me.tBar_17.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_17.Value = 255
        '
        'tBar_16
        '
        Me.tBar_16.AutoSize = False
        Me.tBar_16.BackColor = System.Drawing.Color.Black
        Me.tBar_16.Location = New System.Drawing.Point(2, 281)
        Me.tBar_16.Maximum = 255
        Me.tBar_16.Name = "tBar_16"
        Me.tBar_16.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_16.Size = New System.Drawing.Size(31, 121)
        Me.tBar_16.TabIndex = 13
        Me.tBar_16.TickFrequency = 20
        Me.tBar_16.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_16.Value = 255
        '
        'tBar_8
        '
        Me.tBar_8.AutoSize = False
        Me.tBar_8.BackColor = System.Drawing.Color.Black
        Me.tBar_8.LargeChange = 10
        Me.tBar_8.Location = New System.Drawing.Point(250, 81)
        Me.tBar_8.Maximum = 255
        Me.tBar_8.Name = "tBar_8"
        Me.tBar_8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_8.Size = New System.Drawing.Size(31, 121)
        Me.tBar_8.TabIndex = 25
        Me.tBar_8.Tag = "8"
        Me.tBar_8.TickFrequency = 20
        Me.tBar_8.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_8.Value = 255
        '
        'tBar_9
        '
        Me.tBar_9.AutoSize = False
        Me.tBar_9.BackColor = System.Drawing.Color.Black
        Me.tBar_9.LargeChange = 10
        Me.tBar_9.Location = New System.Drawing.Point(281, 81)
        Me.tBar_9.Maximum = 255
        Me.tBar_9.Name = "tBar_9"
        Me.tBar_9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_9.Size = New System.Drawing.Size(31, 121)
        Me.tBar_9.TabIndex = 26
        Me.tBar_9.Tag = "9"
        Me.tBar_9.TickFrequency = 20
        Me.tBar_9.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_9.Value = 255
        '
        'tBar_10
        '
        Me.tBar_10.AutoSize = False
        Me.tBar_10.BackColor = System.Drawing.Color.Black
        Me.tBar_10.LargeChange = 10
        Me.tBar_10.Location = New System.Drawing.Point(312, 81)
        Me.tBar_10.Maximum = 255
        Me.tBar_10.Name = "tBar_10"
        Me.tBar_10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_10.Size = New System.Drawing.Size(31, 121)
        Me.tBar_10.TabIndex = 27
        Me.tBar_10.Tag = "10"
        Me.tBar_10.TickFrequency = 20
        Me.tBar_10.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_10.Value = 255
        '
        'tBar_11
        '
        Me.tBar_11.AutoSize = False
        Me.tBar_11.BackColor = System.Drawing.Color.Black
        Me.tBar_11.LargeChange = 10
        Me.tBar_11.Location = New System.Drawing.Point(343, 81)
        Me.tBar_11.Maximum = 255
        Me.tBar_11.Name = "tBar_11"
        Me.tBar_11.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_11.Size = New System.Drawing.Size(31, 121)
        Me.tBar_11.TabIndex = 28
        Me.tBar_11.Tag = "11"
        Me.tBar_11.TickFrequency = 20
        Me.tBar_11.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_11.Value = 255
        '
        'tBar_12
        '
        Me.tBar_12.AutoSize = False
        Me.tBar_12.BackColor = System.Drawing.Color.Black
        Me.tBar_12.LargeChange = 10
        Me.tBar_12.Location = New System.Drawing.Point(374, 81)
        Me.tBar_12.Maximum = 255
        Me.tBar_12.Name = "tBar_12"
        Me.tBar_12.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_12.Size = New System.Drawing.Size(31, 121)
        Me.tBar_12.TabIndex = 29
        Me.tBar_12.Tag = "12"
        Me.tBar_12.TickFrequency = 20
        Me.tBar_12.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_12.Value = 255
        '
        'tBar_13
        '
        Me.tBar_13.AutoSize = False
        Me.tBar_13.BackColor = System.Drawing.Color.Black
        Me.tBar_13.LargeChange = 10
        Me.tBar_13.Location = New System.Drawing.Point(405, 81)
        Me.tBar_13.Maximum = 255
        Me.tBar_13.Name = "tBar_13"
        Me.tBar_13.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_13.Size = New System.Drawing.Size(31, 121)
        Me.tBar_13.TabIndex = 30
        Me.tBar_13.Tag = "13"
        Me.tBar_13.TickFrequency = 20
        Me.tBar_13.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_13.Value = 255
        '
        'tBar_14
        '
        Me.tBar_14.AutoSize = False
        Me.tBar_14.BackColor = System.Drawing.Color.Black
        Me.tBar_14.LargeChange = 10
        Me.tBar_14.Location = New System.Drawing.Point(436, 81)
        Me.tBar_14.Maximum = 255
        Me.tBar_14.Name = "tBar_14"
        Me.tBar_14.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_14.Size = New System.Drawing.Size(31, 121)
        Me.tBar_14.TabIndex = 31
        Me.tBar_14.Tag = "14"
        Me.tBar_14.TickFrequency = 20
        Me.tBar_14.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_14.Value = 255
        '
        'tBar_15
        '
        Me.tBar_15.AutoSize = False
        Me.tBar_15.BackColor = System.Drawing.Color.Black
        Me.tBar_15.LargeChange = 10
        Me.tBar_15.Location = New System.Drawing.Point(467, 81)
        Me.tBar_15.Maximum = 255
        Me.tBar_15.Name = "tBar_15"
        Me.tBar_15.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_15.Size = New System.Drawing.Size(36, 121)
        Me.tBar_15.TabIndex = 32
        Me.tBar_15.Tag = "15"
        Me.tBar_15.TickFrequency = 20
        Me.tBar_15.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_15.Value = 255
        '
        'tBar_24
        '
        Me.tBar_24.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_24.AutoSize = False
        Me.tBar_24.BackColor = System.Drawing.Color.Black
        Me.tBar_24.Location = New System.Drawing.Point(250, 281)
        Me.tBar_24.Maximum = 255
        Me.tBar_24.Name = "tBar_24"
        Me.tBar_24.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_24.Size = New System.Drawing.Size(31, 121)
        Me.tBar_24.TabIndex = 33
        Me.tBar_24.TickFrequency = 20
        Me.tBar_24.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_24.Value = 255
        '
        'tBar_25
        '
        Me.tBar_25.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_25.AutoSize = False
        Me.tBar_25.BackColor = System.Drawing.Color.Black
        Me.tBar_25.Location = New System.Drawing.Point(281, 281)
        Me.tBar_25.Maximum = 255
        Me.tBar_25.Name = "tBar_25"
        Me.tBar_25.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_25.Size = New System.Drawing.Size(31, 121)
        Me.tBar_25.TabIndex = 34
        Me.tBar_25.TickFrequency = 20
        Me.tBar_25.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_25.Value = 255
        '
        'tBar_30
        '
        Me.tBar_30.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_30.AllowDrop = True
        Me.tBar_30.AutoSize = False
        Me.tBar_30.BackColor = System.Drawing.Color.Black
        Me.tBar_30.Location = New System.Drawing.Point(436, 281)
        Me.tBar_30.Maximum = 255
        Me.tBar_30.Name = "tBar_30"
        Me.tBar_30.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_30.Size = New System.Drawing.Size(31, 121)
        Me.tBar_30.TabIndex = 35
        Me.tBar_30.TickFrequency = 20
        Me.tBar_30.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_30.Value = 255
        '
        'tBar_26
        '
        Me.tBar_26.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_26.AutoSize = False
        Me.tBar_26.BackColor = System.Drawing.Color.Black
        Me.tBar_26.Location = New System.Drawing.Point(312, 281)
        Me.tBar_26.Maximum = 255
        Me.tBar_26.Name = "tBar_26"
        Me.tBar_26.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_26.Size = New System.Drawing.Size(31, 121)
        Me.tBar_26.TabIndex = 36
        Me.tBar_26.TickFrequency = 20
        Me.tBar_26.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_26.Value = 255
        '
        'tBar_27
        '
        Me.tBar_27.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_27.AutoSize = False
        Me.tBar_27.BackColor = System.Drawing.Color.Black
        Me.tBar_27.Location = New System.Drawing.Point(343, 281)
        Me.tBar_27.Maximum = 255
        Me.tBar_27.Name = "tBar_27"
        Me.tBar_27.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_27.Size = New System.Drawing.Size(31, 121)
        Me.tBar_27.TabIndex = 37
        Me.tBar_27.TickFrequency = 20
        Me.tBar_27.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_27.Value = 255
        '
        'tBar_28
        '
        Me.tBar_28.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_28.AutoSize = False
        Me.tBar_28.BackColor = System.Drawing.Color.Black
        Me.tBar_28.Location = New System.Drawing.Point(374, 281)
        Me.tBar_28.Maximum = 255
        Me.tBar_28.Name = "tBar_28"
        Me.tBar_28.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_28.Size = New System.Drawing.Size(31, 121)
        Me.tBar_28.TabIndex = 38
        Me.tBar_28.TickFrequency = 20
        Me.tBar_28.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_28.Value = 255
        '
        'tBar_29
        '
        Me.tBar_29.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_29.AutoSize = False
        Me.tBar_29.BackColor = System.Drawing.Color.Black
        Me.tBar_29.Location = New System.Drawing.Point(405, 281)
        Me.tBar_29.Maximum = 255
        Me.tBar_29.Name = "tBar_29"
        Me.tBar_29.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_29.Size = New System.Drawing.Size(31, 121)
        Me.tBar_29.TabIndex = 39
        Me.tBar_29.TickFrequency = 20
        Me.tBar_29.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_29.Value = 255
        '
        'tBar_31
        '
        Me.tBar_31.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tBar_31.AllowDrop = True
        Me.tBar_31.AutoSize = False
        Me.tBar_31.BackColor = System.Drawing.Color.Black
        Me.tBar_31.Location = New System.Drawing.Point(467, 281)
        Me.tBar_31.Maximum = 255
        Me.tBar_31.Name = "tBar_31"
        Me.tBar_31.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tBar_31.Size = New System.Drawing.Size(36, 121)
        Me.tBar_31.TabIndex = 40
        Me.tBar_31.TickFrequency = 20
        Me.tBar_31.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tBar_31.Value = 255
        '
        'ofd1
        '
        Me.ofd1.DefaultExt = "xml"
        Me.ofd1.FileName = "FaderHeads_default"
        Me.ofd1.Filter = "FaderHeads|faderH*.xml"
        Me.ofd1.SupportMultiDottedExtensions = True
        '
        'sfd1
        '
        Me.sfd1.DefaultExt = "xml"
        Me.sfd1.FileName = "FaderHeads_default"
        Me.sfd1.Filter = "FaderHeads|faderH*.xml"
        Me.sfd1.SupportMultiDottedExtensions = True
        '
        'ts
        '
        Me.ts.AutoSize = False
        Me.ts.BackColor = System.Drawing.Color.CadetBlue
        Me.ts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCueUp, Me.tsCueLbl, Me.tsCueNo, Me.tsCueDwn, Me.tsCueDesc, Me.tsCut, Me.tsFade, Me.tsFadeLbl, Me.tsFadelen, Me.tsCountdown, Me.ToolStripSeparator3, Me.tsBankL, Me.tsBankLbl, Me.tsBank, Me.tsBankR, Me.ToolStripSeparator6, Me.tsddBtn})
        Me.ts.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ts.Location = New System.Drawing.Point(0, 435)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(508, 30)
        Me.ts.TabIndex = 50
        Me.ts.Text = "ToolStrip1"
        '
        'tsCueUp
        '
        Me.tsCueUp.BackColor = System.Drawing.Color.Transparent
        Me.tsCueUp.BackgroundImage = CType(resources.GetObject("tsCueUp.BackgroundImage"), System.Drawing.Image)
        Me.tsCueUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsCueUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCueUp.ForeColor = System.Drawing.Color.Black
        Me.tsCueUp.Image = CType(resources.GetObject("tsCueUp.Image"), System.Drawing.Image)
        Me.tsCueUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCueUp.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsCueUp.Name = "tsCueUp"
        Me.tsCueUp.Size = New System.Drawing.Size(23, 28)
        Me.tsCueUp.Text = "Up"
        Me.tsCueUp.ToolTipText = "L_mouse up, r_mouse down, mid_mouse ="
        '
        'tsCueLbl
        '
        Me.tsCueLbl.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsCueLbl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsCueLbl.ForeColor = System.Drawing.Color.Yellow
        Me.tsCueLbl.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsCueLbl.Name = "tsCueLbl"
        Me.tsCueLbl.Size = New System.Drawing.Size(28, 27)
        Me.tsCueLbl.Text = "Cue"
        Me.tsCueLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsCueNo
        '
        Me.tsCueNo.AutoSize = False
        Me.tsCueNo.BackColor = System.Drawing.Color.Teal
        Me.tsCueNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tsCueNo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.tsCueNo.ForeColor = System.Drawing.Color.Yellow
        Me.tsCueNo.Name = "tsCueNo"
        Me.tsCueNo.Size = New System.Drawing.Size(26, 25)
        Me.tsCueNo.Text = "1"
        Me.tsCueNo.ToolTipText = "Hint-Enter cue, dbl_Click  to load to bank B"
        '
        'tsCueDwn
        '
        Me.tsCueDwn.BackColor = System.Drawing.Color.Transparent
        Me.tsCueDwn.BackgroundImage = CType(resources.GetObject("tsCueDwn.BackgroundImage"), System.Drawing.Image)
        Me.tsCueDwn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsCueDwn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCueDwn.ForeColor = System.Drawing.Color.Black
        Me.tsCueDwn.Image = My.Resources.Resources.dwnArrow
        Me.tsCueDwn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCueDwn.Name = "tsCueDwn"
        Me.tsCueDwn.Size = New System.Drawing.Size(23, 27)
        Me.tsCueDwn.Text = "Dwn"
        '
        'tsCueDesc
        '
        Me.tsCueDesc.BackColor = System.Drawing.Color.DarkCyan
        Me.tsCueDesc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsCueDesc.ForeColor = System.Drawing.Color.Yellow
        Me.tsCueDesc.Name = "tsCueDesc"
        Me.tsCueDesc.Size = New System.Drawing.Size(110, 30)
        Me.tsCueDesc.Text = "description"
        Me.tsCueDesc.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tsCueDesc.ToolTipText = "dblClick to update"
        '
        'tsCut
        '
        Me.tsCut.BackColor = System.Drawing.Color.Transparent
        Me.tsCut.BackgroundImage = CType(resources.GetObject("tsCut.BackgroundImage"), System.Drawing.Image)
        Me.tsCut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCut.ForeColor = System.Drawing.Color.Black
        Me.tsCut.Image = My.Resources.Resources.scissors
        Me.tsCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCut.Margin = New System.Windows.Forms.Padding(1, 2, 2, 3)
        Me.tsCut.Name = "tsCut"
        Me.tsCut.Size = New System.Drawing.Size(23, 25)
        Me.tsCut.Text = "Cut to B.  L_mouse for Master range or r_mouse for current bank only"
        Me.tsCut.ToolTipText = "Cut to B banks to A banks"
        '
        'tsFade
        '
        Me.tsFade.BackColor = System.Drawing.Color.Transparent
        Me.tsFade.BackgroundImage = CType(resources.GetObject("tsFade.BackgroundImage"), System.Drawing.Image)
        Me.tsFade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsFade.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsFade.ForeColor = System.Drawing.Color.Black
        Me.tsFade.Image = My.Resources.Resources.fade_corner
        Me.tsFade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFade.Margin = New System.Windows.Forms.Padding(2, 2, 1, 3)
        Me.tsFade.Name = "tsFade"
        Me.tsFade.Size = New System.Drawing.Size(23, 25)
        Me.tsFade.Text = "Fade to B.  L_mouse for Master range or r_mouse for current bank only"
        Me.tsFade.ToolTipText = "Cross Fade B banks to A banks"
        '
        'tsFadeLbl
        '
        Me.tsFadeLbl.AutoSize = False
        Me.tsFadeLbl.BackColor = System.Drawing.Color.Transparent
        Me.tsFadeLbl.ForeColor = System.Drawing.Color.Yellow
        Me.tsFadeLbl.Name = "tsFadeLbl"
        Me.tsFadeLbl.Size = New System.Drawing.Size(30, 27)
        Me.tsFadeLbl.Text = "Fade"
        Me.tsFadeLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsFadelen
        '
        Me.tsFadelen.BackColor = System.Drawing.Color.Teal
        Me.tsFadelen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tsFadelen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsFadelen.ForeColor = System.Drawing.Color.Yellow
        Me.tsFadelen.MaxLength = 6
        Me.tsFadelen.Name = "tsFadelen"
        Me.tsFadelen.ShortcutsEnabled = False
        Me.tsFadelen.Size = New System.Drawing.Size(30, 30)
        Me.tsFadelen.Text = "3"
        Me.tsFadelen.ToolTipText = "Fade time. L_mouse +1 sec, R_mouse -1s, M_button = 0"
        '
        'tsCountdown
        '
        Me.tsCountdown.BackColor = System.Drawing.Color.PaleGreen
        Me.tsCountdown.ForeColor = System.Drawing.Color.DarkBlue
        Me.tsCountdown.MaxLength = 8
        Me.tsCountdown.Name = "tsCountdown"
        Me.tsCountdown.Size = New System.Drawing.Size(31, 30)
        Me.tsCountdown.Text = "0"
        Me.tsCountdown.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tsCountdown.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator3.ForeColor = System.Drawing.Color.White
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'tsBankL
        '
        Me.tsBankL.BackColor = System.Drawing.Color.Transparent
        Me.tsBankL.BackgroundImage = CType(resources.GetObject("tsBankL.BackgroundImage"), System.Drawing.Image)
        Me.tsBankL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsBankL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBankL.Image = My.Resources.Resources.LftArrow
        Me.tsBankL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBankL.Name = "tsBankL"
        Me.tsBankL.Size = New System.Drawing.Size(23, 27)
        Me.tsBankL.ToolTipText = "L_mouse up, r_mouse down, mid_mouse ="
        '
        'tsBankLbl
        '
        Me.tsBankLbl.BackColor = System.Drawing.Color.Teal
        Me.tsBankLbl.ForeColor = System.Drawing.Color.White
        Me.tsBankLbl.Name = "tsBankLbl"
        Me.tsBankLbl.Size = New System.Drawing.Size(33, 27)
        Me.tsBankLbl.Text = "Bank"
        Me.tsBankLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsBank
        '
        Me.tsBank.AutoSize = False
        Me.tsBank.BackColor = System.Drawing.Color.Teal
        Me.tsBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tsBank.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsBank.ForeColor = System.Drawing.Color.White
        Me.tsBank.Name = "tsBank"
        Me.tsBank.Size = New System.Drawing.Size(20, 25)
        Me.tsBank.Text = "1"
        Me.tsBank.ToolTipText = "Hint-Enter bank, dbl_Click  to shift to bank B"
        '
        'tsBankR
        '
        Me.tsBankR.BackColor = System.Drawing.Color.Transparent
        Me.tsBankR.BackgroundImage = CType(resources.GetObject("tsBankR.BackgroundImage"), System.Drawing.Image)
        Me.tsBankR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsBankR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBankR.Image = My.Resources.Resources.RtArrow
        Me.tsBankR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBankR.Name = "tsBankR"
        Me.tsBankR.Size = New System.Drawing.Size(23, 27)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AutoSize = False
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(4, 30)
        '
        'tsddBtn
        '
        Me.tsddBtn.BackColor = System.Drawing.Color.CadetBlue
        Me.tsddBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddBtn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPercent})
        Me.tsddBtn.ForeColor = System.Drawing.Color.Maroon
        Me.tsddBtn.Image = CType(resources.GetObject("tsddBtn.Image"), System.Drawing.Image)
        Me.tsddBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddBtn.Name = "tsddBtn"
        Me.tsddBtn.Size = New System.Drawing.Size(45, 27)
        Me.tsddBtn.Text = "Misc"
        '
        'tsPercent
        '
        Me.tsPercent.CheckOnClick = True
        Me.tsPercent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsPercent.Name = "tsPercent"
        Me.tsPercent.Size = New System.Drawing.Size(84, 22)
        Me.tsPercent.Text = "%"
        Me.tsPercent.ToolTipText = "Display levels as % or  0-255"
        '
        'tbBank
        '
        Me.tbBank.AutoSize = False
        Me.tbBank.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbBank.LargeChange = 1
        Me.tbBank.Location = New System.Drawing.Point(246, -8)
        Me.tbBank.Maximum = 32
        Me.tbBank.Minimum = 1
        Me.tbBank.Name = "tbBank"
        Me.tbBank.Size = New System.Drawing.Size(206, 30)
        Me.tbBank.TabIndex = 73
        Me.tbBank.TickFrequency = 2
        Me.tbBank.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbBank.Value = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Black
        Me.ImageList1.Images.SetKeyName(0, "bubblesDn.jpg")
        Me.ImageList1.Images.SetKeyName(1, "bubblesUp_x2.png")
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(508, 465)
        Me.Controls.Add(Me.chkBsync)
        Me.Controls.Add(Me.lblBank)
        Me.Controls.Add(Me.tbBank)
        Me.Controls.Add(Me.pbBubbleDn)
        Me.Controls.Add(Me.lblBankEnd)
        Me.Controls.Add(Me.lblBankBeg)
        Me.Controls.Add(Me.pbBubbleUp)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.pbBankB)
        Me.Controls.Add(Me.pbBankA)
        Me.Controls.Add(Me.tBar_31)
        Me.Controls.Add(Me.tBar_29)
        Me.Controls.Add(Me.tBar_28)
        Me.Controls.Add(Me.tBar_27)
        Me.Controls.Add(Me.tBar_26)
        Me.Controls.Add(Me.tBar_30)
        Me.Controls.Add(Me.tBar_25)
        Me.Controls.Add(Me.tBar_24)
        Me.Controls.Add(Me.tBar_15)
        Me.Controls.Add(Me.tBar_14)
        Me.Controls.Add(Me.tBar_13)
        Me.Controls.Add(Me.tBar_12)
        Me.Controls.Add(Me.tBar_11)
        Me.Controls.Add(Me.tBar_10)
        Me.Controls.Add(Me.tBar_9)
        Me.Controls.Add(Me._cmdBump_1000)
        Me.Controls.Add(Me._txtLevel_1000)
        Me.Controls.Add(Me._txtChanLabel_1000)
        Me.Controls.Add(Me.tBar_23)
        Me.Controls.Add(Me.tBar_22)
        Me.Controls.Add(Me.tBar_21)
        Me.Controls.Add(Me.tBar_20)
        Me.Controls.Add(Me.tBar_19)
        Me.Controls.Add(Me.tBar_18)
        Me.Controls.Add(Me.tBar_17)
        Me.Controls.Add(Me.tBar_16)
        Me.Controls.Add(Me.tBar_6)
        Me.Controls.Add(Me.tBar_5)
        Me.Controls.Add(Me.tBar_4)
        Me.Controls.Add(Me.tBar_3)
        Me.Controls.Add(Me.tBar_2)
        Me.Controls.Add(Me.tBar_1)
        Me.Controls.Add(Me.tBar_0)
        Me.Controls.Add(Me.MSComm1)
        Me.Controls.Add(Me._txtLevel_0)
        Me.Controls.Add(Me._txtChanLabel_0)
        Me.Controls.Add(Me._cmdBump_0)
        Me.Controls.Add(Me.mnuMenu)
        Me.Controls.Add(Me.tBar_8)
        Me.Controls.Add(Me.tBar_7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 292)
        Me.MainMenuStrip = Me.mnuMenu
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "C"
        Me.Text = "belvelio Light Boogie"
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        CType(Me.pbBankA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBankB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBubbleDn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBubbleUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSComm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBump, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChanLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBar_31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.tbBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
