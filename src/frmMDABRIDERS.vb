' Maintains the riders address book held in the shared table MyXML(dbindex). Rows are shown in a
' grid, and one row at a time is copied into text boxes and radio buttons, edited, copied back and
' then written, reloaded and redrawn through WriteXML, ReadXML and ShowXML. The selected row lives
' in MyXML(dbindex).actrow, and lblMode holds "?", NEU/NEW or EDT to tell SaveEntry whether to
' append a row or overwrite one. NewEntry must come before SaveEntry for an append, because it
' places actrow one past the last row and SaveEntry only then raises limrows. The form also
' exports to CSV, sorts by a typed column, marks rows as deleted, prints the list and prints one
' barcode label.
Imports BMX_Race.modAPPLICATION
Imports BMX_Race.modSTRINGS
Imports BMX_Race.modFILES
Imports BMX_Race.modCHECKENTRIES
Imports BMX_Race.modLANGUAGES
Imports BMX_Race.modFORMATPRINT
Imports BMX_Race.modXML

Public Class frmMDABRIDERS
    ''' <summary>
    ''' Slot of the shared MyXML array that this form works on; every read, write, export and sort
    ''' below goes through this index.
    ''' </summary>
    Private dbindex As Integer = 11
    ''' <summary>
    ''' Passed to LogError so that logged failures name this form as their source.
    ''' </summary>
    Private formname = "frmMDABRIDERS"
    Private formtitle = "Adressbuch Fahrer"
    Private dbtitle = "riders.xml"
    '*************************************************************************************************************
    '* Events
    '*************************************************************************************************************
    Private Sub frmMDABRIDERS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Texts are translated before ShowXML fills the grid, and lblMode starts as "?" so that a
        ' Save before any New or selection does not append a row.
        SetMaxScreen(Me)
        InitLanguage()
        lblMode.Text = "?"
        ShowXML(Me, dgvData, dbindex)
        lblCell.Text = modAPPLICATION.ShowCell(dbindex)
    End Sub
    Private Sub frmABRIDERS_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Errors from sizing are ignored so that a resize can never stop the form. The grid width
        ' leaves three times its Left offset, so with Left 10 and a form 800 wide the grid is 770
        ' wide.
        On Error Resume Next
        With dgvData
            .Width = Me.Width - 3 * .Left
            .Height = CInt(Me.Height - 1.5 * .Top)
        End With
    End Sub
    Private Sub InitLanguage()
        ' lang picks the German or English text, and langctl translates each control's own
        ' caption.
        Me.Text = modAPPLICATION.ShowTitle(lang("Adressbuch Fahrer", "Addressbook Riders"))
        '-----------------------------------------------------------------------------------------------------
        langctl(btnNew)
        langctl(btnEdit)
        langctl(btnSave)
        langctl(btnSaveNew)
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnSort)
        langctl(btnDelete)
        langctl(btnExit)
        langctl(btnGotoRegistration)
        langctl(btnPrintBarCode)
        '----------------------------------------------------------------------------------------------------
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        langctl(lblCell1)
        '-------------------------------------------------------------------------------------------------------------------
        langctl(lblLastName1)
        langctl(lblFirstName1)
        langctl(lblPlateNumber1)
        langctl(lblLicenseNumber1)
        langctl(lblDateOfBirth1)
        langctl(lblNation1)
        langctl(lblClub1)
        langctl(lblGender1)
        langctl(lblLicenseNumber1)
        langctl(lblUCICode1)
        langctl(lblDateOfIssue1)
        langctl(lblStepUp1)
        langctl(lblLicense1)
        '-------------------------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Copies row actrow, columns 0 to 13, into the edit controls; if actrow is outside the table,
    ''' the error is logged and shown instead.
    ''' </summary>
    Private Sub SetDataToTextBox()
        Dim act As Integer
        Try
            With MyXML(dbindex)
                act = .actrow
                TextBox0.Text = .data(act, 0)
                TextBox1.Text = .data(act, 1)
                TextBox2.Text = .data(act, 2)
                TextBox3.Text = .data(act, 3)
                TextBox4.Text = .data(act, 4)
                ' The licence code is also set as radio buttons: "2o" (with a letter o) selects 20
                ' inch, "Cr" selects Cruiser and "16" selects 16 inch, and any other value,
                ' including empty, selects Amateur.
                If .data(act, 4) = "2o" Then
                    rbt20Inch.Checked = True
                ElseIf .data(act, 4) = "Cr" Then
                    rbtCruiser.Checked = True
                ElseIf .data(act, 4) = "16" Then
                    rbt16Inch.Checked = True
                Else
                    rbtAmateur.Checked = True
                End If
                TextBox5.Text = .data(act, 5)
                TextBox6.Text = .data(act, 6)
                TextBox7.Text = .data(act, 7)
                ' Only the first character is tested, ignoring case, so "F" or "female" select
                ' female and anything else, even empty, selects male.
                If LCase(Strings.Left(.data(act, 8), 1)) = "f" Then
                    rbtFemale.Checked = True
                Else
                    rbtMale.Checked = True
                End If
                TextBox9.Text = .data(act, 9)
                TextBox10.Text = .data(act, 10)
                TextBox11.Text = .data(act, 11)
                TextBox12.Text = .data(act, 12)
                ' The label image is rendered from the stored barcode column, not from the edited
                ' fields, so it shows the code as last saved.
                picBarCode.Image = Code128Rendering.MakeBarcodeImage(.data(act, 13), 3, True)
                lblBarCode.Text = .data(act, 13)
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Reverse of SetDataToTextBox: writes the controls into row actrow, passing most fields
    ''' through the Check functions before they are stored.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        Dim act As Integer
        Try
            With MyXML(dbindex)
                act = .actrow
                .data(act, 0) = CheckNumber0(TextBox0.Text)
                .data(act, 1) = CheckLastname(TextBox1.Text)
                .data(act, 2) = CheckFirstname(TextBox2.Text)
                .data(act, 3) = CheckStartNumber(TextBox3.Text)
                If rbt20Inch.Checked Then
                    .data(act, 4) = "2o"
                ElseIf rbtCruiser.Checked Then
                    .data(act, 4) = "Cr"
                ElseIf rbt16Inch.Checked Then
                    .data(act, 4) = "16"
                Else
                    ' An unknown licence code that was shown as Amateur comes back as "Am", so the
                    ' round trip does not keep unknown codes.
                    .data(act, 4) = "Am"
                End If
                .data(act, 5) = CheckDoB(TextBox5.Text)
                .data(act, 6) = CheckNation(TextBox6.Text)
                .data(act, 7) = TextBox7.Text
                If rbtFemale.Checked Then
                    .data(act, 8) = "F"
                Else
                    .data(act, 8) = "M"
                End If
                .data(act, 9) = TextBox9.Text
                .data(act, 10) = TextBox10.Text
                .data(act, 11) = TextBox11.Text
                .data(act, 12) = CheckNumber0(TextBox12.Text)
                ' Must stay last, because CreateBarCode reads columns 1, 2, 4, 5 and 6 from the
                ' table, which are only up to date once the lines above have run.
                .data(act, 13) = CreateBarCode(act)
            End With
        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the barcode text from licence code, 5 characters of last name, 2 upper-case
    ''' characters of first name, the last 2 characters of the date of birth and the nation. For
    ''' licence "Cr", last name "Meyer", first name "Jo", a birth date ending "07" and nation "GER"
    ''' it gives "CrMeyerJO07GER".
    ''' </summary>
    Private Function CreateBarCode(ByVal idx As Integer) As String
        ' If one step fails, the later parts are still appended, so the result can lack a part
        ' instead of raising an error.
        On Error Resume Next
        Dim code As String
        With MyXML(dbindex)
            code = .data(idx, 4)
            code = code + LeftString(.data(idx, 1), 5)
            code = code + UCase(LeftString(.data(idx, 2), 2))
            code = code + RightString(.data(idx, 5), 2)
            code = code + .data(idx, 6)           ' Nation
        End With
        Return code
    End Function
    ''' <summary>
    ''' Empties the edit controls and sets male as the default gender. picBarCode keeps its last
    ''' image.
    ''' </summary>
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
            rbtMale.Checked = True
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            lblBarCode.Text = ""
            rbt20Inch.Checked = False
            rbtCruiser.Checked = False
            rbtAmateur.Checked = False
        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub
    ''' <summary>
    ''' Lists every row from 0 to limrows inclusive, so a combo index equals a data row index, which
    ''' cboSelection_SelectedIndexChanged relies on.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Dim idx As Integer
        With cboSelection
            .Visible = True
            .Items.Clear()
            For idx = 0 To MyXML(dbindex).limrows
                .Items.Add(GetRider(idx))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Joins last and first name, cuts the result to 30 characters and appends the start number,
    ''' for use in the combo box and the delete messages.
    ''' </summary>
    Private Function GetRider(ByVal idx As Integer) As String
        Dim rider As String = ""
        With MyXML(dbindex)
            rider = rider & .data(idx, 1) & " " & .data(idx, 2)
            rider = LeftString(rider, 30) + .data(idx, 3)
        End With
        Return rider
    End Function
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub
    ''' <summary>
    ''' Saves the current entry and at once prepares the next new one, for entering several riders
    ''' in a row.
    ''' </summary>
    Private Sub btnSaveNew_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveNew.Click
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
    ''' <summary>
    ''' actrow is set one past the last row while limrows stays unchanged, so leaving a new entry
    ''' unsaved does not grow the table. The new ID comes from FindUniqueID.
    ''' </summary>
    Private Sub NewEntry()
        Try
            lblMode.Text = lang("NEU", "NEW")
            RemoveDataFromTextBox()
            TextBox0.Text = FindUniqueID(dbindex)
            With MyXML(dbindex)
                .actrow = .limrows + 1
            End With
            lblCell.Text = modAPPLICATION.ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub EditEntry()
        Try
            ' "EDT" is neither NEU nor NEW, so a following save overwrites row actrow in place.
            lblMode.Text = "EDT"
            SetDataToTextBox()
            lblCell.Text = modAPPLICATION.ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub SaveEntry()
        Try
            ' Both the German and English labels set by NewEntry count as new mode. limrows is
            ' raised before GetDataFromTextBox so that the new row at limrows + 1 lies inside the
            ' saved range.
            If lblMode.Text = "NEU" Or lblMode.Text = "NEW" Then
                With MyXML(dbindex)
                    .limrows = .limrows + 1
                End With
            End If
            GetDataFromTextBox()
            WriteXML(dbindex)
            ' After saving, the table is read back and the grid redrawn, so the grid shows the
            ' stored data. actrow is then set to -1, which makes DeleteEntry do nothing until a
            ' row is chosen again.
            ReadXML(dbindex)
            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            With MyXML(dbindex)
                .actrow = -1
            End With
            lblCell.Text = modAPPLICATION.ShowCell(dbindex)
        Catch ex As Exception
            ' On failure the form is cleared and the mode reset, so the next save does not append
            ' again.
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Writes a title line, a header line and one line per row 0 to limrows, with columns 0 to
    ''' maxcols each followed by ";", so every data line ends in a semicolon.
    ''' </summary>
    Private Sub ExportList()
        Dim i, j As Integer
        Dim cc As String
        Try
            With MyXML(dbindex)
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Adressbook Riders;")
                PrintLine(5, "ID;Lastname;Firstname;StartNo.;License;DoB;Nation;Club;Gender;Lic.no.;CodeUCI;Iss.on;CruiserLic;BarCode;")
                For i = 0 To .limrows
                    cc = ""
                    For j = 0 To .maxcols
                        cc = cc + .data(i, j) + ";"
                    Next
                    PrintLine(5, cc)
                Next
                FileClose(5)
                ExportSuccessful()
            End With
        Catch ex As Exception
            ' The fixed file number 5 is closed on failure too, so a later export can open it
            ' again.
            FileClose(5)
            LogError(Err, formname, "ExportList")
            MsgBox("Error while exporting database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub SortList()
        Dim r As Integer
        Dim msg As String
        Dim titel As String
        Try
            msg = ""
            titel = ""
            langsort_p(msg, lang("die Fahrer", "the riders"))
            langsort_t(titel, lang("Fahrer", "Riders"))
            r = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, titel)
            ' MsgBox returns 6 for Yes, so any other answer leaves the data untouched.
            If r = 6 Then
                langsort(msg)
                Dim s As String = InputBox(msg, titel)
                ' The typed text is converted with CInt, so an empty or non-numeric answer throws
                ' and ends in the error message without sorting. The number is passed to
                ' QuickSortMultiDim with rows 0 to limrows, then the result is saved and reloaded.
                Dim result As Integer = CInt(s)
                QuickSortMultiDim(MyXML(dbindex).data, result, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                lblMode.Text = "?"
                With MyXML(dbindex)
                    .actrow = -1
                End With
                SortSuccessful()
            End If
        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub DeleteEntry()
        Dim r As Integer
        Dim msg As String
        Dim titel As String
        Dim rider As String
        Dim s As String
        Try
            msg = ""
            titel = ""
            With MyXML(dbindex)
                ' Runs only when a row was chosen through the grid or the combo; actrow is -1
                ' after every save, sort or delete.
                If .actrow >= 0 Then
                    rider = GetRider(.actrow)
                    langdelete_p(msg, lang("den/die Fahrer(in) " & rider, "the rider " & rider))
                    langdelete_t(titel, lang("Fahrer(in)", "Rider"))
                    r = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, titel)
                    If r = 6 Then
                        ' The row is not removed; its ID column becomes "DEL" before the table is
                        ' written and read back.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = modAPPLICATION.ShowCell(dbindex)
                        lblMode.Text = "?"
                        ' The rider text was taken before the row was marked, so the message still
                        ' names the rider.
                        s = lang(rider & " wurde aus der Datenbank gelöscht !", rider & " was deketed from database !")
                        ShowInfo(s)
                        .actrow = -1
                    End If
                End If
            End With
        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub ExitForm()
        Dim r As Integer
        Dim msg As String = ""
        Dim titel As String = ""
        langexit_p(msg, lang("das Fahrer Adressbuch", "the riders addressbook"))
        langexit_t(titel, lang("Fahrer Adressbuch", "Riders Addressbook"))
        r = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, titel)
        ' The form closes only when the user answers Yes (6).
        If r = 6 Then
            Me.Close()
        End If
    End Sub
    Private Sub dgvData_CellMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        Dim idx As Integer = e.RowIndex
        ' Grid row 0 and header clicks (index -1) are ignored, and grid row n selects data row n -
        ' 1, so the grid rows are offset by one from the data rows.
        If idx > 0 Then
            Dim i As Integer = idx - 1
            MyXML(dbindex).actrow = i
            EditEntry()
        End If
    End Sub
    Private Sub cboSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' SelectedIndex is -1 after Items.Clear, which must not load a row.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        ' The combo is hidden once a rider is picked and stays hidden until Edit fills it again.
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        cboSelection.Visible = False
    End Sub
    ''' <summary>
    ''' Errors are ignored throughout. The pri_ values are set first and then filled by
    ''' CreatePrintPages, which resets pri_limit to 0, so the 25 set here is replaced.
    ''' </summary>
    Private Sub PrintList()
        On Error Resume Next
        ClearPrintBuffer()
        pri_mode = 11
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 25
        pri_idx = 0
        CreatePrintPages()
        Dim prt As New clsListviewPrint(ListView1, "Hier kommt die Überschrift" & vbNewLine & "_______")
        Dim printername As String = Nothing
        Using dlg As frmPRINTSTART = New frmPRINTSTART
            dlg.FormularName = "Drucken Listview"
            dlg.PrinterName = printername
            dlg.Copies = 1
            dlg.ShowDialog()
            ' Cancelling the start dialog ends without printing. Otherwise copies, preview and
            ' printer come from the dialog, orientation from rbtQuer and centring from chkAlign.
            If dlg.Cancel Then
                Exit Sub
            Else
                Application.DoEvents()
                prt.Copies = dlg.Copies
                prt.Preview = dlg.Preview
                prt.PrinterName = dlg.PrinterName
                prt.Landscape = rbtQuer.Checked
                prt.ListviewAlignCenter = chkAlign.Checked
                prt.Print(Nothing)
            End If
        End Using
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Builds one text line per rider and collects them into page texts in pri_data, with pri_limit
    ''' ending as the index of the last page.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim i, row, limrow As Integer
        Dim cc As String
        Try
            pri_limit = 0
            row = 0
            limrow = 20 ' maximal number of rows per page
            With MyXML(dbindex)
                cc = ""
                For i = 0 To .limrows
                    row = row + 1
                    cc = cc + LeftString(.data(i, 3), 4)
                    ' Names are joined with two spaces and cut to 30 characters. Licence and
                    ' gender are cut to their first character and the club to 20 characters.
                    cc = cc + LeftString(.data(i, 1) + "  " + .data(i, 2), 30)
                    cc = cc + "Lic:" + LeftString(.data(i, 4), 1) + " " + .data(i, 5) + " " + .data(i, 6)
                    cc = cc & " " + LeftString(.data(i, 7), 20)
                    cc = cc & " " + LeftString(.data(i, 8), 1)
                    cc = cc & " " + .data(i, 9) + " " + .data(i, 10)
                    cc = cc + " " + .data(i, 11)
                    cc = cc + vbNewLine
                    ' The page slot is rewritten after each row, so it always holds the whole page
                    ' built so far.
                    pri_data(pri_limit) = cc
                    ' The break comes only after row reaches 21 and only if rows remain. For 45
                    ' riders (limrows 44), page 0 holds rows 0 to 20, page 1 rows 21 to 41 and
                    ' page 2 rows 42 to 44, and pri_limit ends at 2. The new slot briefly holds
                    ' the previous page, which the next row overwrites.
                    If row > limrow And i < .limrows Then
                        pri_limit = pri_limit + 1
                        row = 0
                        pri_data(pri_limit) = cc
                        cc = ""
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub btnGotoRegistration_Click(sender As System.Object, e As System.EventArgs) Handles btnGotoRegistration.Click
        ' Opens the registration form and closes this one; unsaved edits are not saved first.
        frmRERIDERS.Show()
        Me.Close()
    End Sub
    Private Sub btnPrintBarCode_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintBarCode.Click
        Try
            With PrintDocument1
                ' The label always goes to the printer with this fixed name, not to one chosen in
                ' a dialog.
                .PrinterSettings.PrinterName = "Brother QL-570"
                .DocumentName = "Print Barcode"
                .Print()
            End With
        Catch ex As Exception
            LogError(Err, formname, "btnPrintBarcode")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            With e
                ' One label is drawn: the current barcode image at its on-screen size, the
                ' case-adjusted code beneath it and a fixed line of small text.
                .Graphics.DrawImage(picBarCode.Image, New Rectangle(New Point(5, 10), New Size(picBarCode.Width, picBarCode.Height)))
                .Graphics.DrawString(CleanBarcode1(lblBarCode.Text), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 20, 52)
                .Graphics.DrawString("www.race-tools.example", New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 125, 78)
                .Graphics.Dispose()
            End With
        Catch ex As Exception
            LogError(Err, formname, "PrintDocument1_printPage")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Reads only characters 1 to 14, upper-casing positions 1, 3, 8 and 12 and lower-casing the
    ''' rest. For "CrMeyerJO07GER" it gives "CrMeyerJo07Ger". Positions past the end add nothing, so
    ''' shorter codes give shorter results.
    ''' </summary>
    Private Function CleanBarcode1(ByVal cd As String) As String
        Dim i As Integer
        Dim ch As String
        Dim result As String = ""
        For i = 1 To 14
            ch = Mid(cd, i, 1)
            If i = 1 Or i = 3 Or i = 8 Or i = 12 Then
                result = result + UCase(ch)
            Else
                result = result + LCase(ch)
            End If
        Next
        Return result
    End Function
    Private Sub btnPrintBrcode_Click(sender As System.Object, e As System.EventArgs)
    End Sub

End Class
