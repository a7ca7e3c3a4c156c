' Records the finishing order of a final heat into the rows of MyXML(32), and lets the operator
' fill the eight placement boxes by dragging start-number labels onto them. Box txtManN holds the
' start number placed N-th. StoreResults2Database finds each start number's data row with
' FindActRow and writes the place and remark into columns chosen by the final type in
' lblFinalType; for the P final it also fills aPFin, sorts it with SortPFinalRuns and renumbers
' column 50 with SavePFinalRuns. InitMove must run before any drag, because the MouseUp handlers
' and CheckInPos read the home rectangles it stores in aMovePos and aResultPos. During a drag, the
' MouseDown, MouseMove and MouseUp handlers pass state to each other through nStartPos, nDragPos
' and inFieldIdx.
Partial Public Class frmRESULTSFIN1MM
    Inherits System.Windows.Forms.Form
#Region "STORE RESULTS"
    ''' <summary>
    ''' Walks boxes 1 to iRider+1 in order, so loop index i gives place i+1 to the start number
    ''' typed in box i+1. The three final-type blocks are independent If statements, and only the
    ''' one matching lblFinalType writes anything. A box whose text matches no start number gets row
    ''' 0 from FindActRow, and that row receives the values.
    ''' </summary>
    Private Sub StoreResults2Database()
        Dim i As Integer
        Dim ip As Integer
        Dim lblRemark As Label
        Dim xPos As Integer
        Dim txtResult As TextBox
        Try

            With MyXML(32)
                ' Resets the fill count so aPFin is rebuilt from row 1 on every call rather than
                ' appending to the previous run.
                iPFin = 0
                For i = 0 To iRider
                    txtResult = GetTextMan(i + 1)
                    lblRemark = GetLabelMRemark(i + 1)
                    ip = FindActRow(txtResult.Text)

                    ' STORE RESULTS ->FINAL RUNS ***********************************************************************
                    If lblFinalType.Text = "P-Finale" Or lblFinalType.Text = "P-Final" Then
                        ' Stores the place in the P-final place column before it is read back for
                        ' xPos and for sort key 2.
                        .data(ip, 44) = i + 1
                        .data(ip, 47) = lblRemark.Text
                        ' The total is column 24 plus this place. For example, 10 in column 24 and
                        ' third place give xPos 13, which is written to column 51 and becomes the
                        ' first sort key.
                        xPos = CInt0(.data(ip, 24))
                        xPos = xPos + CInt(.data(ip, 44))
                        .data(ip, 51) = xPos
                        iPFin = iPFin + 1
                        ' aPFin is 1-based. Column 0 keeps the data row so the rows can be found
                        ' again after sorting, and columns 1 to 5 are the sort keys in order of
                        ' priority.
                        aPFin(iPFin, 0) = ip
                        aPFin(iPFin, 1) = xPos  'sort 1
                        aPFin(iPFin, 2) = CInt0(.data(ip, 44))  'sort 2
                        aPFin(iPFin, 3) = CInt0(.data(ip, 23)) 'sort 3
                        aPFin(iPFin, 4) = CInt0(.data(ip, 22)) 'sort 4
                        aPFin(iPFin, 5) = CInt0(.data(ip, 21)) 'sort 5
                    End If
                    ' STORE RESULTS ->FINAL RUNS
                    If lblFinalType.Text = "B-Finale" Or lblFinalType.Text = "B-Final" Then
                        .data(ip, 45) = i + 1
                        .data(ip, 48) = lblRemark.Text
                        ' The B-final order number is shifted by iStartPositions. With
                        ' iStartPositions = 8, second place in the B final gives 10, while A-final
                        ' places in the next block are stored unshifted.
                        .data(ip, 50) = i + 1 + iStartPositions 'sOnr
                    End If
                    If lblFinalType.Text = "A-Finale" Or lblFinalType.Text = "A-Final" Then
                        .data(ip, 46) = i + 1
                        .data(ip, 49) = lblRemark.Text
                        .data(ip, 50) = i + 1 'sOnr
                    End If
                    ' Clears the box and its remark once stored, so the form is empty for the next
                    ' entry.
                    txtResult.Text = ""
                    lblRemark.Text = ""
                Next

                ' Sorting waits until every row is in aPFin, because the P-final order number
                ' depends on all riders' totals together.
                If lblFinalType.Text = "P-Finale" Or lblFinalType.Text = "P-Final" Then
                    SortPFinalRuns()
                    SavePFinalRuns()
                End If

            End With

        Catch ex As Exception
            ' Rows written before the exception stay changed in MyXML(32). The user only sees a
            ' generic message.
            LogError(Err, modname, "StoreResults2Database")
            MsgBox("Error while storing results to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Assumes SortPFinalRuns has already ordered aPFin. Each row's position after sorting (1 =
    ''' best) becomes its column-50 order number.
    ''' </summary>
    Private Sub SavePFinalRuns()
        Dim i As Integer
        Dim ip As Integer

        With MyXML(32)
            For i = 1 To iPFin
                ip = aPFin(i, 0)
                .data(ip, 50) = i
            Next
        End With

    End Sub
    ''' <summary>
    ''' Runs five bubble-sort passes, one per key. Pass k swaps a neighbouring pair only when keys 1
    ''' to k-1 are equal and key k is larger. Earlier passes leave equal-key rows next to each
    ''' other, so each later pass orders only within those groups, and the result is ascending by
    ''' key 1, then key 2, and so on. Example: totals 13, 11, 13 with places 2, 4, 1 sort to (11,4),
    ''' (13,1), (13,2).
    ''' </summary>
    Private Sub SortPFinalRuns()
        Dim i As Integer
        Dim j As Integer
        '1. Sorting
        For i = 1 To iPFin
            ' iPFin outer rounds of iPFin-1 neighbour comparisons are enough for a bubble sort to
            ' finish. With iPFin of 0 or 1, the inner loop does not run.
            For j = 1 To iPFin - 1
                If aPFin(j, 1) > aPFin(j + 1, 1) Then
                    ChangePFin(j)
                End If
            Next
        Next
        '2. Sorting
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And aPFin(j, 2) > aPFin(j + 1, 2) Then
                    ChangePFin(j)
                End If
            Next
        Next
        ' 3. Sorting
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And aPFin(j, 2) = aPFin(j + 1, 2) And aPFin(j, 3) > aPFin(j + 1, 3) Then
                    ChangePFin(j)
                End If
            Next
        Next
        ' 4. Sorting
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And aPFin(j, 2) = aPFin(j + 1, 2) And aPFin(j, 3) = aPFin(j + 1, 3) And aPFin(j, 4) > aPFin(j + 1, 4) Then
                    ChangePFin(j)
                End If
            Next
        Next
        ' 5. Sorting
        For i = 1 To iPFin
            For j = 1 To iPFin - 1
                If aPFin(j, 1) = aPFin(j + 1, 1) And aPFin(j, 2) = aPFin(j + 1, 2) And aPFin(j, 3) = aPFin(j + 1, 3) And aPFin(j, 4) = aPFin(j + 1, 4) And aPFin(j, 5) > aPFin(j + 1, 5) Then
                    ChangePFin(j)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Swaps all six columns of rows idx and idx+1, so each data row index stays with its keys. The
    ''' caller must keep idx+1 within the filled range.
    ''' </summary>
    Private Sub ChangePFin(ByVal idx As Integer)
        Dim hlp(5) As Integer
        Dim i As Integer

        For i = 0 To 5
            hlp(i) = aPFin(idx, i)
            aPFin(idx, i) = aPFin(idx + 1, i)
            aPFin(idx + 1, i) = hlp(i)
        Next

    End Sub
    ''' <summary>
    ''' Linear search of sSNo with both sides trimmed. The loop does not stop on a hit, so the last
    ''' matching entry wins. It returns 0 when nothing matches.
    ''' </summary>
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim rc As Integer = 0
        Dim i As Integer

        For i = 0 To iRider
            If Trim(sSNo(i)) = Trim(sn) Then
                rc = iActRow(i)

            End If
        Next

        Return rc
    End Function
    ''' <summary>
    ''' Returns True only when every box holds a known start number and no two boxes are equal.
    ''' Every box is checked without stopping early, so each box gets its red or light-blue colour
    ''' in one call.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim bad As Boolean = True
        Dim i As Integer

        For i = 0 To iRider
            If StartNumberNotExists(i) Then bad = False
        Next
        If DoubledStartNumbers() Then bad = False

        Return bad
    End Function
    ''' <summary>
    ''' Copies the box texts into sHlp, which holds indices 0 to 8, then compares every pair. The
    ''' later box of an equal pair turns red. For example, boxes 2 and 5 both holding "17" paint box
    ''' 5. Two empty boxes also count as equal.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim bad As Boolean = False
        Dim sHlp(8) As String
        Dim i As Integer
        Dim j As Integer
        Dim txtResult As TextBox

        txtResult = txtMan1
        For i = 0 To iRider
            txtResult = GetTextMan(i + 1)
            sHlp(i) = txtResult.Text
        Next

        For i = 0 To iRider - 1
            For j = i + 1 To iRider
                If sHlp(i) = sHlp(j) Then
                    bad = True
                    txtResult = GetTextMan(j + 1)
                    txtResult.BackColor = Color.Red
                End If
            Next
        Next

        Return bad
    End Function
    ''' <summary>
    ''' Paints the box red first and switches it to light blue only on a match, so the colour always
    ''' shows the latest check. Unlike FindActRow, the comparison is exact with no trimming, so a
    ''' stray space makes it fail.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean
        Dim rc As Boolean = True
        Dim j As Integer
        Dim s As String
        Dim txtResult As TextBox

        txtResult = GetTextMan(idx + 1)
        s = txtResult.Text
        txtResult.BackColor = Color.Red
        For j = 0 To iRider
            If s = sSNo(j) Then
                rc = False
                txtResult.BackColor = Color.LightBlue
            End If
        Next

        Return rc
    End Function
    Private Sub btnGotoResultlists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoResultlists.Click

        ' Writes MyXML(32) and MyXML(31) out before opening the result lists form, which then sees
        ' the stored values. This form is then closed.
        WriteXML(32)
        WriteXML(31)
        frmResultsV2.Show()
        Me.Close()

    End Sub
#End Region
#Region "DRAG DROP REALISATION"
    ''' <summary>
    ''' Saves each draggable label's and each box's rectangle as (top, left, bottom, right) in
    ''' indices 0 to 3. The MouseUp handlers use aMovePos to snap labels back, and CheckInPos tests
    ''' against aResultPos. The method then labels each draggable with its rider's start number and
    ''' sets the idle colours.
    ''' </summary>
    Private Sub InitMove()
        Dim s As String
        Dim r As Integer

        With lblMove1
            r = 1

            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove2
            r = 2
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove3
            r = 3
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove4
            r = 4
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove5
            r = 5
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove6
            r = 6
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove7
            r = 7
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With
        With lblMove8
            r = 8
            aMovePos(r, 0) = .Top
            aMovePos(r, 1) = .Left
            aMovePos(r, 2) = .Top + .Height
            aMovePos(r, 3) = .Left + .Width
        End With

        With txtMan1
            r = 1
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan2
            r = 2
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan3
            r = 3
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan4
            r = 4
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan5
            r = 5
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan6
            r = 6
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan7
            r = 7
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With
        With txtMan8
            r = 8
            aResultPos(r, 0) = .Top
            aResultPos(r, 1) = .Left
            aResultPos(r, 2) = .Top + .Height
            aResultPos(r, 3) = .Left + .Width
        End With

        ' Builds a debug listing of the box rectangles, one line per box, in the form
        ' "left..right/top..bottom".
        s = ""
        For r = 1 To 8
            s = s & aResultPos(r, 1) & ".." & aResultPos(r, 3) & "/"
            s = s & aResultPos(r, 0) & ".." & aResultPos(r, 2)
            s = s & vbCrLf
        Next
        rtfDebug.Text = s
        With lblMove1
            .Text = GetSNo(lblRider1)
            .BackColor = Color.Orange
        End With
        With txtMan1
            .BackColor = Color.Lime
        End With
        With lblMove2
            .Text = GetSNo(lblRider2)
            .BackColor = Color.Orange
        End With
        With txtMan2
            .BackColor = Color.Lime
        End With
        With lblMove3
            .Text = GetSNo(lblRider3)
            .BackColor = Color.Orange
        End With
        With txtMan3
            .BackColor = Color.Lime
        End With
        With lblMove4
            .Text = GetSNo(lblRider4)
            .BackColor = Color.Orange
        End With
        With txtMan4
            .BackColor = Color.Lime
        End With
        With lblMove5
            .Text = GetSNo(lblRider5)
            .BackColor = Color.Orange
        End With
        With txtMan5
            .BackColor = Color.Lime
        End With
        With lblMove6
            .Text = GetSNo(lblRider6)
            .BackColor = Color.Orange
        End With
        With txtMan6
            .BackColor = Color.Lime
        End With
        With lblMove7
            .Text = GetSNo(lblRider7)
            .BackColor = Color.Orange
        End With
        With txtMan7
            .BackColor = Color.Lime
        End With
        With lblMove8
            .Text = GetSNo(lblRider8)
            .BackColor = Color.Orange
        End With
        With txtMan8
            .BackColor = Color.Lime
        End With
    End Sub
    ''' <summary>
    ''' Returns the characters before the first space in the label text, or the whole text if there
    ''' is no space. A text of five characters or fewer gives "". For example, "123 Name Team" gives
    ''' "123".
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim rc As String = ""
        Dim s As String
        Dim bReady As Boolean
        Dim i As Integer

        bReady = False
        If Len(lbl.Text) > 5 Then
            For i = 1 To Len(lbl.Text)
                s = Mid(lbl.Text, i, 1)
                If s = " " Then bReady = True
                If Not bReady Then
                    rc = rc & s
                End If
            Next
        End If

        Return rc
    End Function
    Private Sub lblMove1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        ' Clearing the hit index means a click without any movement drops nothing on MouseUp.
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove1.Location
            ' The grab point is kept in screen coordinates because the label moves under the
            ' cursor, and label-relative coordinates would shift as it moves.
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub
    Private Sub lblMove1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nActPoint As Point

            nActPoint = lblMove1.PointToScreen(New Point(e.X, e.Y))
            ' The new position is the start position plus the cursor's movement. For example,
            ' start (100,50) with the cursor moving from (400,300) to (430,310) gives (130,60).
            Dim nNewPos As New Point(nStartPos.X + nActPoint.X - nDragPos.X, nStartPos.Y + nActPoint.Y - nDragPos.Y)

            ' The four checks keep the whole label inside the form's client area. The clamped
            ' point is also the one used for the hit test.
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + lblMove1.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove1.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove1.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove1.Height
            End If

            ' The hit test uses the label's top-left corner at the new position nNewPos.
            Call CheckInPos(nNewPos.X, nNewPos.Y)
            ' Green marks that the current position lies over a box, so releasing now will fill
            ' it.
            If inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If
            ' Shows x/y and the hit box index, where 0 means no box.
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove1.Location = nNewPos
        End If

    End Sub
    Private Sub lblMove1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp

        With lblMove1
            ' The label always returns to its InitMove position, whether or not it was dropped on
            ' a box.
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        Call SetBackColors2Orig()
        ' inFieldIdx holds the result of the last MouseMove of this drag. The value 0 leaves every box
        ' unchanged.
        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove1.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove1.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove1.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove1.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove1.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove1.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove1.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove1.Text
        End If


    End Sub

    ''' <summary>
    ''' Tests the point against each box rectangle with strict inequalities, so a point exactly on
    ''' an edge is outside. Later boxes override earlier ones. Example: a box with left 200, right
    ''' 300, top 150, bottom 170 gives 3 for (250,160) and 0 for (200,160).
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)
        inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And (py > aResultPos(1, 0) And py < aResultPos(1, 2)) Then inFieldIdx = 1
        If px > aResultPos(2, 1) And px < aResultPos(2, 3) And (py > aResultPos(2, 0) And py < aResultPos(2, 2)) Then inFieldIdx = 2
        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And (py > aResultPos(3, 0) And py < aResultPos(3, 2)) Then inFieldIdx = 3
        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And (py > aResultPos(4, 0) And py < aResultPos(4, 2)) Then inFieldIdx = 4
        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And (py > aResultPos(5, 0) And py < aResultPos(5, 2)) Then inFieldIdx = 5
        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And (py > aResultPos(6, 0) And py < aResultPos(6, 2)) Then inFieldIdx = 6
        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And (py > aResultPos(7, 0) And py < aResultPos(7, 2)) Then inFieldIdx = 7
        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And (py > aResultPos(8, 0) And py < aResultPos(8, 2)) Then inFieldIdx = 8

    End Sub
    ''' <summary>
    ''' Restores the idle colours of all eight boxes and labels. This also wipes the red and
    ''' light-blue marks set by the entry checks.
    ''' </summary>
    Private Sub SetBackColors2Orig()

        With txtMan1
            .BackColor = Color.Lime
        End With
        With lblMove1
            .BackColor = Color.Orange
        End With
        With txtMan2
            .BackColor = Color.Lime
        End With
        With lblMove2
            .BackColor = Color.Orange
        End With
        With txtMan3
            .BackColor = Color.Lime
        End With
        With lblMove3
            .BackColor = Color.Orange
        End With
        With txtMan4
            .BackColor = Color.Lime
        End With
        With lblMove4
            .BackColor = Color.Orange
        End With
        With txtMan5
            .BackColor = Color.Lime
        End With
        With lblMove5
            .BackColor = Color.Orange
        End With
        With txtMan6
            .BackColor = Color.Lime
        End With
        With lblMove6
            .BackColor = Color.Orange
        End With
        With txtMan7
            .BackColor = Color.Lime
        End With
        With lblMove7
            .BackColor = Color.Orange
        End With
        With txtMan8
            .BackColor = Color.Lime
        End With
        With lblMove8
            .BackColor = Color.Orange
        End With

    End Sub
    ''' <summary>
    ''' Same drag start as lblMove1. It shares nStartPos, nDragPos and inFieldIdx, which works
    ''' because only one label is dragged at a time.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub
    ''' <summary>
    ''' Same movement, clamping and hit test as lblMove1, applied to lblMove2.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nActPoint As Point

            nActPoint = lblMove2.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nActPoint.X - nDragPos.X, nStartPos.Y + nActPoint.Y - nDragPos.Y)

            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + lblMove2.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove2.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove2.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove2.Height
            End If

            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove2.Location = nNewPos
        End If

    End Sub
    ''' <summary>
    ''' Snaps lblMove2 back to row 2 of aMovePos. If the last move hit a box, that box gets
    ''' lblMove2's start number and replaces whatever it held.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp

        With lblMove2
            .Top = aMovePos(2, 0)
            .Left = aMovePos(2, 1)
        End With
        Call SetBackColors2Orig()

        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove2.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove2.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove2.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove2.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove2.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove2.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove2.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove2.Text
        End If

    End Sub
    ''' <summary>
    ''' Drag start for lblMove3, in the same way as the other labels.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub
    ''' <summary>
    ''' Moves lblMove3 with the cursor, clamps it to the client area and updates inFieldIdx and its
    ''' colour from the hit test.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nActPoint As Point

            nActPoint = lblMove3.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nActPoint.X - nDragPos.X, nStartPos.Y + nActPoint.Y - nDragPos.Y)

            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + lblMove3.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove3.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove3.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove3.Height
            End If


            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove3.Location = nNewPos
        End If

    End Sub
#End Region

End Class
