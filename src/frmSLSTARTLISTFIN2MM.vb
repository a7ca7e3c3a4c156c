''' <summary>
''' Assigns riders to the two half-final runs of each relation and prints the resulting start lists.
''' On load it asks whether to clear columns 36 and 37 of the race table and reads the relation
''' table into per-relation arrays. It then deals each relation's riders, ranked from moto placings
''' or from the four F4 runs, into its two half-final runs in serpentine order, and saves the race
''' table. The two print buttons fill the shared pri_* print buffers in different layouts (one rider
''' list per relation, or three runs per page) and then pass ListView1 to clsListviewPrint through
''' the frmPRINTSTART dialog. The arrays filled at load feed FindRidersInRace and the per-relation
''' print, while the three-run print rebuilds its run-indexed arrays from the stored column 36 every
''' time.
''' </summary>
Public Class frmSLSTARTLISTFIN2MM
    ''' <summary>
    ''' Index of the race table in MyXML; ReadXML and WriteXML are called with it, and columns 36
    ''' and 37 of its rows receive each rider's half-final run number and rank value.
    ''' </summary>
    Private dbindex As Integer = 32
    Private formname As String = "frmSLSTARTLISTFIN2MM"
    Private formtitle As String = "Startlisten 1/2 Finale"
    Private dbtitle As String = "race.xml"
    Private modname As String = formname
    ''' <summary>
    ''' Highest row index of relation table 31, set by CreateRelationList; it stays -1 when that
    ''' table is empty, so every loop over relations is skipped.
    ''' </summary>
    Private iRelation As Integer = -1
    ''' <summary>
    ''' Arrays declared with 999 hold indices 0 to 999; mRelation, mRelationOnRun aside, the arrays
    ''' here are indexed by the relation's row in table 31.
    ''' </summary>
    Private mRelation(999) As String
    ''' <summary>
    ''' Indexed by run index (stored run number minus 200) and holding that run's row in table 31,
    ''' or -1 when GetRelationIdx finds no match.
    ''' </summary>
    Private iRelationIdx(999) As Integer
    ''' <summary>
    ''' Filled per relation row by CreateRelationList, then overwritten per run index by
    ''' ActualizeRelationsPerRun, so its meaning depends on which of the two ran last.
    ''' </summary>
    Private mClass(999) As String
    Private mRelationOnRun(999) As String
    Private iRidersInF2(999) As Integer
    Private iRidersInF4(999) As Integer
    Private iRidersInMotos(999) As Integer
    ''' <summary>
    ''' Slots 1 and 2 hold the two half-final run numbers and slot 0 is never filled; iRunF4
    ''' likewise uses only slots 1 to 4.
    ''' </summary>
    Private iRunF2(999, 2) As Integer
    Private iRunF4(999, 4) As Integer
    ''' <summary>
    ''' True when a relation has no F4 riders, so its half-final field is seeded from moto placings
    ''' instead of F4 placings.
    ''' </summary>
    Private bResultsFromMotos(999) As Boolean

    Private Sub frmSLSTARTLISTFIN2MM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        ' *********************************
        ' Maximum Windowsize
        ' *********************************
        SetMaxScreen(Me)
        ' *********************************
        ' Language
        ' *********************************
        InitLanguage()
        ' Table 31 (relations) must be loaded before CreateRelationList and GetRelationIdx read
        ' it.
        CreateDBFilenames()
        ReadXML(31)
        ' *********************************
        ' read db 
        ' *********************************
        ReadXML(dbindex)
        ' Order matters: old columns 36/37 are cleared first, then the per-relation arrays are
        ' built, and only then can FindRidersInRace use iRunF2 and bResultsFromMotos to write the
        ' new assignments.
        DeleteFinal2Entries()
        CreateRelationList()
        FindRidersInRace()
        ' *********************************
        ' save db 
        ' *********************************
        WriteXML(dbindex)
    End Sub

    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Startlisten 1/2 Finale", "Startlists 1/2 Final Runs"))
        lblTitle.Text = lang("1/2 FINAL STARTLISTEN", "1/2 FINAL STARTLISTS")
        langctl(btnPrintHangOut)
        langctl(btnPrintDetail)
        langctl(btnExit)
        langctl(btnRegisterResultsF2)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
    End Sub


    ''' <summary>
    ''' Keeps the run box stretched to the form bottom and the preview box to the bottom-right
    ''' corner, each with a 100-pixel margin; Top and Left stay unchanged.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN2MM_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        With rtfRuns
            .Height = Me.Height - .Top - 100
        End With
        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With
    End Sub

    Private Sub btnRegisterResultsF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnRegisterResultsF2.Click
        ' Show runs before Close, so the results form is already open when this form goes away.
        frmRESULTSFIN2MM.Show()
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnExit.Click
        ExitForm()
    End Sub

    Private Sub ExitForm()
        Dim mymsg, mytitle As String
        Dim result As Integer
        mymsg = ""
        mytitle = ""
        ' langexit_p and langexit_t fill the message and title passed in; the form closes only on
        ' Yes.
        langexit_p(mymsg, lang("die 1/2 Final Startlisten", "the 1/2 final startlists"))
        langexit_t(mytitle, lang("1/2 Final Startlisten", "1/2 Final Startlists"))
        result = MsgBox(mymsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, mytitle)
        If result = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub btnPrintDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnPrintDetail.Click
        PrintList()
    End Sub


    Private Sub btnPrintHangOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnPrintHangOut.Click
        PrintListHangOut()
    End Sub


    ''' <summary>
    ''' The pri_* buffers are filled first, then ListView1 is handed to clsListviewPrint with
    ''' settings taken from the frmPRINTSTART dialog.
    ''' </summary>
    Private Sub PrintListHangOut()
        Dim lwPrint As clsListviewPrint

        Dim Title As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim FormularName As String = vbNullString
        ' Printername, wenn vbNullstring wird der Standarddrucker genommen

        ClearPrintBuffer()
        CreatePrintPagesHangOut()
        ' Set after the pages are built, so it holds for the print that follows.
        pri_finalinfo_now = True

        'Formularname immer eindeutig sein lassen
        lwPrint = New clsListviewPrint(Me.ListView1, Title)

        Using StartPrintForm As New frmPRINTSTART
            StartPrintForm.FormularName = "Drucken Listview"
            StartPrintForm.PrinterName = FormularName
            StartPrintForm.Copies = 1
            StartPrintForm.ShowDialog()

            ' On cancel the print buffers are already filled, but nothing is printed.
            If StartPrintForm.Cancel = True Then
                Exit Sub
            End If

            Application.DoEvents()

            lwPrint.Copies = StartPrintForm.Copies
            lwPrint.Preview = StartPrintForm.Preview
            lwPrint.PrinterName = StartPrintForm.PrinterName

            ' Orientation and centering come from this form's controls, not from the dialog.
            lwPrint.Landscape = rbtQuer.Checked
            lwPrint.ListviewAlignCenter = chkAlign.Checked
            lwPrint.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds one or two print pages for each relation that has a first half-final run, listing
    ''' riders in seeding order and marking the first getNumOfRidersInF2 of them "F2" and the rest
    ''' "out".
    ''' </summary>
    Private Sub CreatePrintPagesHangOut()
        Dim i As Integer
        Dim f As Integer
        Dim tmp_class, tmp_data, tmp_data_total, tmp_data2_total As String
        Dim tmp_f2_riders As Integer
        Dim tmp_start As Integer
        Dim tmp_run As Integer
        Dim mymoto As Boolean
        Dim NextRank As Boolean
        Dim tmp_rank As Integer
        Dim tmp_org As String
        Try
            pri_mode = 34
            ' Organisation
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                ' Event & Location
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                ' officials
                tmp_org = "Rennleiter/Race Director: "
                tmp_org = tmp_org & .data(.actrow, 13) & "  /  Chief Commisaire: "
                tmp_org = tmp_org & .data(.actrow, 11)
                pri_officials = tmp_org
            End With
            'Title
            pri_limit = -1
            pri_idx = 0
            pri_title = "STARTLISTE 1/2 FINAL LÄUFE - STARTERS LIST 1/2 FINAL RUNS"
            ' CSV Export
            pri_csv = pri_organisation & ";" & vbNewLine
            pri_csv = pri_csv & pri_title & ";" & vbNewLine

            mymoto = True
            StartProgressBar(0, iRelation + 1)
            With MyXML(dbindex)
                'Get startlist for GP Rider first time
                For r = 0 To iRelation
                    ' Relations whose first half-final run number is zero get no page.
                    If iRunF2(r, 1) > 0 Then
                        pri_limit += 1
                        tmp_class = mRelation(r)
                        tmp_data = ""
                        tmp_data_total = ""
                        tmp_data2_total = ""
                        f = 0
                        ' The number of riders listed comes from the moto field or the F4 field,
                        ' matching the branch FindRidersInRace takes for the same relation.
                        If bResultsFromMotos(r) Then
                            tmp_f2_riders = getNumOfRidersInMotos(r)
                        Else
                            tmp_f2_riders = getNumOfRidersInF4(r)
                        End If
                        tmp_start = getNumOfRidersInF2(r)
                        tmp_run = 0
                        tmp_rank = 1
                        NextRank = False
                        ' tmp_run walks the four F4 runs back and forth: runs 1,2,3,4 at rank 1,
                        ' then 4,3,2,1 at rank 2, then 1,2,3,4 at rank 3; e.g. the 6th rider is
                        ' place 2 of F4 run 3.
                        For i = 1 To tmp_f2_riders
                            f += 1
                            If tmp_run <= 4 And NextRank = False Then
                                tmp_run += 1
                            End If
                            If tmp_run >= 0 And NextRank = True Then
                                tmp_run -= 1
                            End If
                            If tmp_run = 5 Then
                                tmp_run = 4
                                NextRank = True
                                tmp_rank += 1
                            End If
                            If tmp_run = 0 Then
                                tmp_run = 1
                                NextRank = False
                                tmp_rank += 1
                            End If
                            'Write all Riders in 8er Moto or F4 to F2
                            If bResultsFromMotos(r) Then
                                ' In the moto branch the rider is looked up by overall position i
                                ' in the class; in the F4 branch by F4 run number and place.
                                If i <= tmp_start Then
                                    tmp_data = fmtRiderOnMotoPlace(tmp_class, i, "F2", 2)
                                Else
                                    tmp_data = fmtRiderOnMotoPlace(tmp_class, i, "out", 2)
                                End If
                            Else
                                If i <= tmp_start Then
                                    tmp_data = fmtRiderOnFin4Place(CStr(iRunF4(r, tmp_run)), tmp_rank, "F2")
                                Else
                                    tmp_data = fmtRiderOnFin4Place(CStr(iRunF4(r, tmp_run)), tmp_rank, "out")
                                End If
                            End If
                            ' rtfRuns receives a trace of the F4 run number and rank for every
                            ' rider, in both branches.
                            rtfRuns.Text = rtfRuns.Text & iRunF4(r, tmp_run) & ", " & tmp_rank & ": "
                            rtfRuns.Text = rtfRuns.Text & tmp_data
                            ' Riders 1 to 43 go to the first page and 44 to 86 to a second one;
                            ' riders beyond 86 appear in rtfRuns but on no page.
                            If f >= 1 And f <= 43 Then
                                tmp_data_total = tmp_data_total & tmp_data
                            End If
                            If f >= 44 And f <= 86 Then
                                tmp_data2_total = tmp_data2_total & tmp_data
                            End If
                        Next
                        pri_data(pri_limit) = tmp_data_total
                        pri_class(pri_limit) = MyXML(31).data(r, 2)
                        ' Example: 50 riders give a first page of 43 lines and a second of 7; only
                        ' the first page carries the F2 cutoff in pri_breakline, the second gets
                        ' 0.
                        If f <= 43 Then
                            pri_datalines(pri_limit) = f
                        Else
                            pri_datalines(pri_limit) = 43
                        End If
                        pri_breakline(pri_limit) = tmp_start
                        If f > 43 Then
                            pri_limit += 1
                            pri_data(pri_limit) = tmp_data2_total
                            pri_class(pri_limit) = MyXML(31).data(r, 2)
                            If f <= 86 Then
                                pri_datalines(pri_limit) = (f - 43)
                            Else
                                pri_datalines(pri_limit) = 43
                            End If
                            pri_breakline(pri_limit) = 0
                        End If
                        SetProgressBar(r)
                    End If
                Next r
            End With
            StopProgressBar()
        Catch ex As Exception
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as PrintListHangOut, but with the three-runs-per-page layout and without setting
    ''' pri_finalinfo_now.
    ''' </summary>
    Private Sub PrintList()
        Dim lwPrint As clsListviewPrint

        Dim Title As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim FormularName As String = vbNullString
        ' Printername, wenn vbNullstring wird der Standarddrucker genommen

        ClearPrintBuffer()
        CreatePrintPages()

        'Formularname immer eindeutig sein lassen
        lwPrint = New clsListviewPrint(Me.ListView1, Title)

        Using StartPrintForm As New frmPRINTSTART
            StartPrintForm.FormularName = "Drucken Listview"
            StartPrintForm.PrinterName = FormularName
            StartPrintForm.Copies = 1
            StartPrintForm.ShowDialog()

            If StartPrintForm.Cancel = True Then
                Exit Sub
            End If

            Application.DoEvents()

            lwPrint.Copies = StartPrintForm.Copies
            lwPrint.Preview = StartPrintForm.Preview
            lwPrint.PrinterName = StartPrintForm.PrinterName

            lwPrint.Landscape = rbtQuer.Checked
            lwPrint.ListviewAlignCenter = chkAlign.Checked
            lwPrint.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Lays out the half-final start lists three runs to a page, eight start positions per run.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim achar As Integer
        Dim tmp_class As String
        Dim tmp_riderclass As String
        Dim tmp_relation As String
        Dim tmp_run_data, tmp_run_data2, tmp_run_data3 As String
        Dim tmp_motoruns As String
        Dim rinf2, rinf1 As Integer
        Dim tmp_qualified As String
        Dim tmp_org As String
        Try
            pri_mode = 35
            ' Organisation
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                ' Event & Location
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                ' officials
                tmp_org = "Rennleiter/Race Director: "
                tmp_org = tmp_org & .data(.actrow, 13) & "  /  Chief Commisaire: "
                tmp_org = tmp_org & .data(.actrow, 11)
                pri_officials = tmp_org
            End With
            'Title
            pri_limit = 0
            pri_idx = 0
            pri_title = "STARTLISTE 1/2 FINAL LÄUFE - STARTERS LIST 1/2 FINAL RUNS"
            ' CSV Export
            pri_csv = pri_organisation & ";" & vbNewLine
            pri_csv = pri_csv & pri_title & ";" & vbNewLine
            ' The run-indexed arrays are refreshed from column 36 here, so the print reflects the
            ' assignments currently stored in the race table.
            ActualizeRelationsPerRun()
            With MyXML(dbindex)
                pri_limit = -1
                Dim tmp_runningnumber As Integer = 0
                ' NumOfFin2Runs is read right after this call and bounds both the loop and the
                ' progress bar.
                getNumberOfFin2RunsDB()
                StartProgressBar(0, NumOfFin2Runs)
                'Get startlist for GP Rider first time
                For run = 1 To NumOfFin2Runs Step 3
                    SetProgressBar(run)
                    pri_limit += 1
                    If run <= NumOfFin2Runs Then
                        tmp_relation = mRelationOnRun(run)
                        tmp_class = mClass(run)
                        tmp_run_data = ""
                        ' findRiderInFin2 is asked for start positions 1 to 8 of the run, and its
                        ' results are concatenated into the page data.
                        achar = 1
                        Do
                            tmp_riderclass = CInt(run + 200) & "/" & achar
                            tmp_run_data = tmp_run_data & findRiderInFin2((run + 200), achar)
                            achar += 1
                        Loop While achar <= 8

                        pri_class(pri_limit) = tmp_class
                        pri_run(pri_limit) = CInt(run + 200)
                        pri_data(pri_limit) = tmp_run_data
                        pri_moto(pri_limit) = "Fin2"
                        rinf2 = 2
                        ' tmp_runningnumber counts 1, 2, 1, 2 across all runs regardless of page;
                        ' with 4 runs the labels are 1, 2, 1 on page one and 2 on page two.
                        tmp_runningnumber += 1
                        tmp_motoruns = tmp_runningnumber & ". von 2 1/2 Final Läufe / " & tmp_runningnumber & ". of 2 1/2 final runs"
                        If tmp_runningnumber = 2 Then
                            tmp_runningnumber = 0
                        End If
                        pri_motoruns(pri_limit) = tmp_motoruns
                        ' Rider counts are taken from the relation row that iRelationIdx holds for
                        ' this run.
                        rinf2 = getNumOfRidersInF2(iRelationIdx(run))
                        rinf1 = getNumOfRidersInF1(iRelationIdx(run))
                        tmp_qualified = rinf1 & " von " & rinf2 &
                                        " Fahrer qualifizieren sich fürs Finale / " &
                                        rinf1 & " of " & rinf2 &
                                        " riders are quilified for the final runs"
                        pri_qualified(pri_limit) = tmp_qualified
                    End If

                    If run + 1 <= NumOfFin2Runs Then
                        tmp_relation = mRelationOnRun(run + 1)
                        tmp_class = mClass(run + 1)
                        tmp_run_data2 = ""
                        achar = 1
                        Do
                            tmp_riderclass = CInt(run + 200 + 1) & "/" & achar
                            tmp_run_data2 = tmp_run_data2 & findRiderInFin2((run + 200 + 1), achar)
                            achar += 1
                        Loop While achar <= 8

                        pri_class1(pri_limit) = tmp_class
                        pri_run1(pri_limit) = CInt(run + 200 + 1)
                        pri_data1(pri_limit) = tmp_run_data2
                        pri_moto1(pri_limit) = "Fin2"
                        rinf2 = 2
                        tmp_runningnumber += 1
                        tmp_motoruns = tmp_runningnumber & ". von 2 1/2 Final Läufe / " & tmp_runningnumber & ". of 2 1/2 final runs"
                        If tmp_runningnumber = 2 Then
                            tmp_runningnumber = 0
                        End If
                        pri_motoruns1(pri_limit) = tmp_motoruns
                        rinf2 = getNumOfRidersInF2(iRelationIdx(run + 1))
                        rinf1 = getNumOfRidersInF1(iRelationIdx(run + 1))
                        tmp_qualified = rinf1 & " von " & rinf2 &
                                        " Fahrer qualifizieren sich fürs Finale / " &
                                        rinf1 & " of " & rinf2 &
                                        " riders are quilified for the final runs"
                        pri_qualified1(pri_limit) = tmp_qualified
                    Else
                        pri_class1(pri_limit) = ""
                        pri_run1(pri_limit) = ""
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""
                    End If
                    If run + 2 <= NumOfFin2Runs Then
                        tmp_relation = mRelationOnRun(run + 2)
                        tmp_class = mClass(run + 2)
                        tmp_run_data3 = ""
                        achar = 1
                        Do
                            tmp_riderclass = CInt(run + 200 + 2) & "/" & achar
                            tmp_run_data3 = tmp_run_data3 & findRiderInFin2((run + 200 + 2), achar)
                            achar += 1
                        Loop While achar <= 8

                        pri_class2(pri_limit) = tmp_class
                        pri_run2(pri_limit) = CInt(run + 200 + 2)
                        pri_data2(pri_limit) = tmp_run_data3
                        pri_moto2(pri_limit) = "Fin2"
                        rinf2 = 2
                        tmp_runningnumber += 1
                        tmp_motoruns = tmp_runningnumber & ". von 2 1/2 Final Läufe / " & tmp_runningnumber & ". of 2 1/2 final runs"
                        If tmp_runningnumber = 2 Then
                            tmp_runningnumber = 0
                        End If
                        pri_motoruns2(pri_limit) = tmp_motoruns
                        rinf2 = getNumOfRidersInF2(iRelationIdx(run + 2))
                        rinf1 = getNumOfRidersInF1(iRelationIdx(run + 2))
                        tmp_qualified = rinf1 & " von " & rinf2 &
                                        " Fahrer qualifizieren sich fürs Finale / " &
                                        rinf1 & " of " & rinf2 &
                                        " riders are quilified for the final runs"
                        pri_qualified2(pri_limit) = tmp_qualified
                    Else
                        pri_class2(pri_limit) = ""
                        pri_run2(pri_limit) = ""
                        pri_data2(pri_limit) = ""
                        pri_moto2(pri_limit) = ""
                        pri_motoruns2(pri_limit) = ""
                        pri_qualified2(pri_limit) = ""
                    End If
                Next run
            End With
            StopProgressBar()
        Catch ex As Exception
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Minimum and Maximum must bracket every value later passed to SetProgressBar, or setting
    ''' Value throws.
    ''' </summary>
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
        prgBar.Visible = True
        prgBar.Minimum = mi
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True
        prgBar.Value = 0
    End Sub

    Private Sub StopProgressBar()
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0
    End Sub

    Private Sub SetProgressBar(ByVal v As Integer)
        Dim perc As Integer
        prgBar.Value = v
        ' The division is floating-point and the result is rounded into an Integer, e.g. v=1 with
        ' Maximum 3 gives 33.
        perc = (v / prgBar.Maximum) * 100
        prgBarText.Text = "Please wait - " & perc & "% of calculation is done !"
        ' Update repaints at once, because the calculation loops do not yield to the message loop.
        Me.Update()
    End Sub

    ''' <summary>
    ''' Asks twice before clearing columns 36 and 37 of every race row.
    ''' </summary>
    Private Sub DeleteFinal2Entries()
        Dim i As Integer
        Dim f As Integer
        Dim tmp As String
        Dim achar As Integer
        Try
            tmp = lang("ACHTUNG: Alle Ergebnisse der 1/2 Final Läufe werden gelöscht !",
            "ATTENTION: All results of the 1/2 final runs will be deleted !")
            ' achar holds the MsgBox result; it ends at 1 only if both prompts get OK, since
            ' Cancel on the first leaves 2 and skips the second prompt.
            achar = MsgBox(tmp, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Information")
            If achar = MsgBoxResult.Ok Then
                tmp = lang("Wollen Sie wirklich alle Ergebnisse der 1/2 Final Läufe löschen ?",
                "Do you really want to delete all results of the 1/2 final runs ?")
                achar = MsgBox(tmp, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Information")
            End If
            If achar = 1 Then
                With MyXML(dbindex)
                    ' limrows is -1 for an empty table, so nothing is cleared.
                    If .limrows > -1 Then
                        For i = 0 To .limrows
                            For f = 36 To 37
                                .data(i, f) = ""
                            Next f
                        Next i
                    End If
                End With
            End If
            ' The table is written back whether or not the user confirmed.
            WriteXML(dbindex)
        Catch ex As Exception
            LogError(Err, modname, "DeleteFinal2Entries")
            MsgBox("Error while deleting final 2 db entries", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Loads every row of table 31 into the per-relation arrays, including rider counts and run
    ''' numbers.
    ''' </summary>
    Private Sub CreateRelationList()
        Dim r, f As Integer
        Dim tmp As String
        Try
            tmp = ""
            iRelation = -1
            With MyXML(31)
                iRelation = .limrows
                For r = 0 To iRelation
                    mRelation(r) = .data(r, 1)
                    mClass(r) = .data(r, 2)
                    iRidersInF2(r) = getNumOfRidersInF2(r)
                    iRidersInF4(r) = getNumOfRidersInF4(r)
                    iRidersInMotos(r) = getNumOfRidersInMotos(r)
                    tmp = mClass(r) & ": "
                    For f = 1 To 2
                        ' Half-final run numbers come from columns 31 and 33 (f*2+29).
                        iRunF2(r, f) = CInt0(.data(r, ((f * 2) + 29)))
                        tmp = tmp & iRunF2(r, f) & "(" & .data(r, ((f * 2) + 30)) & "),"
                    Next f
                    For f = 1 To 4
                        ' F4 run numbers come from columns 23, 25, 27 and 29 (f*2+21).
                        iRunF4(r, f) = CInt0(.data(r, ((f * 2) + 21)))
                    Next f
                    ' A relation with any F4 riders is seeded from F4 placings; otherwise from
                    ' moto placings.
                    If iRidersInF4(r) > 0 Then
                        bResultsFromMotos(r) = False
                    Else
                        bResultsFromMotos(r) = True
                    End If
                Next r
            End With
        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends msg to rtfPreView, adds a line break when nl is True, and repaints at once.
    ''' </summary>
    Private Sub DebugInfo(ByVal msg As String, ByVal nl As Boolean)
        rtfPreView.Text = rtfPreView.Text & msg
        If nl Then rtfPreView.Text = rtfPreView.Text & vbNewLine
        rtfPreView.Update()
        rtfPreView.Refresh()
    End Sub

    ''' <summary>
    ''' For each relation with a first half-final run, walks its riders in seeding order and writes
    ''' their half-final run number to column 36 and a rank value to column 37.
    ''' </summary>
    Private Sub FindRidersInRace()
        Dim index, f, rinmoto, rinf2, rinf4 As Integer
        Dim innextrank As Boolean
        Dim achar, rank, tmp_run, tmp_rank As Integer
        Dim Next_Rank, NextRank As Boolean
        Try
            innextrank = False
            With MyXML(dbindex)
                For r = 0 To iRelation
                    If iRunF2(r, 1) > 0 Then
                        If bResultsFromMotos(r) Then
                            achar = 0
                            rank = 1
                            Next_Rank = False
                            rinmoto = getNumOfRidersInMotos(r)
                            rinf2 = getNumOfRidersInF2(r)
                            ' achar alternates between the two half-final runs in a serpentine,
                            ' raising rank at each turn; e.g. riders 1 to 4 go to run 1 rank 1,
                            ' run 2 rank 1, run 2 rank 2, run 1 rank 2.
                            For f = 1 To rinmoto
                                If achar <= 2 And Next_Rank = False Then achar += 1
                                If achar > 0 And Next_Rank = True Then achar -= 1
                                If achar = 3 Then
                                    achar = 2
                                    Next_Rank = True
                                    rank += 1
                                End If
                                If achar = 0 Then
                                    achar = 1
                                    Next_Rank = False
                                    rank += 1
                                End If
                                ' Rider f is the one in this relation whose moto placing (column
                                ' 25) equals f.
                                index = FindRiderInMoto(mRelation(r), f)
                                If index > -1 Then
                                    ' Only the first rinf2 riders get an assignment; the others
                                    ' keep whatever columns 36/37 held.
                                    If f <= rinf2 Then
                                        .data(index, 36) = iRunF2(r, achar)
                                        .data(index, 37) = rank
                                    End If
                                End If
                            Next f
                        Else
                            achar = 0
                            rank = 1
                            Next_Rank = False
                            tmp_run = 0
                            tmp_rank = 1
                            NextRank = False
                            rinf4 = getNumOfRidersInF4(r)
                            rinf2 = getNumOfRidersInF2(r)
                            ' Riders are first ordered across the four F4 runs with the tmp_run
                            ' serpentine and then dealt into the two half-final runs with achar;
                            ' e.g. rider 5 is place 2 of F4 run 4 and goes to half-final run 1
                            ' with rank 3.
                            For f = 1 To rinf4
                                If achar <= 2 And Next_Rank = False Then achar += 1
                                If achar > 0 And Next_Rank = True Then achar -= 1
                                If achar = 3 Then
                                    achar = 2
                                    Next_Rank = True
                                    rank += 1
                                End If
                                If achar = 0 Then
                                    achar = 1
                                    Next_Rank = False
                                    rank += 1
                                End If
                                If tmp_run <= 4 And NextRank = False Then
                                    tmp_run += 1
                                End If
                                If tmp_run > 0 And NextRank = True Then
                                    tmp_run -= 1
                                End If
                                If tmp_run = 5 Then
                                    tmp_run = 4
                                    NextRank = True
                                    tmp_rank += 1
                                End If
                                If tmp_run = 0 Then
                                    tmp_run = 1
                                    NextRank = False
                                    tmp_rank += 1
                                End If
                                ' Looks up the rider whose F4 run (column 32) and F4 place (column
                                ' 34) match.
                                index = FindRiderInFinal(iRunF4(r, tmp_run), tmp_rank)
                                If index > -1 Then
                                    If f <= rinf2 Then
                                        .data(index, 36) = iRunF2(r, achar)
                                        .data(index, 37) = rank
                                    End If
                                End If
                            Next f
                        End If
                    End If
                Next r
            End With
            ' Writes table 32, the same as dbindex, which the Load handler writes again
            ' afterwards.
            WriteXML(32)
        Catch ex As Exception
            LogError(Err, modname, "FindRidersInRace")
            MsgBox("Error while searching for riders in race", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first race row whose relation (column 16) equals rel and whose moto placing
    ''' (column 25) equals plc, or -1 if there is none.
    ''' </summary>
    Private Function FindRiderInMoto(ByVal rel As String, ByVal plc As Integer) As Integer
        Dim index = -1
        With MyXML(32)
            For a = 0 To .limrows
                If .data(a, 16) = rel And CInt0(.data(a, 25)) = plc Then
                    index = a
                    Exit For
                End If
            Next a
        End With
        Return index
    End Function

    ''' <summary>
    ''' Returns the first race row whose F4 run (column 32) equals run and whose F4 place (column
    ''' 34) equals plc, or -1 if there is none.
    ''' </summary>
    Private Function FindRiderInFinal(ByVal run As Integer, ByVal plc As Integer) As Integer
        Dim index = -1
        With MyXML(32)
            For a = 0 To .limrows
                If CInt0(.data(a, 32)) = run And CInt0(.data(a, 34)) = plc Then
                    index = a
                    Exit For
                End If
            Next a
        End With
        Return index
    End Function

    ''' <summary>
    ''' Each race row with a positive column 36 sets relation, class and relation index for run
    ''' index column 36 minus 200, e.g. 203 fills index 3; a later row for the same run overwrites
    ''' an earlier one.
    ''' </summary>
    Private Sub ActualizeRelationsPerRun()
        Dim i As Integer
        Dim tmp_runrow, run As Integer
        Try
            With MyXML(dbindex)
                For i = 0 To .limrows
                    tmp_runrow = CInt0(.data(i, 36))
                    If tmp_runrow > 0 Then
                        run = tmp_runrow - 200
                        mRelationOnRun(run) = .data(i, 16)
                        mClass(run) = .data(i, 17)
                        iRelationIdx(run) = GetRelationIdx(.data(i, 16))
                    End If
                Next i
            End With
        Catch ex As Exception
            LogError(Err, modname, "ActualizeRelationsPerRun")
            MsgBox("Error while actualizing relations per run", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first row of table 31 whose column 1 equals rel, or -1 if there is none.
    ''' </summary>
    Private Function GetRelationIdx(ByVal rel As String) As Integer
        Dim r As Integer
        Dim ridx As Integer = -1
        With MyXML(31)
            For r = 0 To .limrows
                If .data(r, 1) = rel Then
                    ridx = r
                    Exit For
                End If
            Next r
        End With
        Return ridx
    End Function

End Class
