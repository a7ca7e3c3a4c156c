''' <summary>
''' Registers team managers for the current event, keeping them in table slot 22 of MyXML, seeded
''' from the address-book table MyXML(12) or loaded back for editing. Picking a combo entry or
''' double-clicking a grid row fills the textboxes; Save, Sort and Delete each change
''' MyXML(dbindex).data and then call WriteXML, ReadXML and ShowXML so the grid reflects the stored
''' file. MyXML(dbindex).actrow and lblMode are shared state: actrow selects the row the textboxes
''' map to (-1 for none), and lblMode ("?", NEU/NEW, EDT) decides whether SaveEntry appends or
''' overwrites. Printing fills the pri_* page buffers and then hands the chosen printer settings to
''' clsListviewPrint.
''' </summary>
Public Class frmRETEAMMANAGERS

    ''' <summary>
    ''' Slot of the team-manager table used throughout; Load and CreatePrintPages also use the
    ''' literal 22, so both must change together with this value.
    ''' </summary>
    Dim dbindex As Integer = 22
    Dim formname = "frmRETEAMMANAGERS"
    Dim formtitle = "Registrierung Teammanager"
    Dim dbtitle = "teammanager.xml"
    Dim xmlfile As String
    Dim age As Integer
    Dim agegroup As Integer
    ''' <summary>
    ''' When False, combo index equals an address-book row in MyXML(12); when True it equals a
    ''' team-manager row, so cboSelection_SelectedIndexChanged reads it against a different table.
    ''' </summary>
    Dim bEditList As Boolean   ' True while cboSelection lists the team managers (Bearbeiten)

    ''' <summary>
    ''' Order matters: the grid is initialised for table 22 before ReadXML loads it and ShowXML
    ''' displays it, and xmlfile is built from column 10 of the current event row in MyXML(20) plus
    ''' the suffix "TM".
    ''' </summary>
    Private Sub frmRETEAMMANAGERS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' --- centering form
        SetMaxScreen(Me)
        ' --- init language
        InitLanguage()
        ' --- xmlfile
        xmlfile = MyXML(20).data(MyXML(20).actrow, 10) & "TM"
        ' --- fill combobox
        lblMode.Text = "?"
        ' Starts the combo in address-book mode; FillCombo resets bEditList to False.
        FillCombo()
        ' --- dbname
        CreateDBFilenames()
        ' --- init xml
        InitXML22(22)
        ' --- init Grid
        InitGridDataView(Me, dgvData, 22)
        ' --- load xml
        ReadXML(dbindex)
        ' --- show xml
        ShowXML(Me, dgvData, dbindex)
    End Sub

    Private Sub frmRETEAMMANAGERS_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        With dgvData
            ' Leaves a right margin of twice the grid's left offset, e.g. form width 1000 and Left
            ' 10 give a grid 970 wide.
            .Width = Me.Width - 3 * .Left
            ' Height minus one and a half times the grid's top offset, e.g. 800 - 1.5 * 100 = 650;
            ' the fractional product is converted implicitly to the Integer property.
            .Height = Me.Height - 1.5 * .Top
        End With
    End Sub

    ''' <summary>
    ''' Title and every button, radio button, checkbox and label caption go through the language
    ''' helpers so the form follows the current language setting.
    ''' </summary>
    Private Sub InitLanguage()
        ' --- formcaption
        Me.Text = ShowTitle(lang("Registrierung Teammanager", "Registration Teammanagers"))
        ' --- buttons
        langctl(btnNew)
        langctl(btnEdit)
        langctl(btnSave)
        langctl(btnSaveNew)
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnSort)
        langctl(btnDelete)
        langctl(btnExit)
        ' --- radiobuttons
        langctl(rbtHoch)
        langctl(rbtQuer)
        ' --- checkbox
        langctl(chkAlign)
        ' --- labels
        langctl(lblCell1)
        langctl(lblLastName1)
        langctl(lblFirstName1)
        langctl(lblClub1)
        langctl(lblNation1)
        langctl(lblPhoneNumber1)
        langctl(lblEmail1)
        langctl(lblLicense1)
    End Sub

    ''' <summary>
    ''' Copies columns 0 to 7 of the current row into the editors, with column 4 (nation) going to
    ''' the lblNation label; does nothing when actrow is -1, the value left after save, sort or
    ''' delete.
    ''' </summary>
    Private Sub SetDataToTextBox()
        Dim idx As Integer
        Try
            With MyXML(dbindex)
                idx = .actrow
                If idx > -1 Then
                    Me.TextBox0.Text = .data(idx, 0)
                    Me.TextBox1.Text = .data(idx, 1)
                    Me.TextBox2.Text = .data(idx, 2)
                    Me.TextBox3.Text = .data(idx, 3)
                    Me.lblNation.Text = .data(idx, 4)
                    Me.TextBox5.Text = .data(idx, 5)
                    Me.TextBox6.Text = .data(idx, 6)
                    Me.TextBox7.Text = .data(idx, 7)
                End If
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of SetDataToTextBox with the same column order; columns 0, 1, 2, 4 and 7 pass
    ''' through the Check* helpers while 3, 5 and 6 are stored as typed. actrow must already point
    ''' at the target row, which SaveEntry arranges for new records.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        Dim idx As Integer
        Try
            With MyXML(dbindex)
                idx = .actrow
                If idx > -1 Then
                    .data(idx, 0) = CheckNumber0(Me.TextBox0.Text)
                    .data(idx, 1) = CheckLastname(Me.TextBox1.Text)
                    .data(idx, 2) = CheckFirstname(Me.TextBox2.Text)
                    .data(idx, 3) = Me.TextBox3.Text
                    .data(idx, 4) = CheckNation(Me.lblNation.Text)
                    .data(idx, 5) = Me.TextBox5.Text
                    .data(idx, 6) = Me.TextBox6.Text
                    .data(idx, 7) = CheckYesNo(Me.TextBox7.Text)
                End If
            End With
        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Function GetAgeGroupAsInt() As Integer
        Dim i, j As Integer
        Dim chr As String
        Dim period As Boolean = False
        Dim val As Integer = 0
        Dim result As String

        j = Len(Me.TextBox5.Text)
        result = ""
        For i = j To 1 Step -1
            chr = Mid$(Me.TextBox5.Text, i, 1)
            If chr = "." Then period = True
            If Not period Then
                result = chr & result
            End If
        Next
        Return CInt(result)
    End Function

    ''' <summary>
    ''' Clears only the editors; callers reset lblMode and actrow themselves.
    ''' </summary>
    Private Sub RemoveDataFromTextBox()
        Try
            Me.TextBox0.Text = ""
            Me.TextBox1.Text = ""
            Me.TextBox2.Text = ""
            Me.TextBox3.Text = ""
            Me.lblNation.Text = ""
            Me.TextBox5.Text = ""
            Me.TextBox6.Text = ""
            Me.TextBox7.Text = ""
        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Lists rows 0 through limrows of the address book, so limrows is the last valid index and -1
    ''' gives an empty list; errors are logged without a message box.
    ''' </summary>
    Private Sub FillCombo()
        Dim i As Integer
        Try
            With MyXML(12)
                ' --- fill combo
                Me.cboSelection.Items.Clear()
                bEditList = False
                For i = 0 To .limrows
                    Me.cboSelection.Items.Add(GetName(i))
                Next
            End With
        Catch ex As Exception
            LogError(Err, formname, "FillCombo")
        End Try
    End Sub


    ''' <summary>
    ''' Display text is last name, two spaces, first name, unlike GetRider which uses one space.
    ''' </summary>
    Private Function GetName(ByVal idx As Integer) As String
        Dim result As String
        Dim lastName As String
        Dim firstName As String
        result = ""
        With MyXML(12)
            lastName = .data(idx, 1)
            firstName = .data(idx, 2)
            result = lastName & "  " & firstName
            Return result
        End With
    End Function


    Private Sub cboSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' A cleared selection raises this event with index -1, which is ignored.
        If Me.cboSelection.SelectedIndex < 0 Then Exit Sub
        ' Edit list: the index is a team-manager row, loaded in EDT mode so saving overwrites it.
        If bEditList Then
            MyXML(dbindex).actrow = Me.cboSelection.SelectedIndex
            EditEntry()
            Exit Sub
        End If
        ' Address-book pick: starts a NEW record, so SaveEntry will append it as an extra row.
        Me.lblMode.Text = lang("NEU", "NEW")
        MyXML(12).actrow = Me.cboSelection.SelectedIndex
        GetRidersDataFromAdressbook()
    End Sub

    ''' <summary>
    ''' The address-book layout differs from the team-manager layout, e.g. address column 9 lands in
    ''' team column 3 and address column 3 in team column 4; the id in TextBox0 is the address-book
    ''' id rather than one from FindUniqueID.
    ''' </summary>
    Private Sub GetRidersDataFromAdressbook()
        With MyXML(12)
            Me.TextBox0.Text = .data(.actrow, 0)     ' id
            Me.TextBox1.Text = .data(.actrow, 1)     ' 1 = lastname
            Me.TextBox2.Text = .data(.actrow, 2)     ' 2 = firstname
            Me.TextBox3.Text = .data(.actrow, 9)     ' 9 = club
            Me.lblNation.Text = .data(.actrow, 3)    ' 3 = nationality
            Me.TextBox5.Text = .data(.actrow, 10)    ' 10 = phone number
            Me.TextBox6.Text = .data(.actrow, 11)    ' 11 = email
            Me.TextBox7.Text = .data(.actrow, 4)     ' 4 = License
        End With
    End Sub


    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Swaps the combo to the team-manager rows 0 through limrows so a selection index maps
    ''' directly to actrow.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        ' --- fill combobox
        With Me.cboSelection
            .Visible = True
            .Items.Clear()
            bEditList = True
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetRider(i))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns "last first" with one space; also used for the delete confirmation text.
    ''' </summary>
    Private Function GetRider(ByVal idx As Integer) As String
        Dim result As String
        Dim lastName As String
        Dim firstName As String
        result = ""
        With MyXML(dbindex)
            lastName = .data(idx, 1)
            firstName = .data(idx, 2)
            result = lastName & " " & firstName
            Return result
        End With
    End Function


    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    ''' <summary>
    ''' Saves the current record, then immediately prepares a blank one with a fresh id.
    ''' </summary>
    Private Sub btnSaveNew_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveNew.Click
        SaveEntry()
        NewEntry()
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
    ''' Blanks the editors and points actrow one past the last row, e.g. limrows 4 gives actrow 5,
    ''' the same row SaveEntry reaches by incrementing limrows.
    ''' </summary>
    Private Sub NewEntry()
        Try
            ' --- show mode
            Me.lblMode.Text = lang("NEU", "NEW")
            ' --- remove data
            RemoveDataFromTextBox()
            ' --- next id
            Me.TextBox0.Text = FindUniqueID(dbindex)
            ' --- index counter
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1
            ' --- show row/cell
            Me.lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Setting EDT keeps SaveEntry from appending, so the row at actrow is overwritten.
    ''' </summary>
    Private Sub EditEntry()
        Try
            Me.lblMode.Text = "EDT"
            ' --- transfer data to textboxes
            SetDataToTextBox()
            ' --- show row/cell
            Me.lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub SaveEntry()
        Try
            With MyXML(dbindex)
                ' Both language forms of the NEW mode are checked because lang returns whichever
                ' text matches the current language.
                If Me.lblMode.Text = "NEU" Or Me.lblMode.Text = "NEW" Then
                    ' --- add 1 to total rows
                    .limrows += 1
                    .actrow = .limrows
                End If
                ' --- get data from textboxes
                GetDataFromTextBox()
                ' --- save data
                WriteXML(dbindex)
                ' --- load data
                ReadXML(dbindex)
                ' --- show data
                ShowXML(Me, dgvData, dbindex)
                ' --- remove data
                RemoveDataFromTextBox()
                ' --- reset mode
                Me.lblMode.Text = "?"
                ' --- remove act row
                MyXML(dbindex).actrow = -1
                ' --- show row/cell
                Me.lblCell.Text = ShowCell(dbindex)
                ' --- clear combobox
                Me.cboSelection.Text = ""
            End With
        Catch ex As Exception
            ' On any failure the editors are blanked and the mode reset so a half-finished record
            ' is not saved again by mistake.
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub SortList()
        Dim answer As Integer
        Dim p, t As String
        Dim numb As String
        Dim choice As Integer
        Try
            p = ""
            t = ""
            langsort_p(p, lang("die Team Manager", "the Team Managers"))
            langsort_t(t, lang("Team Manager", "Team Managers"))
            answer = MsgBox(p, MsgBoxStyle.YesNo + MsgBoxStyle.Question, t)
            ' 6 is the numeric value of MsgBoxResult.Yes.
            If answer = 6 Then
                langsort(p)
                numb = InputBox(p, t)
                ' A non-numeric or empty answer makes CInt throw, which lands in the Catch and
                ' only logs and reports the error.
                choice = CInt(numb)
                ' Rows 0 through limrows of the data array are passed with the user's column
                ' number as the sort key.
                QuickSortMultiDim(MyXML(dbindex).data, choice, 0, MyXML(dbindex).limrows)
                ' --- save data
                WriteXML(dbindex)
                ' --- load data
                ReadXML(dbindex)
                ' --- show data
                ShowXML(Me, dgvData, dbindex)
                Me.lblMode.Text = "?"
                ' Sorting reorders rows, so the old actrow no longer refers to the same record and
                ' is cleared.
                MyXML(dbindex).actrow = -1
                SortSuccessful()
            End If
        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub DeleteEntry()
        Dim answer As Integer
        Dim p, t As String
        Dim riderstring As String
        Try
            p = ""
            t = ""
            With MyXML(dbindex)
                ' Only acts when a row is selected via the edit list or a grid double-click.
                If .actrow >= 0 Then
                    riderstring = GetRider(.actrow)
                    langdelete_p(p, lang("den/die Team Manager(in) " & riderstring, "the Team Manager " & riderstring))
                    langdelete_t(t, lang("Team Manager", "Team Manager"))
                    answer = MsgBox(p, MsgBoxStyle.YesNo + MsgBoxStyle.Question, t)
                    If answer = 6 Then
                        ' The row is marked by writing "DEL" into its id column, not removed from
                        ' the array here; the stored result depends on the write and reload that
                        ' follow.
                        .data(.actrow, 0) = "DEL"
                        ' --- save data
                        WriteXML(dbindex)
                        ' --- load data
                        ReadXML(dbindex)
                        ' --- show data
                        ShowXML(Me, dgvData, dbindex)
                        ' --- remove datas
                        RemoveDataFromTextBox()
                        ' --- show new row/cell
                        Me.lblCell.Text = ShowCell(dbindex)
                        ' --- show mode
                        Me.lblMode.Text = "?"
                        ' --- info
                        ShowInfo(lang("Team Manger(in) ", "Team Manager ") & riderstring & lang(" wurde aus Datenbank gelöscht !", " was deleted from database !"))
                        ' --- delete act row
                        .actrow = -1
                    End If
                End If
            End With
        Catch ex As Exception
            RemoveDataFromTextBox()
            Me.lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub ExitForm()
        Dim p As String
        Dim t As String
        Dim answer As Integer
        p = ""
        t = ""
        ' The form closes only after the user confirms with Yes.
        langexit_p(p, lang("die Team Manager Registrierung", "the Team Managers Registration"))
        langexit_t(t, lang("Team Manager Registrierung", "Team Managers Registration"))
        answer = MsgBox(p, MsgBoxStyle.YesNo + MsgBoxStyle.Question, t)
        If answer = 6 Then
            Me.Close()
        End If
    End Sub

    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        Dim irow, nrow As Integer
        irow = e.RowIndex
        ' Grid row 0 and the header row (-1) are ignored, and each other grid row maps to the data
        ' row one above, e.g. grid row 3 edits data row 2.
        If irow > 0 Then
            nrow = irow - 1
            MyXML(dbindex).actrow = nrow
            EditEntry()
        End If
    End Sub

    Private Sub PrintList()
        ' Any error in printing is skipped silently and execution continues with the next
        ' statement.
        On Error Resume Next
        Dim s As String
        ClearPrintBuffer()
        ' Fills the pri_* page buffers from table 22 before the print dialog opens.
        CreatePrintPages()
        s = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim p As String = Nothing  ' Printer
        Dim print As New clsListviewPrint(Me.ListView1, s)
        Using frm As New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = p
            frm.Copies = 1
            frm.ShowDialog()
            ' Cancelling the start dialog leaves without printing.
            If frm.Cancel Then
                Exit Sub
            Else
                Application.DoEvents()
                print.Copies = frm.Copies
                print.Preview = frm.Preview
                print.PrinterName = frm.PrinterName
                ' Orientation and centring come from the form's rbtQuer and chkAlign controls.
                print.Landscape = Me.rbtQuer.Checked
                print.ListviewAlignCenter = Me.chkAlign.Checked
                print.Print(Nothing)
            End If
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Splits the table into pages of text in pri_data, with pri_limit ending as the index of the
    ''' last page.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim i As Integer
        Dim result As String
        Dim age As Integer
        Dim lines As Integer
        Dim limit As Integer
        Try
            pri_mode = 22
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2)
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) & "     " & MyXML(20).data(MyXML(20).actrow, 4)
            pri_title = "TEAMMANAGERS LIST / LISTE TEAMMANAGER"
            pri_footlineFixedBold = "Administration Info:"
            pri_footlineFixed = "Please check the teammanagers lists ! / Bitte die Teammanger Liste überprüfen !"
            pri_limit = -1
            pri_idx = 0
            lines = 0
            age = 0
            result = ""
            limit = 35
            With MyXML(22)
                For i = 0 To .limrows
                    ' Each record adds two lines, so a page is flushed when lines exceeds 30, i.e.
                    ' after 16 records (32 lines); record 17 starts a new page.
                    If lines > limit - 5 Then
                        pri_limit = pri_limit + 1
                        pri_data(pri_limit) = result
                        result = ""
                        lines = 0
                    End If
                    ' --- new line
                    result = result & fLine(80) & vbCrLf
                    ' Fixed-width columns: name 25, nation 5, club 25, column 5 22, then the
                    ' license marker.
                    result = result & LeftString(.data(i, 1) & " " & .data(i, 2), 25)
                    result = result & LeftString(.data(i, 4), 5)
                    result = result & LeftString(.data(i, 3), 25)
                    result = result & LeftString(.data(i, 5), 22)
                    ' License column is compared case-insensitively, so "Ja" and "JA" both print
                    ' "Lic."; any other value prints "No Lic.".
                    If LCase(.data(i, 7)) = "ja" Then
                        result = result & "Lic." & vbCrLf
                    Else
                        result = result & "No Lic." & vbCrLf
                    End If
                    lines = lines + 2
                Next
                result = result & fLine(80) & vbCrLf
                ' Always true because a closing separator was just appended, so even an empty
                ' table yields one page.
                If Len(result) > 0 Then
                    pri_limit = pri_limit + 1
                    pri_data(pri_limit) = result
                    result = ""
                    lines = 0
                End If
            End With
        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

End Class
