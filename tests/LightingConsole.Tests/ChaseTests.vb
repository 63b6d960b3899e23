<Collection("Program")>
Public Class ChaseTests
    Private ReadOnly p As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
        p.ResetCueList()
        p.Run(Sub()
                  Forms.frmRun.numUDBeg.Value = 1
                  Forms.frmRun.numUDend.Value = 4
                  Forms.frmRun.numUDCeiling.Value = 200
                  Forms.frmRun.chkChaseHot.Checked = True
              End Sub)
    End Sub

    Private Shared Function Out(ByVal n As Integer) As Integer()
        Return dmxdata.Take(n).Select(Function(b) CInt(b)).ToArray()
    End Function

    <Fact>
    Public Sub CueChaseStepsTheFourChosenCues()
        p.InputAnswers.Enqueue("1") : p.InputAnswers.Enqueue("16") : p.InputAnswers.Enqueue("3")
        p.Run(Sub()
                  Forms.frmCueList.mnuNewCueList.PerformClick()
                  Dim run As frmRun = Forms.frmRun
                  run.OptChaseCue.Checked = True
                  Assert.False(run.timerChase.Enabled)
                  run.OptChaseOff.Checked = True
              End Sub)
        Assert.Contains("This chase requires 4 or more rows in your Cuelist", p.Shown())
        p.ResetCueList()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  Dim cues As DataGridView = Forms.frmCueList.dgvCues
                  For Each pick As Integer() In {New Integer() {1, 2}, New Integer() {2, 3}, New Integer() {3, 0}, New Integer() {4, 1}}
                      cues.CurrentCell = cues(0, pick(1))
                      ProgramFixture.Fire(run.Controls.Find("txtCue" & pick(0), True)(0), "OnClick", EventArgs.Empty)
                  Next
                  Assert.Equal("3", run.txtCue1.Text)
                  run.OptChaseCue.Checked = True
                  Assert.True(run.timerChase.Enabled)
              End Sub)
        ' The second step puts cue 4 out (channel 2 full), the third cue 1.
        p.WaitFor(Function() Forms.frmRun.txtCue2.BackColor = Color.NavajoWhite)
        p.Run(Sub() Assert.Equal(CInt(Int(255 * Forms.frmRun.GMfader.Value / 255)), CInt(dmxdata(1))))
        p.WaitFor(Function() Forms.frmRun.txtCue3.BackColor = Color.NavajoWhite)
        p.Run(Sub()
                  Assert.Equal(CInt(Int(200 * Forms.frmRun.GMfader.Value / 255)), CInt(dmxdata(1)))
                  Forms.frmRun.OptChaseOff.Checked = True
                  Assert.False(Forms.frmRun.timerChase.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub PresetChaseWalksOnesAndZerosAndTempoSetsTheTimer()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.rb2.Checked = True
                  run.numUDfloor.Value = 20
                  run.rb_tFull.Checked = True
                  run.OptChasePreset.Checked = True
                  Assert.True(run.TimerWatch.Enabled)
                  run.rb_tH.Checked = True
                  Assert.Equal(CInt(chaseTime * 2), run.TimerWatch.Interval)
                  run.rb_t2X.Checked = True
                  Assert.Equal(CInt(chaseTime / 2), run.TimerWatch.Interval)
              End Sub)
        ' Walk 1-0's: neighbours alternate between the ceiling and the floor.
        p.WaitFor(Function() Out(4).SequenceEqual({200, 20, 200, 20}) OrElse Out(4).SequenceEqual({20, 200, 20, 200}))
        p.Run(Sub()
                  Forms.frmRun.numUDfloor.Value = 0
                  Forms.frmRun.OptChaseOff.Checked = True
                  Assert.False(Forms.frmRun.TimerWatch.Enabled)
                  Forms.frmRun.rb_tFull.Checked = True
                  Forms.frmRun.rb1.Checked = True
              End Sub)
    End Sub

    <Fact>
    Public Sub EachPresetChaseFollowsItsRuleBetweenFloorAndCeiling()
        Dim pick As Action(Of RadioButton) = Sub(rb) p.Run(Sub() rb.Checked = True)
        p.Run(Sub()
                  Forms.frmRun.numUDfloor.Value = 10
                  Forms.frmRun.rb_tFull.Checked = True
                  chaseTime = 100
                  Forms.frmRun.OptChasePreset.Checked = True
              End Sub)
        ' Random: every level falls between the floor and the ceiling, and they differ.
        pick(Forms.frmRun.rb1)
        p.WaitFor(Function() tbar.Take(4).Distinct().Count() > 1 AndAlso tbar.Take(4).All(Function(v) v >= 10 AndAlso v <= 200))
        For i As Integer = 1 To 5
            Threading.Thread.Sleep(150)
            p.Run(Sub() Assert.All(tbar.Take(4), Sub(v) Assert.InRange(v, 10, 200)))
        Next
        ' Stagger: a wave a third of the range apart on each channel, wrapping to 0 at the ceiling.
        pick(Forms.frmRun.rb3)
        p.WaitFor(Function() tbar.Take(4).SequenceEqual(New Byte() {0, 63, 126, 189}))
        ' Sawtooth: all channels step together by the increment.
        pick(Forms.frmRun.rb5)
        Dim level As Integer
        p.WaitFor(Function()
                      level = tbar(0)
                      Return tbar.Take(4).Distinct().Count() = 1
                  End Function)
        p.WaitFor(Function() tbar.Take(4).Distinct().Count() = 1 AndAlso Math.Abs(CInt(tbar(0)) - level) = 4)
        ' Smooth: neighbours move in opposite directions about the middle of the range (105).
        pick(Forms.frmRun.rb7)
        p.WaitFor(Function() tbar(0) <> tbar(1) AndAlso CInt(tbar(0)) + tbar(1) = 210 AndAlso tbar(2) = tbar(0) AndAlso tbar(3) = tbar(1))
        p.Run(Sub()
                  Forms.frmRun.OptChaseOff.Checked = True
                  Forms.frmRun.numUDfloor.Value = 0
                  Forms.frmRun.rb1.Checked = True
              End Sub)
    End Sub

    <Fact>
    Public Sub TapSetsTheChaseTimeAndShowsItsBpm()
        p.Run(Sub() ProgramFixture.Click(Forms.frmRun.btnTap))
        Threading.Thread.Sleep(600)
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.btnTap)
                  Assert.InRange(chaseTime, 550.0F, 1500.0F)
                  Assert.Equal("Tap " & Str(Int(60000 / chaseTime + 0.5)) & " bpm", Forms.frmRun.lblSync.Text)
                  ' Watch with no DJ time and no state file: 2000 ms, 30 bpm.
                  Dim computer As String = Forms.frmRun.cboComputers.Text
                  Forms.frmRun.cboComputers.Text = ""
                  chaseDJtime = 0
                  Forms.frmRun.rb_watch.Checked = True
                  Assert.Equal(2000, Forms.frmRun.TimerWatch.Interval)
                  Forms.frmRun.TimerWatch.Stop()
                  Forms.frmRun.rb_tap.Checked = True
                  Forms.frmRun.cboComputers.Text = computer
              End Sub)
    End Sub

    <Fact>
    Public Sub IdleChasePutsTheIdleCueOut()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  ' The idle cue acts on the chase range only.
                  run.numUDBeg.Value = 1
                  run.numUDend.Value = 2
                  run.txtIdleCcue.Text = "3"
                  ProgramFixture.Click(run.btnCIdleCue)
                  Array.Clear(dmxdata, 0, 4)
                  run.OptChaseIdle.Checked = True
                  Dim full As Integer = CInt(Int(255 * run.GMfader.Value / 255))
                  Assert.Equal({full, 0, 0, 0}, Out(4))
                  run.OptChaseOff.Checked = True
                  run.numUDend.Value = 16
              End Sub)
    End Sub

    <Fact>
    Public Sub WatchedFolderChasesByTheGenreAndTempoItReads()
        ' The share of computer "tmp/lcwatch" is //tmp/lcwatch/belvelio, a local folder here.
        Dim share As String = "/tmp/lcwatch/belvelio"
        Dim file As String = share & "/LastState.XML"
        If IO.Directory.Exists("/tmp/lcwatch") Then IO.Directory.Delete("/tmp/lcwatch", True)
        Dim watch As Action = Sub() p.Run(Sub()
                                              Forms.frmRun.OptChaseOff.Checked = True
                                              Forms.frmRun.OptChaseWatch.Checked = True
                                          End Sub)
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.btnDomain)
                  ProgramFixture.Click(Forms.frmRun.btnComputer)
                  Forms.frmRun.cboComputers.Text = "tmp/lcwatch"
              End Sub)
        watch()
        Assert.Contains("Unable to find public 'belvelio' directory on  selected computer, see 'Log'.", p.Shown())
        ' A preset chase's tick, such as one during that message, leaves its flag set.
        p.Run(Sub() bPreset = True)
        ' The console creates the missing state file, stopped, and replaces a stale one; it waits.
        IO.Directory.CreateDirectory(share)
        watch()
        Assert.Contains("<Running>Stopped</Running>", IO.File.ReadAllText(file))
        IO.File.SetLastWriteTime(file, Now.AddHours(-2))
        watch()
        p.Run(Sub()
                  Assert.True(Forms.frmRun.TimerWatch.Enabled)
                  Assert.Equal("waiting pws", Forms.frmRun.lblComputer.Text)
                  Assert.Contains(Forms.frmRun.lbHistory.Items.Cast(Of String), Function(h) h.StartsWith("Expired Watchfile updated (120 minutes)"))
              End Sub)
        Dim state As Action(Of String, String, Integer) =
            Sub(running, genre, tempo)
                IO.File.WriteAllText(file, "<?xml version='1.0' standalone='yes' ?><LastState><Running>" & running & "</Running><Genre>" & genre &
                    "</Genre><MID>0</MID><Tempo>" & tempo & "</Tempo><PlayOrder>0</PlayOrder></LastState>")
            End Sub
        ' The DJ program plays Tango at 120 bpm: the waiting watch chases, every chase channel at
        ' one level, stepping down together.
        state("Playing", "Tango", 120)
        p.WaitFor(Function() Forms.frmRun.lblGenre.Text = "Tango" AndAlso Forms.frmRun.TimerWatch.Interval = 500)
        Dim level As Byte
        p.WaitFor(Function()
                      level = dmxdata(0)
                      Return Out(4).Distinct().Count() = 1 AndAlso level > 0
                  End Function)
        p.WaitFor(Function() Out(4).Distinct().Count() = 1 AndAlso dmxdata(0) < level)
        ' A new state in the file changes the chase and its speed.
        state("Playing", "Foxtrot", 60)
        p.WaitFor(Function() Forms.frmRun.lblGenre.Text = "Foxtrot" AndAlso Forms.frmRun.TimerWatch.Interval = 1000)
        ' Rumba with the master at 0: the chase goes dark, but for channel 2, held by the second
        ' row of the patch.
        Dim gm As Integer
        p.Run(Sub()
                  gm = Forms.frmRun.GMfader.Value
                  Forms.frmRun.GMfader.Value = 0
                  tPatch(3) = 1 : tPatch(5) = 1
                  tbar(1) = 50 : tbarBU(1) = 50
              End Sub)
        state("Playing", "Rumba", 120)
        p.WaitFor(Function() Forms.frmRun.lblGenre.Text = "Rumba")
        Threading.Thread.Sleep(1200)
        p.Run(Sub()
                  Assert.True(tbar(1) > 0)
                  Assert.Equal({0, CInt(tbar(1)), 0, 0}, Out(4))
                  Forms.frmRun.GMfader.Value = gm
                  Array.Clear(tPatch, 0, 6)
              End Sub)
        ' Stopped, with a genre: the watch idles, and the Current State panel shows it.
        state("Stopped", "Tango", 120)
        p.WaitFor(Function() Forms.frmRun.lblStatus.Text = "Stopped")
        Threading.Thread.Sleep(2500)
        p.Run(Sub()
                  Forms.frmRun.tc.SelectedTab = Forms.frmRun.tabChase
                  Assert.True(Forms.frmRun.gbDDJ.Visible)
                  Assert.Equal(idleCueValues.Take(16), tbar.Take(16))
              End Sub)
        ' A change noticed just before the watch is left stays behind for no later chase. The wait
        ' holds the program's thread, so that no watch tick takes the change first.
        p.Run(Sub()
                  state("Playing", "Tango", 120)
                  Dim limit As Date = Now.AddSeconds(10)
                  Do Until bWatchChanged Or Now > limit
                      Threading.Thread.Sleep(50)
                  Loop
                  Assert.True(bWatchChanged)
                  Forms.frmRun.OptChaseOff.Checked = True
                  Assert.False(bWatchChanged)
              End Sub)
    End Sub

End Class
