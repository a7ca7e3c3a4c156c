''' <summary>
''' Builds the final result lists for every relation of a race. On load it reads the tables
''' MyXML(31), MyXML(dbindex) and MyXML(13), then ranks each relation's riders. Each ranked rider
''' produces three outputs at once: a fixed-width line in rtfPreView and sRidersData, a semicolon
''' line in sCSVData, and an appended row in MyXML(41), which is written back at the end of loading.
''' The shared counter iPlace carries the running place from one Find method to the next within a
''' relation, so the call order in GetRacersResults decides the places. Relations flagged for
''' separate results are instead ranked per sub-class through the year range test in RiderInClass.
''' The print and export buttons only read the arrays filled during load.
''' </summary>
Public Class frmRESULTS

    ' provides print for the relation lists according to servering state and state

    Private dbindex As Integer = 32
    Private formname As String = "frmRESULTS"
    Private formtitle As String = "Ergebnislisten"
    ''' <summary>
    ''' Used only in the close confirmation text and its title.
    ''' </summary>
    Private dbtitle As String = "race.xml"
    ''' <summary>
    ''' Passed as the module name to LogError by every error handler of this form.
    ''' </summary>
    Private modname As String = formname

    ''' <summary>
    ''' Number of positions per final run, 6 or 8, set by GetStartPositions. It bounds the position
    ''' loops of the A, B and P final searches and offsets the B-final slots, so with 8 positions
    ''' the B-final position 1 becomes place 9.
    ''' </summary>
    Private iStartPositions As Integer

    ''' <summary>
    ''' Index of the last filled relation. Starting at -1 puts the first row of MyXML(31) at index
    ''' 0, and all later loops run 0 To iRelation, so they run zero times when no relation was read.
    ''' </summary>
    Private iRelation As Integer = -1
    ''' <summary>
    ''' The relation arrays below use their first dimension, 0 to 100, as the relation index that
    ''' GetRelations assigns.
    ''' </summary>
    Private sRelation(100) As String        ' relation name
    Private sClass(100) As String           ' class description in serveringstate
    ''' <summary>
    ''' Up to four sub-class names per relation, read from columns 3 to 6 of the relation's row.
    ''' Check4Seperation matches these names against MyXML(13), and the separate-results branch
    ''' prints one block per slot.
    ''' </summary>
    Private sClasses(100, 3) As String     ' class description in serveringstate
    ''' <summary>
    ''' True when any sub-class of the relation has "Ja" in column 6 of MyXML(13). It switches
    ''' GetRacersResults to the per-sub-class branch.
    ''' </summary>
    Private bSeperateResults(100) As Boolean ' seperate results for groups in serveringstate
    ''' <summary>
    ''' Filled per relation and sub-class slot from columns 2 and 3 of the matching MyXML(13) row.
    ''' RiderInClass accepts a year inside both bounds, inclusive.
    ''' </summary>
    Private iAgeMin(100, 3) As Integer      ' Birthyear minimum
    Private iAgeMax(100, 3) As Integer      ' Birthyear maximum
    ''' <summary>
    ''' Set per relation, not per sub-class. One matching row with "Ja" in column 5 lowers by one
    ''' the year of every rider that CheckGender reports as "F", in all four sub-classes of that
    ''' relation.
    ''' </summary>
    Private bGirlsBonus(100) As Boolean     ' Girls bonus is awarded 1 year less the class minimum

    ''' <summary>
    ''' Read from column 42 of MyXML(31) and only shown in the rtfRuns summary; no ranking step uses
    ''' it.
    ''' </summary>
    Private iRidersPerRelation(100) As Integer ' number of riders in one relation
    ''' <summary>
    ''' Running place within one relation block, reset to 0 by GetRacersResults. The Out methods
    ''' increment it before use, so after an A and a B final with 8 positions the first rider of the
    ''' 1/2 list gets place 17.
    ''' </summary>
    Private iPlace As Integer

    ''' <summary>
    ''' Seventeen run numbers per relation; slot k comes from column 7 + 2k. A value above 0 in slot
    ''' 8, 12, 14, 15 or 16 is what is1_4FinalRun, is1_2FinalRun, isAFinalRun, isBFinalRun and
    ''' isPFinalRun respectively test.
    ''' </summary>
    Private iRunNumber(100, 16) As Integer  ' relationnumber of differente runs

    ''' <summary>
    ''' One fixed-width print line per relation and slot. The slot index is a place or final
    ''' position, so CreatePrintPages, walking slots 0 to 100, prints the riders in place order no
    ''' matter which Find method filled them.
    ''' </summary>
    Private sRidersData(100, 100) As String  ' data for riders 
    ''' <summary>
    ''' Semicolon line per slot, parallel to sRidersData; ExportResultFile writes the lines longer
    ''' than 10 characters.
    ''' </summary>
    Private sCSVData(100, 100) As String  ' data for riders 

    ''' <summary>
    ''' Heading line of each print page, built with the same width arguments the Find methods pass
    ''' to LeftString for each field.
    ''' </summary>
    Private PrintHeader As String

    ''' <summary>
    ''' Its leading " ;" matches the " ;" that starts every line in sCSVData, leaving the first CSV
    ''' column empty in both.
    ''' </summary>
    Private CSVHeader As String

    ''' <summary>
    ''' The order matters. The ReadXML calls come before GetRelations, which reads MyXML(31) and
    ''' MyXML(13), and before GetRacersResults, which scans MyXML(dbindex). WriteXML(41) comes last,
    ''' so the rows appended during ranking are the ones saved.
    ''' </summary>
    Private Sub frmRESULTS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetMaxScreen(Me)

        Me.Text = ShowTitle("Ergebnislisten - Resultlists")

        CreateDBFilenames()

        CreateHeaders()

        ReadXML(31)
        ReadXML(dbindex)
        ReadXML(13)
        ' Must precede GetRacersResults, since every final search loops 1 To iStartPositions. It
        ' reads MyXML(20), which is not read in this form, so that table's current row has to be
        ' set already.
        GetStartPositions()

        GetRelations()

        GetRacersResults()

        WriteXML(41)

    End Sub

    ''' <summary>
    ''' Keeps rtfRuns ending 100 pixels above the form's bottom, and rtfPreView 100 pixels from the
    ''' right and bottom. For example, a form 800 high with rtfPreView.Top at 120 gives a height of
    ''' 580.
    ''' </summary>
    Private Sub frmRESULTS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        With rtfRuns
            .Height = Me.Height - .Top - 100
        End With

        With rtfPreView

            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100

        End With

    End Sub

    Private Sub CreateHeaders()

        ' The widths 4, 5, 25, 5, 4 and 25 are the same ones the Find methods use for the place,
        ' column 3, the name, column 14, column 6 and column 7, so each rider field stands under
        ' RNG, SNR, NAME, JG, NAT and VEREIN.
        PrintHeader = LeftString("RNG", 4) & LeftString("SNR", 5) & LeftString("NAME", 25) & LeftString("JG", 5) & LeftString("NAT", 4) & LeftString("VEREIN", 25)
        ' An A or B final line has fourteen fields, ending under F1/1. Only P-final lines add a
        ' fifteenth field, column 51, under PGES. Lines of the 1/2 list end after F1/2, and lines
        ' of the 1/4 and moto lists end after F1/4.
        PrintHeader = PrintHeader & LeftString("M1", 5) & LeftString("M2", 5) & LeftString("M3", 5) & LeftString("PKT", 5) & LeftString("PMO", 5) & LeftString("F1/4", 5) & LeftString("F1/2", 5) & LeftString("F1/1", 5) & LeftString("PGES", 5)

        CSVHeader = " ;RNG;SNR;NAME;JG;NAT;VEREIN;M1;M2;M3;PKT;PMO;F1/4;F1/2;F1/1;PGES"

    End Sub

    ''' <summary>
    ''' Compares column 5 of the current row of MyXML(20) after UCase, so "B" and "b" both give 6
    ''' positions; any other value gives 8.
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

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub


    ''' <summary>
    ''' Only a Yes answer closes the form; a No answer leaves it open with nothing changed.
    ''' </summary>
    Private Sub ExitForm()

        Dim txt As String
        Dim response As Integer
        Dim title As String

        txt = "Wollen Sie die " & dbtitle & " wirklich schliessen ?"
        title = dbtitle & " beenden"

        response = MsgBox(txt, vbQuestion + vbYesNo, title)

        ' The No branch is empty on purpose: the form stays open.
        If response = vbNo Then

        Else    ' Benutzer hat "Yes" gewählt.
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' For each row of MyXML(31) it fills one relation index, appends a summary line to rtfRuns and
    ''' resolves the sub-classes. Because iRelation starts at -1 and rises once per row, it always
    ''' equals the row number i, which Check4Classes relies on when it reads row iRel. An exception
    ''' in any row ends the loop, is logged and is shown, and the relations already read stay
    ''' filled.
    ''' </summary>
    Private Sub GetRelations()

        Dim i, j As Integer
        Dim txt As String

        Try

            With MyXML(31)
                ' With limrows at -1, meaning an empty table, the loop does not run and iRelation
                ' stays at -1.
                For i = 0 To .limrows

                    iRelation = iRelation + 1
                    ' store data in array
                    sRelation(iRelation) = .data(i, 1)
                    sClass(iRelation) = .data(i, 2)

                    ' The run numbers sit in every second column from 7 to 39. For example, slot
                    ' 14, which isAFinalRun tests, comes from column 7 + 28 = 35, and slot 16
                    ' comes from column 39.
                    iRunNumber(iRelation, 0) = CInt0(.data(i, 7))
                    iRunNumber(iRelation, 1) = CInt0(.data(i, 9))
                    iRunNumber(iRelation, 2) = CInt0(.data(i, 11))
                    iRunNumber(iRelation, 3) = CInt0(.data(i, 13))
                    iRunNumber(iRelation, 4) = CInt0(.data(i, 15))
                    iRunNumber(iRelation, 5) = CInt0(.data(i, 17))
                    iRunNumber(iRelation, 6) = CInt0(.data(i, 19))
                    iRunNumber(iRelation, 7) = CInt0(.data(i, 21))
                    iRunNumber(iRelation, 8) = CInt0(.data(i, 23))
                    iRunNumber(iRelation, 9) = CInt0(.data(i, 25))
                    iRunNumber(iRelation, 10) = CInt0(.data(i, 27))
                    iRunNumber(iRelation, 11) = CInt0(.data(i, 29))
                    iRunNumber(iRelation, 12) = CInt0(.data(i, 31))
                    iRunNumber(iRelation, 13) = CInt0(.data(i, 33))
                    iRunNumber(iRelation, 14) = CInt0(.data(i, 35))
                    iRunNumber(iRelation, 15) = CInt0(.data(i, 37))
                    iRunNumber(iRelation, 16) = CInt0(.data(i, 39))

                    iRidersPerRelation(iRelation) = CInt0(.data(i, 42))

                    ' Clears both output arrays of this relation first, so slots no Find method
                    ' writes stay empty and are dropped by the length filters in CreatePrintPages
                    ' and ExportResultFile.
                    CleanRelArray(iRelation)


                    ' Summary line: "Rel.:", the relation name at width 4, the class at width 25,
                    ' and the rider count through RightString at width 4, followed by " Fahrer".
                    txt = "Rel.:" & LeftString(sRelation(iRelation), 4)
                    txt = txt & LeftString(sClass(iRelation), 25)

                    txt = txt & RightString(iRidersPerRelation(iRelation), 4) & " Fahrer" & vbNewLine
                    rtfRuns.Text = rtfRuns.Text & txt
                    ' Flags and names are reset before the two checks, because Check4Seperation
                    ' only ever sets the flags to True and matches against the names Check4Classes
                    ' has just stored.
                    bGirlsBonus(iRelation) = False
                    bSeperateResults(iRelation) = False
                    bSeperateResults(iRelation) = False
                    For j = 0 To 3
                        sClasses(iRelation, j) = ""
                    Next
                    ' Must run before Check4Seperation, which looks up the names stored here.
                    Check4Classes(iRelation)
                    Check4Seperation(iRelation)

                Next
            End With

        Catch ex As Exception
            ' Logs the error under this method's name and tells the user; relations read before
            ' the failing row remain usable.
            LogError(Err, modname, "GetRelations")
            MsgBox("Error while searching relations", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Compares every row of MyXML(13) with each of the relation's four sub-class names. The two
    ''' flags are only ever turned on, so a single "Ja" row sets them for the whole relation. The
    ''' age bounds are overwritten on each match, so when several rows carry the same name, the last
    ''' one in table order decides. A slot whose name matches no row keeps its bounds at their
    ''' initial 0.
    ''' </summary>
    Private Sub Check4Seperation(ByVal iRel As Integer)

        Dim i, j As Integer

        With MyXML(13)
            For i = 0 To .limrows
                For j = 0 To 3
                    ' A row can match more than one slot when the relation lists the same
                    ' sub-class name twice; each such slot then gets the same bounds.
                    If .data(i, 1) = sClasses(iRel, j) Then
                        If .data(i, 5) = "Ja" Then
                            bGirlsBonus(iRel) = True
                        End If
                        If .data(i, 6) = "Ja" Then
                            bSeperateResults(iRel) = True
                        End If
                        ' The bounds go through CInt0 before being stored as Integers, and
                        ' RiderInClass compares rider years against them.
                        iAgeMin(iRel, j) = CInt0(.data(i, 2))
                        iAgeMax(iRel, j) = CInt0(.data(i, 3))
                    End If
                Next
            Next
        End With


    End Sub


    ''' <summary>
    ''' Copies columns 3 to 6 of row iRel into sub-class slots 0 to 3: slot i takes column i + 3. It
    ''' uses iRel as a table row, which fits only because GetRelations keeps the relation index
    ''' equal to the row number.
    ''' </summary>
    Private Sub Check4Classes(ByVal iRel As Integer)

        Dim txt As String
        Dim i As Integer

        With MyXML(31)
            For i = 0 To 3
                txt = .data(iRel, i + 3)
                sClasses(iRel, i) = txt
            Next
        End With

    End Sub


    ''' <summary>
    ''' Resets every slot, 0 to 100, of one relation in both output arrays.
    ''' </summary>
    Private Sub CleanRelArray(ByVal idx As Integer)

        Dim j As Integer

        For j = 0 To 100
            sRidersData(idx, j) = ""
            sCSVData(idx, j) = ""
        Next

    End Sub


    ''' <summary>
    ''' Walks every relation, writes its heading into rtfPreView and calls the Find methods for the
    ''' runs the relation has. In the plain branch the order is A, B and P final, then the 1/2, 1/4
    ''' and moto lists, and it matters because each step continues from the iPlace left by the one
    ''' before. In the separate branch each of the four sub-classes gets its own block with only the
    ''' three final searches, so riders listed by the Out methods do not appear there.
    ''' </summary>
    Private Sub GetRacersResults()

        Dim i, j As Integer

        Try

            With MyXML(41)
                ' Setting both markers to -1 empties MyXML(41), so the Find methods append from
                ' row 0 and the table written in Load holds only this run's rows.
                .actrow = -1
                .limrows = -1
            End With

            StartProgressBar(0, iRelation)

            For i = 0 To iRelation
                SetProgressBar(i)

                ' The plain branch ranks the whole relation under its sClass heading.
                If bSeperateResults(i) = False Then
                    rtfPreView.Text = rtfPreView.Text & vbNewLine & sClass(i)
                    iPlace = 0
                    ' Each run is checked on its own. A relation with a B final but no A final
                    ' still prints its B riders from place iStartPositions + 1, for example 7 to
                    ' 12 with 6 positions.
                    If isAFinalRun(i) = True Then
                        FindRidersInAFinal(i)
                    End If

                    If isBFinalRun(i) = True Then
                        FindRidersInBFinal(i)
                    End If
                    If isPFinalRun(i) = True Then
                        FindRidersInPFinal(i)
                    End If
                    If is1_2FinalRun(i) = True Then
                        FindRidersInFinal2Out(i)
                    End If
                    If is1_4FinalRun(i) = True Then
                        FindRidersInFinal4Out(i)
                    End If

                    ' Runs for every relation in this branch, even one with no final at all; its
                    ' first moto-out rider then gets place 1.
                    FindRidersInMotosOut(i)
                Else
                    ' All four slots are processed. The iPlace reset here is overwritten by the
                    ' mixed methods, which set their own start values.
                    For j = 0 To 3
                        rtfPreView.Text = rtfPreView.Text & vbNewLine & sClasses(i, j)
                        iPlace = 0
                        If isAFinalRun(i) = True Then
                            FindRidersInMixedAFinal(i, j)
                        End If
                        If isBFinalRun(i) = True Then
                            FindRidersInMixedBFinal(i, j)
                        End If
                        If isPFinalRun(i) = True Then
                            FindRidersInMixedPFinal(i, j)
                        End If

                    Next
                End If

            Next

            ' Hides the bar only after the last relation; when an error ends the loop, the bar
            ' stays visible.
            StopProgressBar()

        Catch ex As Exception
            LogError(Err, modname, "GetRacersResults")
            MsgBox("Error while searching results", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' True only when run slot 14 of the relation holds a value above 0.
    ''' </summary>
    Private Function isAFinalRun(ByVal idx As Integer) As Boolean

        isAFinalRun = False
        If iRunNumber(idx, 14) > 0 Then
            isAFinalRun = True
        End If

    End Function

    ''' <summary>
    ''' True only when run slot 15 of the relation holds a value above 0.
    ''' </summary>
    Private Function isBFinalRun(ByVal idx As Integer) As Boolean

        isBFinalRun = False
        If iRunNumber(idx, 15) > 0 Then
            isBFinalRun = True
        End If

    End Function

    ''' <summary>
    ''' True only when run slot 16 of the relation holds a value above 0.
    ''' </summary>
    Private Function isPFinalRun(ByVal idx As Integer) As Boolean

        isPFinalRun = False
        If iRunNumber(idx, 16) > 0 Then
            isPFinalRun = True
        End If

    End Function

    ''' <summary>
    ''' True only when run slot 12 of the relation holds a value above 0.
    ''' </summary>
    Private Function is1_2FinalRun(ByVal idx As Integer) As Boolean

        is1_2FinalRun = False
        If iRunNumber(idx, 12) > 0 Then
            is1_2FinalRun = True
        End If

    End Function

    ''' <summary>
    ''' True only when run slot 8 of the relation holds a value above 0.
    ''' </summary>
    Private Function is1_4FinalRun(ByVal idx As Integer) As Boolean

        is1_4FinalRun = False
        If iRunNumber(idx, 8) > 0 Then
            is1_4FinalRun = True
        End If

    End Function


    ''' <summary>
    ''' For each position i from 1 to iStartPositions it scans all riders for one in this relation
    ''' whose column 46 converts to i, and stops at the first such row, so of two riders with the
    ''' same position only the earlier one in table order is shown. The line goes to slot i with
    ''' place i. A position no rider holds leaves a gap and adds no MyXML(41) row.
    ''' </summary>
    Private Sub FindRidersInAFinal(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For i = 1 To iStartPositions
                    ' Set before the search, so after the loop iPlace equals iStartPositions even
                    ' when the last positions were empty.
                    iPlace = i
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 46)) = i Then
                            ' item is a String, so the Integer position is stored as text; for
                            ' example, 3 becomes "3".
                            item = i
                            sRidersData(rel, i) = LeftString(item, 4)
                            sCSVData(rel, i) = " ;" & item & ";"
                            item = .data(j, 3)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            ' Printed as column 1, a space and column 2; the MyXML(41) row below
                            ' stores the two in the opposite order.
                            item = .data(j, 1) & " " & .data(j, 2)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 14)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            item = .data(j, 6)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 4)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 7)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' Each of the three moto fields takes column 21, 22 or 23 and appends
                            ' its companion column 26, 27 or 28 only when the companion has more
                            ' than one character. For example, "4" with "xy" prints "4xy", while a
                            ' one-character companion is dropped.
                            item = .data(j, 21)
                            If Len(.data(j, 26)) > 1 Then
                                item = item & .data(j, 26)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 22)
                            If Len(.data(j, 27)) > 1 Then
                                item = item & .data(j, 27)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 23)
                            If Len(.data(j, 28)) > 1 Then
                                item = item & .data(j, 28)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            ' Columns 24 and 25 go in unchanged, under PKT and PMO.
                            item = .data(j, 24)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 25)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' Each later run field shows the value with its companion column when
                            ' CInt0 of the value is above 0, and "." otherwise. For example,
                            ' column 34 "5" with column 35 "a" gives "5a", and a value of 0 gives
                            ' a dot in both print and CSV.
                            test = CInt0(.data(j, 34))
                            If test > 0 Then
                                item = .data(j, 34) & .data(j, 35)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            test = CInt0(.data(j, 38))
                            If test > 0 Then
                                item = .data(j, 38) & .data(j, 39)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' Column 46 always equals i here, at least 1, so this field always
                            ' shows column 46 with column 49 and never the dot.
                            test = CInt0(.data(j, 46))
                            If test > 0 Then
                                item = .data(j, 46) & .data(j, 49)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' The preview line is appended at once, so the preview follows the
                            ' search order, while the print page later follows slot order.
                            rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, i)

                            ' limrows is advanced first and then used as the new row index, so
                            ' MyXML(41) rows are numbered 0, 1, 2 in the order riders are found;
                            ' column 0 repeats that index.
                            MyXML(41).limrows = MyXML(41).limrows + 1
                            idx = MyXML(41).limrows
                            MyXML(41).data(idx, 0) = idx

                            MyXML(41).data(idx, 1) = sClass(rel)
                            MyXML(41).data(idx, 2) = iPlace
                            MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                            MyXML(41).data(idx, 4) = .data(j, 7)
                            MyXML(41).data(idx, 5) = sRelation(rel)

                            ' Leaves only the row scan and moves on to the next position.
                            Exit For

                        End If
                    Next
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInAFinal")
            MsgBox("Error while searching for riders in a-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Works like the A-final search, but counts only riders for whom RiderInClass accepts this
    ''' sub-class, and prints a counter over those riders instead of the position. For example, if
    ''' the riders at positions 2 and 5 belong to the sub-class, they print places 1 and 2 but stay
    ''' in slots 2 and 5.
    ''' </summary>
    Private Sub FindRidersInMixedAFinal(ByVal rel As Integer, ByVal subrel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                ' Starts at 1 and is incremented right after use, so it always holds the next free
                ' place; that is why the MyXML(41) row stores iPlace - 1.
                iPlace = 1
                For i = 1 To iStartPositions
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 46)) = i Then
                            ' The class test comes after the position match, so a position held by
                            ' a rider of another sub-class is skipped without moving the counter.
                            If RiderInClass(rel, subrel, j) = True Then
                                item = iPlace
                                iPlace = iPlace + 1
                                sRidersData(rel, i) = LeftString(item, 4)
                                sCSVData(rel, i) = " ;" & item & ";"
                                item = .data(j, 3)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 1) & " " & .data(j, 2)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 14)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                item = .data(j, 6)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 4)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 7)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                item = .data(j, 21)
                                If Len(.data(j, 26)) > 1 Then
                                    item = item & .data(j, 26)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 22)
                                If Len(.data(j, 27)) > 1 Then
                                    item = item & .data(j, 27)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 23)
                                If Len(.data(j, 28)) > 1 Then
                                    item = item & .data(j, 28)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 24)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 25)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 34))
                                If test > 0 Then
                                    item = .data(j, 34) & .data(j, 35)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 38))
                                If test > 0 Then
                                    item = .data(j, 38) & .data(j, 39)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 46))
                                If test > 0 Then
                                    item = .data(j, 46) & .data(j, 49)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, i)

                                MyXML(41).limrows = MyXML(41).limrows + 1
                                idx = MyXML(41).limrows
                                MyXML(41).data(idx, 0) = idx

                                MyXML(41).data(idx, 1) = sClasses(rel, subrel)
                                MyXML(41).data(idx, 2) = iPlace - 1
                                MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                                MyXML(41).data(idx, 4) = .data(j, 7)
                                MyXML(41).data(idx, 5) = sRelation(rel)
                                Exit For

                            End If
                        End If
                    Next
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInMixedAFinal")
            MsgBox("Error while searching for riders in mixed a-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Matches column 45 against position i and puts each line in slot and place i +
    ''' iStartPositions, after all A-final slots; for example, with 6 positions B position 1 is
    ''' place 7. The fields follow the A final, except that the last run field comes from columns 45
    ''' and 48.
    ''' </summary>
    Private Sub FindRidersInBFinal(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For i = 1 To iStartPositions
                    ' After the loop iPlace equals twice iStartPositions, for example 16, and the
                    ' Out lists continue from there when no P final follows.
                    iPlace = i + iStartPositions
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 45)) = i Then

                            item = iPlace
                            sRidersData(rel, iPlace) = LeftString(item, 4)
                            sCSVData(rel, iPlace) = " ;" & item & ";"
                            item = .data(j, 3)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 1) & " " & .data(j, 2)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 25)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 14)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 6)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 4)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 7)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 25)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 21)
                            If Len(.data(j, 26)) > 1 Then
                                item = item & .data(j, 26)
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 22)
                            If Len(.data(j, 27)) > 1 Then
                                item = item & .data(j, 27)
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 23)
                            If Len(.data(j, 28)) > 1 Then
                                item = item & .data(j, 28)
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 24)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                            item = .data(j, 25)
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"


                            test = CInt0(.data(j, 34))
                            If test > 0 Then
                                item = .data(j, 34) & .data(j, 35)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                            test = CInt0(.data(j, 38))
                            If test > 0 Then
                                item = .data(j, 38) & .data(j, 39)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                            ' The match guarantees column 45 equals i, which is at least 1, so
                            ' this field always shows column 45 with column 48.
                            test = CInt0(.data(j, 45))
                            If test > 0 Then
                                item = .data(j, 45) & .data(j, 48)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                            sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                            rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, iPlace)

                            MyXML(41).limrows = MyXML(41).limrows + 1
                            idx = MyXML(41).limrows
                            MyXML(41).data(idx, 0) = idx

                            MyXML(41).data(idx, 1) = sClass(rel)
                            MyXML(41).data(idx, 2) = iPlace
                            MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                            MyXML(41).data(idx, 4) = .data(j, 7)
                            MyXML(41).data(idx, 5) = sRelation(rel)
                            Exit For

                        End If
                    Next
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInBFinal")
            MsgBox("Error while searching for riders in b-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' For example, with 8 positions and sub-class riders at B positions 3 and 4, they print places
    ''' 9 and 10 while their lines go to slots 11 and 12.
    ''' </summary>
    Private Sub FindRidersInMixedBFinal(ByVal rel As Integer, ByVal subrel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                ' Counts on from iStartPositions + 1 for this sub-class only; the stored place is
                ' again place - 1. The slot is the B-final position after the A-final slots.
                Dim place As Integer
                place = 1 + iStartPositions
                For i = 1 To iStartPositions
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 45)) = i Then
                            ' Riders of other sub-classes at a B position are skipped without
                            ' advancing place or touching iPlace.
                            If RiderInClass(rel, subrel, j) = True Then
                                item = place
                                place = place + 1
                                ' Set only when a sub-class rider is found, so afterwards iPlace
                                ' holds that rider's slot or, when none matched, the value the
                                ' mixed A search left.
                                iPlace = i + iStartPositions
                                sRidersData(rel, iPlace) = LeftString(item, 4)
                                sCSVData(rel, iPlace) = " ;" & item & ";"
                                item = .data(j, 3)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 1) & " " & .data(j, 2)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 25)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 14)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 6)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 4)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 7)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 25)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 21)
                                If Len(.data(j, 26)) > 1 Then
                                    item = item & .data(j, 26)
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 22)
                                If Len(.data(j, 27)) > 1 Then
                                    item = item & .data(j, 27)
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 23)
                                If Len(.data(j, 28)) > 1 Then
                                    item = item & .data(j, 28)
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 24)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"
                                item = .data(j, 25)
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                                test = CInt0(.data(j, 34))
                                If test > 0 Then
                                    item = .data(j, 34) & .data(j, 35)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                                test = CInt0(.data(j, 38))
                                If test > 0 Then
                                    item = .data(j, 38) & .data(j, 39)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                                test = CInt0(.data(j, 45))
                                If test > 0 Then
                                    item = .data(j, 45) & .data(j, 48)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, iPlace) = sRidersData(rel, iPlace) & LeftString(item, 5)
                                sCSVData(rel, iPlace) = sCSVData(rel, iPlace) & item & ";"

                                rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, iPlace)

                                MyXML(41).limrows = MyXML(41).limrows + 1
                                idx = MyXML(41).limrows
                                MyXML(41).data(idx, 0) = idx

                                MyXML(41).data(idx, 1) = sClasses(rel, subrel)
                                MyXML(41).data(idx, 2) = place - 1
                                MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                                MyXML(41).data(idx, 4) = .data(j, 7)
                                MyXML(41).data(idx, 5) = sRelation(rel)
                                Exit For

                            End If
                        End If
                    Next
                Next

            End With


        Catch ex As Exception
            LogError(Err, modname, "FindRidersInMixedBFinal")
            MsgBox("Error while searching for riders in mixed b-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Matches column 50 against position i, but only for riders whose columns 45 and 46 both
    ''' convert to 0, which are exactly the riders the B and A searches cannot pick. Lines go to
    ''' slots 1 to iStartPositions with place i, the same slots the A-final search uses.
    ''' </summary>
    Private Sub FindRidersInPFinal(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For i = 1 To iStartPositions
                    ' Sets iPlace back to i, so Out lists that follow a P final continue from
                    ' iStartPositions + 1, not from the end of the B final.
                    iPlace = i
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 50)) = i And CInt0(.data(j, 45)) = 0 And CInt0(.data(j, 46)) = 0 Then
                            item = i
                            sRidersData(rel, i) = LeftString(item, 4)
                            sCSVData(rel, i) = " ;" & item & ";"
                            item = .data(j, 3)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 1) & " " & .data(j, 2)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 14)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            item = .data(j, 6)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 4)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 7)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            item = .data(j, 21)
                            If Len(.data(j, 26)) > 1 Then
                                item = item & .data(j, 26)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            item = .data(j, 22)
                            If Len(.data(j, 27)) > 1 Then
                                item = item & .data(j, 27)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 23)
                            If Len(.data(j, 28)) > 1 Then
                                item = item & .data(j, 28)
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 24)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                            item = .data(j, 25)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            test = CInt0(.data(j, 34))
                            If test > 0 Then
                                item = .data(j, 34) & .data(j, 35)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            test = CInt0(.data(j, 38))
                            If test > 0 Then
                                item = .data(j, 38) & .data(j, 39)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' Here the F1/1 field uses columns 44 and 47. Nothing in the filter
                            ' guarantees column 44 is above 0, so this field can print ".".
                            test = CInt0(.data(j, 44))
                            If test > 0 Then
                                item = .data(j, 44) & .data(j, 47)
                            Else
                                item = "."
                            End If
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            ' Column 51 is added unchanged as a fifteenth field, under PGES.
                            item = .data(j, 51)
                            sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                            sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                            rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, i)

                            MyXML(41).limrows = MyXML(41).limrows + 1
                            idx = MyXML(41).limrows
                            MyXML(41).data(idx, 0) = idx

                            MyXML(41).data(idx, 1) = sClass(rel)
                            MyXML(41).data(idx, 2) = iPlace
                            MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                            MyXML(41).data(idx, 4) = .data(j, 7)
                            MyXML(41).data(idx, 5) = sRelation(rel)
                            Exit For

                        End If
                    Next
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInPFinal")
            MsgBox("Error while searching for riders in p-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Combines the P-final filter with RiderInClass and the counter scheme of the mixed A search:
    ''' iPlace starts at 1, the printed place is the counter, the slot is the position i, and
    ''' MyXML(41) stores iPlace - 1.
    ''' </summary>
    Private Sub FindRidersInMixedPFinal(ByVal rel As Integer, ByVal subrel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                iPlace = 1
                For i = 1 To iStartPositions
                    For j = 0 To .limrows
                        If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 50)) = i And CInt0(.data(j, 45)) = 0 And CInt0(.data(j, 46)) = 0 Then
                            If RiderInClass(rel, subrel, j) = True Then
                                item = iPlace
                                iPlace = iPlace + 1
                                sRidersData(rel, i) = LeftString(item, 4)
                                sCSVData(rel, i) = " ;" & item & ";"
                                item = .data(j, 3)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 1) & " " & .data(j, 2)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 14)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 6)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 4)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 7)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 25)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 21)
                                If Len(.data(j, 26)) > 1 Then
                                    item = item & .data(j, 26)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 22)
                                If Len(.data(j, 27)) > 1 Then
                                    item = item & .data(j, 27)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 23)
                                If Len(.data(j, 28)) > 1 Then
                                    item = item & .data(j, 28)
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 24)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"
                                item = .data(j, 25)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 34))
                                If test > 0 Then
                                    item = .data(j, 34) & .data(j, 35)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 38))
                                If test > 0 Then
                                    item = .data(j, 38) & .data(j, 39)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                test = CInt0(.data(j, 44))
                                If test > 0 Then
                                    item = .data(j, 44) & .data(j, 47)
                                Else
                                    item = "."
                                End If
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"

                                item = .data(j, 51)
                                sRidersData(rel, i) = sRidersData(rel, i) & LeftString(item, 5)
                                sCSVData(rel, i) = sCSVData(rel, i) & item & ";"


                                rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, i)

                                MyXML(41).limrows = MyXML(41).limrows + 1
                                idx = MyXML(41).limrows
                                MyXML(41).data(idx, 0) = idx

                                MyXML(41).data(idx, 1) = sClasses(rel, subrel)
                                MyXML(41).data(idx, 2) = iPlace - 1
                                MyXML(41).data(idx, 3) = .data(j, 2) & " " & .data(j, 1)
                                MyXML(41).data(idx, 4) = .data(j, 7)
                                MyXML(41).data(idx, 5) = sRelation(rel)
                                Exit For

                            End If
                        End If
                    Next
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInMixedPFinal")
            MsgBox("Error while searching for riders in mixed p-final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub


    ''' <summary>
    ''' Reads the rider's year from column 15 and the gender through CheckGender on column 8. With
    ''' the relation's bonus flag on, an "F" rider's year is lowered by one before the inclusive
    ''' range test. For example, with bounds 2010 to 2011, a girl born in 2012 tests as 2011 and is
    ''' accepted, while a boy born in 2012 is not.
    ''' </summary>
    Private Function RiderInClass(ByVal rel As Integer, ByVal subrel As Integer, ByVal rider As Integer)

        Dim result As Boolean = False
        Dim itemint As Integer
        Dim itemstr As String

        With MyXML(dbindex)
            itemint = CInt0(.data(rider, 15))
            itemstr = CheckGender(.data(rider, 8))
            ' The bonus is read per relation, so it applies in every sub-class of a relation whose
            ' flag is set.
            If bGirlsBonus(rel) = True And itemstr = "F" Then
                itemint = itemint - 1
            End If
            If itemint >= iAgeMin(rel, subrel) And itemint <= iAgeMax(rel, subrel) Then
                result = True
            End If
        End With

        Return result

    End Function


    ''' <summary>
    ''' Lists every rider of the relation with column 36 above 0 and columns 40, 41 and 42 all 0, in
    ''' table order rather than by result. Each rider takes the next place from iPlace and the slot
    ''' of that place; the line ends after the F1/2 field. A place above 100 has no slot, so the
    ''' resulting index error ends the list through the handler.
    ''' </summary>
    Private Sub FindRidersInFinal2Out(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For j = 0 To .limrows
                    If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 36)) > 0 _
                    And CInt0(.data(j, 40)) = 0 And CInt0(.data(j, 41)) = 0 And CInt0(.data(j, 42)) = 0 Then
                        ' Incremented before use, so places continue right after the last final
                        ' place; for example, the first rider gets 17 after an A and a B final
                        ' with 8 positions.
                        iPlace = iPlace + 1
                        idx = iPlace
                        ' The place column stays blank in print and CSV; only the MyXML(41) row
                        ' records the number.
                        item = " "
                        sRidersData(rel, idx) = LeftString(item, 4)
                        sCSVData(rel, idx) = " ;" & item & ";"

                        item = .data(j, 3)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 1) & " " & .data(j, 2)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 14)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 6)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 4)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 7)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 21)
                        If Len(.data(j, 26)) > 1 Then
                            item = item & .data(j, 26)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 22)
                        If Len(.data(j, 27)) > 1 Then
                            item = item & .data(j, 27)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 23)
                        If Len(.data(j, 28)) > 1 Then
                            item = item & .data(j, 28)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 24)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 25)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        test = CInt0(.data(j, 34))
                        If test > 0 Then
                            item = .data(j, 34) & .data(j, 35)
                        Else
                            item = "."
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        test = CInt0(.data(j, 38))
                        If test > 0 Then
                            item = .data(j, 38) & .data(j, 39)
                        Else
                            item = "."
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, idx)

                        MyXML(41).limrows = MyXML(41).limrows + 1
                        ' With no position loop in this method, i is reused as the new MyXML(41)
                        ' row index.
                        i = MyXML(41).limrows
                        MyXML(41).data(i, 0) = i

                        MyXML(41).data(i, 1) = sClass(rel)
                        MyXML(41).data(i, 2) = iPlace
                        MyXML(41).data(i, 3) = .data(j, 2) & " " & .data(j, 1)
                        MyXML(41).data(i, 4) = .data(j, 7)
                        MyXML(41).data(i, 5) = sRelation(rel)

                    End If
                Next


            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInFinal2Out")
            MsgBox("Error while searching for riders out in 1/2 final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Takes riders with column 36 at 0 and column 32 above 0, again in table order with
    ''' consecutive places from iPlace. The 1/2 list requires column 36 above 0, so no rider appears
    ''' in both lists. Lines end after the F1/4 field.
    ''' </summary>
    Private Sub FindRidersInFinal4Out(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For j = 0 To .limrows
                    If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 36)) = 0 And CInt0(.data(j, 32)) > 0 Then
                        iPlace = iPlace + 1
                        idx = iPlace
                        item = " "
                        sRidersData(rel, idx) = LeftString(item, 4)
                        sCSVData(rel, idx) = " ;" & item & ";"

                        item = .data(j, 3)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 1) & " " & .data(j, 2)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 14)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 6)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 4)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 7)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 21)
                        If Len(.data(j, 26)) > 1 Then
                            item = item & .data(j, 26)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 22)
                        If Len(.data(j, 27)) > 1 Then
                            item = item & .data(j, 27)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 23)
                        If Len(.data(j, 28)) > 1 Then
                            item = item & .data(j, 28)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 24)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 25)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"


                        test = CInt0(.data(j, 34))
                        If test > 0 Then
                            item = .data(j, 34) & .data(j, 35)
                        Else
                            item = "."
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, idx)

                        MyXML(41).limrows = MyXML(41).limrows + 1
                        i = MyXML(41).limrows
                        MyXML(41).data(i, 0) = i

                        MyXML(41).data(i, 1) = sClass(rel)
                        MyXML(41).data(i, 2) = iPlace
                        MyXML(41).data(i, 3) = .data(j, 2) & " " & .data(j, 1)
                        MyXML(41).data(i, 4) = .data(j, 7)
                        MyXML(41).data(i, 5) = sRelation(rel)

                    End If
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInFinal4Out")
            MsgBox("Error while searching for riders out in 1/4 final run", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Takes riders with columns 32, 36, 40, 41 and 42 all at 0 and column 25 above 0. Because
    ''' column 36 or 32 is above 0 for everyone in the 1/2 and 1/4 lists, no rider from those lists
    ''' appears here. A rider whose column 25 is not above 0 is not listed by this method. Lines end
    ''' after the F1/4 field.
    ''' </summary>
    Private Sub FindRidersInMotosOut(ByVal rel As Integer)

        Dim idx As Integer
        Dim item As String
        Dim i, j, test As Integer

        Try

            With MyXML(dbindex)

                For j = 0 To .limrows
                    If sRelation(rel) = .data(j, 16) And CInt0(.data(j, 32)) = 0 And CInt0(.data(j, 36)) = 0 And CInt0(.data(j, 40)) = 0 And CInt0(.data(j, 41)) = 0 And CInt0(.data(j, 42)) = 0 And CInt0(.data(j, 25)) > 0 Then
                        iPlace = iPlace + 1
                        idx = iPlace
                        item = " "
                        sRidersData(rel, idx) = LeftString(item, 4)
                        sCSVData(rel, idx) = " ;" & item & ";"

                        item = .data(j, 3)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 1) & " " & .data(j, 2)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 14)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 6)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 4)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 7)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 25)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        item = .data(j, 21)
                        If Len(.data(j, 26)) > 1 Then
                            item = item & .data(j, 26)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 22)
                        If Len(.data(j, 27)) > 1 Then
                            item = item & .data(j, 27)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 23)
                        If Len(.data(j, 28)) > 1 Then
                            item = item & .data(j, 28)
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 24)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"
                        item = .data(j, 25)
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        test = CInt0(.data(j, 34))
                        If test > 0 Then
                            item = .data(j, 34) & .data(j, 35)
                        Else
                            item = "."
                        End If
                        sRidersData(rel, idx) = sRidersData(rel, idx) & LeftString(item, 5)
                        sCSVData(rel, idx) = sCSVData(rel, idx) & item & ";"

                        rtfPreView.Text = rtfPreView.Text & vbNewLine & sRidersData(rel, idx)

                        MyXML(41).limrows = MyXML(41).limrows + 1
                        i = MyXML(41).limrows
                        MyXML(41).data(i, 0) = i

                        MyXML(41).data(i, 1) = sClass(rel)
                        MyXML(41).data(i, 2) = iPlace
                        MyXML(41).data(i, 3) = .data(j, 2) & " " & .data(j, 1)
                        MyXML(41).data(i, 4) = .data(j, 7)
                        MyXML(41).data(i, 5) = sRelation(rel)

                    End If
                Next

            End With

        Catch ex As Exception
            LogError(Err, modname, "FindRidersInMotosOut")
            MsgBox("Error while searching for riders out in moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any failing statement silently, so a failure in page building,
    ''' the dialog or printer setup does not stop the method. It first fills the shared pri_ globals
    ''' through CreatePrintPages. Then frmPRINTSTART chooses copies, preview and printer, and those
    ''' settings, together with the orientation and alignment boxes, are passed to the
    ''' clsListviewPrint object built around ListView1.
    ''' </summary>
    Private Sub PrintList()

        Dim objPrint As clsListviewPrint
        Dim mylabeltext As String
        Dim sName As String = Nothing ' Name of report

        On Error Resume Next

        ' Clearing the buffer before CreatePrintPages means the pages always come from the current
        ' sRidersData.
        ClearPrintBuffer()
        pri_mode = 41
        pri_idx = 0
        pri_organisation = GetOrganisation()
        pri_event_date = GetEventDate()
        pri_officials = GetOfficials()
        pri_info = "ERGEBNISLISTEN / FINAL RESULT LISTS"

        CreatePrintPages()

        mylabeltext = "Hier kommt die Überschrift" & vbNewLine & "_______"
        objPrint = New clsListviewPrint(Me.ListView1, mylabeltext)

        ' The Using block disposes the dialog on both paths, including the early Exit Sub on
        ' Cancel.
        Using formPrintStart As New frmPRINTSTART

            formPrintStart.FormularName = "Drucken Listview"
            formPrintStart.PrinterName = sName


            ' Werden die veränderbaren Punkte auf der Startmaske mit Info aktualisiert
            formPrintStart.Copies = 1

            ' start print window
            formPrintStart.ShowDialog()
            ' A cancelled dialog returns without printing; the pri_ buffers stay filled.
            If formPrintStart.Cancel = True Then

                Exit Sub

            Else
                ' Initialisierung für den Reportausdruck
                Application.DoEvents()

                objPrint.Copies = formPrintStart.Copies
                objPrint.Preview = formPrintStart.Preview
                objPrint.PrinterName = formPrintStart.PrinterName
                ' Orientation follows rbtQuer and centering follows chkAlign as they are when
                ' printing starts.
                objPrint.Landscape = rbtQuer.Checked()
                objPrint.ListviewAlignCenter = chkAlign.Checked()
                objPrint.Print() ' Start den Ausdruck

            End If

        End Using

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Makes one page per relation. pri_limit rises together with i, so pri_class and pri_data
    ''' share the relation's index. A page is PrintHeader, a blank line, and every slot line longer
    ''' than 20 characters in slot order 0 to 100, which puts the final riders and the Out riders in
    ''' place order.
    ''' </summary>
    Private Sub CreatePrintPages()

        Dim itemstr As String
        Dim i, j As Integer

        Try
            pri_limit = -1
            StartProgressBar(0, iRelation)
            SetProgressBar(0)
            For i = 0 To iRelation

                pri_limit = pri_limit + 1

                pri_class(pri_limit) = sClass(i)


                itemstr = PrintHeader & vbNewLine & vbNewLine
                For j = 0 To 100
                    ' The length test drops the slots CleanRelArray left empty.
                    If Len(sRidersData(i, j)) > 20 Then
                        itemstr = itemstr & sRidersData(i, j) & vbNewLine
                    End If
                Next

                pri_data(pri_limit) = itemstr

                SetProgressBar(i)

            Next
            StopProgressBar()

        Catch ex As Exception
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the range from mi to ma, shows the bar and its text, and resets the value; with On
    ''' Error Resume Next, any value the bar rejects is skipped rather than raised.
    ''' </summary>
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)

        On Error Resume Next


        prgBar.Visible = True
        prgBar.Minimum = mi
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True

        prgBar.Value = 0
    End Sub

    ''' <summary>
    ''' Hides bar and text and resets the value, so the next StartProgressBar begins from 0.
    ''' </summary>
    Private Sub StopProgressBar()
        On Error Resume Next
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0
    End Sub

    ''' <summary>
    ''' Sets the value and shows v / Maximum × 100 as a whole number; for example, v 1 of Maximum 3
    ''' gives 33.33, stored as 33. With Maximum 0 the division gives a non-finite result whose
    ''' conversion fails and is skipped, leaving prz at 0. Me.Update repaints at once so the text
    ''' shows during the long loops.
    ''' </summary>
    Private Sub SetProgressBar(ByVal v As Integer)

        Dim prz As Integer
        On Error Resume Next
        prgBar.Value = v

        prz = (v / prgBar.Maximum) * 100


        prgBarText.Text = "Please wait - " & prz & "% of calculation is done !"


        Me.Update()

    End Sub


    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportResultFile()
    End Sub

    ''' <summary>
    ''' Writes all relations to the file named by MyXML(41).csvfullname; opening it for Output
    ''' replaces its content. For each relation it writes two lines holding a single space, the
    ''' class followed by ";", CSVHeader, and then each CSV slot line longer than 10 characters in
    ''' slot order. On any error the handler closes file 22 before logging, freeing the number for
    ''' the next export.
    ''' </summary>
    Private Sub ExportResultFile()

        Dim itemstr As String
        Dim i, j As Integer

        Try
            pri_limit = -1
            StartProgressBar(0, iRelation)
            SetProgressBar(0)
            ' The file number 22 is fixed; if it is already open, FileOpen raises an error, which
            ' the handler catches.
            FileOpen(22, MyXML(41).csvfullname, OpenMode.Output, OpenAccess.Write)
            For i = 0 To iRelation


                PrintLine(22, " ")
                PrintLine(22, " ")
                PrintLine(22, sClass(i) & ";")
                PrintLine(22, CSVHeader)

                itemstr = vbNewLine & CSVHeader & vbNewLine
                For j = 0 To 100
                    ' Cleared slots have length 0 and are not written.
                    If Len(sCSVData(i, j)) > 10 Then
                        PrintLine(22, sCSVData(i, j))
                    End If
                Next

                SetProgressBar(i)

            Next
            FileClose(22)
            StopProgressBar()
            Dim title As String = "INFO"
            Dim msg As String = "Ergebnisliste wurde erfolgreich exportiert"
            Dim style As MsgBoxStyle = MsgBoxStyle.Information Or MsgBoxStyle.OkOnly
            ' Shown only after FileClose succeeds, so the message never appears when writing
            ' failed.
            Dim response As Integer = MsgBox(msg, style, title)
        Catch ex As Exception
            FileClose(22)
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub


End Class
