' Handles manual result entry for one moto of a selected run through eight entry boxes, where each
' box takes a start number, either typed or scanned. A scanned 14-character barcode is looked up
' and replaced by the start number, and focus then moves down the boxes in finishing order. The
' remark buttons tag the slot recorded in iFocus with a status code. On confirmation the entries
' are validated and the current moto's placings and remarks (iMotoResult) are written into
' MyXML(32). Each rider's total points are then recomputed, and a ranking is sorted and stored
' before the data is written, read back and shown again. A separate handler fills the shared print
' settings and prints the list view through a print dialog.
Partial Public Class frmRESULTSMOTOS
    Inherits System.Windows.Forms.Form

#Region "Funktionen für Labels und TextBoxes"
    ''' <summary>
    ''' Maps a zero-based slot index 0 to 7 to the rider label of rows 1 to 8; any other index falls
    ''' back to lblRider1 because res is preset before the checks. The Moto, Points, Ranking and
    ''' Remark getters below follow the same zero-based scheme and fallback.
    ''' </summary>
    Private Function GetLabelRider(ByVal i As Integer) As Label
        Dim res As Label
        res = lblRider1
        If i = 0 Then res = lblRider1
        If i = 1 Then res = lblRider2
        If i = 2 Then res = lblRider3
        If i = 3 Then res = lblRider4
        If i = 4 Then res = lblRider5
        If i = 5 Then res = lblRider6
        If i = 6 Then res = lblRider7
        If i = 7 Then res = lblRider8
        Return res
    End Function
    Private Function GetLabelMoto1(ByVal i As Integer) As Label
        Dim res As Label
        res = lblMoto1_1
        If i = 0 Then res = lblMoto1_1
        If i = 1 Then res = lblMoto1_2
        If i = 2 Then res = lblMoto1_3
        If i = 3 Then res = lblMoto1_4
        If i = 4 Then res = lblMoto1_5
        If i = 5 Then res = lblMoto1_6
        If i = 6 Then res = lblMoto1_7
        If i = 7 Then res = lblMoto1_8
        Return res
    End Function
    Private Function GetLabelMoto2(ByVal i As Integer) As Label
        Dim res As Label
        res = lblMoto2_1
        If i = 0 Then res = lblMoto2_1
        If i = 1 Then res = lblMoto2_2
        If i = 2 Then res = lblMoto2_3
        If i = 3 Then res = lblMoto2_4
        If i = 4 Then res = lblMoto2_5
        If i = 5 Then res = lblMoto2_6
        If i = 6 Then res = lblMoto2_7
        If i = 7 Then res = lblMoto2_8
        Return res
    End Function
    Private Function GetLabelMoto3(ByVal i As Integer) As Label
        Dim res As Label
        res = lblMoto3_1
        If i = 0 Then res = lblMoto3_1
        If i = 1 Then res = lblMoto3_2
        If i = 2 Then res = lblMoto3_3
        If i = 3 Then res = lblMoto3_4
        If i = 4 Then res = lblMoto3_5
        If i = 5 Then res = lblMoto3_6
        If i = 6 Then res = lblMoto3_7
        If i = 7 Then res = lblMoto3_8
        Return res
    End Function
    Private Function GetLabelPoints(ByVal i As Integer) As Label
        Dim res As Label
        res = lblPoints1
        If i = 0 Then res = lblPoints1
        If i = 1 Then res = lblPoints2
        If i = 2 Then res = lblPoints3
        If i = 3 Then res = lblPoints4
        If i = 4 Then res = lblPoints5
        If i = 5 Then res = lblPoints6
        If i = 6 Then res = lblPoints7
        If i = 7 Then res = lblPoints8
        Return res
    End Function
    Private Function GetLabelRanking(ByVal i As Integer) As Label
        Dim res As Label
        res = lblRanking1
        If i = 0 Then res = lblRanking1
        If i = 1 Then res = lblRanking2
        If i = 2 Then res = lblRanking3
        If i = 3 Then res = lblRanking4
        If i = 4 Then res = lblRanking5
        If i = 5 Then res = lblRanking6
        If i = 6 Then res = lblRanking7
        If i = 7 Then res = lblRanking8
        Return res
    End Function
    Private Function GetLabelRemark(ByVal i As Integer) As Label
        Dim res As Label
        res = lblRemark1
        If i = 0 Then res = lblRemark1
        If i = 1 Then res = lblRemark2
        If i = 2 Then res = lblRemark3
        If i = 3 Then res = lblRemark4
        If i = 4 Then res = lblRemark5
        If i = 5 Then res = lblremark6
        If i = 6 Then res = lblRemark7
        If i = 7 Then res = lblRemark8
        Return res
    End Function
#End Region
#Region "TextChanged Events für manuelle Eingabe"
    ''' <summary>
    ''' Entering the first box starts a new entry round: iFocus records the slot the remark buttons
    ''' act on. The new-run hint is hidden before the barcode hint is shown because both write the
    ''' same label, so the later call decides what stays visible.
    ''' </summary>
    Private Sub txtMan1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.GotFocus
        iFocus = 1
        lblIndex.Text = CStr(iFocus)
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub
    ''' <summary>
    ''' A length of exactly 14 is taken as a complete scanned barcode: the text is replaced by the
    ''' matching start number, or "??" when no row matches, and focus jumps to the next slot.
    ''' Setting Text raises this handler again, but the replacement is only converted again if it
    ''' also has 14 characters; shorter typed input is left as typed.
    ''' </summary>
    Private Sub txtMan1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.TextChanged
        Dim barcode As String
        barcode = txtMan1.Text
        If Len(barcode) = 14 Then
            txtMan1.Text = CheckSnoData(barcode)
            txtMan2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Later boxes only record their slot and show the barcode hint; the new-run hint is hidden
    ''' only on entering box 1.
    ''' </summary>
    Private Sub txtMan2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.GotFocus
        iFocus = 2
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.TextChanged
        Dim barcode As String
        barcode = txtMan2.Text
        If Len(barcode) = 14 Then
            txtMan2.Text = CheckSnoData(barcode)
            txtMan3.Focus()
        End If
    End Sub
    Private Sub txtMan3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.GotFocus
        iFocus = 3
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.TextChanged
        Dim barcode As String
        barcode = txtMan3.Text
        If Len(barcode) = 14 Then
            txtMan3.Text = CheckSnoData(barcode)
            txtMan4.Focus()
        End If
    End Sub
    Private Sub txtMan4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.GotFocus
        iFocus = 4
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.TextChanged
        Dim barcode As String
        barcode = txtMan4.Text
        If Len(barcode) = 14 Then
            txtMan4.Text = CheckSnoData(barcode)
            txtMan5.Focus()
        End If
    End Sub
    Private Sub txtMan5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.GotFocus
        iFocus = 5
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.TextChanged
        Dim barcode As String
        barcode = txtMan5.Text
        If Len(barcode) = 14 Then
            txtMan5.Text = CheckSnoData(barcode)
            txtMan6.Focus()
        End If
    End Sub
    Private Sub txtMan6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.GotFocus
        iFocus = 6
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.TextChanged
        Dim barcode As String
        barcode = txtMan6.Text
        If Len(barcode) = 14 Then
            txtMan6.Text = CheckSnoData(barcode)
            txtMan7.Focus()
        End If
    End Sub
    Private Sub txtMan7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.GotFocus
        iFocus = 7
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.TextChanged
        Dim barcode As String
        barcode = txtMan7.Text
        If Len(barcode) = 14 Then
            txtMan7.Text = CheckSnoData(barcode)
            txtMan8.Focus()
        End If
    End Sub
    Private Sub txtMan8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.GotFocus
        iFocus = 8
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ' Leaving the last box swaps the barcode hint for the accept hint, both held in
        ' lblBarcodeInfo.
        ShowOKReady(True)
    End Sub
    Private Sub txtMan8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.TextChanged
        Dim barcode As String
        barcode = txtMan8.Text
        If Len(barcode) = 14 Then
            txtMan8.Text = CheckSnoData(barcode)
            ' The last slot hands focus to the OK button instead of another box.
            btnManOK.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Scans rows 0 to limrows of MyXML(dbindex) in order and returns column 3 of the first row
    ''' whose column 52, passed through CleanBarcode, equals the scanned text. The result stays "??"
    ''' when no row matches; EntriesOK later compares whatever ends up in the box against the run's
    ''' start numbers.
    ''' </summary>
    Private Function CheckSnoData(ByVal barcode As String) As String
        Dim res As String
        Dim i As Integer
        res = "??"
        With MyXML(dbindex)
            For i = 0 To .limrows
                If barcode = CleanBarcode(.data(i, 52)) Then
                    res = .data(i, 3)
                    Exit For
                End If
            Next
        End With
        Return res
    End Function
    ''' <summary>
    ''' ShowBarcodeReady, ShowOKReady and ShowNewRun all load their text into lblBarcodeInfo even
    ''' when hiding it, so whichever is called last decides both the text and the visibility.
    ''' </summary>
    Private Sub ShowBarcodeReady(ByVal state As Boolean)
        Dim msg As String
        msg = ""
        langbarcodeready(msg)
        lblBarcodeInfo.Text = msg
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub
    Private Sub ShowOKReady(ByVal state As Boolean)
        Dim msg As String
        msg = ""
        langbarcodeaccept(msg)
        lblBarcodeInfo.Text = msg
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub
    Private Sub ShowNewRun(ByVal state As Boolean)
        Dim msg As String
        msg = ""
        langbarcodeselectrun(msg)
        lblBarcodeInfo.Text = msg
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

#End Region
#Region "Button Functions manuelle Eingabe"
    ''' <summary>
    ''' Unlike the zero-based label getters above, GetLabelMRemark and GetTextMan are one-based,
    ''' taking slot 1 to 8 as stored in iFocus; any other value, including 0, returns the first
    ''' slot. Callers holding a zero-based rider index therefore pass i + 1.
    ''' </summary>
    Private Function GetLabelMRemark(ByVal i As Integer) As Label
        Dim res As Label
        res = lblMRemark1
        If i = 1 Then res = lblMRemark1
        If i = 2 Then res = lblMRemark2
        If i = 3 Then res = lblMRemark3
        If i = 4 Then res = lblMRemark4
        If i = 5 Then res = lblMRemark5
        If i = 6 Then res = lblMRemark6
        If i = 7 Then res = lblMRemark7
        If i = 8 Then res = lblMRemark8
        Return res
    End Function
    Private Function GetTextMan(ByVal i As Integer) As TextBox
        Dim res As TextBox
        res = txtMan1
        If i = 1 Then res = txtMan1
        If i = 2 Then res = txtMan2
        If i = 3 Then res = txtMan3
        If i = 4 Then res = txtMan4
        If i = 5 Then res = txtMan5
        If i = 6 Then res = txtMan6
        If i = 7 Then res = txtMan7
        If i = 8 Then res = txtMan8
        Return res
    End Function
    ''' <summary>
    ''' Tags the focused slot's remark label with DNS; when iFocus is outside 1 to 8 the click does
    ''' nothing. The other remark buttons follow the same pattern, and CalcPoints later turns these
    ''' codes into points.
    ''' </summary>
    Private Sub btnDNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNS.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "DNS"
        End If
    End Sub
    Private Sub btnCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCR.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "CR"
        End If
    End Sub
    Private Sub btnDSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSQ.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "DSQ"
        End If
    End Sub
    Private Sub btnDNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNF.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "DNF"
        End If
    End Sub
    Private Sub btnREL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREL.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "REL"
        End If
    End Sub
    Private Sub btnREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREV.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = "REV"
        End If
    End Sub
    ''' <summary>
    ''' Clears the remark of the focused slot, so CalcPoints falls back to the plain placing for
    ''' that rider.
    ''' </summary>
    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        Dim lblRemark As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lblRemark = GetLabelMRemark(iFocus)
            lblRemark.Text = ""
        End If
    End Sub
#End Region
#Region "Manuelles Eintragen von Ergebnissen"
    ''' <summary>
    ''' Hides the accept hint and shows the select-run hint before the confirmation dialogs of
    ''' CheckDataOK run.
    ''' </summary>
    Private Sub btnManOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManOK.Click
        ShowOKReady(False)
        ShowNewRun(True)
        CheckDataOK()
    End Sub
    ''' <summary>
    ''' Drives the store sequence: a Yes to the first question leads to validation. Then, if the
    ''' current moto already has results, a second critical Yes/No must allow overwriting them. A No
    ''' there leaves the data unchanged and says so, while failed validation shows the wrong-rider
    ''' message with the offending boxes already colored red by EntriesOK.
    ''' </summary>
    Private Sub CheckDataOK()
        Try
            Dim answer As Integer
            Dim msgtext As String
            Dim msg, title As String
            Dim res As Boolean
            msg = ""
            res = True
            title = lang("Ergebnisse übernehmen", "Store Results")
            langresultsok(msg)
            answer = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, title)
            If answer = vbYes Then
                If EntriesOK() Then
                    If FirstMotoEntry() = False Then
                        langresultsfinished(msg)
                        msgtext = msg & vbCrLf
                        langresultsoverwrite(msg)
                        msgtext = msgtext & msg & vbCrLf & vbCrLf
                        langresultsrecalcutation(msg)
                        msgtext = msgtext & msg & vbCrLf
                        answer = MsgBox(msgtext, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, title)
                        If answer = vbNo Then res = False
                    End If
                    ' Order matters: StoreResults2Database writes placings and total points, which
                    ' CalculateRanking then reads from column 24 of MyXML(32). Only after the rank
                    ' column is filled are WriteXML(32), ReadXML(32) and ShowRidersData called.
                    If res = True Then
                        StoreResults2Database()
                        CalculateRanking()
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(msg)
                        MsgBox(msg, MsgBoxStyle.Exclamation, title)
                    End If
                Else
                    langresultswrongrider(msg)
                    MsgBox(msg, MsgBoxStyle.Critical, title)
                End If
            End If
        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Reports whether the current moto has no results yet by looking only at the first rider's
    ''' label for that moto; a value above 0 there counts as existing results. For iMotoResult
    ''' outside 1 to 3 it returns True.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        Dim res As Boolean
        res = True
        If iMotoResult = 1 And CInt0(lblMoto1_1.Text) > 0 Then res = False
        If iMotoResult = 2 And CInt0(lblMoto2_1.Text) > 0 Then res = False
        If iMotoResult = 3 And CInt0(lblMoto3_1.Text) > 0 Then res = False
        Return res
    End Function
    ''' <summary>
    ''' Ranks the riders of the run by total points, lowest first, and writes rank i + 1 into column
    ''' 25 of each rider's row. Per rider, aRanking holds the row index, the placings of motos 1, 2
    ''' and 3, column 29 and the total points; slot 6 is zeroed and not used by the comparisons.
    ''' </summary>
    Private Sub CalculateRanking()
        Dim actrow As Integer
        Dim i, j As Integer
        Try
            With MyXML(32)
                ' Slots run 0 to iRider, so iRider is the highest index and the run has iRider + 1
                ' riders.
                For i = 0 To iRider
                    actrow = iActRow(i)
                    aRanking(i, 0) = actrow
                    aRanking(i, 1) = CInt0(.data(actrow, 21))
                    aRanking(i, 2) = CInt0(.data(actrow, 22))
                    aRanking(i, 3) = CInt0(.data(actrow, 23))
                    aRanking(i, 4) = CInt0(.data(actrow, 29))
                    aRanking(i, 5) = CInt0(.data(actrow, 24))
                    aRanking(i, 6) = 0
                Next
                'sort Function
                For i = 1 To iRider
                    ' A bubble sort: iRider passes, each swapping adjacent rows whose points are
                    ' out of order, which is enough to sort iRider + 1 rows ascending by total
                    ' points.
                    For j = 1 To iRider
                        If aRanking(j - 1, 5) > aRanking(j, 5) Then
                            ReverseArray(j)
                        End If
                    Next
                Next
                ' A second bubble pass breaks ties among equal points by the moto 3 placing, then
                ' moto 2, then moto 1, then column 29, each lower value first; it never moves a
                ' row past one with a different total. Example: two riders on 6 points with moto 3
                ' placings 2 and 1 are swapped, so the one placed 1st gets the better rank.
                For i = 1 To iRider
                    For j = 1 To iRider
                        If aRanking(j - 1, 5) = aRanking(j, 5) Then
                            If aRanking(j - 1, 3) > aRanking(j, 3) Then
                                ReverseArray(j)
                            End If
                            If aRanking(j - 1, 3) = aRanking(j, 3) Then
                                If aRanking(j - 1, 2) > aRanking(j, 2) Then
                                    ReverseArray(j)
                                End If
                                If aRanking(j - 1, 2) = aRanking(j, 2) Then
                                    If aRanking(j - 1, 1) > aRanking(j, 1) Then
                                        ReverseArray(j)
                                    End If
                                    If aRanking(j - 1, 1) = aRanking(j, 1) Then
                                        If aRanking(j - 1, 4) > aRanking(j, 4) Then
                                            ReverseArray(j)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
                'Write Ranking into Database
                For i = 0 To iRider
                    ' After sorting, aRanking(i, 0) is the row of the rider in position i, so the
                    ' first entry gets rank "1".
                    actrow = aRanking(i, 0)
                    .data(actrow, 25) = CStr(i + 1)
                Next
            End With
        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Swaps rows idx - 1 and idx of aRanking across all seven columns; idx must be at least 1.
    ''' </summary>
    Private Sub ReverseArray(ByVal idx As Integer)
        Dim temp(6) As Integer
        Dim i As Integer
        For i = 0 To 6
            temp(i) = aRanking(idx - 1, i)
        Next
        For i = 0 To 6
            aRanking(idx - 1, i) = aRanking(idx, i)
            aRanking(idx, i) = temp(i)
        Next
    End Sub
    ''' <summary>
    ''' Stores the current moto, treating the box order as the finishing order, so box 1 gets
    ''' placing 1. For moto N the placing goes to column 20 + N and the remark to column 25 + N, and
    ''' the inputs are cleared. The total of all three motos is then recomputed into column 24, and
    ''' columns 32 to 51 of the row are emptied.
    ''' </summary>
    Private Sub StoreResults2Database()
        Dim actrow, i As Integer
        Dim actpoints As Integer
        Dim tbfocus As TextBox
        Dim lblfocus As Label
        Dim j As Integer
        Try
            With MyXML(32)
                'Write RemarkKey and Ranking to Database
                If iMotoResult = 1 Then
                    For i = 0 To iRider
                        tbfocus = GetTextMan(i + 1)
                        lblfocus = GetLabelMRemark(i + 1)
                        ' The start number is mapped to its data row through FindActRow;
                        ' CheckDataOK calls this only after EntriesOK has matched each box to a
                        ' start number of the run.
                        actrow = FindActRow(tbfocus.Text)
                        .data(actrow, 21) = CStr(i + 1)
                        .data(actrow, 26) = lblfocus.Text
                        tbfocus.Text = ""
                        lblfocus.Text = ""
                        ' The total is rebuilt from all three motos each time, so re-entering an
                        ' earlier moto also updates it.
                        actpoints = CalcPoints(actrow, 21, 26) + CalcPoints(actrow, 22, 27) + CalcPoints(actrow, 23, 28)
                        .data(actrow, 24) = CStr(actpoints)
                        For j = 32 To 51
                            .data(actrow, j) = ""
                        Next
                    Next
                End If
                If iMotoResult = 2 Then
                    For i = 0 To iRider
                        tbfocus = GetTextMan(i + 1)
                        lblfocus = GetLabelMRemark(i + 1)
                        actrow = FindActRow(tbfocus.Text)
                        .data(actrow, 22) = CStr(i + 1)
                        .data(actrow, 27) = lblfocus.Text
                        tbfocus.Text = ""
                        lblfocus.Text = ""
                        actpoints = CalcPoints(actrow, 21, 26) + CalcPoints(actrow, 22, 27) + CalcPoints(actrow, 23, 28)
                        .data(actrow, 24) = CStr(actpoints)
                        For j = 32 To 51
                            .data(actrow, j) = ""
                        Next
                    Next
                End If
                If iMotoResult = 3 Then
                    For i = 0 To iRider
                        tbfocus = GetTextMan(i + 1)
                        lblfocus = GetLabelMRemark(i + 1)
                        actrow = FindActRow(tbfocus.Text)
                        .data(actrow, 23) = CStr(i + 1)
                        .data(actrow, 28) = lblfocus.Text
                        tbfocus.Text = ""
                        lblfocus.Text = ""
                        actpoints = CalcPoints(actrow, 21, 26) + CalcPoints(actrow, 22, 27) + CalcPoints(actrow, 23, 28)
                        .data(actrow, 24) = CStr(actpoints)
                        For j = 32 To 51
                            .data(actrow, j) = ""
                        Next
                    Next
                End If
            End With
        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", vbExclamation + vbOKOnly, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the points for one moto of one row, where fewer is better: normally the placing
    ''' stored in column iRanking, overridden by the remark in column iRemark, compared
    ''' case-insensitively through UCase. Example with 8 riders (iRider 7): DNF gives 8, REL or CR
    ''' gives 10, DNS or DSQ gives 100, and REV keeps the placing.
    ''' </summary>
    Private Function CalcPoints(ByVal arow As Integer, ByVal iRanking As Integer, ByVal iRemark As Integer) As Integer
        Dim res, startrank As Integer
        Dim [rem] As String
        res = 100
        With MyXML(32)
            startrank = CInt0(.data(arow, iRanking))
            [rem] = UCase(.data(arow, iRemark))
        End With
        Select Case [rem]
            Case "REL"
                res = iRider + 3
            Case "REV"
                res = startrank
            Case "DNF"
                res = iRider + 1
            Case "CR"
                res = iRider + 3
            Case "DNS"
                res = 100
            Case "DSQ"
                res = 100
            Case Else
                res = startrank
        End Select
        Return res
    End Function
    ''' <summary>
    ''' Looks up a start number in sSNo, ignoring surrounding spaces on both sides, and returns the
    ''' matching data row from iActRow. There is no early exit, so the last match wins, and 0 is
    ''' returned when nothing matches.
    ''' </summary>
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim res As Integer
        Dim i As Integer
        res = 0
        For i = 0 To iRider
            If Trim(sSNo(i)) = Trim(sn) Then
                res = iActRow(i)
            End If
        Next
        Return res
    End Function
    ''' <summary>
    ''' Every slot is checked without stopping at the first failure so that every box gets its
    ''' color. The duplicate check runs afterwards, so its red marking overrides the light blue set
    ''' for an existing start number.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim doubled, notexists As Boolean
        Dim res As Boolean
        Dim i As Integer
        res = True
        For i = 0 To iRider
            notexists = StartNumberNotExists(i)
            If notexists Then res = False
        Next
        doubled = DoubledStartNumbers()
        If doubled = True Then res = False
        Return res
    End Function
    ''' <summary>
    ''' Compares each pair of slots i &lt; j and colors only the later box red, leaving the first
    ''' occurrence unmarked. Example: equal text in zero-based slots 1 and 4 marks txtMan5. temp has
    ''' nine entries, indexes 0 to 8.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim answer As Boolean
        Dim i, j As Integer
        Dim temp(8) As String
        Dim tb As TextBox
        answer = False
        tb = txtMan1
        For i = 0 To iRider
            tb = GetTextMan(i + 1)
            temp(i) = tb.Text
        Next
        For i = 0 To iRider - 1
            For j = i + 1 To iRider
                If temp(i) = temp(j) Then
                    answer = True
                    tb = GetTextMan(j + 1)
                    tb.BackColor = Color.Red
                End If
            Next
        Next
        Return answer
    End Function
    ''' <summary>
    ''' Colors the slot's box red first and turns it light blue only when its text equals one of the
    ''' run's start numbers; this compare does not trim spaces as FindActRow does.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean
        Dim answer As Boolean
        Dim i As Integer
        Dim temp As String
        Dim tb As TextBox
        answer = True
        tb = GetTextMan(idx + 1)
        temp = tb.Text
        tb.BackColor = Color.Red
        For i = 0 To iRider
            If temp = sSNo(i) Then
                answer = False
                tb.BackColor = Color.LightBlue
            End If
        Next
        Return answer
    End Function
#End Region

    ''' <summary>
    ''' Asks for confirmation, naming the selected run and the current moto number, before PrintList
    ''' prints the list.
    ''' </summary>
    Private Sub btnPrintMotoStartlists_Click(sender As Object, e As EventArgs) Handles btnPrintMotoStartlists.Click
        Try
            Dim answer As Integer
            Dim msg, title As String
            title = lang("Vorlauf Startlisten Drucken", "Print Startlists for Moto Runs")
            msg = lang("Wollen Sie die Vorlauf Startlisten wirklich drucken ? Lauf Nr. ", "Do you really want to print the startlist for the moto. Run no. ") & cboSelection.Text & "," & vbCrLf
            msg = msg & lang("Vorlauf Nr. ", "Print moto # ") & iMotoResult & lang(" wirklich drucken ??", " ??") & vbCrLf & vbCrLf
            msg = msg & lang("Diese Funktion sollte nur bei gesetzten Klassen verwendet werden !!", "This function should only be used with setted classes !!")
            answer = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, title)
            If answer = vbYes Then
                PrintList()
            End If
        Catch ex As Exception
            LogError(Err, modname, "btnPrint_Click")
            MsgBox("Error while printing moto startlists", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared pri_ print settings, including the event date and info from the current row
    ''' of MyXML(20), before CreatePrintPages runs. It then prints ListView1 with the copies,
    ''' preview and printer chosen in frmPRINTSTART.
    ''' </summary>
    Private Sub PrintList()
        Const toptitle = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim objPrint As clsListviewPrint
        Dim PrinterName As String = Nothing
        ' From here every runtime error is skipped and execution continues with the next
        ' statement, so no error leaves this method or reaches the caller's Catch.
        On Error Resume Next
        pri_mode = 33
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 60
        pri_idx = 0
        Dim event_info As String
        With MyXML(20)
            pri_event_date = .data(.actrow, 1)
            ' The event info joins column 4 with the race director taken from column 13 of the
            ' same row.
            event_info = .data(.actrow, 4) & lang("    Rennleiter: ", "    Race Director: ") & .data(.actrow, 13)
        End With
        pri_info = event_info
        'create all the printing pages (if previous pages has to be created
        CreatePrintPages()
        objPrint = New clsListviewPrint(ListView1, toptitle)
        Using fPrint As New frmPRINTSTART
            fPrint.FormularName = "Drucken Listview"
            fPrint.PrinterName = PrinterName
            fPrint.Copies = 1
            fPrint.ShowDialog()
            ' Cancel leaves the method without printing; the Using block still disposes the
            ' dialog.
            If fPrint.Cancel Then Exit Sub
            Application.DoEvents()
            With objPrint
                .Copies = fPrint.Copies
                .Preview = fPrint.Preview
                .PrinterName = fPrint.PrinterName
                ' Orientation and centering come from this form's rbtQuer and chkAlign controls,
                ' not from the print dialog.
                .Landscape = rbtQuer.Checked
                .ListviewAlignCenter = chkAlign.Checked
                .Print(Nothing)
            End With
        End Using
        Application.DoEvents()
    End Sub
End Class
