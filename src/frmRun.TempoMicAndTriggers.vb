Imports System.Math
Imports System
Imports System.IO
Imports System.Data 'required for data.datatable
Imports System.Data.OleDb

Imports VB = Microsoft.VisualBasic
Imports LightingConsole.Module1
Imports WMPLib
Imports System.ComponentModel

Imports System.Threading             '*must*...for sleep and memorybarrier
Imports LightingConsole.USBDMXPro

Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    Private Sub NumUpDownFade_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumUpDownFade.ValueChanged
        ' The fade is stored only when the cue in row 1 is found in the cue list.
        Dim ts As String = dgv3Cues("Cue", 1).Value
        Dim ir As Short = findCueRow(ts)
        If ir >= 0 Then
            frmCueList.dgvCues("Fade", ir).Value = NumUpDownFade.Value
        End If
    End Sub

    Private Sub NumUpDownHold_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumUpDownHold.ValueChanged
        Dim ts As String = dgv3Cues("Cue", 1).Value
        Dim ir As Short = findCueRow(ts)
        If ir >= 0 Then
            frmCueList.dgvCues("Hold", ir).Value = NumUpDownHold.Value
        End If
    End Sub

    Private Sub rb_tap_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_tap.CheckedChanged
        If rb_tap.Checked Then
            gbVU.Visible = False
            tbMicSntvty.Visible = False

            ' With no tap yet, 2000 ms per beat is used, which is 30 bpm.
            If chaseTapTime > 0 Then
                chaseTime = chaseTapTime
            Else
                chaseTime = 2000 'canned 30bpm
            End If
            switchChaseTime(chaseTime)
            lblSync.Text = "Tap " + VB.Str(VB.Int(60000 / chaseTime + 0.5)) + " bpm"
        Else
        End If
       
    End Sub

    Private Sub rb_Watch_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_watch.CheckedChanged
        If rb_watch.Checked Then
            gbVU.Visible = False
            tbMicSntvty.Visible = False

            If ParseWatchState() Then
                ' A parsed watch state sends the idle cue values on all 512 channels.
                Array.Copy(idleCueValues, dmxdata, 512)             '...copy those bytes into dmxastable(i) for DMXpro{}
                sendDMXpro()
                OutputMonitor.updateOM(True, 512, 512)
            End If
            ' A DJ time under 1 ms or above 100000 falls back to 2000.
            If chaseDJtime < 1 Or chaseDJtime > 100000 Then
                lblSync.Text = "na 30 bpm"
                chaseDJtime = 2000          '30 bpm on data errors
            Else
                lblSync.Text = "belvelio " + VB.Str(VB.Int(60000 / chaseDJtime + 0.5)) + " bpm"
            End If

            TimerWatch.Interval = chaseDJtime
            TimerWatch.Start()                                      'MUST reset timer interval so BELVELIO uses UXP playlist time

        Else
        End If

    End Sub

    Public Sub switchChaseTime(ByVal ct As Single)
        Const ON_SETTING As Boolean = True
        ' With both timers running, both are stopped and the chase is switched off. With neither
        ' running, nothing changes. Otherwise only the running timer gets the new interval.
        If ON_SETTING = (timerChase.Enabled And TimerWatch.Enabled) Then
            OptChaseOff.Checked = True
            timerChase.Enabled = False
            TimerWatch.Enabled = False
        ElseIf ON_SETTING = Not (timerChase.Enabled Or TimerWatch.Enabled) Then

        ElseIf ON_SETTING = timerChase.Enabled Then
            timerChase.Interval = ct
        ElseIf ON_SETTING = TimerWatch.Enabled Then
            TimerWatch.Interval = ct
        End If
    End Sub

    ''' <summary>
    ''' Select Case True runs the first checked radio button. Quarter time uses four times
    ''' chaseTime, half uses two times, full uses one and double uses one half. With chaseTime 500,
    ''' the intervals are 2000, 1000, 500 and 250 ms, and the tooltips show 30, 60, 120 and 240 bpm.
    ''' Any error is skipped.
    ''' </summary>
    Public Sub switchTempoTime(ByVal mt As Single)
        On Error GoTo L0

        Const ON_STATUS As Boolean = True
        Select Case ON_STATUS
            Case rb_tQ.Checked
                Dim ct As Single = chaseTime * 4
                switchChaseTime(ct)
                ToolTip1.SetToolTip(rb_tQ, "T-" & CInt(15000 / chaseTime).ToString)
            Case rb_tH.Checked
                Dim ct As Single = chaseTime * 2
                switchChaseTime(ct)
                ToolTip1.SetToolTip(rb_tH, "T-" & CInt(30000 / chaseTime).ToString)
            Case rb_tFull.Checked
                switchChaseTime(chaseTime)
                ToolTip1.SetToolTip(rb_tFull, "T-" & CInt(60000 / chaseTime).ToString)
            Case rb_t2X.Checked
                Dim ct As Single = chaseTime / 2
                switchChaseTime(ct)
                ToolTip1.SetToolTip(rb_t2X, "T-" & CInt(120000 / chaseTime).ToString)
            Case Else
                switchChaseTime(chaseTime)
                ToolTip1.SetToolTip(rb_tFull, "T-" & CInt(60000 / chaseTime).ToString)
        End Select
        Return
L0:
        Resume Next
    End Sub

    Private Sub btnTap_Click(sender As System.Object, e As System.EventArgs) Handles btnTap.Click
        ' taptimer EVENTS
        On Error GoTo L0
        ' A tap more than 10 s after TapFirst starts a new pair. bTap is cleared here, so the Else
        ' below takes this tap as the first one and the stale TapFirst is dropped.
        If GetTickCount() - 10000 > TapFirst Then         'new bounds, older first
            TapFirst = GetTickCount()                       'remember both of them, first & last
            TapLast = GetTickCount()
            bTap = False
        End If
        If bTap Then
            TapLast = GetTickCount()
            bTap = False
        Else
            TapFirst = GetTickCount()                       'first time pushed, just remember that one, set the flag
            bTap = True
        End If

        If Not bTap Then
            'TapLast is always more recent, its first, then last, done
            chaseTapTime = Abs(TapLast - TapFirst)           ' ..compute difference, assign time/vol

            ' Intervals under 10 ms or over 10000 ms fall back to 1000 ms, which is 60 bpm.
            If chaseTapTime < 10 Or chaseTapTime > 10000 Then chaseTapTime = 1000    'Tap faster, dude
            If OptChaseCue.Checked Then
                timerChase.Interval = chaseTapTime
            End If
            If OptChasePreset.Checked Then
                TimerWatch.Interval = chaseTapTime
            End If
            ' The bpm shown is 60000 / ms per beat, rounded half up. For example, 60000 / 500 +
            ' 0.5 = 120.5, which shows as 120.
            lblSync.Text = "Tap " + VB.Str(VB.Int(60000 / chaseTapTime + 0.5)) + " bpm"
            chaseTime = chaseTapTime
        End If

        Return
L0:
        lbHistory.Items.Add("btnTap Err, " + VB.Err.Description)
        Resume Next
    End Sub

    Sub cboComputers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboComputers.SelectedIndexChanged
        getComputers()
    End Sub

    Function getComputers() As Boolean
        getComputers = False
        ' Returns False until the form has finished loading.
        If Not bLoaded Then Exit Function
        ' The remote computer must share a folder named belvelio.
        Dim sFolder As String = "//" & cboComputers.Text & "/belvelio"    'local variable, was lblWatchFolder.Text
        Dim df As New System.IO.DirectoryInfo(sFolder)
        If Not df.Exists Then
            lblWatchFolder.Text = cboComputers.Text + "\belvelio is invalid. Please create as shared_ (networked) read/write directory. " & CStr(Now)
            MsgBox("Unable to find public 'belvelio' directory on  selected computer, see 'Log'.")
            Exit Function
        End If

        Dim xmlcode As String = sFolder & "/LastState.XML"

        If Not File.Exists(xmlcode) Then
            Dim b As Boolean = newLastState(xmlcode)                              'create LastState.xml, belvelioStop state
            If b Then
                lblWatchFolder.Text = "Created LastState.XML on " + cboComputers.Text + ", " + CStr(Now)
            Else
                Exit Function                                                   'can't write there; permission denied
            End If
        End If

        Dim fileDate As Date = System.IO.File.GetLastWriteTime(xmlcode)         'get LastState.XML date stamp, local variable
        ' Abs counts the age either way, so a file stamped ahead of this clock still expires. A
        ' file older than 30 minutes is replaced by a fresh stopped state.
        Dim nminutes As Integer = Abs(DateDiff(DateInterval.Minute, fileDate, Now))
        If nminutes > 30 Then
            File.Delete(xmlcode)                                                'remove stale watchfile
            Dim b As Boolean = newLastState(xmlcode)                            'create LastState.xml, belvelioStop state
            If b Then
                lbHistory.Items.Add("Expired Watchfile updated (" & CStr(nminutes) & " minutes), assume belvelio is 'Stopped'")
            Else
                lblWatchFolder.Text = "Failed to update Watchfile, " & CStr(nminutes) & " minutes), assume belvelio is 'Stopped'" & CStr(Now)
                Exit Function
            End If
        End If

        Dim dbfAvailable As Boolean = False                                         'we want one to be true or msgbox
        ' Only the Try branch returns True. An empty label leaves the result False.
        If VB.Trim(lblWatchFolder.Text).Length = 0 Then
            lblWatchFolder.Text = cboComputers.Text   ' else preserve pathway from XML, assign machine name
        Else
            lblWatchFolder.Text = cboDomains.Text & "/" & cboComputers.Text & "/"
            Try
                ' Setting Path throws when the share cannot be reached. That sends control to the
                ' Catch, which hides every watch option.
                Dim watcherXML As New System.IO.FileSystemWatcher()     'create watcher, refresh timer interval from BELVELIO
                watcherXML.Path = "//" & cboComputers.Text & "/belvelio"
                ' The label shows at most the first 12 characters.
                lblComputer.Text = Mid(cboComputers.Text.ToLower, 1, 12)                        'lblComputer is fixed name, shorten if needed
                ToolTip1.SetToolTip(lblWatchFolder, "OK getComputers")
                lblWatchFolder.Text = "//" & cboComputers.Text & "/belvelio"
                OptChaseWatch.Enabled = True
                If OptChaseWatch.Checked Then
                    gbDDJ.Visible = True
                End If
                rb_watch.Visible = True
                dbfAvailable = True

            Catch
                lblWatchFolder.Text = cboComputers.Text & "/belvelio is invalid"
                lblComputer.Text = "Watch n.a."
                ToolTip1.SetToolTip(lblWatchFolder, "failed getComputers")
                OptChaseWatch.Enabled = False
                gbDDJ.Visible = False
                rb_watch.Visible = False
            End Try
        End If

        Return dbfAvailable
    End Function
    
    Private Sub timerMicIn_Tick(sender As System.Object, e As System.EventArgs) Handles timerMicIn.Tick
        ' timerMicIn Timer  EVENTS
        '(1) spin read audio spectrum
        '(2) modify DMXdata
        '(3) send to DMXpro
        If bFlash Or bFullOn Or bBlackOut Then Exit Sub
        On Error Resume Next
        ' The current bars are backed up before the mic levels overwrite them. rollBack restores
        ' patched channels from this copy.
        Array.Copy(tbar, tbarBU, 512)   'SET ALLTBAR in CODE, FIRST 512 bytes = 2048 bytes is local array to SpectrumWMP
        '(1) read audio spectrum values
        asr.GetSpectrumTable(tSpectrum, 52)                 ' Using the inbuilt microphone (47683)

        'max fader, knob diminish gain, sense/16 separates low/high sensitivity; typ 'off' is >950
        Dim z As Single = (GMfader.Value / 255.0) * (tbVolIn.Value / 2.0)  '6 bit,0..63, half scale by mic is too sensitive

        Dim iBeg1, iCeil, iFloor As Short, i1 As Short, nSens As Single
        ' The control counts from 1 and the arrays count from 0.
        iBeg1 = Convert.ToInt16(numUDBeg.Value - 1)        ' thoroscope is 1-based
        iCeil = Convert.ToInt16(numUDCeiling.Value)
        iFloor = Convert.ToInt16(numUDfloor.Value)
        
        'level is the key, keep the points
        ' [0] 62.5 hz, { (4-9) LOWER 20 bands to [1000 hz] from tSpectrum()}
        tbar(iBeg1 + 0) = Min(tSpectrum(4) * z, iCeil)
        tbar(iBeg1 + 1) = Min(tSpectrum(5) * z, iCeil)
        tbar(iBeg1 + 2) = Min(tSpectrum(6) * z, iCeil)   '((4 bands))
        tbar(iBeg1 + 3) = Min(tSpectrum(7) * z, iCeil)
        tbar(iBeg1 + 4) = Min(tSpectrum(8) * z, iCeil)   '((8 bands))
        tbar(iBeg1 + 5) = Min(tSpectrum(9) * z, iCeil)

        ' Each pass averages a pair of neighbouring bins that overlap with the next pass. For i1 =
        ' 6 the bins are 6 and 7, and the last pass uses bin 16. The result is capped at iCeil.
        For i1 = 6 To 15
            nSens = CShort(tSpectrum(i1) + tSpectrum(i1 + 1)) * z / 2.0   ' average 2 bands to tbar()
            tbar(iBeg1 + i1) = Min(nSens, iCeil)
        Next

        ' The floor is applied after the ceiling, so if floor is above ceiling every bar ends up
        ' at the floor.
        For i1 = 0 To 15
            tbar(iBeg1 + i1) = Max(tbar(iBeg1 + i1), iFloor)    ' overwrite minimum level per user
        Next

        Dim iEnd As Short = Convert.ToInt16(numUDend.Value - 1)
        ' Channels with an active fader patch get their pre-tick value back, so the mic level does
        ' not override them.
        Call rollBack(iBeg1, iEnd)      '.....overwrite with cuestack value if RGB > cuestack

        'modify dmxdata to full scale
        For i1 = iBeg1 To iEnd
            ' Channels past the 16 bars repeat them every 16 channels. With iBeg1 = 0, channels 0,
            ' 16 and 32 all take bar 0.
            dmxdata(i1) = tbar((i1 - iBeg1) Mod 16 + iBeg1)
        Next

        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)

    End Sub

    Private Sub tbMicSntvty_Scroll(sender As System.Object, e As System.EventArgs) Handles tbMicSntvty.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbMicSntvty_Scroll), sender, e) : Exit Sub
        ' The slider is inverted, so a higher value samples faster. Maximum 1000 with value 970
        ' gives 30 ms. The Max keeps the interval at 1 ms or more.
        timerMicIn.Interval = Max(1, tbMicSntvty.Maximum - tbMicSntvty.Value)
    End Sub

    Private Sub btnXML_SavM_Click(sender As System.Object, e As System.EventArgs) Handles btnXML_SavM.Click
        ' save DataGridview (dsMusicXML) to XML file & MusicSchema
        '    ..relies on a schema file:  foo.schema.xml
        '
        ' PLAN:
        ' (0) for Each row, Trim, toLower
        ' (1) get path information to song title + XML offset.xml + _Offset.xml_schema.xml   ( shortcut )
        ' (2) create XML writer and write
        ' (3) open the .xml from MusicStart; parse and create datastructures
        On Error GoTo L0
        Dim s As String = wmp1.URL
        ' A URL under 3 characters means no song is loaded. All media rows but one are removed.
        If s.Length < 3 Then
            MsgBox("Please add music before building music cues!")
            While dgvMedia.RowCount > 1             'May ctrl-Delete rows to trash those cues, ...always leave ONE
                dsMusicXML.Tables("Cue").DefaultView.Delete(0)  'the grid's row 0; Mono's grid does not remove bound rows
            End While
            Exit Sub
        End If

        If dgvMedia.Rows.Count > 0 Then
            ' The file names come from the media URL with a 3-character extension. "song.mp3"
            ' gives "song_schema.xml" and then "song.xml", and the schema is written first.
            Dim sFile As String = Mid(s, 1, s.Length - 4) + "_schema.xml"
            dsMusicXML.WriteXmlSchema(sFile)  '2 exhaustive, so schema follows
            sFile = Mid(s, 1, s.Length - 3) + "xml"
            dsMusicXML.WriteXml(sFile)
        Else
            MsgBox("No data to save")
        End If

        Return
L0:
        lbHistory.Items.Add("Save Music Cues/Schema, " + VB.Err.Description)
        Resume Next
    End Sub

    Private Sub btnEnableMT_Click(sender As System.Object, e As System.EventArgs) Handles btnEnableMT.Click
        ' Every chase timer stops and the trigger flags clear before Run or Stop toggles, so no
        ' cue fires mid-switch.
        timerBubble.Stop()
        timerChase.Stop()
        TimerCues.Stop()
        TimerWatch.Stop()
        bInTrigger = False                                              'flag checked in Cue timer
        bInEFX = False
        If TimerMusic.Enabled Or btnEnableMT.Text = "Stop" Then               'kill it, paused or not
            pbInEFX.Visible = False
            pbTactive.Visible = False
            pbTidle.Visible = False
            pbTstop.Visible = False
            wmp1.Ctlcontrols.stop()
            btnEnableMT.BackColor = Color.IndianRed
            btnEnableMT.Text = "Run"
            pnlStatus.Visible = False
            TimerMusic.Stop()
        Else
            ' The index is taken before the sort, so the EFX check reads whichever row holds that
            ' position after sorting.
            Dim iCurrent As Short = CShort(dgvMedia.CurrentRow.Index)   'this is the .Url song
            btnEnableMT.BackColor = Color.OliveDrab
            btnEnableMT.Text = "Stop"
            pnlStatus.Visible = True
            ' The media rows run in ascending order of the first column.
            dgvMedia.Sort(dgvMedia.Columns(0), ListSortDirection.Ascending)                       'start with first URL always; redundant, but needed

            wmp1.Ctlcontrols.currentPosition = 0.0                      'bug in windowsMP? seem to have to reset play time
            ' A volume under 5 is raised to 50 so the run can be heard.
            If wmp1.settings.volume < 5 Then wmp1.settings.volume = 50

            ' A "start mp" row does not start playback here.
            If Not CStr(dgvMedia("EFX", iCurrent).Value).ToLower = "start mp" Then wmp1.Ctlcontrols.play()
            TimerMusic.Start()
        End If
        Return
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        pbInEFX.Visible = False
        pbTactive.Visible = False
        pbTidle.Visible = False
        pbTstop.Visible = False
        wmp1.Ctlcontrols.stop()
        wmp1.Ctlcontrols.currentPosition = 0.0                      'reset play time

        btnEnableMT.BackColor = Color.IndianRed
        btnEnableMT.Text = "Run"
        TimerMusic.Stop()

        Dim ir As Short
        ' Clearing every mTag lets each trigger fire again on the next run. The grid's new row,
        ' last, has none.
        For ir = 0 To dgvMedia.RowCount - 2                         'reset all watch flags
            dgvMedia("mTag", ir).Value = False
        Next
        dgvMedia.Sort(dgvMedia.Columns(0), ListSortDirection.Ascending)                       'start with first URL always; redundant, but needed
        dgvMedia.CurrentCell = dgvMedia.Rows(0).Cells(0)       'reset the trigger pointer to first record
        lblTriggerStatus.Text = ""
        lblTriggerStatus2.Text = ""
    End Sub

    Private Sub rbSCstop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbSCstop.CheckedChanged
        If rbSCstop.Checked Then
            timerBubble.Stop()
            timerChase.Stop()
            TimerCues.Stop()
            TimerWatch.Stop()
            timerMicIn.Stop()
            TimerMusic.Stop()              'global turn off ALL flashing
            OptChaseWatch.ForeColor = Color.White
            OptChaseCue.ForeColor = Color.White
            OptChasePreset.ForeColor = Color.White
            cmdCut.Visible = False
            cmdGo.Visible = False
            cmdAuto.Visible = False
            chkLoop.Visible = False
        End If
    End Sub

    Public Function findCueRow(ByRef cue As String) As Short
        'Given a cue string, find CueNo in CueNoList, set current cell there AND SENDCUE
        '(1) called by btnSendCue_Click
        '(2) external call with BELVELIO state change
        '
        '(1) return -1 on errors 
        '(2) sets "next cue" pointer
        '(3) NO async calls

        findCueRow = -1
        'check for empty string
        On Error GoTo L0
        ' cue is passed ByRef, so the caller's string is trimmed too.
        cue = VB.Trim(cue)
        If VB.Len(cue) = 0 Then Exit Function
        If Not VB.IsNumeric(cue) Then Exit Function

        'get cuelist count, exit if empty
        Dim i As Short, n As Short = frmCueList.dgvCues.RowCount
        Dim cueLocal As String
        For i = 0 To n - 1
            cueLocal = frmCueList.dgvCues.Item(0, i).Value
            ' The comparison is numeric, so "1.0" matches "1". Returns -1 when the cue is empty,
            ' not numeric or not found.
            If VB.IsNumeric(cueLocal) AndAlso CDbl(cueLocal) = CDbl(cue) Then   'cuelist may have strings, firstcue may be string
                findCueRow = i         'set next cue pointer, return(i)
                ' Points the next cue at the row after the match.
                iNextCueRow = i + 1
                Return findCueRow
            End If
        Next
        Return findCueRow

L0:
        lbHistory.Items.Add("FindCueRow() Err, " + VB.Err.Description)
        Resume Next
    End Function

    ''' <summary>
    ''' tPatch holds three entries per fader-patch row. A channel in iBeg..iEnd is restored from
    ''' tbarBU when the first entry of a triple equals the channel and the third is above zero. Exit
    ''' For leaves only the inner loop.
    ''' </summary>
    Public Sub rollBack(ByVal iBeg As Short, ByVal iEnd As Short)

        Dim ii As Short, jj As Short
        Dim OffsetLength As Short = dgvFaderPatch.RowCount - 1
        For ii = iBeg To iEnd
            For jj = 0 To OffsetLength
                If tPatch(jj * 3) = ii Then
                    If tPatch(jj * 3 + 2) > 0 Then
                        tbar(ii) = tbarBU(ii)
                        dmxdata(ii) = tbar(ii)          '....send the recent copy
                        Exit For
                    End If
                End If
            Next
        Next
    End Sub


    'mIdleCue...makes VBG over and underNice feature
    Private Sub numUDsetAll_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numUDsetAll.ValueChanged
        inumUDsetAll = numUDsetAll.Value
    End Sub

    Private Sub btnMIdleCue_Click(sender As System.Object, e As System.EventArgs) Handles btnMIdleCue.Click
        'designed to 0) load IdleCue, 1) Rollback, 2) not send cuesxos
        Dim iTrigBeg As Short = Convert.ToInt16(numUDMbeg.Value - 1)        ' thoroscope is 1-based
        Dim iTrigEnd As Short = Convert.ToInt16(numUDMend.Value - 1)

        ' tbar is backed up first so rollBack can restore patched channels in the trigger range.
        ' Only that range is scaled by gMaster into dmxdata.
        If loadIdleCue(VB.Trim(txtIdleCue.Text), iTrigBeg, iTrigEnd) Then
            Dim i As Short
            Array.Copy(tbar, tbarBU, 512)       'SavBU to MTM for undo(up-down)
            Array.Copy(idleCueValues, tbar, 512)    ' option: dim all values
            rollBack(iTrigBeg, iTrigEnd)
            For i = iTrigBeg To iTrigEnd            ' Compute new DMXdata[]
                dmxdata(i) = tbar(i) * gMaster                       'compute live, for timerMIDI use
            Next

            sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)
        End If

    End Sub

    Private Sub OptChaseIdle_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptChaseIdle.CheckedChanged
        If OptChaseIdle.Checked Then
            chaseIdle()
        End If
    End Sub


    Private Sub rb_tFull_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_tFull.CheckedChanged
        'full time
        If rb_tFull.Checked Then
            switchTempoTime(chaseTime)
        End If
        ' This runs on both check and uncheck. Setting Value in code does not raise Scroll, so
        ' timerMicIn keeps its interval. The value must lie within the slider's Minimum..Maximum.
        tbMicSntvty.Value = 970                 'test
    End Sub

    Private Sub rb_t2X_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_t2X.CheckedChanged
        If rb_t2X.Checked Then
            switchTempoTime(chaseTime)
        End If
        tbMicSntvty.Value = 990                 'test
    End Sub

    Private Sub rb_tH_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_tH.CheckedChanged
        If rb_tH.Checked Then
            switchTempoTime(chaseTime)
        End If
        tbMicSntvty.Value = 900                 'test
    End Sub

    Private Sub rb_tQ_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_tQ.CheckedChanged
        If rb_tQ.Checked Then
            switchTempoTime(chaseTime)
        End If
        tbMicSntvty.Value = 800                 'test
    End Sub

    Private Sub cboTrigger_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTrigger.SelectedIndexChanged
        cboEFX.Enabled = True      'leftover streamlined
        If dgvMedia.RowCount < 1 Then Exit Sub

        Dim i As Short
        i = dgvMedia.CurrentRow.Index
        If i < 0 Or i > dgvMedia.RowCount - 1 Then Exit Sub

        dgvMedia("Trigger", i).Value = cboTrigger.SelectedItem

        'ffp compare, ignore case
        Dim tLocal = cboTrigger.SelectedItem.tolower
        If tLocal = "musictime" Then
        ElseIf tLocal = "walltime" Then
            ' For a walltime trigger, mMod becomes now plus BegTime in seconds. A BegTime of 90
            ' gives a time 90 seconds from now.
            dgvMedia("EndTime", dgvMedia.CurrentRow.Index).Value = 0            '...clear out if preexisting
            Dim itime As Integer = dgvMedia("BegTime", dgvMedia.CurrentRow.Index).Value
            Dim mmod As Date = DateAdd(DateInterval.Second, itime, Now)
            dgvMedia("mMod", dgvMedia.CurrentRow.Index).Value = CStr(mmod)      'yes, flash time = music time
        End If

    End Sub

    Private Sub cboEFX_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboEFX.SelectedIndexChanged
        '...for an .Url.URL, get Cells for Row[i]  ; save
        If dgvMedia.RowCount < 2 Then Exit Sub
        Dim mmod As String,  i As Short
        i = dgvMedia.CurrentRow.Index
        ' A DBNull becomes an empty string so it can be assigned to the String below.
        If IsDBNull(dgvMedia("mMod", i).Value) Then
            dgvMedia("mMod", i).Value = ""
        End If
        mmod = dgvMedia("mMod", i).Value
        '(1) insert this cboEFx into dgvMedia(i,cboEFX.SelectedItem)   ..pickup termina.twig via ToString
        dgvMedia("EFX", i).Value = cboEFX.SelectedItem     'send the item's data; change EFX to 'CueNo'
        Dim ss As String
        ss = cboEFX.Text.ToLower

        '----------------------------------------------------------------------------------
        If ss = "bubble up" Then        'set the default times, not quite zero

        ElseIf ss = "cue" Then
            dgvMedia("mMod", i).Value = "Crossfade to cue from current dmx values "
        ElseIf ss = "flash" Then
            ' Default flash settings go into mMod for the user to edit.
            dgvMedia("mMod", i).Value = "Level=150 , Repeat=05, Interval=50"      'default ON, cycles , flash interval
            dgvMedia("FadeIn", dgvMedia.CurrentRow.Index).Value = 0		'there is no crowd noise, maximize EFX

        ElseIf ss = "mic" Then
            dgvMedia("mMod", i).Value = "Mic Sensitive=4"                     'default?
            dgvMedia("FadeIn", dgvMedia.CurrentRow.Index).Value = 0           'there is no crowd noise, maximize EFX
            dgvMedia("Cue", i).Value = 0

        ElseIf ss = "cut mp" Then
            ' The placeholder text is only stored in ss.
            ss = dgvMedia("mMod", i).Value           'via notepad
            If ss.Length = 0 Then ss = "Pick time to fade MediaPlayer to stop"

        ElseIf ss = "start mp" Then
            ss = dgvMedia("mMod", i).Value           'via notepad
            If ss.Length = 0 Then ss = "Pick time to start MediaPlayer "
            dgvMedia("FadeIn", dgvMedia.CurrentRow.Index).Value = 0           'there is no crowd noise, maximize EFX
            dgvMedia("Cue", dgvMedia.CurrentRow.Index).Value = 0            'remove cruft

        ElseIf ss = "stop mp" Then
            ss = dgvMedia("mMod", i).Value           'via notepad
            If ss.Length = 0 Then ss = "Pick time to stop MediaPlayer "
            dgvMedia("FadeIn", dgvMedia.CurrentRow.Index).Value = 0           'there is no crowd noise, maximize EFX
            dgvMedia("Cue", dgvMedia.CurrentRow.Index).Value = 0            'remove cruft

        Else
        End If

    End Sub

    Private Sub chkMusicHot_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMusicHot.CheckedChanged
        chkBankAhot.Checked = chkMusicHot.Checked
    End Sub

    Private Sub DateTimePicker1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DateTimePicker1.MouseDown
        On Error Resume Next
        'Invoke Systime event, dateTimepicker widget '_Click is OPEN
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click sets the picker to now. That raises ValueChanged, which also writes
            ' mMod and clears EndTime once the form is loaded.
            Dim iTime As Single = dgvMedia("BegTime", dgvMedia.CurrentRow.Index).Value
            Dim mmod As Date = Now()
            DateTimePicker1.Value = mmod
            mmod = DateAdd(DateInterval.Second, iTime, mmod)
            dgvMedia("mMod", dgvMedia.CurrentRow.Index).Value = mmod.ToString
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Values set while the form is loading are not written into the grid.
        If Not bLoaded Then Exit Sub
        On Error Resume Next
        Dim mmod As Date = Nothing                      'get calendar widget, adjust for interval
        mmod = DateTimePicker1.Value
        Dim iTime As Single = dgvMedia("BegTime", dgvMedia.CurrentRow.Index).Value
        mmod = DateAdd(DateInterval.Second, iTime, mmod)
        dgvMedia("mMod", dgvMedia.CurrentRow.Index).Value = mmod.ToString
        ' A wall-clock start has no end time.
        dgvMedia("EndTime", dgvMedia.CurrentRow.Index).Value = 0

    End Sub

    Private Sub chkTriggerHelp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTriggerHelp.CheckedChanged
        If chkTriggerHelp.Checked Then      'toggle the helpText
            lbTrigger.Visible = True
            ' The help list is brought to the front to cover the status panel.
            lbTrigger.BringToFront()
            pnlStatus.Visible = False
        Else
            lbTrigger.Visible = False
            pnlStatus.Visible = True
            lbTrigger.SendToBack()
        End If
    End Sub

    Private Sub btnTrigPause_Click(sender As System.Object, e As System.EventArgs) Handles btnTrigPause.Click
        If TimerMusic.Enabled Then
            TimerMusic.Stop()
            ' Pause is called only while playing, and resuming always calls play.
            If wmp1.playState = WMPLib.WMPPlayState.wmppsPlaying Then wmp1.Ctlcontrols.pause()
        Else
            TimerMusic.Start()
            wmp1.Ctlcontrols.play()
        End If
    End Sub

    Private Sub btnDomain_Click(sender As System.Object, e As System.EventArgs) Handles btnDomain.Click
        findDomains()
    End Sub

End Class
