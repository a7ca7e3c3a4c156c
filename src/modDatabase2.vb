''' <summary>
''' Reads two grid tables held in modXML.MyXML. Table 32 is scanned for the rider row whose run and
''' start-position columns match a requested slot. Table 31 has rows keyed by the relation string in
''' column 1 and supplies rider counts per stage. The find* and getResultsFrom* functions turn a
''' matched row into a text line, and the getRiders*, getQualified* and getMotoRuns functions add
''' count columns of one table 31 row. The getNumberOf*RunsDB subs count positive cells over every
''' table 31 row and store the totals in the four public counters. Each lookup takes the first
''' matching row and stops there, and the functions that have a Try block log the error, show a
''' message box and return a fallback value.
''' </summary>
Module modDatabase2
    ''' <summary>
    ''' Written by getNumberOfMoto1RunsDB: the number of positive cells in odd columns 7 to 21 over
    ''' all table 31 rows. It keeps its old value until that sub runs again.
    ''' </summary>
    Public NumOfMoto1Runs As Integer

    ''' <summary>
    ''' Written by getNumberOfFin4RunsDB from odd columns 23 to 29 of table 31.
    ''' </summary>
    Public NumOfFin4Runs As Integer
    ''' <summary>
    ''' Written by getNumberOfFin2RunsDB from columns 31 and 33 of table 31.
    ''' </summary>
    Public NumOfFin2Runs As Integer
    ''' <summary>
    ''' Written by getNumberOfFin1RunsDB from columns 35, 37 and 39 of table 31.
    ''' </summary>
    Public NumOfFin1Runs As Integer

    ''' <summary>
    ''' Labels table 32 row arow by its final-run columns: a positive 42 gives the A final,
    ''' otherwise a positive 41 gives the B final. Any other case, zero and negative values
    ''' included, falls through to the pseudo final text.
    ''' </summary>
    Public Function findFinalTypeForRider(ByVal arow As Integer) As String
        findFinalTypeForRider = ""
        With modXML.MyXML(32)
            ' Column 42 is tested before 41, so a row with both positive is reported as the A
            ' final.
            If CInt0(.Data(arow, 42)) > 0 Then
                findFinalTypeForRider = "A - Finale / A final run"
            ElseIf CInt0(.Data(arow, 41)) > 0 Then
                findFinalTypeForRider = "B - Finale / B final run"
            Else
                findFinalTypeForRider = "Pseudo Finale / Pseudo final run"
            End If
        End With
    End Function

    ''' <summary>
    ''' Searches table 32 for the first row whose column 36 equals run and column 37 equals spos.
    ''' For example, run 2 and spos 3 match the row holding 2 and 3 in those columns. When no row
    ''' matches, the result stays empty.
    ''' </summary>
    Public Function getResultsFromFin4(ByVal run As Integer, ByVal spos As Integer) As String
        Dim i As Integer
        Dim output As String

        Try
            output = ""

            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    'That means it is found
                    If CInt0(.Data(i, 36)) = run And CInt0(.Data(i, 37)) = spos Then
                        output = "   "
                        output = "   "
                        output = "    "
                        ' Each earlier assignment is overwritten here, so the returned text is
                        ' four spaces, '#' and the value of column 34.
                        output = "    #" & .Data(i, 34)
                        Exit For
                    End If
                Next
            End With

            getResultsFromFin4 = output

        Catch ex As Exception
            ' A failure logs this module and function name, shows a dialog and returns an empty
            ' string. That is the same value as a miss, so callers cannot tell the two apart.
            LogError(Err(), "modDatabase2", "getResultsFromFin4")
            MsgBox("Error while taking results from F4", MsgBoxStyle.Exclamation, "Error")
            getResultsFromFin4 = ""
        End Try

    End Function

    ''' <summary>
    ''' rtype chooses the run column compared with run: 'P' uses 40, 'B' uses 41 and 'A' uses 42.
    ''' The start position always comes from column 43. Any other rtype never sets found, so the
    ''' result is empty.
    ''' </summary>
    Public Function getResultsFromFin2(ByVal run As Integer, ByVal spos As Integer, rtype As String) As String
        Dim i As Integer
        Dim output As String
        Dim found As Boolean

        Try
            output = ""
            ' found is set once before the loop; the first row that sets it ends the scan through
            ' Exit For.
            found = False

            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    If rtype = "P" And CInt0(.Data(i, 40)) = run And CInt0(.Data(i, 43)) = spos Then found = True
                    If rtype = "B" And CInt0(.Data(i, 41)) = run And CInt0(.Data(i, 43)) = spos Then found = True
                    If rtype = "A" And CInt0(.Data(i, 42)) = run And CInt0(.Data(i, 43)) = spos Then found = True
                    'That means it is found
                    If found Then
                        output = "   "
                        output = "   "
                        output = "    "
                        ' The returned text is four spaces, '#' and column 38 of the matched row.
                        output = "    #" & .Data(i, 38)
                        Exit For
                    End If
                Next
            End With

            getResultsFromFin2 = output

        Catch ex As Exception
            LogError(Err(), "modDatabse2", "getResultsFromFin2")
            MsgBox("Error while taking results from F2", MsgBoxStyle.Exclamation, "Error")
            getResultsFromFin2 = ""
        End Try
    End Function
    ''' <summary>
    ''' Finds the row whose columns 32 and 33 equal run and spos. It joins columns 21 to 24, each
    ''' passed through RightString with width 2, and appends column 25, giving the layout 'a,b,c (d)
    ''' #e'.
    ''' </summary>
    Public Function getResultsFromMotos(ByVal run As Integer, ByVal spos As Integer) As String
        Dim i As Integer
        Dim output As String

        Try
            output = ""

            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    'That means it is found
                    If CInt0(.Data(i, 32)) = run And CInt0(.Data(i, 33)) = spos Then
                        output = RightString(.Data(i, 21), 2) & ","
                        output = output & RightString(.Data(i, 22), 2) & ","
                        output = output & RightString(.Data(i, 23), 2) & " ("
                        output = output & RightString(.Data(i, 24), 2) & ") #"
                        output = output & .Data(i, 25)
                        Exit For
                    End If
                Next
            End With

            getResultsFromMotos = output

        Catch ex As Exception
            ' Errors return an empty string, the same value as when no row matches.
            LogError(Err(), "modDatabase2", "getResultsFromMotos")
            MsgBox("Error while getting results from motos", MsgBoxStyle.Exclamation, "Error")
            getResultsFromMotos = ""
        End Try
    End Function
    ''' <summary>
    ''' Returns column 36 of the table 31 row whose column 1 equals rel, compared as text. The
    ''' fallback is 16, both when no row matches and on error.
    ''' </summary>
    Public Function getRidersInFin1ARelation(ByVal rel As String) As Integer
        Dim i As Integer
        Dim output As Integer

        Try
            output = 16
            With modXML.MyXML(31)
                'Loop all riders
                For i = 0 To .LimRows
                    If .Data(i, 1) = rel Then
                        output = CInt0(.Data(i, 36))
                        Exit For
                    End If
                Next
            End With

            getRidersInFin1ARelation = output

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "getRidersInFin1Relation")
            MsgBox("Error while counting riders in F1", MsgBoxStyle.Exclamation, "Error")
            getRidersInFin1ARelation = 16
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as getRidersInFin1ARelation, but adds column 40 to column 36, so cells of 8 and
    ''' 4 give 12. An unmatched rel still gives 16.
    ''' </summary>
    Public Function getRidersInFin1Relation(ByVal rel As String) As Integer
        Dim i As Integer
        Dim output As Integer

        Try
            output = 16
            With modXML.MyXML(31)
                'Loop all riders
                For i = 0 To .LimRows
                    If .Data(i, 1) = rel Then
                        output = CInt0(.Data(i, 36)) + CInt0(.Data(i, 40))
                        Exit For
                    End If
                Next
            End With

            getRidersInFin1Relation = output

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "getRidersInFin1Relation")
            MsgBox("Error while counting riders in F1", MsgBoxStyle.Exclamation, "Error")
            getRidersInFin1Relation = 16
        End Try
    End Function

    ''' <summary>
    ''' Sums columns 32 and 34 of the row matching rel, so 8 and 8 give 16. The fallback on a miss
    ''' or an error is 16.
    ''' </summary>
    Public Function getRidersInFin2Relation(ByVal rel As String) As Integer
        Dim i As Integer
        Dim output As Integer

        Try
            output = 16
            With modXML.MyXML(31)
                'Loop all riders
                For i = 0 To .LimRows
                    If .Data(i, 1) = rel Then
                        output = CInt0(.Data(i, 32)) + CInt0(.Data(i, 34))
                        Exit For
                    End If
                Next
            End With

            getRidersInFin2Relation = output

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "getRidersInFin2Relation")
            MsgBox("Error while counting riders in F2", MsgBoxStyle.Exclamation, "Error")
            getRidersInFin2Relation = 16
        End Try
    End Function

    ''' <summary>
    ''' Sums the even columns 24, 26, 28 and 30 of the row matching rel, so four cells of 8 give 32.
    ''' The fallback here is 32 rather than 16.
    ''' </summary>
    Public Function getRidersInFin4Relation(ByVal rel As String) As Integer
        Dim i As Integer
        Dim output As Integer

        Try
            output = 32
            With modXML.MyXML(31)
                'Loop all riders
                For i = 0 To .LimRows
                    If .Data(i, 1) = rel Then
                        output = CInt0(.Data(i, 24)) + CInt0(.Data(i, 26)) + CInt0(.Data(i, 28)) + CInt0(.Data(i, 30))
                        Exit For
                    End If
                Next
            End With

            getRidersInFin4Relation = output

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "getRidersInFin4Relation")
            MsgBox("Error while counting riders in F4", MsgBoxStyle.Exclamation, "Error")
            getRidersInFin4Relation = 32
        End Try
    End Function

    ''' <summary>
    ''' Takes a table 31 row number directly instead of searching by relation, and sums the same
    ''' four columns as getRidersInFin4Relation. There is no Try block, so any exception from
    ''' reading the row reaches the caller.
    ''' </summary>
    Public Function getRidersInFin4(ByVal idx As Integer) As Integer
        Dim output As Integer
        output = 0
        With modXML.MyXML(31)
            output = output + CInt0(.Data(idx, 24))
            output = output + CInt0(.Data(idx, 26))
            output = output + CInt0(.Data(idx, 28))
            output = output + CInt0(.Data(idx, 30))
        End With
        getRidersInFin4 = output
    End Function

    ''' <summary>
    ''' Row-number form of the semi final count: columns 32 and 34 of row idx. There is no Try
    ''' block.
    ''' </summary>
    Public Function getRidersInFin2(ByVal idx As Integer) As Integer
        Dim output As Integer
        output = 0
        With modXML.MyXML(31)
            output = output + CInt0(.Data(idx, 32))
            output = output + CInt0(.Data(idx, 34))
        End With
        getRidersInFin2 = output
    End Function

    ''' <summary>
    ''' Row-number form of the final count: columns 36, 38 and 40 of row idx. Unlike
    ''' getRidersInFin1Relation, it also adds column 38.
    ''' </summary>
    Public Function getRidersInFin1(ByVal idx As Integer) As Integer
        Dim output As Integer
        output = 0
        With modXML.MyXML(31)
            output = output + CInt0(.Data(idx, 36))
            output = output + CInt0(.Data(idx, 38))
            output = output + CInt0(.Data(idx, 40))
        End With
        getRidersInFin1 = output
    End Function

    ''' <summary>
    ''' moto 1, 2 or 3 selects column 29, 30 or 31 of table 32, which is compared as text with
    ''' run_spos. Any other moto value matches no row.
    ''' </summary>
    Public Function findRiderInMixedMotos(ByVal moto As Integer, ByVal run_spos As String, ByVal spos As Integer) As String
        Dim Output As String = ""
        Dim ridX As Integer

        Try
            With modXML.MyXML(32)
                'Loop all riders
                For ridX = 0 To .LimRows
                    'That means it is found
                    If (moto = 1 And .Data(ridX, 29) = run_spos) Or (moto = 2 And .Data(ridX, 30) = run_spos) Or (moto = 3 And .Data(ridX, 31) = run_spos) Then
                        ' Builds one fixed-column line from column 3, then columns 1 and 2 joined
                        ' by a space, the gender text for column 8, and columns 14, 6 and 7. The
                        ' widths passed to LeftString are 5, 25, 6, 5 and 25.
                        Output = LeftString(.Data(ridX, 3), 5)
                        Output = Output & LeftString(.Data(ridX, 1) & " " & .Data(ridX, 2), 25)
                        Output = Output & getGender(.Data(ridX, 8))
                        Output = Output & LeftString(.Data(ridX, 14), 6)
                        Output = Output & LeftString(.Data(ridX, 6), 5)
                        Output = Output & LeftString(.Data(ridX, 7), 25) & "    "
                        Output = Output & spos
                        Exit For
                    End If
                Next
            End With
            ' vbCrLf is appended even when no row matched, so a miss returns just a line break.
            ' The error path returns Output without it.
            findRiderInMixedMotos = Output & vbCrLf

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "findRiderInMixedMotos")
            MsgBox("Error while searching for riders run & pos", MsgBoxStyle.Exclamation, "Error")
            findRiderInMixedMotos = Output
        End Try
    End Function

    ''' <summary>
    ''' Builds the same line layout as findRiderInMixedMotos, but chooses the row by numeric columns
    ''' 32 and 33. The line ends with two spaces and 'run/spos', so run 2 and spos 5 end it with
    ''' '2/5'.
    ''' </summary>
    Public Function findRiderInFin4(ByVal run As Integer, ByVal spos As Integer) As String
        Dim Output As String = ""
        Dim i As Integer

        Try
            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    'That means it is found
                    If CInt0(.Data(i, 32)) = run And CInt0(.Data(i, 33)) = spos Then
                        Output = LeftString(.Data(i, 3), 5)
                        Output = Output & LeftString(.Data(i, 1) & " " & .Data(i, 2), 25)
                        Output = Output & getGender(.Data(i, 8))
                        Output = Output & LeftString(.Data(i, 14), 6)
                        Output = Output & LeftString(.Data(i, 6), 5)
                        Output = Output & LeftString(.Data(i, 7), 25) & "  "
                        Output = Output & run & "/"
                        Output = Output & spos
                        Exit For
                    End If
                Next
            End With
            findRiderInFin4 = Output & vbCrLf

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "findRiderInFin4")
            MsgBox("Error while searching for riders run & pos", MsgBoxStyle.Exclamation, "Error")
            findRiderInFin4 = Output
        End Try
    End Function

    ''' <summary>
    ''' Same layout as findRiderInFin4, but the row is chosen by columns 36 and 37.
    ''' </summary>
    Public Function findRiderInFin2(ByVal run As Integer, ByVal spos As Integer) As String
        Dim Output As String = ""
        Dim i As Integer

        Try
            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    'That means it is found
                    If CInt0(.Data(i, 36)) = run And CInt0(.Data(i, 37)) = spos Then
                        Output = LeftString(.Data(i, 3), 5)
                        Output = Output & LeftString(.Data(i, 1) & " " & .Data(i, 2), 25)
                        Output = Output & getGender(.Data(i, 8))
                        Output = Output & LeftString(.Data(i, 14), 6)
                        Output = Output & LeftString(.Data(i, 6), 5)
                        Output = Output & LeftString(.Data(i, 7), 25) & "  "
                        Output = Output & run & "/"
                        Output = Output & spos
                        Exit For
                    End If
                Next
            End With
            findRiderInFin2 = Output & vbCrLf

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "findRiderInFin2")
            MsgBox("Error while searching for riders run & pos", MsgBoxStyle.Exclamation, "Error")
            findRiderInFin2 = Output
        End Try
    End Function

    ''' <summary>
    ''' The start position is always taken from column 43, while run may match column 40, 41 or 42.
    ''' A row is found when any one of its three run columns equals run and column 43 equals spos.
    ''' </summary>
    Public Function findRiderInFin1(ByVal run As Integer, ByVal spos As Integer) As String
        Dim Output As String = ""
        Dim i As Integer

        Try
            With modXML.MyXML(32)
                'Loop all riders
                For i = 0 To .LimRows
                    'That means it is found
                    If (CInt0(.Data(i, 40)) = run And CInt0(.Data(i, 43)) = spos) Or (CInt0(.Data(i, 41)) = run And CInt0(.Data(i, 43)) = spos) Or (CInt0(.Data(i, 42)) = run And CInt0(.Data(i, 43)) = spos) Then
                        Output = LeftString(.Data(i, 3), 5)
                        Output = Output & LeftString(.Data(i, 1) & " " & .Data(i, 2), 25)
                        Output = Output & getGender(.Data(i, 8))
                        Output = Output & LeftString(.Data(i, 14), 6)
                        Output = Output & LeftString(.Data(i, 6), 5)
                        Output = Output & LeftString(.Data(i, 7), 25) & "  "
                        Output = Output & run & "/"
                        Output = Output & spos
                        Exit For
                    End If
                Next
            End With
            findRiderInFin1 = Output & vbCrLf

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "findRiderInFin1")
            MsgBox("Error while searching for riders run & pos", MsgBoxStyle.Exclamation, "Error")
            findRiderInFin1 = Output
        End Try
    End Function

    ''' <summary>
    ''' Returns, as text, the count for the first stage of the row matching rel that has riders. The
    ''' sum of columns 24, 26, 28 and 30 comes first, then 32 plus 34, then 36 plus 38, and finally
    ''' column 40. An unmatched rel returns '0'.
    ''' </summary>
    Public Function getQualifiedRidersFin1(ByVal rel As String) As String
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    For j = 24 To 30 Step 2
                        output = output + CInt0(.Data(i, j))
                    Next
                    ' Each later stage is read only while every earlier sum is zero. For example,
                    ' all quarter and semi columns at zero with 36 and 38 at 8 each give '16'.
                    If output = 0 Then
                        For j = 32 To 34 Step 2
                            output = output + CInt0(.Data(i, j))
                        Next
                    End If
                    If output = 0 Then
                        output = output + CInt0(.Data(i, 36)) + CInt0(.Data(i, 38))
                    End If
                    If output = 0 Then
                        output = CInt0(.Data(i, 40))
                    End If
                    Exit For
                End If
            Next
        End With

        getQualifiedRidersFin1 = CStr(output)
    End Function

    ''' <summary>
    ''' Returns columns 36 plus 38 of the row matching rel, or column 40 when that sum is zero. An
    ''' unmatched rel returns '0'.
    ''' </summary>
    Public Function getQualifiedRidersFin2Relation(ByVal rel As String) As String
        Dim i As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    If output = 0 Then
                        output = output + CInt0(.Data(i, 36)) + CInt0(.Data(i, 38))
                    End If
                    If output = 0 Then
                        output = CInt0(.Data(i, 40))
                    End If
                    Exit For
                End If
            Next
        End With

        getQualifiedRidersFin2Relation = CStr(output)
    End Function

    ''' <summary>
    ''' Returns, as text, columns 32 plus 34 of the first row whose column 1 equals rel. An
    ''' unmatched rel returns '0'.
    ''' </summary>
    Public Function getQualifiedRidersFin4Relation(ByVal rel As String) As String
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    If output <> 0 Then Exit For
                    For j = 32 To 34 Step 2
                        output = output + CInt0(.Data(i, j))
                    Next
                    Exit For
                End If
            Next
        End With

        getQualifiedRidersFin4Relation = CStr(output)
    End Function

    ''' <summary>
    ''' Builds a German and English sentence for table 31 row idx. It states how many of the column
    ''' 42 total qualify for the earliest stage that has riders. checkFlag makes the first stage
    ''' found win: quarter final if column 24 is positive, otherwise semi final if column 32 is
    ''' positive, otherwise the final block. If none qualifies, the result is empty.
    ''' </summary>
    Public Function getQualifiedRidersForFinals(ByVal idx As Integer) As String
        Dim output As String
        Dim checkFlag As Boolean
        Dim out As Integer
        Dim inTotal As Integer

        Try
            output = ""
            checkFlag = False
            With modXML.MyXML(31)
                If CInt0(.Data(idx, 24)) > 0 Then
                    checkFlag = True
                    inTotal = CInt0(.Data(idx, 42))
                    ' The quarter final count adds all four even columns 24 to 30, even though
                    ' only column 24 is tested. For example, 8, 8, 8 and 0 of 40 reads '24 von
                    ' 40'.
                    out = CInt0(.Data(idx, 24)) + CInt0(.Data(idx, 26)) + CInt0(.Data(idx, 28)) + CInt0(.Data(idx, 30))
                    output = out & " von " & inTotal & " Fahrer qualifizieren sich fürs 1/4 Finale - "
                    output = output & out & " of " & inTotal & " riders are qualified for the 1/4 final runs"
                End If
                If CInt0(.Data(idx, 32)) > 0 And Not checkFlag Then
                    checkFlag = True
                    inTotal = CInt0(.Data(idx, 42))
                    out = CInt0(.Data(idx, 32)) + CInt0(.Data(idx, 34))
                    output = out & " von " & inTotal & " Fahrer qualifizieren sich fürs 1/2 Finale - "
                    output = output & out & " of " & inTotal & " riders are qualified for the 1/2 final runs"
                End If
                ' And binds tighter than Or, so each of columns 36, 38 and 40 is tested together
                ' with Not checkFlag. Any positive one enters this block once no earlier stage was
                ' chosen.
                If CInt0(.Data(idx, 36)) > 0 And Not checkFlag Or CInt0(.Data(idx, 38)) > 0 And Not checkFlag Or CInt0(.Data(idx, 40)) > 0 And Not checkFlag Then
                    checkFlag = True
                    inTotal = CInt0(.Data(idx, 42))
                    ' A positive column 40 reports a 4th moto with that count. Otherwise 36 plus
                    ' 38 are reported as finalists, so 8 and 8 of 40 gives '16 von 40'.
                    If CInt0(.Data(idx, 40)) > 0 Then
                        out = CInt0(.Data(idx, 40))
                        output = out & " von " & inTotal & " Fahrer qualifizieren sich für den 4. Vorlauf - "
                        output = output & out & " of " & inTotal & " riders are qualified for the 4th moto run"
                    Else
                        out = CInt0(.Data(idx, 36)) + CInt0(.Data(idx, 38))
                        output = out & " von " & inTotal & " Fahrer qualifizieren sich fürs  Finale - "
                        output = output & out & " of " & inTotal & " riders are qualified for the final runs"
                    End If
                End If
            End With

            getQualifiedRidersForFinals = output

        Catch ex As Exception
            LogError(Err(), "modDatabase2", "getQualifiedRidersFin4")
            MsgBox("Error while searching for qualified riders in 1/4 final", MsgBoxStyle.Exclamation, "Error")
            ' '?' marks a failure and is distinct from the empty result for a row with no
            ' qualifying stage.
            getQualifiedRidersForFinals = "?"
        End Try
    End Function

    ''' <summary>
    ''' Returns column 2 of the table 31 row whose column 1 equals rel. An unmatched rel returns an
    ''' empty string.
    ''' </summary>
    Public Function getClassTotal(ByVal rel As String) As String
        Dim i As Integer

        getClassTotal = ""
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    getClassTotal = .Data(i, 2)
                    Exit For
                End If
            Next
        End With

    End Function

    ''' <summary>
    ''' Counts positive cells among odd columns 7, 9 and so on up to 21 of the row matching rel.
    ''' Those are eight cells, so the result ranges from 0 to 8.
    ''' </summary>
    Public Function getMotoRuns(ByVal rel As String) As Integer
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    For j = 7 To 21 Step 2
                        If CInt0(.Data(i, j)) > 0 Then output = output + 1
                    Next
                    Exit For
                End If
            Next
        End With
        getMotoRuns = output
    End Function

    ''' <summary>
    ''' Counts, over every table 31 row, the positive cells in columns 35, 37 and 39, and writes the
    ''' count to NumOfFin1Runs. Nothing is returned, so callers read the field after calling.
    ''' </summary>
    Public Sub getNumberOfFin1RunsDB()
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                ' These odd columns sit beside the even columns 36, 38 and 40 that the Fin1 count
                ' functions add.
                For j = 35 To 39 Step 2
                    If CInt0(.Data(i, j)) > 0 Then output = output + 1
                Next
            Next
        End With

        NumOfFin1Runs = output
    End Sub

    ''' <summary>
    ''' Counts positive cells in columns 31 and 33 over every table 31 row into NumOfFin2Runs. Each
    ''' row adds 0 to 2.
    ''' </summary>
    Public Sub getNumberOfFin2RunsDB()
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                For j = 31 To 33 Step 2
                    If CInt0(.Data(i, j)) > 0 Then output = output + 1
                Next
            Next
        End With

        NumOfFin2Runs = output
    End Sub

    ''' <summary>
    ''' Counts positive cells in columns 23, 25, 27 and 29 over every table 31 row into
    ''' NumOfFin4Runs. Each row adds 0 to 4.
    ''' </summary>
    Public Sub getNumberOfFin4RunsDB()
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                For j = 23 To 29 Step 2
                    If CInt0(.Data(i, j)) > 0 Then output = output + 1
                Next
            Next
        End With

        NumOfFin4Runs = output
    End Sub

    ''' <summary>
    ''' Counts positive cells in odd columns 7 to 21 over every table 31 row into NumOfMoto1Runs. It
    ''' is the whole-table form of getMotoRuns.
    ''' </summary>
    Public Sub getNumberOfMoto1RunsDB()
        Dim i As Integer, j As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                For j = 7 To 21 Step 2
                    If CInt0(.Data(i, j)) > 0 Then output = output + 1
                Next
            Next
        End With

        NumOfMoto1Runs = output
    End Sub
    ''' <summary>
    ''' Returns column 42 of the row matching rel, the same total used as inTotal in
    ''' getQualifiedRidersForFinals. An unmatched rel returns 0.
    ''' </summary>
    Public Function getRidersPerRelation(ByVal rel As String) As Integer
        Dim i As Integer
        Dim output As Integer

        output = 0
        With modXML.MyXML(31)
            'Loop all riders
            For i = 0 To .LimRows
                If .Data(i, 1) = rel Then
                    output = CInt0(.Data(i, 42))
                    Exit For
                End If
            Next
        End With

        getRidersPerRelation = output
    End Function
End Module
