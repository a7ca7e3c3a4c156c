''' <summary>
''' Formats one rider from table MyXML(32) into a text line built from LeftString-padded fields.
''' Most functions scan the rows for a rider whose stage-specific columns match the given run,
''' group, place or position, then build the same core fields: columns 3, then 1 and 2 joined by a
''' space, 8 through getGender, 14, 6 and 7. Callers supply the leading runrem text and choose which
''' result columns are appended. On an exception, each searching formatter logs through LogError,
''' shows a message box and returns an empty string.
''' </summary>
Module modFormat

    ''' <summary>
    ''' Finds the first row whose column 36 equals run and column 38 equals place, skipping rows
    ''' whose column 39 is DNS or DSQ. ftype 'a' appends columns 42/43, 'b' appends 41/43, and any
    ''' other value appends nothing.
    ''' </summary>
    Public Function fmtRiderOnFin2Place(ByVal run As String, ByVal place As Integer, ByVal runrem As String, ByVal ftype As String) As String
        Dim row As Integer
        Dim sResult As String
        Try
            sResult = ""
            With MyXML(32)
                For row = 0 To .limrows
                    ' run is compared as a string, while place is compared against column 38 after
                    ' CInt0 conversion.
                    If .data(row, 36) = run And CInt0(.data(row, 38)) = place And .data(row, 39) <> "DNS" And .data(row, 39) <> "DSQ" Then
                        sResult = LeftString(runrem, 5)
                        sResult &= LeftString(place, 5)
                        sResult &= LeftString(.data(row, 3), 5)
                        sResult &= LeftString(.data(row, 1) & " " & .data(row, 2), 21) & " "
                        sResult &= getGender(.data(row, 8))
                        sResult &= LeftString(.data(row, 14), 4)
                        ' When column 12 is positive, a '+' and column 14 are added; otherwise
                        ' three spaces are added.
                        If CInt0(.data(row, 12)) > 0 Then
                            sResult &= "+" & .data(row, 14) & " "
                        Else
                            sResult &= "   "
                        End If
                        sResult &= LeftString(.data(row, 6), 4)
                        sResult &= LeftString(.data(row, 7), 32) & "  "
                        If ftype = "a" Then
                            sResult &= .data(row, 42) & "/" & .data(row, 43)
                        End If
                        If ftype = "b" Then
                            sResult &= .data(row, 41) & "/" & .data(row, 43)
                        End If
                        ' Only the first matching row is used.
                        Exit For
                    End If
                Next row
            End With
            ' The line break is appended even when no row matched, so a missing rider gives an
            ' empty line; the error path returns no line break.
            Return sResult & vbCrLf
        Catch ex As Exception
            LogError(Err, "modDatabase2", "fmtRiderOnFin2Place")
            MsgBox("Error while creating riders data", vbOKOnly + vbExclamation, "Error")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Works like the F2 formatter but matches column 32 against run and column 34 against place,
    ''' excludes DNS/DSQ in column 35, and always appends columns 36/37.
    ''' </summary>
    Public Function fmtRiderOnFin4Place(ByVal run As String, ByVal place As Integer, ByVal runrem As String) As String
        Dim row As Integer
        Dim sResult As String
        Try
            sResult = ""
            With MyXML(32)
                For row = 0 To .limrows
                    If .data(row, 32) = run And CInt0(.data(row, 34)) = place And .data(row, 35) <> "DNS" And .data(row, 35) <> "DSQ" Then
                        sResult = LeftString(runrem, 5)
                        sResult &= LeftString(place, 5)
                        sResult &= LeftString(.data(row, 3), 5)
                        sResult &= LeftString(.data(row, 1) & " " & .data(row, 2), 21) & " "
                        sResult &= getGender(.data(row, 8))
                        sResult &= LeftString(.data(row, 14), 4)
                        If CInt0(.data(row, 12)) > 0 Then
                            sResult &= "+" & .data(row, 14) & " "
                        Else
                            sResult &= "   "
                        End If
                        sResult &= LeftString(.data(row, 6), 4)
                        sResult &= LeftString(.data(row, 7), 32) & " "
                        sResult &= .data(row, 36) & "/" & .data(row, 37)
                        Exit For
                    End If
                Next row
            End With
            Return sResult & vbCrLf
        Catch ex As Exception
            LogError(Err, "modDatabase2", "fmtRiderOnFin4Place")
            MsgBox("Error while creating riders data", vbOKOnly + vbExclamation, "Error")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Matches column 16 against rel and column 25 against place. fintype 4, 2 or 1 picks which
    ''' later columns are appended, and any other value appends none.
    ''' </summary>
    Public Function fmtRiderOnMotoPlace(ByVal rel As String, ByVal place As Integer, ByVal runrem As String, ByVal fintype As Integer) As String
        Dim row As Integer
        Dim sResult As String
        Try
            sResult = ""
            With MyXML(32)
                For row = 0 To .limrows
                    If .data(row, 16) = rel And CInt0(.data(row, 25)) = place Then
                        sResult = LeftString(runrem, 5)
                        sResult &= LeftString(place, 2)
                        ' Column 24 is passed through RightString with a width of 2 and wrapped in
                        ' parentheses.
                        sResult &= "(" & RightString(.data(row, 24), 2) & ") "
                        sResult &= LeftString(.data(row, 3), 5)
                        sResult &= LeftString(.data(row, 1) & " " & .data(row, 2), 21) & " "
                        sResult &= getGender(.data(row, 8))
                        sResult &= LeftString(.data(row, 14), 4)
                        If CInt0(.data(row, 12)) > 0 Then
                            sResult &= "+" & .data(row, 14) & " "
                        Else
                            sResult &= "   "
                        End If
                        sResult &= LeftString(.data(row, 6), 4)
                        sResult &= LeftString(.data(row, 7), 28) & "  "
                        If fintype = 4 Then
                            sResult &= .data(row, 32) & "/" & .data(row, 33)
                        End If
                        If fintype = 2 Then
                            sResult &= .data(row, 36) & "/" & .data(row, 37)
                        End If
                        If fintype = 1 Then
                            ' For fintype 1, columns 40, 41 and 42 are joined with no separator
                            ' before '/' and column 43; these are the three columns
                            ' fmtRidersDatasForFin1 chooses between by rtype.
                            sResult &= .data(row, 40) & .data(row, 41) & .data(row, 42) & "/" & .data(row, 43)
                        End If
                        sResult &= " "
                        Exit For
                    End If
                Next
                ' After Exit For, row still points at the matched rider; a column 24 value above
                ' 100 blanks the line, leaving only the line break.
                If CInt0(.data(row, 24)) > 100 Then
                    sResult = ""
                End If
            End With
            Return sResult & vbCrLf
        Catch ex As Exception
            LogError(Err, "modDatabase2", "fmtRiderOnMotoPlace")
            MsgBox("Error while creating riders data", vbOKOnly + vbExclamation, "Error")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' rtype P, B or A selects column 40, 41 or 42 to compare with run, and column 43 must equal
    ''' spos. Any other rtype never matches and returns an empty string.
    ''' </summary>
    Public Function fmtRidersDatasForFin1(ByVal run As Integer, ByVal spos As Integer, ByVal rtype As String) As String
        Dim row As Integer
        Dim bFound As Boolean
        Dim sResult As String
        Try
            sResult = ""
            bFound = False
            With MyXML(32)

                For row = 0 To .limrows
                    If rtype = "P" And CInt0(.data(row, 40)) = run And CInt0(.data(row, 43)) = spos Then
                        bFound = True
                    End If
                    If rtype = "B" And CInt0(.data(row, 41)) = run And CInt0(.data(row, 43)) = spos Then
                        bFound = True
                    End If
                    If rtype = "A" And CInt0(.data(row, 42)) = run And CInt0(.data(row, 43)) = spos Then
                        bFound = True
                    End If
                    ' bFound is never reset, so the first match is formatted and the scan stops;
                    ' unlike the place formatters, no line break is added.
                    If bFound Then

                        sResult = LeftString(.data(row, 3), 5)
                        sResult &= LeftString(.data(row, 1) & " " & .data(row, 2), 21) & " "
                        sResult &= getGender(.data(row, 8))
                        sResult &= LeftString(.data(row, 14), 4)
                        If CInt0(.data(row, 12)) > 0 Then
                            sResult &= "+" & .data(row, 14) & " "
                        Else
                            sResult &= "   "
                        End If
                        sResult &= LeftString(.data(row, 6), 4)
                        sResult &= LeftString(.data(row, 7), 28) & " "
                        Exit For

                    End If

                Next row
            End With
            Return sResult
        Catch ex As Exception
            LogError(Err, "modDatabase2", "fmtRidersDatasForFin1")
            MsgBox("Error while creating riders data", vbOKOnly + vbExclamation, "Error")
            Return ""
        End Try
    End Function
    Public Function fmtRidersDatas(ByVal run As Integer, ByVal spos As Integer) As String
        Dim row As Integer
        Dim sResult As String
        Try
            sResult = ""

            With MyXML(32)

                For row = 0 To .limrows
                    ' There is no Exit For, so the scan runs to the end and, if several rows
                    ' match, the last one wins.
                    If CInt0(.data(row, 32)) = run And CInt0(.data(row, 33)) = spos Then

                        sResult = LeftString(.data(row, 3), 5)
                        sResult &= LeftString(.data(row, 1) & " " & .data(row, 2), 21) & " "
                        sResult &= getGender(.data(row, 8))
                        sResult &= LeftString(.data(row, 14), 4)
                        If CInt0(.data(row, 12)) > 0 Then
                            ' Here column 12 itself follows the '+', whereas the other formatters
                            ' print column 14 after it.
                            sResult &= "+" & .data(row, 12) & " "
                        Else
                            sResult &= "   "
                        End If
                        sResult &= LeftString(.data(row, 6), 4)
                        sResult &= LeftString(.data(row, 7), 28) & " "
                    End If
                Next row

            End With
            Return sResult
        Catch ex As Exception
            LogError(Err, "modDatabse2", "CreatePrintPages")
            MsgBox("Error while creating print pages", vbOKOnly + vbExclamation, "Error")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Formats the row at index arow directly, without searching, using wider fields and appending
    ''' columns 29, 30 and 31 at width 7 each. There is no Try block, so any exception reaches the
    ''' caller.
    ''' </summary>
    Public Function fmtRider4MixedMotos(ByVal arow As Integer) As String
        Dim sResult As String = ""

        With MyXML(32)

            sResult = LeftString(.data(arow, 3), 5)
            sResult &= LeftString(.data(arow, 1) & " " & .data(arow, 2), 25)
            sResult &= getGender(.data(arow, 8))
            sResult &= LeftString(.data(arow, 14), 6)
            sResult &= LeftString(.data(arow, 6), 5)
            sResult &= LeftString(.data(arow, 7), 25) & "    "
            sResult &= LeftString(.data(arow, 29), 7)
            sResult &= LeftString(.data(arow, 30), 7)
            sResult &= LeftString(.data(arow, 31), 7)
            sResult &= vbCrLf
        End With
        Return sResult
    End Function
    ''' <summary>
    ''' Returns 'F' for f or F and a single space for anything else, so the gender field always
    ''' takes exactly one character.
    ''' </summary>
    Public Function getGender(ByVal gen As String) As String
        If UCase(gen) = "F" Then
            Return "F"
        Else
            Return " "
        End If
    End Function

End Module
