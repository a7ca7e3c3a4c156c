' Lets the user drag four tag labels, lblMove5 to lblMove8, around the form and drop their text
' into one of the eight txtMan boxes, and also sets which remark buttons show. Each label follows
' the same cycle. MouseDown clears inFieldIdx and records the start point. Each MouseMove with the
' left button held moves the label within the client area and calls CheckInPos for the new spot.
' MouseUp sends the label back to its home in aMovePos and copies its text to the box numbered by
' inFieldIdx. The fields inFieldIdx, nStartPos and nDragPos are shared by all four labels, so one
' drag at a time is tracked, and its MouseDown must run before its moves for the offsets to be
' right.
Partial Public Class frmRESULTSMOTOS
    Inherits System.Windows.Forms.Form

    '' # for Drag & Drop

    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        ' Clearing the index first means that a click without movement, or a press with another
        ' button, leaves 0, so MouseUp copies nothing.
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            ' Both points are kept. The label's Location is in form client coordinates, while the
            ' press point is turned into screen coordinates so later moves are measured in one
            ' frame even though the label shifts under the cursor.
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMouse As Point = lblMove5.PointToScreen(New Point(e.X, e.Y))
            ' The new position is the start location plus how far the cursor has moved on screen
            ' since MouseDown. Example: start (100,50), press at screen (400,300) and cursor now
            ' at (430,290) give (130,40).
            Dim nNewPos As Point = New Point(nStartPos.X + nMouse.X - nDragPos.X, nStartPos.Y + nMouse.Y - nDragPos.Y)
            '' check boundary of the parent client area
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            ' The right and bottom edges are tested against the far side of the label. With a
            ' client width of 600 and a label 80 wide, an X of 530 is pulled back to 520 so the
            ' whole label stays visible.
            If (nNewPos.X + lblMove5.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove5.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove5.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove5.Height
            End If
            ' The hit test uses the new position computed above, before Location is updated below.
            CheckInPos(nNewPos.X, nNewPos.Y)
            ' Green marks a spot over a field and orange anywhere else, following inFieldIdx as it
            ' stands right after CheckInPos.
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If
            ' Readout of position and index, for example "130/40/0" for the move traced above when
            ' no field is hit.
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            '' set shape location to new location
            lblMove5.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' MouseUp does not check e.Button. Since MouseDown has reset inFieldIdx, a click with another
    ''' button only puts the label back home.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp
        With lblMove5
            ' The label snaps back to its stored home whether or not it was dropped on a field.
            ' Row 5 of aMovePos holds its top in column 0 and its left in column 1.
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With
        SetBackColors2Orig()

        ' inFieldIdx keeps the value from the last MouseMove of this drag, or 0 if there was none. Only indexes 1 to 8 copy the tag
        ' text into a box.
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

    ''' <summary>
    ''' Same as lblMove5_MouseDown. It overwrites the shared fields, so starting this drag discards
    ''' whatever another label left in them.
    ''' </summary>
    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove6.Location
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same clamping and hit test as lblMove5, using lblMove6's own width and height for the right
    ''' and bottom limits.
    ''' </summary>
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMouse As Point = lblMove6.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As Point = New Point(nStartPos.X + nMouse.X - nDragPos.X, nStartPos.Y + nMouse.Y - nDragPos.Y)
            '' check boundary of the parent client area
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove6.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove6.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove6.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            End If
            ' Tests the new position, as lblMove5 does.
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx

            '' set shape location to new location
            lblMove6.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Returns the label to row 6 of aMovePos and copies its text into the box picked by
    ''' inFieldIdx, in the same way as lblMove5.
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
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove6.Text
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of lblMove7 using the same shared start and offset fields.
    ''' </summary>
    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Moves lblMove7 by the cursor offset, clamped with its own size, then colours it by
    ''' inFieldIdx.
    ''' </summary>
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMouse As Point = lblMove7.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As Point = New Point(nStartPos.X + nMouse.X - nDragPos.X, nStartPos.Y + nMouse.Y - nDragPos.Y)
            '' check boundary of the parent client area
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove7.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove7.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove7.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove7.Height
            End If
            ' Tests the new position, as lblMove5 does.
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            '' set shape location to new location
            lblMove7.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Sends lblMove7 home to row 7 of aMovePos, then copies its text to the matching txtMan box.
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
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove7.Text
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of lblMove8; the index is cleared here too, so a stale value from an earlier
    ''' drag cannot reach MouseUp.
    ''' </summary>
    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Moves lblMove8 within the client area and reports the hit index, as the other three labels
    ''' do.
    ''' </summary>
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim nMouse As Point = lblMove8.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As Point = New Point(nStartPos.X + nMouse.X - nDragPos.X, nStartPos.Y + nMouse.Y - nDragPos.Y)
            '' check boundary of the parent client area
            If (nNewPos.X < Me.ClientRectangle.Left) Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove8.Width > Me.ClientRectangle.Right) Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove8.Width
            End If
            If (nNewPos.Y < Me.ClientRectangle.Top) Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove8.Height > Me.ClientRectangle.Bottom) Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove8.Height
            End If
            ' Tests the new position, as lblMove5 does.
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            '' set shape location to new location
            lblMove8.Location = nNewPos
        End If
    End Sub
    ''' <summary>
    ''' Sends lblMove8 home to row 8 of aMovePos and copies its text to the matching box.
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
        If inFieldIdx = 8 Then
            txtMan8.Text = lblMove8.Text
        End If
    End Sub

    ''' <summary>
    ''' Shows remark buttons by moto: 1 shows btnCR only, 2 shows btnCR and btnDNS, and 3 shows
    ''' btnDNS only. btnREV is hidden in all three cases. Any other value matches no test and leaves
    ''' the buttons as they were.
    ''' </summary>
    Private Sub ShowRemarks(ByVal moto As Integer)
        ' With On Error Resume Next, an error while setting a button's visibility skips to the
        ' next statement instead of being raised to the caller.
        On Error Resume Next
        If moto = 1 Then
            btnCR.Visible = True
            btnDNS.Visible = False
            btnREV.Visible = False
        End If
        If moto = 2 Then
            btnCR.Visible = True
            btnDNS.Visible = True
            btnREV.Visible = False
        End If
        If moto = 3 Then
            btnCR.Visible = False
            btnDNS.Visible = True
            btnREV.Visible = False
        End If
    End Sub
End Class
