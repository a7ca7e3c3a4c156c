Public Class frmRERIDERS
    ''' <summary>
    ''' Selects slot 21 of the shared MyXML array; the row, grid and save logic in this form goes
    ''' through it. Slots 11, 13 and 20 are addressed by literal number elsewhere in the form.
    ''' </summary>
    Dim dbindex As Integer = 21  'Riders.xml 
    Dim formname = "frmRERIDERS"
    Dim formtitle = "Registrierung Fahrer / Riders Registration"
    Dim dbtitle = "riders.xml"
    ''' <summary>
    ''' Built in the Load handler from the current event row, and shown with ".xml" appended by
    ''' ShowEvent, so it must be set before ShowEvent runs.
    ''' </summary>
    Dim xmlfile As String
    ''' <summary>
    ''' Filled by GetRidersDataFromAdressbook. FindClasses declares its own local age, so it reads
    ''' TextBox12 rather than this field.
    ''' </summary>
    Dim age, agegroup As Integer
    Dim bEditList As Boolean   ' True while cboSelection lists the registered riders (Bearbeiten)

    Private Sub frmRERIDERS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(Me)
        InitLanguage()

        ' Column 10 of the current row in slot 20 plus "REG" forms the name shown in txtXMLFile.
        ' This assumes slot 20 already has a valid actrow when the form opens.
        xmlfile = MyXML(20).data(MyXML(20).actrow, 10) & "REG"

        ' "?" is the neutral mode. SaveEntry and ShowInformation compare lblMode.Text with the
        ' literals "NEU", "NEW", "EDT" and "DEL", so the label text doubles as the form's state.
        lblMode.Text = "?"
        ShowEvent()
        FillCombo()

        'sichtbare daten laden
        CreateDBFilenames()
        ' Sets up slot 21, binds the grid to it, reads the file and then shows it. The read must
        ' come before ShowXML, or the grid shows whatever slot 21 held before.
        InitXML21(21)
        InitGridDataView(Me, dgvData, 21)
        ReadXML(dbindex)
        ShowXML(Me, dgvData, dbindex)

        ' Slot 13 is the class table consulted by FindClasses, the is... helpers and the
        ' CheckClass... functions. It is loaded here so those lookups have rows to scan.
        ReadXML(13)
    End Sub

    Private Sub frmRERIDERS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'dieses unterprogramm reagiert auf die größenänderung diese form 
        On Error Resume Next
        With dgvData
            ' The grid keeps a right margin of twice its left offset. Example: form width 1000 and
            ' Left 10 give width 970.
            .Width = Me.Width - 3 * .Left
            .Height = Me.Height - 1.5 * .Top
        End With
        With lblInformation
            .Left = 0
            ' Pins the information label three label heights above the form's bottom edge, across
            ' the full width.
            .Top = Me.Height - 3 * .Height
            .Width = Me.Width
        End With
    End Sub

    Private Sub InitLanguage() 'sprachanpassungen
        Me.Text = ShowTitle(lang("Registrierung Fahrer", "Riders Registration"))

        ' Each localized control needs its own langctl call. A control left out of this list keeps
        ' its designer caption.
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

        langctl(lblCell1)
        langctl(lblSetPos1)
        langctl(lblStepUp1)
        langctl(lblLicense1)

        langctl(btnCreateStarterLists)
        langctl(btnGotoAddressbookRiders)
        langctl(btnPrintBarCode)

        langctl(btnGotoInvoices)
    End Sub

    ''' <summary>
    ''' Copies row actrow of slot 21 into the edit boxes and class checkboxes. Columns 13 and 12 go
    ''' to TextBox9 and TextBox10 in swapped order, and GetDataFromTextBox must mirror this exact
    ''' map.
    ''' </summary>
    Private Sub SetDataToTextBox()
        Try
            Dim idx = MyXML(dbindex).actrow
            ' actrow -1 means no row is selected. Nothing is changed then, and the boxes keep
            ' their previous content.
            If idx > -1 Then
                With MyXML(dbindex)
                    TextBox0.Text = .data(idx, 0)
                    TextBox1.Text = .data(idx, 1)
                    TextBox2.Text = .data(idx, 2)
                    TextBox3.Text = .data(idx, 3)
                    TextBox4.Text = .data(idx, 4)
                    TextBox5.Text = .data(idx, 5)
                    TextBox6.Text = .data(idx, 6)
                    TextBox7.Text = .data(idx, 7)
                    TextBox8.Text = .data(idx, 8)
                    TextBox9.Text = .data(idx, 13) 'setzposition
                    TextBox10.Text = .data(idx, 12) 'startnummer
                    TextBox11.Text = .data(idx, 14) 'agegroup
                    TextBox12.Text = .data(idx, 15) 'age 
                    TextBox13.Text = .data(idx, 24) 'barcode

                    'barcode 2
                    lblBarCode.Text = TextBox13.Text
                    ' The barcode picture is regenerated from the label text, so it always matches
                    ' column 24 of the loaded row.
                    picBarCode.Image = Code128Rendering.MakeBarcodeImage(lblBarCode.Text, 3, True)

                    'classes
                    If Mid(.data(idx, 17), 1, 1) = "J" Then chkClass1.Checked = True Else chkClass1.Checked = False
                    If Mid(.data(idx, 19), 1, 1) = "J" Then chkClass2.Checked = True Else chkClass2.Checked = False
                    If Mid(.data(idx, 21), 1, 1) = "J" Then chkClass3.Checked = True Else chkClass3.Checked = False
                    If Mid(.data(idx, 23), 1, 1) = "J" Then chkClass4.Checked = True Else chkClass4.Checked = False

                    ' A row carries up to four class name/flag pairs in columns 16–23, with the
                    ' name in the even column and its flag in the following odd one.
                    chkClass1.Text = .data(idx, 16)  'classname1
                    chkClass2.Text = .data(idx, 18)  'classname 2
                    chkClass3.Text = .data(idx, 20)  'classname 3
                    chkClass4.Text = .data(idx, 22)  'classname 4
                End With
            End If
        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of SetDataToTextBox, writing into row actrow of slot 21. For a new entry, SaveEntry
    ''' has already moved actrow to the appended row; with actrow -1 nothing is written.
    ''' </summary>
    Private Sub GetDataFromTextBox()
        'put data from textbox into XML
        Try
            Dim idx = MyXML(dbindex).actrow
            If idx > -1 Then
                With MyXML(dbindex)
                    ' The ID, set position and start number pass through CheckNumber0; every other
                    ' box is stored exactly as typed.
                    .data(idx, 0) = CheckNumber0(TextBox0.Text)
                    .data(idx, 1) = TextBox1.Text
                    .data(idx, 2) = TextBox2.Text
                    .data(idx, 3) = TextBox3.Text
                    .data(idx, 4) = TextBox4.Text
                    .data(idx, 5) = TextBox5.Text
                    .data(idx, 6) = TextBox6.Text
                    .data(idx, 7) = TextBox7.Text
                    .data(idx, 8) = TextBox8.Text
                    .data(idx, 13) = CheckNumber0(TextBox9.Text)  'setzposition
                    .data(idx, 12) = CheckNumber0(TextBox10.Text) 'startnummer
                    .data(idx, 14) = TextBox11.Text  'agegroup
                    .data(idx, 15) = TextBox12.Text  'age
                    .data(idx, 24) = TextBox13.Text  'barcode

                    ' Columns 9 to 11 are overwritten with a single space on every save, whatever
                    ' they held before.
                    .data(idx, 9) = " "
                    .data(idx, 10) = " "
                    .data(idx, 11) = " "
                    ' Flags are written as the full words "Ja" and "Nein" because CreatePrintPages
                    ' compares them exactly. SetDataToTextBox needs only the leading "J".
                    If chkClass1.Checked = True Then .data(idx, 17) = "Ja" Else .data(idx, 17) = "Nein"
                    If chkClass2.Checked = True Then .data(idx, 19) = "Ja" Else .data(idx, 19) = "Nein"
                    If chkClass3.Checked = True Then .data(idx, 21) = "Ja" Else .data(idx, 21) = "Nein"
                    If chkClass4.Checked = True Then .data(idx, 23) = "Ja" Else .data(idx, 23) = "Nein"

                    .data(idx, 16) = chkClass1.Text
                    .data(idx, 18) = chkClass2.Text
                    .data(idx, 20) = chkClass3.Text
                    .data(idx, 22) = chkClass4.Text
                End With
            End If
        Catch ex As Exception
            LogError(Err, formname, "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Walks TextBox5 from the last character backwards, collecting characters until the first "."
    ''' seen from the right, and so returns the text after the last dot. Example: "14.03.2009"
    ''' yields "2009", and text without a dot is returned whole. The String is converted to the
    ''' Integer return type on Return, so an empty or non-numeric tail throws an
    ''' InvalidCastException.
    ''' </summary>
    Private Function GetAgeGroupAsInt() As Integer
        Dim z As String
        Dim pointflag As Boolean
        Dim res As Integer = 0
        Dim idx, lng As Integer
        Dim cnt As String
        pointflag = False
        lng = Len(TextBox5.Text)
        cnt = ""
        For idx = lng To 1 Step -1
            z = Mid(TextBox5.Text, idx, 1)
            If z = "." Then pointflag = True
            If pointflag = False Then cnt = z + cnt
        Next
        Return cnt
    End Function

    ''' <summary>
    ''' Clears every box and checkbox for a fresh entry. The captions become a single space, whereas
    ''' FindClasses blanks them to "".
    ''' </summary>
    Private Sub RemoveDataFromTextBox() 'data from the selected entry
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
            TextBox12.Text = ""
            TextBox13.Text = ""

            chkClass1.Checked = False
            chkClass2.Checked = False
            chkClass3.Checked = False
            chkClass4.Checked = False
            chkClass1.Text = " "
            chkClass2.Text = " "
            chkClass3.Text = " "
            chkClass4.Text = " "
        Catch ex As Exception
            LogError(Err, formname, "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the current event as column 4 and column 1 of slot 20's actrow, joined by ": ". If
    ''' that row cannot be read, the error is logged and the user is told to choose an event first.
    ''' </summary>
    Private Sub ShowEvent()
        Dim evt As String = ""
        Try
            With MyXML(20)
                evt = .data(.actrow, 4) + ": " + .data(.actrow, 1)
                lblEvent.Text = evt
                txtXMLFile.Text = xmlfile + ".xml"
            End With
        Catch ex As Exception
            LogError(Err, formname, "ShowEvent")
            MsgBox("Bitte Veranstaltung auswählen", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Lists address-book rows 0 to limrows of slot 11 in order, so a combo index equals a slot 11
    ''' row. That is what cboSelection_SelectedIndexChanged relies on while bEditList is False.
    ''' </summary>
    Private Sub FillCombo()
        ' fill combo box
        Try
            With MyXML(11)
                cboSelection.Items.Clear()
                bEditList = False
                ' With limrows -1 the loop does not run and the combo stays empty.
                For a = 0 To .limrows
                    cboSelection.Items.Add(GetName(a))
                Next
            End With
        Catch ex As Exception
            LogError(Err, formname, "FillCombo")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the combo text: first and last name cut by LeftString to 25, a tag for the column 4
    ''' code, five characters of column 3, and the last four characters of column 5. Column 5 is the
    ''' same field GetAgeGroupAsInt parses. The codes "2o", "Cr", "Am" and "16" are the licence
    ''' values FindClasses compares with TextBox4.
    ''' </summary>
    Private Function GetName(ByVal idx As Integer) As String
        Dim res As String = ""
        With MyXML(11)
            res = LeftString(.data(idx, 1) + "  " + .data(idx, 2), 25)
            If .data(idx, 4) = "2o" Then res = res + "{20'} "
            If .data(idx, 4) = "Cr" Then res = res + "{CRU} "
            If .data(idx, 4) = "Am" Then res = res + "{AMA} "
            If .data(idx, 4) = "16" Then res = res + "{16'} "
            res = res + LeftString(.data(idx, 3), 5)
            res = res + RightString(.data(idx, 5), 4)
        End With
        Return res
    End Function

    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' Clearing or refilling the item list can raise this event with index -1, which is
        ' ignored.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        Dim idxregrider As Integer
        Dim registrated As Boolean
        registrated = False
        idxregrider = -1
        ' In edit-list mode the items were added by btnEdit_Click in slot 21 row order, so the
        ' index is used directly as a registration row.
        If bEditList Then
            MyXML(dbindex).actrow = cboSelection.SelectedIndex
            EditEntry()
            Exit Sub
        End If
        With MyXML(11)
            ' Otherwise the index is an address-book row. It is checked against the registrations
            ' before any data is copied.
            .actrow = cboSelection.SelectedIndex
            'create registration data from addressbook
            CheckForRegistratedRider(registrated, idxregrider, .actrow)
            ' For an unregistered rider, slot 21's actrow is not moved here. SaveEntry appends a
            ' row because the mode label reads NEW.
            If registrated = False Then
                lblMode.Text = lang("NEU", "NEW")
                GetRidersDataFromAdressbook()
                FindClasses()
            Else
                lblMode.Text = lang("EDT", "EDT")
                Dim b As Integer
                Dim m, t As String
                t = " INFORMATION"
                m = lang("Fahrer ist bereits registriert. Soll" + vbCrLf + "dieser bearbeitet werden ?", "Rider is already registrated." + vbCrLf + "Would you like to edit this rider ?")
                b = MsgBox(m, MsgBoxStyle.Information + MsgBoxStyle.YesNo, t)
                If b = vbYes Then
                    ' The guard matters because CheckForRegistratedRider leaves regrow untouched
                    ' when nothing matched, and the caller preset it to -1.
                    If idxregrider >= 0 Then
                        MyXML(dbindex).actrow = idxregrider
                        EditEntry()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Searches slot 21 for a row whose columns 0 to 3 all equal those of address-book row idx, and
    ''' stops at the first match. Both ByRef results are written only on a match, so the caller must
    ''' preset them; the handler above uses False and -1.
    ''' </summary>
    Private Sub CheckForRegistratedRider(ByRef registrated As Boolean, ByRef regrow As Integer, ByVal idx As Integer)
        'check from addressbook if this rider has already been registrated
        Dim row As Integer
        Dim VNam, NNam, Team, STNr As String
        With MyXML(11)
            VNam = .data(idx, 1)
            NNam = .data(idx, 2)
            Team = .data(idx, 3)
            STNr = .data(idx, 0)
        End With
        With MyXML(21)
            ' An empty registration table (limrows -1) skips the scan, and the rider counts as
            ' unregistered.
            If .limrows >= 0 Then
                For row = 0 To .limrows
                    If VNam = .data(row, 1) And NNam = .data(row, 2) And Team = .data(row, 3) And STNr = .data(row, 0) Then
                        registrated = True
                        regrow = row
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the address-book row at slot 11's actrow into the edit boxes. Columns 0–8 keep their
    ''' positions, column 12 goes to the start-number box, and the barcode comes from column 13 here
    ''' but is stored in column 24 of the registration.
    ''' </summary>
    Private Sub GetRidersDataFromAdressbook()
        With MyXML(11)
            TextBox0.Text = .data(.actrow, 0)
            TextBox1.Text = .data(.actrow, 1)
            TextBox2.Text = .data(.actrow, 2)
            TextBox3.Text = .data(.actrow, 3)
            TextBox4.Text = .data(.actrow, 4)
            TextBox4.Text = .data(.actrow, 4)
            TextBox5.Text = .data(.actrow, 5)
            TextBox6.Text = .data(.actrow, 6)
            TextBox7.Text = .data(.actrow, 7)
            TextBox8.Text = .data(.actrow, 8)
            TextBox10.Text = .data(.actrow, 12)  'start number
            ' agegroup holds the number after the last dot of TextBox5, and age is the current
            ' year minus that number. Example: if Now.Year is N and the tail is N-12, age is 12.
            ' The birthday within the year is not considered.
            agegroup = GetAgeGroupAsInt.ToString
            TextBox11.Text = agegroup
            age = Now.Year - CInt(TextBox11.Text)             'age
            TextBox12.Text = age
            TextBox13.Text = .data(.actrow, 13)       'barcode


            lblBarCode.Text = TextBox13.Text
            picBarCode.Image = Code128Rendering.MakeBarcodeImage(lblBarCode.Text, 3, True)
        End With
    End Sub

    ' ==============================================================================================

    Private Sub FindClasses()
        'select possible classes
        Dim license As String
        Dim ageoffset As Integer
        Dim gen As String
        Dim classflag As Integer = 1
        Dim idx, age, stepup As Integer

        ' Resets the four class slots, then tests every row of slot 13 against the rules below.
        ' Each matching rule calls SetClass, which fills the captions in order of discovery
        ' through the shared counter classflag.
        chkClass1.Text = ""
        chkClass1.Checked = False
        chkClass2.Text = ""
        chkClass2.Checked = False
        chkClass3.Text = ""
        chkClass3.Checked = False
        chkClass4.Text = ""
        chkClass4.Checked = False
        ' age comes from TextBox12 and stepup from TextBox10, the box SetDataToTextBox fills from
        ' column 12. Both go through CheckNumber0.
        age = CheckNumber0(TextBox12.Text)
        stepup = CheckNumber0(TextBox10.Text)
        license = TextBox4.Text
        ' Only the lowercase first letter of TextBox8 counts: "m" matches the boy rules and "f"
        ' the girl rules. Any other value matches no rule, so no class is proposed.
        gen = Strings.Left(LCase(TextBox8.Text), 1)

        With MyXML(13)
            For idx = 0 To .limrows
                ' ageoffset restarts from the rider's age for every class row. The one-year girls'
                ' adjustment depends on that row's column 5 (first letter "j"), and stepup is
                ' added after it. Example: age 12, gender "f", column 5 "Ja" and stepup 0 give
                ' 11 for that row only.
                ageoffset = age

                'Girls one year older
                If Strings.Left(LCase(.data(idx, 5)), 1) = "j" And Strings.Left(LCase(TextBox8.Text), 1) = "f" Then ageoffset = ageoffset - 1
                'wenn bonusjahr is nein, dann darf kein bonusjahr dazugerechnent werden !!

                ageoffset = ageoffset + stepup

                'BOYS CLASSES LICENCE & AMATEURS
                'neu, die klasse wird nur geprüft, wenn die bezeichnung dafür mit M beginnt
                If isClassAge(idx, ageoffset) And isLicense2o(idx, license) And isBoysClass(idx) And isBoy(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                ' Licence riders ("2o" or "Cr") of either gender are placed only into rows whose
                ' column 8 starts with "m" and whose column 9 starts with "n". Girls can therefore
                ' be proposed boys' licence classes.
                If isClassAge(idx, ageoffset) And isLicense2o(idx, license) And isBoysClass(idx) And isGirl(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                If isClassAge(idx, ageoffset) And isLicenseCr(idx, license) And isBoysClass(idx) And isBoy(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                If isClassAge(idx, ageoffset) And isLicenseCr(idx, license) And isBoysClass(idx) And isGirl(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)

                'beispiel! U17-20" mit 16"
                If isClassAge(idx, ageoffset) And isLicense2o(idx, license) And isBoysClass(idx) And isNoGirlsBonus(idx) And isBoy(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                'beispiel! U18-mädchen   --->  u13 20 mit 16 +1
                If isClassAge(idx, ageoffset) And isLicense2o(idx, license) And isGirlsClass(idx) And isNoGirlsBonus(idx) And isGirl(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                '---------------------------------------------------------------------------------------------------
                'OPEN CLASSES
                'neu, fahrer wird nur eingestuft, wenn DER FAHRER einen cruiser hat
                '1. Open Classes Boys  (alle jungs, egal ob amateur, license2o, licensecr (hat auch cr-az)
                'alle jungs haben hier open class, egal ob sie cruiser haben !
                'ausnahme: wenn per konfiguration festgelegt ist, dass open class mit cruiser wie bisher
                '          ansonsten wird open class, wenn license nicht license cr !!!
                If OpenClassWithCruiser Then
                    ' OpenClassWithCruiser chooses the open-class rule. When True, age, gender and
                    ' column 9 "j" are enough. When False, isNoLicenseCr also applies, which fails
                    ' only for a "Cr" rider on a row whose column 4 is "Nein".
                    If isClassAge(idx, ageoffset) And isBoysClass(idx) And isBoy(gen) And isOpenClass(idx) Then SetClass(classflag, idx)
                Else
                    If isClassAge(idx, ageoffset) And isBoysClass(idx) And isBoy(gen) And isNoLicenseCr(idx, license) And isOpenClass(idx) Then SetClass(classflag, idx)
                End If

                '2. Open Classes Girls  (nur girls, egal ob amateur, license2o, licensecr (hat auch cr-az)
                'alle mädchen haben hier open class, sie haben keine license !
                'ausnahme: wenn per konfiguration festgelegt ist, dass open class mit cruiser wie bisher
                '          ansonsten wird open class, wenn license nicht license cr !!!
                If OpenClassWithCruiser Then
                    ' Girls are also offered the open rows marked as boys' classes (column 8 "m");
                    ' the block after this one covers rows marked "f".
                    If isClassAge(idx, ageoffset) And isBoysClass(idx) And isGirl(gen) And isOpenClass(idx) Then SetClass(classflag, idx)
                Else
                    If isClassAge(idx, ageoffset) And isBoysClass(idx) And isGirl(gen) And isNoLicenseCr(idx, license) And isOpenClass(idx) Then SetClass(classflag, idx)
                End If

                If OpenClassWithCruiser Then
                    If isClassAge(idx, ageoffset) And isGirlsClass(idx) And isGirl(gen) And isOpenClass(idx) Then SetClass(classflag, idx)
                Else
                    If isClassAge(idx, ageoffset) And isGirlsClass(idx) And isGirl(gen) And isNoLicenseCr(idx, license) And isOpenClass(idx) Then SetClass(classflag, idx)
                End If
                'Amateur U10-16 11-10-16 and license 16"

                If isClassAge(idx, ageoffset) And isLicenseAm(idx, license) And isBoysClass(idx) And isBoy(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                ' Amateur ("Am") and "16" licence riders of either gender get non-open rows marked
                ' "m" whose licence columns fit isLicenseAm or isLicense16.
                If isClassAge(idx, ageoffset) And isLicenseAm(idx, license) And isBoysClass(idx) And isGirl(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)

                'AMATEUR -16   00
                If isClassAge(idx, ageoffset) And isLicense16(idx, license) And isBoysClass(idx) And isBoy(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
                If isClassAge(idx, ageoffset) And isLicense16(idx, license) And isBoysClass(idx) And isGirl(gen) And isNoOpenClass(idx) Then SetClass(classflag, idx)
            Next
        End With
        '
        'clear checkbox if equal information
        '
        If chkClass4.Text = chkClass3.Text Then chkClass4.Text = " "
        ' Later slots whose caption equals an earlier one are blanked to a space. Empty captions
        ' also compare equal. Example: with only one class found, chkClass4 and chkClass3 become "
        ' " while chkClass2 stays "".
        If chkClass4.Text = chkClass2.Text Then chkClass4.Text = " "
        If chkClass4.Text = chkClass1.Text Then chkClass4.Text = " "
        If chkClass3.Text = chkClass2.Text Then chkClass3.Text = " "
        If chkClass3.Text = chkClass1.Text Then chkClass3.Text = " "
        If chkClass2.Text = chkClass1.Text Then chkClass2.Text = " "
    End Sub

    ''' <summary>
    ''' True when column 5 of the class row starts with "n", compared case-insensitively.
    ''' </summary>
    Private Function isNoGirlsBonus(ByVal cidx As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If Strings.Left(LCase(.data(cidx, 5)), 1) = "n" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' The age window is inclusive on both ends, with columns 2 and 3 as bounds. CInt throws on a
    ''' non-numeric bound, and FindClasses has no handler around it.
    ''' </summary>
    Private Function isClassAge(ByVal cidx As Integer, ByVal age As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If age >= CInt(.data(cidx, 2)) And age <= CInt(.data(cidx, 3)) Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Matches exactly "Ja" in column 4 and "Nein" in columns 12 and 13, and needs the rider's
    ''' licence code to be exactly "2o". Unlike the gender helpers, the case of these values
    ''' matters.
    ''' </summary>
    Private Function isLicense2o(ByVal cidx As Integer, ByVal license As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If .data(cidx, 4) = "Ja" And license = "2o" And .data(cidx, 12) = "Nein" And .data(cidx, 13) = "Nein" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Same pattern as isLicense2o, but for licence "Cr" the row's column 12 must be "Ja".
    ''' </summary>
    Private Function isLicenseCr(ByVal cidx As Integer, ByVal license As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If .data(cidx, 4) = "Ja" And license = "Cr" And .data(cidx, 12) = "Ja" And .data(cidx, 13) = "Nein" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Defaults to True. It turns False only for a "Cr" rider on a row with column 4 "Nein", so
    ''' rows with column 4 "Ja" always pass.
    ''' </summary>
    Private Function isNoLicenseCr(ByVal cidx As Integer, ByVal license As String) As Boolean
        'kein cruiser im license feld
        Dim res As Boolean = True
        With MyXML(13)
            If .data(cidx, 4) = "Nein" And license = "Cr" Then res = False
        End With
        Return res
    End Function

    ''' <summary>
    ''' Amateur rows have "Nein" in all three licence columns 4, 12 and 13.
    ''' </summary>
    Private Function isLicenseAm(ByVal cidx As Integer, ByVal license As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If .data(cidx, 4) = "Nein" And license = "Am" And .data(cidx, 12) = "Nein" And .data(cidx, 13) = "Nein" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' For licence "16" the row needs column 13 "Ja", with columns 4 and 12 "Nein".
    ''' </summary>
    Private Function isLicense16(ByVal cidx As Integer, ByVal license As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If .data(cidx, 4) = "Nein" And license = "16" And .data(cidx, 12) = "Nein" And .data(cidx, 13) = "Ja" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Column 8 of the class row gives its gender by first letter, "m" for boys; isGirlsClass below
    ''' tests for "f".
    ''' </summary>
    Private Function isBoysClass(ByVal cidx As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If Strings.Left(LCase(.data(cidx, 8)), 1) = "m" Then res = True
        End With
        Return res
    End Function

    Private Function isGirlsClass(ByVal cidx As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If Strings.Left(LCase(.data(cidx, 8)), 1) = "f" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Both gender helpers repeat the first-letter test FindClasses already applied when building
    ''' gen.
    ''' </summary>
    Private Function isBoy(ByVal gen As String) As Boolean
        Dim res As Boolean = False
        If Strings.Left(LCase(gen), 1) = "m" Then res = True
        Return res
    End Function

    Private Function isGirl(ByVal gen As String) As Boolean
        Dim res As Boolean = False
        If Strings.Left(LCase(gen), 1) = "f" Then res = True
        Return res
    End Function

    ''' <summary>
    ''' Column 9 marks open classes, with "n" for not open and "j" for open in isOpenClass. A row
    ''' with any other first letter is neither, and no rule in FindClasses can pick it.
    ''' </summary>
    Private Function isNoOpenClass(ByVal cidx As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If Strings.Left(LCase(.data(cidx, 9)), 1) = "n" Then res = True
        End With
        Return res
    End Function

    Private Function isOpenClass(ByVal cidx As Integer) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            If Strings.Left(LCase(.data(cidx, 9)), 1) = "j" Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' cc is FindClasses' running slot counter, starting at 1. Each If can hand over to the next
    ''' after incrementing, so a name lands once in the first free slot, and a name already shown
    ''' stops the chain. Example: "A" at cc=1 fills slot 1 and the test at cc=2 then fails; "B" next
    ''' fills slot 2. From cc=5 on, new names are ignored.
    ''' </summary>
    Private Sub SetClass(ByRef cc As Integer, ByVal idx As Integer)
        'set class to checkboxes
        Dim clsnam As String
        With MyXML(13)
            clsnam = .data(idx, 1)
            If cc = 1 Then
                chkClass1.Text = clsnam
                cc = cc + 1
            End If
            If cc = 2 And chkClass1.Text <> clsnam Then
                chkClass2.Text = clsnam
                cc = cc + 1
            End If
            If cc = 3 And chkClass1.Text <> clsnam And chkClass2.Text <> clsnam Then
                chkClass3.Text = clsnam
                cc = cc + 1
            End If
            If cc = 4 And chkClass1.Text <> clsnam And chkClass2.Text <> clsnam And chkClass3.Text <> clsnam Then
                chkClass4.Text = clsnam
                cc = cc + 1
            End If
        End With
    End Sub
    ' ========================================================================================================================

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Switches the combo to the registered riders, with item index equal to slot 21 row. The
    ''' bEditList flag makes the selection handler open them for editing.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim riders As Integer
        With cboSelection
            .Visible = True
            .Items.Clear()
            bEditList = True
            For riders = 0 To MyXML(dbindex).limrows
                .Items.Add(GetRider(riders))
            Next
        End With
    End Sub

    ''' <summary>
    ''' The text is five characters of column 3 followed by first and last name. DeleteEntry reuses
    ''' it in its confirmation message.
    ''' </summary>
    Private Function GetRider(ByVal idx As Integer) As String
        Dim res As String = ""
        With MyXML(dbindex)
            res = LeftString(.data(idx, 3), 5) + .data(idx, 1) + " " + .data(idx, 2)
        End With
        Return res
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        ' NewEntry runs whether or not SaveEntry stored anything, for example after the user
        ' cancelled the no-class prompt.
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
    ' ========================================================================================================================

    Private Sub NewEntry()
        Try
            lblMode.Text = lang("NEU", "NEW")
            RemoveDataFromTextBox()
            ' The new ID comes from FindUniqueID. actrow points one past the last row, and
            ' SaveEntry later makes the append explicit by raising limrows and setting actrow to
            ' it.
            TextBox0.Text = FindUniqueID(dbindex) 'ID
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub EditEntry()
        Try
            ' "EDT" is the literal for both languages, matching lang("EDT", "EDT") in the
            ' selection handler and the test in ShowInformation.
            lblMode.Text = "EDT"
            SetDataToTextBox()
            lblCell.Text = ShowCell(dbindex)
        Catch ex As Exception
            LogError(Err, formname, "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub SaveEntry()
        Dim a As Integer
        Dim fehler_message, fehler_info As String
        Dim ok As Boolean

        Try
            ok = False
            ' A checked box counts only if its caption names a slot 13 row whose flags fit one of
            ' the licence, amateur or open patterns. A checked class whose name is missing from
            ' the table counts as no class.
            If SelClassLicence() = True Then ok = True
            If SelClassAmateurs() = True Then ok = True
            If SelClassOpen() = True Then ok = True
            If SelClassAmateurs() = False And SelClassLicence() = False And SelClassOpen() = False Then
                fehler_info = lang("INFO", "INFO")
                fehler_message = lang("ACHTUNG: Es wurde keine Klasse ausgewählt !", "ATTENTION: No class was selected !") + vbCrLf + vbCrLf
                fehler_message = fehler_message + lang("Drücke <OK> um trotzdem zu speichern", "Press <OK> if you want to save anyway") + vbCrLf
                fehler_message = fehler_message + lang("   oder", "  or") + vbCrLf
                fehler_message = fehler_message + lang(" drücke <Abbrechen> um eine Klasse auszuwählen !", " press <Abort> to select a class !")
                ' OK saves without a valid class. Cancel leaves ok False, so nothing is written
                ' and the form keeps its content.
                a = MsgBox(fehler_message, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, fehler_info)
                If a = vbOK Then ok = True
            End If
            If SelClassOpen() = True Then ok = True

            If ok = True Then
                With MyXML(dbindex)
                    ' Only the labels "NEU" and "NEW" append a row. Any other mode text saves over
                    ' row actrow, and with actrow -1 GetDataFromTextBox writes nothing.
                    If lblMode.Text = "NEU" Or lblMode.Text = "NEW" Then
                        .limrows = .limrows + 1
                        .actrow = .limrows
                    End If
                    ' The message reads the text boxes, so it must run before
                    ' RemoveDataFromTextBox clears them and before the mode label is reset.
                    ShowInformation()
                    GetDataFromTextBox()
                    ' Write, re-read and redisplay, so the grid shows what was persisted rather
                    ' than the in-memory edit.
                    WriteXML(dbindex)
                    ReadXML(dbindex)
                    ShowXML(Me, dgvData, dbindex)
                    RemoveDataFromTextBox()
                    lblMode.Text = "?"
                    ' Deselecting makes DeleteEntry do nothing until another row is chosen.
                    MyXML(dbindex).actrow = -1
                    lblCell.Text = ShowCell(dbindex)
                    cboSelection.Text = ""
                End With
            End If
        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub ShowInformation()
        Dim m As String = ""
        ' The message is chosen by mode label. With any other label it is empty and only "  > " is
        ' shown.
        If lblMode.Text = "NEU" Or lblMode.Text = "NEW" Then
            m = lang("Fahrer #", "Rider #")
            m = m + TextBox3.Text + " " + TextBox2.Text + " " + TextBox1.Text
            m = m + lang(" wurde für die Veranstaltung angemeldet.", " was registrated for the event.")
        End If
        If lblMode.Text = "EDT" Then
            m = lang("Fahrerdaten #", "Riders data #")
            m = m + TextBox3.Text + " " + TextBox2.Text + " " + TextBox1.Text
            m = m + lang(" wurden bearbeitet/geändert.", " was edited/changed.")
        End If
        If lblMode.Text = "DEL" Then
            m = lang("Fahrer #", "Rider #")
            m = m + TextBox3.Text + " " + TextBox2.Text + " " + TextBox1.Text
            m = m + lang(" wurde von der Veranstaltung entfernt.", " was deleted from the event.")
        End If
        lblInformation.Text = "  > " + m
    End Sub

    ''' <summary>
    ''' Every checkbox is tested, without short-circuiting. One checked box whose name passes
    ''' CheckClassLicence is enough to return True.
    ''' </summary>
    Private Function SelClassLicence() As Boolean
        Dim res As Boolean = False
        With chkClass1
            If .Checked = True And CheckClassLicence(.Text) = True Then res = True
        End With
        With chkClass2
            If .Checked = True And CheckClassLicence(.Text) = True Then res = True
        End With
        With chkClass3
            If .Checked = True And CheckClassLicence(.Text) = True Then res = True
        End With
        With chkClass4
            If .Checked = True And CheckClassLicence(.Text) = True Then res = True
        End With
        Return res
    End Function

    Private Function SelClassAmateurs() As Boolean
        Dim res As Boolean = False
        With chkClass1
            If .Checked = True And CheckClassAmateurs(.Text) = True Then res = True
        End With
        With chkClass2
            If .Checked = True And CheckClassAmateurs(.Text) = True Then res = True
        End With
        With chkClass3
            If .Checked = True And CheckClassAmateurs(.Text) = True Then res = True
        End With
        With chkClass4
            If .Checked = True And CheckClassAmateurs(.Text) = True Then res = True
        End With
        Return res
    End Function

    Private Function SelClassOpen() As Boolean
        Dim res As Boolean = False
        With chkClass1
            If .Checked = True And CheckClassOpen(.Text) = True Then res = True
        End With
        With chkClass2
            If .Checked = True And CheckClassOpen(.Text) = True Then res = True
        End With
        With chkClass3
            If .Checked = True And CheckClassOpen(.Text) = True Then res = True
        End With
        With chkClass4
            If .Checked = True And CheckClassOpen(.Text) = True Then res = True
        End With
        Return res
    End Function

    ''' <summary>
    ''' Only the first slot 13 row whose column 1 equals cls is judged (Exit For). A licence class
    ''' has column 4 "Ja", column 9 "Nein" and column 13 "Nein", with column 12 either value. An
    ''' unknown name gives False.
    ''' </summary>
    Private Function CheckClassLicence(ByVal cls As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            For idx = 0 To .limrows
                If .data(idx, 1) = cls Then
                    If .data(idx, 4) = "Ja" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Nein" And .data(idx, 13) = "Nein" Then res = True
                    If .data(idx, 4) = "Ja" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Ja" And .data(idx, 13) = "Nein" Then
                        res = True
                    End If
                    Exit For
                End If
            Next
        End With
        Return res
    End Function

    ''' <summary>
    ''' An amateur class has "Nein" in columns 4, 9 and 12, with column 13 either value. The first
    ''' row with a matching name decides.
    ''' </summary>
    Private Function CheckClassAmateurs(ByVal cls As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            For idx = 0 To .limrows
                If .data(idx, 1) = cls Then
                    If .data(idx, 4) = "Nein" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Nein" And .data(idx, 13) = "Nein" Then res = True
                    If .data(idx, 4) = "Nein" And .data(idx, 9) = "Nein" And .data(idx, 12) = "Nein" And .data(idx, 13) = "Ja" Then
                        res = True
                    End If
                    Exit For
                End If
            Next
        End With
        Return res
    End Function

    ''' <summary>
    ''' An open class has column 9 "Ja" and "Nein" in columns 4, 12 and 13. The first row with a
    ''' matching name decides.
    ''' </summary>
    Private Function CheckClassOpen(ByVal cls As String) As Boolean
        Dim res As Boolean = False
        With MyXML(13)
            For idx = 0 To .limrows
                If .data(idx, 1) = cls Then
                    If .data(idx, 4) = "Nein" And .data(idx, 9) = "Ja" And .data(idx, 12) = "Nein" And .data(idx, 13) = "Nein" Then
                        res = True
                    End If
                    Exit For
                End If
            Next
        End With
        Return res
    End Function

    Private Sub SortList()
        Dim erg As Integer
        Dim fehler_message, fehler_info, fehler_entry As String
        Dim col As Integer
        Try
            fehler_message = ""
            fehler_info = ""
            langsort_p(fehler_message, lang("die Fahrer", "the riders"))
            langsort_t(fehler_info, lang("Fahrer", "Riders"))
            erg = MsgBox(fehler_message, MsgBoxStyle.Question + MsgBoxStyle.YesNo, fehler_info)
            If erg = vbYes Then
                langsort(fehler_message)
                fehler_entry = InputBox(fehler_message, fehler_info)
                ' The user types a column number. Non-numeric input makes CInt throw into the
                ' handler below, and nothing is sorted or written.
                col = CInt(fehler_entry)
                ' Rows 0 to limrows of slot 21 are reordered in place by that column, then
                ' written, re-read and shown, so the file keeps the new order.
                QuickSortMultiDim(MyXML(dbindex).data, col, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(Me, dgvData, dbindex)
                lblMode.Text = "?"
                MyXML(dbindex).actrow = -1
                SortSuccessful()
            End If
        Catch ex As Exception
            LogError(Err, formname, "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub DeleteEntry()
        Dim erg As Integer
        Dim fehler_message, fehler_info, rider As String
        Try
            fehler_message = ""
            fehler_info = ""
            With MyXML(dbindex)
                ' Nothing happens without a selected row, including after a save or sort, which
                ' reset actrow to -1.
                If .actrow >= 0 Then
                    lblMode.Text = "DEL"
                    rider = GetRider(.actrow)
                    langdelete_p(fehler_message, lang("den Fahrer " + rider, "the rider " + rider))
                    langdelete_t(fehler_info, lang("Fahrer", "Rider"))
                    erg = MsgBox(fehler_message, MsgBoxStyle.Question + MsgBoxStyle.YesNo, fehler_info)
                    If erg = vbYes Then
                        ShowInformation()
                        ' The row is tagged by writing "DEL" into its ID column rather than being
                        ' removed from the array here.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ReadXML(dbindex)
                        ShowXML(Me, dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = ShowCell(dbindex)
                        lblMode.Text = "?"
                        ' rider was captured before the boxes were cleared, so the message still
                        ' names the deleted entry.
                        ShowInfo("Fahrer(in) " + rider + " wurde aus Datenbank gelöscht !")
                        .actrow = -1
                    End If
                End If
            End With
        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, formname, "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub ExitForm()
        Dim erg As Integer
        Dim fehler_message, fehler_info As String
        fehler_message = ""
        fehler_info = ""
        langexit_p(fehler_message, lang("die Fahrer Registrierung", "the riders registration"))
        langexit_t(fehler_info, lang("Fahrer Registrierung", "Riders Registration"))
        erg = MsgBox(fehler_message, MsgBoxStyle.Question + MsgBoxStyle.YesNo, fehler_info)
        ' 6 is the numeric value of vbYes.
        If erg = 6 Then
            Me.Close()
        End If
    End Sub

    Private Sub dgvData_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        Dim idx As Integer = e.RowIndex
        ' Grid row n is taken as data row n-1, so the grid's first row never opens an entry.
        ' Header clicks give -1 and are ignored too.
        If idx > 0 Then
            Dim row As Integer = idx - 1
            MyXML(dbindex).actrow = row
            EditEntry()
        End If
    End Sub

    Private Sub btnCreateStarterLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateStarterLists.Click
        ' The starter-list and address-book buttons open the other form and close this one; the
        ' invoice button below leaves this form open.
        frmRESTARTERLISTS.Show()
        Me.Close()
    End Sub

    Private Sub btnGotoAddressbookRiders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoAddressbookRiders.Click
        frmMDABRIDERS.Show()
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub btnGotoInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoInvoices.Click
        frmREINVOICE.Show()
    End Sub

    Private Sub btnPrintBarCode_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintBarCode.Click
        Try
            With PrintDocument1
                ' Printing goes to a printer chosen by a fixed name; the page content itself is
                ' drawn in PrintDocument1_PrintPage.
                .PrinterSettings.PrinterName = "Brother QL-570"
                .DocumentName = "Print Barcode"
                .Print()
            End With
        Catch ex As Exception
            LogError(Err, formname, "btnPrintBarcode")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' Draws the barcode image at (5, 10) in the picture box's size; the Point objects only
            ' supply those two numbers.
            e.Graphics.DrawImage(picBarCode.Image, New Rectangle(New Point(5, 10).X, New Point(5, 10).Y, picBarCode.Width, picBarCode.Height))
            ' The readable code beneath the bars goes through CleanBarcode1, followed by a fixed
            ' footer line in smaller type.
            e.Graphics.DrawString(CleanBarcode1(lblBarCode.Text), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 20, 52)
            e.Graphics.DrawString("www.racetiming.example", New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 125, 78)

            e.Graphics.Dispose()
        Catch ex As Exception
            LogError(Err, formname, "PrintDocument1_printPage")
            MsgBox("Error while printing barcode label", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the first 14 characters, uppercasing positions 1, 3, 8 and 12 and lowercasing the
    ''' rest. Example: "abcdefghijklmnop" becomes "AbCdefgHijkLmn". Shorter input yields a shorter
    ''' result, because Mid returns "" past the end.
    ''' </summary>
    Private Function CleanBarcode1(ByVal cd As String) As String
        Dim c As String
        Dim a As String
        Dim idx As Integer
        c = ""
        idx = 1
        Do
            a = Mid(cd, idx, 1)
            If idx = 1 Or idx = 3 Or idx = 8 Or idx = 12 Then
                c = c + UCase(a)
            Else
                c = c + LCase(a)
            End If
            idx = idx + 1
        Loop Until idx > 14
        Return c
    End Function

    Private Sub PrintList()
        ' Any error from here on is skipped and execution continues with the next statement.
        On Error Resume Next
        ClearPrintBuffer()
        ' These pri_ values are globals shared with the print routines. CreatePrintPages resets
        ' pri_limit to 0 and then uses it as the page index.
        pri_mode = 21
        pri_organisation = MyApp.owner
        pri_title = formtitle
        pri_limit = 25
        pri_idx = 0

        CreatePrintPages()

        Dim loLvwPrint As clsListviewPrint
        'Print Title and Header
        Dim lcTitleString As String = "Hier kommt die Überschrift" & ControlChars.CrLf & "_______"

        'Parameter: Listview object, title import
        loLvwPrint = New clsListviewPrint(ListView1, lcTitleString)

        'select print on form(frmPRINTSTART)
        Dim frmPrnStart As frmPRINTSTART = New frmPRINTSTART
        Using frmPrnStart
            frmPrnStart.FormularName = "Drucken Listview"
            frmPrnStart.PrinterName = Nothing
            frmPrnStart.Copies = 1
            frmPrnStart.ShowDialog()
            ' Cancel returns inside Using, so the dialog is still disposed.
            If frmPrnStart.Cancel Then Return

            'output via Arguments Listview Object
            System.Windows.Forms.Application.DoEvents()

            loLvwPrint.Copies = frmPrnStart.Copies
            loLvwPrint.Preview = frmPrnStart.Preview
            loLvwPrint.PrinterName = frmPrnStart.PrinterName
            ' Orientation and centering are taken from the form's radio button and checkbox at the
            ' moment of printing.
            loLvwPrint.Landscape = Me.rbtQuer.Checked
            loLvwPrint.ListviewAlignCenter = chkAlign.Checked
            loLvwPrint.Print()
        End Using

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds one text line per registered rider: column 3 (5), name (22), column 6 (5), column 7
    ''' (25), then the names of classes flagged exactly "Ja". Lines collect into page blocks in
    ''' pri_data.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim ri, row As String
        Dim chknr, idx, maxrows As Integer
        Try
            Dim varxx As Integer = 0
            pri_limit = 0
            maxrows = 43
            With MyXML(dbindex)
                ri = ""
                row = ""
                For idx = 0 To .limrows
                    varxx = varxx + 1
                    ri = ri + LeftString(.data(idx, 3), 5)
                    ri = ri + LeftString(.data(idx, 1) + " " + .data(idx, 2), 22) + " "
                    ri = ri + LeftString(.data(idx, 6), 5)
                    ri = ri + LeftString(.data(idx, 7), 25) + "  "

                    ' chknr counts the classes already written so only later names get a leading
                    ' comma. Example: flags 17 "Ja", 19 "Nein", 21 "Ja" give "name16, name20".
                    chknr = 0
                    If .data(idx, 17) = "Ja" Then
                        chknr = chknr + 1
                        If chknr > 1 Then
                            ri = ri + ", " + .data(idx, 16)
                        Else
                            ri = ri + .data(idx, 16)
                        End If
                    End If
                    If .data(idx, 19) = "Ja" Then
                        chknr = chknr + 1
                        If chknr > 1 Then
                            ri = ri + ", " + .data(idx, 18)
                        Else
                            ri = ri + .data(idx, 18)
                        End If
                    End If
                    If .data(idx, 21) = "Ja" Then
                        chknr = chknr + 1
                        If chknr > 1 Then
                            ri = ri + ", " + .data(idx, 20)
                        Else
                            ri = ri + .data(idx, 20)
                        End If
                    End If
                    If .data(idx, 23) = "Ja" Then
                        chknr = chknr + 1
                        If chknr > 1 Then
                            ri = ri + ", " + .data(idx, 22)
                        Else
                            ri = ri + .data(idx, 22)
                        End If
                    End If
                    ri = ri + vbNewLine
                    ' The current page entry is rewritten after every rider, so it always holds
                    ' all lines gathered so far for that page.
                    pri_data(pri_limit) = ri
                    ' After 44 riders on a page, unless this is the last rider, the page index
                    ' advances and ri restarts. The copy into the new index is overwritten by the
                    ' next rider's line, so every full page holds 44 lines.
                    If varxx > maxrows And idx < .limrows Then
                        pri_limit = pri_limit + 1
                        varxx = 0
                        pri_data(pri_limit) = ri
                        ri = ""
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

End Class
