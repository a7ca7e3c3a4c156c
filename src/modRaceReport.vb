''' <summary>
''' Gathers figures for a race report in shared module fields. CleanClassArrays resets five category
''' rows, FillClassArrays sorts the classes of table 13 into them with an age label each,
''' FillNumOfRiders counts table 21 entries per class, and FindRidersSummary totals those counts, so
''' they run in that order. Categories use index 1 to 5 and slots 1 to 7, and index 0 of either
''' dimension stays unused here.
''' </summary>
Module modRaceReport

    Public rr_title As String
    Public rr_event As String
    Public rr_organisation As String
    Public rr_date As String
    Public rr_location As String
    Public rr_racedirector As String
    Public rr_track As String
    Public rr_medsupport As String
    Public rr_raceno As String
    Public rr_chief As String
    Public rr_assistant As String
    Public rr_remarks As String
    Public rr_injuries As String
    Public rr_penalties As String
    Public rr_personalplan As Boolean
    Public rr_registrationlist As Boolean
    Public rr_resultlist As Boolean
    Public rr_numofficials As String
    Public rr_timestart As String
    Public rr_timeend As String
    Public rr_timeceremony As String
    Public rr_trackok As String
    Public rr_trackinfo As String
    Public rr_forgotlics As String

    ''' <summary>
    ''' Set by FindRidersSummary from categories 1 to 5, from 1 to 4, and from 5 alone, so
    ''' rr_riderssum always equals the other two added.
    ''' </summary>
    Public rr_riderssum As Integer
    Public rr_ridersreg As Integer
    Public rr_ridersopen As Integer

    ''' <summary>
    ''' Row is the category and column the slot; the name, age label and entry count of one class
    ''' share the same position across the three arrays.
    ''' </summary>
    Public rra_classage(5, 7) As String
    Public rra_classriders(5, 7) As Integer
    Public rra_class(5, 7) As String
    ''' <summary>
    ''' Next free slot per category: 1 after CleanClassArrays, and 8 once the category is full.
    ''' </summary>
    Public rra_classidx(5) As Integer

    Public Sub FindRidersSummary()
        Dim c As Integer
        Dim cx As Integer

        rr_riderssum = 0
        For c = 1 To 5
            For cx = 1 To 7
                rr_riderssum = rr_riderssum + rra_classriders(c, cx)
            Next cx
        Next c
        rr_ridersreg = 0
        For c = 1 To 4
            For cx = 1 To 7
                rr_ridersreg = rr_ridersreg + rra_classriders(c, cx)
            Next cx
        Next c
        rr_ridersopen = 0
        For c = 5 To 5
            For cx = 1 To 7
                rr_ridersopen = rr_ridersopen + rra_classriders(c, cx)
            Next cx
        Next c
    End Sub

    ''' <summary>
    ''' Adds to rra_classriders without clearing it, so a second run doubles the counts unless
    ''' CleanClassArrays runs in between.
    ''' </summary>
    Public Sub FillNumOfRiders()
        Dim cx As Integer
        CreateDBFilenames()
        ReadXML(21)
        With MyXML(21)
            ' Each registration offers four classes in columns 16, 18, 20 and 22, each followed by
            ' its flag; a rider counts for a class when the flag starts with j or J, such as Ja.
            For cx = 0 To .limrows 'Open P
                If LCase(Left(.data(cx, 17), 1)) = "j" Then
                    AddRider(.data(cx, 16))
                End If
                If LCase(Left(.data(cx, 19), 1)) = "j" Then
                    AddRider(.data(cx, 18))
                End If
                If LCase(Left(.data(cx, 21), 1)) = "j" Then
                    AddRider(.data(cx, 20))
                End If
                If LCase(Left(.data(cx, 23), 1)) = "j" Then
                    AddRider(.data(cx, 22))
                End If
            Next cx
        End With
    End Sub

    ''' <summary>
    ''' Checks every slot of every category and adds one wherever the name matches, so a name in two
    ''' slots counts twice and a name in none is dropped.
    ''' </summary>
    Private Sub AddRider(cl As String)
        Dim c As Integer
        Dim cx As Integer

        For cx = 1 To 5
            For c = 1 To 7
                If rra_class(cx, c) = cl Then
                    rra_classriders(cx, c) = rra_classriders(cx, c) + 1
                End If
            Next c
        Next cx
    End Sub

    ''' <summary>
    ''' Appends to the category slots, so CleanClassArrays must run first. Each category holds at
    ''' most 7 classes, and further ones are left out. The conditions place each row in one
    ''' category at most, and rows matching none are skipped.
    ''' </summary>
    Public Sub FillClassArrays()
        Dim cage_u As Integer
        Dim cage_o As Integer
        Dim cclass As String
        Dim czl As String
        Dim c As Integer
        Dim c1 As String
        Dim c2 As String
        Dim c3 As String
        Dim c12 As String
        Dim c13 As String

        ReadXML(13)
        With MyXML(13)
            For c = 0 To .limrows
                cclass = .data(c, 1)
                cage_o = CInt0(.data(c, 2))
                cage_u = CInt0(.data(c, 3))
                ' Only the lower-cased first letter of each flag is tested, so Ja, ja and j match
                ' alike; column 8 separates f from m for categories 1 and 2.
                c1 = LCase(Left(.data(c, 8), 1))
                c3 = LCase(Left(.data(c, 9), 1))
                c2 = LCase(Left(.data(c, 4), 1))
                c12 = LCase(Left(.data(c, 12), 1))
                c13 = LCase(Left(.data(c, 13), 1))
                If c2 = "j" And c1 = "f" And c3 <> "j" And c12 <> "j" And rra_classidx(1) <= UBound(rra_class, 2) Then
                    rra_class(1, rra_classidx(1)) = cclass
                    ' Age label: a lower bound below 8 gives just the upper one, a lower bound
                    ' from 17 up gives an open range, and anything else gives both; bounds 5 and 7
                    ' read -7, 17 and 99 read 17+, and 10 and 12 read 10-12.
                    If cage_o < 8 Then
                        czl = "-" & cage_u
                    ElseIf cage_o >= 17 Then
                        czl = cage_o & "+"
                    Else
                        czl = cage_o & "-" & cage_u
                    End If
                    rra_classage(1, rra_classidx(1)) = czl
                    rra_classidx(1) = rra_classidx(1) + 1
                End If
                If c2 = "j" And c1 = "m" And c3 <> "j" And c12 <> "j" And rra_classidx(2) <= UBound(rra_class, 2) Then
                    rra_class(2, rra_classidx(2)) = cclass
                    If cage_o < 8 Then
                        czl = "-" & cage_u
                    ElseIf cage_o >= 17 Then
                        czl = cage_o & "+"
                    Else
                        czl = cage_o & "-" & cage_u
                    End If
                    rra_classage(2, rra_classidx(2)) = czl
                    rra_classidx(2) = rra_classidx(2) + 1
                End If
                If c2 = "j" And c12 = "j" And c3 <> "j" And rra_classidx(3) <= UBound(rra_class, 2) Then
                    rra_class(3, rra_classidx(3)) = cclass
                    If cage_o < 8 Then
                        czl = "-" & cage_u
                    ElseIf cage_o >= 30 Then
                        czl = cage_o & "+"
                    Else
                        czl = cage_o & "-" & cage_u
                    End If
                    rra_classage(3, rra_classidx(3)) = czl
                    rra_classidx(3) = rra_classidx(3) + 1
                End If
                If c2 <> "j" And c12 <> "j" And c3 <> "j" And rra_classidx(4) <= UBound(rra_class, 2) Then
                    rra_class(4, rra_classidx(4)) = cclass
                    ' With the column-13 flag set, the label is fixed at 0/16 whatever the bounds;
                    ' otherwise the thresholds are 6 and 13.
                    If c13 = "j" Then
                        rra_classage(4, rra_classidx(4)) = "0/16"
                        rra_classidx(4) = rra_classidx(4) + 1
                    Else
                        If cage_o < 6 Then
                            czl = "-" & cage_u
                        ElseIf cage_o >= 13 Then
                            czl = cage_o & "+"
                        Else
                            czl = cage_o & "-" & cage_u
                        End If
                        rra_classage(4, rra_classidx(4)) = czl
                        rra_classidx(4) = rra_classidx(4) + 1
                    End If
                End If
                If c12 <> "j" And c3 = "j" And rra_classidx(5) <= UBound(rra_class, 2) Then
                    rra_class(5, rra_classidx(5)) = cclass
                    ' Here the open-range test reads the upper bound and the first test uses <=,
                    ' so bounds 10 and 20 give 10+ and bounds 6 and 9 give -9.
                    If cage_o <= 6 Then
                        czl = "-" & cage_u
                    ElseIf cage_u >= 17 Then
                        czl = cage_o & "+"
                    Else
                        czl = cage_o & "-" & cage_u
                    End If
                    rra_classage(5, rra_classidx(5)) = czl
                    rra_classidx(5) = rra_classidx(5) + 1
                End If
            Next c
        End With
    End Sub

    ''' <summary>
    ''' Prepares both fill methods: each category's next slot becomes 1, and the names, labels and
    ''' counts in slots 1 to 7 are blanked.
    ''' </summary>
    Public Sub CleanClassArrays()
        Dim i As Integer
        Dim c As Integer

        For i = 1 To 5
            rra_classidx(i) = 1
            For c = 1 To 7
                rra_class(i, c) = ""
                rra_classage(i, c) = ""
                rra_classriders(i, c) = 0
            Next c
        Next i
    End Sub

End Module
