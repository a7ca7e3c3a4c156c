' Turns the start numbers a user places into up to eight result boxes into final results in the
' race-list table. A and B finals get places, while a P final gets points that are then ranked.
' Entries are checked against the known start numbers and for duplicates, and bad boxes are
' coloured red. Numbers are entered by dragging labels: InitMove records label and box bounds, the
' mouse handlers move a label and hit-test it with CheckInPos, and MouseUp copies its text into
' the box hit. The fields inFieldIdx, nStartPos and nDragPos carry drag state between handlers,
' and aPFin carries P-final rows from storing through sorting to saving.
Partial Public Class frmRESULTSFIN1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Walks result boxes 1 to iRider+1 in order, so box i+1 gives place i+1 in this final. For
    ''' each box it looks up the race-list row of the typed start number and writes the columns
    ''' chosen by lblFinalType. Both spellings of each final type are accepted. Each box and its
    ''' remark label are cleared after being stored. Any exception is logged and reported in a
    ''' message box, and rows written before it stay in place.
    ''' </summary>
    Private Sub StoreResults2Database()
        Dim i As Integer, iPos As Integer
        Dim lbl As Label
        Dim lblpos As Integer
        Dim sRemark As String
        Dim tb As TextBox
        Dim iSum As Integer
        Try
            With MyXML(_racelist)


                ' iPFin counts the P-final rows collected in aPFin, which are filled from index 1,
                ' so resetting it here drops rows from an earlier call.
                iPFin = 0
                For i = 0 To iRider
                    tb = GetTextMan(i + 1)
                    lbl = GetLabelMRemark(i + 1)
                    ' FindActRow returns 0 when the number matches no known start number, so the
                    ' writes below then go to row 0.
                    iPos = FindActRow(tb.Text)
                    sRemark = lbl.Text
                    lblpos = i + 1

                    If lblFinalType.Text = "P-Finale" Or lblFinalType.Text = "P-Final" Then
                        .data(iPos, ZFIN.PFINPOS) = i + 1
                        ' Points are the three qualifying values plus a penalty: 100 for DNS or
                        ' DSQ, otherwise the place in this final. Example: qualifiers 3, 1 and 2
                        ' with place 4 give 10, and the same rider with DNS gets 106.
                        iSum = CInt0(.data(iPos, ZFIN.PQ1)) + CInt0(.data(iPos, ZFIN.PQ2)) + CInt0(.data(iPos, ZFIN.PQ3))
                        .data(iPos, ZFIN.CPFINDNS) = sRemark
                        If sRemark = "DNS" Then iSum = iSum + 100
                        If sRemark = "DSQ" Then iSum = iSum + 100
                        If sRemark <> "DNS" And sRemark <> "DSQ" Then iSum = iSum + CInt(.data(iPos, ZFIN.PFINPOS))
                        .data(iPos, ZFIN.SUMOFQUAL) = CStr(iSum)

                        iPFin = iPFin + 1
                        ' Each aPFin row holds the table row and the points. It then holds the
                        ' tie-break keys in the order SortPFinalRuns compares them: place in this
                        ' final, then PQ3, PQ2 and PQ1.
                        aPFin(iPFin, 0) = iPos
                        aPFin(iPFin, 1) = iSum

                        aPFin(iPFin, 2) = CInt0(.data(iPos, ZFIN.PFINPOS))
                        aPFin(iPFin, 3) = CInt0(.data(iPos, ZFIN.PQ3))
                        aPFin(iPFin, 4) = CInt0(.data(iPos, ZFIN.PQ2))
                        aPFin(iPFin, 5) = CInt0(.data(iPos, ZFIN.PQ1))
                    End If

                    If lblFinalType.Text = "B-Finale" Or lblFinalType.Text = "B-Final" Then
                        .data(iPos, ZFIN.BFINPOS) = i + 1
                        ' B-final places follow the A-final places because iStartPositions is
                        ' added. With iStartPositions = 8, the B-final winner gets overall place
                        ' 9.
                        .data(iPos, ZFIN.FINLPOS) = i + 1 + iStartPositions

                        lbl = GetLabelMRemark(i + 1)
                        sRemark = lbl.Text
                        .data(iPos, ZFIN.CBFINDNS) = sRemark
                    End If

                    If lblFinalType.Text = "A-Finale" Or lblFinalType.Text = "A-Final" Then
                        .data(iPos, ZFIN.AFINPOS) = i + 1
                        ' In the A final, the place in the final is also the overall place.
                        .data(iPos, ZFIN.FINLPOS) = i + 1

                        lbl = GetLabelMRemark(i + 1)
                        sRemark = lbl.Text
                        .data(iPos, ZFIN.CAFINDNS) = sRemark

                    End If
                    tb.Text = ""
                    lbl.Text = ""
                Next
            End With
            ' Overall P-final places are only known once every rider has points, so sorting and
            ' saving run after the loop.
            If lblFinalType.Text = "P-Finale" Or lblFinalType.Text = "P-Final" Then
                SortPFinalRuns()
                SavePFinalRuns()
            End If

        Catch ex As Exception
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Gives each P-final rider its overall place as its index in the sorted aPFin, stored as text.
    ''' It must therefore run after SortPFinalRuns.
    ''' </summary>
    Private Sub SavePFinalRuns()
        Dim i, iPos As Integer
        With MyXML(_racelist)
            For i = 1 To iPFin
                iPos = aPFin(i, 0)
                .data(iPos, ZFIN.FINLPOS) = CStr(i)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Orders aPFin rows 1 to iPFin by points, then place, then PQ3, PQ2 and PQ1, all ascending.
    ''' Each block is a full bubble sort on one key that only swaps neighbours already equal on
    ''' every earlier key. This keeps the order set by earlier keys, and equal rows keep their
    ''' relative order. Example: rows (points, place) A(10,2), B(8,3), C(10,1). The first block
    ''' gives B, A, C, and the second block swaps A and C to give B, C, A.
    ''' </summary>
    Private Sub SortPFinalRuns()
        Dim i, j As Integer
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) > aPFin(j + 1, 1) Then ChangePFin(j)
            Next
        Next
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And _
                    aPFin(j, 2) > aPFin(j + 1, 2) Then ChangePFin(j)
            Next
        Next
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And _
                    aPFin(j, 2) = aPFin(j + 1, 2) And _
                    aPFin(j, 3) > aPFin(j + 1, 3) Then ChangePFin(j)
            Next
        Next
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And _
                    aPFin(j, 2) = aPFin(j + 1, 2) And _
                    aPFin(j, 3) = aPFin(j + 1, 3) And _
                    aPFin(j, 4) > aPFin(j + 1, 4) Then ChangePFin(j)
            Next
        Next
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And _
                    aPFin(j, 2) = aPFin(j + 1, 2) And _
                    aPFin(j, 3) = aPFin(j + 1, 3) And _
                    aPFin(j, 4) = aPFin(j + 1, 4) And _
                    aPFin(j, 5) > aPFin(j + 1, 5) Then ChangePFin(j)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Swaps aPFin rows idx and idx+1 across all six columns, so a row's table row, points and keys
    ''' stay together.
    ''' </summary>
    Private Sub ChangePFin(ByVal idx As Integer)
        Dim h(5) As Integer
        Dim i As Integer

        For i = 0 To 5
            h(i) = aPFin(idx, i)
            aPFin(idx, i) = aPFin(idx + 1, i)
            aPFin(idx + 1, i) = h(i)
        Next
    End Sub
    ''' <summary>
    ''' Maps a start number to its race-list row through the parallel arrays sSNo and iActRow, with
    ''' surrounding spaces trimmed before comparing. Returns 0 when nothing matches. If several
    ''' entries match, the last one wins because the loop does not stop.
    ''' </summary>
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim i As Integer
        FindActRow = 0
        For i = 0 To iRider
            If Trim(sSNo(i)) = Trim(sn) Then
                FindActRow = iActRow(i)
            End If
        Next
    End Function
    ''' <summary>
    ''' Runs StartNumberNotExists for every box without stopping at the first failure, so every box
    ''' gets coloured. The duplicate check runs last, so its red overrides the light blue from the
    ''' first pass.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim i As Integer
        EntriesOK = True
        For i = 0 To iRider
            If StartNumberNotExists(i) Then
                EntriesOK = False
            End If
        Next
        If DoubledStartNumbers() Then EntriesOK = False
    End Function
    Private Function DoubledStartNumbers() As Boolean
        Dim i, j As Integer
        ' sTn has room for indexes 0 to 8, so iRider must not exceed 8 here.
        Dim sTn(8) As String
        DoubledStartNumbers = False
        Dim tb As TextBox
        tb = txtMan1
        For i = 0 To iRider
            tb = GetTextMan(i + 1)
            sTn(i) = tb.Text
        Next
        For i = 0 To iRider - 1
            For j = i + 1 To iRider
                ' Texts are compared exactly, so two empty boxes also count as a duplicate. Both
                ' boxes of each equal pair turn red.
                If sTn(i) = sTn(j) Then
                    DoubledStartNumbers = True
                    GetTextMan(i + 1).BackColor = Color.Red
                    GetTextMan(j + 1).BackColor = Color.Red
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' First marks the box red, then turns it light blue only when its text equals one of sSNo(0)
    ''' to sSNo(iRider). Unlike FindActRow, this comparison does not trim spaces.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean
        Dim s As String, i As Integer
        Dim tb As TextBox

        StartNumberNotExists = True
        tb = GetTextMan(idx + 1)
        s = tb.Text
        tb.BackColor = Color.Red
        For i = 0 To iRider
            If s = sSNo(i) Then
                StartNumberNotExists = False
                tb.BackColor = Color.LightBlue
            End If
        Next


    End Function


    ''' <summary>
    ''' Saves both data sets before opening the result-list form and closing this one.
    ''' </summary>
    Private Sub btnGotoResultlists_Click(sender As System.Object, e As System.EventArgs) Handles btnGotoResultlists.Click
        WriteXML(_racelist)
        WriteXML(_startlist_runs)
        frmResultsV2.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Records bounds as top, left, bottom, right: the eight drag labels go into aMovePos and the
    ''' eight result boxes into aResultPos. MouseUp uses aMovePos to snap a label home and
    ''' CheckInPos uses aResultPos for hit tests, so this must run before any drag.
    ''' </summary>
    Private Sub InitMove()
        Dim i As Integer
        Dim sDebug As String
        With lblMove1
            i = 1
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove2
            i = 2
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove3
            i = 3
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove4
            i = 4
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove5
            i = 5
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove6
            i = 6
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove7
            i = 7
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With
        With lblMove8
            i = 8
            aMovePos(i, 0) = .Top
            aMovePos(i, 1) = .Left
            aMovePos(i, 2) = .Top + .Height
            aMovePos(i, 3) = .Left + .Width
        End With

        With txtMan1
            i = 1
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan2
            i = 2
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan3
            i = 3
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan4
            i = 4
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan5
            i = 5
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan6
            i = 6
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan7
            i = 7
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        With txtMan8
            i = 8
            aResultPos(i, 0) = .Top
            aResultPos(i, 1) = .Left
            aResultPos(i, 2) = .Top + .Height
            aResultPos(i, 3) = .Left + .Width
        End With
        sDebug = ""
        For i = 1 To 8
            sDebug = sDebug & aResultPos(i, 1) & ".." & aResultPos(i, 3) & "/"
            sDebug = sDebug & aResultPos(i, 0) & ".." & aResultPos(i, 2)
            sDebug = sDebug & vbNewLine
        Next
        ' Each debug line reads left..right/top..bottom for one result box.
        rtfDebug.Text = sDebug

        ' Each drag label starts with the number taken from the rider label on the same row.
        lblMove1.Text = GetSNo(lblRider1)
        lblMove1.BackColor = Color.Orange
        txtMan1.BackColor = Color.Lime

        lblMove2.Text = GetSNo(lblRider2)
        lblMove2.BackColor = Color.Orange
        txtMan2.BackColor = Color.Lime


        lblMove3.Text = GetSNo(lblRider3)
        lblMove3.BackColor = Color.Orange
        txtMan3.BackColor = Color.Lime

        lblMove4.Text = GetSNo(lblRider4)
        lblMove4.BackColor = Color.Orange
        txtMan4.BackColor = Color.Lime

        lblMove5.Text = GetSNo(lblRider5)
        lblMove5.BackColor = Color.Orange
        txtMan5.BackColor = Color.Lime

        lblMove6.Text = GetSNo(lblRider6)
        lblMove6.BackColor = Color.Orange
        txtMan6.BackColor = Color.Lime

        lblMove7.Text = GetSNo(lblRider7)
        lblMove7.BackColor = Color.Orange
        txtMan7.BackColor = Color.Lime

        lblMove8.Text = GetSNo(lblRider8)
        lblMove8.BackColor = Color.Orange
        txtMan8.BackColor = Color.Lime

    End Sub
    ''' <summary>
    ''' Returns the label text up to its first space, or the whole text if it has no space. Texts of
    ''' five characters or fewer give an empty result. Example: "17 ABCDE" gives "17".
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim s As String
        Dim i As Integer
        Dim bStop As Boolean
        GetSNo = ""
        bStop = False
        If Len(lbl.Text) <= 5 Then Exit Function

        For i = 1 To Len(lbl.Text)
            s = Mid(lbl.Text, i, 1)
            If s = " " Then bStop = True
            If bStop = False Then GetSNo = GetSNo & s
        Next
    End Function


    ''' <summary>
    ''' Resetting inFieldIdx means a click without a drag drops nothing on MouseUp. For the left
    ''' button, it keeps the label's form position and the mouse point in screen coordinates as the
    ''' drag origin.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblMove1.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Startposition im Formular
            nStartPos = lblMove1.Location
            'Mausposition in Bildschirmkoord.
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Places the label at its start position plus how far the mouse has moved on screen. Screen
    ''' coordinates are used because e.X and e.Y are relative to the label, which itself moves.
    ''' Example: start (100, 50), press at screen (400, 300) and mouse now at (430, 310) give (130,
    ''' 60). The result is then clamped so the whole label stays inside the client area.
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, _
            ByVal e As MouseEventArgs) Handles lblMove1.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim currentPosOnScreen As Point
        Dim nextStartPos As Point
        currentPosOnScreen = lblMove1.PointToScreen( _
          New Point(e.X, e.Y))
        ' Position auf Formular
        nextStartPos = New Point( _
          nStartPos.X + currentPosOnScreen.X - nDragPos.X, _
          nStartPos.Y + currentPosOnScreen.Y - nDragPos.Y)
        ' Bewegung auf linken oder oberen Rand z.B. Formularrand
        If nextStartPos.X < ClientRectangle.Left Then
            nextStartPos.X = ClientRectangle.Left
        End If
        If nextStartPos.X + lblMove1.Width > _
                    ClientRectangle.Right Then
            nextStartPos.X = ClientRectangle.Right - _
                             lblMove1.Width
        End If
        If nextStartPos.Y < ClientRectangle.Top Then
            nextStartPos.Y = ClientRectangle.Top
        End If
        If nextStartPos.Y + lblMove1.Height > _
                    ClientRectangle.Bottom Then
            nextStartPos.Y = ClientRectangle.Bottom - _
                             lblMove1.Height
        End If
        ' The hit test uses the label's top-left corner at the new position nextStartPos.
        CheckInPos(nextStartPos.X, nextStartPos.Y)
        ' Green shows that the label is over a result box and will be dropped there.
        If inFieldIdx > 0 Then
            lblMove1.BackColor = Color.Green
        Else
            lblMove1.BackColor = Color.Orange
        End If

        ' lblMousePos shows x/y/box index while dragging.
        lblMousePos.Text = nextStartPos.X & "/" & nextStartPos.Y & "/" & inFieldIdx


        lblMove1.Location = nextStartPos
    End Sub
    ''' <summary>
    ''' The label always returns to its recorded home position. Its text goes into the box found at
    ''' the last move, and nothing is copied when inFieldIdx is 0.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblMove1.MouseUp
        With lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove1.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove1.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove1.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove1.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove1.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove1.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove1.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove1.Text

    End Sub
    ''' <summary>
    ''' Sets inFieldIdx to the box whose interior strictly contains the point, or to 0. Points on a
    ''' border do not count. If boxes overlap, the higher box number wins because each test
    ''' overwrites the last.
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)
        inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And _
        py > aResultPos(1, 0) And py < aResultPos(1, 2) Then
            inFieldIdx = 1
        End If
        If px > aResultPos(2, 1) And px < aResultPos(2, 3) And _
        py > aResultPos(2, 0) And py < aResultPos(2, 2) Then
            inFieldIdx = 2
        End If
        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And _
        py > aResultPos(3, 0) And py < aResultPos(3, 2) Then
            inFieldIdx = 3
        End If
        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And _
        py > aResultPos(4, 0) And py < aResultPos(4, 2) Then
            inFieldIdx = 4
        End If
        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And _
        py > aResultPos(5, 0) And py < aResultPos(5, 2) Then
            inFieldIdx = 5
        End If
        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And _
        py > aResultPos(6, 0) And py < aResultPos(6, 2) Then
            inFieldIdx = 6
        End If
        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And _
        py > aResultPos(7, 0) And py < aResultPos(7, 2) Then
            inFieldIdx = 7
        End If
        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And _
        py > aResultPos(8, 0) And py < aResultPos(8, 2) Then
            inFieldIdx = 8
        End If
    End Sub
    ''' <summary>
    ''' Restores the idle colours, lime boxes and orange labels, which also clears the red and light
    ''' blue left by the entry checks.
    ''' </summary>
    Private Sub SetBackColors2Orig()
        txtMan1.BackColor = Color.Lime
        lblMove1.BackColor = Color.Orange

        txtMan2.BackColor = Color.Lime
        lblMove2.BackColor = Color.Orange

        txtMan3.BackColor = Color.Lime
        lblMove3.BackColor = Color.Orange

        txtMan4.BackColor = Color.Lime
        lblMove4.BackColor = Color.Orange

        txtMan5.BackColor = Color.Lime
        lblMove5.BackColor = Color.Orange

        txtMan6.BackColor = Color.Lime
        lblMove6.BackColor = Color.Orange

        txtMan7.BackColor = Color.Lime
        lblMove7.BackColor = Color.Orange

        txtMan8.BackColor = Color.Lime
        lblMove8.BackColor = Color.Orange

    End Sub

    ''' <summary>
    ''' Same drag start as lblMove1, for the second label.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Startposition im Formular
            nStartPos = lblMove2.Location
            'Mausposition in Bildschirmkoord.
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same movement, clamping and hit test as lblMove1_MouseMove.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim currentPosOnScreen As Point
        Dim nextStartPos As Point
        currentPosOnScreen = lblMove2.PointToScreen( _
          New Point(e.X, e.Y))
        ' Position auf Formular
        nextStartPos = New Point( _
          nStartPos.X + currentPosOnScreen.X - nDragPos.X, _
          nStartPos.Y + currentPosOnScreen.Y - nDragPos.Y)
        ' Bewegung auf linken oder oberen Rand z.B. Formularrand
        If nextStartPos.X < ClientRectangle.Left Then
            nextStartPos.X = ClientRectangle.Left
        End If
        If nextStartPos.X + lblMove2.Width > _
                    ClientRectangle.Right Then
            nextStartPos.X = ClientRectangle.Right - _
                             lblMove2.Width
        End If
        If nextStartPos.Y < ClientRectangle.Top Then
            nextStartPos.Y = ClientRectangle.Top
        End If
        If nextStartPos.Y + lblMove2.Height > _
                    ClientRectangle.Bottom Then
            nextStartPos.Y = ClientRectangle.Bottom - _
                             lblMove2.Height
        End If
        CheckInPos(nextStartPos.X, nextStartPos.Y)
        If inFieldIdx > 0 Then
            lblMove2.BackColor = Color.Green
        Else
            lblMove2.BackColor = Color.Orange
        End If

        lblMousePos.Text = nextStartPos.X & "/" & nextStartPos.Y & "/" & inFieldIdx


        lblMove2.Location = nextStartPos
    End Sub

    ''' <summary>
    ''' Snaps the second label back to row 2 of aMovePos and copies its text into the box hit.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp
        With lblMove2
            .Top = aMovePos(2, 0)
            .Left = aMovePos(2, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove2.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove2.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove2.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove2.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove2.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove2.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove2.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove2.Text
    End Sub

    ''' <summary>
    ''' Same drag start as lblMove1, for the third label.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Startposition im Formular
            nStartPos = lblMove3.Location
            'Mausposition in Bildschirmkoord.
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ' Race-table columns (InitXML32) of the final results
    Private Enum ZFIN
        ''' <summary>
        ''' PQ1 to PQ3 are read as numbers and summed into the P-final points, and PQ3 is also the
        ''' first qualifier tie-break.
        ''' </summary>
        PQ1 = 21 : PQ2 = 22 : PQ3 = 23
        ''' <summary>
        ''' Place within the P, B or A final respectively.
        ''' </summary>
        PFINPOS = 44 : BFINPOS = 45 : AFINPOS = 46
        ''' <summary>
        ''' Remark text of each final, such as DNS or DSQ.
        ''' </summary>
        CPFINDNS = 47 : CBFINDNS = 48 : CAFINDNS = 49
        ''' <summary>
        ''' FINLPOS receives the overall place and SUMOFQUAL the P-final points as text.
        ''' </summary>
        FINLPOS = 50 : SUMOFQUAL = 51
    End Enum

End Class
