' Lets an operator record finish orders for final runs: on load it reads tables 32 and 31, builds
' a list of final runs from table 31 and offers them in a selection box. Choosing a run fills up
' to eight display rows with that run's riders from table 32, with any stored time and remark.
' Each of eight finish boxes takes a 14-character barcode, which is replaced by the rider's start
' number, and a status code can be attached to the last focused box. Confirming stores the
' entries, writes and rereads table 32 and redraws the riders. The arrays sRun, sRunType,
' sRelation and sClass share one index: the run's position in the selection box.
Partial Public Class frmRESULTSFIN1
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Load & Init"

    ''' <summary>
    ''' The order matters: both tables must be read before the run, relation and class lists are
    ''' built from table 31, and those lists must exist before the selection box can be used.
    ''' </summary>
    Private Sub frmRESULTSFIN1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetMaxScreen(Me)
            InitLanguage()
            CreateDBFilenames()
            ' Table 32 holds the riders shown per run, with their run numbers in columns 40 to 42
            ' and their times and remarks in columns 44 to 49.
            ReadXML(32) ' Kopie vom Readresults -> Ziel-Startnummern ?
            ReadXML(31) ' Startlisten
            ' jetzt wird, Run-Liste, Relations und Klassen erzeugt
            CreateRunList()
            ' The relation and class lists both loop from 0 to iRun, so CreateRunList must run
            ' first to fill sRun and set iRun.
            CreateRelationList()
            CreateClassList()
            GetStartPositions()
            ' Both tables are written straight back after the lists are built, before InitMove
            ' sets up the form.
            WriteXML(32)
            WriteXML(31)
            InitMove()
        Catch ex As Exception
            ' Any failure in the chain stops the remaining steps, so the lists can be left partly
            ' built while the form still opens.
            LogError(Err, modname, "frmRESULTSFIN1_Load")
            MsgBox("Error while loading form frmRESULTSFIN1", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Zielerfassung Finale", "Finish Registration Final Runs"))
        lblTitle.Text = lang("Finale Zielerfassung", "Finals Finish Registration")
        langctl(lblRider)
        langctl(lblRemark)
        langctl(btnGotoResultlists)
        langctl(grpManFinish)
        lblFinal.Text = lang("Finale", "Finals")
    End Sub


#End Region

#Region "Ergebniszeilen aufbauen"

    ''' <summary>
    ''' Reads the track type from column 5 of the current row (.actrow) of table 20. The test trims
    ''' and ignores case, so " b" gives 6 start positions and track "B", while anything else,
    ''' including an empty cell, gives 8 and track "A".
    ''' </summary>
    Public Sub GetStartPositions()
        Try
            With MyXML(20)
                Select Case UCase(Trim$(.data(.actrow, 5)))
                    Case "B"
                        iStartPositions = 6
                        sTrackType = "B"
                    Case Else
                        iStartPositions = 8
                        sTrackType = "A"
                End Select
            End With
        Catch ex As Exception
            LogError(Err, "modStartLists", "GetStartPositions")
            MsgBox("Error while getting number of start positions", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each row of table 31 is checked for up to three final run numbers: column 39 (P), 37 (B) and
    ''' 35 (A), in that order. Every number above zero becomes a new entry. For example, a row with
    ''' 0, 12 and 15 adds run 12 as B-Final and then run 15 as A-Final.
    ''' </summary>
    Private Sub CreateRunList()
        Try
            Dim RunText As String
            Dim RunString As String
            Dim testit As Boolean
            Dim row As Integer
            Dim col As Integer

            RunString = ""
            RunText = ""
            testit = True

            With MyXML(31)
                cboSelection.Items.Clear()
                ' iRun holds the last used index, so it stays -1 when no row names a final, and
                ' the relation and class loops then do nothing.
                iRun = -1
                If testit = True Then rtfPrint.Text = ""
                For row = 0 To .limrows
                    For col = 1 To 3
                        If col = 1 Then
                            RunString = .data(row, 39)
                            RunText = lang("P-Finale", "P-Final")
                        End If
                        If col = 2 Then
                            RunString = .data(row, 37)
                            RunText = lang("B-Finale", "B-Final")
                        End If
                        If col = 3 Then
                            RunString = .data(row, 35)
                            RunText = lang("A-Finale", "A-Final")
                        End If
                        ' CInt0 is the only filter here, so a run number listed in several rows or
                        ' columns is added once for each occurrence.
                        If CInt0(RunString) > 0 Then
                            iRun = iRun + 1
                            sRun(iRun) = RunString
                            sRunType(iRun) = RunText
                            If testit = True Then rtfPrint.Text = rtfPrint.Text & RunString & vbCrLf
                            ' Items are added in the same order as sRun, so a combo index can be
                            ' used directly as a run index.
                            cboSelection.Items.Add(lang("    Lauf # ", "    Run # ") & RunString)
                        End If
                    Next col
                Next row
            End With

            ' testit is set to True above, so this trace in rtfPrint is always written.
            If testit = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create run list ---" & vbCrLf
        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' For each run found, every row and column of table 31 is scanned again, and column 1 of any
    ''' row that names the run is stored in sRelation. When several rows match, the last matching
    ''' row wins.
    ''' </summary>
    Private Sub CreateRelationList()
        Try
            Dim RunString As String
            Dim row As Integer
            Dim col As Integer
            Dim idx As Integer
            Dim testit As Boolean

            RunString = ""
            testit = True

            With MyXML(31)
                For idx = 0 To iRun
                    For row = 0 To .limrows
                        For col = 1 To 3
                            If col = 1 Then RunString = .data(row, 39)
                            If col = 2 Then RunString = .data(row, 37)
                            If col = 3 Then RunString = .data(row, 35)
                            ' sRun only holds values above zero, so an empty or zero cell never
                            ' matches.
                            If RunString = sRun(idx) Then
                                sRelation(idx) = .data(row, 1)
                                If testit = True Then rtfPrint.Text = rtfPrint.Text & sRelation(idx) & vbCrLf
                            End If
                        Next col
                    Next row
                Next idx
            End With

            If testit = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create relation list ---" & vbCrLf
        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Works like CreateRelationList but takes column 2 into sClass(idx, 0), which ShowClass shows
    ''' when the run is selected. Again the last matching row wins.
    ''' </summary>
    Private Sub CreateClassList()
        Try
            Dim ClassString As String
            Dim testit As Boolean
            Dim row As Integer
            Dim col As Integer
            Dim idx As Integer

            testit = True
            Dim RunString As String
            RunString = ""
            With MyXML(31)
                For idx = 0 To iRun
                    For row = 0 To .limrows
                        For col = 1 To 3
                            If col = 1 Then RunString = .data(row, 39)
                            If col = 2 Then RunString = .data(row, 37)
                            If col = 3 Then RunString = .data(row, 35)
                            If RunString = sRun(idx) And CInt0(RunString) > 0 Then
                                ClassString = .data(row, 2)
                                sClass(idx, 0) = ClassString
                                If testit = True Then rtfPrint.Text = rtfPrint.Text & sClass(idx, 0) & vbCrLf
                            End If
                        Next col
                    Next row
                Next idx
            End With
            If testit = True Then rtfPrint.Text = rtfPrint.Text & "--- end of create class list ---" & vbCrLf

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*** Auswahl des Laufes über die Auswahlbox 
    '    ich rufe alle Rider ab die den gesuchten Lauf als Finallauf haben

    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' rn is -1 when the selection is cleared. ShowClass catches the resulting error, and
        ' ShowRidersData also reads SelectedIndex itself.
        Dim rn As Integer
        rn = cboSelection.SelectedIndex
        ShowClass(rn)
        ShowRidersData()
        ShowRunType(rn)
        ' Focus goes to the first finish box so that scanning can start at once, and its GotFocus
        ' handler sets iFocus to 1.
        txtMan1.Focus()

    End Sub

    ''' <summary>
    ''' Shows the final type text chosen in CreateRunList, such as "A-Final", for the selected run
    ''' index.
    ''' </summary>
    Private Sub ShowRunType(ByVal rn As Integer)
        lblFinalType.Text = sRunType(rn)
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
    ''' All eight rows are cleared first, so a run with fewer riders leaves no entries from the run
    ''' shown before.
    ''' </summary>
    Private Sub ShowRidersData()

        Try
            Dim idx As Integer
            Dim row As Integer
            Dim lb As Label
            Dim RunString1 As String
            Dim RunString2 As String

            idx = cboSelection.SelectedIndex
            ' alle Labels der Zeiten löschen
            For row = 0 To 7
                lb = GetLabelRider(row)
                lb.Text = ""
                lb = GetLabelMoto1(row)
                lb.Text = ""
                lb = GetLabelRemark(row)
                lb.Text = ""
            Next

            ' The rider's final run is the last positive value among columns 40, 41 and 42. For
            ' example, 40="7", 41="0" and 42="9" gives "9", and only riders whose value equals
            ' sRun of the selection are listed.
            With MyXML(32)
                RunString2 = sRun(idx)
                ' iRider counts rows already filled. AddRider raises it before AddRiderDatas uses
                ' it, so the two calls must stay in this order.
                iRider = -1
                For row = 0 To .limrows
                    RunString1 = .data(row, 40)
                    If CInt0(.data(row, 41)) > 0 Then RunString1 = .data(row, 41)
                    If CInt0(.data(row, 42)) > 0 Then RunString1 = .data(row, 42)
                    If RunString1 = RunString2 Then
                        AddRider(row)
                        AddRiderDatas(row)
                    End If
                Next row
            End With
            ' InitMove runs again after the rows are refilled.
            InitMove()
        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Of columns 44, 45 and 46, the last one above zero supplies the time. The remark is taken
    ''' from the matching column 47, 48 or 49, chosen by the same test. For example, 44="31" and
    ''' 45="28" show 28 with the remark from column 48.
    ''' </summary>
    Private Sub AddRiderDatas(ByVal idx As Integer)
        Dim lb As Label
        With MyXML(32)
            lb = GetLabelMoto1(iRider)
            ' If none of the three time columns is positive, the label keeps the empty text set by
            ' ShowRidersData.
            If CInt0(.data(idx, 44)) > 0 Then lb.Text = .data(idx, 44)
            If CInt0(.data(idx, 45)) > 0 Then lb.Text = .data(idx, 45)
            If CInt0(.data(idx, 46)) > 0 Then lb.Text = .data(idx, 46)
            lb = GetLabelRemark(iRider)
            If CInt0(.data(idx, 44)) > 0 Then lb.Text = .data(idx, 47)
            If CInt0(.data(idx, 45)) > 0 Then lb.Text = .data(idx, 48)
            If CInt0(.data(idx, 46)) > 0 Then lb.Text = .data(idx, 49)
        End With
    End Sub

    ''' <summary>
    ''' Fills the next display row. The text is built from column 3 (start number, limited through
    ''' LeftString$ to 5), then upper-cased column 1, two spaces and column 2 (limited to 25), then
    ''' column 6.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer)
        Dim lb As Label
        Dim ss As String = "??"

        iRider = iRider + 1
        With MyXML(32)
            ss = LeftString$(.data(idx, 3), 5)
            ss = ss + LeftString$(UCase$(.data(idx, 1)) & "  " & .data(idx, 2), 25)
            ss = ss + .data(idx, 6)
            ' sSNo and iActRow map the display row back to the start number and to the table 32
            ' row, so later steps can find the rider again.
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx
            lb = GetLabelRider(iRider)
            lb.Text = ss

        End With
    End Sub

    ''' <summary>
    ''' Display rows are numbered from 0 to 7 here. Any other index falls back to lblRider1, so a
    ''' ninth rider would overwrite the first row.
    ''' </summary>
    Private Function GetLabelRider(ByVal i As Integer) As Label
        Dim l As Label = lblRider1
        If i = 0 Then l = lblRider1
        If i = 1 Then l = lblRider2
        If i = 2 Then l = lblRider3
        If i = 3 Then l = lblRider4
        If i = 4 Then l = lblRider5
        If i = 5 Then l = lblRider6
        If i = 6 Then l = lblRider7
        If i = 7 Then l = lblRider8
        Return l
    End Function

    ''' <summary>
    ''' Zero-based like GetLabelRider, and also falls back to the first label for an index outside 0
    ''' to 7.
    ''' </summary>
    Private Function GetLabelMoto1(ByVal i As Integer) As Label
        Dim l As Label = lblMoto1_1
        If i = 0 Then l = lblMoto1_1
        If i = 1 Then l = lblMoto1_2
        If i = 2 Then l = lblMoto1_3
        If i = 3 Then l = lblMoto1_4
        If i = 4 Then l = lblMoto1_5
        If i = 5 Then l = lblMoto1_6
        If i = 6 Then l = lblMoto1_7
        If i = 7 Then l = lblMoto1_8
        Return l
    End Function
    ''' <summary>
    ''' lb is not declared in this function, so an index outside 0 to 7 returns whatever label lb
    ''' held before.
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

#Region "Manual Input Code"

    ''' <summary>
    ''' Each finish box records its own number, 1 to 8, in iFocus. The status buttons use that
    ''' number to choose the remark label.
    ''' </summary>
    Private Sub txtMan1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan1.GotFocus
        iFocus = IndexTextMan.IndexMan1
        lblIndex.Text = CStr(iFocus)
        ' All three hint methods share lblBarcodeInfo, so the call that comes last sets its text
        ' and visibility. Here the barcode hint replaces the new-run hint at once.
        ShowNewRun(False)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan1.LostFocus
        ShowBarcodeReady(False)
    End Sub

    ''' <summary>
    ''' A scan is taken as complete when the text reaches exactly 14 characters. The scan is then
    ''' replaced by the looked-up start number, or "??", and focus moves to the next box. Setting
    ''' Text fires this handler again, but the lookup repeats only if the new text is also 14 long.
    ''' </summary>
    Private Sub txtMan1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan1.TextChanged
        Dim ss As String
        ss = txtMan1.Text
        If Len(ss) = 14 Then
            txtMan1.Text = CheckSnoData(ss)
            txtMan2.Focus()
        End If
    End Sub

    Private Sub txtMan2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan2.GotFocus
        iFocus = IndexTextMan.IndexMan2
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan2.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan2.TextChanged
        Dim ss As String
        ss = txtMan2.Text
        If Len(ss) = 14 Then
            txtMan2.Text = CheckSnoData(ss)
            txtMan3.Focus()
        End If
    End Sub

    Private Sub txtMan3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan3.GotFocus
        iFocus = IndexTextMan.IndexMan3
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan3.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan3.TextChanged
        Dim ss As String
        ss = txtMan3.Text
        If Len(ss) = 14 Then
            txtMan3.Text = CheckSnoData(ss)
            txtMan4.Focus()
        End If
    End Sub

    Private Sub txtMan4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan4.GotFocus
        iFocus = IndexTextMan.IndexMan4
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan4.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan4.TextChanged
        Dim ss As String
        ss = txtMan4.Text
        If Len(ss) = 14 Then
            txtMan4.Text = CheckSnoData(ss)
            txtMan5.Focus()
        End If
    End Sub

    Private Sub txtMan5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan5.GotFocus
        iFocus = IndexTextMan.IndexMan5
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan5.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan5.TextChanged
        Dim ss As String
        ss = txtMan5.Text
        If Len(ss) = 14 Then
            txtMan5.Text = CheckSnoData(ss)
            txtMan6.Focus()
        End If
    End Sub

    Private Sub txtMan6_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan6.GotFocus
        iFocus = IndexTextMan.IndexMan6
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan6.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan6.TextChanged
        Dim ss As String
        ss = txtMan6.Text
        If Len(ss) = 14 Then
            txtMan6.Text = CheckSnoData(ss)
            txtMan7.Focus()
        End If
    End Sub

    Private Sub txtMan7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan7.GotFocus
        iFocus = IndexTextMan.IndexMan7
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan7.LostFocus
        ShowBarcodeReady(False)
    End Sub

    Private Sub txtMan7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan7.TextChanged
        Dim ss As String
        ss = txtMan7.Text
        If Len(ss) = 14 Then
            txtMan7.Text = CheckSnoData(ss)
            txtMan8.Focus()
        End If
    End Sub

    Private Sub txtMan8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan8.GotFocus
        iFocus = IndexTextMan.IndexMan8
        lblIndex.Text = CStr(iFocus)
        ShowBarcodeReady(True)
    End Sub

    Private Sub txtMan8_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan8.LostFocus
        ' Leaving the last box switches the shared hint label to the accept prompt.
        ShowBarcodeReady(False)
        ShowOKReady(True)
    End Sub

    Private Sub txtMan8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMan8.TextChanged
        Dim ss As String
        ss = txtMan8.Text
        If Len(ss) = 14 Then
            txtMan8.Text = CheckSnoData(ss)
            ' After the eighth entry, focus moves to the OK button instead of another box.
            btnManOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Compares the scanned text with CleanBarcode of column 52 in each row of table dbindex and
    ''' returns column 3 of the first match, the same column AddRider stores as the start number. If
    ''' nothing matches, it returns "??".
    ''' </summary>
    Private Function CheckSnoData(ByVal barcode As String) As String
        Dim row As Integer
        Dim ss As String = "??"

        With MyXML(dbindex)
            For row = 0 To .limrows
                If barcode = CleanBarcode(.data(row, 52)) Then
                    ss = .data(row, 3)
                    Exit For
                End If
            Next row
        End With
        Return ss
    End Function


    ''' <summary>
    ''' The text is always set. Only visibility depends on state, so hiding the label also leaves
    ''' this text in it.
    ''' </summary>
    Private Sub ShowBarcodeReady(ByVal state As Boolean)
        Dim Text As String = ""
        langbarcodeready(Text)
        lblBarcodeInfo.Text = Text
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

    Private Sub ShowOKReady(ByVal state As Boolean)
        Dim Text As String = ""
        langbarcodeaccept(Text)
        lblBarcodeInfo.Text = Text
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub


    Private Sub ShowNewRun(ByVal state As Boolean)
        Dim Text As String = ""
        langbarcodeselectrun(Text)
        lblBarcodeInfo.Text = Text
        If state = True Then
            lblBarcodeInfo.Visible = True
        Else
            lblBarcodeInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' One-based, 1 to 8, to match iFocus and IndexTextMan, while the rider-row helpers above are
    ''' zero-based.
    ''' </summary>
    Private Function GetLabelMRemark(ByVal i As Integer) As Label
        Dim l As Label = lblMRemark1
        If i = 1 Then l = lblMRemark1
        If i = 2 Then l = lblMRemark2
        If i = 3 Then l = lblMRemark3
        If i = 4 Then l = lblMRemark4
        If i = 5 Then l = lblMRemark5
        If i = 6 Then l = lblMRemark6
        If i = 7 Then l = lblMRemark7
        If i = 8 Then l = lblMRemark8
        Return l
    End Function


    ''' <summary>
    ''' One-based like GetLabelMRemark. Any other index returns txtMan1.
    ''' </summary>
    Private Function GetTextMan(ByVal i As Integer) As TextBox
        Dim t As TextBox = txtMan1
        If i = 1 Then t = txtMan1
        If i = 2 Then t = txtMan2
        If i = 3 Then t = txtMan3
        If i = 4 Then t = txtMan4
        If i = 5 Then t = txtMan5
        If i = 6 Then t = txtMan6
        If i = 7 Then t = txtMan7
        If i = 8 Then t = txtMan8
        Return t
    End Function


    ''' <summary>
    ''' iFocus is set only by the GotFocus handlers, and clicking a button does not change it. The
    ''' code therefore goes to the box focused last. The range test keeps the default lookup result
    ''' from being written before any box has had focus.
    ''' </summary>
    Private Sub btnDNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNS.Click
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "DNS"
        End If
    End Sub

    Private Sub btnCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "CR"
        End If
    End Sub

    Private Sub btnDSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSQ.Click
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "DSQ"
        End If
    End Sub

    Private Sub btnDNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDNF.Click
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "DNF"
        End If
    End Sub

    Private Sub btnREL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "REL"
        End If
    End Sub

    Private Sub btnREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = "REV"
        End If
    End Sub

    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        If iFocus >= 1 And iFocus <= 8 Then
            Dim l As Label = GetLabelMRemark(iFocus)
            l.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The hint label is switched to the new-run prompt before the dialogs are shown.
    ''' </summary>
    Private Sub btnManOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManOK.Click
        ShowOKReady(False)
        ShowNewRun(True)
        CheckDataOK()

    End Sub

    ''' <summary>
    ''' Stores nothing unless the operator answers Yes and EntriesOK passes. If the run already has
    ''' a time, a second warning must also be answered Yes. Answering No to the first question does
    ''' nothing and shows no message.
    ''' </summary>
    Private Sub CheckDataOK()
        Try
            Dim ss As String
            Dim Text As String = ""
            Dim CaptionLang As String
            Dim idx As Integer
            Dim ok As Boolean

            ok = True
            CaptionLang = lang("Ergebnisse übernehmen", "Store Results")
            langresultsok(Text)
            ' The MsgBoxResult value is kept in an Integer, and the comparison below still works
            ' because both sides are the same number.
            idx = MsgBox(Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, CaptionLang)
            ' Wendet es auf die nach YesNo Überschrift
            ' #1 - Ja/YES
            If idx = MsgBoxResult.Yes Then
                If EntriesOK() = True Then
                    ' Kontrolle on finanl bereits ein Zeit gestored wurde
                    '   wenn ja -> Warnung -> bist du sicher ? --> CAREFUL
                    If FirstMotoEntry() = False Then
                        langresultsfinished(Text)
                        ss = Text & vbCrLf
                        langresultsoverwrite(Text)
                        ss = ss & Text & vbCrLf & vbCrLf
                        langresultsrecalcutation(Text)
                        ss = ss & Text & vbCrLf
                        idx = MsgBox(ss, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, CaptionLang)
                        ' #2 - Nein/NO
                        ' bin mir nicht sicher, abbrechen des Vorgangs ohne Veränderungen
                        If idx = MsgBoxResult.No Then
                            ok = False
                        End If
                    End If
                    If ok = True Then
                        ' After storing, table 32 is written and read back, so ShowRidersData
                        ' redraws the rows from what was saved.
                        StoreResults2Database()
                        WriteXML(32)
                        ReadXML(32)
                        ShowRidersData()
                    Else
                        langresultsnochanges(Text)
                        MsgBox(Text, MsgBoxStyle.Exclamation, CaptionLang)
                    End If
                Else
                    langresultswrongrider(Text)
                    MsgBox(Text, MsgBoxStyle.Critical, CaptionLang)
                End If
            End If

        Catch ex As Exception
            LogError(Err, modname, "CheckDataOK")
            MsgBox("Error while checking if datas ok", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Only the first row's time label is tested, as a sign that results were already stored for
    ''' this run. An empty or zero label gives True, and any positive number gives False.
    ''' </summary>
    Private Function FirstMotoEntry() As Boolean
        Dim ok As Boolean = True
        If CInt0(lblMoto1_1.Text) > 0 Then
            ok = False
        End If
        Return ok
    End Function


#End Region

    ' Index of the focused finish box txtMan1-8
    Private Enum IndexTextMan
        ''' <summary>
        ''' These values match the box numbers and the one-based lookups GetLabelMRemark and
        ''' GetTextMan.
        ''' </summary>
        IndexMan1 = 1 : IndexMan2 = 2 : IndexMan3 = 3 : IndexMan4 = 4
        IndexMan5 = 5 : IndexMan6 = 6 : IndexMan7 = 7 : IndexMan8 = 8
    End Enum

End Class
