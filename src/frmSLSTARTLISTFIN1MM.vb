' Builds the start lists for the 1/1 final runs and assigns each rider a final run and a start
' position. On load it reads the relation table (31) and the rider result table (32), and
' optionally wipes the final columns 40–43. CreateRelationList then works out per relation which
' A, B or pseudo finals and which F2 runs exist. FindRidersInRace writes each rider's final run
' number and start position back into table 32, taken either from moto places or by snaking
' through the two F2 results. Two print paths read these results, and all steps share module-level
' arrays indexed either by relation row or by run number minus 100, so the Load order must be
' kept.
Option Explicit On

Public Class frmSLSTARTLISTFIN1MM

#Region "Declarations"

    ''' <summary>
    ''' Index 32 in MyXML is the rider result table this form edits; the form also reads table 31
    ''' (one row per relation) and table 20 (event header).
    ''' </summary>
    Dim dbindex As Integer = 32
    Dim formname As String = "frmSLSTARTLISTFIN1MM"
    Dim formtitle As String = "Startlisten 1/1 Finale"
    Dim dbtitle As String = "race.xml"
    Dim modname As String = formname

    ''' <summary>
    ''' Last valid relation row, copied from limrows of table 31, so relation loops run 0 To
    ''' iRelation; -1 makes those loops do nothing.
    ''' </summary>
    Dim iRelation As Integer = -1
    ''' <summary>
    ''' Indexed by relation row of table 31; the 999 bound allows relation rows 0 to 999.
    ''' </summary>
    Dim mRelation(999) As String
    ''' <summary>
    ''' Indexed by run number minus 100; holds the table 31 row of the relation that ran that final,
    ''' or -1 from GetRelationIdx.
    ''' </summary>
    Dim iRelationIdx(999) As Integer
    Dim mClass(999) As String
    ''' <summary>
    ''' These three arrays are indexed by final run number minus 100 (run 103 goes to index 3) and
    ''' are filled only by ActualizeRelationsPerRun.
    ''' </summary>
    Dim mRelationOnRun(999) As String
    Dim mClassOnRun(999) As String
    Dim mRunTypeOnRun(999) As String

    Dim iRidersInF1(999) As Integer
    Dim iRidersInF2(999) As Integer
    Dim iRidersInMotos(999) As Integer
    ''' <summary>
    ''' Slot 2 of iRunF1 holds the A final run number and slot 1 the B or pseudo final run number, 0
    ''' when absent; iRunF2 slots 1 and 2 hold the two F2 run numbers.
    ''' </summary>
    Dim iRunF1(999, 2) As Integer
    Dim iRunF2(999, 2) As Integer
    ''' <summary>
    ''' Mirrors the iRunF1 slots: slot 2 is "a" or "", slot 1 is "b" or "p" when such a final
    ''' exists.
    ''' </summary>
    Dim mRunType(999, 2) As String

    ''' <summary>
    ''' True when the relation has no F2 riders, so final placement is taken from moto places
    ''' instead of F2 results.
    ''' </summary>
    Dim bResultsFromMotos(999) As Boolean

#End Region

#Region "Form specials"

    ''' <summary>
    ''' Order matters: table 31 must be loaded before CreateRelationList reads it, the wipe of
    ''' columns 40–43 must come before FindRidersInRace rewrites them, and FindRidersInRace needs
    ''' the arrays CreateRelationList fills.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN1MM_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetMaxScreen(Me)
        InitLanguage()
        CreateDBFilenames()
        ReadXML(31)

        ReadXML(dbindex)

        ' If the user cancels here, old final assignments stay and FindRidersInRace only
        ' overwrites rows it finds.
        DeleteFinal1Entries() ' danger

        CreateRelationList()
        FindRidersInRace()

        ' Saves table 32 once more; DeleteFinal1Entries and FindRidersInRace have each written it
        ' already.
        WriteXML(dbindex)

    End Sub
    Private Sub InitLanguage()

        ' Each lang call takes the German text first and the English text second.
        Me.Text = ShowTitle(lang("Startlisten Finale", "Startlists Final Runs"))
        Me.lblTitle.Text = lang("FINAL STARTLISTEN", "FINAL STARTLISTS")


        langctl(btnPrintHangOut)
        langctl(btnPrintDetail)
        langctl(btnExit)
        langctl(btnRegisterResultsF1)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
    End Sub
    ''' <summary>
    ''' Stretches rtfRuns in height and rtfPreView in both directions, leaving a 100-pixel margin to
    ''' the form's right and bottom edge.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN1MM_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        With Me.rtfRuns
            .Height = Me.Height - .Top - 100
        End With
        With Me.rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With

    End Sub
    ''' <summary>
    ''' Hands over to the result entry form for the finals and closes this list form.
    ''' </summary>
    Private Sub btnRegisterResultsF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterResultsF1.Click
        frmRESULTSFIN1MM.Show()
        Me.Close()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub
    Private Sub ExitForm()
        Dim antwort As Integer

        Dim msg As String = ""
        Dim tit As String = ""

        langexit_p(msg, lang("die Final Startlisten", "the final startlists"))
        langexit_t(tit, lang("Final Startlisten", "Final Startlists"))

        ' Style 36 is the question icon (32) plus Yes/No buttons (4); return value 6 is Yes, so
        ' only Yes closes the form.
        antwort = CInt(MsgBox(msg, 36, tit))

        If antwort = 6 Then
            Me.Close()
        End If

    End Sub
    Private Sub btnPrintDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDetail.Click
        PrintList()
    End Sub
    Private Sub btnPrintHangOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintHangOut.Click
        PrintListHangOut()
    End Sub
    Private Sub PrintListHangOut()
        ' With On Error Resume Next, any runtime error here is skipped and the next statement
        ' runs; page building has its own Try block.
        On Error Resume Next

        Call ClearPrintBuffer()

        Call CreatePrintPagesHangOut()

        ' Only this hang-out print path sets pri_finalinfo_now; PrintList leaves it as it is.
        pri_finalinfo_now = True

        Dim objPrint As clsListviewPrint
        Dim objPrintText As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim prname As String = Nothing

        ' The printer object wraps ListView1 with a fixed caption text; the page content comes
        ' from the pri_* buffers filled just before.
        objPrint = New clsListviewPrint(Me.ListView1, objPrintText)

        Using frm As New frmPRINTSTART
            ' Übergabeparameter auffüllen
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = prname
            frm.Copies = 1
            frm.ShowDialog()
            ' Abbruch ?
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            objPrint.Copies = frm.Copies
            objPrint.Preview = frm.Preview
            objPrint.PrinterName = frm.PrinterName
            ' Landscape follows the rbtQuer radio button and centring of the list follows
            ' chkAlign.
            objPrint.Landscape = rbtQuer.Checked
            objPrint.ListviewAlignCenter = chkAlign.Checked
            objPrint.Print(Nothing)
        End Using
        Application.DoEvents()

    End Sub
    Private Sub CreatePrintPagesHangOut()

        Dim w As Integer
        Dim j As Integer
        Dim rel As String
        Dim dbr As String
        Dim lin1 As String
        Dim lin2 As String
        Dim temp As String
        Dim onmoto As Boolean

        Dim rid As Integer  ' number of riders lines in first MM
        Dim tra As Integer  ' number of training racers
        Dim nor As Integer  ' normal racer running

        Dim pla As Integer
        Dim pla1 As String
        Dim startline As Integer
        Dim ctrln As Integer ' counter run numbers in first MM
        Dim f As Integer
        Dim racenum As Integer
        Dim cts As Integer
        Dim toggle As Boolean

        Dim actpla2 As Integer  ' last place number printed from F1 into the second column - needed for F2 print

        Dim relnum As Integer

        Dim op As Integer
        Dim runtyp As String

        Dim mess As String

        Try

            ' Mode 34 marks this per-class hang-out layout; CreatePrintPages uses 35.
            pri_mode = 34
            ' The header comes from the current row of table 20: column 2 is the organisation,
            ' columns 1 and 4 form the date line, and columns 13 and 11 are named as race director
            ' and chief commissaire.
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                pri_officials = "Rennleiter/Race Director: "
                pri_officials = pri_officials & .data(.actrow, 13) & "  /  Chief Commisaire: "
                pri_officials = pri_officials & .data(.actrow, 11)
            End With

            pri_csv = pri_organisation & ";" & vbCrLf
            pri_csv = pri_csv & pri_title & ";" & vbCrLf

            ' Starts at -1 because each relation increments it before writing, so the first entry
            ' lands at index 0.
            pri_limit = -1  ' first line number in pri_data() array in this case always 0
            pri_idx = 0     ' line number in this case always 0

            pri_title = "STARTLISTE FINAL LÄUFE - STARTERS LIST FINAL RUNS"

            onmoto = True

            ' One progress step per relation, so the range is 0 to iRelation + 1.
            StartProgressBar(0, iRelation + 1)

            With MyXML(dbindex)
                For w = 0 To iRelation

                    ' Starts at -1 and rises once per A-final line, so after 12 A finalists it
                    ' holds 11.
                    pri_fatline(0) = -1 ' line counter within a class of info lines for the same class
                    lin1 = ""
                    dbr = ""
                    lin2 = ""
                    startline = 0
                    cts = 0
                    f = 1
                    toggle = False

                    ' Moto-based classes list every moto place. With an A final, the first rid
                    ' places are labelled F1A and the rest F1B; without one, all places are
                    ' labelled F1P.
                    If bResultsFromMotos(w) Then

                        If mRunType(w, 2) = "a" Then
                            j = getNumOfRidersInMotos(w)
                            rid = getNumOfRidersInF1A(w)
                            pla1 = mRelation(w)
                            startline = 0
                            For pla = 1 To j
                                startline += 1
                                If pla <= rid Then
                                    lin1 = fmtRiderOnMotoPlace(pla1, pla, "F1A", 1)
                                    pri_fatline(0) += 1
                                Else
                                    lin1 = fmtRiderOnMotoPlace(pla1, pla, "F1B", 1)
                                End If
                                If (startline >= 1) And (startline <= 43) Then
                                    dbr = dbr & lin1
                                End If
                                If (startline >= 44) And (startline <= 86) Then
                                    lin2 = lin2 & lin1
                                End If
                                ' Trace of every formatted line in rtfRuns for checking the output
                                ' on screen.
                                rtfRuns.Text = rtfRuns.Text & iRunF1(w, relnum) & ", " & ctrln & ": "
                                rtfRuns.Text = rtfRuns.Text & lin1
                            Next pla
                            ' After the loop, rid is replaced by the F1 rider count, which is what
                            ' pri_breakline receives.
                            rid = getNumOfRidersInF1(w)
                        Else
                            j = getNumOfRidersInMotos(w)
                            rid = getNumOfRidersInF1P(w)
                            pla1 = mRelation(w)
                            startline = 0
                            For pla = 1 To j
                                startline += 1
                                lin1 = fmtRiderOnMotoPlace(pla1, pla, "F1P", 1)
                                If (startline >= 1) And (startline <= 43) Then
                                    dbr = dbr & lin1
                                End If
                                If (startline >= 44) And (startline <= 86) Then
                                    lin2 = lin2 & lin1
                                End If
                                rtfRuns.Text = rtfRuns.Text & iRunF1(w, relnum) & ", " & ctrln & ": "
                                rtfRuns.Text = rtfRuns.Text & lin1
                            Next pla

                        End If

                    Else
                        ' getNumOfRidersInF2(relnum) + getNumOfRidersInF1A(relnum) + getNumOfRidersInF1B(relnum) + _
                        '       getNumOfRidersF1P(relnum) = getNumOfRidersInF1(relnum) = getNumOfRidersInMotos(relnum)
                        j = getNumOfRidersInF2(w)
                        rid = getNumOfRidersInF1(w)   ' Number of riders in Motos and in Finale !
                        tra = getNumOfRidersInF1A(w)
                        nor = getNumOfRidersInF1B(w)
                        ' cts (F2 run slot) and f (F2 place) follow the same snake walk as
                        ' FindRidersInRace. For pla 1 to 8 this gives slot/place 1/1, 2/1, 2/2,
                        ' 1/2, 1/3, 2/3, 2/4, 1/4, so the two F2 runs interleave.
                        For pla = 1 To j
                            startline += 1
                            ' Counting up until cts reaches 3, which folds back to 2 and flips the
                            ' direction; counting down until 0, which folds back to 1. Each fold
                            ' advances the place f.
                            If (cts <= 2) And (toggle = False) Then
                                cts += 1
                            End If
                            If (cts >= 1) And toggle = True Then
                                cts -= 1
                            End If
                            If (cts = 3) Then
                                cts = 2
                                f += 1
                                toggle = True
                            End If
                            If (cts = 0) Then
                                cts = 1
                                f += 1
                                toggle = False
                            End If

                            ' Labels go by position: the first tra riders are F1A, the next nor
                            ' are F1B, and the rest "out". With tra 12 and nor 8, positions 13–20
                            ' are F1B and 21 onward are out.
                            If pla <= tra Then
                                lin1 = fmtRiderOnFin2Place(CStr(iRunF2(w, cts)), f, "F1A", "a")
                            End If
                            If pla > tra And pla <= (tra + nor) Then
                                lin1 = fmtRiderOnFin2Place(CStr(iRunF2(w, cts)), f, "F1B", "b")
                            End If
                            If pla > (tra + nor) Then
                                lin1 = fmtRiderOnFin2Place(CStr(iRunF2(w, cts)), f, "out", "p")
                            End If
                            ' Trace of position, run slot and place in rtfPreView, to compare with
                            ' the assignment made by FindRidersInRace.
                            rtfPreView.Text = rtfPreView.Text & pla & "," & cts & "," & f & vbCrLf

                            If (startline >= 1) And (startline <= 43) Then
                                dbr = dbr & lin1
                            End If
                            If (startline >= 44) And (startline <= 86) Then
                                lin2 = lin2 & lin1
                            End If

                            rtfRuns.Text = rtfRuns.Text & iRunF1(w, relnum) & ", " & ctrln & ": "
                            rtfRuns.Text = rtfRuns.Text & lin1

                        Next pla
                    End If

                    ' Every relation gets a first entry; with no riders it is empty with a line
                    ' count of 0.
                    pri_limit += 1
                    pri_data(pri_limit) = dbr
                    pri_class(pri_limit) = mClass(w)

                    ' The line count of the first entry is capped at 43, matching the dbr split
                    ' above.
                    If startline <= 43 Then
                        pri_datalines(pri_limit) = startline
                    Else
                        pri_datalines(pri_limit) = 43
                    End If
                    pri_breakline(pri_limit) = rid
                    ' A second entry is added only when more than 43 lines exist; it holds the
                    ' remainder up to 43 lines and a breakline of 0.
                    If startline > 43 Then
                        pri_limit += 1
                        pri_data(pri_limit) = lin2
                        pri_class(pri_limit) = mClass(w)
                        If startline <= 86 Then
                            pri_datalines(pri_limit) = startline - 43 ' remaining lines
                        Else
                            pri_datalines(pri_limit) = 43
                        End If
                        pri_breakline(pri_limit) = 0
                    End If

                    SetProgressBar(w)

                Next w  ' All classes

            End With

            StopProgressBar()

        Catch ex As Exception
            Call LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Same dialog flow as PrintListHangOut, but it fills the buffer with the three-runs-per-line
    ''' layout of CreatePrintPages.
    ''' </summary>
    Private Sub PrintList()
        ' Runtime errors in this routine are skipped by On Error Resume Next; CreatePrintPages
        ' reports its own errors.
        On Error Resume Next

        Call ClearPrintBuffer()

        Call CreatePrintPages()

        Dim objPrint As clsListviewPrint
        Dim objPrintText As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim prname As String = Nothing

        objPrint = New clsListviewPrint(Me.ListView1, objPrintText)

        Using frm As New frmPRINTSTART
            ' Übergabeparameter auffüllen
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = prname
            frm.Copies = 1
            frm.ShowDialog()
            ' Abbruch ?
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            objPrint.Copies = frm.Copies
            objPrint.Preview = frm.Preview
            objPrint.PrinterName = frm.PrinterName
            objPrint.Landscape = rbtQuer.Checked
            objPrint.ListviewAlignCenter = chkAlign.Checked
            objPrint.Print(Nothing)
        End Using
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Builds one print line for each three consecutive final runs. The columns pri_*, pri_*1 and
    ''' pri_*2 hold run 100+run, 100+run+1 and 100+run+2, and each one lists the rider text for
    ''' start positions 1 to 8.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim i As Integer
        Dim cls As String

        Dim row As Integer
        Dim idx As Integer
        Dim limr As Integer

        Dim part1 As String
        Dim part2 As String
        Dim part3 As String
        Dim part4 As String

        Dim startnr As String
        Dim hlptxt As String
        Dim run As Integer
        Dim dline As String
        Dim rel As String
        Dim moto As String
        Dim runtyp As String

        Try

            pri_mode = 35
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                pri_officials = "Rennleiter/Race Director: "
                pri_officials = pri_officials & .data(.actrow, 13) & "  /  Chief Commisaire: "
                pri_officials = pri_officials & .data(.actrow, 11)
            End With

            pri_csv = pri_organisation & ";" & vbCrLf
            pri_csv = pri_csv & pri_title & ";" & vbCrLf

            ' Set to 0 here but reset to -1 before the loop, which increments first, so the first
            ' line is index 0.
            pri_limit = 0  ' first line number in pri_data() array
            pri_idx = 0     ' line number

            pri_title = "STARTLISTE FINAL LÄUFE - STARTERS LIST FINAL RUNS"

            ' Must run before the loop, because mRelationOnRun, mClassOnRun and mRunTypeOnRun
            ' are filled by run offset only here.
            Call ActualizeRelationsPerRun()

            With MyXML(dbindex)

                pri_limit = -1

                idx = 0

                ' NumOfFin1Runs is read after this call and sets both the progress range and the
                ' last run offset.
                getNumberOfFin1RunsDB()
                StartProgressBar(0, NumOfFin1Runs)

                ' Step 3 groups offsets into lines. With NumOfFin1Runs 7 this gives lines for runs
                ' 101/102/103 and 104/105/106, then a line with 107 and two empty columns.
                For run = 1 To NumOfFin1Runs Step 3

                    Call SetProgressBar(run)

                    pri_limit += 1 ' line number

                    If run <= NumOfFin1Runs Then
                        rel = mRelationOnRun(run)
                        cls = mClassOnRun(run)
                        dline = ""
                        ' Eight start positions per final run; the text findRiderInFin1 returns
                        ' for each position is concatenated into one data string.
                        For i = 1 To 8
                            startnr = CStr(100 + run) & "/" & CStr(i)
                            dline &= findRiderInFin1(100 + run, i)
                        Next i
                        pri_class(pri_limit) = cls
                        pri_run(pri_limit) = CStr(100 + run)
                        pri_data(pri_limit) = dline
                        pri_moto(pri_limit) = "Fin1"
                        idx += 1

                        hlptxt = ""
                        ' The run type collected by ActualizeRelationsPerRun picks the bilingual
                        ' heading; any other value leaves the heading empty.
                        runtyp = mRunTypeOnRun(run)
                        If runtyp = "p" Then
                            hlptxt = "Pseudo Finale / Psoudo final run"
                        End If
                        If runtyp = "a" Then
                            hlptxt = "A - Finale / A final run"
                        End If
                        If runtyp = "b" Then
                            hlptxt = "B - Finale / B final run"
                        End If
                        pri_motoruns(pri_limit) = hlptxt

                        hlptxt = ""
                        pri_qualified(pri_limit) = hlptxt

                    End If

                    ' The second column is filled only if this run exists; otherwise all of its
                    ' fields are set to empty strings so the line prints with a blank column.
                    If (run + 1) <= NumOfFin1Runs Then
                        rel = mRelationOnRun(run + 1)
                        cls = mClassOnRun(run + 1)
                        dline = ""
                        For i = 1 To 8
                            startnr = CStr(100 + run + 1) & "/" & CStr(i)
                            dline &= findRiderInFin1(100 + run + 1, i)
                        Next i
                        pri_class1(pri_limit) = cls
                        pri_run1(pri_limit) = CStr(100 + run + 1)
                        pri_data1(pri_limit) = dline
                        pri_moto1(pri_limit) = "Fin1"

                        hlptxt = ""
                        runtyp = mRunTypeOnRun(run + 1)
                        If runtyp = "p" Then
                            hlptxt = "Pseudo Finale / Psoudo final run"
                        End If
                        If runtyp = "a" Then
                            hlptxt = "A - Finale / A final run"
                        End If
                        If runtyp = "b" Then
                            hlptxt = "B - Finale / B final run"
                        End If
                        pri_motoruns1(pri_limit) = hlptxt

                        hlptxt = ""
                        pri_qualified1(pri_limit) = hlptxt

                    Else
                        pri_class1(pri_limit) = ""
                        pri_run1(pri_limit) = ""
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""

                    End If

                    ' The third column is handled like the second, blanked when run + 2 is past
                    ' the last final run.
                    If (run + 2) <= NumOfFin1Runs Then
                        rel = mRelationOnRun(run + 2)
                        cls = mClassOnRun(run + 2)
                        dline = ""
                        For i = 1 To 8
                            startnr = CStr(100 + run + 2) & "/" & CStr(i)
                            dline &= findRiderInFin1(100 + run + 2, i)
                        Next i
                        pri_class2(pri_limit) = cls
                        pri_run2(pri_limit) = CStr(100 + run + 2)
                        pri_data2(pri_limit) = dline
                        pri_moto2(pri_limit) = "Fin1"

                        hlptxt = ""
                        runtyp = mRunTypeOnRun(run + 2)
                        If runtyp = "p" Then
                            hlptxt = "Pseudo Finale / Psoudo final run"
                        End If
                        If runtyp = "a" Then
                            hlptxt = "A - Finale / A final run"
                        End If
                        If runtyp = "b" Then
                            hlptxt = "B - Finale / B final run"
                        End If
                        pri_motoruns2(pri_limit) = hlptxt

                        hlptxt = ""
                        pri_qualified2(pri_limit) = hlptxt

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
            Call LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the bar and its text, sets the range mi..ma and resets the value to 0 before a long
    ''' loop.
    ''' </summary>
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
        On Error Resume Next

        With Me.prgBar
            .Visible = True
            .Minimum = mi
            .Maximum = ma
            .Visible = True
            prgBarText.Visible = True
            .Value = 0
        End With

    End Sub
    Private Sub StopProgressBar()
        On Error Resume Next

        With Me.prgBar
            .Visible = False
            prgBarText.Visible = False
            .Value = 0
        End With

    End Sub
    ''' <summary>
    ''' The percentage is v divided by Maximum times 100, rounded by CInt; for example v 4 of
    ''' Maximum 12 gives 33%. Update repaints the form while the loop runs, and On Error Resume Next
    ''' skips any error raised in here.
    ''' </summary>
    Private Sub SetProgressBar(ByVal v As Integer)
        On Error Resume Next

        Dim perc As Integer
        With Me.prgBar
            .Value = v
            perc = CInt((CDbl(v) / CDbl(prgBar.Maximum)) * 100)
            prgBarText.Text = "Please wait - " & CStr(perc) & "% of calculation is done !"
        End With
        Update()

    End Sub

    ''' <summary>
    ''' Clears columns 40–43 (pseudo, B and A run numbers and start position) in every rider row,
    ''' only after two confirmations.
    ''' </summary>
    Private Sub DeleteFinal1Entries()

        Dim w As Integer
        Dim k As Integer
        Dim antwort As Integer

        Dim msg As String
        Dim tit As String

        Try

            msg = lang("ACHTUNG: Alle Ergebnisse der Final Läufe werden gelöscht !", "ATTENTION: All results of the final runs will be deleted !")
            tit = "Information"

            ' Style 17 is the critical icon (16) plus OK/Cancel (1). Cancel returns 2, which skips
            ' the second question and leaves antwort at 2, so nothing is deleted.
            antwort = CInt(MsgBox(msg, 17, tit))

            If antwort <> 2 Then
                msg = lang("Wollen Sie wirklich alle Ergebnisse der 1/1 Final Läufe löschen ?", "Do you really want to delete all results of the 1/1 final runs ?")
                ' Style 33 is the question icon (32) plus OK/Cancel; only OK, returning 1, leads
                ' to the deletion.
                antwort = CInt(MsgBox(msg, 33, tit))
            End If

            If antwort = 1 Then

                With MyXML(dbindex)

                    ' limrows -1 means the table has no rows, so the loop is skipped.
                    If .limrows > -1 Then

                        For w = 0 To .limrows
                            ' Columns 40 to 43 are exactly the four fields FindRidersInRace writes
                            ' afterwards.
                            For k = 40 To 43

                                .data(w, k) = ""  ' delete all info
                            Next k
                        Next w

                    End If
                End With

            End If

            ' Writes the table whether or not the user confirmed.
            WriteXML(dbindex)

        Catch ex As Exception
            Call LogError(Err, modname, "DeleteFinal1Entries")
            MsgBox("Error while deleting final 1 db entries", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Copies each relation row of table 31 into the relation arrays, together with rider counts,
    ''' final run numbers and the choice of assignment source.
    ''' </summary>
    Private Sub CreateRelationList()
        Dim w As Integer
        Dim r As Integer

        Dim str As String

        Try

            str = ""
            iRelation = -1

            With MyXML(31)
                ' Uses limrows directly, so relation index w always equals its row in table 31.
                iRelation = .limrows
                For w = 0 To iRelation
                    mRelation(w) = .data(w, 1)
                    mClass(w) = .data(w, 2)
                    iRidersInF1(w) = getNumOfRidersInF1(w)
                    iRidersInF2(w) = getNumOfRidersInF2(w)
                    iRidersInMotos(w) = getNumOfRidersInMotos(w)
                    str = mClass(w) & ": "

                    ' CInt0 of column 35 above 0 means an A final run number is stored for this
                    ' relation.
                    If CInt0(.data(w, 35)) > 0 Then ' A-Final was run in MotoMix
                        iRunF1(w, 2) = CInt0(.data(w, 35))  ' Run number of the F1A
                        mRunType(w, 2) = "a"
                    Else
                        iRunF1(w, 2) = 0
                        mRunType(w, 2) = ""
                    End If
                    ' Columns 37 (B) and 39 (pseudo) both write slot 1; pseudo is checked second
                    ' and wins if both are set. When neither is set, slot 1 is not touched here.
                    If CInt0(.data(w, 37)) > 0 Then ' B-Final was run in MotoMix
                        iRunF1(w, 1) = CInt0(.data(w, 37))  ' Run number of the F1B
                        mRunType(w, 1) = "b"
                    End If
                    If CInt0(.data(w, 39)) > 0 Then ' Pseudo final was run in MotoMix
                        iRunF1(w, 1) = CInt0(.data(w, 39))  ' Run number of the F1P - Pseudo Final
                        mRunType(w, 1) = "p"
                    End If

                    For r = 1 To 2
                        ' 2 * r + 29 picks column 31 for r = 1 and column 33 for r = 2.
                        iRunF2(w, r) = CInt0(.data(w, 2 * r + 29)) ' Add second class finals F2 if existing
                    Next r
                    ' The F2 rider count decides whether FindRidersInRace places riders by moto
                    ' place or by F2 result.
                    If iRidersInF2(w) > 0 Then
                        bResultsFromMotos(w) = False
                    Else
                        bResultsFromMotos(w) = True
                    End If
                Next w

            End With
        Catch ex As Exception
            Call LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Appends a message to rtfPreView, optionally followed by a line break, and forces an
    ''' immediate repaint so it shows during long loops.
    ''' </summary>
    Private Sub DebugInfo(ByVal msg As String, ByVal nl As Boolean)
        rtfPreView.Text = rtfPreView.Text & msg
        If nl Then
            rtfPreView.Text = rtfPreView.Text & vbCrLf
        End If
        rtfPreView.Update()
        rtfPreView.Refresh()
    End Sub
    ''' <summary>
    ''' For every relation with an F1 run, it finds each rider's row in table 32 and writes the run
    ''' number into column 40 (pseudo), 41 (B) or 42 (A), clearing the other two. It writes the
    ''' start position within that final into column 43, then saves the table.
    ''' </summary>
    Private Sub FindRidersInRace()

        Dim w As Integer ' counts relations
        Dim i As Integer ' counts riders
        Dim y As Integer ' Line number of the rider in the .data(,) array

        Dim F1P As Integer  ' number of riders in Final 1 P
        Dim F1A As Integer ' number of riders in Final 1 A
        Dim F1B As Integer ' number F1B (riders in M1)
        Dim F2 As Integer  ' number of riders in Final 2
        Dim F1 As Integer  ' number of riders in Final 1

        Dim min As Integer
        Dim maxi As Integer

        Dim row As Integer
        Dim idx As Integer
        Dim limr As Integer

        Dim pls As Integer
        Dim run As Integer

        Dim cell As Integer
        Dim toggle As Boolean

        Dim str As String

        Dim race As Boolean

        Try

            With MyXML(dbindex)

                For w = 0 To iRelation                                 ' all relations in this race

                    ' Classes with an A final (slot 2) or a B or pseudo final (slot 1) are processed.
                    If iRunF1(w, 1) > 0 Or iRunF1(w, 2) > 0 Then ' class has run a F1 run - resultlines for riders are present

                        ' Moto-based path: the rider with moto place i gets start position i in
                        ' the pseudo or A final.
                        If bResultsFromMotos(w) Then  '  this class has no F2 - F1 results from MM

                            ' first search for pseudo-Final - runtype 'p'
                            If mRunType(w, 1) = "p" Then  ' pseudo-Final was run
                                F1P = getNumOfRidersInF1P(w)
                                For i = 1 To F1P
                                    ' Returns the table 32 row of the rider at moto place i in
                                    ' this relation, or -1, in which case the rider is skipped.
                                    y = FindRiderInMoto(mRelation(w), i)  ' name consists of 2 parts, while search crashes ?!
                                    If y > -1 Then ' Rider was found in resultlines

                                        .data(y, 40) = CStr(iRunF1(w, 1))  ' save run number
                                        .data(y, 41) = ""
                                        .data(y, 42) = ""
                                        .data(y, 43) = CStr(i)

                                        rtfPreView.Text = rtfPreView.Text & .data(y, 40) & "/" & .data(y, 43) & ":" & .data(y, 1) & " " & .data(y, 2) & vbCrLf

                                    End If
                                Next i

                            End If

                            ' A final: moto places 1 to F1A become start positions 1 to F1A.
                            If mRunType(w, 2) = "a" Then
                                F1A = getNumOfRidersInF1A(w)
                                maxi = F1A
                                For i = 1 To F1A
                                    y = FindRiderInMoto(mRelation(w), i)  ' name consists of 2 parts, while search crashes ?!
                                    If y > -1 Then ' Rider was found in resultlines
                                        If i <= maxi Then
                                            .data(y, 40) = ""
                                            .data(y, 41) = ""
                                            .data(y, 42) = CStr(iRunF1(w, 2))  ' save run number
                                            .data(y, 43) = CStr(i)

                                            rtfPreView.Text = rtfPreView.Text & .data(y, 41) & "/" & .data(y, 43) & ":" & .data(y, 1) & " " & .data(y, 2) & vbCrLf

                                        End If
                                    End If
                                Next i
                            End If

                            If mRunType(w, 1) = "b" Then
                                F1B = getNumOfRidersInF1B(w)  '  number of riders in B final
                                maxi = F1A + F1B
                                ' B final: moto places after the A finalists map to start
                                ' positions from 1. F1A is the value the A branch last assigned;
                                ' with 12 and 8, place 13 gives position 1 and place 20 gives
                                ' position 8.
                                For i = F1A + 1 To F1A + F1B
                                    y = FindRiderInMoto(mRelation(w), i) ' name consists of 2 parts, while search crashes ?!
                                    If y > -1 Then ' Rider was found in resultlines
                                        If i <= maxi Then
                                            .data(y, 40) = ""
                                            .data(y, 41) = CStr(iRunF1(w, 1))  ' save run number
                                            .data(y, 42) = ""
                                            .data(y, 43) = CStr(i - F1A)

                                            rtfPreView.Text = rtfPreView.Text & .data(y, 42) & "/" & .data(y, 43) & ":" & .data(y, 1) & " " & .data(y, 2) & vbCrLf

                                        End If
                                    End If
                                Next i
                            End If

                        Else ' there is an F1 and F2 result for this class
                            ' F2 path: riders are taken alternately from the two F2 runs in snake
                            ' order, A finalists first.
                            F2 = getNumOfRidersInF2(w)
                            F1 = getNumOfRidersInF1(w)
                            F1A = getNumOfRidersInF1A(w)
                            cell = 0
                            pls = 1
                            toggle = False

                            ' Zuerst die A-Finalisten !
                            For i = 1 To F1A  '  F1A = 12 --> Def. - F2 = 16

                                ' The walk over cell (F2 run slot 1 or 2) and pls (place): i 1 to
                                ' 8 give 1/1, 2/1, 2/2, 1/2, 1/3, 2/3, 2/4, 1/4, so equal places
                                ' in both F2 runs feed neighbouring start positions.
                                If (cell <= 2) And (toggle = False) Then
                                    cell += 1
                                End If
                                If (cell > 0) And toggle = True Then
                                    cell -= 1
                                End If
                                If (cell = 3) Then
                                    cell = 2
                                    toggle = True
                                    pls += 1
                                End If
                                If (cell = 0) Then
                                    cell = 1
                                    toggle = False
                                    pls += 1
                                End If

                                ' Row of the rider holding place pls in F2 run iRunF2(w, cell);
                                ' riders marked DNS or DSQ are not returned.
                                y = FindRiderInFinal(iRunF2(w, cell), pls)
                                If y > -1 Then ' Rider was found in resultlines
                                    ' Positions beyond the F1 rider count are not assigned.
                                    If i <= F1 Then
                                        .data(y, 40) = ""
                                        .data(y, 41) = ""
                                        .data(y, 42) = CStr(iRunF1(w, 2))  ' save run number
                                        .data(y, 43) = CStr(i)

                                        rtfPreView.Text = rtfPreView.Text & .data(y, 42) & "/" & .data(y, 43) & ":" & .data(y, 1) & " " & .data(y, 2) & vbCrLf

                                    End If
                                End If

                            Next i

                            ' cell, pls and toggle continue from the A loop without a reset. After
                            ' 12 A finalists the walk stands at 1/6, so the first B finalist comes
                            ' from slot 1, place 7.
                            F1B = getNumOfRidersInF1B(w)
                            For i = F1A + 1 To F1A + F1B

                                If (cell <= 2) And (toggle = False) Then
                                    cell += 1
                                End If
                                If (cell > 0) And toggle = True Then
                                    cell -= 1
                                End If
                                If (cell = 3) Then
                                    cell = 2
                                    toggle = True
                                    pls += 1
                                End If
                                If (cell = 0) Then
                                    cell = 1
                                    toggle = False
                                    pls += 1
                                End If

                                y = FindRiderInFinal(iRunF2(w, cell), pls)
                                If y > -1 Then ' Rider was found in resultlines

                                    If i <= F1 Then
                                        .data(y, 40) = ""
                                        .data(y, 41) = CStr(iRunF1(w, 1))  ' save run number
                                        .data(y, 42) = ""
                                        ' The start position inside the B final restarts at 1; for
                                        ' example i 13 with F1A 12 gives 1.
                                        .data(y, 43) = CStr(i - F1A)

                                        rtfPreView.Text = rtfPreView.Text & .data(y, 41) & "/" & .data(y, 43) & ":" & .data(y, 1) & " " & .data(y, 2) & vbCrLf

                                    End If
                                End If
                            Next i

                        End If
                    End If

                Next w
            End With

            Call WriteXML(dbindex)

        Catch ex As Exception
            Call LogError(Err, modname, "FindRidersInRace")
            MsgBox("Error while searching for riders in race", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Returns the first table 32 row whose relation (column 16) equals rel and whose moto place
    ''' (column 25) equals plc, else -1. A matched row with a value above 100 in column 24 also
    ''' returns -1.
    ''' </summary>
    Private Function FindRiderInMoto(ByVal rel As String, ByVal plc As Integer) As Integer
        Dim i As Integer
        Dim f As Integer = -1
        With MyXML(dbindex)
            For i = 0 To .limrows
                If (.data(i, 16) = rel) And (CInt0(.data(i, 25)) = plc) Then 'place is
                    f = i
                    Exit For
                End If
            Next i
            If CInt0(.data(i, 24)) > 100 Then ' invalid number or result from an M3
                f = -1
            End If
        End With
        Return f
    End Function
    ''' <summary>
    ''' Returns the first row whose F2 run (column 36) and F2 place (column 38) match and whose
    ''' status in column 39 is neither DNS nor DSQ, or -1 if there is none.
    ''' </summary>
    Private Function FindRiderInFinal(ByVal run As Integer, ByVal plc As Integer) As Integer
        Dim i As Integer
        Dim f As Integer = -1
        With MyXML(dbindex)

            For i = 0 To .limrows
                If (CInt0(.data(i, 36)) = run) And (CInt0(.data(i, 38)) = plc) And _
                    (.data(i, 39) <> "DNS") And (.data(i, 39) <> "DSQ") Then 'place is
                    f = i
                    Exit For
                End If
            Next i
        End With
        Return f
    End Function
    ''' <summary>
    ''' Rebuilds the per-run arrays from the final run numbers FindRidersInRace stored in table 32.
    ''' CreatePrintPages calls this before its loop.
    ''' </summary>
    Private Sub ActualizeRelationsPerRun()

        Dim row As Integer
        Dim idx As Integer
        Dim limr As Integer

        Dim pls As Integer
        Dim run As Integer
        Dim type As String
        Dim hlp As String

        Dim str As String

        Try

            str = ""

            With MyXML(dbindex)

                limr = .limrows

                For row = 0 To limr
                    run = 0
                    ' Each row is checked for pseudo, then B, then A; a later check overwrites run
                    ' and type, so A takes precedence over B and B over pseudo.
                    If CInt0(.data(row, 40)) > 0 Then   ' P pseudo final run number
                        run = CInt0(.data(row, 40))
                        type = "p"
                    End If

                    If CInt0(.data(row, 41)) > 0 Then   ' B Final run number
                        run = CInt0(.data(row, 41))
                        type = "b"
                    End If
                    If CInt0(.data(row, 42)) > 0 Then   ' A Final run number
                        run = CInt0(.data(row, 42))
                        type = "a"
                    End If

                    If run > 0 Then
                        ' Offsets run numbers by 100, so run 104 fills index 4, the same offset
                        ' CreatePrintPages uses to go back from index to run number.
                        idx = run - 100
                        mRelationOnRun(idx) = .data(row, 16)
                        mClassOnRun(idx) = .data(row, 17)
                        mRunTypeOnRun(idx) = type
                        ' Links the run to its relation row in table 31 through the relation name
                        ' in column 16.
                        iRelationIdx(idx) = GetRelationIdx(.data(row, 16))
                    End If

                Next row

            End With

            ' Refreshes NumOfFin1Runs before it bounds the trace loop below.
            Call getNumberOfFin1RunsDB()

            rtfRuns.Text = rtfRuns.Text & "-------------------" & vbCrLf
            ' Trace of the run type found for each run offset, written to rtfRuns between
            ' separator lines.
            For row = 1 To NumOfFin1Runs
                rtfRuns.Text = rtfRuns.Text & mRunTypeOnRun(row) & ","
            Next row
            rtfRuns.Text = rtfRuns.Text & "-------------------" & vbCrLf

        Catch ex As Exception
            Call LogError(Err, modname, "ActualizeRelationsPerRun")
            MsgBox("Error while actualizing relations per run", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Linear search of table 31 column 1 for the relation name; returns the first matching row, or
    ''' -1 when the name is not found.
    ''' </summary>
    Private Function GetRelationIdx(ByVal rel As String) As Integer

        Dim row As Integer
        Dim idx As Integer = -1

        With MyXML(31)

            For row = 0 To .limrows

                If .data(row, 1) = rel Then
                    idx = row
                    Exit For
                End If

            Next row

        End With

        Return idx

    End Function


#End Region

End Class
