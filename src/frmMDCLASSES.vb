''' <summary>
''' A Windows form for maintaining a table of race classes held in MyXML(dbindex). It loads the
''' table into a grid, copies one row into text boxes, checkboxes and radio buttons for editing, and
''' writes the controls back to the row on save. Every save, sort and delete follows the same
''' sequence: change the in-memory data, then WriteXML, ReadXML and ShowXML. Two pieces of state tie
''' the handlers together: MyXML(dbindex).actrow selects the row being edited (-1 for none), and
''' lblMode holds "?", "EDT" or the localized "NEU"/"NEW". Five category radio buttons derive the
''' licence, open, cruiser and 16-inch flags, both on screen and in the stored row.
''' </summary>
Public Class frmMDCLASSES
#Region " (1) Initialization Module Classes "

    '**********************************************************************************************
    '*** Purpose:        Declarations of module classes                                         ****
    '**********************************************************************************************
    Private dbindex As Integer = 10
    ''' <summary>
    ''' formname is passed to LogError from every Catch block so logged errors name this form;
    ''' formtitle becomes the print report title.
    ''' </summary>
    Dim formname = "frmMDCLASSES"
    Dim formtitle = "Klassen Einteilung"
    ''' <summary>
    ''' dbtitle is built into the default exit prompt and title in ExitForm before the langexit
    ''' calls receive them.
    ''' </summary>
    Dim dbtitle = "classes.xml"

    ''' <summary>
    ''' Will initialize the module administration.
    ''' </summary>

    Private Sub frmMDCLASSES_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*** default maxscreen points ***
        SetMaxScreen(Me)
        '*** set language captions ***
        InitLanguage()
        '*** set modus to default ***
        lblMode.Text = "?"
        ' The grid is filled from the same table slot that every other method reads and writes, so
        ' grid rows correspond to MyXML rows.
        ShowXML(Me, dgvData, dbindex)
        lblCell.Text = ShowCell(dbindex)
    End Sub

    ''' <summary>
    ''' Will resize the controls.
    ''' </summary>

    Private Sub frmMDCLASSES_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any error raised while setting the sizes is ignored, so resizing never shows a message.
        On Error Resume Next
        '*** adjust datagrid controls ***
        With dgvData
            ' The grid keeps its left offset as margin and twice that on the right; e.g. form
            ' width 800 with Left 10 gives 770.
            .Width = Me.Width - 3 * .Left
            ' 1.5 * .Top is a Double and is rounded back to Integer on assignment; e.g. Height 600
            ' and Top 41 give 600 - 61.5 = 538.5, which rounds to 538.
            .Height = Me.Height - 1.5 * .Top
        End With
    End Sub

    ''' <summary>
    ''' Will init the language captions.
    ''' </summary>

    Private Sub InitLanguage()
        ' Each lang call in this form passes German text first and English text second.
        Me.Text = ShowTitle(lang("Klassen Verwaltung", "Classes Administration"))
        '*** buttons ***
        langctl(btnNew)
        langctl(btnEdit)
        langctl(btnSave)
        langctl(btnSaveNew)
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnSort)
        langctl(btnDelete)
        langctl(btnExit)

        '*** radiobuttons ***
        langctl(rbtHoch)     'portrait print orientation
        langctl(rbtQuer)     'landscape print orientation
        langctl(chkAlign)    'center listview print

        langctl(lblCell1)
        '*** classes selection  ***
        langctl(lblClass1)
        langctl(lblAgeFrom1)
        langctl(lblAgeTo1)
        langctl(lblLicenseClasses1)
        langctl(lblAmateuerClasses1)

        ' rbtAma gets its caption directly from lang instead of through langctl like the other
        ' labels.
        rbtAma.Text = lang("Amateure", "Amateurs")
        langctl(lblLicense1)
        langctl(lblGirlsBonus1)
        langctl(lblSepResults1)
        langctl(lblRidersMin1)
        ' These localized "No" captions last only until a CheckedChanged handler or
        ' SetDataToTextBox writes the German "Ja"/"Nein" texts.
        cboLicence.Text = lang("Nein", "No")
        cboGirlsBonus.Text = lang("Nein", "No")
        cboSepResults.Text = lang("Nein", "No")

        '*** second collumn **********************
        langctl(lblGender1)
        langctl(lblOpenClass1)
        langctl(lblCruiserClass1)
        langctl(lbl16InchClass1)
        langctl(lblStartFee1)
        langctl(lblSortNum1)
    End Sub

    ''' <summary>
    ''' Will set the data to the textboxes.
    ''' </summary>

    Private Sub SetDataToTextBox()
        Try
            '*** fill textboxes for editing ***
            With MyXML(dbindex)
                ' actrow must already point at an existing row; it is set by the grid double-click
                ' or the selection combo before EditEntry calls this.
                Dim idx As Integer = .actrow
                '*** first tabs *********************
                TextBox0.Text = .data(idx, 0)    'ID
                TextBox1.Text = .data(idx, 1)    'class
                TextBox2.Text = .data(idx, 2)    'agefrom
                TextBox3.Text = .data(idx, 3)    'ageto
                ' Only the first letter is tested, case-insensitively, so "Nein", "no" or "N"
                ' clear the box while anything else, including an empty cell, ticks it. The Text
                ' is set explicitly because CheckedChanged does not fire when Checked keeps its
                ' value.
                If LCase(Strings.Left(.data(idx, 4), 1)) = "n" Then   'license
                    cboLicence.Checked = False
                    cboLicence.Text = "Nein"
                Else
                    cboLicence.Checked = True
                    cboLicence.Text = "Ja"
                End If
                If LCase(Strings.Left(.data(idx, 5), 1)) = "n" Then   'Girls Bonus
                    cboGirlsBonus.Checked = False
                    cboGirlsBonus.Text = "Nein"
                Else
                    cboGirlsBonus.Checked = True
                    cboGirlsBonus.Text = "Ja"
                End If

                If LCase(Strings.Left(.data(idx, 6), 1)) = "n" Then   'Sep. Results
                    cboSepResults.Checked = False
                    cboSepResults.Text = "Nein"
                Else
                    cboSepResults.Checked = True
                    cboSepResults.Text = "Ja"
                End If
                TextBox7.Text = .data(idx, 7)    'ridersmin
                ' Only a value beginning with f or F selects female; any other value, empty
                ' included, selects male.
                If LCase(Strings.Left(.data(idx, 8), 1)) = "f" Then 'gender
                    rbtFemale.Checked = True
                Else
                    rbtMale.Checked = True
                End If
                TextBox9.Text = .data(idx, 9)    'open class
                '*** second tabs *********************
                TextBox10.Text = .data(idx, 10)  'sort num
                TextBox11.Text = .data(idx, 11)  'start Fee
                TextBox12.Text = .data(idx, 12)  'Cruisers
                TextBox13.Text = .data(idx, 13)  '16 Inch
                '*** license 20 class ********************
                If .data(idx, 4) = "Ja" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Nein" Then
                    rbtLic20.Checked = True    'classification for license 20inch
                End If
                '*** license cruiser class ***************
                If .data(idx, 4) = "Ja" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Ja" Then
                    rbtLicCru.Checked = True   'classification for license cruiser
                End If
                If .data(idx, 4) = "Nein" And .data(idx, 9) = "Nein" And .data(idx, 13) = "Nein" Then
                    rbtAma.Checked = True      'classification for <17y
                End If
                If .data(idx, 4) = "Nein" And .data(idx, 9) = "Nein" And .data(idx, 13) = "Ja" Then
                    rbtAma16.Checked = True    'classification for <13y
                End If
                ' Every earlier category test requires column 9 to be "Nein", so an open-class row
                ' can only select rbtOpen, whatever its licence or size flags.
                If .data(idx, 9) = "Ja" Then
                    rbtOpen.Checked = True
                End If
            End With
        Catch ex As Exception
            ' Err() supplies the VB error object that LogError takes; the user then sees only a
            ' generic message.
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Will get the data from the textboxes.
    ''' </summary>

    Private Sub GetDataFromTextBox()
        Try
            '*** read the textboxes ***
            With MyXML(dbindex)
                ' For a new entry, NewEntry has set actrow to limrows + 1 and SaveEntry has
                ' already raised limrows, so this row lies inside the table when it is filled.
                Dim idx As Integer = .actrow
                '*** first tabs *********************
                .data(idx, 0) = CheckNumber0(TextBox0.Text)    'ID not used
                .data(idx, 1) = TextBox1.Text                  'classname
                .data(idx, 2) = CheckNumber0(TextBox2.Text)    'agefrom
                .data(idx, 3) = CheckNumber0(TextBox3.Text)    'ageto
                ' Checkbox states are stored as German "Ja"/"Nein". SetDataToTextBox reads them
                ' back by first letter and by exact match, and CreatePrintPages prints their first
                ' letter.
                If cboLicence.Checked Then
                    .data(idx, 4) = "Ja"
                Else
                    .data(idx, 4) = "Nein"                     'license
                End If
                If cboGirlsBonus.Checked Then
                    .data(idx, 5) = "Ja"
                Else
                    .data(idx, 5) = "Nein"                     'girls bonus
                End If
                If cboSepResults.Checked Then
                    .data(idx, 6) = "Ja"
                Else
                    .data(idx, 6) = "Nein"                     'sep results
                End If
                .data(idx, 7) = CheckNumber0(TextBox7.Text)    'ridersmin
                ' Gender is stored only as "F" or "M".
                If rbtFemale.Checked Then      'gender
                    .data(idx, 8) = "F"
                Else
                    .data(idx, 8) = "M"
                End If
                .data(idx, 9) = CheckYesNo(TextBox9.Text)      'openclass
                '*** second tabs *********************
                .data(idx, 10) = CheckNumber0(TextBox10.Text)  'sort number
                .data(idx, 11) = CheckNumberICC(TextBox11.Text)  'starting fee
                .data(idx, 12) = CheckYesNo(TextBox12.Text)      'Cruisers
                .data(idx, 13) = CheckYesNo(TextBox13.Text)      '16Inch
                '*** actualize by class selection ***
                If rbtLic20.Checked Then
                    .data(idx, 4) = "Ja"    'license 20
                    .data(idx, 9) = "Nein"
                    .data(idx, 12) = "Nein"
                    .data(idx, 13) = "Nein"
                End If
                If rbtLicCru.Checked Then
                    .data(idx, 4) = "Ja"    'license Cruisers
                    .data(idx, 9) = "Nein"
                    .data(idx, 12) = "Ja"
                    .data(idx, 13) = "Nein"
                End If
                If rbtAma.Checked Then
                    .data(idx, 4) = "Nein"    'Amateure
                    .data(idx, 9) = "Nein"
                    .data(idx, 12) = "Nein"
                    .data(idx, 13) = "Nein"
                End If
                If rbtAma16.Checked Then
                    .data(idx, 4) = "Nein"    '16 inches
                    .data(idx, 9) = "Nein"
                    .data(idx, 12) = "Nein"
                    .data(idx, 13) = "Ja"
                End If
                If rbtOpen.Checked Then
                    .data(idx, 4) = "Nein"    'Open
                    .data(idx, 9) = "Ja"
                    .data(idx, 12) = "Nein"
                    .data(idx, 13) = "Nein"
                End If
            End With
        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Will actualize the classes.
    ''' </summary>

    Private Sub ActualizeClasses()
        ' Applies the same category mapping as GetDataFromTextBox to the visible controls, so the
        ' implied flags show before saving. It runs on every check and uncheck event of the five
        ' buttons, but only the checked button's block changes anything. Setting
        ' cboLicence.Checked fires its handler, which updates its caption.
        If rbtLic20.Checked Then
            cboLicence.Checked = True    'license 20
            TextBox9.Text = "Nein"
            TextBox12.Text = "Nein"
            TextBox13.Text = "Nein"
        End If
        If rbtLicCru.Checked Then
            cboLicence.Checked = True    'license cruisers
            TextBox9.Text = "Nein"
            TextBox12.Text = "Ja"
            TextBox13.Text = "Nein"
        End If
        If rbtAma.Checked Then
            cboLicence.Checked = False    'amateurs
            TextBox9.Text = "Nein"
            TextBox12.Text = "Nein"
            TextBox13.Text = "Nein"
        End If
        If rbtAma16.Checked Then
            cboLicence.Checked = False    'amateur 16
            TextBox9.Text = "Nein"
            TextBox12.Text = "Nein"
            TextBox13.Text = "Ja"
        End If
        If rbtOpen.Checked Then
            cboLicence.Checked = False    'open
            TextBox9.Text = "Ja"
            TextBox12.Text = "Nein"
            TextBox13.Text = "Nein"
        End If
    End Sub

    ''' <summary>
    ''' Will remove the data from the textboxes.
    ''' </summary>

    Private Sub RemoveDataFromTextBox()
        '*** set textboxes to empty ***
        Try
            '*** tab page 1 ******************
            TextBox0.Text = ""
            ' NewEntry calls this, so the values set here are the defaults for a new class.
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            '*** group checkboxes ************
            cboLicence.Checked = True
            ' A new entry starts with licence and girls bonus ticked, separate results unticked
            ' and male selected.
            cboLicence.Text = "Ja"
            cboGirlsBonus.Checked = True
            cboGirlsBonus.Text = "Ja"
            cboSepResults.Checked = False
            cboSepResults.Text = "Nein"
            TextBox7.Text = ""
            rbtMale.Checked = True
            TextBox9.Text = ""
            '*** tab page 2 *******************
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""

            ' Clearing the categories fires ActualizeClasses, which does nothing when no button is
            ' checked. The emptied text boxes therefore stay empty, and GetDataFromTextBox stores
            ' the individual fields unless the user picks a category.
            rbtLic20.Checked = False
            rbtLicCru.Checked = False
            rbtAma.Checked = False
            rbtAma16.Checked = False
            rbtOpen.Checked = False

        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#End Region

#Region " (2) Administration Module Classes "

    '*************************************************************************************************
    '*** Purpose:        New entry: if you click on new button                                   ****
    '*************************************************************************************************

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        edit entry: show the class selection                                    ****
    '*************************************************************************************************
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Edit fills a combo with the class names to choose a row from; the choice is handled in
        ' cboSelection_SelectedIndexChanged.
        With cboSelection
            .Visible = True
            .Items.Clear()
            ' Items are added for rows 0 through limrows in order, so combo index n equals data
            ' row n; the selection handler relies on this when it sets actrow from SelectedIndex.
            For n = 0 To MyXML(dbindex).limrows
                .Items.Add(GetClass(n))
            Next
        End With
    End Sub

    '*************************************************************************************************
    '*** Purpose:        return class from XML file                                              ****
    '*** Parameters I:   idx -> index                                                            ****
    '*** Returnvalue:    class name                                                              ****
    '*************************************************************************************************
    Private Function GetClass(idx As Integer) As String
        ' Returns column 1, the class name, of the given row; the index is not range-checked here.
        Dim retval As String = ""
        With MyXML(dbindex)
            retval = .data(idx, 1)
        End With
        Return retval
    End Function

    '*************************************************************************************************
    '*** Purpose:        save entry: if you click on save button                                 ****
    '*************************************************************************************************
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        save entry: and create a new entry afterwards                          ****
    '*************************************************************************************************
    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        ' SaveEntry clears the controls and sets actrow to -1 first, then NewEntry prepares the
        ' next row after the last one.
        SaveEntry()
        NewEntry()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        print list: if you press on print button for printing the list          ****
    '*************************************************************************************************
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        export list: save array into excel compatible list                     ****
    '*************************************************************************************************
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportList()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        sort list: if you press on sort button                                 ****
    '*************************************************************************************************
    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click
        SortList()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        delete entry: if user wants to delete the entry                        ****
    '*************************************************************************************************
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteEntry()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        exit form: if user exits the form                                      ****
    '*************************************************************************************************
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        NewEntry: if you click on new button                                   ****
    '*************************************************************************************************
    Private Sub NewEntry()
        Try
            ' The mode text depends on the language; SaveEntry accepts both "NEU" and "NEW" as new
            ' mode.
            lblMode.Text = lang("NEU", "NEW")                           '*** set mode to new entry ***
            '*** initialize textboxes for new entry ***
            RemoveDataFromTextBox()                                     '*** empty textboxes ***
            ' FindUniqueID supplies the ID shown in TextBox0, which GetDataFromTextBox stores in
            ' column 0 through CheckNumber0.
            TextBox0.Text = FindUniqueID(dbindex)
            ' actrow points one past the last row (e.g. limrows 7 gives actrow 8), while limrows
            ' itself stays unchanged until SaveEntry.
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1          '*** increase row count ***
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    '*** Purpose:        EditEntry: if you click one line within the datagrid                   ****
    '*************************************************************************************************
    Private Sub EditEntry()
        Try
            ' "EDT" is not a new-mode text, so SaveEntry overwrites row actrow in place without
            ' growing the table.
            lblMode.Text = "EDT"
            SetDataToTextBox()
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    '*** Purpose:        SaveEntry: if you want to save the datas to the xml file               ****
    '*************************************************************************************************
    Private Sub SaveEntry() 'generate from masterform
        Try
            ' limrows grows before the row is filled so that the row NewEntry reserved is included
            ' when writing; e.g. limrows 7 and actrow 8 become limrows 8 with row 8 filled.
            If lblMode.Text = "NEU" Or lblMode.Text = "NEW" Then '*** increase limrows ***
                MyXML(dbindex).limrows = MyXML(dbindex).limrows + 1
            End If
            '*** get entry from textboxes ***
            GetDataFromTextBox()
            ' Writing, rereading and redisplaying make the grid show the data as read back from
            ' the file.
            WriteXML(dbindex)
            ReadXML(dbindex)
            ShowXML(Me, dgvData, dbindex)
            RemoveDataFromTextBox()                                       '*** empty textboxes ***
            lblMode.Text = "?"
            ' actrow -1 means no row is selected; DeleteEntry then does nothing until a row is
            ' picked again.
            MyXML(dbindex).actrow = -1
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            ' On failure the controls and mode are reset as on success, but actrow and limrows
            ' keep whatever values they had reached.
            RemoveDataFromTextBox()                                       '*** empty textboxes ***
            lblMode.Text = "?"
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    '*** Purpose:        ExportList: save the data to excel compatible format                   ****
    '*************************************************************************************************
    Private Sub ExportList()
        Dim line As String
        Try
            ' Slot 10 is the same table as dbindex, whose value is 10.
            With MyXML(10)
                ' File number 5 is opened for output, which replaces any existing file at
                ' csvfullname.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Classes;")
                ' The header names 14 fields, columns 0 to 13; each data line below writes columns
                ' 0 to .maxcols.
                PrintLine(5, "ID;Class;AgeFrom;AgeTo;License;GirlsBonus;SepResults;MinRiders;Gender;OpenClass;SortNo;StartFee;Cruiser;C16inch")
                '*** save each entry in one line ***
                For n = 0 To .limrows
                    line = ""
                    For m = 0 To .maxcols
                        ' Every field, the last included, is followed by ";", so each line ends
                        ' with a separator; e.g. ID 3 and class "U10" begin "3;U10;". Fields are
                        ' written without quoting.
                        line &= .data(n, m) & ";"
                    Next
                    PrintLine(5, line)
                Next
                '*** close file ***
                FileClose(5)
                ExportSuccessful()
            End With
        Catch ex As Exception
            ' If the failure came after FileOpen, this releases file number 5.
            FileClose(5)
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "ExportList")
            MsgBox("Error while exporting database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    '*** Purpose:        SortEntry: if you want to sort by a special column                     ****
    '*************************************************************************************************
    Private Sub SortList()
        Dim answer As Integer
        Dim prompt As String
        Dim title As String
        Dim inputvalue As String
        Dim colIndex As Integer
        Try
            prompt = ""
            title = ""
            ' prompt and title start empty and are passed to the langsort calls, which supply the
            ' texts used by MsgBox and InputBox.
            langsort_p(prompt, lang("die Klassen", "the classes"))
            langsort_t(title, lang("Klassen", "Classes"))
            answer = MsgBox(prompt, MsgBoxStyle.YesNo + MsgBoxStyle.Question, title)
            If answer = vbYes Then
                langsort(prompt)
                inputvalue = InputBox(prompt, title)
                ' Empty or non-numeric input makes CInt raise an error, which the Catch reports
                ' and nothing is sorted; the number is a data column, e.g. 1 for the class name or
                ' 10 for the sort number.
                colIndex = CInt(inputvalue)
                ' Rows 0 through limrows are reordered by the chosen column in the in-memory
                ' array, then written, reread and shown.
                QuickSortMultiDim(MyXML(dbindex).data, colIndex, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                lblMode.Text = "?"
                ' Sorting moves rows, so any previously selected row index no longer applies and
                ' is cleared.
                MyXML(dbindex).actrow = -1
                SortSuccessful()
            End If
        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    '*** Purpose:        DeleteEntry: if you want to delete an entry                            ****
    '*************************************************************************************************
    Private Sub DeleteEntry()
        Dim answer As Integer
        Dim prompt As String
        Dim title As String
        Try
            With MyXML(dbindex)
                ' Delete does nothing unless a row was selected by double-click or the Edit combo.
                If .actrow >= 0 Then
                    Dim classname As String = GetClass(.actrow)
                    prompt = ""
                    title = ""
                    langdelete_p(prompt, lang("die Klasse " & classname, "the class " & classname))
                    langdelete_t(title, lang("Klasse", "Class"))
                    answer = MsgBox(prompt, MsgBoxStyle.YesNo + MsgBoxStyle.Question, title)
                    If answer = vbYes Then
                        ' The row is not removed from the array here; its ID column is overwritten
                        ' with "DEL" before the table is written and reread.
                        .data(.actrow, 0) = "DEL"           '*** delete entry visually ***
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = ShowCell(dbindex)
                        lblMode.Text = "?"                  '*** reset edit mode ***
                        ShowInfo(lang("Klasse wurde gelöscht !", "Class was deleted !"))
                        ' actrow is cleared only after the confirmation and rewrite, so a No
                        ' answer keeps the row selected.
                        .actrow = -1                        '*** set to no row ***
                    End If
                End If
            End With
        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Will exit the forms.
    ''' </summary>

    Private Sub ExitForm()
        Dim answer As Integer
        ' German defaults built from dbtitle are handed with the localized module name to
        ' langexit_p and langexit_t.
        Dim prompt As String = "Wollen Sie die Datenbank <" & dbtitle & "> wirklich schliessen ?"
        Dim title As String = dbtitle & " beenden"
        '*** langauge select ***
        langexit_p(prompt, lang("die Klassenverwaltung", "the classes administration"))
        langexit_t(title, lang("Klassenverwaltung", "Classes Administration"))
        answer = MsgBox(prompt, MsgBoxStyle.YesNo + MsgBoxStyle.Question, title)
        If answer = vbYes Then
            ' Only Yes closes the form; No leaves it open with its current edit state.
            Me.Close()
        End If
    End Sub

    'DataGrid Controls
    '*************************************************************************************************
    '*** Purpose:        select row within datagrid for edit mode                               ****
    '*************************************************************************************************
    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        ' Grid row r maps to data row r - 1, so row 0 and the header (-1) are ignored; e.g.
        ' double-clicking grid row 3 edits data row 2.
        Dim idx As Integer = e.RowIndex
        If idx > 0 Then
            idx -= 1
            MyXML(dbindex).actrow = idx
            EditEntry()
        End If
    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, e.g. after the list is cleared, and that
        ' case must not become actrow.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        ' The combo is hidden after a pick and shown again only by the Edit button.
        cboSelection.Visible = False
    End Sub

    ''' <summary>
    ''' Will print the list.
    ''' </summary>

    Private Sub PrintList()
        ' Any error during printing is skipped and execution continues with the next statement.
        On Error Resume Next
        ClearPrintBuffer()
        ' These pri_* values are shared print settings read elsewhere; CreatePrintPages resets
        ' pri_limit to 0 first, so the 25 assigned next does not survive that call.
        pri_mode = 10         '*** listview report, see maxscreen ***
        pri_organisation = MyApp.owner
        pri_title = formtitle   '*** report title ***
        pri_limit = 25          '*** print startFee for biker list @ 0,25
        pri_idx = 0             '*** add title
        CreatePrintPages()
        '*** Print ListView Report ***
        Dim ListviewTitle As String = "Hier kommt die Überschrift" & vbNewLine & "_______" : Dim PrinterName As String = Nothing
        ' The report prints ListView1 under a fixed two-line heading, independently of the
        ' pri_data pages built above.
        Dim pr As New clsListviewPrint(ListView1, ListviewTitle)
        Using fPrintstart As New frmPRINTSTART
            fPrintstart.FormularName = "Drucken Listview"
            fPrintstart.PrinterName = PrinterName
            fPrintstart.Copies = 1
            fPrintstart.ShowDialog()
            ' Cancel ends without printing; leaving the Using block still disposes the dialog.
            If fPrintstart.Cancel Then
                Exit Sub
            End If
            Application.DoEvents()
            ' Copies, preview and printer come from the dialog, while orientation and centering
            ' come from this form's controls.
            pr.Copies = fPrintstart.Copies
            pr.Preview = fPrintstart.Preview
            pr.PrinterName = fPrintstart.PrinterName
            pr.Landscape = rbtQuer.Checked
            pr.ListviewAlignCenter = chkAlign.Checked
            pr.Print()
        End Using
        Application.DoEvents()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        Create a one page list of the classfication                            ****
    '*************************************************************************************************
    Private Sub CreatePrintPages()
        Dim n As Integer
        Dim line As String
        Dim cnt As Integer
        Dim lb As Integer             '*** number of max lines ***
        Try
            ' pri_limit is the index of the page currently being filled, starting at page 0.
            pri_limit = 0
            cnt = 0
            lb = 20
            With MyXML(dbindex)
                line = ""
                ' Each row becomes one text line; the number fields appear in full, and the yes/no
                ' and gender fields appear only as their first letter.
                For n = 0 To .limrows
                    cnt += 1
                    ' Class name and age range are passed to LeftString with widths 30 and 11 so
                    ' the following fields line up.
                    line &= LeftString(.data(n, 1), 30)
                    line &= LeftString(" Age:" & .data(n, 2) & ".." & .data(n, 3), 11)
                    line &= " Lic.:" & Strings.Left(.data(n, 4), 1) & " GB:" & Strings.Left(.data(n, 5), 1)
                    line &= " Sep.Res.:" & Strings.Left(.data(n, 6), 1) & " Min.Rid.:" & .data(n, 7)
                    line &= " Gen.:" & Strings.Left(.data(n, 8), 1) & " OC:" & Strings.Left(.data(n, 9), 1)
                    line &= "Fee:" & .data(n, 11)
                    line &= vbNewLine              '*** print linebreak ***
                    ' The accumulated text is stored on every pass, so pri_data(pri_limit) always
                    ' holds the page built so far.
                    pri_data(pri_limit) = line
                    ' After 21 rows, when more rows follow, a new page starts. For 30 rows
                    ' (limrows 29), row 20 makes cnt 21, so pri_data(0) keeps rows 0 to 20, and
                    ' rows 21 to 29 then overwrite the copy placed in pri_data(1).
                    If cnt > lb And n < .limrows Then               '*** create new pages ***
                        pri_limit += 1
                        cnt = 0
                        pri_data(pri_limit) = line   '*** page break ***
                        line = ""
                    End If
                Next
            End With
        Catch ex As Exception
            Dim errex As ErrObject = Err()
            LogError(errex, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region " (3) configuration classes "

    '*************************************************************************************************
    '*** Purpose:        actualize the class settings when a class button changes               ****
    '*************************************************************************************************
    Private Sub rbtLic20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtLic20.CheckedChanged
        ' Each category button calls ActualizeClasses on both check and uncheck; only the
        ' currently checked button's mapping is applied.
        ActualizeClasses()
    End Sub

    Private Sub rbtLicCru_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtLicCru.CheckedChanged
        ActualizeClasses()
    End Sub

    Private Sub rbtAma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtAma.CheckedChanged
        ActualizeClasses()
    End Sub

    Private Sub rbtAma16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtAma16.CheckedChanged
        ActualizeClasses()
    End Sub

    Private Sub rbtOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtOpen.CheckedChanged
        ActualizeClasses()
    End Sub

    '*************************************************************************************************
    '*** Purpose:        show yes/no as caption of the checkboxes                               ****
    '*************************************************************************************************
    Private Sub cboLicence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLicence.CheckedChanged
        ' The caption is always the German "Ja"/"Nein" that GetDataFromTextBox also stores,
        ' whatever language InitLanguage chose.
        With cboLicence
            If .Checked Then
                .Text = "Ja"
            Else
                .Text = "Nein"
            End If
        End With
    End Sub
    Private Sub cboGirlsBonus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGirlsBonus.CheckedChanged
        With cboGirlsBonus
            If .Checked Then
                .Text = "Ja"
            Else
                .Text = "Nein"
            End If
        End With
    End Sub
    Private Sub cboSepResults_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSepResults.CheckedChanged
        With cboSepResults
            If .Checked Then
                .Text = "Ja"
            Else
                .Text = "Nein"
            End If
        End With
    End Sub

#End Region

End Class
