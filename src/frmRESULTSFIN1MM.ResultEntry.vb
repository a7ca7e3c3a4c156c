' Handles finish entry for the final runs. On load it reads tables 32 and 31 and builds parallel
' arrays from table 31: run numbers, final-type labels, relations and classes. It also fills the
' run combo box with one item per array entry. Choosing a run clears eight rider rows and fills
' them from the table 32 rows whose effective run number matches. Eight text boxes take
' 14-character barcodes in turn, and each scan becomes the matching row's column 3 value or "??".
' The remark buttons tag the slot held in iFocus. The OK button confirms, checks the entries and
' asks again before overwriting earlier results, then stores, writes and rereads table 32 and
' redisplays.
Imports BMX_Race.modBarcode

Imports BMX_Race.modFiles
Imports BMX_Race.modLANGUAGES
Imports BMX_Race.modStartLists
Imports BMX_Race.modStrings
Imports BMX_Race.modXML
Imports BMX_Race.modAPPLICATION
Imports BMX_Race.modTimes
Imports BMX_Race.modRESULTS

Partial Public Class frmRESULTSFIN1MM
    Inherits System.Windows.Forms.Form

#Region "Load Form"
    ''' <summary>
    ''' The load steps run in a fixed order: both tables are read before the lists that index into
    ''' them. CreateRunList sets iRun and sRun, which the relation and class lists then loop over.
    ''' Any exception skips every later step and shows one message.
    ''' </summary>
    Private Sub frmRESULTSFIN1MM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            SetMaxScreen(Me)
            InitLanguage()
            CreateDBFilenames()
            ReadXML(32)
            ReadXML(31)
            ' Must run first among the list builders, because CreateRelationList and
            ' CreateClassList loop from 0 to iRun and compare against sRun.
            CreateRunList()
            CreateRelationList()
            CreateClassList()
            GetStartPositions()
            ' Both tables are written back once the lists and start positions are set.
            WriteXML(32)
            WriteXML(31)
            InitMove()
        Catch ex As Exception
            LogError(Err, modname, "frmRESULTSFIN1_Load")
            MsgBox("Error while loading form frmRESULTSFIN1", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub InitLanguage()
        ' The window caption is the chosen-language text passed through ShowTitle.
        Me.Text = ShowTitle(lang("Zielerfassung Finale", "Finish Registration Final Runs"))
        lblTitle.Text = lang("Finale Zielerfassung", "Finals Finish Registration")
        langctl(lblRider)
        langctl(lblRemark)
        langctl(btnGotoResultlists)
        langctl(grpManFinish)
        lblFinal.Text = lang("Finale", "Finals")
    End Sub

#End Region

#Region "Finish Positions"

#Region "Get Number of starting positions"
    'Determine if 6 or 8 starting position
    Public Sub GetStartPositions()
        Try
            ' Reads column 5 of the current row of table 20, which must already be loaded and
            ' positioned.
            With MyXML(20)
                ' After trimming and uppercasing, only "B" gives 6 start positions and track type
                ' B, so " b " also counts. Any other value, including empty, gives 8 and track
                ' type A.
                If UCase$(Trim(.data(.actrow, 5))) = "B" Then
                    iStartPositions = 6
                    sTrackType = "B"
                Else
                    iStartPositions = 8
                    sTrackType = "A"
                End If
            End With
        Catch ex As Exception
            LogError(Err, "modStartLists", "GetStartPositions")
            MsgBox("Error while getting number of start positions", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region "Create Run List"
    ''' <summary>
    ''' Checks columns 39, 37 and 35 of every table 31 row in that order, paired with the P, B and A
    ''' final labels. Each value that CInt0 makes positive becomes the next run entry, so one row
    ''' can add up to three runs. For example, a row with 39 = "0", 37 = "12" and 35 = "15" adds run
    ''' 12 as B-Final and run 15 as A-Final. The combo index always equals the array index.
    ''' </summary>
    Private Sub CreateRunList()
        Try
            Dim n, j As Integer
            Dim bPrint As Boolean
            Dim sPG, sPGT As String
            bPrint = True
            sPG = ""
            sPGT = ""
            With MyXML(31)
                cboSelection.Items.Clear()
                ' Starting at -1 means the first run found lands at index 0. An empty table leaves
                ' iRun at -1, so the later list loops do nothing.
                iRun = -1
                ' bPrint is set True just above, so a trace of each run number is always written
                ' to rtfPrint.
                If bPrint = True Then rtfPrint.Text = ""
                For n = 0 To .limrows
                    For j = 1 To 3
                        If j = 1 Then
                            sPG = .data(n, 39)
                            sPGT = lang("P-Finale", "P-Final")
                        End If
                        If j = 2 Then
                            sPG = .data(n, 37)
                            sPGT = lang("B-Finale", "B-Final")
                        End If
                        If j = 3 Then
                            sPG = .data(n, 35)
                            sPGT = lang("A-Finale", "A-Final")
                        End If
                        ' Empty, zero or negative run numbers are skipped, so only real runs get a
                        ' combo entry.
                        If CInt0(sPG) > 0 Then
                            iRun = iRun + 1
                            sRun(iRun) = sPG
                            sRunType(iRun) = sPGT
                            If bPrint = True Then rtfPrint.Text = rtfPrint.Text & sPG & vbNewLine
                            cboSelection.Items.Add(lang("    Lauf # ", "    Run # ") & sPG)
                        End If
                    Next j
                Next n
                If bPrint = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create run list ---" & vbNewLine
            End With
        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region "Create Relation List"
    ''' <summary>
    ''' For each run index, scans every row and all three final columns for a string match with
    ''' sRun(j) and stores that row's column 1 in sRelation(j). If the same run number appears more
    ''' than once, the last match in scan order wins. The match is exact text, so "07" and "7" do
    ''' not match.
    ''' </summary>
    Private Sub CreateRelationList()
        Try
            Dim n, j As Integer
            Dim bPrint As Boolean
            Dim sPG As String
            sPG = ""
            bPrint = True
            With MyXML(31)
                For j = 0 To iRun
                    For n = 0 To .limrows
                        For i = 1 To 3
                            If i = 1 Then sPG = .data(n, 39)
                            If i = 2 Then sPG = .data(n, 37)
                            If i = 3 Then sPG = .data(n, 35)
                            If sPG = sRun(j) Then
                                sRelation(j) = .data(n, 1)
                                If bPrint = True Then rtfPrint.Text = rtfPrint.Text & sRelation(j) & vbNewLine
                            End If
                        Next i
                    Next n
                Next j
            End With
            If bPrint = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create relation list ---" & vbNewLine
        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region "Create Class List"
    ''' <summary>
    ''' Uses the same scan as the relation list but stores column 2 in sClass(j, 0), again letting
    ''' the last match win. The extra positive test changes nothing here, because every sRun entry
    ''' already passed it in CreateRunList.
    ''' </summary>
    Private Sub CreateClassList()
        Try
            Dim n, j As Integer
            Dim sPG As String
            Dim sClas As String
            Dim bPrint As Boolean
            bPrint = True
            With MyXML(31)
                sPG = ""
                For j = 0 To iRun
                    For n = 0 To .limrows
                        For i = 1 To 3
                            If i = 1 Then sPG = .data(n, 39)
                            If i = 2 Then sPG = .data(n, 37)
                            If i = 3 Then sPG = .data(n, 35)
                            If sPG = sRun(j) And CInt0(sPG) > 0 Then
                                sClas = .data(n, 2)
                                sClass(j, 0) = sClas
                                If bPrint = True Then rtfPrint.Text = rtfPrint.Text & sClass(j, 0) & vbNewLine
                            End If
                        Next i
                    Next n
                Next j
            End With
            If bPrint = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create class list ---" & vbNewLine
        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region "Select Run Number Changed"
    ''' <summary>
    ''' SelectedIndex is used directly as the index into sClass, sRun and sRunType, relying on the
    ''' combo order set by CreateRunList. Moving focus to the first box afterwards triggers its
    ''' GotFocus handler, which sets iFocus to 1 and shows the barcode hint.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSelection.SelectedIndexChanged
        Dim r As Integer
        r = cboSelection.SelectedIndex
        ShowClass(r)
        ShowRidersData()
        ShowRunType(r)
        txtMan1.Focus()
    End Sub

#End Region

#Region "Show Run Type"
    Private Sub ShowRunType(ByVal rn As Integer)
        ' rn must be a valid index from 0 to iRun.
        lblFinalType.Text = sRunType(rn)
    End Sub
#End Region

#Region "Show Class"
    Private Sub ShowClass(ByVal idx As Integer)
        Try
            ' An index outside the sClass bounds throws here and is logged instead of stopping the
            ' form.
            lblClass.Text = sClass(idx, 0)
        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#End Region

#Region "Show Riders Data"
#Region "Show Riders Data (Setup)"
    ''' <summary>
    ''' Clears all eight rows first, so rows left over from the previous run never stay visible. It
    ''' then adds every table 32 row of the selected run in table order, using slots 0, 1, 2 and so
    ''' on.
    ''' </summary>
    Private Sub ShowRidersData()
        Try
            Dim j, n As Integer
            Dim sPG As String
            Dim sRiderRun As String
            Dim lb As Label

            n = cboSelection.SelectedIndex

            'Clear Display first
            For j = 0 To 7
                lb = GetLabelRider(j)
                lb.Text = ""
                lb = GetLabelMoto1(j)
                lb.Text = ""
                lb = GetLabelRemark(j)
                lb.Text = ""
            Next j

            With MyXML(32)

                sRiderRun = sRun(n)
                ' Reset so that the first AddRider call uses slot 0.
                iRider = -1

                For j = 0 To .limrows
                    ' The effective run is column 40, replaced by 41 and then by 42 whenever those
                    ' hold a positive number. For example, 40 = "3", 41 = "9" and 42 = "" gives
                    ' run 9.
                    sPG = .data(j, 40)
                    If CInt0(.data(j, 41)) > 0 Then sPG = .data(j, 41)
                    If CInt0(.data(j, 42)) > 0 Then sPG = .data(j, 42)
                    If sPG = sRiderRun Then
                        ' AddRider must run first, because it advances iRider, which AddRiderDatas
                        ' uses to pick its labels.
                        AddRider(j)
                        AddRiderDatas(j)
                    End If
                Next j
            End With

            InitMove()
        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region
#Region "Add Rider Data"
    ''' <summary>
    ''' Fills the moto and remark labels of slot iRider. Of columns 44, 45 and 46, the last positive
    ''' one sets the moto text, and the remark comes from its paired column 47, 48 or 49. For
    ''' example, 44 = "2" and 45 = "5" shows 5 with the remark from 48. If none is positive, the
    ''' labels keep the empty text set by ShowRidersData.
    ''' </summary>
    Private Sub AddRiderDatas(idx As Integer)
        Dim lb As Label
        With MyXML(32)
            'Moto 1
            lb = GetLabelMoto1(iRider)
            If CInt0(.data(idx, 44)) > 0 Then lb.Text = .data(idx, 44)
            If CInt0(.data(idx, 45)) > 0 Then lb.Text = .data(idx, 45)
            If CInt0(.data(idx, 46)) > 0 Then lb.Text = .data(idx, 46)

            lb = GetLabelRemark(iRider)
            If CInt0(.data(idx, 44)) > 0 Then lb.Text = .data(idx, 47)
            If CInt0(.data(idx, 45)) > 0 Then lb.Text = .data(idx, 48)
            If CInt0(.data(idx, 46)) > 0 Then lb.Text = .data(idx, 49)

        End With

    End Sub
#End Region
#Region "Add Rider"
    ''' <summary>
    ''' Advances iRider and builds the row text from three parts. Column 3 goes through LeftString
    ''' with width 5. Uppercased column 1, two spaces and column 2 go through LeftString with width
    ''' 25. Column 6 is appended. It also records column 3 and the table row index for the slot in
    ''' sSNo and iActRow.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer)
        Dim lb As Label
        Dim entry As String

        entry = "??"
        iRider = iRider + 1
        With MyXML(32)
            entry = LeftString(.data(idx, 3), 5)
            entry = entry & LeftString(UCase$(.data(idx, 1)) & "  " & .data(idx, 2), 25)
            entry = entry & .data(idx, 6)
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx
        End With
        lb = GetLabelRider(iRider)
        lb.Text = entry
    End Sub
#End Region

#Region "Get Label Rider"
    ''' <summary>
    ''' Slots 0 to 7 map to the eight rider labels. Any other value returns lblRider1.
    ''' </summary>
    Private Function GetLabelRider(ByVal i As Integer) As Label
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
#End Region

#Region "Get Label Moto1"
    ''' <summary>
    ''' Slots 0 to 7 map to the eight moto labels. Any other value returns lblMoto1_1.
    ''' </summary>
    Private Function GetLabelMoto1(ByVal i As Integer) As Label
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
#End Region
#End Region

#Region "Get Lable Remark"
    ''' <summary>
    ''' Slots 0 to 7 map to the eight remark labels of the rider rows.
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

#End Region

#Region "Manually Datas"
#Region "Focus Events"
    Private Sub txtMan1_GotFocus(sender As Object, e As EventArgs) Handles txtMan1.GotFocus
        ' iFocus is 1-based and tells the remark buttons which row to tag. It keeps its value when
        ' focus moves to a button.
        iFocus = 1
        lblIndex.Text = iFocus
        ' Only the first box hides the select-run hint, because entry for a run always starts
        ' here.
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan1_LostFocus(sender As Object, e As EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan1_TextChanged(sender As Object, e As EventArgs) Handles txtMan1.TextChanged
        Dim barcode As String

        barcode = txtMan1.Text
        ' A full 14-character scan is replaced by the looked-up value. Setting Text re-enters this
        ' handler, but the lookup only repeats if the replacement is also 14 characters long.
        ' Focus then moves on, so scans run box 1, then 2, and on to 8, then OK.
        If Len(barcode) = 14 Then
            txtMan1.Text = CheckSnoData(barcode)
            txtMan2.Focus()
        End If
    End Sub

    Private Sub txtMan2_GotFocus(sender As Object, e As EventArgs) Handles txtMan2.GotFocus
        iFocus = 2
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan2_LostFocus(sender As Object, e As EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub
    ''' <summary>
    ''' Follows the same 14-character rule as the first box and moves focus to box 3.
    ''' </summary>
    Private Sub txtMan2_TextChanged(sender As Object, e As EventArgs) Handles txtMan2.TextChanged
        Dim barcode As String

        barcode = txtMan2.Text
        If Len(barcode) = 14 Then
            txtMan2.Text = CheckSnoData(barcode)
            txtMan3.Focus()
        End If
    End Sub

    Private Sub txtMan3_GotFocus(sender As Object, e As EventArgs) Handles txtMan3.GotFocus
        iFocus = 3
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan3_LostFocus(sender As Object, e As EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan3_TextChanged(sender As Object, e As EventArgs) Handles txtMan3.TextChanged
        Dim barcode As String

        barcode = txtMan3.Text
        If Len(barcode) = 14 Then
            txtMan3.Text = CheckSnoData(barcode)
            txtMan4.Focus()
        End If
    End Sub

    Private Sub txtMan4_GotFocus(sender As Object, e As EventArgs) Handles txtMan4.GotFocus
        iFocus = 4
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan4_LostFocus(sender As Object, e As EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan4_TextChanged(sender As Object, e As EventArgs) Handles txtMan4.TextChanged
        Dim barcode As String

        barcode = txtMan4.Text
        If Len(barcode) = 14 Then
            txtMan4.Text = CheckSnoData(barcode)
            txtMan5.Focus()
        End If
    End Sub

    Private Sub txtMan5_GotFocus(sender As Object, e As EventArgs) Handles txtMan5.GotFocus
        iFocus = 5
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan5_LostFocus(sender As Object, e As EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan5_TextChanged(sender As Object, e As EventArgs) Handles txtMan5.TextChanged
        Dim barcode As String

        barcode = txtMan5.Text
        If Len(barcode) = 14 Then
            txtMan5.Text = CheckSnoData(barcode)
            txtMan6.Focus()
        End If
    End Sub

    Private Sub txtMan6_GotFocus(sender As Object, e As EventArgs) Handles txtMan6.GotFocus
        iFocus = 6
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan6_LostFocus(sender As Object, e As EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan6_TextChanged(sender As Object, e As EventArgs) Handles txtMan6.TextChanged
        Dim barcode As String

        barcode = txtMan6.Text
        If Len(barcode) = 14 Then
            txtMan6.Text = CheckSnoData(barcode)
            txtMan7.Focus()
        End If
    End Sub

    Private Sub txtMan7_GotFocus(sender As Object, e As EventArgs) Handles txtMan7.GotFocus
        iFocus = 7
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan7_LostFocus(sender As Object, e As EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub
    Private Sub txtMan7_TextChanged(sender As Object, e As EventArgs) Handles txtMan7.TextChanged
        Dim barcode As String

        barcode = txtMan7.Text
        If Len(barcode) = 14 Then
            txtMan7.Text = CheckSnoData(barcode)
            txtMan8.Focus()
        End If
    End Sub

    Private Sub txtMan8_GotFocus(sender As Object, e As EventArgs) Handles txtMan8.GotFocus
        iFocus = 8
        lblIndex.Text = iFocus
        ShowBarcodeReady(True)
    End Sub
    Private Sub txtMan8_LostFocus(sender As Object, e As EventArgs) Handles txtMan8.LostFocus
        ShowBarcodeReady(False)
        ' Leaving the last box shows the accept hint instead of only hiding the barcode hint.
        ShowOKReady(True)
    End Sub
    Private Sub txtMan8_TextChanged(sender As Object, e As EventArgs) Handles txtMan8.TextChanged
        Dim barcode As String

        barcode = txtMan8.Text
        If Len(barcode) = 14 Then
            txtMan8.Text = CheckSnoData(barcode)
            ' The last box hands focus to the OK button rather than another text box.
            btnManOK.Focus()
        End If
    End Sub
#End Region

#Region "Check SnoData"
    ''' <summary>
    ''' Scans the rows of MyXML(dbindex) and compares the scan with CleanBarcode applied to column
    ''' 52. The first match returns that row's column 3 value, and no match returns "??". Only the
    ''' stored side is cleaned, so the scanned text must already be in the cleaned form.
    ''' </summary>
    Private Function CheckSnoData(ByVal barcode As String) As String
        Dim i As Integer
        Dim sno As String

        sno = "??"
        With MyXML(dbindex)
            For i = 0 To .limrows
                If barcode = CleanBarcode(.data(i, 52)) Then
                    sno = .data(i, 3)
                    Exit For
                End If
            Next i
        End With
        Return sno
    End Function
#End Region

#Region "Show Barcode Ready For Scanning"
    ''' <summary>
    ''' This helper, ShowOKReady and ShowNewRun all share lblBarcodeInfo, and each sets its text
    ''' even when hiding it. The last call made decides what shows. For example, btnManOK hides the
    ''' accept hint and then leaves the select-run hint visible.
    ''' </summary>
    Private Sub ShowBarcodeReady(ByVal state As Boolean)
        Dim entry As String = ""
        langbarcodeready(entry)
        lblBarcodeInfo.Text = entry
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub
#End Region

#Region "Show OK Ready"
    Private Sub ShowOKReady(ByVal state As Boolean)
        Dim entry As String = ""
        langbarcodeaccept(entry)
        lblBarcodeInfo.Text = entry
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub
#End Region

#Region "Show New Run Entry"
    Private Sub ShowNewRun(ByVal state As Boolean)
        Dim entry As String = ""

        langbarcodeselectrun(entry)
        lblBarcodeInfo.Text = entry
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub
#End Region

#Region "Get Label Moto1-Remark"
    ''' <summary>
    ''' Unlike the rider-row helpers, this one is 1-based to match iFocus. A value of 0 or any
    ''' out-of-range value returns lblMRemark1.
    ''' </summary>
    Private Function GetLabelMRemark(ByVal i As Integer) As Label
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
#End Region

#Region "Get Textbox Manually"
    ''' <summary>
    ''' Also 1-based, and any value outside 1 to 8 returns txtMan1.
    ''' </summary>
    Private Function GetTextMan(ByVal i As Integer) As TextBox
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
#End Region


#Region "Buttons Remark"
    Private Sub btnDNS_Click(sender As Object, e As EventArgs) Handles btnDNS.Click

        Dim lb As Label
        ' Tags the slot of the box that last had focus, because clicking a button does not change
        ' iFocus. When iFocus is outside 1 to 8, nothing is written.
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNS"
        End If
    End Sub
    Private Sub btnCR_Click(sender As Object, e As EventArgs)

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "CR"
        End If
    End Sub
    Private Sub btnDSQ_Click(sender As Object, e As EventArgs) Handles btnDSQ.Click

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DSQ"
        End If
    End Sub
    Private Sub btnDNF_Click(sender As Object, e As EventArgs) Handles btnDNF.Click

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "DNF"
        End If
    End Sub
    Private Sub btnREL_Click(sender As Object, e As EventArgs)

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REL"
        End If
    End Sub
    Private Sub btnREV_Click(sender As Object, e As EventArgs) Handles btnREV.Click

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            lb.Text = "REV"
        End If
    End Sub
    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click

        Dim lb As Label
        If (iFocus >= 1 And iFocus <= 8) Then
            lb = GetLabelMRemark(iFocus)
            ' Clears the remark of the last focused slot.
            lb.Text = ""
        End If
    End Sub
#End Region

#Region "OK Button Pressed"
    Private Sub btnManOK_Click(sender As Object, e As EventArgs) Handles btnManOK.Click
        ShowOKReady(False)
        ' The hints are switched before the dialogs, so the select-run hint is already showing
        ' while the user answers.
        ShowNewRun(True)
        CheckDataOK()
    End Sub
#End Region

#Region "Check if Datas ok"
    ''' <summary>
    ''' A Yes at the first prompt leads to EntriesOK. A failed check shows the wrong-rider message
    ''' and stores nothing. If moto results already exist for the shown run, a critical prompt asks
    ''' whether to overwrite: No stores nothing and shows the no-changes message, and Yes goes on to
    ''' store. A No at the first prompt ends with no further action.
    ''' </summary>
    Private Sub CheckDataOK()
        Try
            Dim sMsg, sTitle As String
            Dim IgnoreChanges As Boolean
            Dim iMsg As Integer
            sMsg = ""
            ' IgnoreChanges stays True, which lets the results be stored. Only a No at the
            ' overwrite prompt sets it False.
            IgnoreChanges = True
            sTitle = lang("Ergebnisse übernehmen", "Store Results")
            langresultsok(sMsg)
            iMsg = MsgBox(sMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, sTitle)

            If iMsg = MsgBoxResult.Yes Then
                If EntriesOK() Then 'Entries OK ?
                    If FirstMotoEntry() = False Then
                        langresultsfinished(sMsg)
                        Dim sMsg2 As String
                        sMsg2 = sMsg & vbNewLine
                        langresultsoverwrite(sMsg)
                        sMsg2 = sMsg2 & sMsg & vbNewLine & vbNewLine
                        langresultsrecalcutation(sMsg)
                        sMsg2 = sMsg2 & sMsg & vbNewLine
                        iMsg = MsgBox(sMsg2, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, sTitle)
                        If iMsg = MsgBoxResult.No Then IgnoreChanges = False
                    End If
                    If IgnoreChanges = True Then
                        StoreResults2Database()
                        ' Writing and then rereading table 32 before ShowRidersData makes the rows
                        ' show the values as stored in the file.
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(sMsg)
                        MsgBox(sMsg, MsgBoxStyle.Exclamation, sTitle)
                    End If
                Else
                    langresultswrongrider(sMsg)
                    MsgBox(sMsg, MsgBoxStyle.Critical, sTitle)
                End If
            End If
        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
#End Region

#End Region

#Region "First Moto Entry ?"
    ''' <summary>
    ''' Checks only the first row's moto label. A positive value such as "3" means results already
    ''' exist for the run and returns False. An empty or zero label returns True.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        FirstMotoEntry = True
        If CInt0(lblMoto1_1.Text) > 0 Then
            FirstMotoEntry = False
        End If
    End Function
#End Region

End Class
