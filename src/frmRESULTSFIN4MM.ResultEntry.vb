Partial Public Class frmRESULTSFIN4MM
    Inherits System.Windows.Forms.Form

    '
    ' Afterwork for results
    '
    '
    ' 05.09.2011    Handling Flowchart V3.00
    ' 05.12.2014    USE dbindex
    '
    Private Sub frmRESULTSFIN4MM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetMaxScreen(Me)

            ' on load make all inits and set or clear everything
            InitLanguage()

            CreateDBFilenames()

            ' Both tables are read before the lists are built from table 31, and written back
            ' afterwards.
            ReadXML(32)
            ReadXML(31)

            ' CreateRunList must come first, because it sets iRun and sRun, which both following
            ' lists loop over.
            CreateRunList()
            CreateRelationList()
            CreateClassList()

            WriteXML(32)
            WriteXML(31)

            InitMove()
        Catch ex As Exception
            LogError(Err, modname, "frmRESULTSFIN4_Load")
            MsgBox("Error while loading form frmRESULTSFIN4", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '
    ' init language
    '
    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Zielerfassung 1/4 Finale", "Finish Registration 1/4 Final Runs"))
        lblTitle.Text = lang("1/4 Finale Zielerfassung", "1/4 Finals Finish Registration")

        langctl(btnGotoStartlistsF2)
        langctl(grpManFinish)
        langctl(lblRider)
        langctl(lblRemark)

        lblFinal.Text = lang("1/4 Finale", "1/4 Finals")

    End Sub

    '
    ' Create list of runs
    '
    Private Sub CreateRunList()

        Dim i As Integer
        Dim j As Integer
        Dim resultstring As String
        Dim prt As Boolean

        Try
            prt = True

            With MyXML(31)

                cboSelection.Items.Clear()
                ' iRun stays -1 when no run is found, so the relation and class loops run zero
                ' times.
                iRun = -1

                If (prt) Then rtfPrint.Text = ""

                For i = 0 To .limrows
                    ' Columns 23, 25, 27 and 29 of table 31 hold run numbers, and only values
                    ' above zero count. One row can add up to four runs, each at the next iRun
                    ' index, in the same order as the combo items.
                    For j = 23 To 29 Step 2
                        resultstring = .data(i, j)
                        If (CInt0(resultstring) > 0) Then

                            iRun = iRun + 1
                            sRun(iRun) = resultstring

                            If (prt) Then rtfPrint.Text = rtfPrint.Text + resultstring + vbCrLf

                            'add to combo box for manual selection
                            cboSelection.Items.Add(lang("    Lauf # ", "    Run # ") + resultstring)
                        End If
                    Next
                Next

            End With

            If (prt) Then rtfPrint.Text = rtfPrint.Text + "--- end of create run list ---" + vbCrLf

        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' creat list of relations
    '
    Private Sub CreateRelationList()

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim resultstring As String
        Dim prt As Boolean

        Try
            prt = True

            With MyXML(31)
                ' For each run, column 1 of the row holding it is taken. If several rows hold the
                ' same run, the last one wins.
                For k = 0 To iRun
                    For i = 0 To .limrows
                        For j = 23 To 29 Step 2
                            resultstring = .data(i, j)
                            If resultstring = sRun(k) Then
                                sRelation(k) = .data(i, 1)
                                If (prt) Then rtfPrint.Text = rtfPrint.Text + sRelation(k) + vbCrLf
                            End If
                        Next
                    Next
                Next
            End With

            If (prt) Then rtfPrint.Text = rtfPrint.Text + "--- end of create relation list ---" + vbCrLf

        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' create list of classes for the run
    '
    Private Sub CreateClassList()

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim resultstring As String
        Dim resultclass As String
        Dim prt As Boolean

        Try
            prt = True

            With MyXML(31)
                For k = 0 To iRun
                    For i = 0 To .limrows
                        For j = 23 To 29 Step 2
                            resultstring = .data(i, j)
                            ' Column 2 of the row holding run k becomes its class; a later
                            ' matching row overwrites an earlier one.
                            If (resultstring = sRun(k)) And (CInt0(resultstring) > 0) Then
                                resultclass = .data(i, 2)
                                sClass(k, 0) = resultclass
                                If (prt) Then rtfPrint.Text = rtfPrint.Text + sClass(k, 0) + vbCrLf
                            End If
                        Next
                    Next
                Next
            End With

            If (prt) Then rtfPrint.Text = rtfPrint.Text + "--- end of create class list ---" + vbCrLf

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' select index entry of combo box
    '
    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        Dim idx As Integer

        idx = cboSelection.SelectedIndex

        ShowClass(idx)
        ShowRidersData()
        txtMan1.Focus()

    End Sub

    '
    ' show the class related to the selected run
    '
    Private Sub ShowClass(ByVal idx As Integer)

        Try
            lblClass.Text = sClass(idx, 0)
        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' show the riders data for the selected run
    '
    Private Sub ShowRidersData()

        Dim idx As Integer
        Dim i As Integer
        Dim resultstring As String
        Dim look4 As String
        Dim lb As Label

        Try
            idx = cboSelection.SelectedIndex

            ' All eight slots are cleared first, so a run with fewer riders shows nothing left
            ' over from the previous run.
            For i = 0 To 7
                lb = GetLabelRider(i)
                lb.Text = ""

                lb = GetLabelMoto1(i)
                lb.Text = ""

                lb = GetLabelRemark(i)
                lb.Text = ""
            Next

            With MyXML(32)

                ' The combo index equals the run index, because both are filled in the same loop
                ' in CreateRunList.
                look4 = sRun(idx)
                iRider = -1

                For i = 0 To .limrows
                    resultstring = .data(i, 32)
                    If (resultstring = look4) Then
                        ' rider from the run found!
                        AddRider(i)
                        AddRiderDatas(i)

                    End If
                Next

            End With

            InitMove()

        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' Add data for a rider to the for
    '
    Private Sub AddRiderDatas(ByVal idx As Integer)

        Dim lb As Label

        With MyXML(32)
            lb = GetLabelMoto1(iRider)
            lb.Text = .data(idx, 34)

            lb = GetLabelRemark(iRider)
            lb.Text = .data(idx, 35)
        End With

    End Sub

    '
    ' Add data for a rider to the form
    '
    Private Sub AddRider(ByVal idx As Integer)

        Dim lb As Label
        Dim s As String

        s = "??"

        iRider = iRider + 1
        With MyXML(32)

            ' The display line is column 3 with width 5, then uppercased column 1 plus column 2
            ' with width 25, then column 6.
            s = LeftString(.data(idx, 3), 5)
            s = s + LeftString(UCase(.data(idx, 1)) + "  " + .data(idx, 2), 25)
            s = s + .data(idx, 6)

            ' sSNo and iActRow map each slot to its start number and its data row; FindActRow and
            ' CalculateRanking rely on them.
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx

        End With

        lb = GetLabelRider(iRider)
        lb.Text = s

    End Sub

    '
    ' get riders label depending of index
    '
    Private Function GetLabelRider(ByVal i As Integer) As Label

        Dim lb As Label

        ' This is 0-based and matches iRider. Any index outside 0 to 7 returns lblRider1.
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

    '
    ' get number of rider labels depending of index
    '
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

    '
    ' get remark labels for riders depending of index
    '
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

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.GotFocus
        ' iFocus is 1-based and picks the remark label the remark buttons write to.
        iFocus = 1
        lblIndex.Text = iFocus
        ' Only place 1 hides the select-run prompt, because entering place 1 starts input for a
        ' new run.
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.TextChanged
        Dim s As String
        s = txtMan1.Text
        ' A scan is taken only at exactly 14 characters, so typed input of any other length never
        ' triggers a lookup. The text is replaced before focus moves, so the next scan goes into
        ' the next place.
        If Len(s) = 14 Then
            txtMan1.Text = CheckSnoData(s)
            txtMan2.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.GotFocus
        iFocus = 2
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.TextChanged
        Dim s As String
        s = txtMan2.Text
        If Len(s) = 14 Then
            txtMan2.Text = CheckSnoData(s)
            txtMan3.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.GotFocus
        iFocus = 3
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.TextChanged
        Dim s As String
        s = txtMan3.Text
        If Len(s) = 14 Then
            txtMan3.Text = CheckSnoData(s)
            txtMan4.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.GotFocus
        iFocus = 4
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.TextChanged
        Dim s As String
        s = txtMan4.Text
        If Len(s) = 14 Then
            txtMan4.Text = CheckSnoData(s)
            txtMan5.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.GotFocus
        iFocus = 5
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.TextChanged
        Dim s As String
        s = txtMan5.Text
        If Len(s) = 14 Then
            txtMan5.Text = CheckSnoData(s)
            txtMan6.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.GotFocus
        iFocus = 6
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.TextChanged
        Dim s As String
        s = txtMan6.Text
        If Len(s) = 14 Then
            txtMan6.Text = CheckSnoData(s)
            txtMan7.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.GotFocus
        iFocus = 7
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.TextChanged
        Dim s As String
        s = txtMan7.Text
        If Len(s) = 14 Then
            txtMan7.Text = CheckSnoData(s)
            txtMan8.Focus()
        End If
    End Sub

    '
    ' If one of manual textboxes get focus then set focus variable
    '
    Private Sub txtMan8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.GotFocus
        iFocus = 8
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub

    '
    ' no barcode if lost focus
    '
    Private Sub txtMan8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ' Leaving the last box swaps the barcode prompt for the accept prompt, since both share
        ' lblBarcodeInfo.
        ShowOKReady(True)
    End Sub

    '
    ' Barcode read and contains 14 chars, replace with sno if OK and set focus to next
    '
    Private Sub txtMan8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.TextChanged
        Dim s As String
        s = txtMan8.Text
        If Len(s) = 14 Then
            txtMan8.Text = CheckSnoData(s)
            ' After the last place, focus moves to the OK button instead of another place box.
            btnManOK.Focus()
        End If
    End Sub

    '
    ' check if sno exists and return number if OK
    '
    ' 05.12.2014    USE dbindex
    '
    Private Function CheckSnoData(ByVal barcode As String) As String

        Dim s As String
        Dim i As Integer

        s = "??"

        ' The lookup uses table dbindex, not table 32. Column 52 is compared after CleanBarcode
        ' and column 3 is returned. The first match wins, and "??" is returned when nothing
        ' matches.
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

    '
    ' show that barcode input is ready
    '
    Private Sub ShowBarcodeReady(ByVal state As Boolean)

        Dim s As String

        s = ""
        langbarcodeready(s)

        lblBarcodeInfo.Text = s
        ' The text is set even when the label is hidden. Three prompts share lblBarcodeInfo, so
        ' the last call decides what shows.
        If (state) Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    '
    ' show that barcode input is ready
    '
    Private Sub ShowOKReady(ByVal state As Boolean)

        Dim s As String

        s = ""
        langbarcodeaccept(s)

        lblBarcodeInfo.Text = s
        If (state) Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    '
    ' show that barcode input is ready
    '
    Private Sub ShowNewRun(ByVal state As Boolean)

        Dim s As String

        s = ""
        langbarcodeselectrun(s)

        lblBarcodeInfo.Text = s
        If (state) Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    Private Function GetLabelMRemark(ByVal i As Integer) As Label
        Dim lb As Label

        ' This is 1-based, unlike GetLabelRider, GetLabelMoto1 and GetLabelRemark, which are
        ' 0-based. Any index outside 1 to 8 falls back to lblMRemark1.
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
        Dim tb As TextBox
        ' This is 1-based to match iFocus. Any index outside 1 to 8 returns txtMan1.
        tb = txtMan1
        If i = 1 Then tb = txtMan1
        If i = 2 Then tb = txtMan2
        If i = 3 Then tb = txtMan3
        If i = 4 Then tb = txtMan4
        If i = 5 Then tb = txtMan5
        If i = 6 Then tb = txtMan6
        If i = 7 Then tb = txtMan7
        If i = 8 Then tb = txtMan8
        GetTextMan = tb
    End Function

    Private Sub btnDNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNS.Click
        Dim lb As Label
        ' Remark buttons do nothing unless a place box from 1 to 8 has had focus.
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNS"
        End If
    End Sub

    Private Sub btnCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "CR"
        End If
    End Sub

    Private Sub btnDSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSQ.Click
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DSQ"
        End If
    End Sub

    Private Sub btnDNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNF.Click
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNF"
        End If
    End Sub

    Private Sub btnREL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REL"
        End If
    End Sub

    Private Sub btnREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREV.Click
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REV"
        End If
    End Sub

    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = ""
        End If
    End Sub

    Private Sub btnManOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManOK.Click
        ' The select-run prompt is shown before any check, even if storing is later declined.
        ShowOKReady(False)
        ShowNewRun(True)
        CheckDataOK()
    End Sub

    '
    ' check if data are enterd are ok and store
    '
    Private Sub CheckDataOK()

        Try
            Dim text1 As String
            Dim text2 As String
            Dim title As String
            Dim response As Integer
            Dim dataok As Boolean

            text1 = ""

            dataok = True
            title = lang("Ergebnissen Übernehmen", "Store Results")
            langresultsok(text1)
            response = MsgBox(text1, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, title)
            ' Answering No at the first question stores nothing and shows no further message.
            If response = MsgBoxResult.Yes Then
                If EntriesOK() Then
                    ' Overwriting is confirmed only when the first rider's place label already
                    ' holds a place above zero.
                    If FirstMotoEntry() Then
                        'OK no action needed
                    Else
                        langresultsfinished(text1)
                        text2 = text1 + vbCrLf

                        langresultsoverwrite(text1)
                        text2 = text2 + text1 + vbCrLf + vbCrLf

                        langresultsrecalcutation(text1)
                        text2 = text2 + text1 + vbCrLf

                        response = MsgBox(text2, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, title)
                        ' Answering No stores nothing and reports that no changes were made.
                        If response = MsgBoxResult.No Then
                            dataok = False
                        End If
                    End If

                    If dataok Then

                        ' Order matters here. Places go into column 34 first, CalculateRanking
                        ' then sorts on them and replaces them with ranks, and only then is table
                        ' 32 written and read back.
                        StoreResults2Database()

                        CalculateRanking()

                        WriteXML(32)
                        ReadXML(32)

                        ' Hmm - could do it in one step in the loop above
                        ' But I find it secure like this ...
                        ' Show all rider new, even times and positions didn't change ... just to be sure
                        ShowRidersData()
                    Else
                        langresultsnochanges(text1)
                        text1 = text1
                        MsgBox(text1, MsgBoxStyle.Exclamation, title)
                    End If

                Else
                    langresultswrongrider(text1)
                    text1 = text1
                    MsgBox(text1, MsgBoxStyle.Critical, title)
                End If
            End If

        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' First moto entry (or no other entries been there)
    ' false = we have more than one finish moto
    '
    Private Function FirstMotoEntry() As Boolean

        Dim ok As Boolean
        ok = True

        ' Only the first slot is checked; its label shows column 34 of the first rider shown.
        If (CInt0(lblMoto1_1.Text) > 0) Then
            ok = False
        End If
        FirstMotoEntry = ok

    End Function

    '
    ' calculate ranking, save postion in XML and store it to aRanking
    '
    Private Sub CalculateRanking()

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        Try
            With MyXML(32)

                ' first set everything in the right order
                For j = 0 To iRider
                    i = iActRow(j)
                    aRanking(j, 0) = i
                    aRanking(j, 1) = CInt0(.data(i, 34))
                    ' Column 6 is cleared for every rider before sorting. ReverseArray moves
                    ' columns 0 to 6 together, so each entry keeps its data row and its place.
                    aRanking(j, 6) = 0
                Next

                ' Bubble sort on the stored place in column 1, ascending. Entries swap only when
                ' strictly greater, so equal places keep their display order. iRider passes are
                ' enough for iRider+1 entries; for example, places 3, 1, 2 become 1, 2, 3.
                For j = 1 To iRider
                    For k = 1 To iRider
                        If (aRanking(k - 1, 1) > aRanking(k, 1)) Then
                            ReverseArray(k)
                        End If
                    Next
                Next

                ' write result position to XML file
                For j = 0 To iRider
                    ' Rank is the sorted position plus one, so gaps close up: stored places 2, 5,
                    ' 7 become 1, 2, 3. Remarks in column 35 play no part in this order.
                    i = aRanking(j, 0)
                    .data(i, 34) = (j + 1)
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '
    ' invert array if ranking, idx and idx-1 for switching
    '
    Private Sub ReverseArray(ByVal idx As Integer)

        ' Swaps all seven columns of entries idx-1 and idx, so idx must be at least 1.
        Dim tm(6) As Integer
        Dim k As Integer
        For k = 0 To 6
            tm(k) = aRanking(idx - 1, k)
        Next
        For k = 0 To 6
            aRanking(idx - 1, k) = aRanking(idx, k)
            aRanking(idx, k) = tm(k)
        Next

    End Sub

    '
    ' store results to database and clear screen
    '
    Private Sub StoreResults2Database()

        Dim i As Integer
        Dim idx As Integer
        Dim lbr As Label
        Dim tbn As TextBox

        Try
            With MyXML(32)

                For idx = 0 To iRider
                    ' Textbox n and remark label n belong to finish place n. Only the first
                    ' iRider+1 boxes are read, one for each rider shown.
                    tbn = GetTextMan(idx + 1)
                    lbr = GetLabelMRemark(idx + 1)
                    ' FindActRow returns 0 when no shown rider has this start number.
                    i = FindActRow(tbn.Text)
                    .data(i, 34) = (idx + 1)
                    .data(i, 35) = lbr.Text
                    ' Clearing the boxes and labels leaves the form empty for the next run. An
                    ' empty box is not 14 characters long, so clearing triggers no barcode lookup.
                    tbn.Text = ""
                    lbr.Text = ""
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '
    ' find actual row based on serial number
    '
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim i As Integer
        Dim iact As Integer
        iact = 0
        ' Start numbers are compared trimmed on both sides; with duplicates the last match wins.
        For i = 0 To iRider
            If Trim(sSNo(i)) = Trim(sn) Then
                iact = iActRow(i)
            End If
        Next
        FindActRow = iact
    End Function

End Class
