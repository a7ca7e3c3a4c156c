' Lets the user drag tag labels 3 through 8 and drop one onto one of eight manual text fields,
' which copies the label's text into that field. Each label follows the same three-step cycle.
' MouseDown records where the label and the cursor started. MouseMove moves the label with the
' cursor, kept inside the client area, and colours it green over a field and orange elsewhere.
' MouseUp returns the label to its home spot and fills the field last hit. All labels share
' nStartPos, nDragPos and inFieldIdx, so only one drag can be in progress at a time. MouseUp
' depends on the inFieldIdx value left by the last MouseMove.
Partial Public Class frmRESULTSFIN1MM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends a drag of tag 3. The label is returned to its home spot instead of staying where it was
    ''' dropped. Only the text travels, into the field whose number the drag left in inFieldIdx.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp

        ' Row 3 of aMovePos holds this label's home position: column 0 is read as Top and column 1
        ' as Left, so the Y value comes first.
        With lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With

        ' Drag colouring is undone before the copy. The copy itself does not depend on the
        ' colours.
        SetBackColors2Orig()
        ' At most one of these tests can match, because they compare the same value. An inFieldIdx
        ' of 0, or any value outside 1 to 8, leaves every field unchanged and only snaps the label
        ' home.
        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove3.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove3.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove3.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove3.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove3.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove3.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove3.Text
        End If
        ' A press and release with no left-button movement in between copies nothing. MouseDown
        ' set inFieldIdx to 0 and no MouseMove changed it.
        If inFieldIdx = 8 Then txtMan8.Text = lblMove3.Text

    End Sub

    ''' <summary>
    ''' Starts a drag of tag 4. Any button clears the shared hit index, so a release without a later
    ''' left-button move drops nothing.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        inFieldIdx = 0

        ' Positions are captured only for the left button. Only left-button moves use them, so a
        ' right press leaves the last drag's values untouched but unused.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = Me.lblMove4.Location
            ' The press point is stored in screen coordinates. Later cursor positions are also
            ' converted to screen coordinates, so the offset stays correct even though the label
            ' itself moves under the cursor.
            nDragPos = Me.lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    ''' <summary>
    ''' Repositions tag 4 on every move event while the left button is held. Movement with no button
    ''' pressed is ignored.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim nCursorPos As Point = Me.lblMove4.PointToScreen(New Point(e.X, e.Y))
            ' New position = start location + cursor travel since the press. Example: label at
            ' (40,60), pressed at screen (500,300), cursor now at (530,320) gives (40+30, 60+20) =
            ' (70,80).
            Dim nNewPos As New Point(nStartPos.X + nCursorPos.X - nDragPos.X, nStartPos.Y + nCursorPos.Y - nDragPos.Y)
            ' The four clamps keep the whole label inside the client rectangle. Example: Right
            ' 600, width 100, computed X 550 becomes 600-100 = 500. Left and Top are applied
            ' before Right and Bottom, so if the label is larger than the client area, the Right
            ' and Bottom clamps win.
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + Me.lblMove4.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - Me.lblMove4.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + Me.lblMove4.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - Me.lblMove4.Height
            End If

            ' The hit test gets the new position nNewPos, before it is applied below. It judges
            ' the tag's top-left corner, not the cursor.
            CheckInPos(nNewPos.X, nNewPos.Y)
            ' inFieldIdx is read right after CheckInPos, and that value decides the colour. The
            ' same value is what MouseUp later uses to pick the field.
            If inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If


            ' Shows position and hit index as X/Y/index, for example 70/80/3 when over field 3.
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            ' The label is moved only after the hit test and colour change, so the visible label
            ' and its colour match the position just tested.
            Me.lblMove4.Location = nNewPos

        End If

    End Sub

    ''' <summary>
    ''' Ends a drag of tag 4 the same way as tag 3. Row 4 of aMovePos gives the home Top and Left,
    ''' and inFieldIdx picks the field.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp

        With lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With

        ' Colours must be restored here because MouseMove leaves the last green or orange on the
        ' label.
        SetBackColors2Orig()
        If inFieldIdx = 1 Then
            txtMan1.Text = lblMove4.Text
        End If
        If inFieldIdx = 2 Then
            txtMan2.Text = lblMove4.Text
        End If
        If inFieldIdx = 3 Then
            txtMan3.Text = lblMove4.Text
        End If
        If inFieldIdx = 4 Then
            txtMan4.Text = lblMove4.Text
        End If
        If inFieldIdx = 5 Then
            txtMan5.Text = lblMove4.Text
        End If
        If inFieldIdx = 6 Then
            txtMan6.Text = lblMove4.Text
        End If
        If inFieldIdx = 7 Then
            txtMan7.Text = lblMove4.Text
        End If
        If inFieldIdx = 8 Then txtMan8.Text = lblMove4.Text

    End Sub

    ''' <summary>
    ''' Starts a drag of tag 5 by clearing the shared hit index and, for the left button, storing
    ''' the label's location and the screen press point.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = Me.lblMove5.Location
            nDragPos = Me.lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    ''' <summary>
    ''' Same move steps as tag 4: offset from the press, clamp to the client area, then hit test on
    ''' the new position.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim nCursorPos As Point = Me.lblMove5.PointToScreen(New Point(e.X, e.Y))
            ' With the clamping below, a label dragged past an edge stays against that edge
            ' instead of leaving the form, while the cursor goes on.
            Dim nNewPos As New Point(nStartPos.X + nCursorPos.X - nDragPos.X, nStartPos.Y + nCursorPos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + Me.lblMove5.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - Me.lblMove5.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + Me.lblMove5.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - Me.lblMove5.Height
            End If

            ' Unlike the label position, the result here is not clamped again. Whatever CheckInPos
            ' leaves in inFieldIdx is what the release will use.
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If


            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            Me.lblMove5.Location = nNewPos

        End If

    End Sub

    ''' <summary>
    ''' Ends a drag of tag 5. Row 5 of aMovePos gives the home position.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp

        With lblMove5
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With

        ' A release with inFieldIdx between 1 and 8 overwrites that field's existing text with
        ' this label's text.
        SetBackColors2Orig()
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
        If inFieldIdx = 8 Then txtMan8.Text = lblMove5.Text

    End Sub

    ''' <summary>
    ''' Starts a drag of tag 6. The steps match the other MouseDown handlers, so the shared state is
    ''' overwritten by whichever label was pressed last.
    ''' </summary>
    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = Me.lblMove6.Location
            nDragPos = Me.lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    ''' <summary>
    ''' Moves tag 6 using the offset-and-clamp steps used for tag 4, then hit-tests the clamped
    ''' top-left corner.
    ''' </summary>
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim nCursorPos As Point = Me.lblMove6.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nCursorPos.X - nDragPos.X, nStartPos.Y + nCursorPos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + Me.lblMove6.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - Me.lblMove6.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + Me.lblMove6.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - Me.lblMove6.Height
            End If

            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If

            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            Me.lblMove6.Location = nNewPos

        End If

    End Sub

    ''' <summary>
    ''' Ends a drag of tag 6. Row 6 of aMovePos gives the home position, and the field number comes
    ''' from the last move.
    ''' </summary>
    Private Sub lblMove6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp

        With lblMove6
            .Top = aMovePos(6, 0)
            .Left = aMovePos(6, 1)
        End With

        SetBackColors2Orig()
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
        If inFieldIdx = 8 Then txtMan8.Text = lblMove6.Text

    End Sub

    ''' <summary>
    ''' Starts a drag of tag 7 by clearing inFieldIdx and recording the start location and screen
    ''' press point.
    ''' </summary>
    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = Me.lblMove7.Location
            nDragPos = Me.lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub

    ''' <summary>
    ''' Moves tag 7. A field counts as hit based on the label's clamped top-left corner, so a label
    ''' held against an edge is tested at that edge.
    ''' </summary>
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim nCursorPos As Point = Me.lblMove7.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nCursorPos.X - nDragPos.X, nStartPos.Y + nCursorPos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + Me.lblMove7.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - Me.lblMove7.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + Me.lblMove7.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - Me.lblMove7.Height
            End If

            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If

            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            Me.lblMove7.Location = nNewPos

        End If
    End Sub

    ''' <summary>
    ''' Ends a drag of tag 7. Row 7 of aMovePos gives the home position.
    ''' </summary>
    Private Sub lblMove7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp

        With lblMove7
            .Top = aMovePos(7, 0)
            .Left = aMovePos(7, 1)
        End With

        SetBackColors2Orig()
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
        If inFieldIdx = 8 Then txtMan8.Text = lblMove7.Text

    End Sub

    ''' <summary>
    ''' Starts a drag of tag 8, the last of the draggable labels handled here.
    ''' </summary>
    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        inFieldIdx = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then

            nStartPos = Me.lblMove8.Location
            nDragPos = Me.lblMove8.PointToScreen(New Point(e.X, e.Y))

        End If

    End Sub

    ''' <summary>
    ''' Moves tag 8 with the same offset, clamp, hit test, colour and apply order as the other
    ''' labels.
    ''' </summary>
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim nCursorPos As Point = Me.lblMove8.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nCursorPos.X - nDragPos.X, nStartPos.Y + nCursorPos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If nNewPos.X + Me.lblMove8.Width > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - Me.lblMove8.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If nNewPos.Y + Me.lblMove8.Height > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - Me.lblMove8.Height
            End If

            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If

            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            Me.lblMove8.Location = nNewPos

        End If

    End Sub

    ''' <summary>
    ''' Ends a drag of tag 8. Row 8 of aMovePos gives the home position, and inFieldIdx picks one of
    ''' txtMan1 to txtMan8.
    ''' </summary>
    Private Sub lblMove8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp

        With lblMove8
            .Top = aMovePos(8, 0)
            .Left = aMovePos(8, 1)
        End With

        SetBackColors2Orig()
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
        ' Because the label snaps home each time, the same tag can be dragged again to fill
        ' several fields one after another.
        If inFieldIdx = 8 Then txtMan8.Text = lblMove8.Text

    End Sub

End Class
