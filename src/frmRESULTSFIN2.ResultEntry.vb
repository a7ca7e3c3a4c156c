' Runs a results-entry screen that handles one run at a time. On load it reads two XML tables,
' lists every run number found in table 31 in the selection box, and records each run's relation
' and class. Picking a run fills up to eight rider rows from table 32 whose column 36 matches that
' run, and keeps each rider's start number and data row in parallel slots. Eight text boxes take
' scanned barcodes in finishing order and turn each into a start number, while remark buttons tag
' whichever box last had focus. Confirming writes places and remarks back to table 32, renumbers
' the places, then saves, reloads and redisplays.
Imports System.Convert
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports BMX_Race.modAPPLICATION
Imports Microsoft.VisualBasic

Partial Public Class frmRESULTSFIN2
    Inherits System.Windows.Forms.Form

    Private Sub frmRESULTSFIN2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SetMaxScreen(Me)

            InitLanguage()
            CreateDBFilenames()

            ' Both tables must be loaded before the lists are built, and CreateRunList must run
            ' first because the two following methods loop up to iRun and match against sRun.
            ReadXML(32)
            ReadXML(31)

            CreateRunList()
            CreateRelationList()
            CreateClassList()

            WriteXML(32)
            WriteXML(31)

            InitMove()

        Catch ex As Exception
            LogError(Err, modname, "frmRESULTSFIN2_Load")
            MsgBox("Error while loading form frmRESULTSFIN2", vbOKOnly + vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Collects run numbers from columns 31 and 33 of every table-31 row into sRun, from index 0 up
    ''' to iRun, skipping empty and "0" cells. The combo box gets one item per stored entry in the
    ''' same order, so a combo index is always a valid sRun index. Each found run is also echoed to
    ''' rtfPrint.
    ''' </summary>
    Private Sub CreateRunList()
        Try
            Dim irow As Integer
            Dim icol As Integer
            Dim sVal As String
            Dim bPrint As Boolean

            bPrint = True

            With MyXML(31)

                cboSelection.Items.Clear()

                ' iRun stays -1 when no run is found, which makes the loops in CreateRelationList
                ' and CreateClassList run zero times.
                iRun = -1
                If bPrint Then rtfPrint.Text = ""

                For irow = 0 To .limrows
                    ' Step 2 visits only columns 31 and 33, skipping 32.
                    For icol = 31 To 33 Step 2
                        sVal = .data(irow, icol)
                        ' Example: a row holding "4" in column 31 and "0" in column 33 adds only
                        ' run 4.
                        If Len(sVal) > 0 And sVal <> "0" Then
                            iRun = iRun + 1
                            sRun(iRun) = sVal
                            If bPrint Then
                                rtfPrint.Text = rtfPrint.Text & sVal & vbCrLf
                            End If
                            cboSelection.Items.Add("    Lauf/Run # " & sVal)
                        End If
                    Next icol
                Next irow

                If bPrint Then
                    rtfPrint.Text = rtfPrint.Text & "--- end of create run list ---" & vbCrLf
                End If

            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' For each stored run, scans the same two columns of table 31 again and copies column 1 of the
    ''' matching row into sRelation at that run's index; there is no early exit, so the last
    ''' matching row wins.
    ''' </summary>
    Private Sub CreateRelationList()
        Try
            Dim irow As Integer
            Dim icol As Integer
            Dim sVal As String
            ' This local iRun shadows the form-level count, which is read as Me.iRun for the loop
            ' bound.
            Dim iRun As Integer
            Dim bPrint As Boolean

            bPrint = True

            With MyXML(31)

                ' search run in result
                For iRun = 0 To Me.iRun
                    For irow = 0 To .limrows
                        For icol = 31 To 33 Step 2
                            sVal = .data(irow, icol)
                            If sVal = sRun(iRun) Then
                                sRelation(iRun) = .data(irow, 1)
                                If bPrint Then
                                    rtfPrint.Text = rtfPrint.Text & sRelation(iRun) & vbCrLf
                                End If
                            End If
                        Next icol
                    Next irow
                Next iRun

                If bPrint Then
                    rtfPrint.Text = rtfPrint.Text & "--- end of create relation list ---" & vbCrLf
                End If

            End With


        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same search as CreateRelationList, but stores column 2 into sClass(run, 0), and only for run
    ''' values that CInt0 turns into a number above zero; again the last matching row wins.
    ''' </summary>
    Private Sub CreateClassList()
        Try
            Dim irow As Integer
            Dim icol As Integer
            Dim sVal As String
            Dim iRun As Integer
            Dim bPrint As Boolean
            Dim sClassVal As String

            bPrint = True

            With MyXML(31)

                ' search run in result
                For iRun = 0 To Me.iRun
                    For irow = 0 To .limrows
                        For icol = 31 To 33 Step 2
                            sVal = .data(irow, icol)
                            If sVal = sRun(iRun) And CInt0(sVal) > 0 Then
                                sClassVal = .data(irow, 2)
                                sClass(iRun, 0) = sClassVal
                                If bPrint Then
                                    rtfPrint.Text = rtfPrint.Text & sClass(iRun, 0) & vbCrLf
                                End If
                            End If
                        Next icol
                    Next irow
                Next iRun

                If bPrint Then
                    rtfPrint.Text = rtfPrint.Text & "--- end of create class list ---" & vbCrLf
                End If

            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The selected index is used directly as the sRun and sClass index, which holds because
    ''' CreateRunList fills the combo and sRun in the same order; focus then moves to the first
    ''' entry box so scanning can start.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        Dim idx As Integer
        idx = cboSelection.SelectedIndex
        ShowClass(idx)
        ShowRidersData()
        txtMan1.Focus()
    End Sub

    Private Sub ShowClass(ByVal idx As Integer)
        Try
            lblClass.Text = sClass(idx, 0)
        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears all eight rider rows, then fills slots from 0 upward with every table-32 row whose
    ''' column 36 equals the selected run. iRider ends as the last filled slot, or -1 when no rider
    ''' matches, and iActRow and sSNo are rebuilt alongside it; saving, ranking and validation later
    ''' rely on these.
    ''' </summary>
    Private Sub ShowRidersData()
        Try
            Dim irow As Integer
            Dim sVal As String

            Dim selrun As String

            Dim runsel As Boolean
            Dim lbl As Label
            Dim idx As Integer

            idx = cboSelection.SelectedIndex

            ' Clearing first keeps a run with fewer riders from showing leftover rows of the
            ' previously selected run.
            For irow = 0 To 7
                lbl = GetLabelRider(irow)
                lbl.Text = ""
                lbl = GetLabelMoto1(irow)
                lbl.Text = ""
                lbl = GetLabelRemark(irow)
                lbl.Text = ""
            Next irow

            With MyXML(32)

                selrun = sRun(idx)
                iRider = -1

                For irow = 0 To .limrows
                    sVal = .data(irow, 36)
                    runsel = sVal = selrun
                    If runsel Then
                        ' AddRider must come first, because it advances iRider, which
                        ' AddRiderDatas uses to pick the label row.
                        AddRider(irow)
                        AddRiderDatas(irow)
                    End If
                Next irow

                InitMove()

            End With


        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored place (column 38) and remark (column 39) of data row idx in the current
    ''' slot iRider.
    ''' </summary>
    Private Sub AddRiderDatas(ByVal idx As Integer)
        Dim lbl As Label
        With MyXML(32)
            lbl = GetLabelMoto1(iRider)
            lbl.Text = .data(idx, 38)
            lbl = GetLabelRemark(iRider)
            lbl.Text = .data(idx, 39)
        End With
    End Sub

    ''' <summary>
    ''' Advances iRider and fills that slot. The line is built from the start number (column 3) cut
    ''' by LeftString to 5, then uppercased column 1 plus two spaces plus column 2 cut to 25, then
    ''' column 6. The start number and data row go into sSNo and iActRow at the same slot, where
    ''' FindActRow later matches scanned numbers.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer)
        Dim line As String = "??"
        Dim lb As Label

        iRider = iRider + 1

        With MyXML(32)
            line = LeftString(.data(idx, 3), 5)
            line = line & LeftString(UCase(.data(idx, 1)) & "  " & .data(idx, 2), 25)
            line = line & .data(idx, 6)
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx
            lb = GetLabelRider(iRider)
            lb.Text = line
        End With
    End Sub

    ''' <summary>
    ''' Slots are zero-based here (0 to 7); any other value falls back to the first row's label.
    ''' </summary>
    Private Function GetLabelRider(ByVal i As Integer) As Label
        Dim lb As Label

        lb = lblRider1
        If i = 0 Then lb = lblRider1
        If i = 1 Then lb = lblRider2
        If i = 2 Then lb = lblRider3
        If i = 3 Then lb = lblRider4
        If i = 4 Then lb = lblRider5
        If i = 5 Then lb = lblRider6
        If i = 6 Then lb = lblRider7
        If i = 7 Then lb = lblRider8
        GetLabelRider = lb
    End Function

    Private Function GetLabelMoto1(ByVal i As Integer) As Label
        Dim lb As Label

        lb = lblMoto1_1
        If i = 0 Then lb = lblMoto1_1
        If i = 1 Then lb = lblMoto1_2
        If i = 2 Then lb = lblMoto1_3
        If i = 3 Then lb = lblMoto1_4
        If i = 4 Then lb = lblMoto1_5
        If i = 5 Then lb = lblMoto1_6
        If i = 6 Then lb = lblMoto1_7
        If i = 7 Then lb = lblMoto1_8
        GetLabelMoto1 = lb
    End Function

    ''' <summary>
    ''' Zero-based like GetLabelRider and GetLabelMoto1.
    ''' </summary>
    Private Function GetLabelRemark(ByVal i As Integer) As Label
        If i = 0 Then lb = lblRemark1
        If i = 1 Then lb = lblRemark2
        If i = 2 Then lb = lblRemark3
        If i = 3 Then lb = lblRemark4
        If i = 4 Then lb = lblRemark5
        If i = 5 Then lb = lblremark6
        If i = 6 Then lb = lblRemark7
        If i = 7 Then lb = lblRemark8
        GetLabelRemark = lb
    End Function

    ''' <summary>
    ''' Each entry box stores its 1-based position in iFocus so the remark buttons know which row to
    ''' tag. Only the first box also calls ShowNewRun(False); both helpers set lblBarcodeInfo, so
    ''' ShowNewRun must come first or its hide would undo the barcode prompt.
    ''' </summary>
    Private Sub txtMan1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.GotFocus
        iFocus = 1
        lblIndex.Text = iFocus
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub

    ''' <summary>
    ''' A 14-character entry counts as a complete barcode. The text is replaced by the matching
    ''' start number, or "??" when none matches, and focus moves to the next box. Setting the text
    ''' raises TextChanged again, but it only acts when the length is 14.
    ''' </summary>
    Private Sub txtMan1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.TextChanged
        Dim line As String
        line = txtMan1.Text
        If Len(line) = 14 Then
            txtMan1.Text = CheckSnoData(line)
            txtMan2.Focus()
        End If
    End Sub

    Private Sub txtMan2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.GotFocus
        iFocus = 2
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.TextChanged
        Dim line As String
        line = txtMan2.Text
        If Len(line) = 14 Then
            txtMan2.Text = CheckSnoData(line)
            txtMan3.Focus()
        End If
    End Sub

    Private Sub txtMan3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.GotFocus
        iFocus = 3
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.TextChanged
        Dim line As String
        line = txtMan3.Text
        If Len(line) = 14 Then
            txtMan3.Text = CheckSnoData(line)
            txtMan4.Focus()
        End If
    End Sub

    Private Sub txtMan4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.GotFocus
        iFocus = 4
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.TextChanged
        Dim line As String
        line = txtMan4.Text
        If Len(line) = 14 Then
            txtMan4.Text = CheckSnoData(line)
            txtMan5.Focus()
        End If
    End Sub

    Private Sub txtMan5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.GotFocus
        iFocus = 5
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.TextChanged
        Dim line As String
        line = txtMan5.Text
        If Len(line) = 14 Then
            txtMan5.Text = CheckSnoData(line)
            txtMan6.Focus()
        End If
    End Sub

    Private Sub txtMan6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.GotFocus
        iFocus = 6
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.TextChanged
        Dim line As String
        line = txtMan6.Text
        If Len(line) = 14 Then
            txtMan6.Text = CheckSnoData(line)
            txtMan7.Focus()
        End If
    End Sub

    Private Sub txtMan7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.GotFocus
        iFocus = 7
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.TextChanged
        Dim line As String
        line = txtMan7.Text
        If Len(line) = 14 Then
            txtMan7.Text = CheckSnoData(line)
            txtMan8.Focus()
        End If
    End Sub

    Private Sub txtMan8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.GotFocus
        iFocus = 8
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    ''' <summary>
    ''' Leaving the last box swaps the barcode prompt for the accept prompt; both use
    ''' lblBarcodeInfo, so the order of these two calls decides what stays shown.
    ''' </summary>
    Private Sub txtMan8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ShowOKReady(True)
    End Sub

    Private Sub txtMan8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.TextChanged
        Dim line As String
        line = txtMan8.Text
        If Len(line) = 14 Then
            txtMan8.Text = CheckSnoData(line)
            ' Moving focus to btnManOK raises txtMan8_LostFocus, which brings up the accept
            ' prompt.
            btnManOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each row's column 52 of table dbindex is passed through modBarcode.CleanBarcode and compared
    ''' with the scanned text as is. The first matching row's column 3 is returned, or "??" if
    ''' nothing matches. Example: a scan equal to the cleaned column 52 of row 5 returns row 5's
    ''' column 3.
    ''' </summary>
    Private Function CheckSnoData(ByVal barcode As String) As String
        Dim irow As Integer
        Dim sRes As String = "??"
        Dim sVal As String

        With MyXML(dbindex)

            For irow = 0 To .limrows
                sVal = .data(irow, 52)
                sVal = modBarcode.CleanBarcode(sVal)

                If barcode = sVal Then
                    sRes = .data(irow, 3)
                    Exit For
                End If
            Next irow
        End With

        CheckSnoData = sRes

    End Function

    ''' <summary>
    ''' The text is refreshed from the language helper even when hiding; ShowOKReady and ShowNewRun
    ''' do the same on the same label, so whichever of the three runs last decides what is shown.
    ''' </summary>
    Private Sub ShowBarcodeReady(ByVal state As Boolean)
        Dim slang As String

        slang = ""
        langbarcodeready(slang)
        lblBarcodeInfo.Text = slang
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    Private Sub ShowOKReady(ByVal state As Boolean)
        Dim slang As String

        slang = ""
        langbarcodeaccept(slang)
        lblBarcodeInfo.Text = slang
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    Private Sub ShowNewRun(ByVal state As Boolean)
        Dim slang As String

        slang = ""
        langbarcodeselectrun(slang)
        lblBarcodeInfo.Text = slang
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Unlike the rider getters, this and GetTextMan are 1-based (1 to 8), matching iFocus; any
    ''' other value falls back to the first.
    ''' </summary>
    Private Function GetLabelMRemark(ByVal i As Integer) As Label
        Dim lb As Label

        lb = lblMRemark1
        If i = 1 Then lb = lblMRemark1
        If i = 2 Then lb = lblMRemark2
        If i = 3 Then lb = lblMRemark3
        If i = 4 Then lb = lblMRemark4
        If i = 5 Then lb = lblMRemark5
        If i = 6 Then lb = lblMRemark6
        If i = 7 Then lb = lblMRemark7
        If i = 8 Then lb = lblMRemark8
        GetLabelMRemark = lb
    End Function

    Private Function GetTextMan(ByVal i As Integer) As TextBox
        Dim lb As TextBox

        lb = txtMan1
        If i = 1 Then lb = txtMan1
        If i = 2 Then lb = txtMan2
        If i = 3 Then lb = txtMan3
        If i = 4 Then lb = txtMan4
        If i = 5 Then lb = txtMan5
        If i = 6 Then lb = txtMan6
        If i = 7 Then lb = txtMan7
        If i = 8 Then lb = txtMan8
        GetTextMan = lb
    End Function

    ''' <summary>
    ''' LostFocus never clears iFocus, so it still holds the last entry box that had focus. Clicking
    ''' a remark button therefore tags that box's row even though the button now has focus.
    ''' </summary>
    Private Sub btnDNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNS.Click
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNS"
        End If
    End Sub

    Private Sub btnCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "CR"
        End If
    End Sub

    Private Sub btnDSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSQ.Click
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DSQ"
        End If
    End Sub

    Private Sub btnDNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNF.Click
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNF"
        End If
    End Sub

    Private Sub btnREL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REL"
        End If
    End Sub

    Private Sub btnREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREV.Click
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REV"
        End If
    End Sub

    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        Dim lb As Label
        If iFocus >= 1 And iFocus <= 8 Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Swaps the accept prompt for the select-run prompt before asking for confirmation.
    ''' </summary>
    Private Sub btnManOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManOK.Click
        ShowOKReady(False)
        ShowNewRun(True)
        CheckDataOK()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then validates the entries. If the first shown rider already has a
    ''' place above zero, it warns that stored results will be overwritten, and answering No to that
    ''' warning saves nothing.
    ''' </summary>
    Private Sub CheckDataOK()
        Try

            Dim mystore As Boolean
            Dim mytext As String
            Dim myresp As Integer
            Dim mymsg As String
            Dim mytitle As String

            mymsg = ""
            mystore = True

            mytitle = lang("Ergebnisse speichern", "Store Results")
            langresultsok(mymsg)
            myresp = MsgBox(mymsg, vbQuestion + vbYesNo, mytitle)

            If myresp = vbYes Then      ' = 6
                If EntriesOK() Then
                    If Not FirstMotoEntry() Then
                        langresultsfinished(mymsg)
                        mytext = mymsg & vbCrLf
                        langresultsoverwrite(mymsg)
                        mytext = mytext & mymsg & vbCrLf & vbCrLf
                        langresultsrecalcutation(mymsg)
                        mytext = mytext & mymsg & vbCrLf

                        myresp = MsgBox(mytext, vbCritical + vbYesNo, mytitle)   ' msgbox 'nein'=7
                        If myresp = vbNo Then
                            mystore = False
                        End If
                    End If

                    ' Order matters: StoreResults2Database writes raw places from the entry boxes
                    ' and CalculateRanking renumbers them. The table is then written, read back
                    ' and shown again, which also rebuilds iRider, iActRow and sSNo from the
                    ' still-selected run.
                    If mystore Then
                        StoreResults2Database()
                        CalculateRanking()
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(mymsg)
                        MsgBox(mymsg, vbExclamation, mytitle)
                    End If
                Else
                    langresultswrongrider(mymsg)
                    MsgBox(mymsg, vbCritical, mytitle)
                End If
            End If

        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", vbOKOnly + vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Only the first rider row's place label is checked; it shows column 38, so a value above zero
    ''' means this run was already stored.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        Dim first As Boolean

        first = True
        If CInt0(lblMoto1_1.Text) > 0 Then first = False

        FirstMotoEntry = first
    End Function

    ''' <summary>
    ''' Copies each shown rider's data row and place into aRanking and sorts those rows by place,
    ''' ascending, with a bubble sort. It then writes 1, 2, 3 ... back to column 38 in sorted order,
    ''' so places become consecutive. Example: places 3, 1 and 5 sort to 1, 3, 5 and are rewritten
    ''' as 1, 2 and 3.
    ''' </summary>
    Private Sub CalculateRanking()
        Try
            Dim idx As Integer
            Dim irow As Integer
            Dim ri As Integer
            Dim si As Integer

            With MyXML(32)

                For ri = 0 To iRider
                    idx = iActRow(ri)
                    aRanking(ri, 0) = idx
                    aRanking(ri, 1) = CInt0(.data(idx, 38))
                    aRanking(ri, 6) = 0
                Next ri

                ' iRider passes of adjacent swaps are enough for iRider + 1 entries; swapping only
                ' on strictly greater keeps riders with equal places in their slot order.
                For irow = 1 To iRider
                    For ri = 1 To iRider                ' rotate
                        If aRanking(ri - 1, 1) > aRanking(ri, 1) Then
                            ReverseArray(ri)
                        End If
                    Next ri
                Next irow

                For irow = 0 To iRider
                    si = aRanking(irow, 0)
                    .data(si, 38) = irow + 1
                Next irow

            End With

        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", vbOKOnly + vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Swaps rows idx - 1 and idx of aRanking across columns 0 to 6 via a temporary copy.
    ''' </summary>
    Private Sub ReverseArray(ByVal idx As Integer)
        Dim ix As Integer
        Dim aTemp(6) As Integer

        For ix = 0 To 6
            aTemp(ix) = aRanking(idx - 1, ix)
        Next ix

        For ix = 0 To 6
            aRanking(idx - 1, ix) = aRanking(idx, ix)
            aRanking(idx, ix) = aTemp(ix)
        Next ix

    End Sub

    ''' <summary>
    ''' For each shown slot, box n (n = slot + 1) is read as the rider finishing n-th. FindActRow
    ''' maps the start number in it to a data row, which gets place n in column 38 and that box's
    ''' remark in column 39. Boxes and remark labels are then cleared for the next run. Example:
    ''' "17" in txtMan2 gives place 2 to the rider with start number 17.
    ''' </summary>
    Private Sub StoreResults2Database()
        Try
            Dim irow As Integer
            Dim idx As Integer
            Dim item As Integer
            Dim lb As Label
            Dim txtb As TextBox

            With MyXML(32)

                For irow = 0 To iRider
                    item = irow + 1
                    txtb = GetTextMan(item)
                    lb = GetLabelMRemark(item)
                    idx = FindActRow(txtb.Text)
                    .data(idx, 38) = item
                    .data(idx, 39) = lb.Text
                    txtb.Text = ""
                    lb.Text = ""
                Next irow

            End With


        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", vbOKOnly + vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Compares trimmed start numbers against the slots filled by AddRider and returns the matching
    ''' data row. With no match it returns 0, and if several slots match, the last one wins.
    ''' </summary>
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim irow As Integer
        Dim idx As Integer

        idx = 0
        For irow = 0 To iRider
            If Trim(sSNo(irow)) = Trim(sn) Then idx = iActRow(irow)
        Next irow

        FindActRow = idx
    End Function

    ''' <summary>
    ''' Entries pass only if no shown slot fails StartNumberNotExists and DoubledStartNumbers
    ''' reports no duplicates; every slot is checked even after one fails.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim irow As Integer
        Dim ok As Boolean

        ok = True
        For irow = 0 To iRider
            If StartNumberNotExists(irow) Then ok = False
        Next irow

        If DoubledStartNumbers() Then ok = False
        EntriesOK = ok
    End Function

End Class
