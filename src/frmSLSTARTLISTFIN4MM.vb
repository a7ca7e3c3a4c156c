' Builds the start lists for the 1/4 final runs. On load it reads the relation table MyXML(31) and
' the rider table MyXML(32), and may clear each rider's 1/4 final run and slot columns. It then
' loads each relation's four run numbers and deals the qualified riders into those runs by moto
' place in a snake order, then saves the rider table. The form-level arrays filled by
' CreateRelationList carry that data to FindRidersInRace and to the hang-out print, so
' CreateRelationList has to run first. Two print paths fill the shared pri_ buffers before showing
' the print dialog: one lists every moto place as qualified or out, the other puts three runs on a
' page with eight start slots each.
Option Strict Off
Option Explicit On

Public Class frmSLSTARTLISTFIN4MM
    '
    ' frmSLSTARTLISTFIN4MM.frm: Startlist for 1/4 Finals based on Moto results
    '
    Dim dbindex As Integer = 32

    Dim formname As String = "frmSLSTARTLISTFIN4MM"
    Dim formtitle As String = "Startlisten 1/4 Finale"
    Dim dbtitle As String = "race.xml"
    '
    Dim modname As String = formname ' declares local error handling
    '
    Dim iRelation As Integer = -1
    ''' <summary>
    ''' These per-relation arrays are indexed by row number in MyXML(31), from 0 to iRelation. With
    ''' a bound of 999 they accept indices 0 to 999.
    ''' </summary>
    Dim mRelation(999) As String
    Dim iRelationIdx(999) As Integer
    Dim mClass(999) As String
    ''' <summary>
    ''' Indexed by run offset, meaning the 1/4 final run number minus 400, as filled by
    ''' ActualizeRelationsPerRun.
    ''' </summary>
    Dim mRelationOnRun(999) As String
    Dim iRidersInF4(999) As Integer
    Dim iRidersInMotos(999) As Integer
    ''' <summary>
    ''' The second index, 1 to 4, is the relation's 1/4 final run. Column 0 is never filled.
    ''' </summary>
    Dim iRun(999, 4) As Integer
    ''' <summary>
    ''' CreateRelationList sets this True for every relation. The hang-out list only formats a place
    ''' line when it is True.
    ''' </summary>
    Dim bResultsFromMotos(999) As Boolean
    '
    Private Sub frmSLSTARTLISTFIN4MM_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '
        ' Executes with Form load
        '
        SetMaxScreen(Me)
        InitLanguage()
        CreateDBFilenames()
        ' Both tables must be loaded before the steps below, which read and write them in a fixed
        ' order: clear the old assignments, build the relation list, assign riders, save.
        ReadXML(31)
        ReadXML(32)
        ' Clearing runs before assignment so that riders who no longer qualify do not keep an
        ' earlier run and slot.
        DeleteFinal4Entries()
        CreateRelationList()
        FindRidersInRace()
        WriteXML(32)
        '
    End Sub
    '
    Private Sub InitLanguage()
        '
        Me.Text = ShowTitle(lang("Startlisten 1/4 Finale", "Startlists 1/4 Final Runs"))
        lblTitle.Text = lang("1/4 FINAL STARTLISTEN", "1/4 FINAL STARTLISTS")
        langctl(btnPrintHangOut)
        langctl(btnPrintDetail)
        langctl(btnExit)
        langctl(btnRegisterResultsF4)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        '
    End Sub
    '
    Private Sub frmSLSTARTLISTFIN4MM_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        '
        ' Executes on form resizing
        '
        With rtfRuns
            ' Both text boxes follow the form's size and keep a 100-unit margin to its right and
            ' bottom edges.
            .Height = Me.Height - .Top - 100
        End With
        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With
        '
    End Sub
    '
    Private Sub btnRegisterResultsF4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegisterResultsF4.Click
        '
        ' Executes if the Register Results for the 1/4 Final Runs button is clicked
        '
        frmRESULTSFIN4MM.Show() ' show the next form
        ' The next form is shown before this one closes, so the user moves straight on to result
        ' entry.
        Me.Close() ' close this form
        '
    End Sub
    '
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        '
        ' Executes on exit
        '
        ExitForm() 'call exit function
        '
    End Sub
    '
    Private Sub ExitForm()
        '
        ' executes on pressing the exit button
        '
        Dim s1, s2 As String
        Dim answer As Integer
        '
        s1 = ""
        s2 = ""
        ' The two helpers fill s1 with the prompt and s2 with the caption that the message box
        ' shows.
        langexit_p(s1, lang("die 1/4 Final Startlisten", "the 1/4 final startlists"))
        langexit_t(s2, lang("1/4 Final Startlisten", "1/4 Final Startlists"))
        answer = MsgBox(s1, vbQuestion + vbYesNo, s2) ' jetzt werden diese Informationen ausgegeben.
        '
        If answer = vbYes Then Me.Close() ' jetzt schliessen wir das Programm. 
        '
    End Sub
    '
    Private Sub btnPrintDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintDetail.Click
        '
        ' Executes on print button
        '
        Call PrintList()
        '
    End Sub
    Private Sub btnPrintHangOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintHangOut.Click
        '
        ' Executes on print button
        '
        Call PrintListHangOut()
        '
    End Sub
    '
    Private Sub PrintListHangOut()
        '
        Dim sTitle As String
        Dim sDefault As String
        Dim sPrinter As String
        '
        On Error Resume Next
        '
        '
        pri_finalinfo_now = True ' Final Informations aushängen !
        ClearPrintBuffer()
        ' The buffer is cleared first so that no entries from an earlier print remain under the
        ' new pri_limit.
        CreatePrintPagesHangOut()
        sTitle = "Hier kommt die Überschrift" & vbNewLine & "_______"
        sDefault = Nothing
        sPrinter = sDefault
        ' The print document wraps ListView1 and the title. Its copy, preview and printer settings
        ' are taken from the dialog once that closes.
        Dim Doc As clsListviewPrint = New clsListviewPrint(ListView1, sTitle)
        Using frm = New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = sPrinter
            frm.Copies = 1
            frm.ShowDialog()
            ' Cancelling leaves the page buffers filled but prints nothing.
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            Doc.Copies = frm.Copies
            Doc.Preview = frm.Preview
            Doc.PrinterName = frm.PrinterName
            ' The landscape option button picks the orientation, and the align check box centres
            ' the list.
            Doc.Landscape = rbtQuer.Checked
            Doc.ListviewAlignCenter = chkAlign.Checked
            Doc.Print(Nothing) ' normal take frm.sPDFname
        End Using
        Application.DoEvents()
        '
    End Sub
    '
    Private Sub CreatePrintPagesHangOut()
        '
        Dim run As Integer
        Dim moto As Integer
        Dim sPrintline As String
        Dim sPrintline1 As String
        Dim sPrintline2 As String
        Dim bOut As Boolean
        Dim iRidersInMotos As Integer
        Dim iRidersInF4 As Integer
        Dim lin As Integer
        Dim sLine As String
        '
        Try
            '
            pri_mode = 34
            ' Event header data comes from the current row of MyXML(20): column 2 organisation,
            ' columns 1 and 4 the event line, columns 13 and 11 the officials.
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2) ' MyXMLName
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) & "     " & MyXML(20).data(MyXML(20).actrow, 4)
            sLine = "Rennleiter/Race Director: " & MyXML(20).data(MyXML(20).actrow, 13) & "  /  Chief Commisaire: " & MyXML(20).data(MyXML(20).actrow, 11) ' MyXMLName
            pri_officials = sLine
            pri_title = "STARTLISTE 1/4 FINAL LÄUFE - STARTERS LIST 1/4 FINAL RUNS"
            pri_csv = pri_organisation & ";" & vbCrLf
            pri_csv &= pri_title & ";" & vbCrLf
            ' pri_limit starts at -1 and is raised before each entry is written, so the first
            ' entry lands at index 0.
            pri_limit = -1
            pri_idx = 0
            bOut = True
            '
            StartProgressBar(0, iRelation + 1)
            With MyXML(32)
                For run = 0 To iRelation
                    ' A relation with no first 1/4 final run number produces no entry.
                    If iRun(run, 1) > 0 Then
                        pri_limit += 1
                        sLine = mRelation(run)
                        sPrintline = "" ' name
                        sPrintline1 = "" ' name
                        sPrintline2 = "" ' name
                        lin = 0
                        ' These locals hide the form fields of the same names and are recomputed
                        ' for each relation.
                        iRidersInMotos = getNumOfRidersInMotos(run)
                        iRidersInF4 = getNumOfRidersInF4(run)
                        '
                        For moto = 1 To iRidersInMotos
                            lin += 1
                            ' Places up to the 1/4 final count are marked "F4" and the rest "out".
                            ' For example, with 20 riders in the motos and 16 into the 1/4 finals,
                            ' places 1 to 16 get F4 and places 17 to 20 get out.
                            If bResultsFromMotos(run) Then
                                If moto <= iRidersInF4 Then
                                    sPrintline = fmtRiderOnMotoPlace(sLine, moto, "F4", 4)
                                Else
                                    sPrintline = fmtRiderOnMotoPlace(sLine, moto, "out", 4)
                                End If
                            End If
                            If lin >= 1 And lin <= 43 Then
                                sPrintline1 &= sPrintline
                            End If
                            If lin >= 44 And lin <= 86 Then
                                sPrintline2 &= sPrintline
                            End If
                        Next moto
                        ' 
                        pri_data(pri_limit) = sPrintline1
                        pri_class(pri_limit) = MyXML(31).data(run, 2)
                        '
                        If lin <= 43 Then
                            pri_datalines(pri_limit) = lin
                        Else
                            pri_datalines(pri_limit) = 43
                        End If
                        ' The break line is the 1/4 final rider count, marking where qualified
                        ' places end on the first entry. The continuation entry gets 0.
                        pri_breakline(pri_limit) = iRidersInF4
                        '
                        If lin > 43 Then 'continue with second row
                            ' The second column becomes its own buffer entry with the same class.
                            pri_limit += 1
                            pri_data(pri_limit) = sPrintline2
                            pri_class(pri_limit) = MyXML(31).data(run, 2)
                            If lin <= 86 Then
                                pri_datalines(pri_limit) = lin - 43
                            Else
                                pri_datalines(pri_limit) = 43
                            End If
                            pri_breakline(pri_limit) = 0
                        End If
                        '
                        Call SetProgressBar(run)
                    End If
                Next run
            End With
            StopProgressBar()
        Catch ex As Exception
            ' Errors are logged under the name CreatePrintPages, the same name the run-sheet
            ' builder uses.
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Sub PrintList()
        '
        Dim sTitle As String
        Dim sDefault As String
        Dim sPrinter As String
        '
        On Error Resume Next
        '
        ClearPrintBuffer()
        ' Run sheets are built from the run and slot columns already saved in MyXML(32) by
        ' FindRidersInRace.
        CreatePrintPages()
        sTitle = "Hier kommt die Überschrift" & vbNewLine & "_______"
        sDefault = Nothing
        sPrinter = sDefault
        Dim Doc As clsListviewPrint = New clsListviewPrint(ListView1, sTitle)
        Using frm = New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = sPrinter
            frm.Copies = 1
            frm.ShowDialog()
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            Doc.Copies = frm.Copies
            Doc.Preview = frm.Preview
            Doc.PrinterName = frm.PrinterName
            Doc.Landscape = rbtQuer.Checked
            Doc.ListviewAlignCenter = chkAlign.Checked
            Doc.Print(Nothing) ' normal take frm.sPDFname
        End Using
        Application.DoEvents()
        '
    End Sub
    '
    Private Sub CreatePrintPages()
        '
        ' Create pages for printing
        '
        Dim run As Integer
        Dim sClass As String
        Dim i As Integer
        Dim sHeat As String
        Dim sFinal As String
        Dim sFinale As String
        Dim sQFinal As String
        Dim sQualified As String
        Dim iFinals As Integer
        Dim sFinals As String
        Dim iRidersInF4 As Integer
        Dim iRidersInF2 As Integer
        Dim ircount As Integer
        '
        Try
            pri_mode = 35
            '
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2) ' MyXMLName
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) & "     " & MyXML(20).data(MyXML(20).actrow, 4)
            pri_officials = "Rennleiter/Race Director: " & MyXML(20).data(MyXML(20).actrow, 13) & "  /  Chief Commisaire: " & MyXML(20).data(MyXML(20).actrow, 11) ' MyXMLName
            pri_title = "STARTLISTE 1/4 FINAL LÄUFE - STARTERS LIST 1/4 FINAL RUNS"
            pri_csv = pri_organisation & ";" & vbCrLf
            pri_csv &= pri_title & ";" & vbCrLf
            pri_limit = 0
            pri_idx = 0
            ' Refreshes mRelationOnRun, mClass and iRelationIdx by run offset. mClass was indexed
            ' by relation row in CreateRelationList, and this call overwrites it before it is read
            ' below.
            Call ActualizeRelationsPerRun()
            With MyXML(32)
                pri_limit = -1
                ircount = 0
                ' The loop bound NumOfFin4Runs is read right after this call.
                Call getNumberOfFin4RunsDB()
                StartProgressBar(0, NumOfFin4Runs)
                ' Three runs go on each page. With 7 runs: page 0 holds 401 to 403, page 1 holds
                ' 404 to 406, and page 2 holds only 407 with its second and third columns blanked.
                For run = 1 To NumOfFin4Runs Step 3
                    Call SetProgressBar(run)
                    pri_limit += 1
                    Rem Erster der Serie
                    If run <= NumOfFin4Runs Then
                        sFinals = mRelationOnRun(run)
                        sClass = mClass(run)
                        sFinal = "" ' name
                        ' Each run has eight start slots, and the rider text of each slot is
                        ' appended in slot order.
                        For i = 1 To 8
                            sHeat = CStr(400 + run) & "/" & CStr(i)
                            sFinal &= findRiderInFin4(400 + run, i)
                        Next i
                        pri_class(pri_limit) = sClass
                        pri_run(pri_limit) = CStr(400 + run)
                        pri_data(pri_limit) = sFinal ' daten untereinander
                        pri_moto(pri_limit) = "Fin4"
                        iFinals = 4
                        '
                        ircount = ircount + 1
                        ' ircount counts 1 to 4 across consecutive runs and then restarts. For 7
                        ' runs the labels are 1, 2, 3, 4, 1, 2, 3. This assumes each relation's
                        ' four runs are numbered one after another.
                        sQFinal = CStr(ircount) & ". von 4 1/4 Final Läufe / " & CStr(ircount) & ". of 4 1/4 final runs"
                        If ircount = 4 Then ircount = 0
                        pri_motoruns(pri_limit) = sQFinal
                        '
                        iRidersInF4 = getNumOfRidersInF4(iRelationIdx(run))
                        iRidersInF2 = getNumOfRidersInF2(iRelationIdx(run))
                        sQualified = CStr(iRidersInF2) & " von " & CStr(iRidersInF4) & " Fahrer qualifizieren sich fürs Finale / " & CStr(iRidersInF2) & " of " & CStr(iRidersInF4) & " riders are qualified for the final runs"
                        pri_qualified(pri_limit) = sQualified
                    End If
                    Rem Zweiter der Serie
                    If run + 1 <= NumOfFin4Runs Then
                        sFinals = mRelationOnRun(run + 1)
                        sClass = mClass(run + 1)
                        sFinal = "" ' name
                        For i = 1 To 8
                            sHeat = CStr(400 + run + 1) & "/" & CStr(i)
                            sFinal &= findRiderInFin4(400 + run + 1, i)
                        Next i

                        pri_class1(pri_limit) = sClass
                        pri_run1(pri_limit) = CStr(400 + run + 1)
                        pri_data1(pri_limit) = sFinal ' daten untereinander
                        pri_moto1(pri_limit) = "Fin4"
                        iFinals = 4
                        '
                        ircount = ircount + 1
                        sQFinal = CStr(ircount) & ". von 4 1/4 Final Läufe / " & CStr(ircount) & ". of 4 1/4 final runs"
                        If ircount = 4 Then ircount = 0
                        pri_motoruns1(pri_limit) = sQFinal
                        '
                        iRidersInF4 = getNumOfRidersInF4(iRelationIdx(run + 1))
                        iRidersInF2 = getNumOfRidersInF2(iRelationIdx(run + 1))
                        sQualified = CStr(iRidersInF2) & " von " & CStr(iRidersInF4) & " Fahrer qualifizieren sich fürs Finale / " & CStr(iRidersInF2) & " of " & CStr(iRidersInF4) & " riders are qualified for the final runs"
                        pri_qualified1(pri_limit) = sQualified
                    Else
                        pri_class1(pri_limit) = ""
                        pri_run1(pri_limit) = ""
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""
                    End If
                    'Dritte Serie
                    If run + 2 <= NumOfFin4Runs Then
                        sFinals = mRelationOnRun(run + 2)
                        sClass = mClass(run + 2)
                        sFinale = "" ' name
                        For i = 1 To 8
                            sHeat = CStr(400 + run + 2) & "/" & CStr(i)
                            sFinale &= findRiderInFin4(400 + run + 2, i)
                        Next i

                        pri_class2(pri_limit) = sClass
                        pri_run2(pri_limit) = CStr(400 + run + 2)
                        pri_data2(pri_limit) = sFinale ' daten untereinander
                        pri_moto2(pri_limit) = "Fin4"
                        iFinals = 4
                        '
                        ircount = ircount + 1
                        sQFinal = CStr(ircount) & ". von 4 1/4 Final Läufe / " & CStr(ircount) & ". of 4 1/4 final runs"
                        If ircount = 4 Then ircount = 0
                        pri_motoruns2(pri_limit) = sQFinal
                        ' 
                        iRidersInF4 = getNumOfRidersInF4(iRelationIdx(run + 2))
                        iRidersInF2 = getNumOfRidersInF2(iRelationIdx(run + 2))
                        sQualified = CStr(iRidersInF2) & " von " & CStr(iRidersInF4) & " Fahrer qualifizieren sich fürs Finale / " & CStr(iRidersInF2) & " of " & CStr(iRidersInF4) & " riders are qualified for the final runs"
                        pri_qualified2(pri_limit) = sQualified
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
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer) ' call progressbar
        '
        On Error Resume Next
        '
        prgBar.Visible = True ' show progressbar 
        ' The range is set before Value is reset to 0. Under On Error Resume Next, a failing step
        ' is skipped and the rest still run.
        prgBar.Minimum = mi ' Mindestwert
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True
        prgBar.Value = 0
        '
    End Sub
    '
    Private Sub StopProgressBar()
        '
        On Error Resume Next
        '
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0
        '
    End Sub
    '
    Private Sub SetProgressBar(ByVal v As Integer) ' set progressbar
        '
        On Error Resume Next
        '
        Dim perc As Integer
        '
        prgBar.Value = v
        ' Percent is the value over the maximum. For example, value 3 with maximum 12 gives 25.
        perc = CInt(CDbl(v) / prgBar.Maximum * 100.0#)
        prgBarText.Text = "Please wait - " & perc & "% of calculation is done !"
        ' Update repaints the form during the long loops, so the text shows while the work goes
        ' on.
        Me.Update()
        '
    End Sub
    '
    Private Sub DeleteFinal4Entries()
        '
        ' Deleting riders from final 4
        '
        Dim run As Integer
        Dim plc As Integer
        Dim s As String
        Dim t As String
        Dim answer As Integer
        '
        Try
            '
            s = lang("ACHTUNG: Alle Ergebnisse der 1/4 Final Läufe werden gelöscht !", _
                     "ATTENTION: All results of the 1/4 final runs will be deleted !")
            t = "Information"
            ' Two OK/Cancel prompts must both be confirmed. A Cancel on the first prompt skips the
            ' second one, and the answer stays Cancel.
            answer = MsgBox(s, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, t)
            If answer = vbOK Then
                s = lang("Wollen Sie wirklich alle Ergebnisse der 1/4 Final Läufe löschen ?", _
                     "Do you really want to delete all results of the 1/4 final runs ?")
                answer = MsgBox(s, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, t)
            End If
            If answer = vbOK Then
                With MyXML(32)
                    If .limrows > -1 Then
                        ' Clears columns 32 and 33, the assigned 1/4 final run number and slot, on
                        ' every rider row.
                        For run = 0 To .limrows
                            For plc = 32 To 33
                                .data(run, plc) = ""
                            Next ' daten untereinander
                        Next
                    End If
                End With
            End If
            ' The table is saved even when the user cancels. FindRidersInRace later rewrites
            ' columns 32 and 33 for qualifying riders either way.
            WriteXML(32)
        Catch ex As Exception
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "DeleteFinal4Entries")
            MsgBox("Error while deleting final 4 db entries", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Sub CreateRelationList()
        '
        Dim run As Integer
        Dim sMotos As String
        Dim i As Integer
        '
        Try
            sMotos = ""
            iRelation = -1
            With MyXML(31)
                ' iRelation stays -1 when the relation table has no rows, so the loops below and
                ' in FindRidersInRace do nothing.
                iRelation = .limrows
                For run = 0 To iRelation
                    mRelation(run) = .data(run, 1) ' Use actual relation value for searching
                    mClass(run) = .data(run, 2) ' Use actual class for searching
                    iRidersInF4(run) = getNumOfRidersInF4(run)
                    iRidersInMotos(run) = getNumOfRidersInMotos(run)
                    sMotos = mClass(run) & ": "
                    For i = 1 To 4 ' from moto 1 to 4
                        ' Run numbers for runs 1 to 4 come from columns 23, 25, 27 and 29
                        ' (i*2+21). The debug line shows the neighbouring columns 24, 26, 28 and
                        ' 30 in brackets.
                        iRun(run, i) = CInt0(.data(run, i * 2 + 21)) ' from F4moto1 to F4moto4
                        sMotos &= iRun(run, i) & "(" & .data(run, i * 2 + 22) & "),"
                    Next i
                    bResultsFromMotos(run) = True ' set that we use motoresults to final 4
                    ' Each relation's class and run numbers are written to the preview box as a
                    ' progress trace.
                    Call DebugInfo(sMotos, True)
                Next run
            End With
        Catch ex As Exception
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Sub DebugInfo(ByVal msg As String, ByVal nl As Boolean)
        ' Appends to the preview text and repaints at once, so lines appear while the load is
        ' still running.
        rtfPreView.Text &= msg
        If nl Then rtfPreView.Text &= vbNewLine
        Me.rtfPreView.Update()
        Me.rtfPreView.Refresh()
    End Sub
    '
    Private Sub FindRidersInRace()
        '
        Dim run As Integer
        Dim i As Integer
        Dim ic As Integer
        Dim pos As Integer
        Dim inc As Boolean
        Dim idx As Integer
        Dim runmo As Integer
        Dim runf4 As Integer
        '
        Try
            inc = False
            With MyXML(32)
                For run = 0 To iRelation
                    ' Relations without a first run number are skipped, and their riders get no
                    ' assignment.
                    If iRun(run, 1) > 0 Then ' only when run 1 is available
                        pos = 0
                        idx = 1
                        inc = False
                        runmo = getNumOfRidersInMotos(run)
                        runf4 = getNumOfRidersInF4(run)
                        ' Riders are dealt over the four runs in a snake order. Places 1 to 4 go
                        ' to runs 1 to 4 as slot 1, places 5 to 8 to runs 4, 3, 2, 1 as slot 2,
                        ' and places 9 to 12 to runs 1 to 4 as slot 3. Each turn of direction
                        ' raises the slot index idx.
                        For i = 1 To runmo
                            If pos <= 4 And inc = False Then pos += 1
                            If pos >= 0 And inc = True Then pos -= 1
                            If pos = 5 Then
                                pos = 4
                                inc = True
                                idx += 1 ' next race index
                            End If
                            If pos = 0 Then
                                pos = 1
                                inc = False
                                idx += 1 ' next race index
                            End If
                            ' Looks up the rider row by relation and moto place. Places past the
                            ' 1/4 final count are walked through, but nothing is written for them.
                            ic = FindRider(mRelation(run), i)
                            If ic > -1 AndAlso i <= runf4 Then ' if pointer is still in the list
                                .data(ic, 32) = CStr(iRun(run, pos))
                                .data(ic, 33) = CStr(idx)
                            End If
                        Next
                    End If
                Next
            End With
            ' The assignments are saved here. Form load then calls WriteXML(32) once more.
            WriteXML(32)
        Catch ex As Exception
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "FindRidersInRace")
            MsgBox("Error while searching for riders in race", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Function FindRider(ByVal rel As String, ByVal plc As Integer) As Integer
        '
        ' Find the rider's index specific to actual relation and actual place
        '
        Dim ii As Integer = -1
        Dim i As Integer
        '
        With MyXML(32)
            ' Linear search that returns the first row with a matching relation in column 16 and
            ' place in column 25, or -1 if there is none.
            For i = 0 To .limrows
                If .data(i, 16) = rel And CInt0(.data(i, 25)) = plc Then
                    ii = i
                    Exit For
                End If
            Next i
        End With
        Return ii
        '
    End Function
    '
    Private Sub ActualizeRelationsPerRun()
        '
        Dim run As Integer
        Dim rnr As Integer
        Dim rnr0 As Integer
        '
        Try
            With MyXML(32)
                For run = 0 To .limrows
                    ' Only rows that have an assigned run number are used. For example, run 403
                    ' gives offset 3, which receives that rider's relation, class and relation
                    ' row. Later rows in the same run overwrite it with the same relation.
                    rnr = CInt0(.data(run, 32)) ' store actual run number
                    If rnr > 0 Then
                        rnr0 = rnr - 400
                        mRelationOnRun(rnr0) = .data(run, 16) ' take actual relation
                        mClass(rnr0) = .data(run, 17) ' take actual class
                        iRelationIdx(rnr0) = GetRelationIdx(.data(run, 16))
                    End If
                Next run
            End With
        Catch ex As Exception
            Dim errInfo As ErrObject = Err()
            LogError(errInfo, modname, "ActualizeRelationsPerRun")
            MsgBox("Error while actualizing relations per run", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        '
    End Sub
    '
    Private Function GetRelationIdx(ByVal rel As String) As Integer
        '
        Dim i As Integer
        Dim ire As Integer = -1
        '
        With MyXML(31)
            ' Returns the first relation row whose column 1 matches, or -1. A -1 is then passed on
            ' to the rider-count helpers.
            For i = 0 To .limrows
                If .data(i, 1) = rel Then ' check relation
                    ire = i
                    Exit For
                End If
            Next i
        End With
        Return ire
        '
    End Function
    '
End Class
