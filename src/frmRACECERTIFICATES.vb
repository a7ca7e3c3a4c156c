''' <summary>
''' Lets the user lay out and print race certificates. Each certificate has five text blocks (name,
''' class, place and two info lines), and each block has a font, a size, a top offset and a center
''' offset; the layout is stored as five rows of table 40 and mirrored into DynFont. On load the
''' form reads table 41 and collapses its rows into distinct classes, which label 24 checkboxes. It
''' then fills the font combos and restores the saved layout, with Check4StdFonts filling in
''' defaults. Printing copies the layout into the shared pri* buffers, either as one page from the
''' text boxes or as one page per matching table-41 row for each checked class and number in the
''' From–To range. After the frmPRINTSTART dialog, clsListviewPrint does the printing, and
''' bPrintCertificates stays raised while the form is open.
''' </summary>
Public Class frmRACECERTIFICATES
    Private dbindex As Integer = 40   ' Dummy, muß aus XML-Routine festgelegt werden
    Private formname As String = "frmRACECERTIFICATES"
    Private formtitle As String = "Urkunden Druck"
    Private dbtitle As String = "CERT.xml"
    Private modname As String = formname

    ''' <summary>
    ''' Index of the last filled slot in sClass/sRelation; -1 means no class has been collected yet.
    ''' </summary>
    Private iClass As Integer = -1
    ''' <summary>
    ''' Parallel arrays filled by CreateClassList: slot k holds a class (column 1 of table 41) and
    ''' the column 5 value from the first row of that class. Slots 0..23 are bound to
    ''' CheckBox1..CheckBox24, so only the first 24 classes can be shown or printed.
    ''' </summary>
    Private sClass(100) As String
    Private sRelation(100) As String
    ''' <summary>
    ''' FormClosed and FormClosing both clear the flag, so it is reset on any close path, including
    ''' ExitForm's Me.Close.
    ''' </summary>
    Private Sub frmRACECERTIFICATES_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        bPrintCertificates = False
    End Sub

    Private Sub frmRACECERTIFICATES_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        bPrintCertificates = False
    End Sub

    ''' <summary>
    ''' Raises the module-level print flag for as long as this form is open; the close handlers
    ''' lower it again.
    ''' </summary>
    Private Sub frmRACECERTIFICATES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bPrintCertificates = True
        Me.Text = ShowTitle("Urkunden - Race certificates")
        ' Must run before MyXML(41).fullname is read and before either table is loaded, since
        ' ReadXML uses the file names it sets up.
        CreateDBFilenames()
        Dim sDBRelation As String = MyXML(41).fullname
        ' Table 41 must be loaded before CreateClassList, which walks its rows; table 40 must be
        ' loaded before ReadSettings copies its five layout rows into the controls.
        ReadXML(41)
        ReadXML(40)

        ' Order matters: the class list has to exist before ShowClassList labels the checkboxes.
        ' Check4StdFonts runs last so that empty or too small values restored by ReadSettings are
        ' replaced with defaults.
        CreateClassList()
        ShowClassList()
        BindCombos()
        ReadSettings()
        Check4StdFonts()

    End Sub
    ''' <summary>
    ''' Fills all five font-name combos with every installed font family and all five size combos
    ''' with the standard size list. Any exception is logged and reported, and the remaining combos
    ''' are left unfilled.
    ''' </summary>
    Private Sub BindCombos()
        ' Add installed fonts to combo box
        Try
            Dim fontsCollection As New Drawing.Text.InstalledFontCollection
            For Each font As FontFamily In fontsCollection.Families
                cboNameFont.Items.Add(font.Name.ToString)
                cboClassFont.Items.Add(font.Name.ToString)
                cboPlaceFont.Items.Add(font.Name.ToString)
                cboInfo1Font.Items.Add(font.Name.ToString)
                cboInfo2Font.Items.Add(font.Name.ToString)
            Next

            AddCBOSize(cboNameFontSize)
            AddCBOSize(cboClassFontSize)
            AddCBOSize(cboPlaceFontSize)
            AddCBOSize(cboInfo1FontSize)
            AddCBOSize(cboInfo2FontSize)
        Catch ex As Exception
            LogError(Err(), modname, "BindCombos")
            MsgBox("Error while binding combo boxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Adds 21 size entries: 8 to 24 in steps of 2 (nine values), then 28 to 72 in steps of 4
    ''' (twelve values). A size typed by the user, such as 33, is still accepted through the combo's
    ''' Text.
    ''' </summary>
    Private Sub AddCBOSize(ByRef cb As ComboBox)
        Dim i As Integer
        For i = 8 To 24 Step 2
            cb.Items.Add(CStr(i))
        Next
        For i = 28 To 72 Step 4
            cb.Items.Add(CStr(i))
        Next
    End Sub

    ''' <summary>
    ''' Builds the distinct class list by collapsing runs of equal column-1 values in table 41. Only
    ''' neighbouring rows are merged, so the table must be grouped by class. For example, rows with
    ''' classes A, A, B, A give sClass = A, B, A and iClass = 2. The relation value comes from the
    ''' first row of each run. More than 101 runs would index past the arrays, and the resulting
    ''' error is caught below.
    ''' </summary>
    Private Sub CreateClassList()
        ' Die Tabelle DBRELATION.xml muss existieren.
        Dim iIdx As Integer

        Try
            With MyXML(41)
                ' Reset so that a repeated call rebuilds the list from slot 0 instead of
                ' appending.
                iClass = -1
                For iIdx = 0 To .limrows
                    ' The first row always starts a new class; every later row starts one only if
                    ' its class differs from the current slot.
                    If iClass = -1 Then
                        iClass += 1
                        sClass(iClass) = .data(iIdx, 1)
                        sRelation(iClass) = .data(iIdx, 5)
                    Else
                        If sClass(iClass) <> .data(iIdx, 1) Then
                            iClass += 1
                            sClass(iClass) = .data(iIdx, 1)
                            sRelation(iClass) = .data(iIdx, 5)
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err(), modname, "CreateClassList")
            MsgBox("Error while creating class lists", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Labels the 24 class checkboxes from sClass slots 0..23. A class name of five characters or
    ''' fewer, an empty slot or an unused slot is shown as "..". For example, "U10" (3 chars) shows
    ''' "..", while "Herren A" (8 chars) shows its name. CheckBox0_CheckedChanged depends on this:
    ''' it skips boxes labelled "..".
    ''' </summary>
    Private Sub ShowClassList()
        Dim iIdx As Integer
        Dim cb As CheckBox
        Try
            For iIdx = 1 To 24
                cb = GetCBClass(iIdx)
                If Len(sClass(iIdx - 1)) > 5 Then
                    cb.Text = sClass(iIdx - 1)
                Else
                    cb.Text = ".."
                End If
            Next
        Catch ex As Exception
            LogError(Err(), modname, "ShowClassList")
            MsgBox("Error while showing class lists", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Maps 1..24 to CheckBox1..CheckBox24. Any other index falls back to CheckBox1, so callers
    ''' must stay within 1..24 to avoid acting on the first box by mistake.
    ''' </summary>
    Private Function GetCBClass(idx As Integer)
        Select Case idx
            Case 1
                GetCBClass = CheckBox1
            Case 2
                GetCBClass = CheckBox2
            Case 3
                GetCBClass = CheckBox3
            Case 4
                GetCBClass = CheckBox4
            Case 5
                GetCBClass = CheckBox5
            Case 6
                GetCBClass = CheckBox6
            Case 7
                GetCBClass = CheckBox7
            Case 8
                GetCBClass = CheckBox8
            Case 9
                GetCBClass = CheckBox9
            Case 10
                GetCBClass = CheckBox10
            Case 11
                GetCBClass = CheckBox11
            Case 12
                GetCBClass = CheckBox12
            Case 13
                GetCBClass = CheckBox13
            Case 14
                GetCBClass = CheckBox14
            Case 15
                GetCBClass = CheckBox15
            Case 16
                GetCBClass = CheckBox16
            Case 17
                GetCBClass = CheckBox17
            Case 18
                GetCBClass = CheckBox18
            Case 19
                GetCBClass = CheckBox19
            Case 20
                GetCBClass = CheckBox20
            Case 21
                GetCBClass = CheckBox21
            Case 22
                GetCBClass = CheckBox22
            Case 23
                GetCBClass = CheckBox23
            Case 24
                GetCBClass = CheckBox24
            Case Else
                GetCBClass = CheckBox1
        End Select
    End Function

    ''' <summary>
    ''' SaveSettings first copies the controls into the in-memory table 40; WriteXML then persists
    ''' that table, so the order cannot be swapped.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSettings()
        WriteXML(40)
    End Sub
    ''' <summary>
    ''' Writes the five layout rows into table 40. The columns are: 0 = row number as text, 1 =
    ''' text, 2 = font name, 3 = font size, 4 = top, 5 = center, 6 = "Ja"/"Nein" for chkWithPoint.
    ''' The same checkbox value goes into column 6 of every row. Font name and size also go into
    ''' DynFont row i, so DynFont matches the saved layout without reloading.
    ''' </summary>
    Private Sub SaveSettings()
        ' 0 Party
        ' 1 Class
        ' 2 Place
        ' 3 Info 1
        ' 4 Info 2
        Dim i As Integer
        Try
            With MyXML(40)
                i = 0
                .data(i, 0) = CStr(i)
                .data(i, 1) = txtName.Text
                .data(i, 2) = cboNameFont.Text
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                .data(i, 3) = cboNameFontSize.Text
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)
                ' Top and center pass through CInt0 and back to text, so whatever is stored is the
                ' integer form CInt0 produces rather than the raw text box content.
                .data(i, 4) = CStr(CInt0(txtNameTop.Text))
                .data(i, 5) = CStr(CInt0(txtNameCenter.Text))
                If chkWithPoint.Checked Then
                    .data(i, 6) = "Ja"
                Else
                    .data(i, 6) = "Nein"
                End If

                i = 1
                .data(i, 0) = CStr(i)
                .data(i, 1) = txtClass.Text
                .data(i, 2) = cboClassFont.Text
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                .data(i, 3) = cboClassFontSize.Text
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)
                .data(i, 4) = CStr(CInt0(txtClassTop.Text))
                .data(i, 5) = CStr(CInt0(txtClassCenter.Text))
                If chkWithPoint.Checked Then
                    .data(i, 6) = "Ja"
                Else
                    .data(i, 6) = "Nein"
                End If

                i = 2
                .data(i, 0) = CStr(i)
                .data(i, 1) = txtPlace.Text
                .data(i, 2) = cboPlaceFont.Text
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                .data(i, 3) = cboPlaceFontSize.Text
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)
                .data(i, 4) = CStr(CInt0(txtPlaceTop.Text))
                .data(i, 5) = CStr(CInt0(txtPlaceCenter.Text))
                If chkWithPoint.Checked Then
                    .data(i, 6) = "Ja"
                Else
                    .data(i, 6) = "Nein"
                End If

                i = 3
                .data(i, 0) = CStr(i)
                .data(i, 1) = txtInfo1.Text
                .data(i, 2) = cboInfo1Font.Text
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                .data(i, 3) = cboInfo1FontSize.Text
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)
                .data(i, 4) = CStr(CInt0(txtInfo1Top.Text))
                .data(i, 5) = CStr(CInt0(txtInfo1Center.Text))
                If chkWithPoint.Checked Then
                    .data(i, 6) = "Ja"
                Else
                    .data(i, 6) = "Nein"
                End If

                i = 4
                .data(i, 0) = CStr(i)
                .data(i, 1) = txtInfo2.Text
                .data(i, 2) = cboInfo2Font.Text
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                .data(i, 3) = cboInfo2FontSize.Text
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)
                .data(i, 4) = CStr(CInt0(txtInfo2Top.Text))
                .data(i, 5) = CStr(CInt0(txtInfo2Center.Text))
                If chkWithPoint.Checked Then
                    .data(i, 6) = "Ja"
                Else
                    .data(i, 6) = "Nein"
                End If
                ' Sets limrows to 4, so the table is saved with exactly the five rows 0..4.
                .limrows = i
            End With
        Catch ex As Exception
            LogError(Err(), modname, "SaveSettings")
            MsgBox("Error while saving settings", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of SaveSettings: copies columns 1–5 of rows 0..4 of table 40 into the text boxes and
    ''' combos, and fills DynFont from the stored font name and size. Only row 0's column 6 is read
    ''' back; any value other than "Ja" unchecks chkWithPoint.
    ''' </summary>
    Private Sub ReadSettings()
        ' 0 Party
        ' 1 Class
        ' 2 Place
        ' 3 Info 1
        ' 4 Info 2
        Dim i As Integer
        Try
            With MyXML(40)
                i = 0
                txtName.Text = .data(i, 1)
                ' Setting Text rather than SelectedItem lets a stored font or size appear even if
                ' it is not in the combo list.
                cboNameFont.Text = .data(i, 2)
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)

                cboNameFontSize.Text = .data(i, 3)
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)

                txtNameTop.Text = .data(i, 4)
                txtNameCenter.Text = .data(i, 5)
                If .data(i, 6) = "Ja" Then
                    chkWithPoint.Checked = True
                Else
                    chkWithPoint.Checked = False
                End If

                i = 1
                txtClass.Text = .data(i, 1)
                cboClassFont.Text = .data(i, 2)
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                cboClassFontSize.Text = .data(i, 3)
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)

                txtClassTop.Text = .data(i, 4)
                txtClassCenter.Text = .data(i, 5)

                i = 2
                txtPlace.Text = .data(i, 1)
                cboPlaceFont.Text = .data(i, 2)
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                cboPlaceFontSize.Text = .data(i, 3)
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)

                txtPlaceTop.Text = .data(i, 4)
                txtPlaceCenter.Text = .data(i, 5)

                i = 3
                txtInfo1.Text = .data(i, 1)
                cboInfo1Font.Text = .data(i, 2)
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                cboInfo1FontSize.Text = .data(i, 3)
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)

                txtInfo1Top.Text = .data(i, 4)
                txtInfo1Center.Text = .data(i, 5)

                i = 4
                txtInfo2.Text = .data(i, 1)
                cboInfo2Font.Text = .data(i, 2)
                ' Copy to Dynfont
                DynFont(i, 0) = .data(i, 2)
                cboInfo2FontSize.Text = .data(i, 3)
                ' Copy to Dynfont
                DynFont(i, 1) = .data(i, 3)

                txtInfo2Top.Text = .data(i, 4)
                txtInfo2Center.Text = .data(i, 5)
            End With

        Catch ex As Exception
            LogError(Err(), modname, "ReadSettings")
            MsgBox("Error while reading settings", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#Region "Klassenauswahl"
    ''' <summary>
    ''' The "select all" box. Checking it ticks only class boxes whose label is longer than five
    ''' characters, so the ".." placeholders set by ShowClassList stay unchecked. Unchecking it
    ''' clears all 24 boxes.
    ''' </summary>
    Private Sub CheckBox0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox0.CheckedChanged
        ' Alle Klassen auswählen
        Try
            Dim cb As CheckBox
            Dim i As Integer
            If CheckBox0.Checked Then
                For i = 1 To 24
                    cb = GetCBClass(i)
                    If Len(cb.Text) > 5 Then
                        cb.Checked = True
                    End If
                Next
            Else
                For i = 1 To 24
                    cb = GetCBClass(i)
                    cb.Checked = False
                Next
            End If
        Catch ex As Exception
            LogError(Err(), modname, "CheckBox0_Changed")
            MsgBox("Error while CheckBox0 changed", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region
#Region "Drucken"
    ''' <summary>
    ''' Prints a single certificate built directly from the layout text boxes.
    ''' </summary>
    Private Sub btnPrintSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSingle.Click
        PrintList()
    End Sub
    ''' <summary>
    ''' Prints a batch: one certificate per matching row for every checked class over the From–To
    ''' range.
    ''' </summary>
    Private Sub btnPrintPatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPatch.Click
        PrintLists()
    End Sub
    ''' <summary>
    ''' With On Error Resume Next, a failing statement is skipped and the next one runs. Defaults
    ''' are applied first so CreatePrintPage never copies an empty font or a size below 6 into the
    ''' buffers. The buffer is cleared before it is filled.
    ''' </summary>
    Private Sub PrintList()
        ' Print listview
        On Error Resume Next
        Check4StdFonts()
        ClearPrintBuffer()
        CreatePrintPage()
        Dim lvp As clsListviewPrint
        Dim strHeader As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim strDocName As String = Nothing
        lvp = New clsListviewPrint(Me.ListView1, strHeader)
        ' The Using block disposes the dialog on every exit path, including the early Exit Sub on
        ' cancel, which returns before anything is printed.
        Using frm As New frmPRINTSTART()
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = strDocName
            frm.Copies = 1
            frm.ShowDialog()
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            lvp.Copies = frm.Copies
            lvp.Preview = frm.Preview
            lvp.PrinterName = frm.PrinterName
            ' Orientation comes from rbtQuer and centering from chkAlign; copies, preview and
            ' printer come from the dialog.
            lvp.Landscape = rbtQuer.Checked
            lvp.ListviewAlignCenter = chkAlign.Checked
            lvp.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Fills the print buffer for one page in mode 40. pri_limit ends at 0, so there is exactly one
    ''' page. Each block i gets its text, its font, and in priFontSize(i, 1..3) its size, top and
    ''' center, all converted with CInt0.
    ''' </summary>
    Private Sub CreatePrintPage()
        Try
            pri_mode = 40
            pri_limit = -1
            pri_idx = 0
            pri_limit += 1
            Dim i As Integer = 0
            priText(0, i) = txtName.Text
            priFont(i) = cboNameFont.Text
            priFontSize(i, 1) = CInt0(cboNameFontSize.Text)
            priFontSize(i, 2) = CInt0(txtNameTop.Text)
            priFontSize(i, 3) = CInt0(txtNameCenter.Text)

            i = 1
            priText(0, i) = txtClass.Text
            priFont(i) = cboClassFont.Text
            priFontSize(i, 1) = CInt0(cboClassFontSize.Text)
            priFontSize(i, 2) = CInt0(txtClassTop.Text)
            priFontSize(i, 3) = CInt0(txtClassCenter.Text)

            i = 2
            ' With chkWithPoint checked, a period is appended to the place, so "3" prints as "3.".
            If chkWithPoint.Checked Then
                priText(0, i) = txtPlace.Text & "."
            Else
                priText(0, i) = txtPlace.Text
            End If

            priFont(i) = cboPlaceFont.Text
            priFontSize(i, 1) = CInt0(cboPlaceFontSize.Text)
            priFontSize(i, 2) = CInt0(txtPlaceTop.Text)
            priFontSize(i, 3) = CInt0(txtPlaceCenter.Text)

            i = 3
            priText(0, i) = txtInfo1.Text
            priFont(i) = cboInfo1Font.Text
            priFontSize(i, 1) = CInt0(cboInfo1FontSize.Text)
            priFontSize(i, 2) = CInt0(txtInfo1Top.Text)
            priFontSize(i, 3) = CInt0(txtInfo1Center.Text)

            i = 4
            priText(0, i) = txtInfo2.Text
            priFont(i) = cboInfo2Font.Text
            priFontSize(i, 1) = CInt0(cboInfo2FontSize.Text)
            priFontSize(i, 2) = CInt0(txtInfo2Top.Text)
            priFontSize(i, 3) = CInt0(txtInfo2Center.Text)

        Catch ex As Exception
            LogError(Err(), formname, "CreatePrintPage")
            MsgBox("Error while creating print page", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as PrintList, but the buffer is filled by CreatePrintPages with one page per
    ''' matching certificate.
    ''' </summary>
    Private Sub PrintLists()
        ' Print listview
        On Error Resume Next
        Check4StdFonts()
        ClearPrintBuffer()
        CreatePrintPages()
        Dim lvp As clsListviewPrint
        Dim strHeader As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim strDocName As String = Nothing
        lvp = New clsListviewPrint(Me.ListView1, strHeader)
        Using frm As New frmPRINTSTART()
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = strDocName
            frm.Copies = 1
            frm.ShowDialog()
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            lvp.Copies = frm.Copies
            lvp.Preview = frm.Preview
            lvp.PrinterName = frm.PrinterName
            lvp.Landscape = rbtQuer.Checked
            lvp.ListviewAlignCenter = chkAlign.Checked
            lvp.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Shares the five block layouts across all pages, then appends one page per match. Pages are
    ''' ordered by checkbox (1..24), then by number from txtPrintFrom to txtPrintTo. pri_limit
    ''' starts at -1, so if nothing matches it stays -1 and no page is added.
    ''' </summary>
    Private Sub CreatePrintPages()
        ' 0 Party
        ' 1 Class
        ' 2 Place
        ' 3 Info 1
        ' 4 Info 2
        Try
            pri_mode = 40
            pri_limit = -1
            pri_idx = 0

            Dim i As Integer = 0
            priFont(i) = cboNameFont.Text
            priFontSize(i, 1) = CInt0(cboNameFontSize.Text)
            priFontSize(i, 2) = CInt0(txtNameTop.Text)
            priFontSize(i, 3) = CInt0(txtNameCenter.Text)

            i = 1
            priFont(i) = cboClassFont.Text
            priFontSize(i, 1) = CInt0(cboClassFontSize.Text)
            priFontSize(i, 2) = CInt0(txtClassTop.Text)
            priFontSize(i, 3) = CInt0(txtClassCenter.Text)

            i = 2
            priFont(i) = cboPlaceFont.Text
            priFontSize(i, 1) = CInt0(cboPlaceFontSize.Text)
            priFontSize(i, 2) = CInt0(txtPlaceTop.Text)
            priFontSize(i, 3) = CInt0(txtPlaceCenter.Text)

            i = 3
            priFont(i) = cboInfo1Font.Text
            priFontSize(i, 1) = CInt0(cboInfo1FontSize.Text)
            priFontSize(i, 2) = CInt0(txtInfo1Top.Text)
            priFontSize(i, 3) = CInt0(txtInfo1Center.Text)

            i = 4
            priFont(i) = cboInfo2Font.Text
            priFontSize(i, 1) = CInt0(cboInfo2FontSize.Text)
            priFontSize(i, 2) = CInt0(txtInfo2Top.Text)
            priFontSize(i, 3) = CInt0(txtInfo2Center.Text)

            ' Checkbox i stands for class sClass(i - 1), matching the slot mapping used by
            ' ShowClassList.
            Dim cb As CheckBox
            With MyXML(41)
                For i = 1 To 24
                    cb = GetCBClass(i)
                    If cb.Checked Then
                        ' Loop durch alle Startnummern
                        Dim startnr As Integer
                        ' If From is greater than To, the loop body never runs and this class adds
                        ' no pages. Example: From 1, To 3, one class with rows numbered 1, 2 and 3
                        ' gives three pages and pri_limit = 2.
                        For startnr = CInt0(txtPrintFrom.Text) To CInt0(txtPrintTo.Text)
                            ' Klasse übereinstimmend?
                            Dim iptA As Integer
                            For iptA = 0 To .limrows
                                ' A row matches when its class equals the checked class and its
                                ' column 2, converted with CInt0, equals the current number. Only
                                ' the first matching row is used because of the Exit For, so
                                ' duplicate rows for the same class and number give one page.
                                If sClass(i - 1) = .data(iptA, 1) And CInt0(.data(iptA, 2)) = startnr Then
                                    pri_limit += 1

                                    ' Name, class and place come from the matched row. The two
                                    ' info lines come from the text boxes, so every page carries
                                    ' the same info text.
                                    priText(pri_limit, 0) = .data(iptA, 3)  ' Name
                                    priText(pri_limit, 1) = .data(iptA, 1)  ' Klasse
                                    If chkWithPoint.Checked Then
                                        priText(pri_limit, 2) = .data(iptA, 2) & "."    ' Platz
                                    Else
                                        priText(pri_limit, 2) = .data(iptA, 2)    ' Platz
                                    End If
                                    priText(pri_limit, 3) = txtInfo1.Text ' Info 1
                                    priText(pri_limit, 4) = txtInfo2.Text ' Info 2

                                    Exit For
                                End If
                            Next
                        Next
                    End If
                Next
            End With
        Catch ex As Exception
            LogError(Err(), formname, "CreatePrintPage")
            MsgBox("Error while creating print page", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub
    ''' <summary>
    ''' Closes the form only after the user answers Yes. Closing then runs FormClosing and
    ''' FormClosed, which clear bPrintCertificates.
    ''' </summary>
    Private Sub ExitForm()
        Dim ans As Integer
        Dim m1 As String
        Dim m2 As String

        m1 = "Wollen Sie die Datenbank <" & dbtitle & "> wirklich schliessen ?"
        m2 = dbtitle & " beenden"
        ans = MsgBox(m1, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, m2)
        If ans = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills in defaults so printing always has usable values. A font name shorter than two
    ''' characters becomes Arial. A size that CInt0 turns into less than 6 becomes 33 for the name,
    ''' 72 for the place and 32 for the class and both info lines. It runs on load after
    ''' ReadSettings and again before each print.
    ''' </summary>
    Private Sub Check4StdFonts()
        With cboNameFont
            If Len(.Text) < 2 Then
                .Text = "Arial"
            End If
        End With
        With cboNameFontSize
            If CInt0(.Text) < 6 Then
                .Text = "33"
            End If
        End With

        With cboClassFont
            If Len(.Text) < 2 Then
                .Text = "Arial"
            End If
        End With
        With cboClassFontSize
            If CInt0(.Text) < 6 Then
                .Text = "32"
            End If
        End With

        With cboPlaceFont
            If Len(.Text) < 2 Then
                .Text = "Arial"
            End If
        End With
        With cboPlaceFontSize
            If CInt0(.Text) < 6 Then
                .Text = "72"
            End If
        End With

        With cboInfo1Font
            If Len(.Text) < 2 Then
                .Text = "Arial"
            End If
        End With
        With cboInfo1FontSize
            If CInt0(.Text) < 6 Then
                .Text = "32"
            End If
        End With

        With cboInfo2Font
            If Len(.Text) < 2 Then
                .Text = "Arial"
            End If
        End With
        With cboInfo2FontSize
            If CInt0(.Text) < 6 Then
                .Text = "32"
            End If
        End With
    End Sub


End Class
