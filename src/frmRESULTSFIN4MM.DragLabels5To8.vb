Partial Public Class frmRESULTSFIN4MM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tag snaps back to its home before its name is written, so it never stays where it was
    ''' dropped.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp
        With lblMove5
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With
        SetBackColors2Orig()
        ' inFieldIdx is reset after the box is filled, so a release with no move since the last
        ' drag fills no box.
        If inFieldIdx = 1 Then txtMan1.Text = lblMove5.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove5.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove5.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove5.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove5.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove5.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove5.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove5.Text
        inFieldIdx = 0
    End Sub

    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 1) MouseDown occurs, store Start location and Drag point (screen coordinates)
            nStartPos = lblMove6.Location
            ' Kept in screen coordinates because e.X and e.Y are relative to the label, which
            ' moves under the cursor; screen points give a stable offset. For start Location
            ' (100,50), a press at screen (400,300) and the cursor now at (430,310), the new
            ' location is (130,60).
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 2) Store new location in "newpoint" variable (screen coordinates)
            Dim ptNow As Point = lblMove6.PointToScreen(New Point(e.X, e.Y))
            ' 3) Add the difference between nowpos and nowdrag to obtain new location
            Dim ptNew As New Point(nStartPos.X + ptNow.X - nDragPos.X, nStartPos.Y + ptNow.Y - nDragPos.Y)
            ' 4) Perform check-boundaries calculation using the Controls Left, Top, Width, and Height.
            If ptNew.X < Me.ClientRectangle.Left Then ptNew.X = Me.ClientRectangle.Left
            ' Keeps the whole tag inside the client area. With a right edge of 800 and a width of
            ' 120, an X of 750 becomes 680. If the tag is wider than the area, this clamp runs
            ' after the left one and X goes negative.
            If ptNew.X + lblMove6.Width > Me.ClientRectangle.Right Then ptNew.X = Me.ClientRectangle.Right - lblMove6.Width
            If ptNew.Y < Me.ClientRectangle.Top Then ptNew.Y = Me.ClientRectangle.Top
            If ptNew.Y + lblMove6.Height > Me.ClientRectangle.Bottom Then ptNew.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            ' The test uses the new clamped position ptNew, which is applied to the tag only
            ' at the end. The colour below reads inFieldIdx right after this call.
            CheckInPos(ptNew.X, ptNew.Y)
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If
            ' Shows the clamped position and box index as X/Y/index.
            lblMousePos.Text = ptNew.X & "/" & ptNew.Y & "/" & inFieldIdx
            lblMove6.Location = ptNew

        End If
    End Sub
    ''' <summary>
    ''' Same release steps as lblMove5, with the home position taken from row 6.
    ''' </summary>
    Private Sub lblMove6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp
        With lblMove6
            .Top = aMovePos(6, 0)
            .Left = aMovePos(6, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove6.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove6.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove6.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove6.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove6.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove6.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove6.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove6.Text
        inFieldIdx = 0
    End Sub

    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 1) MouseDown occurs, store Start location and Drag point (screen coordinates)
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 2) Store new location in "newpoint" variable (screen coordinates)
            Dim ptNow As Point = lblMove7.PointToScreen(New Point(e.X, e.Y))
            ' 3) Add the difference between nowpos and nowdrag to obtain new location
            Dim ptNew As New Point(nStartPos.X + ptNow.X - nDragPos.X, nStartPos.Y + ptNow.Y - nDragPos.Y)
            ' 4) Perform check-boundaries calculation using the Controls Left, Top, Width, and Height.
            If ptNew.X < Me.ClientRectangle.Left Then ptNew.X = Me.ClientRectangle.Left
            If ptNew.X + lblMove7.Width > Me.ClientRectangle.Right Then ptNew.X = Me.ClientRectangle.Right - lblMove7.Width
            If ptNew.Y < Me.ClientRectangle.Top Then ptNew.Y = Me.ClientRectangle.Top
            If ptNew.Y + lblMove7.Height > Me.ClientRectangle.Bottom Then ptNew.Y = Me.ClientRectangle.Bottom - lblMove7.Height
            ' As for lblMove6, the test uses the new clamped position.
            CheckInPos(ptNew.X, ptNew.Y)
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If
            lblMousePos.Text = ptNew.X & "/" & ptNew.Y & "/" & inFieldIdx
            lblMove7.Location = ptNew
        End If
    End Sub
    ''' <summary>
    ''' Same release steps as lblMove5, with the home position taken from row 7.
    ''' </summary>
    Private Sub lblMove7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp
        With lblMove7
            .Top = aMovePos(7, 0)
            .Left = aMovePos(7, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove7.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove7.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove7.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove7.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove7.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove7.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove7.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove7.Text
        inFieldIdx = 0
    End Sub

    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 1) MouseDown occurs, store Start location and Drag point (screen coordinates)
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 2) Store new location in "newpoint" variable (screen coordinates)
            Dim ptNow As Point = lblMove8.PointToScreen(New Point(e.X, e.Y))
            ' 3) Add the difference between nowpos and nowdrag to obtain new location
            Dim ptNew As New Point(nStartPos.X + ptNow.X - nDragPos.X, nStartPos.Y + ptNow.Y - nDragPos.Y)
            ' 4) Perform check-boundaries calculation using the Controls Left, Top, Width, and Height.
            If ptNew.X < Me.ClientRectangle.Left Then ptNew.X = Me.ClientRectangle.Left
            If ptNew.X + lblMove8.Width > Me.ClientRectangle.Right Then ptNew.X = Me.ClientRectangle.Right - lblMove8.Width
            If ptNew.Y < Me.ClientRectangle.Top Then ptNew.Y = Me.ClientRectangle.Top
            If ptNew.Y + lblMove8.Height > Me.ClientRectangle.Bottom Then ptNew.Y = Me.ClientRectangle.Bottom - lblMove8.Height
            ' As for lblMove6, the test uses the new clamped position.
            CheckInPos(ptNew.X, ptNew.Y)
            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If
            lblMousePos.Text = ptNew.X & "/" & ptNew.Y & "/" & inFieldIdx
            lblMove8.Location = ptNew

        End If
    End Sub
    ''' <summary>
    ''' Same release steps as lblMove5, with the home position taken from row 8.
    ''' </summary>
    Private Sub lblMove8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp
        With lblMove8
            .Top = aMovePos(8, 0)
            .Left = aMovePos(8, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove8.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove8.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove8.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove8.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove8.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove8.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove8.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove8.Text
        inFieldIdx = 0
    End Sub
End Class
