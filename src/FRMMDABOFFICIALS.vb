''' <summary>
''' Windows form for editing the officials address book held in the shared MyXML(dbindex) store. A
''' grid double-click or a pick in the selection combo sets MyXML(dbindex).actrow and loads that row
''' into TextBox0–TextBox11. Save copies the boxes back, writes, rereads and redraws the grid.
''' lblMode ("NEU", "EDT", "?") and actrow carry the state between calls: NewEntry points actrow one
''' past the last row, and SaveEntry grows limrows only in "NEU" mode. The form also deletes by
''' marking a row, exports CSV, sorts by a chosen column, prints the list and prints a barcode label
''' built from the name, nation and license type.
''' </summary>
Public Class frmMDABOFFICIALS

    '##########
    '* VARIABLES
    Private dbindex As Integer = 12
    ''' <summary>
    ''' Passed to LogError in each catch block to name the source of the error.
    ''' </summary>
    Private formname = "frmMDABOFFICIALS"
    ''' <summary>
    ''' Used only as the print title; the window caption is set in InitLanguage.
    ''' </summary>
    Private formtitle = "Adressbuch Offizielle/Funktionäre"
    Private dbtitle = "officials.xml"

    '####################################
    '* FORM EVENTS
    Private Sub frmMDABOFFICIALS_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        SetMaxScreen(Me)
        ' Translates the captions before the grid is filled; "?" in lblMode means no row is being
        ' edited or created.
        InitLanguage()
        lblMode.Text = "?"
        ShowXML(Me, dgvData, dbindex)
        lblCell.Text = ShowCell(dbindex)

    End Sub

    Private Sub frmABOFFICIALS_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

        ' Any error while resizing is ignored so the form can still be resized.
        On Error Resume Next
        With dgvData
            ' Width keeps a right margin of twice the grid's left offset, and height leaves half
            ' its top offset below it.
            .Width = Me.Width - 3 * .Left
            .Height = Me.Height - 1.5 * .Top
        End With

    End Sub

    Private Sub InitLanguage()

        ' lang picks the German or English text, and ShowTitle wraps it for the caption.
        Me.Text = ShowTitle(lang("Adressbuch Funktionäre", "Addressbook Officials"))

        langctl(btnNew)
        langctl(btnEdit)
        langctl(btnSave)
        langctl(btnSaveNew)
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnSort)
        langctl(btnDelete)
        langctl(btnExit)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        langctl(btnPrintBarCode)

        langctl(lblLastName1)
        langctl(lblFirstName1)
        langctl(lblNation1)
        langctl(lblClub1)

        langctl(lblLicense1)
        langctl(lblLicenseType1)
        langctl(lblLicenseNumber1)
        langctl(lblUCICode1)
        langctl(lblDateOfIssue1)

        langctl(lblPhoneNumber1)
        langctl(lblEmail1)

    End Sub

    '####################################
    '* Database ACTIONS
    Private Sub SetDataToTextBox()

        Try
            With MyXML(dbindex)
                ' Data columns 0–11 map one to one onto TextBox0–TextBox11, and column 12 holds
                ' the barcode text. The row is .actrow, so callers must set it to a valid row
                ' first; -1 throws and ends up in this catch.
                TextBox0.Text = .data(.actrow, 0)
                TextBox1.Text = .data(.actrow, 1)
                TextBox2.Text = .data(.actrow, 2)
                TextBox3.Text = .data(.actrow, 3)
                TextBox4.Text = .data(.actrow, 4)
                TextBox5.Text = .data(.actrow, 5)
                TextBox6.Text = .data(.actrow, 6)
                TextBox7.Text = .data(.actrow, 7)
                TextBox8.Text = .data(.actrow, 8)
                TextBox9.Text = .data(.actrow, 9)
                TextBox10.Text = .data(.actrow, 10)
                TextBox11.Text = .data(.actrow, 11)
                ' The barcode image is rendered from the stored column 12, not recomputed from the
                ' boxes.
                picBarCode.Image = Code128Rendering.MakeBarcodeImage(.data(.actrow, 12), 3, True)
                lblBarCode.Text = .data(.actrow, 12)
            End With
        Catch ex As Exception
            LogError(Err(), formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub GetDataFromTextBox()

        Try
            With MyXML(dbindex)
                ' In "NEU" mode SaveEntry has already raised limrows, so this new row index is
                ' inside the row count.
                Dim idx As Integer = .actrow
                ' Columns 0–4 pass through the Check helpers before storing, while columns 5–11
                ' are stored exactly as typed.
                .data(idx, 0) = CheckNumber0(TextBox0.Text)
                .data(idx, 1) = CheckLastname(TextBox1.Text)
                .data(idx, 2) = CheckFirstname(TextBox2.Text)
                .data(idx, 3) = CheckNation(TextBox3.Text)
                .data(idx, 4) = CheckYesNo(TextBox4.Text)
                .data(idx, 5) = TextBox5.Text
                .data(idx, 6) = TextBox6.Text
                .data(idx, 7) = TextBox7.Text
                .data(idx, 8) = TextBox8.Text
                .data(idx, 9) = TextBox9.Text
                .data(idx, 10) = TextBox10.Text
                .data(idx, 11) = TextBox11.Text
                ' Must come after the assignments above, because CreateBarCode reads the freshly
                ' stored columns 1, 2, 3 and 5 of this row.
                .data(idx, 12) = CreateBarCode(idx)
            End With
        Catch ex As Exception
            LogError(Err(), formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Function CreateBarCode(ByVal idx As Integer) As String

        ' If any step fails, execution moves on and the partly built code is returned.
        On Error Resume Next
        ' Prefix is "Zk" unless column 5 starts with "BMX-K" ("Kr"), "BMX-R" ("Rl") or "C" ("Cc").
        ' These starts cannot overlap, so at most one test matches.
        Dim bc As String = "Zk"
        With MyXML(dbindex)
            If LeftString(.data(idx, 5), 5) = "BMX-K" Then bc = "Kr"
            If LeftString(.data(idx, 5), 5) = "BMX-R" Then bc = "Rl"
            If LeftString(.data(idx, 5), 1) = "C" Then bc = "Cc"
            ' If LeftString gives the leading characters, then "BMX-K", "Meier", "anna", "GER"
            ' yields "Kr"+"Meier"+"AN"+"xx"+"GER" = "KrMeierANxxGER", 14 characters. A last name
            ' shorter than 5 letters shifts every later position.
            bc = bc & LeftString(.data(idx, 1), 5)
            bc = bc & UCase(LeftString(.data(idx, 2), 2))
            bc = bc & "xx"
            bc = bc & .data(idx, 3)
        End With
        Return bc

    End Function

    Private Sub RemoveDataFromTextBox()

        Try
            TextBox0.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            ' The barcode label and image are cleared as well, so a label print after this has no
            ' image.
            lblBarCode.Text = ""
            picBarCode.Image = Nothing
        Catch ex As Exception
            LogError(Err(), formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click

        NewEntry()

    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click

        With cboSelection
            .Visible = True
            .Items.Clear()
            ' One item is added for each row from 0 to limrows, so a combo index equals a data row
            ' index; cboSelection_SelectedIndexChanged relies on this.
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetOfficial(i))
            Next
        End With

    End Sub

    Private Function GetOfficial(ByVal idx As Integer) As String

        Dim zeile As String = ""
        With MyXML(dbindex)
            ' Last name and first name separated by two spaces; used for the combo items and the
            ' delete messages.
            zeile = .data(idx, 1) & "  " & .data(idx, 2)
        End With
        Return zeile

    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        SaveEntry()

    End Sub

    Private Sub btnSaveNew_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveNew.Click

        ' Saves the current entry, then prepares an empty new one for the next input.
        SaveEntry()
        NewEntry()

    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click

        PrintList()

    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click

        ExportList()

    End Sub

    Private Sub btnSort_Click(sender As System.Object, e As System.EventArgs) Handles btnSort.Click

        SortList()

    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        DeleteEntry()

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

        ExitForm()

    End Sub

    Private Sub NewEntry()

        Try
            lblMode.Text = "NEU"
            RemoveDataFromTextBox()
            ' The new ID is placed in the box and becomes column 0 when the entry is saved.
            TextBox0.Text = FindUniqueID(dbindex)
            With MyXML(dbindex)
                ' With limrows 9, actrow becomes 10. SaveEntry then raises limrows to 10, so the
                ' new row is the last one.
                .actrow = .limrows + 1
            End With
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err(), formname, "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub EditEntry()

        Try
            lblMode.Text = "EDT"
            ' Relies on actrow having been set by the grid double-click or the combo.
            SetDataToTextBox()
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err(), formname, "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub SaveEntry()

        Try
            With MyXML(dbindex)
                ' Only a new entry grows the row count; in "EDT" mode the existing row at actrow
                ' is overwritten.
                If lblMode.Text = "NEU" Then .limrows += 1
            End With
            GetDataFromTextBox()
            ' The data is written, reread and redrawn so the grid matches the saved file.
            WriteXML(dbindex)
            ReadXML(dbindex)
            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            ' actrow -1 means no row is selected, which DeleteEntry checks before deleting.
            MyXML(dbindex).actrow = -1
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            ' The boxes are cleared and the mode reset on failure as well, so the typed input is
            ' lost.
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err(), formname, "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub ExportList()

        Try
            With MyXML(12)
                ' Opens file number 5 for output, replacing any existing CSV.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Adressbook Officials;")
                ' The header order matches data columns 0–12. Each line, the header included, ends
                ' with a trailing semicolon.
                PrintLine(5, "ID;Lastname;Firstname;Nation;License;Lic.type;Lic.no.;CodeUCI;Iss.on;Club;Phone;Email;Barcode;")
                For z As Integer = 0 To .limrows
                    Dim zeile As String = ""
                    For s As Integer = 0 To .maxcols
                        zeile = zeile & .data(z, s) & ";"
                    Next
                    PrintLine(5, zeile)
                Next
                FileClose(5)
                ExportSuccessful()
            End With
        Catch ex As Exception
            ' Closes handle 5 on failure so a later export can open it again.
            FileClose(5)
            LogError(Err(), formname, "ExportList")
            MsgBox("Error while exporting database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub SortList()

        Try
            Dim msg As String = ""
            Dim ttl As String = ""
            langsort_p(msg, lang("das Funktionärs Adressbuch", "the officials adressbook"))
            langsort_t(ttl, lang("Adressbuch Funktionäre", "Officials Addressbook"))
            Dim antw = MsgBox(msg, vbQuestion + vbYesNo, ttl)
            If antw = vbYes Then
                langsort(msg)
                Dim ra As String = InputBox(msg, ttl)
                ' The InputBox answer is converted implicitly. Non-numeric text, or the empty
                ' answer from Cancel, throws and reaches the catch without sorting.
                Dim idx As Integer = ra
                ' Sorts rows 0..limrows in place by column idx, then saves and redraws the same
                ' way SaveEntry does.
                QuickSortMultiDim(MyXML(dbindex).data, idx, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                lblMode.Text = "?"
                MyXML(dbindex).actrow = -1
                SortSuccessful()
            End If
        Catch ex As Exception
            LogError(Err(), formname, "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub DeleteEntry()

        Try
            With MyXML(dbindex)
                ' Only acts when a row is selected (actrow >= 0).
                If .actrow >= 0 Then
                    Dim off As String = GetOfficial(.actrow)
                    Dim msg As String = ""
                    Dim ttl As String = ""
                    langdelete_p(msg, lang("den Funtionär " & off, "the official " & off))
                    langdelete_t(ttl, lang("Funktionär löschen", "Delete Official"))
                    Dim antw = MsgBox(msg, vbQuestion + vbYesNo, ttl)
                    If antw = vbYes Then
                        ' The row is marked with "DEL" in the ID column instead of being removed
                        ' here; the row count is not changed by this code.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = ShowCell(dbindex)
                        lblMode.Text = "?"
                        ' Uses the name captured before the write and reread, so the message still
                        ' shows the deleted official.
                        ShowInfo(lang(off & " wurde gelöscht !", off & " was deleted !"))
                        .actrow = -1
                    End If
                End If
            End With
        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err(), formname, "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub ExitForm()

        Dim msg As String = ""
        Dim ttl As String = ""
        langexit_p(msg, lang("das Funktionärs Adressbuch", "the officials addressbook"))
        langexit_t(ttl, lang("Funktionärs Adressbuch", "OfficialsAdressbook"))
        ' The form closes only if the user confirms with Yes.
        Dim antw = MsgBox(msg, vbQuestion + vbYesNo, ttl)
        If antw = vbYes Then Me.Close()

    End Sub

    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick

        Dim actrow = e.RowIndex
        ' Grid rows are one ahead of data rows: grid row 3 selects data row 2. Grid row 0 and
        ' header clicks (-1) do nothing.
        If actrow > 0 Then
            MyXML(dbindex).actrow = actrow - 1
            EditEntry()
        End If

    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged

        ' -1 means nothing is selected, for example while the list is being cleared.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        cboSelection.Visible = False

    End Sub

    Private Sub PrintList()

        On Error Resume Next
        ClearPrintBuffer()
        ' These shared print settings are filled before CreatePrintPages runs. CreatePrintPages
        ' resets pri_limit to 0, so the 25 set below does not survive.
        pri_mode = 12
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 25
        pri_idx = 0
        CreatePrintPages()
        Dim text As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim fontcolour As String = Nothing
        Dim PL As New clsListviewPrint(Me.ListView1, text)
        Using frmPS As New frmPRINTSTART
            frmPS.FormularName = "Drucken Listview"
            frmPS.PrinterName = fontcolour
            frmPS.Copies = 1
            frmPS.ShowDialog()
            ' Leaving on Cancel skips printing, and Using still disposes the dialog.
            If frmPS.Cancel = True Then
                Exit Sub
            End If
            Application.DoEvents()
            PL.Copies = frmPS.Copies
            PL.Preview = frmPS.Preview
            PL.PrinterName = frmPS.PrinterName
            ' Orientation comes from the landscape radio button and centring from the align check
            ' box.
            PL.Landscape = rbtQuer.Checked
            PL.ListviewAlignCenter = chkAlign.Checked
            PL.Print()
        End Using
        Application.DoEvents()

    End Sub

    Private Sub CreatePrintPages()

        Try
            pri_limit = 0
            Dim i As Integer = 0
            Dim m As Integer = 20
            With MyXML(dbindex)
                Dim data1 As String = ""
                Dim data2 As String = ""
                ' Builds one text line per row: name pair cut to 30 characters, nation, first
                ' character of column 4, column 5 cut to 18 characters, then columns 6, 7 and 8.
                For r As Integer = 0 To .limrows
                    i += 1
                    data1 = data1 & LeftString(.data(r, 1) & "  " & .data(r, 2), 30)
                    data1 = data1 & .data(r, 3)
                    data1 = data1 & " Lic:" & LeftString(.data(r, 4), 1)
                    data1 = data1 & " " & LeftString(.data(r, 5), 18)
                    data1 = data1 & " " & .data(r, 6) & " " & .data(r, 7)
                    data1 = data1 & " " & .data(r, 8)
                    data1 = data1 & vbCrLf
                    ' The current page is rewritten after every row, so it always holds all lines
                    ' collected so far.
                    pri_data(pri_limit) = data1
                    ' A page closes after 21 rows, once i exceeds m = 20. With 50 rows, page 0
                    ' holds rows 0–20, page 1 rows 21–41, page 2 rows 42–49, and pri_limit ends at
                    ' 2. The r < limrows test avoids an empty page when the last row fills a page.
                    If i > m And r < .limrows Then
                        pri_limit += 1
                        i = 0
                        pri_data(pri_limit) = data1
                        data1 = ""
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err(), formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    '############################
    '* BarCode
    Private Sub btnPrintBarCode_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintBarCode.Click

        Try
            With PrintDocument1
                ' The label goes to one fixed printer name, so that printer must be installed;
                ' Print raises PrintPage below.
                .PrinterSettings.PrinterName = "Brother QL-570"
                .DocumentName = "Print Barcode"
                .Print()
            End With
        Catch ex As Exception
            LogError(Err(), formname, "btnPrintBarcode")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try
            Dim bc As Graphics = e.Graphics
            Dim boi As Image = picBarCode.Image
            ' Draws the barcode at (5,10) at the picture box's on-screen size, then the readable
            ' code text and a fixed footer line below it.
            Dim boc As Point = New Point(5, 10)
            Dim box As Rectangle = New Rectangle(boc.X, boc.Y, picBarCode.Width, picBarCode.Height)
            bc.DrawImage(boi, box)
            Using f1 As New Font("Arial", 12, FontStyle.Bold), f2 As New Font("Arial", 8, FontStyle.Bold)
                e.Graphics.DrawString(CleanBarcode1(lblBarCode.Text), f1, Brushes.Black, 20, 52)
                e.Graphics.DrawString("www.racelabels.example", f2, Brushes.Black, 125, 78)
            End Using
            bc.Dispose()
        Catch ex As Exception
            LogError(Err(), formname, "PrintDocument1_printPage")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Function CleanBarcode1(ByVal cd As String) As String

        Dim cb As String = ""
        ' Takes the first 14 characters, the length of a full code; Mid returns "" past the end,
        ' so shorter codes give shorter text.
        For i = 1 To 14
            Dim ca As String = Mid(cd, i, 1)
            ' Positions 1, 3, 8 and 12 are upper case, the rest lower: "KrMeierANxxGER" becomes
            ' "KrMeierAnxxGer".
            If i = 1 Or i = 3 Or i = 8 Or i = 12 Then  ' Uppercase
                cb = cb & UCase(ca)
            Else  ' Lowercase
                cb = cb & LCase(ca)
            End If
        Next
        Return cb

    End Function

End Class
