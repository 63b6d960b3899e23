' Drives the main fader window through its own controls and checks both what it shows and the
' program's shared arrays: tbar and tbarB for scene levels, dmxdata for output, and iOffset for
' the bank. Each test runs its steps through p.Run. Controls are worked by raising their protected
' handlers with ProgramFixture.Fire, Click or Press. Every class in the "Program" collection
' receives the same ProgramFixture, so state carries from test to test. For that reason some tests
' finish by returning to bank 1 or reloading the patch. An expected output level is the fader
' level times the master factor, rounded as Int(x + 0.5).
Imports System.IO

<Collection("Program")>
Public Class MainWindowTests
    Private ReadOnly p As ProgramFixture

    ''' <summary>
    ''' xUnit passes in the fixture shared by the "Program" collection, so every test here works on
    ''' the same running program.
    ''' </summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
    End Sub

    ''' <summary>
    ''' Setting TrackBar.Value raises ValueChanged but not Scroll, so the Scroll handler is raised
    ''' by hand to act like a user drag.
    ''' </summary>
    Private Shared Sub Scroll(ByVal bar As TrackBar, ByVal level As Integer)
        bar.Value = level
        ProgramFixture.Fire(bar, "OnScroll", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub BankBFaderChangesOnlySceneBAndItsLevelBox()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  ' On bank 2 the fader holds channel 22 of scene B.
                  main.upDateBank(2)
                  ' The snapshot lets the test show that a scene-B fader leaves the output
                  ' untouched until a cut; Assert.Equal compares the two arrays element by
                  ' element.
                  Dim before As Byte() = CType(dmxdata.Clone(), Byte())
                  ' tBar_21 is the sixth bar of the lower row, which runs over indices 16..31 (the
                  ' start test reads "1" on label 16). With bank 2's offset of 16 it lands on 5 +
                  ' 16 = 21, which is channel 22.
                  Scroll(main.tBar_21, 77)
                  Assert.Equal(77, CInt(tbarB(21)))
                  Assert.Equal(77, main.tBar_21.Value)
                  Assert.Equal("77", main.txtLevel(21).Text)
                  Assert.Equal(before, dmxdata)
                  ' A cut brings bank 2's scene B up into scene A.
                  ProgramFixture.Click(Forms.frmRun.cmdCut)
                  Assert.Equal(77, CInt(tbar(21)))
                  ' Scene A output is the level times gMaster, rounded: at gMaster 0.5 this gives
                  ' Int(38.5 + 0.5) = 39.
                  Assert.Equal(CInt(Int(77 * gMaster + 0.5)), CInt(dmxdata(21)))
                  ' Returns to bank 1 so that later tests in the shared program start from offset
                  ' 0.
                  main.upDateBank(1)
              End Sub)
    End Sub

    <Fact>
    Public Sub PatchedChannelFollowsItsFader()
        p.Run(Sub()
                  Dim patch As DataGridView = Forms.frmRun.dgvFaderPatch
                  ' Fader 3 also drives channels 20 and 40, outside bank 1; a double-click on the grid rebuilds the patch.
                  patch("Chan", 1).Value = 40
                  patch("Fader", 1).Value = 3
                  patch("Chan", 0).Value = 20
                  patch("Fader", 0).Value = 3
                  ' Row and column 0 of the grid, the cell the test has just written.
                  ProgramFixture.Fire(patch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                  ' The monitor bar at index 3 belongs to the next fader, so it must not move when
                  ' fader 3 moves.
                  Dim bar4 As Integer = Forms.OutputMonitor.ProgBar_03.Value
                  Scroll(Forms.frmMain.tBar_2, 99)
                  ' tbar index 19 is channel 20 and dmxdata index 39 is channel 40, the two
                  ' patched channels.
                  Assert.Equal(99, CInt(tbar(19)))
                  Assert.Equal(99, CInt(dmxdata(19)))
                  Assert.Equal(99, CInt(dmxdata(39)))
                  Assert.Equal(bar4, Forms.OutputMonitor.ProgBar_03.Value)
                  ' Reloading the assignments and rebuilding the patch removes this test's patch,
                  ' so later tests see the default one.
                  Forms.frmRun.loadFAssigns()
                  ProgramFixture.Fire(patch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
              End Sub)
    End Sub

    <Fact>
    Public Sub BumpButtonsFlashOrLatch()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  ' The master fader runs 0..255, so the factor lies between 0 and 1.
                  Dim master As Single = Forms.frmRun.GMfader.Value / 255
                  Scroll(main.tBar_4, 100)
                  ' A left press flashes the channel to full, still scaled by the master.
                  ProgramFixture.Fire(main.cmdBump(4), "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(CInt(Int(255 * master + 0.5)), CInt(dmxdata(4)))
                  ' On release the output drops back to the fader's own level, and tbar keeps 100
                  ' throughout.
                  ProgramFixture.Fire(main.cmdBump(4), "OnMouseUp", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(100, CInt(tbar(4)))
                  Assert.Equal(CInt(Int(100 * master + 0.5)), CInt(dmxdata(4)))
                  ' A right press latches: 100 goes to full, then full goes to 0.
                  ProgramFixture.Press(main.cmdBump(4), MouseButtons.Right)
                  Assert.Equal(255, CInt(tbar(4)))
                  ProgramFixture.Press(main.cmdBump(4), MouseButtons.Right)
                  Assert.Equal(0, CInt(tbar(4)))
                  Assert.Equal(0, CInt(dmxdata(4)))
                  Assert.Equal("0", main.txtLevel(4).Text)
                  ' On bank 2 a lower bump latches its own scene-B channel, 18.
                  main.upDateBank(2)
                  ' Lower-row bumps are numbered from 1000, so 1001 is the second one. On bank 2
                  ' it maps to 1 + 16 = 17, which is channel 18.
                  ProgramFixture.Press(main.cmdBump(1001), MouseButtons.Right)
                  Assert.Equal(255, CInt(tbarB(17)))
                  main.upDateBank(1)
              End Sub)
    End Sub

    <Fact>
    Public Sub BanksMoveTheFadersLabelsAndCueListHighlight()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  Dim header As DataGridViewCellStyle = Forms.frmCueList.dgvCues.Columns("1").HeaderCell.Style
                  ' The level is written straight into tbar so that, once bank 2 is reached, the
                  ' first fader must show channel 17's 42.
                  tbar(16) = 42
                  ' Right mouse on the left arrow goes up a bank.
                  ProgramFixture.Press(main.tsBankL, MouseButtons.Right)
                  Assert.Equal(16, CInt(iOffset))
                  Assert.Equal("17", main.lblBankBeg.Text)
                  Assert.Equal("32", main.lblBankEnd.Text)
                  Assert.Equal("17", main.txtChanLabel(16).Text)
                  Assert.Equal("42", main.txtLevel(0).Text)
                  Assert.Equal(42, main.tBar_0.Value)
                  Assert.Equal("17", Forms.OutputMonitor.lblChan(0).Text)
                  ' Away from bank 1, the cue list header of column "1" changes to BlanchedAlmond;
                  ' back on bank 1 it is IndianRed.
                  Assert.Equal(Color.BlanchedAlmond, header.BackColor)
                  ' A typed bank and a double-click, then the middle button back to 1.
                  main.tsBank.Text = "3"
                  ' Typing alone does not change the bank; the double-click applies it, so bank 3
                  ' gives offset (3 - 1) * 16 = 32.
                  ProgramFixture.Fire(main.tsBank.TextBox, "OnDoubleClick", EventArgs.Empty)
                  Assert.Equal(32, CInt(iOffset))
                  Assert.Equal("33", main.lblBankBeg.Text)
                  ProgramFixture.Press(main.tsBankL, MouseButtons.Middle)
                  Assert.Equal(0, CInt(iOffset))
                  Assert.Equal(Color.IndianRed, header.BackColor)
                  ' The right arrow and the bank slider, then the left arrow back down.
                  ProgramFixture.Press(main.tsBankR, MouseButtons.Left)
                  Assert.Equal(16, CInt(iOffset))
                  ' Slider value 5 gives offset (5 - 1) * 16 = 64.
                  main.tbBank.Value = 5
                  ProgramFixture.Fire(main.tbBank, "OnScroll", EventArgs.Empty)
                  Assert.Equal(64, CInt(iOffset))
                  Assert.Equal("B5", main.lblBank.Text)
                  ' A wheel notch steps one bank its way.
                  ProgramFixture.Fire(main.tbBank, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 120))
                  Assert.Equal(80, CInt(iOffset))
              End Sub)
        ' This second run starts from the first run's offset of 80; the negative notch takes it
        ' back to 64.
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  ProgramFixture.Fire(main.tbBank, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 1, 1, -120))
                  Assert.Equal(64, CInt(iOffset))
                  ProgramFixture.Press(main.tsBankL, MouseButtons.Left)
                  Assert.Equal(48, CInt(iOffset))
                  ProgramFixture.Press(main.tsBankL, MouseButtons.Middle)
                  Assert.Equal("1", main.lblBankBeg.Text)
                  ' A bank out of 1..32 falls back to 1.
                  main.tsBank.Text = "300"
                  Assert.Equal("1", main.tsBank.Text)
                  main.tsBank.Text = "0"
                  Assert.Equal("1", main.tsBank.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub PercentSwitchesTheLevelBoxes()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  Scroll(main.tBar_6, 127)
                  main.tsPercent.PerformClick()
                  ' 127 / 2.55 is about 49.8, shown as "50".
                  Assert.Equal("50", main.txtLevel(6).Text)
                  main.tsPercent.PerformClick()
                  Assert.Equal("127", main.txtLevel(6).Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub FaderHeadersTakeColoursAndSaveAndLoad()
        ' The file is deleted first so that the first save has to create it. The second file is
        ' well-formed XML with the wrong root, used to provoke the error message checked at the
        ' end.
        Dim file As String = Path.Combine(Path.GetTempPath(), "faderHeads_test.xml")
        Dim other As String = Path.Combine(Path.GetTempPath(), "faderHeads_other.xml")
        IO.File.Delete(file)
        IO.File.WriteAllText(other, "<?xml version=""1.0""?><Other><Fader><F>0</F></Fader></Other>")
        p.Run(Sub()
                  Dim label As TextBox = Forms.frmMain.txtChanLabel(2)
                  label.ForeColor = Color.Yellow
                  ProgramFixture.Fire(label, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  ' From yellow, a double-click sets the label's text to DimGray.
                  Assert.Equal(Color.DimGray, label.ForeColor)
                  ' Right-click picks a back colour; a light one gets black text.
                  Forms.frmRun.clrDlg.Color = Color.LightYellow
                  ProgramFixture.Fire(label, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Right))
                  ' The colours are compared through ToArgb because Color equality also compares
                  ' names, and a colour read back may carry only ARGB.
                  Assert.Equal(Color.LightYellow.ToArgb(), label.BackColor.ToArgb())
                  Assert.Equal(Color.Black, label.ForeColor)
                  label.Text = "Spot"
                  ' Queues the path that the program's file dialog receives through the fixture;
                  ' each save and each load takes one entry.
                  p.FileAnswers.Enqueue(file)
                  Forms.frmMain.mnuSaveFaderInfo.PerformClick()
                  label.Text = "x"
                  label.BackColor = Color.Teal
                  p.FileAnswers.Enqueue(file)
                  Forms.frmMain.mnuLoadFaderInfo.PerformClick()
                  Assert.Equal("Spot", label.Text)
                  Assert.Equal(Color.LightYellow.ToArgb(), label.BackColor.ToArgb())
                  ' A loaded colour toggles as a set one; a label of the bottom row toggles itself.
                  label.ForeColor = Color.Yellow
                  ' A fresh save holding the yellow text is loaded straight from its path, to show
                  ' that a loaded colour toggles the same way.
                  IO.File.Delete(file)
                  p.FileAnswers.Enqueue(file)
                  Forms.frmMain.mnuSaveFaderInfo.PerformClick()
                  Forms.frmMain.loadFaderInfo(file)
                  ProgramFixture.Fire(label, "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  Assert.Equal(Color.DimGray, label.ForeColor)
                  ProgramFixture.Fire(Forms.frmMain.txtChanLabel(18), "OnMouseDoubleClick", ProgramFixture.Mouse(MouseButtons.Left, 2))
                  Assert.Equal(Color.Yellow, Forms.frmMain.txtChanLabel(18).ForeColor)
                  Assert.Equal(Color.DimGray, label.ForeColor)
                  ' A file with the wrong root changes nothing, so the label keeps "Spot".
                  Forms.frmMain.loadFaderInfo(other)
                  Assert.Equal("Spot", label.Text)
              End Sub)
        ' p.Shown() returns the messages the program displayed during the runs.
        Assert.Contains("Selected XML file is not valid for Main Fader settings", p.Shown())
    End Sub
End Class
