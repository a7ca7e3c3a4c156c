' Builds the printable moto start list for the selected run, and lets the user drag rider start
' numbers onto eight result boxes. CreatePrintPages fills slot 0 of the shared print buffers
' (pri_class, pri_data, pri_footline) from the race list table, using GetRunNumber to take the run
' id from the selection text. InitMove must run before any drag: it stores the home rectangles of
' the eight draggable labels in aMovePos and those of the eight result text boxes in aResultPos,
' then loads each label with the start number that GetSNo reads from its rider label. During a
' drag, MouseDown stores the origin and MouseMove moves the label and calls CheckInPos, which sets
' the shared inFieldIdx. MouseUp then sends the label back home and copies its text into the box
' that inFieldIdx names.
Partial Public Class frmRESULTSMOTOS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills only slot 0 of the print buffers: pri_limit is reset to 0 and used as the index, so
    ''' each call overwrites the previous page rather than adding one. The body lists the riders of
    ''' the selected run by position 1 to 8, taking the position from column 25 of the race list.
    ''' </summary>
    Private Sub CreatePrintPages()
        'Print Vorlauf Startlists
        '========================
        'prepara datos (no imprime)
        '1. Motolauf
        Dim sname() As String
        Dim i As Integer
        Dim myline As String
        Dim srunnumber As String
        Dim sno As String, lname As String, fname As String, fulltext As String
        Dim j As Integer
        Dim scls As String

        Try
            ReDim sname(8)

            pri_limit = 0 'contador
            pr_z = 0
            pri_idx = 0

            ' Header text is the first 16 characters of the selection, then the moto number, then
            ' the class caption. The addition binds before the concatenation, so iMotoResult = 1
            ' prints "Moto 2".
            pri_class(pri_limit) = LeftString(cboSelection.Text, 16) & "Moto " & iMotoResult + 1 & "     " & lblClass.Text

            With MyXML(_racelist)
                'ini variable
                For i = 0 To 8
                    ' Slots start empty, so a position with no matching rider prints only its
                    ' number.
                    sname(i) = ""
                Next

                ' The run id is the text after the last space of the selection (see GetRunNumber).
                ' Rows are matched on it by comparing it as a string with column 18.
                srunnumber = GetRunNumber(cboSelection.Text)
                scls = MyXML(20).data(MyXML(20).actrow, 5)

                ' The outer loop walks positions 1 to 8 and the inner loop scans every row. Exit
                ' For stops at the first row of this run whose column 25 equals the position, so
                ' if two rows share a position only the first one is printed. Only iMotoResult
                ' values 1 and 2 match anything; any other value leaves all eight names empty.
                For i = 1 To 8
                    For j = 0 To .limrows
                        If .data(j, 18) = srunnumber Then
                            If ((iMotoResult = 1 AndAlso CInt0(.data(j, 25)) = i)) Then
                                ' Stamps the position into column 29 for the first moto result, so
                                ' the row carries it when the race list is next written by
                                ' WriteXML.
                                .data(j, 29) = CStr(i)
                                sno = ""
                                lname = ""
                                fname = ""
                                fulltext = ""
                                ' The name locals are cleared before dbGetRiderName fills them by
                                ' reference for row j; only the full text is used on the page.
                                dbGetRiderName(j, sno, lname, fname, fulltext)
                                sname(i) = fulltext
                                Exit For
                            ElseIf (iMotoResult = 2 AndAlso CInt0(.data(j, 25)) = i) Then
                                ' The second moto result stores the position in column 30 instead
                                ' of 29; otherwise this branch matches the one above.
                                .data(j, 30) = CStr(i)
                                sno = ""
                                lname = ""
                                fname = ""
                                fulltext = ""
                                dbGetRiderName(j, sno, lname, fname, fulltext)
                                sname(i) = fulltext
                                Exit For
                            End If
                        End If
                    Next
                Next
            End With

            myline = ""
            ' Each position gets its own line. For example, position 3 with no rider gives "#3:
            ' " followed by a line break.
            For i = 1 To 8
                myline = myline & "#" & i & ":    " & sname(i) & vbCrLf
            Next

            pri_data(pri_limit) = myline

            pri_footline(pri_limit) = lang("Vorlauf Startliste nur bei GESETZTEN Klassen gültig !", "Moto startlist only guilty for SETTED classes !")

        Catch ex As Exception
            ' Any failure is logged under this method's name and reported in a message box. Buffer
            ' slots assigned before the error keep their new values.
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Turns a finishing position into a ranking value counted down from the field size: type "B"
    ''' (any case) starts at 6, every other type at 8. For example, position 1 with type "A" gives 8
    ''' - 1 + 1 = 8, and position 6 with type "B" gives 6 - 6 + 1 = 1. CInt throws when spos is not
    ''' numeric, and positions past the start value give zero or negative results.
    ''' </summary>
    Private Function GetRanking(ByVal spos As String, ByVal ttype As String) As Integer
        'Platzierung berechnen
        Dim ipos As Integer, istart_Rank As Integer

        ipos = CInt(spos)
        If UCase(ttype) = "B" Then
            istart_Rank = 6
        Else
            istart_Rank = 8
        End If

        Return istart_Rank - ipos + 1

    End Function
    ''' <summary>
    ''' Returns the characters after the last space of txt. It walks backwards and stops collecting
    ''' at the first space it meets. For example, "Lauf 12" gives "12", and text without a space is
    ''' returned whole. Empty text, or text ending in a space, gives an empty string.
    ''' </summary>
    Private Function GetRunNumber(ByVal txt As String) As String
        Dim i As Integer
        Dim myLen As Integer

        Dim myStr As String = ""
        Dim myChar As String = ""
        Dim mark As Boolean = True

        myLen = Len(txt)

        If myLen > 0 Then
            For i = myLen To 1 Step -1
                myChar = Mid(txt, i, 1)
                If myChar = " " Then
                    mark = False
                End If
                If mark = True Then 'ab " " kein "0" mehr extrahieren
                    myStr = myChar & myStr
                End If
            Next
        End If

        Return myStr

    End Function


    ''' <summary>
    ''' Both tables are written before the start list form opens, so that form works with the
    ''' current race list and run status. This form closes only after that.
    ''' </summary>
    Private Sub btnGotoStartlistsF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoStartlistsF4.Click

        WriteXML(_racelist)
        'write status xml 
        WriteXML(_startlist_runs)
        frmSLSTARTLISTFIN4.Show()
        Me.Close()

    End Sub

    Private Sub EnablePrintButton(ByVal idx As Integer)

        With MyXML(_startlist_runs)

            ' The moto start list print button shows only when the start mode for idx is exactly a
            ' lowercase "s"; every other value, including "S", hides it.
            If sStartMode(idx) = "s" Then
                btnPrintMotoStartlists.Visible = True
            Else
                btnPrintMotoStartlists.Visible = False
            End If


        End With

    End Sub

    ''' <summary>
    ''' Must run after layout and before any drag, because the mouse handlers read the arrays set
    ''' here. Each row idx 1 to 8 holds a control's rectangle with column 0 top, 1 left, 2 bottom
    ''' and 3 right, in its parent's coordinates.
    ''' </summary>
    Private Sub InitMove()
        'drag and drop
        Dim idx As Integer
        Dim s As String

        ' aMovePos keeps each draggable label's home position so that its MouseUp handler can send
        ' it back there.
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

        ' aResultPos holds the drop-target rectangles that CheckInPos tests against.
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

        ' Debug dump of the targets, one per line as "left..right/top..bottom". For example, a box
        ' at left 20, top 40, sized 60 by 25 shows "20..80/40..65".
        s = ""
        For idx = 1 To 8
            s = s & aResultPos(idx, 1) & ".." & aResultPos(idx, 3) & "/"
            s = s & aResultPos(idx, 0) & ".." & aResultPos(idx, 2) & vbCrLf
        Next

        rtfDebug.Text = s

        ' Each draggable label carries the start number read from the matching rider label, and a
        ' rider label of five characters or fewer leaves it empty. Orange and lime are the idle
        ' colors that SetBackColors2Orig restores.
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
    ''' Returns the text before the first space of the label, but only when the text is longer than
    ''' five characters; otherwise it returns an empty string. For example, "123 Meier Hans" gives
    ''' "123", "12 AB" (five characters) gives "", and a longer text without spaces is returned
    ''' whole.
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim i As Integer
        Dim myChar As String
        Dim mark As Boolean
        Dim myStr As String

        myStr = ""
        mark = False

        If Len(lbl.Text) > 5 Then

            For i = 1 To Len(lbl.Text)
                myChar = Mid(lbl.Text, i, 1)
                If myChar = " " Then
                    mark = True
                End If
                If mark = False Then
                    myStr = myStr & myChar
                End If
            Next

        End If

        Return myStr

    End Function

#Region "mouse-events"
    ''' <summary>
    ''' Records the drag origin: the label's Location in its parent and the cursor position in
    ''' screen coordinates. Screen coordinates are used because the label moves under the cursor, so
    ''' e.X and e.Y relative to the label would shift while it moves.
    ''' </summary>
    Private Sub lblMove1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove1.Location
            nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the left button is held. The new location is the origin plus the cursor's
    ''' screen offset since MouseDown. For example, origin (100, 50), press at screen (400, 300) and
    ''' cursor now at (430, 290) give target (130, 40).
    ''' </summary>
    Private Sub lblMove1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove

        Dim MousePos As Point
        Dim nTarget As Point

        If e.Button = MouseButtons.Left Then
            MousePos = lblMove1.PointToScreen(New Point(e.X, e.Y))
            nTarget = New Point(nStartPos.X + MousePos.X - nDragPos.X, nStartPos.Y + MousePos.Y - nDragPos.Y)

            ' Clamps the target so the label stays inside the form's client area, treating
            ' Location as client coordinates. If the label is wider or taller than the client
            ' area, the right and bottom checks run last and win.
            If nTarget.X < Me.ClientRectangle.Left Then
                nTarget.X = Me.ClientRectangle.Left
            End If
            If nTarget.X + lblMove1.Width > Me.ClientRectangle.Right Then
                nTarget.X = Me.ClientRectangle.Right - lblMove1.Width
            End If
            If nTarget.Y < Me.ClientRectangle.Top Then
                nTarget.Y = Me.ClientRectangle.Top
            End If
            If nTarget.Y + lblMove1.Height > Me.ClientRectangle.Bottom Then
                nTarget.Y = Me.ClientRectangle.Bottom - lblMove1.Height
            End If

            ' Hit test uses the label's top-left corner at the new position nTarget, before
            ' Location is set.
            CheckInPos(nTarget.X, nTarget.Y)
            ' Green marks a label that is over a result box; orange means no box is hit.
            If inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If

            ' Debug readout in the form x/y/target index.
            lblMousePos.Text = nTarget.X & "/" & nTarget.Y & "/" & CStr(inFieldIdx)

            ' The label moves only after the hit test has run, so inFieldIdx always reflects the
            ' position just applied.
            lblMove1.Location = nTarget

        End If

    End Sub

    ''' <summary>
    ''' Fires for any mouse button. The label always returns to its home position. The drop applies
    ''' only if the last MouseMove left inFieldIdx at 1 to 8, and inFieldIdx is then cleared so a
    ''' later click without movement copies nothing.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp

        With lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With

        SetBackColors2Orig()

        ' A drop overwrites the target box's text, and the same start number can be dropped into
        ' several boxes.
        If inFieldIdx = 1 Then txtMan1.Text = lblMove1.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove1.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove1.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove1.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove1.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove1.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove1.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove1.Text
        inFieldIdx = 0

    End Sub

    ''' <summary>
    ''' Sets the shared inFieldIdx to the result box that contains the point, or 0 if there is none.
    ''' The comparisons are strict, so a point exactly on a box edge counts as outside. All eight
    ''' boxes are tested, so where rectangles overlap the highest index wins. For example, box 2
    ''' spanning left 20 to 80 and top 40 to 65 matches (30, 50) but not (20, 50).
    ''' </summary>
    Private Sub CheckInPos(ByVal px As Integer, ByVal py As Integer)
        Dim idx As Integer

        inFieldIdx = 0
        idx = 1
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
      py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 1

        idx = 2
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 2

        idx = 3
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 3

        idx = 4
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 4
        idx = 5
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 5
        idx = 6
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 6
        idx = 7
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 7
        idx = 8
        If px > aResultPos(idx, 1) And px < aResultPos(idx, 3) And _
         py > aResultPos(idx, 0) And py < aResultPos(idx, 2) Then inFieldIdx = 8

    End Sub

    ''' <summary>
    ''' Restores the idle colors of all eight labels and boxes, which removes the green mark left by
    ''' a drag.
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
    ''' Captures the drag origin for the second label, in the same way as lblMove1_MouseDown.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove2.Location
            nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Repeats the move, clamp and hit test of lblMove1_MouseMove for the second label. Because
    ''' only the top-left corner is tested, dropping with the cursor inside a box can still miss if
    ''' that corner lies outside it.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove

        Dim MousePos As Point
        Dim nTarget As Point

        If e.Button = MouseButtons.Left Then
            MousePos = lblMove2.PointToScreen(New Point(e.X, e.Y))
            nTarget = New Point(nStartPos.X + MousePos.X - nDragPos.X, nStartPos.Y + MousePos.Y - nDragPos.Y)

            If nTarget.X < Me.ClientRectangle.Left Then
                nTarget.X = Me.ClientRectangle.Left
            End If
            If nTarget.X + lblMove2.Width > Me.ClientRectangle.Right Then
                nTarget.X = Me.ClientRectangle.Right - lblMove2.Width
            End If
            If nTarget.Y < Me.ClientRectangle.Top Then
                nTarget.Y = Me.ClientRectangle.Top
            End If
            If nTarget.Y + lblMove2.Height > Me.ClientRectangle.Bottom Then
                nTarget.Y = Me.ClientRectangle.Bottom - lblMove2.Height
            End If


            CheckInPos(nTarget.X, nTarget.Y)

            If inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If

            lblMousePos.Text = nTarget.X & "/" & nTarget.Y & "/" & CStr(inFieldIdx)

            lblMove2.Location = nTarget

        End If

    End Sub

    ''' <summary>
    ''' Sends the second label back to row 2 of aMovePos and copies its start number into the box it
    ''' was dropped on, then clears inFieldIdx.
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
        inFieldIdx = 0

    End Sub

    ''' <summary>
    ''' Captures the drag origin for the third label.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove3.Location
            nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic for the third label.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove

        Dim MousePos As Point
        Dim nTarget As Point

        If e.Button = MouseButtons.Left Then
            MousePos = lblMove3.PointToScreen(New Point(e.X, e.Y))
            nTarget = New Point(nStartPos.X + MousePos.X - nDragPos.X, nStartPos.Y + MousePos.Y - nDragPos.Y)

            If nTarget.X < Me.ClientRectangle.Left Then
                nTarget.X = Me.ClientRectangle.Left
            End If
            If nTarget.X + lblMove3.Width > Me.ClientRectangle.Right Then
                nTarget.X = Me.ClientRectangle.Right - lblMove3.Width
            End If
            If nTarget.Y < Me.ClientRectangle.Top Then
                nTarget.Y = Me.ClientRectangle.Top
            End If
            If nTarget.Y + lblMove3.Height > Me.ClientRectangle.Bottom Then
                nTarget.Y = Me.ClientRectangle.Bottom - lblMove3.Height
            End If

            CheckInPos(nTarget.X, nTarget.Y)
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If

            ' Concatenation converts inFieldIdx to text here, giving the same readout as the CStr
            ' form used by the other labels.
            lblMousePos.Text = nTarget.X & "/" & nTarget.Y & "/" & inFieldIdx

            lblMove3.Location = nTarget

        End If

    End Sub

    ''' <summary>
    ''' Sends the third label back to row 3 of aMovePos and applies the drop to the box that was
    ''' hit.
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
        inFieldIdx = 0

    End Sub

    ''' <summary>
    ''' Captures the drag origin for the fourth label.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        If e.Button = MouseButtons.Left Then
            nStartPos = lblMove4.Location
            nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic for the fourth label, clamped to the client area and hit-tested at its
    ''' top-left corner.
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove

        Dim MousePos As Point
        Dim nTarget As Point

        If e.Button = MouseButtons.Left Then
            MousePos = lblMove4.PointToScreen(New Point(e.X, e.Y))
            nTarget = New Point(nStartPos.X + MousePos.X - nDragPos.X, nStartPos.Y + MousePos.Y - nDragPos.Y)

            If nTarget.X < Me.ClientRectangle.Left Then
                nTarget.X = Me.ClientRectangle.Left
            End If
            If nTarget.X + lblMove4.Width > Me.ClientRectangle.Right Then
                nTarget.X = Me.ClientRectangle.Right - lblMove4.Width
            End If
            If nTarget.Y < Me.ClientRectangle.Top Then
                nTarget.Y = Me.ClientRectangle.Top
            End If
            If nTarget.Y + lblMove4.Height > Me.ClientRectangle.Bottom Then
                nTarget.Y = Me.ClientRectangle.Bottom - lblMove4.Height
            End If

            CheckInPos(nTarget.X, nTarget.Y)
            If inFieldIdx > 0 Then
                lblMove4.BackColor = Color.Green
            Else
                lblMove4.BackColor = Color.Orange
            End If

            lblMousePos.Text = nTarget.X & "/" & nTarget.Y & "/" & inFieldIdx

            lblMove4.Location = nTarget

        End If

    End Sub

    ''' <summary>
    ''' Sends the fourth label back to row 4 of aMovePos, then copies its start number into the box
    ''' that was hit, if any.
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
        inFieldIdx = 0
    End Sub

#End Region


End Class
