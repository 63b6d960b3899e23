''' <summary>
''' Shows output levels for a window of channels starting at iOffset. Load adds a level label and a
''' channel label for each fader after the designer's index-0 pair, sets labelsLoaded, then calls
''' updateOM(True) to fill them. updateOM either refreshes all sixteen progress bars and every level
''' label from dmxdata, or scales one new value by the GMfader setting and writes one bar and its
''' label.
''' </summary>
Friend Class OutputMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>False until Load has made the label arrays; a closed monitor's new instance waits for its Load.</summary>
    Private labelsLoaded As Boolean

    Private Sub OutputMonitor_Load( _
    ByVal eventSender As System.Object, _
    ByVal eventArgs As System.EventArgs) _
    Handles MyBase.Load

        Dim iGap, icw As Short

        iGap = 0
        _lblChan_0.Text = CStr(iOffset + 1)
        For icw = 1 To mainFaders - 1
            lblLevel.Load(icw)
            lblLevel(icw).Width = _lblLevel_0.Width
            ' Labels sit side by side with no gap: at width 30, label 3 gets Left 2 + 3 * 30 = 92.
            lblLevel(icw).Left = 2 + icw * (_lblLevel_0.Width + iGap)
            lblLevel(icw).Visible = True
            lblChan.Load(icw)
            lblChan(icw).Width = _lblChan_0.Width
            lblChan(icw).Left = 2 + icw * (_lblChan_0.Width + iGap)
            lblChan(icw).Visible = True
            ' Channel numbers are one-based: with iOffset 16, label 0 reads 17 and label 1 reads
            ' 18.
            lblChan(icw).Text = CStr(icw + iOffset + 1)
        Next icw
        labelsLoaded = True
        updateOM(True)
    End Sub

    Public Sub updateOM(ByVal bAll As Boolean, Optional ByVal indx As Short = 512, Optional ByVal newDMX As Short = 512)

        Dim i As Short
        Dim fCtrl As Single
        If Not labelsLoaded Then Exit Sub

        ' 512 means no index was given. Indices in the second fader bank fold onto the same slot,
        ' so with 16 faders index 20 becomes 4.
        If indx >= mainFaders And indx <> 512 Then
            indx = indx - mainFaders
        End If

        ' bAll ignores indx. A single update whose folded index is still above twice the fader
        ' count minus one is dropped.
        If Not bAll And indx > mainFaders * 2 - 1 Then
            Exit Sub
        ElseIf bAll Then

            '16 Faders from  Golden Mean offset for ease of audio fade testing
            ProgBar_00.Value = dmxdata(0 + iOffset) / 2.55
            ProgBar_01.Value = dmxdata(1 + iOffset) / 2.55
            ProgBar_02.Value = dmxdata(2 + iOffset) / 2.55
            ProgBar_03.Value = dmxdata(3 + iOffset) / 2.55
            ProgBar_04.Value = dmxdata(4 + iOffset) / 2.55
            ProgBar_05.Value = dmxdata(5 + iOffset) / 2.55
            ProgBar_06.Value = dmxdata(6 + iOffset) / 2.55
            ProgBar_07.Value = dmxdata(7 + iOffset) / 2.55
            ProgBar_08.Value = dmxdata(8 + iOffset) / 2.55
            ProgBar_09.Value = dmxdata(9 + iOffset) / 2.55
            ProgBar_10.Value = dmxdata(10 + iOffset) / 2.55
            ProgBar_11.Value = dmxdata(11 + iOffset) / 2.55
            ProgBar_12.Value = dmxdata(12 + iOffset) / 2.55
            ProgBar_13.Value = dmxdata(13 + iOffset) / 2.55
            ProgBar_14.Value = dmxdata(14 + iOffset) / 2.55
            ProgBar_15.Value = dmxdata(15 + iOffset) / 2.55
            ' Dividing a 0-255 value by 2.55 gives a 0-100 percent, so 128 rounds to 50. With bAll
            ' and newDMX 0, every label shows 0 while the bars still follow dmxdata.
            For i = 0 To mainFaders - 1
                If newDMX = 0 Then
                    lblLevel(i).Text = CStr(0)
                Else
                    lblLevel(i).Text = CStr(Math.Round(dmxdata(CShort(i + iOffset)) / 2.55, 0))
                End If
            Next i
            Exit Sub
        End If

        If frmRun.GMfader.Value = 0 Then
            fCtrl = 0.0
        Else
            ' With GMfader at 255, fCtrl is 1 / 2.55, so an input of 255 shows 100. With GMfader
            ' at 128, it shows about 50.
            fCtrl = CSng((frmRun.GMfader.Value / 255) / 2.55)
        End If
        ' The cap keeps the product within 255, and assigning it to the Short rounds it.
        newDMX = Math.Min(newDMX * fCtrl, 255)
        ' Only sixteen bars exist, so any higher index stops before its label is set.
        If indx > 15 Then Exit Sub
        Select Case indx
            Case 0
                ProgBar_00.Value = newDMX
            Case 1
                ProgBar_01.Value = newDMX
            Case 2
                ProgBar_02.Value = newDMX
            Case 3
                ProgBar_03.Value = newDMX
            Case 4
                ProgBar_04.Value = newDMX
            Case 5
                ProgBar_05.Value = newDMX
            Case 6
                ProgBar_06.Value = newDMX
            Case 7
                ProgBar_07.Value = newDMX
            Case 8
                ProgBar_08.Value = newDMX
            Case 9
                ProgBar_09.Value = newDMX
            Case 10
                ProgBar_10.Value = newDMX
            Case 11
                ProgBar_11.Value = newDMX
            Case 12
                ProgBar_12.Value = newDMX
            Case 13
                ProgBar_13.Value = newDMX
            Case 14
                ProgBar_14.Value = newDMX
            Case 15
                ProgBar_15.Value = newDMX
        End Select
        If newDMX = 0 Then
            lblLevel(indx).Text = CStr(0)
        Else
            lblLevel(indx).Text = CStr(newDMX)
        End If
    End Sub

End Class
