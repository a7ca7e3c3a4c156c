' Lets the user drag the lblMove4 to lblMove8 labels over the form and drop one onto a target
' field, and ranks the rows of MyXML(32) group by group. A drag shares nStartPos, nDragPos and
' inFieldIdx across three handlers: MouseDown records the start, MouseMove moves the label and
' calls CheckInPos on the new spot, and MouseUp snaps the label home from aMovePos and copies its
' text into the txtMan box named by inFieldIdx. CalculateRanking1 copies each group's rows into
' sData, sorts them there through RevArray, writes each row's rank into column 25 and saves the
' table, reporting progress through the three progress-bar helpers. ShowRemarks picks which remark
' buttons show for a moto number.
Partial Public Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the label only while the left button is held. The press point and the current point
    ''' are both in screen coordinates, so their difference is the mouse's travel, which is added to
    ''' the label's start location: start (100,50), press at screen (400,300), mouse now at
    ''' (430,290) gives (130,40).
    ''' </summary>
    Private Sub lblMove4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iPos As Point
            Dim iPosOrig As Point
            iPosOrig = New Point(e.X, e.Y)

            iPos = lblMove4.PointToScreen(iPosOrig)
            iPos = New Point(nStartPos.X + iPos.X - nDragPos.X, nStartPos.Y + iPos.Y - nDragPos.Y)

            ' Keeps the whole label inside the form's client area; with a client width of 800 and
            ' a label 120 wide, an X of 700 becomes 680.
            If iPos.X < Me.ClientRectangle.Left Then iPos.X = Me.ClientRectangle.Left
            If iPos.X + lblMove4.Width > Me.ClientRectangle.Right Then iPos.X = Me.ClientRectangle.Right - lblMove4.Width
            If iPos.Y < Me.ClientRectangle.Top Then iPos.Y = Me.ClientRectangle.Top
            If iPos.Y + lblMove4.Height > Me.ClientRectangle.Bottom Then iPos.Y = Me.ClientRectangle.Bottom - lblMove4.Height

            '20160324
            CheckInPos(iPos.X, iPos.Y)
            ' CheckInPos above gets the new position iPos, before Location is set. Green marks a
            ' valid drop place.
            If inFieldIdx > 0 Then lblMove4.BackColor = Color.Green Else lblMove4.BackColor = Color.Orange

            ' Live feedback as X/Y/target index, where a target index of 0 means no target.
            lblMousePos.Text = iPos.X & "/" & iPos.Y & "/" & inFieldIdx

            ' Location is set last, so CheckInPos and the colour both use the clamped position.
            lblMove4.Location = iPos
        End If
    End Sub

    ''' <summary>
    ''' The label always returns to its home slot, with top in aMovePos(4, 0) and left in
    ''' aMovePos(4, 1); a drop only passes the label's text on, it never leaves the label where it
    ''' was dropped.
    ''' </summary>
    Private Sub lblMove4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseUp
        With lblMove4
            .Top = aMovePos(4, 0)
            .Left = aMovePos(4, 1)
        End With
        '20160324
        SetBackColors2Orig()
        ' inFieldIdx still holds the value from the last MouseMove. Values 1 to 8 pick txtMan1 to
        ' txtMan8; any other value, 0 included, leaves every box unchanged.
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
    ''' Starts a drag. inFieldIdx is cleared for any button, so a press that is released without
    ''' moving drops nothing; the two anchors MouseMove measures from are stored only for the left
    ''' button.
    ''' </summary>
    Private Sub lblMove5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove5.Location
            nDragPos = lblMove5.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag step as for lblMove4, applied to lblMove5.
    ''' </summary>
    Private Sub lblMove5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iPos As Point
            Dim iPosOrig As Point
            iPosOrig = New Point(e.X, e.Y)

            iPos = lblMove5.PointToScreen(iPosOrig)
            iPos = New Point(nStartPos.X + iPos.X - nDragPos.X, nStartPos.Y + iPos.Y - nDragPos.Y)

            If iPos.X < Me.ClientRectangle.Left Then iPos.X = Me.ClientRectangle.Left
            If iPos.X + lblMove5.Width > Me.ClientRectangle.Right Then iPos.X = Me.ClientRectangle.Right - lblMove5.Width
            If iPos.Y < Me.ClientRectangle.Top Then iPos.Y = Me.ClientRectangle.Top
            If iPos.Y + lblMove5.Height > Me.ClientRectangle.Bottom Then iPos.Y = Me.ClientRectangle.Bottom - lblMove5.Height

            '20160324
            CheckInPos(iPos.X, iPos.Y)
            ' Green while the position falls on a target (inFieldIdx above 0), orange otherwise.
            If inFieldIdx > 0 Then lblMove5.BackColor = Color.Green Else lblMove5.BackColor = Color.Orange

            lblMousePos.Text = iPos.X & "/" & iPos.Y & "/" & inFieldIdx

            lblMove5.Location = iPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove5 back to row 5 of aMovePos, then copies its text to the target box, if any.
    ''' </summary>
    Private Sub lblMove5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove5.MouseUp
        With lblMove5
            .Top = aMovePos(5, 0)
            .Left = aMovePos(5, 1)
        End With
        '20160324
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
    ''' Same start-of-drag step for lblMove6; nStartPos and nDragPos are shared by all the labels,
    ''' so only one drag can be tracked at a time.
    ''' </summary>
    Private Sub lblMove6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove6.Location
            nDragPos = lblMove6.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag step, applied to lblMove6.
    ''' </summary>
    Private Sub lblMove6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iPos As Point
            Dim iPosOrig As Point
            iPosOrig = New Point(e.X, e.Y)

            iPos = lblMove6.PointToScreen(iPosOrig)
            iPos = New Point(nStartPos.X + iPos.X - nDragPos.X, nStartPos.Y + iPos.Y - nDragPos.Y)

            If iPos.X < Me.ClientRectangle.Left Then iPos.X = Me.ClientRectangle.Left
            If iPos.X + lblMove6.Width > Me.ClientRectangle.Right Then iPos.X = Me.ClientRectangle.Right - lblMove6.Width
            If iPos.Y < Me.ClientRectangle.Top Then iPos.Y = Me.ClientRectangle.Top
            If iPos.Y + lblMove6.Height > Me.ClientRectangle.Bottom Then iPos.Y = Me.ClientRectangle.Bottom - lblMove6.Height

            '20160324
            CheckInPos(iPos.X, iPos.Y)
            If inFieldIdx > 0 Then lblMove6.BackColor = Color.Green Else lblMove6.BackColor = Color.Orange

            lblMousePos.Text = iPos.X & "/" & iPos.Y & "/" & inFieldIdx

            lblMove6.Location = iPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove6 back to row 6 of aMovePos and hands its text to the target box.
    ''' </summary>
    Private Sub lblMove6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove6.MouseUp
        With lblMove6
            .Top = aMovePos(6, 0)
            .Left = aMovePos(6, 1)
        End With
        '20160324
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
    ''' Same start-of-drag step for lblMove7.
    ''' </summary>
    Private Sub lblMove7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove7.Location
            nDragPos = lblMove7.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag step, applied to lblMove7.
    ''' </summary>
    Private Sub lblMove7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iPos As Point
            Dim iPosOrig As Point
            iPosOrig = New Point(e.X, e.Y)

            iPos = lblMove7.PointToScreen(iPosOrig)
            iPos = New Point(nStartPos.X + iPos.X - nDragPos.X, nStartPos.Y + iPos.Y - nDragPos.Y)

            If iPos.X < Me.ClientRectangle.Left Then iPos.X = Me.ClientRectangle.Left
            If iPos.X + lblMove7.Width > Me.ClientRectangle.Right Then iPos.X = Me.ClientRectangle.Right - lblMove7.Width
            If iPos.Y < Me.ClientRectangle.Top Then iPos.Y = Me.ClientRectangle.Top
            If iPos.Y + lblMove7.Height > Me.ClientRectangle.Bottom Then iPos.Y = Me.ClientRectangle.Bottom - lblMove7.Height

            '20160324
            CheckInPos(iPos.X, iPos.Y)
            If inFieldIdx > 0 Then lblMove7.BackColor = Color.Green Else lblMove7.BackColor = Color.Orange

            lblMousePos.Text = iPos.X & "/" & iPos.Y & "/" & inFieldIdx

            lblMove7.Location = iPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove7 back to row 7 of aMovePos and hands its text to the target box.
    ''' </summary>
    Private Sub lblMove7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove7.MouseUp
        With lblMove7
            .Top = aMovePos(7, 0)
            .Left = aMovePos(7, 1)
        End With
        '20160324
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
    ''' Same start-of-drag step for lblMove8.
    ''' </summary>
    Private Sub lblMove8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseDown
        inFieldIdx = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            nStartPos = lblMove8.Location
            nDragPos = lblMove8.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same drag step, applied to lblMove8.
    ''' </summary>
    Private Sub lblMove8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim iPos As Point
            Dim iPosOrig As Point
            iPosOrig = New Point(e.X, e.Y)

            iPos = lblMove8.PointToScreen(iPosOrig)
            iPos = New Point(nStartPos.X + iPos.X - nDragPos.X, nStartPos.Y + iPos.Y - nDragPos.Y)

            If iPos.X < Me.ClientRectangle.Left Then iPos.X = Me.ClientRectangle.Left
            If iPos.X + lblMove8.Width > Me.ClientRectangle.Right Then iPos.X = Me.ClientRectangle.Right - lblMove8.Width
            If iPos.Y < Me.ClientRectangle.Top Then iPos.Y = Me.ClientRectangle.Top
            If iPos.Y + lblMove8.Height > Me.ClientRectangle.Bottom Then iPos.Y = Me.ClientRectangle.Bottom - lblMove8.Height

            '20160324
            CheckInPos(iPos.X, iPos.Y)
            If inFieldIdx > 0 Then lblMove8.BackColor = Color.Green Else lblMove8.BackColor = Color.Orange

            lblMousePos.Text = iPos.X & "/" & iPos.Y & "/" & inFieldIdx

            lblMove8.Location = iPos
        End If
    End Sub

    ''' <summary>
    ''' Snaps lblMove8 back to row 8 of aMovePos and hands its text to the target box.
    ''' </summary>
    Private Sub lblMove8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove8.MouseUp
        With lblMove8
            .Top = aMovePos(8, 0)
            .Left = aMovePos(8, 1)
        End With

        '20160324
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

    ''' <summary>
    ''' Ranks each group of MyXML(32) rows whose column 16 equals one entry of sRel. A group is
    ''' sorted ascending on column 24, with ties broken by columns 23, 22 and then 21, so rank 1
    ''' goes to the lowest column 24 value.
    ''' </summary>
    Private Sub CalculateRanking1()
        ' calculate rankings for classes requiring 2 or more motos eg cruisers, newcomers
        Try
            Dim i As Integer
            Dim k As Integer
            Dim l As Integer
            Dim m As Integer

            StartProgressBar(0, iRel)
            ' One pass per sRel entry from 0 to iRel, which is also the progress bar's Maximum.
            For i = 0 To iRel
                SetProgressBar(i)

                ' Clears rows 0 to 63 and columns 0 to 52 of sData so that no row from the
                ' previous group is left over.
                For l = 0 To 63
                    For m = 0 To 52
                        sData(l, m) = ""
                    Next
                Next
                ' iData is the last filled sData row; -1 means that no row matched.
                iData = -1
                With MyXML(32)
                    For l = 0 To .limrows
                        If sRel(i) = .data(l, 16) Then
                            iData = iData + 1
                            For m = 0 To 52
                                sData(iData, m) = .data(l, m)
                            Next
                            ' Column 0 is overwritten with the source row number l, so every
                            ' sorted row still knows where to be written back.
                            sData(iData, 0) = l
                        End If
                    Next
                End With
                ' Sorting needs at least two rows; a single row keeps index 0 and gets rank 1.
                If iData > 0 Then
                    For l = 0 To iData
                        For m = 0 To iData - 1
                            ' Bubble sort on column 24: iData + 1 sweeps of adjacent swaps are
                            ' enough to order iData + 1 rows.
                            If CInt0(sData(m, 24)) > CInt0(sData(m + 1, 24)) Then RevArray(m)
                        Next
                    Next
                    ' Each marker is put in front, so the newest step is at the top; Refresh and
                    ' Update repaint it while the loop keeps the UI thread busy.
                    rtfDebug.Text = "pts:" & rtfDebug.Text
                    rtfDebug.Refresh()
                    rtfDebug.Update()
                    For l = 0 To iData
                        For m = 0 To iData - 1
                            ' Swaps only pairs whose column 24 values are equal. Such rows are
                            ' already next to each other, so ordering them by column 23 keeps the
                            ' column 24 order intact; the two passes below refine ties the same
                            ' way.
                            If CInt0(sData(m, 24)) = CInt0(sData(m + 1, 24)) And CInt0(sData(m, 23)) > CInt0(sData(m + 1, 23)) Then RevArray(m)
                        Next
                    Next
                    rtfDebug.Text = "m3," & rtfDebug.Text
                    rtfDebug.Refresh()
                    rtfDebug.Update()
                    For l = 0 To iData
                        For m = 0 To iData - 1
                            If CInt0(sData(m, 24)) = CInt0(sData(m + 1, 24)) And CInt0(sData(m, 23)) = CInt0(sData(m + 1, 23)) And CInt0(sData(m, 22)) > CInt0(sData(m + 1, 22)) Then RevArray(m)
                        Next
                    Next
                    rtfDebug.Text = "m2," & rtfDebug.Text
                    rtfDebug.Refresh()
                    rtfDebug.Update()
                    For l = 0 To iData
                        For m = 0 To iData - 1
                            If CInt0(sData(m, 24)) = CInt0(sData(m + 1, 24)) And CInt0(sData(m, 23)) = CInt0(sData(m + 1, 23)) And CInt0(sData(m, 22)) = CInt0(sData(m + 1, 22)) And CInt0(sData(m, 21)) > CInt0(sData(m + 1, 21)) Then RevArray(m)
                        Next
                    Next
                    rtfDebug.Text = "m1," & rtfDebug.Text
                    rtfDebug.Refresh()
                    rtfDebug.Update()
                End If

                With MyXML(32)
                    If iData > -1 Then
                        For l = 0 To iData
                            ' Rows go back to their own source index, so the row order of
                            ' MyXML(32) does not change; columns 1 to 52 return unchanged apart
                            ' from the rank.
                            k = sData(l, 0)
                            ' Column 0 of sData holds the source row, not the ID.
                            For m = 1 To 52
                                .data(k, m) = sData(l, m)
                            Next
                            ' Rank is the 1-based position after sorting; it overwrites column 25,
                            ' which the loop above has just copied back.
                            .data(k, 25) = l + 1
                        Next
                    End If
                End With

                rtfDebug.Text = i & vbCrLf & rtfDebug.Text
                rtfDebug.Refresh()
                rtfDebug.Update()
            Next
            StopProgressBar()
            ' Saves the ranked table and then reloads it. Neither call is reached if an error is
            ' raised inside the loop.
            WriteXML(32)
            ReadXML(32)
        Catch ex As Exception
            ' Any error ends the whole ranking run, including the groups not yet handled, with a
            ' log entry and a message box.
            LogError(Err, modname, "CalculateRanking1")
            MsgBox(("Error while calculating rankings"), MsgBoxStyle.Exclamation, ("Error"))
        End Try
    End Sub

    ''' <summary>
    ''' Swaps sData rows idx and idx + 1 across all 53 columns, column 0 included, so the source row
    ''' number moves with its data; idx + 1 must be a filled row.
    ''' </summary>
    Private Sub RevArray(ByVal idx As Integer)
        Dim x(52) As String
        For i2 As Integer = 0 To 52
            x(i2) = sData(idx, i2)
            sData(idx, i2) = sData(idx + 1, i2)
            sData(idx + 1, i2) = x(i2)
        Next
    End Sub

    ''' <summary>
    ''' On Error Resume Next means a property that cannot be set, such as a Minimum above Maximum,
    ''' is skipped instead of stopping the caller.
    ''' </summary>
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
        On Error Resume Next
        prgBar.Visible = True
        prgBar.Minimum = mi
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True
        prgBar.Value = 0
    End Sub
    ''' <summary>
    ''' Hides the bar and its text and sets the value back to 0 for the next run.
    ''' </summary>
    Private Sub StopProgressBar()
        On Error Resume Next
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0
    End Sub
    ''' <summary>
    ''' Sets the bar and the percentage text; with v = 3 and Maximum = 8, 37.5 is rounded by CInt
    ''' (half to even) to 38.
    ''' </summary>
    Private Sub SetProgressBar(ByVal v As Integer)
        On Error Resume Next
        prgBar.Value = v
        Dim pb As Integer = CInt(1.0 * v / prgBar.Maximum * 100.0)
        prgBarText.Text = "Please wait - " & pb & "% of calculation is done !"
        ' Forces a repaint, because the calculation holds the UI thread and would otherwise block
        ' screen updates until it ends.
        Me.Update()
    End Sub

    ''' <summary>
    ''' Moto 1 shows CR only, moto 2 shows CR and DNS, moto 3 shows DNS only, and REV is hidden in
    ''' all three; any other number leaves the buttons as they were.
    ''' </summary>
    Private Sub ShowRemarks(ByVal moto As Integer)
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
