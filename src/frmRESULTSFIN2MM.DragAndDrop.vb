' Lets the user drag eight orange start-number labels onto eight result boxes, then checks what
' was entered. InitMove has to run first: it stores each label's home rectangle in aMovePos and
' each box's rectangle in aResultPos, and fills each label with the start number taken from the
' matching rider label. During a drag, MouseDown stores the label origin and the cursor's screen
' point. MouseMove moves the label and uses CheckInPos to set the shared inFieldIdx to the box
' under it. MouseUp snaps the label home and copies its text into that box. DoubledStartNumbers
' and StartNumberNotExists mark conflicting or unknown entries, and GetRanking turns a finishing
' position into a ranking value.
Partial Public Class frmRESULTSFIN2MM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when any two of the first iRider+1 result boxes hold the same text, and colours
    ''' both boxes of each matching pair red. Boxes that do not match keep their current colour, so
    ''' earlier marks stay until SetBackColors2Orig runs. Two empty boxes compare equal and count as
    ''' a duplicate.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim I, J As Integer
        Dim bDoubled As Boolean
        ' Nine slots (0 to 8), so iRider must stay within 0..8 or the first loop runs past the
        ' array.
        Dim sStarts(8) As String
        Dim txtMan1 As TextBox

        bDoubled = False

        txtMan1 = Me.txtMan1

        'collect start numbers of each dropped rider
        For I = 0 To iRider
            txtMan1 = GetTextMan(I + 1)
            sStarts(I) = txtMan1.Text
        Next

        ' Each pair is compared once because J starts after I; with iRider = 2 the pairs are
        ' (0,1), (0,2) and (1,2). A value that appears three times marks all three boxes.
        For I = 0 To iRider - 1
            For J = I + 1 To iRider
                If sStarts(I) = sStarts(J) Then
                    bDoubled = True
                    GetTextMan(I + 1).BackColor = Color.Red
                    GetTextMan(J + 1).BackColor = Color.Red
                End If
            Next
        Next


        Return bDoubled
    End Function

    ''' <summary>
    ''' Returns True when the text of box idx+1 equals none of sSNo(0) to sSNo(iRider), using string
    ''' comparison with =.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean
        Dim I As Integer
        Dim bNotExists As Boolean
        Dim sStart As String
        Dim txtMan1 As TextBox

        bNotExists = True
        txtMan1 = GetTextMan(idx + 1)
        sStart = txtMan1.Text
        ' The box is painted red before the search and only turns light blue on a match, so its
        ' colour always shows the outcome of this call.
        txtMan1.BackColor = Color.Red

        For I = 0 To iRider
            If sStart = sSNo(I) Then
                bNotExists = False
                txtMan1.BackColor = Color.LightBlue
            End If
        Next

        Return bNotExists
    End Function

    ''' <summary>
    ''' Converts a finishing position into a ranking value counted from the bottom: 7 - pos for "B",
    ''' 9 - pos otherwise. Example: position 1 gives 6 for "B" and 8 otherwise; position 6 gives 1
    ''' for "B". Positions beyond the field give zero or negative values (position 8 with "B" gives
    ''' -1), and CInt raises an exception when spos is not numeric.
    ''' </summary>
    Private Function GetRanking(ByVal spos As String, ByVal ttype As String) As Integer
        Dim nTmp As Integer
        Dim nResult As Integer
        nTmp = CInt(spos)

        ' UCase makes "b" and "B" take the same branch.
        If UCase(ttype) = "B" Then  'ranking for boys
            nResult = 6 - nTmp + 1
        Else
            nResult = 8 - nTmp + 1  'ranking for girls
        End If
        Return nResult
    End Function

    ''' <summary>
    ''' Both WriteXML calls run, 32 before 31, before the start-list form is shown and this form
    ''' closes.
    ''' </summary>
    Private Sub btnGotoStartlistsF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoStartlistsF1.Click
        WriteXML(32)
        WriteXML(31)
        frmSLSTARTLISTFIN1MM.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has to run before any drag, because CheckInPos and the MouseUp handlers read the rectangles
    ''' stored here. If controls are moved or resized afterwards, the stored rectangles no longer
    ''' match them. Row n of each array holds top, left, bottom and right of label or box n.
    ''' Example: a box at Top 100, Left 40 with size 80x20 stores 100, 40, 120, 120.
    ''' </summary>
    Private Sub InitMove()
        Dim sTmp As String
        Dim nTmp As Integer

        ''market 8 moveable label
        With lblMove1
            ' Rows 1 to 8 match the control numbers; row 0 is not filled here.
            nTmp = 1
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With

        With lblMove2
            nTmp = 2
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove3
            nTmp = 3
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove4
            nTmp = 4
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove5
            nTmp = 5
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove6
            nTmp = 6
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove7
            nTmp = 7
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With
        With lblMove8
            nTmp = 8
            aMovePos(nTmp, 0) = .Top
            aMovePos(nTmp, 1) = .Left
            aMovePos(nTmp, 2) = .Top + .Height
            aMovePos(nTmp, 3) = .Left + .Width
        End With

        ''market 8 result positions
        With txtMan1
            nTmp = 1
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan2
            nTmp = 2
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan3
            nTmp = 3
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan4
            nTmp = 4
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan5
            nTmp = 5
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan6
            nTmp = 6
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan7
            nTmp = 7
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With
        With txtMan8
            nTmp = 8
            aResultPos(nTmp, 0) = .Top
            aResultPos(nTmp, 1) = .Left
            aResultPos(nTmp, 2) = .Top + .Height
            aResultPos(nTmp, 3) = .Left + .Width
        End With

        ' Builds one debug line per box as left..right/top..bottom, so the box above reads
        ' 40..120/100..120.
        sTmp = ""
        For nTmp = 1 To 8
            sTmp &= aResultPos(nTmp, 1) & ".." & aResultPos(nTmp, 3) & "/"
            sTmp &= aResultPos(nTmp, 0) & ".." & aResultPos(nTmp, 2)
            sTmp &= vbCrLf
        Next

        Me.rtfDebug.Text = sTmp

        ' Each label shows the start number GetSNo extracts from the matching rider label. It is
        ' empty when that label's text is five characters or fewer. The colours set here are the
        ' same ones SetBackColors2Orig restores.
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
    ''' Returns the characters of the label text before its first space, or the whole text when it
    ''' has no space. Text of five characters or fewer gives an empty string. Example: "12 Miller"
    ''' gives "12", while "7 Li" gives "". The local sSNo hides the form-level sSNo that
    ''' StartNumberNotExists reads, and leaves it unchanged.
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim sTmp As String
        Dim I As Integer
        Dim sSNo As String
        Dim bStop As Boolean
        bStop = False

        sSNo = ""
        If Len(lbl.Text) > 5 Then
            For I = 1 To Len(lbl.Text)
                sTmp = Mid$(lbl.Text, I, 1)
                ' Once a space is seen, bStop stays True, so the rest of the text is scanned but
                ' nothing more is added.
                If sTmp = " " Then bStop = True
                If Not bStop Then sSNo &= sTmp
            Next
        End If
        Return sSNo
    End Function

    ''' <summary>
    ''' inFieldIdx is reset for every button. A click without movement, or a press with another
    ''' button, therefore copies nothing in MouseUp.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove1.Location
            ' Screen coordinates are used because e.X and e.Y are relative to the label, which
            ' itself moves during the drag. Measuring against the screen keeps the offset stable.
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the left button is held. The new location is the start location plus how far
    ''' the cursor moved on screen. Example: start (50, 300) with the cursor moving from (400, 500)
    ''' to (430, 480) gives (80, 280).
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove
        Dim nCurPos, nNewPos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nCurPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nCurPos.X - nDragPos.X, nStartPos.Y + nCurPos.Y - nDragPos.Y)
            ' Clamps the label so it stays fully inside the form's client area. The clamping and
            ' the stored rectangles both treat Location as form client coordinates.
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove1.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove1.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove1.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove1.Height
            End If

            ' The hit test uses the label's top-left corner, not the cursor. The label counts as
            ' over a box only once that corner is inside the box.
            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If Me.inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If
            ' Live read-out of x/y/box index for debugging.
            Me.lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove1.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps the label back to its home row in aMovePos and clears every colour mark, including red
    ''' marks from the checks. It then writes the label text into the box that MouseMove last found,
    ''' overwriting what the box held. With inFieldIdx 0, every box stays unchanged.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp
        With lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With

        SetBackColors2Orig()
        If Me.inFieldIdx = 1 Then Me.txtMan1.Text = lblMove1.Text
        If Me.inFieldIdx = 2 Then Me.txtMan2.Text = lblMove1.Text
        If Me.inFieldIdx = 3 Then Me.txtMan3.Text = lblMove1.Text
        If Me.inFieldIdx = 4 Then Me.txtMan4.Text = lblMove1.Text
        If Me.inFieldIdx = 5 Then Me.txtMan5.Text = lblMove1.Text
        If Me.inFieldIdx = 6 Then Me.txtMan6.Text = lblMove1.Text
        If Me.inFieldIdx = 7 Then Me.txtMan7.Text = lblMove1.Text
        If Me.inFieldIdx = 8 Then Me.txtMan8.Text = lblMove1.Text
    End Sub

    ''' <summary>
    ''' Sets inFieldIdx to the box whose stored rectangle strictly contains (px, py), or 0 when none
    ''' does. A point exactly on an edge counts as outside. All eight tests run, so if rectangles
    ''' overlap, the highest-numbered box wins. Example: with box 3 stored as 100, 40, 120, 120, the
    ''' point (60, 110) gives 3 and (40, 110) gives 0.
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)
        Me.inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) _
                And py > aResultPos(1, 0) And py < aResultPos(1, 2) Then Me.inFieldIdx = 1

        If px > aResultPos(2, 1) And px < aResultPos(2, 3) _
                And py > aResultPos(2, 0) And py < aResultPos(2, 2) Then Me.inFieldIdx = 2

        If px > aResultPos(3, 1) And px < aResultPos(3, 3) _
                And py > aResultPos(3, 0) And py < aResultPos(3, 2) Then Me.inFieldIdx = 3

        If px > aResultPos(4, 1) And px < aResultPos(4, 3) _
                And py > aResultPos(4, 0) And py < aResultPos(4, 2) Then Me.inFieldIdx = 4

        If px > aResultPos(5, 1) And px < aResultPos(5, 3) _
                And py > aResultPos(5, 0) And py < aResultPos(5, 2) Then Me.inFieldIdx = 5

        If px > aResultPos(6, 1) And px < aResultPos(6, 3) _
                And py > aResultPos(6, 0) And py < aResultPos(6, 2) Then Me.inFieldIdx = 6

        If px > aResultPos(7, 1) And px < aResultPos(7, 3) _
                And py > aResultPos(7, 0) And py < aResultPos(7, 2) Then Me.inFieldIdx = 7

        If px > aResultPos(8, 1) And px < aResultPos(8, 3) _
                        And py > aResultPos(8, 0) And py < aResultPos(8, 2) Then Me.inFieldIdx = 8

    End Sub

    ''' <summary>
    ''' Restores the normal colours of all eight boxes and labels. This also removes the red and
    ''' light-blue marks set by DoubledStartNumbers and StartNumberNotExists.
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
    ''' Same as the label 1 handler, but for label 2. The handlers for labels 2 to 5 repeat label
    ''' 1's code with their own label and row, so a change to one set must be repeated in the
    ''' others.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        Dim nCurPos, nNewPos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The offset is again measured in screen coordinates against the points stored by
            ' lblMove2_MouseDown.
            nCurPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nCurPos.X - nDragPos.X, nStartPos.Y + nCurPos.Y - nDragPos.Y)
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove2.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove2.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove2.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove2.Height
            End If

            ' Hit test on label 2's top-left corner, as for label 1.
            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If Me.inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove2.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Label 2 returns to row 2 of aMovePos; the row number must match the label, or it snaps to
    ''' another label's home.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp
        With lblMove2
            .Top = aMovePos(2, 0)
            .Left = aMovePos(2, 1)
        End With

        SetBackColors2Orig()
        If Me.inFieldIdx = 1 Then Me.txtMan1.Text = lblMove2.Text
        If Me.inFieldIdx = 2 Then Me.txtMan2.Text = lblMove2.Text
        If Me.inFieldIdx = 3 Then Me.txtMan3.Text = lblMove2.Text
        If Me.inFieldIdx = 4 Then Me.txtMan4.Text = lblMove2.Text
        If Me.inFieldIdx = 5 Then Me.txtMan5.Text = lblMove2.Text
        If Me.inFieldIdx = 6 Then Me.txtMan6.Text = lblMove2.Text
        If Me.inFieldIdx = 7 Then Me.txtMan7.Text = lblMove2.Text
        If Me.inFieldIdx = 8 Then Me.txtMan8.Text = lblMove2.Text
    End Sub

    ''' <summary>
    ''' Drag start for label 3; it shares nStartPos and nDragPos with the other labels, which works
    ''' because only one label is dragged at a time.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        Dim nCurPos, nNewPos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nCurPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nCurPos.X - nDragPos.X, nStartPos.Y + nCurPos.Y - nDragPos.Y)
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove3.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove3.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove3.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove3.Height
            End If

            ' Hit test on label 3's top-left corner; inFieldIdx is left for the MouseUp handler to
            ' read.
            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If Me.inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove3.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Label 3 snaps back to row 3 and its text goes into the box found during the drag.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        With lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With

        SetBackColors2Orig()
        If Me.inFieldIdx = 1 Then Me.txtMan1.Text = lblMove3.Text
        If Me.inFieldIdx = 2 Then Me.txtMan2.Text = lblMove3.Text
        If Me.inFieldIdx = 3 Then Me.txtMan3.Text = lblMove3.Text
        If Me.inFieldIdx = 4 Then Me.txtMan4.Text = lblMove3.Text
        If Me.inFieldIdx = 5 Then Me.txtMan5.Text = lblMove3.Text
        If Me.inFieldIdx = 6 Then Me.txtMan6.Text = lblMove3.Text
        If Me.inFieldIdx = 7 Then Me.txtMan7.Text = lblMove3.Text
        If Me.inFieldIdx = 8 Then Me.txtMan8.Text = lblMove3.Text
    End Sub

    ''' <summary>
    ''' Drag start for label 4, same pattern as label 1.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove4.Location
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        Dim nCurPos, nNewPos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nCurPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nCurPos.X - nDragPos.X, nStartPos.Y + nCurPos.Y - nDragPos.Y)
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove4.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove4.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove4.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove4.Height
            End If

            ' Hit test on label 4's top-left corner.
            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If Me.inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove4.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Label 4 snaps back to row 4 and its text goes into the box found during the drag.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp
        With lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With

        SetBackColors2Orig()
        If Me.inFieldIdx = 1 Then Me.txtMan1.Text = lblMove4.Text
        If Me.inFieldIdx = 2 Then Me.txtMan2.Text = lblMove4.Text
        If Me.inFieldIdx = 3 Then Me.txtMan3.Text = lblMove4.Text
        If Me.inFieldIdx = 4 Then Me.txtMan4.Text = lblMove4.Text
        If Me.inFieldIdx = 5 Then Me.txtMan5.Text = lblMove4.Text
        If Me.inFieldIdx = 6 Then Me.txtMan6.Text = lblMove4.Text
        If Me.inFieldIdx = 7 Then Me.txtMan7.Text = lblMove4.Text
        If Me.inFieldIdx = 8 Then Me.txtMan8.Text = lblMove4.Text
    End Sub

    ''' <summary>
    ''' Drag start for label 5, same pattern as label 1.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Moves label 5 with the cursor, clamped to the client area; it turns green while its corner
    ''' is inside a box.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        Dim nCurPos, nNewPos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nCurPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nCurPos.X - nDragPos.X, nStartPos.Y + nCurPos.Y - nDragPos.Y)
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove5.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove5.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove5.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove5.Height
            End If

            Call CheckInPos(nNewPos.X, nNewPos.Y)
            If Me.inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove5.Location = nNewPos
        End If
    End Sub

End Class
