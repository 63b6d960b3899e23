' Declares the form's shared state (datasets, a cue stopwatch, the input device and channel, and
' window-handle arrays) alongside designer controls. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component list only when called with Disposing
' true.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmRun
	Inherits System.Windows.Forms.Form
	Public dsXMLa As New DataSet
    Public dsXMLf As New DataSet
    Dim dsPatchxml As New DataSet
    Public stopWatchCues As New Stopwatch
    ''' <summary>
    ''' A VB array's bound is its last index, so this holds nine buttons, indexed 0 to 8.
    ''' </summary>
    Public smBtns(8) As Button

    Private m_nCurrInputDevice As Short = 0

    Private m_nCurrInputChannel As Short = 0

   
    ''' <summary>
    ''' Each side gets four handles, indexed 0 to 3.
    ''' </summary>
    Private m_hWndVuMeterLeft(3) As IntPtr
    Private m_hWndVuMeterRight(3) As IntPtr
    ''' <summary>
    ''' Bound 51 gives 52 band handles, indexed 0 to 51.
    ''' </summary>
    Private m_hWndSpectrumBands(51) As IntPtr

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are released only on an explicit dispose, but the base Dispose call below
		' runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Public WithEvents TimerWatch As System.Windows.Forms.Timer
	Public WithEvents timerChase As System.Windows.Forms.Timer
    Public WithEvents cmdFullOn As System.Windows.Forms.Button
    Public WithEvents PictFullOn As System.Windows.Forms.PictureBox
    Public WithEvents cmdBlackout As System.Windows.Forms.Button
    Public WithEvents pictBlackout As System.Windows.Forms.PictureBox
    Public WithEvents gbMaster As System.Windows.Forms.GroupBox
    Public WithEvents TimerCues As System.Windows.Forms.Timer
    Public WithEvents OptChase As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents cmdFlash As System.Windows.Forms.Button
#End Region
End Class
