' Lets the user drag labels lblMove5 to lblMove8 across the form and drop their text into one of
' the eight txtMan boxes. A left-button MouseDown records the label's Location in nStartPos and
' the pointer's screen position in nDragPos. Each MouseMove with the left button held moves the
' label by the pointer's offset from those values, keeps it inside the client area, and calls
' CheckInPos; the label is then coloured by the inFieldIdx value present afterwards. MouseUp puts
' the label back at its slot in aMovePos, copies its text into the box picked by inFieldIdx, and
' clears inFieldIdx, so all four labels share one drag state.
Partial Public Class frmRESULTSFIN4
    Inherits System.Windows.Forms.Form

#Region "lblMove5"
    ''' <summary>
    ''' Runs only while the left button is held, so plain hovering never moves the label; it relies
    ''' on nStartPos and nDragPos still holding the values stored when this drag began.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMousePos As Point = lblMove5.PointToScreen(New Point(e.X, e.Y))
            ' The new position is the start location plus how far the pointer has moved on screen,
            ' e.g. start (100,50), grab point (400,300), pointer now (430,280) gives (130,30).
            Dim nNewPos As Point = New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)

            ' These four checks keep the whole label inside the client rectangle, the left and top
            ' edges first, then the right and bottom ones.
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            ' Example: with a client area 600 wide and a label 80 wide, X 550 would end at 630, so
            ' X becomes 520.
            If nNewPos.X + lblMove5.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove5.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove5.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove5.Height
            End If

            ' Lage während des Verschiebens ermitteln !
            CheckInPos(nNewPos.X, nNewPos.Y)
            ' Green while inFieldIdx is above zero after CheckInPos, orange otherwise, so the user
            ' sees whether releasing now would fill a box.
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If
            ' Shows position and index as "X/Y/index", e.g. "130/30/3".
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove5.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Handles a release of any mouse button, since the button is not checked here.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp

        With lblMove5
            ' Row 5 of aMovePos holds this label's home slot, column 0 the Top and column 1 the
            ' Left, so the label never stays where it was dropped.
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With

        ' The label has just been moved back, and this restores the colours before the text is
        ' handed on.
        SetBackColors2Orig()

        ' Nun noch den Spieler in das frei gewordene Textboxfeld übergeben !!!
        If inFieldIdx = 1 Then
            ' An index from 1 to 8 sends the label's text to the txtMan box with the same number;
            ' any other value, including 0 after a release with no move, writes nothing.
            txtMan1.Text = lblMove5.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove5.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove5.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove5.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove5.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove5.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove5.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove5.Text
        End If
        ' Clearing the index means a later release that comes without a move cannot reuse this
        ' drop target.
        inFieldIdx = 0
    End Sub
#End Region

#Region "lblMove6"
    ''' <summary>
    ''' Stores the label's start location and the screen point where it was grabbed; both are in the
    ''' units the MouseMove arithmetic combines.
    ''' </summary>
    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove6.Location
            ' PointToScreen turns label-relative coordinates into screen coordinates, which stay
            ' valid while the label itself moves.
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMousePos As Point = lblMove6.PointToScreen(New Point(e.X, e.Y))
            ' Same offset arithmetic as for lblMove5, using this label's recorded start values.
            Dim nNewPos As Point = New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)

            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            ' Uses this label's own width and height, so each label may have a different size and
            ' still be kept in bounds.
            If nNewPos.X + lblMove6.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove6.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove6.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            End If

            ' Lage während des Verschiebens ermitteln !
            CheckInPos(nNewPos.X, nNewPos.Y)

            ' The colour depends on inFieldIdx as CheckInPos leaves it for the clamped position,
            ' not for the raw pointer.
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove6.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Snaps lblMove6 back to row 6 of aMovePos before handing its text to a box.
    ''' </summary>
    Private Sub lblMove6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp

        With lblMove6
            .Top = aMovePos(6, 0)
            .Left = aMovePos(6, 1)
        End With

        SetBackColors2Orig()

        ' Nun noch den Spieler in das frei gewordene Textboxfeld übergeben !!!
        If inFieldIdx = 1 Then
            ' Same mapping from index to box as for the other labels.
            txtMan1.Text = lblMove6.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove6.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove6.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove6.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove6.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove6.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove6.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove6.Text
        End If
        ' Resetting keeps the shared index from leaking into the next label's drag.
        inFieldIdx = 0
    End Sub
#End Region

#Region "lblMove7"
    ''' <summary>
    ''' Overwrites the shared nStartPos and nDragPos, so only one label can be dragged at a time.
    ''' </summary>
    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMousePos As Point = lblMove7.PointToScreen(New Point(e.X, e.Y))
            ' Example: start (20,200), grab point (500,600), pointer (480,650) gives (0,250),
            ' which passes the left check exactly at a Left of 0.
            Dim nNewPos As Point = New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)

            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + lblMove7.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove7.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + lblMove7.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove7.Height
            End If

            ' Lage während des Verschiebens ermitteln !
            CheckInPos(nNewPos.X, nNewPos.Y)

            ' Colour feedback for lblMove7, as for the other labels.
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove7.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Restores lblMove7 to row 7 of aMovePos, then copies its text.
    ''' </summary>
    Private Sub lblMove7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp

        With lblMove7
            .Top = aMovePos(7, 0)
            .Left = aMovePos(7, 1)
        End With

        SetBackColors2Orig()

        ' Nun noch den Spieler in das frei gewordene Textboxfeld übergeben !!!
        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove7.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove7.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove7.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove7.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove7.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove7.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove7.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove7.Text
        End If
        ' Clears the shared drop index after this label's release.
        inFieldIdx = 0
    End Sub
#End Region

#Region "lblMove8"
    ''' <summary>
    ''' Begins a drag of lblMove8 by storing its location and the grab point on screen.
    ''' </summary>
    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMousePos As Point = lblMove8.PointToScreen(New Point(e.X, e.Y))
            ' Same offset calculation, now for lblMove8.
            Dim nNewPos As Point = New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)

            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + lblMove8.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove8.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            ' If the label is taller than the client area, this check wins and its top can lie
            ' above the client top.
            If nNewPos.Y + lblMove8.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove8.Height
            End If

            ' Lage während des Verschiebens ermitteln !
            CheckInPos(nNewPos.X, nNewPos.Y)

            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove8.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Restores lblMove8 to row 8 of aMovePos, then hands its text to the chosen box.
    ''' </summary>
    Private Sub lblMove8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp

        With lblMove8
            .Top = aMovePos(8, 0)
            .Left = aMovePos(8, 1)
        End With

        SetBackColors2Orig()

        ' Nun noch den Spieler in das frei gewordene Textboxfeld übergeben !!!
        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove8.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove8.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove8.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove8.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove8.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove8.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove8.Text
        End If
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove8.Text
        End If
        ' Final reset so no drop target is left over for the next drag.
        inFieldIdx = 0

    End Sub
#End Region

End Class
