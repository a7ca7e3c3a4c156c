Partial Public Class frmRESULTSFIN2
    Inherits System.Windows.Forms.Form

    ' ======================
    ' TIMINGSYSTEM
    ' Declarations -----------------------------------------------------------------

#Region "Man5"


    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp

        With lblMove5
            ' Column 0 of aMovePos is Top and column 1 is Left. Row 5 must be filled before the
            ' mouse is released, or the index fails.
            .Top = aMovePos(5, 0) ' Move Position Top
            .Left = aMovePos(5, 1) ' Move Position Left
        End With

        SetBackColors2Orig()
        ' inFieldIdx keeps the value from the last MouseMove. Only 1 to 8 writes the name, and any
        ' other value, including 0, leaves all place fields unchanged.
        If inFieldIdx = 1 Then txtMan1.Text = lblMove5.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove5.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove5.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove5.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove5.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove5.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove5.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove5.Text

    End Sub

#End Region

#Region "Man6"

    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown

        inFieldIdx = 0
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The start point is taken only for the left button, matching the left-button test in
            ' MouseMove, so other buttons never start a drag.
            nStartPos = lblMove6.Location ' get form/contro location
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y)) 'get screen coordinates
        End If

    End Sub


    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove

        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            Dim pos = lblMove6.PointToScreen((New Point(e.X, e.Y)))

            ' The new place is the label's start location plus how far the mouse has moved on
            ' screen. For example, start (100,50), pressed at screen (400,300) and now at
            ' (430,290) gives (130,40). Screen coordinates are used because e.X and e.Y are
            ' relative to the label, which itself moves during the drag.
            Dim newPoint As Point = New Point(nStartPos.X + pos.X - nDragPos.X,
                                              nStartPos.Y + pos.Y - nDragPos.Y)

            ' keep new position within the display
            If newPoint.X < Me.ClientRectangle.Left Then
                newPoint.X = Me.ClientRectangle.Left
            End If
            ' keep new position in display width
            If (newPoint.X + lblMove6.Width) > Me.ClientRectangle.Right Then
                ' The right-edge check runs after the left-edge check. If the label is wider than
                ' the client area, this one wins and X can become negative.
                newPoint.X = Me.ClientRectangle.Right - lblMove6.Width
            End If
            ' keep position further than top
            If newPoint.Y < Me.ClientRectangle.Top Then
                newPoint.Y = Me.ClientRectangle.Top
            End If
            ' keep within bottom
            If (newPoint.Y + lblMove6.Height) > Me.ClientRectangle.Bottom Then
                newPoint.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            End If

            ' This tests newPoint, the position the label is moved to at the end of this handler.
            ' So inFieldIdx and the drag colour follow the position shown after this move event.
            CheckInPos(newPoint.X, newPoint.Y) ' Check In Position

            ' Drag Color
            If inFieldIdx > 0 Then
                ' Green shows that releasing here would fill a place, and orange that it would
                ' fill nothing.
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If

            ' Shows X/Y/place index while dragging.
            lblMousePos.Text = newPoint.X & "/" & newPoint.Y & "/" & inFieldIdx

            lblMove6.Location = newPoint 'set the new location
        End If
    End Sub


    Private Sub lblMove6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp
        With lblMove6
            ' The label always returns to its home position on release, wherever it was dropped.
            ' Column 0 of aMovePos is Top and column 1 is Left, so row 6 must be filled before
            ' this runs.
            .Top = aMovePos(6, 0) ' Move Position Top
            .Left = aMovePos(6, 1) ' Move Position Left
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

    End Sub

#End Region

#Region "Man7"


    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        inFieldIdx = 0
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' keep label original location
            nStartPos = lblMove7.Location

            ' create new point from mouse location to get screen coordinates
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If

    End Sub


    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' create new point of current mouse position, and check if width or height has left form client area
            Dim myOwntrack = lblMove7.PointToScreen(New Point(e.X, e.Y))


            ' Same drag formula as lblMove6: start location plus the mouse movement in screen
            ' coordinates.
            Dim newPoint As Point = New Point(nStartPos.X + myOwntrack.X - nDragPos.X,
                                              nStartPos.Y + myOwntrack.Y - nDragPos.Y)

            ' keep new position within the display
            If newPoint.X < Me.ClientRectangle.Left Then
                newPoint.X = Me.ClientRectangle.Left
            End If
            ' keep new position in display width
            If (newPoint.X + lblMove7.Width) > Me.ClientRectangle.Right Then
                newPoint.X = Me.ClientRectangle.Right - lblMove7.Width
            End If
            ' keep position further than top
            If newPoint.Y < Me.ClientRectangle.Top Then
                newPoint.Y = Me.ClientRectangle.Top
            End If
            ' keep within bottom
            If (newPoint.Y + lblMove7.Height) > Me.ClientRectangle.Bottom Then
                newPoint.Y = Me.ClientRectangle.Bottom - lblMove7.Height
            End If

            ' Check In Position
            CheckInPos(newPoint.X, newPoint.Y)

            ' Drag Color
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If

            lblMousePos.Text = newPoint.X & "/" & newPoint.Y & "/" & inFieldIdx

            lblMove7.Location = newPoint 'set the new location
        End If
    End Sub

    Private Sub lblMove7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp
        With lblMove7
            ' Same snap-back as lblMove6, using row 7 of aMovePos.
            .Top = aMovePos(7, 0) ' Move Position Top
            .Left = aMovePos(7, 1) ' Move Position Left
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
    End Sub

#End Region

#Region "Man8"

    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        inFieldIdx = 0
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' keep label original location
            nStartPos = lblMove8.Location

            ' create new point from mouse location to get screen coordinates
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub


    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' create new point of current mouse position, and check if width or height has left form client area
            Dim myOwntrack = lblMove8.PointToScreen(New Point(e.X, e.Y))


            ' Same drag formula as lblMove6: start location plus the mouse movement in screen
            ' coordinates.
            Dim newPoint As Point = New Point(nStartPos.X + myOwntrack.X - nDragPos.X,
                                              nStartPos.Y + myOwntrack.Y - nDragPos.Y)

            ' keep new position within the display
            If newPoint.X < Me.ClientRectangle.Left Then
                newPoint.X = Me.ClientRectangle.Left
            End If
            ' keep new position in display width
            If (newPoint.X + lblMove8.Width) > Me.ClientRectangle.Right Then
                newPoint.X = Me.ClientRectangle.Right - lblMove8.Width
            End If
            ' keep position further than top
            If newPoint.Y < Me.ClientRectangle.Top Then
                newPoint.Y = Me.ClientRectangle.Top
            End If
            ' keep within bottom
            If (newPoint.Y + lblMove8.Height) > Me.ClientRectangle.Bottom Then
                newPoint.Y = Me.ClientRectangle.Bottom - lblMove8.Height
            End If

            ' Check In Position
            CheckInPos(newPoint.X, newPoint.Y)

            ' Drag Color
            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If

            lblMousePos.Text = newPoint.X & "/" & newPoint.Y & "/" & inFieldIdx

            lblMove8.Location = newPoint 'set the new location
        End If
    End Sub
    Private Sub lblMove8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp

        With lblMove8
            ' Same snap-back as lblMove6, using row 8 of aMovePos.
            .Top = aMovePos(8, 0) ' Move Position Top
            .Left = aMovePos(8, 1) ' Move Position Left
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

    End Sub

#End Region

    ''' <summary>
    ''' lang takes the German caption first and the English one second. Controls passed to langctl
    ''' get their captions from it instead.
    ''' </summary>
    Private Sub InitLanguage()
        ' The window caption goes through ShowTitle, while lblTitle gets the plain text.
        Text = modAPPLICATION.ShowTitle(lang("Zielerfassung 1/2 Finale", "Finish Registration 1/2 Final Runs"))
        lblTitle.Text = lang("1/2 Finale Zielerfassung", "1/2 Final Run Finish Registration")
        langctl(btnGotoStartlistsF1)
        langctl(grpManFinish)
        langctl(lblRider)
        langctl(lblremark)
        lblFinal.Text = lang("1/2 Finale", "1/2 Finals")
    End Sub

End Class
