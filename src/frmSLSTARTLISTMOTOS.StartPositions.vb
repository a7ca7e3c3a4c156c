' Builds a start list for one class by placing each rider's MyXML(32) row index into a moto and
' slot grid, aMotoIdx. Riders come from MyXML(32) into aRiders, and moto capacities come from
' MyXML(31) into aMotos. Riders with a set position get a fixed moto and slot from MyXML(4). The
' rest are shuffled and appended to motos with spare room, or put in gaps when every moto is full
' up to its highest slot. WriteArray2DB writes the grid back into columns 18 and 19, and
' FindStartPositions turns column 19 into three start positions per rider from MyXML(3).
' CleanRiderArrays must run before riders are added, because iRidersMax counts up from -1 and -1
' in aMotoIdx marks an empty slot.
Option Strict Off
Option Explicit On
Partial Public Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a slot number in sp ("1" to "8") into three start positions, one for each search value
    ''' "1", "2" and "3" in column 1 of MyXML(3), using only rows whose column 2 equals sTrackType.
    ''' Slot n reads column n + 2, so slot 3 reads column 5. If several rows match, the last one
    ''' wins. If none match, or sp is outside "1" to "8", that part keeps the value passed in.
    ''' </summary>
    Private Sub SetStartPos(ByRef sp As String, ByRef sp1 As String, ByRef sp2 As String, ByRef sp3 As String)

        Dim i As Integer

        Dim searchindex As String = "?"
        Dim searchvalue As String = "1"

        With MyXML(3)
            searchvalue = "1"
            For i = 0 To .limrows
                If .data(i, 1) = searchvalue And .data(i, 2) = sTrackType Then
                    If sp = "1" Then
                        sp1 = .data(i, 3)
                    End If
                    If sp = "2" Then
                        sp1 = .data(i, 4)
                    End If
                    If sp = "3" Then
                        sp1 = .data(i, 5)
                    End If
                    If sp = "4" Then
                        sp1 = .data(i, 6)
                    End If
                    If sp = "5" Then
                        sp1 = .data(i, 7)
                    End If
                    If sp = "6" Then
                        sp1 = .data(i, 8)
                    End If
                    If sp = "7" Then
                        sp1 = .data(i, 9)
                    End If
                    If sp = "8" Then
                        sp1 = .data(i, 10)
                    End If
                End If
            Next i

            searchvalue = "2"
            For i = 0 To .limrows
                If .data(i, 1) = searchvalue And .data(i, 2) = sTrackType Then
                    If sp = "1" Then
                        sp2 = .data(i, 3)
                    End If
                    If sp = "2" Then
                        sp2 = .data(i, 4)
                    End If
                    If sp = "3" Then
                        sp2 = .data(i, 5)
                    End If
                    If sp = "4" Then
                        sp2 = .data(i, 6)
                    End If
                    If sp = "5" Then
                        sp2 = .data(i, 7)
                    End If
                    If sp = "6" Then
                        sp2 = .data(i, 8)
                    End If
                    If sp = "7" Then
                        sp2 = .data(i, 9)
                    End If
                    If sp = "8" Then
                        sp2 = .data(i, 10)
                    End If
                End If
            Next i

            searchvalue = "3"
            For i = 0 To .limrows
                If .data(i, 1) = searchvalue And .data(i, 2) = sTrackType Then
                    If sp = "1" Then
                        sp3 = .data(i, 3)
                    End If
                    If sp = "2" Then
                        sp3 = .data(i, 4)
                    End If
                    If sp = "3" Then
                        sp3 = .data(i, 5)
                    End If
                    If sp = "4" Then
                        sp3 = .data(i, 6)
                    End If
                    If sp = "5" Then
                        sp3 = .data(i, 7)
                    End If
                    If sp = "6" Then
                        sp3 = .data(i, 8)
                    End If
                    If sp = "7" Then
                        sp3 = .data(i, 9)
                    End If
                    If sp = "8" Then
                        sp3 = .data(i, 10)
                    End If
                End If
            Next i

            ' On return sp holds the three parts joined, so with no matches at all it becomes " -
            ' - ".
            sp = sp1 & " - " & sp2 & " - " & sp3

        End With

    End Sub

    ''' <summary>
    ''' For every row of MyXML(32), passes the slot number from column 19 (written by WriteArray2DB)
    ''' through SetStartPos. The combined text goes to column 20 and the three parts to columns 29
    ''' to 31.
    ''' </summary>
    Private Sub FindStartPositions()

        Dim i As Integer

        Dim sp As String = ""
        Dim sp1 As String = ""
        Dim sp2 As String = ""
        Dim sp3 As String = ""

        Try

            With MyXML(32)
                For i = 0 To .limrows
                    sp = .data(i, 19)
                    ' The parts are cleared for each row, because SetStartPos leaves unmatched
                    ' parts unchanged and they would otherwise carry over from the previous rider.
                    sp1 = "" : sp2 = "" : sp3 = ""
                    SetStartPos(sp, sp1, sp2, sp3)
                    .data(i, 20) = sp
                    .data(i, 29) = sp1
                    .data(i, 30) = sp2
                    .data(i, 31) = sp3
                Next i
            End With

        Catch ex As Exception
            LogError(Err, formname, "FindStartPositions")
            MsgBox("Error while searching for start positions", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the grid back into MyXML(32). The outer loop walks aMotoIdx's first index, which
    ''' AddSettedRider fills with the moto, and the inner loop walks the slot. For each filled cell,
    ''' the rider's row gets aMotos(first index, 0) in column 18 and the slot number in column 19.
    ''' Example: aMotoIdx(2, 5) = 17 writes aMotos(2, 0) and "5" into row 17.
    ''' </summary>
    Private Sub WriteArray2DB()

        Dim rider As Integer
        Dim moto As Integer
        Dim iRider As Integer
        Dim runs As Integer

        Try
            With MyXML(32)
                For rider = 1 To 8
                    For moto = 1 To 8
                        iRider = aMotoIdx(rider, moto)
                        runs = aMotos(rider, 0)
                        ' -1 marks an empty slot (set by CleanRiderArrays), so empty cells write
                        ' nothing.
                        If iRider > -1 Then
                            .data(iRider, 18) = CStr(runs)
                            .data(iRider, 19) = CStr(moto)
                        End If
                    Next moto
                Next rider
            End With

        Catch ex As Exception
            LogError(Err, formname, "WriteArray2DB")
            MsgBox("Error while writing array to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns in moto the first moto whose highest used slot aMotos(i, 2) is below its capacity
    ''' aMotos(i, 1). It searches from moto up to iRunsPerRelation, then wraps to 1..moto, and
    ''' returns 0 when no moto has room. Example: iRunsPerRelation 4, moto 3, motos 3 and 4 full,
    ''' moto 1 not: the first pass finds nothing and the second returns 1.
    ''' </summary>
    Private Sub FindFreeMoto(ByRef moto As Integer)

        Dim my As Integer = 0
        Dim i As Integer

        Try

            ' When moto already equals iRunsPerRelation the forward pass is skipped, and the wrap
            ' pass from 1 still covers that moto.
            If moto < iRunsPerRelation Then
                For i = moto To iRunsPerRelation
                    If aMotos(i, 2) < aMotos(i, 1) Then
                        my = i
                        Exit For
                    End If
                Next i
            End If

            If my = 0 Then
                For i = 1 To moto
                    If aMotos(i, 2) < aMotos(i, 1) Then
                        my = i
                        Exit For
                    End If
                Next i
            End If

            moto = my

        Catch ex As Exception
            LogError(Err, formname, "FindFreeMoto")
            MsgBox("Error while searching for free moto run", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Scans motos 1..iRunsPerRelation and their slots 1..capacity in order for the first cell
    ''' still -1. It returns that cell through the ByRef loop variable moto and through slot, since
    ''' Exit Sub leaves moto on the found value. Unlike FindFreeMoto, it also finds gaps below a
    ''' higher set rider. slot is left unchanged when nothing is found.
    ''' </summary>
    Private Sub FindFreeSlot(ByRef moto As Integer, ByRef slot As Integer)

        Dim i As Integer

        ' moto stays 0 when no moto has an empty slot within its capacity.
        For moto = 1 To iRunsPerRelation
            For i = 1 To aMotos(moto, 1)
                If aMotoIdx(moto, i) = -1 Then
                    slot = i
                    Exit Sub
                End If
            Next i
        Next moto
        moto = 0

    End Sub

    ''' <summary>
    ''' Returns in idx the first aRidersTemp cell still -1, searching from idx to iRidersMax and
    ''' then wrapping to 0..idx, or -1 if there is none. In MixAllRiders only i of the iRidersMax +
    ''' 1 cells are taken before rider i is placed, so a free cell always exists there.
    ''' </summary>
    Private Sub FindFreeRider(ByRef idx As Integer)

        Dim my As Integer = -1
        Dim i As Integer

        If idx < iRidersMax Then
            For i = idx To iRidersMax
                If aRidersTemp(i, 0) = -1 Then
                    my = i
                    Exit For
                End If
            Next i
        End If

        If my = -1 Then
            For i = 0 To idx
                If aRidersTemp(i, 0) = -1 Then
                    my = i
                    Exit For
                End If
            Next i
        End If

        idx = my

    End Sub

    ''' <summary>
    ''' Shuffles aRiders(0..iRidersMax) in place. Each rider goes to a random cell of aRidersTemp,
    ''' or to the next free cell when that one is taken, and the result is copied back. Both
    ''' columns, row index and set position, move together.
    ''' </summary>
    Private Sub MixAllRiders()

        Dim i As Integer
        Dim j As Integer
        Dim my As Integer

        Dim zfz As New System.Random ' generiert zufällige Werte

        Try

            'initial
            For i = 0 To 63
                For j = 0 To 1
                    aRidersTemp(i, j) = -1
                Next j
            Next i

            ' With a single rider (iRidersMax 0) or none there is nothing to shuffle, and aRiders
            ' stays as it is.
            If iRidersMax > 0 Then
                For i = 0 To iRidersMax

                    'Generieren einer Zufallszahl zwischen 0 und iRidersMax
                    my = -1
                    ' Random.Next(0, iRidersMax + 1) returns 0..iRidersMax inclusive, so the loop
                    ' body runs once and the condition only guards the range.
                    Do While Not (my > -1 And my <= iRidersMax)
                        my = zfz.Next(0, iRidersMax + 1)
                    Loop

                    ' Occupied cells hold a row index of 0 or more, so -1 means the cell is free.
                    If aRidersTemp(my, 0) = -1 Then
                        aRidersTemp(my, 0) = aRiders(i, 0)
                        aRidersTemp(my, 1) = aRiders(i, 1)
                    Else
                        FindFreeRider(my)
                        aRidersTemp(my, 0) = aRiders(i, 0)
                        aRidersTemp(my, 1) = aRiders(i, 1)
                    End If

                Next i

                For i = 0 To iRidersMax
                    For j = 0 To 1
                        aRiders(i, j) = aRidersTemp(i, j)
                    Next j
                Next i

            End If

        Catch ex As Exception
            LogError(Err, formname, "MixAllRiders")
            MsgBox("Error while mixing all riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Shuffles the riders, then places each rider without a set position into a moto. A rider is
    ''' appended after the moto's highest used slot while that stays within capacity. Otherwise
    ''' another moto with room is tried, and if none has room above its highest slot, the first
    ''' empty slot anywhere is used. Set riders should already be stored, so their slots are taken
    ''' and their high-water marks count.
    ''' </summary>
    Private Sub StoreRandomRiders()

        Dim moto As Integer = 0
        Dim slot As Integer
        Dim i As Integer

        Dim LapCnt As Integer = 0

        Dim zfz As New System.Random ' generiert zufällige Werte
        Dim line As String = ""

        Try

            'Riders mixen
            MixAllRiders()

            'Lauf generieren
            For i = 0 To iRidersMax
                ' Set position 0 means no fixed place; riders with a set position are placed by
                ' StoreSettedRiders instead.
                If aRiders(i, 0) > -1 And aRiders(i, 1) = 0 Then

                    'Generieren einer Zufallszahl zwischen 1 und iRunsPerRelation
                    Do While moto < 1 Or moto > iRunsPerRelation
                        ' moto is not reset between riders, so a number is drawn only while it
                        ' lies outside 1..iRunsPerRelation. Later riders start from the moto the
                        ' previous rider went into.
                        moto = zfz.Next(1, iRunsPerRelation + 1)
                    Loop

                    ' Example: capacity 6 and highest used slot 2 put the rider in slot 3.
                    If aMotos(moto, 2) < aMotos(moto, 1) Then
                        AddSettedRider(aRiders(i, 0), moto, aMotos(moto, 2) + 1)
                    Else
                        FindFreeMoto(moto)
                        If moto > 0 Then
                            AddSettedRider(aRiders(i, 0), moto, aMotos(moto, 2) + 1)
                        Else
                            ' Every moto is filled up to its capacity by its highest slot: the
                            ' rider takes the first empty slot below a set rider.
                            FindFreeSlot(moto, slot)
                            AddSettedRider(aRiders(i, 0), moto, slot)
                        End If
                    End If

                End If
            Next i

            ' Lists the final aRiders order in the preview, one "row index / set position" pair
            ' per line.
            For i = 0 To iRidersMax
                line = line & CStr(aRiders(i, 0)) & " / " & CStr(aRiders(i, 1)) & vbCrLf
            Next i

            rtfPreView.Text = rtfPreView.Text & line

        Catch ex As Exception
            LogError(Err, formname, "StoreRandomRiders")
            MsgBox("Error while storing random riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Puts rider row index ridx into slot spos of moto, overwriting any entry already there, and
    ''' raises the high-water mark aMotos(moto, 2) to spos. The mark never drops, so a set rider in
    ''' slot 6 leaves slots 1 to 5 reachable only through FindFreeSlot.
    ''' </summary>
    Private Sub AddSettedRider(ByVal ridx As Integer, ByVal moto As Integer, ByVal spos As Integer)
        aMotoIdx(moto, spos) = ridx
        If aMotos(moto, 2) < spos Then aMotos(moto, 2) = spos
    End Sub

    ''' <summary>
    ''' Places every rider with a set position above 0 (from column 13 of its row) at the moto and
    ''' slot that GetSetPosition finds for the current moto count and track type. Riders without a
    ''' matching table row stay unplaced.
    ''' </summary>
    Private Sub StoreSettedRiders()

        Dim i As Integer
        Dim moto As Integer = 0
        Dim motopos As Integer = 0

        Try

            For i = 0 To iRidersMax
                If aRiders(i, 0) > -1 And aRiders(i, 1) > 0 Then
                    ' Reset for each rider, because GetSetPosition leaves them untouched when no
                    ' row matches.
                    moto = 0 : motopos = 0
                    GetSetPosition(iRunsPerRelation, sTrackType, aRiders(i, 1), moto, motopos)
                    If moto > 0 Then AddSettedRider(aRiders(i, 0), moto, motopos)
                End If
            Next i

        Catch ex As Exception
            LogError(Err, formname, "StoreSettedRiders")
            MsgBox("Error while storing setted riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Finds the first MyXML(4) row that matches the moto count, track type and set position.
    ''' Columns 4 to 11 stand for motos 1 to 8 and hold the slot, and when several are above 0 the
    ''' highest moto wins. Example: runs 4, track "A", setpos 2, and column 5 = 4 give moto 2, slot
    ''' 4.
    ''' </summary>
    Private Sub GetSetPosition(ByVal runs As Integer, ByVal track As String, ByVal setpos As Integer, ByRef moto As Integer, ByRef motopos As Integer)

        Dim i As Integer

        Try

            With MyXML(4)
                For i = 0 To .limrows
                    If CInt0(.data(i, 1)) = runs And .data(i, 2) = track And CInt0(.data(i, 3)) = setpos Then
                        If CInt0(.data(i, 4)) > 0 Then moto = 1 : motopos = CInt0(.data(i, 4))
                        If CInt0(.data(i, 5)) > 0 Then moto = 2 : motopos = CInt0(.data(i, 5))
                        If CInt0(.data(i, 6)) > 0 Then moto = 3 : motopos = CInt0(.data(i, 6))
                        If CInt0(.data(i, 7)) > 0 Then moto = 4 : motopos = CInt0(.data(i, 7))
                        If CInt0(.data(i, 8)) > 0 Then moto = 5 : motopos = CInt0(.data(i, 8))
                        If CInt0(.data(i, 9)) > 0 Then moto = 6 : motopos = CInt0(.data(i, 9))
                        If CInt0(.data(i, 10)) > 0 Then moto = 7 : motopos = CInt0(.data(i, 10))
                        If CInt0(.data(i, 11)) > 0 Then moto = 8 : motopos = CInt0(.data(i, 11))
                        Exit For
                    End If
                Next i
            End With

        Catch ex As Exception
            LogError(Err, formname, "GetSetPosition")
            MsgBox("Error while searching positions for setted riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the eight moto definitions of MyXML(31) row idx into aMotos. Moto k takes column 5 +
    ''' 2k (the value later written to column 18) and column 6 + 2k (its capacity), so moto 1 reads
    ''' columns 7 and 8. Its highest used slot restarts at 0.
    ''' </summary>
    Private Sub GetMotoRunDatas(ByVal idx As Integer)

        Dim i As Integer
        Dim line As String = ""

        Try

            With MyXML(31)
                i = 1 : aMotos(i, 0) = CInt0(.data(idx, 7)) : aMotos(i, 1) = CInt0(.data(idx, 8)) : aMotos(i, 2) = 0
                i = 2 : aMotos(i, 0) = CInt0(.data(idx, 9)) : aMotos(i, 1) = CInt0(.data(idx, 10)) : aMotos(i, 2) = 0
                i = 3 : aMotos(i, 0) = CInt0(.data(idx, 11)) : aMotos(i, 1) = CInt0(.data(idx, 12)) : aMotos(i, 2) = 0
                i = 4 : aMotos(i, 0) = CInt0(.data(idx, 13)) : aMotos(i, 1) = CInt0(.data(idx, 14)) : aMotos(i, 2) = 0
                i = 5 : aMotos(i, 0) = CInt0(.data(idx, 15)) : aMotos(i, 1) = CInt0(.data(idx, 16)) : aMotos(i, 2) = 0
                i = 6 : aMotos(i, 0) = CInt0(.data(idx, 17)) : aMotos(i, 1) = CInt0(.data(idx, 18)) : aMotos(i, 2) = 0
                i = 7 : aMotos(i, 0) = CInt0(.data(idx, 19)) : aMotos(i, 1) = CInt0(.data(idx, 20)) : aMotos(i, 2) = 0
                i = 8 : aMotos(i, 0) = CInt0(.data(idx, 21)) : aMotos(i, 1) = CInt0(.data(idx, 22)) : aMotos(i, 2) = 0
                For i = 1 To 8
                    line = line & LeftString(CStr(aMotos(i, 0)), 5) & LeftString(CStr(aMotos(i, 1)), 5) & LeftString(CStr(aMotos(i, 2)), 5) & vbCrLf
                Next i

            End With

        Catch ex As Exception
            LogError(Err, formname, "GetMotoRunDatas")
            MsgBox("Error while searching for moto run datas", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Appends every MyXML(32) row whose column 17 equals cla to aRiders. Column 0 holds the row
    ''' index and column 1 the set position from column 13 (0 when there is none). iRidersMax counts
    ''' up from -1, so CleanRiderArrays must run first, and the first rider then lands at index 0.
    ''' </summary>
    Private Sub SetRiders2Array(ByVal cla As String)

        Dim i As Integer
        Dim line As String = ""

        Try

            With MyXML(32)
                For i = 0 To .limrows
                    'auf Btype prüfen
                    If .data(i, 17) = cla Then

                        'idx auf array mappen
                        iRidersMax = iRidersMax + 1
                        aRiders(iRidersMax, 0) = i

                        aRiders(iRidersMax, 1) = CInt0(.data(i, 13))

                        line = line & LeftString(CStr(aRiders(iRidersMax, 0)), 5) & LeftString(CStr(aRiders(iRidersMax, 1)), 5) & vbCrLf

                    End If
                Next i

                rtfPreView.Text = rtfPreView.Text & vbCrLf & line

            End With

        Catch ex As Exception
            LogError(Err, formname, "SetRiders2Array")
            MsgBox("Error while setting riders to array", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the shared state before a new class. iRidersMax becomes -1, aRiders is zeroed over
    ''' its 64 rows, and each moto gets value -1 with capacity and highest slot 0. Every aMotoIdx
    ''' cell becomes -1, which the other methods read as an empty slot.
    ''' </summary>
    Private Sub CleanRiderArrays()

        Dim i As Integer
        Dim j As Integer

        'Initialisieren -1
        iRidersMax = -1

        For i = 0 To 63
            For j = 0 To 1
                aRiders(i, j) = 0
            Next j
        Next i

        For i = 1 To 8
            aMotos(i, 0) = -1
            aMotos(i, 1) = 0
            aMotos(i, 2) = 0
            For j = 1 To 8
                aMotoIdx(i, j) = -1
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Sets typ to "A" when column 5 of the current MyXML(20) row is "A", and to "B" for any other
    ''' value, including an empty one.
    ''' </summary>
    Private Sub CheckTrackType(ByRef typ As String)
        With MyXML(20)
            If .data(.actrow, 5) = "A" Then
                typ = "A"
            Else
                typ = "B"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets iRunsPerRelation to the number of motos in MyXML(31) row idx whose value column (7, 9
    ''' and so on up to 21) is above 0. For example, values only in columns 7, 9 and 11 give 3. The
    ''' placing methods then use motos 1 to iRunsPerRelation.
    ''' </summary>
    Private Sub SearchRunsPerRelation(ByVal idx As Integer)

        Dim rc As Integer = 0

        With MyXML(31)
            If CInt0(.data(idx, 7)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 9)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 11)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 13)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 15)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 17)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 19)) > 0 Then rc = rc + 1
            If CInt0(.data(idx, 21)) > 0 Then rc = rc + 1
        End With

        iRunsPerRelation = rc

    End Sub

    ''' <summary>
    ''' Appends the aMotoIdx grid to the preview as one "#" line per first index, followed by its
    ''' eight slot entries, each passed through LeftString with width 5.
    ''' </summary>
    Private Sub DebugRiders()

        Dim index As Integer
        Dim moto As Integer
        Dim line As String = vbCrLf

        For index = 1 To 8
            line = line & "#" & LeftString(CStr(index), 5)
            For moto = 1 To 8
                line = line & LeftString(CStr(aMotoIdx(index, moto)), 5)
            Next moto
            line = line & vbCrLf
        Next index
        rtfPreView.Text = rtfPreView.Text & line

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the print pages, then prints ListView1 through clsListviewPrint using
    ''' the copies, preview and printer chosen in frmPRINTSTART. Orientation and centring come from
    ''' this form's rbtQuer and chkAlign.
    ''' </summary>
    Private Sub PrintList()

        Try

        'Clear
        ClearPrintBuffer()

        'predefined values
        CreatePrintPages()

        Dim lvl As clsListviewPrint
        Dim header As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim printername As String = Nothing

        lvl = New clsListviewPrint(Me.ListView1, header)

        Using f As New frmPRINTSTART
            f.FormularName = "Drucken Listview"
            f.PrinterName = printername
            f.Copies = 1
            f.ShowDialog()
            ' Cancelling returns before anything is printed, and the Using block still disposes
            ' the dialog.
            If f.Cancel Then
                Exit Sub
            End If

            Application.DoEvents()

            lvl.Copies = f.Copies
            lvl.Preview = f.Preview
            lvl.PrinterName = f.PrinterName
            lvl.Landscape = rbtQuer.Checked
            lvl.ListviewAlignCenter = chkAlign.Checked

            lvl.Print(Nothing)
        End Using

        Application.DoEvents()

        Catch ex As Exception
            LogError(Err, formname, "PrintList")
            MsgBox("Error while printing list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

End Class
