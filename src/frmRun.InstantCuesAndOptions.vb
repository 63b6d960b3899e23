' Runs the five instant-cue slots and the option, audio-input and patch-grid handlers of the run
' form. A double-click on a slot copies the cue selected in the cue list, a right-click colours
' the slot, and the slot's button loads that cue into tbar, scales it by gMaster into dmxdata,
' sends it and refreshes the faders and output monitor. saveOptions and getOptions write and read
' the same flat XML file, which holds the slots, channel ranges and idle cues. The audio handlers
' keep m_nCurrInputDevice and m_nCurrInputChannel in step with the two combos. Edits in the patch
' and three-cue grids are checked or written back to the cue list.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Timers
Imports System.Console
Imports System.IO.Ports
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data
Imports System.DirectoryServices
Imports System.Threading.Thread

Partial Friend Class frmRun
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Copies the cue selected in the cue list into slot 1. Column 0 gives the cue number and
    ''' column 3 gives its name, so cue 12 named Intro shows "12-Intro", while Tag holds only "12",
    ''' the key btnIC1 loads. Nothing changes when the cue list is hidden or has no valid current
    ''' row.
    ''' </summary>
    Private Sub txtIC1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC1.MouseDoubleClick

        Dim cueNum As String
        Dim cueName As String


        If Not frmCueList.Visible Then Exit Sub

        ' A current row of -1, or one past the last row, would make the Item lookups below throw,
        ' so both are refused first.
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        cueNum = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueName = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)

        txtIC1.Text = cueNum & "-" & cueName
        txtIC1.Tag = cueNum
        ToolTip1.SetToolTip(txtIC1, "Cue-" & cueName)

    End Sub
	
	''' <summary>
	''' A right-click picks the slot's back colour. The text turns black when the colour's HSL
	''' brightness is above 0.4 and white otherwise, so pure red (brightness 0.5) gets black text
	''' and navy (about 0.25) gets white. A cancelled dialog leaves both colours as they were.
	''' </summary>
	Private Sub txtIC1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC1.MouseDown
		
		If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtIC1.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness() > 0.4 Then
                    txtIC1.ForeColor = Color.Black
                Else
                    txtIC1.ForeColor = Color.White
                End If
            End If
			
		End If
		
	End Sub
	
    ''' <summary>
    ''' Loads the cue whose number is in slot 1's Tag and outputs it. When loadSMcueArray returns
    ''' False, the levels, the output and the display stay untouched.
    ''' </summary>
    Private Sub btnIC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIC1.Click
        ' The up-downs hold 1-based channel numbers, and subtracting 1 gives array indexes, so
        ' channels 1 to 24 become indexes 0 to 23.
        Dim mbeg As Short = numUDMbeg.Value - 1
        Dim mend As Short = numUDMend.Value - 1
        Dim n As Short

        If loadSMcueArray(txtIC1.Tag) Then

            ' The current 512 levels go to tbarBU before tbar is overwritten with the cue.
            ' Swapping these two copies would back up the cue instead of the levels it replaces.
            Array.Copy(tbar, tbarBU, 512)
            Array.Copy(smCueValues, tbar, 512)
            'load the display faders
            For n = mbeg To mend
                ' Only channels in the master range are scaled into dmxdata, and the others keep
                ' their last output. CByte rounds, so a level of 200 at a gMaster of 0.75 sends
                ' 150, and any product outside 0 to 255 throws an OverflowException.
                dmxdata(n) = CByte(tbar(n) * gMaster)
            Next
            ' rollBack gets the same index range after dmxdata is filled. The frame is then sent,
            ' and the faders and output monitor are refreshed over all 512 channels.
            rollBack(mbeg, mend)
            USBDMXPro.sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)

        End If

    End Sub

    ''' <summary>
    ''' Takes the same steps as slot 1's double-click, writing to the second box; the Tag set here
    ''' is what btnIC2 loads.
    ''' </summary>
    Private Sub txtIC2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC2.MouseDoubleClick

        Dim cueNum As String
        Dim cueName As String


        If Not frmCueList.Visible Then Exit Sub

        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        cueNum = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueName = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)

        txtIC2.Text = cueNum & "-" & cueName
        txtIC2.Tag = cueNum
        ToolTip1.SetToolTip(txtIC2, "Cue-" & cueName)

    End Sub

    ''' <summary>
    ''' Picks slot 2's colour, with the same 0.4 brightness split between black and white text.
    ''' </summary>
    Private Sub txtIC2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC2.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtIC2.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness() > 0.4 Then
                    txtIC2.ForeColor = Color.Black
                Else
                    txtIC2.ForeColor = Color.White
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Outputs slot 2's cue in the same order as slot 1: backup, copy, scale, rollBack, send and
    ''' refresh.
    ''' </summary>
    Private Sub btnIC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIC2.Click

        Dim mbeg As Short = numUDMbeg.Value - 1
        Dim mend As Short = numUDMend.Value - 1
        Dim n As Short

        If loadSMcueArray(txtIC2.Tag) Then
            Array.Copy(tbar, tbarBU, 512)
            Array.Copy(smCueValues, tbar, 512)
            'load the display faders
            For n = mbeg To mend
                dmxdata(n) = CByte(tbar(n) * gMaster)
            Next
            rollBack(mbeg, mend)
            USBDMXPro.sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)
        End If

    End Sub

    ''' <summary>
    ''' Fills slot 3 from the cue-list selection, under the same visibility and row checks.
    ''' </summary>
    Private Sub txtIC3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC3.MouseDoubleClick

        Dim cueNum As String
        Dim cueName As String


        If Not frmCueList.Visible Then Exit Sub

        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        cueNum = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueName = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)

        txtIC3.Text = cueNum & "-" & cueName
        txtIC3.Tag = cueNum
        ToolTip1.SetToolTip(txtIC3, "Cue-" & cueName)

    End Sub

    ''' <summary>
    ''' Picks slot 3's colour; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub txtIC3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC3.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtIC3.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness() > 0.4 Then
                    txtIC3.ForeColor = Color.Black
                Else
                    txtIC3.ForeColor = Color.White
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Outputs slot 3's cue; only the master channel range reaches dmxdata.
    ''' </summary>
    Private Sub btnIC3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIC3.Click

        Dim mbeg As Short = numUDMbeg.Value - 1
        Dim mend As Short = numUDMend.Value - 1
        Dim n As Short

        If loadSMcueArray(txtIC3.Tag) Then
            Array.Copy(tbar, tbarBU, 512)
            Array.Copy(smCueValues, tbar, 512)
            'load the display faders
            For n = mbeg To mend
                dmxdata(n) = CByte(tbar(n) * gMaster)
            Next
            rollBack(mbeg, mend)
            USBDMXPro.sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)
        End If

    End Sub

    ''' <summary>
    ''' Fills slot 4 from the cue-list selection, so its Tag holds the cue number and its text holds
    ''' number and name.
    ''' </summary>
    Private Sub txtIC4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC4.MouseDoubleClick

        Dim cueNum As String
        Dim cueName As String


        If Not frmCueList.Visible Then Exit Sub

        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        cueNum = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueName = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)

        txtIC4.Text = cueNum & "-" & cueName
        txtIC4.Tag = cueNum
        ToolTip1.SetToolTip(txtIC4, "Cue-" & cueName)

    End Sub

    ''' <summary>
    ''' Picks slot 4's colour, with text contrast chosen from the colour's brightness.
    ''' </summary>
    Private Sub txtIC4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC4.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtIC4.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness() > 0.4 Then
                    txtIC4.ForeColor = Color.Black
                Else
                    txtIC4.ForeColor = Color.White
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Outputs slot 4's cue after backing up the current levels into tbarBU.
    ''' </summary>
    Private Sub btnIC4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIC4.Click

        Dim mbeg As Short = numUDMbeg.Value - 1
        Dim mend As Short = numUDMend.Value - 1
        Dim n As Short

        If loadSMcueArray(txtIC4.Tag) Then
            Array.Copy(tbar, tbarBU, 512)
            Array.Copy(smCueValues, tbar, 512)
            'load the display faders
            For n = mbeg To mend
                dmxdata(n) = CByte(tbar(n) * gMaster)
            Next
            rollBack(mbeg, mend)
            USBDMXPro.sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)
        End If

    End Sub

    ''' <summary>
    ''' Fills slot 5 from the cue-list selection, so its Tag holds the number btnIC5 loads.
    ''' </summary>
    Private Sub txtIC5_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC5.MouseDoubleClick

        Dim cueNum As String
        Dim cueName As String


        If Not frmCueList.Visible Then Exit Sub

        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        cueNum = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueName = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)

        txtIC5.Text = cueNum & "-" & cueName
        txtIC5.Tag = cueNum
        ToolTip1.SetToolTip(txtIC5, "Cue-" & cueName)

    End Sub

    ''' <summary>
    ''' Picks slot 5's colour, using the same brightness rule as the other slots.
    ''' </summary>
    Private Sub txtIC5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIC5.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            If clrDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtIC5.BackColor = clrDlg.Color
                If clrDlg.Color.GetBrightness() > 0.4 Then
                    txtIC5.ForeColor = Color.Black
                Else
                    txtIC5.ForeColor = Color.White
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Outputs slot 5's cue, scaled by gMaster over the master channel range.
    ''' </summary>
    Private Sub btnIC5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIC5.Click

        Dim mbeg As Short = numUDMbeg.Value - 1
        Dim mend As Short = numUDMend.Value - 1
        Dim n As Short

        If loadSMcueArray(txtIC5.Tag) Then
            Array.Copy(tbar, tbarBU, 512)
            Array.Copy(smCueValues, tbar, 512)
            ' In this slot rollBack runs right after tbar takes the cue and before dmxdata is
            ' filled from it, whereas the other four slots call it after the fill.
            rollBack(mbeg, mend)
            'load the display faders
            For n = mbeg To mend
                dmxdata(n) = CByte(tbar(n) * gMaster)
            Next

            USBDMXPro.sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)

        End If

    End Sub

    ''' <summary>
    ''' A different domain reruns findComputers, so the computer list follows the selection.
    ''' </summary>
    Private Sub cboDomains_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDomains.SelectedIndexChanged
        findComputers()
    End Sub

    ''' <summary>
    ''' Writes every option as one flat element under a single root, replacing any earlier file. The
    ''' element names are the keys getOptions reads back, so a rename has to be made in both places.
    ''' Each instant-cue slot keeps both its shown text and its Tag, since the buttons load only the
    ''' Tag.
    ''' </summary>
    Public Sub saveOptions()
        ' sysDir is joined to the file name with no separator added, so it has to end in one.
        Dim filePath As String = sysDrive & sysDir & "belvelioLC_Options.xml"
        ' Passing Nothing as the encoding gives UTF-8 output.
        Dim writer As XmlTextWriter = New XmlTextWriter(filePath, Nothing)
        writer.Formatting = Formatting.Indented

        writer.WriteStartDocument()
        writer.WriteStartElement("belvelioLC_Options")

        writer.WriteElementString("comPort", PortNumber)
        writer.WriteElementString("BegChannel", numUDBeg.Value)
        writer.WriteElementString("EndChannel", numUDend.Value)
        writer.WriteElementString("CeilingDMX", numUDCeiling.Value)
        writer.WriteElementString("FloorDMX", numUDfloor.Value)

        writer.WriteElementString("ChaseCue1", txtCue1.Text)
        writer.WriteElementString("ChaseCue2", txtCue2.Text)
        writer.WriteElementString("ChaseCue3", txtCue3.Text)
        writer.WriteElementString("ChaseCue4", txtCue4.Text)

        writer.WriteElementString("InstCue1Head", txtIC1.Text)
        writer.WriteElementString("InstCue2Head", txtIC2.Text)
        writer.WriteElementString("InstCue3Head", txtIC3.Text)
        writer.WriteElementString("InstCue4Head", txtIC4.Text)
        writer.WriteElementString("InstCue5Head", txtIC5.Text)

        ' Tag is an Object and becomes the element text by implicit conversion, the same way the
        ' numeric Value properties above do.
        writer.WriteElementString("InstCue1Tag", txtIC1.Tag)
        writer.WriteElementString("InstCue2Tag", txtIC2.Tag)
        writer.WriteElementString("InstCue3Tag", txtIC3.Tag)
        writer.WriteElementString("InstCue4Tag", txtIC4.Tag)
        writer.WriteElementString("InstCue5Tag", txtIC5.Tag)

        writer.WriteElementString("Faders16", numUDsetAll.Value)
        writer.WriteElementString("gMaster", GMfader.Value)

        writer.WriteElementString("MicGain", tbVolIn.Value)
        writer.WriteElementString("MicSensitivity", tbMicSntvty.Value)

        writer.WriteElementString("MasterFirstChan", numUDMbeg.Value)
        writer.WriteElementString("MasterLastChan", numUDMend.Value)
        writer.WriteElementString("MasterIdleCue", txtIdleCue.Text)
        writer.WriteElementString("ChaseIdleCue", txtIdleCcue.Text)

        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()

        MsgBox("Option settings saved")

    End Sub

    ''' <summary>
    ''' Reads the options file back into the controls and PortNumber, then asks the cue list to fill
    ''' cueFaders. DataSet.ReadXml infers the root element, whose children are all simple, as one
    ''' table named after it, with one column per element. Rows(0) therefore holds the whole record.
    ''' </summary>
    Public Sub getOptions()

        Dim optionSettings As DataRow
        Dim ds As DataSet
        Dim filePath As String = sysDrive & sysDir & "belvelioLC_Options.xml"

        ds = New DataSet

        ' A missing file makes ReadXml throw. A missing element leaves no column, so its Item
        ' lookup throws, and nothing is given a default.
        ds.ReadXml(filePath)
        optionSettings = ds.Tables("belvelioLC_Options").Rows(0)

        PortNumber = optionSettings.Item("ComPort")

        ' Values come back as strings and convert on assignment. A value outside a control's
        ' Minimum to Maximum makes the Value setter throw ArgumentOutOfRangeException, and the
        ' settings after it stay unread.
        numUDBeg.Value = optionSettings.Item("BegChannel")
        numUDend.Value = optionSettings.Item("EndChannel")
        numUDCeiling.Value = CShort(optionSettings.Item("CeilingDMX"))
        numUDfloor.Value = CShort(optionSettings.Item("FloorDMX"))

        txtCue1.Text = optionSettings.Item("ChaseCue1")
        txtCue2.Text = optionSettings.Item("ChaseCue2")
        txtCue3.Text = optionSettings.Item("ChaseCue3")
        txtCue4.Text = optionSettings.Item("ChaseCue4")

        txtIC1.Text = optionSettings.Item("InstCue1Head")
        txtIC2.Text = optionSettings.Item("InstCue2Head")
        txtIC3.Text = optionSettings.Item("InstCue3Head")
        txtIC4.Text = optionSettings.Item("InstCue4Head")
        txtIC5.Text = optionSettings.Item("InstCue5Head")

        ' The Tags come back as strings, the same form the double-click handlers store, so the
        ' buttons work right after loading.
        txtIC1.Tag = optionSettings.Item("InstCue1Tag")
        txtIC2.Tag = optionSettings.Item("InstCue2Tag")
        txtIC3.Tag = optionSettings.Item("InstCue3Tag")
        txtIC4.Tag = optionSettings.Item("InstCue4Tag")
        txtIC5.Tag = optionSettings.Item("InstCue5Tag")

        numUDsetAll.Value = optionSettings.Item("Faders16")
        GMfader.Value = CSng(optionSettings.Item("gMaster"))

        tbVolIn.Value = CShort(optionSettings.Item("MicGain"))
        tbMicSntvty.Value = CShort(optionSettings.Item("MicSensitivity"))

        numUDMbeg.Value = CShort(optionSettings.Item("MasterFirstChan"))
        numUDMend.Value = CShort(optionSettings.Item("MasterLastChan"))
        ' The idle cues are cue numbers, such as 20.1, and read back as saved.
        txtIdleCue.Text = optionSettings.Item("MasterIdleCue")
        txtIdleCcue.Text = optionSettings.Item("ChaseIdleCue")

        ' The loaded values now live in the controls, so the DataSet is no longer needed.
        ds.Dispose()
        optionSettings = Nothing

        'get cueFaders for save
        frmCueList.getCueFaders(cueFaders)

    End Sub

    ''' <summary>
    ''' Saves on button press; saveOptions shows the confirmation itself.
    ''' </summary>
    Private Sub btnSaveKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveKeys.Click

        saveOptions()

    End Sub

    ''' <summary>
    ''' Refills the line combo with the channel descriptions of m_nCurrInputDevice, then selects
    ''' that device's default channel. Setting SelectedIndex raises cboLine_SelectedIndexChanged,
    ''' which stores the same index and writes it back as the default.
    ''' </summary>
    Private Sub UpdateInputCombos()

        ' Fill 'line' combo
        Dim nInputsCount As Short
        ' Clearing first stops the lines of an earlier device from staying in the list.
        cboLine.Items.Clear()

        ' Get current device's number of input channels
        nInputsCount = asr.GetInputDeviceChannelsCount(m_nCurrInputDevice)

        ' Add inputs names to 'line' combo
        Dim i As Short
        For i = 0 To nInputsCount - 1 Step 1
            Dim sInputDesc As String
            sInputDesc = asr.GetInputDeviceChannelDesc(m_nCurrInputDevice, i)
            cboLine.Items.Add(sInputDesc)
        Next i

        ' Get and select line default
        m_nCurrInputChannel = asr.GetInputDeviceChannelDefault(m_nCurrInputDevice)
        ' The default index has to fall within the added items, or be -1, or the assignment
        ' throws.
        cboLine.SelectedIndex = m_nCurrInputChannel

    End Sub

    ''' <summary>
    ''' The value label shows only while the mouse is held on the gain bar; MouseUp hides it again.
    ''' </summary>
    Private Sub tbVolIn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbVolIn.MouseDown

        lblMicSensitive.Visible = True

    End Sub

    Private Sub tbVolIn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbVolIn.MouseUp

        lblMicSensitive.Visible = False

    End Sub

    ''' <summary>
    ''' When raised off the UI thread, the handler re-posts itself with BeginInvoke and returns, so
    ''' the label is only changed on the thread that owns it.
    ''' </summary>
    Private Sub tbVolIn_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolIn.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbVolIn_Scroll), sender, e) : Exit Sub
        ' The label shows tenths, so a bar value of 57 reads 5.7.
        lblMicSensitive.Text = Math.Round(tbVolIn.Value / 10, 1)
    End Sub

    ''' <summary>
    ''' Switches the recorder to the chosen device and rebuilds the line list for it. On failure the
    ''' previous index is put back, which raises this event again and asks the recorder to reselect
    ''' the old device.
    ''' </summary>
    Private Sub cboDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDevice.SelectedIndexChanged

        Dim nCurSel As Short
        Dim enErr As AudioSoundRecorder.enumErrorCodes

        ' Set new device
        nCurSel = Fix(cboDevice.SelectedIndex)
        enErr = asr.RecorderChangeInputDevice(nCurSel)

        If enErr = AudioSoundRecorder.enumErrorCodes.enNOERROR Then
            ' Update UI
            m_nCurrInputDevice = Fix(cboDevice.SelectedIndex)
            UpdateInputCombos()
        Else
            System.Windows.Forms.MessageBox.Show("The selected device is not accessible")
            cboDevice.SelectedIndex = m_nCurrInputDevice
        End If

    End Sub


    ''' <summary>
    ''' Stores the chosen line and makes it the current device's default channel, so
    ''' UpdateInputCombos selects it the next time it runs for that device.
    ''' </summary>
    Private Sub cboLine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLine.SelectedIndexChanged
        Dim enErr As AudioSoundRecorder.enumErrorCodes

        ' Set new line
        m_nCurrInputChannel = Fix(cboLine.SelectedIndex)
        enErr = asr.SetInputDeviceChannelDefault(m_nCurrInputDevice, m_nCurrInputChannel)
        If enErr = AudioSoundRecorder.enumErrorCodes.enNOERROR Then
        End If
    End Sub

    ''' <summary>
    ''' Creates a horizontal bar graph on this form. Top, width and height come from the given
    ''' label, and the left edge comes from nLeftPosition. The range is 0 to 100 and automatic drop
    ''' is off. The settings are read, changed and written back, so the rest keep their current
    ''' values, and the caller keeps the returned handle to address the bar.
    ''' </summary>
    Private Function CreateSpectrumBand(ByVal ctrlPosition As System.Windows.Forms.Label, ByVal nLeftPosition As Integer) As IntPtr
        ' Create spectrum band
        Dim spectrumBand As IntPtr

        spectrumBand = asr.GraphicBarsManager.Create(Me.Handle, nLeftPosition, ctrlPosition.Top, ctrlPosition.Width, ctrlPosition.Height)
        asr.GraphicBarsManager.SetRange(spectrumBand, 0, 100)
        Dim gbs As AudioSoundRecorder.GRAPHIC_BAR_SETTINGS = New AudioSoundRecorder.GRAPHIC_BAR_SETTINGS()
        asr.GraphicBarsManager.GetGraphicalSettings(spectrumBand, gbs)
        gbs.bAutomaticDrop = False
        gbs.nOrientation = AudioSoundRecorder.enumGraphicBarOrientations.enHORIZONTAL_BAR
        asr.GraphicBarsManager.SetGraphicalSettings(spectrumBand, gbs)
        Return spectrumBand

    End Function

    ''' <summary>
    ''' On leaving a cell of the fader patch, an empty value becomes 0, and a value above 511 or
    ''' below 0 is reset to 0, so 600 becomes 0 while 511 stays. The header row, column 2 and the
    ''' grid's new row are left alone.
    ''' </summary>
    Private Sub dgvFaderPatch_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFaderPatch.CellLeave

        ' Or and OrElse share a precedence and run left to right, so a RowIndex of -1 ends the
        ' test before Rows(e.RowIndex) is read.
        If e.RowIndex < 0 Or e.ColumnIndex = 2 OrElse dgvFaderPatch.Rows(e.RowIndex).IsNewRow Then Exit Sub
        ' So is a row with neither fader nor channel, as Mono makes of the new row when it is entered.
        If IsDBNull(dgvFaderPatch("Fader", e.RowIndex).Value) And IsDBNull(dgvFaderPatch("Chan", e.RowIndex).Value) Then Exit Sub

        If IsDBNull(dgvFaderPatch.Item(e.ColumnIndex, e.RowIndex).Value) Then
            dgvFaderPatch.Item(e.ColumnIndex, e.RowIndex).Value = 0
        End If

        ' The comparison on the Object value is late bound; 0 to 511 is a zero-based range of 512
        ' channels.
        If dgvFaderPatch.Item(e.ColumnIndex, e.RowIndex).Value > 511 Or dgvFaderPatch.Item(e.ColumnIndex, e.RowIndex).Value < 0 Then
            dgvFaderPatch.Item(e.ColumnIndex, e.RowIndex).Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Only columns 0 and 1 get a message. Handling this event at all replaces the grid's default
    ''' error dialog for every column.
    ''' </summary>
    Private Sub dgvFaderPatch_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvFaderPatch.DataError

        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then MsgBox("Enter a number between 0-511")

    End Sub

    Private Sub dgvFaderPatch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFaderPatch.MouseDown
        ' Mono's grid, left to add the table row of its new row itself, adds two and ties the next row
        ' typed to none; a press on the new row adds the table row first, and the press lands on it.
        If dgvFaderPatch.HitTest(e.X, e.Y).RowIndex = dgvFaderPatch.NewRowIndex Then dsPatchxml.Tables("Patch").Rows.Add()
    End Sub

    ''' <summary>
    ''' Runs for every command key on the form and returns the base result, so the key is still
    ''' processed as usual after the row is added. keyData carries modifiers, so Shift+Tab or
    ''' Ctrl+Down does not match.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' So does a key that moves from the grid's last row into its new row (Down, Enter, Tab from the
        ' last cell), before the grid or its cell editor moves: it lands on that table row.
        If dgvFaderPatch.ContainsFocus AndAlso dgvFaderPatch.CurrentCellAddress.Y = dgvFaderPatch.NewRowIndex - 1 AndAlso (keyData = Keys.Down Or keyData = Keys.Enter Or (keyData = Keys.Tab And dgvFaderPatch.CurrentCellAddress.X = dgvFaderPatch.ColumnCount - 1)) Then dsPatchxml.Tables("Patch").Rows.Add()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' A checked box shows red text and an unchecked one shows pale green.
    ''' </summary>
    Private Sub chkBankAhot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBankAhot.CheckedChanged
        If chkBankAhot.Checked = True Then
            chkBankAhot.ForeColor = Color.Red
        Else
            chkBankAhot.ForeColor = Color.PaleGreen
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking column 5 of any row but the first copies that row's cCueName into the
    ''' ShowName cell of the matching cue-list row.
    ''' </summary>
    Private Sub dgv3Cues_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv3Cues.MouseDoubleClick

        Dim iRow As Short = dgv3Cues.CurrentCell.RowIndex

        If iRow > 0 Then
            Dim iCol As Short = dgv3Cues.CurrentCell.ColumnIndex

            If iCol = 5 Then  'Change cue comment  'edit previous cue
                ' The cue number and the new name come from the clicked row. iCueRow is a
                ' form-level field, not a local.
                iCueRow = findCueRow(dgv3Cues("Cue", iRow).Value)
                ' A negative row from findCueRow means the cue is not in the list, and then no
                ' write is made.
                If iCueRow >= 0 Then frmCueList.dgvCues.Item("ShowName", iCueRow).Value = dgv3Cues.Item("cCueName", iRow).Value
                MsgBox("Cue Name updated")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Row 2 of dgv3Cues holds the cue whose fade this up-down edits. Each change is written to
    ''' that cue's Fade cell in the cue list, and nothing is written when findCueRow finds no row.
    ''' </summary>
    Private Sub NumUpDownFadeB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUpDownFadeB.ValueChanged

        Dim iRow As Short

        'update playlist
        iRow = findCueRow(CStr(dgv3Cues.Item("Cue", 2).Value))
        If iRow >= 0 Then frmCueList.dgvCues.Item("Fade", iRow).Value = NumUpDownFadeB.Value


    End Sub

    ''' <summary>
    ''' Does the same for the hold time, writing to the Hold cell of the cue in row 2.
    ''' </summary>
    Private Sub NumUpDownHoldB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUpDownHoldB.ValueChanged

        Dim iRow As Short

        'update playlist
        iRow = findCueRow(CStr(dgv3Cues.Item("Cue", 2).Value))
        If iRow >= 0 Then frmCueList.dgvCues.Item("Hold", iRow).Value = NumUpDownHoldB.Value


    End Sub

 
End Class
