' Exercises the DMX device window: searching for the port, testing a typed port, confirming with
' OK, and reading packets from the device. Before each test, the constructor opens the window from
' the main menu. Where Search finds the device follows the LIGHTINGCONSOLE_DMX_PORT environment
' variable. Tests that change it do so inside Try blocks whose Finally puts DevicePort back,
' because the fixture is shared across the collection.
Imports AxMSCommLib

<Collection("Program")>
Public Class DeviceTests
    Private ReadOnly p As ProgramFixture

    ''' <summary>Each test opens Window > DMX Configuration.</summary>
    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
        p.Run(Sub() ProgramFixture.Fire(Forms.frmMain.mnuDeviceConfig, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left)))
    End Sub

    Private Shared Function Listed() As String()
        Return Forms.frmDevice.devList.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    <Fact>
    Public Sub SearchListsThePortWithTheDeviceAndItsSerialNumber()
        p.Run(Sub()
                  Forms.frmDevice.btnSearch.PerformClick()
                  Assert.Equal({"Com: " & ProgramFixture.DevicePort & " found", "... ftd2xx.dll response "}, Listed())
                  Assert.Equal("serial number:  00054321", Forms.frmDevice.lblResult.Text)
              End Sub)
        ' With the variable cleared, Search finds no port and lists only the failure line.
        Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT", Nothing)
        Try
            p.Run(Sub()
                      Forms.frmDevice.btnSearch.PerformClick()
                      Assert.Equal({"Failed to find a valid port..."}, Listed())
                  End Sub)
        Finally
            Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT", CStr(ProgramFixture.DevicePort))
        End Try
    End Sub

    <Fact>
    Public Sub TestRefusesBadPortNumbersAndPortsWithNoDevice()
        p.Run(Sub()
                  ' 40000 is outside 1 to 16 and "x" is no number; both are refused with the same
                  ' single line.
                  For Each bad As String In {"40000", "x"}
                      Forms.frmDevice.txtCommPort.Text = bad
                      Forms.frmDevice.cmdTest.PerformClick()
                      Assert.Equal({"Invalid. Port Number must be between 1 and 16"}, Listed())
                  Next
                  ' A double-click takes the box's port; text that is no number gives none.
                  Forms.frmDevice.txtCommPort.Text = "x"
                  ProgramFixture.Fire(Forms.frmDevice.txtCommPort, "OnDoubleClick", EventArgs.Empty)
                  Assert.Equal(0S, PortNumber)
                  Forms.frmDevice.txtCommPort.Text = "5"
                  ' Port 5 passes the range check but has no device, so opening it fails.
                  Forms.frmDevice.cmdTest.PerformClick()
                  Assert.Equal("Failed to open port:  5", Listed()(0))
                  Forms.frmDevice.txtCommPort.Text = "0"
                  ' The box and PortNumber are both reset to 0 for the tests that follow on the
                  ' shared fixture.
                  PortNumber = 0
              End Sub)
    End Sub

    <Fact>
    Public Sub OkWithNoRegistrationRunsInDemoModeAndSendsNoFrame()
        ' The device sits on the options' port, which the licence check takes away; then on 16 after a Search.
        p.Run(Sub()
                  Forms.frmDevice.cmdOK.PerformClick()
                  Assert.StartsWith("--- No USB comm device found. Enabled in 'Demo Mode'", CStr(Forms.frmRun.lbHistory.Items(Forms.frmRun.lbHistory.Items.Count - 1)))
                  Assert.Equal("Output Monitor - Failed to open DMX device", Forms.OutputMonitor.Text)
                  ProgramFixture.Fire(Forms.frmMain.tBar_1, "OnScroll", EventArgs.Empty)
              End Sub)
        ' After Search on port 16, OK still leaves the device uninitialised.
        Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT", "16")
        Try
            p.Run(Sub()
                      Forms.frmDevice.btnSearch.PerformClick()
                      Forms.frmDevice.cmdOK.PerformClick()
                      ProgramFixture.Fire(Forms.frmMain.tBar_1, "OnScroll", EventArgs.Empty)
                      Assert.False(deviceInitialized)
                  End Sub)
        Finally
            Environment.SetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT", CStr(ProgramFixture.DevicePort))
        End Try
        ' The console and the device window closed and opened again, the device's port tested: the decision stands.
        p.Run(Sub()
                  ' Closing and reopening both windows and testing the device's own port does not
                  ' undo demo mode: the master fader stays disabled and the console title says
                  ' output is off.
                  Forms.frmRun.Close()
                  ProgramFixture.Fire(Forms.frmMain.mnuRunConsole, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Forms.frmDevice.cmdOK.PerformClick()
                  Forms.frmDevice.Close()
                  ProgramFixture.Fire(Forms.frmMain.mnuDeviceConfig, "OnMouseDown", ProgramFixture.Mouse(MouseButtons.Left))
                  Forms.frmDevice.txtCommPort.Text = CStr(ProgramFixture.DevicePort)
                  Forms.frmDevice.cmdTest.PerformClick()
                  Forms.frmDevice.cmdOK.PerformClick()
                  ProgramFixture.Fire(Forms.frmMain.tBar_1, "OnScroll", EventArgs.Empty)
                  Assert.False(Forms.frmRun.GMfader.Enabled)
                  Assert.Equal("Command Console, Master fader & DMX output disabled", Forms.frmRun.Text)
                  Forms.frmDevice.txtCommPort.Text = "0"
                  PortNumber = 0
              End Sub)
        ' None of this test's fader scrolls may reach the device, so its count of frames out must
        ' still be 0.
        Assert.Equal(0, StandInDevice.FramesOut)
    End Sub

    <Fact>
    Public Sub ReceivedPacketsAreCutToOnePacketAndReadByLabel()
        Dim som As String = Chr(&H7E), eom As String = Chr(&HE7)
        p.Run(Sub()
                  Dim buf As String = "xx" & som & Chr(3) & Chr(5) & Chr(0) & Chr(44) & Chr(1) & Chr(9) & Chr(1) & Chr(40) & eom & "yy"
                  ' The returned 3 is the packet's label; dropping "xx" before and "yy" after cuts
                  ' the buffer from 14 to 10 characters, and the window shows firmware 1.44.
                  Assert.Equal(3, USBDMXPro.Recieve_Packet(buf))
                  Assert.Equal(10, buf.Length)
                  Assert.Equal("Firmware: 1.44", Forms.frmDevice.lblResult.Text)
                  ' A second, four-character packet makes the window warn that the widget can't be
                  ' confirmed.
                  buf = som & Chr(9) & Chr(0) & Chr(0) & eom
                  USBDMXPro.Recieve_Packet(buf)
                  Assert.Contains("Can't confirm DMX widget", Forms.frmDevice.lblResult.Text)
                  ' A three-character packet returns -1, and one carrying 600 data characters
                  ' returns -3.
                  Assert.Equal(-1, USBDMXPro.Recieve_Packet(som & Chr(3) & eom))
                  Assert.Equal(-3, USBDMXPro.Recieve_Packet(som & Chr(6) & New String("a"c, 600) & eom))
              End Sub)
    End Sub
End Class
