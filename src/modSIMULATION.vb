' Builds simulated registrations by rewriting table 21 from the people in table 11. Each generated
' row copies the next source row, derives age data, and marks which of four open classes it
' enters. The flags it writes sit in the columns that FillNumOfRiders counts from. The table is
' saved and read back at the end.
Imports BMX_Race.modCHECKENTRIES

Module modSIMULATION

    Public Sub SimCreateRegistration()
        Dim c_dbline As Integer
        Dim cx As Integer
        Dim cy As Integer
        Dim num As Integer
        CreateDBFilenames()
        ReadXML(21)
        With MyXML(21)
            ' Setting limrows to -1 drops all rows read above, so the table ends up holding only
            ' generated rows; c_dbline walks table 11 from row 0 without restarting between
            ' blocks, so each source row is used once.
            .limrows = -1
            c_dbline = -1

            'Create Boys A (Melden m=j V1=J V2=nein V4=nein)
            num = 0
            ' A count of 0 skips its block; with the counts 0, 0, 0 and 64, only the open class
            ' block adds rows, filling rows 0 to 63 from table 11 rows 0 to 63.
            If num > 0 Then
                For cx = 1 To num
                    .limrows = .limrows + 1
                    c_dbline = c_dbline + 1
                    For cy = 0 To 12
                        .data(.limrows, cy) = MyXML(11).data(c_dbline, cy)
                    Next cy
                    .data(.limrows, 13) = ""
                    ' Column 14 comes from GetAgegroup1 on column 5, and column 15 is 2016 minus
                    ' it; CInt raises an exception if column 14 is not numeric.
                    .data(.limrows, 14) = GetAgegroup1(.data(.limrows, 5))
                    .data(.limrows, 15) = 2016 - CInt(.data(.limrows, 14))
                    ' Columns 16 to 23 are four class/flag pairs, and each block sets exactly one
                    ' flag to Ja, so the rider enters only that class.
                    .data(.limrows, 16) = "Open P"
                    .data(.limrows, 17) = "Ja"
                    .data(.limrows, 18) = "Open F1"
                    .data(.limrows, 19) = "Nein"
                    .data(.limrows, 20) = "Open F2"
                    .data(.limrows, 21) = "Nein"
                    .data(.limrows, 22) = "Open F4"
                    .data(.limrows, 23) = "Nein"
                    ' Column 13 of the source row lands in column 24, after the generated columns.
                    .data(.limrows, 24) = MyXML(11).data(c_dbline, 13)
                Next cx
            End If

            'Create Girls M
            num = 0
            If num > 0 Then
                For cx = 1 To num
                    .limrows = .limrows + 1
                    c_dbline = c_dbline + 1
                    For cy = 0 To 12
                        .data(.limrows, cy) = MyXML(11).data(c_dbline, cy)
                    Next cy
                    .data(.limrows, 13) = ""
                    .data(.limrows, 14) = GetAgegroup1(.data(.limrows, 5))
                    .data(.limrows, 15) = 2016 - CInt(.data(.limrows, 14))
                    .data(.limrows, 16) = "Open P"
                    .data(.limrows, 17) = "Nein"
                    .data(.limrows, 18) = "Open F1"
                    .data(.limrows, 19) = "Ja"
                    .data(.limrows, 20) = "Open F2"
                    .data(.limrows, 21) = "Nein"
                    .data(.limrows, 22) = "Open F4"
                    .data(.limrows, 23) = "Nein"
                    .data(.limrows, 24) = MyXML(11).data(c_dbline, 13)
                Next cx
            End If

            'Create Girls F
            num = 0
            If num > 0 Then
                For cx = 1 To num
                    .limrows = .limrows + 1
                    c_dbline = c_dbline + 1
                    For cy = 0 To 12
                        .data(.limrows, cy) = MyXML(11).data(c_dbline, cy)
                    Next cy
                    .data(.limrows, 13) = ""
                    .data(.limrows, 14) = GetAgegroup1(.data(.limrows, 5))
                    .data(.limrows, 15) = 2016 - CInt(.data(.limrows, 14))
                    .data(.limrows, 16) = "Open P"
                    .data(.limrows, 17) = "Nein"
                    .data(.limrows, 18) = "Open F1"
                    .data(.limrows, 19) = "Nein"
                    .data(.limrows, 20) = "Open F2"
                    .data(.limrows, 21) = "Ja"
                    .data(.limrows, 22) = "Open F4"
                    .data(.limrows, 23) = "Nein"
                    .data(.limrows, 24) = MyXML(11).data(c_dbline, 13)
                Next cx
            End If

            'Create Open Class
            num = 64
            If num > 0 Then
                For cx = 1 To num
                    .limrows = .limrows + 1
                    c_dbline = c_dbline + 1
                    For cy = 0 To 12
                        .data(.limrows, cy) = MyXML(11).data(c_dbline, cy)
                    Next cy
                    .data(.limrows, 13) = ""
                    .data(.limrows, 14) = GetAgegroup1(.data(.limrows, 5))
                    .data(.limrows, 15) = 2016 - CInt(.data(.limrows, 14))
                    .data(.limrows, 16) = "Open P"
                    .data(.limrows, 17) = "Nein"
                    .data(.limrows, 18) = "Open F1"
                    .data(.limrows, 19) = "Nein"
                    .data(.limrows, 20) = "Open F2"
                    .data(.limrows, 21) = "Nein"
                    .data(.limrows, 22) = "Open F4"
                    .data(.limrows, 23) = "Ja"
                    .data(.limrows, 24) = MyXML(11).data(c_dbline, 13)
                Next cx
            End If

            ' Saving and then reading table 21 again leaves MyXML(21) as WriteXML stored it.
            WriteXML(21)
        End With
        ReadXML(21)
    End Sub

End Module
