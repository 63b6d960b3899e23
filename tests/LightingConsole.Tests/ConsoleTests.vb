' Drives the lighting console's run form and cue list through a shared ProgramFixture, then checks
' the output array dmxdata, the fader levels tbar and tbarB, and the patch table tPatch. Each test
' does its form work inside p.Run blocks. Answers for input and file dialogs are queued before the
' click that asks for them. WaitFor polls wherever a timer moves the state on, and Shown is read
' after the blocks to see which messages appeared. Because the program's globals outlive a test,
' each test puts back what it changed (master, patch, ranges, files) before it ends.
Imports System.IO

''' <summary>
''' xUnit runs every class of the "Program" collection one at a time against a single fixture
''' instance, so state left in the shared arrays by one test is seen by the next.
''' </summary>
<Collection("Program")>
Public Class ConsoleTests
    Private ReadOnly p As ProgramFixture

    ''' <summary>Each test starts on the shipped cue list and bank 1.</summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        ' xUnit builds a new instance of the class for each Fact, so the reset below runs before
        ' every test, not once per class.
        p = fixture
        p.ResetCueList()
    End Sub



    ''' <summary>
    ''' Returns the grand master as a fraction of full. GMfader at 255 gives 1 and at 128 gives
    ''' about 0.502, the factor the expected levels are scaled by.
    ''' </summary>
    Private Shared Function Master() As Single
        Return Forms.frmRun.GMfader.Value / 255
    End Function

    <Fact>
    Public Sub CrossfaderMixesScenesAAndB()
        p.Run(Sub()
                  ' The expectations below take scene A's first channel and scene B's second
                  ' channel at 255.
                  loadSceneA(2)
                  loadSceneB(3)
                  Forms.frmRun.sliderXfader.Value = 64
                  ' Setting a TrackBar's Value does not raise Scroll, so the fixture calls the
                  ' protected handler by name to run the program's mixing code.
                  ProgramFixture.Fire(Forms.frmRun.sliderXfader, "OnScroll", EventArgs.Empty)
                  Dim x As Single = 64 / 255
                  ' With the master at full and x = 64/255, A's share is Int(0.749 * 255 + 0.5) =
                  ' Int(191.5) = 191, and B's share is Int(64 + 0.5) = 64.
                  Assert.Equal(CInt(Int(Master() * (1 - x) * 255 + 0.5)), CInt(dmxdata(0)))
                  Assert.Equal(CInt(Int(Master() * x * 255 + 0.5)), CInt(dmxdata(1)))
                  ' A channel patched to fader 1 follows it.
                  tPatch(1) = 40
                  ProgramFixture.Fire(Forms.frmRun.sliderXfader, "OnScroll", EventArgs.Empty)
                  Assert.Equal(dmxdata(0), dmxdata(40))
                  tPatch(1) = 0
                  ' At 0 the crossfader gives scene A alone.
                  Forms.frmRun.sliderXfader.Value = 0
                  ProgramFixture.Fire(Forms.frmRun.sliderXfader, "OnScroll", EventArgs.Empty)
                  Assert.Equal(0, CInt(dmxdata(1)))
                  Forms.frmRun.sliderXfader.Value = 64
                  ' On bank 2 the crossfader mixes bank 2's scene B.
                  Forms.frmMain.upDateBank(2)
                  tbar(16) = 0
                  tbarB(16) = 200
                  ProgramFixture.Fire(Forms.frmRun.sliderXfader, "OnScroll", EventArgs.Empty)
                  Assert.Equal(CInt(Int(Master() * x * 200 + 0.5)), CInt(dmxdata(16)))
                  tbarB(16) = 0
              End Sub)
    End Sub

    <Fact>
    Public Sub BlackoutFullOnAndFlash()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  loadSceneA(0)
                  ProgramFixture.Click(run.cmdBlackout)
                  Assert.True(dmxdata.Take(512).All(Function(b) b = 0))
                  ProgramFixture.Click(run.cmdFullOn)
                  Assert.False(bBlackOut)
                  ' Full On puts every channel at the master's value rather than 255, so the
                  ' master still scales it.
                  Assert.True(dmxdata.Take(512).All(Function(b) b = run.GMfader.Value))
                  ProgramFixture.Click(run.cmdFullOn)
                  ' The second Full On click releases it. The expected level is the fader scaled
                  ' by the master, with a small bias added before CByte rounds.
                  Dim ngScale As Single = (run.GMfader.Value + 0.001) / 255
                  Assert.Equal(CByte(tbar(1) * ngScale), dmxdata(1))
                  ' While Flash is held, every channel is at 255 whatever the master, and
                  ' releasing it brings the faders back.
                  ProgramFixture.Fire(run.cmdFlash, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.True(dmxdata.Take(512).All(Function(b) b = 255))
                  ProgramFixture.Fire(run.cmdFlash, "OnMouseUp", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(CInt(CByte(200 * gMaster)), CInt(dmxdata(1)))
                  ' With the master below full, a released blackout puts the faders back scaled; at 0
                  ' the master puts its range out dark.
                  Dim gm As Integer = run.GMfader.Value, title As String = run.Text
                  run.GMfader.Value = 128
                  ProgramFixture.Click(run.cmdBlackout)
                  ' The second click releases the blackout. A fader at 200 with the master at 128
                  ' then comes out as CByte(100.39) = 100.
                  ProgramFixture.Click(run.cmdBlackout)
                  Assert.Equal(CInt(CByte(tbar(1) * 128 / 255)), CInt(dmxdata(1)))
                  run.GMfader.Value = 0
                  ProgramFixture.Fire(run.GMfader, "OnScroll", EventArgs.Empty)
                  Assert.Equal(0, CInt(dmxdata(1)))
                  run.GMfader.Value = gm
                  ' Scrolling back at the saved master rebuilds the output, so the next test does
                  ' not start dark.
                  ProgramFixture.Fire(run.GMfader, "OnScroll", EventArgs.Empty)
                  run.Text = title
              End Sub)
    End Sub

    <Fact>
    Public Sub CutShowControlAndFadeBoxes()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.tc.SelectedTab = run.tabShow
                  ' Each show-control choice shows its own set of buttons. Stop hides both Auto
                  ' and Cut.
                  run.rbSC1.Checked = True
                  Assert.True(run.cmdGo.Visible And run.cmdCut.Visible)
                  run.rbSC2.Checked = True
                  Assert.True(run.cmdAuto.Visible And Not run.cmdGo.Visible)
                  run.rbSCstop.Checked = True
                  Assert.False(run.cmdAuto.Visible Or run.cmdCut.Visible)
                  ' Cut: scene B (cue 2) becomes A at once and the next cue comes up in B.
                  Forms.frmCueList.dgvCues.CurrentCell = Forms.frmCueList.dgvCues(0, 0)
                  loadSceneA(0)
                  loadSceneB(1)
                  ProgramFixture.Click(run.cmdCut)
                  ' Cue 2 holds channel 1 at 128. After Cut it is scene A, and the output is that
                  ' level times the master, rounded.
                  Assert.Equal(128, CInt(tbar(0)))
                  Assert.Equal(CInt(Int(128 * Master() + 0.5)), CInt(dmxdata(0)))
                  ' Row 1 of dgv3Cues is scene A and row 2 is scene B, so Cut has moved cue 2 up
                  ' and fetched cue 3.
                  Assert.Equal("2", CStr(run.dgv3Cues("Cue", 1).Value))
                  Assert.Equal("3", CStr(run.dgv3Cues("Cue", 2).Value))
                  ' The fade and hold boxes write back to their cues.
                  run.NumUpDownFade.Value = 7
                  run.NumUpDownHoldB.Value = 4
                  Assert.Equal(7D, CDec(Forms.frmCueList.dgvCues("Fade", 1).Value))
                  Assert.Equal(4D, CDec(Forms.frmCueList.dgvCues("Hold", 2).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub GoHoldsForTheHoldTimeWhenHoldIsTicked()
        Dim nextCue As String = ""
        p.Run(Sub()
                  Dim cues As DataGridView = Forms.frmCueList.dgvCues
                  ' Short fades and one-second holds on the first four cues let the cue timer
                  ' finish within WaitFor's time.
                  For r As Integer = 0 To 3
                      cues("Fade", r).Value = 0.3
                      cues("Hold", r).Value = 1
                  Next
                  cues.CurrentCell = cues(0, 0)
                  loadSceneA(0)
                  Forms.frmRun.chkHold.Checked = True
                  ProgramFixture.Click(Forms.frmRun.cmdGo)
                  ' Scene B's cue is read before the timer moves it, to check later that it was
                  ' bubbled up into A.
                  nextCue = CStr(Forms.frmRun.dgv3Cues("Cue", 2).Value)
              End Sub)
        p.WaitFor(Function() bHolding)
        ' While holding, the hold label counts down from a positive time.
        p.Run(Sub() Assert.True(CSng(Forms.frmRun.lblTimeHold.Text) > 0))
        p.WaitFor(Function() Not Forms.frmRun.TimerCues.Enabled)
        p.Run(Sub()
                  Forms.frmRun.chkHold.Checked = False
                  Assert.False(bHolding)
                  ' The next cue has bubbled up into scene A.
                  Assert.Equal(nextCue, CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub AutoRunsFromTheStartCueToTheEndCueAndWrapsWithLoop()
        Dim auto As Action(Of Boolean) = Sub(wrap) p.Run(Sub()
                                                             Dim cues As DataGridView = Forms.frmCueList.dgvCues
                                                             For r As Integer = 0 To 3
                                                                 cues("Fade", r).Value = 0.2
                                                                 cues("Hold", r).Value = 0
                                                             Next
                                                             ' Auto runs only between the start cue and the end
                                                             ' cue, here cues 2 and 3.
                                                             Forms.frmRun.txtStartCue.Text = "2"
                                                             Forms.frmRun.txtEndCue.Text = "3"
                                                             Forms.frmRun.chkLoop.Checked = wrap
                                                             cues.CurrentCell = cues(0, 1)
                                                             loadSceneA(1)
                                                             ' Emptying scene B's cue number makes Auto fetch the
                                                             ' cue that follows scene A's cue.
                                                             Forms.frmRun.dgv3Cues("Cue", 2).Value = ""
                                                             ProgramFixture.Click(Forms.frmRun.cmdAuto)
                                                         End Sub)
        Dim sceneA As Func(Of String) = Function() CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value)
        ' Scene B empty: Auto fetches the cue after cue 2. Without Loop, cue 3 is the last one.
        auto(False)
        p.WaitFor(Function() Not Forms.frmRun.TimerCues.Enabled)
        ' The pause checks that the timer stays stopped at the end cue, rather than only pausing
        ' between cues.
        Threading.Thread.Sleep(500)
        p.Run(Sub()
                  Assert.False(Forms.frmRun.TimerCues.Enabled)
                  Assert.Equal("3", sceneA())
                  ' Cue 3 holds channel 1 at full, so the output is 255 scaled by the master.
                  Assert.Equal(CByte(255 * Forms.frmRun.GMfader.Value / 255), dmxdata(0))
                  ProgramFixture.Click(Forms.frmRun.cmdAuto)
              End Sub)
        ' With Loop: after cue 3 the run wraps to the start cue.
        auto(True)
        p.WaitFor(Function() sceneA() = "3")
        ' Seeing 3 and then 2 in scene A shows the loop wrapped from the end cue back to the start
        ' cue.
        p.WaitFor(Function() sceneA() = "2")
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.cmdAuto)
                  Assert.Equal("Auto", Forms.frmRun.cmdAuto.Text)
                  Assert.False(Forms.frmRun.TimerCues.Enabled)
                  Forms.frmRun.chkLoop.Checked = False
              End Sub)
    End Sub

    <Fact>
    Public Sub ScenesLoadAndSaveIntoCues()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  Dim cues As DataGridView = Forms.frmCueList.dgvCues
                  ' Typing a cue number into scene A's row and pressing Scene A loads that cue.
                  ' Cue 3 has channel 3 at full.
                  run.dgv3Cues("Cue", 1).Value = "3"
                  ProgramFixture.Click(run.cmdSceneA)
                  Assert.Equal(255, CInt(tbar(2)))
                  ' A name typed into scene A's row and double-clicked renames its cue.
                  run.dgv3Cues("cCueName", 1).Value = "Odd ones"
                  ' The double-click acts on the current cell, so the cell is set on scene A's row
                  ' before the event is raised.
                  run.dgv3Cues.CurrentCell = run.dgv3Cues(5, 1)
                  ProgramFixture.Fire(run.dgv3Cues, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  Assert.Equal("Odd ones", CStr(cues("ShowName", 2).Value))
                  tbar(2) = 17
                  run.NumUpDownFade.Value = 0.5D
                  ProgramFixture.Click(run.cmdSaveA)
                  ' Channel n is saved into list column n + 3, so tbar(2), channel 3, lands in
                  ' column 6 of cue 3's row.
                  Assert.Equal(17, CInt(cues(6, 2).Value))
                  Assert.Equal(0.5D, CDec(cues("Fade", 2).Value))
                  loadSceneB(3)
                  tbarB(1) = 33
                  cues.CurrentCell = cues(0, 0)
                  ' Scene B now names cue 7, which is not in the list, while the list sits on cue
                  ' 1. Saving B must then ask for a number.
                  run.dgv3Cues("Cue", 2).Value = "7"
              End Sub)
        ' Scene B shows cue 7, not in the list, while the list is on cue 1: a number is asked; an empty answer saves nothing.
        p.InputAnswers.Enqueue("")
        p.Run(Sub() ProgramFixture.Click(Forms.frmRun.cmdSaveB))
        ' The empty answer was dequeued by the save prompt, and the list still has its four rows.
        p.Run(Sub() Assert.Equal(4, Forms.frmCueList.dgvCues.RowCount))
        p.InputAnswers.Enqueue("7")
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.cmdSaveB)
                  Dim cues As DataGridView = Forms.frmCueList.dgvCues
                  Assert.Equal(5, cues.RowCount)
                  Assert.Equal(7D, CDec(cues(0, 4).Value))
                  ' The new fifth row is numbered 7 and carries scene B's channel 2 at 33 in
                  ' column 5.
                  Assert.Equal(33, CInt(cues(5, 4).Value))
              End Sub)
        Assert.Contains("Save as Cue Number: ", p.Shown())
    End Sub

    <Fact>
    Public Sub SubmastersTakeCuesMixByModeBumpAndSaveTheirHeadings()
        Dim file As String = Path.Combine(Path.GetTempPath(), "subMHeads_test.xml")
        ' File.Delete does not fail on a missing file, so the save below always starts without an
        ' old headings file.
        IO.File.Delete(file)
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  Forms.frmCueList.dgvCues.CurrentCell = Forms.frmCueList.dgvCues(0, 2)
                  ' With the list on cue 3, a double-click takes that cue into submaster 1, headed
                  ' by its number and name.
                  ProgramFixture.Fire(run.txtSM1, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  Assert.Equal("3-Odds", run.txtSM1.Text)
                  run.clrDlg.Color = Color.Navy
                  ' A right press colours the heading with clrDlg's colour, and the text turns
                  ' white on the dark back.
                  ProgramFixture.Fire(run.txtSM1, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Right))
                  Assert.Equal(Color.Navy.ToArgb(), run.txtSM1.BackColor.ToArgb())
                  Assert.Equal(Color.White, run.txtSM1.ForeColor)
                  tbar(0) = 200
                  ' Independent: half of the cue's 255; highest: the fader's 200; lowest: half again.
                  ProgramFixture.Fire(run.tbSubM1, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  run.tbSubM1.Value = 128
                  ' Each triple is the SM box, the TP box, and the expected channel 1. The cue
                  ' gives 255 and the fader gives 200, so with the slider at 128 the three modes
                  ' give 128, 200 and 128.
                  For Each mode As Integer() In {New Integer() {1, 1, 128}, New Integer() {0, 1, 200}, New Integer() {0, 0, 128}}
                      run.chkSM1.Checked = mode(0) = 1
                      run.chkTP1.Checked = mode(1) = 1
                      ProgramFixture.Fire(run.tbSubM1, "OnScroll", EventArgs.Empty)
                      Assert.Equal(mode(2), CInt(dmxdata(0)))
                  Next
                  ' A bump toggles its own submaster, and its cue (2, at 128) follows; the others stay.
                  run.tbSubM3.Value = 64
                  ' smBtns(2) bumps submaster 2 to 255 and then back to 0. Its cue sets channel 1
                  ' at 128, and submaster 3 keeps its 64 throughout.
                  ProgramFixture.Click(run.smBtns(2))
                  Assert.Equal(255, run.tbSubM2.Value)
                  Assert.Equal(128, CInt(dmxdata(0)))
                  Assert.Equal(64, run.tbSubM3.Value)
                  ProgramFixture.Click(run.smBtns(2))
                  Assert.Equal(0, run.tbSubM2.Value)
                  Assert.Equal(0, CInt(dmxdata(0)))
                  ' A submaster with no cue mixes nothing.
                  run.txtSM4.Tag = ""
                  ProgramFixture.Click(run.smBtns(4))
                  Assert.Equal(0, CInt(dmxdata(0)))
                  ProgramFixture.Click(run.smBtns(4))
                  ' A step with no press first, as Mono's press on the track makes, mixes its own cue.
                  ProgramFixture.Fire(run.tbSubM1, "OnScroll", EventArgs.Empty)
                  Assert.Equal(128, CInt(dmxdata(0)))
                  run.txtSM4.Tag = "4"
                  run.tbSubM3.Value = 0
              End Sub)
        ' The path is queued before the click so the save dialog takes it as its answer.
        p.FileAnswers.Enqueue(file)
        p.Run(Sub()
                  Forms.frmRun.tbSubM1.Value = 128
                  ProgramFixture.Click(Forms.frmRun.btnSaveSMh)
                  ' Changing the heading and level after saving lets the load below prove it puts
                  ' them back.
                  Forms.frmRun.txtSM1.Text = "x"
                  Forms.frmRun.tbSubM1.Value = 0
              End Sub)
        p.FileAnswers.Enqueue(file)
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.btnLoadSMh)
                  Assert.Equal("3-Odds", Forms.frmRun.txtSM1.Text)
                  Assert.Equal("3", CStr(Forms.frmRun.txtSM1.Tag))
                  Assert.Equal(128, Forms.frmRun.tbSubM1.Value)
                  Assert.Equal(Color.Navy.ToArgb(), Forms.frmRun.txtSM1.BackColor.ToArgb())
                  ' A fader patch file is not a headings file. Loading it brings up the message
                  ' checked after the block.
                  Forms.frmRun.loadSMheads(sysDrive & sysDir & "faderAssigns_default.xml")
                  Forms.frmRun.loadSMheads()
              End Sub)
        Assert.Contains("Selected XML file is not valid for SubMaster Headings", p.Shown())
    End Sub

    <Fact>
    Public Sub InstantAndIdleCuesPutTheirLevelsOutOverTheirRanges()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.numUDMbeg.Value = 1
                  run.numUDMend.Value = 512
                  Forms.frmCueList.dgvCues.CurrentCell = Forms.frmCueList.dgvCues(0, 3)
                  ProgramFixture.Fire(run.txtIC2, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  Assert.Equal("4", CStr(run.txtIC2.Tag))
                  ProgramFixture.Click(run.btnIC2)
                  Assert.Equal(255, CInt(tbar(1)))
                  Assert.Equal(CInt(CByte(255 * gMaster)), CInt(dmxdata(1)))
                  Assert.Equal(0, CInt(dmxdata(0)))
                  ' The fourth instant cue, as the others, leaves a held patched channel at its level.
                  tPatch(0) = 5 : tPatch(2) = 1
                  tbar(5) = 77 : tbarBU(5) = 0
                  run.txtIC4.Tag = "4"
                  ProgramFixture.Click(run.btnIC4)
                  Assert.Equal(77, CInt(dmxdata(5)))
                  Array.Clear(tPatch, 0, 3)
                  ' A cue number out of range goes back to 1; a double-click with no cell in the list takes nothing.
                  run.txtIdleCue.Text = "100000"
                  Assert.Equal("1", run.txtIdleCue.Text)
                  Forms.frmCueList.dgvCues.CurrentCell = Nothing
                  ProgramFixture.Fire(run.txtIdleCue, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  run.txtIdleCue.Text = "3"
                  ProgramFixture.Click(run.btnMIdleCue)
                  Assert.Equal(CInt(CByte(255 * gMaster)), CInt(dmxdata(0)))
                  Assert.Equal(0, CInt(dmxdata(1)))
              End Sub)
    End Sub

    <Fact>
    Public Sub TestLevelsCycleModesAndSetAll()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.numUDsetAll.Value = 40
                  Dim seen As New List(Of String)
                  For n As Integer = 1 To 2
                      ProgramFixture.Fire(run.gbTest, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                      seen.Add(CStr(run.gbTest.Tag))
                  Next
                  Assert.Equal({"16+", "512"}, seen.ToArray())
                  ProgramFixture.Click(run.btnSetAll)
                  Assert.True(dmxdata.Take(512).All(Function(b) b = 40))
                  ProgramFixture.Fire(run.gbTest, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  ProgramFixture.Fire(run.gbTest, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  ProgramFixture.Fire(run.gbTest, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal("16+", CStr(run.gbTest.Tag))
                  tbar(20) = 1
                  run.numUDsetAll.Value = 90
                  ProgramFixture.Click(run.btnSetAll)
                  Assert.Equal(90, CInt(tbar(15)))
                  Assert.Equal(1, CInt(tbar(20)))
                  Assert.Equal(40, CInt(dmxdata(20)))
              End Sub)
    End Sub

    <Fact>
    Public Sub FaderPatchLoadsSavesChecksAndHoldsDisabledChannels()
        Dim file As String = Path.Combine(Path.GetTempPath(), "faderAssigns_test.xml")
        IO.File.Delete(file)
        p.Run(Sub()
                  Dim patch As DataGridView = Forms.frmRun.dgvFaderPatch
                  ' A channel above 512 is cleared to 0 when the cell is left.
                  patch("Chan", 1).Value = 600
                  ProgramFixture.Fire(patch, "OnCellLeave", New DataGridViewCellEventArgs(1, 1))
                  Assert.Equal(0, CInt(patch("Chan", 1).Value))
                  ' Channel 5 patched and flagged: a cue leaves it at its level.
                  patch("Chan", 1).Value = 6
                  patch("Fader", 1).Value = 6
                  patch("Disable", 1).Value = True
                  ' A double-click in the patch grid applies the grid to the patch, here with
                  ' channel 6 on fader 6 flagged Disable.
                  ProgramFixture.Fire(patch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                  tbar(5) = 99
                  Forms.frmRun.numUDMbeg.Value = 1
                  Forms.frmRun.numUDMend.Value = 16
                  Forms.frmCueList.dgvCues.CurrentCell = Forms.frmCueList.dgvCues(0, 1)
                  Forms.frmRun.txtIC3.Tag = "2"
                  ProgramFixture.Click(Forms.frmRun.btnIC3)
                  ' Cue 2 sets channel 5 at 128, but the flagged channel keeps its 99 in both tbar
                  ' and the output.
                  Assert.Equal(99, CInt(tbar(5)))
                  Assert.Equal(99, CInt(dmxdata(5)))
                  Assert.Equal(128, CInt(tbar(4)))
              End Sub)
        p.FileAnswers.Enqueue(file)
        p.Run(Sub() ProgramFixture.Click(Forms.frmRun.btnSaveF))
        p.Run(Sub() Forms.frmRun.loadFAssigns())
        p.FileAnswers.Enqueue(file)
        p.Run(Sub()
                  ProgramFixture.Click(Forms.frmRun.btnLoadF)
                  ' The Disable tick survives the round trip through the saved file.
                  Assert.Equal(True, CBool(Forms.frmRun.dgvFaderPatch("Disable", 1).Value))
                  ' A file with no Patch rows is refused.
                  IO.File.WriteAllText(file, "<NewDataSet />")
                  Forms.frmRun.loadFAssigns(file)
                  Forms.frmRun.loadFAssigns()
                  ' A fader typed into the first row, above the second's, is kept when the cell is left.
                  Dim patch As DataGridView = Forms.frmRun.dgvFaderPatch
                  patch.CurrentCell = patch(0, 0)
                  patch.BeginEdit(True)
                  ' Moving the current cell commits the edit, so the fader typed in the editing
                  ' control is kept.
                  patch.EditingControl.Text = "3"
                  patch.CurrentCell = patch(1, 0)
                  Assert.Equal(3, CInt(patch("Fader", 0).Value))
                  ' The grid's new row entered and left (Mono makes rows of blanks of it), then the patch applied.
                  patch.CurrentCell = patch(0, 2)
                  patch.CurrentCell = patch(0, 0)
                  ' A row typed below a blank one takes the next slot of the patch.
                  patch("Chan", 3).Value = 300
                  patch("Fader", 3).Value = 5
                  ProgramFixture.Fire(patch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                  ' Grid rows 0 and 1 fill the first two slots of three entries each, so the row
                  ' typed below the blank one lands at entries 6 and 7. Each is stored one lower
                  ' than typed: fader 5 as 4 and channel 300 as 299.
                  Assert.Equal(4, CInt(tPatch(6)))
                  Assert.Equal(299, CInt(tPatch(7)))
                  Forms.frmRun.loadFAssigns()
                  ' Loaded again once the new row was entered, the grid shows both rows of the file and its new row.
                  Assert.Equal(3, patch.RowCount)
                  ' Each press on the new row gives a table row to type into.
                  For Each fader As Short In {3, 4}
                      Dim cell As Rectangle = patch.GetCellDisplayRectangle(0, patch.NewRowIndex, False)
                      ' The press lands two pixels inside the new row's first cell, and each press
                      ' adds a table row for the value to go into.
                      ProgramFixture.Fire(patch, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0))
                      patch.CurrentCell.Value = fader
                  Next
                  Assert.Equal(4, CInt(CType(patch.DataSource, DataTable).Rows(3)("Fader")))
                  ' So does a Tab from the last row's last cell, as the key comes to the focused grid.
                  Forms.frmRun.tc.SelectedTab = Forms.frmRun.tabPatch
                  patch.Focus()
                  patch.CurrentCell = patch(2, 3)
                  ' &H100 is the Windows key-down message, so Tab is sent through the grid's own
                  ' key handling, as a key pressed in the focused grid would be.
                  patch.PreProcessMessage(Message.Create(patch.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero))
                  patch.CurrentCell.Value = 6
                  Assert.Equal(6, CInt(CType(patch.DataSource, DataTable).Rows(4)("Fader")))
                  ' Clearing the whole patch and restoring the range leaves no patched or held
                  ' channel for later tests.
                  Array.Clear(tPatch, 0, tPatch.Length)
                  Forms.frmRun.numUDMend.Value = 512
              End Sub)
        Assert.Contains("Data error, No rows in selected file", p.Shown())
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        Dim file As String = sysDrive & sysDir & "belvelioLC_Options.xml"
        ' The shipped options file is kept as bytes and written back at the end, because saving
        ' overwrites it.
        Dim shipped As Byte() = IO.File.ReadAllBytes(file)
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.numUDCeiling.Value = 200
                  run.txtCue2.Text = "3"
                  run.txtIC4.Text = "IC four"
                  run.txtIdleCue.Text = "4"
                  run.txtIdleCcue.Text = "2.1"
                  ProgramFixture.Click(run.btnSaveKeys)
                  run.numUDCeiling.Value = 250
                  run.txtCue2.Text = "2"
                  run.txtIC4.Text = "IC4"
                  run.txtIdleCue.Text = "1"
                  ' Reading the options back after changing the form proves the saved values, not
                  ' the form's state, are what come back.
                  run.getOptions()
                  Assert.Equal(200D, run.numUDCeiling.Value)
                  Assert.Equal("3", run.txtCue2.Text)
                  Assert.Equal("IC four", run.txtIC4.Text)
                  Assert.Equal("4", run.txtIdleCue.Text)
                  Assert.Equal("2.1", run.txtIdleCcue.Text)
                  ' The shipped options go back for the next run.
                  run.numUDCeiling.Value = 250
                  run.txtCue2.Text = "2"
                  run.txtIC4.Text = "IC4"
                  run.txtIdleCue.Text = "1"
              End Sub)
        IO.File.WriteAllBytes(file, shipped)
        Assert.Contains("Option settings saved", p.Shown())
    End Sub
End Class
