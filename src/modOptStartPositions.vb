''' <summary>
''' Assigns start blocks and start positions to the riders of one run over three motos. Each run
''' arrives as an array whose slots 1 to 8 hold row indexes into MyXML(32), with -1 marking an empty
''' slot. SetStartBlockMoto1 must run first: it turns each rider's moto-1 position from column 29
''' into a block from 1 to 3 in column 53, using the track type and the rider count.
''' SetStartPosMoto2 and SetStartPosMoto3 rotate that block into column 54 or 55, order the riders
''' by block with random tie-breaking, and write the new position into column 30 or 31.
''' </summary>
Module modOptStartPositions
    Public OptStartPositions As Boolean = True

    ''' <summary>
    ''' Works like SetStartPosMoto2 but uses the moto-3 rotation, column 55 for the block and column
    ''' 31 for the position text.
    ''' </summary>
    Public Sub SetStartPosMoto3(ByVal runnum As Integer, ByVal a As Array)
        Dim sp(8, 3) As String
        Dim dummy As Integer
        Dim i As Integer
        Dim ubnd As Integer
        Dim myerr As Exception
        Dim rnum As Double
        Dim trackT As String
        Dim str As String
        Dim track As Integer = 32

        Try

            With MyXML(track)
                ' ubnd becomes the highest slot holding a row index, and every slot up to it is
                ' then treated as occupied.
                For i = 1 To 8
                    If a(i) > -1 Then
                        ubnd = i
                    End If
                Next
                trackT = TrackType()
                For i = 1 To ubnd
                    sp(i, 1) = CStr(a(i))
                Next
                For i = 1 To ubnd
                    dummy = CInt(.Data(a(i), 53))
                    ' For moto 3, block 1 becomes 2, 2 becomes 3 and 3 becomes 1; a block of 0
                    ' from StartBlock stays 0.
                    sp(i, 2) = CStr(NewStartBlock(3, dummy))
                    .data(a(i), 55) = sp(i, 2)
                Next
                For i = 1 To ubnd
                    ' Rnd adds a fraction from 0 up to but below 1, so block 2 gives a key between
                    ' 2 and 3: keys from a lower block are always smaller, and riders who share a
                    ' block get keys in random order.
                    rnum = Rnd() + CInt(sp(i, 2))
                    sp(i, 3) = CStr(rnum)

                Next i

                ' The loop below takes the row order of sp after this call as the new start order,
                ' with row 1 as position 1.
                QuickSortMultiDim(sp, 4, 1, ubnd)

                For i = 1 To ubnd
                    str = .Data(CInt(sp(i, 1)), 31)
                    ' Only the last character is replaced, so "x7" with i = 3 becomes "x3"; an
                    ' empty cell makes Left throw, and control goes to the Catch.
                    str = Left(str, Len(str) - 1)
                    str = str & i
                    .Data(CInt(sp(i, 1)), 31) = str
                Next i
            End With
        Catch myerr
            ' A failure, such as a column 53 value that CInt cannot convert, stops the loops
            ' part-way, and rows already written keep their new values.
            LogError(Err, "modOptStartPositions", "SetStartPosMoto3")
            MsgBox("Error while setting start position moto 3 in run no " & CStr(runnum), MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Public Sub SetStartPosMoto2(ByVal runnum As Integer, ByVal a As Array)
        Dim sp(8, 3) As String
        Dim dummy As Integer
        Dim i As Integer
        Dim ubnd As Integer
        Dim myerr As Exception
        Dim rnum As Double
        Dim trackT As String
        Dim str As String
        Dim track As Integer = 32

        Try

            With MyXML(track)
                For i = 1 To 8
                    If a(i) > -1 Then
                        ubnd = i
                    End If
                Next
                trackT = TrackType()
                For i = 1 To ubnd
                    sp(i, 1) = CStr(a(i))
                Next
                For i = 1 To ubnd
                    dummy = CInt(.Data(a(i), 53))
                    ' Moto 2 maps block 1 to 3, 2 to 1 and 3 to 2. Together with moto 3, a rider
                    ' who starts in block 1 rides blocks 1, 3, 2, block 2 rides 2, 1, 3, and block
                    ' 3 rides 3, 2, 1, so each rider uses each block once.
                    sp(i, 2) = CStr(NewStartBlock(2, dummy))
                    .data(a(i), 54) = sp(i, 2)
                Next
                For i = 1 To ubnd
                    rnum = Rnd() + CInt(sp(i, 2))
                    sp(i, 3) = CStr(rnum)

                Next i

                QuickSortMultiDim(sp, 4, 1, ubnd)

                For i = 1 To ubnd
                    str = .Data(CInt(sp(i, 1)), 30)
                    str = Left(str, Len(str) - 1)
                    str = str & i
                    .Data(CInt(sp(i, 1)), 30) = str
                Next i
            End With
        Catch myerr
            LogError(Err, "modOptStartPositions", "SetStartPosMoto2")
            MsgBox("Error while setting start position moto 2 in run no " & CStr(runnum), MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Public Sub SetStartBlockMoto1(ByVal runnum As Integer, ByVal a As Array)
        Dim ubnd, i, dummy As Integer
        Dim trackT As String
        Dim myerr As Exception

        Try


            ubnd = 0
            With MyXML(32)
                For i = 1 To 8
                    If a(i) > -1 Then
                        ubnd = i
                    End If
                Next i
                trackT = TrackType()
                For i = 1 To ubnd
                    dummy = StartPosition(a(i))
                    ' Example: on track "A" with ubnd 8, a moto-1 position of 4 gives block 2,
                    ' stored as text in column 53.
                    .data(a(i), 53) = CStr(StartBlock(trackT, ubnd, dummy))
                Next i
            End With
        Catch myerr
            LogError(Err, "modOptStartPositions", "SetStartBlockMoto1")
            MsgBox("Error while setting start block in run no " & CStr(runnum), MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reads column 5 of row actrow in MyXML(20) and trims it; StartBlock compares the result with
    ''' "A" case-sensitively.
    ''' </summary>
    Private Function TrackType() As String
        Dim tmp As String = ""
        Dim track As Integer = 20
        With MyXML(track)
            tmp = CStr(.Data(.actrow, 5))
        End With
        Return Trim(tmp)
    End Function
    ''' <summary>
    ''' Characters are collected from the end until a slash is met, so "3/5" gives 5 and text with
    ''' no slash is taken whole; empty or non-numeric text fails the conversion to Integer.
    ''' </summary>
    Private Function StartPosition(ByVal arow As Integer) As Integer
        Dim track As Integer = 32
        Dim ptyp As String
        Dim prun As String
        Dim stmp As String = ""
        Dim isSlash As Boolean = False
        Dim i, l As Integer
        Dim rtn As Integer = 0
        With MyXML(track)
            prun = .Data(arow, 29)
        End With
        l = Len(prun)
        For i = l To 1 Step -1
            ptyp = Mid(prun, i, 1)
            If ptyp = "/" Then isSlash = True
            If isSlash = False Then stmp = ptyp & stmp
        Next
        rtn = Trim(stmp)
        Return rtn
    End Function
    ''' <summary>
    ''' Mirror of StartPosition that keeps the text before the first slash, so "3/5" gives 3.
    ''' </summary>
    Private Function RunNumber(ByVal arow As Integer) As Integer
        Dim track As Integer = 32
        Dim ptyp As String
        Dim prun As String
        Dim stmp As String = ""
        Dim isSlash As Boolean = False
        Dim i, l As Integer
        Dim rtn As Integer = 0
        With MyXML(track)
            prun = .Data(arow, 29)
        End With
        l = Len(prun)
        For i = 1 To l
            ptyp = Mid(prun, i, 1)
            If ptyp = "/" Then isSlash = True
            If isSlash = False Then stmp = stmp & ptyp
        Next
        rtn = Trim(stmp)
        Return rtn
    End Function
    ''' <summary>
    ''' Splits riders into roughly equal thirds by position. Any combination not listed returns 0,
    ''' and that includes 7 or 8 riders on any track other than "A".
    ''' </summary>
    Private Function StartBlock(ByVal track As String, ByVal riders As Integer, ByVal spos As Integer) As Integer
        Dim rtn As Integer = 0
        Select Case track
            Case "A"
                If riders = 8 Then
                    If spos >= 1 And spos <= 3 Then rtn = 1
                    If spos >= 4 And spos <= 5 Then rtn = 2
                    If spos >= 6 And spos <= 8 Then rtn = 3
                End If
                If riders = 7 Then
                    If spos >= 1 And spos <= 2 Then rtn = 1
                    If spos >= 3 And spos <= 5 Then rtn = 2
                    If spos >= 6 And spos <= 7 Then rtn = 3
                End If
                If riders = 6 Then
                    If spos >= 1 And spos <= 2 Then rtn = 1
                    If spos >= 3 And spos <= 4 Then rtn = 2
                    If spos >= 5 And spos <= 6 Then rtn = 3
                End If
                If riders = 5 Then
                    If spos >= 1 And spos <= 2 Then rtn = 1
                    If spos >= 3 And spos <= 3 Then rtn = 2
                    If spos >= 4 And spos <= 5 Then rtn = 3
                End If
                If riders = 4 Then
                    If spos >= 1 And sPos <= 1 Then rtn = 1
                    If spos >= 2 And sPos <= 3 Then rtn = 2
                    If spos >= 4 And sPos <= 4 Then rtn = 3
                End If
                If riders = 3 Then
                    If spos >= 1 And spos <= 1 Then rtn = 1
                    If spos >= 2 And spos <= 2 Then rtn = 2
                    If spos >= 3 And spos <= 3 Then rtn = 3
                End If
                ' With two riders, position 1 gets block 1 and position 2 gets block 3; block 2 is
                ' reached only for position 0.
                If riders = 2 Then
                    If spos >= 1 And spos <= 1 Then rtn = 1
                    If spos >= 0 And spos <= 0 Then rtn = 2
                    If spos >= 2 And spos <= 2 Then rtn = 3
                End If
            Case Else
                If riders = 6 Then
                    If spos >= 1 And spos <= 2 Then rtn = 1
                    If spos >= 3 And spos <= 4 Then rtn = 2
                    If spos >= 5 And spos <= 6 Then rtn = 3
                End If
                If riders = 5 Then
                    If spos >= 1 And spos <= 2 Then rtn = 1
                    If spos >= 3 And spos <= 3 Then rtn = 2
                    If spos >= 4 And spos <= 5 Then rtn = 3
                End If
                If riders = 4 Then
                    If spos >= 1 And sPos <= 1 Then rtn = 1
                    If spos >= 2 And sPos <= 3 Then rtn = 2
                    If spos >= 4 And sPos <= 4 Then rtn = 3
                End If
                If riders = 3 Then
                    If spos >= 1 And spos <= 1 Then rtn = 1
                    If spos >= 2 And spos <= 2 Then rtn = 2
                    If spos >= 3 And spos <= 3 Then rtn = 3
                End If
                If riders = 2 Then
                    If spos >= 1 And spos <= 1 Then rtn = 1
                    If spos >= 0 And spos <= 0 Then rtn = 2
                    If spos >= 2 And spos <= 2 Then rtn = 3
                End If
        End Select
        Return rtn

    End Function
    ''' <summary>
    ''' Any moto other than 2 or 3, or any block outside 1 to 3, returns 0.
    ''' </summary>
    Private Function NewStartBlock(ByVal moto As Integer, ByVal blockM1 As Integer) As Integer
        Dim rtn As Integer = 0

        'M2
        If moto = 2 And blockM1 = 1 Then rtn = 3
        If moto = 2 And blockM1 = 2 Then rtn = 1
        If moto = 2 And blockM1 = 3 Then rtn = 2

        'M3
        If moto = 3 And blockM1 = 1 Then rtn = 2
        If moto = 3 And blockM1 = 2 Then rtn = 3
        If moto = 3 And blockM1 = 3 Then rtn = 1

        Return rtn
    End Function
End Module
