' Checks typed start numbers for duplicates and for membership in sSNo, turns a placing into a
' rank, and lets the user drag start-number labels onto eight result boxes. InitMove must run
' first: it stores each label's home rectangle in aMovePos and each txtMan box's rectangle in
' aResultPos, and fills the labels from the lblRider labels. During a drag, a label's MouseDown
' records where it started in nStartPos and nDragPos. MouseMove then moves and clamps the label
' and calls CheckInPos, which sets the shared inFieldIdx. MouseUp sends the label home, resets all
' colours through SetBackColors2Orig and copies the label text into the box numbered inFieldIdx.
Imports System.Security.AccessControl
Partial Public Class frmRESULTSFIN2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Compares the texts of the boxes returned by GetTextMan(1) to GetTextMan(iRider + 1), pair by
    ''' pair. Both boxes of each equal pair turn red, and the result is True if any pair matched.
    ''' Boxes that are in no pair keep their current colour. Two empty boxes compare equal and are
    ''' marked as well. Example: with iRider = 2 and texts "5", "7", "5", boxes 1 and 3 turn red and
    ''' the result is True.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim iX, iY As Integer
        Dim bDouble As Boolean = False
        Dim sTempSNo(8) As String
        Dim txt As TextBox

        ' Eintragung auf Doppelte Nummern prüfen
        ' --------------------------------------
        txt = txtMan1
        ' Box numbers start at 1 while sTempSNo starts at 0, so entry iX holds box iX + 1.
        ' sTempSNo has nine slots, indices 0 to 8.
        For iX = 0 To iRider
            txt = GetTextMan(iX + 1)
            sTempSNo(iX) = txt.Text
        Next
        ' The inner loop starts at iX + 1, so each pair is compared once and no box is compared
        ' with itself.
        For iX = 0 To iRider - 1
            For iY = iX + 1 To iRider
                If sTempSNo(iX) = sTempSNo(iY) Then
                    bDouble = True
                    GetTextMan(iX + 1).BackColor = Color.Red
                    GetTextMan(iY + 1).BackColor = Color.Red
                End If
            Next
        Next

        ' Duplicates are only marked here; colours are not cleared before the loops, so a red mark
        ' left by an earlier call stays until SetBackColors2Orig runs.
        DoubledStartNumbers = bDouble

    End Function

    ''' <summary>
    ''' Returns True when the text of the box from GetTextMan(idx + 1) matches none of sSNo(0) to
    ''' sSNo(iRider). The box is painted red first and turned light blue only on a match, so its
    ''' colour afterwards shows the result. Example: idx = 0, box text "12", and sSNo holds "12":
    ''' the box turns light blue and the result is False.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean
        Dim iY As Integer
        Dim bDouble As Boolean = True
        Dim SNo As String
        Dim txt As TextBox


        ' Eintragung auf vorhandene Nummer prüfen
        ' ---------------------------------------
        txt = Me.GetTextMan(idx + 1)
        SNo = txt.Text
        txt.BackColor = Color.Red

        ' There is no early exit; every entry up to iRider is checked, and any match gives the
        ' same result.
        For iY = 0 To iRider
            If (SNo = sSNo(iY)) Then
                bDouble = False
                txt.BackColor = Color.LightBlue
            End If
        Next

        StartNumberNotExists = bDouble

    End Function

    ''' <summary>
    ''' Reverses a placing into a rank. For type "B" (any case) the rank is 7 minus the place; for
    ''' every other type it is 9 minus the place. Example: place "1" gives 6 for "B" and 8
    ''' otherwise; place "6" with "B" gives 1. spos must convert to a number, or CInt throws.
    ''' </summary>
    Private Function GetRanking(ByVal spos As String, ByVal ttype As String) As Integer
        Dim iPos As Integer

        iPos = CInt(spos)

        If UCase(ttype) = "B" Then  ' 6 Platzierungen
            GetRanking = CInt(6 - iPos + 1)
        Else
            GetRanking = CInt(8 - iPos + 1)
        End If

    End Function

    ''' <summary>
    ''' Writes XML with argument 32 and then 31. Both writes finish before the start-list form is
    ''' shown and this form is closed.
    ''' </summary>
    Private Sub btnGotoStartlistsF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoStartlistsF1.Click
        WriteXML(32)
        WriteXML(31)
        frmSLSTARTLISTFIN1.Show()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Fills two arrays with the same column layout: 0 = top, 1 = left, 2 = bottom (top + height),
    ''' 3 = right (left + width). The row equals the control's number, and row 0 is never filled.
    ''' Example: lblMove1 at Top 100, Left 20, Height 30, Width 80 gives (100, 20, 130, 100).
    ''' </summary>
    Private Sub InitMove()
        Dim iidx As Integer
        Dim sTemp As String

        ' Ermittlung der Positionen
        ' -------------------------

        With Me.lblMove1
            ' aMovePos rows are the labels' home positions; each MouseUp handler reads columns 0
            ' and 1 to put its label back.
            iidx = 1
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With
        With Me.lblMove2
            iidx = 2
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove3
            iidx = 3
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove4
            iidx = 4
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove5
            iidx = 5
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove6
            iidx = 6
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove7
            iidx = 7
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        With Me.lblMove8
            iidx = 8
            aMovePos(iidx, 0) = .Top
            aMovePos(iidx, 1) = .Left
            aMovePos(iidx, 2) = .Top + .Height
            aMovePos(iidx, 3) = .Left + .Width
        End With

        ' aResultPos rows are the drop targets that CheckInPos tests a dragged label's corner
        ' against.
        With Me.txtMan1
            iidx = 1
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan2
            iidx = 2
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan3
            iidx = 3
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan4
            iidx = 4
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan5
            iidx = 5
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan6
            iidx = 6
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan7
            iidx = 7
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With
        With Me.txtMan8
            iidx = 8
            aResultPos(iidx, 0) = .Top
            aResultPos(iidx, 1) = .Left
            aResultPos(iidx, 2) = .Top + .Height
            aResultPos(iidx, 3) = .Left + .Width
        End With

        ' Lists every box rectangle in rtfDebug, one line each, as "left..right/top..bottom". A
        ' box at Left 20, Top 100 that is 80 wide and 30 high shows "20..100/100..130".
        sTemp = ""
        For iidx = 1 To 8
            sTemp = sTemp & aResultPos(iidx, 1) & ".." & aResultPos(iidx, 3) & "/"
            sTemp = sTemp & aResultPos(iidx, 0) & ".." & aResultPos(iidx, 2)
            sTemp = sTemp & vbNewLine
        Next
        rtfDebug.Text = sTemp


        ' Each label takes the start number of the lblRider label with the same number. The orange
        ' and lime set here are the same colours that SetBackColors2Orig restores after every
        ' drop.
        With Me.lblMove1
            .Text = GetSNo(Me.lblRider1)
            .BackColor = Color.Orange
            txtMan1.BackColor = Color.Lime
        End With
        With Me.lblMove2
            .Text = GetSNo(Me.lblRider2)
            .BackColor = Color.Orange
            txtMan2.BackColor = Color.Lime
        End With
        With Me.lblMove3
            .Text = GetSNo(Me.lblRider3)
            .BackColor = Color.Orange
            txtMan3.BackColor = Color.Lime
        End With
        With Me.lblMove4
            .Text = GetSNo(Me.lblRider4)
            .BackColor = Color.Orange
            txtMan4.BackColor = Color.Lime
        End With
        With Me.lblMove5
            .Text = GetSNo(Me.lblRider5)
            .BackColor = Color.Orange
            txtMan5.BackColor = Color.Lime
        End With
        With Me.lblMove6
            .Text = GetSNo(Me.lblRider6)
            .BackColor = Color.Orange
            txtMan6.BackColor = Color.Lime
        End With
        With Me.lblMove7
            .Text = GetSNo(Me.lblRider7)
            .BackColor = Color.Orange
            txtMan7.BackColor = Color.Lime
        End With
        With Me.lblMove8
            .Text = GetSNo(Me.lblRider8)
            .BackColor = Color.Orange
            txtMan8.BackColor = Color.Lime
        End With

    End Sub

    ''' <summary>
    ''' Returns the label text up to its first space, but only when the text is longer than five
    ''' characters; otherwise it returns "". Example: "123 ABCD" gives "123". Text with no space is
    ''' returned whole. "12 AB" (five characters) gives "". The label is only read, never changed.
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim sHelp As String
        Dim sBuf As String
        Dim bSkip As Boolean
        Dim ii As Integer

        sBuf = ""
        bSkip = False
        If Len(lbl.Text) > 5 Then
            For ii = 1 To Len(lbl.Text)
                sHelp = Mid(lbl.Text, ii, 1)
                ' bSkip is never set back to False, so everything from the first space onward is
                ' dropped, later words included.
                If sHelp = " " Then
                    bSkip = True
                End If
                If bSkip = False Then
                    sBuf = sBuf & sHelp
                End If
            Next
        End If


        GetSNo = sBuf
    End Function

    ''' <summary>
    ''' inFieldIdx is cleared even for other buttons, so a click with no movement drops nothing on
    ''' MouseUp. nStartPos is the label's location in its parent, and nDragPos is the pointer in
    ''' screen coordinates. MouseMove adds the screen movement since this point to nStartPos.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove1.Location
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Runs only while the left button is held. Example: the label sits at (50, 60) and is grabbed
    ''' at screen (400, 300); when the pointer reaches (430, 320), p = (80, 80).
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove
        Dim p As Point
        Dim pt As Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' -- umrechnen in Screen-Koordinaten
            pt = lblMove1.PointToScreen(New Point(e.X, e.Y))
            ' -- die Differenz vom Drag-Punkt auf das Fenster addieren
            p = New Point(nStartPos.X + pt.X - nDragPos.X, nStartPos.Y + pt.Y - nDragPos.Y)

            ' -- nicht ganz aus dem Bild?
            If p.X < Me.ClientRectangle.Left Then
                p.X = Me.ClientRectangle.Left
            End If
            ' This runs after the left clamp, so a label wider than the client area ends up
            ' aligned to the right edge, even if that puts its left side before the client's left
            ' edge. The same order holds for top and bottom.
            If p.X + lblMove1.Width > Me.ClientRectangle.Right Then
                p.X = Me.ClientRectangle.Right - lblMove1.Width
            End If
            If p.Y < Me.ClientRectangle.Top Then
                p.Y = Me.ClientRectangle.Top
            End If
            If p.Y + lblMove1.Height > Me.ClientRectangle.Bottom Then
                p.Y = Me.ClientRectangle.Bottom - lblMove1.Height
            End If

            ' The hit test uses the new position p, before Location is set to it at the end. Only
            ' the top-left corner is tested, not the pointer.
            CheckInPos(p.X, p.Y)
            If inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If
            ' Shows x/y/index for the pending position, for example "80/80/0" while over no box.
            lblMousePos.Text = p.X & "/" & p.Y & "/" & inFieldIdx

            lblMove1.Location = p
        End If


    End Sub

    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp
        With Me.lblMove1
            ' Only Top and Left are restored; size and text stay as they are.
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        ' Resetting every colour also clears the red and light-blue marks set by
        ' DoubledStartNumbers and StartNumberNotExists.
        SetBackColors2Orig()
        ' inFieldIdx is whatever the last move event of this drag left (0 if none); a drop onto a box overwrites that box's
        ' text, and the label itself always returns home first.
        If inFieldIdx = 1 Then
            Me.txtMan1.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 2 Then
            Me.txtMan2.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 3 Then
            Me.txtMan3.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 4 Then
            Me.txtMan4.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 5 Then
            Me.txtMan5.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 6 Then
            Me.txtMan6.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 7 Then
            Me.txtMan7.Text = Me.lblMove1.Text
        End If
        If inFieldIdx = 8 Then
            Me.txtMan8.Text = Me.lblMove1.Text
        End If
    End Sub

    ''' <summary>
    ''' Tests whether the point lies strictly inside each box rectangle in aResultPos, so a point
    ''' exactly on an edge counts as outside. All eight tests always run, so if rectangles overlap
    ''' the highest matching number wins; with no match the result is 0. The point is compared
    ''' directly with the stored Top/Left values, so a hit is only meaningful when labels and boxes
    ''' share one parent.
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)
        ' Clearing first means that moving off every box removes the previous hit, so a later
        ' MouseUp writes nothing.
        inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And py > aResultPos(1, 0) And py < aResultPos(1, 2) Then
            inFieldIdx = 1
        End If
        If px > aResultPos(2, 1) And px < aResultPos(2, 3) And py > aResultPos(2, 0) And py < aResultPos(2, 2) Then
            inFieldIdx = 2
        End If
        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And py > aResultPos(3, 0) And py < aResultPos(3, 2) Then
            inFieldIdx = 3
        End If
        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And py > aResultPos(4, 0) And py < aResultPos(4, 2) Then
            inFieldIdx = 4
        End If
        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And py > aResultPos(5, 0) And py < aResultPos(5, 2) Then
            inFieldIdx = 5
        End If
        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And py > aResultPos(6, 0) And py < aResultPos(6, 2) Then
            inFieldIdx = 6
        End If
        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And py > aResultPos(7, 0) And py < aResultPos(7, 2) Then
            inFieldIdx = 7
        End If
        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And py > aResultPos(8, 0) And py < aResultPos(8, 2) Then
            inFieldIdx = 8
        End If
    End Sub
    ''' <summary>
    ''' Sets all eight boxes to lime and all eight labels to orange, whatever their state; this is
    ''' the same pair of colours InitMove sets at the start.
    ''' </summary>
    Private Sub SetBackColors2Orig()
        Me.txtMan1.BackColor = Color.Lime
        Me.lblMove1.BackColor = Color.Orange
        Me.txtMan2.BackColor = Color.Lime
        Me.lblMove2.BackColor = Color.Orange
        Me.txtMan3.BackColor = Color.Lime
        Me.lblMove3.BackColor = Color.Orange
        Me.txtMan4.BackColor = Color.Lime
        Me.lblMove4.BackColor = Color.Orange
        Me.txtMan5.BackColor = Color.Lime
        Me.lblMove5.BackColor = Color.Orange
        Me.txtMan6.BackColor = Color.Lime
        Me.lblMove6.BackColor = Color.Orange
        Me.txtMan7.BackColor = Color.Lime
        Me.lblMove7.BackColor = Color.Orange
        Me.txtMan8.BackColor = Color.Lime
        Me.lblMove8.BackColor = Color.Orange
    End Sub

    ''' <summary>
    ''' Works like lblMove1_MouseDown. All labels share nStartPos, nDragPos and inFieldIdx, so these
    ''' fields describe only the drag in progress.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same arithmetic as lblMove1_MouseMove, with clamping based on lblMove2's own width and
    ''' height.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        Dim p As Point
        Dim pt As Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' -- umrechnen in Screen-Koordinaten
            pt = lblMove2.PointToScreen(New Point(e.X, e.Y))
            ' -- die Differenz vom Drag-Punkt auf das Fenster addieren
            p = New Point(nStartPos.X + pt.X - nDragPos.X, nStartPos.Y + pt.Y - nDragPos.Y)

            ' -- nicht ganz aus dem Bild?
            If p.X < Me.ClientRectangle.Left Then
                p.X = Me.ClientRectangle.Left
            End If
            If p.X + lblMove2.Width > Me.ClientRectangle.Right Then
                p.X = Me.ClientRectangle.Right - lblMove2.Width
            End If
            If p.Y < Me.ClientRectangle.Top Then
                p.Y = Me.ClientRectangle.Top
            End If
            If p.Y + lblMove2.Height > Me.ClientRectangle.Bottom Then
                p.Y = Me.ClientRectangle.Bottom - lblMove2.Height
            End If

            ' The hit is tested at the clamped top-left corner of the new position, not at the
            ' pointer.
            CheckInPos(p.X, p.Y)
            If inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If
            lblMousePos.Text = p.X & "/" & p.Y & "/" & inFieldIdx

            lblMove2.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Puts lblMove2 back at row 2 of aMovePos, resets colours, then copies its text into the box
    ''' that the last move event found, if any. An earlier value in that box is overwritten.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp
        With Me.lblMove2
            .Top = aMovePos(2, 0)
            .Left = aMovePos(2, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then
            Me.txtMan1.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 2 Then
            Me.txtMan2.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 3 Then
            Me.txtMan3.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 4 Then
            Me.txtMan4.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 5 Then
            Me.txtMan5.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 6 Then
            Me.txtMan6.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 7 Then
            Me.txtMan7.Text = Me.lblMove2.Text
        End If
        If inFieldIdx = 8 Then
            Me.txtMan8.Text = Me.lblMove2.Text
        End If
    End Sub

    ''' <summary>
    ''' inFieldIdx is reset here, so a hit left over from a previous label's drag cannot reach this
    ''' label's MouseUp.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Moves lblMove3 by the pointer's screen offset from nDragPos, clamped so lblMove3 stays fully
    ''' within the client rectangle.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        Dim p As Point
        Dim pt As Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' -- umrechnen in Screen-Koordinaten
            pt = lblMove3.PointToScreen(New Point(e.X, e.Y))
            ' -- die Differenz vom Drag-Punkt auf das Fenster addieren
            p = New Point(nStartPos.X + pt.X - nDragPos.X, nStartPos.Y + pt.Y - nDragPos.Y)

            ' -- nicht ganz aus dem Bild?
            If p.X < Me.ClientRectangle.Left Then
                p.X = Me.ClientRectangle.Left
            End If
            If p.X + lblMove3.Width > Me.ClientRectangle.Right Then
                p.X = Me.ClientRectangle.Right - lblMove3.Width
            End If
            If p.Y < Me.ClientRectangle.Top Then
                p.Y = Me.ClientRectangle.Top
            End If
            If p.Y + lblMove3.Height > Me.ClientRectangle.Bottom Then
                p.Y = Me.ClientRectangle.Bottom - lblMove3.Height
            End If

            ' After the clamp, an edge position can still fall inside a box and count as a hit.
            CheckInPos(p.X, p.Y)
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            lblMousePos.Text = p.X & "/" & p.Y & "/" & inFieldIdx

            lblMove3.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Home position comes from row 3 of aMovePos; the drop writes into at most one of the eight
    ''' boxes.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        With Me.lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then
            Me.txtMan1.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 2 Then
            Me.txtMan2.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 3 Then
            Me.txtMan3.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 4 Then
            Me.txtMan4.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 5 Then
            Me.txtMan5.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 6 Then
            Me.txtMan6.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 7 Then
            Me.txtMan7.Text = Me.lblMove3.Text
        End If
        If inFieldIdx = 8 Then
            Me.txtMan8.Text = Me.lblMove3.Text
        End If
    End Sub

    ''' <summary>
    ''' Records the start of a lblMove4 drag; non-left buttons leave nStartPos and nDragPos from the
    ''' previous drag untouched.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove4.Location
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Identical to the other MouseMove handlers except that it uses lblMove4's size for clamping.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        Dim p As Point
        Dim pt As Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' -- umrechnen in Screen-Koordinaten
            pt = lblMove4.PointToScreen(New Point(e.X, e.Y))
            ' -- die Differenz vom Drag-Punkt auf das Fenster addieren
            p = New Point(nStartPos.X + pt.X - nDragPos.X, nStartPos.Y + pt.Y - nDragPos.Y)

            ' -- nicht ganz aus dem Bild?
            If p.X < Me.ClientRectangle.Left Then
                p.X = Me.ClientRectangle.Left
            End If
            If p.X + lblMove4.Width > Me.ClientRectangle.Right Then
                p.X = Me.ClientRectangle.Right - lblMove4.Width
            End If
            If p.Y < Me.ClientRectangle.Top Then
                p.Y = Me.ClientRectangle.Top
            End If
            If p.Y + lblMove4.Height > Me.ClientRectangle.Bottom Then
                p.Y = Me.ClientRectangle.Bottom - lblMove4.Height
            End If

            CheckInPos(p.X, p.Y)
            If inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If
            lblMousePos.Text = p.X & "/" & p.Y & "/" & inFieldIdx

            lblMove4.Location = p
        End If
    End Sub

    ''' <summary>
    ''' lblMove4 returns to row 4 of aMovePos before its text is copied, so the label never stays
    ''' over a box after release.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp
        With Me.lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then
            Me.txtMan1.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 2 Then
            Me.txtMan2.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 3 Then
            Me.txtMan3.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 4 Then
            Me.txtMan4.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 5 Then
            Me.txtMan5.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 6 Then
            Me.txtMan6.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 7 Then
            Me.txtMan7.Text = Me.lblMove4.Text
        End If
        If inFieldIdx = 8 Then
            Me.txtMan8.Text = Me.lblMove4.Text
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of lblMove5 in the same way, storing positions in the shared fields.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag and clamp logic for lblMove5; the green colour shows that the current corner
    ''' position lies inside a box.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        Dim p As Point
        Dim pt As Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' -- umrechnen in Screen-Koordinaten
            pt = lblMove5.PointToScreen(New Point(e.X, e.Y))
            ' -- die Differenz vom Drag-Punkt auf das Fenster addieren
            p = New Point(nStartPos.X + pt.X - nDragPos.X, nStartPos.Y + pt.Y - nDragPos.Y)

            ' -- nicht ganz aus dem Bild?
            If p.X < Me.ClientRectangle.Left Then
                p.X = Me.ClientRectangle.Left
            End If
            If p.X + lblMove5.Width > Me.ClientRectangle.Right Then
                p.X = Me.ClientRectangle.Right - lblMove5.Width
            End If
            If p.Y < Me.ClientRectangle.Top Then
                p.Y = Me.ClientRectangle.Top
            End If
            If p.Y + lblMove5.Height > Me.ClientRectangle.Bottom Then
                p.Y = Me.ClientRectangle.Bottom - lblMove5.Height
            End If

            CheckInPos(p.X, p.Y)
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If
            lblMousePos.Text = p.X & "/" & p.Y & "/" & inFieldIdx

            lblMove5.Location = p
        End If
    End Sub
End Class
