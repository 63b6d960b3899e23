' Drives the run form's eight submaster faders from cue rows in frmCueList.dgvCues, and builds an
' idle level set from a cue. Each header textbox's Tag holds a cue number. Pressing or scrolling a
' fader loads that cue's channel levels into the shared smCueValues. Scroll then mixes them into
' dmxdata against tbar, sends the buffer and refreshes the output monitor. loadSMheads fills those
' Tags, with the fader positions, mode boxes and colours, from an XML settings file. loadIdleCue
' overlays a channel range of a cue onto a copy of tbar in idleCueValues.
Imports System.IO
Imports System.IO.Ports

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO


Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right-clicking the seventh header opens the shared colour dialog and recolours the box. A
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Private Sub txtSM7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSM7.MouseDown
        If e.Button = MouseButtons.Right Then
            If clrDlg.ShowDialog = DialogResult.OK Then
                txtSM7.BackColor = clrDlg.Color
                ' GetBrightness is HSL lightness from 0 to 1, and above 0.4 the text turns black,
                ' otherwise white. For example, yellow (lightness 0.5) gets black text and navy
                ' (about 0.25) gets white.
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM7.ForeColor = Color.Black
                Else
                    txtSM7.ForeColor = Color.White
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same right-click recolouring for the eighth header.
    ''' </summary>
    Private Sub txtSM8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSM8.MouseDown
        If e.Button = MouseButtons.Right Then
            If clrDlg.ShowDialog = DialogResult.OK Then
                txtSM8.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness > 0.4 Then
                    txtSM8.ForeColor = Color.Black
                Else
                    txtSM8.ForeColor = Color.White
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True once the cue's channels are copied into idleCueValues.
    ''' </summary>
    Public Function loadIdleCue(sCueRow As String, iBeg As Short, iEnd As Short) As Boolean ' load new CUE to 512 list
        ' Any runtime error below, such as a channel column whose name is not a number, jumps to
        ' L0.
        On Error GoTo L0 ' Will occur if try to load column not listed in CueList
        Dim j As Short, i As Short, iRow As Short, cNum As String, x As Short, iCount As Short
        loadIdleCue = False
        If sCueRow = vbNullString Then GoTo LX
        ' idleCueValues starts as a copy of tbar, so channels outside iBeg..iEnd or absent from
        ' the cue keep their present level. The copy comes before the row lookup, so an unknown
        ' cue leaves idleCueValues equal to tbar and returns False.
        Array.Copy(tbar, idleCueValues, 512)
        iRow = findCueRow(sCueRow)
        If iRow < 0 Then GoTo LX
        ' Grid columns 0 to 3 are not channels. Each column from index 4 on is named by its
        ' 1-based channel number, so j counts the channel columns.
        j = frmCueList.dgvCues.ColumnCount - 4
        For x = 4 To j + 3 Step 1
            cNum = frmCueList.dgvCues.Columns(x).Name
            ' A column named "12" gives array index 11.
            i = CInt(cNum) - 1
            ' The inner loop only tests whether i lies in iBeg..iEnd inclusive. With iBeg 0 and
            ' iEnd 23, a channel-12 column is copied and a channel-40 column is skipped. If iBeg
            ' exceeds iEnd nothing is copied, yet the function still returns True.
            For idx As Short = iBeg To iEnd Step 1
                If idx = i Then
                    idleCueValues(i) = frmCueList.dgvCues.Item(x, iRow).Value
                    iCount += 1
                    ' Returns as soon as every channel column has matched, skipping the remaining
                    ' columns.
                    If iCount >= j Then loadIdleCue = True : GoTo LX
                    Exit For
                End If
            Next
        Next
        ' Reached when some channel columns fell outside the range, and the result is still True.
        loadIdleCue = True
LX:
        Exit Function
L0:
        ' The result is still False here, because it is only set True just before leaving through
        ' LX.
        lbHistory.Items.Add("Failed to loadIdleCue, " & Err.Description)
        Exit Function
    End Function
    ''' <summary>
    ''' Works like loadIdleCue but over the full 0..511 range and into smCueValues. It has no error
    ''' handler, so a non-numeric column name or a bad cell raises to the calling fader handler.
    ''' </summary>
    Public Function loadSMcueArray(sCueRow As String) As Boolean   ' load new CUE to 512 list
        Dim iChanCols As Short, i As Short, iRow As Short, cNum As String, idx As Short, x As Short, iCount As Short
        loadSMcueArray = False
        ' Clearing first means an unset tag or unknown cue leaves every level at zero. The Scroll
        ' handlers then change no channel.
        Array.Clear(smCueValues, 0, 512)
        If sCueRow = vbNullString Then GoTo LX
        iRow = findCueRow(sCueRow)
        If iRow < 0 Then GoTo LX
        iChanCols = frmCueList.dgvCues.ColumnCount - 4
        For x = 4 To iChanCols + 3 Step 1
            cNum = frmCueList.dgvCues.Columns(x).Name
            i = CInt(cNum) - 1
            For idx = 0 To 511 Step 1
                If idx = i Then
                    smCueValues(i) = frmCueList.dgvCues.Item(x, iRow).Value
                    iCount += 1
                    ' True only when every channel column maps to an index from 0 to 511. A column
                    ' named "513" never matches, so the function ends False even though the other
                    ' channels were loaded.
                    If iCount >= iChanCols Then
                        loadSMcueArray = True
                        GoTo LX
                    End If
                    Exit For
                End If
            Next
        Next
LX:
    End Function


    ''' <summary>
    ''' Pressing a fader loads its cue into the shared array before any movement, and each of the
    ''' eight handlers passes its own header's Tag.
    ''' </summary>
    Private Sub tbSubM1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM1.MouseDown
        loadSMcueArray(txtSM1.Tag)
    End Sub
    Private Sub tbSubM2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM2.MouseDown
        loadSMcueArray(txtSM2.Tag)
    End Sub
    Private Sub tbSubM3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM3.MouseDown
        loadSMcueArray(txtSM3.Tag)
    End Sub
    Private Sub tbSubM4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM4.MouseDown
        loadSMcueArray(txtSM4.Tag)
    End Sub
    Private Sub tbSubM5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM5.MouseDown
        loadSMcueArray(txtSM5.Tag)
    End Sub
    Private Sub tbSubM6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM6.MouseDown
        loadSMcueArray(txtSM6.Tag)
    End Sub
    Private Sub tbSubM7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM7.MouseDown
        loadSMcueArray(txtSM7.Tag)
    End Sub
    Private Sub tbSubM8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSubM8.MouseDown
        loadSMcueArray(txtSM8.Tag)
    End Sub
    ''' <summary>
    ''' smCueValues is shared by all eight faders and is filled with this fader's cue by its Scroll
    ''' as by its MouseDown: under Mono a press on the track steps the fader before the form's MouseDown.
    ''' </summary>
    Private Sub tbSubM1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM1.Scroll
        ' Mono repeats a step of a fader held down on its track from a timer thread; the step is
        ' handed to the form's own thread, where the program's forms and levels are.
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM1_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM1.Tag)
        Dim ratio As Single, ch As Short
        ' ratio is the fader position over 255, so 128 gives about 0.502. At 0 it keeps its
        ' default of 0.
        If tbSubM1.Value > 0 Then ratio = tbSubM1.Value / 255
        ch = 0
        Do While ch <= 511
            ' Channels at zero in the cue are skipped and keep whatever dmxdata already holds,
            ' whether from tbar or from another fader.
            If smCueValues(ch) > 0 Then
                ' There are three mixes. With chkSM checked, the scaled cue level replaces the
                ' output. Otherwise, with chkTP checked, the higher of it and tbar wins, and with
                ' neither checked the lower wins. For cue 200, fader 128 and tbar 150, these give
                ' 100.4, 150 and 100.4.
                If chkSM1.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP1.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    ' With the fader at 0 this branch drives cue channels to 0, the chkSM branch
                    ' does the same, and the chkTP branch leaves them at tbar.
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        ' The whole 512-channel buffer goes out once after the loop, then the output monitor is
        ' refreshed.
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Same as tbSubM1_Scroll, using fader 2's tag, position and mode boxes.
    ''' </summary>
    Private Sub tbSubM2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM2.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM2_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM2.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM2.Value > 0 Then ratio = tbSubM2.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM2.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP2.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 3 version of the same mix, reading txtSM3, chkSM3 and chkTP3.
    ''' </summary>
    Private Sub tbSubM3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM3.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM3_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM3.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM3.Value > 0 Then ratio = tbSubM3.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM3.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP3.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 4 version of the same mix.
    ''' </summary>
    Private Sub tbSubM4_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM4.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM4_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM4.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM4.Value > 0 Then ratio = tbSubM4.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM4.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP4.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 5 version of the same mix.
    ''' </summary>
    Private Sub tbSubM5_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM5.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM5_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM5.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM5.Value > 0 Then ratio = tbSubM5.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM5.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP5.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 6 version of the same mix.
    ''' </summary>
    Private Sub tbSubM6_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM6.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM6_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM6.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM6.Value > 0 Then ratio = tbSubM6.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM6.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP6.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 7 version of the same mix.
    ''' </summary>
    Private Sub tbSubM7_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM7.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM7_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM7.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM7.Value > 0 Then ratio = tbSubM7.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM7.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP7.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Fader 8 version, and like the others it overwrites only the channels its cue uses.
    ''' </summary>
    Private Sub tbSubM8_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSubM8.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbSubM8_Scroll), sender, e) : Exit Sub
        loadSMcueArray(txtSM8.Tag)
        Dim ratio As Single, ch As Short
        If tbSubM8.Value > 0 Then ratio = tbSubM8.Value / 255
        ch = 0
        Do While ch <= 511
            If smCueValues(ch) > 0 Then
                If chkSM8.Checked Then
                    dmxdata(ch) = ratio * smCueValues(ch)
                ElseIf chkTP8.Checked Then
                    dmxdata(ch) = Math.Max(ratio * smCueValues(ch), tbar(ch))
                Else
                    dmxdata(ch) = Math.Min(ratio * smCueValues(ch), tbar(ch))
                End If
            End If
            ch = ch + 1
        Loop
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub
    ''' <summary>
    ''' Lets the user pick a settings file in the system folder, and the load itself happens in
    ''' loadSMheads. Both filter entries show only XML files, the first narrowed to names starting
    ''' with subMHeads.
    ''' </summary>
    Private Sub btnLoadSMh_Click(sender As System.Object, e As System.EventArgs) Handles btnLoadSMh.Click
        '// load SubMaster Headers from file
        ofd_SMh.InitialDirectory = sysDrive & sysDir
        ofd_SMh.FileName = "subMHeads"
        ofd_SMh.Filter = "subMHeads|subMHeads*.xml|All Files|*.xml"
        If ofd_SMh.ShowDialog() = DialogResult.OK Then loadSMheads(ofd_SMh.FileName)
    End Sub
    ''' <summary>
    ''' "default" stands for subMHeads_default.xml in the system folder.
    ''' </summary>
    Public Sub loadSMheads(Optional fileName As String = "default")
        If fileName = "default" Then fileName = sysDrive & sysDir & "subMHeads_default.xml"
        Dim nRow As DataRow
        Dim dsSubs As New DataSet
        ' ReadXml runs before any error handler, so a missing or malformed file raises to the
        ' caller.
        dsSubs.ReadXml(fileName)
        ' The XML root element name becomes DataSetName, so any other root is rejected before a
        ' control is touched.
        If dsSubs.DataSetName <> "SubMaster_Settings" Then
            MsgBox("Selected XML file is not valid for SubMaster Headings")
            Exit Sub
        End If
        ' From here on, a failing assignment is skipped and loading goes on. Examples are a
        ' missing column, a null cell or a DMX value outside the fader's range, so a partial file
        ' still loads what it can.
        On Error Resume Next
        ' Rows are positional: rows 0 to 7 are faders 1 to 8, rows 8 to 12 are the five txtIC
        ' boxes, and later rows are ignored.
        For ir As Integer = 0 To dsSubs.Tables("SM").Rows.Count - 1
            nRow = dsSubs.Tables("SM").Rows(ir)
            Select Case ir
                Case 0
                    Me.txtSM1.Text = nRow.Item("Head")
                    ' This Tag holds the cue number that loadSMcueArray passes to findCueRow
                    ' whenever this fader is pressed or moved.
                    Me.txtSM1.Tag = nRow.Item("CueNum")
                    ' ColorB and ColorF hold packed ARGB integers for Color.FromArgb.
                    Me.txtSM1.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM1.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    ' DMX sets the fader position, which the Scroll handlers divide by 255.
                    Me.tbSubM1.Value = nRow.Item("DMX")
                    ' Indy and Precedence hold CheckState numbers: 0 unchecked, 1 checked, 2
                    ' indeterminate. Indy sets chkSM, the replace mix, and Precedence sets chkTP,
                    ' the higher-of mix.
                    Me.chkSM1.CheckState = nRow.Item("Indy")
                    Me.chkTP1.CheckState = nRow.Item("Precedence")
                Case 1
                    Me.txtSM2.Text = nRow.Item("Head")
                    Me.txtSM2.Tag = nRow.Item("CueNum")
                    Me.txtSM2.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM2.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM2.Value = nRow.Item("DMX")
                    Me.chkSM2.CheckState = nRow.Item("Indy")
                    Me.chkTP2.CheckState = nRow.Item("Precedence")
                Case 2
                    Me.txtSM3.Text = nRow.Item("Head")
                    Me.txtSM3.Tag = nRow.Item("CueNum")
                    Me.txtSM3.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM3.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM3.Value = nRow.Item("DMX")
                    Me.chkSM3.CheckState = nRow.Item("Indy")
                    Me.chkTP3.CheckState = nRow.Item("Precedence")
                Case 3
                    Me.txtSM4.Text = nRow.Item("Head")
                    Me.txtSM4.Tag = nRow.Item("CueNum")
                    Me.txtSM4.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM4.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM4.Value = nRow.Item("DMX")
                    Me.chkSM4.CheckState = nRow.Item("Indy")
                    Me.chkTP4.CheckState = nRow.Item("Precedence")
                Case 4
                    Me.txtSM5.Text = nRow.Item("Head")
                    Me.txtSM5.Tag = nRow.Item("CueNum")
                    Me.txtSM5.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM5.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM5.Value = nRow.Item("DMX")
                    Me.chkSM5.CheckState = nRow.Item("Indy")
                    Me.chkTP5.CheckState = nRow.Item("Precedence")
                Case 5
                    Me.txtSM6.Text = nRow.Item("Head")
                    Me.txtSM6.Tag = nRow.Item("CueNum")
                    Me.txtSM6.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM6.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM6.Value = nRow.Item("DMX")
                    Me.chkSM6.CheckState = nRow.Item("Indy")
                    Me.chkTP6.CheckState = nRow.Item("Precedence")
                Case 6
                    Me.txtSM7.Text = nRow.Item("Head")
                    Me.txtSM7.Tag = nRow.Item("CueNum")
                    Me.txtSM7.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM7.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM7.Value = nRow.Item("DMX")
                    Me.chkSM7.CheckState = nRow.Item("Indy")
                    Me.chkTP7.CheckState = nRow.Item("Precedence")
                Case 7
                    Me.txtSM8.Text = nRow.Item("Head")
                    Me.txtSM8.Tag = nRow.Item("CueNum")
                    Me.txtSM8.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtSM8.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                    Me.tbSubM8.Value = nRow.Item("DMX")
                    Me.chkSM8.CheckState = nRow.Item("Indy")
                    Me.chkTP8.CheckState = nRow.Item("Precedence")
                ' Rows 8 to 12 set only text, tag and colours, since no fader or mode box is
                ' paired with the txtIC boxes here.
                Case 8
                    Me.txtIC1.Text = nRow.Item("Head")
                    Me.txtIC1.Tag = nRow.Item("CueNum")
                    Me.txtIC1.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtIC1.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                Case 9
                    Me.txtIC2.Text = nRow.Item("Head")
                    Me.txtIC2.Tag = nRow.Item("CueNum")
                    Me.txtIC2.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtIC2.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                Case 10
                    Me.txtIC3.Text = nRow.Item("Head")
                    Me.txtIC3.Tag = nRow.Item("CueNum")
                    Me.txtIC3.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtIC3.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                Case 11
                    Me.txtIC4.Text = nRow.Item("Head")
                    Me.txtIC4.Tag = nRow.Item("CueNum")
                    Me.txtIC4.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtIC4.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
                Case 12
                    Me.txtIC5.Text = nRow.Item("Head")
                    Me.txtIC5.Tag = nRow.Item("CueNum")
                    Me.txtIC5.BackColor = Color.FromArgb(nRow.Item("ColorB"))
                    Me.txtIC5.ForeColor = Color.FromArgb(nRow.Item("ColorF"))
            End Select
        Next
    End Sub
End Class
