''' <summary>
''' Edits the run-group table in MyXML slot 7. The grid shows every row. A double-click or the
''' selection combo sets actrow and copies that row's 36 columns into TextBox0 to TextBox35. Saving
''' checks the boxes back into the row, writes and rereads the file, and redraws the grid. The text
''' of lblMode carries the mode between calls: NewEntry sets "NEU" and points actrow one past
''' limrows, EditEntry sets "EDT", and SaveEntry grows limrows only in NEU mode. After a save, sort
''' or delete, actrow is -1 until a row is chosen again. Printing first builds page texts in
''' pri_data, then opens the print dialog.
''' </summary>
Public Class frmRBRUNSMM

    ''' <summary>
    ''' Selects the MyXML slot that the load, edit, save, sort, delete and print code of this form
    ''' pass to the shared database routines.
    ''' </summary>
    Private dbindex As Integer = 7
    ''' <summary>
    ''' Passed to LogError so a logged failure names this form.
    ''' </summary>
    Private formname = "frmRBRUNSMM"
    ''' <summary>
    ''' Shown in the title bar and reused as pri_title when printing.
    ''' </summary>
    Private formtitle = "Laufgruppenschema Mixed Motos/Full Gates"
    ''' <summary>
    ''' Used only in the texts of the sort message and the exit prompt.
    ''' </summary>
    Private dbtitle = "runsmm.xml"

    Private Sub frmRBRUNSMM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(Me)
        ShowFormTitle(Me, formtitle)
        ' "?" is neither "NEU" nor "EDT". SaveEntry only tests for "NEU", so in any other mode it
        ' writes into the row at the current actrow without growing limrows.
        lblMode.Text = "?"
        ShowXML(Me, dgvData, dbindex)
        ' lblCell is refreshed from ShowCell whenever actrow changes, so it follows the current
        ' selection.
        lblCell.Text = ShowCell(dbindex)
    End Sub

    Private Sub frmRBRUNSMM_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Errors while setting the grid size are ignored.
        On Error Resume Next
        With Me.dgvData
            ' Keeps the grid's left offset on both sides plus one more. For example, Left 12 and
            ' form width 1000 give a grid width of 964, and Top 80 with form height 700 gives a
            ' height of 580.
            .Width = Me.Width - 3 * .Left
            .Height = CInt(Me.Height - 1.5 * .Top)
        End With
    End Sub

    ''' <summary>
    ''' Copies row actrow of the table into the text boxes, with column n going to TextBoxn for n
    ''' from 0 to 35. The caller must set actrow first. If actrow is out of range, the first array
    ''' access throws, and the catch logs it and shows a message.
    ''' </summary>
    Private Sub SetDataToTextBox()
        Dim actrow As Integer

        Try
            With MyXML(dbindex)
                actrow = .actrow
                Me.TextBox0.Text = .data(actrow, 0)
                Me.TextBox1.Text = .data(actrow, 1)
                Me.TextBox2.Text = .data(actrow, 2)
                Me.TextBox3.Text = .data(actrow, 3)
                Me.TextBox4.Text = .data(actrow, 4)
                Me.TextBox5.Text = .data(actrow, 5)
                Me.TextBox6.Text = .data(actrow, 6)
                Me.TextBox7.Text = .data(actrow, 7)
                Me.TextBox8.Text = .data(actrow, 8)
                Me.TextBox9.Text = .data(actrow, 9)
                Me.TextBox10.Text = .data(actrow, 10)
                Me.TextBox11.Text = .data(actrow, 11)
                Me.TextBox12.Text = .data(actrow, 12)
                Me.TextBox13.Text = .data(actrow, 13)
                Me.TextBox14.Text = .data(actrow, 14)
                Me.TextBox15.Text = .data(actrow, 15)
                Me.TextBox16.Text = .data(actrow, 16)
                Me.TextBox17.Text = .data(actrow, 17)
                Me.TextBox18.Text = .data(actrow, 18)
                Me.TextBox19.Text = .data(actrow, 19)
                Me.TextBox20.Text = .data(actrow, 20)
                Me.TextBox21.Text = .data(actrow, 21)
                Me.TextBox22.Text = .data(actrow, 22)
                Me.TextBox23.Text = .data(actrow, 23)
                Me.TextBox24.Text = .data(actrow, 24)
                Me.TextBox25.Text = .data(actrow, 25)
                Me.TextBox26.Text = .data(actrow, 26)
                Me.TextBox27.Text = .data(actrow, 27)
                Me.TextBox28.Text = .data(actrow, 28)
                Me.TextBox29.Text = .data(actrow, 29)
                Me.TextBox30.Text = .data(actrow, 30)
                Me.TextBox31.Text = .data(actrow, 31)
                Me.TextBox32.Text = .data(actrow, 32)
                Me.TextBox33.Text = .data(actrow, 33)
                Me.TextBox34.Text = .data(actrow, 34)
                Me.TextBox35.Text = .data(actrow, 35)
            End With

        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the text boxes back into the in-memory row actrow. Only SaveEntry then writes the
    ''' file. If a check throws partway, the columns before it already hold their new values.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        Dim actrow As Integer

        Try
            With MyXML(dbindex)
                actrow = .actrow
                ' Only column 2 (track) goes through CheckTrack; all other columns, including the
                ' ID, go through CheckNumber0.
                .data(actrow, 0) = CheckNumber0(Me.TextBox0.Text)
                .data(actrow, 1) = CheckNumber0(Me.TextBox1.Text)
                .data(actrow, 2) = CheckTrack(Me.TextBox2.Text)
                .data(actrow, 3) = CheckNumber0(Me.TextBox3.Text)
                .data(actrow, 4) = CheckNumber0(Me.TextBox4.Text)
                .data(actrow, 5) = CheckNumber0(Me.TextBox5.Text)
                .data(actrow, 6) = CheckNumber0(Me.TextBox6.Text)
                .data(actrow, 7) = CheckNumber0(Me.TextBox7.Text)
                .data(actrow, 8) = CheckNumber0(Me.TextBox8.Text)
                .data(actrow, 9) = CheckNumber0(Me.TextBox9.Text)
                .data(actrow, 10) = CheckNumber0(Me.TextBox10.Text)
                .data(actrow, 11) = CheckNumber0(Me.TextBox11.Text)
                .data(actrow, 12) = CheckNumber0(Me.TextBox12.Text)
                .data(actrow, 13) = CheckNumber0(Me.TextBox13.Text)
                .data(actrow, 14) = CheckNumber0(Me.TextBox14.Text)
                .data(actrow, 15) = CheckNumber0(Me.TextBox15.Text)
                .data(actrow, 16) = CheckNumber0(Me.TextBox16.Text)
                .data(actrow, 17) = CheckNumber0(Me.TextBox17.Text)
                .data(actrow, 18) = CheckNumber0(Me.TextBox18.Text)
                .data(actrow, 19) = CheckNumber0(Me.TextBox19.Text)
                .data(actrow, 20) = CheckNumber0(Me.TextBox20.Text)
                .data(actrow, 21) = CheckNumber0(Me.TextBox21.Text)
                .data(actrow, 22) = CheckNumber0(Me.TextBox22.Text)
                .data(actrow, 23) = CheckNumber0(Me.TextBox23.Text)
                .data(actrow, 24) = CheckNumber0(Me.TextBox24.Text)
                .data(actrow, 25) = CheckNumber0(Me.TextBox25.Text)
                .data(actrow, 26) = CheckNumber0(Me.TextBox26.Text)
                .data(actrow, 27) = CheckNumber0(Me.TextBox27.Text)
                .data(actrow, 28) = CheckNumber0(Me.TextBox28.Text)
                .data(actrow, 29) = CheckNumber0(Me.TextBox29.Text)
                .data(actrow, 30) = CheckNumber0(Me.TextBox30.Text)
                .data(actrow, 31) = CheckNumber0(Me.TextBox31.Text)
                .data(actrow, 32) = CheckNumber0(Me.TextBox32.Text)
                .data(actrow, 33) = CheckNumber0(Me.TextBox33.Text)
                .data(actrow, 34) = CheckNumber0(Me.TextBox34.Text)
                .data(actrow, 35) = CheckNumber0(Me.TextBox35.Text)
            End With

        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears all 36 boxes only. Neither actrow nor the table is changed here.
    ''' </summary>
    Private Sub RemoveDataFromTextBox()

        Try
            With Me
                .TextBox0.Text = ""
                .TextBox1.Text = ""
                .TextBox2.Text = ""
                .TextBox3.Text = ""
                .TextBox4.Text = ""
                .TextBox5.Text = ""
                .TextBox6.Text = ""
                .TextBox7.Text = ""
                .TextBox8.Text = ""
                .TextBox9.Text = ""
                .TextBox10.Text = ""
                .TextBox11.Text = ""
                .TextBox12.Text = ""
                .TextBox13.Text = ""
                .TextBox14.Text = ""
                .TextBox15.Text = ""
                .TextBox16.Text = ""
                .TextBox17.Text = ""
                .TextBox18.Text = ""
                .TextBox19.Text = ""
                .TextBox20.Text = ""
                .TextBox21.Text = ""
                .TextBox22.Text = ""
                .TextBox23.Text = ""
                .TextBox24.Text = ""
                .TextBox25.Text = ""
                .TextBox26.Text = ""
                .TextBox27.Text = ""
                .TextBox28.Text = ""
                .TextBox29.Text = ""
                .TextBox30.Text = ""
                .TextBox31.Text = ""
                .TextBox32.Text = ""
                .TextBox33.Text = ""
                .TextBox34.Text = ""
                .TextBox35.Text = ""
            End With

        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    Private Sub btnNew_Click(sender As Object, e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Shows the combo with one label per row. Choosing an item hands control to
    ''' cboSelection_SelectedIndexChanged, which loads that row for editing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click

        With Me.cboSelection
            .Visible = True
            .Items.Clear()
            ' Items are added in row order so the selected index maps directly to actrow.
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetTrackRiders(i))
            Next
        End With

    End Sub

    ''' <summary>
    ''' Builds the label used in the edit combo and in the delete messages from column 2 (track) and
    ''' column 1 (riders).
    ''' </summary>
    Private Function GetTrackRiders(idx As Integer) As String
        Dim tb As String = ""

        With MyXML(dbindex)
            ' Example: track "A" with 12 riders gives "A-Bahn, 12 Fahrer".
            tb = .data(idx, 2) + "-Bahn, "
            tb = tb + .data(idx, 1) + " Fahrer"
        End With

        Return tb

    End Function

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    Private Sub btnSaveNew_Click(sender As Object, e As System.EventArgs) Handles btnSaveNew.Click
        ' SaveEntry clears the boxes and sets actrow to -1, so NewEntry must run after it.
        SaveEntry()
        NewEntry()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As System.EventArgs) Handles btnExport.Click
        ExportList()
    End Sub

    Private Sub btnSort_Click(sender As Object, e As System.EventArgs) Handles btnSort.Click
        SortList()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        DeleteEntry()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    ''' <summary>
    ''' Prepares a blank entry. Nothing is stored until SaveEntry runs. The table needs a row at
    ''' index limrows + 1 for GetDataFromTextBox to write into.
    ''' </summary>
    Private Sub NewEntry()
        Dim actrow As Integer

        Try
            ' "NEU" is the signal that makes SaveEntry grow limrows before writing.
            Me.lblMode.Text = "NEU"
            RemoveDataFromTextBox()

            ' TextBox0 is disabled, so the ID can only come from FindUniqueID or from a loaded
            ' row.
            Me.TextBox0.Text = FindUniqueID(dbindex)

            ' The new row goes after the last one; limrows grows only in SaveEntry.
            actrow = MyXML(dbindex).limrows + 1     'New row at end of database
            MyXML(dbindex).actrow = actrow
            Me.lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Both callers set actrow before calling this. "EDT" makes SaveEntry overwrite the row in
    ''' place.
    ''' </summary>
    Private Sub EditEntry()

        Try
            Me.lblMode.Text = "EDT"
            SetDataToTextBox()
            Me.lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Example: with limrows 4 (rows 0 to 4), NewEntry sets actrow to 5. Here limrows becomes 5,
    ''' row 5 is filled from the boxes, and the file is written with six rows.
    ''' </summary>
    Private Sub SaveEntry()

        Try
            ' Only NewEntry sets "NEU"; limrows must grow before GetDataFromTextBox so that actrow
            ' lies within 0..limrows when written.
            If Me.lblMode.Text = "NEU" Then
                MyXML(dbindex).limrows = MyXML(dbindex).limrows + 1
            End If

            GetDataFromTextBox()
            ' The file is written and then read back, so the table in memory matches the stored
            ' file before the grid is redrawn.
            WriteXML(dbindex)
            ReadXML(dbindex)

            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            ' -1 means no row is selected; DeleteEntry does nothing until a row is picked again.
            MyXML(dbindex).actrow = -1
            Me.lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            ' On failure, the form drops back to no mode and clears the boxes. actrow keeps its
            ' value.
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Writes a semicolon-separated file: a title line, a header line, then one line per row from 0
    ''' to limrows. Each line holds columns 0 to maxcols.
    ''' </summary>
    Private Sub ExportList()
        Dim row As Integer
        Dim col As Integer
        Dim txt As String

        Try
            ' MyXML(7) is the same table as dbindex (7); both must change together.
            With MyXML(7)
                ' OpenMode.Output replaces whatever the file held before.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Laufgruppen Schema Mixed Motos;")
                ' The header names columns 0..35 in the order of TextBox0..TextBox35.
                PrintLine(5, "ID;Riders;Track;Moto1;Moto2;Moto3;Moto4;Moto5;Moto6;Moto7;Moto8;Fin4_1;Fin4_2;Fin4_3;Fin4_4;Fin2_1;Fin2_2;Fin1_A;Fin1_B;Fin1_P;Moto9;Moto10;Moto11;Moto12;Moto13;Moto14;Moto15;Moto16;Fin8_1;Fin8_2;Fin8_3;Fin8_4;Fin8_5;Fin8_6;Fin8_7;Fin8_8")
                For row = 0 To .limrows
                    txt = ""
                    For col = 0 To .maxcols
                        ' Every field, including the last, is followed by ";". With 36 columns a
                        ' line therefore ends in a trailing separator.
                        txt = txt + .data(row, col) + ";"
                    Next
                    PrintLine(5, txt)
                Next
                FileClose(5)
            End With

        Catch ex As Exception
            ' Closes file number 5 if opening or writing failed, so a later export can open it
            ' again.
            FileClose(5)
            LogError(Err, formname, "ExportList")
            MsgBox("Error while exporting database", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Sorts only after a Yes and a column number. "No" leaves the table untouched. Rows 0 to
    ''' limrows are sorted in memory, written, reread and redrawn.
    ''' </summary>
    Private Sub SortList()
        Dim ask As Integer
        Dim msg, ttl, ds As String
        Dim icol As Integer

        Try
            msg = "Wollen Sie die Datenbank wirklich sortieren ?"
            ttl = "Datenbank sortieren"

            ask = MsgBox(msg, vbYesNo + vbQuestion, ttl)
            If ask = vbYes Then

                msg = "Geben Sie die Spalte nach der sortiert werden soll ein:"
                ds = InputBox(msg, ttl)

                ' Non-numeric or empty input (Cancel returns "") throws and ends in the catch
                ' before sorting, so the data stays unsorted.
                icol = ds
                ' The whole row moves, so all 36 columns stay together under the sort key in
                ' column icol.
                QuickSortMultiDim(MyXML(dbindex).data, icol, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                Me.lblMode.Text = "?"
                ' Sorting moves rows, so a kept actrow would point at a different entry. Clearing
                ' it forces a new selection.
                MyXML(dbindex).actrow = -1

                ShowInfo(dbtitle & " wurde neu sortiert")
            End If

        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing while actrow is -1, which holds after load-time saves, sorts and deletes until
    ''' a row is picked by double-click or combo.
    ''' </summary>
    Private Sub DeleteEntry()
        Dim ask As Integer
        Dim msg, ttl, tf As String

        Try
            With MyXML(dbindex)
                If .actrow >= 0 Then
                    ' Captured before the row is marked and reloaded, so the final info message
                    ' still names the deleted entry.
                    tf = GetTrackRiders(.actrow)

                    msg = "Wollen Sie das Laufgruppen Schema für " + tf + " wirklich löschen ?"
                    ttl = "Laufgruppen Schema löschen"

                    ' Only a Yes marks the row. Any other answer leaves the table and selection as
                    ' they were.
                    ask = MsgBox(msg, vbYesNo + vbQuestion, ttl)
                    If ask = vbYes Then
                        ' The row is not removed here; its ID becomes "DEL" and the file is
                        ' written and read back.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)

                        RemoveDataFromTextBox()
                        Me.lblCell.Text = ShowCell(dbindex)
                        Me.lblMode.Text = "?"

                        ShowInfo("Laufgruppen Schema " + tf + " wurde aus Datenbank gelöscht !")
                        ' Cleared last, so a second click on Delete does nothing until a row is
                        ' chosen again.
                        .actrow = -1
                    End If
                End If
            End With

        Catch ex As Exception
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Closes only on Yes. Text typed into the boxes is not saved here; only SaveEntry stores it.
    ''' </summary>
    Private Sub ExitForm()
        Dim ask As Integer
        Dim msg As String = "Wollen Sie die Datenbank <" & dbtitle & "> wirklich schliessen ?"
        Dim ttl As String = dbtitle & " beenden"

        ask = MsgBox(msg, vbYesNo + vbQuestion, ttl)
        If ask = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick

        Dim actview As Integer

        actview = e.RowIndex
        ' Grid row 0 is the headline, so double-clicking grid row 3 edits data row 2. Clicks on
        ' the headline or on the column header (index -1) are ignored.
        If actview > 0 Then
            actview = actview - 1     'Minus Headline in Datagridview
            ' actrow must be set before EditEntry, because SetDataToTextBox reads the row from it.
            MyXML(dbindex).actrow = actview
            EditEntry()
        End If

    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected. Returning keeps actrow from becoming -1
        ' and EditEntry from reading an invalid row.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        ' The combo index is the data row because btnEdit adds one item per row from 0 to
        ' limrows in order.
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        ' Hiding the combo means the next selection starts again from btnEdit, which refills it
        ' with the current rows.
        cboSelection.Visible = False
    End Sub

    ''' <summary>
    ''' Sets the shared pri_ values, builds the page texts, then shows the print dialog and prints
    ''' ListView1 with its choices. On Error Resume Next lets every later step run even if an
    ''' earlier one fails.
    ''' </summary>
    Private Sub PrintList()
        On Error Resume Next

        ClearPrintBuffer()

        pri_mode = 7
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 25
        pri_idx = 0

        CreatePrintPages()

        Dim lvPrint As clsListviewPrint
        Dim header As String = "Hier kommt die Überschrift" + vbCrLf + "_______" 'damit wird der Rest ganz nach unten geschoben
        Dim printerName As String = Nothing 'Printernamen hier vorgeben
        ' Built before the dialog, but only used when the dialog is not cancelled.
        lvPrint = New clsListviewPrint(Me.ListView1, header)
        Using frm As New frmPRINTSTART
            With frm
                .FormularName = "Drucken Listview"
                .PrinterName = printerName
                .Copies = 1
                .ShowDialog()
                ' Exit Sub inside Using still disposes the dialog, and nothing is printed.
                If .Cancel = True Then
                    Exit Sub
                Else
                    Application.DoEvents()
                    lvPrint.Copies = .Copies
                    lvPrint.Preview = .Preview
                    lvPrint.PrinterName = .PrinterName
                    ' Paper orientation comes from the radio buttons, not from pri_mode.
                    lvPrint.Landscape = Me.rbtQuer.Checked
                    lvPrint.ListviewAlignCenter = Me.chkAlign.Checked
                    lvPrint.Print(Nothing)
                End If
            End With
        End Using

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Builds one text line per data row and groups the lines into page strings in pri_data, with
    ''' pri_limit ending as the last page index. Example: limrows 49 (50 rows) gives pages 0 and 1
    ''' of 21 rows each and page 2 with 8 rows, so pri_limit is 2. With limrows 20 (21 rows), there
    ''' is no break and pri_limit stays 0.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim idx As Integer
        Dim rowlim As Integer = 20
        Dim row As Integer

        Dim linedata As String


        Try
            ' Overrides the pri_limit = 25 set in PrintList; here pri_limit is a page index
            ' starting at 0.
            pri_limit = 0
            row = 0

            With MyXML(dbindex)
                linedata = ""
                For idx = 0 To .limrows
                    row = row + 1

                    ' Example start of a line: track A with 12 riders gives "A-Bahn 12 Fahrer =>".
                    linedata = linedata + .data(idx, 2) + "-Bahn "            'Bahn
                    linedata = linedata + .data(idx, 1) + " Fahrer =>"        'number of riders

                    ' Motos 1 to 8 come from columns 3 to 10, and motos 9 to 16 from columns 20 to
                    ' 27.
                    linedata = linedata + " M1-8:" + .data(idx, 3) + "/" + .data(idx, 4) + "/" + .data(idx, 5) + "/" + .data(idx, 6) + "/" + .data(idx, 7) + "/" + .data(idx, 8) + "/" + .data(idx, 9) + "/" + .data(idx, 10) 'Moto 1-8
                    linedata = linedata + " M9-16:" + .data(idx, 20) + "/" + .data(idx, 21) + "/" + .data(idx, 22) + "/" + .data(idx, 23) + "/" + .data(idx, 24) + "/" + .data(idx, 25) + "/" + .data(idx, 26) + "/" + .data(idx, 27) 'Moto 9-16

                    ' The printed order differs from the column order. The eighth-finals in
                    ' columns 28 to 35 come before the quarter-finals in columns 11 to 14, then
                    ' the semi-finals in 15 and 16, then columns 17 to 19.
                    linedata = linedata + " F1/8:" + .data(idx, 28) + "+" + .data(idx, 29) + "+" + .data(idx, 30) + "+" + .data(idx, 31) + "+" + .data(idx, 32) + "+" + .data(idx, 33) + "+" + .data(idx, 34) + "+" + .data(idx, 35) 'F1/8
                    linedata = linedata + " F1/4:" + .data(idx, 11) + "+" + .data(idx, 12) + "+" + .data(idx, 13) + "+" + .data(idx, 14) 'F1/4
                    linedata = linedata + " F1/2:" + .data(idx, 15) + "+" + .data(idx, 16) 'F1/2
                    linedata = linedata + " F1 A/B/P:" + .data(idx, 17) + "/" + .data(idx, 18) + "/" + .data(idx, 19) 'Finals

                    ' vbCrLf separates the rows inside one page string.
                    linedata = linedata + vbCrLf 'New Line

                    ' The current page text is stored after every line, so an unfinished last page
                    ' is kept.
                    pri_data(pri_limit) = linedata
                    ' A page closes after its 21st line (rowlim + 1).
                    If row > rowlim And idx < .limrows Then
                        pri_limit = pri_limit + 1
                        row = 0
                        ' The new slot briefly gets the finished page's text. The next pass
                        ' overwrites it with the new page's first line, and the idx < .limrows
                        ' check ensures such a next pass always follows.
                        pri_data(pri_limit) = linedata
                        linedata = ""
                    End If

                Next
            End With


        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

End Class
