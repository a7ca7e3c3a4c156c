''' <summary>
''' Maintains the list of officials' functions held in slot dbindex of the shared MyXML store, where
''' each row has an ID in column 0 and a function text in column 1. The grid dgvData displays the
''' store. A double-click on a grid row or a pick from cboSelection sets MyXML(dbindex).actrow, and
''' EditEntry then copies that row into TextBox0 and TextBox1; NewEntry instead points actrow one
''' past limrows and fills in a fresh ID. SaveEntry, SortList and DeleteEntry change the in-memory
''' array, then run WriteXML, ReadXML and ShowXML in that order so file, array and grid agree again,
''' and set actrow to -1. lblMode.Text carries the editing state between these calls: "?" when idle,
''' "NEU" for a new row, "EDT" for an existing one.
''' </summary>
Public Class frmRBOFFICIALS

    '#######################################################################################################
    ' Me   -  frmRBOFFICIALS
    ' Upd  -  xx.xx.16
    '###################################################################################################

    Private dbindex As Integer = 5

    ''' <summary>
    ''' Passed to LogError as the source of each error logged by this form.
    ''' </summary>
    Private formname As Object = "frmRBOFFICIALS"
    ''' <summary>
    ''' Becomes the printed title through pri_title in PrintList.
    ''' </summary>
    Private formtitle As Object = "Funktionen Offizielle"
    ''' <summary>
    ''' Appears only in message and info texts (sort, exit); nothing in this form opens a file by
    ''' this name.
    ''' </summary>
    Private dbtitle As Object = "offfunctions.xml"

    ''' <summary>
    ''' The grid is filled by ShowXML before ShowCell is asked about dbindex, and lblMode starts at
    ''' "?" so that SaveEntry does not treat anything as a new row until NewEntry has run.
    ''' </summary>
    Private Sub frmRBOFFICIALS_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '***********************************************************************************************************************************
        ' INIT
        '***********************************************************************************************************************************
        ' Form is maximized on screen
        SetMaxScreen(Me)

        Me.Text = ShowTitle("Offizielle Funktionen - Official functions")
        ' Mode
        lblMode.Text = "?"
        '***********************************************************************************************************************************
        ' SHOW XML
        '***********************************************************************************************************************************
        ShowXML(Me, Me.dgvData, dbindex)
        ' Cell
        lblCell.Text = ShowCell(dbindex)
    End Sub

    Private Sub frmRBOFFICIALS_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        '***********************************************************************************************************************************
        ' Resize dgvData - "At runtime"
        '***********************************************************************************************************************************
        On Error Resume Next

        ' Any error in these assignments is skipped by the On Error Resume Next above, so resizing
        ' never shows a message.
        With Me.dgvData
            ' The grid keeps its left margin on the right with one more Left as slack: Left 12 and
            ' form Width 1000 give 1000 - 36 = 964.
            .Width = Me.Width - 3 * .Left
            ' 1.5 * .Top is a Double, so the result is converted back to Integer with banker's
            ' rounding: Top 41 and Height 800 give 800 - 61.5 = 738.5, stored as 738.
            .Height = Me.Height - 1.5 * .Top
        End With
    End Sub

    ''' <summary>
    ''' Copies row actrow of the store into the two text boxes; actrow must already point at an
    ''' existing row, as set by the double-click handler or cboSelection. An index outside the array
    ''' ends in the Catch, which logs and shows a message instead of letting the exception escape.
    ''' </summary>
    Private Sub SetDataToTextBox()
        '***********************************************************************************************************************************************
        ' set database lines to controls
        '***********************************************************************************************************************************************
        Dim idx As Integer

        Try
            With MyXML(dbindex)
                idx = .actrow
                Me.TextBox0.Text = .data(idx, 0)
                Me.TextBox1.Text = .data(idx, 1)
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of SetDataToTextBox: writes the boxes into row actrow of the in-memory array only,
    ''' and nothing reaches the file until SaveEntry calls WriteXML. The ID passes through
    ''' CheckNumber0 while the function text is stored exactly as typed.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        '***********************************************************************************************************************************************
        ' read data into database
        '***********************************************************************************************************************************************
        Dim idx As Integer

        Try
            With MyXML(dbindex)
                idx = .actrow
                .data(idx, 0) = CheckNumber0(Me.TextBox0.Text)
                .data(idx, 1) = Me.TextBox1.Text
            End With
        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the boxes; actrow and lblMode are left alone, so each caller resets those
    ''' itself.
    ''' </summary>
    Private Sub RemoveDataFromTextBox()
        '***********************************************************************************************************************************************
        ' remove data from controls
        '***********************************************************************************************************************************************
        Try
            Me.TextBox0.Text = ""
            Me.TextBox1.Text = ""
        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", vbExclamation, "Error")
        End Try
    End Sub


    '###################################################################################################################################
    ' BUTTONS
    '###################################################################################################################################
    Private Sub btnNew_Click(sender As Object, e As System.EventArgs) Handles btnNew.Click
        ' NewEntry sets lblMode to "NEU", puts the ID from FindUniqueID into TextBox0 and points
        ' actrow at limrows + 1: with rows 0 to 9 in use (limrows 9) the new entry is aimed at row
        ' 10. The row is counted in limrows only when SaveEntry runs.
        NewEntry()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click
        '***********************************************************************************************************************************************
        ' EditEntry
        '***********************************************************************************************************************************************
        ' Edit selected entry from database
        '***********************************************************************************************************************************************
        Dim row As Integer

        ' Show combo
        With Me.cboSelection
            ' The combo stays visible until a choice is made; cboSelection_SelectedIndexChanged
            ' hides it again.
            .Visible = True
            ' Fill combo with functions from database
            .Items.Clear()
            ' Items are added in row order from 0 to limrows, so an item's index equals its array
            ' row, which the selection handler relies on when it copies SelectedIndex straight
            ' into actrow.
            For row = 0 To MyXML(dbindex).limrows
                .Items.Add(GetFunction(row))
            Next row
        End With
    End Sub

    ''' <summary>
    ''' Returns column 1 (the function text) of the given row; it fills cboSelection and names the
    ''' entry in the delete prompt.
    ''' </summary>
    Private Function GetFunction(idx As Integer) As String
        Dim strVal As String = ""

        With MyXML(dbindex)
            strVal = .data(idx, 1)
        End With
        GetFunction = strVal
    End Function


    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        '***********************************************************************************************************************************************
        ' SaveEntry
        '***********************************************************************************************************************************************
        ' Save selected entry to database
        '***********************************************************************************************************************************************
        SaveEntry()
    End Sub

    Private Sub btnSaveNew_Click(sender As Object, e As System.EventArgs) Handles btnSaveNew.Click
        '***********************************************************************************************************************************************
        ' SaveEntry
        '***********************************************************************************************************************************************
        ' Save selected entry to database and directly 
        ' reset controls, renew controls for new entry
        '***********************************************************************************************************************************************
        SaveEntry()
        ' NewEntry must follow SaveEntry, because SaveEntry ends by setting actrow to -1 and
        ' lblMode to "?", and NewEntry then sets both for the next row.
        NewEntry()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        '***********************************************************************************************************************************************
        ' PRINT Data
        '***********************************************************************************************************************************************
        PrintList()
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        '***********************************************************************************************************************************************
        ' Export data from database to csv file
        '***********************************************************************************************************************************************
        ExportList()
    End Sub

    Private Sub btnSort_Click(sender As Object, e As System.EventArgs) Handles btnSort.Click
        SortList()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        '***********************************************************************************************************************************************
        ' DeleteEntry
        '***********************************************************************************************************************************************
        ' Delete selected entry from database
        '***********************************************************************************************************************************************
        DeleteEntry()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    '#################################################################################################################################################
    ' PROZEDUREN
    '#################################################################################################################################################
    Private Sub NewEntry()
        '***********************************************************************************************************************************************
        ' New
        '***********************************************************************************************************************************************
        ' Remove data from textboxes and reset controls for new entry
        '***********************************************************************************************************************************************
        Try

            ' Mode
            lblMode.Text = "NEU"
            ' Datenfelder leeren
            RemoveDataFromTextBox()
            ' Daten neu eingeben
            TextBox0.Text = FindUniqueID(dbindex)
            ' actrow - Aktive Datenzeile festsetzen
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1
            ' Cell
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Switches to "EDT" and loads row actrow into the boxes, so callers set actrow first. Because
    ''' lblMode is then not "NEU", a later SaveEntry overwrites that row in place instead of growing
    ''' limrows.
    ''' </summary>
    Private Sub EditEntry()
        '***********************************************************************************************************************************************
        ' EditEntry
        '***********************************************************************************************************************************************
        ' Edit data from textboxes
        '***********************************************************************************************************************************************
        Try
            ' Mode
            lblMode.Text = "EDT"
            SetDataToTextBox()
            ' Cell
            lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Commits the boxes to row actrow and persists the whole array. On failure the boxes are
    ''' cleared and the mode reset, but actrow keeps its value.
    ''' </summary>
    Private Sub SaveEntry()
        '***********************************************************************************************************************************************
        ' SaveEntry
        '***********************************************************************************************************************************************
        ' Save data from textboxes to database
        '***********************************************************************************************************************************************
        Try
            ' WriteXML, ReadXML and ShowXML run in this order so the saved file is reloaded into
            ' the array before the grid is redrawn from it.
            With MyXML(dbindex)
                ' increase limrows if new entry
                If lblMode.Text = "NEU" Then
                    ' Raising limrows before GetDataFromTextBox brings the row NewEntry aimed at
                    ' (limrows + 1) inside the 0 To limrows range: in the example, row 10 becomes
                    ' the last row with limrows 10. The test needs lblMode to read exactly "NEU";
                    ' any other text would leave the new row outside that range.
                    .limrows += 1
                End If
                ' write data to array
                GetDataFromTextBox()
                ' write data to xml file
                WriteXML(dbindex)
                ' new load
                ReadXML(dbindex)
                ' show datas from database
                ShowXML(Me, Me.dgvData, dbindex)
                ' EXIT
                ' remove data from datafields in form
                RemoveDataFromTextBox()
                ' MODE
                ' reset lblmode
                lblMode.Text = "?"
                ' ACTUAL row
                .actrow = -1
                ' set cell
                lblCell.Text = ShowCell(dbindex)
            End With

        Catch ex As Exception
            ' remove data from datafields in form
            RemoveDataFromTextBox()
            ' reset lblmode
            lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole array as semicolon-separated text to .csvfullname through the classic VB
    ''' file functions, using 5 both as the file number and as the MyXML index, the same slot as
    ''' dbindex. Two title lines come first, then one line per row 0 to limrows; with limrows -1
    ''' only the titles are written.
    ''' </summary>
    Private Sub ExportList()
        '***********************************************************************************************************************************************
        ' ExportList
        '***********************************************************************************************************************************************
        ' Export data from database to csv file
        '***********************************************************************************************************************************************
        Dim row, col As Integer
        Dim strLine As String
        Dim arrFileClose(0) As Integer

        Try
            ' open file
            With MyXML(5)
                ' OpenMode.Output creates or truncates the file, so each export replaces the
                ' previous one.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                ' writeline
                PrintLine(5, "Official Functions;")
                PrintLine(5, "ID;Function")
                ' write data to csvfile
                For row = 0 To .limrows
                    strLine = ""
                    For col = 0 To .maxcols
                        ' Every cell, the last one included, is followed by a semicolon: ID 3 and
                        ' function Referee with maxcols 1 give the line "3;Referee;".
                        strLine = strLine & .data(row, col) & ";"
                    Next col
                    PrintLine(5, strLine)
                Next row
            End With
            ' close file
            arrFileClose(0) = 5
            FileClose(arrFileClose)
        Catch ex As Exception
            ' The close is repeated here so a failure while writing does not leave file number 5
            ' open for the next export.
            arrFileClose(0) = 5
            FileClose(arrFileClose)
            LogError(Err, formname, "ExportList")
            MsgBox("Error while exporting database", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then for a column number, sorts rows 0 to limrows of the array by
    ''' that column with QuickSortMultiDim, and then persists, reloads and redraws the same way
    ''' SaveEntry does.
    ''' </summary>
    Private Sub SortList()
        '***********************************************************************************************************************************************
        ' SortEntry
        '***********************************************************************************************************************************************
        ' show messagebox to confirm sorting
        ' if sorting selected then sort data by the given column
        ' load data from databse
        ' show data from database
        '***********************************************************************************************************************************************
        Dim answer As Integer
        Dim msgTitle, msgLine As String
        Dim inputcol As String
        Dim intRow As Integer

        Try
            ' Message
            msgLine = "Wollen Sie die Datenbank wirklich sortieren ?"
            msgTitle = "Datenbank sortieren"
            ' showbox
            answer = MsgBox(msgLine, MsgBoxStyle.Question + MsgBoxStyle.YesNo, msgTitle)

            ' yes
            If answer = 6 Then
                ' Inputbox
                msgLine = "Geben Sie die Spalte nach der sortiert werden soll ein:"
                ' Reached only on Yes, since MsgBox returns 6 for the Yes button.
                inputcol = InputBox(msgLine, msgTitle)
                ' intRow holds a column index, not a row: typing 1 sorts by function text, 0 by
                ' ID. Empty or non-numeric input makes CInt throw, and the Catch turns that into
                ' the error message before anything is sorted or written.
                intRow = CInt(inputcol)
                ' sort
                QuickSortMultiDim(MyXML(dbindex).data, intRow, 0, MyXML(dbindex).limrows)

                ' write newsorted array to database
                WriteXML(dbindex)
                ' new load
                ReadXML(dbindex)
                ' show datas from database
                ShowXML(Me, Me.dgvData, dbindex)
                ' EXIT
                ' reset lblmode
                lblMode.Text = "?"
                ' ACTUAL row
                MyXML(dbindex).actrow = -1
                ' Infomsg
                ShowInfo(CStr(dbtitle & " wurde neu sortiert"))
            End If
        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when actrow points at a row (0 or more); after any save, sort or delete actrow is
    ''' -1, so the button then does nothing. The row is marked by setting its column 0 to "DEL"
    ''' instead of being removed from the array, and the marked array is then written and reloaded
    ''' through WriteXML and ReadXML.
    ''' </summary>
    Private Sub DeleteEntry()
        '***********************************************************************************************************************************************
        ' DeleteEntry
        '***********************************************************************************************************************************************
        ' Mark active entry to be deleted in database
        ' show messagebox to confirm deletion
        ' if deletion selected then remove data from database
        ' load data from databse
        ' show data from database
        '***********************************************************************************************************************************************
        Dim answer As Integer
        Dim msgTitle, msgLine As String
        Dim funcName As String

        Try
            With MyXML(dbindex)
                If .actrow >= 0 Then
                    ' The name is read before the row is marked, so both the prompt and the final
                    ' info message can show it.
                    funcName = GetFunction(.actrow)
                    ' Message
                    msgLine = "Wollen Sie offizielle Funktion " & funcName & " wirklich löschen ?"
                    msgTitle = "Funktion Offizielle löschen"
                    ' showbox
                    answer = MsgBox(msgLine, MsgBoxStyle.Question + MsgBoxStyle.YesNo, msgTitle)

                    ' yes
                    If answer = 6 Then
                        ' delete actual entry from database
                        .data(.actrow, 0) = "DEL"
                        ' write array to database
                        WriteXML(dbindex)
                        ' new load
                        ReadXML(dbindex)
                        ' show datas from database
                        ShowXML(Me, Me.dgvData, dbindex)
                        ' EXIT
                        ' remove data from actual entry from screen
                        RemoveDataFromTextBox()
                        ' Cell
                        lblCell.Text = ShowCell(dbindex)
                        ' reset lblmode
                        lblMode.Text = "?"
                        ' Infomsg
                        ShowInfo("Funktion " & funcName & " wurde aus Datenbank gelöscht !")
                        ' Cleared only on Yes and only after the info message; answering No leaves
                        ' the row selected for editing or another delete.
                        .actrow = -1
                    End If
                End If
            End With
        Catch ex As Exception
            ' remove data from datafields in form
            RemoveDataFromTextBox()
            ' reset lblmode
            lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Closes only when the user answers Yes (MsgBox result 6); No leaves the form open with its
    ''' array and text boxes unchanged.
    ''' </summary>
    Private Sub ExitForm()
        '***********************************************************************************************************************************************
        ' EXIT
        '***********************************************************************************************************************************************
        ' Close the form
        '***********************************************************************************************************************************************
        Dim answer As Integer
        Dim msgTitle, msgLine As String

        ' qestion and option
        msgLine = "Wollen Sie die Datenbank <" & dbtitle & "> wirklich schliessen ?"
        msgTitle = dbtitle & " beenden"
        ' show messagebox
        answer = MsgBox(msgLine, MsgBoxStyle.YesNo + MsgBoxStyle.Question, msgTitle)
        ' answer 'YES'
        If answer = 6 Then
            Me.Close()
        End If
    End Sub


    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        '***********************************************************************************************************************************************
        ' Tabelle dbindex
        ' Doppelklick in eine bestehende Zeile, daten dieser Zeile werden gefüllt in die Felder
        ' actrow ist also die Zeile der bestehenden Datenbank die bearbeitet wird = row - 1 (hat Überschriften)
        '***********************************************************************************************************************************************
        Dim row, actrow As Integer

        ' Grid row n maps to array row n - 1: double-clicking grid row 3 edits array row 2.
        row = e.RowIndex

        ' Both the column header (RowIndex -1) and grid row 0 fail this test and are ignored.
        If row > 0 Then
            actrow = row - 1
            MyXML(dbindex).actrow = actrow
            ' Form füllen mit Daten und Mode ist EDT = Edit !
            EditEntry()
        End If
    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen, for example right after the list has been
        ' cleared, and must not reach actrow.
        If Me.cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = Me.cboSelection.SelectedIndex
        EditEntry()
        ' The combo is hidden only after EditEntry has loaded the chosen row into the boxes.
        cboSelection.Visible = False
    End Sub


    '###################################################################################################################################
    ' PRINT ROUTINE
    '###################################################################################################################################
    Private Sub PrintList()
        '***********************************************************************************************************************************************
        ' PRINT Data
        '***********************************************************************************************************************************************
        On Error Resume Next
        ' PrintList fills the shared pri_ fields, builds page texts from the array, asks
        ' frmPRINTSTART for printer, copies and preview, then prints ListView1 through
        ' clsListviewPrint; errors anywhere are skipped by On Error Resume Next. printer is handed
        ' to the dialog as Nothing.
        Dim printer = Nothing
        Dim vorschau As Boolean = False
        Dim headline As String

        ' Finit
        ClearPrintBuffer()
        '
        pri_mode = 5
        pri_organisation = MyApp.owner
        pri_title = formtitle
        ' CreatePrintPages sets pri_limit back to 0 and leaves it as the index of the last page it
        ' built, so this 25 does not survive.
        pri_limit = 25
        pri_idx = 0
        ' headline
        headline = "Hier kommt die Überschrift" & vbCrLf & "_______"
        ' Create pages
        CreatePrintPages()
        ' Listview
        Dim print = New clsListviewPrint(Me.ListView1, headline)
        '
        Using frm = New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = printer
            frm.Copies = 1
            frm.ShowDialog()
            ' Benutzerabbruch
            If frm.Cancel Then
                ' Leaving the Using block on cancel still disposes the dialog; nothing is printed.
                Exit Sub
            End If
            '
            Application.DoEvents()
            ' Parameters
            print.Copies = frm.Copies
            print.Preview = frm.Preview
            print.PrinterName = frm.PrinterName
            ' Landscape and centering come from rbtQuer and chkAlign on this form, not from the
            ' dialog.
            print.Landscape = rbtQuer.Checked
            print.ListviewAlignCenter = chkAlign.Checked
            ' Print data
            print.Print()
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Splits column 1 of rows 0 to limrows into page texts in pri_data, one line per entry, and
    ''' ends with pri_limit as the index of the last page.
    ''' </summary>
    Private Sub CreatePrintPages()
        '***********************************************************************************************************************************
        'Name: CreatePrintPages
        'Descr: create print pages, depending on design
        'Create print pages for printing
        'Called by: PrintList
        'Calls: -
        'Parameters: -
        'Returns: - 
        'Structures: -
        'Error-Locations: All
        'Last-Update: 27.03.16
        '************************************************************************************************************************************
        Dim idx, limit, row, maxrows As Integer
        Dim strTmp, headTmp As String

        '
        Try
            ' With limrows -1 the loop does not run, leaving pri_limit 0 and pri_data unchanged.
            pri_limit = 0
            row = 0
            ' A page is cut once the counter passes maxrows, so each full page holds 21 entries.
            maxrows = 20
            With MyXML(dbindex)
                strTmp = ""
                headTmp = ""
                '----------------------------------------------------------------------------------------------
                ' HEADLINE
                '----------------------------------------------------------------------------------------------
                For limit = 0 To .limrows
                    row += 1
                    ' Daten
                    strTmp = strTmp & .data(limit, 1)
                    strTmp = strTmp & vbCrLf
                    ' In pri_data schreiben
                    pri_data(pri_limit) = strTmp
                    ' If too many lines, then cut after maxrows and add new line, 
                    ' if conditions or remarks add lines before new line
                    If row > maxrows And limit < .limrows Then
                        ' Zeilen
                        pri_limit += 1
                        ' Trace with limrows 49: cuts happen at limit 20 and 41, giving
                        ' pri_data(0) with entries 0 to 20, pri_data(1) with 21 to 41 and
                        ' pri_data(2) with 42 to 49, pri_limit 2. The limit < .limrows test
                        ' prevents a cut after the last entry from opening an empty page.
                        row = 0
                        ' This copy into the new slot is replaced on the next pass, which always
                        ' exists because limit < limrows, by the first entry of the new page.
                        pri_data(pri_limit) = strTmp
                        ' Init Zeile
                        strTmp = ""
                    End If
                Next limit
            End With
        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try
    End Sub

End Class
