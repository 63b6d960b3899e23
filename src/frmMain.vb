' Drives the main window's startup: its Load handler runs a fixed sequence and stamps the time of
' each finished step into sHistory. It sets the fader counts and the data folder path, draws the
' form, hooks the toolbar text boxes, and opens the command console. It then loads the default cue
' file, sets the faders, shows the output monitor and calls startDMX. Finally it copies the
' history into the console's list. Double-clicking the form makes it opaque again.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    Dim i, indx As Short
    Dim afader, bfader As Short
    Dim DMXlevel As Short
    Dim mix As Single
	Dim mSliders() As TrackBar
    ''' <summary>
    ''' Holds 17 entries, indexes 0 to 16. Load writes entries 0 to 3 and 5, and because the array
    ''' is Public, other code can write to it as well.
    ''' </summary>
    Public sHistory(16) As String
#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent creates every designer control, so nothing that touches a control may
	''' run before it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are disposed only on an explicit Dispose. When Disposing is False, the
		' managed objects are left alone and only the base class cleans up.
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
	Public WithEvents MSComm1 As AxMSCommLib.AxMSComm
    Public WithEvents _txtLevel_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtChanLabel_0 As System.Windows.Forms.TextBox
    Public WithEvents _cmdBump_0 As System.Windows.Forms.Button
	''' <summary>
	''' These compatibility arrays group indexed controls such as _cmdBump_0, so one handler can
	''' serve them all and tell them apart by index.
	''' </summary>
	Public WithEvents cmdBump As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents txtChanLabel As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtLevel As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents pbBankB As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblBankEnd As System.Windows.Forms.Label
    Friend WithEvents lblBankBeg As System.Windows.Forms.Label
    Friend WithEvents mnuRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsCueUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsCueNo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsCueDwn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsCueLbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents pbBubbleDn As System.Windows.Forms.PictureBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents tsBankLbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsBankL As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBankR As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBank As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tbBank As System.Windows.Forms.TrackBar
    Friend WithEvents chkBsync As System.Windows.Forms.CheckBox
    Friend WithEvents tsCueDesc As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsddBtn As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsPercent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsFade As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsFadelen As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsFadeLbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsCountdown As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents pbBubbleUp As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim n As Short

        sHistory(0) = "--- frmMain->Load " & Now
        ' 16 faders a bank: tBar_0..15 are bank A, tBar_16..31 bank B.
        mainFaders = 16
        cueFaders = 16
        tsPercent.Tag = "255"
        ' The data files ship in the data folder beside the program.
        sysDrive = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        ' GetDirectoryName returns no trailing separator, so sysDir starts and ends with one.
        ' Joining sysDrive, sysDir and "Cue_Default.xml" then gives the program folder, "data" and
        ' the file name, separated correctly.
        sysDir = IO.Path.DirectorySeparatorChar & "data" & IO.Path.DirectorySeparatorChar
        drawMainForm()
        ' A press or double-click on a toolbar box reaches its hosted TextBox (under Mono only that).
        AddHandler tsBank.TextBox.DoubleClick, AddressOf tsBank_DoubleClick
        AddHandler tsCueNo.TextBox.DoubleClick, AddressOf tsCueNo_DoubleClick
        AddHandler tsCueDesc.TextBox.DoubleClick, AddressOf tsCueDesc_DoubleClick1
        AddHandler tsFadelen.TextBox.MouseDown, AddressOf tsFadelen_MouseDown
        sHistory(1) = "--- frmMain->drawMainForm complete, " & Now
        ' Showing the console runs its Load: options, fader patch, submasters and dgv3Cues rows.
        frmRun.Show()
        sHistory(2) = "--- frmMain->Command Console loaded, " & Now
        ' This runs after the console is shown, so whatever the console's Load prepared already
        ' exists when the default cue file is read.
        frmCueList.loadCueList(sysDrive & sysDir & "Cue_Default.xml")
        sHistory(3) = "--- frmMain->Cue_Default loaded, " & Now
        ' Scene B on the bank-B faders.
        setFaders(True, mainFaders)
        ' Level changes update the Output Monitor's bars, so it is loaded before any output.
        OutputMonitor.Show()
        ' This is called last among the startup steps, after the faders are set and the monitor is
        ' open.
        startDMX()
        sHistory(5) = "--- frmMain->startDMX complete, " & Now
        ' Entries never assigned are Nothing, which VB compares equal to "", so they are skipped.
        ' With entries 0 to 3 and 5 set, five lines reach the list and index 4 is passed over.
        ' Only indexes up to 14 are examined.
        For n = 0 To 14
            If sHistory(n) <> "" Then frmRun.lbHistory.Items.Add(sHistory(n))
        Next
    End Sub

    Private Sub frmMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        ' back to solid state from transparent state
        Me.Opacity = 1
        ' Color.Empty turns off the key colour, so no pixel is drawn see-through.
        Me.TransparencyKey = Color.Empty
    End Sub
End Class
