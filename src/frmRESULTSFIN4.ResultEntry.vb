' Drives manual finish registration for quarter-final runs. On load it reads XML tables 31 and 32,
' builds parallel run, relation and class lists from the run-number columns of table 31, and fills
' a run selector whose item index matches those lists. Choosing a run shows up to eight riders
' from table 32 whose column 32 holds that run number. The operator enters start numbers into
' eight boxes in finishing order, optionally with status remarks. Confirming writes places and
' remarks into table 32, renumbers the places, then saves, reloads and redisplays the run.
Partial Public Class frmRESULTSFIN4
    Inherits System.Windows.Forms.Form

#Region "Form handling"
    Private Sub frmRESULTSFIN4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            SetMaxScreen(Me)
            InitLanguage()
            CreateDBFilenames()
            ' Both tables are read before the list builders scan table 31 and before any rider
            ' display scans table 32. They are written back once the lists exist.
            ReadXML(32)
            ReadXML(31)
            ' CreateRunList must run first, because the relation and class builders loop up to
            ' iRun and match against sRun, and this call fills both.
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
    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Zielerfassung 1/4 Finale", "Finish Registration 1/4 Final Runs"))
        lblTitle.Text = lang("1/4 Finale Zielerfassung", "1/4 Finals Finish Registration")
        langctl(Me.btnGotoStartlistsF2)
        langctl(grpManFinish)
        langctl(lblRider)
        langctl(lblRemark)

        lblFinal.Text = lang("1/4 Finale", "1/4 Finals")
    End Sub
#End Region

#Region "Create lists"
    ''' <summary>
    ''' Collects every run number that is neither empty nor "0" from columns 23, 25, 27 and 29 of
    ''' each row of table 31. It works row by row and left to right, filling sRun and the selector
    ''' together, so combo index i and sRun(i) name the same run. Example: a row holding 5, 6, 0 and
    ''' an empty cell adds runs 5 and 6 as two items.
    ''' </summary>
    Private Sub CreateRunList()
        Dim typ As Integer, row As Integer, slot As Integer
        Dim doDebug As Boolean = True
        Dim sdummy As String

        Try
            With MyXML(31)
                cboSelection.Items.Clear()
                ' -1 means no runs. After the loop iRun is the last used index, so the run count
                ' is iRun + 1.
                iRun = -1
                ' With doDebug fixed at True, each list builder also writes its entries and an end
                ' marker to rtfPrint.
                If doDebug Then rtfPrint.Text = ""
                For row = 0 To .limrows
                    For slot = 23 To 29 Step 2
                        sdummy = .data(row, slot)
                        If (Len(sdummy) > 0) And (sdummy <> "0") Then
                            iRun += 1
                            sRun(iRun) = sdummy
                            If doDebug Then rtfPrint.Text &= sdummy & vbCrLf
                            cboSelection.Items.Add(lang("    Lauf # ", "    Run # ") & sdummy)
                        End If
                    Next
                Next
                If doDebug Then rtfPrint.Text &= "--- end of create run list ---" + vbCrLf
            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' For each collected run, scans the same four columns of every row and stores column 1 of the
    ''' row holding that run number in sRelation(i). If the number appears in several rows, the last
    ''' row scanned wins, because later matches overwrite earlier ones.
    ''' </summary>
    Private Sub CreateRelationList()
        Dim typ As Integer, row As Integer, slot As Integer
        Dim doDebug As Boolean = True
        Dim s As String, i As Integer

        Try
            With MyXML(31)
                For i = 0 To iRun
                    For row = 0 To .limrows
                        For slot = 23 To 29 Step 2
                            s = .data(row, slot)
                            If s = sRun(i) Then 'gefundene Lauf-Nummer
                                sRelation(i) = .data(row, 1)
                                If doDebug Then rtfPrint.Text &= sRelation(i) & vbCrLf
                            End If
                        Next
                    Next
                Next
                If doDebug Then rtfPrint.Text &= "--- end of create relation list ---" + vbCrLf
            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same scan as CreateRelationList, but stores column 2 of the matching row in
    ''' sClass(i, 0). Only column 0 of the second dimension is filled, and ShowClass reads only that
    ''' column.
    ''' </summary>
    Private Sub CreateClassList()
        Dim typ As Integer, row As Integer, slot As Integer
        Dim s As String, i As Integer
        Dim sdum As String
        Dim doDebug As Boolean = True

        Try
            With MyXML(31)
                For i = 0 To iRun
                    For row = 0 To .limrows
                        For slot = 23 To 29 Step 2
                            s = .data(row, slot)
                            ' CInt0(s) > 0 also requires the run number to convert to a positive
                            ' value, so a match that does not is skipped and leaves sClass(i, 0)
                            ' unchanged.
                            If (s = sRun(i)) And (CInt0(s) > 0) Then
                                sdum = .data(row, 2)
                                sClass(i, 0) = sdum
                                If doDebug Then rtfPrint.Text &= sClass(i, 0) & vbCrLf
                            End If
                        Next
                    Next
                Next
                If doDebug Then rtfPrint.Text &= "--- end of create class list ---" + vbCrLf
            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
#End Region

#Region "Show data"
    ''' <summary>
    ''' The selector index also serves as the index into sClass and sRun, since all three were
    ''' filled in the same order.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged

        Dim idx As Integer = cboSelection.SelectedIndex
        ShowClass(idx)
        ShowRidersData()
        ' Focusing the first entry box raises its GotFocus handler, which sets iFocus to 1 and
        ' swaps the hint from select-run to barcode-ready.
        txtMan1.Focus()

    End Sub
    Private Sub ShowClass(ByVal idx As Integer)

        Try
            lblClass.Text = sClass(idx, 0)

        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Clears all eight display rows, then lists every row of table 32 whose column 32 equals the
    ''' selected run number, filling display rows in table order. GetLabelRider and GetLabelMoto1
    ''' map indices above 7 to their first label, so a ninth rider writes into row one.
    ''' </summary>
    Private Sub ShowRidersData()
        Dim row As Integer, i As Integer
        Dim lb As Label
        Dim s As String, s3 As String

        Try
            i = cboSelection.SelectedIndex

            For row = 0 To 7
                lb = GetLabelRider(row)
                lb.Text = ""
                lb = GetLabelMoto1(row)
                lb.Text = ""
                lb = GetLabelRemark(row)
                lb.Text = ""
            Next

            With MyXML(32)
                ' iRider restarts at -1 because AddRider increments it before use. After the loop
                ' it holds the index of the last rider shown, or -1 if the run has none.
                s3 = sRun(i) : iRider = -1
                For row = 0 To .limrows
                    s = .data(row, 32)
                    If s = s3 Then
                        ' Order matters here: AddRider advances iRider, and AddRiderDatas then
                        ' writes into that same display row.
                        AddRider(row)
                        AddRiderDatas(row)
                    End If
                Next
            End With

            InitMove()

        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Shows the stored place (column 34) and remark (column 35) of table row idx in display row
    ''' iRider, which AddRider has just advanced.
    ''' </summary>
    Private Sub AddRiderDatas(ByVal idx As Integer)
        Dim lb As Label

        With MyXML(32)
            lb = GetLabelMoto1(iRider)
            lb.Text = .data(idx, 34)
            lb = GetLabelRemark(iRider)
            lb.Text = .data(idx, 35)
        End With

    End Sub
    ''' <summary>
    ''' Appends table row idx as the next display row. The line is built from column 3 through
    ''' LeftString with width 5, then upper-cased column 1, two spaces and column 2 through
    ''' LeftString with width 25, then column 6 unchanged. It also records the start number in sSNo
    ''' and the table row in iActRow, which CalculateRanking uses to reach the riders' rows.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer)
        Dim lb As Label
        Dim s2 = "??"

        iRider += 1

        With MyXML(32)
            s2 = LeftString(.data(idx, 3), 5)
            s2 &= LeftString(UCase(.data(idx, 1)) & "  " & .data(idx, 2), 25)
            s2 &= .data(idx, 6)
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx
            lb = GetLabelRider(iRider)
            lb.Text = s2
        End With

    End Sub
    ''' <summary>
    ''' Maps a 0-based display row to its rider label, and any index outside 0 to 7 yields
    ''' lblRider1. The result-entry getters further down are 1-based instead.
    ''' </summary>
    Private Function GetLabelRider(ByVal i As Integer) As Label
        Dim lb As Label = lblRider1

        If i = 0 Then lb = lblRider1
        If i = 1 Then lb = lblRider2
        If i = 2 Then lb = lblRider3
        If i = 3 Then lb = lblRider4
        If i = 4 Then lb = lblRider5
        If i = 5 Then lb = lblRider6
        If i = 6 Then lb = lblRider7
        If i = 7 Then lb = lblRider8

        Return lb

    End Function
    ''' <summary>
    ''' Same 0-based mapping for the place column, with lblMoto1_1 as the default.
    ''' </summary>
    Private Function GetLabelMoto1(ByVal i As Integer) As Label
        Dim lb As Label = lblMoto1_1

        If i = 0 Then lb = lblMoto1_1
        If i = 1 Then lb = lblMoto1_2
        If i = 2 Then lb = lblMoto1_3
        If i = 3 Then lb = lblMoto1_4
        If i = 4 Then lb = lblMoto1_5
        If i = 5 Then lb = lblMoto1_6
        If i = 6 Then lb = lblMoto1_7
        If i = 7 Then lb = lblMoto1_8

        Return lb

    End Function
    ''' <summary>
    ''' Same 0-based mapping for the remark column of the display rows.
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

        Return lb

    End Function
#End Region

#Region "BarcodeSystem"
    ''' <summary>
    ''' Each entry box's GotFocus stores its 1-based number in iFocus, shown in lblIndex, so the
    ''' status buttons know which row to tag.
    ''' </summary>
    Private Sub txtMan1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.GotFocus
        iFocus = 1 : lblIndex.Text = iFocus
        ' All three hint methods share lblBarcodeInfo, so the later call decides text and
        ' visibility. Here the select-run hint is hidden first, then the barcode-ready hint is
        ' shown.
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub
    ''' <summary>
    ''' Input counts as a complete scan at exactly 14 characters. It is replaced by the matching
    ''' start number and focus moves to the next box, so consecutive scans fill the boxes in
    ''' finishing order. Typed input of any other length stays as entered.
    ''' </summary>
    Private Sub txtMan1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan1.TextChanged
        Dim s As String = txtMan1.Text
        If Len(s) = 14 Then
            ' Assigning Text raises TextChanged again, and the replacement only re-enters this
            ' branch if it is itself 14 characters long.
            txtMan1.Text = CheckSnoData(s)
            txtMan2.Focus()
        End If
    End Sub
    Private Sub txtMan2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.GotFocus
        iFocus = 2 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan2.TextChanged
        Dim s As String = txtMan2.Text
        If Len(s) = 14 Then
            txtMan2.Text = CheckSnoData(s)
            txtMan3.Focus()
        End If
    End Sub
    Private Sub txtMan3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.GotFocus
        iFocus = 3 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan3.TextChanged
        Dim s As String = txtMan3.Text
        If Len(s) = 14 Then
            txtMan3.Text = CheckSnoData(s)
            txtMan4.Focus()
        End If
    End Sub
    Private Sub txtMan4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.GotFocus
        iFocus = 4 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan4.TextChanged
        Dim s As String = txtMan4.Text
        If Len(s) = 14 Then
            txtMan4.Text = CheckSnoData(s)
            txtMan5.Focus()
        End If
    End Sub
    Private Sub txtMan5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.GotFocus
        iFocus = 5 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan5.TextChanged
        Dim s As String = txtMan5.Text
        If Len(s) = 14 Then
            txtMan5.Text = CheckSnoData(s)
            txtMan6.Focus()
        End If
    End Sub
    Private Sub txtMan6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.GotFocus
        iFocus = 6 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan6.TextChanged
        Dim s As String = txtMan6.Text
        If Len(s) = 14 Then
            txtMan6.Text = CheckSnoData(s)
            txtMan7.Focus()
        End If
    End Sub
    Private Sub txtMan7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.GotFocus
        iFocus = 7 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan7.TextChanged
        Dim s As String = txtMan7.Text
        If Len(s) = 14 Then
            txtMan7.Text = CheckSnoData(s)
            txtMan8.Focus()
        End If
    End Sub
    Private Sub txtMan8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.GotFocus
        iFocus = 8 : lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ' Leaving the last box ends with the confirm hint on the shared label, replacing the
        ' barcode-ready hint hidden just before.
        ShowOKReady(True)
    End Sub
    Private Sub txtMan8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMan8.TextChanged
        Dim s As String = txtMan8.Text
        If Len(s) = 14 Then
            txtMan8.Text = CheckSnoData(s)
            ' The eighth box hands focus to the confirm button instead of another box.
            btnManOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the scanned code in table dbindex by comparing it with the CleanBarcode form of
    ''' column 52 in each row. It returns column 3 of the first matching row, or "??" when no row
    ''' matches.
    ''' </summary>
    Private Function CheckSnoData(ByVal barcode As String) As String
        Dim idx As Integer, ridx As Integer
        Dim row As Integer, s2 As String = "??"

        idx = dbindex
        With MyXML(idx)
            For row = 0 To .limrows
                If barcode = CleanBarcode(.data(row, 52)) Then
                    s2 = .data(row, 3)
                    Exit For
                End If
            Next
        End With
        Return s2

    End Function
    ''' <summary>
    ''' Puts the barcode-ready text into the shared hint label and shows or hides it. ShowOKReady
    ''' and ShowNewRun do the same with their own texts, so whichever runs last owns the label.
    ''' </summary>
    Private Sub ShowBarcodeReady(ByVal state As Boolean)
        Dim s As String = ""

        langbarcodeready(s)
        Me.lblBarcodeInfo.Text = s

        If state = True Then
            Me.lblBarcodeInfo.Visible = True
        Else
            Me.lblBarcodeInfo.Visible = False
        End If

    End Sub
    Private Sub ShowOKReady(ByVal state As Boolean)
        Dim s As String = ""

        langbarcodeaccept(s)
        Me.lblBarcodeInfo.Text = s

        If state = True Then
            Me.lblBarcodeInfo.Visible = True
        Else
            Me.lblBarcodeInfo.Visible = False
        End If

    End Sub
    Private Sub ShowNewRun(ByVal state As Boolean)
        Dim s As String = ""

        langbarcodeselectrun(s)
        Me.lblBarcodeInfo.Text = s

        If state = True Then
            Me.lblBarcodeInfo.Visible = True
        Else
            Me.lblBarcodeInfo.Visible = False
        End If

    End Sub
#End Region

#Region "Result Buttons"
    ''' <summary>
    ''' Maps a 1-based entry row, as held in iFocus, to its status remark label. Anything outside 1
    ''' to 8 gets lblMRemark1.
    ''' </summary>
    Private Function GetLabelMRemark(ByVal i As Integer) As Label
        Dim lb As Label = lblMRemark1

        If i = 1 Then lb = lblMRemark1
        If i = 2 Then lb = lblMRemark2
        If i = 3 Then lb = lblMRemark3
        If i = 4 Then lb = lblMRemark4
        If i = 5 Then lb = lblMRemark5
        If i = 6 Then lb = lblMRemark6
        If i = 7 Then lb = lblMRemark7
        If i = 8 Then lb = lblMRemark8

        Return lb

    End Function
    ''' <summary>
    ''' 1-based mapping to the entry boxes, defaulting to txtMan1. StoreResults2Database passes the
    ''' display index plus one.
    ''' </summary>
    Private Function GetTextMan(ByVal i As Integer) As TextBox
        Dim txt As TextBox = txtMan1

        If i = 1 Then txt = txtMan1
        If i = 2 Then txt = txtMan2
        If i = 3 Then txt = txtMan3
        If i = 4 Then txt = txtMan4
        If i = 5 Then txt = txtMan5
        If i = 6 Then txt = txtMan6
        If i = 7 Then txt = txtMan7
        If i = 8 Then txt = txtMan8

        Return txt

    End Function
    ''' <summary>
    ''' Each status button writes its code into the remark label of the entry box that last had
    ''' focus. The range check skips the write while iFocus is outside 1 to 8, and btnX clears the
    ''' label instead.
    ''' </summary>
    Private Sub btnDNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNS.Click
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNS"
        End If

    End Sub
    Private Sub btnCR_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "CR"
        End If

    End Sub
    Private Sub btnDSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSQ.Click
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DSQ"
        End If

    End Sub
    Private Sub btnDNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNF.Click
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNF"
        End If

    End Sub
    Private Sub btnREL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REL"
        End If

    End Sub
    Private Sub btnREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREV.Click
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REV"
        End If

    End Sub
    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        Dim lb As Label

        If (iFocus >= 1) And (iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = ""
        End If

    End Sub
#End Region

#Region "OK-Data"
    ''' <summary>
    ''' Hides the confirm hint and shows the select-run hint before asking for confirmation.
    ''' </summary>
    Private Sub btnManOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManOK.Click

        ShowOKReady(False)
        ShowNewRun(True)

        CheckDataOK()

    End Sub
    ''' <summary>
    ''' Runs the confirmation chain. On Yes, EntriesOK must pass. If row one already shows a stored
    ''' place, a second dialog warns about overwriting and recalculation, and No there leaves the
    ''' data unchanged. Only when every gate passes are results stored, renumbered, saved, reloaded
    ''' and redisplayed.
    ''' </summary>
    Private Sub CheckDataOK()
        Dim s As String, s2 As String, s3 As String
        Dim antw As Integer
        Dim ok As Boolean = True

        Try
            s = ""
            s2 = lang("Ergebnissen Übernehmen", "Store Results")
            langresultsok(s)
            antw = MsgBox(s, vbQuestion + vbYesNo, s2)
            If antw = vbYes Then
                If EntriesOK() Then
                    If FirstMotoEntry() = False Then
                        langresultsfinished(s)
                        s3 = s & vbCrLf
                        langresultsoverwrite(s)
                        s3 &= s & vbCrLf & vbCrLf
                        langresultsrecalcutation(s)
                        s3 &= s & vbCrLf
                        antw = MsgBox(s3, vbCritical + vbYesNo, s2)
                        If antw = vbNo Then ok = False
                    End If
                    If ok = True Then
                        ' The order is required: StoreResults2Database fills column 34, which
                        ' CalculateRanking then sorts. The table is saved before it is re-read, so
                        ' ShowRidersData shows the saved state.
                        StoreResults2Database()
                        CalculateRanking()
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(s)
                        s = s
                        MsgBox(s, MsgBoxStyle.Exclamation, s2)
                    End If
                Else
                    langresultswrongrider(s)
                    s = s
                    MsgBox(s, MsgBoxStyle.Critical, s2)
                End If
            End If

        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Returns True while display row one has no place greater than zero per CInt0, meaning nothing
    ''' has been stored for this run yet. After a store, row one shows a place, so the next confirm
    ''' raises the overwrite warning.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        Dim ok As Boolean = True

        If CInt0(lblMoto1_1.Text) > 0 Then ok = False
        Return ok

    End Function
    ''' <summary>
    ''' Loads each shown rider's table row and current place into aRanking, sorts ascending by
    ''' place, then writes places 1, 2, 3 and so on back in sorted order. Example: places 2, 5, 0 in
    ''' display order sort to 0, 2, 5. The row that held 0 gets place 1, the row with 2 gets place
    ''' 2, and the row with 5 gets place 3.
    ''' </summary>
    Private Sub CalculateRanking()
        Dim act_row As Integer, r As Integer, sno As Integer

        Try
            With MyXML(32)

                For r = 0 To iRider
                    act_row = iActRow(r)
                    aRanking(r, 0) = act_row
                    aRanking(r, 1) = CInt0(.data(act_row, 34))
                    ' Column 6 is reset. Columns 2 to 5 are left as they are but move with each
                    ' row when ReverseArray swaps.
                    aRanking(r, 6) = 0
                Next

                ' Bubble sort over adjacent pairs, where iRider passes suffice for iRider + 1
                ' entries. Example: 3, 1, 2 becomes 1, 3, 2 and then 1, 2, 3 in the first pass.
                ' Only strictly larger places swap, so equal places keep their display order.
                For r = 1 To iRider
                    For sno = 1 To iRider
                        If (aRanking(sno - 1, 1) > aRanking(sno, 1)) Then
                            ReverseArray(sno)
                        End If
                    Next
                Next

                ' Sorted position r gives its table row place r + 1 in column 34.
                For r = 0 To iRider
                    act_row = aRanking(r, 0)
                    .data(act_row, 34) = r + 1
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Swaps rows idx - 1 and idx of aRanking across all seven columns, using a temporary copy of
    ''' the first row.
    ''' </summary>
    Private Sub ReverseArray(ByVal idx As Integer)
        Dim i As Integer
        Dim dum(6) As Integer

        For i = 0 To 6
            dum(i) = aRanking(idx - 1, i)
        Next
        For i = 0 To 6
            aRanking(idx - 1, i) = aRanking(idx, i)
            aRanking(idx, i) = dum(i)
        Next
    End Sub
    ''' <summary>
    ''' Assigns finishing places by entry-box order. The start number in box i + 1 is resolved to
    ''' its table row by FindActRow, and that row gets place i + 1 in column 34 and the box's status
    ''' remark in column 35. Example: start number 17 in the second box gives 17's row place 2. The
    ''' loop covers iRider + 1 boxes, one per shown rider, and empties each box and remark
    ''' afterwards.
    ''' </summary>
    Private Sub StoreResults2Database()
        Dim act_row As Integer, i As Integer
        Dim lb As Label, txt As TextBox

        Try
            With MyXML(32)

                For i = 0 To iRider
                    txt = GetTextMan(i + 1)
                    lb = GetLabelMRemark(i + 1)
                    act_row = FindActRow(txt.Text)

                    .data(act_row, 34) = i + 1
                    .data(act_row, 35) = lb.Text

                    txt.Text = ""
                    lb.Text = ""
                Next

            End With
        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
#End Region

End Class
