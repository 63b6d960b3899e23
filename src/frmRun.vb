' Partial Windows Forms class that declares the controls of a run window and the private state
' behind them. Every control field is WithEvents, so any method with a Handles clause for it is
' bound when the field is assigned and unbound when it is replaced. Besides the controls, the form
' keeps Windows Media Player playlist references, three pairs of trigger in/out times, tap-timing
' values for the master, and Short row and barrier counters for the chaser. All of this state is
' per form instance and shared by every member of the class.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Unlike the other controls, this group box is created with New when the form object is
    ''' constructed, so it exists before any designer setup runs; assigning a new instance later
    ''' moves its Handles bindings to that instance.
    ''' </summary>
    Friend WithEvents gbBELVELIO As New System.Windows.Forms.GroupBox
    Friend WithEvents gbPresets As System.Windows.Forms.GroupBox
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents gbMax As System.Windows.Forms.GroupBox
    Friend WithEvents numUDCeiling As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_tQ As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tH As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tFull As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents timerBubble As System.Windows.Forms.Timer
    Friend WithEvents rbSC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbSC1 As System.Windows.Forms.RadioButton
    Friend WithEvents gbRun As System.Windows.Forms.GroupBox
    Friend WithEvents gbInstantCue As System.Windows.Forms.GroupBox
    Friend WithEvents txtIC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIC4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIC3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIC2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIC5 As System.Windows.Forms.TextBox
    Friend WithEvents gbComputer As System.Windows.Forms.GroupBox
    Friend WithEvents cboComputers As System.Windows.Forms.ComboBox
    Friend WithEvents cboDomains As System.Windows.Forms.ComboBox
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveKeys As System.Windows.Forms.Button
    Friend WithEvents gbSoundIn As System.Windows.Forms.GroupBox
    Friend WithEvents cboLine As System.Windows.Forms.ComboBox
    Friend WithEvents cboDevice As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblWatch As System.Windows.Forms.Label
    Friend WithEvents gbCues As System.Windows.Forms.GroupBox
    Friend WithEvents lblPrev As System.Windows.Forms.Label
    Friend WithEvents lblB As System.Windows.Forms.Label
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents NumUpDownHoldB As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownFadeB As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBankAhot As System.Windows.Forms.CheckBox
    Friend WithEvents dgv3Cues As System.Windows.Forms.DataGridView
    Friend WithEvents tabLog As System.Windows.Forms.TabPage
    Friend WithEvents mFader As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mChan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mMod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkTriggerHelp As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbBuild As System.Windows.Forms.GroupBox
    Friend WithEvents cboEFX As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrigger As System.Windows.Forms.ComboBox
    Friend WithEvents gbMastered As System.Windows.Forms.GroupBox
    Friend WithEvents btnComputer As System.Windows.Forms.Button
    Friend WithEvents btnDomain As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numUDMend As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUDMbeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbTest As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetAll As System.Windows.Forms.Button
    Friend WithEvents numUDsetAll As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIdleCcue As System.Windows.Forms.TextBox
    Friend WithEvents btnCIdleCue As System.Windows.Forms.Button
#End Region

#Region "Fields"
    ''' <summary>
    ''' The Windows Media Player COM interfaces below start as Nothing and must be assigned before
    ''' any member is called on them.
    ''' </summary>
    Dim PlyLstArray As WMPLib.IWMPPlaylistArray
    Dim PlyLst As WMPLib.IWMPPlaylist
    Dim selectedMedia As WMPLib.IWMPMedia

    ''' <summary>
    ''' Public, so other code in the assembly can set or read it; it is Nothing until assigned.
    ''' </summary>
    Public filePath As String


#Region "Trigger Step-wise record"
    ' For WatchTime Trigger In OUt
    Dim TriggerInET As DateTime
    ''' <summary>
    ''' In and out values are kept in matching pairs, so the elapsed span for each kind is the out
    ''' value minus its own in value, never a mix of kinds.
    ''' </summary>
    Dim TriggerOutET As DateTime
    ' For MilliSeconds Trigger In OUt between "Now" readings: 0.001 Seconds resolution
    Dim TriggerInMT As Single
    ''' <summary>
    ''' Single holds only about seven significant digits, so millisecond precision shrinks as the
    ''' stored number grows.
    ''' </summary>
    Dim TriggerOutMT As Single
    ' for WatchTime, must be a date time
    Dim TriggerInWT As DateTime
    Dim TriggerOutWT As DateTime
#End Region

#Region "Master"
    ''' <summary>
    ''' Class-level Dim fields are Private and start at False, 0 or Nothing.
    ''' </summary>
    Dim bUp As Boolean
    Dim bFlash As Boolean
    ''' <summary>
    ''' One As clause types both names, so TapFirst and TapLast are both Double and start at 0.
    ''' </summary>
    Dim TapFirst, TapLast As Double
#End Region

#Region "Chaser"
    ''' <summary>
    ''' All four cue rows are Short, which limits them to −32768 through 32767.
    ''' </summary>
    Dim cueRow1, cueRow2, cueRow3, cueRow4 As Short
    ' Cue Barrier General Purpose Counters
    Dim i As Short
    Dim j As Short
    ' Cue Barrier Variables
    Dim iFloor As Short
    Dim iMid As Short
    Dim iCeiling As Short
    ''' <summary>
    ''' The chase begin and end bounds are also Short and start at 0.
    ''' </summary>
    Dim iddjChaseBeg As Short
    Dim iddjChaseEnd As Short
    'use stopwatch for debug, diffing sequential records

#End Region

#End Region

End Class
