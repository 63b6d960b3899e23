' Drives the run screen's DMX output in four ways. A manual crossfader blends two fader banks. A
' cue timer animates that crossfade with an optional hold. A chase timer steps through four stored
' 512-channel snapshots. A watch timer generates genre-based level patterns over the
' iddjChaseBeg..iddjChaseEnd channel range. Each of these writes into the shared dmxdata array,
' scales by the grand master fader, sends through USBDMXPro and refreshes OutputMonitor, and each
' timer does nothing while bFlash, bFullOn or bBlackOut is set. The music section checks the media
' grid and, on any failure, stops the music timer, the player and the run indicators.
Imports System.Drawing.Color
Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

#Region "Dmxfaders"
    Private Sub sliderXfader_scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sliderXfader.Scroll
        ' When raised off the UI thread, the handler re-posts itself to the UI thread with the
        ' same arguments and returns, so the control reads and writes below only ever run on the
        ' UI thread.
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf sliderXfader_scroll), eventSender, eventArgs) : Exit Sub
        'scroll event for  horizontal X-fader. 0=cut>=255 cut

        Dim tFrom As Single
        Dim tTo As Single
        Dim x As Byte
        Dim ch As Short
        Dim mix As Single

        ' Both globals become fractions of the 0-255 control values, so a slider at 128 gives
        ' xFade of about 0.502.
        gMaster = GMfader.Value / 255 'set master level
        xFade = sliderXfader.Value / 255 'set xFade


        ' The value passed is not used; only bHolding decides whether the bank-B marker shows.
        setFaderBank(xFade * 255) 'If Xfading, set A,B flag

        For ch = 0 To mainFaders - 1  'apply Xfade between 2 banks of faders
            tFrom = tbar(ch + iOffset)                     'bank A
            tTo = tbarB(ch + iOffset)                      'bank B
            ' Linear blend where xFade 0 gives pure bank A and 1 gives pure bank B, e.g. A=200,
            ' B=100, xFade=0.25 gives 175; at master 0.5 that is 87.5, plus 0.5, and Int gives 88,
            ' so the result stays within 0..255.
            mix = (xFade * tTo) + ((1 - xFade) * tFrom) 'xfade value
            x = Int(gMaster * mix + 0.5)                'apply Master
            frmMain.softPatch()
            dmxdata(ch + iOffset) = x                      'tbase=1
        Next ch

        ' One send happens after every channel in the bank has been written, so the hardware never
        ' sees a half-updated frame from this handler.
        USBDMXPro.sendDMXpro() 'output !!!

        OutputMonitor.updateOM(True, 512, 512)
    End Sub

    Public Sub setFaderBank(ByVal xFade As Short)
        'set bank A,B flag
        If Module1.bHolding Then
            shapeB.Visible = True
        Else
            shapeB.Visible = False
        End If
    End Sub
#End Region

#Region "Cues & Chasers"
    ''' <summary>
    ''' Progress comes from the stopwatch rather than from counting ticks. Irregular timer intervals
    ''' therefore do not stretch the fade. The crossfade position runs from 1 at the start to 0 at
    ''' fadeLen, then optionally holds for holdTime before the cut.
    ''' </summary>
    Private Sub TimerCues_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerCues.Tick
        'Timer for Xfades between banks of faders, sub of cueGo() (stripped FadeCue())
        Dim bMoveSlider As Boolean = True

        If bFlash Or bFullOn Or bBlackOut Then 'bypassing
            Exit Sub
        End If

        iCount += 1
        elapFadeTime = stopWatchCues.ElapsedMilliseconds

        If bCut = False Then
            If elapFadeTime < fadeLen Then
                lblTime.Text = Math.Round((fadeLen - elapFadeTime) / 1000, 1)
                frmMain.tsCountdown.Text = Math.Round((fadeLen - elapFadeTime) / 1000, 1)

                ' The +1 keeps the division defined and leaves the end value just above 0, e.g.
                ' fadeLen 3000 and 1500 ms elapsed gives 1 - 1500/3001 ≈ 0.5002, so the slider is
                ' set to 128.
                currPos = 1 - (elapFadeTime / (fadeLen + 1)) 'slider end=1
                If currPos < 0 Then currPos = 0              'stop quirky Xfades
                If currPos > 1 Then currPos = 1

                ' The slider moves from 255 down to 0 as the fade progresses; levels, faders and
                ' the monitor are then refreshed from it through frmMain.
                sliderXfader.Value = Math.Round(currPos * 255)
                setFaderBank(sliderXfader.Value)

                frmMain.setDMXlevels(True, 0, 512)
                frmMain.setFaders(True, 0, 512)
                OutputMonitor.updateOM(True, 0, 512)
            Else
                ' Once the fade time is used up during a trigger, the timer is stopped here, but
                ' this tick still runs the hold and cut checks below.
                If bInTrigger Then
                    TimerCues.Stop()
                    lblTriggerStatus.Text = "Cue Xfade complete"
                    triggerOut("Cues")
                End If
            End If

            ' Without hold, the cut is flagged only once elapsed time is strictly past fadeLen; a
            ' tick landing exactly on fadeLen does nothing and the next tick cuts.
            If chkHold.Checked = False Then
                If elapFadeTime > fadeLen Then
                    bCut = True 'stop everything
                End If
                shapeB.Visible = False
            Else
                If chkHold.Checked = True Then
                    'transitions OK: xfade->hold->fade->hold->cut,  xfade->hold->cut
                    'set all the '#' stops into globals
                    If ((elapFadeTime > fadeLen) And (elapFadeTime < holdTime + fadeLen)) Then 'holding
                        ' The hold window is strictly between fadeLen and fadeLen+holdTime, e.g.
                        ' fadeLen 2000, holdTime 5000 and 4000 ms elapsed shows 3 seconds of hold
                        ' left.
                        bHolding = True
                        shapeB.Visible = True 'symbol for on the old bank
                        lblTimeHold.Text = Math.Round((fadeLen + holdTime - elapFadeTime) / 1000, 1)
                        lblTimeHold.ForeColor = Yellow
                    ElseIf elapFadeTime >= fadeLen + holdTime Then 'done all 
                        ' At or beyond the end of fade plus hold, the cue is finished.
                        bCut = True
                    End If
                End If
            End If
        End If

        ' The cut resets both countdowns, clears the hold and stops the timer before bubbleUp
        ' shifts the banks.
        If bCut = True Then
            currPos = 0
            lblTime.Text = 0
            lblTimeHold.Text = 0
            bHolding = False 'hold-down completed
            frmMain.tsCountdown.Visible = False
            TimerCues.Stop() 'end the timer

            Call bubbleUp()
            ' fetchBankB clears bCut when Auto reaches its end cue without Loop.
            If bCut = False Then Exit Sub
            ' Only when the cut survives bubbleUp and auto-run is on does the next cue start,
            ' which chains cues one after another.
            If bAutoRun = True Then CueGo()

        End If
    End Sub

    ''' <summary>
    ''' Resolves each of the four chase boxes to a cue-list row, keeping it both in a global and in
    ''' the box's Tag. A box whose number is 0 or below gets row 0. IIf evaluates both of its
    ''' arguments, so findCueRow runs for every box. Because of Resume Next, an error such as
    ''' non-numeric text is logged and the next statement runs, so bSetChase still ends up True.
    ''' </summary>
    Private Sub loadChase()
        On Error GoTo Err_

        cueRow1 = IIf(CDbl(txtCue1.Text) > 0, findCueRow(txtCue1.Text), 0)
        txtCue1.Tag = cueRow1
        cueRow2 = IIf(CDbl(txtCue2.Text) > 0, findCueRow(txtCue2.Text), 0)
        txtCue2.Tag = cueRow2
        cueRow3 = IIf(CDbl(txtCue3.Text) > 0, findCueRow(txtCue3.Text), 0)
        txtCue3.Tag = cueRow3
        cueRow4 = IIf(CDbl(txtCue4.Text) > 0, findCueRow(txtCue4.Text), 0)
        txtCue4.Tag = cueRow4

        bSetChase = True
        Exit Sub
Err_:
        lbHistory.Items.Add("loadChase() Err, " & Err.Description)
        Resume Next
    End Sub

    ''' <summary>
    ''' Each tick advances one step of a four-step loop and replaces the whole output frame with
    ''' that step's stored snapshot.
    ''' </summary>
    Private Sub timerChase_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerChase.Tick
        'chases cues in txtCues 1-4
        Dim a As Short
        Dim j As Short

        On Error GoTo Err_

        If bFlash Or bFullOn Or bBlackOut Then 'bypassing
            Exit Sub
        End If

        ' The label colour alternates on odd and even counts to give a visible beat.
        iChase += 1
        If (iChase Mod 2) Then
            OptChaseCue.ForeColor = IndianRed
        Else
            OptChaseCue.ForeColor = White
        End If

        ' The counter wraps from 5 back to 1, so the steps run 1,2,3,4,1. The colour above was
        ' already chosen from the value before the wrap.
        If iChase > 4 Then iChase = 1

        ' Highlights the current step's box and returns the previous step's box to the idle
        ' colour.
        Select Case iChase 'indicate step in the chase
            Case 1
                txtCue4.BackColor = Color.LightYellow
                txtCue1.BackColor = Color.NavajoWhite
            Case 2
                txtCue1.BackColor = Color.LightYellow
                txtCue2.BackColor = Color.NavajoWhite
            Case 3
                txtCue2.BackColor = Color.LightYellow
                txtCue3.BackColor = Color.NavajoWhite
            Case 4
                txtCue3.BackColor = Color.LightYellow
                txtCue4.BackColor = Color.NavajoWhite
        End Select

        ' A master fader at 0 gives gMaster 0 and a black chase.
        gMaster = GMfader.Value / 255

        Select Case iChase
            Case 1
                ' Copies all 512 channels of the stored snapshot, overwriting every channel in
                ' dmxdata.
                Array.Copy(Module1.Chase1, dmxdata, 512)
            Case 2
                Array.Copy(Module1.Chase2, dmxdata, 512)
            Case 3
                Array.Copy(Module1.Chase3, dmxdata, 512)
            Case 4
                Array.Copy(Module1.Chase4, dmxdata, 512)
        End Select

        'apply GM to the cue
        For a = 0 To 511
            ' Each channel is scaled by the master, e.g. 200 at master 0.5 becomes 100.
            dmxdata(a) = dmxdata(a) * gMaster
        Next a

        ' tPatch holds three values per patch-grid row. A channel in the chase range whose first
        ' value matches and whose third value is positive takes its live tbar level instead of the
        ' chase level. That level is not scaled by the master.
        For a = iddjChaseBeg To iddjChaseEnd  'real fc5000 channels
            For j = 0 To dgvFaderPatch.RowCount - 1
                If tPatch(j * 3) = a Then
                    If tPatch(j * 3 + 2) > 0 Then 'active in cuelist
                        dmxdata(a) = tbar(a)
                        Exit For
                    End If
                End If
            Next j
        Next a

        ' Output goes to the hardware only when the hot box is checked; the monitor is always
        ' updated, so an unchecked chase works as a preview.
        If chkChaseHot.Checked = True Then
            USBDMXPro.sendDMXpro()
        End If
        OutputMonitor.updateOM(True, 512, 512)
        ' Lets the form process pending messages before the next tick.
        Application.DoEvents()
        Exit Sub
Err_:
        lbHistory.Items.Add("timerChase Err, " & Err.Description)
        Resume Next

    End Sub

    ''' <summary>
    ''' Runs the genre chase. It picks one action per tick, then builds the output over the chase
    ''' range.
    ''' </summary>
    Private Sub timerWatch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerWatch.Tick
        Dim i As Short
        Dim j As Short
        Dim n As Short

        On Error GoTo Err_

        If bFlash Or bFullOn Or bBlackOut Then 'bypassing
            Exit Sub
        End If

        iWatch += 1
        If (iWatch Mod 2) And OptChaseWatch.Checked Then
            OptChaseWatch.ForeColor = IndianRed
        Else
            OptChaseWatch.ForeColor = White
        End If

        If (iWatch Mod 2) And OptChasePreset.Checked Then 'bPreset
            OptChasePreset.ForeColor = IndianRed
        Else
            OptChasePreset.ForeColor = White
        End If

        ' Select Case True takes the first case whose expression is true, so the order of the
        ' cases sets their priority.
        Select Case True
            ' When both watch and preset are set, preset wins: watching is switched off and the
            ' preset chase runs.
            Case (bWatch And bPreset)


                bWatch = False
                chasePreset(0)
                bPreset = True

            Case bWatchChanged
                If bWatch Then 'sWatchGenre only if OK
                    bWatchChanged = False
                    chaseIdle()
                    ' On a good parse, the tick interval takes the new speed and the new genre
                    ' runs. On a failed parse, the previous genre label is restored and the tick
                    ' ends without sending output.
                    If ParseWatchState() Then 'genre change OK
                        TimerWatch.Interval = chaseDJtime            'new speed (v1.0.8.23)
                        chaseWatch(sWatchGenre)
                    Else 'using previous genre to allow for quick fixes
                        chaseIdle()
                        lblGenre.Text = sWatchGenre
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Case bPreset
                chaseWatch(sPresetGenre)

            ' While watching, any state but Playing or Running idles as Paused does.
            Case (lblStatus.Text = "Paused"), bWatch And lblStatus.Text <> "Playing" And lblStatus.Text <> "Running"
                ' Idles when paused, or when watching with any status other than Playing or
                ' Running.
                chaseIdle()

            Case bWatch

                chaseWatch(sWatchGenre)

            ' Anything not caught above with watching off falls back to the preset chase.
            Case Not bWatch
                chasePreset(0)
                bPreset = True

        End Select

        'so either 1)genre both no change, or 2)watchChanged or 3)presechanged
        gMaster = GMfader.Value / 255
        ' n is the last patch-grid row index for the scan below.
        n = dgvFaderPatch.RowCount - 1

        For i = iddjChaseBeg To iddjChaseEnd  'real fc5000 channels
            ' Chase channels are scaled by the master. Patched channels that are active in the cue
            ' list are then restored from tbarBU, the copy chaseWatch takes before changing tbar,
            ' and are output unscaled.
            dmxdata(i) = tbar(i) * gMaster ' GM and rollback
            For j = 0 To n
                If tPatch(j * 3) = i Then
                    If tPatch(j * 3 + 2) > 0 Then 'active in cuelist
                        tbar(i) = tbarBU(i) 'rollback for next step
                        dmxdata(i) = tbar(i)
                        Exit For
                    End If
                End If
            Next j
        Next i

        If chkChaseHot.Checked = True Then
            USBDMXPro.sendDMXpro()
        End If
        OutputMonitor.updateOM(True, 512, 512)

        Exit Sub
Err_:
        ' The log records the genre and error number; Resume Next then carries on with the
        ' following statement.
        lbHistory.Items.Add("Err in TimerWatch/Genre= " & sWatchGenre & "," & Err.Description & " / " & Err.Number)
        Resume Next

    End Sub
 

    ''' <summary>
    ''' Copies the cue number from column 0 of the cue list's current row into this box. Clearing
    ''' bSetChase means loadChase must run again before the new cue is resolved.
    ''' </summary>
    Private Sub txtCue1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCue1.Click
        'set the chase playlist Xfade cues
        If frmCueList.dgvCues.CurrentRow.Index > frmCueList.dgvCues.RowCount - 1 Then
            Exit Sub
        End If
        bSetChase = False
        txtCue1.Text = frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' Same as the first box, for the second chase cue.
    ''' </summary>
    Private Sub txtCue2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCue2.Click
        If frmCueList.dgvCues.CurrentRow.Index > frmCueList.dgvCues.RowCount - 1 Then
            Exit Sub
        End If
        bSetChase = False
        txtCue2.Text = frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value
    End Sub

    Private Sub txtCue3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCue3.Click
        If frmCueList.dgvCues.CurrentRow.Index > frmCueList.dgvCues.RowCount - 1 Then
            Exit Sub
        End If
        bSetChase = False
        txtCue3.Text = frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value
    End Sub

    Private Sub txtCue4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCue4.Click
        If frmCueList.dgvCues.CurrentRow.Index > frmCueList.dgvCues.RowCount - 1 Then
            Exit Sub
        End If
        bSetChase = False
        txtCue4.Text = frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' Writes one step of a genre pattern into tbar over iddjChaseBeg..iddjChaseEnd, after copying
    ''' all 512 tbar values into tbarBU. Most patterns then call rollBack. The direction is taken
    ''' from the first channel of the range.
    ''' </summary>
    Sub chaseWatch(ByVal sGenre As String)
        Dim x As Short 'chayse value
        Dim ch As Short 'iterative channel loop
        Dim n As Short

        On Error GoTo Err_

        ' The direction flips only at the bounds: at or below iFloor it goes up, and at or above
        ' iCeiling it goes down. Between them the previous direction is kept.
        If tbar(iddjChaseBeg) <= iFloor Then
            bUp = True
        ElseIf tbar(iddjChaseBeg) >= iCeiling Then
            bUp = False
        End If

        'Duplicate tbar for rollback "smart" function
        Array.Copy(tbar, tbarBU, 512)

        Select Case sGenre 'rollback or not
            Case "Foxtrot", "NC2S", "Sawtooth"
                'JICs up-down, for 20 lights, beg=30, end=50, flo15 ceil=200, "Foxtrot","Sawtooth"

                'set chase to increment 1 direction, smart rollback if true
                If bUp Then
                    ' e.g. ceiling 200, first channel 190 and increment 15 gives min(200, 205) =
                    ' 200; on the next call the ceiling check turns bUp off.
                    x = Math.Min(iCeiling, tbar(iddjChaseBeg) + iIncrement) 'increment ceiling
                    For ch = iddjChaseBeg To iddjChaseEnd
                        tbar(ch) = x
                    Next ch
                Else
                    x = Math.Max(iFloor, tbar(iddjChaseBeg) - iIncrement) 'decrement floor
                    For ch = iddjChaseBeg To iddjChaseEnd
                        tbar(ch) = x
                    Next ch
                End If
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback

            Case "Tango", "Tango_International", "Tango_Argentine", "Tango_Chinese"
                'holding pattern

                If bUp Then
                    ' Jumps every channel to the ceiling, then steps down by the increment on each
                    ' later call. The step-down stops at 0 rather than iFloor. bUp comes back on
                    ' once the first channel is at or below iFloor.
                    For ch = iddjChaseBeg To iddjChaseEnd
                        tbar(ch) = iCeiling
                    Next ch
                    bUp = False
                Else
                    j = Math.Max(0, tbar(iddjChaseBeg) - iIncrement) 'full on down
                    For ch = iddjChaseBeg To iddjChaseEnd
                        tbar(ch) = j
                    Next ch
                End If
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback

            Case "Swing", "EastCoastSwing", "WestCoastSwing", "HipHop", "Random"
                'random lows,highs
                For ch = iddjChaseBeg To iddjChaseEnd
                    ' Rnd is in [0,1), so each channel independently gets a value below the
                    ' ceiling, raised to at least iFloor.
                    j = (Rnd() * iCeiling)
                    j = Math.Max(iFloor, j)
                    tbar(ch) = j
                Next ch
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback
            Case "Waltz", "Rumba", "Smooth"
                'set up each light as sine wave on level
                gMaster = iFloor + (iCeiling - iFloor) / 2 'based on cue levels
                If iIncrement > gMaster Then iIncrement = gMaster 'cap it
                ' If the first channel sits between the midpoint and midpoint plus the increment,
                ' and the first two channels move the same way, every channel is reset to the
                ' midpoint with alternating directions. The call then returns early without
                ' rollBack.
                If (tbar(iddjChaseBeg) >= gMaster And tbar(iddjChaseBeg) <= gMaster + iIncrement) Then
                    If chaseUpDn(iddjChaseBeg) = chaseUpDn(iddjChaseBeg + 1) Then
                        For n = iddjChaseBeg To iddjChaseEnd
                            chaseUpDn(n) = n Mod 2
                            tbar(n) = gMaster
                        Next n
                        x = gMaster
                        Exit Sub
                    End If
                End If
                For ch = iddjChaseBeg To iddjChaseEnd
                    ' Each channel steps by the increment in its own direction and reverses on
                    ' reaching either bound, which gives a triangle wave per channel.
                    x = IIf(chaseUpDn(ch), tbar(ch) + iIncrement, tbar(ch) - iIncrement)
                    If x >= iCeiling Then
                        x = iCeiling
                        chaseUpDn(ch) = False
                    ElseIf x <= iFloor Then
                        x = iFloor
                        chaseUpDn(ch) = True
                    End If
                    tbar(ch) = x
                    rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback
                Next ch


            Case "Hustle", "ChaCha", "Samba", "Zydeco", "Stagger"
                'propagated waves
                gMaster = (iCeiling - iFloor) / 3
                j = tbar(iddjChaseBeg)
                For ch = iddjChaseBeg To iddjChaseEnd
                    If j >= iCeiling - 1 Then
                        j = 0
                    Else
                        j = Math.Min(iCeiling, j + gMaster)
                    End If
                    tbar(ch) = j
                Next ch
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback

            Case "Salsa", "Mambo", "Merengue", "Jive", "Walk10"
                'alternating highs and low
                j = tbar(iddjChaseBeg)
                If j < iCeiling Then
                    j = iCeiling
                    n = iFloor
                Else
                    j = iFloor
                    n = iCeiling
                End If
                For ch = iddjChaseBeg To iddjChaseEnd
                    If (iddjChaseBeg - ch) Mod 2 = 0 Then
                        tbar(ch) = j
                    Else
                        tbar(ch) = n
                    End If
                Next ch
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback
            ' Idle goes straight to chaseIdle with no rollBack.
            Case "Idle"
                chaseIdle()
            Case Else
                ' Any genre not listed idles and rolls back.
                chaseIdle() 'slow chase, only 1 preset beat chase
                rollBack(iddjChaseBeg, iddjChaseEnd) 'smart rollback
                Exit Sub
        End Select


        Exit Sub
Err_:
        lbHistory.Items.Add("chaseWatch()' Err " & Err.Description)
        Resume Next
    End Sub
#End Region

#Region "MusicTracks"
    ''' <summary>
    ''' Every check runs in turn and any failure clears the result. A later failing check overwrites
    ''' the message, so the last failure's text is the one shown. If only the bypass flags fail, the
    ''' message is empty. The Trigger and EFX checks read the row at iCurrRow, not the grid's
    ''' current row.
    ''' </summary>
    Public Function chkGoNoGo() As Boolean
        Dim goNoGo As Boolean = True
        Dim msg As String = ""

        If bFlash Or bFullOn Or bBlackOut Then 'bypassing
            goNoGo = False
        End If
        If dgvMedia.RowCount < 2 Then
            msg = "Insufficient rows and control conditions to proceed"
            goNoGo = False
        End If
        If dgvMedia.CurrentRow.Index < 0 Then
            msg = "Row is invalid, select grid row"
            goNoGo = False
        End If
        ' The current row must come before the last grid row, e.g. with 5 rows, index 4 fails.
        If dgvMedia.CurrentRow.Index > dgvMedia.RowCount - 2 Then
            msg = "No work scheduled. At your service."
            goNoGo = False
        End If
        If IsDBNull(dgvMedia.Item("Trigger", iCurrRow).Value) Then
            msg = "Invalid Trigger"
            goNoGo = False
        End If
        If IsDBNull(dgvMedia.Item("EFX", iCurrRow).Value) Then
            msg = "Invalid EFX"
            goNoGo = False
        End If

        ' Any failure stops music playback and shows the message in the trigger status label.
        If goNoGo = False Then
            timerMusicStop(msg)
        End If
        Return goNoGo
    End Function

    ''' <summary>
    ''' Stops the music timer and the player, shows only the stopped indicator, and returns the Run
    ''' button and the status text to their idle state.
    ''' </summary>
    Public Sub timerMusicStop(ByVal msg As String)
        TimerMusic.Stop()

        pbInEFX.Visible = False
        pbTactive.Visible = False
        pbTidle.Visible = False
        pbTstop.Visible = True
        bInEFX = False

        ' Moves the grid's current cell back to the Num column of row 0.
        dgvMedia.CurrentCell = dgvMedia.Item("Num", 0)
        btnEnableMT.BackColor = Color.IndianRed
        btnEnableMT.Text = "Run"

        lblTriggerStatus.ForeColor = Color.White
        lblTriggerStatus.Text = msg
        OptChaseIdle.Checked = True

        wmp1.Ctlcontrols.stop()

    End Sub
#End Region

End Class
