' Lets the user drag the labels lblMove3 to lblMove8 around the form and drop one onto one of
' eight fields, which copies the label's text into the matching box from txtMan1 to txtMan8. A
' drag runs in three steps: a MouseDown handler stores the label's location in nStartPos and the
' screen grab point in nDragPos and clears inFieldIdx. Each left-button MouseMove then moves the
' label by the mouse offset, keeps it inside the client area, calls CheckInPos and colours the
' label green or orange from inFieldIdx. MouseUp puts the label back at its home spot from
' aMovePos and uses inFieldIdx to choose the box. nStartPos, nDragPos and inFieldIdx are shared by
' every label, so they describe one drag at a time.
Partial Public Class frmRESULTSFIN1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only while the left button is held, and relies on nStartPos and nDragPos already
    ''' holding this drag's start location and grab point.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X and e.Y are relative to the label, which itself moves during the drag, so the
            ' point is turned into screen coordinates to get an offset that does not drift as the
            ' label follows the mouse.
            Dim nMousePos As Point = lblMove3.PointToScreen(New Point(e.X, e.Y))
            ' The new location is the start location plus how far the mouse has moved on screen.
            ' Example: nStartPos (100, 50), nDragPos (400, 300) and the mouse now at (430, 280)
            ' give (130, 30).
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            ' Clamps so the whole label stays inside the client area. The right-edge test runs
            ' after the left-edge one, so a label wider than the client area ends up right-aligned
            ' and X can fall below Left.
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            ' Example: client right 500, label width 80 and nNewPos.X 450 give 530, past the edge,
            ' so X becomes 420 and the label's right side touches the edge.
            If (nNewPos.X + lblMove3.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove3.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            ' Same pattern as the horizontal pair: the bottom test runs after the top one, so a
            ' label taller than the client area ends up bottom-aligned.
            If (nNewPos.Y + lblMove3.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove3.Height
            End If
            ' The hit test uses the new position nNewPos, so the colour and the drop place follow
            ' where the tag is drawn.
            CheckInPos(nNewPos.X, nNewPos.Y)
            ' inFieldIdx is read as CheckInPos leaves it. Any value above zero turns the label
            ' green, and zero or below leaves it orange.
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            ' Shows the clamped position and the current field index as "x/y/index", for example
            ' "130/30/2" for the position above while it is over field 2.
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove3.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Fires for any mouse button. The drop target is inFieldIdx as the last MouseMove or MouseDown
    ''' left it, and a value outside 1 to 8, such as 0, copies nothing.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        ' The label always snaps back to its home spot, row 3 of aMovePos with column 0 as Top and
        ' column 1 as Left, whether or not it was dropped on a field. Only its text is carried
        ' over.
        With lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With
        SetBackColors2Orig()
        ' At most one of these eight tests matches. Dropping onto a box replaces the text already
        ' in it, and when two labels are dropped on the same field, the later label's text stays.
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
    ''' Starts a drag of lblMove4 by storing the values that this label's MouseMove and MouseUp
    ''' handlers read.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        ' Cleared for every button, so a click with no left-button move, or a right-button drag,
        ' ends with inFieldIdx at 0 and MouseUp copies nothing.
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove4.Location
            ' nStartPos is in the form's client coordinates and nDragPos is in screen coordinates.
            ' Only the difference between two screen points is ever added to nStartPos, so the two
            ' systems stay consistent.
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as lblMove3's move handler: a screen-space offset from nDragPos is added to
    ''' nStartPos, the result is clamped to the client area, then hit tested and coloured.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nMousePos As Point = lblMove4.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove4.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove4.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove4.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove4.Height
            End If
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove4.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove4 back to its home from row 4 of aMovePos, then copies its text into the txtMan
    ''' box chosen by inFieldIdx. An index of 0 leaves every box unchanged.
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
    ''' The shared nStartPos, nDragPos and inFieldIdx are overwritten on each MouseDown, whichever
    ''' label it comes from.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' e.Button is checked on every move, so passing over the label without the left button pressed
    ''' neither moves nor recolours it.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nMousePos As Point = lblMove5.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove5.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove5.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove5.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove5.Height
            End If
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove5.BackColor = Color.Green
            Else
                lblMove5.BackColor = Color.Orange
            End If
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove5.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' The home position comes from row 5 of aMovePos. The row number has to match the label
    ''' number, or the label would snap to another label's spot.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp
        With lblMove5
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With
        SetBackColors2Orig()
        If inFieldIdx = 1 Then txtMan1.Text = lblMove5.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove5.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove5.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove5.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove5.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove5.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove5.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove5.Text
    End Sub

    ''' <summary>
    ''' Drag start for lblMove6, the same as for the other labels.
    ''' </summary>
    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove6.Location
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' The clamp uses the label's own Width and Height, so labels of different sizes each stay
    ''' fully inside the client area.
    ''' </summary>
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nMousePos As Point = lblMove6.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove6.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove6.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove6.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove6.Height
            End If
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove6.BackColor = Color.Green
            Else
                lblMove6.BackColor = Color.Orange
            End If
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove6.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Drop for lblMove6: it snaps back using aMovePos row 6, then copies its text only if
    ''' inFieldIdx is 1 to 8.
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
    End Sub

    ''' <summary>
    ''' Drag start for lblMove7. Only a left press records nStartPos and nDragPos, but inFieldIdx is
    ''' cleared for any button.
    ''' </summary>
    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Move handler for lblMove7. The label's Location is set only after the hit test and
    ''' colouring.
    ''' </summary>
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nMousePos As Point = lblMove7.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove7.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove7.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove7.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove7.Height
            End If
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove7.BackColor = Color.Green
            Else
                lblMove7.BackColor = Color.Orange
            End If
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove7.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Drop for lblMove7, with its home in aMovePos row 7. The label returns home before any text
    ''' is copied.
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
    End Sub

    ''' <summary>
    ''' Drag start for lblMove8, the last of the draggable labels, with the same shared state as the
    ''' others.
    ''' </summary>
    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Move handler for lblMove8. The clamp and hit test match the other labels, so all of them
    ''' share one field layout through CheckInPos.
    ''' </summary>
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim nMousePos As Point = lblMove8.PointToScreen(New Point(e.X, e.Y))
            Dim nNewPos As New Point(nStartPos.X + nMousePos.X - nDragPos.X, nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < Me.ClientRectangle.Left Then
                nNewPos.X = Me.ClientRectangle.Left
            End If
            If (nNewPos.X + lblMove8.Width) > Me.ClientRectangle.Right Then
                nNewPos.X = Me.ClientRectangle.Right - lblMove8.Width
            End If
            If nNewPos.Y < Me.ClientRectangle.Top Then
                nNewPos.Y = Me.ClientRectangle.Top
            End If
            If (nNewPos.Y + lblMove8.Height) > Me.ClientRectangle.Bottom Then
                nNewPos.Y = Me.ClientRectangle.Bottom - lblMove8.Height
            End If
            CheckInPos(nNewPos.X, nNewPos.Y)
            If inFieldIdx > 0 Then
                lblMove8.BackColor = Color.Green
            Else
                lblMove8.BackColor = Color.Orange
            End If
            lblMousePos.Text = CStr(nNewPos.X) & "/" & CStr(nNewPos.Y) & "/" & CStr(inFieldIdx)
            lblMove8.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Drop for lblMove8, with its home in aMovePos row 8. Its text goes to the txtMan box whose
    ''' number equals inFieldIdx.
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
    End Sub

End Class
