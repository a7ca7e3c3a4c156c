' Builds the starting grids of the P, B and A final runs for a race day and prints them. On load,
' ShowRuns and AddRun turn the run definitions in table 31 into a set of parallel per-run arrays.
' FindRiders4Run then picks qualifiers for each run from table 32, either by their placing in moto
' runs or by their placing in two earlier final runs. It writes the run number and start place
' back into that table, which is saved at the end of loading. Riders taken from motos are ranked
' in the small aRider buffer before their start places are stored, while riders taken from finals
' get start places in the order they are found. Printing reads the stored run numbers and start
' places again and lays out one block of eight rows per run, two runs to a page slot.
Option Explicit On
Public Class frmSLSTARTLISTFIN1

    ''' <summary>
    ''' Table index used for both ReadXML and WriteXML on load; the methods below address the same
    ''' rider table directly as MyXML(32).
    ''' </summary>
    Private dbindex As Integer = 32
    Private formname As String = "frmSLSTARTLISTFIN1"
    Private formtitle As String = "Startlisten Finale"
    Private dbtitle As String = "race.xml"
    Private modname As String = formname
    Private msg As String = ""
    Private dbg As String = ""

    ''' <summary>
    ''' Counter raised by one through AddRunNumber each time AddRun adds a run, starting from 100.
    ''' </summary>
    Private iRunNo = 100
    ''' <summary>
    ''' Index of the last filled slot of the per-run arrays below; -1 means no run yet, so the first
    ''' AddRun uses slot 0 and loops run 0 To iRun.
    ''' </summary>
    Private iRun As Integer = -1
    ''' <summary>
    ''' Per-run parallel arrays, all indexed by the same run slot; declared with upper bound 100, so
    ''' slots 0 to 100 exist.
    ''' </summary>
    Private sRunNo(100) As String
    Private sRunType(100) As String
    ''' <summary>
    ''' Set per run type: P stores 1 and 1, A stores 2 and 2, B stores 1 and 2 in the two columns.
    ''' </summary>
    Private iRunNoOff(100, 2) As Integer
    Private sRelation(100) As String
    ''' <summary>
    ''' Rider count from column 42 of the run's row in table 31; the B final picks from motos change
    ''' when it is 9 (eight start positions) or 7 (six).
    ''' </summary>
    Private iRidersOnRelation(100) As Integer
    ''' <summary>
    ''' Count read from the column right after the run number; chooses between the reduced and the
    ''' full picking rules in the A and B final builders.
    ''' </summary>
    Private iRidersOnRun(100) As Integer
    Private sClass(100) As String
    ''' <summary>
    ''' True when the run's qualifiers come from moto results, False when they come from two earlier
    ''' final runs.
    ''' </summary>
    Private bResultsFromMotos(100) As Boolean
    ''' <summary>
    ''' Up to eight prerun numbers per run in columns 1 to 8; only columns 1 and 2 are read when
    ''' riders are picked.
    ''' </summary>
    Private sPreRuns(100, 8) As String
    ''' <summary>
    ''' Last prerun column holding a positive number for moto-fed runs, or 2 for runs fed by finals.
    ''' </summary>
    Private iPreRuns(100) As Integer
    Private iRider As Integer
    ''' <summary>
    ''' Temporary ranking buffer using rows 1 to 8: column 0 is the row in table 32, columns 1 to 5
    ''' hold sort keys copied from columns 24, 23, 22, 21 and 18 of that row.
    ''' </summary>
    Private aRider(8, 5) As Integer
    Private ia(16, 10) As Integer ' 0 Relation, 1..3 values, 4 Class
    ''' <summary>
    ''' Flips on each printed run, so the first run with a number goes to the upper half of a page
    ''' slot and the next to the lower half.
    ''' </summary>
    Private PrintUpperList As Boolean
    ''' <summary>
    ''' 6 when the event row's column 5 is "B", otherwise 8; decides how many places each final
    ''' takes.
    ''' </summary>
    Private iStartPositions As Integer
    ''' <summary>
    ''' Running start place handed out by AddRiderFromFinals; reset to 0 at the start of each final
    ''' built from final runs.
    ''' </summary>
    Private iStartPlace As Integer

    ''' <summary>
    ''' Load order matters: tables 31 and 32 must be read before ShowRuns and FindRiders4Run use
    ''' them, ShowRuns must fill the run arrays before FindRiders4Run walks them, and WriteXML saves
    ''' the rider table only after the assignments are made.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SetMaxScreen(Me)
        InitLanguage()
        CreateDBFilenames()
        ReadXML(31)
        ReadXML(dbindex)
        ReadXML(3)
        GetStartPositions()
        ShowRuns()
        FindRiders4Run()
        WriteXML(dbindex)

    End Sub

    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Startlisten Finale", "Startlists Final Runs"))
        lblTitle.Text = lang("A/B/P FINAL STARTLISTEN", "A/B/P FINAL STARTLISTS")
        langctl(btnPrint)
        langctl(btnExit)
        langctl(btnRegisterResultsF1)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
    End Sub

    ''' <summary>
    ''' Stretches both text boxes to the form's right and bottom edges, keeping a 100 pixel margin,
    ''' on every resize.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        With rtfRuns
            .Height = Me.Height - .Top - 100
        End With
        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With

    End Sub

    ''' <summary>
    ''' Reads the current event row of table 20; the test ignores case, so "b" also gives 6, and any
    ''' other value gives the full grid of 8.
    ''' </summary>
    Private Sub GetStartPositions()
        With MyXML(20)
            If UCase(.data(.actrow, 5)) = "B" Then
                iStartPositions = 6
            Else
                iStartPositions = 8
            End If
        End With
    End Sub

    ''' <summary>
    ''' Hands over to the final results form and closes this one.
    ''' </summary>
    Private Sub btnRegisterResultsF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterResultsF1.Click
        frmRESULTSFIN1.Show()
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.ExitForm()
    End Sub

    ''' <summary>
    ''' Closes only after the user answers Yes; No leaves the form open.
    ''' </summary>
    Private Sub ExitForm()
        Dim res As Integer
        Dim m As String = ""
        Dim t As String = ""
        langexit_p(m, lang("die Final Startlisten", "the final startlists"))
        langexit_t(t, lang("Final Startlisten", "Final Startlists"))
        res = MsgBox(m, MsgBoxStyle.Question + MsgBoxStyle.YesNo, t)
        If res = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    ''' <summary>
    ''' CreatePrintPages must fill the shared print buffers before the list view printer is built;
    ''' On Error Resume Next means a failing step is skipped and the remaining steps still run.
    ''' </summary>
    Private Sub PrintList()
        Dim lv As clsListviewPrint
        Dim titl As String = "Hier kommt die Überschrift" & vbNewLine & "_______"
        Dim szPrinterName As String = Nothing
        On Error Resume Next
        ClearPrintBuffer()
        CreatePrintPages()
        lv = New clsListviewPrint(ListView1, titl)
        Using frm As New frmPRINTSTART
            With frm
                .FormularName = "Drucken Listview"
                .PrinterName = szPrinterName
                .Copies = 1
                .ShowDialog()
                ' Cancel leaves without printing, though the print buffers have already been
                ' rebuilt above.
                If .Cancel = True Then Exit Sub
                System.Windows.Forms.Application.DoEvents()
                lv.Copies = .Copies         ' Anzahl Exemplare
                lv.Preview = .Preview       ' Preview ?
                lv.PrinterName = .PrinterName
                ' Page orientation follows the rbtQuer radio button and centring follows chkAlign.
                lv.Landscape = rbtQuer.Checked
                lv.ListviewAlignCenter = chkAlign.Checked
                lv.Print()
            End With
        End Using
        System.Windows.Forms.Application.DoEvents()
    End Sub

    '**********************************************
    'SUBs register class from actual day
    '**********************************************

    Private Sub FindRiders4Run()

        ' Moto-fed runs can be P, B or A, but final-fed runs are only built for B and A, so a P
        ' run fed by finals gets no riders here.
        Try
            For i As Integer = 0 To iRun
                If bResultsFromMotos(i) = True Then
                    If sRunType(i) = "P" Then CreatePFinalFromMotoRuns(i)
                    If sRunType(i) = "B" Then CreateBFinalFromMotoRuns(i)
                    If sRunType(i) = "A" Then CreateAFinalFromMotoRuns(i)
                Else
                    If sRunType(i) = "B" Then CreateBFinalFromFinalRuns(i)
                    If sRunType(i) = "A" Then CreateAFinalFromFinalRuns(i)
                End If
            Next

        Catch ex As Exception
            LogError(Err, modname, "FindRiders4Run")
            MsgBox("Error while searching for riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Finds the first row of table 32 whose column 18 is the given moto run and whose column 25 is
    ''' the given place, skipping rows that outInMotos flags. If no row matches, nothing is written
    ''' and the buffer stays unchanged.
    ''' </summary>
    Private Sub AddRiderFromMoto(ByVal prerunno As String, ByVal place As Integer, ByVal runno As String, ByVal type As String)

        Try

            With MyXML(32)
                For n = 0 To .limrows
                    If .data(n, 18) = prerunno And CInt0(.data(n, 25)) = place And Not outInMotos(n) Then
                        'in die Finals schreiben
                        If type = "P" Then
                            .data(n, 40) = runno
                            .data(n, 41) = ""
                            .data(n, 42) = ""
                        End If
                        If type = "B" Then
                            .data(n, 41) = runno
                            .data(n, 40) = ""
                            .data(n, 42) = ""
                        End If
                        If type = "A" Then
                            .data(n, 42) = runno
                            .data(n, 40) = ""
                            .data(n, 41) = ""
                        End If
                        ' Column 43 first gets the moto place; for B and A finals StoreArray2DB
                        ' later overwrites it with the ranked position.
                        .data(n, 43) = place
                        ' Add Rider to TmpArray
                        iRider = iRider + 1
                        ' iRider is raised before use, so the buffer fills from row 1; it has 8
                        ' rows, matching the largest grid.
                        aRider(iRider, 0) = n
                        aRider(iRider, 1) = CInt0(.data(n, 24))
                        aRider(iRider, 2) = CInt0(.data(n, 23))
                        aRider(iRider, 3) = CInt0(.data(n, 22))
                        aRider(iRider, 4) = CInt0(.data(n, 21))
                        aRider(iRider, 5) = CInt0(.data(n, 18))
                        ' Stops at the first match, so one call adds at most one rider.
                        Exit For
                    End If
                Next n
            End With

        Catch ex As Exception
            LogError(Err, modname, "AddRiderFromMoto")
            MsgBox("Error while adding rider from moto run", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup against a final run: column 36 holds that final's run number and column 38 the
    ''' place in it, with outInFin2 rows skipped. Start places are counted in call order, so a rider
    ''' who is not found leaves no gap and the next one found takes the place.
    ''' </summary>
    Private Sub AddRiderFromFinals(ByVal prerunno As String, ByVal place As Integer, ByVal runno As String, ByVal type As String)

        Try
            With MyXML(32)
                For n As Integer = 0 To .limrows
                    If .data(n, 36) = prerunno And CInt0(.data(n, 38)) = place And Not outInFin2(n) Then

                        If type = "B" Then
                            .data(n, 41) = runno
                            .data(n, 40) = ""
                            .data(n, 42) = ""
                        End If
                        If type = "A" Then
                            .data(n, 42) = runno
                            .data(n, 40) = ""
                            .data(n, 41) = ""
                        End If
                        ' Example: in an 8-place B final the 5th of the first final gets 1, the
                        ' 5th of the second gets 2, and the two 6th places then get 3 and 4.
                        iStartPlace = iStartPlace + 1
                        .data(n, 43) = iStartPlace
                        Exit For
                    End If
                Next n
            End With

        Catch ex As Exception
            LogError(Err, modname, "AddRiderFromMoto")
            MsgBox("Error while adding rider from moto run", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The grid is places 1 to iStartPositions of the first prerun only, and the start place stays
    ''' equal to the moto place because no sort or StoreArray2DB follows.
    ''' </summary>
    Private Sub CreatePFinalFromMotoRuns(ByVal idx As Integer)

        Try
            With MyXML(32)
                CleanTmpArray()
                For n = 1 To iStartPositions
                    AddRiderFromMoto(sPreRuns(idx, 1), n, sRunNo(idx), sRunType(idx))
                Next n
            End With

        Catch ex As Exception
            LogError(Err, modname, "CreatePFinalFromMotoRuns")
            MsgBox("Error while creating p-final from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears rows 1 to 8 and resets the count; row 0 is never written, because AddRiderFromMoto
    ''' raises iRider before storing.
    ''' </summary>
    Private Sub CleanTmpArray()
        For z = 1 To 8
            For s = 0 To 5
                aRider(z, s) = 0
            Next s
        Next z
        iRider = 0
    End Sub

    ''' <summary>
    ''' Writes the ranked order back: each buffered rider's row gets the run number in column 42 for
    ''' A or column 41 otherwise, and its buffer position 1 to iRider as start place in column 43.
    ''' </summary>
    Private Sub StoreArray2DB(ByVal idx As Integer)

        Dim n As Integer
        Dim i As Integer

        With MyXML(32)
            For i = 1 To iRider
                n = aRider(i, 0)
                If sRunType(idx) = "A" Then
                    .data(n, 42) = sRunNo(idx)
                Else
                    .data(n, 41) = sRunNo(idx)
                End If
                .data(n, 43) = i
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sorts ascending by the five keys in priority order, with one set of bubble passes per key.
    ''' Each later set swaps only neighbours whose earlier keys are all equal, and after the earlier
    ''' sets those riders already sit together, so the result is ordered by key 1, ties by key 2,
    ''' and so on. Example: (10,2) before (10,1) swaps in the second set, and (9,…) already stands
    ''' before both.
    ''' </summary>
    Private Sub SortTmpArray()

        Dim i As Integer
        Dim n As Integer

        For i = 1 To iRider
            For n = 1 To iRider - 1
                'Sortierung nach Punkten +++++++++++++++++++++
                If aRider(n, 1) > aRider(n + 1, 1) Then
                    ChangeArray(n)
                End If
            Next
        Next

        For i = 1 To iRider
            For n = 1 To iRider - 1
                'Sortierung falls Punkte gleich und 1. Platz +++++++++++++++++++++
                If aRider(n, 1) = aRider(n + 1, 1) And aRider(n, 2) > aRider(n + 1, 2) Then
                    ChangeArray(n)
                End If
            Next
        Next

        For i = 1 To iRider
            For n = 1 To iRider - 1
                'Sortierung falls Punkte gleich und Summe Rundenzeit +++++++++++++++++++++
                If aRider(n, 1) = aRider(n + 1, 1) And aRider(n, 2) = aRider(n + 1, 2) And _
                   aRider(n, 3) > aRider(n + 1, 3) Then ChangeArray(n)
            Next
        Next

        For i = 1 To iRider
            For n = 1 To iRider - 1
                'Sortierung falls Punkte gleich und Tages-Rundenzeit +++++++++++++++++++++
                If aRider(n, 1) = aRider(n + 1, 1) And aRider(n, 2) = aRider(n + 1, 2) And _
                    aRider(n, 3) = aRider(n + 1, 3) And aRider(n, 4) > aRider(n + 1, 4) Then ChangeArray(n)
            Next
        Next

        For i = 1 To iRider
            For n = 1 To iRider - 1
                'Sortierung falls Punkte gleich und letzte Runde zuerst +++++++++++++++++++++
                If aRider(n, 1) = aRider(n + 1, 1) And aRider(n, 2) = aRider(n + 1, 2) And _
                   aRider(n, 3) = aRider(n + 1, 3) And aRider(n, 4) = aRider(n + 1, 4) And _
                   aRider(n, 5) > aRider(n + 1, 5) Then ChangeArray(n)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Swaps buffer rows idx and idx+1 in all six columns, so the table row reference travels with
    ''' its keys.
    ''' </summary>
    Private Sub ChangeArray(ByVal idx As Integer)
        Dim t(5) As Integer
        Dim i As Integer

        For i = 0 To 5
            t(i) = aRider(idx, i)
            aRider(idx, i) = aRider(idx + 1, i)
            aRider(idx + 1, i) = t(i)
        Next
    End Sub

    ''' <summary>
    ''' With 8 start positions and two riders on the run, the B final takes the 5th of the first
    ''' moto and the 4th of the second when the relation has 9 riders, or else the 5th of both.
    ''' Otherwise it takes places 5 to 8 of both motos. The picked riders are then ranked and
    ''' stored.
    ''' </summary>
    Private Sub CreateBFinalFromMotoRuns(ByVal idx As Integer)

        Try
            CleanTmpArray()
            If iStartPositions = 8 Then
                If iRidersOnRun(idx) = 2 Then
                    If iRidersOnRelation(idx) = 9 Then
                        AddRiderFromMoto(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                        AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                    Else
                        AddRiderFromMoto(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                        AddRiderFromMoto(sPreRuns(idx, 2), 5, sRunNo(idx), sRunType(idx))
                    End If
                Else
                    AddRiderFromMoto(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 6, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 7, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 8, sRunNo(idx), sRunType(idx))

                    AddRiderFromMoto(sPreRuns(idx, 2), 5, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 6, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 7, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 8, sRunNo(idx), sRunType(idx))
                End If
            End If

            ' With 6 start positions the same pattern uses places 4 to 6, or, for two riders, the
            ' 3rd and 4th when the relation has 7 riders and the 4th of both otherwise.
            If iStartPositions = 6 Then
                'two results from one motorun
                If iRidersOnRun(idx) = 2 Then
                    If iRidersOnRelation(idx) = 7 Then
                        AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                        AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                    Else
                        AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                        AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                    End If
                Else
                    'results from 2 motoruns
                    AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 6, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 5, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 6, sRunNo(idx), sRunType(idx))
                End If
            End If
            SortTmpArray()
            StoreArray2DB(idx)

        Catch ex As Exception
            LogError(Err, modname, "CreateBFinalFromMotoRuns")
            MsgBox("Error while creating b-final from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' With 8 positions the A final takes the top 4 of each moto, except that when the run has 7
    ''' riders the second moto gives only its top 3; the picks are then ranked and stored.
    ''' </summary>
    Private Sub CreateAFinalFromMotoRuns(ByVal idx As Integer)

        Try
            CleanTmpArray()
            If iStartPositions = 8 Then
                If iRidersOnRun(idx) = 7 Then
                    AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))

                    AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Else
                    AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))

                    AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                End If
            End If

            ' With 6 positions it takes the top 3 of each moto, or the top 2 of the first and the
            ' top 3 of the second when the run has 5 riders.
            If iStartPositions = 6 Then
                'results from one motorun
                If iRidersOnRun(idx) = 5 Then
                    AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))

                    AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Else
                    'results from 2 motoruns
                    AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))

                    AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                    AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                End If
            End If
            SortTmpArray()
            StoreArray2DB(idx)

        Catch ex As Exception
            LogError(Err, modname, "CreateAFinalFromMotoRuns")
            MsgBox("Error while creating a-final from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates between the two final runs place by place, so start places come out first final,
    ''' second final, first, second: places 5 to 8 with 8 positions, 4 to 6 with 6. No sort is used
    ''' here.
    ''' </summary>
    Private Sub CreateBFinalFromFinalRuns(ByVal idx As Integer)

        Try
            iStartPlace = 0
            If iStartPositions = 8 Then
                AddRiderFromFinals(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 5, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 6, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 6, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 7, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 7, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 8, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 8, sRunNo(idx), sRunType(idx))
            End If
            If iStartPositions = 6 Then
                AddRiderFromFinals(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 5, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 5, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 6, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 6, sRunNo(idx), sRunType(idx))
            End If

        Catch ex As Exception
            LogError(Err, modname, "CreateBFinalFromFinalRuns")
            MsgBox("Error while creating b-final from final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same alternation over places 1 to 4 with 8 positions or 1 to 3 with 6, giving start places 1
    ''' to 8 or 1 to 6 when every rider is found.
    ''' </summary>
    Private Sub CreateAFinalFromFinalRuns(ByVal idx As Integer)

        Try
            iStartPlace = 0
            If iStartPositions = 8 Then
                AddRiderFromFinals(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
            End If
            If iStartPositions = 6 Then
                AddRiderFromFinals(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))

                AddRiderFromFinals(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                AddRiderFromFinals(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
            End If

        Catch ex As Exception
            LogError(Err, modname, "CreateAFinalFromFinalRuns")
            MsgBox("Error while creating a-final from final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '----------------------------------------------------------------------
    ' Show preruns für each run   
    '----------------------------------------------------------------------

    Private Sub ShowRuns()
        ' Each row of table 31 can define up to three runs: a positive number in column 39, 37 or
        ' 35 adds a P, B or A run, in that order. The summary lines gathered in msg are then
        ' appended to the preview box.
        Dim arow As Integer

        Try
            msg = ""
            With MyXML(31)
                For arow = 0 To .limrows
                    If CInt0(.data(arow, 39)) > 0 Then Call AddRun(arow, 39, "P")
                    If CInt0(.data(arow, 37)) > 0 Then Call AddRun(arow, 37, "B")
                    If CInt0(.data(arow, 35)) > 0 Then Call AddRun(arow, 35, "A")
                Next
            End With

            rtfPreView.Text &= vbCrLf & msg

        Catch ex As Exception
            LogError(Err, modname, "ShowRuns")
            MsgBox("Error while showing runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Appends one run to the parallel arrays; idx is the column holding the run number, and the
    ''' rider count is read from the column right after it. msg gets one line shaped like
    ''' "&lt;run&gt;: B-Finale  Rel.:&lt;relation&gt; &lt;class&gt; Riders:&lt;n&gt; RfM:True".
    ''' </summary>
    Private Sub AddRun(ByVal arow As Integer, ByVal idx As Integer, ByVal type As String)

        Try
            With MyXML(31)
                iRun = iRun + 1
                AddRunNumber()
                sRunNo(iRun) = .data(arow, idx)
                AddMsg(sRunNo(iRun), ": ", "")
                sRunType(iRun) = type
                AddMsg(sRunType(iRun), "-Finale  Rel.:", "")
                sRelation(iRun) = .data(arow, 1)
                AddMsg(sRelation(iRun), " ", "")
                iRidersOnRelation(iRun) = CInt0(.data(arow, 42))
                sClass(iRun) = .data(arow, 2)
                AddMsg(sClass(iRun), " Riders:", "")
                iRidersOnRun(iRun) = CInt0(.data(arow, idx + 1))
                AddMsg(iRidersOnRun(iRun), " RfM:", "")
                If type = "P" Then
                    iRunNoOff(iRun, 1) = 1
                    iRunNoOff(iRun, 2) = 1
                End If
                If type = "A" Then
                    iRunNoOff(iRun, 1) = 2
                    iRunNoOff(iRun, 2) = 2
                End If
                If type = "B" Then
                    iRunNoOff(iRun, 1) = 1
                    iRunNoOff(iRun, 2) = 2
                End If

                'bool=true-schauen ob in meinen autos der lauf eine vorgänger
                If CInt0(.data(arow, 31)) > 0 Then
                    bResultsFromMotos(iRun) = False
                    sPreRuns(iRun, 1) = .data(arow, 31)
                    sPreRuns(iRun, 2) = .data(arow, 33)
                    iPreRuns(iRun) = 2
                Else
                    'Preruns befinden sich in der Zielerfassung
                    bResultsFromMotos(iRun) = True
                    ' Otherwise up to eight moto runs are read from the odd columns 7 to 21.
                    ' iPreRuns ends at the last one holding a positive number, for example 2 when
                    ' only columns 7 and 9 are filled, and keeps its earlier value if none is
                    ' positive.
                    sPreRuns(iRun, 1) = .data(arow, 7)
                    If CInt0(sPreRuns(iRun, 1)) > 0 Then iPreRuns(iRun) = 1
                    sPreRuns(iRun, 2) = .data(arow, 9)
                    If CInt0(sPreRuns(iRun, 2)) > 0 Then iPreRuns(iRun) = 2
                    sPreRuns(iRun, 3) = .data(arow, 11)
                    If CInt0(sPreRuns(iRun, 3)) > 0 Then iPreRuns(iRun) = 3
                    sPreRuns(iRun, 4) = .data(arow, 13)
                    If CInt0(sPreRuns(iRun, 4)) > 0 Then iPreRuns(iRun) = 4
                    sPreRuns(iRun, 5) = .data(arow, 15)
                    If CInt0(sPreRuns(iRun, 5)) > 0 Then iPreRuns(iRun) = 5
                    sPreRuns(iRun, 6) = .data(arow, 17)
                    If CInt0(sPreRuns(iRun, 6)) > 0 Then iPreRuns(iRun) = 6
                    sPreRuns(iRun, 7) = .data(arow, 19)
                    If CInt0(sPreRuns(iRun, 7)) > 0 Then iPreRuns(iRun) = 7
                    sPreRuns(iRun, 8) = .data(arow, 21)
                    If CInt0(sPreRuns(iRun, 8)) > 0 Then iPreRuns(iRun) = 8
                End If
                AddMsg(bResultsFromMotos(iRun), vbCrLf, "")
            End With

        Catch ex As Exception
            LogError(Err, modname, "AddRun")
            MsgBox("Error while adding new runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub AddRunNumber()
        iRunNo += 1
    End Sub

    ''' <summary>
    ''' Appends the three parts to the shared msg buffer without a line break; callers pass vbCrLf
    ''' themselves to end a line.
    ''' </summary>
    Private Sub AddMsg(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        msg = msg & t1 & t2 & t3
    End Sub

    ''' <summary>
    ''' Same as AddMsg but ends the line with vbNewLine.
    ''' </summary>
    Private Sub AddMsgNL(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        msg = msg & t1 & t2 & t3 & vbNewLine
    End Sub

    ''' <summary>
    ''' Fills the shared pri_ print buffers with the event header and one block of text per run that
    ''' has a number, taking riders from the run numbers and start places that FindRiders4Run stored
    ''' in table 32.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim i As Integer

        Try
            'aufbau
            pri_mode = 32
            With MyXML(20)
                'aktdaten
                pri_organisation = .data(.actrow, 2)
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                pri_officials = ("Rennleiter/Race Director: ") & .data(.actrow, 13) & _
                                ("  /  Chief Commisaire: ") & .data(.actrow, 11)
            End With
            pri_csv = pri_organisation & ";" & vbNewLine
            pri_csv &= pri_title & ";" & vbNewLine

            pri_limit = 0
            pri_idx = 0
            pri_title = ("STARTLISTE FINAL LÄUFE - STARTERS LIST FINAL RUNS")
            Dim arow As Integer = 0
            Dim acol As Integer = 80
            Dim runno, prerunno As String
            Dim runno2 As String
            Dim prerunno2 As String
            Dim ndx0 As Integer
            Dim ndx1 As Integer
            Dim ndx2 As Integer
            Dim sRet As String = ""
            Dim rennX As String
            Dim columnX As String
            Dim sRType As String
            Dim sRunTypeText As String

            PrintUpperList = False
            Dim runno_old As String = ""
            StartProgressBar(0, iRun)

            For n = 0 To iRun
                SetProgressBar(n)
                'Start Progressbar________________-
                runno = sRunNo(n)
                ' Only the first character of the run type is compared when the heading text is
                ' chosen; anything other than B or A is labelled as the P final.
                sRType = Strings.Left(sRunType(n), 1)

                'Print der beiden MotoDaten
                If CInt0(runno) > 0 Then
                    ndx1 = iRunNoOff(n, 1)
                    ndx2 = iRunNoOff(n, 2)
                    '------------- Zuerst die Moto-Infos voranstellen
                    sRunTypeText = "Pseudo Finale  /  P - Final Run"
                    If sRType = "B" Then sRunTypeText = "B - Finale  /  B - Final Run"
                    If sRType = "A" Then sRunTypeText = "A - Finale  /  A - Final Run"
                    Call toggle(PrintUpperList)
                    pri_csv = ""
                    rennX = "Lauf Nr./Run No.: " & runno & "    " & sClass(n)
                    ' Upper runs fill pri_class, pri_runinfo and pri_data at pri_limit, lower runs
                    ' fill the "1" arrays at the same index, and pri_limit advances only after a
                    ' lower run. Example: runs 0, 1 and 2 go to slot 0 upper, slot 0 lower and
                    ' slot 1 upper.
                    If PrintUpperList = True Then
                        pri_class(pri_limit) = rennX
                        pri_runinfo(pri_limit) = sRunTypeText
                    Else
                        pri_class1(pri_limit) = rennX
                        pri_runinfo1(pri_limit) = sRunTypeText
                    End If

                    ' Hier Daten Suchen
                    sRet = ""
                    With MyXML(32)
                        Dim n2 As Integer = 0
                        ' Each block starts with an 88-character dash line; n2 counts the rows of
                        ' the block, so it is 1 after this header.
                        addPrintNL(sRet, LeftString("--------------------------------------------------------------------------------" & _
                                   "--------------------------------------------------------------------------------", 88), 88)
                        n2 += 1
                        ' For each start place 1 to 8, the first row of table 32 that holds this
                        ' run number in any of columns 40 to 42 and that place in column 43 is
                        ' printed; places nobody holds produce no row here.
                        For i = 1 To 8
                            For a = 0 To .limrows
                                If (.data(a, 40) = runno And i = CInt0(.data(a, 43))) Or
                                   (.data(a, 41) = runno And i = CInt0(.data(a, 43))) Or
                                   (.data(a, 42) = runno And i = CInt0(.data(a, 43))) Then

                                    columnX = ""
                                    addPrint(columnX, .data(a, 3), 3)   'StartNummer
                                    addPrint(columnX, .data(a, 1) & " " & .data(a, 2), 21)  'Name/1stP,
                                    runno2 = .data(a, 8) & "-"
                                    runno2 &= .data(a, 14)
                                    ' The points column shows column 8, a dash, column 14 and the
                                    ' result of getStepUp on column 12.
                                    runno2 &= getStepUp(.data(a, 12))
                                    addPrint(columnX, runno2, 10)   'Points
                                    addPrint(columnX, .data(a, 6), 3)  'Old Rank
                                    addPrint(columnX, .data(a, 7), 28)  'Club
                                    ' Moto-fed runs show moto columns 21 to 23, then column 24 in
                                    ' brackets and the place from column 25 after "#"; final-fed
                                    ' runs show column 38.
                                    If bResultsFromMotos(n) = True Then
                                        runno2 = .data(a, 21) & "," & .data(a, 22) & "," & _
                                        .data(a, 23) & " (" & .data(a, 24) & ") #" & .data(a, 25)
                                    Else
                                        runno2 = .data(a, 38)
                                    End If
                                    addPrintNL(columnX, runno2, 12)  'RennZeiten
                                    addPrintNL(columnX, LeftString("--------------------------------------------------------------------------------" & _
                                           "--------------------------------------------------------------------------------", 88), 88)
                                    n2 += 1
                                    ' A rider with 100 or more in column 24, or DSQ or DNS in
                                    ' column 39, still counts as a row but is printed as one blank
                                    ' line instead of the data.
                                    If CInt0(.data(a, 24)) < 100 And _
                                        .data(a, 39) <> "DSQ" And _
                                        .data(a, 39) <> "DNS" Then
                                        sRet &= columnX
                                    Else
                                        sRet &= " " & vbNewLine
                                    End If
                                    Exit For
                                End If
                            Next
                        Next
                        ' Pads with empty rows so each block shows eight rider rows: with 6 riders
                        ' found n2 is 7, and rows 7 and 8 are added.
                        If n2 <= 8 Then
                            For cnt As Integer = n2 To 8
                                addPrintNL(sRet, "  ", 4)
                                addPrintNL(sRet, LeftString("--------------------------------------------------------------------------------" & _
                                   "--------------------------------------------------------------------------------", 88), 88)
                            Next
                        End If
                        rtfRuns.Text &= vbNewLine & "********************************" & vbNewLine & sRet
                    End With
                    If PrintUpperList Then
                        pri_data(pri_limit) = sRet
                        sRet = ""
                    Else
                        pri_data1(pri_limit) = sRet
                        sRet = ""
                        pri_limit = pri_limit + 1
                    End If

                End If
                SetProgressBar(n)
            Next
            StopProgressBar()
        Catch ex As Exception
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Inverts the flag passed by reference.
    ''' </summary>
    Private Sub toggle(ByRef b As Boolean)

        If b Then
            b = False
        Else
            b = True
        End If

    End Sub

    ''' <summary>
    ''' Joins column 3 of a table 31 row with columns 4, 5 and 6, each after ", ", skipping any that
    ''' hold one character or less; for example "C1", "C2", "-" and "" give "C1, C2".
    ''' </summary>
    Function GetClass1(ByVal idx As Integer) As String
        With MyXML(31)
            GetClass1 = .data(idx, 3)
            If Len(.data(idx, 4)) > 1 Then
                GetClass1 = GetClass1 & ", " & .data(idx, 4)
            End If
            If Len(.data(idx, 5)) > 1 Then
                GetClass1 = GetClass1 & ", " & .data(idx, 5)
            End If
            If Len(.data(idx, 6)) > 1 Then
                GetClass1 = GetClass1 & ", " & .data(idx, 6)
            End If
        End With

    End Function

    ''' <summary>
    ''' Dumps rows 1 to 16, columns 0 to 5 of ia as semicolon lists into rtfRuns, followed by a dash
    ''' line.
    ''' </summary>
    Private Sub ShowDebug()
        Dim st As String = ""
        For i = 1 To 16
            For j = 0 To 5
                st &= ia(i, j) & "; "
            Next
            st &= vbNewLine
        Next
        st &= "--------------------------------" & vbNewLine
        Me.rtfRuns.Text &= st
    End Sub

    ''' <summary>
    ''' Shows the bar and its label with range mi to ma and value 0; errors from the controls are
    ''' ignored.
    ''' </summary>
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
        'Initilaize progressbar to read database
        On Error Resume Next
        prgBar.Visible = True
        prgBar.Minimum = mi
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True
        prgBar.Value = 0

    End Sub
    ''' <summary>
    ''' Hides the bar and label and resets the value; errors are ignored.
    ''' </summary>
    Private Sub StopProgressBar()
        'SET PROGRESS BAR TO NOT VISIBLE
        On Error Resume Next
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0
    End Sub
    ''' <summary>
    ''' Example: v = 3 with Maximum 12 gives 25%. With Maximum 0 the division gives no usable
    ''' number, and On Error Resume Next skips the label update. Update repaints the form so the
    ''' progress shows while the loop runs.
    ''' </summary>
    Private Sub SetProgressBar(ByVal v As Integer)
        Dim p As Integer
        'SET PROGRESS BAR
        On Error Resume Next
        prgBar.Value = v
        p = CInt((v / prgBar.Maximum) * 100)
        prgBarText.Text = "Please wait - " & p & "% of calculation is done !"
        Update()
    End Sub

    ''' <summary>
    ''' Resets ia rows 0 to 16, setting column 0 to -1 and columns 1 to 10 to 0.
    ''' </summary>
    Private Sub CleanArray()
        For z = 0 To 16
            ia(z, 0) = -1
            For s = 1 To 10
                ia(z, s) = 0
            Next s
        Next z
    End Sub

End Class
