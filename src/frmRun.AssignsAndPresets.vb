' Event handlers on the run form that save submaster and individual-cue headings to XML, load and
' save fader-to-channel assignments, keep the idle chase range and submaster options consistent,
' fill the four chase arrays from the cue list, and select chase presets. Fader assignments live
' in the shared DataSet dsPatchxml: loadFAssigns rebuilds its Patch table, reads a file into it,
' reorders the rows by fader and only then binds the grid, and btnSaveF writes that same table
' back out. loadFrmRun creates eight numbered bump buttons whose clicks reach smBtnsBump, which
' toggles the matching submaster trackbar and runs its Scroll handler through reflection.
' chasePreset both returns the preset name kept in sPresetGenre and shows or hides the increment
' box.
Option Explicit On
Imports System.Drawing.Font
Imports System.Drawing
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

#Region "Faders assignments"
    ''' <summary>
    ''' Runs only when the save dialog returns OK, and writes one root SubMaster_Settings holding
    ''' thirteen elements all named SM: submasters 1 to 8, then individual cues 1 to 5. Each is told
    ''' apart only by its first child (SM1..SM8 or IC1..IC5), so anything reading the file must go
    ''' by that marker rather than by the element name.
    ''' </summary>
    Private Sub btnSaveSMh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSMh.Click
        ' sysDrive and sysDir are joined with no separator added, so sysDir must carry its own
        ' separators. loadFAssigns builds its default path the same way.
        Dim sfdDir As String = sysDrive & sysDir
        sfd_SMh.InitialDirectory = sfdDir
        sfd_SMh.FileName = "subMHeads_default"
        sfd_SMh.Filter = "subMHeads|subMHeads_*.xml|All Files|*.xml"
        If sfd_SMh.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim textWriter As New XmlTextWriter(sfd_SMh.FileName, Nothing)
            textWriter.Formatting = Formatting.Indented
            textWriter.WriteStartDocument()
            textWriter.WriteStartElement("SubMaster_Settings")   '(2) Root Element or Outer Most Element
            textWriter.WriteStartElement("SM")                 '(3)

            'label
            textWriter.WriteElementString("SM1", "1")    '(4)
            ' Head is the label's text and CueNum is the cue number kept in the text box's Tag.
            ' Values that aren't strings are converted implicitly when written.
            textWriter.WriteElementString("Head", txtSM1.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM1.Tag)
            ' Colours are stored as signed ARGB integers; opaque white, for example, is written as
            ' -1 and must be read back with Color.FromArgb.
            textWriter.WriteElementString("ColorB", txtSM1.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM1.ForeColor.ToArgb())
            ' DMX holds the submaster's trackbar position, while Indy and Precedence hold the
            ' numeric CheckState of the two check boxes (0 unchecked, 1 checked).
            textWriter.WriteElementString("DMX", tbSubM1.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM1.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP1.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM2", "2")    '(4)
            textWriter.WriteElementString("Head", txtSM2.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM2.Tag)
            textWriter.WriteElementString("ColorB", txtSM2.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM2.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM2.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM2.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP2.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM3", "3")    '(4)
            textWriter.WriteElementString("Head", txtSM3.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM3.Tag)
            textWriter.WriteElementString("ColorB", txtSM3.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM3.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM3.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM3.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP3.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM4", "4")    '(4)
            textWriter.WriteElementString("Head", txtSM4.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM4.Tag)
            textWriter.WriteElementString("ColorB", txtSM4.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM4.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM4.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM4.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP4.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            '-------------------  5  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM5", "5")    '(4)
            textWriter.WriteElementString("Head", txtSM5.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM5.Tag)
            textWriter.WriteElementString("ColorB", txtSM5.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM5.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM5.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM5.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP5.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            '-------------------  6  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM6", "6")    '(4)
            textWriter.WriteElementString("Head", txtSM6.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM6.Tag)
            textWriter.WriteElementString("ColorB", txtSM6.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM6.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM6.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM6.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP6.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            '-------------------  7  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM7", "7")    '(4)
            textWriter.WriteElementString("Head", txtSM7.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM7.Tag)
            textWriter.WriteElementString("ColorB", txtSM7.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM7.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM7.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM7.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP7.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            '-------------------  8  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("SM8", "8")    '(4)
            textWriter.WriteElementString("Head", txtSM8.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtSM8.Tag)
            textWriter.WriteElementString("ColorB", txtSM8.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtSM8.ForeColor.ToArgb())
            textWriter.WriteElementString("DMX", tbSubM8.Value.ToString)  '(5)
            textWriter.WriteElementString("Indy", chkSM8.CheckState)  '(5)
            textWriter.WriteElementString("Precedence", chkTP8.CheckState)  '(5)
            textWriter.WriteEndElement()    '(3)

            '-------------------  1  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("IC1", "1")    '(4)
            ' Individual-cue entries carry only label, cue number and colours, with no DMX, Indy
            ' or Precedence children.
            textWriter.WriteElementString("Head", txtIC1.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtIC1.Tag) '(5)
            textWriter.WriteElementString("ColorB", txtIC1.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtIC1.ForeColor.ToArgb())
            textWriter.WriteEndElement()    '(3)

            '-------------------  2  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("IC2", "2")    '(4)
            textWriter.WriteElementString("Head", txtIC2.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtIC2.Tag)
            textWriter.WriteElementString("ColorB", txtIC2.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtIC2.ForeColor.ToArgb())
            textWriter.WriteEndElement()    '(3)

            '-------------------  3  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("IC3", "3")    '(4)
            textWriter.WriteElementString("Head", txtIC3.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtIC3.Tag)
            textWriter.WriteElementString("ColorB", txtIC3.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtIC3.ForeColor.ToArgb())
            textWriter.WriteEndElement()    '(3)

            '-------------------  4  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("IC4", "4")    '(4)
            textWriter.WriteElementString("Head", txtIC4.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtIC4.Tag)
            textWriter.WriteElementString("ColorB", txtIC4.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtIC4.ForeColor.ToArgb())
            textWriter.WriteEndElement()    '(3)

            '-------------------  5  ---------------------------------------
            textWriter.WriteStartElement("SM")                 '(3)
            'label
            textWriter.WriteElementString("IC5", "5")    '(4)
            textWriter.WriteElementString("Head", txtIC5.Text)    '(5)
            textWriter.WriteElementString("CueNum", txtIC5.Tag)
            textWriter.WriteElementString("ColorB", txtIC5.BackColor.ToArgb())
            textWriter.WriteElementString("ColorF", txtIC5.ForeColor.ToArgb())
            textWriter.WriteEndElement()    '(3)

            ' Closes the SubMaster_Settings root; every SM element has already been closed by its
            ' own WriteEndElement.
            textWriter.WriteEndElement()    '(1)
            textWriter.WriteEndDocument() '(0)Close the open tags
            ' Flushing before Close makes sure the buffered output reaches the file.
            textWriter.Flush()
            textWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' The dialog's FileName stays set after it closes, and loadFAssigns later reads it again to
    ''' fill the file label.
    ''' </summary>
    Private Sub btnLoadF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadF.Click
        Dim sfdDir As String = sysDrive & sysDir
        ofd_fPatch.InitialDirectory = sfdDir
        ofd_fPatch.FileName = "faderAssigns_default"
        ofd_fPatch.Filter = "faderAssigns|faderAssigns*.xml|All Files|*.xml"
        If ofd_fPatch.ShowDialog = Windows.Forms.DialogResult.OK Then
            loadFAssigns(ofd_fPatch.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes dsPatchxml exactly as it stands. Because the grid is bound to its Patch table, grid
    ''' edits and added rows are saved, in the order loadFAssigns left them, with new rows after.
    ''' </summary>
    Private Sub btnSaveF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveF.Click
        Dim sfdDir As String = sysDrive & sysDir
        sfd_fPatch.InitialDirectory = sfdDir
        sfd_fPatch.FileName = "faderAssigns_default"
        sfd_fPatch.Filter = "faderAssigns|faderAssigns*.xml|All Files|*.xml"
        If sfd_fPatch.ShowDialog = Windows.Forms.DialogResult.OK Then
            If sfd_fPatch.FileName.Length > 0 Then
                dsPatchxml.WriteXml(sfd_fPatch.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the Patch table from an XML file and rebinds the grid. The steps run in order:
    ''' unbind, reset the grid's editing flag, recreate the typed table, read, reorder by fader,
    ''' bind, check for rows, trim columns, format. Passing nothing, or the literal "default", loads
    ''' faderAssigns_default.xml from sysDrive &amp; sysDir.
    ''' </summary>
    Public Sub loadFAssigns(Optional ByVal fileName As String = "default")
        If fileName = "default" Then fileName = sysDrive & sysDir & "faderAssigns_default.xml"

        'On Screen
        dgvFaderPatch.DataSource = Nothing  'clear old data
        ' Mono's grid stays marked as adding its new row once that row was entered and left, and then
        ' binds the table's last row as its new row; cleared so that every row read is bound and shown.
        GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(dgvFaderPatch, False)

        'Internal DataSet
        If dsPatchxml.Tables.Count > 0 Then dsPatchxml.Tables.RemoveAt(0)
        ' The table is recreated with typed columns before ReadXml runs, so Fader and Chan arrive
        ' as Int16 and Disable as Boolean rather than as text.
        dsPatchxml.Tables.Add("Patch")

        dsPatchxml.Tables("Patch").Columns.Add("Fader")
        ' Typing Fader as a number makes the later sort numeric, so fader 2 comes before fader 10;
        ' as text, "10" would sort before "2". A value that isn't a whole number within Int16
        ' range cannot be stored in these columns.
        dsPatchxml.Tables("Patch").Columns(0).DataType = GetType(System.Int16)
        dsPatchxml.Tables("Patch").Columns.Add("Chan")
        dsPatchxml.Tables("Patch").Columns(1).DataType = GetType(System.Int16)
        dsPatchxml.Tables("Patch").Columns.Add("Disable")
        dsPatchxml.Tables("Patch").Columns(2).DataType = GetType(System.Boolean)
        ' A row added by hand is not disabled until its box is ticked.
        dsPatchxml.Tables("Patch").Columns(2).DefaultValue = False

        ' ReadXml appends the file's rows to the Patch table just created, and each row enters
        ' with RowState Added.
        dsPatchxml.ReadXml(fileName)
        ' Rows in fader order, set once: a grid sorted on a bound column re-sorts an edited row,
        ' which under Mono ends the program when the edit moves it.
        For Each byFader As DataRow In dsPatchxml.Tables("Patch").Select("", "Fader")
            ' Select returns a separate array, so the table can be changed while looping.
            ' ImportRow appends a copy at the end, and Delete on a row still in the Added state
            ' removes it outright. For example, faders 3, 1, 2 become copies 1, 2, 3 with the
            ' originals gone.
            dsPatchxml.Tables("Patch").ImportRow(byFader) : byFader.Delete()
        Next
        ' Binding only after the reorder means the grid never shows the unsorted rows.
        dgvFaderPatch.DataSource = dsPatchxml.Tables("Patch")

        ' The grid stays bound to the empty table when the file had no rows.
        If dsPatchxml.Tables("Patch").Rows.Count = 0 Then
            MsgBox("Data error, No rows in selected file")
            Exit Sub
        End If

        ' Removal goes from index 2 down to 0, so each removal leaves the lower indices unchanged;
        ' the columns that remain are those that stood at index 3 and above.
        If dgvFaderPatch.ColumnCount > 3 Then
            dgvFaderPatch.Columns.RemoveAt(2)  'remove extra columns
            dgvFaderPatch.Columns.RemoveAt(1)
            dgvFaderPatch.Columns.RemoveAt(0)
        End If

        With dgvFaderPatch
            If .RowCount > 0 Then
                .RowHeadersWidth = 25
                .Columns(0).Width = 35
                .Columns(1).Width = 40
                .Columns(2).Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .CurrentCell = .Rows(1).Cells(0)

                ' GetName keeps only the file-name part of the dialog's path.
                lblXMfile.Text = GetName(ofd_fPatch.FileName)
            Else
                MsgBox("Data error loading Patch data. Data set has no vaiid data")
                lblXMfile.Text = "Error loading " & GetName(ofd_fPatch.FileName)
            End If
        End With
    End Sub

    ' use to toggle between 16 and 512 DMX for Generic Channel fader assignments in tab1
    Private Sub gbTest_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbTest.MouseClick
        ' The texts must match exactly, including their leading and trailing spaces. The cycle
        ' runs 512 -> 512+ -> 16 -> 16+ -> 512, and any other text resets to 16 Faders.
        If gbTest.Text = " 512 DMX " Then
            gbTest.Text = " 512 DMX+ "
            ' Text is what the cycle compares on the next click, while Tag holds the short mode
            ' code: 512, 512+, 16 or 16+.
            gbTest.Tag = "512+"
        ElseIf gbTest.Text = " 512 DMX+ " Then
            gbTest.Text = " 16 Faders"
            gbTest.Tag = "16"
        ElseIf gbTest.Text = " 16 Faders" Then
            gbTest.Text = " 16 Fader+"
            gbTest.Tag = "16+"
        ElseIf gbTest.Text = " 16 Fader+" Then
            gbTest.Text = " 512 DMX "
            gbTest.Tag = "512"
        Else
            gbTest.Text = " 16 Faders"
            gbTest.Tag = "16"
        End If
    End Sub

#End Region

#Region "IDLE, SMOOTH"
    ''' <summary>
    ''' Keeps the start of the idle range at or below its end. For example, with start 20 and end
    ''' lowered to 10, start becomes 9; that raises numUDBeg_ValueChanged, which finds 9 not above
    ''' 10 and stores iddjChaseBeg = 8. iddjChaseEnd holds the zero-based end, here 9.
    ''' </summary>
    Private Sub numUDend_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDend.ValueChanged
        If numUDend.Value < numUDBeg.Value Then numUDBeg.Value = numUDend.Value - 1
        iddjChaseEnd = numUDend.Value - 1
    End Sub

    ''' <summary>
    ''' The mirror rule: with end 20 and start raised to 30, end becomes 31. Its handler then finds
    ''' 31 not below 30 and stores iddjChaseEnd = 30, while iddjChaseBeg becomes 29. Equal start and
    ''' end are left as they are.
    ''' </summary>
    Private Sub numUDBeg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDBeg.ValueChanged
        If numUDBeg.Value > numUDend.Value Then numUDend.Value = numUDBeg.Value + 1
        iddjChaseBeg = numUDBeg.Value - 1
    End Sub

    ''' <summary>
    ''' The custom group box is visible exactly while the check box is ticked.
    ''' </summary>
    Private Sub chkCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom.CheckedChanged
        If chkCustom.Checked = True Then
            gbCustom.Visible = True
        Else
            gbCustom.Visible = False
        End If
    End Sub

#End Region

#Region "SUBMASTERS"

    ''' <summary>
    ''' Ticking Indy hides the submaster's precedence box and unticking it shows the box again.
    ''' Because this runs on Click, a CheckState set from code does not change that visibility; the
    ''' save still writes both states either way.
    ''' </summary>
    Private Sub chkSM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM1.Click
        If chkSM1.CheckState = CheckState.Checked Then
            chkTP1.Visible = False
        Else
            chkTP1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as submaster 1, for submaster 2's pair.
    ''' </summary>
    Private Sub chkSM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM2.Click
        If chkSM2.CheckState = CheckState.Checked Then
            chkTP2.Visible = False
        Else
            chkTP2.Visible = True
        End If
    End Sub

    Private Sub chkSM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM3.Click
        If chkSM3.CheckState = CheckState.Checked Then
            chkTP3.Visible = False
        Else
            chkTP3.Visible = True
        End If
    End Sub

    Private Sub chkSM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM4.Click
        If chkSM4.CheckState = CheckState.Checked Then
            chkTP4.Visible = False
        Else
            chkTP4.Visible = True
        End If
    End Sub

    Private Sub chkSM5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM5.Click
        If chkSM5.CheckState = CheckState.Checked Then
            chkTP5.Visible = False
        Else
            chkTP5.Visible = True
        End If
    End Sub

    Private Sub chkSM6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM6.Click
        If chkSM6.CheckState = CheckState.Checked Then
            chkTP6.Visible = False
        Else
            chkTP6.Visible = True
        End If
    End Sub

    Private Sub chkSM7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM7.Click
        If chkSM7.CheckState = CheckState.Checked Then
            chkTP7.Visible = False
        Else
            chkTP7.Visible = True
        End If
    End Sub

    Private Sub chkSM8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSM8.Click
        If chkSM8.CheckState = CheckState.Checked Then
            chkTP8.Visible = False
        Else
            chkTP8.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The precedence panel is shown only while the box is ticked.
    ''' </summary>
    Private Sub chkSMhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMhelp.Click
        If chkSMhelp.Checked = True Then
            pnlPrecedence.Visible = True
        Else
            pnlPrecedence.Visible = False
        End If
    End Sub

#End Region

#Region "CHASEAUTO"

    ''' <summary>
    ''' NumericUpDown.Value is a Decimal and is converted to iIncrement's type here.
    ''' </summary>
    Private Sub numUDIncrement_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDIncrement.ValueChanged
        iIncrement = (numUDIncrement.Value)
    End Sub

    ''' <summary>
    ''' Handles both the first and second cue boxes. Any edit to one of them rebuilds all four chase
    ''' arrays, and the visibility check skips this while the form is hidden, for instance while its
    ''' fields are filled before it is shown.
    ''' </summary>
    Private Sub txtCue2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCue2.TextChanged, txtCue1.TextChanged
        If Me.Visible = False Then Exit Sub
        If (loadCueChase() = False) Then
            ' The text of each log line shows which handler failed and is stamped with the current
            ' time. A missing cue also shows loadCueChase's warning box first.
            lbHistory.Items.Add("Failed to load Cuelist cue ur " & Now)
            Exit Sub
        End If
    End Sub

    Private Sub txtCue3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCue3.TextChanged
        If Me.Visible = False Then Exit Sub
        If (loadCueChase() = False) Then
            lbHistory.Items.Add("Failed to load Cuelist cue br " & Now)
            Exit Sub
        End If
    End Sub

    Private Sub txtCue4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCue4.TextChanged
        If Me.Visible = False Then Exit Sub
        If (loadCueChase() = False) Then
            lbHistory.Items.Add("Failed to load Cuelist cue bl " & Now)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Looks up the cue rows named in the four cue boxes through findCueRow, where a negative
    ''' result means not found. It then copies, for every fader column, that column's values in
    ''' those rows into Chase1 to Chase4. It returns True only after every column has been copied.
    ''' </summary>
    Public Function loadCueChase() As Boolean
        Dim success As Boolean = False
        Dim iRow1 As Short
        Dim iRow2 As Short
        Dim iRow3 As Short
        Dim iRow4 As Short
        Dim sCellValue As String
        Dim columnIDX As Short
        Dim iFader As Short

        ' A cue list with fewer than 4 rows counts as not loaded, and the function returns False
        ' without touching the chase arrays.
        If frmCueList.dgvCues.RowCount < 4 Then Return success 'no data loaded

        iRow1 = findCueRow(txtCue1.Text)
        iRow2 = findCueRow(txtCue2.Text)
        iRow3 = findCueRow(txtCue3.Text)
        iRow4 = findCueRow(txtCue4.Text)

        If iRow1 < 0 Or iRow2 < 0 Or iRow3 < 0 Or iRow4 < 0 Then
            MsgBox("Warning, tab 'Chase cue calls for a cue missing from your cuelist.")
            ' Exit Function returns the initial False, and the chase arrays are left unchanged.
            Exit Function
        End If

        ' Columns from index 4 on each stand for one fader, and the header text holds the fader
        ' number.
        For columnIDX = 4 To frmCueList.dgvCues.ColumnCount - 1 'for each fader assignment skipping 4 fixed columns
            sCellValue = frmCueList.dgvCues.Columns(columnIDX).HeaderText
            ' The fader number becomes a zero-based index: header "12" gives 11. Max keeps a
            ' header of "0" from going negative, so headers "0" and "1" both give 0. The header
            ' must be numeric for CInt to convert it.
            iFader = Max(CInt(sCellValue) - 1, 0)

            ' Each cell value is converted implicitly into the element type of the chase array.
            Chase1(iFader) = frmCueList.dgvCues(columnIDX, iRow1).Value
            Chase2(iFader) = frmCueList.dgvCues(columnIDX, iRow2).Value
            Chase3(iFader) = frmCueList.dgvCues(columnIDX, iRow3).Value
            Chase4(iFader) = frmCueList.dgvCues(columnIDX, iRow4).Value
        Next
        Return True
    End Function

    ''' <summary>
    ''' Creates submaster bump buttons 1 to 8 in a row on panelSubMstr at top 176, 25 pixels wide.
    ''' Left is (n-1)*50+16, which gives 16, 66, and so on up to 366. Each button is kept in
    ''' smBtns(1..8), leaving index 0 unused, and all of them share the smBtnsBump click handler.
    ''' </summary>
    Private Sub loadFrmRun()

        For iSub As Integer = 1 To 8 'Add SubMaster buttons
            ' Instantiate New control
            NuBtn = New System.Windows.Forms.Button
            ' Assign Parent
            NuBtn.Parent = Me.panelSubMstr
            ' Assign Name
            NuBtn.Name = "smBtns_" & iSub.ToString
            ' The caption must stay the bare number, because smBtnsBump turns it into the
            ' submaster index and builds control and method names from it.
            NuBtn.Text = iSub.ToString
            NuBtn.Width = 25
            NuBtn.Height = 23
            NuBtn.Top = 176
            NuBtn.Left = ((iSub - 1) * 50) + 16
            NuBtn.BackColor = Color.LightGray
            NuBtn.ForeColor = Color.DarkRed
            NuBtn.Font = New System.Drawing.Font(NuBtn.Font, FontStyle.Bold)
            NuBtn.BringToFront()
            NuBtn.Visible = True
            smBtns(iSub) = NuBtn
            AddHandler NuBtn.Click, AddressOf smBtnsBump
        Next
    End Sub

    ''' <summary>
    ''' Turns the clicked button's caption into the submaster number, then finds trackbar
    ''' tbSubM&lt;n&gt; anywhere among the nested controls. A value above 177 drops to 0 and
    ''' anything else goes to 255. For example, 200 becomes 0, while 177 and 100 become 255. The new
    ''' level is also recorded in smValues(n).
    ''' </summary>
    Sub smBtnsBump(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idxSubMst As Short = sender.text
        Dim bar As TrackBar = CType(Controls.Find("tbSubM" & idxSubMst, True)(0), TrackBar)
        Dim toggleValue As Short = IIf(bar.Value > 177, 0, 255)
        smValues(idxSubMst) = toggleValue
        ' Only this submaster moves, and as by hand: its Scroll loads its cue and mixes it.
        bar.Value = toggleValue
        ' Setting Value does not raise Scroll, so the handler is called directly. It must be an
        ' instance method, not public, named exactly tbSubM<n>_Scroll, or GetMethod finds nothing.
        Me.GetType().GetMethod("tbSubM" & idxSubMst & "_Scroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, New Object() {bar, EventArgs.Empty})
    End Sub

#End Region

#Region "AutoChase Efx Presets"
    ''' <summary>
    ''' With no argument, the checked radio button decides the preset. If several were checked, the
    ''' later test wins, so rb2 and rb5 both checked gives 5; there is no rb6. The function returns
    ''' the preset name through its own name, and shows the increment box only for Tango, Sawtooth
    ''' and Smooth. Smooth also calls loadIdleCue. Any other value, including 0 when nothing is
    ''' checked, returns "Idle", shows an error box and leaves the increment box as it was.
    ''' </summary>
    Function chasePreset(Optional ByVal rb As Short = 0) As String

        If rb = 0 Then
            If rb1.Checked = True Then rb = 1
            If rb2.Checked = True Then rb = 2
            If rb3.Checked = True Then rb = 3
            If rb4.Checked = True Then rb = 4
            If rb5.Checked = True Then rb = 5
            If rb7.Checked = True Then rb = 7
        End If

        Select Case rb
            Case 1
                gbIncrement.Visible = False
                chasePreset = "Random"
            Case 2
                gbIncrement.Visible = False
                chasePreset = "Walk10"
            Case 3
                gbIncrement.Visible = False
                chasePreset = "Stagger"
            Case 4
                gbIncrement.Visible = True
                chasePreset = "Tango"
            Case 5
                gbIncrement.Visible = True
                chasePreset = "Sawtooth"
            Case 7
                gbIncrement.Visible = True
                loadIdleCue()
                chasePreset = "Smooth"
            Case Else
                chasePreset = "Idle"
                MsgBox("Error in chasePreset(), rb = " & rb)
        End Select
    End Function

    ''' <summary>
    ''' CheckedChanged also fires on the button being unchecked, so only the newly checked one
    ''' updates sPresetGenre. The other radio handlers follow the same pattern.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked = True Then
            sPresetGenre = chasePreset(1)
        End If
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then
            sPresetGenre = chasePreset(2)
        End If
    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            sPresetGenre = chasePreset(3)
        End If
    End Sub

    Private Sub rb4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        If rb4.Checked = True Then
            sPresetGenre = chasePreset(4)
        End If
    End Sub

    Private Sub rb5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb5.Checked = True Then
            sPresetGenre = chasePreset(5)
        End If
    End Sub

    Private Sub rb7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb7.CheckedChanged
        If rb7.Checked = True Then
            sPresetGenre = chasePreset(7)
        End If
    End Sub

    Private Sub numUDCeiling_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDCeiling.ValueChanged
        ' iCeiling and iFloor simply track their controls; their Decimal values are converted to
        ' each field's type.
        iCeiling = numUDCeiling.Value
    End Sub

    Private Sub numUDfloor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDfloor.ValueChanged
        iFloor = numUDfloor.Value
    End Sub

    '********* Idle chase - Master ***************
    ' - assumes Idle preset is loaded
    Sub chaseIdle() 'calls sendDMXpro()
        ' Scales the stored idle cue by the grand master and sends it. All 512 idle values are
        ' copied into tbar first. Only the channels from numUDBeg to numUDend (1-based controls,
        ' so index Value-1) are written into dmxdata; then rollBack gets the same range, the frame
        ' is sent, and the output monitor is refreshed. dmxdata has to be filled before sendDMXpro
        ' runs.
        Dim iFader As Short
        Dim iMstrLvl As Single
        If GMfader.Value = 0 Then
            iMstrLvl = 0
        Else
            ' For example, a master of 128 gives about 0.502, so an idle level of 200 becomes
            ' about 100.4 before it is stored in dmxdata's element type. Both arrays need at least
            ' 512 elements for the copy.
            iMstrLvl = GMfader.Value / 255.0
        End If
        Array.Copy(idleCueValues, tbar, 512)
        For iFader = numUDBeg.Value - 1 To numUDend.Value - 1
            dmxdata(iFader) = tbar(iFader) * iMstrLvl
        Next
        Call rollBack(numUDBeg.Value - 1, numUDend.Value - 1)
        sendDMXpro()
        OutputMonitor.updateOM(True, 512, 512)
    End Sub

    Private Sub TimerBubble_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBubble.Tick
        ' While flash, full-on or blackout is active the tick is ignored, and the flags are left
        ' untouched as well.
        If bFlash Or bFullOn Or bBlackOut Then Exit Sub
        ' The flags are set before bubbleUp is called, so that call runs with bCut set and
        ' bHolding cleared.
        bCut = True
        bHolding = False
        bubbleUp()
    End Sub

    ''' <summary>
    ''' Choosing this mode stops the bubble timer and shows Go, Cut and the loop box, and they are
    ''' hidden again when it is unchecked. rbSC2 below handles the loop box in the same way.
    ''' </summary>
    Private Sub rbSC1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSC1.CheckedChanged
        If rbSC1.Checked = True Then
            timerBubble.Stop()
            cmdGo.Visible = True
            cmdCut.Visible = True
            Me.chkLoop.Visible = True
        Else
            cmdGo.Visible = False
            cmdCut.Visible = False
            Me.chkLoop.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Choosing this mode also stops the bubble timer and shows Auto together with the loop box,
    ''' and it hides both when unchecked.
    ''' </summary>
    Private Sub rbSC2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSC2.CheckedChanged
        If rbSC2.Checked = True Then
            timerBubble.Stop()
            cmdAuto.Visible = True
            Me.chkLoop.Visible = True
        Else
            Me.chkLoop.Visible = False
            cmdAuto.Visible = False
        End If
    End Sub
#End Region

End Class
