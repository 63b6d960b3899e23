Imports System.IO

<Collection("Program")>
Public Class MusicTests
    Private ReadOnly p As ProgramFixture
    Private ReadOnly song As String = Path.Combine(Path.GetTempPath(), "lcsong.mp3")

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
        p.ResetCueList()
        IO.File.WriteAllText(song, "")
        IO.File.WriteAllText(Path.ChangeExtension(song, "xml"), "<NewDataSet>" &
            "<Cue><Num>1</Num><Description>up</Description><EFX>bubble up</EFX><BegTime>0</BegTime><EndTime>0.6</EndTime><Trigger>musictime</Trigger><FadeIn>0</FadeIn><Cue>0</Cue><mMod>-</mMod></Cue>" &
            "<Cue><Num>2</Num><Description>cue 3</Description><EFX>cue</EFX><BegTime>0.8</BegTime><EndTime>1.4</EndTime><Trigger>musictime</Trigger><FadeIn>0.2</FadeIn><Cue>3</Cue><mMod>-</mMod></Cue>" &
            "<Cue><Num>3</Num><Description>end</Description><EFX>stop</EFX><BegTime>1.6</BegTime><EndTime>3</EndTime><Trigger>musictime</Trigger><FadeIn>0</FadeIn><Cue>0</Cue><mMod>-</mMod></Cue>" &
            "</NewDataSet>")
    End Sub

    Private Sub Drop(ByVal file As String)
        p.Run(Sub() ProgramFixture.Fire(Forms.frmRun.txtFileName, "OnDragDrop",
                  New DragEventArgs(New DataObject("FileNameW", New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)))
    End Sub

    <Fact>
    Public Sub DroppedSongLoadsItsTriggersAndSavesThem()
        Drop(song)
        p.Run(Sub()
                  Assert.Equal(song, Forms.frmRun.wmp1.URL)
                  Assert.Equal("cue 3", CStr(Forms.frmRun.dgvMedia("Description", 1).Value))
                  IO.File.Delete(Path.ChangeExtension(song, "xml"))
                  Forms.frmRun.dgvMedia("Description", 1).Value = "changed"
                  Forms.frmRun.btnXML_SavM.PerformClick()
                  ProgramFixture.Fire(Forms.frmRun.btnXML_SavM, "OnClick", EventArgs.Empty)
              End Sub)
        Assert.True(IO.File.Exists(Path.Combine(Path.GetTempPath(), "lcsong_schema.xml")))
        Assert.Contains("changed", IO.File.ReadAllText(Path.ChangeExtension(song, "xml")))
        ' A song with no trigger file of its own takes the default one; a file with no rows is refused.
        Dim other As String = Path.Combine(Path.GetTempPath(), "lcother.mp3")
        Drop(other)
        p.Run(Sub() Assert.Equal("Cue 1", CStr(Forms.frmRun.dgvMedia("Description", 0).Value)))
        IO.File.WriteAllText(Path.ChangeExtension(other, "xml"), "<NewDataSet></NewDataSet>")
        Drop(other)
        Assert.Contains(p.Shown(), Function(m) m.StartsWith("Error loading cue data."))
        IO.File.Delete(Path.ChangeExtension(other, "xml"))
    End Sub

    <Fact>
    Public Sub RunWalksTheTriggersInTurnAndStops()
        Drop(song)
        p.Run(Sub()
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
                  Assert.Equal("3", CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value))
              End Sub)
    End Sub
End Class
