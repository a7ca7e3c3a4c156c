' Lets the user check and fill in eight result boxes (txtMan1–txtMan8), either by checking typed
' start numbers or by dragging the orange lblMove labels onto the boxes. InitMove must run before
' any drag: it records every label's home rectangle in aMovePos and every box's rectangle in
' aResultPos, and loads each label with a start number taken from its rider label. A drag runs
' through the label's MouseDown, MouseMove and MouseUp handlers. Those handlers share the form
' fields nStartPos, nDragPos and inFieldIdx, so only one drag can be in progress at a time.
' EntriesOK checks the boxes against sSNo and colours each box to show the result.
Imports System.Math

Partial Public Class frmRESULTSFIN4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the start number in sSNo over indices 0 to iRider, trimming both sides, and returns
    ''' that rider's iActRow entry. If several riders match, the last one wins. If none match, the
    ''' result is 0.
    ''' </summary>
    Private Function FindActRow(ByVal sn As String) As Integer
        Dim actrow As Integer = 0

        For r As Integer = 0 To iRider
            If Trim(sSNo(r)) = Trim(sn) Then
                actrow = iActRow(r)
            End If
        Next

        Return actrow

    End Function


    ''' <summary>
    ''' Collects its result instead of returning at the first failure, so every box gets its colour
    ''' on each call.
    ''' </summary>
    Private Function EntriesOK() As Boolean
        Dim ok As Boolean = True
        Dim i As Integer

        ' Runs StartNumberNotExists for every index, because each call also colours its own box.
        For i = 0 To iRider
            If (StartNumberNotExists(i)) Then
                ok = False
            End If
        Next

        ' Must follow the existence loop, because the loop paints matches light blue and the red
        ' set here for duplicates has to come after it.
        If (DoubledStartNumbers()) Then
            ok = False
        End If

        Return ok
    End Function

    ''' <summary>
    ''' Returns True if any two of the first iRider+1 boxes hold identical text, and paints the
    ''' later box of each equal pair red.
    ''' </summary>
    Private Function DoubledStartNumbers() As Boolean
        Dim doublednumber As Boolean = False
        Dim i, j As Integer
        ' Has nine slots (0 to 8), so iRider must not exceed 8.
        Dim sNo(8) As String
        Dim ctlMan1 As TextBox = txtMan1
        Dim ctlMan2 As TextBox


        For i = 0 To iRider
            ' Index i maps to box i+1, because GetTextMan is called with a 1-based number while
            ' the riders are 0-based.
            ctlMan1 = GetTextMan(i + 1)
            sNo(i) = ctlMan1.Text
        Next

        ' Compares every pair once, with j always after i. Example: texts "5","7","5" give the
        ' pair (0,2), so only the third box turns red. The comparison is exact with no trimming,
        ' so two empty boxes also count as a duplicate.
        For i = 0 To iRider - 1
            For j = i + 1 To iRider
                If (sNo(i) = sNo(j)) Then
                    doublednumber = True
                    ctlMan2 = GetTextMan(j + 1)
                    ctlMan2.BackColor = Color.Red
                End If
            Next
        Next

        Return doublednumber
    End Function

    ''' <summary>
    ''' Returns True when the text in box idx+1 matches none of the sSNo entries. The box ends up
    ''' light blue on a match and red otherwise.
    ''' </summary>
    Private Function StartNumberNotExists(ByVal idx As Integer) As Boolean

        Dim notexists As Boolean = True
        Dim i As Integer
        Dim ctlMan As TextBox
        Dim sNo As String

        ctlMan = GetTextMan(idx + 1)
        sNo = ctlMan.Text

        ' Paints the box red first, so it stays red unless the loop below finds a match. The
        ' comparison is exact, unlike the trimmed one in FindActRow.
        ctlMan.BackColor = Color.Red

        For i = 0 To iRider
            If sNo = sSNo(i) Then
                notexists = False
                ctlMan.BackColor = Color.LightBlue
            End If
        Next

        Return notexists
    End Function

    ''' <summary>
    ''' Turns a finishing position into a reversed rank counted from the bottom of the field. The
    ''' field size is 6 for type "B" (either case) and 8 for any other type.
    ''' </summary>
    Private Function GetRanking(ByVal spos As String, ByVal ttype As String) As Integer

        ' CInt throws if spos is not numeric.
        Dim ipos As Integer = CInt(spos)
        Dim irank As Integer
        Dim idx As Integer

        If UCase(ttype) = "B" Then
            irank = 6
        Else
            irank = 8
        End If

        ' Example: with type "B", position 1 gives 6 and position 6 gives 1. With any other type,
        ' position 3 gives 8-3+1 = 6.
        idx = irank - ipos + 1

        Return idx

    End Function

    ''' <summary>
    ''' Runs both WriteXML calls, in this order, before the start-list form is shown and this form
    ''' is closed.
    ''' </summary>
    Private Sub btnGotoStartlistsF2_Click(sender As System.Object, e As System.EventArgs) Handles btnGotoStartlistsF2.Click

        WriteXML(32)
        WriteXML(31)

        frmSLSTARTLISTFIN2.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Must run before any drag. The rectangles stored here are what CheckInPos hit-tests against
    ''' and where each MouseUp returns its label.
    ''' </summary>
    Private Sub InitMove()

        Dim sCtrls As String = ""
        Dim idx As Integer


        ' The second index holds 0=Top, 1=Left, 2=Bottom, 3=Right. The same layout is used for
        ' aMovePos and aResultPos, at rows 1 to 8.
        aMovePos(1, 0) = lblMove1.Top
        aMovePos(1, 1) = lblMove1.Left
        aMovePos(1, 2) = lblMove1.Top + lblMove1.Height
        aMovePos(1, 3) = lblMove1.Left + lblMove1.Width

        aMovePos(2, 0) = lblMove2.Top
        aMovePos(2, 1) = lblMove2.Left
        aMovePos(2, 2) = lblMove2.Top + lblMove2.Height
        aMovePos(2, 3) = lblMove2.Left + lblMove2.Width

        aMovePos(3, 0) = lblMove3.Top
        aMovePos(3, 1) = lblMove3.Left
        aMovePos(3, 2) = lblMove3.Top + lblMove3.Height
        aMovePos(3, 3) = lblMove3.Left + lblMove3.Width

        aMovePos(4, 0) = lblMove4.Top
        aMovePos(4, 1) = lblMove4.Left
        aMovePos(4, 2) = lblMove4.Top + lblMove4.Height
        aMovePos(4, 3) = lblMove4.Left + lblMove4.Width

        aMovePos(5, 0) = lblMove5.Top
        aMovePos(5, 1) = lblMove5.Left
        aMovePos(5, 2) = lblMove5.Top + lblMove5.Height
        aMovePos(5, 3) = lblMove5.Left + lblMove5.Width

        aMovePos(6, 0) = lblMove6.Top
        aMovePos(6, 1) = lblMove6.Left
        aMovePos(6, 2) = lblMove6.Top + lblMove6.Height
        aMovePos(6, 3) = lblMove6.Left + lblMove6.Width

        aMovePos(7, 0) = lblMove7.Top
        aMovePos(7, 1) = lblMove7.Left
        aMovePos(7, 2) = lblMove7.Top + lblMove7.Height
        aMovePos(7, 3) = lblMove7.Left + lblMove7.Width

        aMovePos(8, 0) = lblMove8.Top
        aMovePos(8, 1) = lblMove8.Left
        aMovePos(8, 2) = lblMove8.Top + lblMove8.Height
        aMovePos(8, 3) = lblMove8.Left + lblMove8.Width

        aResultPos(1, 0) = txtMan1.Top
        aResultPos(1, 1) = txtMan1.Left
        aResultPos(1, 2) = txtMan1.Top + txtMan1.Height
        aResultPos(1, 3) = txtMan1.Left + txtMan1.Width

        aResultPos(2, 0) = txtMan2.Top
        aResultPos(2, 1) = txtMan2.Left
        aResultPos(2, 2) = txtMan2.Top + txtMan2.Height
        aResultPos(2, 3) = txtMan2.Left + txtMan2.Width

        aResultPos(3, 0) = txtMan3.Top
        aResultPos(3, 1) = txtMan3.Left
        aResultPos(3, 2) = txtMan3.Top + txtMan3.Height
        aResultPos(3, 3) = txtMan3.Left + txtMan3.Width

        aResultPos(4, 0) = txtMan4.Top
        aResultPos(4, 1) = txtMan4.Left
        aResultPos(4, 2) = txtMan4.Top + txtMan4.Height
        aResultPos(4, 3) = txtMan4.Left + txtMan4.Width

        aResultPos(5, 0) = txtMan5.Top
        aResultPos(5, 1) = txtMan5.Left
        aResultPos(5, 2) = txtMan5.Top + txtMan5.Height
        aResultPos(5, 3) = txtMan5.Left + txtMan5.Width

        aResultPos(6, 0) = txtMan6.Top
        aResultPos(6, 1) = txtMan6.Left
        aResultPos(6, 2) = txtMan6.Top + txtMan6.Height
        aResultPos(6, 3) = txtMan6.Left + txtMan6.Width

        aResultPos(7, 0) = txtMan7.Top
        aResultPos(7, 1) = txtMan7.Left
        aResultPos(7, 2) = txtMan7.Top + txtMan7.Height
        aResultPos(7, 3) = txtMan7.Left + txtMan7.Width

        aResultPos(8, 0) = txtMan8.Top
        aResultPos(8, 1) = txtMan8.Left
        aResultPos(8, 2) = txtMan8.Top + txtMan8.Height
        aResultPos(8, 3) = txtMan8.Left + txtMan8.Width

        ' Writes one line per box into rtfDebug as "left..right/top..bottom".
        sCtrls = ""
        For idx = 1 To 8
            sCtrls = sCtrls & aResultPos(idx, 1) & ".." & aResultPos(idx, 3) & "/"
            sCtrls = sCtrls & aResultPos(idx, 0) & ".." & aResultPos(idx, 2)
            sCtrls = sCtrls & vbCrLf
        Next
        rtfDebug.Text = sCtrls

        ' Each label takes the start number from the matching lblRider. The colours set here are
        ' the same ones SetBackColors2Orig restores later.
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
    ''' Returns the text before the first space, or the whole text if there is no space. Labels of 5
    ''' characters or fewer give an empty string. Example: "123 Smith" gives "123".
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String

        Dim stemp As String = ""
        Dim schar As String
        Dim istop As Boolean = False

        Dim i As Integer

        If Len(lbl.Text) > 5 Then
            For i = 1 To Len(lbl.Text)
                schar = Mid(lbl.Text, i, 1)
                ' Once a space is seen, istop stays True, so every later character is skipped.
                If schar = " " Then
                    istop = True
                End If
                If istop = False Then
                    stemp = stemp & schar
                End If
            Next
        End If

        Return stemp

    End Function

    ''' <summary>
    ''' Records the label's position and the screen point that was pressed. MouseMove measures the
    ''' drag distance from these.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove1.Location
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Works in screen coordinates, so the offset stays correct even though the label moves under
    ''' the pointer.
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove
        Dim nMousePos, nNewPos As Point
        If e.Button = MouseButtons.Left Then
            nMousePos = lblMove1.PointToScreen(New Point(e.X, e.Y))
            ' Example: the label started at (100,50), the press was at screen (400,300) and the
            ' pointer is now at (430,310), so the new position is (130,60).
            nNewPos = New Point(nStartPos.X + nMousePos.X - nDragPos.X, _
                       nStartPos.Y + nMousePos.Y - nDragPos.Y)
            ' Clamps the label so it stays entirely inside the form's client area.
            If nNewPos.X < ClientRectangle.Left Then nNewPos.X = ClientRectangle.Left
            If nNewPos.X + lblMove1.Width > ClientRectangle.Right Then _
                nNewPos.X = ClientRectangle.Right - lblMove1.Width
            If nNewPos.Y < ClientRectangle.Top Then nNewPos.Y = ClientRectangle.Top
            If nNewPos.Y + lblMove1.Height > ClientRectangle.Bottom Then _
                nNewPos.Y = ClientRectangle.Bottom - lblMove1.Height
            ' Hit-tests the label's top-left corner rather than the pointer. The result lands in
            ' inFieldIdx, which MouseUp reads.
            CheckInPos(nNewPos.X, nNewPos.Y)

            If (inFieldIdx > 0) Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove1.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Sends the label back to its home position and copies its text into the box chosen by the
    ''' last MouseMove. This handler ignores which button was released.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp
        With lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        ' Resets every box to lime, which clears any red or light blue left by EntriesOK.
        SetBackColors2Orig()
        ' If inFieldIdx is 0, no condition below matches and no box changes.
        If (inFieldIdx = 1) Then
            txtMan1.Text = lblMove1.Text
        End If
        If (inFieldIdx = 2) Then
            txtMan2.Text = lblMove1.Text
        End If
        If (inFieldIdx = 3) Then
            txtMan3.Text = lblMove1.Text
        End If
        If (inFieldIdx = 4) Then
            txtMan4.Text = lblMove1.Text
        End If
        If (inFieldIdx = 5) Then
            txtMan5.Text = lblMove1.Text
        End If
        If (inFieldIdx = 6) Then
            txtMan6.Text = lblMove1.Text
        End If
        If (inFieldIdx = 7) Then
            txtMan7.Text = lblMove1.Text
        End If
        If (inFieldIdx = 8) Then
            txtMan8.Text = lblMove1.Text
        End If
        ' Cleared here so a later MouseUp with no movement in between does not reuse this drop
        ' target.
        inFieldIdx = 0
    End Sub

    ''' <summary>
    ''' Sets inFieldIdx to the box whose rectangle strictly contains the point, or 0 if none does. A
    ''' point exactly on an edge does not count. If rectangles overlap, the higher-numbered box
    ''' wins, because later checks overwrite earlier ones.
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)

        inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And _
            py > aResultPos(1, 0) And py < aResultPos(1, 2) Then
            inFieldIdx = 1
        End If
        If (px > aResultPos(2, 1) And px < aResultPos(2, 3) And _
            (py > aResultPos(2, 0) And py < aResultPos(2, 2))) Then
            inFieldIdx = 2
        End If
        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And _
            (py > aResultPos(3, 0) And py < aResultPos(3, 2)) Then
            inFieldIdx = 3
        End If
        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And _
            (py > aResultPos(4, 0) And py < aResultPos(4, 2)) Then
            inFieldIdx = 4
        End If
        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And _
            (py > aResultPos(5, 0) And py < aResultPos(5, 2)) Then
            inFieldIdx = 5
        End If
        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And _
            (py > aResultPos(6, 0) And py < aResultPos(6, 2)) Then
            inFieldIdx = 6
        End If
        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And _
            (py > aResultPos(7, 0) And py < aResultPos(7, 2)) Then
            inFieldIdx = 7
        End If
        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And _
            (py > aResultPos(8, 0) And py < aResultPos(8, 2)) Then
            inFieldIdx = 8
        End If

    End Sub

    ''' <summary>
    ''' Restores the colours that InitMove set for all eight labels and boxes.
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
    ''' Same as lblMove1_MouseDown, but for label 2.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic as lblMove1_MouseMove. It writes into the shared nStartPos, nDragPos and
    ''' inFieldIdx.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        Dim nMousePos, nNewPos As Point
        If e.Button = MouseButtons.Left Then
            nMousePos = lblMove2.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nMousePos.X - nDragPos.X, _
                       nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < ClientRectangle.Left Then nNewPos.X = ClientRectangle.Left
            If nNewPos.X + lblMove2.Width > ClientRectangle.Right Then _
                nNewPos.X = ClientRectangle.Right - lblMove2.Width
            If nNewPos.Y < ClientRectangle.Top Then nNewPos.Y = ClientRectangle.Top
            If nNewPos.Y + lblMove2.Height > ClientRectangle.Bottom Then _
                nNewPos.Y = ClientRectangle.Bottom - lblMove2.Height
            CheckInPos(nNewPos.X, nNewPos.Y)

            If (inFieldIdx > 0) Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove2.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Returns label 2 to its aMovePos row-2 position and drops its text into the targeted box.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp
        With lblMove2
            .Top = aMovePos(2, 0)
            .Left = aMovePos(2, 1)
        End With
        SetBackColors2Orig()
        If (inFieldIdx = 1) Then
            txtMan1.Text = lblMove2.Text
        End If
        If (inFieldIdx = 2) Then
            txtMan2.Text = lblMove2.Text
        End If
        If (inFieldIdx = 3) Then
            txtMan3.Text = lblMove2.Text
        End If
        If (inFieldIdx = 4) Then
            txtMan4.Text = lblMove2.Text
        End If
        If (inFieldIdx = 5) Then
            txtMan5.Text = lblMove2.Text
        End If
        If (inFieldIdx = 6) Then
            txtMan6.Text = lblMove2.Text
        End If
        If (inFieldIdx = 7) Then
            txtMan7.Text = lblMove2.Text
        End If
        If (inFieldIdx = 8) Then
            txtMan8.Text = lblMove2.Text
        End If
        inFieldIdx = 0
    End Sub

    ''' <summary>
    ''' Same as lblMove1_MouseDown, but for label 3.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag, clamp and hit-test steps as for label 1, applied to label 3.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        Dim nMousePos, nNewPos As Point
        If e.Button = MouseButtons.Left Then
            nMousePos = lblMove3.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nMousePos.X - nDragPos.X, _
                       nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < ClientRectangle.Left Then nNewPos.X = ClientRectangle.Left
            If nNewPos.X + lblMove3.Width > ClientRectangle.Right Then _
                nNewPos.X = ClientRectangle.Right - lblMove3.Width
            If nNewPos.Y < ClientRectangle.Top Then nNewPos.Y = ClientRectangle.Top
            If nNewPos.Y + lblMove3.Height > ClientRectangle.Bottom Then _
                nNewPos.Y = ClientRectangle.Bottom - lblMove3.Height
            CheckInPos(nNewPos.X, nNewPos.Y)

            If (inFieldIdx > 0) Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove3.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Returns label 3 to its aMovePos row-3 position and drops its text into the targeted box.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        With lblMove3
            .Top = aMovePos(3, 0)
            .Left = aMovePos(3, 1)
        End With
        SetBackColors2Orig()
        If (inFieldIdx = 1) Then
            txtMan1.Text = lblMove3.Text
        End If
        If (inFieldIdx = 2) Then
            txtMan2.Text = lblMove3.Text
        End If
        If (inFieldIdx = 3) Then
            txtMan3.Text = lblMove3.Text
        End If
        If (inFieldIdx = 4) Then
            txtMan4.Text = lblMove3.Text
        End If
        If (inFieldIdx = 5) Then
            txtMan5.Text = lblMove3.Text
        End If
        If (inFieldIdx = 6) Then
            txtMan6.Text = lblMove3.Text
        End If
        If (inFieldIdx = 7) Then
            txtMan7.Text = lblMove3.Text
        End If
        If (inFieldIdx = 8) Then
            txtMan8.Text = lblMove3.Text
        End If
        inFieldIdx = 0
    End Sub

    ''' <summary>
    ''' Same as lblMove1_MouseDown, but for label 4.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove4.Location
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag, clamp and hit-test steps as for label 1, applied to label 4.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        Dim nMousePos, nNewPos As Point
        If e.Button = MouseButtons.Left Then
            nMousePos = lblMove4.PointToScreen(New Point(e.X, e.Y))
            nNewPos = New Point(nStartPos.X + nMousePos.X - nDragPos.X, _
                       nStartPos.Y + nMousePos.Y - nDragPos.Y)
            If nNewPos.X < ClientRectangle.Left Then nNewPos.X = ClientRectangle.Left
            If nNewPos.X + lblMove4.Width > ClientRectangle.Right Then _
                nNewPos.X = ClientRectangle.Right - lblMove4.Width
            If nNewPos.Y < ClientRectangle.Top Then nNewPos.Y = ClientRectangle.Top
            If nNewPos.Y + lblMove4.Height > ClientRectangle.Bottom Then _
                nNewPos.Y = ClientRectangle.Bottom - lblMove4.Height
            CheckInPos(nNewPos.X, nNewPos.Y)

            If (inFieldIdx > 0) Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If
            lblMousePos.Text = nNewPos.X & "/" & nNewPos.Y & "/" & inFieldIdx
            lblMove4.Location = nNewPos
        End If
    End Sub

    ''' <summary>
    ''' Returns label 4 to its aMovePos row-4 position and drops its text into the targeted box.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp
        With lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With
        SetBackColors2Orig()
        If (inFieldIdx = 1) Then
            txtMan1.Text = lblMove4.Text
        End If
        If (inFieldIdx = 2) Then
            txtMan2.Text = lblMove4.Text
        End If
        If (inFieldIdx = 3) Then
            txtMan3.Text = lblMove4.Text
        End If
        If (inFieldIdx = 4) Then
            txtMan4.Text = lblMove4.Text
        End If
        If (inFieldIdx = 5) Then
            txtMan5.Text = lblMove4.Text
        End If
        If (inFieldIdx = 6) Then
            txtMan6.Text = lblMove4.Text
        End If
        If (inFieldIdx = 7) Then
            txtMan7.Text = lblMove4.Text
        End If
        If (inFieldIdx = 8) Then
            txtMan8.Text = lblMove4.Text
        End If
        inFieldIdx = 0
    End Sub

    ''' <summary>
    ''' Same as lblMove1_MouseDown, but for label 5. It records the starting points that the shared
    ''' drag state needs.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

End Class
