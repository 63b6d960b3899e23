' Stand-in for the MSComm serial control (AxMSCommLib) and the FTDI driver calls, with an
' Enttec DMX USB Pro behind them. Neither the control, the driver nor the device can be had on
' this machine. The device sits on the port number that the environment variable
' LIGHTINGCONSOLE_DMX_PORT names; with the variable unset there is no device on any port.
Imports System.ComponentModel

Namespace Global.AxMSCommLib

    ''' <summary>The widget on the port that the setting names.</summary>
    Public Class StandInDevice
        Public Const FirmwareLow As Byte = 44, FirmwareHigh As Byte = 1
        Public Const BreakTime As Byte = 9, MarkAfterBreak As Byte = 1, FrameRate As Byte = 40
        Public Shared ReadOnly Serial As Byte() = {&H21, &H43, &H5, &H0}

        Public Shared ReadOnly Property Port As Short
            Get
                Dim s As String = Environment.GetEnvironmentVariable("LIGHTINGCONSOLE_DMX_PORT")
                If String.IsNullOrEmpty(s) OrElse Not IsNumeric(s) Then Return -1
                Return CShort(s)
            End Get
        End Property

        Public Shared Property FramesOut As Integer
    End Class

    Public Class AxMSComm
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>0 until a valid port is set; a refused port leaves none.</summary>
        Private port As Short
        Private open As Boolean
        Private ReadOnly queue As New System.Text.StringBuilder

        Public Property OcxState As AxHost.State

        Public Property CommPort As Short
            Get
                Return port
            End Get
            Set(ByVal value As Short)
                If open Then Throw New InvalidOperationException("Port already open")
                If value < 1 Then port = 0 : Throw New ArgumentException("Invalid port number")
                port = value
            End Set
        End Property

        Public Property PortOpen As Boolean
            Get
                Return open
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso (port < 1 OrElse port <> StandInDevice.Port) Then Throw New InvalidOperationException("Port not found")
                open = value
                queue.Length = 0
            End Set
        End Property

        Public ReadOnly Property InBufferCount As Short
            Get
                Return CShort(queue.Length)
            End Get
        End Property

        Public ReadOnly Property Input As Object
            Get
                Dim s As String = queue.ToString()
                queue.Length = 0
                Return s
            End Get
        End Property

        ''' <summary>Reads what is written as Enttec packets and lets the widget answer them.</summary>
        Public WriteOnly Property Output As Object
            Set(ByVal value As Object)
                If Not open Then Throw New InvalidOperationException("Operation valid only when the port is open")
                Dim s As String = CStr(value)
                Dim i As Integer = 1
                Do While i + 3 <= Len(s)
                    If Asc(Mid(s, i, 1)) <> &H7E Then i += 1 : Continue Do
                    Dim label As Integer = Asc(Mid(s, i + 1, 1))
                    Dim length As Integer = Asc(Mid(s, i + 2, 1)) + 256 * Asc(Mid(s, i + 3, 1))
                    If i + 4 + length > Len(s) OrElse Asc(Mid(s, i + 4 + length, 1)) <> &HE7 Then Exit Do
                    Select Case label
                        Case 3
                            Reply(3, StandInDevice.FirmwareLow, StandInDevice.FirmwareHigh, StandInDevice.BreakTime, StandInDevice.MarkAfterBreak, StandInDevice.FrameRate)
                        Case 10
                            Reply(10, StandInDevice.Serial)
                        Case 6
                            StandInDevice.FramesOut += 1
                    End Select
                    i += length + 5
                Loop
            End Set
        End Property

        Private Sub Reply(ByVal label As Byte, ByVal ParamArray data As Byte())
            queue.Append(Chr(&H7E)).Append(Chr(label)).Append(Chr(data.Length Mod 256)).Append(Chr(data.Length \ 256))
            For Each b As Byte In data
                queue.Append(Chr(b))
            Next
            queue.Append(Chr(&HE7))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

''' <summary>The FTDI driver's calls over the same stand-in device, with the driver's status codes.</summary>
Public Module FTD2XX
    Public Const FT_OK As Integer = 0, FT_INVALID_HANDLE As Integer = 1, FT_DEVICE_NOT_FOUND As Integer = 2

    Public Structure FtHandle
        Public lngHandle As Integer
    End Structure

    Public OpenDmx As FtHandle

    Public Function FT_Open(ByVal deviceNumber As Integer, ByRef handle As Integer) As Integer
        If deviceNumber <> 0 OrElse AxMSCommLib.StandInDevice.Port < 1 Then Return FT_DEVICE_NOT_FOUND
        handle = 1
        Return FT_OK
    End Function

    Public Function FT_Close(ByVal handle As Integer) As Integer
        Return If(handle = 1, FT_OK, FT_INVALID_HANDLE)
    End Function
End Module
