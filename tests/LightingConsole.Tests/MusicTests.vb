' Loads a song by simulating a file drop, fills the trigger grid dgvMedia from an XML file with
' the same name beside the song, and runs the triggers against the player and the cue timers.
' xUnit creates the class anew for each test. The constructor therefore resets the cue list each
' time and rewrites an empty song with a three-row trigger file: bubble up, fade to cue 3, stop.
' Tests drop the song, act inside p.Run, and poll with p.WaitFor while TimerMusic and TimerCues
' work through the rows.
Imports System.IO

<Collection("Program")>
Public Class MusicTests
    Private ReadOnly p As ProgramFixture
    Private ReadOnly song As String = Path.Combine(Path.GetTempPath(), "lcsong.mp3")

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
        p.ResetCueList()
        ' The song file is written empty.
        IO.File.WriteAllText(song, "")
        IO.File.WriteAllText(Path.ChangeExtension(song, "xml"), "<NewDataSet>" &
            "<Cue><Num>1</Num><Description>up</Description><EFX>bubble up</EFX><BegTime>0</BegTime><EndTime>0.6</EndTime><Trigger>musictime</Trigger><FadeIn>0</FadeIn><Cue>0</Cue><mMod>-</mMod></Cue>" &
            "<Cue><Num>2</Num><Description>cue 3</Description><EFX>cue</EFX><BegTime>0.8</BegTime><EndTime>1.4</EndTime><Trigger>musictime</Trigger><FadeIn>0.2</FadeIn><Cue>3</Cue><mMod>-</mMod></Cue>" &
            "<Cue><Num>3</Num><Description>end</Description><EFX>stop</EFX><BegTime>1.6</BegTime><EndTime>3</EndTime><Trigger>musictime</Trigger><FadeIn>0</FadeIn><Cue>0</Cue><mMod>-</mMod></Cue>" &
            "</NewDataSet>")
    End Sub

    Private Sub Drop(ByVal file As String)
        ' The drop carries one path under FileDrop, as a file dragged from the shell would.
        p.Run(Sub() ProgramFixture.Fire(Forms.frmRun.txtFileName, "OnDragDrop",
                  New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)))
    End Sub

    <Fact>
    Public Sub DroppedSongLoadsItsTriggersAndSavesThem()
        Drop(song)
        p.Run(Sub()
                  Assert.Equal(song, Forms.frmRun.wmp1.URL)
                  Assert.Equal("cue 3", CStr(Forms.frmRun.dgvMedia("Description", 1).Value))
                  ' The drop leaves the first trigger as the file has it.
                  Assert.Equal(0.6F, CSng(Forms.frmRun.dgvMedia("EndTime", 0).Value))
                  Assert.Equal("-", CStr(Forms.frmRun.dgvMedia("mMod", 0).Value))
                  ' The trigger file is deleted so that the save must create it again, along with
                  ' the schema file checked below.
                  IO.File.Delete(Path.ChangeExtension(song, "xml"))
                  Forms.frmRun.dgvMedia("Description", 1).Value = "changed"
                  ProgramFixture.Click(Forms.frmRun.btnXML_SavM)
              End Sub)
        Assert.True(IO.File.Exists(Path.Combine(Path.GetTempPath(), "lcsong_schema.xml")))
        ' A second drop must read back the saved file, edited description included.
        Drop(song)
        p.Run(Sub() Assert.Equal("changed", CStr(Forms.frmRun.dgvMedia("Description", 1).Value)))
        ' With no song there is nothing to save to, and the trigger rows are cleared.
        p.Run(Sub()
                  Forms.frmRun.wmp1.URL = ""
                  ProgramFixture.Click(Forms.frmRun.btnXML_SavM)
                  Assert.Equal(1, Forms.frmRun.dgvMedia.RowCount)
              End Sub)
        Assert.Contains("Please add music before building music cues!", p.Shown())
        ' A song with no trigger file of its own takes the default one; a file with no rows is refused.
        Dim other As String = Path.Combine(Path.GetTempPath(), "lcother.mp3")
        Drop(other)
        p.Run(Sub() Assert.Equal("Cue 1", CStr(Forms.frmRun.dgvMedia("Description", 0).Value)))
        ' A trigger file with no rows is refused with an "Error loading cue data." message.
        IO.File.WriteAllText(Path.ChangeExtension(other, "xml"), "<NewDataSet></NewDataSet>")
        Drop(other)
        Assert.Contains(p.Shown(), Function(m) m.StartsWith("Error loading cue data."))
        IO.File.Delete(Path.ChangeExtension(other, "xml"))
    End Sub

    <Fact>
    Public Sub RunWalksTheTriggersInTurnAndStops()
        Drop(song)
        p.Run(Sub()
                  ' Scene A holds cue index 0 and scene B cue index 1 before the run starts from
                  ' the first row.
                  loadSceneA(0)
                  loadSceneB(1)
                  Forms.frmRun.dgvMedia.CurrentCell = Forms.frmRun.dgvMedia(0, 0)
                  ProgramFixture.Fire(Forms.frmRun.btnEnableMT, "OnClick", EventArgs.Empty)
                  Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, Forms.frmRun.wmp1.playState)
              End Sub)
        ' Row 1 bubbles scene B up, row 2 fades to cue 3, row 3 stops the run.
        p.WaitFor(Function() CBool(Forms.frmRun.dgvMedia("mTag", 0).Value))
        p.WaitFor(Function() CBool(Forms.frmRun.dgvMedia("mTag", 1).Value))
        p.WaitFor(Function() Not Forms.frmRun.TimerMusic.Enabled AndAlso Forms.frmRun.lblTriggerStatus.Text = "Programmed Stop")
        p.WaitFor(Function() Not Forms.frmRun.TimerCues.Enabled)
        p.Run(Sub()
                  ' Row 1 of dgv3Cues shows cue 3 after the second trigger's fade.
                  Assert.Equal("3", CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub TriggerAndEffectListsSetTheRowAndItsDefaults()
        Drop(song)
        p.Run(Sub()
                  Dim g As DataGridView = Forms.frmRun.dgvMedia
                  g.CurrentCell = g(0, 1)
                  ' A Beg of 90 seconds, which the trigger change below turns into a wall time.
                  g("BegTime", 1).Value = 90
                  Forms.frmRun.cboTrigger.SelectedItem = "WallTime"
                  Assert.Equal("WallTime", CStr(g("Trigger", 1).Value))
                  Assert.Equal(0.0F, CSng(g("EndTime", 1).Value))
                  ' A wall-time row's mMod becomes now plus Beg; the ±3 s range allows for run
                  ' time.
                  Assert.InRange(CDate(g("mMod", 1).Value), Now.AddSeconds(87), Now.AddSeconds(93))
                  Forms.frmRun.DateTimePicker1.Value = New Date(2026, 12, 24, 20, 0, 0)
                  ' The picker time plus Beg: 20:00:00 + 90 s = 20:01:30.
                  Assert.Equal(New Date(2026, 12, 24, 20, 1, 30), CDate(g("mMod", 1).Value))
                  Forms.frmRun.cboEFX.SelectedItem = "Flash"
                  Assert.Equal("Level=150 , Repeat=05, Interval=50", CStr(g("mMod", 1).Value))
                  Assert.Equal(0.0F, CSng(g("FadeIn", 1).Value))
                  Forms.frmRun.cboEFX.SelectedItem = "Mic"
                  Assert.Equal("Mic Sensitive=4", CStr(g("mMod", 1).Value))
                  Assert.Equal(0.0F, CSng(g("Cue", 1).Value))
                  ' Double-clicking the Cue cell loads that cue; Beg takes the player's position.
                  g("Cue", 1).Value = 3
                  ' Column 8 is the Cue column; cue 3 puts channel 1 at 255 and channel 2 at 0.
                  ProgramFixture.Fire(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(8, 1))
                  Assert.Equal(CByte(255), dmxdata(0))
                  Assert.Equal(CByte(0), dmxdata(1))
                  Forms.frmRun.wmp1.Ctlcontrols.play()
                  Forms.frmRun.wmp1.Ctlcontrols.currentPosition = 12.34
                  ' Under Mono a real double-click opens the cell's editor first; leaving the cell keeps the time.
                  g.CurrentCell = g(4, 1)
                  g.BeginEdit(True)
                  ProgramFixture.Fire(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(4, 1))
                  g.CurrentCell = g(0, 1)
                  ' 12.34 is stored with one decimal as 12.3.
                  Assert.Equal(12.3F, CSng(g("BegTime", 1).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub RunTakesWallAndMusicTimeAndEachEffect()
        Dim show As String = Path.Combine(Path.GetTempPath(), "lcshow.mp3")
        ' Builds one trigger row with Cue 0; row 1 then swaps in cue 3 by replacing only the inner
        ' Cue element, because the outer opening tag is not followed by "0".
        Dim row As Func(Of Integer, String, String, Single, Single, String, String) =
            Function(n, efx, trigger, beg, en, mmod) "<Cue><Num>" & n & "</Num><Description>r</Description><EFX>" & efx &
                "</EFX><BegTime>" & beg & "</BegTime><EndTime>" & en & "</EndTime><Trigger>" & trigger &
                "</Trigger><FadeIn>0</FadeIn><Cue>0</Cue><mMod>" & mmod & "</mMod></Cue>"
        ' A wall-time row with End 0, as the trigger list gives it, runs its effect (cue 3).
        IO.File.WriteAllText(Path.ChangeExtension(show, "xml"), "<NewDataSet>" &
            row(1, "cue", "walltime", 0, 0, CStr(Now.AddSeconds(1))).Replace("<Cue>0</Cue>", "<Cue>3</Cue>") &
            row(2, "pause", "musictime", 0.5, 3, "-") &
            row(3, "start mp", "walltime", 0, 5, CStr(Now.AddSeconds(4))) &
            row(4, "flash", "musictime", 1, 4, "Level=200 , Repeat=02, Interval=300") &
            row(5, "flash", "musictime", 1.5, 3, "Level=abc") &
            row(6, "mic", "musictime", 2, 3.5, "Mic Sensitive=4") &
            row(7, "cut mp", "musictime", 4, 9, "-") & "</NewDataSet>")
        Drop(show)
        p.Run(Sub()
                  Forms.frmRun.dgvMedia.CurrentCell = Forms.frmRun.dgvMedia(0, 0)
                  ProgramFixture.Click(Forms.frmRun.btnEnableMT)
                  ' Pause holds the run and the player; pressed again, both go on.
                  ProgramFixture.Click(Forms.frmRun.btnTrigPause)
                  Assert.False(Forms.frmRun.TimerMusic.Enabled)
                  Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, Forms.frmRun.wmp1.playState)
                  ProgramFixture.Click(Forms.frmRun.btnTrigPause)
                  Assert.True(Forms.frmRun.TimerMusic.Enabled)
              End Sub)
        ' Each effect leaves its mark while it runs: the player paused, the bank flashed, the mic chase on.
        Dim seen As New HashSet(Of String)
        ' Effects overlap in time, so each poll records any effect whose mark is visible. "start
        ' mp" counts only after a pause has been seen, and 40 is passed as the wait limit.
        p.WaitFor(Function()
                      If Forms.frmRun.wmp1.playState = WMPLib.WMPPlayState.wmppsPaused Then seen.Add("pause")
                      If seen.Contains("pause") AndAlso Forms.frmRun.wmp1.playState = WMPLib.WMPPlayState.wmppsPlaying Then seen.Add("start mp")
                      ' The flash sets all of bank 1 (channels 1..16) to row 4's level 200 and
                      ' leaves channel 17 at 0.
                      If dmxdata(0) = 200 AndAlso dmxdata(15) = 200 AndAlso dmxdata(16) = 0 Then seen.Add("flash")
                      If Forms.frmRun.OptChaseMic.Checked Then seen.Add("mic")
                      Return Not Forms.frmRun.TimerMusic.Enabled AndAlso Forms.frmRun.lblTriggerStatus.Text.StartsWith("Finished")
                  End Function, 40)
        Assert.Equal({"flash", "mic", "pause", "start mp"}, seen.OrderBy(Function(x) x))
        p.Run(Sub()
                  Assert.Equal(3, Forms.frmRun.wmp1.settings.volume)
                  Assert.Equal("Finished, processing complete. At your service.", Forms.frmRun.lblTriggerStatus.Text)
                  Assert.DoesNotContain(Forms.frmRun.lbHistory.Items.Cast(Of String), Function(h) h.StartsWith("Error in TriggerOut"))
                  ' Every one of the seven rows is marked done.
                  For i As Integer = 0 To 6
                      Assert.True(CBool(Forms.frmRun.dgvMedia("mTag", i).Value))
                  Next
                  Assert.Contains("#1 - InTrigger EFX Cue 3", Forms.frmRun.lbHistory.Items.Cast(Of String))
                  ProgramFixture.Click(Forms.frmRun.btnReset)
                  ' Reset clears the done marks and moves back to the first row.
                  Assert.False(CBool(Forms.frmRun.dgvMedia("mTag", 4).Value))
                  Assert.Equal(0, Forms.frmRun.dgvMedia.CurrentRow.Index)
                  ' Stop ends a run at once, paused or not.
                  ProgramFixture.Click(Forms.frmRun.btnEnableMT)
                  ProgramFixture.Click(Forms.frmRun.btnTrigPause)
                  ProgramFixture.Click(Forms.frmRun.btnEnableMT)
                  Assert.Equal("Run", Forms.frmRun.btnEnableMT.Text)
                  Assert.False(Forms.frmRun.TimerMusic.Enabled)
                  Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, Forms.frmRun.wmp1.playState)
              End Sub)
    End Sub
End Class
