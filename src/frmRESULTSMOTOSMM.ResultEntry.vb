' Manual result entry for one moto run of up to eight riders, with lookups, scoring and ranking
' over the rider table MyXML(32). AddRider and AddRiderDatas fill one display slot per rider and
' record its start number and table row in sSNo and iActRow. The operator then fills the txtMan
' boxes in finishing order by barcode scan or typing and can attach a remark code to the focused
' box. On OK, the entries are checked against the loaded riders and for duplicates before
' positions, remarks and recomputed points are written back. The table is then saved, reloaded and
' shown again. The form-level iRider, iFocus and iMotoResult tie these steps together.
Partial Public Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the part of column 28+moto before the first "/", e.g. "12/3" gives "12". A value
    ''' without "/" is returned whole, and an empty cell gives "".
    ''' </summary>
    Private Function GetCombinedRunNumber(moto As Integer, idx As Integer) As String
        Dim s As String
        Dim i, ilen As Integer
        Dim scomb As String = ""
        Dim sfull As String

        GetCombinedRunNumber = "" 'per default return empty string

        sfull = MyXML(32).data(idx, 28 + moto)
        ilen = Len(sfull)
        For i = 1 To ilen
            s = Mid(sfull, i, 1)
            If s = "/" Then Exit For
            scomb = scomb & s
        Next
        GetCombinedRunNumber = scomb

    End Function
    ''' <summary>
    ''' Uses the current iRider without advancing it, so it must follow AddRider for the same row.
    ''' Columns 21-23 hold the moto positions, 24 the points and 25 the ranking.
    ''' </summary>
    Private Sub AddRiderDatas(idx As Integer)
        With MyXML(32)
            GetLabelMoto1(iRider).Text = .data(idx, 21)
            GetLabelMoto2(iRider).Text = .data(idx, 22)
            GetLabelMoto3(iRider).Text = .data(idx, 23)
            GetLabelPoints(iRider).Text = .data(idx, 24)
            GetLabelRanking(iRider).Text = .data(idx, 25)
            GetLabelRemark(iRider).Text = .data(idx, 26)
            ' The three remark columns for motos 1-3 are joined with commas, so one DNF in moto 2
            ' alone shows as ",DNF,".
            GetLabelRemark(iRider).Text = GetLabelRemark(iRider).Text & "," & .data(idx, 27)
            GetLabelRemark(iRider).Text = GetLabelRemark(iRider).Text & "," & .data(idx, 28)
        End With
    End Sub

    ''' <summary>
    ''' Fills the next rider slot with one display line and records the start number and table row
    ''' in the parallel arrays that FindActRow, StartNumberNotExists and CalculateRanking read
    ''' later.
    ''' </summary>
    Private Sub AddRider(idx As Integer)
        Dim s As String = "??"

        ' iRider is advanced before use, so after this call it is the zero-based index of the last
        ' filled slot; the later loops run from 0 To iRider.
        iRider = iRider + 1
        With MyXML(32)
            s = LeftString(.data(idx, 3), 5) 'SNO
            s = s & LeftString(UCase(.data(idx, 1)) & "  " & .data(idx, 2), 25) 'name
            s = s & .data(idx, 6) 'thm
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx
            GetLabelRider(iRider).Text = s
        End With
    End Sub

    ''' <summary>
    ''' Zero-based slot index 0-7 maps to label 1-8; any other value falls back to the first label.
    ''' </summary>
    Private Function GetLabelRider(i As Integer) As Label
        GetLabelRider = lblRider1
        If i = 0 Then GetLabelRider = lblRider1
        If i = 1 Then GetLabelRider = lblRider2
        If i = 2 Then GetLabelRider = lblRider3
        If i = 3 Then GetLabelRider = lblRider4
        If i = 4 Then GetLabelRider = lblRider5
        If i = 5 Then GetLabelRider = lblRider6
        If i = 6 Then GetLabelRider = lblRider7
        If i = 7 Then GetLabelRider = lblRider8
    End Function

    ''' <summary>
    ''' Zero-based like GetLabelRider, and an out-of-range index gives the first-slot label;
    ''' GetLabelMoto2 and GetLabelMoto3 follow the same pattern.
    ''' </summary>
    Private Function GetLabelMoto1(i As Integer) As Label
        GetLabelMoto1 = lblMoto1_1
        If i = 0 Then GetLabelMoto1 = lblMoto1_1
        If i = 1 Then GetLabelMoto1 = lblMoto1_2
        If i = 2 Then GetLabelMoto1 = lblMoto1_3
        If i = 3 Then GetLabelMoto1 = lblMoto1_4
        If i = 4 Then GetLabelMoto1 = lblMoto1_5
        If i = 5 Then GetLabelMoto1 = lblMoto1_6
        If i = 6 Then GetLabelMoto1 = lblMoto1_7
        If i = 7 Then GetLabelMoto1 = lblMoto1_8
    End Function

    Private Function GetLabelMoto2(i As Integer) As Label
        GetLabelMoto2 = lblMoto2_1
        If i = 0 Then GetLabelMoto2 = lblMoto2_1
        If i = 1 Then GetLabelMoto2 = lblMoto2_2
        If i = 2 Then GetLabelMoto2 = lblMoto2_3
        If i = 3 Then GetLabelMoto2 = lblMoto2_4
        If i = 4 Then GetLabelMoto2 = lblMoto2_5
        If i = 5 Then GetLabelMoto2 = lblMoto2_6
        If i = 6 Then GetLabelMoto2 = lblMoto2_7
        If i = 7 Then GetLabelMoto2 = lblMoto2_8
    End Function

    Private Function GetLabelMoto3(i As Integer) As Label
        GetLabelMoto3 = lblMoto3_1
        If i = 0 Then GetLabelMoto3 = lblMoto3_1
        If i = 1 Then GetLabelMoto3 = lblMoto3_2
        If i = 2 Then GetLabelMoto3 = lblMoto3_3
        If i = 3 Then GetLabelMoto3 = lblMoto3_4
        If i = 4 Then GetLabelMoto3 = lblMoto3_5
        If i = 5 Then GetLabelMoto3 = lblMoto3_6
        If i = 6 Then GetLabelMoto3 = lblMoto3_7
        If i = 7 Then GetLabelMoto3 = lblMoto3_8
    End Function

    ''' <summary>
    ''' Same zero-based mapping, with lblPoints1 as the fallback.
    ''' </summary>
    Private Function GetLabelPoints(i As Integer) As Label
        GetLabelPoints = lblPoints1
        If i = 0 Then GetLabelPoints = lblPoints1
        If i = 1 Then GetLabelPoints = lblPoints2
        If i = 2 Then GetLabelPoints = lblPoints3
        If i = 3 Then GetLabelPoints = lblPoints4
        If i = 4 Then GetLabelPoints = lblPoints5
        If i = 5 Then GetLabelPoints = lblPoints6
        If i = 6 Then GetLabelPoints = lblPoints7
        If i = 7 Then GetLabelPoints = lblPoints8
    End Function

    ''' <summary>
    ''' Same zero-based mapping, with lblRanking1 as the fallback.
    ''' </summary>
    Private Function GetLabelRanking(i As Integer) As Label
        GetLabelRanking = lblRanking1
        If i = 0 Then GetLabelRanking = lblRanking1
        If i = 1 Then GetLabelRanking = lblRanking2
        If i = 2 Then GetLabelRanking = lblRanking3
        If i = 3 Then GetLabelRanking = lblRanking4
        If i = 4 Then GetLabelRanking = lblRanking5
        If i = 5 Then GetLabelRanking = lblRanking6
        If i = 6 Then GetLabelRanking = lblRanking7
        If i = 7 Then GetLabelRanking = lblRanking8
    End Function

    ''' <summary>
    ''' Same zero-based mapping, with lblRemark1 as the fallback.
    ''' </summary>
    Private Function GetLabelRemark(i As Integer) As Label
        GetLabelRemark = lblRemark1
        If i = 0 Then GetLabelRemark = lblRemark1
        If i = 1 Then GetLabelRemark = lblRemark2
        If i = 2 Then GetLabelRemark = lblRemark3
        If i = 3 Then GetLabelRemark = lblRemark4
        If i = 4 Then GetLabelRemark = lblRemark5
        If i = 5 Then GetLabelRemark = lblremark6
        If i = 6 Then GetLabelRemark = lblRemark7
        If i = 7 Then GetLabelRemark = lblRemark8
    End Function
    ''' <summary>
    ''' iFocus records which entry box (1-8) is active, so the remark buttons know which remark
    ''' label to set.
    ''' </summary>
    Private Sub txtMan1_GotFocus(sender As Object, e As EventArgs) Handles txtMan1.GotFocus
        iFocus = 1
        lblIndex.Text = CStr(iFocus)
        ' The first box starts a new entry round, so the "select run" prompt is replaced by the
        ' barcode prompt on the shared lblBarcodeInfo label.
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan1_LostFocus(sender As Object, e As EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub
    ''' <summary>
    ''' A text of exactly 14 characters is treated as a complete barcode. It is replaced by the
    ''' matching start number and focus moves to the next box, so scans can follow one another
    ''' without a key press.
    ''' </summary>
    Private Sub txtMan1_TextChanged(sender As Object, e As EventArgs) Handles txtMan1.TextChanged
        Dim s As String

        s = txtMan1.Text

        If Len(s) = 14 Then
            ' Assigning the result raises TextChanged again, but it only leads to another lookup
            ' if the new text is also 14 characters long.
            txtMan1.Text = CheckSnoData(s)
            txtMan2.Focus()
        End If
    End Sub

    Private Sub txtMan2_GotFocus(sender As Object, e As EventArgs) Handles txtMan2.GotFocus
        iFocus = 2
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan2_LostFocus(sender As Object, e As EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan2_TextChanged(sender As Object, e As EventArgs) Handles txtMan2.TextChanged
        Dim s As String

        s = txtMan2.Text

        If Len(s) = 14 Then
            txtMan2.Text = CheckSnoData(s)
            txtMan3.Focus()
        End If
    End Sub

    Private Sub txtMan3_GotFocus(sender As Object, e As EventArgs) Handles txtMan3.GotFocus
        iFocus = 3
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan3_LostFocus(sender As Object, e As EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan3_TextChanged(sender As Object, e As EventArgs) Handles txtMan3.TextChanged
        Dim s As String

        s = txtMan3.Text

        If Len(s) = 14 Then
            txtMan3.Text = CheckSnoData(s)
            txtMan4.Focus()
        End If
    End Sub

    Private Sub txtMan4_GotFocus(sender As Object, e As EventArgs) Handles txtMan4.GotFocus
        iFocus = 4
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan4_LostFocus(sender As Object, e As EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan4_TextChanged(sender As Object, e As EventArgs) Handles txtMan4.TextChanged
        Dim s As String

        s = txtMan4.Text

        If Len(s) = 14 Then
            txtMan4.Text = CheckSnoData(s)
            txtMan5.Focus()
        End If
    End Sub

    Private Sub txtMan5_GotFocus(sender As Object, e As EventArgs) Handles txtMan5.GotFocus
        iFocus = 5
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan5_LostFocus(sender As Object, e As EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan5_TextChanged(sender As Object, e As EventArgs) Handles txtMan5.TextChanged
        Dim s As String

        s = txtMan5.Text

        If Len(s) = 14 Then
            txtMan5.Text = CheckSnoData(s)
            txtMan6.Focus()
        End If
    End Sub

    Private Sub txtMan6_GotFocus(sender As Object, e As EventArgs) Handles txtMan6.GotFocus
        iFocus = 6
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan6_LostFocus(sender As Object, e As EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan6_TextChanged(sender As Object, e As EventArgs) Handles txtMan6.TextChanged
        Dim s As String

        s = txtMan6.Text

        If Len(s) = 14 Then
            txtMan6.Text = CheckSnoData(s)
            txtMan7.Focus()
        End If
    End Sub

    Private Sub txtMan7_GotFocus(sender As Object, e As EventArgs) Handles txtMan7.GotFocus
        iFocus = 7
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan7_LostFocus(sender As Object, e As EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan7_TextChanged(sender As Object, e As EventArgs) Handles txtMan7.TextChanged
        Dim s As String

        s = txtMan7.Text

        If Len(s) = 14 Then
            txtMan7.Text = CheckSnoData(s)
            txtMan8.Focus()
        End If
    End Sub

    Private Sub txtMan8_GotFocus(sender As Object, e As EventArgs) Handles txtMan8.GotFocus
        iFocus = 8
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan8_LostFocus(sender As Object, e As EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ' Called after ShowBarcodeReady(False) because both share lblBarcodeInfo; the later call
        ' sets the text and visibility that remain.
        ShowOKReady(True)
    End Sub
    Private Sub txtMan8_TextChanged(sender As Object, e As EventArgs) Handles txtMan8.TextChanged
        Dim s As String

        s = txtMan8.Text

        If Len(s) = 14 Then
            txtMan8.Text = CheckSnoData(s)
            ' The last box moves focus to the OK button instead of to another box.
            btnManOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Searches rows 0 to limrows of MyXML(dbindex), not the moto table, for a row whose cleaned
    ''' column 52 equals the barcode. It returns that row's column 3 start number, or "??" if none
    ''' matches, and "??" is later caught by StartNumberNotExists.
    ''' </summary>
    Private Function CheckSnoData(barcode As String) As String
        Dim i As Integer
        Dim s As String = "??"

        With MyXML(dbindex)
            For i = 0 To .limrows
                If barcode = CleanBarcode(.data(i, 52)) Then
                    s = .data(i, 3)
                    Exit For
                End If
            Next

        End With
        CheckSnoData = s
    End Function

    ''' <summary>
    ''' Fetches the localized text into s before setting visibility, so the label text is replaced
    ''' even when it is being hidden.
    ''' </summary>
    Private Sub ShowBarcodeReady(state As Boolean)
        Dim s As String = ""
        langbarcodeready(s)
        lblBarcodeInfo.Text = s
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ShowBarcodeReady, with the accept-results prompt.
    ''' </summary>
    Private Sub ShowOKReady(state As Boolean)
        Dim s As String = ""

        langbarcodeaccept(s)
        lblBarcodeInfo.Text = s
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ShowBarcodeReady, with the select-new-run prompt.
    ''' </summary>
    Private Sub ShowNewRun(state As Boolean)
        Dim s As String = ""

        langbarcodeselectrun(s)
        lblBarcodeInfo.Text = s
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' One-based, unlike the GetLabel functions above: 1-8 maps to lblMRemark1-8, and 0 or any
    ''' out-of-range value falls back to the first.
    ''' </summary>
    Private Function GetLabelMRemark(i As Integer) As Label
        GetLabelMRemark = lblMRemark1
        If i = 1 Then GetLabelMRemark = lblMRemark1
        If i = 2 Then GetLabelMRemark = lblMRemark2
        If i = 3 Then GetLabelMRemark = lblMRemark3
        If i = 4 Then GetLabelMRemark = lblMRemark4
        If i = 5 Then GetLabelMRemark = lblMRemark5
        If i = 6 Then GetLabelMRemark = lblMRemark6
        If i = 7 Then GetLabelMRemark = lblMRemark7
        If i = 8 Then GetLabelMRemark = lblMRemark8
    End Function
    ''' <summary>
    ''' One-based like GetLabelMRemark; callers passing a zero-based slot add 1.
    ''' </summary>
    Private Function GetTextMan(i As Integer) As TextBox
        GetTextMan = txtMan1
        If i = 1 Then GetTextMan = txtMan1
        If i = 2 Then GetTextMan = txtMan2
        If i = 3 Then GetTextMan = txtMan3
        If i = 4 Then GetTextMan = txtMan4
        If i = 5 Then GetTextMan = txtMan5
        If i = 6 Then GetTextMan = txtMan6
        If i = 7 Then GetTextMan = txtMan7
        If i = 8 Then GetTextMan = txtMan8
    End Function

    ''' <summary>
    ''' The range check lets a click do nothing when no entry box has had focus yet, instead of
    ''' writing into the fallback label.
    ''' </summary>
    Private Sub btnDNS_Click(sender As Object, e As EventArgs) Handles btnDNS.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "DNS"
    End Sub

    Private Sub btnCR_Click(sender As Object, e As EventArgs) Handles btnCR.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "CR"
    End Sub

    Private Sub btnDSQ_Click(sender As Object, e As EventArgs) Handles btnDSQ.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "DSQ"
    End Sub

    Private Sub btnDNF_Click(sender As Object, e As EventArgs) Handles btnDNF.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "DNF"
    End Sub

    Private Sub btnREL_Click(sender As Object, e As EventArgs) Handles btnREL.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "REL"
    End Sub

    Private Sub btnREV_Click(sender As Object, e As EventArgs) Handles btnREV.Click
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = "REV"
    End Sub

    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        ' Clears the remark of the focused entry, so that rider is scored on position alone.
        If iFocus >= 1 And iFocus <= 8 Then GetLabelMRemark(iFocus).Text = ""
    End Sub

    Private Sub btnManOK_Click(sender As Object, e As EventArgs) Handles btnManOK.Click
        ShowOKReady(False)
        ShowNewRun(True)
        ' CheckDataOK asks for confirmation first, so nothing is stored until the user answers.
        CheckDataOK()
    End Sub
    ''' <summary>
    ''' After a Yes, the boxes are validated. If the selected moto already has results, a second,
    ''' critical prompt must also be confirmed before they are overwritten. Storing then writes the
    ''' table and reloads it, so the refreshed display shows what was saved.
    ''' </summary>
    Private Sub CheckDataOK()
        Try
            Dim ans As Integer
            Dim o As Boolean
            Dim s As String
            Dim s1 As String, s2 As String = ""
            o = True
            s1 = lang("Ergebnisse übernehmen", "Store Results")

            langresultsok(s2)
            ans = MsgBox(s2, MsgBoxStyle.Question + MsgBoxStyle.YesNo, s1)
            If ans = vbYes Then
                If EntriesOK() Then
                    ' A False here means the selected moto already has results, so the three
                    ' localized messages are joined into one overwrite warning.
                    If FirstMotoEntry() = False Then
                        langresultsfinished(s2)
                        s = s2 & vbCrLf
                        langresultsoverwrite(s2)
                        s = s & s2 & vbCrLf & vbCrLf
                        langresultsrecalcutation(s2)
                        s = s & s2 & vbCrLf
                        ans = MsgBox(s, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, s1)
                        If ans = vbNo Then
                            o = False
                        End If
                    End If
                    If o = True Then
                        StoreResults2Database()
                        ' The write comes before the read so that the reload and ShowRidersData
                        ' reflect the stored positions and points.
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(s2)
                        MsgBox(s2, MsgBoxStyle.Exclamation, s1)
                    End If
                Else
                    langresultswrongrider(s2)
                    MsgBox(s2, MsgBoxStyle.Critical, s1)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Only the first rider's label for the selected moto is checked; a value above 0 there counts
    ''' as the moto already being recorded.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        FirstMotoEntry = True
        If iMotoResult = 1 And CInt0((lblMoto1_1.Text)) > 0 Then FirstMotoEntry = False
        If iMotoResult = 2 And CInt0((lblMoto2_1.Text)) > 0 Then FirstMotoEntry = False
        If iMotoResult = 3 And CInt0((lblMoto3_1.Text)) > 0 Then FirstMotoEntry = False
    End Function

    ''' <summary>
    ''' Ranks riders by fewest total points, with ties broken by a better moto 3 position, then moto
    ''' 2, then moto 1, then the numeric value of column 29. Each rank (1-based) is written to
    ''' column 25 of that rider's row.
    ''' </summary>
    Private Sub CalculateRanking()
        Dim iact, ir, ic As Integer

        Try
            With MyXML(32)
                ' Each row of aRanking is the table row, moto positions 1-3, column 29 and total
                ' points; column 6 is zero and only moves along with swaps.
                For ir = 0 To iRider
                    iact = iActRow(ir)
                    aRanking(ir, 0) = iact
                    aRanking(ir, 1) = CInt0(.data(iact, 21))
                    aRanking(ir, 2) = CInt0(.data(iact, 22))
                    aRanking(ir, 3) = CInt0(.data(iact, 23))
                    aRanking(ir, 4) = CInt0(.data(iact, 29))
                    aRanking(ir, 5) = CInt0(.data(iact, 24)) 'points
                    aRanking(ir, 6) = 0
                Next

                'now sort the list
                For ir = 1 To iRider
                    ' A bubble sort with iRider passes of adjacent swaps, ascending by points
                    ' (column 5), so the fewest points end up first.
                    For ic = 1 To iRider
                        If aRanking(ic - 1, 5) > aRanking(ic, 5) Then ReverseArray(ic)
                    Next
                Next

                ' Runs after the points sort, so equal point totals are already adjacent. Only
                ' neighbours with equal points are compared, e.g. two riders on 5 points with moto
                ' 3 positions 2 and 1 are swapped so the second ranks first.
                For ir = 1 To iRider 'seems to be the only way to sort everything
                    For ic = 1 To iRider
                        If aRanking(ic - 1, 5) = aRanking(ic, 5) Then
                            If aRanking(ic - 1, 3) > aRanking(ic, 3) Then ReverseArray(ic)
                            If aRanking(ic - 1, 3) = aRanking(ic, 3) Then
                                If aRanking(ic - 1, 2) > aRanking(ic, 2) Then ReverseArray(ic)
                                If aRanking(ic - 1, 2) = aRanking(ic, 2) Then
                                    If aRanking(ic - 1, 1) > aRanking(ic, 1) Then ReverseArray(ic)
                                    If aRanking(ic - 1, 1) = aRanking(ic, 1) Then
                                        If aRanking(ic - 1, 4) > aRanking(ic, 4) Then ReverseArray(ic)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next

                ' The position in the sorted array becomes the rank, so index 0 gets "1".
                For ir = 0 To iRider
                    iact = aRanking(ir, 0)
                    .data(iact, 25) = CStr(ir + 1)
                Next
                Exit Sub
            End With
        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Swaps all seven columns of rows idx-1 and idx, keeping each table row with its own values;
    ''' idx must be at least 1.
    ''' </summary>
    Private Sub ReverseArray(idx As Integer)
        Dim stemp(6) As Integer
        Dim j As Integer

        For j = 0 To 6
            stemp(j) = aRanking(idx - 1, j)
        Next

        For j = 0 To 6
            aRanking(idx - 1, j) = aRanking(idx, j)
            aRanking(idx, j) = stemp(j)
        Next

    End Sub

    ''' <summary>
    ''' The order of the entry boxes is the finishing order: box ir+1 gets position ir+1 in the
    ''' selected moto's column (21, 22 or 23) and its remark in 26, 27 or 28. Both inputs are then
    ''' cleared and the total in column 24 is recomputed over all three motos.
    ''' </summary>
    Private Sub StoreResults2Database()
        Dim irow, ir As Integer
        Dim stextbox As TextBox
        Dim slabel As Label
        Dim ipoints, j As Integer

        Try
            With MyXML(32)
                If iMotoResult = 1 Then
                    For ir = 0 To iRider
                        stextbox = GetTextMan(ir + 1)
                        slabel = GetLabelMRemark(ir + 1)
                        ' CheckDataOK runs EntriesOK before this, so each box holds a start number
                        ' from sSNo and FindActRow finds its row.
                        irow = FindActRow(stextbox.Text)
                        .data(irow, 21) = CStr(ir + 1)
                        .data(irow, 26) = slabel.Text
                        stextbox.Text = ""
                        slabel.Text = ""
                        ' All three motos are summed each time, so an already stored moto keeps
                        ' its contribution when another moto is entered.
                        ipoints = CalcPoints(irow, 21, 26) + CalcPoints(irow, 22, 27) + CalcPoints(irow, 23, 28)
                        .data(irow, 24) = CStr(ipoints)
                        For j = 32 To 51
                            .data(irow, j) = "" 'set all the combined moto results to "" - not possible in calculation
                        Next
                    Next
                End If

                If iMotoResult = 2 Then
                    For ir = 0 To iRider
                        stextbox = GetTextMan(ir + 1)
                        slabel = GetLabelMRemark(ir + 1)
                        irow = FindActRow(stextbox.Text)
                        .data(irow, 22) = CStr(ir + 1)
                        .data(irow, 27) = slabel.Text
                        stextbox.Text = ""
                        slabel.Text = ""
                        ipoints = CalcPoints(irow, 21, 26) + CalcPoints(irow, 22, 27) + CalcPoints(irow, 23, 28)
                        .data(irow, 24) = CStr(ipoints)
                        For j = 32 To 51
                            .data(irow, j) = "" 'set all the combined moto results to "" - not possible in calculation
                        Next
                    Next
                End If
                If iMotoResult = 3 Then
                    For ir = 0 To iRider
                        stextbox = GetTextMan(ir + 1)
                        slabel = GetLabelMRemark(ir + 1)
                        irow = FindActRow(stextbox.Text)
                        .data(irow, 23) = CStr(ir + 1)
                        .data(irow, 28) = slabel.Text
                        stextbox.Text = ""
                        slabel.Text = ""
                        ipoints = CalcPoints(irow, 21, 26) + CalcPoints(irow, 22, 27) + CalcPoints(irow, 23, 28)
                        .data(irow, 24) = CStr(ipoints)
                        For j = 32 To 51
                            .data(irow, j) = "" 'set all the combined moto results to "" - not possible in calculation
                        Next
                    Next
                End If
            End With
        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the points one moto contributes, where fewer is better. With eight riders (iRider =
    ''' 7), DNF gives 8, REL and CR give 10, and DNS and DSQ give 100. REV, an empty remark and any
    ''' other remark give the finishing position.
    ''' </summary>
    Private Function CalcPoints(arow As Integer, iRanking As Integer, iRemark As Integer) As Integer
        Dim ipoints As Integer = 100
        Dim sremark As String, imotorank As Integer

        imotorank = CInt0(MyXML(32).data(arow, iRanking)) 'result of moto
        ' Upper-casing makes the remark match regardless of letter case.
        sremark = UCase(MyXML(32).data(arow, iRemark))

        Select Case sremark
            Case "REL"  'REL
                ipoints = iRider + 3
            Case "REV" 'normal
                ipoints = imotorank
            Case "DNF"
                ipoints = iRider + 1
            Case "CR"
                ipoints = iRider + 3
            Case "DNS"
                ipoints = 100
            Case "DSQ"
                ipoints = 100
            Case Else
                ipoints = imotorank
        End Select
        CalcPoints = ipoints

    End Function

    ''' <summary>
    ''' Maps a start number to its table row through the slot arrays, ignoring surrounding spaces.
    ''' There is no early exit, so a later duplicate slot wins, and 0 is returned when nothing
    ''' matches.
    ''' </summary>
    Private Function FindActRow(sn As String) As Integer
        Dim i As Integer

        FindActRow = 0
        For i = 0 To iRider
            If Trim(sSNo(i)) = Trim(sn) Then
                FindActRow = iActRow(i)
            End If
        Next
    End Function


    ''' <summary>
    ''' Every slot is checked rather than stopping at the first failure, so each box gets its red or
    ''' light blue colour.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim i As Integer

        EntriesOK = True

        For i = 0 To iRider
            If StartNumberNotExists(i) = True Then
                EntriesOK = False
            End If
        Next

        ' Runs after the existence checks because it recolours later duplicates red, overriding
        ' the light blue just set.
        If DoubledStartNumbers() = True Then EntriesOK = False

    End Function

    ''' <summary>
    ''' Compares every pair of the filled boxes. Only the later box of a pair is marked, e.g. "17"
    ''' in boxes 2 and 5 turns box 5 red. Two empty boxes also count as a duplicate.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim i, j As Integer
        Dim s(8) As String
        Dim sbox As TextBox

        DoubledStartNumbers = False
        sbox = txtMan1

        For i = 0 To iRider
            sbox = GetTextMan(i + 1)
            s(i) = sbox.Text
        Next

        For i = 0 To iRider - 1
            For j = i + 1 To iRider
                If s(i) = s(j) Then
                    DoubledStartNumbers = True
                    GetTextMan(j + 1).BackColor = Color.Red
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' The box is painted red first and turns light blue only if its text equals a loaded start
    ''' number. The comparison is exact, without the Trim that FindActRow applies.
    ''' </summary>
    Private Function StartNumberNotExists(idx As Integer) As Boolean
        Dim i As Integer
        Dim sstart As String
        Dim tbox As TextBox

        StartNumberNotExists = True

        tbox = GetTextMan(idx + 1)
        sstart = tbox.Text

        tbox.BackColor = Color.Red

        For i = 0 To iRider
            If sstart = sSNo(i) Then
                StartNumberNotExists = False
                tbox.BackColor = Color.LightBlue
            End If
        Next
    End Function

    ''' <summary>
    ''' Asks for confirmation, naming the selected run and the current moto, and prints only on Yes;
    ''' errors are logged and reported.
    ''' </summary>
    Private Sub btnPrintMotoStartlists_Click(sender As Object, e As EventArgs) Handles btnPrintMotoStartlists.Click
        Dim ans As Integer
        Dim s As String = ""
        Dim s2 As String
        Try
            s2 = lang("Vorlauf Startlisten Drucken", "Print Startlists for Moto Runs")
            s = lang("Wollen Sie die Vorlauf Startlisten wirklich drucken ? Lauf Nr. ", "Do you really want to print the startlist for the moto. Run no. ") & cboSelection.Text & "," & vbCrLf & _
                lang("Vorlauf Nr. ", "Print moto # ") & CStr(iMotoResult) & lang(" wirklich drucken ??", " ??") & vbCrLf & vbCrLf
            s = s & lang("Diese Funktion sollte nur bei gesetzten Klassen verwendet werden !!", "This function should only be used with setted classes !!")

            ans = MsgBox(s, MsgBoxStyle.YesNo + MsgBoxStyle.Question, s2)
            If ans = vbYes Then
                PrintList()
            End If

        Catch ex As Exception
            LogError(Err, modname, "btnPrint_Click")
            MsgBox("Error while printing moto startlists", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub


End Class
