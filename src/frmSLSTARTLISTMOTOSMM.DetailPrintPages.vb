' Builds a three-moto start list as rows of three side-by-side columns by filling the form's pri_*
' arrays. CreatePrintPages first takes the event header text from the current row of MyXML(20). It
' then loads data sets 31 and 32 and refreshes the run relations. After that it walks moto 1, moto
' 2 and moto 3 in turn, three runs per row. Each filled column carries the class, the run number,
' eight concatenated rider lookups, a moto label and two bilingual German/English info lines. An
' end marker fills a moto's first empty column, and any failure is logged and reported in a
' message box.
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    Private Sub CreatePrintPages()

        Dim aStringResult, sClassOfRace As String
        Dim bEndOfClassList As Boolean
        Dim aRelation, x, y As Integer
        Dim sRunNumber As String
        Dim sKey As String
        Dim motosTotal, ridersQualifiedPerMoto, ridersQualified, iRun As Integer
        Dim aField, aData As String
        Dim runcode As String
        Try

            pri_mode = 35

            ' Header fields come from the current row (actrow) of MyXML(20), so the caller must
            ' position that row first. Column 2 gives the organisation line, columns 1 and 4 are
            ' joined with five spaces, and columns 13 and 11 follow the race director and chief
            ' commissaire labels.
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2)
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) + "     " + _
                             MyXML(20).data(MyXML(20).actrow, 4)
            aData = "Rennleiter/Race Director: "
            aData = aData + MyXML(20).data(MyXML(20).actrow, 13) + _
                    "  /  Chief Commissaire: "
            aData = aData + MyXML(20).data(MyXML(20).actrow, 11)
            pri_officials = aData


            ' pri_limit is the index of the last written row. Starting at -1 lets every row step
            ' increment first, so the first row lands at index 0. When the method finishes,
            ' pri_limit + 1 is the number of rows written.
            pri_limit = -1
            pri_idx = 0
            pri_title = "STARTLISTE / STARTERS LIST"

            aRelation = 0
            ' Both data sets are loaded and the run relations refreshed before any aRelationOnRun,
            ' getClassTotal or findRiderInMixedMotos call in the loops below.
            ReadXML(31)
            ReadXML(32)
            ActualizeRelationsPerRun()
            ' bEndOfClassList limits the end marker to one per moto. The first empty column gets
            ' the marker and any later empty column of the same moto stays blank. The flag is
            ' reset before moto 2 and moto 3.
            bEndOfClassList = False

            With MyXML(32)

                pri_limit = -1

                ' Running position of the current run within its class's moto runs. It counts 1,
                ' 2, … up to the getMotoRuns value and then wraps back to 0.
                ridersQualifiedPerMoto = 0

                ' Must come before the loops: NumOfMoto1Runs, read right after this call, is the
                ' loop bound for all three motos and the run-number offset for motos 2 and 3.
                getNumberOfMoto1RunsDB()

                '1 2 3 + 4 5 6
                For x = 1 To NumOfMoto1Runs Step 3

                    ' Each pass writes one row holding runs x, x+1 and x+2. Example with
                    ' NumOfMoto1Runs = 7: x takes 1, 4 and 7, giving rows 0, 1 and 2. Row 2 has
                    ' run 7 in the first column, the end marker in the second and a blank third.
                    ' With 0 runs no row is written here and pri_limit stays -1.
                    pri_limit = pri_limit + 1
                    '1ST RUN
                    If x <= NumOfMoto1Runs Then

                        ' The run's relation code drives every lookup for this column: class name,
                        ' moto run count, riders per relation and qualified riders.
                        runcode = aRelationOnRun(x)
                        sClassOfRace = getClassTotal(runcode)

                        ' Rider data for the eight start positions is the concatenation of one
                        ' findRiderInMixedMotos result per position, keyed as run/position. For
                        ' example, run 4, position 3 gives key "4/3", and the first argument is 1
                        ' for moto 1.
                        aStringResult = ""
                        For y = 1 To 8
                            sKey = x & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(1, sKey, y)
                        Next

                        ' The first column of a row uses the unsuffixed arrays, the second and
                        ' third columns use the arrays ending in 1 and 2, and all of them are
                        ' indexed by pri_limit.
                        pri_class(pri_limit) = sClassOfRace
                        pri_run(pri_limit) = x
                        pri_data(pri_limit) = aStringResult
                        pri_moto(pri_limit) = "Moto 1"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ' Position label for this run within its class. If getMotoRuns returns 3,
                        ' consecutive runs of the class read "1. of 3", "2. of 3" and "3. of 3",
                        ' then the counter wraps to 0 so the next run starts again at 1. The
                        ' counter is shared across columns and rows, so the labels come out right
                        ' only while a class's runs follow one another in run order.
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        ' Stored now because motosTotal is overwritten by the riders-per-relation
                        ' count on the next step.
                        pri_motoruns(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ' CInt throws if getQualifiedRidersFin1 returns something that is not
                        ' numeric. The Catch below then ends the whole build, and the rows written
                        ' so far are kept. The text then reads, for example, "6 of 40 riders are
                        ' qualified for the final runs", with 40 taken from getRidersPerRelation.
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified(pri_limit) = aField
                    End If

                    '2ND RUN
                    If (x + 1) <= NumOfMoto1Runs Then

                        ' The second and third columns repeat the first column's steps for runs
                        ' x+1 and x+2. Each is guarded so that a run past NumOfMoto1Runs is never
                        ' looked up.
                        runcode = aRelationOnRun(x + 1)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (x + 1) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(1, sKey, y)
                        Next

                        pri_class1(pri_limit) = sClassOfRace
                        pri_run1(pri_limit) = x + 1
                        pri_data1(pri_limit) = aStringResult
                        pri_moto1(pri_limit) = "Moto 1"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        pri_motoruns1(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified1(pri_limit) = aField

                    Else

                        ' Empty column past the last run. All six fields are set to empty text,
                        ' and the run field carries the marker only if no earlier column of this
                        ' moto has taken it.
                        pri_class1(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run1(pri_limit) = "END OF MOTO RUNS #1"
                            bEndOfClassList = True
                        Else
                            pri_run1(pri_limit) = ""
                        End If
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""

                    End If

                    '3RD RUN
                    If (x + 2) <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(x + 2)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (x + 2) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(1, sKey, y)
                        Next

                        pri_class2(pri_limit) = sClassOfRace
                        pri_run2(pri_limit) = x + 2
                        pri_data2(pri_limit) = aStringResult
                        pri_moto2(pri_limit) = "Moto 1"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If
                        pri_motoruns2(pri_limit) = sRunNumber

                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified2(pri_limit) = aField

                    Else

                        ' Example with 8 runs: the row for x = 7 holds run 7 and run 8, so only
                        ' this third column lands here and gets the moto 1 marker. When
                        ' NumOfMoto1Runs is a multiple of three, no column of moto 1 is empty and
                        ' no moto 1 marker is written.
                        pri_class2(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run2(pri_limit) = "END OF MOTO RUNS #1"
                            bEndOfClassList = True
                        Else
                            pri_run2(pri_limit) = ""
                        End If
                        pri_data2(pri_limit) = ""
                        pri_moto2(pri_limit) = ""
                        pri_motoruns2(pri_limit) = ""
                        pri_qualified2(pri_limit) = ""

                    End If

                Next x

                '2nd Page
                ridersQualifiedPerMoto = 0
                ' Moto 2 restarts both the class position counter and the end-marker flag, so its
                ' labels and its marker do not depend on how moto 1 ended.
                bEndOfClassList = False
                For x = 1 To NumOfMoto1Runs Step 3

                    ' Moto 2 runs are numbered after all of moto 1. With NumOfMoto1Runs = 7, x =
                    ' 1, 4, 7 maps to runs 8, 11 and 14, and the last row holds run 14 plus the
                    ' moto 2 marker. The loop bound and the column guards still use
                    ' NumOfMoto1Runs, so moto 2 is taken to have as many runs as moto 1.
                    iRun = x + NumOfMoto1Runs

                    pri_limit = pri_limit + 1
                    '1ST RUN
                    If x <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = iRun & "/" & y
                            ' Same eight-position lookup as moto 1, but with 2 as the first
                            ' argument and keys built from the offset run number, for example
                            ' "8/1" for run 8, position 1.
                            aStringResult = aStringResult & findRiderInMixedMotos(2, sKey, y)
                        Next

                        pri_class(pri_limit) = sClassOfRace
                        ' Stores the offset run number rather than x, so with 7 runs in moto 1
                        ' these rows show runs 8, 11 and 14 in their first column.
                        pri_run(pri_limit) = iRun
                        pri_data(pri_limit) = aStringResult
                        pri_moto(pri_limit) = "Moto 2"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        pri_motoruns(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified(pri_limit) = aField
                    End If

                    '2ND RUN
                    If (x + 1) <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun + 1)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (iRun + 1) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(2, sKey, y)
                        Next

                        pri_class1(pri_limit) = sClassOfRace
                        pri_run1(pri_limit) = iRun + 1
                        pri_data1(pri_limit) = aStringResult
                        pri_moto1(pri_limit) = "Moto 2"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        pri_motoruns1(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified1(pri_limit) = aField

                    Else

                        pri_class1(pri_limit) = ""
                        pri_run1(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run1(pri_limit) = "END OF MOTO RUNS #2"
                            bEndOfClassList = True
                        Else
                            pri_run1(pri_limit) = ""
                        End If
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""

                    End If

                    '3RD RUN
                    If (x + 2) <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun + 2)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (iRun + 2) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(2, sKey, y)
                        Next

                        pri_class2(pri_limit) = sClassOfRace
                        pri_run2(pri_limit) = iRun + 2
                        pri_data2(pri_limit) = aStringResult
                        pri_moto2(pri_limit) = "Moto 2"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If
                        pri_motoruns2(pri_limit) = sRunNumber

                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified2(pri_limit) = aField

                    Else

                        pri_class2(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run2(pri_limit) = "END OF MOTO RUNS #2"
                            bEndOfClassList = True
                        Else
                            pri_run2(pri_limit) = ""
                        End If
                        pri_data2(pri_limit) = ""
                        pri_moto2(pri_limit) = ""
                        pri_motoruns2(pri_limit) = ""
                        pri_qualified2(pri_limit) = ""

                    End If

                Next x


                '3ND Page
                ridersQualifiedPerMoto = 0
                ' Reset again so moto 3 gets its own position count and marker. The flag's value
                ' after this loop decides whether the extra row below is added.
                bEndOfClassList = False
                For x = 1 To NumOfMoto1Runs Step 3

                    ' Moto 3 runs follow moto 2 at twice the offset. With NumOfMoto1Runs = 7, the
                    ' rows carry runs 15, 18 and 21 in their first column and end at run 21.
                    iRun = x + 2 * NumOfMoto1Runs

                    pri_limit = pri_limit + 1
                    '1ST RUN
                    If x <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = iRun & "/" & y
                            ' The first argument is 3 here, and keys are built from the doubly
                            ' offset run number, such as "15/2".
                            aStringResult = aStringResult & findRiderInMixedMotos(3, sKey, y)
                        Next

                        pri_class(pri_limit) = sClassOfRace
                        pri_run(pri_limit) = iRun
                        pri_data(pri_limit) = aStringResult
                        pri_moto(pri_limit) = "Moto 3"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        pri_motoruns(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified(pri_limit) = aField
                    End If

                    '2ND RUN
                    If (x + 1) <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun + 1)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (iRun + 1) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(3, sKey, y)
                        Next

                        pri_class1(pri_limit) = sClassOfRace
                        pri_run1(pri_limit) = iRun + 1
                        pri_data1(pri_limit) = aStringResult
                        pri_moto1(pri_limit) = "Moto 3"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If

                        pri_motoruns1(pri_limit) = sRunNumber
                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified1(pri_limit) = aField

                    Else

                        pri_class1(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run1(pri_limit) = "END OF MOTO RUNS #3"
                            bEndOfClassList = True
                        Else
                            pri_run1(pri_limit) = ""
                        End If
                        pri_data1(pri_limit) = ""
                        pri_moto1(pri_limit) = ""
                        pri_motoruns1(pri_limit) = ""
                        pri_qualified1(pri_limit) = ""

                    End If

                    '3RD RUN
                    If (x + 2) <= NumOfMoto1Runs Then

                        runcode = aRelationOnRun(iRun + 2)
                        sClassOfRace = getClassTotal(runcode)

                        aStringResult = ""
                        For y = 1 To 8
                            sKey = (iRun + 2) & "/" & y
                            aStringResult = aStringResult & findRiderInMixedMotos(3, sKey, y)
                        Next

                        pri_class2(pri_limit) = sClassOfRace
                        pri_run2(pri_limit) = iRun + 2
                        pri_data2(pri_limit) = aStringResult
                        pri_moto2(pri_limit) = "Moto 3"

                        'calculate and display moto runs
                        motosTotal = getMotoRuns(runcode)
                        ridersQualifiedPerMoto = ridersQualifiedPerMoto + 1
                        sRunNumber = ridersQualifiedPerMoto & ". von " & motosTotal & " Vorläufen / " & _
                            ridersQualifiedPerMoto & ". of " & motosTotal & " moto runs"
                        If (ridersQualifiedPerMoto = motosTotal) Then
                            ridersQualifiedPerMoto = 0
                        End If
                        pri_motoruns2(pri_limit) = sRunNumber

                        'calculate and display MAX riders per run
                        motosTotal = getRidersPerRelation(runcode)
                        ridersQualified = CInt(getQualifiedRidersFin1(runcode))
                        aField = ridersQualified & " von " & motosTotal & " Fahrer qualifizieren sich fürs Finale / " & _
                            ridersQualified & " of " & motosTotal & " riders are qualified for the final runs"
                        pri_qualified2(pri_limit) = aField

                    Else

                        pri_class2(pri_limit) = ""
                        If Not (bEndOfClassList) Then
                            pri_run2(pri_limit) = "END OF MOTO RUNS #3"
                            bEndOfClassList = True
                        Else
                            pri_run2(pri_limit) = ""
                        End If
                        pri_data2(pri_limit) = ""
                        pri_moto2(pri_limit) = ""
                        pri_motoruns2(pri_limit) = ""
                        pri_qualified2(pri_limit) = ""

                    End If

                Next x


                '4 Page
                If Not (bEndOfClassList) Then

                    ' The flag is still False only when no column of moto 3 was empty, which
                    ' happens when NumOfMoto1Runs is a multiple of three or zero. Example with 6
                    ' runs: moto 3 fills rows 4 and 5 completely, so this extra row 6 carries just
                    ' the moto 3 marker. With 0 runs this becomes row 0, the only row written.
                    pri_limit = pri_limit + 1
                    pri_class(pri_limit) = ""
                    pri_run(pri_limit) = ""
                    pri_data(pri_limit) = ""
                    pri_moto(pri_limit) = ""
                    pri_motoruns(pri_limit) = ""
                    pri_qualified(pri_limit) = ""

                    ' All three columns of the extra row are emptied, and only the middle column's
                    ' run field holds text, so the marker stands alone in the centre.
                    pri_class1(pri_limit) = ""
                    pri_run1(pri_limit) = "END OF MOTO RUNS #3"
                    pri_data1(pri_limit) = ""
                    pri_moto1(pri_limit) = ""
                    pri_motoruns1(pri_limit) = ""
                    pri_qualified1(pri_limit) = ""

                    pri_class2(pri_limit) = ""
                    pri_run2(pri_limit) = ""
                    pri_data2(pri_limit) = ""
                    pri_moto2(pri_limit) = ""
                    pri_motoruns2(pri_limit) = ""
                    pri_qualified2(pri_limit) = ""

                End If

            End With

        Catch ex As Exception
            ' Any exception, such as a non-numeric qualified count, stops the build at the failing
            ' column. The exception is logged through the VB Err object under this form and method
            ' name and then reported to the user. The pri_* arrays and pri_limit keep whatever was
            ' written up to that point.
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

End Class
