''' <summary>
''' Builds the club and rider lists used for reinvoicing from two MyXML tables: table 21 supplies
''' one row per rider (name in columns 1 and 2, club in column 7, up to four class/flag pairs in
''' columns 16 to 23), and table 13 describes classes. CleanClubArrays followed by CreateClubArray
''' fills a duplicate-free club list in slots 1 to iIvClub. CreateRiderArray then reads
''' bIvClubChecked, indexed like sIvClub, and the category checkboxes on frmREINVOICE. Riders it
''' keeps go into sIvRider, with their class names and fees in sIvClass and fIvFee under the same
''' index. CleanRiderArrays should run first so stale slots are empty. Index 0 of every array is
''' left unused.
''' </summary>
Module modINVOICE
    Public sIvClub(100) As String
    Public bIvClubChecked(100) As Boolean
    Public sIvRider(100) As String
    Public sIvClass(100, 4) As String
    Public fIvFee(100, 4) As Single

    Public iv_customer As String
    Public iv_date As String
    Public iv_rider(50) As String
    Public iv_cashmode As String
    Public iv_riders As Integer
    Public iv_reason As String = "reason"
    Public iv_event As String = "event"
    Public iv_paycash As Boolean
    Public iv_fee(50, 4) As Single
    Public iIvClub As Integer
    Public iIvRider As Integer

    ''' <summary>
    ''' Blanks club names 1 to 100 and resets the count so a following CreateClubArray starts from
    ''' an empty list.
    ''' </summary>
    Sub CleanClubArrays()
        Dim iRider As Integer
        For iRider = 1 To 100
            sIvClub(iRider) = ""
        Next
        iIvClub = 0
    End Sub

    Sub CreateClubArray()
        Dim row As Integer = 0
        Dim sClub As String
        With MyXML(21)
            ' Rows 0 to limrows are all scanned. An empty club is mapped to the localized clubless
            ' label, so clubless riders share one entry. For example, clubs "A", "" and "A" give
            ' sIvClub(1) = "A", sIvClub(2) = the clubless label, and iIvClub = 2.
            For row = 0 To .limrows
                sClub = .data(row, 7)
                If ClubNotDouble(If(sClub = "", lang("Kein Verein", "Clubless"), sClub)) Then
                    iIvClub += 1
                    If sClub = "" Then
                        sIvClub(iIvClub) = lang("Kein Verein", "Clubless")
                    Else
                        sIvClub(iIvClub) = sClub
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns True when c is not among entries 1 to iIvClub. The loop has no early exit, so it
    ''' always compares every listed club.
    ''' </summary>
    Private Function ClubNotDouble(ByVal c As String) As Boolean
        Dim iClub As Integer
        ClubNotDouble = True
        If iIvClub > 0 Then
            For iClub = 1 To iIvClub
                If sIvClub(iClub) = c Then ClubNotDouble = False
            Next
        End If
    End Function

    ''' <summary>
    ''' Resets all 100 rider names and their four class and fee slots, so slots a rider does not use
    ''' read as "" and 0.
    ''' </summary>
    Sub CleanRiderArrays()
        Dim iRider As Integer
        Dim iClass As Integer
        For iRider = 1 To 100
            sIvRider(iRider) = ""
            For iClass = 1 To 4
                sIvClass(iRider, iClass) = ""
                fIvFee(iRider, iClass) = 0
            Next
        Next
        iIvRider = 0
    End Sub

    Sub CreateRiderArray()
        Dim row As Integer
        With MyXML(21)
            Dim iClub As Integer
            For iClub = 1 To iIvClub
                If bIvClubChecked(iClub) Then
                    Dim sClub As String
                    For row = 0 To .limrows
                        Dim sRider As String
                        Dim iClass As Integer
                        Dim bAdd As Boolean
                        Dim sClasses(4) As String
                        sClub = .data(row, 7)
                        ' Applies the same empty-to-clubless mapping as CreateClubArray so the
                        ' comparison with the stored club name matches.
                        If If(sClub = "", lang("Kein Verein", "Clubless"), sClub) = sIvClub(iClub) Then
                            bAdd = False
                            ' Clears the four slots so classes from an earlier row cannot carry
                            ' over.
                            For iClass = 1 To 4
                                sClasses(iClass) = ""
                            Next
                            iClass = 0
                            ' A class column counts only when the column after it is "Ja".
                            ' Matching classes are packed from slot 1 in column order. For
                            ' example, if only columns 19 and 23 are "Ja", slot 1 gets column 18
                            ' and slot 2 gets column 22.
                            If .data(row, 17) = "Ja" Then
                                iClass += 1
                                sClasses(iClass) = .data(row, 16)
                            End If
                            If .data(row, 19) = "Ja" Then
                                iClass += 1
                                sClasses(iClass) = .data(row, 18)
                            End If
                            If .data(row, 21) = "Ja" Then
                                iClass += 1
                                sClasses(iClass) = .data(row, 20)
                            End If
                            If .data(row, 23) = "Ja" Then
                                iClass += 1
                                sClasses(iClass) = .data(row, 22)
                            End If

                            ' The rider is kept if any slot belongs to a category whose checkbox
                            ' is ticked.
                            For iClass = 1 To 4
                                If frmREINVOICE.chkAmateurs.Checked And IsAmateurClass(sClasses(iClass)) Then bAdd = True
                                If frmREINVOICE.chkLicence.Checked And IsLicenceClass(sClasses(iClass)) Then bAdd = True
                                If frmREINVOICE.chkOpen.Checked And IsOpenClass(sClasses(iClass)) Then bAdd = True
                            Next


                            If bAdd Then
                                iIvRider += 1
                                sIvRider(iIvRider) = .data(row, 1) & " " & .data(row, 2)
                                For iClass = 1 To 4
                                    ' And binds tighter than Or, so each checkbox pairs with its
                                    ' own test. Only slots that pass get a class name and fee.
                                    If frmREINVOICE.chkAmateurs.Checked And
                                         IsAmateurClass(sClasses(iClass)) Or
                                         frmREINVOICE.chkLicence.Checked And
                                         IsLicenceClass(sClasses(iClass)) Or
                                         frmREINVOICE.chkOpen.Checked And
                                         IsOpenClass(sClasses(iClass)) Then
                                        sIvClass(iIvRider, iClass) = sClasses(iClass)
                                        fIvFee(iIvRider, iClass) = GetFeeFromClass(sClasses(iClass))
                                    End If
                                Next
                            End If

                        End If
                    Next
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Uses the first table-13 row with this class name. The class is amateur when neither column 4
    ''' nor column 9 is "Ja". A name with no matching row gives False.
    ''' </summary>
    Private Function IsAmateurClass(ByVal cls As String) As Boolean
        Dim row As Integer
        IsAmateurClass = False
        With MyXML(13)
            For row = 0 To .limrows
                If .data(row, 1) = cls Then
                    If .data(row, 4) = "Ja" Or .data(row, 9) = "Ja" Then Exit For
                    IsAmateurClass = True
                    Exit For
                End If
            Next row
        End With
    End Function

    Private Function IsLicenceClass(ByVal cls As String) As Boolean
        Dim row As Integer
        IsLicenceClass = False
        With MyXML(13)
            For row = 0 To .limrows
                If .data(row, 1) = cls Then
                    ' This is a licence class only when column 4 is "Ja" and column 9 is not.
                    ' Together with the amateur and open tests, a row falls into exactly one
                    ' category.
                    If Not (.data(row, 4) = "Ja" And Not .data(row, 9) = "Ja") Then Exit For
                    IsLicenceClass = True
                    Exit For
                End If
            Next row
        End With
    End Function

    Private Function IsOpenClass(ByVal cls As String) As Boolean
        Dim row As Integer
        IsOpenClass = False
        With MyXML(13)
            For row = 0 To .limrows
                If .data(row, 1) = cls Then
                    ' This is an open class when column 9 is "Ja", whatever column 4 holds.
                    If .data(row, 9) <> "Ja" Then Exit For
                    IsOpenClass = True
                    Exit For
                End If
            Next row
        End With
    End Function

    ''' <summary>
    ''' Returns column 11 of the first matching row, or 0 when no row matches. CSng converts using
    ''' the current culture and throws on text it cannot parse.
    ''' </summary>
    Private Function GetFeeFromClass(ByVal cl As String) As Single
        Dim row As Integer
        GetFeeFromClass = 0
        With MyXML(13)
            For row = 0 To .limrows
                If .data(row, 1) = cl Then
                    GetFeeFromClass = CSng(.data(row, 11))
                    Exit For
                End If
            Next
        End With
    End Function
End Module
