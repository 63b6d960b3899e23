' Handles mouse and text events that start a timed fade, perform an instant cut, set the fade
' length and bank number, and copy live levels back into the staged levels in tbarB. Fade and cut
' pick a channel span by mouse button: left uses the run form's range spinners, right uses the
' bank labels, and both subtract one to turn 1-based display numbers into array indices. A cut
' writes scaled tbarB values into tbar and pushes all 512 channels out at once. A fade only resets
' flags and timing and leaves the stepping to the run form's cue timer. fadeLen holds the fade
' time in milliseconds and follows tsFadelen's text.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    'Declare API Function's, Method's, Constants and Structures on Module1

#Region "Buttons - Fade/Cut/Thru/Back, Faders and Scalers"

    Private Sub tsFade_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsFade.MouseDown
        Dim channelBeg As Short
        Dim channelEnd As Short

        'make sure countdown is visible
        tsCountdown.Visible = True

        'load the faders from a scene
        getFaders()

        'set the channels to fade
        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Left 'from range
                channelBeg = CShort(frmRun.numUDMbeg.Value - 1)
                channelEnd = CShort(frmRun.numUDMend.Value - 1)
            Case System.Windows.Forms.MouseButtons.Right 'les than 10 channels: the current Bank
                channelBeg = CShort(lblBankBeg.Text) - 1
                channelEnd = CShort(lblBankEnd.Text) - 1
        End Select

        'Fade the channels
        bAutoRun = False
        bCut = False
        bHolding = False
        bBackUp = False

        'Setup a Fade
        frmRun.stopWatchCues.Stop()
        frmRun.stopWatchCues.Reset()
        frmRun.sliderXfader.Value = 255
        fadeLen = CInt(CSng(tsFadelen.Text) * 1000)
        frmRun.stopWatchCues.Start()
        frmRun.TimerCues.Start()

    End Sub

    Private Sub tsCut_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsCut.MouseDown
        Dim startChan As Short
        Dim endChan As Short

        'get the faders to a scene
        getFaders()

        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Left 'from range
                startChan = CShort(frmRun.numUDMbeg.Value - 1)
                endChan = CShort(frmRun.numUDMend.Value - 1)
            Case System.Windows.Forms.MouseButtons.Right 'les than 10 channels:
                startChan = CShort(lblBankBeg.Text) - 1
                endChan = CShort(lblBankEnd.Text) - 1
        End Select

        ' The loop includes endChan, so a displayed range of 1 to 10 covers indices 0 to 9. Each
        ' staged level is scaled by gMaster and CByte rounds the result, so 200 at 0.5 becomes
        ' 100.
        For channel As Short = startChan To endChan
            'Cut the channels
            tbar(channel) = CByte(tbarB(channel) * gMaster)
        Next

        'Setup a CUT
        frmRun.rollBack(startChan, endChan)
        ' All 512 channels are copied into dmxdata and sent, not only the cut span.
        Array.Copy(tbar, dmxdata, 512)
        sendDMXpro()
        setFaders(True, 0, 512)
        setDMXlevels(True, 0, 512)
        OutputMonitor.updateOM(True, 512, 512)
    End Sub

    ''' <summary>
    ''' Left adds one second. Right subtracts one but stops at zero, so 0.5 becomes 0. Any other
    ''' button resets the time to 0.
    ''' </summary>
    Private Sub tsFadelen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim seconds As Single = CSng(tsFadelen.Text)

        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Left
                seconds += 1
            Case System.Windows.Forms.MouseButtons.Right
                seconds = Math.Max(seconds - 1, 0.0F)
            Case Else
                seconds = 0
        End Select
        fadeLen = CInt(seconds * 1000)
        tsFadelen.Text = CStr(seconds)
    End Sub

#End Region

#Region "Text Change Events for Bank and Fade Time"

    ''' <summary>
    ''' Empty, non-numeric, negative and above-9999 text all fall back to "0". The empty check comes
    ''' first. Each reset fires TextChanged again, and "0" then passes every check.
    ''' </summary>
    Private Sub tsFadelen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFadelen.TextChanged
        If tsFadelen.Text.Length = 0 Then tsFadelen.Text = "0"
        If Not IsNumeric(tsFadelen.Text) Then tsFadelen.Text = "0"
        If CSng(tsFadelen.Text) < 0 Then tsFadelen.Text = "0"
        If CSng(tsFadelen.Text) > 9999 Then tsFadelen.Text = "0"
        fadeLen = CInt((CSng(tsFadelen.Text) * 1000))
    End Sub

    Private Sub tsBank_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBank.TextChanged
        If Not IsNumeric(tsBank.Text) Then tsBank.Text = "1"
        ' Clamped to 0..33 before CByte, which then cannot throw; the range check resets 0 and 33.
        ibank = CByte(Math.Min(Math.Max(CDbl(tsBank.Text), 0), 33))
        If ibank < 1 Or ibank > 32 Then
            ibank = 1
        End If
        ' The normalized bank is written back, so "40" is clamped to 33, reset to 1 and shown as
        ' "1".
        tsBank.Text = CStr(ibank)
    End Sub

#End Region

#Region "Errata Faders"

    ''' <summary>
    ''' This copies the live levels in tbar into tbarB, the reverse of a cut. Left uses the bank and
    ''' right uses the range. Other buttons give the span 0 to 0, so only the first channel is
    ''' copied.
    ''' </summary>
    Private Sub pbBubbleDn_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbBubbleDn.MouseClick
        Dim startChan As Short
        Dim endChan As Short
        Dim chan As Short

        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Left 'Lower 10 Channels
                startChan = CShort(lblBankBeg.Text) - 1
                endChan = CShort(lblBankEnd.Text) - 1
            Case System.Windows.Forms.MouseButtons.Right 'Set to Range
                startChan = CShort(frmRun.numUDMbeg.Value - 1)
                endChan = CShort(frmRun.numUDMend.Value - 1)
            Case Else
                startChan = 0
                endChan = 0
        End Select
        For chan = startChan To endChan
            tbarB(chan) = tbar(chan)
        Next
        'update Faders
        setFaders(True, 512, 512)
    End Sub

#End Region

End Class
