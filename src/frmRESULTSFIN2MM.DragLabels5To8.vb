' Lets the user drag the labels lblMove5 to lblMove8 around the form and drop one onto one of
' eight manual-entry text boxes, which then receives the label's text. The handlers share the
' fields nStartPos, nDragPos and inFieldIdx. MouseDown clears inFieldIdx and records the label's
' start location and the cursor's screen position. MouseMove turns the cursor's screen offset into
' a clamped new location, asks CheckInPos which field lies under it, and colours the label.
' MouseUp snaps the label home from aMovePos and writes its text into the txtMan box chosen by
' inFieldIdx. InitLanguage sets the bilingual captions.
Imports System.Windows.Forms

Partial Public Class frmRESULTSFIN2MM
    Inherits System.Windows.Forms.Form

    Private Sub lblMove5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp

        With lblMove5
            ' On release the label returns to its stored home position whether or not it was
            ' dropped on a field; column 0 of aMovePos holds the Top and column 1 the Left.
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With

        ' The green or orange drag colours are reset before the drop is applied.
        SetBackColors2Orig()

        ' inFieldIdx still holds what CheckInPos set on the last MouseMove. Values 1 to 8 pick
        ' txtMan1 to txtMan8; 0 or any other value leaves every box unchanged.
        If inFieldIdx = 1 Then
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

    End Sub

    Private Sub lblMove6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        ' Cleared first so a click without any movement, or a press with another button, copies
        ' nothing on MouseUp instead of reusing a target left over from an earlier drag.
        inFieldIdx = 0

        If e.Button = MouseButtons.Left Then
            ' Both positions are kept so MouseMove can measure cursor travel in screen
            ' coordinates, which stay stable while the label moves under the cursor.
            nStartPos = lblMove6.Location
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    Private Sub lblMove6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove

        Dim p As Point
        Dim nDrag As Point

        If e.Button = MouseButtons.Left Then

            p = lblMove6.PointToScreen(New Point(e.X, e.Y))
            ' New location = start location + cursor travel since MouseDown. For example, start
            ' (100,50), press at screen (400,300) and cursor now at (430,280) give (130,30).
            nDrag = New Point(nStartPos.X + p.X - nDragPos.X, nStartPos.Y + p.Y - nDragPos.Y)

            ' These checks keep the label fully inside the client area. If the label is wider than
            ' that area, the right-edge check runs second and wins, so X can end up left of the
            ' client's Left.
            If nDrag.X < Me.ClientRectangle.Left Then
                nDrag.X = Me.ClientRectangle.Left
            End If
            If nDrag.X + lblMove6.Width > Me.ClientRectangle.Right Then
                nDrag.X = Me.ClientRectangle.Right - lblMove6.Width
            End If
            If nDrag.Y < Me.ClientRectangle.Top Then
                nDrag.Y = Me.ClientRectangle.Top
            End If
            If nDrag.Y + lblMove6.Height > Me.ClientRectangle.Bottom Then
                nDrag.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            End If

            ' The new Left/Top are passed here, before the location is assigned
            ' below.
            CheckInPos(nDrag.X, nDrag.Y)

            ' Green shows the label is over a target field, orange that it is not.
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Drawing.Color.Green
            Else
                lblMove6.BackColor = Drawing.Color.Orange
            End If

            ' Status text is X/Y/field index, for example "130/30/3".
            lblMousePos.Text = nDrag.X & "/" & nDrag.Y & "/" & inFieldIdx

            ' The location is assigned last, so CheckInPos and the status text work with the
            ' clamped coordinates.
            lblMove6.Location = nDrag

        End If

    End Sub

    Private Sub lblMove6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp

        With lblMove6
            ' Row 6 of aMovePos is lblMove6's home position.
            .Top = aMovePos(6, 0)
            .Left = aMovePos(6, 1)
        End With

        SetBackColors2Orig()

        ' Same mapping as for lblMove5: only a field index of 1 to 8 copies the text.
        If inFieldIdx = 1 Then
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

    End Sub

    Private Sub lblMove7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        ' As for lblMove6, the drop target is cleared and the drag origin recorded only for the
        ' left button.
        inFieldIdx = 0

        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    Private Sub lblMove7_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove

        Dim p As Point
        Dim nDrag As Point

        If e.Button = MouseButtons.Left Then

            p = lblMove7.PointToScreen(New Point(e.X, e.Y))
            ' Same offset arithmetic as lblMove6, relative to lblMove7's own start point.
            nDrag = New Point(nStartPos.X + p.X - nDragPos.X, nStartPos.Y + p.Y - nDragPos.Y)

            ' The single-line clamps match the block form used for lblMove6, including the
            ' right-edge check taking precedence.
            If nDrag.X < Me.ClientRectangle.Left Then nDrag.X = Me.ClientRectangle.Left
            If nDrag.X + lblMove7.Width > Me.ClientRectangle.Right Then nDrag.X = Me.ClientRectangle.Right - lblMove7.Width
            If nDrag.Y < Me.ClientRectangle.Top Then nDrag.Y = Me.ClientRectangle.Top
            If nDrag.Y + lblMove7.Height > Me.ClientRectangle.Bottom Then nDrag.Y = Me.ClientRectangle.Bottom - lblMove7.Height

            ' The target is evaluated for the clamped position, before lblMove7 is moved.
            CheckInPos(nDrag.X, nDrag.Y)

            If inFieldIdx > 0 Then
                lblMove7.BackColor = Drawing.Color.Green
            Else
                lblMove7.BackColor = Drawing.Color.Orange
            End If
            lblMousePos.Text = nDrag.X & "/" & nDrag.Y & "/" & inFieldIdx

            lblMove7.Location = nDrag

        End If

    End Sub

    Private Sub lblMove7_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp

        With lblMove7
            ' Row 7 of aMovePos is lblMove7's home position.
            .Top = aMovePos(7, 0)
            .Left = aMovePos(7, 1)
        End With

        SetBackColors2Orig()

        ' Copies lblMove7's text into the box for the field found on the last move, if any.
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

    End Sub

    Private Sub lblMove8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        ' Resets the drop target, as for the other draggable labels.
        inFieldIdx = 0

        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    Private Sub lblMove8_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove

        Dim p As Point
        Dim nDrag As Point

        If e.Button = MouseButtons.Left Then

            p = lblMove8.PointToScreen(New Point(e.X, e.Y))
            ' Start location plus screen-space cursor travel, as for lblMove6.
            nDrag = New Point(nStartPos.X + p.X - nDragPos.X, nStartPos.Y + p.Y - nDragPos.Y)

            If nDrag.X < Me.ClientRectangle.Left Then nDrag.X = Me.ClientRectangle.Left
            If nDrag.X + lblMove8.Width > Me.ClientRectangle.Right Then nDrag.X = Me.ClientRectangle.Right - lblMove8.Width
            If nDrag.Y < Me.ClientRectangle.Top Then nDrag.Y = Me.ClientRectangle.Top
            If nDrag.Y + lblMove8.Height > Me.ClientRectangle.Bottom Then nDrag.Y = Me.ClientRectangle.Bottom - lblMove8.Height

            ' The target is evaluated for the clamped position, before lblMove8 is moved.
            CheckInPos(nDrag.X, nDrag.Y)

            If inFieldIdx > 0 Then
                lblMove8.BackColor = Drawing.Color.Green
            Else
                lblMove8.BackColor = Drawing.Color.Orange
            End If
            lblMousePos.Text = nDrag.X & "/" & nDrag.Y & "/" & inFieldIdx

            lblMove8.Location = nDrag

        End If

    End Sub

    Private Sub lblMove8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp

        With lblMove8
            ' Row 8 of aMovePos is lblMove8's home position.
            .Top = aMovePos(8, 0)
            .Left = aMovePos(8, 1)
        End With

        SetBackColors2Orig()

        ' Copies lblMove8's text into the box for the field found on the last move, if any.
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

    End Sub

    ''' <summary>
    ''' Each caption is built from a German and an English text passed to lang. The listed controls
    ''' go through langctl, and the window title is additionally passed through
    ''' modAPPLICATION.ShowTitle.
    ''' </summary>
    Private Sub InitLanguage()
        ' Language
        Me.Text = modAPPLICATION.ShowTitle(lang("Zielerfassung 1/2 Finale", "Finish Registration 1/2 Final Runs"))
        lblTitle.Text = lang("1/2 Finale Zielerfassung", "1/2 Final Run Finish Registration")
        langctl(btnGotoStartlistsF1)
        langctl(grpManFinish)
        langctl(lblRider)
        langctl(lblremark)
        lblFinal.Text = lang("1/2 Finale", "1/2 Finals")
    End Sub

End Class
