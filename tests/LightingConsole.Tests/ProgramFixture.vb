Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program as its start command does, on a UI thread of its own, answers its message
''' boxes and input boxes, and runs each test step on that thread.
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    ''' <summary>The stand-in DMX device sits on this port, the options' own, for the whole run.</summary>
    Public Const DevicePort As Short = 1
    Private ReadOnly dialogTexts As New List(Of String)
    ''' <summary>Answers for the next input boxes; Nothing cancels one.</summary>
    Public ReadOnly InputAnswers As New Queue(Of String)
    ''' <summary>Answers for the next message boxes; OK when empty.</summary>
    Public ReadOnly MessageAnswers As New Queue(Of DialogResult)
    ''' <summary>Paths for the next file dialogs.</summary>
    Public ReadOnly FileAnswers As New Queue(Of String)
    Private main As Form

    Public Sub New()
        Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT", CStr(DevicePort))
        Dim ui As New Thread(AddressOf RunProgram)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim limit As Date = Now.AddSeconds(90)
        Do Until main IsNot Nothing AndAlso Run(Function() main.Visible AndAlso CType(main, frmMain).sHistory(5) IsNot Nothing)
            If Now > limit Then Throw New TimeoutException("The program did not start")
            Thread.Sleep(100)
            main = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
        Loop
    End Sub

    Private Sub RunProgram()
        Dim answerer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf AnswerDialogs
        answerer.Start()
        Global.LightingConsole.My.MyApplication.Main(New String() {})
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                SyncLock dialogTexts
                    dialogTexts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = If(MessageAnswers.Count > 0, MessageAnswers.Dequeue(), DialogResult.OK)
                End SyncLock
            ElseIf f.Visible AndAlso FileAnswers.Count > 0 AndAlso f.Controls.Cast(Of Control)().Any(Function(c) c.GetType().Name = "MWFFileView") Then
                ' A file dialog: type the next answer and press its Open or Save button.
                f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileAnswers.Dequeue()
                ' Pressed after this tick returns, so that a prompt it raises is answered too.
                Dim press As Button = f.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save"))
                f.BeginInvoke(New Action(AddressOf press.PerformClick))
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                Dim ok As Button = f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK")
                f.BeginInvoke(New Action(AddressOf ok.PerformClick))
            ElseIf f.GetType() Is GetType(Form) AndAlso f.Visible AndAlso f.Controls.OfType(Of TextBox)().Any() Then
                SyncLock dialogTexts
                    Dim answer As String = If(InputAnswers.Count > 0, InputAnswers.Dequeue(), Nothing)
                    dialogTexts.Add(f.Controls.OfType(Of Label)().First().Text)
                    f.Controls.OfType(Of TextBox)().First().Text = answer
                    f.DialogResult = If(answer Is Nothing, DialogResult.Cancel, DialogResult.OK)
                End SyncLock
            End If
        Next
    End Sub

    ''' <summary>The texts of the message and input boxes shown so far.</summary>
    Public Function Shown() As List(Of String)
        SyncLock dialogTexts
            Return New List(Of String)(dialogTexts)
        End SyncLock
    End Function

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(main.Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        main.Invoke(a)
    End Sub

    ''' <summary>Waits, with the program running, until the condition holds on its thread.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until Run(condition)
            If Now > limit Then Throw New TimeoutException("Condition not met")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Puts the shipped cue list back and the faders on bank 1.</summary>
    Public Sub ResetCueList()
        Run(Sub()
                Forms.frmCueList.mnuDeleteNullCols.Checked = False
                Forms.frmCueList.loadCueList(sysDrive & sysDir & "Cue_Default.xml")
                Forms.frmMain.chkBsync.Checked = True
                Forms.frmMain.upDateBank(1)
            End Sub)
    End Sub

    ''' <summary>Raises a control's event the way Windows Forms does, through its On... method.</summary>
    Public Shared Sub Fire(ByVal target As Object, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>Clicks a control through its own OnClick, visible or not.</summary>
    Public Shared Sub Click(ByVal c As Control)
        Fire(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Presses and releases a mouse button on a control or tool strip item.</summary>
    Public Shared Sub Press(ByVal target As Object, ByVal button As MouseButtons)
        Fire(target, "OnMouseDown", Mouse(button))
        Fire(target, "OnMouseUp", Mouse(button))
    End Sub

    Public Shared Function Mouse(ByVal button As MouseButtons, Optional ByVal clicks As Integer = 1) As MouseEventArgs
        Return New MouseEventArgs(button, clicks, 1, 1, 0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class


Friend Module Program
    ''' <summary>The program's forms on its own thread (use inside Run).</summary>
    Public ReadOnly Property Forms As Global.LightingConsole.My.MyProject.MyForms
        Get
            Return Global.LightingConsole.My.MyProject.Forms
        End Get
    End Property
End Module

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
