' Builds race start lists by merging classes that share a relation text into relations, writing
' one row per relation into MyXML table 31 and copying each relation's riders into table 32.
' CreateRaceLists runs every step in a fixed order, because each stage reads the shared form state
' that earlier stages left behind. That state is iRelNum, sRelRelation and sRelClass (relation
' names and up to four classes each), iRelRiders (entry counts) and iRunNo (the running run-number
' counter). Each relation's rider count selects a row of table 1 for the current track, and that
' row's figures decide which runs get numbers in the ranges starting at 1, 101, 201 and 401. The
' build ends by checking each relation for duplicate plate numbers and reporting the result in a
' message box.
Partial Public Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Step order matters: relations must exist before table 31 rows are made, and rider counts
    ''' (column 42) must be set before FindRidersPerRun reads them. The run-number passes then read
    ''' the figures FindRidersPerRun wrote. Most steps catch and log their own errors, so the chain
    ''' continues with whatever state a failed step left.
    ''' </summary>
    Private Sub CreateRaceLists()
        Try
            ShowFilename("runs")
            ' Table 21 supplies the rider entries and table 1 the per-count run figures used by
            ' FindNumOfRiders; both are reloaded on every build.
            ReadXML(21)
            ReadXML(1)
            rtfPreView.Text = ""

            CleanRelationArrays()
            ActualizeRelations()
            FindRelations()
            CreateCombinedClasses()
            StoreDatasToDB()
            FindRidersPerRelation()
            FindRidersPerRun()
            FindRunNoMotos()
            FindRunNoFin4()
            FindRunNoFin2()
            FindRunNoFin1()
            WriteXML(31)
            ShowRaceDatas()
            StoreRiderPerRelation()
            CreateMotoList()
            ' CreateMotoList already saves table 32 on success, but this call also saves it when
            ' CreateMotoList's own Catch stopped it partway.
            WriteXML(32)
            ' Saved a second time because StoreRiderPerRelation set column 41 on every row after
            ' the first save.
            WriteXML(31)
            ' Runs last so it checks the final table 32 rows.
            CheckForDoubleNumbers()

        Catch ex As Exception
            Call LogError(Err, formname, "CreateRaceLists")
            Call MsgBox("Error while creating race lists", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub CheckForDoubleNumbers()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim r(,) As String
        Dim sByeClass As String
        Dim sDatas As String
        Dim bProZeroFrei As Boolean
        Dim bGo As Boolean
        Dim sRel As String
        Dim sNo As String

        Try

            ' Column 0 of r holds the plate number and column 1 a display label for the current
            ' relation only; j restarts at -1 per relation, so rows 0 to 100 are reused.
            ReDim r(100, 1)
            sDatas = ""
            bGo = True
            bProZeroFrei = True

            With MyXML(32)
                For i = 1 To iRelNum
                    j = -1
                    bGo = True
                    ' Each relation's report section starts with its joined class list from
                    ' sRelClass(i, 0), followed by either the duplicate pairs or "- OK".
                    sDatas = sDatas & sRelClass(i, 0) & vbNewLine
                    For k = 0 To .limrows
                        If .data(k, 16) = sRelRelation(i) Then
                            sNo = .data(k, 3)
                            ' The label is LeftString applied to the plate number with 4, followed
                            ' by columns 1 and 2 of the rider row.
                            sByeClass = LeftString(sNo, 4) & .data(k, 1) & " " & .data(k, 2)
                            j = j + 1
                            r(j, 0) = sNo
                            r(j, 1) = sByeClass
                            ' Each new entry is compared with every earlier entry of the same
                            ' relation, so each duplicate pair is reported once as two lines. For
                            ' example, three riders with plate 12 give pairs (1,2), (1,3) and
                            ' (2,3), which is six lines.
                            If j > 0 Then
                                For l As Integer = 0 To j - 1
                                    If r(l, 0) = sNo Then
                                        sDatas = sDatas & "  " & r(l, 1) & vbNewLine
                                        sDatas = sDatas & "  " & sByeClass & vbNewLine
                                        bGo = False
                                        bProZeroFrei = False
                                    End If
                                Next l
                            End If
                        End If
                    Next k
                    ' bGo tracks the current relation, while bProZeroFrei spans all relations and
                    ' alone decides which message box is shown.
                    If bGo Then
                        sDatas = sDatas & "  - OK" & vbNewLine
                    End If
                Next i
            End With


            sRel = lang("CHECK AUF DOPPELTE STARTNUMMERN", "CHECK FOR DOUBLE PLATENUMBERS")

            If bProZeroFrei Then
                sByeClass = lang("Keine doppelten Startnummer vorhanden.", "No double plate numbers are existing.") & vbNewLine
                sByeClass = sByeClass & lang("Die Startlisten können gedruckt werden.", "Startlists can be printed now.")
                MsgBox(sByeClass, vbInformation, sRel)
            Else
                sByeClass = lang("Bitte die doppelten Startnummern korrigieren !", "Please correct the double plate numbers !") & vbNewLine & vbNewLine & sDatas
                MsgBox(sByeClass, vbCritical, sRel)
            End If

        Catch ex As Exception
            Call LogError(Err, formname, "CheckForDoubleNumbers")
            Call MsgBox("Error while checking double numbers", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The capacity is 24 relations with columns 0 to 4 each: column 0 is the joined class list and
    ''' columns 1 to 4 are the single classes.
    ''' </summary>
    Private Sub CleanRelationArrays()
        Dim i As Integer
        Dim j As Integer

        iRelNum = 0
        For i = 1 To 24
            sRelRelation(i) = ""
            For j = 0 To 4
                sRelClass(i, j) = ""
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Refreshes every class's relation text before grouping, so FindRelations works on current
    ''' values.
    ''' </summary>
    Private Sub ActualizeRelations()
        Dim i As Integer
        For i = 1 To iClsNum
            sClsRelation(i) = GetTxtRelationText(i)
        Next i
    End Sub

    ''' <summary>
    ''' Relations are kept in order of first occurrence. Relation 1 is taken from class 1
    ''' unconditionally, so it is kept even when empty, while later empty texts are dropped by
    ''' UniqueRelation. Example: class relations "A", "B", "A", "" give relations A and B, with
    ''' iRelNum = 2.
    ''' </summary>
    Private Sub FindRelations()
        Dim i As Integer
        Try
            iRelNum = 1
            sRelRelation(1) = sClsRelation(1)
            For i = 2 To iClsNum
                If UniqueRelation(sClsRelation(i)) Then AddRelation(i)
            Next i
        Catch ex As Exception
            Call LogError(Err, formname, "CreateRaceLists")
            Call MsgBox("Error while creating race lists", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when rel is non-empty and not already in slots 1 to iRelNum; the empty
    ''' check comes last and overrides the loop result.
    ''' </summary>
    Private Function UniqueRelation(ByVal rel As String) As Boolean
        Dim i As Integer
        UniqueRelation = True
        For i = 1 To iRelNum
            If sRelRelation(i) = rel Then UniqueRelation = False
        Next i
        If rel = "" Then UniqueRelation = False
    End Function

    ''' <summary>
    ''' Appends at the next slot; the caller has already checked uniqueness.
    ''' </summary>
    Private Sub AddRelation(ByVal idx As Integer)
        iRelNum = iRelNum + 1
        sRelRelation(iRelNum) = sClsRelation(idx)
    End Sub

    ''' <summary>
    ''' The relation loop is outer and the class loop inner, so classes within a relation keep their
    ''' class order.
    ''' </summary>
    Private Sub CreateCombinedClasses()
        Dim i As Integer
        Dim j As Integer
        Try
            For i = 1 To iRelNum
                For j = 1 To iClsNum
                    If sRelRelation(i) = sClsRelation(j) Then
                        AddNewClass(i, j)
                    End If

                Next j
            Next i
        Catch ex As Exception
            Call LogError(Err, formname, "CreateCombinedClasses")
            Call MsgBox("Error while creating combined classes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the first empty slot of 1 to 4 and appends the class to column 0 with ", ". A fifth
    ''' matching class is neither stored nor listed. Example: classes X then Y give column 0 "X, Y",
    ''' column 1 "X" and column 2 "Y".
    ''' </summary>
    Private Sub AddNewClass(ByVal ir As Integer, ByVal ic As Integer)

        If sRelClass(ir, 1) = "" Then
            sRelClass(ir, 0) = sClsClass(ic)
            sRelClass(ir, 1) = sClsClass(ic)
        ElseIf sRelClass(ir, 2) = "" Then
            sRelClass(ir, 0) = sRelClass(ir, 0) & ", " & sClsClass(ic)
            sRelClass(ir, 2) = sClsClass(ic)
        ElseIf sRelClass(ir, 3) = "" Then
            sRelClass(ir, 0) = sRelClass(ir, 0) & ", " & sClsClass(ic)
            sRelClass(ir, 3) = sClsClass(ic)
        ElseIf sRelClass(ir, 4) = "" Then
            sRelClass(ir, 0) = sRelClass(ir, 0) & ", " & sClsClass(ic)
            sRelClass(ir, 4) = sClsClass(ic)
        End If
    End Sub

    ''' <summary>
    ''' Table 31 is rebuilt from scratch, so row r-1 always belongs to relation r;
    ''' FindRidersPerRelation relies on this when it writes column 42.
    ''' </summary>
    Private Sub StoreDatasToDB()
        Dim i As Integer
        Try
            MyXML(31).limrows = -1
            For i = 1 To iRelNum
                InitRunData(i)
            Next i
        Catch ex As Exception
            Call LogError(Err, formname, "StoreDatasToDB")
            Call MsgBox("Error while saving datas to db", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 is a 1-based row number, column 1 the relation name, column 2 the joined list and
    ''' columns 3 to 6 the four class slots.
    ''' </summary>
    Private Sub InitRunData(ByVal idx As Integer)
        Dim act As Integer
        With MyXML(31)
            .limrows = .limrows + 1
            act = .limrows
            .data(act, 0) = act + 1
            .data(act, 1) = sRelRelation(idx)
            .data(act, 2) = sRelClass(idx, 0)
            .data(act, 3) = sRelClass(idx, 1)
            .data(act, 4) = sRelClass(idx, 2)
            .data(act, 5) = sRelClass(idx, 3)
            .data(act, 6) = sRelClass(idx, 4)
        End With
    End Sub

    ''' <summary>
    ''' Each rider row of table 21 has four class/flag column pairs: 16/17, 18/19, 20/21 and 22/23.
    ''' Every pair is checked against each of the relation's four classes and counts when the names
    ''' match and the flag is "Ja". A rider entered in two classes of the same relation therefore
    ''' counts twice.
    ''' </summary>
    Private Sub FindRidersPerRelation()
        Dim j As Integer
        Dim i As Integer
        Dim d As Integer
        Try
            With MyXML(21)
                For j = 1 To iRelNum
                    iRelRiders(j) = 0
                    For i = 0 To .limrows
                        For d = 1 To 4
                            If sRelClass(j, d) = .data(i, 16) And .data(i, 17) = "Ja" Then
                                Call AddRiderRelation(j)
                            End If
                            If sRelClass(j, d) = .data(i, 18) And .data(i, 19) = "Ja" Then
                                Call AddRiderRelation(j)
                            End If
                            If sRelClass(j, d) = .data(i, 20) And .data(i, 21) = "Ja" Then
                                Call AddRiderRelation(j)
                            End If
                            If sRelClass(j, d) = .data(i, 22) And .data(i, 23) = "Ja" Then
                                Call AddRiderRelation(j)
                            End If
                        Next d
                    Next i
                Next j
            End With
            With MyXML(31)
                For j = 1 To iRelNum
                    ' Row j-1 of table 31 belongs to relation j, as laid out by StoreDatasToDB.
                    .data(j - 1, 42) = iRelRiders(j)
                Next j
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRidersPerRelation")
            Call MsgBox("Error while searching for rider per relation", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub AddRiderRelation(ByVal idx As Integer)
        iRelRiders(idx) = iRelRiders(idx) + 1
    End Sub

    Private Sub FindRidersPerRun()
        Dim i As Integer
        Dim iRel As Integer
        Dim sTrack As String
        Try
            With MyXML(20)
                ' Only an exact "B" in column 5 of table 20's current row selects track B; any
                ' other value means A.
                If .data(.actrow, 5) = "B" Then
                    sTrack = "B"
                Else
                    sTrack = "A"
                End If
            End With

            ' For each relation row, column 2k+2 receives column k of the matching table 1 row,
            ' for k from 3 to 19 (column 3 goes to 8, column 19 to 40). The odd columns in between
            ' are left for run numbers.
            With MyXML(31)
                For i = 0 To .limrows
                    iRel = .data(i, 42)
                    .data(i, 8) = FindNumOfRiders(sTrack, iRel, 3)
                    .data(i, 10) = FindNumOfRiders(sTrack, iRel, 4)
                    .data(i, 12) = FindNumOfRiders(sTrack, iRel, 5)
                    .data(i, 14) = FindNumOfRiders(sTrack, iRel, 6)
                    .data(i, 16) = FindNumOfRiders(sTrack, iRel, 7)
                    .data(i, 18) = FindNumOfRiders(sTrack, iRel, 8)
                    .data(i, 20) = FindNumOfRiders(sTrack, iRel, 9)
                    .data(i, 22) = FindNumOfRiders(sTrack, iRel, 10)
                    .data(i, 24) = FindNumOfRiders(sTrack, iRel, 11)
                    .data(i, 26) = FindNumOfRiders(sTrack, iRel, 12)
                    .data(i, 28) = FindNumOfRiders(sTrack, iRel, 13)
                    .data(i, 30) = FindNumOfRiders(sTrack, iRel, 14)
                    .data(i, 32) = FindNumOfRiders(sTrack, iRel, 15)
                    .data(i, 34) = FindNumOfRiders(sTrack, iRel, 16)
                    .data(i, 36) = FindNumOfRiders(sTrack, iRel, 17)
                    .data(i, 38) = FindNumOfRiders(sTrack, iRel, 18)
                    .data(i, 40) = FindNumOfRiders(sTrack, iRel, 19)
                Next i
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRidersPerRun")
            Call MsgBox("Error while searching for riders per run", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the first table 1 row whose column 1, converted by CInt0, equals the rider count and
    ''' whose column 2 equals the track, and returns its column idx. Returns "0" when no row
    ''' matches, so that run later gets no number. Example: 9 riders on track A use row (9, "A").
    ''' </summary>
    Private Function FindNumOfRiders(ByVal tr As String, ByVal ri As Integer, ByVal idx As Integer) As String
        Dim i As Integer
        FindNumOfRiders = "0"
        With MyXML(1)
            For i = 0 To .limrows
                If CInt0(.data(i, 1)) = ri And .data(i, 2) = tr Then
                    FindNumOfRiders = .data(i, idx)
                    Exit For
                End If
            Next i
        End With
    End Function

    ''' <summary>
    ''' Numbers start at 1 and run relation by relation: all moto columns 8 to 22 of row 0, then row
    ''' 1, and so on. Example: nonzero counts in columns 8 and 10 of row 0 and column 8 of row 1
    ''' give 1 and 2 in columns 7 and 9 of row 0, and 3 in column 7 of row 1.
    ''' </summary>
    Private Sub FindRunNoMotos()
        Dim i As Integer
        Try
            iRunNo = 0
            With MyXML(31)
                For i = 0 To .limrows
                    Call AddMotoRunNo(i, 8)
                    Call AddMotoRunNo(i, 10)
                    Call AddMotoRunNo(i, 12)
                    Call AddMotoRunNo(i, 14)
                    Call AddMotoRunNo(i, 16)
                    Call AddMotoRunNo(i, 18)
                    Call AddMotoRunNo(i, 20)
                    Call AddMotoRunNo(i, 22)
                Next i
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRunNoMotos")
            Call MsgBox("Error while searching for moto run number", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for columns 24 to 30, numbered from 401.
    ''' </summary>
    Private Sub FindRunNoFin4()
        Dim i As Integer
        Try
            iRunNo = 400
            With MyXML(31)
                For i = 0 To .limrows
                    Call AddMotoRunNo(i, 24)
                    Call AddMotoRunNo(i, 26)
                    Call AddMotoRunNo(i, 28)
                    Call AddMotoRunNo(i, 30)
                Next i
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRunNoFin4")
            Call MsgBox("Error while searching for 1/4 final run number", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for columns 32 and 34, numbered from 201.
    ''' </summary>
    Private Sub FindRunNoFin2()
        Dim i As Integer
        Try
            iRunNo = 200
            With MyXML(31)
                For i = 0 To .limrows
                    Call AddMotoRunNo(i, 32)
                    Call AddMotoRunNo(i, 34)
                Next i
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRunNoFin2")
            Call MsgBox("Error while searching for 1/2 final run number", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Numbered from 101, with column 38 numbered before 36. With all three counts set for one
    ''' relation, column 37 gets 101, column 35 gets 102 and column 39 gets 103.
    ''' </summary>
    Private Sub FindRunNoFin1()
        Dim i As Integer
        Try
            iRunNo = 100
            With MyXML(31)
                For i = 0 To .limrows
                    Call AddMotoRunNo(i, 38)
                    Call AddMotoRunNo(i, 36)
                    Call AddMotoRunNo(i, 40)
                Next i
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "FindRunNoFin1")
            Call MsgBox("Error while searching for 1/1 final run number", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the next value of the shared iRunNo into column col-1, or "0" when the count is zero
    ''' or less. CInt raises on non-numeric text, which the calling step's Catch reports.
    ''' </summary>
    Private Sub AddMotoRunNo(ByVal row As Integer, ByVal col As Integer)
        With MyXML(31)
            If CInt(.data(row, col)) > 0 Then
                iRunNo = iRunNo + 1
                .data(row, col - 1) = iRunNo
            Else
                .data(row, col - 1) = "0"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Table 32 is emptied (limrows and actrow both -1) before rebuilding. Every relation row gets
    ''' column 41 set to "1" and passes its name and four class slots on.
    ''' </summary>
    Private Sub StoreRiderPerRelation()
        Dim cl1 As String, cl2 As String, cl3 As String, cl4 As String
        Dim j As Integer
        Dim r As String
        Try
            With MyXML(32)
                .limrows = -1
                .actrow = -1
            End With
            With MyXML(31)
                For j = 0 To .limrows
                    .data(j, 41) = "1"
                    r = .data(j, 1)
                    cl1 = .data(j, 3)
                    cl2 = .data(j, 4)
                    cl3 = .data(j, 5)
                    cl4 = .data(j, 6)
                    Call AddRider2DB(r, cl1, cl2, cl3, cl4)
                Next j
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "StoreRiderPerRelation")
            Call MsgBox("Error while storing rider per relation", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' For each rider row and each of the four classes, adds one table 32 row when any of the
    ''' rider's four class slots holds that class flagged "Ja". A rider in two classes of the
    ''' relation gets two rows with different column 17.
    ''' </summary>
    Private Sub AddRider2DB(ByVal r As String, ByVal c1 As String, ByVal c2 As String, ByVal c3 As String, ByVal c4 As String)
        Dim i As Integer
        With MyXML(21)
            For i = 0 To .limrows
                If (.data(i, 16) = c1 And .data(i, 17) = "Ja") Or (.data(i, 18) = c1 And .data(i, 19) = "Ja") _
                        Or (.data(i, 20) = c1 And .data(i, 21) = "Ja") Or (.data(i, 22) = c1 And .data(i, 23) = "Ja") Then
                    Call AddRider(r, c1, i)
                End If
                If (.data(i, 16) = c2 And .data(i, 17) = "Ja") Or (.data(i, 18) = c2 And .data(i, 19) = "Ja") _
                        Or (.data(i, 20) = c2 And .data(i, 21) = "Ja") Or (.data(i, 22) = c2 And .data(i, 23) = "Ja") Then
                    Call AddRider(r, c2, i)
                End If
                If (.data(i, 16) = c3 And .data(i, 17) = "Ja") Or (.data(i, 18) = c3 And .data(i, 19) = "Ja") _
                        Or (.data(i, 20) = c3 And .data(i, 21) = "Ja") Or (.data(i, 22) = c3 And .data(i, 23) = "Ja") Then
                    Call AddRider(r, c3, i)
                End If
                If (.data(i, 16) = c4 And .data(i, 17) = "Ja") Or (.data(i, 18) = c4 And .data(i, 19) = "Ja") _
                        Or (.data(i, 20) = c4 And .data(i, 21) = "Ja") Or (.data(i, 22) = c4 And .data(i, 23) = "Ja") Then
                    Call AddRider(r, c4, i)
                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Column 0 is the 0-based row index, whereas table 31 uses 1-based numbers. Columns 1 to 15
    ''' are copied from the rider, column 16 holds the relation name that CheckForDoubleNumbers
    ''' filters on, column 17 the class, and column 52 comes from rider column 24.
    ''' </summary>
    Private Sub AddRider(ByVal r As String, ByVal c As String, ByVal idx As Integer)
        Dim act As Integer
        With MyXML(32)
            .limrows = .limrows + 1
            act = .limrows
            .data(act, 0) = act
            .data(act, 1) = MyXML(21).data(idx, 1)
            .data(act, 2) = MyXML(21).data(idx, 2)
            .data(act, 3) = MyXML(21).data(idx, 3)
            .data(act, 4) = MyXML(21).data(idx, 4)
            .data(act, 5) = MyXML(21).data(idx, 5)
            .data(act, 6) = MyXML(21).data(idx, 6)
            .data(act, 7) = MyXML(21).data(idx, 7)
            .data(act, 8) = MyXML(21).data(idx, 8)
            .data(act, 9) = MyXML(21).data(idx, 9)
            .data(act, 10) = MyXML(21).data(idx, 10)
            .data(act, 11) = MyXML(21).data(idx, 11)
            .data(act, 12) = MyXML(21).data(idx, 12)
            .data(act, 13) = MyXML(21).data(idx, 13)
            .data(act, 14) = MyXML(21).data(idx, 14)
            .data(act, 15) = MyXML(21).data(idx, 15)
            .data(act, 16) = r
            .data(act, 17) = c
            .data(act, 52) = MyXML(21).data(idx, 24)
        End With
    End Sub

    ''' <summary>
    ''' CheckTrackType runs once before the loop. For each relation row, the rider arrays are
    ''' cleared and then the same call sequence runs, fed with class slots 3 to 6.
    ''' FindStartPositions runs once after all relations, and table 32 is then saved.
    ''' </summary>
    Private Sub CreateMotoList()
        Dim j As Integer
        Try
            With MyXML(31)
                Call CheckTrackType(sTrackType)
                For j = 0 To .limrows
                    Call CleanRiderArrays()
                    Call SearchRunsPerRelation(j)
                    Call SetRiders2Array(.data(j, 3))
                    Call SetRiders2Array(.data(j, 4))
                    Call SetRiders2Array(.data(j, 5))
                    Call SetRiders2Array(.data(j, 6))
                    Call GetMotoRunDatas(j)
                    Call StoreSettedRiders()
                    Call StoreRandomRiders()
                    Call DebugRiders()
                    Call WriteArray2DB()
                Next j
            End With
            Call FindStartPositions()
            Call WriteXML(32)
        Catch ex As Exception
            Call LogError(Err, formname, "CreateMotoList")
            Call MsgBox("Error while creating moto list", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


End Class
