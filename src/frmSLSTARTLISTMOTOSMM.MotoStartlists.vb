' Builds motocross start lists: it numbers runs, shuffles each relation's riders into motos,
' stores the run plan and looks up final data in MyXML(7) by track and rider count. The
' Set*RunNumber methods draw consecutive numbers from the shared counter iRunNumber into the
' aRunNumberOn* arrays. StoreDatas2RunsDB writes those arrays to table MyXML(31), and the
' Copy*Riders2RaceDB methods stamp them onto rider rows of MyXML(32). CreateMotoStartlists drives
' the mixing per relation through the temporary aRider array, whose column 53 links each entry
' back to its MyXML(32) row and whose cursor iIdxRider the copy methods advance. Most methods
' catch their own errors, log them and show a message box instead of rethrowing.
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Find Riders in Finals "

    ' von 1-4 finals, -1 = Finale nicht angekreuzt, 0 = Finale angekreuzt
    Public Function FindRidersInFinals4(ByVal track As String, ByVal numofriders As Integer) As Array

        ' Index 0 is never written; slots 1..4 receive columns 11..14 of the matching MyXML(7)
        ' row, so the caller gets "0" in every slot when no row matches both track and
        ' numofriders.
        Dim aRidersNumber As Array = New String() {"0", "0", "0", "0", "0"}

        Try

            With MyXML(7)
                For r = 0 To .limrows
                    For i = 1 To 4
                        ' If several rows match, the last one wins because each match overwrites
                        ' all slots. And (not AndAlso) runs CInt on column 1 of every row, so a
                        ' non-numeric value there jumps to the catch, which returns whatever was
                        ' filled so far.
                        If .data(r, 2) = track And CInt(.data(r, 1)) = numofriders Then
                            aRidersNumber(i) = .data(r, 10 + i)
                        End If
                    Next
                Next
                FindRidersInFinals4 = aRidersNumber
            End With

        Catch ex As Exception
            LogError(Err(), formname, "FindRidersInFinals4")
            MsgBox("Error while searching for riders in 1/4 finals", MsgBoxStyle.Exclamation, "Error")
            FindRidersInFinals4 = aRidersNumber
        End Try

    End Function

    ' von 1-2 finals, -1 = Finale nicht angekreuzt, 0 = Finale angekreuzt
    Public Function FindRidersInFinals2(ByVal track As String, ByVal numofriders As Integer) As Array

        ' Index 0 stays unused; slots 1..2 receive columns 15..16 of the matching row.
        Dim aRidersNumber As Array = New String() {"0", "0", "0"}

        Try

            With MyXML(7)
                For r = 0 To .limrows
                    For i = 1 To 2
                        ' Same matching rule as FindRidersInFinals4: the last matching row wins,
                        ' and column 1 must convert with CInt on every row.
                        If .data(r, 2) = track And CInt(.data(r, 1)) = numofriders Then
                            aRidersNumber(i) = .data(r, 14 + i)
                        End If
                    Next
                Next
                FindRidersInFinals2 = aRidersNumber
            End With

        Catch ex As Exception
            LogError(Err(), formname, "FindRidersInFinals2")
            MsgBox("Error while searching for riders in 1/2 finals", MsgBoxStyle.Exclamation, "Error")
            FindRidersInFinals2 = aRidersNumber
        End Try

    End Function

    ' von 1-1 finals, -1 = Finale nicht angekreuzt, 0 = Finale angekreuzt
    Public Function FindRidersInFinals1(ByVal track As String, ByVal numofriders As Integer) As Array

        ' Index 0 stays unused; slots 1..3 receive columns 17..19, e.g. i = 2 reads column 18.
        Dim aRidersNumber As Array = New String() {"0", "0", "0", "0"}

        Try

            With MyXML(7)
                For r = 0 To .limrows
                    For i = 1 To 3
                        If .data(r, 2) = track And CInt(.data(r, 1)) = numofriders Then
                            aRidersNumber(i) = .data(r, 16 + i)
                        End If
                    Next
                Next
                FindRidersInFinals1 = aRidersNumber
            End With

        Catch ex As Exception
            LogError(Err(), formname, "FindRidersInFinals1")
            MsgBox("Error while searching for riders in 1/1 finals", MsgBoxStyle.Exclamation, "Error")
            FindRidersInFinals1 = aRidersNumber
        End Try

    End Function

#End Region

#Region " Speichere Daten nach RunsDB "

    ''' <summary>
    ''' Rebuilds MyXML(31) with one row per relation and writes it once at the end, so the
    ''' Set*RunNumber methods must have run first. Layout: 0 = 1-based index, 1 = relation, 2..6 =
    ''' classes, then run-number/rider-count pairs for 8 motos (7..22), 4 F4 runs (23..30), 2 F2
    ''' runs (31..34) and 3 F1 runs (35..40), then 41 = combined relation and 42 = riders per
    ''' relation.
    ''' </summary>
    Private Sub StoreDatas2RunsDB()

        Dim cret As Integer

        Try

            cret = 0

            With MyXML(31)

                ' Starting at -1 and adding one per relation leaves limrows equal to iRelations;
                ' older rows beyond that are not cleared but fall outside limrows.
                .limrows = -1

                For i = 0 To iRelations
                    .limrows = .limrows + 1

                    .data(i, 0) = CStr(i + 1)
                    .data(i, 1) = aRelation(i)

                    For j = 0 To 4
                        .data(i, j + 2) = aClassPerRelation(i, j)
                    Next

                    ' Moto
                    cret = 0
                    ' Each step covers one moto: j = 7 puts moto 1 into columns 7 (run number) and
                    ' 8 (rider count), and j = 21 puts moto 8 into 21 and 22. j - 7 is always
                    ' even, so (j - 7) / 2 + 1 gives whole indices 1..8.
                    For j = 7 To 21 Step 2
                        .data(i, j + 1) = CStr(aRidersOnMoto(i, (j - 7) / 2 + 1)) ' Anzahl Riders
                        .data(i, j) = aRunNumberOnMotos(i, (j - 7) / 2 + 1) ' Moto
                    Next

                    ' F4
                    cret = 400
                    ' j = 23 maps F4 run 1 to columns 23/24, and j = 29 maps F4 run 4 to columns
                    ' 29/30.
                    For j = 23 To 29 Step 2
                        .data(i, j + 1) = CStr(aRidersOnF4(i, (j - 23) / 2 + 1)) ' Anzahl Riders
                        .data(i, j) = aRunNumberOnF4(i, (j - 23) / 2 + 1) ' Final
                    Next

                    ' F2
                    cret = 200
                    ' Two F2 pairs: 31/32 for run 1 and 33/34 for run 2.
                    For j = 31 To 33 Step 2
                        .data(i, j + 1) = CStr(aRidersOnF2(i, (j - 31) / 2 + 1)) ' Anzahl Riders
                        .data(i, j) = aRunNumberOnF2(i, (j - 31) / 2 + 1) ' Final
                    Next

                    ' F1
                    cret = 100
                    ' Three F1 pairs: 35/36, 37/38 and 39/40 for runs 1..3.
                    For j = 35 To 39 Step 2
                        .data(i, j + 1) = CStr(aRidersOnF1(i, (j - 35) / 2 + 1)) ' Anzahl Riders
                        .data(i, j) = aRunNumberOnF1(i, (j - 35) / 2 + 1) ' Final
                    Next

                    .data(i, 41) = aRelationCombined(i)
                    .data(i, 42) = CStr(aRidersPerRelation(i)) ' Anzahl Riders

                Next

                WriteXML(31)

            End With

        Catch ex As Exception
            LogError(Err(), formname, "StoreDatas2RunsDB")
            MsgBox("Error while saving datas to runs db", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

#End Region

#Region " Set Run Number "

    ''' <summary>
    ''' Gives each occupied moto slot 1..8 of relation idx the next value of the shared counter
    ''' iRunNumber; empty slots get "0" and consume no number. The counter is not reset here, so
    ''' numbering continues across relations and across the F4/F2/F1 setters, and the order of calls
    ''' decides the run order.
    ''' </summary>
    Private Sub SetMotoRunNumber(ByVal idx As Integer)

        Try
            For i = 1 To 8

                If aRidersOnMoto(idx, i) > 0 Then
                    iRunNumber = iRunNumber + 1
                    aRunNumberOnMotos(idx, i) = CStr(iRunNumber)
                Else
                    aRunNumberOnMotos(idx, i) = CStr(0)
                End If

            Next
        Catch ex As Exception
            LogError(Err(), formname, "SetMotoRunNumber")
            MsgBox("Error while setting moto run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same numbering rule for the four F4 slots, continuing from the current iRunNumber.
    ''' </summary>
    Private Sub SetF4RunNumber(ByVal idx As Integer)

        Try
            For i = 1 To 4

                If aRidersOnF4(idx, i) > 0 Then
                    iRunNumber = iRunNumber + 1
                    aRunNumberOnF4(idx, i) = CStr(iRunNumber)
                Else
                    aRunNumberOnF4(idx, i) = CStr(0)
                End If

            Next
        Catch ex As Exception
            LogError(Err(), formname, "SetF4RunNumber")
            MsgBox("Error while setting 1/4 final run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same numbering rule for the two F2 slots.
    ''' </summary>
    Private Sub SetF2RunNumber(ByVal idx As Integer)

        Try
            For i = 1 To 2

                If aRidersOnF2(idx, i) > 0 Then
                    iRunNumber = iRunNumber + 1
                    aRunNumberOnF2(idx, i) = CStr(iRunNumber)
                Else
                    aRunNumberOnF2(idx, i) = CStr(0)
                End If

            Next
        Catch ex As Exception
            LogError(Err(), formname, "SetF2RunNumber")
            MsgBox("Error while setting 1/2 final run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub SetF1RunNumber(ByVal idx As Integer)

        Try
            ' F1 slots are numbered from 3 down to 1, so slot 1 runs last. Example: iRunNumber =
            ' 10 and rider counts 8, 8, 0 for slots 1..3 give slot 3 "0", slot 2 "11" and slot 1
            ' "12".
            For i = 3 To 1 Step -1

                If aRidersOnF1(idx, i) > 0 Then
                    iRunNumber = iRunNumber + 1
                    aRunNumberOnF1(idx, i) = CStr(iRunNumber)
                Else
                    aRunNumberOnF1(idx, i) = CStr(0)
                End If

            Next
        Catch ex As Exception
            LogError(Err(), formname, "SetF1RunNumber")
            MsgBox("Error while setting 1/1 final run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

#End Region

#Region " Erzeuge Startlisten "

    ''' <summary>
    ''' Reshuffles the riders of each marked relation once per moto and writes their moto
    ''' assignments into MyXML(32), then sorts and saves that table and prints a debug listing per
    ''' relation.
    ''' </summary>
    Private Sub CreateMotoStartlists()

        Try

            Dim s(0) As String

            For r = 0 To iRelations
                ' Only relations flagged in aRelationMix are reshuffled; the others keep their
                ' existing assignments in MyXML(32).
                If aRelationMix(r) = True Then
                    ClearRidersTempArray()
                    CopyRiders2TempArray(aRelation(r))
                    ' iRiders stays -1 when no row belongs to the relation, so nothing is written
                    ' for it.
                    If iRiders >= 0 Then
                        ' Each moto gets its own shuffle: fresh random values go into column 54,
                        ' then QuickSortMultiDim reorders rows 0..iRiders of aRider, so the three
                        ' motos draw riders in independent orders.
                        RandomizeRidersArray()
                        QuickSortMultiDim(aRider, 55, 0, iRiders)

                        ' Resetting the cursor makes the copy start at the first rider of the
                        ' reordered array; otherwise it would continue after the previous moto's
                        ' last rider.
                        iIdxRider = -1
                        CopyM1Riders2RaceDB(r)

                        RandomizeRidersArray()
                        QuickSortMultiDim(aRider, 55, 0, iRiders)

                        iIdxRider = -1
                        CopyM2Riders2RaceDB(r)

                        RandomizeRidersArray()
                        QuickSortMultiDim(aRider, 55, 0, iRiders)

                        iIdxRider = -1
                        CopyM3Riders2RaceDB(r)
                    End If
                End If

            Next

            With MyXML(32)

                ' Sorting reorders the rows of MyXML(32), so it must come after all copy calls,
                ' which find riders through the row indices saved in aRider column 53.
                QuickSortMultiDim(.data, 2, 0, .limrows)
                WriteXML(32)

                For r = 0 To iRelations
                    DebugInfo({"Klasse/Class: " + aClassPerRelation(r, 0)}, 0, 0)
                    For a = 0 To .limrows
                        If .data(a, 16) = aRelation(r) Then
                            ' Each listing line joins start number (column 3), name (columns 1 and
                            ' 2) and the three moto assignments (columns 29..31), passing widths
                            ' 5, 25 and 6 to LeftString/RightString.
                            s(0) = LeftString(.data(a, 3), 5) ' Startnummer
                            s(0) += LeftString(.data(a, 1) + " " + .data(a, 2), 25) ' Fahrer
                            s(0) += RightString(.data(a, 29), 6) ' Moto1
                            s(0) += RightString(.data(a, 30), 6) ' Moto2
                            s(0) += RightString(.data(a, 31), 6) ' Moto3
                            DebugInfo(s, 0, 1)
                        End If
                    Next
                    DebugInfo({""}, 1, 0)
                Next

            End With

        Catch ex As Exception
            LogError(Err(), formname, "CreateMotoStartlists")
            MsgBox("Error while creating moto start lists", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Writes a Rnd value as text into column 54 of rows 0..iRiders; Randomize() reseeds the
    ''' generator from the system timer before each draw.
    ''' </summary>
    Private Sub RandomizeRidersArray()

        For i = 0 To iRiders
            Randomize()
            aRider(i, 54) = CStr(Rnd())
        Next

    End Sub

    ''' <summary>
    ''' Appends rather than replaces, starting after the current iRiders, so ClearRidersTempArray
    ''' must run first. Columns 0..52 are copied, column 53 keeps the source row index used by the
    ''' copy methods, and column 54 is emptied for the random key.
    ''' </summary>
    Private Sub CopyRiders2TempArray(ByVal rel As String)

        Dim i, j As Integer

        Try
            With MyXML(32)
                For i = 0 To .limrows
                    If .data(i, 16) = rel Then
                        iRiders += 1
                        For j = 0 To 52
                            aRider(iRiders, j) = .data(i, j)
                        Next
                        ' Zeile in DB merken
                        aRider(iRiders, 53) = CStr(i)
                        aRider(iRiders, 54) = ""
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err(), formname, "CopyRiders2TempArray")
            MsgBox("Error while copying riders to temporary array", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Empties rows 0..63, columns 0..54, and resets iRiders to -1 so the next CopyRiders2TempArray
    ''' fills from row 0.
    ''' </summary>
    Private Sub ClearRidersTempArray()

        Try
            For i = 0 To 63
                For j = 0 To 54
                    aRider(i, j) = ""
                Next
            Next

            iRiders = -1
        Catch ex As Exception
            LogError(Err(), formname, "ClearRidersTempArray")
            MsgBox("Error while clearing riders temporary array", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Marks slots 0..8 as unused with -1; the copy methods fill slots 1..n with MyXML(32) row
    ''' indices, so slots past a moto's rider count stay -1 when passed on.
    ''' </summary>
    Private Sub ClearOptStartPosArray()

        For i = 0 To 8
            aOSP(i) = -1
        Next

    End Sub

    ''' <summary>
    ''' For each occupied moto slot of relation idx, takes the next aRidersOnMoto(idx, i) riders
    ''' from aRider via iIdxRider and writes "run/position" into column 29 of their MyXML(32) rows;
    ''' e.g. run "5" and third rider give "5/3". iIdxRider carries over between slots, so slot 2
    ''' continues where slot 1 stopped; it must be -1 on entry.
    ''' </summary>
    Private Sub CopyM1Riders2RaceDB(ByVal idx As Integer)

        Dim t, i, j As Integer

        Try
            With MyXML(32)

                For i = 1 To 8

                    If aRidersOnMoto(idx, i) > 0 Then

                        ClearOptStartPosArray()

                        For j = 1 To aRidersOnMoto(idx, i)
                            iIdxRider += 1
                            t = CInt(aRider(iIdxRider, 53))
                            .data(t, 29) = aRunNumberOnMotos(idx, i) + "/" + CStr(j) ' Hier aRunNumberOnMotos
                            Dim s(0) As String
                            s(0) = .data(t, 29)
                            DebugInfo(s, 0, 0)

                            ' Records the MyXML(32) row of the rider at start position j.
                            aOSP(j) = t

                        Next

                        ' The collected rows are handed over before the next slot clears aOSP.
                        If OptStartPositions Then SetStartBlockMoto1(CInt(aRunNumberOnMotos(idx, i)), aOSP)

                    End If

                Next

                ' The table is written once, after every slot of the relation is filled.
                WriteXML(32)

            End With
        Catch ex As Exception
            LogError(Err(), formname, "CopyM1Riders2RaceDB")
            MsgBox("Error while copying riders to moto #1", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same procedure as moto 1, but into column 30 with SetStartPosMoto2; the caller reshuffles
    ''' aRider beforehand so the order differs from moto 1.
    ''' </summary>
    Private Sub CopyM2Riders2RaceDB(ByVal idx As Integer)

        Dim t, i, j As Integer

        Try
            With MyXML(32)

                For i = 1 To 8

                    If aRidersOnMoto(idx, i) > 0 Then

                        ClearOptStartPosArray()

                        For j = 1 To aRidersOnMoto(idx, i)
                            iIdxRider += 1
                            t = CInt(aRider(iIdxRider, 53))
                            .data(t, 30) = aRunNumberOnMotos(idx, i) + "/" + CStr(j) ' Hier aRunNumberOnMotos
                            Dim s(0) As String
                            s(0) = .data(t, 30)
                            DebugInfo(s, 0, 0)

                            aOSP(j) = t
                        Next

                        If OptStartPositions Then SetStartPosMoto2(CInt(aRunNumberOnMotos(idx, i)), aOSP)

                    End If

                Next

                WriteXML(32)

            End With
        Catch ex As Exception
            LogError(Err(), formname, "CopyM2Riders2RaceDB")
            MsgBox("Error while copying riders to moto #2", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Same procedure for moto 3, writing column 31 and calling SetStartPosMoto3.
    ''' </summary>
    Private Sub CopyM3Riders2RaceDB(ByVal idx As Integer)

        Dim t, i, j As Integer

        Try

            With MyXML(32)

                For i = 1 To 8

                    If aRidersOnMoto(idx, i) > 0 Then

                        ClearOptStartPosArray()

                        For j = 1 To aRidersOnMoto(idx, i)
                            iIdxRider += 1
                            t = CInt(aRider(iIdxRider, 53))
                            .data(t, 31) = aRunNumberOnMotos(idx, i) + "/" + CStr(j) ' Hier aRunNumberOnMotos
                            Dim s(0) As String
                            s(0) = .data(t, 31)
                            DebugInfo(s, 0, 0)

                            aOSP(j) = t
                        Next

                        If OptStartPositions Then SetStartPosMoto3(CInt(aRunNumberOnMotos(idx, i)), aOSP)

                    End If

                Next

                WriteXML(32)

            End With
        Catch ex As Exception
            LogError(Err(), formname, "CopyM3Riders2RaceDB")
            MsgBox("Error while copying riders to moto #3", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

#End Region

#Region " Remix "

    Private Sub btnRemixClass_Click(sender As System.Object, e As System.EventArgs) Handles btnRemixClass.Click

        RemixClasses()

    End Sub

    ''' <summary>
    ''' Refreshes iRelationMix, then requires Yes on both dialogs before CreateStartlists runs; any
    ''' other answer leaves the data untouched.
    ''' </summary>
    Private Sub RemixClasses()

        Try

            CountCheckedClasses()

            Dim q As Integer
            Dim msg As String
            Dim s As String = lang("Klasse(n) neu mischen", "Remix class(es) new")
            msg = lang("Wollen sie die ausgewählten Klassen wirklich neu mischen ?" + vbCrLf + "Achtung: Die Rennleitung muss über diesen Vorgang informiert werden !", "Do you really want to remix the selected class(es) ?" + vbCrLf + "Attention: The race director must be informed !")
            q = MsgBox(msg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, s)
            If q = MsgBoxResult.Yes Then
                msg = lang("Sind sie sich wirklich sicher ?", "Are you really sure to do this ?")
                q = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, s)
                If q = MsgBoxResult.Yes Then
                    CreateStartlists()
                End If
            End If
        Catch ex As Exception
            LogError(Err(), formname, "RemixClasses")
            MsgBox("Error while remixing classes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

#End Region

#Region " Alle Checkboxen - Classes "

    ''' <summary>
    ''' Only checkboxes with non-empty text are checked and counted, so iRelationMix becomes the
    ''' number of labelled classes among chkClass1..24.
    ''' </summary>
    Private Sub CheckAllClasses()

        Try
            iRelationMix = 0
            Dim s As String
            For i = 1 To 24
                s = GetTextFromCheckbox("chkClass", i)
                If s <> "" Then
                    SetChecked2Checkbox("chkClass", i, True)
                    iRelationMix = iRelationMix + 1
                End If
            Next

            ' Setting Checked to a value it already has raises no CheckedChanged, so calling this
            ' from the handler does not recurse.
            chkAllClasses.Checked = True
        Catch ex As Exception
            LogError(Err(), formname, "CheckAllClasses")
            MsgBox("Error while checking all classes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears all 24 class boxes regardless of their text and resets the count to 0.
    ''' </summary>
    Private Sub UnCheckAllClasses()

        Try
            For i = 1 To 24
                SetChecked2Checkbox("chkClass", i, False)
            Next

            chkAllClasses.Checked = False

            iRelationMix = 0
        Catch ex As Exception
            LogError(Err(), formname, "UnCheckAllClasses")
            MsgBox("Error while unchecking all classes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub chkAllClasses_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAllClasses.CheckedChanged

        If chkAllClasses.Checked Then
            CheckAllClasses()
        Else
            UnCheckAllClasses()
        End If

    End Sub

#End Region

#Region " Count Checked Classes "

    ''' <summary>
    ''' Counts the boxes among chkClass1..24 that are currently checked, whereas CheckAllClasses
    ''' counts the labelled ones it checks.
    ''' </summary>
    Private Sub CountCheckedClasses()

        Try
            iRelationMix = 0
            For i = 1 To 24
                If GetCheckedFromCheckbox("chkClass", i) = True Then
                    iRelationMix = iRelationMix + 1
                End If
            Next
        Catch ex As Exception
            LogError(Err(), formname, "UnCheckAllClasses")
            MsgBox("Error while unchecking all classes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

#End Region

#Region " Print Hang Out "

    Private Sub btnPrintHangOut_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintHangOut.Click

        PrintListHangOut()

    End Sub

#End Region

End Class
