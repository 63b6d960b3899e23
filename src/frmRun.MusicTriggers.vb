Option Explicit On
Imports System.Threading
Imports System.IO
Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    Public Function getTriggerStatus(ByVal t As String, ByVal efx As String) As String
        ' t is the trigger type, efx is the eventual intent
        ' this proc looks for InTrigger and OutTrigger relevant to the passed trigger type
        ' returns TriggerIdle, InEFX, TriggerOut

        Dim pauseT As Single

        On Error GoTo tErr

        pbInEFX.Visible = False
        pbTactive.Visible = False
        pbTidle.Visible = False
        pbTstop.Visible = False

        getTriggerStatus = ""
        Select Case t.ToLower
            Case "elaptime"

            Case "musictime"
                TriggerInMT = dgvMedia.Item("BegTime", iCurrRow).Value
                TriggerOutMT = dgvMedia.Item("EndTime", iCurrRow).Value
                ' An end before the start becomes a one-second window, e.g. BegTime 30 and EndTime
                ' 20 give an out time of 31.
                If TriggerOutMT < TriggerInMT Then
                    'set EndTime = BegTime to halt editing of EndTime and activate intriggering
                    TriggerOutMT = TriggerInMT + 1 ' one sec later
                End If
                ElapTime = wmp1.Ctlcontrols.currentPosition
                Select Case ElapTime
                    ' The out time is tested first, so a position already past TriggerOut reports
                    ' TriggerOut even if the effect never ran.
                    Case Is > TriggerOutMT
                        getTriggerStatus = "TriggerOut"
                    Case Is >= TriggerInMT
                        ' inTrigger was fired, cue time is right and T has passed and not yet hit TriggerOut,
                        If Not bInTrigger Then
                            bInTrigger = True
                        End If
                        getTriggerStatus = "InEFX"
                    Case Else
                        getTriggerStatus = "TriggerIdle"
                        pauseT = TriggerInMT - ElapTime

                End Select
            Case "walltime"
                ' The trigger in is a date & time, the trigger out is a number of seconds after it

                TriggerInWT = dgvMedia.Item("mMod", iCurrRow).Value
                ' For wall time, mMod holds the start date and EndTime the seconds after it, e.g.
                ' 20:00:00 plus 90 gives 20:01:30.
                TriggerOutWT = DateAdd(DateInterval.Second, dgvMedia.Item("EndTime", iCurrRow).Value, TriggerInWT)
                ' True when EndTime is 0 or negative.
                If TriggerOutWT <= TriggerInWT Then
                    'set EndTime = BegTime to halt editing of EndTime and activate intriggering
                    TriggerOutWT = DateAdd(DateInterval.Second, 1, TriggerInWT) ' one sec later
                End If
                Dim wallT As Date
                wallT = Now
                If wallT > TriggerOutWT Then
                    getTriggerStatus = "TriggerOut"
                    pbTstop.Visible = True
                ElseIf wallT >= TriggerInWT Then
                    ' inTrigger was fired, time is right and T has passed and not yet hit TriggerOut,
                    If Not bInTrigger Then
                        bInTrigger = True
                    End If
                    getTriggerStatus = "InEFX"
                Else
                    getTriggerStatus = "TriggerIdle"
                    ' Whole seconds still to wait before the start time.
                    pauseT = Math.Abs(DateDiff(DateInterval.Second, TriggerInWT, Now))
                End If


            Case Else

        End Select


        ' Any trigger type other than musictime or walltime leaves the result empty, which falls
        ' into Case Else and stops the music timer.
        Select Case getTriggerStatus
            Case "InEFX"
                pbTactive.Visible = True
            Case "TriggerIdle"
                pbTidle.Visible = True
                lblTriggerStatus.Text = "#" & dgvMedia.Item("Num", dgvMedia.CurrentRow.Index).Value & " - " & "Waiting for T-" & inTrigger & ", in  " & sEFX & " EFX."
                lblTriggerStatus2.Text = Math.Round(pauseT, 0) & " secs"
            Case "TriggerOut"
                pbTstop.Visible = True
                ' TriggerOut is handled here, not by the caller: triggerOut marks the row and
                ' advances to the next one.
                triggerOut(efx)
            Case Else
                timerMusicStop("Error, unknown Trigger from getTriggerStatus")
        End Select
        Exit Function
tErr:
        lbHistory.Items.Add("getTriggerStatus(), Err " & Err.Description)
        lblTriggerStatus.Text = "Err in getTriggerStatus, " & Err.Description
    End Function
    Public Sub doEFX(ByVal efx As String)
        On Error GoTo tErr
        Dim aPre As String
        aPre = "#" & dgvMedia.Item("Num", dgvMedia.CurrentRow.Index).Value & " - "
        pbInEFX.Visible = True
        Dim I As Int16
        Dim sCue As String
        Dim t As Int16

        Select Case efx.ToLower
            Case "bubble up"
                For I = 0 To mainFaders - 1
                    tbar(I + iOffset) = tbarB(I + iOffset)
                Next
                frmMain.setFaders(True, 0, 512)
                frmMain.setDMXlevels(True, 0, 512)
                OutputMonitor.updateOM(True, 512, 512)
                triggerOut("bubble up")
            Case "cue"
                'This is a sub-cue within the master cue.
                ' Load the cue named in the Cue column
                sCue = dgvMedia.Item("Cue", iCurrRow).Value
                lbHistory.Items.Add(aPre & "InTrigger EFX Cue " & sCue)
                lblTriggerStatus.Text = "InTrigger EFX= 'Cue' " & sCue
                GoMusicCue(sCue)

                triggerOut("Cue")
            Case "cut mp"
                ' An immediate music stop
                TimerMusic.Stop()
                lblTriggerStatus.Text = aPre & "media player"
                lblTriggerStatus2.Text = "Fading"
                ' The volume drops one step every 50 ms down to 3, e.g. from 100 that is 97 steps,
                ' about 4.9 s.
                While wmp1.settings.volume > 3
                    wmp1.settings.volume = wmp1.settings.volume - 1
                    Thread.Sleep(50)
                    lblTriggerStatus2.Text = "." & lblTriggerStatus2.Text
                    ' DoEvents keeps the form painting during the fade; TimerMusic is already
                    ' stopped so a tick cannot re-enter here.
                    Application.DoEvents()
                End While
                wmp1.Ctlcontrols.stop()
                lblTriggerStatus2.Text = "Stop"
                triggerOut("cut mp")
            Case "flash"
                lbHistory.Items.Add(aPre & "InTrigger EFX=flash, begin flashing")
                lblTriggerStatus.Text = aPre & "InTrigger EFX=flash, begin flashing"
                tmFlash()
                triggerOut("Flash")
            Case "mic"
                lbHistory.Items.Add(aPre & "InTrigger EFX=mic, begin mic in")
                lblTriggerStatus.Text = aPre & "InTrigger EFX=mic, begin mic in"
                ' The mic hold is the music-time window in seconds, e.g. BegTime 30 and EndTime 45
                ' give 15 s.
                WaitForMic(TriggerOutMT - TriggerInMT)
                triggerOut("mic")
            Case "pause"
                ' The player stays paused after triggerOut, since the pause case there does
                ' nothing to resume it.
                pauseTrigger()
                triggerOut("pause")
            Case "start mp"
                ' moves the mP to play state and waits for it to start
                wmp1.Ctlcontrols.play()
                t = 0
                TimerMusic.Stop()
                ' Polls every 10 ms for at most 300 tries, about 3 s, then continues whether or
                ' not the player is playing.
                While wmp1.playState <> WMPLib.WMPPlayState.wmppsPlaying
                    Thread.Sleep(10)
                    Application.DoEvents()
                    t = t + 1
                    If t > 300 Then
                        ' This happens sometimes, computer is making noise
                        Exit While
                    End If
                End While
                TimerMusic.Start()
                lblTriggerStatus.Text = aPre & "media player"
                lblTriggerStatus2.Text = "started"
                triggerOut("start mp")
            Case "stop"
                ' Stop does not call triggerOut, so the row keeps mTag unset.
                timerMusicStop("Programmed Stop")
            Case Else
                pbInEFX.Visible = False
                lbHistory.Items.Add(aPre & "Encountered unknown EFX")
                timerMusicStop("Encountered unknown EFX")
        End Select
        Exit Sub
tErr:
        lbHistory.Items.Add("doEFX(), Err " & Err.Description)
        lblTriggerStatus.Text = "Err in doEFX, " & Err.Description
    End Sub
    Private Sub TimerMusic_Tick(sender As System.Object, e As System.EventArgs) Handles TimerMusic.Tick
        On Error GoTo tErr
        Dim t As String
        If Not chkGoNoGo() Then
            Exit Sub
        End If
        t = ""
        iMusic = iMusic + 1
        ' The row is read from the grid selection on every tick, so moving CurrentCell (as
        ' triggerOut does) changes which trigger is polled.
        iCurrRow = dgvMedia.CurrentRow.Index
        inTrigger = Trim(dgvMedia.Item("Trigger", iCurrRow).Value)
        sEFX = Trim(dgvMedia.Item("EFX", iCurrRow).Value)
        ' which effect are we about to do, and has the show passed the trigger?
        ' if there is a trigger in flight, flash a colour else white
        If bInTrigger Then
            ' check efx in trigger to see which colour the label flashes
            Select Case sEFX.ToLower
                Case "mic"
                    ' The label takes the effect colour one tick in six and is white otherwise.
                    If iMusic Mod 6 <> 0 Then
                        lblTriggerStatus.ForeColor = Color.White
                    Else
                        lblTriggerStatus.ForeColor = Color.Yellow
                    End If
                Case "cue"
                    ' subordinate cue
                    If iMusic Mod 6 <> 0 Then
                        lblTriggerStatus.ForeColor = Color.White
                    Else
                        lblTriggerStatus.ForeColor = Color.Blue
                    End If
                Case Else

                    If iMusic Mod 6 <> 0 Then
                        lblTriggerStatus.ForeColor = Color.White
                    Else
                        lblTriggerStatus.ForeColor = Color.Red

                    End If
            End Select
        Else
            If iMusic Mod 6 <> 0 Then
                lblTriggerStatus.ForeColor = Color.White
            Else
                lblTriggerStatus.ForeColor = Color.Green
            End If
        End If

        t = getTriggerStatus(inTrigger.ToLower, sEFX.ToLower)
        If t = "InEFX" Then
            ' Only InEFX runs the effect; the other states are acted on inside getTriggerStatus.
            doEFX(sEFX)
        End If
        Exit Sub
tErr:
        lbHistory.Items.Add("timerMusic(), Err " & Err.Description)
        lblTriggerStatus.Text = "Err in MusicTimer, " & Err.Description
        ' Resume Next carries on after the failing line, so a bad cell value does not stop the
        ' tick.
        Resume Next
    End Sub
    Public Sub pauseTrigger()
        ' Cause media player to pause
        TimerMusic.Stop()
        If wmp1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            wmp1.Ctlcontrols.pause()
        End If
    End Sub
    Public Sub WaitForMic(ByVal micSecs As Single)
        ' Seconds to milliseconds, e.g. 15 becomes 15000.
        micSecs = micSecs * 1000 ' the function uses milliseconds 
        TimerMusic.Stop()
        ' triggerOut("mic") later clears this and checks OptChaseIdle.
        OptChaseMic.Checked = True
        lblTriggerStatus.Text = "Mic active " & Now()

        lbHistory.Items.Add("Start WaitSome," & micSecs & " - " & Now())
        WaitSome(micSecs)
        lbHistory.Items.Add("Complete WaitSome," & micSecs & " - " & Now())

    End Sub
    Public Sub triggerOut(ByVal e As String)
        ' all music chase Triggers end at triggerOut().
        ' 1. Switch off triggers for the current line
        ' 2. Find a new row whose trigger is false.
        ' this may be the next row, but maybe not.

        On Error GoTo tErr

        pbTstop.Visible = True
        ' The music timer is stopped before the row changes and restarted only when a different
        ' row was found; every other outcome ends in timerMusicStop.
        TimerMusic.Stop()
        lblTriggerStatus.Text = "TriggerOut called by " & e ' InEFX complete
        lblTriggerStatus2.Text = ""
        lbHistory.Items.Add("TriggerOut called by " & e)
        ' Marking mTag True is what makes the scan below skip this row, so a finished trigger is
        ' never picked again.
        dgvMedia.Item("mTag", iCurrRow).Value = True ' mark this row gone
        ' other cleanup activities to be performed
        Select Case e.ToLower
            Case "bubble up"
                ' any clanup needed
            Case "cue"
                ' Finished with the sub cue
            Case "cut mp"
                ' any clanup needed

            Case "flash"
                ' any clanup needed
            Case "mic"
                OptChaseMic.Checked = False
                OptChaseIdle.Checked = True
            Case "pause"

            Case "start mp"
                wmp1.Ctlcontrols.play()
            Case "stop"
                ' any clanup needed
        End Select


        Dim iRow As Int16
        ' Starts past the last row and keeps that value when the scan finds no unmarked row, which
        ' finishes the run.
        Dim iNxtRow As Int16 = dgvMedia.RowCount
        ' Scans only rows after the current one and moves CurrentCell as it goes, so the grid
        ' selection ends on the first row whose mTag is still False, or on the last row if none is
        ' found. The grid's new row, last, is never entered.
        For iRow = iCurrRow To dgvMedia.RowCount - 3
            dgvMedia.CurrentCell = dgvMedia.Item("Num", iRow + 1)
            If dgvMedia.Item("mTag", iRow + 1).Value = False Then
                iNxtRow = dgvMedia.CurrentRow.Index
                Exit For
            End If
        Next
        ' A finished run has no next row to name.
        If iNxtRow < dgvMedia.RowCount Then lbHistory.Items.Add("New trigger row " & dgvMedia.Item("Num", iNxtRow).Value & ", T-" &
                             inTrigger & " = " & bInTrigger)
        lblTriggerStatus2.Text = ""
        bInTrigger = False
        Select Case iNxtRow
            Case Is < 0
                lblTriggerStatus.Text = "Failed to set a new trigger #" & dgvMedia.Item("Num", iNxtRow).Value
                timerMusicStop("Failed, TriggerOut, CueRow = " & iNxtRow + 1)
            Case Is > dgvMedia.RowCount - 1
                lblTriggerStatus.Text = "Finished, processing complete. At your service."
                timerMusicStop("Finished, processing complete. At your service.")
            Case iCurrRow
                lblTriggerStatus.Text = "Failed to advance to next trigger " & dgvMedia.Item("Num", iNxtRow).Value
                timerMusicStop("Failed, TriggerOut, Cue failed to advance")
            Case Else
                ' set up next row trigger goals
                iCurrRow = iNxtRow
                lblTriggerStatus.Text = "New trigger set #" & dgvMedia.Item("Num", iNxtRow).Value & ", awaiting dispatch"
                TimerMusic.Start()
        End Select
        Exit Sub
tErr:
        lbHistory.Items.Add("Error in TriggerOut " & Err.Description)
        Resume Next
    End Sub
    Public Sub tmFlash()
        Dim aRd, datRn As Byte ' Flash 1...Repeat rate, scan of dmxdata(), scan of data read from data file
        Dim rateFl As Single  ' Flash 2...rate between data reads, ms
        Dim dmxOn As Byte
        Dim repeatRF As Int16
        Dim effect As String

        lbHistory.Items.Add("Entered tmFlash()")
        Dim flashMsg As String
        Dim Bdmx(512) As Byte
        Dim Adat(512) As Byte
        On Error GoTo tErr
        flashMsg = "inTrigger->Flash"
        lblTriggerStatus.Text = flashMsg
        TimerMusic.Stop()
        effect = dgvMedia.Item("mMod", iCurrRow).Value
        effect = effect.ToLower
        ' decode effect ..."flash,level=100,repeat=6,interval=250"

        ' dmxOn is the ON LEVEL value for all channels on the chase
        aRd = InStr(effect, "level=")
        ' Reads the three characters after "level=", e.g. "level=100" gives 100.
        dmxOn = Mid(effect, aRd + 6, 3)
        If Not IsNumeric(dmxOn) Or dmxOn < 0 Or dmxOn > 255 Then dmxOn = 128

        ' the repeat value to play 0 through 99 times
        aRd = InStr(effect, "repeat=")
        ' Reads two characters, so at most 99 repeats, e.g. "repeat=12" gives 12.
        repeatRF = CByte(Mid(effect, aRd + 7, 2))
        If Not IsNumeric(repeatRF) Or repeatRF < 1 Or repeatRF > 1000 Then repeatRF = 5

        ' "flash,level=255,repeat=9,interval=999"
        aRd = InStr(effect, "interval=")
        ' Reads three characters, so intervals above 999 ms cannot be written, e.g. "interval=250"
        ' gives 250 ms.
        rateFl = Mid(effect, aRd + 9, 3)
        If Not IsNumeric(rateFl) Or rateFl < 1 Or rateFl > 10000 Then rateFl = 100 ' default 100 ms

        ' Snapshot of the current levels, restored after every flash.
        Array.Copy(dmxdata, Bdmx, 512)
        ' Only the 16 channels from iOffset get the level; every other channel in Adat stays 0
        ' during the on phase.
        For datRn = iOffset To 15 + iOffset
            Adat(datRn) = dmxOn
        Next
        ' Each repeat is on for rateFl then restored for rateFl, e.g. 6 repeats at 250 ms last 3
        ' s.
        For aRd = 1 To repeatRF
            lblTriggerStatus.Text = "Flash #" & aRd
            Array.Copy(Adat, dmxdata, 512)
            ' DMX goes out only when chkMusicHot is checked; the monitor is updated regardless.
            If chkMusicHot.Checked Then sendDMXpro()

            OutputMonitor.updateOM(True, 512, 512)
            WaitSome(rateFl)
            Array.Copy(Bdmx, dmxdata, 512)
            If chkMusicHot.Checked Then sendDMXpro()
            OutputMonitor.updateOM(True, 512, 512)
            WaitSome(rateFl)
        Next
        Exit Sub
tErr:
        lblTriggerStatus.Text = "Flash error, see log."
        ' The error path returns to doEFX, whose triggerOut ends the row once.
        lbHistory.Items.Add("Flash error in tmFlash(), " & Err.Description)
        Exit Sub
    End Sub
    Public Sub GoMusicCue(ByVal cueRow As Int16)
        ' Launch a sub cue, based on CueList CuName
        ' The cue is not implicitly watched on the BELVELIO seen above the running music
        ' when we are finished, quit without advancing to the next CURSOR cue like BELVELIO would.

        ' we are in music lane, run a subordinate cue
        ' not sure how to determine where the cue timer is in relation to sub-sequent triggers

        On Error GoTo tErr
        lbHistory.Items.Add("GoMusicCue Cue #" & cueRow)
        lblTriggerStatus.Text = "GoMusicCue Cue #" & cueRow
        Dim hTm As Single
        Dim aPre As String
        aPre = "#" & dgvMedia.Item("Num", dgvMedia.CurrentRow.Index).Value

        aPre = aPre & " starting Cue #" & dgvMedia.Item("Cue", dgvMedia.CurrentRow.Index).Value
        lblTriggerStatus.Text = aPre
        TimerMusic.Stop()
        ' FadeIn is in seconds; fadeLen is in milliseconds, e.g. 2.5 gives 2500.
        fadeLen = CSng(dgvMedia.Item("FadeIn", iCurrRow).Value) * 1000
        ' The hold is the row's window, e.g. BegTime 30 and EndTime 45 give 15000 ms.
        hTm = dgvMedia.Item("EndTime", iCurrRow).Value - dgvMedia.Item("BegTime", iCurrRow).Value
        holdTime = hTm * 1000

        loadSceneB(findCueRow(cueRow))

        ' Assure that bCut is off 
        bAutoRun = False
        bCut = False
        bHolding = False
        bBackUp = False
        sliderXfader.Value = 255

        ' Reset before Start so the cue timing counts from zero.
        stopWatchCues.Reset()
        stopWatchCues.Start()
        lblTriggerStatus.Text = "Completed Cue #" & cueRow
        TimerCues.Start()
        Exit Sub
tErr:
        lbHistory.Items.Add("Error in GoMusicCue, " & Err.Description)
        Resume Next
    End Sub
    Private Sub dgvMedia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMedia.CellDoubleClick
        ' if e.ColumnIndex = 8 then load the cue named in this column
        ' if e.ColumnIndex = 4 or 5 then take the media player position as Begin or End time
        Dim cueRow As Int16
        Dim ColBELVELIO As Int16 'column belvelio named Cue
        Dim iRow As Int16
        bInTrigger = False
        Select Case e.ColumnIndex
            Case 8
                iRow = dgvMedia.CurrentRow.Index
                cueRow = findCueRow(dgvMedia.Item(8, iRow).Value)
                ' findCueRow returns a negative value when the cue is not found.
                If cueRow >= 0 Then
                    For ColBELVELIO = 0 To mainFaders - 1
                        ' Cue list levels start at column 4, so fader 0 takes column 4.
                        tbar(ColBELVELIO) = frmCueList.dgvCues.Item(ColBELVELIO + 4, cueRow).Value
                    Next
                    Array.Copy(tbar, dmxdata, 512)

                    ' send the DMX levels to the DMX output port, if enabled
                    If chkChaseHot.Checked Then
                        sendDMXpro()
                    End If
                    ' update the DMX levels on the opMon
                    OutputMonitor.updateOM(True, 512, 512)

                    lblTriggerStatus.Text = "Loaded Cue #" & dgvMedia.Item(8, iRow).Value
                Else
                    lblTriggerStatus.Text = "Failed to load Cue #" & dgvMedia.Item(8, iRow).Value
                End If


            Case 4, 5
                ' Times are captured only while playing, rounded to 0.1 s, e.g. 63.47 becomes
                ' 63.5. An editor that the double-click opened (Mono) is closed first, so that
                ' its old text is not written back.
                dgvMedia.CancelEdit()
                If e.ColumnIndex = 4 And wmp1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    ' get media player current return time, set time cell Begin time
                    dgvMedia.Item("BegTime", e.RowIndex).Value = Math.Round(wmp1.Ctlcontrols.currentPosition, 1)
                ElseIf e.ColumnIndex = 5 And wmp1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    dgvMedia.Item("EndTime", e.RowIndex).Value = Math.Round(wmp1.Ctlcontrols.currentPosition, 1)
                End If
        End Select

    End Sub
    Private Sub OptChaseCue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles OptChaseCue.CheckedChanged
        ' starts or stops the cue chase
        If bAutoRun Then Exit Sub
        TimerCues.Stop()

        TimerMusic.Stop()

        OptChaseCue.ForeColor = Color.White
        If OptChaseCue.Checked Then
            ' Proceeds only when dgvCues has 4 or more rows.
            If frmCueList.dgvCues.RowCount < 4 Then

                MsgBox("This chase requires 4 or more rows in your Cuelist")
                lbHistory.Items.Add("Request to start Cue Chase failed, too few cue rows. " & Now())
                Exit Sub
            End If
            If Not loadCueChase() Then
                MsgBox("Error, OptchaseCue. Failed to load Cuelist")
                OptChaseCue.ForeColor = Color.White
                gbCue.Visible = False
                Exit Sub
            Else
                gbCue.Visible = True
                gbDDJ.Visible = False
                gbPresets.Visible = False

                ' A chaseTime below 5 is replaced with 500.
                If chaseTime < 5 Then chaseTime = 500

                timerChase.Start()
                switchTempoTime(chaseTime)

            End If
        Else ' unchecked an active radiobutton
            OptChaseCue.ForeColor = Color.White
            gbCue.Visible = False

            timerChase.Stop()
        End If
    End Sub
    Private Sub OptChaseWatch_CheckedChanged(sender As System.Object, e As System.EventArgs) _
        Handles OptChaseWatch.CheckedChanged
        ' starts or stops the watchDirectory actions
        bWatch = False
        TimerCues.Stop()
        ' bWatch and TimerCues are already reset even when bAutoRun makes this exit.
        If bAutoRun Then Exit Sub


        If Not OptChaseWatch.Checked Then
            ' Watch program was canceled
            stopWatching()

        Else
            ' The watch was started

            TimerMusic.Stop()
            rb_watch.Checked = True
            OptChaseWatch.ForeColor = Color.White
            If Not getComputers() Then
                lblComputer.Text = "Watch n.a."
                ToolTip1.SetToolTip(lblWatchFolder, "failed getComputers")
                stopWatching()
                Exit Sub
            End If

            If Not startWatching() Then
                lblComputer.Text = "Watch n.a."
                ToolTip1.SetToolTip(lblWatchFolder, "failed startWatching")
                stopWatching()
                Exit Sub
            End If


            ' A failure here waits: the watch and TimerWatch run idle, and the chase starts when the
            ' file changes to Playing.
            If Not ParseWatchState() Then
                lblComputer.Text = "waiting pws"
                ToolTip1.SetToolTip(lblWatchFolder, "failed ParseWatchState")
            End If
            If chaseTime < 5 Then chaseTime = 500
            TimerWatch.Start()
            switchTempoTime(chaseTime)

            gbDDJ.Visible = True
            gbChaseFloor.Visible = True
            ' The up-down controls count from 1; the chase indices count from 0.
            iddjChaseEnd = numUDend.Value - 1
            iddjChaseBeg = numUDBeg.Value - 1
            iWatch = 0
            bWatch = True
            bPreset = False
        End If
    End Sub

End Class
