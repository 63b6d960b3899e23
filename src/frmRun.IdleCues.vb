' Handles the run form's controls for loading an idle cue. Two begin/end number pickers are kept
' strictly ordered, and a fader patch grid is packed into the flat tPatch array. Two cue text
' boxes can take a cue number from the row selected in the cue list, and their text is held to a
' number from 1 to 512. loadIdleCue backs up tbar, copies idleCueValues into it, and calls
' rollBack. It then scales the chosen range by gMaster into dmxdata, sends it, and refreshes the
' faders and the output monitor.
Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    Private Sub btnComputer_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnComputer.Click
        findComputers()
    End Sub
    Private Sub numUDMbeg_ValueChanged( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles numUDMbeg.ValueChanged
        ' Keeps end strictly above begin: if begin is raised to 10 while end is 10, end becomes
        ' 11. Setting end fires its handler, but that check then fails, so the two handlers do not
        ' loop.
        If numUDMbeg.Value >= numUDMend.Value Then
            numUDMend.Value = numUDMbeg.Value + 1
        End If
    End Sub
    Private Sub numUDMend_ValueChanged( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles numUDMend.ValueChanged
        ' The mirror rule: if end is lowered to 5 while begin is 5, begin drops to 4.
        If numUDMend.Value <= numUDMbeg.Value Then
            numUDMbeg.Value = numUDMend.Value - 1
        End If
    End Sub
    Private Sub dgvFaderPatch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFaderPatch.CellDoubleClick
        Dim i As Int16
        Dim iPatchIndex As Int16
        ' 1536 entries hold 512 slots of three values each (fader, channel, disable), cleared
        ' before the grid is packed again.
        Array.Clear(tPatch, 0, 1536)
        ' Stops one row before the last grid row.
        For i = 0 To dgvFaderPatch.RowCount - 2
            ' A row with no fader patches nothing and takes no slot: the rows that patch fill tPatch
            ' without a gap, as the fader loop stops at the first slot with fader 0.
            If IsDBNull(dgvFaderPatch("Fader", i).Value) Then Continue For
            ' Grid numbers are stored one lower and never below 0, so fader 5 stores 4 and fader 0
            ' stores 0.
            tPatch(iPatchIndex) = Math.Max(dgvFaderPatch("Fader", i).Value - 1, 0)
            ' An empty channel cell is written back to the grid as 0, so the grid shows it and the
            ' slot stores 0.
            If IsDBNull(dgvFaderPatch("Chan", i).Value) Then
                dgvFaderPatch("Chan", i).Value = 0
            End If
            tPatch(iPatchIndex + 1) = Math.Max(dgvFaderPatch("Chan", i).Value - 1, 0)
            ' CByte turns True into 255 and False into 0.
            tPatch(iPatchIndex + 2) = CByte(CBool(dgvFaderPatch("Disable", i).Value))
            iPatchIndex += 3
        Next
    End Sub
    Private Sub btnCIdleCue_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnCIdleCue.Click
        loadIdleCue()
    End Sub
    Public Sub loadIdleCue()
        Dim c As Int16
        ' The pickers count from 1 and the arrays from 0, so the range 1..512 becomes indexes
        ' 0..511.
        Dim beg As Int16 = numUDBeg.Value - 1
        Dim eend As Int16 = numUDend.Value - 1
        ' Output changes only when this three-argument overload returns True.
        If (loadIdleCue(Trim(txtIdleCcue.Text), beg, eend) = True) Then
            Array.Copy(tbar, tbarBU, 512) 'back up for output moniter modified values
            ' All 512 idle values replace tbar, not just the chosen range.
            Array.Copy(idleCueValues, tbar, 512)
            rollBack(beg, eend)
            For c = beg To eend
                ' Each channel in the range is scaled by gMaster; with tbar 200 and gMaster 0.5 it
                ' gets 100.
                dmxdata(c) = tbar(c) * gMaster
            Next
            sendDMXpro()
            frmMain.setFaders(True, 0, 512)
            OutputMonitor.updateOM(True, 512, 512)
        End If
    End Sub

    Private Sub txtIdleCcue_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIdleCcue.MouseDoubleClick
        'grab cue number.
        Dim cueDesc As String
        Dim cue As String
        ' Visible is Boolean, so comparing it to 0 exits while the cue list is hidden.
        If frmCueList.Visible = 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub
        ' Column 0 gives the cue number and column 3 the description shown in the tooltip. Tag
        ' keeps the number as well.
        cue = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueDesc = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        txtIdleCcue.Text = cue
        txtIdleCcue.Tag = cue
        ToolTip1.SetToolTip(txtIdleCcue, "Cue-" & cueDesc)
    End Sub

    Private Sub txtIdleCcue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdleCcue.TextChanged
        If IsDBNull(txtIdleCcue.Text) Then : txtIdleCcue.Text = 1 : End If
        ' IsNumeric has to pass before CDbl runs. Empty or non-numeric text becomes "1" at once,
        ' and that change fires this handler again.
        If Not IsNumeric(txtIdleCcue.Text) Then : txtIdleCcue.Text = 1 : End If
        ' Values outside 1..512, such as 0 or 600, are reset to "1". That assignment fires this
        ' handler again, and the new value passes.
        If CDbl(txtIdleCcue.Text) < 1 Or CDbl(txtIdleCcue.Text) > 512 Then : txtIdleCcue.Text = 1 : End If
    End Sub

    ''' <summary>
    ''' Same logic as txtIdleCcue, but loadIdleCue reads only txtIdleCcue.
    ''' </summary>
    Private Sub txtIdleCue_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIdleCue.MouseDoubleClick
        'grab cue number.
        Dim cueDesc As String
        Dim cue As String
        If frmCueList.Visible = 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell Is Nothing OrElse frmCueList.dgvCues.CurrentCell.RowIndex < 0 Then Exit Sub
        If frmCueList.dgvCues.CurrentCell.RowIndex > frmCueList.dgvCues.RowCount - 1 Then Exit Sub
        cue = Trim(frmCueList.dgvCues.Item(0, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        cueDesc = Trim(frmCueList.dgvCues.Item(3, frmCueList.dgvCues.CurrentCell.RowIndex).Value)
        txtIdleCue.Text = cue
        txtIdleCue.Tag = cue
        ToolTip1.SetToolTip(txtIdleCue, "Cue-" & cueDesc)
    End Sub

    Private Sub txtIdleCue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdleCue.TextChanged
        If IsDBNull(txtIdleCue.Text) Then : txtIdleCue.Text = 1 : End If
        If Not IsNumeric(txtIdleCue.Text) Then : txtIdleCue.Text = 1 : End If
        If CDbl(txtIdleCue.Text) < 1 Or CDbl(txtIdleCue.Text) > 512 Then : txtIdleCue.Text = 1 : End If

    End Sub

    Private Sub txtFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged

    End Sub

End Class
