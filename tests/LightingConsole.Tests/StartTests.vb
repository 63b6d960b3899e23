''' <summary>
''' Checks the program's start-up state and the path from a scene-A fader to dmxdata and the output
''' monitor, including a step raised off the UI thread, then runs a timed fade from cue 1 to cue 2.
''' The start-up test expects 16 faders per row, a start log, and the master fader and DMX output
''' disabled without a registration. Each expected output level is the fader level times GMfader /
''' 255, rounded by Int(x + 0.5). The monitor bars show that output divided by 2.55.
''' </summary>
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
                  ' Sixteen faders per row: label 15 shows "16", and label 16, the first of the
                  ' lower row, starts again at "1".
                  Assert.Equal(16, CInt(mainFaders))
                  Assert.Equal("16", Forms.frmMain.txtChanLabel(15).Text)
                  Assert.Equal("1", Forms.frmMain.txtChanLabel(16).Text)
                  Assert.True(Forms.frmMain.cmdBump(15).Visible And Forms.frmMain.cmdBump(1015).Visible)
                  Dim log As String() = Forms.frmRun.lbHistory.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
                  Assert.Contains(log, Function(l) l.StartsWith("--- frmMain->Load"))
                  Assert.Contains(log, Function(l) l.StartsWith("--- FrmRun->GetOptions() complete"))
                  Assert.Contains(log, Function(l) l.StartsWith("DISABLED"))
                  ' No registration here: the check leaves the port at 0 and the master fader disabled.
                  Assert.Equal(0, CInt(PortNumber))
                  Assert.False(Forms.frmRun.GMfader.Enabled)
                  Assert.Equal("Command Console, Master fader & DMX output disabled", Forms.frmRun.Text)
              End Sub)
        ' The registry message is shown during start-up.
        Assert.Contains(p.Shown(), Function(m) m.StartsWith("Verdict - Opening registry"))
    End Sub

    <Fact>
    Public Sub BankAFaderPutsItsLevelScaledByTheMasterIntoDmxdataAndTheMonitor()
        p.Run(Sub()
                  Dim master As Single = Forms.frmRun.GMfader.Value / 255
                  Forms.frmMain.tBar_3.Value = 200
                  ProgramFixture.Fire(Forms.frmMain.tBar_3, "OnScroll", EventArgs.Empty)
                  ' The scene level is stored at the fader index plus the bank offset.
                  Assert.Equal(200, CInt(tbar(3 + iOffset)))
                  Assert.Equal("200", Forms.frmMain.txtLevel(3).Text)
                  ' At GMfader 255 the factor is 1, so the output is Int(200.5) = 200.
                  Assert.Equal(CInt(Int(200 * master + 0.5)), CInt(dmxdata(3 + iOffset)))
                  ' CShort rounds 200 / 2.55 = 78.43 to 78 at full master.
                  Assert.Equal(CInt(CShort(200 * master / 2.55)), Forms.OutputMonitor.ProgBar_03.Value)
                  Assert.Equal(CStr(Forms.OutputMonitor.ProgBar_03.Value), Forms.OutputMonitor.lblLevel(3).Text)
                  ' Closed, the monitor shows the current levels when it is opened again.
                  Forms.OutputMonitor.Close()
                  Forms.frmMain.tBar_3.Value = 100
                  ProgramFixture.Fire(Forms.frmMain.tBar_3, "OnScroll", EventArgs.Empty)
                  Forms.frmMain.mnuOutput.PerformClick()
                  ' After reopening, 100 at full master shows 100 / 2.55 = 39.2, rounded by CInt
                  ' to 39.
                  Assert.Equal(CInt(dmxdata(3) / 2.55), Forms.OutputMonitor.ProgBar_03.Value)
              End Sub)
        ' Held down on its track, a fader steps from Mono's timer thread: the step reaches the program's own forms.
        Dim bar As TrackBar = p.Run(Function() Forms.frmMain.tBar_3)
        p.Run(Sub() bar.Value = 150)
        ' Raised from the test thread, not inside p.Run, so the handler has to carry the step back
        ' to the program's forms.
        ProgramFixture.Fire(bar, "OnScroll", EventArgs.Empty)
        ' The monitor updates later, so the test polls until the bar matches the scaled level.
        p.WaitFor(Function() Forms.OutputMonitor.ProgBar_03.Value = CShort(150 * Forms.frmRun.GMfader.Value / 255 / 2.55))
        p.Run(Sub() Assert.Equal(CInt(Int(150 * Forms.frmRun.GMfader.Value / 255 + 0.5)), CInt(dmxdata(3))))
    End Sub

    <Fact>
    Public Sub TimedFadeRunsFromTheCurrentSceneAndEndsOnTheNext()
        Dim master As Single
        p.Run(Sub()
                  master = Forms.frmRun.GMfader.Value / 255
                  Forms.frmCueList.dgvCues.CurrentCell = Forms.frmCueList.dgvCues(0, 0)
                  ' A one-second fade on the first cue makes the crossfade slow enough to sample
                  ' half way.
                  Forms.frmCueList.dgvCues("Fade", 0).Value = 1
                  loadSceneA(0)
                  ProgramFixture.Fire(Forms.frmRun.cmdGo, "OnClick", EventArgs.Empty)
              End Sub)
        ' Cue 1 has channel 1 at 255, cue 2 at 128: half way the level lies between them.
        p.WaitFor(Function() Forms.frmRun.sliderXfader.Value < 190)
        ' Both bounds sit one inside the two cues' scaled levels, so a level still at either end
        ' fails.
        p.Run(Sub() Assert.InRange(CInt(dmxdata(0)), CInt(128 * master) + 1, CInt(255 * master) - 1))
        p.WaitFor(Function() Not Forms.frmRun.TimerCues.Enabled)
        p.Run(Sub()
                  ' When TimerCues stops, row 1 of dgv3Cues holds cue 2.
                  Assert.Equal("2", CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value))
                  ' All 16 bank-1 channels end at cue 2's 128, and the output is scaled by the
                  ' master.
                  For ch As Integer = 0 To 15
                      Assert.Equal(128, CInt(tbar(ch)))
                      Assert.Equal(CInt(Int(128 * master + 0.5)), CInt(dmxdata(ch)))
                  Next
              End Sub)
    End Sub
End Class
