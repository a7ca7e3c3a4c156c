' Maintains the event register held in the shared table MyXML(20), showing it in a grid and
' editing one row at a time through text boxes, combo boxes and check boxes. A row becomes current
' through a grid double-click or the selection combo, which sets actrow, and SetDataToTextBox
' copies that row into the controls. Saving runs in a fixed order: GetDataFromTextBox copies the
' controls back, SetFilenameFromDate rebuilds column 10, then the table is written, re-read and
' redrawn. lblMode carries the state: "?" when idle, "NEU"/"NEW" for a new row, "EDT" while
' editing. The form also sets the globals bMixedMotos and OpenClassWithCruiser and copies the
' class table after each save.
Option Strict Off
Option Explicit On
Public Class frmREEVENTS
    ''' <summary>
    ''' Index of this form's table in MyXML; every routine except Load and the person and class
    ''' lookups goes through this field.
    ''' </summary>
    Dim dbindex As Integer = 20
    ''' <summary>
    ''' Form name passed to LogError so that logged errors name this form.
    ''' </summary>
    Dim formname = "frmREEVENTS"
    Dim formtitle = "Registrierung Veranstaltung"
    Dim dbtitle = "events.xml"

    Private Sub frmREEVENTS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load order matters: language first, then the table is read, shown and counted, and the
        ' person combos are filled last.
        SetMaxScreen(Me)
        InitLanguage()
        ' Uses the literal 20, which equals dbindex; both must change together.
        ReadXML(20)
        ' "?" means no row is selected and no new row is open.
        lblMode.Text = "?"
        ShowXML(Me, dgvData, dbindex)
        lblCell.Text = ShowCell(dbindex)
        ' Fills the 24 personnel combos from the person table MyXML(12).
        FillCombos()

    End Sub

    Private Sub frmREEVENTS_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        On Error Resume Next

        With dgvData

            ' Keeps the grid margin equal on both sides plus one more margin; for example, a form
            ' 1000 wide with the grid at Left 10 gives a width of 970.
            .Width = Me.Width - 3 * .Left
            ' Leaves space below the grid's top offset and keeps about 8% free at the bottom; with
            ' Height 800 and Top 100 the grid becomes (800 - 110) * 0.92 = 634.8 high.
            .Height = (Me.Height - 1.1 * .Top) * 0.92

        End With


    End Sub

    ''' <summary>
    ''' Sets the caption and every label and button to the current language; group boxes and the
    ''' cruiser box get explicit pairs of strings instead of langctl.
    ''' </summary>
    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Registrierung Veranstaltung", "Registration Event"))

        langctl(btnNew)
        langctl(btnEdit)
        langctl(btnSave)
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnSort)
        langctl(btnDelete)
        langctl(btnExit)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)

        ' labels
        langctl(lblCell1)
        langctl(lblEvent1)
        langctl(lblOrganisation1)
        langctl(lblLocation1)
        langctl(lblDate1)
        langctl(lblTrack1)
        langctl(lblOeRVNo1)
        langctl(lblTimeTraining1)
        langctl(lblTimeRace1)
        langctl(lblTimeOpen1)

        ' Bahnen
        langctl(rbtATrack)
        langctl(rbtBTrack)

        ' LP
        grpLP.Text = lang(" Lizensiertes Personal ", " Licensed Personal ")

        langctl(lblCC)
        langctl(lblCA)
        langctl(lblRD)
        langctl(lblST)
        langctl(lblTP1)
        langctl(lblTP2)
        langctl(lblTP3)
        langctl(lblTP4)
        langctl(lblTP5)
        langctl(lblF1)
        langctl(lblF2)
        langctl(lblF3)
        langctl(lblF4)
        langctl(lblF5)
        langctl(lblRPL1)
        langctl(lblRPL2)

        ' PP
        grpPP.Text = lang(" Geprüftes Personal ", " Proofed Personal ")

        langctl(lblAD1)
        langctl(lblAD2)
        langctl(lblPS1)
        langctl(lblPS2)
        langctl(lblSP)
        langctl(lblRSP)
        langctl(lblRPP1)
        langctl(lblRPP2)

        chkOpenWithCruiser.Text = lang("Open mit Cruisern", "Open with cruisers")


    End Sub

    ''' <summary>
    ''' Copies the current row (actrow) into the edit controls, using columns 0 to 34 plus 47 and
    ''' 48; columns 35 to 46 are neither shown nor changed by this form.
    ''' </summary>
    Private Sub SetDataToTextBox()
        Dim x As Integer

        Try

            With MyXML(dbindex)

                x = .actrow

                TextBox0.Text = .data(x, 0)     ' ID = Nr
                TextBox1.Text = .data(x, 1)     ' Event = Name der Veranstaltung
                TextBox2.Text = .data(x, 2)     ' Organisation 
                TextBox3.Text = .data(x, 3)     ' Ort/Location
                TextBox4.Text = .data(x, 4)     ' Datum
                ' Only the first letter counts, case-insensitively, so "B" or "b..." selects track
                ' B and any other value, empty included, selects track A.
                If LCase(Strings.Left(.data(x, 5), 1)) = "b" Then   ' Track 
                    rbtBTrack.Checked = True
                Else
                    rbtATrack.Checked = True
                End If
                TextBox6.Text = .data(x, 6)     ' OeRV Nr
                TextBox7.Text = .data(x, 7)     ' Training
                TextBox8.Text = .data(x, 8)     ' Race
                TextBox9.Text = .data(x, 9)     ' Open
                ' Column 10 holds the date key that SetFilenameFromDate writes on save.
                TextBox10.Text = .data(x, 10)

                ComboBox1.Text = .data(x, 11)   ' lblCC
                ComboBox2.Text = .data(x, 12)   ' lblCA
                ComboBox3.Text = .data(x, 13)   ' lblRD
                ComboBox4.Text = .data(x, 14)   ' lblST
                ComboBox5.Text = .data(x, 15)   ' lblTP1
                ComboBox6.Text = .data(x, 16)   ' lblTP2
                ComboBox7.Text = .data(x, 17)   ' lblTP3
                ComboBox8.Text = .data(x, 18)   ' lblTP4
                ComboBox9.Text = .data(x, 19)   ' lblTP5
                ComboBox10.Text = .data(x, 20)  ' lblF1
                ComboBox11.Text = .data(x, 21)  ' lblF2
                ComboBox12.Text = .data(x, 22)  ' lblF3
                ComboBox13.Text = .data(x, 23)  ' lblF4
                ComboBox14.Text = .data(x, 24)  ' lblF5
                ComboBox15.Text = .data(x, 25)  ' lblRPL1
                ComboBox16.Text = .data(x, 26)  ' lblRPL2

                ComboBox17.Text = .data(x, 27)  ' lblAD1
                ComboBox18.Text = .data(x, 28)  ' lblAD2
                ComboBox19.Text = .data(x, 29)  ' lblPS1
                ComboBox20.Text = .data(x, 30)  ' lblPS2
                ComboBox21.Text = .data(x, 31)  ' lblSP
                ComboBox22.Text = .data(x, 32)  ' lblRSP
                ComboBox23.Text = .data(x, 33)  ' lblRPP1
                ComboBox24.Text = .data(x, 34)  ' lblRPP2

                ' Only the exact text "Ja" counts as true; "Nein", empty or any other text gives
                ' false.
                If .data(x, 47) = "Ja" Then
                    bMixedMotos = True
                    CheckBox1.Checked = True
                Else
                    bMixedMotos = False
                    CheckBox1.Checked = False
                End If
                ' Setting Checked here also fires chkOpenWithCruiser_CheckedChanged, which sets
                ' the same global again and colours the box.
                If .data(x, 48) = "Ja" Then
                    OpenClassWithCruiser = True
                    chkOpenWithCruiser.Checked = True
                Else
                    OpenClassWithCruiser = False
                    chkOpenWithCruiser.Checked = False
                End If
                ' Refreshes the mode display after both globals are set from the row.
                ShowMotoMode()
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of SetDataToTextBox: writes the controls back into the current row, and must run
    ''' before SetFilenameFromDate, which overwrites column 10 afterwards.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        Dim x As Integer

        Try

            With MyXML(dbindex)

                x = .actrow

                ' The ID passes through CheckNumber0 instead of being copied as typed.
                .data(x, 0) = CheckNumber0(TextBox0.Text)
                .data(x, 1) = TextBox1.Text     ' Event = Name der Veranstaltung
                .data(x, 2) = TextBox2.Text     ' Organisation 
                .data(x, 3) = TextBox3.Text     ' Ort/Location
                ' Datenquelle für die Dateinamen
                .data(x, 4) = CheckDoB(TextBox4.Text)
                ' The track is always stored as the single letter "A" or "B", which
                ' SetDataToTextBox reads back by its first letter.
                If rbtBTrack.Checked Then   ' Track 
                    .data(x, 5) = "B"
                Else
                    .data(x, 5) = "A"
                End If
                .data(x, 6) = TextBox6.Text     ' OeRV Nr
                .data(x, 7) = TextBox7.Text     ' Training
                .data(x, 8) = TextBox8.Text     ' Race
                .data(x, 9) = TextBox9.Text     ' Open 
                ' Only temporary when saving, because SetFilenameFromDate replaces column 10 with
                ' the value derived from the date box.
                .data(x, 10) = TextBox10.Text

                .data(x, 11) = ComboBox1.Text   ' lblCC
                .data(x, 12) = ComboBox2.Text   ' lblCA
                .data(x, 13) = ComboBox3.Text   ' lblRD
                .data(x, 14) = ComboBox4.Text   ' lblST
                .data(x, 15) = ComboBox5.Text   ' lblTP1
                .data(x, 16) = ComboBox6.Text   ' lblTP2
                .data(x, 17) = ComboBox7.Text   ' lblTP3
                .data(x, 18) = ComboBox8.Text   ' lblTP4
                .data(x, 19) = ComboBox9.Text   ' lblTP5
                .data(x, 20) = ComboBox10.Text  ' lblF1
                .data(x, 21) = ComboBox11.Text  ' lblF2
                .data(x, 22) = ComboBox12.Text  ' lblF3
                .data(x, 23) = ComboBox13.Text  ' lblF4
                .data(x, 24) = ComboBox14.Text  ' lblF5
                .data(x, 25) = ComboBox15.Text  ' lblRPL1
                .data(x, 26) = ComboBox16.Text  ' lblRPL2

                .data(x, 27) = ComboBox17.Text  ' lblAD1
                .data(x, 28) = ComboBox18.Text  ' lblAD2
                .data(x, 29) = ComboBox19.Text  ' lblPS1
                .data(x, 30) = ComboBox20.Text  ' lblPS2
                .data(x, 31) = ComboBox21.Text  ' lblSP
                .data(x, 32) = ComboBox22.Text  ' lblRSP
                .data(x, 33) = ComboBox23.Text  ' lblRPP1
                .data(x, 34) = ComboBox24.Text  ' lblRPP2

                ' Flags are stored as the German words "Ja"/"Nein", the only form SetDataToTextBox
                ' reads as true.
                If CheckBox1.Checked = True Then
                    .data(x, 47) = "Ja"
                    bMixedMotos = True
                Else
                    .data(x, 47) = "Nein"
                    bMixedMotos = False
                End If
                If chkOpenWithCruiser.Checked = True Then
                    .data(x, 48) = "Ja"
                    OpenClassWithCruiser = True
                Else
                    .data(x, 48) = "Nein"
                    OpenClassWithCruiser = False
                End If
                ShowMotoMode()

            End With

        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears all edit controls; the track falls back to A and both check boxes to unchecked, which
    ''' also fires their CheckedChanged handlers and resets the globals.
    ''' </summary>
    Private Sub RemoveDataFromTextBox()

        Try

            TextBox0.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            ' Track A is the default, the same as when a stored track does not begin with "b".
            rbtATrack.Checked = True
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""

            ComboBox1.Text = ""
            ComboBox2.Text = ""
            ComboBox3.Text = ""
            ComboBox4.Text = ""
            ComboBox5.Text = ""
            ComboBox6.Text = ""
            ComboBox7.Text = ""
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            ComboBox10.Text = ""

            ComboBox11.Text = ""
            ComboBox12.Text = ""
            ComboBox13.Text = ""
            ComboBox14.Text = ""
            ComboBox15.Text = ""
            ComboBox16.Text = ""
            ComboBox17.Text = ""
            ComboBox18.Text = ""
            ComboBox19.Text = ""
            ComboBox20.Text = ""
            ComboBox21.Text = ""
            ComboBox22.Text = ""
            ComboBox23.Text = ""
            ComboBox24.Text = ""

            CheckBox1.Checked = False
            chkOpenWithCruiser.Checked = False
        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", vbExclamation, "Error")
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Opens the selection combo listing the event names of rows 0 to limrows in order, so that an
    ''' item index equals its row index.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim i As Integer

        With cboSelection
            .Visible = True
            .Items.Clear()
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetEvent(i))
            Next
        End With

    End Sub

    ''' <summary>
    ''' Returns column 1 (the event name) of row idx in this form's table.
    ''' </summary>
    Private Function GetEvent(ByVal idx As Integer) As String
        Dim result = ""

        With MyXML(dbindex)
            result = .data(idx, 1)
        End With

        Return result
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    ''' <summary>
    ''' Saves the current entry and then opens a fresh one at once.
    ''' </summary>
    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        SaveEntry()
        NewEntry()
    End Sub

    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click
        SortList()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteEntry()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    ''' <summary>
    ''' Prepares a new row: clears the controls, proposes a unique ID and points actrow one past the
    ''' last row; limrows grows only on save.
    ''' </summary>
    Private Sub NewEntry()

        Try

            lblMode.Text = lang("NEU", "NEW")
            RemoveDataFromTextBox()
            ' FindUniqueID supplies the proposed ID shown in the ID box.
            TextBox0.Text = FindUniqueID(dbindex)   ' ID
            ' With limrows 4 the new row goes to index 5, which SaveEntry later makes the last row
            ' by raising limrows to 5.
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1
            lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the row already chosen in actrow into the controls and marks an event as selected for
    ''' the rest of the program.
    ''' </summary>
    Private Sub EditEntry()

        Try

            lblMode.Text = "EDT"
            SetDataToTextBox()
            lblCell.Text = ShowCell(dbindex)
            ' Clearing this shared flag tells other code that an event is now current.
            bNoEventSelected = False
            CreateDBFilenames()

        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the current row and resets the form to idle; the order of the steps below matters.
    ''' </summary>
    Private Sub SaveEntry()

        Try

            ' Compares against both language variants of the text NewEntry puts in lblMode;
            ' changing that text breaks the check.
            If (lblMode.Text = "NEU") Or (lblMode.Text = "NEW") Then
                MyXML(dbindex).limrows = MyXML(dbindex).limrows + 1
            End If

            ' Must follow the limrows increase so the new row at actrow lies inside the used
            ' range.
            GetDataFromTextBox()

            ' Runs after GetDataFromTextBox so its column 10 value wins over the text box.
            SetFilenameFromDate()
            CreateDBFilenames()

            ' Writes the table, then reads it back and redraws the grid so the view shows what was
            ' stored.
            WriteXML(dbindex)
            ReadXML(dbindex)
            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            ' -1 means no current row, which DeleteEntry checks before doing anything.
            MyXML(dbindex).actrow = -1
            lblCell.Text = ShowCell(dbindex)
            ' Runs after every save, new or edited.
            CopyClasses2RaceClasses()

        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the file of table 10 over the file of table 13 by their full names; any I/O error is
    ''' logged and shown.
    ''' </summary>
    Private Sub CopyClasses2RaceClasses()

        Try

            Dim source As String
            Dim target As String

            source = MyXML(10).fullname ' Classes
            target = MyXML(13).fullname ' RaceClasses
            FileCopy(source, target)

        Catch ex As Exception
            LogError(Err, formname, "CopyClasses2RaceClasses")
            MsgBox("Error while copying class database", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Builds column 10 of the current row from the dotted date in TextBox4, reading it from right
    ''' to left and using the dots as separators.
    ''' </summary>
    Private Sub SetFilenameFromDate()
        Dim c As String
        Dim t As String
        Dim momcell, maxcells As Integer
        Dim strDate As String
        Dim strMon As String
        Dim strDay As String
        Dim Pointcounter As Integer

        Try

            With MyXML(dbindex)

                maxcells = Len(TextBox4.Text)
                Pointcounter = 0
                strDay = ""
                strMon = ""
                strDate = ""
                ' The counter counts dots seen from the right: segment 0 goes into strDay, segment
                ' 1 into strMon, segment 2 into strDate, and any text left of a third dot is
                ' ignored.
                For momcell = maxcells To 1 Step -1
                    c = Mid(TextBox4.Text, momcell, 1)
                    If c = "." Then
                        Pointcounter = Pointcounter + 1
                    Else
                        If Pointcounter = 0 Then
                            strDay = c & strDay
                        End If
                        If Pointcounter = 1 Then
                            strMon = c & strMon
                        End If
                        If Pointcounter = 2 Then
                            strDate = c & strDate
                        End If
                    End If

                Next
                ' Joins the segments as last(4 digits), middle(2), first(2); for "1.2.3" this
                ' gives "0003" & "02" & "01" = "00030201". An empty or non-numeric segment makes
                ' CInt throw, and column 10 then keeps the text box value.
                t = Format(CInt(strDay), "0000") & Format(CInt(strMon), "00") & Format(CInt(strDate), "00")
                ' Writes to actrow, so GetDataFromTextBox must already have run for the same row.
                .data(.actrow, 10) = t
            End With
        Catch ex As Exception
            LogError(Err, formname, "SetFilenameFromDate")
            MsgBox("Error while creating filename for registration", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, asks for a column number and sorts rows 0 to limrows by that column,
    ''' then writes, re-reads and redraws the table.
    ''' </summary>
    Private Sub SortList()
        Dim answer As Integer
        Dim strPl As String
        Dim strSg As String
        Dim help As String
        Dim np As Integer

        Try

            strPl = ""
            strSg = ""
            langsort_p(strPl, lang("die Veranstaltungen", "the events"))
            langsort_t(strSg, lang("Veranstaltungen", "Events"))
            answer = MsgBox(strPl, vbQuestion + vbYesNo, strSg)
            If answer = vbYes Then
                langsort(strPl)
                ' The answer must convert with CInt; cancelling or typing text throws and ends in
                ' the error message.
                help = InputBox(strPl, strSg)
                np = CInt(help)

                ' Sorts the shared array in place; row indices change, so actrow is reset below.
                QuickSortMultiDim(MyXML(dbindex).data, np, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                lblMode.Text = "?"
                MyXML(dbindex).actrow = -1
                SortSuccessful()
            End If

        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, marks the current row as deleted by writing "DEL" into its ID column,
    ''' then saves and reloads; nothing happens when no row is current.
    ''' </summary>
    Private Sub DeleteEntry()
        Dim answer As Integer
        Dim strPl As String
        Dim strSing As String
        Dim help As String

        Try

            strPl = ""
            help = ""
            With MyXML(dbindex)
                ' actrow is -1 after save, sort or delete, so a row must be selected again first.
                If .actrow >= 0 Then

                    strSing = GetEvent(.actrow)
                    langdelete_p(strPl, lang("die Veranstaltung " & strSing, "the event " & strSing))
                    langdelete_t(help, lang("Veranstaltung", "Event"))
                    answer = MsgBox(strPl, vbQuestion + vbYesNo, help)
                    If answer = vbYes Then
                        '-----------------------------------------------------------------------------------
                        'eintrag der Löschmarke "DEL" in erster Spalte
                        '-----------------------------------------------------------------------------------
                        .data(.actrow, 0) = "DEL"
                        ' The same write, read, show order as in SaveEntry keeps the grid matching
                        ' the stored table.
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = ShowCell(dbindex)
                        lblMode.Text = "?"
                        ShowInfo(lang("Veranstaltung ", "Event ") & strSing & lang(" wurde aus Datenbank gelöscht !", " was deleted from database !"))
                        .actrow = -1
                    End If
                End If
            End With

        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", vbExclamation, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Closes the form only after a yes/no confirmation.
    ''' </summary>
    Private Sub ExitForm()
        Dim answer As Integer
        Dim strPl As String
        Dim strSing As String

        strPl = ""
        strSing = ""
        langexit_t(strSing, lang("Veranstaltung", "Event"))
        langexit_p(strPl, lang("Veranstaltung", "Event"))
        answer = MsgBox(strPl, vbQuestion + vbYesNo, strSing)
        If answer = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Grid row n maps to table row n - 1, so grid row 0 and header clicks (RowIndex -1) select
    ''' nothing; double-clicking grid row 3 edits table row 2.
    ''' </summary>
    Private Sub dgvData_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        Dim y As Integer

        y = e.RowIndex
        If y > 0 Then
            y = y - 1
            MyXML(dbindex).actrow = y
            EditEntry()
        End If
    End Sub

    ''' <summary>
    ''' Takes the item index directly as row index, matching the order in which btnEdit_Click filled
    ''' the list.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' Skips the event raised when the selection is cleared (index -1).
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        cboSelection.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the person names from table 12 into all 24 personnel combos, each with the same list.
    ''' </summary>
    Private Sub FillCombos()
        Dim i As Integer
        Dim name As String

        With MyXML(12)
            For i = 0 To .limrows
                ' The clearing runs once per person row; every pass leaves the same empty combos,
                ' and with no rows nothing is cleared.
                ComboBox1.Items.Clear()
                ComboBox2.Items.Clear()
                ComboBox3.Items.Clear()
                ComboBox4.Items.Clear()
                ComboBox5.Items.Clear()
                ComboBox6.Items.Clear()
                ComboBox7.Items.Clear()
                ComboBox8.Items.Clear()
                ComboBox9.Items.Clear()
                ComboBox10.Items.Clear()
                ComboBox11.Items.Clear()
                ComboBox12.Items.Clear()
                ComboBox13.Items.Clear()
                ComboBox14.Items.Clear()
                ComboBox15.Items.Clear()
                ComboBox16.Items.Clear()
                ComboBox17.Items.Clear()
                ComboBox18.Items.Clear()
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()
                ComboBox21.Items.Clear()
                ComboBox22.Items.Clear()
                ComboBox23.Items.Clear()
                ComboBox24.Items.Clear()
            Next


            ' Adds names in row order, so every combo lists them in the same order as table 12.
            For i = 0 To .limrows
                name = GetName(i)
                ComboBox1.Items.Add(name)
                ComboBox2.Items.Add(name)
                ComboBox3.Items.Add(name)
                ComboBox4.Items.Add(name)
                ComboBox5.Items.Add(name)
                ComboBox6.Items.Add(name)
                ComboBox7.Items.Add(name)
                ComboBox8.Items.Add(name)
                ComboBox9.Items.Add(name)
                ComboBox10.Items.Add(name)
                ComboBox11.Items.Add(name)
                ComboBox12.Items.Add(name)
                ComboBox13.Items.Add(name)
                ComboBox14.Items.Add(name)
                ComboBox15.Items.Add(name)
                ComboBox16.Items.Add(name)
                ComboBox17.Items.Add(name)
                ComboBox18.Items.Add(name)
                ComboBox19.Items.Add(name)
                ComboBox20.Items.Add(name)
                ComboBox21.Items.Add(name)
                ComboBox22.Items.Add(name)
                ComboBox23.Items.Add(name)
                ComboBox24.Items.Add(name)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns columns 1 and 2 of person row idx joined by one space.
    ''' </summary>
    Private Function GetName(ByVal idx As Integer) As String
        Dim result = "?"
        Dim dbidx = 12

        With MyXML(dbidx)
            result = .data(idx, 1) & " " & .data(idx, 2)
        End With

        Return result
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

    End Sub

    Private Sub dgvData_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellContentClick

    End Sub

    ''' <summary>
    ''' Keeps the global mixed-mode flag in step with the box on every change, whether made by the
    ''' user or by code.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            bMixedMotos = True
        Else
            bMixedMotos = False
        End If
        ShowMotoMode()
    End Sub

    ''' <summary>
    ''' Besides setting the global, shows the checked state in red so that it stands out.
    ''' </summary>
    Private Sub chkOpenWithCruiser_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpenWithCruiser.CheckedChanged
        If chkOpenWithCruiser.Checked Then
            OpenClassWithCruiser = True
            chkOpenWithCruiser.ForeColor = Color.Red
        Else
            OpenClassWithCruiser = False
            chkOpenWithCruiser.ForeColor = Color.Black
        End If
        ShowMotoMode()
    End Sub
End Class
