''' <summary>
''' Lets the user design race certificates and print them, either as one sample page or as a batch
''' for the classes and places chosen. Load reads the stored layout from MyXML(dbindex) into the
''' text boxes and combos, and shows up to 24 result classes as check boxes. The layout has nine
''' rows: name, class, place and six info lines, each with a font, a size, a top value and a center
''' value. The Save button writes the controls back into the same rows and persists them with
''' WriteXML. Both print paths fill the shared pri* buffers from the controls and the global
''' aResultClasses/aResultDatas arrays, then hand over to clsListviewPrint after a frmPRINTSTART
''' dialog.
''' </summary>
Public Class frmRaceCertificates2

    ''' <summary>
    ''' The same index selects this form's slot in MyXML for ReadXML, WriteXML and the settings
    ''' methods, and is also stored in pri_mode before each print.
    ''' </summary>
    Private dbindex As Integer = 40                      ' index
    Private formname As String = "frmRaceCertificates2"    ' formname
    Private formtitle As String = "Urkunden Druck"       ' title
    Private dbtitle As String = "CERT.xml"               ' the database
    ''' <summary>
    ''' Passed to LogError as the module name by most error handlers in this form.
    ''' </summary>
    Private modname As String = formname

    Dim iClass As Integer = -1                        ' current Class in Positions2[,,]

    Dim sClass(100) As String
    Dim sRelation(100) As String

    '================================================================================================================
    '================================================================================================================

    'Form 
    Private Sub frmRaceCertificates2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the shared flag on both closing events means it is True only while this form is
        ' open, since Load sets it.
        bPrintCertificates = False
    End Sub

    'Close Point 1
    Private Sub frmRaceCertificates2_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs before FormClosed, so the flag is already False while the closing is still in
        ' progress.
        bPrintCertificates = False
    End Sub

    '================================================================================================================
    '================================================================================================================
    '=== CODE - etc ===

    '================================================================================================================
    '================================================================================================================
    Private Sub frmRaceCertificates2_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Captions are set first so that the message box further down and the controls use the
        ' chosen language.
        InitLanguage()
        bPrintCertificates = True

        ' ReadXML must run before ReadSettings in both branches, because ReadSettings takes every
        ' value from MyXML(dbindex).
        CreateDBFilenames()
        ReadXML(dbindex)

        ' ResultDatasOK only looks at the name of the first result class, so a result list counts
        ' as present when that name is longer than two characters.
        If ResultDatasOK() = True Then

            ' Only the branch with result data fills the class check boxes; the font combos,
            ' stored settings and default fonts are loaded either way, so the layout can be edited
            ' without results.
            ShowClassList()
            BindCombos()
            ' ReadSettings runs after BindCombos, so the stored font name and size are set on
            ' combos that already hold their lists.
            ReadSettings()

            ' Applied after ReadSettings so that it fills in defaults only where the stored font
            ' name or size came back empty or too small.
            Check4StdFonts()

        Else

            Dim msg As String = lang("Bitte zuerst eine Ergebnisliste erstellen !", "Please create a result list first !")
            Dim msgTitle As String = "Information"
            MsgBox(msg, MsgBoxStyle.Critical, msgTitle)

            ' Without result data the form still loads the same layout as the other branch, so the
            ' certificate design can be prepared ahead of time.
            BindCombos()
            ReadSettings()
            Check4StdFonts()

        End If

    End Sub
    '================================================================================================================
    '================================================================================================================
    Private Function ResultDatasOK() As Boolean
        ' Example: a first class name of "U11" has length 3 and passes, while an empty or
        ' two-character name fails.
        Dim ok As Boolean = False

        If Len(aResultClasses(1, 2)) > 2 Then ok = True

        Return ok
    End Function
    '================================================================================================================
    '================================================================================================================
    Private Sub InitLanguage()

        ' Each lang call is given a German and an English text for a caption; the remaining
        ' controls go through langctl instead.
        Me.Text = lang("Urkunden", "Race Certificates")

        btnPrintPatch.Text = lang("Patch drucken", "Print Patch")
        btnPrintSingle.Text = lang("Einzeldruck", "Single Print")
        lblClass.Text = lang("Klasse", "Class")
        lblPlace.Text = lang("Platz", "Place")
        chkWithPoint.Text = lang("Platz mit 'Punkt' drucken", "Print Place with 'Point'")
        lblClasses.Text = lang("Klassen", "Classes")
        CheckBox0.Text = lang("Alle Klassen", "All Classes")

        langctl(btnSave)
        langctl(btnExit)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)

    End Sub
    '================================================================================================================
    '================================================================================================================
    'fill the combo boxes with the installed fonts and the font sizes
    Private Sub BindCombos()
        ' Every installed font family is added to all nine font combos, so they all offer the same
        ' list in the same order.
        Try
            Dim aFont As FontFamily
            Dim myFontsCollection As New Drawing.Text.InstalledFontCollection
            Dim myFonts As FontFamily() = myFontsCollection.Families

            For Each aFont In myFonts
                cboNameFont.Items.Add(aFont.Name.ToString)
                cboClassFont.Items.Add(aFont.Name.ToString)
                cboPlaceFont.Items.Add(aFont.Name.ToString)
                cboInfo1Font.Items.Add(aFont.Name.ToString)
                cboInfo2Font.Items.Add(aFont.Name.ToString)
                cboInfo3Font.Items.Add(aFont.Name.ToString)
                cboInfo4Font.Items.Add(aFont.Name.ToString)
                cboInfo5Font.Items.Add(aFont.Name.ToString)
                cboInfo6Font.Items.Add(aFont.Name.ToString)
            Next aFont

            'add sizes from 8 to 72
            Call AddCBOSize(cboNameFontSize)
            Call AddCBOSize(cboClassFontSize)
            Call AddCBOSize(cboPlaceFontSize)
            Call AddCBOSize(cboInfo1FontSize)
            Call AddCBOSize(cboInfo2FontSize)
            Call AddCBOSize(cboInfo3FontSize)
            Call AddCBOSize(cboInfo4FontSize)
            Call AddCBOSize(cboInfo5FontSize)
            Call AddCBOSize(cboInfo6FontSize)

        Catch ex As Exception
            ' A failure part way through leaves the combos that were already filled as they are;
            ' the form keeps loading.
            LogError(Err, modname, "BindCombos")
            MsgBox("Error while binding combo boxes", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================
    'add Sizes to given combobox
    Private Sub AddCBOSize(ByRef cb As ComboBox)
        ' First run: 8, 10, 12 and so on up to 24, which gives nine entries.
        For fsi As Integer = 8 To 24 Step 2
            cb.Items.Add(CStr(fsi))
        Next fsi

        ' Second run: 28, 32 and so on up to 72, which gives twelve more entries, 21 sizes in all
        ' for each combo.
        For fsi As Integer = 28 To 72 Step 4
            cb.Items.Add(CStr(fsi))
        Next fsi

    End Sub
    '================================================================================================================
    '================================================================================================================
    'draw all available classes on formpage
    Private Sub ShowClassList()
        ' Result classes 1 to 24 map one to one onto CheckBox1 to CheckBox24 through GetCBClass.
        Try
            Dim cb As CheckBox
            Dim i As Integer
            Dim limclass As Integer

            'reset the text of all boxes
            For i = 1 To 24
                ' Every box is first reset to "...", so no box keeps a class name from earlier;
                ' CheckBox0 relies on this placeholder to skip empty slots.
                cb = GetCBClass(i)
                cb.Text = "..."
            Next i

            ' Caps the shown classes at the 24 boxes. Example: with iLimResultClassIndex = 30,
            ' classes 1 to 24 are labelled, and classes 25 to 30 can only be printed through
            ' CheckBox0 in CreatePrintPages.
            If iLimResultClassIndex < 25 Then
                limclass = iLimResultClassIndex
            Else
                limclass = 24
            End If

            'show the existing classes only
            For i = 1 To limclass
                ' Column 2 of aResultClasses holds the class name that becomes the box caption.
                cb = GetCBClass(i)
                cb.Text = aResultClasses(i, 2)
            Next i
        Catch ex As Exception
            LogError(Err, modname, "ShowClassList")
            MsgBox("Error while showing class lists", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================
    Private Function GetCBClass(ByVal idx As Integer)
        ' Maps a class number from 1 to 24 onto its check box; callers loop over exactly this
        ' range.
        Dim cb As CheckBox

        Select Case idx
            Case 1
                cb = Me.CheckBox1
            Case 2
                cb = Me.CheckBox2
            Case 3
                cb = Me.CheckBox3
            Case 4
                cb = Me.CheckBox4
            Case 5
                cb = Me.CheckBox5
            Case 6
                cb = Me.CheckBox6
            Case 7
                cb = Me.CheckBox7
            Case 8
                cb = Me.CheckBox8
            Case 9
                cb = Me.CheckBox9
            Case 10
                cb = Me.CheckBox10
            Case 11
                cb = Me.CheckBox11
            Case 12
                cb = Me.CheckBox12
            Case 13
                cb = Me.CheckBox13
            Case 14
                cb = Me.CheckBox14
            Case 15
                cb = Me.CheckBox15
            Case 16
                cb = Me.CheckBox16
            Case 17
                cb = Me.CheckBox17
            Case 18
                cb = Me.CheckBox18
            Case 19
                cb = Me.CheckBox19
            Case 20
                cb = Me.CheckBox20
            Case 21
                cb = Me.CheckBox21
            Case 22
                cb = Me.CheckBox22
            Case 23
                cb = Me.CheckBox23
            Case 24
                cb = Me.CheckBox24
            ' Any other number, such as 0 or 25, returns CheckBox1, so callers must stay within 1
            ' to 24 to reach the intended box.
            Case Else
                cb = Me.CheckBox1
        End Select

        Return cb
    End Function

    '================================================================================================================
    '================================================================================================================
    'SAVE Settings now
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SaveSettings must run first: it copies the controls into MyXML(dbindex), and WriteXML
        ' then writes that slot to storage.
        Call SaveSettings()
        Call WriteXML(dbindex)
    End Sub
    '================================================================================================================
    '================================================================================================================
    Private Sub SaveSettings()
        ' Each of the nine rows in MyXML(dbindex).data uses the same columns: 0 the row number as
        ' text, 1 the text, 2 the font name, 3 the font size, 4 the top value, 5 the center value
        ' and 6 "Ja" or "Nein" from chkWithPoint.
        Dim idx As Integer

        'Name,Class,Place's and 6 Infos
        Try
            ' DynFont is kept in step with columns 2 and 3 in each row, holding the font name in
            ' its column 0 and the size in its column 1.
            With MyXML(dbindex)

                idx = 0
                ' Row 0 holds the name line; rows 1 and 2 hold the class and place lines, and rows
                ' 3 to 8 hold Info1 to Info6.
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtName.Text
                .data(idx, 2) = cboNameFont.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboNameFontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                ' The top and center values go through CInt0 before they are stored, while the
                ' font size is stored as the raw combo text.
                .data(idx, 4) = CInt0(txtNameTop.Text)
                .data(idx, 5) = CInt0(txtNameCenter.Text)
                ' Every row stores the same flag from the single chkWithPoint box; ReadSettings
                ' restores the box from row 0 only.
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"

                idx = 1
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtClass.Text
                .data(idx, 2) = cboClassFont.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboClassFontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtClassTop.Text)
                .data(idx, 5) = CInt0(txtClassCenter.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"

                idx = 2
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtPlace.Text
                .data(idx, 2) = cboPlaceFont.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboPlaceFontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtPlaceTop.Text)
                .data(idx, 5) = CInt0(txtPlaceCenter.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"

                idx = 3
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo1.Text
                .data(idx, 2) = cboInfo1Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo1FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo1Top.Text)
                .data(idx, 5) = CInt0(txtInfo1Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"

                idx = 4
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo2.Text
                .data(idx, 2) = cboInfo2Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo2FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo2Top.Text)
                .data(idx, 5) = CInt0(txtInfo2Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"
                ' limrows is overwritten after each info row, so it ends at 8, the index of the
                ' last row written.
                .limrows = idx

                idx = 5
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo3.Text
                .data(idx, 2) = cboInfo3Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo3FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo3Top.Text)
                .data(idx, 5) = CInt0(txtInfo3Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"
                .limrows = idx

                idx = 6
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo4.Text
                .data(idx, 2) = cboInfo4Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo4FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo4Top.Text)
                .data(idx, 5) = CInt0(txtInfo4Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"
                .limrows = idx

                idx = 7
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo5.Text
                .data(idx, 2) = cboInfo5Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo5FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo5Top.Text)
                .data(idx, 5) = CInt0(txtInfo5Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"
                .limrows = idx

                idx = 8
                .data(idx, 0) = CStr(idx)
                .data(idx, 1) = txtInfo6.Text
                .data(idx, 2) = cboInfo6Font.Text
                DynFont(idx, 0) = .data(idx, 2)
                .data(idx, 3) = cboInfo6FontSize.Text
                DynFont(idx, 1) = .data(idx, 3)
                .data(idx, 4) = CInt0(txtInfo6Top.Text)
                .data(idx, 5) = CInt0(txtInfo6Center.Text)
                If chkWithPoint.Checked = True Then .data(idx, 6) = "Ja" Else .data(idx, 6) = "Nein"
                ' The final value of 8 is the highest row index in use, not the number of rows.
                .limrows = idx

            End With

        Catch ex As Exception
            LogError(Err, modname, "SaveSettings")
            MsgBox("Error while saving settings", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================
    'read the settings from the XML database
    Private Sub ReadSettings()
        ' Reads back the nine rows with the column layout used by SaveSettings, and refreshes
        ' DynFont from columns 2 and 3 along the way.
        Dim idx As Integer

        'Name,Class,Place's and 6 Infos
        Try
            ' An empty or missing slot raises no special case here; Check4StdFonts, called after
            ' this, replaces empty font names and small sizes.
            With MyXML(dbindex)

                idx = 0
                txtName.Text = .data(idx, 1)
                cboNameFont.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboNameFontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtNameTop.Text = .data(idx, 4)
                txtNameCenter.Text = .data(idx, 5)
                ' Only row 0 decides the state of chkWithPoint, even though every row stores the
                ' flag.
                If .data(idx, 6) = "Ja" Then chkWithPoint.Checked = True Else chkWithPoint.Checked = False

                idx = 1
                ' From here on, column 6 is not read, because the flag was already restored from
                ' row 0.
                txtClass.Text = .data(idx, 1)
                cboClassFont.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboClassFontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtClassTop.Text = .data(idx, 4)
                txtClassCenter.Text = .data(idx, 5)

                idx = 2
                txtPlace.Text = .data(idx, 1)
                cboPlaceFont.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboPlaceFontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtPlaceTop.Text = .data(idx, 4)
                txtPlaceCenter.Text = .data(idx, 5)

                idx = 3
                txtInfo1.Text = .data(idx, 1)
                cboInfo1Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo1FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo1Top.Text = .data(idx, 4)
                txtInfo1Center.Text = .data(idx, 5)

                idx = 4
                txtInfo2.Text = .data(idx, 1)
                cboInfo2Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo2FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo2Top.Text = .data(idx, 4)
                txtInfo2Center.Text = .data(idx, 5)

                idx = 5
                txtInfo3.Text = .data(idx, 1)
                cboInfo3Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo3FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo3Top.Text = .data(idx, 4)
                txtInfo3Center.Text = .data(idx, 5)

                idx = 6
                txtInfo4.Text = .data(idx, 1)
                cboInfo4Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo4FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo4Top.Text = .data(idx, 4)
                txtInfo4Center.Text = .data(idx, 5)

                idx = 7
                txtInfo5.Text = .data(idx, 1)
                cboInfo5Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo5FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo5Top.Text = .data(idx, 4)
                txtInfo5Center.Text = .data(idx, 5)

                idx = 8
                txtInfo6.Text = .data(idx, 1)
                cboInfo6Font.Text = .data(idx, 2)
                DynFont(idx, 0) = .data(idx, 2)
                cboInfo6FontSize.Text = .data(idx, 3)
                DynFont(idx, 1) = .data(idx, 3)
                txtInfo6Top.Text = .data(idx, 4)
                txtInfo6Center.Text = .data(idx, 5)

            End With
        Catch ex As Exception
            LogError(Err, modname, "ReadSettings")
            MsgBox("Error while reading settings", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================
    'All classes ?
    Private Sub CheckBox0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox0.CheckedChanged
        Try
            Dim cb As CheckBox
            Dim i As Integer
            ' Checking the box marks every labelled class; unchecking it clears all 24 boxes,
            ' including ones checked by hand.
            If CheckBox0.Checked = True Then
                For i = 1 To 24
                    cb = GetCBClass(i)
                    ' Only boxes that do not show the "..." placeholder get checked, so empty
                    ' slots stay unchecked.
                    If cb.Text <> "..." Then cb.Checked = True
                Next i
            Else
                ' This clears all 24 boxes without looking at their captions.
                For i = 1 To 24
                    cb = GetCBClass(i)
                    cb.Checked = False
                Next i
            End If
        Catch ex As Exception
            LogError(Err, modname, "CheckBox0_Changed")
            MsgBox("Error while CheckBox0 changed", vbExclamation, "Error")
        End Try
    End Sub

    '================================================================================================================
    '================================================================================================================

    Private Sub btnPrintSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSingle.Click
        Call PrintList()
    End Sub
    '================================================================================================================
    '================================================================================================================

    Private Sub btnPrintPatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPatch.Click
        Call PrintLists()
    End Sub
    '================================================================================================================
    '================================================================================================================
    'Print a single certificate
    Private Sub PrintList()
        ' With On Error Resume Next, a failing statement in this method is skipped and the next
        ' one runs, so no error message is shown here.
        On Error Resume Next
        Dim aEntry As clsListviewPrint
        Dim sTitle As String
        Dim sPrinter As String

        ' Defaults are applied before CreatePrintPage copies the font names and sizes into the
        ' print buffers, so an empty combo is never copied.
        Call Check4StdFonts()

        ' The buffers are cleared first, so nothing from an earlier print remains next to the
        ' single sample page.
        Call ClearPrintBuffer()
        Call CreatePrintPage()

        '-------------------------------
        'Printing...
        '-------------------------------
        sTitle = "Hier kommt die Überschrift" & vbCrLf & "_______"     'You could define your Print Title here
        sPrinter = Nothing

        ' The print object is built before the dialog opens; the settings it needs from the dialog
        ' are copied onto it after the dialog closes.
        aEntry = New clsListviewPrint(Me.ListView1, sTitle)

        'Use this fPrintStart if you Want a Preview and a Printer Dialog
        Using fPrintStart As New frmPRINTSTART
            fPrintStart.FormularName = "Drucken Listview"
            fPrintStart.PrinterName = sPrinter
            fPrintStart.Copies = 1
            ' The dialog is modal; once the user closes it, the Cancel, Copies, Preview and
            ' PrinterName values are read from it.
            fPrintStart.ShowDialog()
            ' Leaving here still disposes the dialog, because the exit happens inside the Using
            ' block; nothing is printed.
            If fPrintStart.Cancel Then Exit Sub
            Application.DoEvents()

            ' The copy count, preview choice and printer chosen in the dialog are copied onto the
            ' print object before Print.
            aEntry.Copies = fPrintStart.Copies
            aEntry.Preview = fPrintStart.Preview
            aEntry.PrinterName = fPrintStart.PrinterName

            '------------------------------------------
            '### ATTENTION ### special Feature
            aEntry.Landscape = rbtQuer.Checked
            ' Page orientation comes from the rbtQuer/rbtHoch option pair, and centering comes
            ' from chkAlign.
            aEntry.ListviewAlignCenter = chkAlign.Checked
            '------------------------------------------

            aEntry.Print(Nothing) ' <---
        End Using

        Application.DoEvents()

    End Sub

    'Create the print page
    '================================================================================================================
    '================================================================================================================
    Private Sub CreatePrintPage()
        Try
            ' pri_limit counts the filled pages from -1, so after the increment below it is 0 and
            ' the buffer holds exactly one page.
            pri_mode = dbindex          ' CerFicates Admin.
            pri_limit = -1           ' start with -1
            pri_idx = 0

            ' The single page sits at page index 0; the second index of priText is the layout row,
            ' from 0 to 8.
            pri_limit += 1
            Dim idx As Integer = 0

            ' The page is filled with the texts typed into the form, not with result data, so it
            ' works as a sample of the layout.
            priText(0, idx) = txtName.Text
            priFont(idx) = cboNameFont.Text
            ' For each row, priFontSize column 1 holds the size, column 2 the top value and column
            ' 3 the center value, all converted with CInt0.
            priFontSize(idx, 1) = CInt0(cboNameFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtNameTop.Text)
            priFontSize(idx, 3) = CInt0(txtNameCenter.Text)

            idx = 1
            priText(0, idx) = txtClass.Text
            priFont(idx) = cboClassFont.Text
            priFontSize(idx, 1) = CInt0(cboClassFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtClassTop.Text)
            priFontSize(idx, 3) = CInt0(txtClassCenter.Text)

            idx = 2
            ' Example: a place text of "3" prints as "3." when the box is checked, and as "3" when
            ' it is not.
            If chkWithPoint.Checked = True Then
                priText(0, idx) = txtPlace.Text & "."
            Else
                priText(0, idx) = txtPlace.Text
            End If
            priFont(idx) = cboPlaceFont.Text
            priFontSize(idx, 1) = CInt0(cboPlaceFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtPlaceTop.Text)
            priFontSize(idx, 3) = CInt0(txtPlaceCenter.Text)

            idx = 3
            priText(0, idx) = txtInfo1.Text
            priFont(idx) = cboInfo1Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo1FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo1Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo1Center.Text)

            idx = 4
            priText(0, idx) = txtInfo2.Text
            priFont(idx) = cboInfo2Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo2FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo2Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo2Center.Text)

            idx = 5
            priText(0, idx) = txtInfo3.Text
            priFont(idx) = cboInfo3Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo3FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo3Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo3Center.Text)

            idx = 6
            priText(0, idx) = txtInfo4.Text
            priFont(idx) = cboInfo4Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo4FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo4Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo4Center.Text)

            idx = 7
            priText(0, idx) = txtInfo5.Text
            priFont(idx) = cboInfo5Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo5FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo5Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo5Center.Text)

            idx = 8
            priText(0, idx) = txtInfo6.Text
            priFont(idx) = cboInfo6Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo6FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo6Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo6Center.Text)

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPage")
            MsgBox("Error while creating print page", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================

    'Print the certificates of the selected classes
    Private Sub PrintLists()
        ' Errors are skipped here as in PrintList, so an error while filling the pages does not
        ' stop the dialog from opening.
        On Error Resume Next
        Dim aEntry As clsListviewPrint
        Dim sTitle As String
        Dim sPrinter As String
        ' Defaults are applied before the fonts are copied, so every page gets a usable font name
        ' and size.
        Call Check4StdFonts()

        Call ClearPrintBuffer()
        ' If no class is checked or no rider is found, this leaves pri_limit at -1, and the dialog
        ' still opens.
        Call CreatePrintPages()

        '-------------------------------
        'Printing...
        '-------------------------------
        sTitle = "Hier kommt die Überschrift" & vbCrLf & "_______"     'You could define your Print Title here
        sPrinter = Nothing

        aEntry = New clsListviewPrint(Me.ListView1, sTitle)

        'Use this fPrintStart if you Want a Preview and a Printer Dialog
        Using fPrintStart As New frmPRINTSTART
            fPrintStart.FormularName = "Drucken Listview"
            fPrintStart.PrinterName = sPrinter
            fPrintStart.Copies = 1
            fPrintStart.ShowDialog()
            ' On cancel the pages stay in the print buffers until the next ClearPrintBuffer call.
            If fPrintStart.Cancel Then Exit Sub
            Application.DoEvents()

            aEntry.Copies = fPrintStart.Copies
            aEntry.Preview = fPrintStart.Preview
            aEntry.PrinterName = fPrintStart.PrinterName

            '------------------------------------------
            '### ATTENTION ### special Feature
            aEntry.Landscape = rbtQuer.Checked
            aEntry.ListviewAlignCenter = chkAlign.Checked
            '------------------------------------------

            aEntry.Print(Nothing) ' <---
        End Using

        Application.DoEvents()

    End Sub

    'Create the print pages
    '================================================================================================================
    '================================================================================================================
    Private Sub CreatePrintPages()
        Dim cb As CheckBox
        Dim idx As Integer
        Dim j As Integer
        Dim i As Integer

        Try
            ' Same start as CreatePrintPage, but each rider found adds one page, so pri_limit ends
            ' as the page count minus one.
            pri_mode = dbindex          ' CerFicates Admin.
            pri_limit = -1           ' start with -1
            pri_idx = 0

            ' Fonts, sizes and positions are set once per row, because all pages share one layout;
            ' only the texts differ from page to page.
            idx = 0
            priFont(idx) = cboNameFont.Text
            priFontSize(idx, 1) = CInt0(cboNameFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtNameTop.Text)
            priFontSize(idx, 3) = CInt0(txtNameCenter.Text)

            idx = 1
            priFont(idx) = cboClassFont.Text
            priFontSize(idx, 1) = CInt0(cboClassFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtClassTop.Text)
            priFontSize(idx, 3) = CInt0(txtClassCenter.Text)

            idx = 2
            priFont(idx) = cboPlaceFont.Text
            priFontSize(idx, 1) = CInt0(cboPlaceFontSize.Text)
            priFontSize(idx, 2) = CInt0(txtPlaceTop.Text)
            priFontSize(idx, 3) = CInt0(txtPlaceCenter.Text)

            idx = 3
            priFont(idx) = cboInfo1Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo1FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo1Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo1Center.Text)

            idx = 4
            priFont(idx) = cboInfo2Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo2FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo2Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo2Center.Text)

            idx = 5
            priFont(idx) = cboInfo3Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo3FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo3Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo3Center.Text)

            idx = 6
            priFont(idx) = cboInfo4Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo4FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo4Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo4Center.Text)

            idx = 7
            priFont(idx) = cboInfo5Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo5FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo5Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo5Center.Text)

            idx = 8
            priFont(idx) = cboInfo6Font.Text
            priFontSize(idx, 1) = CInt0(cboInfo6FontSize.Text)
            priFontSize(idx, 2) = CInt0(txtInfo6Top.Text)
            priFontSize(idx, 3) = CInt0(txtInfo6Center.Text)

            'individuell select the classes
            For i = 1 To iLimResultClassIndex 'this is the limit for all classes - could be more than 24

                ' Classes beyond the 24 boxes have no box of their own, so they follow the
                ' "All Classes" box.
                If i <= 24 Then cb = GetCBClass(i) Else cb = CheckBox0

                ' Only checked classes print. For classes past 24, the state of CheckBox0 decides
                ' for all of them together.
                If cb.Checked = True Then
                    'all finishers
                    For j = CInt0(txtPrintFrom.Text) To CInt0(txtPrintTo.Text)

                        ' Example: with From = 1 and To = 3, places 1, 2 and 3 are looked up in
                        ' class i. A place with no rider returns 0 and adds no page, and From
                        ' greater than To prints nothing for that class.
                        idx = FindRiderOnPlace(i, j)
                        If idx > 0 Then
                            ' A page number is used only when a rider was found, so the pages stay
                            ' in a row without gaps.
                            pri_limit += 1
                            ' The name line joins fields 1 and 2 of the rider's row with a single
                            ' space.
                            priText(pri_limit, 0) = aResultDatas(i, idx, 1) & " " & aResultDatas(i, idx, 2)
                            ' The class line uses the class name from column 2 of aResultClasses,
                            ' the same text shown on the check box.
                            priText(pri_limit, 1) = aResultClasses(i, 2)

                            ' The place text comes from column 0 of the rider's row, the same
                            ' column FindRiderOnPlace matched against.
                            If chkWithPoint.Checked = True Then
                                priText(pri_limit, 2) = aResultDatas(i, idx, 0) & "."
                            Else
                                priText(pri_limit, 2) = aResultDatas(i, idx, 0)
                            End If


                            ' The six info lines are copied unchanged onto every page.
                            priText(pri_limit, 3) = txtInfo1.Text
                            priText(pri_limit, 4) = txtInfo2.Text
                            priText(pri_limit, 5) = txtInfo3.Text
                            priText(pri_limit, 6) = txtInfo4.Text
                            priText(pri_limit, 7) = txtInfo5.Text
                            priText(pri_limit, 8) = txtInfo6.Text


                        End If
                    Next j
                End If
            Next i

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPage")
            MsgBox("Error while creating print page", vbExclamation, "Error")
        End Try
    End Sub
    '================================================================================================================
    '================================================================================================================
    Private Function FindRiderOnPlace(ByVal idx As Integer, ByVal plc As Integer)
        ' Returns the row of class idx whose place column equals plc. Row 0 is never scanned, so 0
        ' can stand for "not found".
        Dim db_idx As Integer = 0

        ' Rows 1 to 64 are scanned, and the first match wins, so if two rows share a place only
        ' the first one prints.
        For i As Integer = 1 To 64
            ' Place texts are converted with CInt0 before comparing. A plc of 0 matches the first
            ' row whose place column converts to 0.
            If CInt0(aResultDatas(idx, i, 0)) = plc Then
                db_idx = i
                Exit For
            End If
        Next i

        Return db_idx
    End Function

    '================================================================================================================
    '================================================================================================================
    Private Sub ShowDebug(ByVal idx As Integer)
        ' Appends a text dump of class idx to rtfDebug; earlier text stays in place.
        Dim s As String

        ' Only rows 1 to 16 are listed, not the 64 that FindRiderOnPlace scans.
        For j As Integer = 1 To 16
            ' Each line reads row, class name, place and name field 1. Example: "2,U11,2-Smith"
            ' for row 2.
            s = j & "," & aResultClasses(idx, 2) & "," & aResultDatas(idx, j, 0) & "-" & aResultDatas(idx, j, 1) & vbCrLf
            rtfDebug.Text = rtfDebug.Text & s
        Next j

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing goes through a yes/no question instead of closing straight away.
        Call ExitForm()
    End Sub
    '================================================================================================================
    '================================================================================================================
    'end the form
    Private Sub ExitForm()
        Dim returnValue As Integer
        ' langcst provides the question and the title in the current language.
        Dim msg As String = langcst(1)       'Sie verlassen das Formular..Fortfahren ?
        Dim msgTitle As String = langcst(2)           '"Achtung !"

        returnValue = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, msgTitle)

        ' Only Yes closes the form; Close raises FormClosing and FormClosed, which both reset
        ' bPrintCertificates.
        If returnValue = MsgBoxResult.Yes Then

            'close
            Me.Close()

        End If

    End Sub
    '================================================================================================================
    '================================================================================================================
    'Check for std fonts
    Private Sub Check4StdFonts()

        ' A font name shorter than two characters, including an empty one, is replaced with Arial.
        With cboNameFont
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboNameFontSize
            ' A size that CInt0 turns into less than 6 is replaced with a default: 33 for the name
            ' line, 72 for the place line and 32 for the class and info lines.
            If CInt0(.Text) < 6 Then .Text = "33"
        End With
        With cboClassFont
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboClassFontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboPlaceFont
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboPlaceFontSize
            ' The place line gets the largest default, 72, which is also the largest size in the
            ' size combos.
            If CInt0(.Text) < 6 Then .Text = "72"
        End With
        With cboInfo1Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo1FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboInfo2Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo2FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboInfo3Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo3FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboInfo4Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo4FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboInfo5Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo5FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
        With cboInfo6Font
            If Len(.Text) < 2 Then .Text = "Arial"
        End With
        With cboInfo6FontSize
            If CInt0(.Text) < 6 Then .Text = "32"
        End With
    End Sub
    '================================================================================================================
    '================================================================================================================

End Class
