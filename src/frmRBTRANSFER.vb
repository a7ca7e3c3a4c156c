''' <summary>
''' Edits the table held in the shared MyXML(dbindex) slot through twelve text boxes that map
''' one-to-one onto columns 0 to 11, and shows the whole table in dgvData. A row is picked by
''' double-clicking the grid or through the cboSelection list, which sets MyXML(dbindex).actrow and
''' copies that row into the boxes. SaveEntry writes the boxes back into the shared array, writes
''' and rereads the XML file, and redraws the grid. lblMode carries the state: "NEU" makes the save
''' append a row, while "EDT" and "?" do not. NewEntry must point actrow at limrows + 1 before
''' SaveEntry raises limrows, so that the new row falls inside the 0..limrows range that every loop
''' uses.
''' </summary>
Public Class frmRBTRANSFER

    ''' <summary>
    ''' Slot in the shared MyXML array for this form; ExportList uses the literal 2, which is the
    ''' same slot.
    ''' </summary>
    Private dbindex As Integer = 2
    Private formname = "frmRBTRANSFER"
    Private formtitle = "Transfer / Aufstieg System"
    Private dbtitle = "transfer.xml"

    Private Sub frmRBTRANSFER_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(Me)
        ShowFormTitle(Me, formtitle)
        ' "?" means neither a new entry nor an edit is in progress.
        lblMode.Text = "?"
        ShowXML(Me, dgvData, dbindex)
        lblCell.Text = ShowCell(dbindex)
    End Sub

    Private Sub frmRBTRANSFER_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Any error from the size assignments below is skipped, so a resize never raises.
        On Error Resume Next
        With Me.dgvData
            ' Keeps equal margins, e.g. Left 10 on an 800-wide form gives a grid width of 770.
            .Width = Me.Width - 3 * .Left
            ' E.g. Top 50 on a 600-high form gives 600 - 75 = 525; CInt rounds the fractional
            ' result.
            .Height = CInt(Me.Height - 1.5 * .Top)
        End With
    End Sub

    ''' <summary>
    ''' Copies the row at actrow, columns 0 to 11, into TextBox0 to TextBox11 in the same order.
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
            End With

        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of SetDataToTextBox: column 2 is passed through CheckTrack, and every other column,
    ''' the ID included, through CheckNumber0 before being stored at actrow.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        Dim actrow As Integer

        Try
            With MyXML(dbindex)
                actrow = .actrow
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
            End With

        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Empties all twelve boxes; used before a new entry and after save or delete so stale values
    ''' are not carried over.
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
            End With

        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    Private Sub btnNew_Click(sender As Object, e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click

        ' Fills the list with limrows + 1 entries in data order, so a list index equals a data row
        ' index, which cboSelection_SelectedIndexChanged relies on.
        With Me.cboSelection
            .Visible = True
            .Items.Clear()
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetTrackRuns(i))
            Next
        End With

    End Sub

    ''' <summary>
    ''' Builds a label from track (column 2), number of runs (column 1) and run number (column 3),
    ''' e.g. "A", "3", "5" gives "A-Bahn, 3 Motos, Lauf Nr. 5".
    ''' </summary>
    Private Function GetTrackRuns(idx As Integer) As String
        Dim tb As String = ""

        With MyXML(dbindex)
            tb = .data(idx, 2) + "-Bahn, "
            tb = tb + .data(idx, 1) + " Motos, Lauf Nr. "
            tb = tb + .data(idx, 3)
        End With

        Return tb

    End Function

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    Private Sub btnSaveNew_Click(sender As Object, e As System.EventArgs) Handles btnSaveNew.Click
        ' Saving first resets mode and actrow, so NewEntry then starts from a clean state.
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

    Private Sub NewEntry()
        Dim actrow As Integer

        Try
            Me.lblMode.Text = "NEU"
            RemoveDataFromTextBox()

            ' The new row's ID is generated up front and shown in TextBox0, so it is stored with
            ' the other columns on save.
            Me.TextBox0.Text = FindUniqueID(dbindex)

            ' limrows itself is not raised here; SaveEntry does that only in "NEU" mode, so
            ' abandoning the new entry leaves the row count unchanged.
            actrow = MyXML(dbindex).limrows + 1     'New row at end of database
            MyXML(dbindex).actrow = actrow
            Me.lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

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

    Private Sub SaveEntry()

        Try
            ' Appending row: e.g. limrows 4, NewEntry set actrow to 5, and this raises limrows to
            ' 5 so the new row is included in later 0..limrows loops.
            If Me.lblMode.Text = "NEU" Then
                MyXML(dbindex).limrows = MyXML(dbindex).limrows + 1
            End If

            GetDataFromTextBox()
            ' Write then reread, so the grid below is drawn from the data as stored in the file.
            WriteXML(dbindex)
            ReadXML(dbindex)

            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            ' -1 marks "no row selected", which DeleteEntry checks before doing anything.
            MyXML(dbindex).actrow = -1
            Me.lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            ' On failure the boxes and mode are reset too, so a half-finished entry is not saved
            ' by a later click.
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    Private Sub ExportList()
        Dim row As Integer
        Dim col As Integer
        Dim txt As String

        Try
            With MyXML(2)
                ' File number 5 is fixed; the Catch also closes it, so the handle is released if
                ' writing fails.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Transfer System;")
                PrintLine(5, "ID;NoOfRuns;Track;RunNo;F1/2-1a;F1/2-1b;F1/2-2a;F1/2-2b;F1/4-1;F1/4-2;F1/4-3;F1/4-4")
                For row = 0 To .limrows
                    txt$ = ""
                    ' Each row becomes maxcols + 1 fields, each followed by ";", matching the
                    ' header line above.
                    For col = 0 To .maxcols
                        txt = txt + .data(row, col) + ";"
                    Next
                    PrintLine(5, txt)
                Next
                FileClose(5)
            End With

        Catch ex As Exception
            FileClose(5)
            LogError(Err, formname, "ExportList")
            MsgBox("Error while exporting database", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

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

                ' Implicit string-to-integer conversion; a cancelled prompt or non-numeric text
                ' throws here and ends in the error message, before anything is sorted.
                icol = ds
                ' Sorts only rows 0 to limrows of the shared array in place, by the given column,
                ' before the result is written back to the file.
                QuickSortMultiDim(MyXML(dbindex).data, icol, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                Me.lblMode.Text = "?"
                MyXML(dbindex).actrow = -1

                ShowInfo(dbtitle & " wurde neu sortiert")
            End If

        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub

    Private Sub DeleteEntry()
        Dim ask As Integer
        Dim msg, ttl, tf As String

        Try
            With MyXML(dbindex)
                ' Only acts when a row was selected by double-click or list; actrow is -1
                ' otherwise.
                If .actrow >= 0 Then
                    tf = GetTransfer(.actrow)

                    msg = "Wollen Sie die Transferdaten für " + tf + " wirklich löschen ?"
                    ttl = "Transfer löschen"

                    ask = MsgBox(msg, vbYesNo + vbQuestion, ttl)
                    If ask = vbYes Then
                        ' The row is flagged by replacing its ID with "DEL", then written out and
                        ' reread like a save.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)

                        RemoveDataFromTextBox()
                        Me.lblCell.Text = ShowCell(dbindex)
                        Me.lblMode.Text = "?"

                        ShowInfo("Transfer Einteilungen " + tf + " wurde aus Datenbank gelöscht !")
                        ' Reset last, after the message, so the shown name still refers to the
                        ' deleted row.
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
    ''' Builds the same text as GetTrackRuns, here used to name the row in the delete prompt and the
    ''' confirmation message.
    ''' </summary>
    Private Function GetTransfer(idx As Integer) As String
        Dim tf As String = ""

        With MyXML(dbindex)
            tf = .data(idx, 2) + "-Bahn, "
            tf = tf + .data(idx, 1) + " Motos, Lauf Nr. "
            tf = tf + .data(idx, 3)
        End With

        Return tf
    End Function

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
        ' Grid row n maps to data row n - 1, so a double-click on grid row 0 or the header (-1)
        ' selects nothing.
        If actview > 0 Then
            actview = actview - 1     'Minus Headline in Datagridview
            MyXML(dbindex).actrow = actview
            EditEntry()
        End If

    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' Clearing the items raises this event with index -1; the guard ignores it.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        cboSelection.Visible = False
    End Sub

    Private Sub PrintList()
        ' Errors in the print setup are skipped instead of stopping the form.
        On Error Resume Next

        ClearPrintBuffer()

        pri_mode = 2    'Hochformat
        pri_organisation = MyApp.owner
        pri_title = formtitle
        ' Overwritten by CreatePrintPages, which resets pri_limit to 0 and counts the filled page
        ' slots.
        pri_limit = 25
        pri_idx = 0

        CreatePrintPages()

        Dim lvPrint As clsListviewPrint
        Dim header As String = "Hier kommt die Überschrift" + vbCrLf + "_______" 'damit wird der Rest ganz nach unten geschoben
        Dim printerName As String = Nothing 'Printernamen hier vorgeben
        lvPrint = New clsListviewPrint(Me.ListView1, header)
        Using frm As New frmPRINTSTART
            With frm
                .FormularName = "Drucken Listview"
                .PrinterName = printerName
                .Copies = 1
                .ShowDialog()
                ' Cancelling the dialog leaves without printing anything.
                If .Cancel = True Then
                    Exit Sub
                Else
                    Application.DoEvents()
                    lvPrint.Copies = .Copies
                    lvPrint.Preview = .Preview
                    lvPrint.PrinterName = .PrinterName
                    ' Orientation and centring come from the form's own controls, not from the
                    ' dialog.
                    lvPrint.Landscape = Me.rbtQuer.Checked
                    lvPrint.ListviewAlignCenter = Me.chkAlign.Checked
                    lvPrint.Print(Nothing)
                End If
            End With
        End Using

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Packs one text line per data row into pri_data, one slot per page, with pri_limit ending on
    ''' the index of the last filled slot.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim idx As Integer
        Dim rowlim As Integer = 20
        Dim row As Integer

        Dim linedata As String
        Dim txttrans As String


        Try
            pri_limit = 0
            row = 0

            With MyXML(dbindex)
                linedata = ""
                txttrans = ""
                For idx = 0 To .limrows
                    row = row + 1

                    ' Line layout: track, number of runs, run number, then the two F1/2 pairs
                    ' (columns 4 to 7) and the four F1/4 values (columns 8 to 11).
                    linedata = linedata + .data(idx, 2) + "-Bahn "            'Bahn
                    linedata = linedata + .data(idx, 1) + " Läufe Lauf Nr.: " 'number of runs
                    linedata = linedata + .data(idx, 3)                       'Runnr

                    linedata = linedata + " F1/2-1:" + .data(idx, 4) + "+" + .data(idx, 5) + " F1/2-2:" + .data(idx, 6) + "+" + .data(idx, 7) 'F1/2-1, F1/2-2

                    linedata = linedata + " F1/4:" + .data(idx, 8) + "+" + .data(idx, 9) + "+" + .data(idx, 10) + "+" + .data(idx, 11) 'F1/4

                    linedata = linedata + vbCrLf 'New Line

                    ' The current slot is rewritten with the growing page text on every row, so it
                    ' is up to date even when the loop ends mid-page.
                    pri_data(pri_limit) = linedata
                    ' A page closes once it holds 21 lines, e.g. 25 rows give slot 0 with rows 0
                    ' to 20 and slot 1 with rows 21 to 24. The idx < limrows test keeps an empty
                    ' slot from being opened after the last row.
                    If row > rowlim And idx < .limrows Then
                        pri_limit = pri_limit + 1
                        row = 0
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
