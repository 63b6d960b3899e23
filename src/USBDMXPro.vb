Imports System.IO.Ports
Imports AxMSCommLib
Imports System.Threading
Imports System.Runtime.InteropServices

Module USBDMXPro

    ''' <summary>
    ''' Blocks the calling thread, which here is the UI thread, for the given milliseconds.
    ''' </summary>
    Private Declare Sub Sleep Lib "KERNEL32" _
        (ByVal dwMilliseconds As Integer)

    ' Entec Pro firmware version is read from the device
    Private Firmware_VersionL As Byte = 0
    ''' <summary>
    ''' Set only from a label 3 reply; Recieve_Packet resets both to 0 on every call.
    ''' </summary>
    Private Firmware_VersionH As Byte = 0
    Private serial As String
    Private BreakTime As Byte
    Private MarkAfterBreak As Byte
    Private FrameRate As Byte

    ' Entec Pro & compliant port definitions
    Const MaxPorts As Int16 = 16
    Private packetbuffer As String

    ' Entec pro message labels
    Public Const GET_WIDGET_CFG_REPLY As Int16 = 3
    Public Const DMX_INPUT As Int16 = 5

    ' Packet format used by Enttec Pro
    '       SOM     Label     Data Length     Data     EOM
    'Hex   0x7E    1 byte    2 bytes         n bytes  0xE7

    'The SOM (Start of Message) is 0x7E (126). The EOM (End Of Message) is 0xE7 (231).
    'The label byte indicates the message type used. When received by the PC, the label corresponds to the request made of the device (for example, label 3 is used to retrieve an API version number in a response GET_WIDGET_CFG_REPLY from the device).

    'The Data Length bytes represent the number of bytes of data in the packet, with the Data_Length_LSB (Least significant byte) sent first. Valid response packet sizes are limited to 600 bytes (not including SOM, label, length, and EOM bytes).

    'The Data bytes contain the raw data for the message, minus the SOM, Label, Length, and EOM fields.

    ' Returns true if the current com port is available
    Private Com_Ports(MaxPorts) As Boolean
    Private Widgets_Found(MaxPorts) As Boolean
    Dim SOM, EOM As String

    ' Enttec Pro calls
    Sub initPro()
        '.................................
        ' Initialize enttec usb pro device
        On Error Resume Next
        ' Insure device is closed as the last initialize may not have shut it down properly
        frmMain.MSComm1.PortOpen = False
        ' MSComm rejects a CommPort change while the port is open, so the close above must come
        ' first.
        frmMain.MSComm1.CommPort = PortNumber
        ' No port opens while the licence check has disabled the output.
        If InStr(frmMain.Tag, "DISABLED") = 0 Then frmMain.MSComm1.PortOpen = True
        ' Under On Error Resume Next a failed open raises nothing, so the PortOpen state is the
        ' only failure signal.
        If frmMain.MSComm1.PortOpen = False Then
            frmRun.lbHistory.Items.Add("--- InitPro failed to open USB comm port, " & Now)
            frmDevice.devList.Items.Add("Warning!")
            frmDevice.devList.Items.Add("Failed to open DMX device")
            OutputMonitor.Text = "Output Monitor - Failed to open DMX device"
            frmDevice.Show()
            ' Lets the device form paint before the blocking two second pause.
            Application.DoEvents()
            Thread.Sleep(2000)
            frmDevice.Hide()
            frmRun.lbHistory.Items.Add("--- No USB comm device found. Enabled in 'Demo Mode', " & Now)
            ' Leaves deviceInitialized as it was; sendDMXpro writes to the port only when it is
            ' True.
            Exit Sub
        End If

        ' Get ready to receieve

        ' Report
        frmRun.lbHistory.Items.Add("--- InitPro opened comm port " & PortNumber & ", " & Now)

        ' Get current configuration
        Dim strout As String
        Send_CFG_Request_Packet()
        ' Gives the label 3 reply 100 ms to arrive; a later reply is not parsed, and the firmware
        ' shown below keeps its earlier value.
        Sleep(100)

        ' Just clear the input buffer
        If frmMain.MSComm1.InBufferCount > 0 Then Recieve_Packet(frmMain.MSComm1.Input)

        ' Turn on all zero DMX
        strout = Chr(126) & Chr(6) & Chr(1) & Chr(0) & Chr(0) & Chr(231)
        ' Label 6 with length 1 (LSB 1, MSB 0): just the zero start code and no channel levels.
        frmMain.MSComm1.Output = strout
        deviceInitialized = True

        OutputMonitor.Text = "DMX port: " & PortNumber & ", Enttec Pro firmware: " & Trim(Str(Firmware_VersionH)) & "." & Trim(Str(Firmware_VersionL))
        frmDevice.Text = "DMX port: " & PortNumber & " Enttec Pro firmware: " & Firmware_VersionH & "." & Firmware_VersionL
        frmRun.lbHistory.Items.Add("--- InitPro  DMX port: " & PortNumber & " Enttec Pro firmware: " & Firmware_VersionH & "." & Firmware_VersionL & ", " & Now)
        frmMain.getFaders()
        frmMain.setDMXlevels(True, 512, 512)    ' Initialize one processor continuum of dmxdata
        OutputMonitor.updateOM(True, 512, 512)  ' Initialize one processor level for the output monitor
    End Sub

    ' RS232 densitization
    Sub closePro()
        ' Close the Com Port
        If deviceInitialized = True Then
            frmMain.MSComm1.PortOpen = False
        End If
    End Sub

    ' Output  DMX data
    Sub sendDMXpro()
        ' Errors are logged to the history list and execution resumes at the next line.
        On Error GoTo errHandler
        Dim i, dataLen, LenLSB, LenMSB As Int16
        Dim buf, levels As String
        Dim startCode As String = Chr(0)
        levels = ""

        OutputMonitor.lblOut.Text = ""

        ' Get outputstream
        For i = 0 To UBound(dmxdata)
            levels = levels & Chr(dmxdata(i))
        Next i

        ' Convert to length of data LSB MSB format
        dataLen = Len(levels) + 1
        ' Splits the length by subtracting 256 at most twice; 512 levels give 513, sent as LSB 1,
        ' MSB 2.
        If dataLen >= 256 Then
            LenLSB = dataLen - 256
            LenMSB = 1
            If LenLSB >= 256 Then
                ' not entec pro compliant - difference of stream too large
                LenLSB = LenLSB - 256
                LenMSB = 2
            End If
        Else
            LenLSB = dataLen
            LenMSB = 0
        End If

        ' Send packet
        buf = Chr(126) & Chr(6) & Chr(LenLSB) & Chr(LenMSB) & startCode & levels & Chr(231)

        ' This test for deviceInitialized is not necessary - it fixes a bug in the distributed software.  See frmMain initDevice(0)
        If deviceInitialized Then frmMain.MSComm1.Output = buf
        Exit Sub

errHandler:
        frmRun.lbHistory.Items.Add("Err in sendDMXPro, " & Err.Description & " / " & Now)
        Resume Next
    End Sub

    ''' <summary>
    ''' Emits each character as unpadded hex plus a space, so Chr(10) gives "A "; callers trim and
    ''' left-pad to two digits.
    ''' </summary>
    Function hexStr(ByRef binStr As String) As String
        ' Just a simple function useful for testing

        Dim i As Int16
        hexStr = ""
        For i = 1 To Len(binStr)
            hexStr = hexStr & Hex(Asc(Mid(binStr, i, 1))) & " "
        Next i
    End Function

    Sub SearchPorts()
        ' Puts results in the listbox on frmDevice when searchPorts clicked on form.

        SOM = "~"
        EOM = Chr(231)
        Dim Dmx As String
        Dim DevCount As Int16
        Dim i As Int16

        ' Must clear here as sub is run each time the form is shown.   The list box does not retain old items.
        frmDevice.devList.Items.Clear()
        ' Ports that cannot be opened are passed over silently; the PortOpen check decides.
        On Error Resume Next
        For i = 1 To MaxPorts
            ' first close the port.   This is critical for the USBDMXPro chip
            frmMain.MSComm1.PortOpen = False
            Com_Ports(i) = False
            Widgets_Found(i) = False
            serial = ""
            frmMain.MSComm1.CommPort = i
            frmMain.MSComm1.PortOpen = True
            If frmMain.MSComm1.PortOpen Then
                Com_Ports(i) = True
                Dim PacketRecieved As Int16
                ' Try to clear the buffer associated with this port
                Dmx = frmMain.MSComm1.Input    ' Clear the buffer prior to new send
                ' Send a request to the Enttec Device to send current serial number
                Send_Serial_Request_Packet()
                ' A reply slower than 50 ms is not read, and the port is listed without a widget
                ' line.
                Sleep(50)
                ' respsonse from the usbDmxPro can take longer than the buffer is accumulating.  i.e. It takes longer to sent the message than to accumulate the text to be sent.
                If frmMain.MSComm1.InBufferCount > 0 Then
                    Dmx = frmMain.MSComm1.Input
                    PacketRecieved = Recieve_Packet(Dmx)
                    If PacketRecieved = 10 Then  ' Serial number packet
                        FT_Close(OpenDmx.lngHandle)
                        If FT_Open(0, OpenDmx.lngHandle) = 0 Then
                            Widgets_Found(i) = True
                            Dmx = "... ftd2xx.dll response "
                            FT_Close(OpenDmx.lngHandle)
                        Else
                            Dmx = "...No response"
                        End If
                    End If
                End If 'if bytes in buffer is > 0
            End If

            If Com_Ports(i) = True Then frmDevice.devList.Items.Add("Com: " & i & " found")
            If Widgets_Found(i) = True Then frmDevice.devList.Items.Add("... ftd2xx.dll response ")
        Next i
        ' Empty only when no port from 1 to 16 could be opened.
        If frmDevice.devList.Items.Count = 0 Then frmDevice.devList.Items.Add("Failed to find a valid port...")
    End Sub

    Sub Send_CFG_Request_Packet()
        Dim sBuf As String
        ' Label 3 request; length 2 sent LSB first, then two zero data bytes.
        sBuf = Chr(126) & Chr(3) & Chr(2) & Chr(0) & Chr(0) & Chr(0) & Chr(231)
        frmMain.MSComm1.Output = sBuf
    End Sub

    Sub Send_Serial_Request_Packet()
        Dim sBuf As String
        ' Label 10 request for the serial number; length 1 with one zero data byte.
        sBuf = Chr(126) & Chr(10) & Chr(1) & Chr(0) & Chr(0) & Chr(231)
        frmMain.MSComm1.Output = sBuf
    End Sub

    ''' <summary>
    ''' Trims buf in place to the SOM..EOM span, then parses by label; returns the label, -1 under
    ''' 4 characters, -3 over 600.
    ''' </summary>
    Function Recieve_Packet(ByRef buf As String) As Integer
        ' PACKET STRUCTURE

        'SOM       Label     Data Len     Data    EOM
        '0x7E    1 byte    2 bytes    n bytes    0xE7

        Dim i As Int16    ' index into the packet byte stream
        Dim msg As String
        Dim index As Long
        Dim Packet_Label As Int16
        Packet_Label = 0

        Firmware_VersionL = 0
        Firmware_VersionH = 0
        SOM = "~"
        EOM = Chr(231)
        msg = ""

        ' Shows the raw buffer and its hex before any trimming.
        frmDevice.lblinfo.Text = Convert.ToString(buf) & " / " & hexStr(buf)
        On Error GoTo Recieve_Packet_Error
        Recieve_Packet = 0

        ' Cut the stream down to one start to end packet.  Get rid of trash at the beginning and end.
        For i = 1 To Len(buf)
            ' With no SOM the loop ends and buf is left whole.
            If Mid(buf, i, 1) = SOM Then
                buf = Mid(buf, i)
                Exit For
            End If
        Next i

        For index = 1 To Len(buf)
            If Mid(buf, index, 1) = EOM Then
                ' Keeps the EOM byte; with no EOM the rest of buf is kept.
                buf = Left(buf, index)
                Exit For
            End If
        Next index

        ' Make sure start packet is ok before binding data
        If Len(buf) < 4 Then
            Recieve_Packet = -1
            msg = "(ERR_PACKET_TOO_SHORT, -1)"
            Return (Recieve_Packet)
        End If
        ' A -2 result does not stop parsing; the label is still read.
        If Mid(buf, 1, 1) <> SOM Then
            Recieve_Packet = -2
            msg = "(ERR_NOT_VALID_PACKET, -2)"
        End If
        ' Measured on the whole trimmed packet, framing bytes included.
        If Len(buf) > 600 Then
            Recieve_Packet = -3 ' ERR_DATA_LENGTH_INVALID
            msg = " ERR_DATA_LENGTH_INVALID, -3)"
            Return (Recieve_Packet)
        End If

        ' Test label and process returned package
        Packet_Label = Asc(Mid(buf, 2, 1))
        Select Case Packet_Label

            Case GET_WIDGET_CFG_REPLY    ' value = 3
                ' Byte 1 is SOM, 2 the label, 3 and 4 the length, so data starts at byte 5.
                Firmware_VersionL = CByte(Asc(Mid(buf, 5, 1)))
                Firmware_VersionH = CByte(Asc(Mid(buf, 6, 1)))
                BreakTime = CByte(Asc(Mid(buf, 7, 1)))
                MarkAfterBreak = CByte(Asc(Mid(buf, 8, 1)))
                FrameRate = CByte(Asc(Mid(buf, 9, 1)))
                frmDevice.lblResult.Text = "Firmware: " & Trim(Str(Firmware_VersionH)) & "." & Trim(Str(Firmware_VersionL))

            Case DMX_INPUT

            Case 10     ' Serial number packet
                Dim b As String = "0"
                Dim Ser1, Ser2, Ser3, Ser4 As String
                ' Serial bytes 5 to 8 are least significant first and printed high byte first; 21
                ' 43 05 00 gives "00054321".
                Ser4 = Mid(buf, 8, 1)
                Ser3 = Right(b & Trim(hexStr(Ser4)), 2)
                Ser4 = Mid(buf, 7, 1)
                Ser2 = Right(b & Trim(hexStr(Ser4)), 2)
                Ser4 = Mid(buf, 6, 1)
                Ser1 = Right(b & Trim(hexStr(Ser4)), 2)
                Ser4 = Mid(buf, 5, 1)
                serial = Ser3 & Ser2 & Ser1 & Right(b & Trim(hexStr(Ser4)), 2)

                frmDevice.lblResult.Text = "serial number:  " & serial

            Case Else
                frmDevice.lblResult.Text = "Case " & Packet_Label & ", Can't confirm DMX widget / " & msg
        End Select
        If Recieve_Packet = 0 Then Recieve_Packet = Packet_Label

        Exit Function

Recieve_Packet_Error:
        ' Any runtime error after the handler is set shows a message box and returns the code set
        ' so far.
        MsgBox(Err.Description)
    End Function


End Module
