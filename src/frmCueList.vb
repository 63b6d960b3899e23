' Shows and edits a lighting cue list as a grid bound to the first table of the shared DataSet
' dsCueXML, which holds four fixed columns (Cue, Fade, Hold, ShowName) at ordinals 0–3 and one
' Byte column per channel after them. loadCueList reads a Cue*.xml file, builds that schema,
' strips the leading "f" from channel names and binds the grid; the save handler puts the "f" back
' on a copy before writing. Editing actions change the table and then rely on rebindCues, which
' sorts channel columns numerically and binds the grid again. Row entry, double-clicks and the A/B
' buttons pass the grid row index to LoadSceneA/LoadSceneB and publish the cue number, name and
' fade time to frmMain and fadeLen. The shared cueFaders value and the mnucc menu checks are kept
' in step through getCueFaders.
Option Strict Off
Option Explicit On
Partial Friend Class frmCueList
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent creates dgvCues and the menu items, so every handler below depends on it
    ''' having run first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

    ''' <summary>
    ''' Inserts a blank cue numbered from the current row. For example, a current cue of 3 gives a
    ''' new row with cue 3.1, zero fade, hold and levels, named "++ Blank". The DBNull guard keeps
    ''' CDec from failing on an empty Cue cell.
    ''' </summary>
    Public Sub AI_puCGInsert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AI_puCGInsert.Click


        If IsDBNull(dgvCues.Item(0, dgvCues.CurrentRow.Index).Value) Then Exit Sub

        Dim s As Decimal
        s = CDec(dgvCues.Item(0, dgvCues.CurrentRow.Index).Value)


        AddNewCueRow("Blank", s, "Blank")

    End Sub

    ''' <summary>
    ''' Like the insert above, but it copies the current row. From cue 3 it makes cue 3.1 with the
    ''' same fade, hold and channel levels, and puts "++ " in front of its name.
    ''' </summary>
    Public Sub AI_puCGCopyIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AI_puCGCopyIns.Click

        If IsDBNull(dgvCues.Item(0, dgvCues.CurrentRow.Index).Value) Then Exit Sub

        Dim s As Decimal
        s = CDec(dgvCues.Item(0, dgvCues.CurrentRow.Index).Value)

        AddNewCueRow("Copy", s, "Copy")

    End Sub
    ' =========================================================================================================================
    Public Function AddNewCueRow(ByVal InsertAs As String, ByVal sceneNum As Decimal, Optional ByVal sceneName As String = "New") As String
        ' Insert Cue row to database above current
        Dim mRow As DataRow
        Dim mCol, I As Short

        ' Returns "None" until the row is added, then the new cue number as a String. Only
        ' InsertAs "UserCue" keeps sceneNum as given; any other value adds 0.1. Only "Copy" takes
        ' values from the current row; every other value fills zeros. Rows.Add appends to the
        ' table, so where the row appears depends on the grid's sort.
        AddNewCueRow = "None"
        ' A grid row index is used, so Copy reads the row the user sees, whatever order the table
        ' is in.
        I = dgvCues.CurrentRow.Index
        If sceneName = "New" Then
            sceneName = "++ New Cue"
        Else
            sceneName = "++ " & sceneName
        End If
        ' Example: sceneNum 3 becomes 3.1 for "Blank" and "Copy".
        If InsertAs <> "UserCue" Then sceneNum = sceneNum + 0.1  'for inserting new cue rqment
        mRow = dsCueXML.Tables(0).NewRow
        mRow(0) = sceneNum
        If InsertAs = "Copy" Then
            mRow(1) = dgvCues.Item(1, I).Value
            mRow(2) = dgvCues.Item(2, I).Value
            mRow(3) = "++ " & dgvCues.Item(3, I).Value
            ' Copies by position, so grid column index and table ordinal must match; this holds
            ' because the grid's columns are generated from the bound table.
            For mCol = 4 To dgvCues.Columns.Count - 1
                mRow(mCol) = dgvCues.Item(mCol, I).Value
            Next mCol
        Else
            mRow(1) = 0
            mRow(2) = 0
            mRow(3) = sceneName
            For mCol = 4 To dgvCues.Columns.Count - 1
                mRow(mCol) = 0
            Next mCol
        End If
        dsCueXML.Tables(0).Rows.Add(mRow)
        AddNewCueRow = sceneNum
        Unsaved = True
    End Function
    ' =========================================================================================================================
    Public Sub AI_puCGRenumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AI_puCGRenumber.Click
        ' reorder cue col 0 from 1 to n
        'Note: if shuffling cues  is desired, then ,
        '      sort cue list by cue, then re-order col0 here.
        Dim I As Short

        ' Numbers the rows in their current grid order. After a sort by Cue, cues 1, 1.1, 2 become
        ' 1, 2, 3.
        For I = 0 To dgvCues.RowCount - 1
            dgvCues.Item(0, I).Value = I + 1
        Next I

        Unsaved = True
    End Sub

    ''' <summary>
    ''' The row index, not the cue number, goes to LoadSceneA/LoadSceneB, so it follows the grid's
    ''' current display order.
    ''' </summary>
    Private Sub dgvCues_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCues.CellDoubleClick
        Dim sce As Short

        ' DblClick: LoadSceneA=colCellIdx=0; LoadSceneB=colCellIdx=1

        If e.ColumnIndex = 0 Then
            sce = e.RowIndex : LoadSceneA(sce)
        ElseIf e.ColumnIndex = 1 Then
            sce = e.RowIndex : LoadSceneB(sce)
        End If

    End Sub

    Public Sub loadCueList(ByVal filename As String)
        ' Reads generic .xml file for Cutlist

        On Error GoTo errLoadCueList
        ' The form stays hidden while the table is rebuilt and is shown again at the end. Because
        ' of the error handler, a failing statement is skipped and the Show at the end is still
        ' reached.
        Me.Hide()
        Dim scratchDS As DataSet

        ' Zero means no channel count is set yet, so the default of 16 is used.
        If cueFaders = 0 Then cueFaders = 16

        dgvCues.DataSource = Nothing
        scratchDS = New DataSet
        scratchDS.ReadXml(filename)
        ' 517 slots: four fixed columns plus up to 513 channel names. "-" marks an unused slot, so
        ' the loop further down adds only the names read from the file.
        Dim chaRead(516) As String

        Dim J As Short
        For J = 0 To 516
            chaRead(J) = "-"
        Next J
        ' Only the first table of the file is read for its column names, and its first four
        ' columns are taken as the fixed ones.
        Dim iMax = scratchDS.Tables(0).Columns.Count

        ' read col hdr XML and get faders from Cue file

        Dim orgFadersOrder(iMax - 5) As Short
        Dim I As Short
        ' orgFadersOrder gets one entry per channel column (iMax - 4 entries, upper bound iMax -
        ' 5).
        For I = 0 To iMax - 1
            chaRead(I) = scratchDS.Tables(0).Columns(I).ColumnName
            If I > 3 Then
                ' Drops the first character and converts to Short, e.g. "f12" gives 12.
                orgFadersOrder(I - 4) = Mid$(chaRead(I), 2)
            End If
        Next I
        ' A numeric sort, so the index of an entry is that channel's rank. For example, file
        ' columns f12, f3, f7 give 3, 7, 12.
        System.Array.Sort(orgFadersOrder)
        ' scratchDS is used only for the column names; the data is read into dsCueXML afterwards.
        scratchDS.Dispose()

        ' All tables are removed, last index first, so the indexes stay valid. The DataSet object
        ' itself is kept for other code that uses dsCueXML.
        While dsCueXML.Tables.Count > 0
            dsCueXML.Tables.RemoveAt(dsCueXML.Tables.Count - 1)
        End While

        ' The fixed columns get explicit types, so ReadXml converts Cue, Fade and Hold text to
        ' Decimal instead of leaving it as strings.
        dsCueXML.Tables.Add("CueList")
        dsCueXML.Tables("CueList").Columns.Add("Cue")
        dsCueXML.Tables("CueList").Columns.Item(0).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Add("Fade")
        dsCueXML.Tables("CueList").Columns.Item(1).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Add("Hold")
        dsCueXML.Tables("CueList").Columns.Item(2).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Add("ShowName")
        dsCueXML.Tables("CueList").Columns.Item(3).DataType = GetType(System.String)
        dsCueXML.Tables("CueList").Columns.Item(3).DefaultValue = ""

        Dim colName As String
        For I = 4 To 516
            If chaRead(I) <> "-" Then
                dsCueXML.Tables("CueList").Columns.Add(chaRead(I))
                ' Names still carry the "f" here, so they match the XML element names that ReadXml
                ' fills. The Byte type limits levels to 0–255, and the DefaultValue of 0 applies
                ' to rows added later.
                dsCueXML.Tables("CueList").Columns.Item(I).DataType = GetType(System.Byte)
                dsCueXML.Tables("CueList").Columns.Item(I).DefaultValue = 0
            End If
        Next I

        ' An empty channel element is a null level (Mono's reader throws on it), marked as such.
        Dim cueDoc As XDocument = XDocument.Load(filename)
        ' StartsWith("f") is case-sensitive, so the Fade element is not marked.
        For Each empty As XElement In cueDoc.Root.Descendants().Where(Function(x) x.Value = "" And x.Name.LocalName.StartsWith("f")).ToList()
            empty.SetAttributeValue(XName.Get("nil", "http://www.w3.org/2001/XMLSchema-instance"), "true")
        Next
        ' Marked elements load as DBNull. scrubCuelist then removes all-null columns (if that
        ' option is on) and sets the remaining nulls to 0.
        dsCueXML.ReadXml(cueDoc.CreateReader())
        dgvCues.DataSource = dsCueXML.Tables(0)
        ', Unit has int8s only 
        dgvCues.RowHeadersWidth = 25
        dgvCues.Columns(0).Width = 27
        dgvCues.Columns(1).Width = 33
        dgvCues.Columns(2).Width = 33
        dgvCues.Columns(3).Width = 120
        ' Freezing column 3 also freezes the columns to its left, so Cue, Fade, Hold and ShowName
        ' stay visible while the channels scroll sideways.
        dgvCues.Columns(3).Frozen = True
        dgvCues.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim JR As New DataGridViewCellStyle
        Dim padFH As Padding
        JR.Alignment = DataGridViewContentAlignment.MiddleRight
        padFH.Right = 1
        JR.Padding = padFH
        ' Shift right Cue data cols and remove 'f' from ColumnName of fader
        For I = 0 To 2
            dgvCues.Columns(I).DefaultCellStyle = JR
        Next I

        Dim dgvCol, Fdr As Short
        For dgvCol = 4 To dgvCues.ColumnCount - 1
            colName = dsCueXML.Tables("CueList").Columns(dgvCol).ColumnName
            ' Only a lowercase leading "f" is removed, so "f12" becomes "12". The names must be
            ' numeric afterwards, because the DisplayIndex loop below applies CShort to them.
            If Mid$(colName, 1, 1) = "f" Then
                dsCueXML.Tables("CueList").Columns(dgvCol).ColumnName = Mid$(colName, 2)
            End If
        Next dgvCol
        ' Bound again, so that the grid's columns take the new names.
        rebindCues()

        ' Sets each channel column's DisplayIndex from its rank. Example: with channels 3, 7, 12,
        ' column "7" has rank 1 and gets DisplayIndex 5.
        For dgvCol = 4 To dgvCues.ColumnCount - 1
            For Fdr = 0 To orgFadersOrder.Length - 1
                If CShort(dgvCues.Columns(dgvCol).Name) = orgFadersOrder(Fdr) Then
                    dgvCues.Columns(dgvCol).DisplayIndex = Fdr + 4
                    Exit For
                End If
            Next Fdr
        Next dgvCol

        scrubCuelist(cueFaders)


        ' Width is 110% of the grid plus 70, capped at 60% of the primary screen's work area.
        ' Height is one header height per row plus one, plus 70, capped at 70%. Example: 20 rows
        ' with a 23-pixel header give 70 + 21 * 23 = 553.
        Me.Width = ((dgvCues.Width * 1.1) + 70)
        If Me.Width > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width * 0.6 Then
            Me.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width * 0.6
        End If

        Me.Height = 70 + ((dgvCues.RowCount + 1) * dgvCues.ColumnHeadersHeight)
        If Me.Height > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height * 0.7 Then
            Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height * 0.7
        End If

        ' An ascending sort on Cue places inserted decimal cues such as 3.1 between 3 and 4.
        dgvCues.Sort(dgvCues.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Text = "Cues - cuelist " & filename
        Me.Show()
        Exit Sub

errLoadCueList:
        ' Continues with the statement after the failing one, so a partly read file can still
        ' leave a partly built table on show.
        Resume Next
    End Sub

    ''' <summary>
    ''' The cueFaders parameter hides the shared field of the same name and is only a count for the
    ''' message: each removed column lowers it by one, and the difference is reported. Removal
    ''' happens only while mnuDeleteNullCols is checked. With no rows at all, allNull stays True, so
    ''' every channel column is removed.
    ''' </summary>
    Public Sub scrubCuelist(ByVal cueFaders As Short)
        ' removes null columns
        Dim cuelistFaderCount As Short


        cuelistFaderCount = cueFaders

        If mnuDeleteNullCols.Checked Then
            Dim allNull As Boolean
            Dim Row, col As Short
            ' Walks from the last column down, so removing a column does not shift the indexes
            ' still to be visited.
            For col = dgvCues.ColumnCount - 1 To 4 Step -1
                allNull = True
                For Row = 0 To dgvCues.RowCount - 1
                    If Not IsDBNull(dgvCues.Item(col, Row).Value) Then
                        allNull = False : Exit For
                    End If
                Next Row
                If allNull Then
                    dsCueXML.Tables("CueList").Columns.Remove(dgvCues.Columns(col).Name)
                    rebindCues()
                    cueFaders -= 1
                End If
            Next col
        End If
        ' Example: called with 16, with three columns removed, it reports "FYI, 3 null column(s)
        ' were removed from cuelist".
        If cuelistFaderCount > cueFaders Then
            MsgBox("FYI, " & cuelistFaderCount - cueFaders & " null column(s) were removed from cuelist")
        End If
        ' now set any null fader values to 0
        Dim Row2, col2 As Short
        ' Writing 0 through the grid stores it in the bound table, so later code never meets
        ' DBNull in a channel cell.
        For Row2 = 0 To dgvCues.RowCount - 1
            For col2 = 4 To dgvCues.ColumnCount - 1
                If IsDBNull(dgvCues.Item(col2, Row2).Value) Then
                    dgvCues.Item(col2, Row2).Value = 0
                End If
            Next col2
        Next Row2

        Dim pad As Padding
        ', Unit has int8s only 
        Dim JR4Channels As New DataGridViewCellStyle
        JR4Channels.Alignment = DataGridViewContentAlignment.MiddleRight
        pad.Right = 1
        JR4Channels.Padding = pad

        Dim col3 As Short
        ' Every channel column gets the same right-aligned style, with 1 pixel of right padding
        ' and width 24.
        For col3 = 4 To dgvCues.ColumnCount - 1
            ' Shift right Cue data cols
            dgvCues.Columns(col3).DefaultCellStyle = JR4Channels
            ' and shrink faders [yuk, i know]
            dgvCues.Columns(col3).Width = 24
        Next col3
    End Sub

    ' ====================================================================================================

    Private Sub mnuLoadCuelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadCuelist.Click
        Dim JR As DataGridViewCellStyle
        Dim pad As Padding
        Dim I As Integer

        ' Starts in sysDrive & sysDir and lists only files matching Cue*.xml.
        frmMain.ofd1.InitialDirectory = sysDrive & sysDir
        frmMain.ofd1.FileName = "Cue_Default"
        frmMain.ofd1.Filter = "Cue|Cue*.xml"
        If frmMain.ofd1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            loadCueList(frmMain.ofd1.FileName)
            ' align number cuelist  columns right 
            JR = New DataGridViewCellStyle
            JR.Alignment = DataGridViewContentAlignment.MiddleRight
            pad.Right = 1
            JR.Padding = pad
            ' Applied after loadCueList returns. For the channel columns it replaces the style
            ' that scrubCuelist set.
            For I = 0 To 2
                dgvCues.Columns(I).DefaultCellStyle = JR
            Next
            Dim lastIndx As Short = dgvCues.ColumnCount - 1
            ' The copy constructor gives the channel columns their own style object, so the white
            ' ForeColor does not reach columns 0–2.
            JR = New DataGridViewCellStyle(JR)
            JR.ForeColor = System.Drawing.Color.White
            For I = 4 To lastIndx
                dgvCues.Columns(I).DefaultCellStyle = JR
            Next I
        End If
    End Sub
    Public Sub mnuSaveCuelist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveCuelist.Click
        Dim I As Integer
        Dim saveDS As DataSet

        frmMain.sfd1.InitialDirectory = sysDrive & sysDir
        frmMain.sfd1.FileName = "Cue_Default"
        frmMain.sfd1.Filter = "Cue|Cue*.xml"
        If frmMain.sfd1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Works on a copy so that renaming does not disturb the table bound to the grid. "12"
            ' becomes "f12", the form loadCueList expects and strips.
            saveDS = dsCueXML.Copy
            For I = 4 To dgvCues.ColumnCount - 1
                saveDS.Tables("CueList").Columns(I).ColumnName = "f" & saveDS.Tables("CueList").Columns(I).ColumnName
            Next I
            ' Only the CueList table is written, and it is written under the channel names that
            ' carry the "f".
            saveDS.Tables("CueList").WriteXml(frmMain.sfd1.FileName)
            saveDS.Dispose()
        End If
    End Sub

    Private Sub dgvCues_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCues.MouseDown
        ' make cue easier - use a menuStrip for cuelist edit comnds
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click anywhere on the grid opens the AI_PopUps menu, which holds the cue
            ' list edit commands.
            Me.AI_PopUps.Anchor = AnchorStyles.Bottom
            Me.AI_PopUps.ShowDropDown()
        End If

    End Sub
    Private Sub mnuAddNewCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddNewCol.Click
        Dim newVal As String
        Dim newInt As Short

        ' The default offered is the last grid column's name plus one; for example, a last column
        ' "12" offers 13. With five or fewer columns, 1 is offered.
        If dgvCues.ColumnCount > 5 Then
            newVal = dgvCues.Columns(dgvCues.ColumnCount - 1).Name
            newInt = CInt(newVal) + 1
        Else
            newVal = "1"
            newInt = 1
        End If
        ' Cancel returns an empty string, which fails IsNumeric and ends the handler.
        newVal = InputBox("New channel number", "DMX channel (1,512)", CStr(newInt), 2, 3)
        If Not IsNumeric(newVal) Then Exit Sub
        If CInt(newVal) < 1 Or CInt(newVal) > 512 Then Exit Sub
        newInt = CInt(newVal)
        Dim dupCol As Short
        ' IndexOf returns -1 when no column has that name, so any value of zero or more means a
        ' duplicate.
        dupCol = dsCueXML.Tables("CueList").Columns.IndexOf(newVal)
        If dupCol >= 0 Then
            MsgBox("Column already exists!")
        Else
            dsCueXML.Tables("CueList").Columns.Add(newVal, GetType(System.Byte))
            ApplyDGVstyle(newVal)
            ' The total column count is passed in, and scrubCuelist uses it only to report removed
            ' columns.
            scrubCuelist(dsCueXML.Tables("CueList").Columns.Count)

        End If
    End Sub
    Private Sub mnuDeleteColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteColumn.Click

        ' The grid column's name is the table column's name, so the column under the current cell
        ' is removed from the table and the grid is bound again.
        dsCueXML.Tables("CueList").Columns.Remove(dgvCues.Columns(dgvCues.CurrentCell.ColumnIndex).Name)
        rebindCues()

    End Sub
    Private Sub dgvCues_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCues.CellEndEdit
        ' test for null fader value 
        If e.ColumnIndex = 3 Then Exit Sub    'CueText
        ' Fade, Hold, Cue and the channel columns are never left null after an edit; ShowName is
        ' skipped above.
        If IsDBNull(dgvCues.Item(e.ColumnIndex, e.RowIndex).Value) Then
            dgvCues.Item(e.ColumnIndex, e.RowIndex).Value = 0
        End If

        If e.ColumnIndex > 3 Then
            ' With Option Strict Off, the cell value is compared late-bound; a channel level
            ' outside 0–255 is reset to 0.
            If dgvCues.Item(e.ColumnIndex, e.RowIndex).Value > 255 _
                    Or dgvCues.Item(e.ColumnIndex, e.RowIndex).Value < 0 Then _
                    dgvCues.Item(e.ColumnIndex, e.RowIndex).Value = 0
        End If
    End Sub
    Private Sub dgvCues_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvCues.DataError
        ' Any grid data error, such as text typed into a Decimal or Byte cell, shows this message.
        MsgBox("Enter a number between 0-255")
    End Sub

    Private Sub btnB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnB.Click
        ' LoadBank with cue data
        If dgvCues.CurrentCell.ColumnIndex >= 0 And dgvCues.CurrentCell.RowIndex >= 0 Then
            ' Loads the current row into bank B; only the row index is used, whichever column
            ' holds the current cell.
            loadSceneB(CShort(dgvCues.CurrentCell.RowIndex))
        End If
    End Sub
    Private Sub btnA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnA.Click
        ' LoadBank with cue data 
        If dgvCues.CurrentCell.ColumnIndex >= 0 And dgvCues.CurrentCell.RowIndex >= 0 Then
            loadSceneA(CShort(dgvCues.CurrentCell.RowIndex))
        End If
    End Sub
    Private Sub dgvCues_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCues.RowEnter
        ' Columns are found by name, so channel reordering does not affect this. Example: cue 3.1
        ' named "++ Blank" shows "C 3.1 [++ Blank]".
        tsTxtCue.Text = "C " & dgvCues.Item("Cue", e.RowIndex).Value & " [" & dgvCues.Item("ShowName", e.RowIndex).Value & "]"
        frmMain.tsCueNo.Text = dgvCues.Item("Cue", e.RowIndex).Value
        frmMain.tsCueDesc.Text = dgvCues.Item("ShowName", e.RowIndex).Value
        ' fadeLen is in milliseconds: a Fade of 2.5 gives 2500.
        fadeLen = CInt(CSng(dgvCues.Item("Fade", e.RowIndex).Value) * 1000)
    End Sub
    Private Sub mnucc8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc8.Click
        ' cueFaders changes only if the item is checked after the click. getCueFaders then sets
        ' the menu checks again from cueFaders, so if the item was unchecked, the previous choice
        ' is checked once more.
        If mnucc8.Checked Then cueFaders = 8
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc16.Click
        If mnucc16.Checked Then cueFaders = 16
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc24.Click
        If mnucc24.Checked = True Then cueFaders = 24
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc32.Click
        If mnucc32.Checked Then cueFaders = 32
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc48.Click
        If mnucc48.Checked Then cueFaders = 48
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc64.Click
        If mnucc64.Checked Then cueFaders = 64
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc128.Click
        If mnucc128.Checked Then cueFaders = 128
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc256_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc256.Click
        If mnucc256.Checked Then cueFaders = 256
        getCueFaders(cueFaders)
    End Sub
    Private Sub mnucc512_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucc512.Click
        If mnucc512.Checked Then cueFaders = 512
        getCueFaders(cueFaders)
    End Sub
    Public Sub getCueFaders(ByVal faders As Short)
        ' toggle max channels for CueList
        'menu set from cueFaders

        mnucc8.Checked = False
        mnucc16.Checked = False
        mnucc24.Checked = False
        mnucc32.Checked = False
        mnucc48.Checked = False
        mnucc64.Checked = False
        mnucc128.Checked = False
        mnucc256.Checked = False
        mnucc512.Checked = False
        Select Case faders
            Case 8 : mnucc8.Checked = True
            Case 16 : mnucc16.Checked = True
            Case 24 : mnucc24.Checked = True
            Case 32 : mnucc32.Checked = True
            Case 48 : mnucc48.Checked = True
            Case 64 : mnucc64.Checked = True
            Case 128 : mnucc128.Checked = True
            Case 256 : mnucc256.Checked = True
            Case 512 : mnucc512.Checked = True
            Case Else : mnucc16.Checked = True

        End Select

    End Sub

    Private Sub frmCueList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        ' back to solid state from transparent state
        Me.Opacity = 1
        Me.TransparencyKey = Color.Empty
    End Sub

	Private Sub frmCueList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Makes the menu checks match the shared cueFaders before the form is used.
		getCueFaders(cueFaders)
		'' Force the Cue grid headers to use user-specified colors
		dgvCues.EnableHeadersVisualStyles = False
	End Sub
    Private Sub mnuNewCueList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewCueList.Click
        ' A new list turns off the removal of null columns, so scrubCuelist will not drop its
        ' columns.
        mnuDeleteNullCols.Checked = False
        ' With Resume Next, a non-numeric answer makes CInt fail and the assignment is skipped. A
        ' channel answer then stays 0 and is rejected by the range check; a row answer stays 0 and
        ' still gives one row.
        On Error Resume Next
        Dim dmxFc As Short
        Dim dmxLc As Short
        Dim newRows As Integer ' counts the number of new Rows requested
        Dim Col, Row, colK, I As Integer
        ' get lowest and highest fader number
        dmxFc = CInt(InputBox("First Channel", , , , ))
        dmxLc = CInt(InputBox("Last Channel", , , , ))
        newRows = CInt(InputBox("Number of Rows", , , , ))
        If dmxFc = 0 Or dmxLc = 0 Or dmxFc > 512 Or dmxLc > 512 _
                Or Not IsNumeric(dmxFc) Or Not IsNumeric(dmxLc) Or dmxLc < dmxFc Then
            MsgBox("DMX channel must be between 1-512 and Last channel must be >= First channel")
            Exit Sub
        End If
        dgvCues.DataSource = Nothing
        While dsCueXML.Tables.Count > 0
            dsCueXML.Tables.RemoveAt(dsCueXML.Tables.Count - 1)
        End While
        ' Same fixed schema as loadCueList, but with a default of 0 for Cue, Fade and Hold.
        dsCueXML.Tables.Add("CueList")
        dsCueXML.Tables("CueList").Columns.Add("Cue")
        dsCueXML.Tables("CueList").Columns.Item(0).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Item(0).DefaultValue = 0
        dsCueXML.Tables("CueList").Columns.Add("Fade")
        dsCueXML.Tables("CueList").Columns.Item(1).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Item(1).DefaultValue = 0
        dsCueXML.Tables("CueList").Columns.Add("Hold")
        dsCueXML.Tables("CueList").Columns.Item(2).DataType = GetType(System.Decimal)
        dsCueXML.Tables("CueList").Columns.Item(2).DefaultValue = 0
        dsCueXML.Tables("CueList").Columns.Add("ShowName")
        dsCueXML.Tables("CueList").Columns.Item(3).DataType = GetType(System.String)
        dsCueXML.Tables("CueList").Columns.Item(3).DefaultValue = ""
        ' MAKE COL NAMES
        ' Columns are named from First to Last. For example, First 1 and Last 8 give eight
        ' columns named 1 to 8, and First = Last = 5 gives one column named 5.
        For Col = 4 To dmxLc - dmxFc + 4
            ' need to start at offset = 4, cuz base Cue,Fade,Hold,Text are yet to be added
            dsCueXML.Tables("CueList").Columns.Add(Col + dmxFc - 4)
            dsCueXML.Tables("CueList").Columns.Item(Col).DataType = GetType(System.Byte)
            dsCueXML.Tables("CueList").Columns.Item(Col).DefaultValue = 0
        Next Col
        ' MAKE ROWS
        For Row = 0 To Math.Max((newRows - 1), 0)
            ' "Cuelist" still finds the table: when no table name matches exactly, a name lookup
            ' in the collection ignores case.
            dsCueXML.Tables("Cuelist").Rows.Add()
        Next Row
        ' MAKE HEADERS
        dgvCues.DataSource = dsCueXML.Tables("Cuelist")

        For I = 0 To Math.Max(newRows - 1, 0)
            ' Cues are numbered 1 to n in row order, and each row is named " Row n".
            dgvCues.Item(0, I).Value = I + 1
            dgvCues.Item(3, I).Value = " Row " & (I + 1)
        Next I

        dgvCues.RowHeadersWidth = 25
        dgvCues.Columns(0).Width = 27
        dgvCues.Columns(1).Width = 33
        dgvCues.Columns(2).Width = 33
        dgvCues.Columns(3).Width = 120
        dgvCues.Columns(3).Frozen = True
        dgvCues.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim JR4Channels As New DataGridViewCellStyle
        Dim pad As Padding
        JR4Channels.Alignment = DataGridViewContentAlignment.MiddleRight
        pad.Right = 1
        JR4Channels.Padding = pad
        ' Shift right Cue data cols
        For I = 0 To 2
            dgvCues.Columns(I).DefaultCellStyle = JR4Channels
        Next I
        For Col = 4 To dgvCues.ColumnCount - 1
            ' shrink faders [yuk, i know]
            dgvCues.Columns(Col).Width = 24
        Next Col
        For Row = 0 To dgvCues.RowCount - 1
            ' set Fade and Hold data to 0 if null
            For colK = 1 To 2
                If IsDBNull(dgvCues.Item(colK, Row).Value) Then
                    dgvCues.Item(colK, Row).Value = 0
                End If
            Next colK
        Next Row
    End Sub

    Public Sub updateCueColumns()

        Dim lastA, lastColIndx As Short
        ' Check if mixer fader has been set first, and use that column
        Dim colEndIdx As Short       ' no zero channel yet - used 1 thru 511
        Dim Col As Short
        For Col = 1 To 511
            ' Finds the highest channel index from 1 to 511 with a nonzero tbar value; if none is
            ' set, colEndIdx stays 0.
            If tbar(Col) > 0 Then colEndIdx = Col
        Next


        For Col = 0 To colEndIdx
            If tbar(Col) > 0 Then
                ' lastA ends as the last name examined. It equals Col + 1 only if that channel's
                ' column exists. With no channel columns, lastA stays 0, so a column is added.
                For lastColIndx = 4 To dgvCues.ColumnCount - 1
                    lastA = CInt(dgvCues.Columns(lastColIndx).Name)
                    If lastA - 1 = Col Then Exit For
                Next lastColIndx
                ' if now equal, then exists, else, if 0 Then insert col; 
                If lastA - 1 <> Col Then
                    ' Example: a nonzero tbar(4) needs a column named "5".
                    Dim colAsStr As String = CStr(Col + 1)
                    ' Note dgv col name = chan +1
                    dsCueXML.Tables("CueList").Columns.Add(colAsStr, GetType(System.Byte))
                    ' The DefaultValue of 0 set there applies to rows added later. ApplyDGVstyle
                    ' binds again, so the new column lands in channel order.
                    ApplyDGVstyle(colAsStr)
                End If
            End If
        Next
    End Sub


    Public Sub updateCueColumnsB()

        Dim lastA, lastColIndx As Short
        ' Check if mixer fader has been set first, and use that column
        Dim colEndIdx As Short       ' no zero channel yet - used 1 thru 511
        Dim Col As Short
        For Col = 1 To 511
            ' Same as updateCueColumns, but it reads the tbarB levels.
            If tbarB(Col) > 0 Then colEndIdx = Col
        Next


        For Col = 0 To colEndIdx
            If tbarB(Col) > 0 Then
                For lastColIndx = 4 To dgvCues.ColumnCount - 1
                    lastA = CInt(dgvCues.Columns(lastColIndx).Name)
                    If lastA - 1 = Col Then Exit For
                Next lastColIndx
                ' if now equal, then exists, else, if 0 Then insert col; 
                If lastA - 1 <> Col Then
                    Dim colAsStr As String = CStr(Col + 1)
                    ' Note dgv col name = chan +1
                    dsCueXML.Tables("CueList").Columns.Add(colAsStr, GetType(System.Byte))
                    ApplyDGVstyle(colAsStr)
                End If
            End If
        Next
    End Sub

    ' =========================================================================================================================
    Public Sub ApplyDGVstyle(ByVal f As String)
        dsCueXML.Tables("CueList").Columns.Item(f).DefaultValue = 0
        ' Setting DataSource again generates the grid's columns anew, so this column's width and
        ' style can only be set after rebindCues returns.
        rebindCues()
        dgvCues.Columns(f).Width = 24
        Dim JR As New DataGridViewCellStyle
        Dim pad As Padding
        JR.Alignment = DataGridViewContentAlignment.MiddleRight
        pad.Right = 1
        JR.Padding = pad
        dgvCues.Columns(f).DefaultCellStyle = JR
    End Sub

    ''' <summary>Binds the grid again, so that its columns follow the table's.</summary>
    Private Sub rebindCues()
        ' Unbinds before the ordinals change, so the grid does not follow each move.
        dgvCues.DataSource = Nothing
        ' Channel columns in channel order, placed from the left (Mono's grid does not move a
        ' column for its DisplayIndex).
        Dim channels As List(Of DataColumn) = dsCueXML.Tables("CueList").Columns.Cast(Of DataColumn)().Skip(4).OrderBy(Function(c) Val(c.ColumnName)).ToList()
        For k As Integer = 0 To channels.Count - 1
            ' Ordinals start at 4, so the fixed Cue, Fade, Hold and ShowName columns stay at 0–3.
            channels(k).SetOrdinal(k + 4)
        Next
        dgvCues.DataSource = dsCueXML.Tables("CueList")
    End Sub

    Private Sub dgvCues_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCues.CellContentClick

    End Sub
End Class
