Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Private Sub txtChanLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChanLabel.MouseDown
		Dim txtBox As TextBox
		Dim index As Short
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			txtBox = sender
			' Each label's Tag holds its own index in txtChanLabel.
			index = CInt(txtBox.Tag)
			If frmRun.clrDlg.ShowDialog() = DialogResult.OK Then
				Me.txtChanLabel(index).BackColor = frmRun.clrDlg.Color
				Dim clrWork As Color = frmRun.clrDlg.Color

				' GetBrightness runs from 0 to 1. Light backgrounds above 0.4 get black text and
				' darker ones get white, so the label stays readable.
				If (clrWork.GetBrightness > 0.4) Then
					Me.txtChanLabel(index).ForeColor = Color.Black
				Else
					Me.txtChanLabel(index).ForeColor = Color.White
				End If
			End If
		End If
	End Sub

	Private Sub mnuDMXLevels_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDMXLevels.Click
	End Sub

	Private Sub mnuDeviceConfig_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles mnuDeviceConfig.MouseDown
		frmDevice.Show()

	End Sub

    Private Sub mnuCueList_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles mnuCueList.MouseDown
        frmCueList.Show()
    End Sub

    Private Sub mnuRunConsole_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles mnuRunConsole.MouseDown
        frmRun.Show()

    End Sub

    Private Sub mnuRegistration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRegistration.Click
        frmRegistration.Show()
    End Sub

    ''' <summary>
    ''' Loads the typed cue into scene B. An unknown cue shows "-" and a fade of 0.
    ''' </summary>
    Private Sub tsCueNo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim iRow As Short

        iRow = frmRun.findCueRow(tsCueNo.Text)

        If iRow >= 0 Then
            loadSceneB(iRow)
            tsCueDesc.Text = frmCueList.dgvCues.Item("ShowName", iRow).Value
            tsFadelen.Text = frmCueList.dgvCues.Item("Fade", iRow).Value
        Else
            tsCueDesc.Text = "-"
            tsFadelen.Text = "0"
        End If
    End Sub

    Private Sub pbBubbleUp_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbBubbleUp.MouseClick

        getFaders()

        Dim iBeg As Short
        Dim iEnd As Short
        Dim i As Short
        Select Case e.Button
            Case MouseButtons.Left
                ' The 1-based bank labels become 0-based array indices. Buttons other than left
                ' and right leave iBeg and iEnd at 0, so only channel 0 is copied.
                iBeg = CType(lblBankBeg.Text, Short) - 1
                iEnd = CType(lblBankEnd.Text, Short) - 1
            Case MouseButtons.Right
                iBeg = frmRun.numUDMbeg.Value - 1
                iEnd = frmRun.numUDMend.Value - 1

        End Select
        ' In fade mode no levels are copied here. The stopwatch is reset before it starts, so the
        ' cue timer measures the fade from zero.
        If tsFade.Checked = True Then
            bAutoRun = False
            bCut = False
            bHolding = False
            bBackUp = False
            frmRun.stopWatchCues.Stop()
            frmRun.stopWatchCues.Reset()
            frmRun.sliderXfader.Value = 255
            ' Fade length is entered in seconds and kept in milliseconds: "2.5" becomes 2500. A
            ' non-numeric value makes CSng throw.
            fadeLen = CSng(tsFadelen.Text) * 1000
            frmRun.stopWatchCues.Start()
            frmRun.TimerCues.Start()

        Else

            For i = iBeg To iEnd

                ' Scene B levels are scaled by gMaster as they go into the live levels.
                tbar(i) = tbarB(i) * gMaster

            Next i

            frmRun.rollBack(iBeg, iEnd)

            ' The whole 512-channel universe is copied before sendDMXpro, so the frame that is
            ' sent already holds the new levels. Array.Copy throws if tbar or dmxdata has fewer
            ' than 512 entries.
            Array.Copy(tbar, dmxdata, 512)

            USBDMXPro.sendDMXpro()

            setFaders(True)
            setDMXlevels(True)
            OutputMonitor.updateOM(True, 512)
        End If
    End Sub

    Sub upDateBank(ByVal iBank As Short)

        'figure base i.e. 0 for the first bank. The idea is to allow for an expansive setup to be stored in the 1st level array
        'i.e. tbar(512,0) for the first bank, 1=second bank etc...
        iOffset = (iBank - 1) * mainFaders

        'set faders to current bank level
        For m As Byte = 0 To mainFaders - 1
            ' Channel number labels sit mainFaders places after the level boxes in txtChanLabel,
            ' so label n belongs to level box m.
            Dim n As Byte = m + mainFaders
            If tsPercent.Tag = "255" Then
                Me.txtLevel(m).Text = tbar(m + iOffset)
            Else
                ' Percent view maps 0..255 onto 0..100 with an offset of one: 255 gives 256 / 2.55
                ' = 100.4, shown as 100, and 127 gives 50.2, shown as 50. Math.Round rounds halves
                ' to even.
                Me.txtLevel(m).Text = Math.Round((tbar(m + iOffset) + 1) / 2.55)
            End If
            ' Shows the 1-based channel number, e.g. offset 32 and m = 0 shows 33.
            Me.txtChanLabel(n).Text = CStr(iOffset + m) + 1
            If OutputMonitor.Visible Then OutputMonitor.lblChan(m).Text = m + iOffset + 1 'Make sure that the OutputMonitor is visible. Failing to check this causes endles loops with other forms
        Next m
        setFaders()
        ' With B sync on, the second set of faders at offset mainFaders is refreshed too.
        If chkBsync.Checked Then setFaders(, mainFaders)


        'Project The Buttons onto Cue List
        Dim c As Short
        Dim b As Short
        Dim iFirstChan As Short
        Dim iLastChan As Short
        Dim iLastColumn As Short
        Dim j As Short
        Dim iColNo As Short

        c = 0
        ' All headers are reset first, so only the current bank stays highlighted after a bank
        ' change.
        For b = 0 To frmCueList.dgvCues.ColumnCount - 1
            frmCueList.dgvCues.Columns(b).HeaderCell.Style.ForeColor = Color.Black
            frmCueList.dgvCues.Columns(b).HeaderCell.Style.BackColor = Color.BlanchedAlmond
        Next

        'turn on cues that are in the current faderbank
        iFirstChan = (tbBank.Value - 1) * mainFaders + 1
        iLastChan = iFirstChan + 15

        iLastColumn = frmCueList.dgvCues.ColumnCount

        ' Columns from index 4 on are named by their 1-based channel number. CInt throws if a
        ' column name is not numeric.
        For b = 4 To iLastColumn - 1

            For j = iFirstChan To iLastChan

                iColNo = CInt(frmCueList.dgvCues.Columns.Item(b).Name)

                If iColNo = j Then
                    frmCueList.dgvCues.Columns.Item(b).HeaderCell.Style.BackColor = Color.IndianRed
                    c += 1

                    ' Stops once all 16 channels of the bank are highlighted, so the remaining
                    ' columns are never scanned.
                    If c = 16 Then Exit Sub

                    ' Later columns are matched only from the channel after this one, which relies
                    ' on channel columns being in ascending order.
                    iFirstChan = iColNo + 1
                    Exit For

                ElseIf iColNo > iLastChan Then
                    'HACK to fast forward to end of array
                    j = 512
                End If
            Next
        Next

    End Sub

    Private Sub tsCueUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsCueUp.MouseDown
        'NOTE: dgvCueList .selectrow = -1
        'NOTE: cue tables rowindex starts at 0, while datagridview start at 0 for column 0 only and all row indexes reflect the row nummber ie:begin with 1
        Dim iCueRow As Short
        Dim iDir As Short
        Dim iCueCount As Short

        ' Any runtime error jumps to the handler, and it resumes at the next statement. A bad
        ' lookup leaves the previous values in place.
        On Error GoTo lblErrL

        iCueCount = CType(frmCueList.dgvCues.RowCount, Short)

        If (tsCueNo.Text.Length = 0) OrElse Not IsNumeric(tsCueNo.Text) Then
            Exit Sub
        Else
            iCueRow = frmRun.findCueRow(tsCueNo.Text)
        End If

        Select Case e.Button
            Case MouseButtons.Left
                'cue up
                iDir = -1
                ' Going up from the first row wraps to row iCueCount - 1 once iDir is added.
                If iCueRow = 0 Then
                    iCueRow = iCueCount
                End If

            Case MouseButtons.Right
                'cue down
                iDir = +1
                ' Going down from the last row wraps to row 0. iDir is zeroed so row 0 itself is
                ' loaded.
                If iCueRow = iCueCount - 1 Then
                    iDir = 0
                    iCueRow = 0
                End If
                frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, iCueRow)
            ' Middle click leaves iDir at 0, so the current cue is reloaded.
            Case MouseButtons.Middle
                'STC
        End Select

        If iCueRow >= 0 Then 'means cue valid
            tsCueNo.Text = CType(frmCueList.dgvCues.Item("Cue", iCueRow + iDir).Value, String)
            ' The row is looked up again by cue number, so the loaded row is the one that matches
            ' the text now shown.
            iCueRow = frmRun.findCueRow(tsCueNo.Text)
        End If
        If iCueRow >= 0 Then 'means next cue valid
            tsCueNo.Text = CType(frmCueList.dgvCues.Item("Cue", iCueRow).Value, String)

            tsCueDesc.Text = frmCueList.dgvCues.Item("ShowName", iCueRow).Value
            tsFadelen.Text = frmCueList.dgvCues.Item("Fade", iCueRow).Value
            fadeLen = CSng(tsFadelen.Text) * 1000

            ' With B sync on, the cue loads into scene B. Otherwise it loads into scene A.
            If chkBsync.Checked Then
                loadSceneB(iCueRow)
            Else
                loadSceneA(iCueRow)
            End If

            'update cuelist selected row
            frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, iCueRow)

        Else
            tsCueNo.Text = "-"
            tsCueDesc.Text = "-"
        End If

        Exit Sub
lblErrL:
        Resume Next
    End Sub

    Private Sub tsBankL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsBankL.MouseDown
        Select Case e.Button
            Case MouseButtons.Right
                ' Banks run from 1 to 32. Clicks at either end do not change the bank.
                If tbBank.Value < 32 Then tbBank.Value = tbBank.Value + 1
                lblBank.Text = tbBank.Value
            Case MouseButtons.Left
                If tbBank.Value > 1 Then tbBank.Value = tbBank.Value - 1
                lblBank.Text = tbBank.Value
            Case MouseButtons.Middle
                tbBank.Value = 1
                lblBank.Text = tbBank.Value
                ' Middle click goes back to bank 1 and puts the label at the left end of the
                ' trackbar.
                lblBank.Left = tbBank.Left + 3
        End Select
        tsBank.Text = lblBank.Text

        'get new working levels
        OutputMonitor.updateOM(True)

    End Sub

    Private Sub tsBankR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsBankR.MouseDown
        If tbBank.Value < 32 Then tbBank.Value = tbBank.Value + 1
        lblBank.Text = tbBank.Value

        'get new working levels
        OutputMonitor.updateOM(True)

    End Sub

    Private Sub tsBank_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim iBankNumber As Short
        Dim fLeft As Single

        'update the trackbar value (which in turn updates the levels) from the frmrun menu
        iBankNumber = tsBank.Text

        tbBank.Value = iBankNumber
        'update the bank label
        lblBank.Text = iBankNumber

        'establish original position
        fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)
        lblBank.Left = tbBank.Left + fLeft

        'update current working levels
        iOffset = (tbBank.Value - 1) * mainFaders

        'The bank numbering now begins at 1 instead of 0. In order for me to handle the params I have to account for this, but only on the program interface
        lblBankBeg.Text = iOffset + 1
        lblBankEnd.Text = iOffset + mainFaders

        'get new working levels
        upDateBank(tbBank.Value)

        OutputMonitor.updateOM(True)

        'DMX Sync is enabled, then change the B levels too
        If chkBsync.Checked Then setFaders(, mainFaders)

    End Sub

    Private Sub tsBankL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsBankL.MouseUp
        Dim fLeft As Single

        'set label to trackbar value which was updated by a mousedown event
        lblBank.Text = tbBank.Value
        tsBank.Text = tbBank.Value

        'establish original position
        fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)
        lblBank.Left = tbBank.Left + fLeft

        'update current working levels
        iOffset = (tbBank.Value - 1) * mainFaders
        'The bank numbering now begins at 1 instead of 0. In order for me to handle the params I have to account for this, but only on the program interface
        lblBankBeg.Text = iOffset + 1
        lblBankEnd.Text = iOffset + mainFaders

        'set faders to new working levels
        upDateBank(tbBank.Value)

        OutputMonitor.updateOM(True)

        'DMX Sync is enabled, then change the B levels too
        If chkBsync.Checked Then setFaders(, mainFaders)
    End Sub

    Private Sub tbBank_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbBank.MouseWheel
        Dim fLeft As Single
        ' The slider takes a wheel step of its own after this one; it is made a step of 0 until then.
        tbBank.SmallChange = 0 : BeginInvoke(New MethodInvoker(Sub() tbBank.SmallChange = 1))

        Select Case True
            ' Only moves within 1..32. Any other wheel movement keeps the bank and places the
            ' label again.
            Case e.Delta > 0 And tbBank.Value < 32
                tbBank.Value = tbBank.Value + 1
                'update position
                fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)
            Case e.Delta < 0 And tbBank.Value > 1
                tbBank.Value = tbBank.Value - 1
                'update position
                fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)
            Case Else
                fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)
        End Select

        'set faders to trackbar value
        lblBank.Text = "B" & tbBank.Value
        tsBank.Text = tbBank.Value
        lblBank.Left = tbBank.Left + fLeft

        'update current working levels
        iOffset = (tbBank.Value - 1) * mainFaders
        'The bank numbering now begins at 1 instead of 0. In order for me to handle the params I have to account for this, but only on the program interface
        lblBankBeg.Text = iOffset + 1
        lblBankEnd.Text = iOffset + mainFaders

        'set faders to new working levels
        upDateBank(tbBank.Value)

        OutputMonitor.updateOM(True)

    End Sub

    Private Sub tbBank_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBank.Scroll
        If InvokeRequired Then BeginInvoke(New EventHandler(AddressOf tbBank_Scroll), sender, e) : Exit Sub
        Dim fLeft As Single

        'update position
        fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)


        'set faders to trackbar value
        lblBank.Text = "B" & tbBank.Value
        tsBank.Text = tbBank.Value
        lblBank.Left = tbBank.Left + fLeft

        'update current working levels
        iOffset = (tbBank.Value - 1) * mainFaders
        'The bank numbering now begins at 1 instead of 0. In order for me to handle the params I have to account for this, but only on the program interface
        lblBankBeg.Text = iOffset + 1
        lblBankEnd.Text = iOffset + mainFaders



        'set faders to new working levels
        Call upDateBank(tbBank.Value)

        OutputMonitor.updateOM(True)

    End Sub

    Private Sub tsBankR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsBankR.MouseUp
        Dim fLeft As Single

        fLeft = CSng(tbBank.Width * 0.9 * tbBank.Value / 32 + 14)


        'set faders to trackbar value
        lblBank.Text = "B" & tbBank.Value
        tsBank.Text = tbBank.Value
        lblBank.Left = tbBank.Left + fLeft

        'update current working levels
        iOffset = (tbBank.Value - 1) * mainFaders
        'The bank numbering now begins at 1 instead of 0. In order for me to handle the params I have to account for this, but only on the program interface
        lblBankBeg.Text = iOffset + 1
        lblBankEnd.Text = iOffset + mainFaders

        'set faders to new working levels
        Call upDateBank(tbBank.Value)

        OutputMonitor.updateOM(True)

    End Sub

    Private Sub tsCueDwn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsCueDwn.MouseDown

        'NOTE: dgvCueList .selectrow = -1
        'NOTE: cue tables rowindex starts at 0, while datagridview start at 0 for column 0 only and all row indexes reflect the row nummber ie:begin with 1

        Dim iCueRow As Short
        Dim iDir As Short
        Dim iCueCount As Short

        ' Every error is skipped. A failed grid lookup simply leaves the earlier text in place.
        On Error Resume Next

        iCueCount = CType(frmCueList.dgvCues.RowCount, Short) ' datagrid includes last row for new rows
        iDir = 1
        If (tsCueNo.Text.Length = 0) OrElse Not IsNumeric(tsCueNo.Text) Then
            Exit Sub
        Else
            iCueRow = frmRun.findCueRow(tsCueNo.Text)
        End If

        ' At the last row the cue wraps to row 0 with no step, matching the right-click wrap in
        ' tsCueUp_MouseDown.
        If iCueRow = iCueCount - 1 Then
            iDir = 0
            iCueRow = 0
        End If

        frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, iCueRow)

        If iCueRow > -1 Then

            tsCueNo.Text = CType(frmCueList.dgvCues.Item("Cue", iCueRow + iDir).Value, String)
            iCueRow = frmRun.findCueRow(tsCueNo.Text)
        End If
        If iCueRow > -1 Then

            tsCueNo.Text = CType(frmCueList.dgvCues.Item("Cue", iCueRow).Value, String)

            tsCueDesc.Text = frmCueList.dgvCues.Item("ShowName", iCueRow).Value
            tsFadelen.Text = frmCueList.dgvCues.Item("Fade", iCueRow).Value
            fadeLen = CSng(tsFadelen.Text) * 1000

            If chkBsync.Checked Then
                loadSceneB(iCueRow)
            Else
                loadSceneA(iCueRow)
            End If

            'update cuelist selected row
            frmCueList.dgvCues.CurrentCell = frmCueList.dgvCues.Item(0, iCueRow)

        Else
            tsCueNo.Text = "-"
            tsCueDesc.Text = "-"

        End If

    End Sub

    Private Sub chkBsync_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBsync.CheckedChanged

        If chkBsync.Checked = True Then
            pbBankB.BorderStyle = BorderStyle.None

        Else
            pbBankB.BorderStyle = BorderStyle.FixedSingle
        End If
    End Sub

    Private Sub tsCueDesc_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmCueList.dgvCues.Item("ShowName", iCueRow).Value = tsCueDesc.Text

    End Sub

    Private Sub pbBankA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbBankA.MouseClick
        Dim iCueRow As Short
        Dim sCue As String = tsCueNo.Text

        'pre-cache a blank cue-desc
        frmCueList.updateCueColumns()
        frmCueList.scrubCuelist(dsCueXML.Tables("CueList").Columns.Count)

        Select Case e.Button
            Case MouseButtons.Left 'update current cue
                ' The cue box as it was: an added column binds the grid again, and its RowEnter
                ' rewrites the box.
                tsCueNo.Text = sCue
                iCueRow = frmRun.findCueRow(tsCueNo.Text)
            Case MouseButtons.Right 'add a new cue with current tbar info
                ' A new cue is numbered 0.1 above the cue in the last grid row, e.g. 12 becomes
                ' 12.1.
                Dim sCueNo As Single = CSng(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.RowCount - 1).Value) + 0.1
                Dim sCueDesc As String = frmCueList.AddNewCueRow("UserCue", sCueNo, "New")
                ' The string returned by AddNewCueRow is looked up like a cue number to find the
                ' new row.
                iCueRow = frmRun.findCueRow(sCueDesc)
        End Select

        If iCueRow < 0 Then
            MsgBox("Failed to update Cue List. Cue row not found")
            Exit Sub
        End If


        'update running levels with current working levels
        Dim k As Short
        Dim j As Short
        Dim tmpColName As String
        Dim tmpColNum As Short
        ' Only the columns after the first four hold channel levels.
        Dim iChanCols As Short = frmCueList.dgvCues.ColumnCount - 4
        Dim cnt As Short = 0


        ' Each channel 0..511 is matched to the column named with its 1-based number, so column
        ' "17" receives tbar(16). The loop exits once every channel column has been written.
        For j = 0 To 511
            For k = 4 To iChanCols + 3

                tmpColName = frmCueList.dgvCues.Columns(k).Name

                tmpColNum = CType(tmpColName, Integer) - 1

                If j = tmpColNum Then
                    frmCueList.dgvCues.Item(k, iCueRow).Value = tbar(j)
                    cnt += 1
                    If cnt >= iChanCols Then Exit Sub
                    Exit For
                End If
            Next
        Next


    End Sub

    Private Sub pbBankB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbBankB.MouseClick
        Dim iCueRow As Short
        Dim sCue As String = tsCueNo.Text

        'pre-cache a blank cue-desc
        frmCueList.updateCueColumnsB()
        frmCueList.scrubCuelist(dsCueXML.Tables("CueList").Columns.Count)

        Select Case e.Button
            Case MouseButtons.Left 'update current cue
                ' The cue box as it was: an added column binds the grid again, and its RowEnter
                ' rewrites the box.
                tsCueNo.Text = sCue
                iCueRow = frmRun.findCueRow(tsCueNo.Text)
            Case MouseButtons.Right 'add a new cue with current tbar info
                Dim sCueNo As Single = CSng(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.RowCount - 1).Value) + 0.1
                Dim sCueDesc As String = frmCueList.AddNewCueRow("UserCue", sCueNo, "New")
                iCueRow = frmRun.findCueRow(sCueDesc)
        End Select

        If iCueRow < 0 Then
            MsgBox("Failed to update Cue List. Cue row not found")
            Exit Sub
        End If


        'update running levels with current working levels
        Dim k As Short
        Dim j As Short
        Dim tmpColName As String
        Dim tmpColNum As Short
        Dim iChanCols As Short = frmCueList.dgvCues.ColumnCount - 4
        Dim cnt As Short = 0


        For j = 0 To 511
            For k = 4 To iChanCols + 3

                tmpColName = frmCueList.dgvCues.Columns(k).Name

                tmpColNum = CType(tmpColName, Integer) - 1

                If j = tmpColNum Then
                    ' Same as pbBankA_MouseClick, but it stores the scene B levels from tbarB.
                    frmCueList.dgvCues.Item(k, iCueRow).Value = tbarB(j)
                    cnt += 1
                    If cnt >= iChanCols Then Exit Sub
                    Exit For
                End If
            Next
        Next

    End Sub

    Private Sub tsCueDesc_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Writes to the grid's current row. It throws if no row is current.
        frmCueList.dgvCues.Item("ShowName", frmCueList.dgvCues.CurrentRow.Index).Value = tsCueDesc.Text

    End Sub

    Private Sub tsPercent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPercent.Click
        ' The Tag chooses the unit upDateBank shows: "255" gives raw values and "%" gives percent.
        If tsPercent.Checked Then
            tsPercent.Tag = "%"
        Else
            tsPercent.Tag = "255" 'Default unit of measurement on screen. Try using a string of numbers instead of product of two ints i.e. 5*5.1 =25.5
        End If

        ' Both rows of faders are redrawn in the new unit.
        setFaders(True)
        setFaders(True, mainFaders)
    End Sub

End Class
