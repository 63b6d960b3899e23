' Drives the cue list window, the main toolbar's cue, fade and bank controls, and the scene
' routines through the shared program fixture. Each UI step runs inside p.Run, and the checks read
' the grid, the scene level arrays tbar and tbarB, and the output array dmxdata. A prompt is
' answered by queuing text in FileAnswers or InputAnswers before the click that asks, and message
' boxes are checked afterwards through p.Shown(). The grid has four leading columns (cue number,
' fade, hold, name), then one column per DMX channel named by its number. The shipped list has
' four cues: Warm up, Half, Odds and Evens.
Imports System.IO

<Collection("Program")>
Public Class CueListTests
    Private ReadOnly p As ProgramFixture

    ''' <summary>Each test starts on the shipped cue list and bank 1.</summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
        p.ResetCueList()
    End Sub


    ''' <summary>
    ''' Shared shortcut to the cue grid; every helper and test reads cells through it as
    ''' Cues(column, row).
    ''' </summary>
    Private Shared ReadOnly Property Cues As DataGridView
        Get
            Return Forms.frmCueList.dgvCues
        End Get
    End Property

    ''' <summary>
    ''' Returns the 16 channel levels of a row, read from grid columns 4 to 19 past the four leading
    ''' columns; in the shipped 20-column list these are channels 1 to 16.
    ''' </summary>
    Private Shared Function Levels(ByVal row As Integer) As Integer()
        Return Enumerable.Range(4, 16).Select(Function(c) CInt(Cues(c, row).Value)).ToArray()
    End Function

    <Fact>
    Public Sub SavesLoadsAndMakesNewCueLists()
        Dim file As String = Path.Combine(Path.GetTempPath(), "Cue_test.xml")
        ' Deleting the file first means the Contains check below can only pass on what this save
        ' wrote.
        IO.File.Delete(file)
        p.FileAnswers.Enqueue(file)
        p.Run(Sub() Forms.frmCueList.mnuSaveCuelist.PerformClick())
        ' Channel 16 is the last column of the shipped list, and its level of 0 must be written as
        ' an f16 element.
        Assert.Contains("<f16>0</f16>", IO.File.ReadAllText(file))
        ' Changing a cell after the save lets the load prove that it replaces the grid: cue 1
        ' channel 1 comes back as the saved 255, not the edited 7.
        p.Run(Sub() Cues(4, 0).Value = 7)
        p.FileAnswers.Enqueue(file)
        p.Run(Sub()
                  Forms.frmCueList.mnuLoadCuelist.PerformClick()
                  Assert.Equal("1", Cues.Columns(4).Name)
                  Assert.Equal("16", Cues.Columns(19).Name)
                  Assert.Equal(255, CInt(Cues(4, 0).Value))
              End Sub)
        ' A channel out of 1..512 changes nothing.
        p.InputAnswers.Enqueue("1") : p.InputAnswers.Enqueue("600") : p.InputAnswers.Enqueue("2")
        ' The three answers are read as first channel, last channel and row count; 1 to 600 fails
        ' the 1..512 check, so the message shows and the 20 columns stay.
        p.Run(Sub() Forms.frmCueList.mnuNewCueList.PerformClick())
        Assert.Contains("DMX channel must be between 1-512 and Last channel must be >= First channel", p.Shown())
        p.Run(Sub() Assert.Equal(20, Cues.ColumnCount))
        ' 24 to 17 is refused because the last channel is below the first, again leaving 20
        ' columns.
        p.InputAnswers.Enqueue("24") : p.InputAnswers.Enqueue("17") : p.InputAnswers.Enqueue("3")
        p.Run(Sub() Forms.frmCueList.mnuNewCueList.PerformClick())
        p.Run(Sub() Assert.Equal(20, Cues.ColumnCount))
        ' 17 to 24 with 3 rows gives 8 channel columns plus the 4 leading ones, and each new row's
        ' name begins with a space.
        p.InputAnswers.Enqueue("17") : p.InputAnswers.Enqueue("24") : p.InputAnswers.Enqueue("3")
        p.Run(Sub()
                  Forms.frmCueList.mnuNewCueList.PerformClick()
                  Assert.Equal(3, Cues.RowCount)
                  Assert.Equal({"17", "24"}, {Cues.Columns(4).Name, Cues.Columns(Cues.ColumnCount - 1).Name})
                  Assert.Equal(4 + 8, Cues.ColumnCount)
                  Assert.Equal(" Row 3", CStr(Cues(3, 2).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub EditsRowsColumnsAndCells()
        p.Run(Sub()
                  Cues.CurrentCell = Cues(0, 1)
                  ' Copy-insert on cue 2 adds a copy after it, numbered 2.1, named with a "++ "
                  ' prefix and holding the same levels. The plain insert on cue 1 then adds a
                  ' blank cue 1.1 with all levels at 0, so cue 2 moves to row 2 and its copy to
                  ' row 3.
                  Forms.frmCueList.AI_puCGCopyIns.PerformClick()
                  Cues.CurrentCell = Cues(0, 0)
                  Forms.frmCueList.AI_puCGInsert.PerformClick()
                  Assert.Equal(6, Cues.RowCount)
                  Assert.Equal(1.1D, CDec(Cues(0, 1).Value))
                  Assert.Equal("++ Blank", CStr(Cues(3, 1).Value))
                  Assert.Equal(0, Levels(1).Sum())
                  Assert.Equal(2.1D, CDec(Cues(0, 3).Value))
                  Assert.Equal("++ Half", CStr(Cues(3, 3).Value))
                  Assert.Equal(Levels(2), Levels(3))
                  ' Reloading the shipped list drops the two inserted rows before renumbering is
                  ' checked.
                  Forms.frmCueList.loadCueList(sysDrive & sysDir & "Cue_Default.xml")
                  For r As Integer = 0 To 3
                      ' Cue numbers 10, 20, 30 and 40 leave gaps for renumbering to close; it
                      ' gives 1, 2, 3 and 4 in row order.
                      Cues(0, r).Value = (r + 1) * 10
                  Next
                  Forms.frmCueList.AI_puCGRenumber.PerformClick()
                  Assert.Equal(New Decimal() {1, 2, 3, 4}, Enumerable.Range(0, 4).Select(Function(r) CDec(Cues(0, r).Value)).ToArray())
              End Sub)
        ' The answer names the channel of the new column; a second click with the same channel is
        ' refused with a message instead of adding a duplicate.
        p.InputAnswers.Enqueue("20")
        p.Run(Sub() Forms.frmCueList.mnuAddNewCol.PerformClick())
        p.InputAnswers.Enqueue("20")
        p.Run(Sub()
                  Assert.True(Cues.Columns.Contains("20"))
                  Forms.frmCueList.mnuAddNewCol.PerformClick()
              End Sub)
        Assert.Contains("Column already exists!", p.Shown())
        p.Run(Sub()
                  ' Typed into the added column, a level outside 0..255 or a non-number is refused.
                  Dim col As Integer = Cues.Columns("20").Index
                  For Each typed As String In {"300", "abc"}
                      Cues.CurrentCell = Cues(col, 0)
                      Cues.BeginEdit(True)
                      Cues.EditingControl.Text = typed
                      ' EndEdit runs the grid's validation; when a value is refused the cell stays
                      ' in edit mode, so CancelEdit discards the typed text before the next value
                      ' is tried.
                      Cues.EndEdit()
                      Cues.CancelEdit()
                  Next
                  ' Both typed values were refused, so the new column keeps its level of 0.
                  Assert.Equal(0, CInt(Cues(col, 0).Value))
                  Cues.CurrentCell = Cues(col, 0)
                  Forms.frmCueList.mnuDeleteColumn.PerformClick()
                  Assert.False(Cues.Columns.Contains("20"))
                  ' The cue fader count switches to 64 with only that item checked; the 16 item is
                  ' then clicked so the count is 16 again when the test ends.
                  Forms.frmCueList.mnucc64.PerformClick()
                  Assert.Equal(64, CInt(cueFaders))
                  Assert.True(Forms.frmCueList.mnucc64.Checked And Not Forms.frmCueList.mnucc16.Checked)
                  Forms.frmCueList.mnucc16.PerformClick()
              End Sub)
        ' Exactly two range messages are expected, one for "300" and one for "abc".
        Assert.Equal(2, p.Shown().Where(Function(m) m = "Enter a number between 0-255").Count())
    End Sub

    <Fact>
    Public Sub RemovesNullColumnsWhenAsked()
        Dim file As String = Path.Combine(Path.GetTempPath(), "Cue_nulls.xml")
        ' Channels out of order up to 512; channel 2 empty in every row, channel 3 in the second.
        IO.File.WriteAllText(file, "<NewDataSet><CueList><Cue>1</Cue><Fade>0</Fade><Hold>0</Hold><ShowName>a</ShowName><f512>5</f512><f3>7</f3><f1>9</f1><f2 /></CueList>" &
                             "<CueList><Cue>2</Cue><Fade>0</Fade><Hold>0</Hold><ShowName>b</ShowName><f512>6</f512><f3 /><f1>8</f1><f2></f2></CueList></NewDataSet>")
        p.Run(Sub()
                  ' With null-column removal on, the load drops f2, which is empty in both rows,
                  ' but keeps f3, which is empty only in cue 2. Channels 512, 3 and 1 plus the 4
                  ' leading columns make 7, and the empty f3 cell reads as 0.
                  Forms.frmCueList.mnuDeleteNullCols.Checked = True
                  Forms.frmCueList.loadCueList(file)
                  Assert.Equal(7, Cues.ColumnCount)
                  Assert.Equal(New Decimal() {1, 2}, Enumerable.Range(0, Cues.RowCount).Select(Function(r) CDec(Cues(0, r).Value)).ToArray())
                  Assert.Equal(0, CInt(Cues("3", 1).Value))
              End Sub)
        Assert.Contains("FYI, 1 null column(s) were removed from cuelist", p.Shown())
        ' Columns show in channel order, also after one is added.
        p.InputAnswers.Enqueue("2")
        p.Run(Sub()
                  ' Removal is turned off before channel 2 is added; ordering by DisplayIndex
                  ' shows 1, 2, 3, 512 even though the file listed 512 first.
                  Forms.frmCueList.mnuDeleteNullCols.Checked = False
                  Forms.frmCueList.mnuAddNewCol.PerformClick()
                  Assert.Equal({"1", "2", "3", "512"}, Cues.Columns.Cast(Of DataGridViewColumn)().Skip(4).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.Name).ToArray())
                  ' A scene saved into the list, channel 512 last, is marked unsaved.
                  Unsaved = False
                  ' Index 511 of tbar is channel 512, so saving scene A into cue 1 must write 21
                  ' into the last column and set Unsaved; the level is set back to 0 afterwards.
                  tbar(511) = 21
                  Assert.True(saveScene("A", "1"))
                  Assert.True(Unsaved)
                  Assert.Equal(21, CInt(Cues("512", 0).Value))
                  tbar(511) = 0
              End Sub)
    End Sub

    <Fact>
    Public Sub LoadsScenesFromTheList()
        p.Run(Sub()
                  ' Double-clicking column 0 of row 2 loads cue 3 into bank A: channels 1 to 4
                  ' become 255, 0, 255, 0, and cue 3 shows in row 1 of the run window's cue grid.
                  ProgramFixture.Fire(Cues, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 2))
                  Assert.Equal({255, 0, 255, 0}, Enumerable.Range(0, 4).Select(Function(c) CInt(tbar(c))).ToArray())
                  Assert.Equal(0, Forms.frmMain.tBar_1.Value)
                  Assert.Equal("3", CStr(Forms.frmRun.dgv3Cues("Cue", 1).Value))
                  Assert.StartsWith("Last send, Cue 3 [Odds], Bank A", Forms.frmCueList.lblCueLoaded.Text)
                  ' Loaded again, with the same fade and hold, it still puts the next cue after it.
                  iNextCueRow = 0
                  ProgramFixture.Fire(Cues, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 2))
                  Assert.Equal(3, CInt(iNextCueRow))
                  ' Loading a cue leaves the other cues' fade and hold, and the next cue row, as they were.
                  iNextCueRow = 1
                  ' loadSceneB(1) puts cue 2 into bank B, with channel 6 at 128, and leaves
                  ' iNextCueRow at 1.
                  loadSceneB(iNextCueRow)
                  Assert.Equal(1, CInt(iNextCueRow))
                  Assert.Equal(128, CInt(tbarB(5)))
                  ' Double-clicking column 1 of row 3 loads cue 4 into bank B. The next check
                  ' walks k from 0 to 7, where k \ 4 picks fade (column 1) or hold (column 2) and
                  ' k Mod 4 picks the row, expecting fades 2, 3, 2, 1 and holds 0, 2, 0, 0
                  ' unchanged.
                  ProgramFixture.Fire(Cues, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 3))
                  Assert.Equal(New Decimal() {2, 3, 2, 1, 0, 2, 0, 0}, Enumerable.Range(0, 8).Select(Function(k) CDec(Cues(1 + k \ 4, k Mod 4).Value)).ToArray())
                  Assert.Equal({0, 255, 0, 255}, Enumerable.Range(0, 4).Select(Function(c) CInt(tbarB(c))).ToArray())
                  Assert.Equal("4", CStr(Forms.frmRun.dgv3Cues("Cue", 2).Value))
                  Assert.StartsWith("Last send, Cue 4 [Evens], Bank B", Forms.frmCueList.lblCueLoaded.Text)
                  ' With cue 2 selected, btnA and btnB load it into both banks, so channel 6 reads
                  ' 128 in tbar and in tbarB.
                  Cues.CurrentCell = Cues(0, 1)
                  Forms.frmCueList.btnA.PerformClick()
                  Forms.frmCueList.btnB.PerformClick()
                  Assert.Equal(128, CInt(tbar(5)))
                  Assert.Equal(128, CInt(tbarB(5)))
              End Sub)
    End Sub

    <Fact>
    Public Sub ToolbarStepsThroughTheCuesAndRenames()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  ' With sync off, toolbar loads go to bank A; once it is on, they go to bank B.
                  main.chkBsync.Checked = False
                  main.tsCueNo.Text = "4"
                  ' Down from the last cue wraps to the first, into scene A.
                  ProgramFixture.Fire(main.tsCueDwn, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal("1", main.tsCueNo.Text)
                  Assert.Equal("Warm up", main.tsCueDesc.Text)
                  Assert.Equal(200, CInt(tbar(1)))
                  ' Up from the first wraps to the last; right goes down; with Prefetch, into B.
                  ProgramFixture.Fire(main.tsCueUp, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal("4", main.tsCueNo.Text)
                  main.chkBsync.Checked = True
                  main.tsCueNo.Text = "2"
                  ' A right click on the up button steps down, from 2 to 3; with sync on, cue 3's
                  ' levels 255 and 0 land on channels 3 and 4 of tbarB.
                  ProgramFixture.Fire(main.tsCueUp, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Right))
                  Assert.Equal("3", main.tsCueNo.Text)
                  Assert.Equal(255, CInt(tbarB(2)))
                  Assert.Equal(0, CInt(tbarB(3)))
                  main.tsCueNo.Text = "2"
                  ' Double-clicking the cue number loads the typed cue, here cue 2 with channel 4
                  ' at 128; cue 9 does not exist, so it only sets the description to "-".
                  ProgramFixture.Fire(main.tsCueNo.TextBox, "OnDoubleClick", EventArgs.Empty)
                  Assert.Equal("Half", main.tsCueDesc.Text)
                  Assert.Equal(128, CInt(tbarB(3)))
                  main.tsCueNo.Text = "9"
                  ProgramFixture.Fire(main.tsCueNo.TextBox, "OnDoubleClick", EventArgs.Empty)
                  Assert.Equal("-", main.tsCueDesc.Text)
                  ' Double-clicking the description writes its text into the ShowName of the
                  ' selected grid row, here cue 3.
                  Cues.CurrentCell = Cues(0, 2)
                  main.tsCueDesc.Text = "Renamed"
                  ProgramFixture.Fire(main.tsCueDesc.TextBox, "OnDoubleClick", EventArgs.Empty)
                  Assert.Equal("Renamed", CStr(Cues("ShowName", 2).Value))
              End Sub)
    End Sub

    <Fact>
    Public Sub FadeLengthCutAndBubbles()
        ' Set inside the first p.Run and read by later checks, this is the grand master fader as a
        ' share of full level, from 0 to 1.
        Dim master As Single
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  master = Forms.frmRun.GMfader.Value / 255
                  main.tsFadelen.Text = "2"
                  ' A left click adds one second (2 to 3), a right click takes one off, and a
                  ' middle click clears the value to 0; text that is no number, or as large as
                  ' 10000, is reset to 0 at once.
                  ProgramFixture.Fire(main.tsFadelen.TextBox, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal("3", main.tsFadelen.Text)
                  ProgramFixture.Fire(main.tsFadelen.TextBox, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Right))
                  Assert.Equal("2", main.tsFadelen.Text)
                  ProgramFixture.Fire(main.tsFadelen.TextBox, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Middle))
                  Assert.Equal("0", main.tsFadelen.Text)
                  main.tsFadelen.Text = "abc"
                  Assert.Equal("0", main.tsFadelen.Text)
                  main.tsFadelen.Text = "10000"
                  Assert.Equal("0", main.tsFadelen.Text)
                  ' Bubble down copies the bank's scene A into B; a cut puts B out over the master range.
                  loadSceneA(2)
                  ' Bubble down with cue 3 in bank A copies it into B, so channel 3 of tbarB reads
                  ' 255.
                  ProgramFixture.Fire(main.pbBubbleDn, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(255, CInt(tbarB(2)))
                  loadSceneB(1)
                  ' The cut sends bank B, cue 2's level of 128, through the master and truncates:
                  ' master 1 gives 128 and master 0.5 gives 64, and dmxdata matches tbar.
                  ProgramFixture.Fire(main.tsCut, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(CInt(Int(128 * master)), CInt(tbar(2)))
                  Assert.Equal(CInt(tbar(2)), CInt(dmxdata(2)))
                  loadSceneA(2)
                  ' Bubble up is expected to leave channel 1 of tbar at Int(128 * master), cue 2's
                  ' level through the master, although cue 3 in A holds 255 there.
                  ProgramFixture.Fire(main.pbBubbleUp, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(CInt(Int(128 * master)), CInt(tbar(0)))
                  ' A timed fade to scene B with its countdown.
                  loadSceneA(2)
                  loadSceneB(3)
                  main.tsFadelen.Text = "1"
                  ' A right click on the fade button starts a timed fade from cue 3 in A to cue 4
                  ' in B over the 1 second set in the fade length.
                  ProgramFixture.Fire(main.tsFade, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Right))
              End Sub)
        ' Waiting first for a countdown below 1 keeps the second wait from passing before the fade
        ' has begun counting down.
        p.WaitFor(Function() Forms.frmMain.tsCountdown.Text <> "" AndAlso CSng(Forms.frmMain.tsCountdown.Text) < 1)
        p.WaitFor(Function() Not Forms.frmRun.TimerCues.Enabled)
        p.Run(Sub()
                  ' After the fade, tbar holds cue 4's pattern and dmxdata is rounded rather than
                  ' truncated: with master 0.5, channel 2 gives Int(127.5 + 0.5) = 128.
                  Assert.Equal({0, 255, 0, 255}, Enumerable.Range(0, 4).Select(Function(c) CInt(tbar(c))).ToArray())
                  Assert.Equal(CInt(Int(255 * master + 0.5)), CInt(dmxdata(1)))
              End Sub)
    End Sub

    <Fact>
    Public Sub RecordsScenesIntoCues()
        p.Run(Sub()
                  Dim main As frmMain = Forms.frmMain
                  For c As Integer = 0 To 15
                      ' Distinct levels, 10 to 25 for A and 100 to 115 for B, show which bank was
                      ' written into which row.
                      tbar(c) = CByte(c + 10)
                      tbarB(c) = CByte(c + 100)
                  Next
                  main.tsCueNo.Text = "2"
                  ' A left click on bank A records tbar into the cue named in the toolbar, cue 2
                  ' at row 1.
                  ProgramFixture.Fire(main.pbBankA, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(Enumerable.Range(10, 16).ToArray(), Levels(1))
                  ' A right click on bank B adds a row instead, cue 4.1 as the fifth row, holding
                  ' tbarB.
                  ProgramFixture.Fire(main.pbBankB, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Right))
                  Assert.Equal(5, Cues.RowCount)
                  Assert.Equal(4.1D, CDec(Cues(0, 4).Value))
                  Assert.Equal(Enumerable.Range(100, 16).ToArray(), Levels(4))
                  ' A level on channel 20, which has no column yet: the column is added, and cue 3 takes the levels.
                  tbar(19) = 5
                  main.tsCueNo.Text = "3"
                  ProgramFixture.Fire(main.pbBankA, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.Equal(5, CInt(Cues("20", 2).Value))
                  tbar(19) = 0
                  ' Cue 99 is not in the list, so recording fails with a message, which is checked
                  ' after p.Run returns.
                  main.tsCueNo.Text = "99"
                  ProgramFixture.Fire(main.pbBankA, "OnMouseClick", ProgramFixture.Mouse(MouseButtons.Left))
              End Sub)
        Assert.Contains("Failed to update Cue List. Cue row not found", p.Shown())
    End Sub
End Class
