' Runs the console's live playback: automatic and single cue stepping, flash, blackout, full-on,
' loading and saving scenes in banks A and B, and the grand master fader, plus the form's setup on
' load. Every output path fills the 512-slot dmxdata array and then calls USBDMXPro.sendDMXpro and
' OutputMonitor.updateOM, so the interface and the monitor get the same levels. tbar holds the
' levels before the master is applied. Flash, blackout and full-on overwrite dmxdata and later
' rebuild it from tbar times the master. CueGo reads timing from the cue list's current row, loads
' the next scene into bank B and starts the cue stopwatch and TimerCues.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Ports
Imports System.Xml

Imports System.Object
Imports System.Math
Imports System.Threading.Thread
Imports System.Security.Permissions
Imports System.Timers
Imports System.Drawing.Imaging

Partial Class frmRun
	Inherits System.Windows.Forms.Form
	Public WithEvents NuBtn As System.Windows.Forms.Button

    ''' <summary>
    ''' The button's caption decides the branch. Every timer is stopped first and again when
    ''' stopping, so switching modes never leaves an older chase, mic, music or watch timer running.
    ''' </summary>
    Private Sub cmdAuto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAuto.Click
        ' iLastRow must lie in 0 to RowCount-1; with 10 cue rows, a value of 10 or -1 is reset to
        ' 0.
        If iLastRow < 0 Or iLastRow > frmCueList.dgvCues.RowCount - 1 Then
            iLastRow = 0
        End If
        bSetChase = False
        timerBubble.Stop()
        timerChase.Stop()
        TimerCues.Stop()
        TimerWatch.Stop()
        timerMicIn.Stop()
        TimerMusic.Stop()
        txtCue1.BackColor = Color.LightYellow : txtCue2.BackColor = Color.LightYellow : txtCue3.BackColor = Color.LightYellow : txtCue4.BackColor = Color.LightYellow

        If cmdAuto.Text = "Auto" Then
            cmdAuto.Text = "Stop"
            cmdAuto.BackColor = Color.DarkRed
            'Set Cue range (bounds) from textBoxes 
            autoEndCueRow = findCueRow(txtEndCue.Text) : autoEndCueRow = Math.Max(autoEndCueRow, 0)
            autoStartCueRow = findCueRow(txtStartCue.Text) : autoStartCueRow = Math.Max(autoStartCueRow, 0)
            iCueRow = frmCueList.dgvCues.CurrentCell.RowIndex
            ' Row 2 of dgv3Cues is bank B's cue. When it is empty, the cue list's current row is
            ' fetched into bank B and that row is selected again at column 0 before playback
            ' starts.
            If Len(dgv3Cues("Cue", 2).Value) = 0 Then
                iCueRow = frmCueList.dgvCues.CurrentCell.RowIndex
                fetchBankB(iCueRow)
                frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues(0, iCueRow)
            End If
            bAutoRun = True
            CueGo()
        Else
            cmdAuto.Text = "Auto"
            cmdAuto.BackColor = Color.Green
            bAutoRun = False
            timerBubble.Stop()
            timerChase.Stop()
            TimerCues.Stop()
            TimerWatch.Stop()
            timerMicIn.Stop()
            TimerMusic.Stop()
        End If
    End Sub
    ''' <summary>
    ''' While the mouse is held, all 512 channels go to 255, ignoring tbar and the master.
    ''' </summary>
    Private Sub cmdFlash_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdFlash.MouseDown
        PictFullOn.Visible = True
        bFlash = True : Dim I As Short
        For I = 0 To 511
            dmxdata(I) = 255
        Next
        USBDMXPro.sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    Private Sub cmdFlash_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdFlash.MouseUp
        PictFullOn.Visible = False : bFlash = False
        ' The master is read fresh from the fader on release; at fader 255 gMaster is 1, so output
        ' equals tbar.
        gMaster = GMfader.Value / 255
        Dim I As Short = 0
        For I = 0 To 511
            dmxdata(I) = tbar(I) * gMaster
        Next
        USBDMXPro.sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    Private Sub cmdCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCut.Click
        ' bCut is set True before bubbleUp is called, so it is already set when bubbleUp runs.
        bCut = True : bHolding = False
        bubbleUp()
    End Sub
    Public Sub cmdGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGo.Click
        ' Go runs one cue step by hand, with bAutoRun False where Auto sets it True.
        bAutoRun = False
        CueGo()
    End Sub
    Public Sub CueGo()
        bCut = False : bHolding = False : bBackUp = False
        ' The stopwatch is reset before it is restarted below, so elapsed time counts from this
        ' cue.
        stopWatchCues.Stop() : stopWatchCues.Reset()

        sliderXfader.Value = 255

        Dim iRow As Short = frmCueList.dgvCues.CurrentRow.Index
        ' Fade and Hold are multiplied by 1000 and hold gains 1, e.g. Fade 2.5 and Hold 0 give
        ' fadeLen 2500 and holdTime 1.
        fadeLen = frmCueList.dgvCues("Fade", iRow).Value * 1000 : holdTime = (frmCueList.dgvCues("Hold", iRow).Value * 1000) + 1
        ' From the first row the next cue is forced to row 1; otherwise iNextCueRow keeps the
        ' value set elsewhere.
        If iRow = 0 Then iNextCueRow = 1
        loadSceneB(iNextCueRow)

        stopWatchCues.Start()
        TimerCues.Start()
    End Sub
    Private Sub cmdSaveA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveA.Click
        ' Row 1 of dgv3Cues holds bank A's cue; if that cue is not in the list, nothing is saved.
        dgv3Cues.CurrentCell = dgv3Cues.Rows(1).Cells(1)
        iCueRow = findCueRow(dgv3Cues("Cue", 1).Value)
        Dim cue As String
        If iCueRow < 0 Then
        Else
            cue = frmCueList.dgvCues(0, iCueRow).Value.ToString
            Dim bankT As String = "Faders A"
            ' A non-numeric bank cue becomes "9999" so the CSng comparison below cannot fail on
            ' text.
            If Not (IsNumeric(dgv3Cues("Cue", 1).Value)) Then dgv3Cues("Cue", 1).Value = "9999"
            ' When the numbers differ, e.g. 9999 from the line above against the row's 5, the user
            ' is asked for a number. An empty answer cancels, and a number not in the list gets a
            ' new row first.
            If CSng(dgv3Cues("Cue", 1).Value) <> CSng(cue) Then
                cue = InputBox("Save as Cue Number: ", "Record Cue", cue)
                If cue.Length = 0 Then Return
                iCueRow = findCueRow(cue)
                If iCueRow = -1 Then
                    cue = frmCueList.AddNewCueRow("UserCue", cue, bankT)
                    If cue.Length = 0 Then Return
                End If
            End If

            saveScene("A", cue, NumUpDownFade.Value, NumUpDownHold.Value, bankT)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the bank A save, using row 2 of dgv3Cues and the B fade and hold spinners.
    ''' </summary>
    Private Sub cmdSaveB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveB.Click
        dgv3Cues.CurrentCell = dgv3Cues.Rows(2).Cells(1)
        iCueRow = findCueRow(dgv3Cues("Cue", 2).Value)
        ' A bank B cue not in the list falls back to the cue list's current row.
        If iCueRow < 0 Then iCueRow = frmCueList.dgvCues.CurrentRow.Index
        Dim cue As String
        If iCueRow < 0 Then
        Else
            cue = frmCueList.dgvCues(0, iCueRow).Value.ToString
            Dim bankT As String = "Faders B"
            If Not (IsNumeric(dgv3Cues("Cue", 2).Value)) Then dgv3Cues("Cue", 2).Value = "9999"
            If CSng(dgv3Cues("Cue", 2).Value) <> CSng(cue) Then
                cue = InputBox("Save as Cue Number: ", "Record Cue", cue)
                If cue.Length = 0 Then Return
                iCueRow = findCueRow(cue)
                If iCueRow = -1 Then
                    cue = frmCueList.AddNewCueRow("UserCue", cue, bankT)
                    If cue.Length = 0 Then Return
                End If
            End If
            saveScene("B", cue, NumUpDownFadeB.Value, NumUpDownHoldB.Value, bankT)
        End If
    End Sub
    Private Sub cmdSceneA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceneA.Click
        ' The cue in row 1 is looked up in the cue list and that row is loaded into bank A; the
        ' next handler does the same for row 2 and bank B.
        Dim tempCue As String = dgv3Cues("Cue", 1).Value
        Dim i As Short = findCueRow(tempCue)
        loadSceneA(i)
    End Sub
    Private Sub cmdSceneB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSceneB.Click
        Dim cue As String = dgv3Cues("Cue", 2).Value
        Dim iRow As Short = findCueRow(cue)
        loadSceneB(iRow)
    End Sub
    Public Sub cmdBlackout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBlackout.Click
        ' Entering blackout zeroes all 512 channels and clears full-on; leaving it reloads the
        ' faders through frmMain.getFaders before rebuilding the output.
        If bBlackOut Then
            bBlackOut = False : pictBlackout.Visible = False : frmMain.getFaders()
            ' The restore scales tbar by the grand master, as the release of flash does.
            gMaster = GMfader.Value / 255
            For i As Short = 0 To 511 : dmxdata(i) = tbar(i) * gMaster : Next
        Else
            bBlackOut = True : bFullOn = False : Array.Clear(dmxdata, 0, 512)
            PictFullOn.Visible = False : pictBlackout.Visible = True
        End If
        USBDMXPro.sendDMXpro()
        Call OutputMonitor.updateOM(True, 512, 512)
    End Sub
    Public Sub cmdFullOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFullOn.Click
        Dim I As Short
        Dim ng As Byte
        ' Entering full-on puts the master value itself on every channel, not 255; with the fader
        ' at 200, all 512 channels get 200.
        If bFullOn Then
            bFullOn = False : PictFullOn.Visible = False : frmMain.getFaders()

            ' The restore uses its own factor and leaves gMaster as it was; at fader 0 the factor
            ' is 0.001/255, about 0.0000039.
            Dim ngScale As Single = (GMfader.Value + 0.001) / 255

            For I = 0 To 511
                dmxdata(I) = tbar(I) * ngScale
            Next

        Else
            bFullOn = True : bBlackOut = False : PictFullOn.Visible = True
            pictBlackout.Visible = False : ng = GMfader.Value
            For I = 0 To 511
                dmxdata(I) = ng
            Next

        End If
        USBDMXPro.sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub

    Private Sub frmRun_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error is logged to lbHistory and shown, then Resume Next carries on with the
        ' following statement, so later setup steps and bLoaded still run.
        On Error GoTo loadErr
        iWatch = 0
        ibank = frmMain.tbBank.Value
        ' iFader1 is the first fader of the bank, e.g. bank 3 with mainFaders 12 gives ibank0 2
        ' and iFader1 25.
        ibank0 = ibank - 1 : iFader1 = (ibank0 * mainFaders) + 1
        Dim load1 As String = sysDrive & sysDir & "subMHeads_default.xml"
        If System.IO.File.Exists(load1) = True Then Call loadSMheads(load1)
        frmMain.sHistory(6) = "--- FrmRun->SMheads loaded. " & Now
        loadFAssigns("default")
        load1 = sysDrive & sysDir & "faderAssigns_default"
        If System.IO.File.Exists(load1) = True Then Call loadFAssigns(load1)
        frmMain.sHistory(7) = "--- FrmRun->FAassigns loaded. " & Now
        loadFrmRun()
        frmMain.sHistory(8) = "--- FrmRun->loadFrmRun (subMstrs)complete " & Now
        frmMain.sHistory(9) = " "
        frmMain.sHistory(10) = " "
        ' The machine name is shown in lower case and cut to its first 12 characters.
        lblComputer.Text = Mid(System.Environment.MachineName.ToLower, 1, 12)
        ToolTip1.SetToolTip(lblWatchFolder, "")
        getOptions()
        ' The licence check runs after the options are read, so that what it decides stands for
        ' each console made.
        isValidReg("belvelio_Lighting")
        frmMain.sHistory(11) = "--- FrmRun->GetOptions() complete. " & Now
        asr.InitRecorder(0, -1)
        frmMain.sHistory(12) = "--- FrmRun->asr.initRecorder complete, " & Now
        'enumerate input devices
        Dim ii As Short
        ' Devices are added in index order, so a cboDevice index equals the recorder's device
        ' index; device 0 is selected with its channel volume at 100.
        Dim nCount As Short = asr.GetInputDevicesCount
        For ii = 0 To nCount - 1
            Dim sDesc As String = asr.GetInputDeviceDesc(ii)
            cboDevice.Items.Add(sDesc)
        Next
        m_nCurrInputDevice = 0 : asr.SetInputDeviceChannelVolume(m_nCurrInputDevice, m_nCurrInputChannel, 100)
        cboDevice.SelectedIndex = m_nCurrInputDevice
        frmMain.sHistory(13) = "--- FrmRun - Enumerated input devices, Ready to create VU & Spectrum, " & Now
        'create meters
        asr.DisplaySpectrum.Create(lblSpectrum.Handle)
        asr.DisplaySpectrum.Show(True)
        asr.DisplayVUMeter.Create(lblVU.Handle)
        asr.DisplayVUMeter.Show(True)
        frmMain.sHistory(14) = "--- FrmRun - VU & Spectrum load complete, " & Now
        iIncrement = numUDIncrement.Value

        ' Three rows are added because other handlers read rows 1 and 2 as banks A and B; those
        ' rows must exist before any save or load.
        dgv3Cues.Rows.Add() : dgv3Cues.Rows.Add() : dgv3Cues.Rows.Add()
        If My.Computer.FileSystem.FileExists(sysDrive & sysDir & "trigger_default.xml") Then
            Call loadMedia(sysDrive & sysDir & "trigger_default.xml")
        End If
        bLoaded = True

        Exit Sub

loadErr:
        lbHistory.Items.Add("FrmRun load Err, " & Err.Description)
        MsgBox("FrmRun load Err, " & Err.Description)
        Resume Next
    End Sub
    Private Sub OptChase_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptChase.CheckedChanged
        Dim Index As Short = OptChase.GetIndex(eventSender)

        ' The BELVELIO panel replaces the cue panel and stops the watch-folder timer.
        If OptChase(1).Checked Then
            gbDDJ.Visible = True
            gbCue.Visible = False
            tbMicSntvty.Visible = True : TimerWatch.Stop()
        Else
            ' Switching back shows the cue panel but leaves TimerWatch stopped.
            gbDDJ.Visible = False
            gbCue.Visible = True
        End If
    End Sub

    Private Sub GMfader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GMfader.MouseDown
        ' The levels are copied into tbarBU when the fader is grabbed, so the values before the
        ' drag are kept.
        Array.Copy(tbar, tbarBU, 512)
    End Sub
    Private Sub sliderGrandMaster_scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GMfader.Scroll
        ' A call from another thread is re-posted to the form's thread and this call returns.
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf sliderGrandMaster_scroll), eventSender, eventArgs) : Exit Sub
        '***************************************************************************************************
        'This sub adjusts the input analog values with the GMfader
        Dim i As Short

        ' The master scales from 0 to full. For example, a value of 128 gives about 0.502, so a
        ' tbar level of 200 sends 100.
        gMaster = GMfader.Value / 255
        ' Only channels numUDMbeg to numUDMend are rescaled; the spinners count from 1, so 1 to 24
        ' covers indexes 0 to 23.
        For i = CShort(numUDMbeg.Value - 1) To CShort(numUDMend.Value - 1)
            dmxdata(i) = tbar(i) * gMaster
        Next
        Call rollBack(CShort(numUDMbeg.Value - 1), CShort(numUDMend.Value - 1))
        frmMain.softPatch()
        USBDMXPro.sendDMXpro()
        Call OutputMonitor.updateOM(True, 512, 512)
        ' The caption shows the master as a whole number, e.g. 128 for a gMaster of about 0.502.
        Me.Text = "Command Console - Master @ " & Int(gMaster * 255)
    End Sub

End Class
