' Prints the moto start list and lets the user drag rider start numbers into eight result text
' boxes. PrintList fills shared print globals and calls CreatePrintPages to build one page listing
' the riders by start position for the selected run. It then hands ListView1 to clsListviewPrint,
' using settings from the frmPRINTSTART dialog. InitMove must run before any drag: it records the
' home bounds of the eight lblMove labels in aMovePos and of the eight txtMan boxes in aResultPos,
' and loads each label with a start number taken from its lblRider label. On each label, MouseDown
' stores anchor points, MouseMove clamps and moves the label while CheckInPos sets the shared
' inFieldIdx, and MouseUp sends the label home and copies its text into the box that inFieldIdx
' names.
Partial Public Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

    'Für diesen Bereich
    '-------------------------------------------------------
    Private Sub PrintList()
        ' A failing statement ends the printout, and the problem is logged and shown to the user.
        On Error GoTo PrintError
        Dim listing As clsListviewPrint
        Dim title As String
        Dim event_info As String
        Dim printername As String = Nothing
        Dim pDlg As frmPRINTSTART
        ' Print mode, owner, title and row limit go into shared print globals. CreatePrintPages
        ' below sets pri_limit to 0 again, so the page it builds uses slot 0 and the 60 set here
        ' is overwritten before printing.
        pri_mode = 33
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 60
        pri_idx = 0
        ' The header comes from the currently selected row (actrow) of table 20. Column 1 gives
        ' the event date, and columns 4 and 13 form the info line, with the label text picked by
        ' lang in German or English.
        With MyXML(20)
            pri_event_date = .data(.actrow, 1)
            event_info = .data(.actrow, 4) & lang("    Rennleiter: ", "    Race Director: ") & .data(.actrow, 13)
        End With
        pri_info = event_info
        ' Fills pri_class, pri_data and pri_footline before the dialog opens. CreatePrintPages
        ' catches and reports its own errors, so printing continues even if it fails part-way.
        CreatePrintPages()
        title = "Hier kommt die Überschrift" & vbCrLf & "_______"
        ' What gets printed is the list view itself, with this title passed as given.
        listing = New clsListviewPrint(ListView1, title)
        pDlg = New frmPRINTSTART
        With pDlg
            .FormularName = "Drucken Listview" ' important only in case you want to separate settings for different prints
            .PrinterName = printername
            .Copies = 1
            ' ShowDialog blocks until the dialog closes. Its Cancel, Copies, Preview and
            ' PrinterName properties are read only after that.
            .ShowDialog()
            ' On cancel the dialog is disposed and no print job is started.
            If .Cancel Then
                pDlg.Dispose()
                Exit Sub
            End If
            ' Processes pending window messages, such as repainting the area the dialog covered,
            ' before the print run begins.
            System.Windows.Forms.Application.DoEvents()
            listing.Copies = .Copies
            listing.Preview = .Preview
            listing.PrinterName = .PrinterName
            ' Orientation and centering come from this form's own controls, not from the dialog.
            listing.Landscape = rbtQuer.Checked
            listing.ListviewAlignCenter = chkAlign.Checked
            listing.Print()
        End With
        pDlg.Dispose()
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
PrintError:
        LogError(Err, modname, "PrintList")
        MsgBox("Error while printing", MsgBoxStyle.Exclamation, "Error")
    End Sub

    ' mögliches Klassenwechsel
    Private Sub CreatePrintPages()
        ' Index 0 is never filled. Slots 1 to 8 hold the rider text for start positions 1 to 8.
        Dim Riders(8) As String
        Try
            ' Only page slot 0 is filled here, because pri_limit serves as the slot index for
            ' pri_class, pri_data and pri_footline.
            pri_limit = 0 ' no limit
            pr_z = 0
            pri_idx = 0
            ' The heading is the selection text cut by LeftString to 16, then "Moto " with
            ' iMotoResult + 1, then the class label. For example, iMotoResult 1 prints as Moto 2.
            pri_class(pri_limit) = LeftString(cboSelection.Text, 16) & "Moto " & iMotoResult + 1 & "     " & lblClass.Text
            With MyXML(32)
                For R As Integer = 0 To 8
                    Riders(R) = ""
                Next R
                ' The run number is the last space-separated word of the selection text, so "Heat
                ' 3" gives "3". Column 15 of table 32 is compared with it as text.
                Dim srunnumber As String = GetRunNumber(cboSelection.Text)
                ' For each start position m, the inner loop stops at the first row of the run
                ' whose column 25 equals m. Later rows with the same position are ignored, and a
                ' position with no matching row leaves its slot empty.
                For m As Integer = 1 To 8
                    For d As Integer = 0 To .limrows
                        If .data(d, 15) = srunnumber Then
                            ' Only iMotoResult 1 and 2 record anything. The position is written
                            ' into column 29 for 1 and column 30 for 2, which changes the table
                            ' data and not just the printout. Any other value leaves all eight
                            ' slots empty.
                            If iMotoResult = 1 Then
                                If CInt0(.data(d, 25)) = m Then
                                    .data(d, 29) = m
                                    Dim sStartNo = ""
                                    Dim sLastname As String = ""
                                    Dim sFirstname As String = ""
                                    Dim txt As String = ""
                                    ' The name lookup is done for row d, and only txt is read
                                    ' afterwards for the printout.
                                    modDATABASE.dbGetRiderName(d, sStartNo, sLastname, sFirstname, txt)
                                    Riders(m) = txt
                                    Exit For
                                End If
                            Else
                                If iMotoResult = 2 Then
                                    If CInt0(.data(d, 25)) = m Then
                                        .data(d, 30) = m
                                        Dim sStartNo = ""
                                        Dim sLastname As String = ""
                                        Dim sFirstname As String = ""
                                        Dim txt As String = ""
                                        modDATABASE.dbGetRiderName(d, sStartNo, sLastname, sFirstname, txt)
                                        Riders(m) = txt
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next d
                Next m
                ' SS starts as Nothing, which VB string concatenation treats as empty. The loop
                ' yields eight lines like "#1:    <rider text>", including lines for empty slots.
                Dim SS As String = Nothing
                For R As Integer = 1 To 8
                    SS = SS & "#" & R & ":    " & Riders(R) & vbCrLf
                Next R
                pri_data(pri_limit) = SS
                ' lang picks the German or English footer text for the page.
                pri_footline(pri_limit) = lang("Vorlauf Startliste nur bei GESETZTEN Klassen gültig !", "Moto startlist only guilty for SETTED classes !")
            End With
        Catch ex As Exception
            ' Errors are logged and shown but not rethrown, so PrintList goes on to print with
            ' whatever was filled so far.
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Turns a finishing position into points counting down from the field size: 6 for type "B" in
    ''' either case, else 8. For example, position 1 of type "b" gives 6 - 1 + 1 = 6, and position 3
    ''' of another type gives 8 - 3 + 1 = 6. CInt throws on a non-numeric spos, and positions above
    ''' the field size give zero or negative values.
    ''' </summary>
    Private Function GetRanking(spos As String, ttype As String) As Integer
        Dim ipos As Integer = CInt(spos)

        Dim iMax As Integer
        If UCase(ttype) = "B" Then
            iMax = 6
        Else
            iMax = 8
        End If
        GetRanking = iMax - ipos + 1
    End Function
    ''' <summary>
    ''' Collects characters from the end of txt back to the last space. "Run 12" gives "12", text
    ''' without a space comes back whole, and empty text or text ending in a space gives an empty
    ''' string.
    ''' </summary>
    Private Function GetRunNumber(txt As String) As String
        Dim tx As String = ""
        Dim ch As String = Nothing
        Dim toggle As Boolean = True
        Dim L As Integer = Len(txt)
        If L > 0 Then
            Dim n As Integer
            For n = L To 1 Step -1
                ch = Mid(txt, n, 1)
                If ch = " " Then toggle = False
                If toggle Then tx = ch & tx
            Next n
        End If
        Return tx
    End Function

    ''' <summary>
    ''' Both tables are written before CalculateRanking1 runs and before the start list form is
    ''' shown. This form is closed last.
    ''' </summary>
    Private Sub btnGotoStartlistsF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoStartlistsF4.Click
        'Speichern und zu den Startlisten
        WriteXML(32)
        WriteXML(31)
        CalculateRanking1()
        frmSLSTARTLISTFIN4MM.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The start list print button is shown only when the start mode for idx is exactly "s"; the
    ''' comparison is case-sensitive.
    ''' </summary>
    Private Sub EnablePrintButton(idx As Integer)
        With MyXML(31)
            If sStartMode(idx) = "s" Then
                btnPrintMotoStartlists.Visible = True
            Else
                btnPrintMotoStartlists.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Must run before dragging starts. aMovePos holds each label's home bounds (0 top, 1 left, 2
    ''' bottom, 3 right) for MouseUp to return to, and aResultPos holds the same bounds for the
    ''' eight text boxes used by CheckInPos. Bounds are captured once here, so moving or resizing
    ''' those controls later needs another call.
    ''' </summary>
    Private Sub InitMove()
        Dim omov As Label
        Dim otxt As TextBox
        aMovePos(1, 0) = lblMove1.Top
        aMovePos(1, 1) = lblMove1.Left
        aMovePos(1, 2) = lblMove1.Top + lblMove1.Height
        aMovePos(1, 3) = lblMove1.Left + lblMove1.Width
        omov = lblMove2
        aMovePos(2, 0) = omov.Top
        aMovePos(2, 1) = omov.Left
        aMovePos(2, 2) = omov.Top + omov.Height
        aMovePos(2, 3) = omov.Left + omov.Width
        omov = lblMove3
        aMovePos(3, 0) = omov.Top
        aMovePos(3, 1) = omov.Left
        aMovePos(3, 2) = omov.Top + omov.Height
        aMovePos(3, 3) = omov.Left + omov.Width
        omov = lblMove4
        aMovePos(4, 0) = omov.Top
        aMovePos(4, 1) = omov.Left
        aMovePos(4, 2) = omov.Top + omov.Height
        aMovePos(4, 3) = omov.Left + omov.Width
        omov = lblMove5
        aMovePos(5, 0) = omov.Top
        aMovePos(5, 1) = omov.Left
        aMovePos(5, 2) = omov.Top + omov.Height
        aMovePos(5, 3) = omov.Left + omov.Width
        omov = lblMove6
        aMovePos(6, 0) = omov.Top
        aMovePos(6, 1) = omov.Left
        aMovePos(6, 2) = omov.Top + omov.Height
        aMovePos(6, 3) = omov.Left + omov.Width
        omov = lblMove7
        aMovePos(7, 0) = omov.Top
        aMovePos(7, 1) = omov.Left
        aMovePos(7, 2) = omov.Top + omov.Height
        aMovePos(7, 3) = omov.Left + omov.Width
        omov = lblMove8
        aMovePos(8, 0) = omov.Top
        aMovePos(8, 1) = omov.Left
        aMovePos(8, 2) = omov.Top + omov.Height
        aMovePos(8, 3) = omov.Left + omov.Width
        omov = Nothing
        otxt = txtMan1
        aResultPos(1, 0) = otxt.Top
        aResultPos(1, 1) = otxt.Left
        aResultPos(1, 2) = otxt.Top + otxt.Height
        aResultPos(1, 3) = otxt.Left + otxt.Width
        otxt = txtMan2
        aResultPos(2, 0) = otxt.Top
        aResultPos(2, 1) = otxt.Left
        aResultPos(2, 2) = otxt.Top + otxt.Height
        aResultPos(2, 3) = otxt.Left + otxt.Width
        otxt = txtMan3
        aResultPos(3, 0) = otxt.Top
        aResultPos(3, 1) = otxt.Left
        aResultPos(3, 2) = otxt.Top + otxt.Height
        aResultPos(3, 3) = otxt.Left + otxt.Width
        otxt = txtMan4
        aResultPos(4, 0) = otxt.Top
        aResultPos(4, 1) = otxt.Left
        aResultPos(4, 2) = otxt.Top + otxt.Height
        aResultPos(4, 3) = otxt.Left + otxt.Width
        otxt = txtMan5
        aResultPos(5, 0) = otxt.Top
        aResultPos(5, 1) = otxt.Left
        aResultPos(5, 2) = otxt.Top + otxt.Height
        aResultPos(5, 3) = otxt.Left + otxt.Width
        otxt = txtMan6
        aResultPos(6, 0) = otxt.Top
        aResultPos(6, 1) = otxt.Left
        aResultPos(6, 2) = otxt.Top + otxt.Height
        aResultPos(6, 3) = otxt.Left + otxt.Width
        otxt = txtMan7
        aResultPos(7, 0) = otxt.Top
        aResultPos(7, 1) = otxt.Left
        aResultPos(7, 2) = otxt.Top + otxt.Height
        aResultPos(7, 3) = otxt.Left + otxt.Width
        otxt = txtMan8
        aResultPos(8, 0) = otxt.Top
        aResultPos(8, 1) = otxt.Left
        aResultPos(8, 2) = otxt.Top + otxt.Height
        aResultPos(8, 3) = otxt.Left + otxt.Width
        ' Writes each box's horizontal and vertical range, such as "100..180/50..70", into
        ' rtfDebug so the drop zones can be checked.
        Dim ss As String = ""
        For m As Integer = 1 To 8
            ss = ss & aResultPos(m, 1) & ".." & aResultPos(m, 3) & "/"
            ss = ss & aResultPos(m, 0) & ".." & aResultPos(m, 2)
            ss = ss & vbCrLf
        Next m
        rtfDebug.Text = ss
        ' Each drag label gets the start number from its matching rider label, or an empty string
        ' when that text is five characters or shorter. Orange marks a label at rest and lime
        ' marks a drop box.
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
    ''' Returns the text before the first space, but only when the label text is longer than five
    ''' characters. "123 ABCDE" gives "123", "12 AB" gives an empty string, and longer text without
    ''' a space comes back whole.
    ''' </summary>
    Private Function GetSNo(ByRef lbl As Label) As String
        Dim sStartNo As String = ""
        Dim ch As String
        Dim m As Integer
        Dim toggle As Boolean = False
        If Len(lbl.Text) > 5 Then
            For m = 1 To Len(lbl.Text)
                ch = Mid(lbl.Text, m, 1)
                If ch = " " Then toggle = True
                If Not toggle Then sStartNo = sStartNo & ch
            Next m
        End If
        Return sStartNo
    End Function
    Private Sub lblMove1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseDown
        ' Cleared on any button press, so a MouseUp that follows no left-button drag copies
        ' nothing.
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            ' nStartPos is the label's location within its parent, and nDragPos is the cursor in
            ' screen coordinates. MouseMove adds the cursor's screen offset to nStartPos.
            Me.nStartPos = lblMove1.Location
            Me.nDragPos = lblMove1.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub lblMove1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim location As Point = lblMove1.PointToScreen(New Point(e.X, e.Y))
            ' The screen-space offset keeps the label under the same point of the cursor. For
            ' example, a press at screen (500,300) with the label at (40,60), followed by a move
            ' to (530,310), puts the label at (70,70).
            Dim newLocation As Point = New Point(Me.nStartPos.X + location.X - Me.nDragPos.X, Me.nStartPos.Y + location.Y - Me.nDragPos.Y)
            'Erweitert
            If newLocation.X < Me.ClientRectangle.Left Then newLocation.X = Me.ClientRectangle.Left
            ' Together with the line above, these checks keep the label inside the form's client
            ' rectangle, comparing against the label's parent-relative location.
            If newLocation.X + lblMove1.Width > Me.ClientRectangle.Right Then newLocation.X = Me.ClientRectangle.Right - lblMove1.Width
            If newLocation.Y < Me.ClientRectangle.Top Then newLocation.Y = Me.ClientRectangle.Top
            If newLocation.Y + lblMove1.Height > Me.ClientRectangle.Bottom Then newLocation.Y = Me.ClientRectangle.Bottom - lblMove1.Height

            ' Tested with the label's top-left corner at newLocation, before it is applied below,
            ' not with the cursor point.
            CheckInPos(newLocation.X, newLocation.Y)
            ' The label turns green while its corner is over a drop box and orange otherwise.
            If inFieldIdx > 0 Then
                lblMove1.BackColor = Color.Green
            Else
                lblMove1.BackColor = Color.Orange
            End If
            ' Shows position and target index, such as "120/60/3", for tracing the drag.
            Me.lblMousePos.Text = newLocation.X & "/" & newLocation.Y & "/" & inFieldIdx
            lblMove1.Location = newLocation
        End If
    End Sub

    ''' <summary>
    ''' Reads the inFieldIdx left by the last MouseMove. The label snaps back to its InitMove home
    ''' position in every case, and its text is copied only when the last move ended over a box.
    ''' </summary>
    Private Sub lblMove1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove1.MouseUp
        With Me.lblMove1
            .Top = aMovePos(1, 0)
            .Left = aMovePos(1, 1)
        End With
        ' Resets every label and box color, which also clears the green drop highlight.
        SetBackColors2Orig()
        ' A drop overwrites the box's text while the label keeps its own, so the same start number
        ' can be dropped into several boxes.
        If inFieldIdx = 1 Then txtMan1.Text = lblMove1.Text
        If inFieldIdx = 2 Then txtMan2.Text = lblMove1.Text
        If inFieldIdx = 3 Then txtMan3.Text = lblMove1.Text
        If inFieldIdx = 4 Then txtMan4.Text = lblMove1.Text
        If inFieldIdx = 5 Then txtMan5.Text = lblMove1.Text
        If inFieldIdx = 6 Then txtMan6.Text = lblMove1.Text
        If inFieldIdx = 7 Then txtMan7.Text = lblMove1.Text
        If inFieldIdx = 8 Then txtMan8.Text = lblMove1.Text

    End Sub
    ''' <summary>
    ''' Hit-tests a point against the eight boxes stored by InitMove using strict comparisons, so
    ''' edges don't count. A box with left 100, right 180, top 50 and bottom 70 matches (120,60) but
    ''' not (100,60). Boxes are checked from 1 to 8 and a later match overwrites an earlier one, so
    ''' overlaps go to the higher number; 0 means no box. Both sides use parent-relative Top and
    ''' Left, so they line up only when the labels and boxes share a container.
    ''' </summary>
    Private Sub CheckInPos(px As Integer, py As Integer)
        inFieldIdx = 0
        If px > aResultPos(1, 1) And px < aResultPos(1, 3) And py > aResultPos(1, 0) And py < aResultPos(1, 2) Then
            inFieldIdx = 1
        End If

        If px > aResultPos(2, 1) And px < aResultPos(2, 3) And py > aResultPos(2, 0) And py < aResultPos(2, 2) Then
            inFieldIdx = 2
        End If

        If px > aResultPos(3, 1) And px < aResultPos(3, 3) And py > aResultPos(3, 0) And py < aResultPos(3, 2) Then
            inFieldIdx = 3
        End If

        If px > aResultPos(4, 1) And px < aResultPos(4, 3) And py > aResultPos(4, 0) And py < aResultPos(4, 2) Then
            inFieldIdx = 4
        End If

        If px > aResultPos(5, 1) And px < aResultPos(5, 3) And py > aResultPos(5, 0) And py < aResultPos(5, 2) Then
            inFieldIdx = 5
        End If

        If px > aResultPos(6, 1) And px < aResultPos(6, 3) And py > aResultPos(6, 0) And py < aResultPos(6, 2) Then
            inFieldIdx = 6
        End If

        If px > aResultPos(7, 1) And px < aResultPos(7, 3) And py > aResultPos(7, 0) And py < aResultPos(7, 2) Then
            inFieldIdx = 7
        End If

        If px > aResultPos(8, 1) And px < aResultPos(8, 3) And py > aResultPos(8, 0) And py < aResultPos(8, 2) Then
            inFieldIdx = 8
        End If
    End Sub
    ''' <summary>
    ''' Restores the resting colors of all eight label and box pairs. It is called by the MouseUp
    ''' handlers after each drop.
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
    ''' Same drag start as for lblMove1. nStartPos and nDragPos are shared by all labels and
    ''' overwritten on each press.
    ''' </summary>
    Private Sub lblMove2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            Me.nStartPos = lblMove2.Location
            Me.nDragPos = lblMove2.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same move, clamp and hit-test as for lblMove1, using lblMove2's own size for clamping.
    ''' </summary>
    Private Sub lblMove2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim location As Point = lblMove2.PointToScreen(New Point(e.X, e.Y))
            Dim newLocation As Point = New Point(Me.nStartPos.X + location.X - Me.nDragPos.X, Me.nStartPos.Y + location.Y - Me.nDragPos.Y)
            'Erweitert
            If newLocation.X < Me.ClientRectangle.Left Then newLocation.X = Me.ClientRectangle.Left
            If newLocation.X + lblMove2.Width > Me.ClientRectangle.Right Then newLocation.X = Me.ClientRectangle.Right - lblMove2.Width
            If newLocation.Y < Me.ClientRectangle.Top Then newLocation.Y = Me.ClientRectangle.Top
            If newLocation.Y + lblMove2.Height > Me.ClientRectangle.Bottom Then newLocation.Y = Me.ClientRectangle.Bottom - lblMove2.Height

            CheckInPos(newLocation.X, newLocation.Y)
            If inFieldIdx > 0 Then
                lblMove2.BackColor = Color.Green
            Else
                lblMove2.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = newLocation.X & "/" & newLocation.Y & "/" & inFieldIdx
            lblMove2.Location = newLocation
        End If
    End Sub

    ''' <summary>
    ''' Returns lblMove2 to row 2 of aMovePos and copies its text into the box it was dropped on, if
    ''' any.
    ''' </summary>
    Private Sub lblMove2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove2.MouseUp
        With Me.lblMove2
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

    End Sub

    ''' <summary>
    ''' Drag start for the third label, storing the same shared anchor pair.
    ''' </summary>
    Private Sub lblMove3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            Me.nStartPos = lblMove3.Location
            Me.nDragPos = lblMove3.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Same move and hit-test as the other labels, clamped by lblMove3's size.
    ''' </summary>
    Private Sub lblMove3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim location As Point = lblMove3.PointToScreen(New Point(e.X, e.Y))
            Dim newLocation As Point = New Point(Me.nStartPos.X + location.X - Me.nDragPos.X, Me.nStartPos.Y + location.Y - Me.nDragPos.Y)
            'Erweitert
            If newLocation.X < Me.ClientRectangle.Left Then newLocation.X = Me.ClientRectangle.Left
            If newLocation.X + lblMove3.Width > Me.ClientRectangle.Right Then newLocation.X = Me.ClientRectangle.Right - lblMove3.Width
            If newLocation.Y < Me.ClientRectangle.Top Then newLocation.Y = Me.ClientRectangle.Top
            If newLocation.Y + lblMove3.Height > Me.ClientRectangle.Bottom Then newLocation.Y = Me.ClientRectangle.Bottom - lblMove3.Height

            CheckInPos(newLocation.X, newLocation.Y)
            If inFieldIdx > 0 Then
                lblMove3.BackColor = Color.Green
            Else
                lblMove3.BackColor = Color.Orange
            End If
            Me.lblMousePos.Text = newLocation.X & "/" & newLocation.Y & "/" & inFieldIdx
            lblMove3.Location = newLocation
        End If
    End Sub
    ''' <summary>
    ''' Sends lblMove3 back to row 3 of aMovePos and fills the target box from inFieldIdx.
    ''' </summary>
    Private Sub lblMove3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove3.MouseUp
        With Me.lblMove3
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

    End Sub

    ''' <summary>
    ''' Drag start for the fourth label, resetting inFieldIdx and storing the shared anchors on a
    ''' left press.
    ''' </summary>
    Private Sub lblMove4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMove4.MouseDown
        inFieldIdx = 0
        If e.Button = MouseButtons.Left Then
            Me.nStartPos = lblMove4.Location
            Me.nDragPos = lblMove4.PointToScreen(New Point(e.X, e.Y))
        End If
    End Sub

End Class
