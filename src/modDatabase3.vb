''' <summary>
''' Counts riders for one row of table MyXML(31) by summing selected even-numbered columns, each
''' passed through CInt0. The moto total covers columns 8 to 22, F4 covers 24 to 30, F2 covers 32
''' and 34, and F1 covers 36, 38 and 40. F1A, F1B and F1P each read one of those three F1 columns,
''' so together they add up to the F1 total. The functions are independent and take the row index as
''' rel.
''' </summary>
Module modDatabase3

    Public Function getNumOfRidersInMotos(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        Dim i As Integer
        With MyXML(31)
            ' Eight columns (8, 10, 12, 14, 16, 18, 20, 22); the odd columns in between are
            ' skipped.
            For i = 8 To 22 Step 2
                n += CInt0(.data(rel, i))
            Next i
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF4(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        Dim i As Integer
        With MyXML(31)
            ' Four columns: 24, 26, 28 and 30.
            For i = 24 To 30 Step 2
                n += CInt0(.data(rel, i))
            Next i
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF2(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        Dim i As Integer
        With MyXML(31)
            For i = 32 To 34 Step 2
                n += CInt0(.data(rel, i))
            Next i
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF1(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        Dim i As Integer
        With MyXML(31)
            ' These are the same three columns that F1A, F1B and F1P read one at a time.
            For i = 36 To 40 Step 2
                n += CInt0(.data(rel, i))
            Next i
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF1A(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        With MyXML(31)
            n += CInt0(.data(rel, 36))
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF1B(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        With MyXML(31)
            n += CInt0(.data(rel, 38))
        End With
        Return n
    End Function
    Public Function getNumOfRidersInF1P(ByVal rel As Integer) As Integer
        Dim n As Integer = 0
        With MyXML(31)
            n += CInt0(.data(rel, 40))
        End With
        Return n
    End Function

End Module
