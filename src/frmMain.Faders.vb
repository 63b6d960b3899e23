' Keeps two banks of on-screen faders and their level arrays, and turns those levels into DMX
' output. The upper bank is stored in tbar and the lower bank in tbarB, both at the current
' iOffset. A fader move, a bump button or a file load writes these arrays. setFaders copies the
' arrays back onto the bars and level boxes. setDMXlevels mixes bank A and bank B with the
' crossfader and grand master into dmxdata and sends it through USBDMXPro.sendDMXpro.
' Fader-to-channel patches are kept in tPatch as triples, and label heads and colours are saved
' and loaded as XML. drawMainForm must run first, because the other routines index the
' control-array elements it loads.
Option Explicit On
Imports System
Imports System.Drawing
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports AxWMPLib
Imports System.Xml
Imports System.IO
Imports System.Xml.XPath


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


    'Apply patches.  All of the output is done in dmxdata(). DMXData gets sent to the USBDMXPRO driver.

    Public Sub softPatch()
        ' For each channel from 1 to 511, scans tPatch in steps of three as (fader, channel, …)
        ' and copies the level already in dmxdata at the fader's slot onto the patched channel, so
        ' base levels must be written before this runs. Example: a triple starting (3, 40) copies
        ' dmxdata(3) to dmxdata(40). If several triples name the same channel, the last one wins,
        ' and channel 0 is never a target.
        Dim c As Short
        Dim p As Short
        'First, copy the base output in dmxdata() so it can be overwritten with the patch.
        For c = 1 To 511
            For p = 0 To tPatch.Length - 1 Step 3
                ' A zero fader number past the first triple ends the scan; fader 0 is the first fader.
                If p > 0 And tPatch(p) = 0 Then Exit For
                If c = tPatch(p + 1) Then
                    dmxdata(c) = dmxdata(tPatch(p))
                End If
            Next p
        Next c
    End Sub

    'For setup
    Public Sub drawMainForm()
        ' Element 0 of each control array already exists, so only elements 1 to mainFaders-1 are
        ' loaded here. Every strip is then laid out w pixels apart, using the width of tBar_0.
        ' Labels show channel numbers starting at iOffset+1, so iOffset 32 gives 33, 34 and so on.
        ' Each label's Tag holds its control-array index so the double-click handler can find it.
        Dim f As Short  'Should be short index
        Dim lf As Short

        Dim No_F As Short = iOffset + 1
        Dim w As Short = tBar_0.Width

        txtChanLabel(0S).Text = CStr(iOffset)

        For f = 1 To mainFaders - 1S
            txtLevel.Load(f)
            txtChanLabel.Load(f)
            cmdBump.Load(f)
        Next

        For f = 0 To mainFaders - 1S
            'Reposition upper faders
            tbar(f) = 150
            txtChanLabel(f).Width = w
            txtChanLabel(f).Left = 2 + f * w
            txtChanLabel(f).Text = CStr(f + No_F)
            txtChanLabel(f).Visible = True
            txtChanLabel(f).Tag = f
            txtLevel(f).Width = w
            txtLevel(f).Left = 2 + f * w
            txtLevel(f).Text = CStr(0)
            txtLevel(f).Visible = True
            cmdBump(f).Left = 5 + f * w
            cmdBump(f).Visible = True
        Next f


        'And reposition and add lower faders
        For f = 0 To mainFaders - 1S
            ' Lower labels and level boxes take indices from mainFaders upward, but lower bump
            ' buttons are numbered from 1000, which the bump handlers subtract back out. Top,
            ' height and colours come from the design-time _1000 controls.
            lf = f + mainFaders
            txtChanLabel.Load(lf)
            txtChanLabel(lf).Width = w
            txtChanLabel(lf).Left = 2 + f * w
            txtChanLabel(lf).Top = Me._txtChanLabel_1000.Top
            txtChanLabel(lf).Height = Me._txtChanLabel_1000.Height
            txtChanLabel(lf).Text = CStr(f + No_F)
            txtChanLabel(lf).Visible = True
            txtChanLabel(lf).Tag = lf
            txtChanLabel(lf).BackColor = Color.IndianRed
            txtChanLabel(lf).ForeColor = Color.White

            txtLevel.Load(lf)
            txtLevel(lf).Left = 2 + f * w
            txtLevel(lf).Top = Me._txtLevel_1000.Top
            txtLevel(lf).Text = CStr(0)
            txtLevel(lf).BackColor = Me._txtLevel_1000.BackColor
            txtLevel(lf).Visible = True

            cmdBump.Load(f + 1000S)
            cmdBump(f + 1000S).Left = 5 + f * w
            cmdBump(f + 1000S).Top = Me._cmdBump_1000.Top
            cmdBump(f + 1000S).Visible = True
        Next
    End Sub

    'Find a control by its name
    Private Shared Function getControlFromName(ByRef frm As Form, ByVal controlName As String, ByVal indx As Short) As Control
        ' Appends "_" and the index to the base name ("tBar", 3 gives "tBar_3") and compares it
        ' case-insensitively with the form's top-level Controls only, so controls inside
        ' containers aren't found. Returns Nothing when no name matches.
        Dim ctrl As Control
        controlName = controlName & "_" & CStr(indx)

        For Each ctrl In frm.Controls
            If String.Compare(ctrl.Name, controlName, True) = 0 Then
                Return ctrl
            End If
        Next

        Return Nothing
    End Function

    'Track bar events
    Private Sub tBar_0_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tBar_0.Scroll, tBar_16.Scroll, tBar_17.Scroll, tBar_18.Scroll, tBar_19.Scroll, tBar_20.Scroll, tBar_21.Scroll, tBar_22.Scroll, tBar_23.Scroll, tBar_1.Scroll, tBar_2.Scroll, tBar_3.Scroll, tBar_4.Scroll, tBar_5.Scroll, tBar_6.Scroll, tBar_7.Scroll, tBar_8.Scroll, tBar_9.Scroll, tBar_10.Scroll, tBar_11.Scroll, tBar_12.Scroll, tBar_13.Scroll, tBar_14.Scroll, tBar_15.Scroll, tBar_24.Scroll, tBar_25.Scroll, tBar_30.Scroll, tBar_29.Scroll, tBar_28.Scroll, tBar_27.Scroll, tBar_26.Scroll, tBar_31.Scroll
        ' Mono repeats a step of a fader held down on its track from a timer thread; the step is
        ' handed to the form's own thread, where the program's forms and levels are.
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tBar_0_Scroll), sender, e) : Exit Sub

        ' The bar's index comes from indxOf on its name. An upper-bank move is stored in tbar at
        ' the bank offset and pushed through the patch. A lower-bank move only updates tbarB,
        ' which reaches dmxdata only through the crossfade mix in setDMXlevels.
        Dim BarNumber As Short
        Dim iRef As Short
        Dim BarValue As Short
        Dim pIndex As Short

        Dim controlName As String = CType(sender, TrackBar).Name
        Dim bar As TrackBar
        bar = CType(sender, TrackBar)
        BarNumber = indxOf(controlName)

        BarValue = bar.Value

        If BarNumber < mainFaders Then
            tbar(BarNumber + iOffset) = CByte(BarValue)
            ' For each channel, finds triples whose channel matches and whose fader equals the
            ' moved bar's index without iOffset. Each hit copies the level to that channel's tbar
            ' and dmxdata, so one fader can drive many channels. Example: bar 2 at 180 with a
            ' triple (2, 70) sets channel 70 to 180.
            For iRef = 1 To 511S
                'Update all patched faders that have the same level.
                For pIndex = 0 To tPatch.Length - 1 Step 3
                    'Check to see if patch is per fader
                    If pIndex > 0 And tPatch(pIndex) = 0 Then Exit For
                    If iRef = tPatch(pIndex + 1) Then
                        If tPatch(pIndex) = BarNumber Then
                            'Set tBar in case buffer wants to access it and send to DMXdata
                            tbar(iRef) = CByte(BarValue)
                            dmxdata(iRef) = CByte(BarValue)
                            ' Only a channel of the shown bank has a fader, box and bar, at its slot.
                            If iRef - iOffset >= 0 And iRef - iOffset < mainFaders Then
                            Call setFaders(False, iRef - iOffset, BarValue)
                            If BarNumber < mainFaders Then
                                Call setDMXlevels(False, iRef - iOffset, BarValue)
                                OutputMonitor.updateOM(False, iRef - iOffset, BarValue)
                            End If
                            End If
                        End If
                    End If
                Next pIndex
            Next iRef
        Else
            tbarB(BarNumber + iOffset - mainFaders) = CByte(BarValue)
        End If

        ' Redraws the moved bar's own level box. For bank A, setFaders with bAll False also
        ' records the level in tbarBU, and the bar is then mixed and sent.
        Call setFaders(False, BarNumber, BarValue)
        If BarNumber < mainFaders Then
            Call setDMXlevels(False, BarNumber, BarValue)
            OutputMonitor.updateOM(False, BarNumber, BarValue)
        End If
    End Sub

    ''' <summary>
    ''' Shows a message box on every call before doing anything else. It then looks on the output
    ''' monitor for a control named ProgBar_ plus the index and writes the level into its text; the
    ''' default index 513 gives ProgBar_513.
    ''' </summary>
    Sub monitorLevels(Optional ByVal indx As Short = 513S, Optional ByVal newDMX As Short = 0)

        MsgBox("monitorLevels() is untested")


        Dim obj As Control
        Dim progbarName As String
        progbarName = "ProgBar_" & CStr(indx)

        For Each obj In OutputMonitor.Controls
            If String.Compare(obj.Name, progbarName, True) = 0 Then
                obj.Text = CStr(newDMX)
                OutputMonitor.ProgBar_01.Value = newDMX
                OutputMonitor.lblLevel(indx).Text = CStr(0)

            End If
        Next

    End Sub

    'Read faders

    Public Sub getFaders()


        ' Reverses setFaders: reads all 32 bars back as bytes into tbar (upper) and tbarB (lower)
        ' at the current bank offset. The 512-byte snapshot in tbarBU is taken after bank A is
        ' read and before bank B is.
        tbar(0S + iOffset) = CByte(tBar_0.Value)
        tbar(1S + iOffset) = CByte(tBar_1.Value)
        tbar(2S + iOffset) = CByte(tBar_2.Value)
        tbar(3S + iOffset) = CByte(tBar_3.Value)
        tbar(4S + iOffset) = CByte(tBar_4.Value)
        tbar(5S + iOffset) = CByte(tBar_5.Value)
        tbar(6S + iOffset) = CByte(tBar_6.Value)
        tbar(7S + iOffset) = CByte(tBar_7.Value)
        tbar(8S + iOffset) = CByte(tBar_8.Value)
        tbar(9S + iOffset) = CByte(tBar_9.Value)
        tbar(10S + iOffset) = CByte(tBar_10.Value)
        tbar(11S + iOffset) = CByte(tBar_11.Value)
        tbar(12S + iOffset) = CByte(tBar_12.Value)
        tbar(13S + iOffset) = CByte(tBar_13.Value)
        tbar(14S + iOffset) = CByte(tBar_14.Value)
        tbar(15S + iOffset) = CByte(tBar_15.Value)
        Array.Copy(tbar, tbarBU, 512)
        tbarB(0S + iOffset) = CByte(tBar_16.Value)
        tbarB(1S + iOffset) = CByte(tBar_17.Value)
        tbarB(2S + iOffset) = CByte(tBar_18.Value)
        tbarB(3S + iOffset) = CByte(tBar_19.Value)
        tbarB(4S + iOffset) = CByte(tBar_20.Value)
        tbarB(5S + iOffset) = CByte(tBar_21.Value)
        tbarB(6S + iOffset) = CByte(tBar_22.Value)
        tbarB(7S + iOffset) = CByte(tBar_23.Value)
        tbarB(8S + iOffset) = CByte(tBar_24.Value)
        tbarB(9S + iOffset) = CByte(tBar_25.Value)
        tbarB(10S + iOffset) = CByte(tBar_26.Value)
        tbarB(11S + iOffset) = CByte(tBar_27.Value)
        tbarB(12S + iOffset) = CByte(tBar_28.Value)
        tbarB(13S + iOffset) = CByte(tBar_29.Value)
        tbarB(14S + iOffset) = CByte(tBar_30.Value)
        tbarB(15S + iOffset) = CByte(tBar_31.Value)
    End Sub


    'Set faders with current level

    Public Sub setFaders(Optional ByVal bAll As Boolean = True, Optional ByVal indx As Short = 0S, Optional ByVal newDMX As Short = 512S)

        ' Copies stored levels onto a whole bank when bAll is True, or onto the single bar indx
        ' otherwise. indx runs 0 to 15 for the upper bank and 16 to 31 for the lower bank,
        ' matching the tBar_ names. Level boxes show the raw 0-255 value when tsPercent's Tag is
        ' "255", and a percentage otherwise.
        Dim d As Short

        If bAll Then

            ' This only picks the bank. A call with no arguments has indx 0, so it refreshes
            ' bank A.
            If indx < mainFaders Then
                tBar_0.Value = tbar(0S + iOffset)
                tBar_1.Value = tbar(1S + iOffset)
                tBar_2.Value = tbar(2S + iOffset)
                tBar_3.Value = tbar(3S + iOffset)
                tBar_4.Value = tbar(4S + iOffset)
                tBar_5.Value = tbar(5S + iOffset)
                tBar_6.Value = tbar(6S + iOffset)
                tBar_7.Value = tbar(7S + iOffset)
                tBar_8.Value = tbar(8S + iOffset)
                tBar_9.Value = tbar(9S + iOffset)
                tBar_10.Value = tbar(10S + iOffset)
                tBar_11.Value = tbar(11S + iOffset)
                tBar_12.Value = tbar(12S + iOffset)
                tBar_13.Value = tbar(13S + iOffset)
                tBar_14.Value = tbar(14S + iOffset)
                tBar_15.Value = tbar(15S + iOffset)

                For d = 0 To mainFaders - 1S
                    If tsPercent.Tag = "255" Then
                        txtLevel(d).Text = CStr(tbar(d + iOffset))
                    Else
                        ' Adds 1 before dividing by 2.55 so that 255 shows 100 (256/2.55 ≈ 100.4)
                        ' and 127 shows 50 (128/2.55 ≈ 50.2), while 0 still shows 0.
                        txtLevel(d).Text = CStr(Math.Round((tbar(d + iOffset) + 1) / 2.55))
                    End If
                Next
                ' After a bank-A refresh, tbarBU again mirrors all 512 entries of tbar.
                Array.Copy(tbar, tbarBU, 512)
            Else
                tBar_16.Value = tbarB(0S + iOffset)
                tBar_17.Value = tbarB(1S + iOffset)
                tBar_18.Value = tbarB(2S + iOffset)
                tBar_19.Value = tbarB(3S + iOffset)
                tBar_20.Value = tbarB(4S + iOffset)
                tBar_21.Value = tbarB(5S + iOffset)
                tBar_22.Value = tbarB(6S + iOffset)
                tBar_23.Value = tbarB(7S + iOffset)
                tBar_24.Value = tbarB(8S + iOffset)
                tBar_25.Value = tbarB(9S + iOffset)
                tBar_26.Value = tbarB(10S + iOffset)
                tBar_27.Value = tbarB(11S + iOffset)
                tBar_28.Value = tbarB(12S + iOffset)
                tBar_29.Value = tbarB(13S + iOffset)
                tBar_30.Value = tbarB(14S + iOffset)
                tBar_31.Value = tbarB(15S + iOffset)
                For d = mainFaders To mainFaders * 2S - 1S
                    If tsPercent.Tag = "255" Then
                        txtLevel(d).Text = CStr(tbarB(d - mainFaders + iOffset))
                    Else
                        txtLevel(d).Text = CStr(Math.Round((tbarB(d - mainFaders + iOffset) + 1) / 2.55))
                    End If
                Next

            End If
        Else
            ' Bars 16 to 31 read tbarB starting at position 0, so indx 16 with iOffset 0 reads
            ' tbarB(0).
            Select Case indx
                Case 0S : tBar_0.Value = tbar(0S + iOffset)
                Case 1S : tBar_1.Value = tbar(1S + iOffset)
                Case 2S : tBar_2.Value = tbar(2S + iOffset)
                Case 3S : tBar_3.Value = tbar(3S + iOffset)
                Case 4S : tBar_4.Value = tbar(4S + iOffset)
                Case 5S : tBar_5.Value = tbar(5S + iOffset)
                Case 6S : tBar_6.Value = tbar(6S + iOffset)
                Case 7S : tBar_7.Value = tbar(7S + iOffset)
                Case 8S : tBar_8.Value = tbar(8S + iOffset)
                Case 9S : tBar_9.Value = tbar(9S + iOffset)
                Case 10S : tBar_10.Value = tbar(10S + iOffset)
                Case 11S : tBar_11.Value = tbar(11S + iOffset)
                Case 12S : tBar_12.Value = tbar(12S + iOffset)
                Case 13S : tBar_13.Value = tbar(13S + iOffset)
                Case 14S : tBar_14.Value = tbar(14S + iOffset)
                Case 15S : tBar_15.Value = tbar(15S + iOffset)

                Case 16S : tBar_16.Value = tbarB(0S + iOffset)
                Case 17S : tBar_17.Value = tbarB(1S + iOffset)
                Case 18S : tBar_18.Value = tbarB(2S + iOffset)
                Case 19S : tBar_19.Value = tbarB(3S + iOffset)
                Case 20S : tBar_20.Value = tbarB(4S + iOffset)
                Case 21S : tBar_21.Value = tbarB(5S + iOffset)
                Case 22S : tBar_22.Value = tbarB(6S + iOffset)
                Case 23S : tBar_23.Value = tbarB(7S + iOffset)
                Case 24S : tBar_24.Value = tbarB(8S + iOffset)
                Case 25S : tBar_25.Value = tbarB(9S + iOffset)
                Case 26S : tBar_26.Value = tbarB(10S + iOffset)
                Case 27S : tBar_27.Value = tbarB(11S + iOffset)
                Case 28S : tBar_28.Value = tbarB(12S + iOffset)
                Case 29S : tBar_29.Value = tbarB(13S + iOffset)
                Case 30S : tBar_30.Value = tbarB(14S + iOffset)
                Case 31S : tBar_31.Value = tbarB(15S + iOffset)
            End Select
            ' Upper bars also record into tbarBU at slot indx. Lower bars read tbarB at indx minus
            ' mainFaders plus the offset.
            If indx < mainFaders Then
                tbarBU(indx) = tbar(indx + iOffset)
                If tsPercent.Tag = "255" Then
                    txtLevel(indx).Text = CStr(tbar(indx + iOffset))
                Else
                    txtLevel(indx).Text = CStr(Math.Round((tbar(indx + iOffset) + 1) / 2.55))
                End If
            Else
                If tsPercent.Tag = "255" Then
                    txtLevel(indx).Text = CStr(tbarB(indx - mainFaders + iOffset))
                Else
                    txtLevel(indx).Text = CStr(Math.Round((tbarB(indx - mainFaders + iOffset) + 1) / 2.55))
                End If
            End If

        End If
    End Sub

    'Put fader levels into dmxdata and send them

    Public Sub setDMXlevels(Optional ByVal bAll As Boolean = True, Optional ByVal indx As Short = 512S, Optional ByVal newDMX As Short = 512S)

        ' gMaster is the grand master scaled to 0..1 and is stored in a shared field, which
        ' FadeMusicCues also reads. Levels round half up through Int(v + 0.5). Example: crossfader
        ' 128 (x ≈ 0.502), A 200, B 100 and master 255 give a mix of about 150.2 and output 150.
        ' The frame is sent on every call, even when indx is out of range (the default 512) and
        ' nothing changed.
        Dim ch As Short
        Dim x As Single

        gMaster = frmRun.GMfader.Value / 255

        If bAll Then
            ' A cue fade moves the crossfader from 255 down to 0: at 255 the current scene (A) goes
            ' out and at 0 the next one (B), which bubbleUp then copies into A without a jump.
            x = frmRun.sliderXfader.Value / 255
            For ch = 0 To mainFaders - 1S
                mix = x * tbar(ch + iOffset) + (1 - x) * tbarB(ch + iOffset)
                dmxdata(ch + iOffset) = CByte(Int(gMaster * mix + 0.5))
            Next
        ElseIf indx < mainFaders Then
            ' A single fader of the current bank; patched channels are already in dmxdata.
            dmxdata(indx + iOffset) = CByte(Int(gMaster * newDMX + 0.5))
        End If

        Call USBDMXPro.sendDMXpro()
    End Sub

    Private Sub cmdBump_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdBump.MouseDown
        ' Dividing MouseButtons by &H100000 gives 1 for left, 2 for right and 4 for middle. A
        ' right click latches: a level above 177 becomes 0, otherwise 255, and that value is
        ' parked in tbarBmpA or tbarBmpB so MouseUp writes it into tbar or tbarB, where it stays.
        ' Any other button flashes: the current level is parked and 255 is forced until MouseUp
        ' restores it. Example: at 200, a right click leaves 0 after release, while a left click
        ' gives 255 while held and 200 after.
        Dim Index As Short = cmdBump.GetIndex(eventSender)
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim NewDMX As Short

        If Button = 2 Then
            If Index < mainFaders Then
                NewDMX = CShort(IIf((tbar(Index + iOffset) > 177S), 0, 255))
                tbarBmpA(Index) = CByte(NewDMX)

            Else
                ' Lower buttons are numbered from 1000. Subtracting 1000 gives the bank position
                ' used with tbarB, and adding mainFaders gives the index setFaders expects.
                Index = CShort(Index - 1000S)
                If tbarB(Index + iOffset) > 177 Then NewDMX = 0 Else NewDMX = 255
                tbarBmpB(Index) = CByte(NewDMX)
                Index = CShort(Index + mainFaders)
            End If
        Else
            NewDMX = 255
            If Index < mainFaders Then
                tbarBmpA(Index) = tbar(Index + iOffset)
                tbar(Index + iOffset) = CByte(NewDMX)
            Else
                Index = CShort(Index - 1000S)
                tbarBmpB(Index) = tbarB(Index + iOffset)
                tbarB(Index + iOffset) = CByte(NewDMX)
                Index = CShort(Index + mainFaders)
            End If

        End If
        Call setFaders(False, Index, NewDMX)
        If Index < mainFaders Then
            Call setDMXlevels(False, Index, NewDMX)
            OutputMonitor.updateOM(False, Index, NewDMX)
        End If
    End Sub

    Private Sub cmdBump_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdBump.MouseUp
        ' Writes back whatever MouseDown parked in tbarBmpA or tbarBmpB: the old level after a
        ' flash, or the toggled level after a right click. It then redraws the fader and, for bank
        ' A, resends.
        Dim Index As Short = cmdBump.GetIndex(eventSender)
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim newDMX As Short

        If Index < mainFaders Then
            tbar(Index + iOffset) = tbarBmpA(Index)
            newDMX = tbarBmpA(Index)
        Else
            Index = CShort(Index - 1000S)
            tbarB(Index + iOffset) = tbarBmpB(Index)
            newDMX = tbarB(Index + iOffset)
            Index = CShort(Index + mainFaders)
        End If
        Call setFaders(False, Index, newDMX)
        If Index < mainFaders Then
            Call setDMXlevels(False, Index, newDMX)
            OutputMonitor.updateOM(False, Index, newDMX)
        End If
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub OutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutput.Click
        OutputMonitor.Show()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Navigate with newWindow True opens the help page in a separate browser window, not in a
        ' control on this form.
        Dim wb As WebBrowser = New WebBrowser
        wb.Navigate("http://help.example/docs/consoledocs.html", True)
    End Sub


    Public Sub FadeMusicCues()

        ' Crossfades two blocks of tbar without the bank offset: slots 0 to mainFaders-1 against
        ' the next mainFaders slots. The slider weights the second block, so 255 gives the second
        ' block and 0 the first. The result is scaled by gMaster from the last setDMXlevels call
        ' and written to dmxdata at the current offset. indx, afader, bfader, mix and DMXlevel are
        ' shared fields. Example: slider about 64 (0.25), a 200, b 0 and master 1 give 150.
        xFade = frmRun.sliderXfader.Value / 255
        Dim i As Short

        For i = 0 To mainFaders - 1
            indx = i + mainFaders

            afader = tbar(i)
            bfader = tbar(indx)
            mix = xFade * bfader + (1 - xFade) * afader
            DMXlevel = CShort(Int(gMaster * mix + 0.5))
            dmxdata(i + iOffset) = CByte(DMXlevel)
        Next

        Call USBDMXPro.sendDMXpro()

    End Sub

    Private Sub mnuLoadFaderInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadFaderInfo.Click
        ' Opens the picker in the program's system folder, and returns unless the dialog says OK
        ' and a file name was chosen.
        ofd1.InitialDirectory = sysDrive & sysDir
        ofd1.FileName = "FaderHeads_default"
        ofd1.Filter = "FaderHeads|faderH*.xml|All Files|*.xml"

        If ofd1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        If ofd1.FileName = Nothing Then Return

        loadFaderInfo(ofd1.FileName)

    End Sub


    Sub loadFaderInfo(ByVal FileName As String)
        ' DTD processing is prohibited, so a DOCTYPE makes XmlReader throw, and with no resolver
        ' no outside entity or file is fetched. ReadXml infers the schema and takes the root
        ' element's name as DataSetName, which is checked against Main_Fader_Settings, the root
        ' mnuSaveFaderInfo writes. Rows of the Fader table apply in file order: row m sets label
        ' m's text and its back and fore colours from ARGB integers.
        Dim dsFaderHeads As DataSet = New DataSet()
        Dim Fader_Settings As DataTable = New DataTable()
        Dim readerSettings As XmlReaderSettings = New XmlReaderSettings()
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(FileName, readerSettings)
            dsFaderHeads.ReadXml(reader)
        End Using
        Dim rFaderHeads As DataRow
        If dsFaderHeads.DataSetName <> "Main_Fader_Settings" Then
            MsgBox("Selected XML file is not valid for Main Fader settings")
            Exit Sub
        End If

        Dim m As Integer
        For m = 0 To dsFaderHeads.Tables("Fader").Rows.Count - 1
            rFaderHeads = dsFaderHeads.Tables("Fader").Rows(m)
            txtChanLabel(CShort(m)).Text = rFaderHeads.Item("Head")
            txtChanLabel(CShort(m)).BackColor = Color.FromArgb(CInt(rFaderHeads.Item("ColorB")))
            txtChanLabel(CShort(m)).ForeColor = Color.FromArgb(CInt(rFaderHeads.Item("ColorF")))
        Next

    End Sub

    Private Sub mnuSaveFaderInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveFaderInfo.Click
        sfd1.InitialDirectory = sysDrive & sysDir
        sfd1.FileName = "FaderHeads_default"
        sfd1.Filter = "FaderHeads|faderH*.xml|All Files|*.xml"

        If sfd1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Return
        If sfd1.FileName = Nothing Then Return


        ' Under the root Main_Fader_Settings, writes one Fader element per upper label with its
        ' index, head text and colours as ARGB integers, which is the shape loadFaderInfo reads. A
        ' Nothing encoding gives UTF-8, and only Cancel or an empty name stops the save.
        Dim writer As XmlTextWriter = New XmlTextWriter(sfd1.FileName, Nothing)
        Dim i As Integer
        writer.Formatting = Formatting.Indented
        writer.WriteStartDocument()
        writer.WriteStartElement("Main_Fader_Settings")

        For i = 0 To mainFaders - 1
            writer.WriteStartElement("Fader")
            writer.WriteElementString("F", CStr(i))
            writer.WriteElementString("Head", txtChanLabel(CShort(i)).Text)
            writer.WriteElementString("ColorB", txtChanLabel(CShort(i)).BackColor.ToArgb())
            writer.WriteElementString("ColorF", txtChanLabel(CShort(i)).ForeColor.ToArgb())
            writer.WriteEndElement()
        Next

        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()
    End Sub

    Private Sub txtChanLabel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChanLabel.MouseDoubleClick

        Dim ctl As TextBox
        Dim indx As Short

        ' Tag holds the control-array index set in drawMainForm. Yellow toggles to dim gray, and
        ' any other colour becomes yellow. Colours are compared through ToArgb because Color
        ' equality also compares names, so a named colour and an equal ARGB value would not match.
        ctl = CType(sender, TextBox)
        indx = CInt(ctl.Tag)

        If txtChanLabel(indx).ForeColor.ToArgb() = Color.Yellow.ToArgb() Then
            txtChanLabel(indx).ForeColor = Color.DimGray
            Exit Sub
        End If

        txtChanLabel(indx).ForeColor = Color.Yellow

    End Sub


End Class
