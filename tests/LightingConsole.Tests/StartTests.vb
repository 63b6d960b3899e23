<Collection("Program")>
Public Class StartTests
    Private ReadOnly p As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
    End Sub

    <Fact>
    Public Sub StartsBehindTheLicenceCheckWithFadersAndLog()
        p.Run(Sub()
                  Assert.True(Forms.frmRun.Visible)
                  Assert.Equal(16, CInt(mainFaders))
                  Assert.Equal("16", Forms.frmMain.txtChanLabel(15).Text)
                  Assert.Equal("1", Forms.frmMain.txtChanLabel(16).Text)
                  Assert.True(Forms.frmMain.cmdBump(15).Visible And Forms.frmMain.cmdBump(1015).Visible)
                  Dim log As String() = Forms.frmRun.lbHistory.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
                  Assert.Contains(log, Function(l) l.StartsWith("--- frmMain->Load"))
                  Assert.Contains(log, Function(l) l.StartsWith("--- FrmRun->GetOptions() complete"))
                  Assert.Contains(log, Function(l) l.StartsWith("DISABLED"))
                  ' No registration here: the check leaves the port at 0 and the master off.
                  Assert.Equal(0, CInt(PortNumber))
                  Assert.False(Forms.frmRun.GMfader.Enabled)
                  Assert.Equal("Command Console, Master fader & DMX output disabled", Forms.frmRun.Text)
              End Sub)
        Assert.Contains(p.Shown(), Function(m) m.StartsWith("Verdict - Opening registry"))
    End Sub
End Class
