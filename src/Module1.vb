' Holds the program's shared state and the module routines that the forms call: scene loading and
' saving between the cue grid and two 512-channel banks, loading a media cue list from XML,
' watching a network share for a state file and reading its tempo, listing domains and computers,
' and the registration checks. Scene values go from frmCueList.dgvCues into tbar (bank A) or tbarB
' (bank B); loadSceneA copies bank A into dmxdata and sends it only when bank A is hot, while
' loadSceneB only stages bank B. Watching runs startWatching, which wires logChange to raise
' bWatchChanged, and ParseWatchState reads the tempo; stopWatching turns both off. Registration
' runs isValidReg, which calls Avenger for the build's age, then Verdict against the registry,
' then one of EnableMe, HobbleMe or DisableMe.
Imports System
Imports Microsoft.Win32
Imports System.IO
Imports System.DirectoryServices
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Module Module1

    ' Milliseconds since the system started, as KERNEL32's GetTickCount gives them.
    Public Function GetTickCount() As Integer
        Return Environment.TickCount
    End Function

    ''' <summary>
    ''' bWatchChanged is raised only by logChange and cleared by stopWatching.
    ''' </summary>
    Public bLoaded As Boolean = False, bWatch As Boolean = True, bWatchChanged As Boolean = False, bPreset As Boolean = False
    Public iCodeDays As Short, iDemoDays As Short

    'hack to force window/pick monitor 2
    Public iMonitors, m1Wid, m1Ht, m1Top, m1Bot As Integer

    Public DeviceType As String, sErr As String, prevScene As String
    Public Direction As Short, iOffset As Short, iIndx As Short
    Public ElapTime As Double, StartTime As Double, elapFadeTime As Long
    Public iCount As Long, iWatch As Long, iMusic As Long

    Public gMaster, xFade As Single
    Public fadeLen, holdTime As Integer
    Public numUpDnFadeB, numUpDnHoldB As Single
    Public numUpDnFade, numUpDnHold As Single
    Public bBlackOut, bFullOn, bSetChase As Boolean, bChase As Boolean
    Public Unsaved, bHolding, isGold As Boolean, UnsavedPatch As Boolean, numChanChanged As Boolean
    Public deviceInitialized As Boolean

    ''' <summary>
    ''' Every name up to tbarBU is typed Byte by the trailing As, and each (512) array has 513
    ''' slots, 0 to 512; the scene routines use slots 0 to 511 as channels 1 to 512.
    ''' </summary>
    Public dmxdata(512), sliderDMX(16), tbar(512), tbarBmpA(16), tbarB(512), tbarBmpB(16), tbarBU(512) As Byte, tPatch(1536) As Short, tSpectrum(52) As Short
    Public Chase1(512), Chase2(512), Chase3(512), Chase4(512) As Byte
    ''' <summary>
    ''' smValues and smValuesBump are Byte like the trailing As; smCue is Short.
    ''' </summary>
    Public smValues(9), smValuesBump(9) As Byte, smCue(9) As Short
    Public smCueValues(512), idleCueValues(512) As Byte
    Public chaseUpDn(512) As Boolean

    Public currShowFileN, currShowFileNP As String, currentPatchName As String
    Public sysDrive As String, sysDir As String, sWatchGenre As String, sPresetGenre As String, sEFX As String
    Public sSQL As String, inTrigger As String, bInTrigger As Boolean, bInEFX As Boolean

    Public prevCueRow, thisCueRow, iCurrRow, autoStartCueRow, autoEndCueRow As Short
    Public iCueRow As Short, iNextCueRow As Short, iLastRow As Short, iChase As Short = 0
    Public PortNumber As Short, iIncrement As Short, mainFaders As Short, cueFaders As Short, hackCount As Short
    ''' <summary>
    ''' ibank, ibank0 and iFader1 are all Byte because the As at the end applies to each of them.
    ''' </summary>
    Public inumUDsetAll As Short = 150, currPos As Single, ibank, ibank0, iFader1 As Byte

    ''' <summary>
    ''' Times are in milliseconds; ParseWatchState overwrites chaseDJtime and chaseTime with 60000
    ''' divided by the tempo, so 500 matches a tempo of 120.
    ''' </summary>
    Public chaseTime As Single, chaseDJtime As Single = 500, chaseTapTime As Single = 500
    Public watchfolder As System.IO.FileSystemWatcher, dsCueXML As New DataSet, dsMusicXML As New DataSet
    ''' <summary>
    ''' Registry subkey under CurrentUser that Verdict and newPW read and write.
    ''' </summary>
    Public Const apHive = "SOFTWARE\NorlaDor\belvelio_Lighting"
    Public regPath, keyName As String
    Public regKey As Microsoft.Win32.RegistryKey
    Public bAutoRun As Boolean, bBackUp As Boolean, bCut As Boolean, bTrnspy As Boolean, btap As Boolean

    ''' <summary>
    ''' Walks from the last character to the first, appending each one, so "ab c" returns "c ba"; an
    ''' empty string skips the loop and returns "".
    ''' </summary>
    Function Reverse(ByVal sIn As String) As String
        Dim Result As String = ""
        Dim Indx As Integer = Len(sIn)
        Do While Indx >= 1
            Result = Result & Mid(sIn, Indx, 1)
            Indx -= 1
        Loop

        Return Result
    End Function

    ''' <summary>
    ''' initPro must run before sendDMXpro so the device is ready. Only the first mainFaders
    ''' channels take the grand master fader's level; the refresh calls after the send cover all 512
    ''' channels so the faders, level display and output monitor match what was sent.
    ''' </summary>
    Sub startDMX()
        Dim i As Short, val As Short
        Call USBDMXPro.initPro()
        val = frmRun.GMfader.Value
        For i = 0 To mainFaders - 1
            dmxdata(i) = val
        Next
        USBDMXPro.sendDMXpro()
        frmMain.setFaders(True, 0, 512)
        frmMain.setDMXlevels(True, 0, 512)
        OutputMonitor.updateOM(True, 512, 512)
    End Sub

    ''' <summary>
    ''' Busy-waits while pumping Windows messages, so the UI stays live but other event handlers can
    ''' run inside the wait; ms is only read, and zero or a negative value returns at once.
    ''' </summary>
    Sub WaitSome(ByRef ms As Integer)
        Dim tick As New Stopwatch()
        tick.Start()

        While (tick.ElapsedMilliseconds < ms)
            Application.DoEvents()
        End While

        tick.Stop()
    End Sub

    ''' <summary>
    ''' Any error jumps to the handler, which exits quietly, so a bad cell value leaves bank A
    ''' partly loaded with no message.
    ''' </summary>
    Sub loadSceneA(ByRef cue As Short)
        On Error GoTo Err_loadSceneA
        Dim iC As Short, i As Short

        ' Out-of-range rows are ignored, so callers can pass one past the last row without checks.
        If cue < 0 Or cue > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        numUpDnFade = CSng(frmCueList.dgvCues("Fade", cue).Value)
        numUpDnHold = CSng(frmCueList.dgvCues("Hold", cue).Value)
        ' The boxes write back to the cue in dgv3Cues, so the new cue goes there first.
        frmRun.dgv3Cues("cCueName", 1).Value = frmCueList.dgvCues("ShowName", cue).Value
        frmRun.dgv3Cues("Cue", 1).Value = frmCueList.dgvCues("Cue", cue).Value
        frmRun.NumUpDownFade.Value = numUpDnFade
        frmRun.NumUpDownHold.Value = numUpDnHold
        ' The next cue is the one after it, whatever its Fade and Hold, as findCueRow sets it.
        iNextCueRow = cue + 1

        ' The boxes hold seconds, so a Fade of 2.5 gives a fadeLen of 2500 ms.
        fadeLen = frmRun.NumUpDownFade.Value * 1000
        holdTime = frmRun.NumUpDownHold.Value * 1000
        ' Clearing first keeps a channel that has no column in the grid at 0 instead of a value
        ' from the last scene.
        For iC = 0 To 512 - 1
            tbar(iC) = 0
        Next

        ' Columns from index 4 onward are channels, and each column's Name is the 1-based channel
        ' number, so a column named "7" fills tbar(6).
        For i = 4 To frmCueList.dgvCues.ColumnCount - 1
            iC = CInt(frmCueList.dgvCues.Columns(i).Name) - 1
            tbar(iC) = frmCueList.dgvCues(i, cue).Value
        Next

        Call frmMain.setFaders(True, 0, 512)

        ' dmxdata is refreshed from bank A whatever the hot checkbox says; only the send to the
        ' device depends on it.
        System.Array.Copy(tbar, dmxdata, 512)
        If frmRun.chkBankAhot.Checked Then
            Call USBDMXPro.sendDMXpro()
        End If

        Call OutputMonitor.updateOM(True, 512, 512)

        'restore restart name
        frmCueList.lblCueLoaded.Text = "Last send, Cue " & frmRun.dgv3Cues("Cue", 1).Value & " [" & frmRun.dgv3Cues("cCueName", 1).Value & "], " & "Bank A"
Exit_loadSceneA:
        Exit Sub
Err_loadSceneA:
        Resume Exit_loadSceneA
    End Sub

    ''' <summary>
    ''' Loads a cue into bank B only; unlike loadSceneA it leaves dmxdata untouched and sends
    ''' nothing, so bank B is staged for a later crossfade.
    ''' </summary>
    Sub loadSceneB(ByVal cue As Short)
        On Error GoTo Err_loadSceneB
        Dim iC As Short, i As Short

        If cue < 0 Or cue > frmCueList.dgvCues.RowCount - 1 Then Exit Sub

        numUpDnFadeB = CSng(frmCueList.dgvCues("Fade", cue).Value)
        numUpDnHoldB = CSng(frmCueList.dgvCues("Hold", cue).Value)
        ' The boxes write back to the cue in dgv3Cues, so the new cue goes there first; their
        ' findCueRow moves iNextCueRow, which stays on scene B's row, for the cue after it.
        frmRun.dgv3Cues("cCueName", 2).Value = frmCueList.dgvCues("ShowName", cue).Value
        frmRun.dgv3Cues("Cue", 2).Value = frmCueList.dgvCues("Cue", cue).Value
        frmRun.NumUpDownFadeB.Value = numUpDnFadeB
        frmRun.NumUpDownHoldB.Value = numUpDnHoldB
        iNextCueRow = cue

        ' Clearing first keeps channels without a grid column at 0.
        For iC = 0 To 512 - 1
            tbarB(iC) = 0
        Next

        For i = 4 To frmCueList.dgvCues.ColumnCount - 1
            iC = CInt(frmCueList.dgvCues.Columns(i).Name) - 1
            tbarB(iC) = frmCueList.dgvCues(i, cue).Value
        Next

        ' Starting at mainFaders redraws only the bank B group of faders.
        Call frmMain.setFaders(True, mainFaders, 512)

        'restore restart name
        frmCueList.lblCueLoaded.Text = "Last send, Cue " & frmRun.dgv3Cues("Cue", 2).Value & " [" & frmRun.dgv3Cues("cCueName", 2).Value & "], " & "Bank B"
Exit_loadSceneB:
        Exit Sub
Err_loadSceneB:
        Resume Exit_loadSceneB
    End Sub

    ''' <summary>
    ''' Writes a bank's channel values into the grid row that findCueRow returns for sceneNum, and
    ''' returns False when that row is missing. Bank "A" reads tbar and "B" reads tbarB; any other
    ''' text writes 0, since tbar_val is never set. The other optional parameters are not read.
    ''' </summary>
    Function saveScene(ByRef Bank As String, ByRef sceneNum As String, _
        Optional ByVal fadeRate As Short = 2, Optional ByVal Hold As Short = 0, Optional ByRef sceneName As String = "New") As Boolean
        Dim tbar_val As Byte, x As Short
        Dim rowCount, colCount, i As Short, colName As String, iC As Short
        Dim bResult As Boolean = False
        Dim iRow As Short = 0

        colName = ""
        rowCount = 0
        iC = 0

        iRow = frmRun.findCueRow(sceneNum)

        If iRow < 0 Then
            Exit Function
        End If

        ' Channel columns start at index 4, so colCount is the number of channel columns.
        colCount = frmCueList.dgvCues.ColumnCount - 4
        ' For each channel index 0 to 512 the inner loop looks for the column for that channel; at
        ' most one column per channel is written, because of Exit For.
        Do
            For i = 4 To colCount + 3
                colName = frmCueList.dgvCues.Columns.Item(i).Name
                x = CShort(colName) - 1

                If rowCount = x Then
                    Select Case Bank
                        Case "A"
                            tbar_val = tbar(x)
                        Case "B"
                            tbar_val = tbarB(x)
                    End Select
                    'set cell value
                    frmCueList.dgvCues.Item(i, iRow).Value = tbar_val
                    iC += 1
                    Exit For
                End If

                ' Completion is seen on a later channel's scan, after a column that does not
                ' match. With channel columns "1" and "3": channel 0 writes column "1", channel 2
                ' writes column "3" so iC is 2, and at channel 3 the first column fails to match,
                ' the check passes, Unsaved is set and True is returned. With no channel columns
                ' the inner loop never runs and the result stays False.
                If iC = colCount Then
                    Unsaved = True
                    bResult = True
                    Exit Do
                End If

            Next
            rowCount += 1
        Loop While rowCount <= 512
        saveScene = bResult
    End Function

#Region "Media file"

    ''' <summary>
    ''' Resume Next in the handler logs each failing line to lbHistory and goes on with the next
    ''' one, so a bad file can still leave a partly set up grid.
    ''' </summary>
    Sub loadMedia(filePath As String)
        On Error GoTo Err_loadMedia

        frmRun.dgvMedia.DataSource = Nothing
        frmRun.dgvMedia.Columns.Clear()

        While frmRun.dgvMedia.ColumnCount > 0
            frmRun.dgvMedia.Columns.RemoveAt(frmRun.dgvMedia.ColumnCount - 1)
        End While

        ' The DataSet only ever holds the "Cue" table, so removing table 0 drops the old list
        ' before the schema is rebuilt.
        If dsMusicXML.Tables.Count > 0 Then dsMusicXML.Tables.RemoveAt(0) 'clear from ram

        ' dynamically create some columns
        dsMusicXML.Tables.Add("Cue")
        dsMusicXML.Tables("Cue").Columns.Add("Num", Type.GetType("System.Single")) '0
        dsMusicXML.Tables("Cue").Columns.Add("mTag", Type.GetType("System.Boolean"))
        dsMusicXML.Tables("Cue").Columns("mTag").DefaultValue = False
        dsMusicXML.Tables("Cue").Columns.Add("Description")
        dsMusicXML.Tables("Cue").Columns.Add("EFX")
        dsMusicXML.Tables("Cue").Columns("EFX").DefaultValue = "-"
        dsMusicXML.Tables("Cue").Columns.Add("BegTime", Type.GetType("System.Single"))
        dsMusicXML.Tables("Cue").Columns("BegTime").DefaultValue = 0
        dsMusicXML.Tables("Cue").Columns.Add("EndTime", Type.GetType("System.Single"))
        dsMusicXML.Tables("Cue").Columns("EndTime").DefaultValue = 0
        dsMusicXML.Tables("Cue").Columns.Add("Trigger")
        dsMusicXML.Tables("Cue").Columns("Trigger").DefaultValue = "-"
        dsMusicXML.Tables("Cue").Columns.Add("FadeIn", Type.GetType("System.Single"))
        dsMusicXML.Tables("Cue").Columns("FadeIn").DefaultValue = 0
        dsMusicXML.Tables("Cue").Columns.Add("Cue", Type.GetType("System.Single")) '8
        dsMusicXML.Tables("Cue").Columns("Cue").DefaultValue = 0
        dsMusicXML.Tables("Cue").Columns.Add("mMod") '9
        dsMusicXML.Tables("Cue").Columns("mMod").DefaultValue = "-"

        dsMusicXML.ReadXml(filePath) ' load into memory
        frmRun.dgvMedia.DataSource = dsMusicXML.Tables("Cue") ' bind data
        ' Formatting needs more than one row and at least ten columns; otherwise the user is told
        ' the file has no valid data.
        If frmRun.dgvMedia.RowCount > 1 And frmRun.dgvMedia.ColumnCount > 0 Then
            frmRun.dgvMedia.RowHeadersWidth = 25
            frmRun.dgvMedia.Columns(0).HeaderText = "#"
            frmRun.dgvMedia.Columns(0).Width = 30
            frmRun.dgvMedia.Columns(1).HeaderText = "Tag"
            frmRun.dgvMedia.Columns(1).Width = 30
            frmRun.dgvMedia.Columns(2).Width = 60
            frmRun.dgvMedia.Columns(3).Width = 75
            frmRun.dgvMedia.Columns(4).HeaderText = "Beg"
            frmRun.dgvMedia.Columns(4).Width = 35
            frmRun.dgvMedia.Columns(5).HeaderText = "End"
            frmRun.dgvMedia.Columns(5).Width = 35
            frmRun.dgvMedia.Columns(7).Width = 45
            frmRun.dgvMedia.Columns(8).Width = 40
            frmRun.dgvMedia.Columns(9).HeaderText = "Mod"
            frmRun.dgvMedia.Columns(9).Width = 300
            frmRun.dgvMedia.CurrentCell = frmRun.dgvMedia.Rows(0).Cells(0)
            ' A missing Tag in the XML comes back as DBNull, which the Boolean column would show
            ' as blank, so it is set to False.
            For i As Short = 0 To frmRun.dgvMedia.RowCount - 1
                If IsDBNull(frmRun.dgvMedia.Item("mTag", i).Value) Then
                    frmRun.dgvMedia.Item("mTag", i).Value = False
                End If
            Next
        Else
            MsgBox("Error loading cue data. " & filePath & " has no vaiid data")
            frmRun.lbHistory.Items.Add("Error loading cue data, " & Err.Description)
        End If
        ' Sorts by Num; if the grid has no columns this fails and the handler logs it.
        frmRun.dgvMedia.Sort(frmRun.dgvMedia.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
Exit_loadMedia:
        Exit Sub
Err_loadMedia:
        frmRun.lbHistory.Items.Add("Error loading cue grid, " & Err.Description)
        Resume Next
    End Sub

#End Region

    ''' <summary>
    ''' Takes the text after the first underscore as a number, so "fader_12" gives 12. With no
    ''' underscore InStr gives 0 and the whole name is used; text that is not a number makes CShort
    ''' throw, and that error reaches the caller.
    ''' </summary>
    Function indxOf(ByVal controlName As String) As Short
        indxOf = CShort(Mid(controlName, InStr(controlName, "_") + 1, controlName.Length))
    End Function

    ''' <summary>
    ''' Handler wired in startWatching; it only raises bWatchChanged, and only for Changed events,
    ''' not for creates, deletes or renames.
    ''' </summary>
    Sub logChange(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        If e.ChangeType = System.IO.WatcherChangeTypes.Changed Then
            bWatchChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Creates the state file, replacing any existing one, with the defaults that ParseWatchState
    ''' reads; since Running is "Stopped", a parse of this file returns False. Returns True only
    ''' when every line was written.
    ''' </summary>
    Function newLastState(ByVal fn As String) As Boolean
        Dim bResult As Boolean = False, w As StreamWriter

        On Error GoTo Err_newLastState
        w = New StreamWriter(fn)
        w.WriteLine("<?xml version='1.0' standalone='yes' ?>")
        w.WriteLine("<LastState>")
        w.WriteLine("  <Running>Stopped</Running>")
        w.WriteLine("  <Genre>-</Genre> ")
        w.WriteLine("  <MID>0</MID> ")
        w.WriteLine("  <Tempo>0</Tempo> ")
        w.WriteLine("  <PlayOrder>0</PlayOrder>")
        w.WriteLine("</LastState>")
        w.Close()
        bResult = True
Exit_newLastState:
        newLastState = bResult
        Exit Function
Err_newLastState:
        frmRun.lbHistory.Items.Add("Error writing LastState.XML , " & Err.Description)
        Resume Exit_newLastState
    End Function

    ''' <summary>
    ''' Watches the share "//&lt;computer&gt;/belvelio" chosen in cboComputers. A path that does not
    ''' exist or cannot be reached throws when assigned, so the handler shows "Watch fail" and
    ''' returns False. The watcher is kept in watchfolder so stopWatching can switch it off.
    ''' </summary>
    Function startWatching() As Boolean
        Dim strWatch As String, f As FileSystemWatcher = New FileSystemWatcher()
        Dim b As Boolean = False

        On Error GoTo Err_startWatching
        strWatch = "//" & frmRun.cboComputers.Text & "/belvelio"

        f.Path = strWatch
        ' The filters decide which changes raise Changed; only that event gets a handler.
        f.NotifyFilter = NotifyFilters.DirectoryName
        f.NotifyFilter = f.NotifyFilter Or NotifyFilters.FileName
        f.NotifyFilter = f.NotifyFilter Or NotifyFilters.Attributes
        f.NotifyFilter = f.NotifyFilter Or NotifyFilters.LastWrite
        AddHandler f.Changed, AddressOf logChange
        f.EnableRaisingEvents = True
        watchfolder = f

        frmRun.lblWatchFolder.Text = f.Path
        frmRun.lblComputer.Text = f.Path
        b = True
        frmRun.lblWatch.Text = "Watching"
Exit_startWatching:
        startWatching = b
        Exit Function
Err_startWatching:
        frmRun.lblWatch.Text = "Watch fail"
        frmRun.lblWatchFolder.Text = "Err startWatching(), " & Err.Description
        Resume Exit_startWatching
    End Function

    ''' <summary>
    ''' Resume Next lets every step run even if an earlier one fails; if watching never started,
    ''' watchfolder is Nothing and only that line is skipped, so bWatchChanged is still cleared.
    ''' </summary>
    Sub stopWatching()
        On Error Resume Next
        frmRun.OptChaseOff.Checked = True
        frmRun.chaseIdle()
        frmRun.gbDDJ.Visible = False
        frmRun.gbCue.Visible = False
        frmRun.gbPresets.Visible = False
        watchfolder.EnableRaisingEvents = False
        bWatchChanged = False
    End Sub

    ''' <summary>
    ''' Returns True only when the share's state file shows "Playing" or "Running" with a numeric,
    ''' non-zero tempo. The labels and rb_watch.Tag are reset first, so any failure, including an
    ''' error from a missing element, leaves them at their "not watching" values.
    ''' </summary>
    Function ParseWatchState() As Boolean
        Dim sMID As String, dsWatch As New DataSet, dtWatch As New DataTable, dWatch As DataRow, bErr As Short
        Dim bOK As Boolean = False, sTempo As String

        On Error GoTo Err_ParseWatchState
        frmRun.rb_watch.Tag = "False"
        frmRun.lblStatus.Text = "-"
        frmRun.lblGenre.Text = "-"
        frmRun.lblTempo.Text = "0"
        frmRun.lblSync.Text = "-"

        If Not File.Exists("//" & frmRun.cboComputers.Text & "/belvelio/LastState.XML") Then
            frmRun.lbHistory.Items.Add("Failed to locate Watch on " & frmRun.cboComputers.Text)
            frmRun.lblWatchFolder.Text = "Watch n.a."
        Else
            frmRun.lblWatchFolder.Text = frmRun.cboComputers.Text & " /belvelio"
            dsWatch.ReadXml("//" & frmRun.cboComputers.Text & "/belvelio/LastState.XML") ' load into memory
            ' ReadXml infers a LastState table from the file, with one row whose columns are its
            ' child elements; only the first row is used.
            dWatch = dsWatch.Tables("LastState").Rows(0)

            frmRun.lblStatus.Text = dWatch("Running")
            sWatchGenre = dWatch("Genre")
            frmRun.lblGenre.Text = sWatchGenre
            sTempo = Trim(dWatch("Tempo"))
            If dWatch("Running") = "Playing" Or dWatch("Running") = "Running" Then
                ' In VB a Nothing string compares equal to "", so an empty Tempo is also caught.
                ' Exit Function here returns False, the value the function starts with.
                If sTempo = Nothing Or sTempo = "0" Or Not IsNumeric(sTempo) Then
                    frmRun.lblTempo.Text = "Tempo n.a."
                    frmRun.lblSync.Text = "default 30 bpm"
                    Exit Function
                End If

                frmRun.lblTempo.Text = sTempo
                ' A tempo of "120" gives 60000 / 120 = 500 ms per chase step; CInt rounds a
                ' decimal tempo before dividing.
                chaseDJtime = 60000 / CInt(sTempo)
                chaseTime = chaseDJtime
                frmRun.lblSync.Text = "belvelio " & sTempo & " bpm"
                frmRun.rb_watch.Tag = "True"
                bOK = True
            End If
        End If
Exit_ParseWatchState:
        ParseWatchState = bOK
        Exit Function
Err_ParseWatchState:
        Resume Exit_ParseWatchState
    End Function

    ''' <summary>
    ''' Lists the domains that the WinNT directory provider can see and preselects the local
    ''' machine. Any exception is swallowed, so a failure can leave the list partly filled with no
    ''' message.
    ''' </summary>
    Sub findDomains()
        Dim entries As DirectoryEntry
        Dim vm As DirectoryEntry = New DirectoryEntry("WinNT:")
        Dim sName As String
        Dim ex As Exception

        Try
            frmRun.cboDomains.Items.Clear()

            For Each entries In vm.Children
                If entries.SchemaClassName = "Domain" Then
                    sName = entries.Name
                    frmRun.cboDomains.Items.Add(sName)
                End If
            Next

            frmRun.cboComputers.Text = System.Environment.MachineName
        Catch ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists the computers in the domain named in cboDomains and selects the first. If none are
    ''' found, Items(0) throws, the exception is swallowed and the computer text is left as it was.
    ''' </summary>
    Sub findComputers()
        Dim entries As DirectoryEntry, ex As Exception
        Dim loc As DirectoryEntry = New DirectoryEntry("WinNT://" + frmRun.cboDomains.Text)
        Dim sName As String

        Try
            frmRun.cboComputers.Items.Clear()

            For Each entries In loc.Children
                If entries.SchemaClassName = "Computer" Then
                    sName = entries.Name
                    frmRun.cboComputers.Items.Add(sName)
                End If
            Next
            frmRun.cboComputers.Text = frmRun.cboComputers.Items.Item(0).ToString
        Catch ex
        End Try
    End Sub

#Region "Auth Module"
    ''' <summary>
    ''' Gives the days left before the build expires, counted iMonths after the executable's last
    ''' write time: 0 once expired, 9999 for a gold build that has not expired, or the days left. It
    ''' also puts a version label into frmMain.Tag whose middle part is the write year minus 2000
    ''' and whose last part is the days from the start of that year, so a file written on the first
    ''' day of the year gives 0.
    ''' </summary>
    Function Avenger(Optional ByVal iMonths As Short = 6) As Short
        Dim d As Short = 0, sys As String
        Dim lastWriteTime As Date, expirationDate As Date, dYear As Integer

        frmMain.Tag = ""
        sys = Application.ExecutablePath
        lastWriteTime = File.GetLastWriteTime(sys)
        expirationDate = DateAdd(DateInterval.Month, iMonths, lastWriteTime)
        dYear = DatePart(DateInterval.Year, lastWriteTime)
        sys = "  V" & My.Application.Info.Version.Major & "."
        sys &= dYear - 2000 & "." & DateDiff("d", DateValue(DateSerial(dYear, 1, 1)), lastWriteTime)

        ' The expired case comes first, so an expired build returns 0 even when isGold is set.
        If Now > expirationDate Then
        ElseIf isGold Then
            d = 9999
        Else
            d = DateDiff(DateInterval.Day, Now, expirationDate)
        End If
        frmMain.Tag = "belvelio Light Boogie... " & sys
        Avenger = d
    End Function

    ''' <summary>
    ''' Avenger must run first because EnableMe and HobbleMe read iCodeDays. The verdict chooses
    ''' which of EnableMe, HobbleMe or DisableMe sets up the console. The returned string is "" on
    ''' every path.
    ''' </summary>
    Function isValidReg(ByVal regSection As String) As String
        Dim vResult As String = ""

        On Error GoTo ErrHandler
        isValidReg = ""
        iCodeDays = Avenger()
        vResult = Verdict(regSection)

        Select Case vResult
            Case "DEMO"
                HobbleMe(vResult)
            Case "PASS"
                EnableMe(vResult)
            Case "BACKDOOR"
                EnableMe(vResult)
                Exit Function
            Case "FAIL"
                DisableMe(vResult)
            Case Else
                MsgBox("Fatal Error, report this message from isValidReg() for update or fix. " & regSection, vbOKOnly, regSection)
                DisableMe(vResult & ". Program validation failure, unknown verdict.")
        End Select
        Exit Function
ErrHandler:
        MsgBox(sErr & Err.Description)
        HobbleMe(vResult & ". IsValidReg() ERROR, " & Err.Description)
    End Function

    ''' <summary>
    ''' Decides the registration state from the "pw" and "insPW" registry values: "BACKDOOR",
    ''' "DEMO", "PASS" or "FAIL". Any error shows the step kept in the local sErr and returns
    ''' "FAIL". iDemoDays is reset here and set again by the backdoor and demo branches.
    ''' </summary>
    Function Verdict(ByVal regSection As String) As String
        Dim curIns As String, hmmm, sErr, sUser, pcName, s_machine, platform, UserName, DayOut, DayIn As String
        Dim iDayOfYear, iDayOut As Short
        Dim VerdictResult As String = "NOKEY"
        iDemoDays = 0
        On Error GoTo ErrHandler
        sErr = "Verdict - Opening registry - SOFTWARE\NorlaDor\belvelio_Lighting, "
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(apHive, False)
        sUser = regKey.GetValue("pw", "NOKEY").ToString()
        curIns = regKey.GetValue("insPW", "NOKEY").ToString()
        sErr = "Verdict - Getting environment.UserName, "
        pcName = System.Environment.UserName
        Microsoft.Win32.Registry.CurrentUser.Close()

        ' backdoor check
        DayOut = Mid(sUser, 4, 4)
        If IsNumeric(DayOut) Then
            iDayOfYear = DatePart(DateInterval.Year, Now)
            iDayOfYear += DatePart(DateInterval.Month, Now)
            iDayOfYear += DatePart(DateInterval.Day, Now)
            iDayOut = CShort(DayOut)
            If iDayOfYear = iDayOut Then
                VerdictResult = "BACKDOOR" : iDemoDays = 1
                Return VerdictResult
            End If
        End If

        If sUser = vbNullString Then pcName = "NOKEY"

        ' When pw is missing, the subkey is created with demo values and newPW writes the encoded
        ' expiry to insPW; sUser is then read back as "DEMO" so the demo branch below checks it.
        If sUser = "NOKEY" Then
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(apHive, Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            sErr = "Verdict - Setting Demo value, """
            regKey.SetValue("pw", "DEMO")
            regKey.SetValue("validDays", "90")
            regKey.SetValue("insPW", "none")
            sErr = "Verdict - creating newPW, "
            newPW()
            sUser = regKey.GetValue("pw", "NOKEY").ToString

            MsgBox("Your demo period has started. Enjoy, and tell us what you think.", MsgBoxStyle.MsgBoxSetForeground)
            VerdictResult = "DEMO"
        End If
        Microsoft.Win32.Registry.CurrentUser.Close()

        If UCase(sUser) = "DEMO" Then
            sErr = "Verdict - evaluating Demo registration, "
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(apHive, False)
            hmmm = regKey.GetValue("insPW", "nothing").ToString
            Microsoft.Win32.Registry.CurrentUser.Close()

            ' get month
            DayOut = Val(Mid(hmmm, 10, 2)) - 5 & "/"
            ' get day
            DayOut &= Val(Mid(hmmm, 8, 2)) - 17 & "/"
            ' get year
            DayOut &= Val(Left(hmmm, 4)) - 42

            If IsDate(DayOut) Then iDemoDays = CShort(DateDiff("d", Now, DateValue(DayOut)))

            If iDemoDays >= 0 Then
                VerdictResult = "DEMO"
                frmRun.lbHistory.Items.Add("OK until " & DayOut & ". Demo will expire in " & iDemoDays & " days")
            Else
                VerdictResult = "FAIL"
            End If
        Else
            ' A blank user or computer name cannot produce the expected key, so it fails with a
            ' message.
            UserName = System.Environment.GetEnvironmentVariable("UserName")
            platform = System.Environment.GetEnvironmentVariable("ComputerName")
            If UserName.Length < 1 Then
                MsgBox("Unable to verify password. Computer 'UserName' can not be blank")
                frmRun.lbHistory.Items.Add("Unable to verify password. Computer 'UserName' can not be blank")
                Return "FAIL"
            ElseIf platform.Length < 1 Then
                MsgBox("Unable to verify password. 'ComputerName' can not be blank")
                frmRun.lbHistory.Items.Add("Unable to verify password. 'ComputerName' can not be blank")
                Return "FAIL"
            End If
            ' The key text is up to 5 letters of the user name, a dash, then enough of the
            ' computer name to make 10 characters, uppercased, padded with fixed letters and cut
            ' to 11. A 9-letter user name gives 5 letters plus the dash, so 4 characters of the
            ' computer name follow. shiftLR then moves each letter down two codes, and pw must
            ' equal the result.
            s_machine = Left(UserName, 5)
            s_machine &= "-" & Left(platform, 10 - Len(s_machine))
            s_machine = UCase(s_machine) & "qazwsxedc"
            s_machine = Left(s_machine, 11)
            hmmm = ""
            DayIn = ""
            DayIn = shiftLR(s_machine, -2)
            DayOut = vbNullString
            DayOut = DayIn

            If sUser = DayOut Then
                VerdictResult = "PASS"
            Else
                VerdictResult = "FAIL"
            End If
        End If
        frmRun.lbHistory.Items.Add("Registration verdict = " & VerdictResult)
        Return VerdictResult
ErrHandler:
        MsgBox(sErr & Err.Description)
        Return "FAIL"
    End Function

    ''' <summary>
    ''' Writes an expiry date iDays from now into insPW as encoded text and sets iDemoDays to iDays.
    ''' It returns that text, or "" if the date is never built. Opening the subkey for writing
    ''' returns Nothing when it does not exist, so SetValue fails and the catch shows a message.
    ''' </summary>
    Public Function newPW(Optional ByVal iDays As Short = 90)
        Dim newDate, expirationDate As Date
        Dim DayOut, MonthOut, YearOut, MMs As String, iD, iM, iY As Integer
        Dim insDays As String
        newPW = ""
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(apHive, False)
        insDays = regKey.GetValue("insPW", "none").ToString
        Microsoft.Win32.Registry.CurrentUser.Close()

        iDemoDays = iDays
        If Not IsNumeric(insDays) Then insDays = "90"
        newDate = Now()
        expirationDate = DateAdd(DateInterval.Day, iDays, newDate)
        iD = expirationDate.Day
        iM = expirationDate.Month
        iY = expirationDate.Year
        ' The month is padded to two digits by prefixing "00" and keeping the last two characters:
        ' 12 + 5 gives "0017", then "17"; 3 + 5 gives "008", then "08".
        MonthOut = iM + 5
        MMs = "00" & MonthOut
        MonthOut = Mid(MMs, MMs.Length - 1)
        DayOut = iY + 42
        MMs = CStr(iD + 17)
        YearOut = MMs
        newPW = DayOut & "BELVELIO" & YearOut & MonthOut & "1"
        Try
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(apHive, True)
            regKey.SetValue("insPW", newPW)
            Microsoft.Win32.Registry.CurrentUser.Close()
        Catch
            MsgBox("ERROR, in newPW. Setting registry." & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Adds Shift to each character's code and keeps dashes as they are, so "AB-C" with -2 gives
    ''' "?@-A".
    ''' </summary>
    Function shiftLR(ByVal ss As String, ByVal Shift As Integer) As String
        Dim i As Integer, sN

        shiftLR = ""
        For i = 1 To Len(ss)
            sN = Mid(ss, i, 1)
            If sN = "-" Then
                shiftLR += "-"
            Else : shiftLR += Chr(Asc(sN) + Shift)
            End If
        Next
    End Function

    ''' <summary>
    ''' Even a PASS verdict is turned into DisableMe when the build has expired (iCodeDays 0); only
    ''' BACKDOOR ignores the build's age.
    ''' </summary>
    Sub EnableMe(ByVal verdict As String)
        If verdict = "BACKDOOR" Or iCodeDays > 0 Then
            frmRun.Text = "Command Console"
            frmRun.GMfader.Enabled = True
            frmRun.GMfader.BackColor = Color.Black
            frmMain.Tag &= ", at your service"
            frmRun.lbHistory.Items.Add("Light Boogie enabled, AOK")
        Else
            DisableMe("This program has expired.")
        End If
    End Sub

    ''' <summary>
    ''' The fader starts disabled and the first true case decides whether it is turned back on. Both
    ''' counts above zero enables it fully; demo days alone enable it with a warning box and mark
    ''' the title HOBBLED; code days alone, or neither, leave it disabled. For example, iDemoDays 10
    ''' with iCodeDays 0 takes the second case.
    ''' </summary>
    Sub HobbleMe(ByVal verdict As String)
        Dim reason As String

        frmRun.GMfader.Enabled = False
        frmRun.GMfader.BackColor = Color.DarkGray
        reason = ""
        Select Case True
            Case iDemoDays > 0 And iCodeDays > 0 'DEMO
                frmRun.GMfader.Enabled = True
                frmRun.GMfader.BackColor = Color.Black
                If verdict = "DEMO" Then
                    reason = ", This demo will expire in " & iDemoDays & " days"
                Else
                    reason = ", This program will expire in " & iCodeDays & " days"
                End If

            Case iDemoDays > 0
                frmRun.GMfader.Enabled = True
                reason = ", This program is old. Your demo will expire in " & iDemoDays & " days." & vbCrLf
                reason &= " To maximize your demo we recommend that you download and install the latest version."
                MsgBox(reason)
                frmMain.Tag &= ", HOBBLED"
            Case iCodeDays > 0
                reason = "Demo period has expired. Please register. Usage restrictions are in effect."
            Case Else
                reason = "Expiration/registration failure. Please download newer code and register."
        End Select
        frmRun.Text = "Command Console - " & reason
        frmMain.Tag &= ", " & verdict
        frmRun.lbHistory.Items.Add("Hobbled, " & verdict)
    End Sub

    ''' <summary>
    ''' Setting the port to 0 and locking its text box, besides disabling the master fader, shuts
    ''' off DMX output as well as the level control.
    ''' </summary>
    Sub DisableMe(ByVal verdict As String)
        PortNumber = 0
        frmDevice.txtCommPort.Text = 0
        frmDevice.txtCommPort.Enabled = False
        frmRun.GMfader.BackColor = Color.DarkGray
        frmRun.GMfader.Enabled = False
        Dim reason As String = "Expiration or Registration failure. Please update or register."
        frmMain.Tag &= ", DISABLED, check log"
        frmRun.lbHistory.Items.Add("DISABLED, " & verdict)
        frmRun.Text = "Command Console, Master fader & DMX output disabled"
    End Sub

#End Region

End Module
