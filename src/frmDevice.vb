''' <summary>
''' A form for picking and checking the serial port used by frmMain's MSComm1. Test clamps the typed
''' port number, reopens MSComm1 on it, sends a request packet, waits 100 ms and reports how many
''' bytes came back. The chosen port is kept in the shared PortNumber, which Load shows in the text
''' box and a double-click sets. OK calls startDMX and Search calls SearchPorts.
''' </summary>
Friend Class frmDevice
	Inherits System.Windows.Forms.Form

	Private Declare Sub Sleep Lib "KERNEL32" (ByVal dwMilliseconds As Integer)
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Call startDMX
		
	End Sub
	
	Private Sub cmdTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTest.Click
		
		
		Dim buffercheck As Short
		Dim s As String
		Dim type As String
		Dim result As String
		
		result = ""
		type = "... Failed to find valid port ..."
		
		devList.Items.Clear()
		
		If Not IsNumeric(txtCommPort.Text) Or txtCommPort.Text.Length = 0 Then
			txtCommPort.Text = "0"
		End If
		
		' Clamping to 0..17 turns any out-of-range entry into 0 or 17, so the check below rejects
		' it. For example, "25" becomes 17 and is refused.
		PortNumber = CType(Math.Min(Math.Max(CDbl(txtCommPort.Text), 0), 17), Integer)
		
		If PortNumber < 1 Or PortNumber > 16 Then
			devList.Items.Add("Invalid. Port Number must be between 1 and 16")
			Exit Sub
		End If
		
		' From here, port errors are ignored, and a failed open shows up only as PortOpen staying
		' False.
		On Error Resume Next
		
		frmMain.MSComm1.PortOpen = False
		If Not (frmMain.MSComm1.PortOpen) Then
			frmMain.MSComm1.CommPort = PortNumber
			frmMain.MSComm1.PortOpen = True
		End If
		
		Sleep(100)
		
		If Not (frmMain.MSComm1.PortOpen) Then
			type = "Failed to open port: " & Str(PortNumber)
		Else
			
			' Reading Input first takes any bytes already waiting, so InBufferCount below counts
			' only the reply.
			s = frmMain.MSComm1.Input.ToString()
			
			Call Send_Serial_Request_Packet()
			
			Sleep(100)
			buffercheck = frmMain.MSComm1.InBufferCount
			
			
			If buffercheck > 0 Then
				' A reply of exactly 9 bytes counts as good, and any other nonzero count is
				' reported as suspect.
				If buffercheck = 9 Then
					type = "Opened Comm Port " & PortNumber
					result = "Buffer length good @ " & buffercheck
				Else
					type = "Opened Comm Port " & PortNumber
					result = " / Buffer length suspect @ " & buffercheck
				End If
			Else
				type = "Opened Comm Port " & PortNumber
				result = " but Nothing Received"
			End If
			
		End If
		
		devList.Items.Add(type)
		devList.Items.Add(result)
		
	End Sub
	
	Private Sub frmDevice_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		txtCommPort.Text = PortNumber
		
		Call closePro
		
	End Sub
	
	Private Sub txtCommPort_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommPort.DoubleClick
		
		' Val reads leading digits only, so "3x" gives 3. The value is clamped as in Test but not
		' rejected when it is 0 or 17.
		PortNumber = CType(Math.Min(Math.Max(Val(txtCommPort.Text), 0), 17), Integer)

		
	End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
		'Called by the Search button
		Call SearchPorts()

    End Sub
End Class
