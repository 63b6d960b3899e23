' Stand-in for the AudioSoundRecorder control, which can't be had on this machine. There is no
' microphone here: the input device is the WAV file that the environment variable
' LIGHTINGCONSOLE_MIC_WAV names, read in real time from RecorderStart on. The WAV reading and
' the FFT are NAudio.Core's. The meter and bar displays are the control's own renderer, left as
' plain stand-ins that draw nothing.
Imports NAudio.Dsp
Imports NAudio.Wave

Namespace Global.AudioSoundRecorder

    Public Enum enumErrorCodes
        enNOERROR = 0
        enINVALID_DEVICE = 1
        enINVALID_CHANNEL = 2
        enFILE_NOT_FOUND = 3
    End Enum

    Public Enum enumGraphicBarOrientations
        enHORIZONTAL_BAR = 1
    End Enum

    Public Structure GRAPHIC_BAR_SETTINGS
        Public bAutomaticDrop As Boolean
        Public nOrientation As enumGraphicBarOrientations
    End Structure

    ''' <summary>Plain stand-in for the control's VU meter and spectrum renderers.</summary>
    Public Class Display
        Public Sub Create(ByVal hWnd As IntPtr)
        End Sub

        Public Sub Show(ByVal bShow As Boolean)
        End Sub
    End Class

    ''' <summary>Plain stand-in for the control's graphic bars renderer.</summary>
    Public Class GraphicBars
        Private count As Integer

        Public Function Create(ByVal hWndParent As IntPtr, ByVal nLeft As Integer, ByVal nTop As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As IntPtr
            count += 1
            Return New IntPtr(count)
        End Function

        Public Sub SetRange(ByVal hWnd As IntPtr, ByVal nMin As Integer, ByVal nMax As Integer)
        End Sub

        Public Sub GetGraphicalSettings(ByVal hWnd As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
        End Sub

        Public Sub SetGraphicalSettings(ByVal hWnd As IntPtr, ByVal settings As GRAPHIC_BAR_SETTINGS)
        End Sub
    End Class

    Public Class AudioSoundRecorder
        Inherits Control

        Private Const FftExponent As Integer = 12
        Private Const FftSize As Integer = 1 << FftExponent
        Private samples As Single() = New Single() {}
        Private sampleRate As Integer = 44100
        Private ReadOnly clock As New Stopwatch
        Private defaultChannel As Short

        Public Property BorderStyle As BorderStyle
        Public Property EncodeOggQuality As Single
        Public Property SilenceThreshold As Short
        Public Property EncodeFormatForRecording As Integer
        Public ReadOnly Property DisplaySpectrum As New Display
        Public ReadOnly Property DisplayVUMeter As New Display
        Public ReadOnly Property GraphicBarsManager As New GraphicBars

        Private Shared ReadOnly Property WavPath As String
            Get
                Return Environment.GetEnvironmentVariable("LIGHTINGCONSOLE_MIC_WAV")
            End Get
        End Property

        Public Function InitRecorder(ByVal nReserved1 As Integer, ByVal nReserved2 As Integer) As enumErrorCodes
            Return enumErrorCodes.enNOERROR
        End Function

        Public Function GetInputDevicesCount() As Short
            Return 1
        End Function

        Public Function GetInputDeviceDesc(ByVal nDevice As Short) As String
            If nDevice <> 0 Then Return ""
            Return "WAV file " & If(WavPath, "(none)")
        End Function

        Public Function GetInputDeviceChannelsCount(ByVal nDevice As Short) As Short
            Return If(nDevice = 0, 1S, 0S)
        End Function

        Public Function GetInputDeviceChannelDesc(ByVal nDevice As Short, ByVal nChannel As Short) As String
            If nDevice <> 0 OrElse nChannel <> 0 Then Return ""
            Return "Line in"
        End Function

        Public Function GetInputDeviceChannelDefault(ByVal nDevice As Short) As Short
            Return defaultChannel
        End Function

        Public Function SetInputDeviceChannelDefault(ByVal nDevice As Short, ByVal nChannel As Short) As enumErrorCodes
            If nDevice <> 0 Then Return enumErrorCodes.enINVALID_DEVICE
            If nChannel <> 0 Then Return enumErrorCodes.enINVALID_CHANNEL
            defaultChannel = nChannel
            Return enumErrorCodes.enNOERROR
        End Function

        Public Function SetInputDeviceChannelVolume(ByVal nDevice As Short, ByVal nChannel As Short, ByVal nVolume As Short) As enumErrorCodes
            If nDevice <> 0 Then Return enumErrorCodes.enINVALID_DEVICE
            If nChannel <> 0 Then Return enumErrorCodes.enINVALID_CHANNEL
            Return enumErrorCodes.enNOERROR
        End Function

        Public Function RecorderChangeInputDevice(ByVal nDevice As Short) As enumErrorCodes
            If nDevice <> 0 Then Return enumErrorCodes.enINVALID_DEVICE
            Return enumErrorCodes.enNOERROR
        End Function

        ''' <summary>Reads the WAV file, mixed to mono, and starts its clock.</summary>
        Public Function RecorderStart(ByVal nSampleRate As Integer, ByVal nChannels As Short, ByVal nBits As Short, ByVal strOutputPath As String) As enumErrorCodes
            RecorderStop()
            If String.IsNullOrEmpty(WavPath) OrElse Not IO.File.Exists(WavPath) Then Return enumErrorCodes.enFILE_NOT_FOUND
            Dim reader As WaveFileReader
            Try
                reader = New WaveFileReader(WavPath)
            Catch ex As Exception
                ' An input that cannot be opened as sound: the device is refused.
                Return enumErrorCodes.enINVALID_DEVICE
            End Try
            Using reader
                Dim provider As ISampleProvider = reader.ToSampleProvider()
                Dim channels As Integer = provider.WaveFormat.Channels
                sampleRate = provider.WaveFormat.SampleRate
                Dim all As New List(Of Single)
                Dim buffer(sampleRate * channels - 1) As Single
                Dim n As Integer = provider.Read(buffer, 0, buffer.Length)
                Do While n > 0
                    For i As Integer = 0 To n - channels Step channels
                        Dim sum As Single = 0
                        For c As Integer = 0 To channels - 1
                            sum += buffer(i + c)
                        Next
                        all.Add(sum / channels)
                    Next
                    n = provider.Read(buffer, 0, buffer.Length)
                Loop
                samples = all.ToArray()
            End Using
            clock.Restart()
            Return enumErrorCodes.enNOERROR
        End Function

        Public Function RecorderStop() As enumErrorCodes
            clock.Reset()
            samples = New Single() {}
            Return enumErrorCodes.enNOERROR
        End Function

        ''' <summary>
        ''' Fills the bands with the spectrum of the latest samples: band k spans the k-th of
        ''' nBands equal steps on a log scale from 20 Hz to 20 kHz, and holds the amplitude of its
        ''' strongest frequency in percent of full scale.
        ''' </summary>
        Public Sub GetSpectrumTable(ByRef table As Short(), ByVal nBands As Short)
            Array.Clear(table, 0, Math.Min(table.Length, nBands))
            Dim last As Long = CLng(clock.Elapsed.TotalSeconds * sampleRate)
            If Not clock.IsRunning OrElse last < FftSize OrElse last > samples.Length Then Return
            Dim data(FftSize - 1) As Complex
            Dim windowSum As Single = 0
            For i As Integer = 0 To FftSize - 1
                Dim w As Single = CSng(FastFourierTransform.HannWindow(i, FftSize))
                data(i).X = samples(CInt(last) - FftSize + i) * w
                windowSum += w
            Next
            FastFourierTransform.FFT(True, FftExponent, data)
            For k As Integer = 0 To nBands - 1
                Dim lo As Integer = CInt(20 * Math.Pow(1000, k / nBands) * FftSize / sampleRate)
                Dim hi As Integer = CInt(20 * Math.Pow(1000, (k + 1) / nBands) * FftSize / sampleRate)
                Dim peak As Double = 0
                For b As Integer = lo To Math.Min(Math.Max(hi, lo + 1), FftSize \ 2) - 1
                    ' The forward FFT here scales by 1/N; a sine of amplitude A gives A/2 * sum(w)/N.
                    peak = Math.Max(peak, 2 * Math.Sqrt(data(b).X ^ 2 + data(b).Y ^ 2) * FftSize / windowSum)
                Next
                table(k) = CShort(Math.Min(100, Math.Round(peak * 100)))
            Next
        End Sub
    End Class

End Namespace
