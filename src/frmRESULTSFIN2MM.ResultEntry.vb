' Runs a finish-entry screen for one race run at a time. On load it reads tables 31 and 32 and
' builds three parallel arrays from table 31, indexed the same as the selection combo: run numbers
' (sRun), values from column 1 (sRelation) and values from column 2 (sClass). Picking a run fills
' up to eight rider slots from the table 32 rows whose column 36 matches, and records each slot's
' start number (sSNo) and data row (iActRow). The operator scans barcodes into eight boxes in
' finish order. OK validates the entries, writes position and remark into table 32, re-ranks,
' saves, reloads and redraws; it relies on the slot arrays from the last ShowRidersData call.
Imports BMX_Race.modXML
Imports BMX_Race.modStrings
Imports BMX_Race.modBarcode
Imports BMX_Race.modFILES
Imports BMX_Race.modLANGUAGES
Imports BMX_Race.modAPPLICATION

Partial Public Class frmRESULTSFIN2MM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: both tables are read before the run, relation and class lists are built
    ''' from table 31, and both are written back afterwards. The first exception stops the remaining
    ''' steps and is logged under the load name.
    ''' </summary>
    Private Sub frmRESULTSFIN2MM_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try
            Call SetMaxScreen(Me)
            Call InitLanguage()
            Call CreateDBFilenames()
            Call ReadXML(32)
            Call ReadXML(31)
            Call CreateRunList()
            Call CreateRelationList()
            Call CreateClassList()
            Call WriteXML(32)
            Call WriteXML(31)
            Call InitMove()

        Catch ex As Exception
            LogError(Err, modname, "frmRESULTSFIN2_Load")
            MsgBox("Error while loading form frmRESULTSFIN2", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '---------------------------------------------------------------
    '
    ' create a run list. this list is read in from run database.
    ' of cause it could also be done reading from the label names
    ' or create list after selecting a single rider, but this cannot
    ' be done very easy. so we do it the more complicated but easier way.
    '
    '---------------------------------------------------------------
    Private Sub CreateRunList()

        Dim i, j As Integer
        Dim bDebug As Boolean
        Dim sRET As String

        Try
            bDebug = True

            Dim ds As MyXMLS() = MyXML
            Dim tbl As Integer = 31

            'clear list and index
            cboSelection.Items.Clear()
            ' -1 marks an empty list; after the loop iRun is the last used index, so the number of
            ' runs is iRun + 1.
            iRun = -1

            'create a text for debugging purpose
            If bDebug Then rtfPrint.Text = ""

            ' Each row of table 31 can hold two run numbers, in columns 31 and 33, so step 2
            ' visits exactly those two columns.
            For i = 0 To ds(tbl).limrows
                For j = 31 To 33 Step 2
                    sRET = ds(tbl).data(i, j)
                    ' Empty cells and "0" are skipped. For example, a row with "5" in column 31
                    ' and "0" in column 33 adds only run 5.
                    If (Len(sRET) > 0) And (sRET <> "0") Then
                        iRun += 1
                        ' sRun and the combo are filled together, so a combo SelectedIndex p
                        ' always refers to sRun(p); ShowClass and ShowRidersData depend on this
                        ' alignment.
                        sRun(iRun) = sRET
                        'build debugging text
                        If bDebug Then rtfPrint.Text = rtfPrint.Text & sRET & vbNewLine
                        cboSelection.Items.Add("    Lauf/Run # " & sRET)
                    End If
                Next j
            Next i
            If bDebug Then rtfPrint.Text = rtfPrint.Text & "--- end of create run list ---" & vbNewLine

        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateRelationList()

        Dim i, j As Integer
        Dim bDebug As Boolean
        Dim sRET As String

        Try
            bDebug = True

            Dim ds As MyXMLS() = MyXML
            Dim tbl As Integer = 31

            ' For each collected run, every row and both run columns are searched again. If a run
            ' number appears in more than one row, the last matching row sets sRelation(p).
            For p = 0 To iRun
                For i = 0 To ds(tbl).limrows
                    For j = 31 To 33 Step 2
                        sRET = ds(tbl).data(i, j)
                        If (sRET = sRun(p)) Then
                            sRelation(p) = ds(tbl).data(i, 1)
                            If bDebug Then rtfPrint.Text = rtfPrint.Text & sRelation(p) & vbNewLine
                        End If
                    Next j
                Next i
            Next p
            If bDebug Then rtfPrint.Text = rtfPrint.Text & "--- end of create relation list ---" & vbNewLine

        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateClassList()

        Dim ret As String
        Dim bDebug As Boolean

        Try

            'create a text for debugging purpose
            bDebug = True

            Dim ds As MyXMLS() = MyXML
            Dim tbl As Integer = 31

            For idx = 0 To iRun
                For i = 0 To ds(tbl).limrows
                    For j = 31 To 33 Step 2
                        Dim sRET As String = ds(tbl).data(i, j)
                        ' Runs are matched the same way as in CreateRelationList, with an extra
                        ' check that the value converts to a number above zero. When a run appears
                        ' in several rows, the last match decides sClass(idx, 0); only index 0 of
                        ' the second dimension is filled here.
                        If sRET = sRun(idx) And CInt0(sRET) > 0 Then
                            ret = ds(tbl).data(i, 2)
                            sClass(idx, 0) = ret
                            If bDebug Then rtfPrint.Text = rtfPrint.Text & sClass(idx, 0) & vbNewLine
                        End If
                    Next j
                Next i
            Next idx
            'build debugging text
            If bDebug Then rtfPrint.Text = rtfPrint.Text & "--- end of create class list ---" & vbNewLine

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Moving focus to txtMan1 fires its GotFocus handler, which sets iFocus to 1 so scanning
    ''' starts at the first finish position.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged

        Dim idx As Integer = cboSelection.SelectedIndex

        Call ShowClass(idx)
        Call ShowRidersData()

        txtMan1.Focus()

    End Sub

    Private Sub ShowClass(idx As Integer)

        Try
            ' idx is the combo index, which is also the row of sClass because both lists were
            ' built in the same order.
            lblClass.Text = sClass(idx, 0)

        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub ShowRidersData()

        Dim i, p As Integer
        Dim lb As Label
        Dim sRunNo, sBackRunNo As String

        Try
            ' The combo index selects the run number in sRun, so a selection must exist before
            ' this runs.
            p = cboSelection.SelectedIndex

            'first clear the moto entries (excel are filled up)
            For i = 0 To 7
                lb = GetLabelRider(i)
                lb.Text = ""
                lb = GetLabelMoto1(i)
                lb.Text = ""
                lb = GetLabelRemark(i)
                lb.Text = ""
            Next i

            With MyXML(32)
                'rider index and backup of run index
                sRunNo = sRun(p)
                ' iRider is reset so that AddRider numbers the matching riders 0, 1, 2 and so on;
                ' afterwards it holds the last filled slot, or -1 when the run has no riders.
                iRider = -1
                'now filter XMLTEXT by run
                For i = 0 To .limrows
                    ' Column 36 of table 32 holds each rider's run number, which is compared as a
                    ' string with the selected entry of sRun.
                    sBackRunNo = .data(i, 36)
                    'check with run list index
                    If (sBackRunNo = sRunNo) Then
                        ' AddRider must come first, because it advances iRider and AddRiderDatas
                        ' writes into the slot given by that new value.
                        Call AddRider(i)
                        Call AddRiderDatas(i)
                    End If
                Next i
            End With

            Call InitMove()

        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the moto and remark labels of the current slot iRider from columns 38 and 39 of the
    ''' given row, so it is only valid right after AddRider.
    ''' </summary>
    Private Sub AddRiderDatas(idx As Integer)

        Dim lb As Label

        With MyXML(32)

            lb = GetLabelMoto1(iRider)
            lb.Text = .data(idx, 38)
            lb = GetLabelRemark(iRider)
            lb.Text = .data(idx, 39)

        End With

    End Sub
    '
    ' so we have an index to the riders database, which we could use for identification
    '
    Private Sub AddRider(idx As Integer)

        Dim sOut As String = "??"
        Dim lb As Label

        ' The slot index advances before any label is written. A ninth matching rider reaches
        ' index 8, and GetLabelRider then returns its default lblRider1.
        iRider += 1

        With MyXML(32)
            ' The display line is built from column 3 cut to 5 characters, then the upper-cased
            ' column 1 joined by two spaces to column 2 and cut to 25 characters, then column 6.
            sOut = LeftString(.data(idx, 3), 5)
            sOut = sOut & LeftString(UCase(.data(idx, 1)) & "  " & .data(idx, 2), 25)
            sOut = sOut & .data(idx, 6)

            ' sSNo and iActRow connect the slot to its start number and data row. FindActRow and
            ' CalculateRanking later use them to find the table rows to update.
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx

            lb = GetLabelRider(iRider)
            lb.Text = sOut

        End With

    End Sub

    Private Function GetLabelRider(i As Integer) As Label

        ' Slots are 0-based here (0 to 7), the same as iRider; any other value falls back to
        ' lblRider1.
        GetLabelRider = lblRider1
        If (i = 0) Then GetLabelRider = lblRider1
        If (i = 1) Then GetLabelRider = lblRider2
        If (i = 2) Then GetLabelRider = lblRider3
        If (i = 3) Then GetLabelRider = lblRider4
        If (i = 4) Then GetLabelRider = lblRider5
        If (i = 5) Then GetLabelRider = lblRider6
        If (i = 6) Then GetLabelRider = lblRider7
        If (i = 7) Then GetLabelRider = lblRider8

    End Function

    Private Function GetLabelMoto1(i As Integer) As Label

        ' Uses the same 0-based mapping as GetLabelRider, including the fallback to the first
        ' label.
        GetLabelMoto1 = lblMoto1_1
        If (i = 0) Then GetLabelMoto1 = lblMoto1_1
        If (i = 1) Then GetLabelMoto1 = lblMoto1_2
        If (i = 2) Then GetLabelMoto1 = lblMoto1_3
        If (i = 3) Then GetLabelMoto1 = lblMoto1_4
        If (i = 4) Then GetLabelMoto1 = lblMoto1_5
        If (i = 5) Then GetLabelMoto1 = lblMoto1_6
        If (i = 6) Then GetLabelMoto1 = lblMoto1_7
        If (i = 7) Then GetLabelMoto1 = lblMoto1_8

    End Function

    Private Function GetLabelRemark(i As Integer) As Label

        ' Maps slots 0 to 7 to the remark labels that show the stored column 39 values.
        If (i = 0) Then lb = lblRemark1
        If (i = 1) Then lb = lblRemark2
        If (i = 2) Then lb = lblRemark3
        If (i = 3) Then lb = lblRemark4
        If (i = 4) Then lb = lblRemark5
        If (i = 5) Then lb = lblremark6
        If (i = 6) Then lb = lblRemark7
        If (i = 7) Then lb = lblRemark8

        Return lb

    End Function

    Private Sub txtMan1_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan1.GotFocus

        ' iFocus remembers which finish position is being edited, so the remark buttons know which
        ' remark label to change; lblIndex shows that number.
        iFocus = 1
        lblIndex.Text = iFocus
        ' All three prompt helpers write to lblBarcodeInfo, so the later ShowBarcodeReady(True)
        ' call decides the text and visibility that stay on screen.
        Call ShowNewRun(False)
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan1_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan1.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan1.TextChanged

        Dim tmp As String = txtMan1.Text
        ' A 14-character entry is taken as a complete barcode and replaced by the matching start
        ' number. Setting Text fires this handler again, and the new value is left alone unless it
        ' is also 14 characters long.
        If (Len(tmp) = 14) Then
            txtMan1.Text = CheckSnoData(tmp)
            txtMan2.Focus()
        End If

    End Sub


    Private Sub txtMan2_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan2.GotFocus

        ' Sets the same focus index and barcode prompt as txtMan1, for the second finish position.
        iFocus = 2
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan2_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan2.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan2.TextChanged

        Dim tmp As String = txtMan2.Text
        ' After converting the scan, focus moves to the next box, so riders are scanned in finish
        ' order without touching the keyboard.
        If (Len(tmp) = 14) Then
            txtMan2.Text = CheckSnoData(tmp)
            txtMan3.Focus()
        End If

    End Sub

    Private Sub txtMan3_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan3.GotFocus

        ' Sets the focus index and barcode prompt for the third finish position.
        iFocus = 3
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan3_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan3.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan3.TextChanged

        Dim tmp As String = txtMan3.Text
        If (Len(tmp) = 14) Then
            txtMan3.Text = CheckSnoData(tmp)
            txtMan4.Focus()
        End If

    End Sub

    Private Sub txtMan4_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan4.GotFocus

        ' Sets the focus index and barcode prompt for the fourth finish position.
        iFocus = 4
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan4_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan4.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan4.TextChanged

        Dim tmp As String = txtMan4.Text
        If (Len(tmp) = 14) Then
            txtMan4.Text = CheckSnoData(tmp)
            txtMan5.Focus()
        End If

    End Sub

    Private Sub txtMan5_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan5.GotFocus

        ' Sets the focus index and barcode prompt for the fifth finish position.
        iFocus = 5
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan5_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan5.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan5.TextChanged

        Dim tmp As String = txtMan5.Text
        If (Len(tmp) = 14) Then
            txtMan5.Text = CheckSnoData(tmp)
            txtMan6.Focus()
        End If

    End Sub

    Private Sub txtMan6_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan6.GotFocus

        ' Sets the focus index and barcode prompt for the sixth finish position.
        iFocus = 6
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan6_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan6.LostFocus

        Call ShowBarcodeReady(False)

    End Sub


    Private Sub txtMan6_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan6.TextChanged

        Dim tmp As String = txtMan6.Text
        If (Len(tmp) = 14) Then
            txtMan6.Text = CheckSnoData(tmp)
            txtMan7.Focus()
        End If

    End Sub

    Private Sub txtMan7_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan7.GotFocus

        ' Sets the focus index and barcode prompt for the seventh finish position.
        iFocus = 7
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan7_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan7.LostFocus

        Call ShowBarcodeReady(False)

    End Sub

    Private Sub txtMan7_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan7.TextChanged

        Dim tmp As String = txtMan7.Text
        If (Len(tmp) = 14) Then
            txtMan7.Text = CheckSnoData(tmp)
            txtMan8.Focus()
        End If

    End Sub

    Private Sub txtMan8_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMan8.GotFocus

        ' Sets the focus index and barcode prompt for the eighth and last finish position.
        iFocus = 8
        lblIndex.Text = iFocus
        Call ShowBarcodeReady(True)

    End Sub

    Private Sub txtMan8_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtMan8.LostFocus

        ' The barcode prompt is hidden first, then the same label shows the accept text, because
        ' the last box has been left.
        Call ShowBarcodeReady(False)
        Call ShowOKReady(True)

    End Sub

    Private Sub txtMan8_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMan8.TextChanged

        Dim tmp As String = txtMan8.Text
        If (Len(tmp) = 14) Then
            txtMan8.Text = CheckSnoData(tmp)
            ' The last box sends focus to the OK button instead of another entry box.
            btnManOK.Focus()
        End If

    End Sub

    Private Function CheckSnoData(barcode As String) As String

        Dim i As Integer
        Dim sRet As String = "??"
        ' Searches the table at index dbindex row by row, comparing the scan with column 52 after
        ' CleanBarcode. The first match returns that row's column 3; if nothing matches, the box
        ' shows "??".
        With MyXML(dbindex)
            For i = 0 To .limrows
                If (barcode = CleanBarcode(.data(i, 52))) Then
                    sRet = .data(i, 3)
                    Exit For
                End If
            Next i
        End With

        Return sRet

    End Function

    ''' <summary>
    ''' The prompt text is loaded from the language helper on every call, even when the label is
    ''' being hidden.
    ''' </summary>
    Private Sub ShowBarcodeReady(state As Boolean)

        Dim sout As String

        sout = ""
        Call langbarcodeready(sout)
        lblBarcodeInfo.Text = sout
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same pattern as ShowBarcodeReady, but with the accept prompt text.
    ''' </summary>
    Private Sub ShowOKReady(state As Boolean)

        Dim sout As String

        sout = ""
        Call langbarcodeaccept(sout)
        lblBarcodeInfo.Text = sout
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same pattern, but with the select-run prompt text, which btnManOK shows once
    ''' results are submitted.
    ''' </summary>
    Private Sub ShowNewRun(state As Boolean)

        Dim sout As String

        sout = ""
        Call langbarcodeselectrun(sout)
        lblBarcodeInfo.Text = sout
        If state Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If

    End Sub

    Private Function GetLabelMRemark(i As Integer) As Label

        ' Unlike the rider label helpers, this mapping is 1-based (1 to 8) to match iFocus; 0 and
        ' out-of-range values give the first label.
        GetLabelMRemark = lblMRemark1
        If (i = 1) Then GetLabelMRemark = lblMRemark1
        If (i = 2) Then GetLabelMRemark = lblMRemark2
        If (i = 3) Then GetLabelMRemark = lblMRemark3
        If (i = 4) Then GetLabelMRemark = lblMRemark4
        If (i = 5) Then GetLabelMRemark = lblMRemark5
        If (i = 6) Then GetLabelMRemark = lblMRemark6
        If (i = 7) Then GetLabelMRemark = lblMRemark7
        If (i = 8) Then GetLabelMRemark = lblMRemark8

    End Function

    Private Function GetTextMan(i As Integer) As TextBox

        ' Also 1-based, so StoreResults2Database passes p + 1 for slot p; other values give
        ' txtMan1.
        GetTextMan = txtMan1
        If (i = 1) Then GetTextMan = txtMan1
        If (i = 2) Then GetTextMan = txtMan2
        If (i = 3) Then GetTextMan = txtMan3
        If (i = 4) Then GetTextMan = txtMan4
        If (i = 5) Then GetTextMan = txtMan5
        If (i = 6) Then GetTextMan = txtMan6
        If (i = 7) Then GetTextMan = txtMan7
        If (i = 8) Then GetTextMan = txtMan8


    End Function

    Private Sub btnDNS_Click(sender As System.Object, e As System.EventArgs) Handles btnDNS.Click

        ' iFocus is only set by the entry boxes' GotFocus handlers, so clicking a button leaves it
        ' pointing at the last box used, and the remark goes to that finish position. The range
        ' check covers the initial state before any box has had focus.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "DNS"
        End If

    End Sub

    Private Sub btnCR_Click(sender As System.Object, e As System.EventArgs)

        ' Writes the CR remark for the last focused finish position, using the same rule as DNS.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "CR"
        End If

    End Sub

    Private Sub btnDSQ_Click(sender As System.Object, e As System.EventArgs) Handles btnDSQ.Click

        ' Writes the DSQ remark for the last focused finish position.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "DSQ"
        End If


    End Sub

    Private Sub btnDNF_Click(sender As System.Object, e As System.EventArgs) Handles btnDNF.Click

        ' Writes the DNF remark for the last focused finish position.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "DNF"
        End If

    End Sub

    Private Sub btnREL_Click(sender As System.Object, e As System.EventArgs)

        ' Writes the REL remark for the last focused finish position.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "REL"
        End If

    End Sub

    Private Sub btnREV_Click(sender As System.Object, e As System.EventArgs) Handles btnREV.Click

        ' Writes the REV remark for the last focused finish position.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = "REV"
        End If

    End Sub

    Private Sub btnX_Click(sender As System.Object, e As System.EventArgs) Handles btnX.Click

        ' An empty text clears the remark, so StoreResults2Database stores an empty column 39 for
        ' that position.
        If (iFocus >= 1) And (iFocus <= 8) Then
            Dim lb As Label = GetLabelMRemark(iFocus)
            lb.Text = ""
        End If

    End Sub

    Private Sub btnManOK_Click(sender As System.Object, e As System.EventArgs) Handles btnManOK.Click

        ' The accept prompt is swapped for the select-run prompt before the confirmation dialogs
        ' appear.
        Call ShowOKReady(False)
        Call ShowNewRun(True)
        Call CheckDataOK()

    End Sub

    Private Sub CheckDataOK()

        Try
            Dim caption, sout As String
            Dim iret As Integer
            Dim flgOK As Boolean

            sout = ""

            ' flgOK stays True unless the operator refuses to overwrite results that already
            ' exist; it decides between saving and the no-changes message.
            flgOK = True
            'first get language messages and caption
            caption = lang("Ergebnisse speichern", "Store Results")
            Call langresultsok(sout)

            'first we check if all entries are there (barcode reads in and reading times is correct)
            iret = MsgBox(sout, MsgBoxStyle.YesNo + MsgBoxStyle.Question, caption)
            ' Saying No to the first question ends the method without any message and without
            ' changing data.
            If (iret = MsgBoxResult.Yes) Then
                'check start numbers
                If EntriesOK() Then
                    'check if results already in the database (e.g. edit)
                    If (Not FirstMotoEntry()) Then
                        'if already entries of result: ask again for
                        'overwriting results
                        Call langresultsfinished(sout)
                        ' The overwrite warning is built from three language strings, with a blank
                        ' line before the recalculation note.
                        Dim line As String = sout & vbNewLine
                        Call langresultsoverwrite(sout)
                        line = line & sout & vbNewLine & vbNewLine
                        Call langresultsrecalcutation(sout)
                        line = line & sout & vbNewLine
                        iret = MsgBox(line, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, caption)
                        ' Refusing here keeps the stored results unchanged and leads to the
                        ' no-changes message.
                        If iret = vbNo Then
                            flgOK = False
                        End If
                    End If
                    'everything ok: read in datas and recalulate
                    If flgOK Then
                        ' The order is needed: positions and remarks are stored, ranks are
                        ' recalculated from them, the table is saved and read back, and then the
                        ' slots are redrawn from the reloaded data.
                        Call StoreResults2Database()
                        Call CalculateRanking()
                        Call WriteXML(32)
                        Call ReadXML(32)
                        Call ShowRidersData()
                    Else
                        Call langresultsnochanges(sout)
                        MsgBox(sout, MsgBoxStyle.Exclamation, caption)
                    End If
                Else
                    Call langresultswrongrider(sout)
                    MsgBox(sout, MsgBoxStyle.Critical, caption)
                End If

            End If


        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Function FirstMotoEntry() As Boolean

        ' Only the first slot's moto label is checked. A value above zero there counts as results
        ' already stored for this run, which triggers the overwrite question.
        FirstMotoEntry = True
        Dim xx As Integer = CInt0(lblMoto1_1.Text)
        If (xx > 0) Then
            FirstMotoEntry = False
        End If

    End Function

    Private Sub CalculateRanking()

        Try
            Dim i, j, k As Integer

            With MyXML(32)

                ' Each ranking row takes the slot's data row in column 0 and its stored position
                ' from column 38 in column 1; column 6 is reset to 0.
                For i = 0 To iRider
                    j = iActRow(i)
                    aRanking(i, 0) = j
                    aRanking(i, 1) = CInt0(.data(j, 38))
                    aRanking(i, 6) = 0
                Next i

                ' Adjacent rows are compared iRider times over and swapped when out of order,
                ' which sorts column 1 in ascending order while each row keeps its data row index.
                For i = 1 To iRider
                    For k = 1 To iRider
                        If (aRanking(k - 1, 1) > aRanking(k, 1)) Then
                            Call ReverseArray(k)
                        End If
                    Next k
                Next i

                ' Ranks 1 to n are written back in sorted order. For example, stored positions 3,
                ' 1, 2 for rows a, b, c sort to b, c, a, so b gets 1, c gets 2 and a gets 3.
                For i = 0 To iRider
                    j = aRanking(i, 0)
                    .data(j, 38) = i + 1
                Next i

            End With

        Catch ex As Exception
            LogError(Err, modname, "CalculateRanking")
            MsgBox("Error while calculating ranking", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub ReverseArray(idx As Integer)

        ' Swaps all seven columns of rows idx - 1 and idx, so the data row index moves together
        ' with its position.
        Dim temp(6) As Integer

        For i = 0 To 6
            temp(i) = aRanking(idx - 1, i)
        Next i
        For i = 0 To 6
            aRanking(idx - 1, i) = aRanking(idx, i)
            aRanking(idx, i) = temp(i)
        Next i

    End Sub

    '
    'store results from textfields to database
    Private Sub StoreResults2Database()

        Dim p, row As Integer
        Dim tbox As TextBox
        Dim lb As Label

        Try
            With MyXML(32)

                ' Only the first iRider + 1 boxes are read, one per shown rider. Box p + 1 holds
                ' the start number that finished in position p + 1.
                For p = 0 To iRider
                    tbox = GetTextMan(p + 1)
                    lb = GetLabelMRemark(p + 1)
                    ' FindActRow turns the entered start number into its table row; a start number
                    ' not found among the slots gives row 0.
                    row = FindActRow(tbox.Text)
                    .data(row, 38) = p + 1
                    .data(row, 39) = lb.Text
                    ' The box and its remark label are cleared after storing, so the next run
                    ' starts with empty fields.
                    tbox.Text = ""
                    lb.Text = ""
                Next p

            End With

        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Function FindActRow(sn As String) As Integer

        Dim xx As Integer = 0

        ' The comparison trims both sides and the loop doesn't stop at a match, so the last
        ' matching slot wins; the result is 0 when nothing matches.
        For i = 0 To iRider
            If (Trim(sSNo(i)) = Trim(sn)) Then
                xx = iActRow(i)
            End If
        Next i

        Return xx

    End Function

    '
    ' check if entries of riders per run ok
    '
    Private Function EntriesOK() As Boolean

        Dim i As Integer

        ' The result starts as True and is set to False if StartNumberNotExists reports a problem
        ' for any slot from 0 to iRider, or if DoubledStartNumbers reports a repeat.
        EntriesOK = True

        'check if exists
        For i = 0 To iRider
            If StartNumberNotExists(i) Then
                EntriesOK = False
            End If
        Next i

        'check if doubled
        If DoubledStartNumbers() Then
            EntriesOK = False
        End If


    End Function

End Class
