Partial Class frmRun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCue1 = New System.Windows.Forms.TextBox
        Me.txtCue3 = New System.Windows.Forms.TextBox
        Me.txtCue2 = New System.Windows.Forms.TextBox
        Me.txtCue4 = New System.Windows.Forms.TextBox
        Me.OptChaseWatch = New System.Windows.Forms.RadioButton
        Me.cmdGo = New System.Windows.Forms.Button
        Me.cmdCut = New System.Windows.Forms.Button
        Me.cmdAuto = New System.Windows.Forms.Button
        Me.txtEndCue = New System.Windows.Forms.TextBox
        Me.txtStartCue = New System.Windows.Forms.TextBox
        Me.lblCue = New System.Windows.Forms.Label
        Me.NumUpDownHold = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownFade = New System.Windows.Forms.NumericUpDown
        Me.btnLoadSMh = New System.Windows.Forms.Button
        Me.btnSaveF = New System.Windows.Forms.Button
        Me.btnLoadF = New System.Windows.Forms.Button
        Me.lbFassigns = New System.Windows.Forms.Label
        Me.GMfader = New System.Windows.Forms.TrackBar
        Me.gbDDJ = New System.Windows.Forms.GroupBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTempo = New System.Windows.Forms.Label
        Me.lblGenre = New System.Windows.Forms.Label
        Me.numUDfloor = New System.Windows.Forms.NumericUpDown
        Me.numUDend = New System.Windows.Forms.NumericUpDown
        Me.numUDBeg = New System.Windows.Forms.NumericUpDown
        Me.chkCustom = New System.Windows.Forms.CheckBox
        Me.txtSM2 = New System.Windows.Forms.TextBox
        Me.txtSM3 = New System.Windows.Forms.TextBox
        Me.txtSM4 = New System.Windows.Forms.TextBox
        Me.txtSM5 = New System.Windows.Forms.TextBox
        Me.txtSM6 = New System.Windows.Forms.TextBox
        Me.txtSM7 = New System.Windows.Forms.TextBox
        Me.txtSM8 = New System.Windows.Forms.TextBox
        Me.txtSM1 = New System.Windows.Forms.TextBox
        Me.tbSubM8 = New System.Windows.Forms.TrackBar
        Me.tbSubM2 = New System.Windows.Forms.TrackBar
        Me.tbSubM7 = New System.Windows.Forms.TrackBar
        Me.tbSubM6 = New System.Windows.Forms.TrackBar
        Me.tbSubM3 = New System.Windows.Forms.TrackBar
        Me.tbSubM4 = New System.Windows.Forms.TrackBar
        Me.tbSubM5 = New System.Windows.Forms.TrackBar
        Me.tbSubM1 = New System.Windows.Forms.TrackBar
        Me.gbIndependent = New System.Windows.Forms.GroupBox
        Me.chkSM2 = New System.Windows.Forms.CheckBox
        Me.chkSM3 = New System.Windows.Forms.CheckBox
        Me.chkSM4 = New System.Windows.Forms.CheckBox
        Me.chkSM5 = New System.Windows.Forms.CheckBox
        Me.chkSM6 = New System.Windows.Forms.CheckBox
        Me.chkSM7 = New System.Windows.Forms.CheckBox
        Me.chkSM8 = New System.Windows.Forms.CheckBox
        Me.chkSM1 = New System.Windows.Forms.CheckBox
        Me.numUDIncrement = New System.Windows.Forms.NumericUpDown
        Me.cmdSaveA = New System.Windows.Forms.Button
        Me.cmdSceneA = New System.Windows.Forms.Button
        Me.cmdSaveB = New System.Windows.Forms.Button
        Me.cmdSceneB = New System.Windows.Forms.Button
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb5 = New System.Windows.Forms.RadioButton
        Me.cmdFlash = New System.Windows.Forms.Button
        Me.cmdFullOn = New System.Windows.Forms.Button
        Me.cmdBlackout = New System.Windows.Forms.Button
        Me.numUDCeiling = New System.Windows.Forms.NumericUpDown
        Me.gbChaseFloor = New System.Windows.Forms.GroupBox
        Me.rb7 = New System.Windows.Forms.RadioButton
        Me.rbSC2 = New System.Windows.Forms.RadioButton
        Me.rbSC1 = New System.Windows.Forms.RadioButton
        Me.fCycle = New System.Windows.Forms.GroupBox
        Me.lblEndCue = New System.Windows.Forms.Label
        Me.lblStartCue = New System.Windows.Forms.Label
        Me.txtIC1 = New System.Windows.Forms.TextBox
        Me.txtIC2 = New System.Windows.Forms.TextBox
        Me.txtIC3 = New System.Windows.Forms.TextBox
        Me.txtIC4 = New System.Windows.Forms.TextBox
        Me.txtIC5 = New System.Windows.Forms.TextBox
        Me.btnSaveKeys = New System.Windows.Forms.Button
        Me.gbSoundIn = New System.Windows.Forms.GroupBox
        Me.cboLine = New System.Windows.Forms.ComboBox
        Me.cboDevice = New System.Windows.Forms.ComboBox
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.gbComputer = New System.Windows.Forms.GroupBox
        Me.btnComputer = New System.Windows.Forms.Button
        Me.btnDomain = New System.Windows.Forms.Button
        Me.lblWatchFolder = New System.Windows.Forms.Label
        Me.lblWatch = New System.Windows.Forms.Label
        Me.cboComputers = New System.Windows.Forms.ComboBox
        Me.cboDomains = New System.Windows.Forms.ComboBox
        Me.gbInstantCue = New System.Windows.Forms.GroupBox
        Me.btnIC5 = New System.Windows.Forms.Button
        Me.btnIC4 = New System.Windows.Forms.Button
        Me.btnIC3 = New System.Windows.Forms.Button
        Me.btnIC2 = New System.Windows.Forms.Button
        Me.btnIC1 = New System.Windows.Forms.Button
        Me.btnSaveSMh = New System.Windows.Forms.Button
        Me.NumUpDownFadeB = New System.Windows.Forms.NumericUpDown
        Me.NumUpDownHoldB = New System.Windows.Forms.NumericUpDown
        Me.gbIncrement = New System.Windows.Forms.GroupBox
        Me.gbBeat = New System.Windows.Forms.GroupBox
        Me.lblComputer = New System.Windows.Forms.Label
        Me.btnTap = New System.Windows.Forms.Button
        Me.rb_watch = New System.Windows.Forms.RadioButton
        Me.rb_tap = New System.Windows.Forms.RadioButton
        Me.lblSync = New System.Windows.Forms.Label
        Me.OptChaseMic = New System.Windows.Forms.RadioButton
        Me.gbVU = New System.Windows.Forms.GroupBox
        Me.lblMicSensitive = New System.Windows.Forms.Label
        Me.lblVU = New System.Windows.Forms.Label
        Me.tbMicSntvty = New System.Windows.Forms.TrackBar
        Me.tbVolIn = New System.Windows.Forms.TrackBar
        Me.lblSpectrum = New System.Windows.Forms.Label
        Me.rbSCstop = New System.Windows.Forms.RadioButton
        Me.OptChaseOff = New System.Windows.Forms.RadioButton
        Me.chkChaseHot = New System.Windows.Forms.CheckBox
        Me.gbRate = New System.Windows.Forms.GroupBox
        Me.rb_t2X = New System.Windows.Forms.RadioButton
        Me.rb_tQ = New System.Windows.Forms.RadioButton
        Me.rb_tH = New System.Windows.Forms.RadioButton
        Me.rb_tFull = New System.Windows.Forms.RadioButton
        Me.OptChaseIdle = New System.Windows.Forms.RadioButton
        Me.gbIdle = New System.Windows.Forms.GroupBox
        Me.txtIdleCue = New System.Windows.Forms.TextBox
        Me.btnMIdleCue = New System.Windows.Forms.Button
        Me.chkMusicHot = New System.Windows.Forms.CheckBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnXML_SavM = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.btnTrigPause = New System.Windows.Forms.Button
        Me.cboTrigger = New System.Windows.Forms.ComboBox
        Me.cboEFX = New System.Windows.Forms.ComboBox
        Me.gbBuild = New System.Windows.Forms.GroupBox
        Me.pbTstop = New System.Windows.Forms.PictureBox
        Me.pbTidle = New System.Windows.Forms.PictureBox
        Me.pbInEFX = New System.Windows.Forms.PictureBox
        Me.gbMastered = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.numUDMend = New System.Windows.Forms.NumericUpDown
        Me.numUDMbeg = New System.Windows.Forms.NumericUpDown
        Me.dgvFaderPatch = New System.Windows.Forms.DataGridView
        Me.mFader = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mChan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mDisable = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.gbTest = New System.Windows.Forms.GroupBox
        Me.btnSetAll = New System.Windows.Forms.Button
        Me.numUDsetAll = New System.Windows.Forms.NumericUpDown
        Me.txtIdleCcue = New System.Windows.Forms.TextBox
        Me.btnEnableMT = New System.Windows.Forms.Button
        Me.fChase = New System.Windows.Forms.GroupBox
        Me.OptChasePreset = New System.Windows.Forms.RadioButton
        Me.gbPresets = New System.Windows.Forms.GroupBox
        Me.gbCustom = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnCIdleCue = New System.Windows.Forms.Button
        Me.gbMax = New System.Windows.Forms.GroupBox
        Me.gbChaseChannels = New System.Windows.Forms.GroupBox
        Me.lblEnd = New System.Windows.Forms.Label
        Me.gbCue = New System.Windows.Forms.GroupBox
        Me.OptChaseCue = New System.Windows.Forms.RadioButton
        Me.TimerWatch = New System.Windows.Forms.Timer(Me.components)
        Me.timerChase = New System.Windows.Forms.Timer(Me.components)
        Me.gbMaster = New System.Windows.Forms.GroupBox
        Me.PictFullOn = New System.Windows.Forms.PictureBox
        Me.pictBlackout = New System.Windows.Forms.PictureBox
        Me.TimerCues = New System.Windows.Forms.Timer(Me.components)
        Me.OptChase = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.tc = New System.Windows.Forms.TabControl
        Me.TabSubMaster = New System.Windows.Forms.TabPage
        Me.panelSubMstr = New System.Windows.Forms.Panel
        Me.gbPrecedence = New System.Windows.Forms.GroupBox
        Me.chkSMhelp = New System.Windows.Forms.CheckBox
        Me.chkTP8 = New System.Windows.Forms.CheckBox
        Me.chkTP7 = New System.Windows.Forms.CheckBox
        Me.chkTP6 = New System.Windows.Forms.CheckBox
        Me.chkTP5 = New System.Windows.Forms.CheckBox
        Me.chkTP4 = New System.Windows.Forms.CheckBox
        Me.chkTP3 = New System.Windows.Forms.CheckBox
        Me.chkTP2 = New System.Windows.Forms.CheckBox
        Me.chkTP1 = New System.Windows.Forms.CheckBox
        Me.pnlPrecedence = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabChase = New System.Windows.Forms.TabPage
        Me.tabShow = New System.Windows.Forms.TabPage
        Me.fShow = New System.Windows.Forms.GroupBox
        Me.gbCues = New System.Windows.Forms.GroupBox
        Me.shapeA = New System.Windows.Forms.Label
        Me.shapeB = New System.Windows.Forms.Label
        Me.lblTimeHold = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.chkBankAhot = New System.Windows.Forms.CheckBox
        Me.chkHold = New System.Windows.Forms.CheckBox
        Me.lblPrev = New System.Windows.Forms.Label
        Me.lblB = New System.Windows.Forms.Label
        Me.lblA = New System.Windows.Forms.Label
        Me.dgv3Cues = New System.Windows.Forms.DataGridView
        Me.mLoad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Save = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cFade = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cHold = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cCueName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbRun = New System.Windows.Forms.GroupBox
        Me.chkLoop = New System.Windows.Forms.CheckBox
        Me.gbCrossFade = New System.Windows.Forms.GroupBox
        Me.sliderXfader = New System.Windows.Forms.TrackBar
        Me.tabTrigger = New System.Windows.Forms.TabPage
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.lblTriggerStatus2 = New System.Windows.Forms.Label
        Me.lblTriggerStatus = New System.Windows.Forms.Label
        Me.pbTactive = New System.Windows.Forms.PictureBox
        Me.dgvMedia = New System.Windows.Forms.DataGridView
        Me.Num = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mTag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EFX = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.BegTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EndTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Trigger = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.FadeIn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CueNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mMod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkTriggerHelp = New System.Windows.Forms.CheckBox
        Me.asr = New AudioSoundRecorder.AudioSoundRecorder
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.lblMusicDragDrop = New System.Windows.Forms.Label
        Me.lblHdr = New System.Windows.Forms.Label
        Me.wmp1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.lbTrigger = New System.Windows.Forms.ListBox
        Me.tabPatch = New System.Windows.Forms.TabPage
        Me.panelPatch = New System.Windows.Forms.Panel
        Me.lblXMfile = New System.Windows.Forms.Label
        Me.tabMidi = New System.Windows.Forms.TabPage
        Me.gbMidi = New System.Windows.Forms.GroupBox
        Me.tabLog = New System.Windows.Forms.TabPage
        Me.panelTab = New System.Windows.Forms.Panel
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.lbHistory = New System.Windows.Forms.ListBox
        Me.MusicCuesDataTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fbd1 = New System.Windows.Forms.FolderBrowserDialog
        Me.TimerMusic = New System.Windows.Forms.Timer(Me.components)
        Me.ofd_SMh = New System.Windows.Forms.OpenFileDialog
        Me.sfd_SMh = New System.Windows.Forms.SaveFileDialog
        Me.clrDlg = New System.Windows.Forms.ColorDialog
        Me.ofd_fPatch = New System.Windows.Forms.OpenFileDialog
        Me.sfd_fPatch = New System.Windows.Forms.SaveFileDialog
        Me.ofd_SMa = New System.Windows.Forms.OpenFileDialog
        Me.timerBubble = New System.Windows.Forms.Timer(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label
        Me.timerMicIn = New System.Windows.Forms.Timer(Me.components)
        CType(Me.NumUpDownHold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownFade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GMfader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDDJ.SuspendLayout()
        CType(Me.numUDfloor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDBeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSubM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIndependent.SuspendLayout()
        CType(Me.numUDIncrement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDCeiling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbChaseFloor.SuspendLayout()
        Me.fCycle.SuspendLayout()
        Me.gbSoundIn.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        Me.gbComputer.SuspendLayout()
        Me.gbInstantCue.SuspendLayout()
        CType(Me.NumUpDownFadeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownHoldB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIncrement.SuspendLayout()
        Me.gbBeat.SuspendLayout()
        Me.gbVU.SuspendLayout()
        CType(Me.tbMicSntvty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbVolIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRate.SuspendLayout()
        Me.gbIdle.SuspendLayout()
        Me.gbBuild.SuspendLayout()
        CType(Me.pbTstop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTidle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbInEFX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMastered.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numUDMend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDMbeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFaderPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTest.SuspendLayout()
        CType(Me.numUDsetAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fChase.SuspendLayout()
        Me.gbPresets.SuspendLayout()
        Me.gbCustom.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbMax.SuspendLayout()
        Me.gbChaseChannels.SuspendLayout()
        Me.gbCue.SuspendLayout()
        Me.gbMaster.SuspendLayout()
        CType(Me.PictFullOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBlackout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptChase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.TabSubMaster.SuspendLayout()
        Me.panelSubMstr.SuspendLayout()
        Me.gbPrecedence.SuspendLayout()
        Me.pnlPrecedence.SuspendLayout()
        Me.tabChase.SuspendLayout()
        Me.tabShow.SuspendLayout()
        Me.fShow.SuspendLayout()
        Me.gbCues.SuspendLayout()
        CType(Me.dgv3Cues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRun.SuspendLayout()
        Me.gbCrossFade.SuspendLayout()
        CType(Me.sliderXfader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTrigger.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        CType(Me.pbTactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wmp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPatch.SuspendLayout()
        Me.panelPatch.SuspendLayout()
        Me.tabMidi.SuspendLayout()
        Me.gbMidi.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.panelTab.SuspendLayout()
        CType(Me.MusicCuesDataTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtCue1
        '
        Me.txtCue1.AcceptsReturn = True
        Me.txtCue1.BackColor = System.Drawing.Color.LightYellow
        Me.txtCue1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCue1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCue1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCue1.Location = New System.Drawing.Point(9, 31)
        Me.txtCue1.MaxLength = 0
        Me.txtCue1.Name = "txtCue1"
        Me.txtCue1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCue1.Size = New System.Drawing.Size(31, 20)
        Me.txtCue1.TabIndex = 48
        Me.txtCue1.Text = "2"
        Me.txtCue1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCue1, "Click to set CurList Cue")
        '
        'txtCue3
        '
        Me.txtCue3.AcceptsReturn = True
        Me.txtCue3.BackColor = System.Drawing.Color.LightYellow
        Me.txtCue3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCue3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCue3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCue3.Location = New System.Drawing.Point(43, 54)
        Me.txtCue3.MaxLength = 0
        Me.txtCue3.Name = "txtCue3"
        Me.txtCue3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCue3.Size = New System.Drawing.Size(31, 20)
        Me.txtCue3.TabIndex = 47
        Me.txtCue3.Text = "4"
        Me.txtCue3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCue3, "Click to set CurList Cue")
        '
        'txtCue2
        '
        Me.txtCue2.AcceptsReturn = True
        Me.txtCue2.BackColor = System.Drawing.Color.LightYellow
        Me.txtCue2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCue2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCue2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCue2.Location = New System.Drawing.Point(43, 31)
        Me.txtCue2.MaxLength = 0
        Me.txtCue2.Name = "txtCue2"
        Me.txtCue2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCue2.Size = New System.Drawing.Size(31, 20)
        Me.txtCue2.TabIndex = 46
        Me.txtCue2.Text = "3"
        Me.txtCue2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCue2, "Click to set CurList Cue")
        '
        'txtCue4
        '
        Me.txtCue4.AcceptsReturn = True
        Me.txtCue4.BackColor = System.Drawing.Color.LightYellow
        Me.txtCue4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCue4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCue4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCue4.Location = New System.Drawing.Point(9, 54)
        Me.txtCue4.MaxLength = 0
        Me.txtCue4.Name = "txtCue4"
        Me.txtCue4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCue4.Size = New System.Drawing.Size(31, 20)
        Me.txtCue4.TabIndex = 43
        Me.txtCue4.Text = "5"
        Me.txtCue4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCue4, "Click to set CurList Cue")
        '
        'OptChaseWatch
        '
        Me.OptChaseWatch.AutoSize = True
        Me.OptChaseWatch.BackColor = System.Drawing.Color.Black
        Me.OptChaseWatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptChaseWatch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptChaseWatch.ForeColor = System.Drawing.Color.PapayaWhip
        Me.OptChaseWatch.Location = New System.Drawing.Point(302, 16)
        Me.OptChaseWatch.Name = "OptChaseWatch"
        Me.OptChaseWatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptChaseWatch.Size = New System.Drawing.Size(56, 18)
        Me.OptChaseWatch.TabIndex = 41
        Me.OptChaseWatch.Text = "Watch"
        Me.ToolTip1.SetToolTip(Me.OptChaseWatch, "Watch folder on local or neteworked computer")
        Me.OptChaseWatch.UseVisualStyleBackColor = False
        '
        'cmdGo
        '
        Me.cmdGo.AutoSize = True
        Me.cmdGo.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cmdGo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGo.ForeColor = System.Drawing.Color.Black
        Me.cmdGo.Location = New System.Drawing.Point(11, 41)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGo.Size = New System.Drawing.Size(36, 26)
        Me.cmdGo.TabIndex = 27
        Me.cmdGo.Text = "Go"
        Me.ToolTip1.SetToolTip(Me.cmdGo, "Crossfade to next cue")
        Me.cmdGo.UseVisualStyleBackColor = False
        Me.cmdGo.Visible = False
        '
        'cmdCut
        '
        Me.cmdCut.AutoSize = True
        Me.cmdCut.BackColor = System.Drawing.Color.IndianRed
        Me.cmdCut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCut.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCut.ForeColor = System.Drawing.Color.White
        Me.cmdCut.Location = New System.Drawing.Point(48, 41)
        Me.cmdCut.Name = "cmdCut"
        Me.cmdCut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCut.Size = New System.Drawing.Size(41, 26)
        Me.cmdCut.TabIndex = 26
        Me.cmdCut.Text = "Cut"
        Me.ToolTip1.SetToolTip(Me.cmdCut, "Immediate cut to next scene")
        Me.cmdCut.UseVisualStyleBackColor = False
        Me.cmdCut.Visible = False
        '
        'cmdAuto
        '
        Me.cmdAuto.AutoSize = True
        Me.cmdAuto.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cmdAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAuto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdAuto.ForeColor = System.Drawing.Color.Black
        Me.cmdAuto.Location = New System.Drawing.Point(107, 41)
        Me.cmdAuto.Name = "cmdAuto"
        Me.cmdAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAuto.Size = New System.Drawing.Size(47, 26)
        Me.cmdAuto.TabIndex = 34
        Me.cmdAuto.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.cmdAuto, "Auto Run Cuelist")
        Me.cmdAuto.UseVisualStyleBackColor = False
        Me.cmdAuto.Visible = False
        '
        'txtEndCue
        '
        Me.txtEndCue.AcceptsReturn = True
        Me.txtEndCue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEndCue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndCue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndCue.Location = New System.Drawing.Point(29, 44)
        Me.txtEndCue.MaxLength = 0
        Me.txtEndCue.Name = "txtEndCue"
        Me.txtEndCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndCue.Size = New System.Drawing.Size(27, 20)
        Me.txtEndCue.TabIndex = 33
        Me.txtEndCue.Text = "0"
        Me.txtEndCue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEndCue, "Click on Cue Row to set,  R mouse button to '0'")
        '
        'txtStartCue
        '
        Me.txtStartCue.AcceptsReturn = True
        Me.txtStartCue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtStartCue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartCue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStartCue.Location = New System.Drawing.Point(29, 19)
        Me.txtStartCue.MaxLength = 0
        Me.txtStartCue.Name = "txtStartCue"
        Me.txtStartCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartCue.Size = New System.Drawing.Size(27, 20)
        Me.txtStartCue.TabIndex = 32
        Me.txtStartCue.TabStop = False
        Me.txtStartCue.Text = "0"
        Me.txtStartCue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtStartCue, "Click on Cue Row to set,  R mouse button to '0'")
        '
        'lblCue
        '
        Me.lblCue.AutoSize = True
        Me.lblCue.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCue.Location = New System.Drawing.Point(9, 14)
        Me.lblCue.Name = "lblCue"
        Me.lblCue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCue.Size = New System.Drawing.Size(66, 14)
        Me.lblCue.TabIndex = 50
        Me.lblCue.Text = "Chase Cues"
        Me.lblCue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblCue, "Chaselist CueNo")
        '
        'NumUpDownHold
        '
        Me.NumUpDownHold.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumUpDownHold.DecimalPlaces = 1
        Me.NumUpDownHold.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDownHold.Location = New System.Drawing.Point(223, 91)
        Me.NumUpDownHold.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumUpDownHold.Name = "NumUpDownHold"
        Me.NumUpDownHold.Size = New System.Drawing.Size(50, 21)
        Me.NumUpDownHold.TabIndex = 48
        Me.NumUpDownHold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumUpDownHold, "DblClick to update Cue Holdtime")
        '
        'NumUpDownFade
        '
        Me.NumUpDownFade.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumUpDownFade.DecimalPlaces = 1
        Me.NumUpDownFade.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDownFade.Location = New System.Drawing.Point(172, 91)
        Me.NumUpDownFade.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumUpDownFade.Name = "NumUpDownFade"
        Me.NumUpDownFade.Size = New System.Drawing.Size(50, 21)
        Me.NumUpDownFade.TabIndex = 46
        Me.NumUpDownFade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumUpDownFade, "DblClick to update Cue Fadetime")
        '
        'btnLoadSMh
        '
        Me.btnLoadSMh.AutoSize = True
        Me.btnLoadSMh.BackColor = System.Drawing.Color.Silver
        Me.btnLoadSMh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLoadSMh.Location = New System.Drawing.Point(4, 380)
        Me.btnLoadSMh.Name = "btnLoadSMh"
        Me.btnLoadSMh.Size = New System.Drawing.Size(52, 24)
        Me.btnLoadSMh.TabIndex = 81
        Me.btnLoadSMh.Text = "Load"
        Me.ToolTip1.SetToolTip(Me.btnLoadSMh, "Loads saved Submaster and Instant Cues")
        Me.btnLoadSMh.UseVisualStyleBackColor = False
        '
        'btnSaveF
        '
        Me.btnSaveF.AutoSize = True
        Me.btnSaveF.BackColor = System.Drawing.Color.Silver
        Me.btnSaveF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveF.Location = New System.Drawing.Point(91, 34)
        Me.btnSaveF.Name = "btnSaveF"
        Me.btnSaveF.Size = New System.Drawing.Size(53, 24)
        Me.btnSaveF.TabIndex = 84
        Me.btnSaveF.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveF, "Save Patch list (Channels reassigned  or disabled)")
        Me.btnSaveF.UseVisualStyleBackColor = False
        '
        'btnLoadF
        '
        Me.btnLoadF.AutoSize = True
        Me.btnLoadF.BackColor = System.Drawing.Color.Silver
        Me.btnLoadF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLoadF.Location = New System.Drawing.Point(17, 34)
        Me.btnLoadF.Name = "btnLoadF"
        Me.btnLoadF.Size = New System.Drawing.Size(52, 24)
        Me.btnLoadF.TabIndex = 83
        Me.btnLoadF.Text = "Load"
        Me.ToolTip1.SetToolTip(Me.btnLoadF, "Load Patch list (Channels reassigned or disabled)")
        Me.btnLoadF.UseVisualStyleBackColor = False
        '
        'lbFassigns
        '
        Me.lbFassigns.AutoSize = True
        Me.lbFassigns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFassigns.ForeColor = System.Drawing.Color.White
        Me.lbFassigns.Location = New System.Drawing.Point(12, 7)
        Me.lbFassigns.Name = "lbFassigns"
        Me.lbFassigns.Size = New System.Drawing.Size(155, 15)
        Me.lbFassigns.TabIndex = 85
        Me.lbFassigns.Text = "Patch or  Disable channels"
        Me.ToolTip1.SetToolTip(Me.lbFassigns, "Patch To - Col2, Disable - Col3")
        '
        'GMfader
        '
        Me.GMfader.AutoSize = False
        Me.GMfader.BackColor = System.Drawing.Color.Black
        Me.GMfader.Enabled = False
        Me.GMfader.Location = New System.Drawing.Point(13, 18)
        Me.GMfader.Maximum = 255
        Me.GMfader.Name = "GMfader"
        Me.GMfader.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.GMfader.Size = New System.Drawing.Size(45, 165)
        Me.GMfader.TabIndex = 29
        Me.GMfader.TickFrequency = 20
        Me.GMfader.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.GMfader, "Master affets all sliders except for Patch 'Disabled'")
        Me.GMfader.Value = 150
        '
        'gbDDJ
        '
        Me.gbDDJ.BackColor = System.Drawing.Color.Black
        Me.gbDDJ.Controls.Add(Me.lblStatus)
        Me.gbDDJ.Controls.Add(Me.lblTempo)
        Me.gbDDJ.Controls.Add(Me.lblGenre)
        Me.gbDDJ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDDJ.ForeColor = System.Drawing.Color.White
        Me.gbDDJ.Location = New System.Drawing.Point(295, 40)
        Me.gbDDJ.Name = "gbDDJ"
        Me.gbDDJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbDDJ.Size = New System.Drawing.Size(106, 79)
        Me.gbDDJ.TabIndex = 52
        Me.gbDDJ.TabStop = False
        Me.gbDDJ.Text = " Current State"
        Me.ToolTip1.SetToolTip(Me.gbDDJ, "Auto triggered by Dancing DJ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Location = New System.Drawing.Point(6, 18)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(94, 16)
        Me.lblStatus.TabIndex = 55
        Me.lblStatus.Tag = "Stopped"
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblStatus, "ddj Status")
        '
        'lblTempo
        '
        Me.lblTempo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTempo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTempo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempo.ForeColor = System.Drawing.Color.Navy
        Me.lblTempo.Location = New System.Drawing.Point(6, 58)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTempo.Size = New System.Drawing.Size(94, 16)
        Me.lblTempo.TabIndex = 54
        Me.lblTempo.Text = "Tempo"
        Me.lblTempo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblTempo, "ddj Tempo")
        '
        'lblGenre
        '
        Me.lblGenre.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblGenre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGenre.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGenre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGenre.ForeColor = System.Drawing.Color.Navy
        Me.lblGenre.Location = New System.Drawing.Point(6, 38)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGenre.Size = New System.Drawing.Size(94, 16)
        Me.lblGenre.TabIndex = 53
        Me.lblGenre.Text = "Genre"
        Me.lblGenre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblGenre, "ddj Genre")
        '
        'numUDfloor
        '
        Me.numUDfloor.BackColor = System.Drawing.Color.Black
        Me.numUDfloor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDfloor.ForeColor = System.Drawing.Color.White
        Me.numUDfloor.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numUDfloor.Location = New System.Drawing.Point(6, 18)
        Me.numUDfloor.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.numUDfloor.Name = "numUDfloor"
        Me.numUDfloor.Size = New System.Drawing.Size(50, 21)
        Me.numUDfloor.TabIndex = 3
        Me.numUDfloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDfloor, "Lowest DMX value for incremental (Waltz,Tango.etc.)  Chases")
        '
        'numUDend
        '
        Me.numUDend.BackColor = System.Drawing.Color.Black
        Me.numUDend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDend.ForeColor = System.Drawing.Color.White
        Me.numUDend.Location = New System.Drawing.Point(80, 19)
        Me.numUDend.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.numUDend.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numUDend.Name = "numUDend"
        Me.numUDend.Size = New System.Drawing.Size(44, 21)
        Me.numUDend.TabIndex = 2
        Me.numUDend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDend, "Last DMX channel for DDJ and Preset Chases")
        Me.numUDend.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'numUDBeg
        '
        Me.numUDBeg.BackColor = System.Drawing.Color.Black
        Me.numUDBeg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDBeg.ForeColor = System.Drawing.Color.White
        Me.numUDBeg.Location = New System.Drawing.Point(8, 19)
        Me.numUDBeg.Maximum = New Decimal(New Integer() {510, 0, 0, 0})
        Me.numUDBeg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDBeg.Name = "numUDBeg"
        Me.numUDBeg.Size = New System.Drawing.Size(44, 21)
        Me.numUDBeg.TabIndex = 1
        Me.numUDBeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numUDBeg, "Last DMX channel for DDJ and Preset Chases")
        Me.numUDBeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkCustom
        '
        Me.chkCustom.AutoSize = True
        Me.chkCustom.Location = New System.Drawing.Point(296, 259)
        Me.chkCustom.Name = "chkCustom"
        Me.chkCustom.Size = New System.Drawing.Size(72, 18)
        Me.chkCustom.TabIndex = 55
        Me.chkCustom.Text = "Settings"
        Me.ToolTip1.SetToolTip(Me.chkCustom, "Customize ddj Chase parameters")
        Me.chkCustom.UseVisualStyleBackColor = True
        '
        'txtSM2
        '
        Me.txtSM2.BackColor = System.Drawing.Color.Gold
        Me.txtSM2.ForeColor = System.Drawing.Color.DimGray
        Me.txtSM2.Location = New System.Drawing.Point(59, 6)
        Me.txtSM2.Name = "txtSM2"
        Me.txtSM2.Size = New System.Drawing.Size(43, 20)
        Me.txtSM2.TabIndex = 39
        Me.txtSM2.Text = "2"
        Me.txtSM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM2, "2 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM2.WordWrap = False
        '
        'txtSM3
        '
        Me.txtSM3.BackColor = System.Drawing.Color.LawnGreen
        Me.txtSM3.ForeColor = System.Drawing.Color.DimGray
        Me.txtSM3.Location = New System.Drawing.Point(110, 6)
        Me.txtSM3.Name = "txtSM3"
        Me.txtSM3.Size = New System.Drawing.Size(43, 20)
        Me.txtSM3.TabIndex = 40
        Me.txtSM3.Text = "3"
        Me.txtSM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM3, "3 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM3.WordWrap = False
        '
        'txtSM4
        '
        Me.txtSM4.BackColor = System.Drawing.Color.Blue
        Me.txtSM4.ForeColor = System.Drawing.Color.White
        Me.txtSM4.Location = New System.Drawing.Point(158, 6)
        Me.txtSM4.Name = "txtSM4"
        Me.txtSM4.Size = New System.Drawing.Size(43, 20)
        Me.txtSM4.TabIndex = 41
        Me.txtSM4.Text = "4"
        Me.txtSM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM4, "4 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM4.WordWrap = False
        '
        'txtSM5
        '
        Me.txtSM5.BackColor = System.Drawing.Color.Lavender
        Me.txtSM5.Location = New System.Drawing.Point(209, 6)
        Me.txtSM5.Name = "txtSM5"
        Me.txtSM5.Size = New System.Drawing.Size(43, 20)
        Me.txtSM5.TabIndex = 42
        Me.txtSM5.Text = "5"
        Me.txtSM5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM5, "5 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM5.WordWrap = False
        '
        'txtSM6
        '
        Me.txtSM6.BackColor = System.Drawing.Color.Lavender
        Me.txtSM6.Location = New System.Drawing.Point(258, 6)
        Me.txtSM6.Name = "txtSM6"
        Me.txtSM6.Size = New System.Drawing.Size(43, 20)
        Me.txtSM6.TabIndex = 43
        Me.txtSM6.Text = "6"
        Me.txtSM6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM6, "6 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM6.WordWrap = False
        '
        'txtSM7
        '
        Me.txtSM7.BackColor = System.Drawing.Color.Lavender
        Me.txtSM7.Location = New System.Drawing.Point(306, 6)
        Me.txtSM7.Name = "txtSM7"
        Me.txtSM7.Size = New System.Drawing.Size(43, 20)
        Me.txtSM7.TabIndex = 44
        Me.txtSM7.Text = "7"
        Me.txtSM7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM7, "7 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM7.WordWrap = False
        '
        'txtSM8
        '
        Me.txtSM8.BackColor = System.Drawing.Color.Lavender
        Me.txtSM8.Location = New System.Drawing.Point(355, 6)
        Me.txtSM8.Name = "txtSM8"
        Me.txtSM8.Size = New System.Drawing.Size(43, 20)
        Me.txtSM8.TabIndex = 45
        Me.txtSM8.Text = "8"
        Me.txtSM8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM8, "8 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM8.WordWrap = False
        '
        'txtSM1
        '
        Me.txtSM1.BackColor = System.Drawing.Color.Red
        Me.txtSM1.ForeColor = System.Drawing.Color.White
        Me.txtSM1.Location = New System.Drawing.Point(8, 6)
        Me.txtSM1.Name = "txtSM1"
        Me.txtSM1.Size = New System.Drawing.Size(43, 20)
        Me.txtSM1.TabIndex = 38
        Me.txtSM1.Text = "1"
        Me.txtSM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSM1, "1 dblClick loads Cue, Mouse R Btn to set Color")
        Me.txtSM1.WordWrap = False
        '
        'tbSubM8
        '
        Me.tbSubM8.AutoSize = False
        Me.tbSubM8.BackColor = System.Drawing.Color.Black
        Me.tbSubM8.LargeChange = 10
        Me.tbSubM8.Location = New System.Drawing.Point(357, 26)
        Me.tbSubM8.Maximum = 255
        Me.tbSubM8.Name = "tbSubM8"
        Me.tbSubM8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM8.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM8.TabIndex = 37
        Me.tbSubM8.TickFrequency = 20
        Me.tbSubM8.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM8, "SM 8")
        Me.tbSubM8.Value = 255
        '
        'tbSubM2
        '
        Me.tbSubM2.AutoSize = False
        Me.tbSubM2.BackColor = System.Drawing.Color.Black
        Me.tbSubM2.LargeChange = 10
        Me.tbSubM2.Location = New System.Drawing.Point(57, 26)
        Me.tbSubM2.Maximum = 255
        Me.tbSubM2.Name = "tbSubM2"
        Me.tbSubM2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM2.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM2.TabIndex = 31
        Me.tbSubM2.TickFrequency = 20
        Me.tbSubM2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM2, "SM 2")
        Me.tbSubM2.Value = 255
        '
        'tbSubM7
        '
        Me.tbSubM7.AutoSize = False
        Me.tbSubM7.BackColor = System.Drawing.Color.Black
        Me.tbSubM7.LargeChange = 10
        Me.tbSubM7.Location = New System.Drawing.Point(307, 26)
        Me.tbSubM7.Maximum = 255
        Me.tbSubM7.Name = "tbSubM7"
        Me.tbSubM7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM7.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM7.TabIndex = 36
        Me.tbSubM7.TickFrequency = 20
        Me.tbSubM7.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM7, "SM 7")
        Me.tbSubM7.Value = 255
        '
        'tbSubM6
        '
        Me.tbSubM6.AutoSize = False
        Me.tbSubM6.BackColor = System.Drawing.Color.Black
        Me.tbSubM6.LargeChange = 10
        Me.tbSubM6.Location = New System.Drawing.Point(257, 26)
        Me.tbSubM6.Maximum = 255
        Me.tbSubM6.Name = "tbSubM6"
        Me.tbSubM6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM6.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM6.TabIndex = 35
        Me.tbSubM6.TickFrequency = 20
        Me.tbSubM6.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM6, "SM 6")
        Me.tbSubM6.Value = 255
        '
        'tbSubM3
        '
        Me.tbSubM3.AutoSize = False
        Me.tbSubM3.BackColor = System.Drawing.Color.Black
        Me.tbSubM3.LargeChange = 10
        Me.tbSubM3.Location = New System.Drawing.Point(107, 26)
        Me.tbSubM3.Maximum = 255
        Me.tbSubM3.Name = "tbSubM3"
        Me.tbSubM3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM3.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM3.TabIndex = 32
        Me.tbSubM3.TickFrequency = 20
        Me.tbSubM3.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM3, "SM 3")
        Me.tbSubM3.Value = 255
        '
        'tbSubM4
        '
        Me.tbSubM4.AutoSize = False
        Me.tbSubM4.BackColor = System.Drawing.Color.Black
        Me.tbSubM4.LargeChange = 10
        Me.tbSubM4.Location = New System.Drawing.Point(157, 26)
        Me.tbSubM4.Maximum = 255
        Me.tbSubM4.Name = "tbSubM4"
        Me.tbSubM4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM4.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM4.TabIndex = 33
        Me.tbSubM4.TickFrequency = 20
        Me.tbSubM4.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM4, "SM 4")
        Me.tbSubM4.Value = 255
        '
        'tbSubM5
        '
        Me.tbSubM5.AutoSize = False
        Me.tbSubM5.BackColor = System.Drawing.Color.Black
        Me.tbSubM5.LargeChange = 10
        Me.tbSubM5.Location = New System.Drawing.Point(207, 26)
        Me.tbSubM5.Maximum = 255
        Me.tbSubM5.Name = "tbSubM5"
        Me.tbSubM5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM5.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM5.TabIndex = 34
        Me.tbSubM5.TickFrequency = 20
        Me.tbSubM5.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM5, "SM 5")
        Me.tbSubM5.Value = 255
        '
        'tbSubM1
        '
        Me.tbSubM1.AutoSize = False
        Me.tbSubM1.BackColor = System.Drawing.Color.Black
        Me.tbSubM1.LargeChange = 10
        Me.tbSubM1.Location = New System.Drawing.Point(7, 26)
        Me.tbSubM1.Maximum = 255
        Me.tbSubM1.Name = "tbSubM1"
        Me.tbSubM1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbSubM1.Size = New System.Drawing.Size(45, 155)
        Me.tbSubM1.TabIndex = 30
        Me.tbSubM1.TickFrequency = 20
        Me.tbSubM1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tbSubM1, "SM 1")
        Me.tbSubM1.Value = 255
        '
        'gbIndependent
        '
        Me.gbIndependent.Controls.Add(Me.chkSM2)
        Me.gbIndependent.Controls.Add(Me.chkSM3)
        Me.gbIndependent.Controls.Add(Me.chkSM4)
        Me.gbIndependent.Controls.Add(Me.chkSM5)
        Me.gbIndependent.Controls.Add(Me.chkSM6)
        Me.gbIndependent.Controls.Add(Me.chkSM7)
        Me.gbIndependent.Controls.Add(Me.chkSM8)
        Me.gbIndependent.Controls.Add(Me.chkSM1)
        Me.gbIndependent.Enabled = False
        Me.gbIndependent.ForeColor = System.Drawing.Color.DarkKhaki
        Me.gbIndependent.Location = New System.Drawing.Point(4, 201)
        Me.gbIndependent.Name = "gbIndependent"
        Me.gbIndependent.Size = New System.Drawing.Size(393, 42)
        Me.gbIndependent.TabIndex = 85
        Me.gbIndependent.TabStop = False
        Me.gbIndependent.Text = "   I  n  d  e  p  e  n  d  e  n  t "
        Me.ToolTip1.SetToolTip(Me.gbIndependent, "Faders Independent of 'Master'")
        '
        'chkSM2
        '
        Me.chkSM2.AutoSize = True
        Me.chkSM2.Checked = True
        Me.chkSM2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM2.ForeColor = System.Drawing.Color.White
        Me.chkSM2.Location = New System.Drawing.Point(63, 19)
        Me.chkSM2.Name = "chkSM2"
        Me.chkSM2.Size = New System.Drawing.Size(15, 14)
        Me.chkSM2.TabIndex = 72
        Me.chkSM2.UseVisualStyleBackColor = True
        '
        'chkSM3
        '
        Me.chkSM3.AutoSize = True
        Me.chkSM3.Checked = True
        Me.chkSM3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM3.ForeColor = System.Drawing.Color.White
        Me.chkSM3.Location = New System.Drawing.Point(113, 19)
        Me.chkSM3.Name = "chkSM3"
        Me.chkSM3.Size = New System.Drawing.Size(15, 14)
        Me.chkSM3.TabIndex = 71
        Me.chkSM3.UseVisualStyleBackColor = True
        '
        'chkSM4
        '
        Me.chkSM4.AutoSize = True
        Me.chkSM4.Checked = True
        Me.chkSM4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM4.ForeColor = System.Drawing.Color.White
        Me.chkSM4.Location = New System.Drawing.Point(163, 19)
        Me.chkSM4.Name = "chkSM4"
        Me.chkSM4.Size = New System.Drawing.Size(15, 14)
        Me.chkSM4.TabIndex = 70
        Me.chkSM4.UseVisualStyleBackColor = True
        '
        'chkSM5
        '
        Me.chkSM5.AutoSize = True
        Me.chkSM5.Checked = True
        Me.chkSM5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM5.ForeColor = System.Drawing.Color.White
        Me.chkSM5.Location = New System.Drawing.Point(213, 19)
        Me.chkSM5.Name = "chkSM5"
        Me.chkSM5.Size = New System.Drawing.Size(15, 14)
        Me.chkSM5.TabIndex = 69
        Me.chkSM5.UseVisualStyleBackColor = True
        '
        'chkSM6
        '
        Me.chkSM6.AutoSize = True
        Me.chkSM6.Checked = True
        Me.chkSM6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSM6.ForeColor = System.Drawing.Color.White
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
