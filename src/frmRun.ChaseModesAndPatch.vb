Option Explicit On

Partial Class frmRun
    Inherits System.Windows.Forms.Form

    Private Sub OptChasePreset_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptChasePreset.CheckedChanged
        ' bPreset is cleared before the bAutoRun check, so it ends up False even when auto-run
        ' skips the rest of this handler.
        bPreset = False
        If bAutoRun Then Exit Sub
        ' CheckedChanged fires both for the option losing its check and the one gaining it, so
        ' these two timers stop on either side of the switch.
        TimerCues.Stop()
        TimerMusic.Stop()
        OptChasePreset.ForeColor = Color.White
        If OptChasePreset.Checked = True Then
            timerChase.Stop()
            gbCue.Visible = False
            gbDDJ.Visible = False
            gbPresets.Visible = True
            ' A chase time under 5 is treated as unset and replaced with 500 before it goes to
            ' switchTempoTime.
            If chaseTime < 5.0 Then chaseTime = 500
            TimerWatch.Start()
            switchTempoTime(chaseTime)
            ' bPreset becomes True only here, after the preset panel is shown and TimerWatch is
            ' running.
            bPreset = True

        Else
            OptChasePreset.ForeColor = Color.White
            gbPresets.Visible = False
            TimerWatch.Stop()
        End If


    End Sub

    Private Sub OptChaseMic_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptChaseMic.CheckedChanged
        ' While bAutoRun is set, switching modes leaves the timers, recorder and panels untouched.
        If bAutoRun Then Exit Sub
        TimerCues.Stop()
        If OptChaseMic.Checked Then

            gbBeat.Visible = False
            gbCue.Visible = False
            gbDDJ.Visible = False
            gbPresets.Visible = False
            gbVU.Visible = True
            ' The sensitivity slider is moved to the rate box's position, because gbRate's
            ' neighbour gbBeat is hidden in mic mode.
            tbMicSntvty.Top = gbRate.Top
            tbMicSntvty.Visible = True

            asr.EncodeFormatForRecording = 0
            ' Recording starts at 44100 Hz, 2 channels, 16 bits, before timerMicIn polls it. It is
            ' stopped again when this option is unchecked and in OptChaseOff.
            asr.RecorderStart(44100, 2, 16, "")

            ' A higher sensitivity gives a shorter poll interval. For example, Maximum 100 and
            ' Value 30 gives 70 ms. At full sensitivity it is held at 1 ms, because a Windows
            ' Forms timer rejects an interval of 0.
            timerMicIn.Interval = Math.Max(1, tbMicSntvty.Maximum - tbMicSntvty.Value)
            ' The recorder runs whatever the setting, but beats are only polled while chkChaseHot
            ' is ticked.
            If chkChaseHot.Checked = True Then
                timerMicIn.Start()
            End If


        Else
            ' The timer is stopped before the recorder so no tick reads from a stopped recorder.
            timerMicIn.Stop()
            asr.RecorderStop()
            gbVU.Visible = False
            tbMicSntvty.Visible = False
            gbBeat.Visible = True

        End If

    End Sub

    Private Sub OptChaseOff_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptChaseOff.CheckedChanged
        If bAutoRun Then Exit Sub
        ' These two stop whether this option is gaining or losing its check.
        timerMicIn.Stop()
        TimerMusic.Stop()

        If OptChaseOff.Checked = True Then
            ' Off stops every chase timer and the recorder, and hides the mode panels.
            timerBubble.Stop()
            timerChase.Stop()
            TimerCues.Stop()
            TimerWatch.Stop()
            asr.RecorderStop()
            gbCue.Visible = False
            gbDDJ.Visible = False
            gbPresets.Visible = False
            gbVU.Visible = False
            lblSync.Text = "-"
            OptChaseWatch.ForeColor = Color.White
            OptChaseCue.ForeColor = Color.White
        End If

    End Sub

    Private Sub txtFileName_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles txtFileName.DragDrop

        Dim sFileName As String = ""
        Dim strArray() As String


        'Retrieve the filename from the drop data(VB), in the file-drop form that Windows and Mono both give
        strArray = CType(e.Data.GetData(DataFormats.FileDrop), String())

        ' Only the first dropped file is used; any other files in the drop are ignored.
        sFileName = strArray(0)
        txtFileName.Text = sFileName

        ' autoStart is turned off before the URL is set, so the track loads without playing.
        wmp1.settings.autoStart = False
        wmp1.URL = sFileName

        ' The last three characters are swapped for "xml", so show.mp3 pairs with show.xml. This
        ' only lines up for three-letter extensions.
        Dim xmlFile As String = Mid(sFileName, 1, sFileName.Length - 3) & "xml"
        ' Set before the triggers load, since the picker writes into the current trigger row.
        DateTimePicker1.Value = Now

        If My.Computer.FileSystem.FileExists(xmlFile) Then
            loadMedia(xmlFile)
        Else
            ' Tracks with no trigger file of their own fall back to the default trigger file in
            ' the system directory.
            loadMedia(sysDrive & sysDir & "trigger_default.xml")
        End If

        DateTimePicker1.Visible = True
    End Sub

    Private Sub txtFileName_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles txtFileName.DragEnter
        ' Only file drops are accepted; any other data gets None, so DragDrop does not fire.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Replaces blank, non-numeric or out-of-range cells (outside 0 to 511) with 0. The last grid
    ''' row is skipped.
    ''' </summary>
    Sub scrub_DgvFaderPatch()
        'the last row of datagridview may have a blank Fader number- messes up next subroutine


        Dim i As Short
        Dim j As Short
        Dim value As Integer


        'set the patch table with values in the dgv fader patch grid
        For j = 0 To dgvFaderPatch.RowCount - 2
            For i = 0 To dgvFaderPatch.Columns.Count - 1
                If IsDBNull(dgvFaderPatch.Item(i, j).Value) Then dgvFaderPatch.Item(i, j).Value = 0
                If IsNumeric(dgvFaderPatch.Item(i, j).Value) = False Then dgvFaderPatch.Item(i, j).Value = 0
                value = CInt(dgvFaderPatch.Item(i, j).Value)
                If value < 0 Or value > 511 Then
                    dgvFaderPatch.Item(i, j).Value = 0
                End If
            Next i
        Next j

    End Sub
    ''' <summary>
    ''' Builds tPatch at three entries per grid row: fader minus 1, channel minus 1, and the disable
    ''' flag.
    ''' </summary>
    Sub loadFA2tPatch()

        Dim iPatchIndex As Short
        ' this data will be from the selected patchlist loaded in frmFaderpatch

        ' ensures not to over write 512 patch array holding dmx levels

        If dgvFaderPatch.Columns(0).Name = "Fader" Then

            ' Runs only when the first column is "Fader". All 1536 entries (512 rows × 3) are
            ' cleared first, so rows removed since the last load leave nothing behind.
            Array.Clear(tPatch, 0, 1536)
            For j As Short = 0 To dgvFaderPatch.RowCount - 2
                ' Row j fills entries 3j to 3j+2. For example, row 4 uses entries 12, 13 and 14.
                iPatchIndex = CShort(j * 3)
                ' Values of 0 and 1 both map to 0 after the clamp.
                tPatch(iPatchIndex) = CShort(Math.Max(CInt(dgvFaderPatch.Item("Fader", j).Value - 1), 0))
                ' A blank channel becomes 0 and then clamps to 0, like channel 1.
                If IsDBNull(dgvFaderPatch.Item("Chan", j).Value) Then dgvFaderPatch.Item("Chan", j).Value = 0
                tPatch(iPatchIndex + 1) = CShort(Math.Max(CInt(dgvFaderPatch.Item("Chan", j).Value - 1), 0))

                ' A disabled row stores a nonzero value and an enabled row stores 0.
                tPatch(iPatchIndex + 2) = CByte(CBool(dgvFaderPatch.Item("Disable", j).Value))
            Next j

        End If


    End Sub
    Private Sub chkHold_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHold.CheckedChanged

        If chkHold.Checked = True Then
            NumUpDownHold.Visible = True
            lblTimeHold.Visible = True
        Else
            NumUpDownHold.Visible = False
            lblTimeHold.Visible = False
        End If

    End Sub


    Private Sub txtEndCue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEndCue.Click

        ' declare dgv variable
        ' defines variable type in Cuelist data
        Dim sEndCue As String
        ' get end Loop Cue Value

        ' these must get the dgv cuelist cell value
        ' This is a string often with spaces signalling a whole number
        sEndCue = CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value)
        ' The number cell displayed is trimmed (no leading or ending spaces)
        txtEndCue.Text = Trim(sEndCue)

        ' find - converts to decimal cue
        ' returns autoEndCueRow variable 
        ' replaces dgv value in Cuelist untrimmed cue number (with leading or ending spaces)
        autoEndCueRow = findCueRow(sEndCue)
        ' these must get the dgv row number Value

        ' Ensures we avoid header
        autoEndCueRow = CShort(Math.Max(1, autoEndCueRow))

        ' A row past the end of the cue list becomes 0, which fetchBankB reads as "run to the last
        ' row". For example, with 10 rows, a found row of 12 becomes 0. The end row is otherwise
        ' never below 1.
        autoEndCueRow = CShort(IIf(autoEndCueRow > frmCueList.dgvCues.RowCount - 1, 0, autoEndCueRow))

        ' Remember the dgv is zero based
        ' Cell index - endCue


        frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value = sEndCue
    End Sub


    Private Sub txtStartCue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStartCue.Click

        ' declare dgv variable
        ' defines variable type in Cuelist data
        Dim sStartCue As String
        ' get start Loop Cue Value

        ' these must get the dgv cuelist cell value
        ' This is a string often with spaces signalling a whole number
        sStartCue = CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value)
        ' The number cell displayed is trimmed (no leading or ending spaces)
        txtStartCue.Text = Trim(sStartCue)

        ' find - converts to decimal cue
        ' returns autoStartCueRow variable 
        autoStartCueRow = findCueRow(sStartCue)
        ' these must get the dgv row number Value

        ' Ensures we avoid header
        autoStartCueRow = CShort(Math.Max(0, autoStartCueRow))

        ' The start row may be 0 (the first row). A row past the end also resets to 0.
        autoStartCueRow = CShort(IIf(autoStartCueRow > frmCueList.dgvCues.RowCount - 1, 0, autoStartCueRow))

        ' Remember the dgv is zero based
        ' Cell index - endCue


        frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value = sStartCue
    End Sub
    ''' <summary>
    ''' gbTest.Tag picks the scope. "512" sets all 512 channels and "16" sets 16 channels from
    ''' iOffset; the "+" forms also write tbar. The value must fit a byte (0 to 255).
    ''' </summary>
    Private Sub btnSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAll.Click
        Dim index As Short
        ' Test DMX Levels
        Select Case gbTest.Tag
            Case "512"
                For index = 0 To 511
                    dmxdata(index) = CByte(numUDsetAll.Value)
                Next
            Case "512+"
                For index = 0 To 511
                    tbar(index) = CByte(numUDsetAll.Value)
                    dmxdata(index) = CByte(numUDsetAll.Value)
                Next
            Case "16"

                ' This works to forcegroup up 16 

                For index = iOffset To iOffset + 15
                    ' For example, iOffset 32 sets channels 32 to 47.
                    dmxdata(index) = CByte(numUDsetAll.Value)
                Next

            Case "16+"

                ' This works to forcegroup up 16 

                For index = iOffset To iOffset + 15
                    tbar(index) = CByte(numUDsetAll.Value)
                    dmxdata(index) = CByte(numUDsetAll.Value)
                Next

            Case Else

        End Select

        ' Faders, DMX output and the monitor refresh even when the tag matches no case.
        frmMain.setFaders(True, 0, 512)
        'updates all 512 
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)

    End Sub


    ''' <summary>
    ''' Promotes the next cue (row 2 of dgv3Cues) to current (row 1), sets the crossfader to 255 and
    ''' keeps bank B's levels. When bCut is set, it then loads the cue after.
    ''' </summary>
    Sub bubbleUp()
        ' run this when cutting cues
        ' see loadSceneA with bHolding = true
        bHolding = False
        ' reset time elapsed to zero
        stopWatchCues.Stop()
        ' Hold time counts again from zero, starting at this cut.
        stopWatchCues.Reset()
        sliderXfader.Value = 255


        dgv3Cues.Item("Cue", 1).Value = dgv3Cues.Item("Cue", 2).Value
        dgv3Cues.Item("cCueName", 1).Value = dgv3Cues.Item("cCueName", 2).Value

        dgv3Cues.Item("cHold", 1).Value = dgv3Cues.Item("cHold", 2).Value
        dgv3Cues.Item("cFade", 1).Value = dgv3Cues.Item("cFade", 2).Value

        'retain bank B setting as next cue is auto loaded
        For index As Short = 0 To mainFaders - 1
            ' tbarB is copied into tbar at iOffset before fetchBankB runs, so the outgoing bank B
            ' values are kept once the next cue is loaded.
            tbar(index + iOffset) = tbarB(index + iOffset)

        Next

        frmMain.setFaders(True, 0, 512)
        frmMain.setDMXlevels(True, 0, 512)
        OutputMonitor.updateOM(True, 512, 512)
        If bCut = True Then
            fetchBankB(iNextCueRow)
        End If

    End Sub
    ''' <summary>
    ''' Works out the row after cue within the start and end loop rows, then loads it into bank B or
    ''' stops the chase.
    ''' </summary>
    Sub fetchBankB(ByVal cue As Short)
        ' If bank A,B or AB selected, load next cue data into inactive banks

        Dim nextRow As Short
        ' last row in the cue list datagridview
        Dim iLast As Short = CShort(frmCueList.dgvCues.RowCount - 1)

        ' stop looping if there is no data in cueList datagridview
        If iLast < 1 Then
            ' With fewer than two rows the chase stops here, and no row is selected or loaded.
            MsgBox("Please load CueList data")
            TimerCues.Stop()
            Exit Sub
        End If

        ' sets end loop cue value

        If autoEndCueRow = 0 Then
            ' An end row of 0 means "run to the last row"; any other end row is clamped to the
            ' last row.
            autoEndCueRow = iLast
        Else
            autoEndCueRow = Math.Min(autoEndCueRow, iLast)
        End If

        ' if cue start is zero then begin at first cue in cuelist
        If autoStartCueRow <> 0 Then
            autoStartCueRow = CShort(Math.Max(autoStartCueRow, 0))
        End If

        ' ensure start row is less than endrow
        If autoStartCueRow >= autoEndCueRow Then
            ' A start row at or past the end row falls back to the first row. For example, start 6
            ' with end 5 becomes start 0.
            autoStartCueRow = 0
        End If

        'chase cue is the cue watched

        iNextCueRow = CShort(cue + 1)
        nextRow = iNextCueRow

        ' For example, with start 2 and end 5, cue 5 gives 6, which is past the end. With loop
        ' ticked it wraps to 2; without loop, TimerCues stops, bCut clears and no scene is loaded.
        If nextRow > autoEndCueRow Then

            ' reached end loop cue
            'Select cue start row or first row in cue list datagridview
            frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, autoStartCueRow)
            ' activate loop play...
            If chkLoop.Checked = True Then
                iNextCueRow = autoStartCueRow
            Else
                TimerCues.Stop()
                bCut = False
                Exit Sub
            End If
        End If
        ' on a row or looping into another
        frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, iNextCueRow)
        loadSceneB(iNextCueRow)
    End Sub

    ''' <summary>
    ''' Copies the selected cue list row into this slot: the number from column 0 and the name from
    ''' column 3. Tag keeps the trimmed cue number. Nothing happens while the cue list is hidden.
    ''' txtSM2 to txtSM8 do the same.
    ''' </summary>
    Private Sub txtSM1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM1.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM1.Text = queued & "-" & cueName
        txtSM1.Tag = queued
        ToolTip1.SetToolTip(txtSM1, "Cue-" & cueName)
    End Sub

    Private Sub txtSM2_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM2.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM2.Text = queued & "-" & cueName
        txtSM2.Tag = queued
        ToolTip1.SetToolTip(txtSM2, "Cue-" & cueName)
    End Sub

    Private Sub txtSM3_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM3.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM3.Text = queued & "-" & cueName
        txtSM3.Tag = queued
        ToolTip1.SetToolTip(txtSM3, "Cue-" & cueName)
    End Sub

    Private Sub txtSM4_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM4.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM4.Text = queued & "-" & cueName
        txtSM4.Tag = queued
        ToolTip1.SetToolTip(txtSM4, "Cue-" & cueName)
    End Sub

    Private Sub txtSM5_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM5.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM5.Text = queued & "-" & cueName
        txtSM5.Tag = queued
        ToolTip1.SetToolTip(txtSM5, "Cue-" & cueName)
    End Sub

    Private Sub txtSM6_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM6.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM6.Text = queued & "-" & cueName
        txtSM6.Tag = queued
        ToolTip1.SetToolTip(txtSM6, "Cue-" & cueName)
    End Sub

    Private Sub txtSM7_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM7.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM7.Text = queued & "-" & cueName
        txtSM7.Tag = queued
        ToolTip1.SetToolTip(txtSM7, "Cue-" & cueName)
    End Sub

    Private Sub txtSM8_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM8.MouseDoubleClick
        If frmCueList.Visible = False Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        Dim queued, cueName As String
        ' put cue number and name into todo box
        queued = Trim(CStr(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        cueName = Trim(CStr(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value))
        txtSM8.Text = queued & "-" & cueName
        txtSM8.Tag = queued
        ToolTip1.SetToolTip(txtSM8, "Cue-" & cueName)
    End Sub
    ''' <summary>
    ''' A right-click recolours the slot. Text is black on colours with HSL lightness above 0.4,
    ''' otherwise white. For example, blue (0,0,255) at 0.5 gets black and navy (0,0,128) at about
    ''' 0.25 gets white. Cancelling leaves both colours as they were. txtSM2 to txtSM6 do the same.
    ''' </summary>
    Private Sub txtSM1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM1.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM1.ForeColor = Color.Black
                Else
                    txtSM1.ForeColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub txtSM2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM2.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM2.ForeColor = Color.Black
                Else
                    txtSM2.ForeColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub txtSM3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM3.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM3.ForeColor = Color.Black
                Else
                    txtSM3.ForeColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub txtSM4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM4.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM4.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM4.ForeColor = Color.Black
                Else
                    txtSM4.ForeColor = Color.White
                End If
            End If
        End If
    End Sub
    Private Sub txtSM5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM5.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM5.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM5.ForeColor = Color.Black
                Else
                    txtSM5.ForeColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub txtSM6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSM6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSM6.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM6.ForeColor = Color.Black
                Else
                    txtSM6.ForeColor = Color.White
                End If
            End If
        End If
    End Sub
End Class
