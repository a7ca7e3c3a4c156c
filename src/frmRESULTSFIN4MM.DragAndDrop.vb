' Lets the user fill eight result text boxes by dragging start-number labels onto them, and checks
' the entered start numbers before moving on. InitMove must run first: it records each label's and
' each box's rectangle in aMovePos and aResultPos (rows 1 to 8; slot 0 top, 1 left, 2 bottom, 3
' right) and fills each label with a start number. During a drag, MouseDown stores the label's
' location and the screen pointer, MouseMove moves the label and calls CheckInPos to set the
' shared inFieldIdx, and MouseUp snaps the label home and copies its text into the box that
' inFieldIdx names. EntriesOK colours each box by checking it against sSNo and against the other
' boxes.
Partial Public Class frmRESULTSFIN4MM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every box from 1 to iRider + 1 holds a number found in sSNo and no
    ''' two boxes match. The loop does not stop at the first failure, so every box gets its colour
    ''' from StartNumberNotExists.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim idx As Integer
        EntriesOK = True

        For idx = 0 To iRider
            If StartNumberNotExists(idx) Then EntriesOK = False
        Next

        ' The duplicate check runs last so that its red overwrites the light blue given to a box
        ' whose number exists but repeats; with the steps swapped, duplicates would end up light
        ' blue.
        If DoubledStartNumbers() Then EntriesOK = False
    End Function

    ''' <summary>
    ''' Compares the texts of boxes 1 to iRider + 1 pairwise, each pair once because idx2 always
    ''' starts above idx, and paints both boxes of every matching pair red. Matching is exact string
    ''' equality, so two empty boxes count as duplicates while "7" and "07" do not. The buffer has
    ''' slots 0 to 8, so an iRider above 8 raises an index error. Example with iRider = 2 and texts
    ''' 5, 9, 5: only the pair (0, 2) matches, so boxes 1 and 3 turn red and the result is True.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim idx As Integer
        Dim idx2 As Integer
        Dim txtBox As TextBox
        Dim sStartNumbers(8) As String

        DoubledStartNumbers = False
        txtBox = txtMan1

        For idx = 0 To iRider
            txtBox = GetTextMan(idx + 1)
            sStartNumbers(idx) = txtBox.Text
        Next

        For idx = 0 To iRider - 1
            For idx2 = idx + 1 To iRider
                If sStartNumbers(idx) = sStartNumbers(idx2) Then
                    DoubledStartNumbers = True
                    GetTextMan(idx + 1).BackColor = Drawing.Color.Red
                    GetTextMan(idx2 + 1).BackColor = Drawing.Color.Red
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Returns True when the text of box idx + 1 matches none of sSNo(0) to sSNo(iRider). The box
    ''' is painted red first and turned light blue only on a match, so it ends red exactly when the
    ''' result is True. Example: box text "14" with "14" in sSNo(3) gives False and a light blue
    ''' box.
    ''' </summary>
    Private Function StartNumberNotExists(idx As Integer) As Boolean
        StartNumberNotExists = True

        Dim idx2 As Integer
        Dim txtBox As TextBox
        Dim SNo As String

        txtBox = GetTextMan(idx + 1)

        SNo = txtBox.Text
        txtBox.BackColor = Drawing.Color.Red

        For idx2 = 0 To iRider
            If SNo = sSNo(idx2) Then
                StartNumberNotExists = False
                txtBox.BackColor = Drawing.Color.LightBlue
            End If
        Next
    End Function

    ''' <summary>
    ''' Turns a position into a reversed rank over a field of six for type B (in any case) and eight
    ''' otherwise, so position 1 gives 6 or 8 and the last position gives 1. Example: spos "2" with
    ''' ttype "b" gives 6 - 2 + 1 = 5. spos must convert with CInt, otherwise the conversion throws.
    ''' </summary>
    Private Function GetRanking(spos As String, ttype As String) As Integer
        Dim ipos As Integer

        ipos = CInt(spos)
        If UCase(ttype) = "B" Then
            GetRanking = 6 - ipos + 1
        Else
            GetRanking = 8 - ipos + 1
        End If
    End Function

    ''' <summary>
    ''' Both WriteXML calls, 32 first and then 31, finish before the start-list form is shown and
    ''' before this form closes.
    ''' </summary>
    Private Sub btnGotoStartlistsF2_Click(sender As Object, e As EventArgs) Handles btnGotoStartlistsF2.Click
        WriteXML(32)
        WriteXML(31)

        frmSLSTARTLISTFIN2MM.Show()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Must run before any drag, while every label still sits at its home position, because MouseUp
    ''' snaps labels back to these stored corners and CheckInPos hit-tests against the stored box
    ''' rectangles. Each row stores top, left, bottom (top + height) and right (left + width).
    ''' Example: a box at top 120 and left 300, 80 wide and 20 high, stores 120, 300, 140, 380.
    ''' </summary>
    Private Sub InitMove()
        Dim idx As Integer
        Dim sTmp As String

        With lblMove1
            idx = 1
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove2
            idx = 2
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove3
            idx = 3
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove4
            idx = 4
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove5
            idx = 5
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove6
            idx = 6
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove7
            idx = 7
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With lblMove8
            idx = 8
            aMovePos(idx, 0) = .Top
            aMovePos(idx, 1) = .Left
            aMovePos(idx, 2) = .Top + .Height
            aMovePos(idx, 3) = .Left + .Width
        End With
        With txtMan1
            idx = 1
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan2
            idx = 2
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan3
            idx = 3
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan4
            idx = 4
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan5
            idx = 5
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan6
            idx = 6
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan7
            idx = 7
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With
        With txtMan8
            idx = 8
            aResultPos(idx, 0) = .Top
            aResultPos(idx, 1) = .Left
            aResultPos(idx, 2) = .Top + .Height
            aResultPos(idx, 3) = .Left + .Width
        End With

        ' Lists each box rectangle in rtfDebug as one line of the form left..right/top..bottom,
        ' for example 300..380/120..140.
        sTmp = ""
        For idx = 1 To 8
            sTmp = sTmp & CStr(aResultPos(idx, 1)) & ".." & CStr(aResultPos(idx, 3)) & "/"

            sTmp = sTmp & CStr(aResultPos(idx, 0)) & ".." & CStr(aResultPos(idx, 2))

            sTmp = sTmp & vbCrLf
        Next

        rtfDebug.Text = sTmp

        ' Each label gets the start number taken from its rider label. Orange marks an idle label
        ' and Lime an idle box, the same colours SetBackColors2Orig restores after each drop.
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
    ''' Returns the label text up to, but not including, its first space, or the whole text when it
    ''' contains no space. Texts of five characters or fewer give an empty string. Example: "123
    ''' Smith" gives "123", while "12 Al" (five characters) gives "". Once a space is seen, bStop
    ''' stays True, so every later word is dropped.
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim sTmp As String
        Dim sTmp2 As String
        Dim bStop As Boolean
        Dim idx As Integer

        sTmp2 = ""
        bStop = False
        If Len(lbl.Text) > 5 Then
            For idx = 1 To Len(lbl.Text)
                sTmp = Mid(lbl.Text, idx, 1)
                If sTmp = " " Then bStop = True
                If Not bStop Then
                    sTmp2 = sTmp2 & sTmp
                End If
            Next
        End If
        GetSNo = sTmp2
    End Function

    ''' <summary>
    ''' Starts a drag of lblMove1. inFieldIdx is cleared so that a press and release without
    ''' movement fills no box. For the left button only, it stores the label's location in its
    ''' parent and the pointer position on screen.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove1.Location
            ' Screen coordinates are used because e.X and e.Y are relative to the label, which
            ' itself moves under the pointer during the drag.
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Moves lblMove1 with the pointer while the left button is held. The new location is the start
    ''' location plus how far the pointer has moved on screen. Example: start (100, 50), press at
    ''' screen (400, 300), pointer now at (420, 310) gives (120, 60).
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'These two lines of code are important
            Dim nPos As Point = lblMove1.PointToScreen(New Point(e.X, e.Y))
            Dim nNewLoc As Point = New Point(nStartPos.X + nPos.X - nDragPos.X, nStartPos.Y + nPos.Y - nDragPos.Y)
            'This is a useful optional check
            If nNewLoc.X < Me.ClientRectangle.Left Then nNewLoc.X = Me.ClientRectangle.Left
            ' The clamps keep the whole label inside the form's client area. For example, with a
            ' right edge of 800 and a label 60 wide, an X of 780 becomes 740.
            If nNewLoc.X + lblMove1.Width > Me.ClientRectangle.Right Then nNewLoc.X = Me.ClientRectangle.Right - lblMove1.Width
            If nNewLoc.Y < Me.ClientRectangle.Top Then nNewLoc.Y = Me.ClientRectangle.Top
            If nNewLoc.Y + lblMove1.Height > Me.ClientRectangle.Bottom Then nNewLoc.Y = Me.ClientRectangle.Bottom - lblMove1.Height

            ' The hit test uses the label's top-left corner at the new position nNewLoc, before it
            ' is applied below.
            CheckInPos(nNewLoc.X, nNewLoc.Y)
            ' Green shows that the label's top-left corner is inside a box, so releasing now would
            ' fill that box.
            If inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If

            ' Shows X/Y/field index as a debug readout, for example 120/60/0 when the label is
            ' over no box.
            lblMousePos.Text = CStr(nNewLoc.X) & "/" & CStr(nNewLoc.Y) & "/" & CStr(inFieldIdx)

            'Then add this line to actually move the Label (PictureBox is the same)
            lblMove1.Location = nNewLoc
        End If
    End Sub

    ''' <summary>
    ''' Ends a drag. The label always jumps back to its home corner from aMovePos, all colours are
    ''' reset, and the box chosen by the last MouseMove gets the label's text in place of what it
    ''' held. With inFieldIdx at 0, no box changes. A right click changes nothing, because MouseDown
    ''' cleared inFieldIdx and MouseMove ignores that button.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp
        With lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        ' The reset also replaces any red or light blue left on the boxes by EntriesOK.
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
    ''' Sets inFieldIdx to the box whose stored rectangle strictly contains the point, or to 0 when
    ''' none does. Points on an edge do not count, so with left 300 and right 380 only X values from
    ''' 301 to 379 hit. Every test runs and a later hit overwrites an earlier one, so where
    ''' rectangles overlap the higher index wins. The callers pass the label's top-left corner, not
    ''' the pointer.
    ''' </summary>
    Private Sub CheckInPos(px As Integer, py As Integer)
        inFieldIdx = 0

        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And _
            py > aResultPos(1, 0) And py < aResultPos(1, 2) Then inFieldIdx = 1
        If px > aResultPos(2, 1) And px < aResultPos(2, 3) And _
            py > aResultPos(2, 0) And py < aResultPos(2, 2) Then inFieldIdx = 2
        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And _
            py > aResultPos(3, 0) And py < aResultPos(3, 2) Then inFieldIdx = 3
        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And _
            py > aResultPos(4, 0) And py < aResultPos(4, 2) Then inFieldIdx = 4
        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And _
            py > aResultPos(5, 0) And py < aResultPos(5, 2) Then inFieldIdx = 5
        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And _
            py > aResultPos(6, 0) And py < aResultPos(6, 2) Then inFieldIdx = 6
        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And _
            py > aResultPos(7, 0) And py < aResultPos(7, 2) Then inFieldIdx = 7
        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And _
            py > aResultPos(8, 0) And py < aResultPos(8, 2) Then inFieldIdx = 8
    End Sub

    ''' <summary>
    ''' Resets all eight boxes to Lime and all eight labels to Orange, the idle colours InitMove
    ''' sets.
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
    ''' Same as lblMove1_MouseDown, for lblMove2: clears inFieldIdx and, on a left press, stores the
    ''' label's location and the screen pointer.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same as lblMove1_MouseMove. The field index is tested at lblMove2's new position.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'These two lines of code are important
            Dim nPos As Point = lblMove2.PointToScreen(New Point(e.X, e.Y))
            Dim nNewLoc As Point = New Point(nStartPos.X + nPos.X - nDragPos.X, nStartPos.Y + nPos.Y - nDragPos.Y)
            'This is a useful optional check
            If nNewLoc.X < Me.ClientRectangle.Left Then nNewLoc.X = Me.ClientRectangle.Left
            If nNewLoc.X + lblMove2.Width > Me.ClientRectangle.Right Then nNewLoc.X = Me.ClientRectangle.Right - lblMove2.Width
            If nNewLoc.Y < Me.ClientRectangle.Top Then nNewLoc.Y = Me.ClientRectangle.Top
            If nNewLoc.Y + lblMove2.Height > Me.ClientRectangle.Bottom Then nNewLoc.Y = Me.ClientRectangle.Bottom - lblMove2.Height

            CheckInPos(nNewLoc.X, nNewLoc.Y)
            If inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If

            lblMousePos.Text = CStr(nNewLoc.X) & "/" & CStr(nNewLoc.Y) & "/" & CStr(inFieldIdx)

            'Then add this line to actually move the Label (PictureBox is the same)
            lblMove2.Location = nNewLoc
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove2 back to row 2 of aMovePos, then copies its text into the box named by
    ''' inFieldIdx, as lblMove1_MouseUp does.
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
    ''' Same as lblMove1_MouseDown, for lblMove3.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Drags lblMove3 the same way as lblMove1_MouseMove: offset by the screen delta, clamped to
    ''' the client area and hit-tested at its new top-left corner.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'These two lines of code are important
            Dim nPos As Point = lblMove3.PointToScreen(New Point(e.X, e.Y))
            Dim nNewLoc As Point = New Point(nStartPos.X + nPos.X - nDragPos.X, nStartPos.Y + nPos.Y - nDragPos.Y)
            'This is a useful optional check
            If nNewLoc.X < Me.ClientRectangle.Left Then nNewLoc.X = Me.ClientRectangle.Left
            If nNewLoc.X + lblMove3.Width > Me.ClientRectangle.Right Then nNewLoc.X = Me.ClientRectangle.Right - lblMove3.Width
            If nNewLoc.Y < Me.ClientRectangle.Top Then nNewLoc.Y = Me.ClientRectangle.Top
            If nNewLoc.Y + lblMove3.Height > Me.ClientRectangle.Bottom Then nNewLoc.Y = Me.ClientRectangle.Bottom - lblMove3.Height

            CheckInPos(nNewLoc.X, nNewLoc.Y)
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If

            lblMousePos.Text = CStr(nNewLoc.X) & "/" & CStr(nNewLoc.Y) & "/" & CStr(inFieldIdx)

            'Then add this line to actually move the Label (PictureBox is the same)
            lblMove3.Location = nNewLoc
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove3 back to row 3 of aMovePos, then fills the box named by inFieldIdx with its
    ''' text.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        With lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With
        SetBackColors2Orig()

        If inFieldIdx = 1 Then txtMan1.Text = lblMove3.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove3.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove3.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove3.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove3.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove3.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove3.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove3.Text
    End Sub

    ''' <summary>
    ''' Same as lblMove1_MouseDown, for lblMove4.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove4.Location
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Drags lblMove4 the same way as lblMove1_MouseMove, with the same clamping and hit test.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'These two lines of code are important
            Dim nPos As Point = lblMove4.PointToScreen(New Point(e.X, e.Y))
            Dim nNewLoc As Point = New Point(nStartPos.X + nPos.X - nDragPos.X, nStartPos.Y + nPos.Y - nDragPos.Y)
            'This is a useful optional check
            If nNewLoc.X < Me.ClientRectangle.Left Then nNewLoc.X = Me.ClientRectangle.Left
            If nNewLoc.X + lblMove4.Width > Me.ClientRectangle.Right Then nNewLoc.X = Me.ClientRectangle.Right - lblMove4.Width
            If nNewLoc.Y < Me.ClientRectangle.Top Then nNewLoc.Y = Me.ClientRectangle.Top
            If nNewLoc.Y + lblMove4.Height > Me.ClientRectangle.Bottom Then nNewLoc.Y = Me.ClientRectangle.Bottom - lblMove4.Height

            CheckInPos(nNewLoc.X, nNewLoc.Y)
            If inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If

            lblMousePos.Text = CStr(nNewLoc.X) & "/" & CStr(nNewLoc.Y) & "/" & CStr(inFieldIdx)

            'Then add this line to actually move the Label (PictureBox is the same)
            lblMove4.Location = nNewLoc
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove4 back to row 4 of aMovePos, then fills the box named by inFieldIdx with its
    ''' text.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp
        With lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With
        SetBackColors2Orig()

        If inFieldIdx = 1 Then txtMan1.Text = lblMove4.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove4.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove4.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove4.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove4.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove4.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove4.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove4.Text
    End Sub

    ''' <summary>
    ''' On a left press, stores lblMove5's location and the screen pointer, which lblMove5_MouseMove
    ''' uses to compute the offset.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Drags lblMove5 the same way as lblMove1_MouseMove: offset by the screen delta, clamped to
    ''' the client area and hit-tested at its new top-left corner.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'These two lines of code are important
            Dim nPos As Point = lblMove5.PointToScreen(New Point(e.X, e.Y))
            Dim nNewLoc As Point = New Point(nStartPos.X + nPos.X - nDragPos.X, nStartPos.Y + nPos.Y - nDragPos.Y)
            'This is a useful optional check
            If nNewLoc.X < Me.ClientRectangle.Left Then nNewLoc.X = Me.ClientRectangle.Left
            If nNewLoc.X + lblMove5.Width > Me.ClientRectangle.Right Then nNewLoc.X = Me.ClientRectangle.Right - lblMove5.Width
            If nNewLoc.Y < Me.ClientRectangle.Top Then nNewLoc.Y = Me.ClientRectangle.Top
            If nNewLoc.Y + lblMove5.Height > Me.ClientRectangle.Bottom Then nNewLoc.Y = Me.ClientRectangle.Bottom - lblMove5.Height

            ' inFieldIdx set here is the value a release reads to choose the box to fill.
            CheckInPos(nNewLoc.X, nNewLoc.Y)
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If

            lblMousePos.Text = CStr(nNewLoc.X) & "/" & CStr(nNewLoc.Y) & "/" & CStr(inFieldIdx)

            'Then add this line to actually move the Label (PictureBox is the same)
            lblMove5.Location = nNewLoc
        End If
    End Sub

End Class
