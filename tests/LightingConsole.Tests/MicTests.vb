' Feeds the mic chase a known tone and checks that its spectrum becomes fader levels, and covers
' the sound-input tab's device list, its refusal of a missing device, and the gain readout. The
' chase test writes a sine WAV and names it in LIGHTINGCONSOLE_MIC_WAV before the run. It waits
' for the matching band's channel to rise and clears the variable when done. Ranges, sensitivity
' and gain are put back at the end for later tests.
Imports System.IO

<Collection("Program")>
Public Class MicTests
    Private ReadOnly p As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
    End Sub

    ''' <summary>Writes a mono 16-bit WAV of a sine at the frequency, half of full scale.</summary>
    Private Shared Function ToneWav(ByVal hz As Double, ByVal seconds As Integer) As String
        ' The name carries the frequency, so 60 Hz gives "tone60.wav" in the temp folder.
        Dim file As String = Path.Combine(Path.GetTempPath(), "tone" & hz & ".wav")
        Dim rate As Integer = 44100, n As Integer = rate * seconds
        Using w As New BinaryWriter(IO.File.Create(file))
            ' The RIFF size is 36 header bytes after this field plus the data bytes. For 20 s at
            ' 44100 Hz, n = 882000 and the data is 1764000 bytes.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + n * 2) : w.Write("WAVEfmt ".ToCharArray())
            ' Fmt chunk of 16 bytes: PCM, 1 channel, the rate, rate * 2 bytes per second, 2 bytes
            ' per frame, 16 bits per sample.
            w.Write(16) : w.Write(1S) : w.Write(1S) : w.Write(rate) : w.Write(rate * 2) : w.Write(2S) : w.Write(16S)
            w.Write("data".ToCharArray()) : w.Write(n * 2)
            For i As Integer = 0 To n - 1
                ' An amplitude of 16383 is half of Short's 32767.
                w.Write(CShort(16383 * Math.Sin(2 * Math.PI * hz * i / rate)))
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub MicChaseTurnsTheSpectrumOfTheInputIntoLevels()
        Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_MIC_WAV", ToneWav(60, 20))
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  run.numUDBeg.Value = 3
                  run.numUDend.Value = 34
                  run.numUDfloor.Value = 0
                  ' Clearing the first 34 levels makes any level that appears come from the chase.
                  Array.Clear(tbar, 0, 34)
                  run.chkChaseHot.Checked = True
                  run.OptChaseMic.Checked = True
                  Assert.True(run.timerMicIn.Enabled)
                  ' The timer interval is the slider's maximum minus its value, so higher
                  ' sensitivity reads more often.
                  Assert.Equal(run.tbMicSntvty.Maximum - run.tbMicSntvty.Value, run.timerMicIn.Interval)
                  ' The gain readout shows while the gain slider is held.
                  run.tc.SelectedTab = run.tabChase
                  ProgramFixture.Fire(run.tbVolIn, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.True(run.lblMicSensitive.Visible)
                  ProgramFixture.Fire(run.tbVolIn, "OnMouseUp", ProgramFixture.Mouse(MouseButtons.Left))
                  Assert.False(run.lblMicSensitive.Visible)
              End Sub)
        ' 60 Hz lies in the fifth band the chase reads (channel 7 from channel 3), far from the first.
        p.WaitFor(Function() tbar(6) > 100)
        p.Run(Sub()
                  Assert.True(tbar(6) > tbar(2) + 50)
                  Assert.True(tbar(6) <= Forms.frmRun.numUDCeiling.Value)
                  ' Index 22 is channel 23, 16 channels above index 6; its output must equal the
                  ' chase level too.
                  Assert.Equal(tbar(6), dmxdata(6))
                  Assert.Equal(tbar(6), dmxdata(22))
                  Assert.Equal(CInt(Math.Round(dmxdata(4) / 2.55, 0)), CInt(Forms.OutputMonitor.lblLevel(4).Text))
                  Forms.frmRun.tbMicSntvty.Value = 900
                  ProgramFixture.Fire(Forms.frmRun.tbMicSntvty, "OnScroll", EventArgs.Empty)
                  ' 900 gives an interval of 100, so the slider's maximum is 1000.
                  Assert.Equal(100, Forms.frmRun.timerMicIn.Interval)
                  Forms.frmRun.OptChaseOff.Checked = True
                  Assert.False(Forms.frmRun.timerMicIn.Enabled)
                  ' Puts back the range 1..16 and sensitivity 970 (interval 30) for later tests.
                  Forms.frmRun.numUDBeg.Value = 1
                  Forms.frmRun.numUDend.Value = 16
                  Forms.frmRun.tbMicSntvty.Value = 970
              End Sub)
        ' Clears the variable so that later runs do not read the tone file.
        Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_MIC_WAV", Nothing)
    End Sub

    <Fact>
    Public Sub SoundInputTabListsTheDeviceRefusesAMissingOneAndReadsTheGain()
        p.Run(Sub()
                  Dim run As frmRun = Forms.frmRun
                  Assert.StartsWith("WAV file", CStr(run.cboDevice.Items(0)))
                  Assert.Equal({"Line in"}, run.cboLine.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray())
                  run.cboDevice.Items.Add("gone")
                  ' Item 1 names no real device, so the selection falls back to 0 and the error
                  ' message checked below is shown.
                  run.cboDevice.SelectedIndex = 1
                  Assert.Equal(0, run.cboDevice.SelectedIndex)
                  run.cboDevice.Items.RemoveAt(1)
                  run.tbVolIn.Value = 37
                  ProgramFixture.Fire(run.tbVolIn, "OnScroll", EventArgs.Empty)
                  ' The readout is the slider value over ten: 37 gives "3.7", and 10, set back
                  ' next, is 1.0.
                  Assert.Equal("3.7", run.lblMicSensitive.Text)
                  run.tbVolIn.Value = 10
              End Sub)
        Assert.Contains("The selected device is not accessible", p.Shown())
    End Sub
End Class
