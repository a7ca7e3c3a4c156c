' Builds the race table for a motocross start list from the class settings on the form. Classes
' that share a relation code are grouped into one relation. Riders entered in those classes are
' copied from table 21 into table 32, and for each relation the moto and final layouts are looked
' up by track type and rider count. CreateRelations drives these steps and fills the shared
' relation arrays, which the other methods index by relation number from 0 to iRelations.
' SetFixedStartPositions and ReNumberRunNumbers rewrite the "run/position" strings in columns 29
' to 31 of table 32, and CheckForDoublePlates scans the same table. Most methods log errors and
' show a message box without rethrowing, so a failed step leaves its arrays partly filled.
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    'Program Variables

    Private Sub ReNumberRunNumbers()
        Try
            Dim RunNo As Integer
            Dim RelNo As Integer
            Dim SPos As Integer
            ' Columns 29, 30 and 31 hold "run/position" for motos 1, 2 and 3. Moto 1 keeps its run
            ' number, while motos 2 and 3 are shifted by NumOfMoto1Runs, which is read after this
            ' call, so each moto gets its own run range. For example, with 5 moto-1 runs, "3/4" in
            ' column 30 becomes "8/4" and "3/6" in column 31 becomes "13/6".
            Call getNumberOfMoto1RunsDB()

            With MyXML(32)

                For row = 0 To .limrows
                    RunNo = getRunFromMixedMotos(.data(row, 29))
                    SPos = getSPosFromMixedMotos(.data(row, 29))
                    RelNo = RunNo
                    ' aRelationOnRun maps each final run number to the rider's relation code from
                    ' column 16, filled for all three motos. Column 29 is not rewritten because
                    ' its offset is zero.
                    aRelationOnRun(RelNo) = .data(row, 16)

                    RunNo = getRunFromMixedMotos(.data(row, 30))
                    SPos = getSPosFromMixedMotos(.data(row, 30))
                    RelNo = RunNo + NumOfMoto1Runs
                    ' Only the run number changes; the position after the "/" is written back
                    ' unchanged.
                    .data(row, 30) = CStr(RelNo) & "/" & CStr(SPos)
                    aRelationOnRun(RelNo) = .data(row, 16)

                    RunNo = getRunFromMixedMotos(.data(row, 31))
                    SPos = getSPosFromMixedMotos(.data(row, 31))
                    RelNo = RunNo + 2 * NumOfMoto1Runs
                    .data(row, 31) = CStr(RelNo) & "/" & CStr(SPos)
                    aRelationOnRun(RelNo) = .data(row, 16)
                Next row
            End With

        Catch ex As Exception
            LogError(Err, formname, "ReNumberRunNumbers")
            MsgBox("Error while renumbering run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds all relation data from scratch: it clears the arrays, groups the form's classes by
    ''' relation code, fills table 32 with riders, and then looks up the moto and final layouts for
    ''' each relation.
    ''' </summary>
    Private Sub CreateRelations()
        Try
            Dim relcode As String
            Dim cls As String
            Dim mix As Boolean
            Dim clscnt As Integer
            Dim rel As Integer

            ClearRelationArrays()

            'Alle Klassen durchlaufen um die Relationen (auch mit mehreren Klassen) zu ermitteln
            For clscnt = 0 To iClasses
                ' The class controls are numbered from 1, hence clscnt + 1 for the zero-based
                ' loop.
                cls = GetTextFromCheckbox("chkClass", clscnt + 1)
                relcode = GetTextFromTextbox("txtRelation", clscnt + 1)
                mix = GetCheckedFromCheckbox("chkClass", clscnt + 1)
                AddUniqueRelation(relcode, cls, mix)
            Next clscnt

            Call DebugInfo({"Relations:"}, 0, 0)
            For rel = 0 To iRelations
                Call DebugInfo({aRelation(rel), aClassPerRelation(rel, 0)}, 0, 1)
            Next rel
            Call DebugInfo({""}, 1, 0)

            ' Emptying table 32 here matters because AddRider2RaceDB appends at limrows + 1.
            ' Without this reset, running the method again would duplicate every rider.
            MyXML(32).limrows = -1

            'Ermitteln Anzahl der Fahrer pro Relation
            Call DebugInfo({"Riders per Relation:"}, 0, 0)
            For rel = 0 To iRelations
                aRidersPerRelation(rel) = FindRidersPerRelation(rel)
                Call DebugInfo({aRelation(rel), CStr(aRidersPerRelation(rel))}, 0, 1)
            Next rel
            Call WriteXML(32)
            Call DebugInfo({""}, 1, 0)

            Call DebugInfo({"Riders in Motos:"}, 0, 0)
            Dim aDummy(8) As String
            ' Each stage starts with iRunNumber set to its own base before that stage's run-number
            ' calls: 0 for motos, then 400, 200 and 100 for the 1/4, 1/2 and 1/1 finals.
            iRunNumber = 0
            For rel = 0 To iRelations
                aDummy = FindRidersInMotos(TrackType, aRidersPerRelation(rel))
                For i = 1 To 8
                    aRidersOnMoto(rel, i) = aDummy(i)
                Next i
                ' Element 0 of the lookup result is never copied, so it is overwritten with the
                ' relation code to label the debug line.
                aDummy(0) = aRelation(rel)
                Call SetMotoRunNumber(rel)
                Call DebugInfo(aDummy, 0, 1)
            Next rel
            Call DebugInfo({""}, 1, 0)

            Call DebugInfo({"Riders in 1/4 Finals:"}, 0, 0)
            Dim aDummy4(4) As String
            iRunNumber = 400
            For rel = 0 To iRelations
                aDummy4 = FindRidersInFinals4(TrackType, aRidersPerRelation(rel))
                For i = 1 To 4
                    aRidersOnF4(rel, i) = aDummy4(i)
                Next i
                aDummy4(0) = aRelation(rel)
                Call SetF4RunNumber(rel)
                Call DebugInfo(aDummy4, 0, 1)
            Next rel
            Call DebugInfo({""}, 1, 0)

            Call DebugInfo({"Riders in 1/2 Finals:"}, 0, 0)
            Dim aDummy2(2) As String
            iRunNumber = 200
            For rel = 0 To iRelations
                aDummy2 = FindRidersInFinals2(TrackType, aRidersPerRelation(rel))
                For i = 1 To 2
                    aRidersOnF2(rel, i) = aDummy2(i)
                Next i
                aDummy2(0) = aRelation(rel)
                Call SetF2RunNumber(rel)
                Call DebugInfo(aDummy2, 0, 1)
            Next rel
            Call DebugInfo({""}, 1, 0)

            Call DebugInfo({"Riders in 1/1 Finals:"}, 0, 0)
            Dim aDummy1(3) As String
            iRunNumber = 100
            For rel = 0 To iRelations
                aDummy1 = FindRidersInFinals1(TrackType, aRidersPerRelation(rel))
                For i = 1 To 3
                    aRidersOnF1(rel, i) = aDummy1(i)
                Next i
                aDummy1(0) = aRelation(rel)
                Call SetF1RunNumber(rel)
                Call DebugInfo(aDummy1, 0, 1)
            Next rel
            Call DebugInfo({""}, 1, 0)

        Catch ex As Exception
            LogError(Err, formname, "CreateRelations")
            MsgBox("Error while creating startlists", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Derives the moto 2 and moto 3 gate positions from the moto-1 entry sp1 and writes all three
    ''' back through the ByRef parameters. All three keep sp1's run number.
    ''' </summary>
    Private Sub SetPos(ByVal track As String, ByRef sp1 As String, ByRef sp2 As String, ByRef sp3 As String)
        Call ReadXML(3)

        Dim sAfter As String = ""
        Dim sBehind As String = ""
        Dim sPos2 As String = ""
        Dim sPos3 As String = ""

        ' sAfter collects the text before the first "/" and the backward loop collects the text
        ' after the last "/". If there is no "/", both get the whole string.
        For i = 1 To Len(sp1)
            If Mid(sp1, i, 1) = "/" Then Exit For
            sAfter = sAfter & Mid(sp1, i, 1)
        Next i
        For i = Len(sp1) To 1 Step -1
            If Mid(sp1, i, 1) = "/" Then Exit For
            sBehind = Mid(sp1, i, 1) & sBehind
        Next i

        ' This is to flip back TrackA and TrackB
        If track = "A" Then sBehind = CStr(9 - CInt(sBehind))
        ' On track A the position 1–8 is mirrored as 9 - p, and the mirrored value is stored for
        ' moto 1 and selects the moto 2 and 3 gates. For example, "3/2" mirrors to 7, giving
        ' "3/7", "3/6" and "3/1".
        If track = "A" AndAlso sBehind = "8" Then sPos2 = "2" : sPos3 = "3"
        If track = "A" AndAlso sBehind = "7" Then sPos2 = "6" : sPos3 = "1"
        If track = "A" AndAlso sBehind = "6" Then sPos2 = "3" : sPos3 = "5"
        If track = "A" AndAlso sBehind = "5" Then sPos2 = "1" : sPos3 = "7"

        If track = "A" AndAlso sBehind = "4" Then sPos2 = "8" : sPos3 = "2"
        If track = "A" AndAlso sBehind = "3" Then sPos2 = "5" : sPos3 = "6"
        If track = "A" AndAlso sBehind = "2" Then sPos2 = "7" : sPos3 = "4"
        If track = "A" AndAlso sBehind = "1" Then sPos2 = "4" : sPos3 = "8"

        ' Track B mirrors 1–6 as 7 - p, so "4/1" becomes "4/6", "4/2" and "4/3". Another track, or
        ' a position missing from the table, leaves sPos2 and sPos3 empty, so sp2 and sp3 end in
        ' "/". A non-numeric position makes CInt throw, and the caller's handler reports it
        ' because SetPos has no Try.
        If track = "B" Then sBehind = CStr(7 - CInt(sBehind))

        If track = "B" AndAlso sBehind = "6" Then sPos2 = "2" : sPos3 = "3"
        If track = "B" AndAlso sBehind = "5" Then sPos2 = "3" : sPos3 = "2"
        If track = "B" AndAlso sBehind = "4" Then sPos2 = "1" : sPos3 = "6"
        If track = "B" AndAlso sBehind = "3" Then sPos2 = "6" : sPos3 = "1"
        If track = "B" AndAlso sBehind = "2" Then sPos2 = "4" : sPos3 = "5"
        If track = "B" AndAlso sBehind = "1" Then sPos2 = "5" : sPos3 = "4"

        ' sp2 and sp3 carry the unshifted moto-1 run number, so any offsets ReNumberRunNumbers had
        ' already written to columns 30 and 31 would be overwritten here.
        sp1 = sAfter & "/" & sBehind
        sp2 = sAfter & "/" & sPos2
        sp3 = sAfter & "/" & sPos3

    End Sub

    ' Without optimised start positions, moto 2 and 3 gates follow the fixed permutation of SetPos.
    Private Sub SetFixedStartPositions()
        ' When optimised start positions are on, columns 29 to 31 are left as they are.
        If OptStartPositions Then Exit Sub
        Try
            With MyXML(32)
                For i = 0 To iRelations
                    For j = 0 To .limrows
                        ' Relation codes in aRelation are unique, so each row reaches SetPos at
                        ' most once. This matters because a second pass would mirror column 29
                        ' again and restore the original gate. Rows with an empty column 29 have
                        ' no moto-1 entry and are skipped.
                        If .data(j, 16) = aRelation(i) AndAlso .data(j, 29) <> "" Then
                            SetPos(TrackType, .data(j, 29), .data(j, 30), .data(j, 31))
                        End If
                    Next j
                Next i
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetFixedStartPositions")
            MsgBox("Error while setting start positions", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Finds riders in the same relation who share the value in column 3 and lists their table-32
    ''' row indexes in aDoublePlates, setting bDoublePlates when any are found. Equal values in
    ''' different relations are not compared.
    ''' </summary>
    Private Sub CheckForDoublePlates()
        Try
            Dim f As Integer
            Dim g As Integer
            Dim rel As String
            Dim goon As Integer

            iDoublePlates = -1
            bDoublePlates = False
            For i = 0 To iRelations
                goon = -1
                rel = aRelation(i)
                ' Leeren des Arrays
                For k = 0 To 63
                    For l = 0 To 1
                        aDP(k, l) = ""
                    Next l
                Next k
                ' aDP is rebuilt for each relation: column 0 holds the row index as text and
                ' column 1 holds the value being compared.
                iDP = -1
                With MyXML(32)
                    For j = 0 To .limrows
                        ' Fahrer in Relation gefunden
                        If .data(j, 16) = rel Then
                            iDP = iDP + 1
                            aDP(iDP, 0) = CStr(j)
                            aDP(iDP, 1) = .data(j, 3)
                        End If
                    Next j
                    For f = 0 To (iDP - 1)
                        For g = (f + 1) To iDP
                            ' Each equal pair adds both row indexes, so a value shared by three
                            ' riders in rows 2, 5 and 9 adds 2,5 then 2,9 then 5,9. Some rows
                            ' therefore appear more than once.
                            If aDP(f, 1) = aDP(g, 1) Then
                                iDoublePlates = iDoublePlates + 1
                                aDoublePlates(iDoublePlates) = aDP(f, 0)
                                iDoublePlates = iDoublePlates + 1
                                aDoublePlates(iDoublePlates) = aDP(g, 0)
                                bDoublePlates = True
                            End If
                        Next g
                    Next f
                End With
            Next i
        Catch ex As Exception
            LogError(Err, formname, "CheckForDoublePlates")
            MsgBox("Error while checking for double plates", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' A relation code of "0" means the class belongs to no relation and is ignored.
    ''' </summary>
    Private Sub AddUniqueRelation(ByVal rel As String, ByVal cls As String, ByVal mix As Boolean)
        Try
            If rel <> "0" Then
                ' A new code takes the next slot by incrementing iRelations, which
                ' SetRelationClass then writes at. A known code only gains the class.
                If iRelations = -1 Then
                    iRelations = iRelations + 1
                    SetRelationClass(rel, cls)
                ElseIf UniqueRelation(rel) Then
                    iRelations = iRelations + 1
                    SetRelationClass(rel, cls)
                Else
                    ' The class is added to the relation looked up by its code.
                    AddRelationClass(rel, cls)
                End If
                ' The mix flag is only set here and is cleared only by ClearRelationArrays, so a
                ' relation counts as mixed if any of its classes is checked.
                If mix Then aRelationMix(FindRelationIndex(rel)) = True
            End If
        Catch ex As Exception
            LogError(Err, formname, "AddUniqueRelation")
            MsgBox("Error while adding unique relation", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Slot 0 of aClassPerRelation is the comma-joined list of class names, and slots 1 to 4 hold
    ''' one class each. SetRelationClass fills slot 1, and this method fills slot 2, then 3, then 4.
    ''' A fifth class is still appended to slot 0 but overwrites slot 4. For example, classes X then
    ''' Y give slot 0 "X, Y".
    ''' </summary>
    Private Sub AddRelationClass(ByVal rel As String, ByVal cls As String)
        Try
            Dim idx As Integer = FindRelationIndex(rel)
            If aClassPerRelation(idx, 2) = "" Then
                aClassPerRelation(idx, 0) = aClassPerRelation(idx, 0) + ", " + cls
                aClassPerRelation(idx, 2) = cls
            ElseIf aClassPerRelation(idx, 3) = "" Then
                aClassPerRelation(idx, 0) = aClassPerRelation(idx, 0) + ", " + cls
                aClassPerRelation(idx, 3) = cls
            Else
                aClassPerRelation(idx, 0) = aClassPerRelation(idx, 0) + ", " + cls
                aClassPerRelation(idx, 4) = cls
            End If
            ' "Ja" marks a relation with more than one class; ClearRelationArrays resets it to
            ' "Nein".
            aRelationCombined(idx) = "Ja"
        Catch ex As Exception
            LogError(Err, formname, "AddRelationClass")
            MsgBox("Error while adding relation and class", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' If several entries match, the last one wins. An unknown code returns 0, which cannot be told
    ''' apart from the first relation.
    ''' </summary>
    Private Function FindRelationIndex(ByVal rel As String) As Integer
        Try
            Dim idx As Integer = 0
            Dim i As Integer
            For i = 0 To iRelations
                If aRelation(i) = rel Then idx = i
            Next i
            FindRelationIndex = idx
        Catch ex As Exception
            LogError(Err, formname, "FindRelationIndex")
            MsgBox("Error while searching for relation index", MsgBoxStyle.Exclamation, "Error")
            FindRelationIndex = 0
        End Try
    End Function

    ''' <summary>
    ''' Writes at the current iRelations, so the caller must increment it first. Slot 0 starts the
    ''' display list, and slot 1 is the first slot that FindRidersPerRelation matches against.
    ''' </summary>
    Private Sub SetRelationClass(ByVal rel As String, ByVal cls As String)
        Try
            'Index.pro erstellt eine neue Relation mit dem RelationsCode (z.B. 06/07/08J)
            aRelation(iRelations) = rel
            aClassPerRelation(iRelations, 0) = cls
            aClassPerRelation(iRelations, 1) = cls
        Catch ex As Exception
            LogError(Err, formname, "SetRelationClass")
            MsgBox("Error while setting relation and class", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Scans only the filled entries 0 to iRelations; with iRelations at -1 the loop is empty and
    ''' the result is True.
    ''' </summary>
    Private Function UniqueRelation(ByVal rel As String) As Boolean
        Dim unique As Boolean = True
        For i = 0 To iRelations
            If aRelation(i) = rel Then
                unique = False
            End If
        Next i
        UniqueRelation = unique
    End Function

    ''' <summary>
    ''' Resets the first 25 relation entries and every second-dimension slot used elsewhere: 9 moto
    ''' slots, 5 class slots, and the final slots.
    ''' </summary>
    Private Sub ClearRelationArrays()
        iRelations = -1
        For i = 0 To 24
            aRelation(i) = ""
            aRelationCombined(i) = "Nein"
            aRidersPerRelation(i) = 0
            aRelationMix(i) = False
            For j = 0 To 2
                aRidersOnF2(i, j) = 0
            Next j
            For j = 0 To 3
                aRidersOnF1(i, j) = 0
            Next j
            For j = 0 To 4
                aClassPerRelation(i, j) = ""
                aRidersOnF4(i, j) = 0
            Next j
            For j = 0 To 8
                aRidersOnMoto(i, j) = 0
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Counts the riders in table 21 who are entered in any of the relation's class slots 1 to 4,
    ''' and appends one table-32 row per match. Four column pairs are checked, with classes in
    ''' columns 16, 18, 20 and 22 and flags in 17, 19, 21 and 23. A flag counts when its first
    ''' letter is "j" in either case.
    ''' </summary>
    Private Function FindRidersPerRelation(ByVal idx As Integer) As Integer
        Try
            Dim count As Integer = 0
            Dim aClasses_dummy(4) As String
            With MyXML(21)
                ' Element 0 is left free and reused as scratch space for the rider's class in each
                ' pair.
                For i = 1 To 4
                    aClasses_dummy(i) = aClassPerRelation(idx, i)
                Next i
                For i = 0 To .limrows
                    If LCase(Strings.Left(.data(i, 17), 1)) = "j" Then
                        aClasses_dummy(0) = .data(i, 16)
                        ' A rider flagged in two classes of the same relation is counted and added
                        ' once for each class.
                        For j = 1 To 4
                            If aClasses_dummy(j) = aClasses_dummy(0) Then
                                count = count + 1
                                AddRider2RaceDB(i, aClasses_dummy(0), idx)
                            End If
                        Next j
                    End If
                    If LCase(Strings.Left(.data(i, 19), 1)) = "j" Then
                        aClasses_dummy(0) = .data(i, 18)
                        For j = 1 To 4
                            If aClasses_dummy(j) = aClasses_dummy(0) Then
                                count = count + 1
                                AddRider2RaceDB(i, aClasses_dummy(0), idx)
                            End If
                        Next j
                    End If
                    If LCase(Strings.Left(.data(i, 21), 1)) = "j" Then
                        aClasses_dummy(0) = .data(i, 20)
                        For j = 1 To 4
                            If aClasses_dummy(j) = aClasses_dummy(0) Then
                                count = count + 1
                                AddRider2RaceDB(i, aClasses_dummy(0), idx)
                            End If
                        Next j
                    End If
                    If LCase(Strings.Left(.data(i, 23), 1)) = "j" Then
                        aClasses_dummy(0) = .data(i, 22)
                        For j = 1 To 4
                            If aClasses_dummy(j) = aClasses_dummy(0) Then
                                count = count + 1
                                AddRider2RaceDB(i, aClasses_dummy(0), idx)
                            End If
                        Next j
                    End If
                Next i
            End With
            FindRidersPerRelation = count
        Catch ex As Exception
            LogError(Err, formname, "FindRidersPerRelation")
            MsgBox("Error while searching riders in relation", MsgBoxStyle.Exclamation, "Error")
            FindRidersPerRelation = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends at limrows + 1, so it relies on CreateRelations having reset limrows to -1. Columns
    ''' 0–15 copy the rider and 16–17 take the relation code and class. Columns 18–51 are blanked,
    ''' which includes the moto columns 29–31 read by SetPos and ReNumberRunNumbers, and column 52
    ''' takes rider column 24.
    ''' </summary>
    Private Sub AddRider2RaceDB(ByVal arow As Integer, ByVal cls As String, ByVal idx As Integer)
        Try
            With MyXML(32)
                .limrows = .limrows + 1
                For j = 0 To 15
                    .data(.limrows, j) = MyXML(21).data(arow, j)
                Next j
                .data(.limrows, 16) = aRelation(idx)
                .data(.limrows, 17) = cls
                For j = 18 To 51
                    .data(.limrows, j) = ""
                Next j
                .data(.limrows, 52) = MyXML(21).data(arow, 24)
            End With
        Catch ex As Exception
            LogError(Err, formname, "AddRider2RaceDB")
            MsgBox("Error while adding rider to race db", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the table-7 row whose column 2 equals track and whose column 1 equals the rider count,
    ''' and returns its columns 3–10 as elements 1–8. Element 0 stays "0". With no matching row
    ''' every entry is "0", and if several rows match, the last one wins.
    ''' </summary>
    Function FindRidersInMotos(ByVal track As String, ByVal numofriders As Integer) As Array
        Dim b As Array
        Dim a(8) As String
        a(0) = "0"
        a(1) = "0"
        a(2) = "0"
        a(3) = "0"
        a(4) = "0"
        a(5) = "0"
        a(6) = "0"
        a(7) = "0"
        a(8) = "0"
        ' b refers to the same array as a, so values filled before an exception are still returned
        ' from the Catch.
        b = a
        Try
            With MyXML(7)
                For i = 0 To .limrows
                    For j = 1 To 8
                        ' And evaluates both sides, so a non-numeric column 1 in any row throws
                        ' even when the track differs. This ends the lookup in the Catch.
                        If .data(i, 2) = track And CInt(.data(i, 1)) = numofriders Then
                            b(j) = .data(i, 2 + j)
                        End If
                    Next j
                Next i
                FindRidersInMotos = b
            End With
        Catch ex As Exception
            LogError(Err, formname, "FindRidersInMotos")
            MsgBox("Error while searching for riders in motos", MsgBoxStyle.Exclamation, "Error")
            FindRidersInMotos = b
        End Try
    End Function
End Class
