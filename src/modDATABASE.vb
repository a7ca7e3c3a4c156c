''' <summary>
''' Reads and writes rider fields in MyXML table 32, where column 1 holds the last name in upper
''' case, column 2 the first name and column 3 the start number; when writing, an empty argument
''' leaves its field unchanged. Reading also builds a display line by passing the start number and
''' the full name through LeftString with widths 5 and 19. The start-position count comes from the
''' current row of table 20: 6 when column 5 starts with "b" in either case, and 8 otherwise or on
''' any error.
''' </summary>
Module modDATABASE

    Public Sub dbSetRiderName(ByVal actrow As Integer, ByVal sno As String, _
                              ByVal lastname As String, ByVal firstname As String)

        With MyXML(32)

            If sno <> "" Then
                .data(actrow, 3) = Trim(sno)
            End If
            If lastname <> "" Then
                .data(actrow, 1) = UCase(lastname)
            End If
            If firstname <> "" Then
                .data(actrow, 2) = firstname
            End If

        End With

    End Sub

    Public Sub dbGetRiderName(ByVal actrow As Integer, ByRef sno As String, ByRef lname As String, _
                              ByRef fname As String, ByRef fulltext As String)

        With MyXML(32)

            sno = .data(actrow, 3)
            lname = UCase(.data(actrow, 1))
            fname = .data(actrow, 2)

            fulltext = LeftString(sno, 5) & LeftString(lname & " " & fname, 19)

        End With

    End Sub

    Public Function dbGetNumOfStartPositions() As Integer
        Dim scat As String

        Try
            With MyXML(20)
                scat = .data(.actrow, 5)
                If LCase(Left(scat, 1)) = "b" Then
                    dbGetNumOfStartPositions = 6
                Else
                    dbGetNumOfStartPositions = 8

                End If
            End With
        Catch ex As Exception
            dbGetNumOfStartPositions = 8

        End Try
    End Function


End Module
