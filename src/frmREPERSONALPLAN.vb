''' <summary>
''' Shows the staffing plan for the current event record and turns it into fixed-width text lines
''' for printing. On load the form sizes itself, applies translated captions, may show a notice,
''' builds three grids with fixed row counts and then fills them from the current row of MyXML(20);
''' the grids need their rows before any data is written. Each name is looked up by "first last" in
''' MyXML(12), whose fifth column gives the role marks and whose eighth column gives the date shown
''' for checked staff. Printing copies grid contents into the shared pp_* and pri_* variables
''' through CreatePrintPages, then passes control to clsListviewPrint once the user confirms the
''' print dialog.
''' </summary>
Public Class frmREPERSONALPLAN

    Private dbindex As Integer = 20
    ''' <summary>
    ''' Passed to LogError as the source name when building the print pages fails.
    ''' </summary>
    Private formname = "frmREPERSONALPLAN"
    Private formtitle = "Personal Plan"
    Private dbtitle = "events.xml"

    ''' <summary>
    ''' The order matters: InitGridData creates the rows that SetDatas2Grid writes into. Because
    ''' SetDatas2Grid runs under On Error Resume Next, writes into missing rows would fail without
    ''' any message, and the grids would simply stay empty.
    ''' </summary>
    Private Sub frmREPERSONALPLAN_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call SetMaxScreen(Me)
        Call InitLanguage()
        Call InfoEN()
        Call InitGridData()
        Call ShowFormTitle(Me, formtitle)
        Call SetDatas2Grid()
    End Sub

    ''' <summary>
    ''' Each lang call gets two texts for the same caption. The langctl calls set the captions of
    ''' the buttons, labels, radio buttons and check box from the shared language routines.
    ''' </summary>
    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Personal Plan", "Personal Plan"))
        Call langctl(btnSave)
        Call langctl(btnPrint)
        Call langctl(btnExport)
        Call langctl(btnExit)

        lblTitle1.Text = lang("PERSONAL PLAN", "PERSONAL PLAN")
        Call langctl(lblEvent1)
        Call langctl(lblOrganisation1)
        Call langctl(lblLocation1)
        Call langctl(lblDate1)
        Call langctl(lblOeRVNo1)
        Call langctl(rbtHoch)
        Call langctl(rbtQuer)
        Call langctl(chkAlign)

    End Sub

    ''' <summary>
    ''' The notice appears only while _en is set. It is informational, and loading continues after
    ''' it is dismissed.
    ''' </summary>
    Private Sub InfoEN()
        If _en Then
            Dim msg As String
            Dim title As String

            title = "Info"
            msg = "Attention: The Personal Plan is only for Austrian usage !"

            MsgBox(msg, vbInformation, title)

        End If
    End Sub

    ''' <summary>
    ''' Column 0 of each grid holds the role label; later code fills columns 1 to 5 by index. The
    ''' row counts set here (14, 6 and 2) must match the loops in CreatePrintPages. On Error Resume
    ''' Next skips any label write that fails instead of stopping the load.
    ''' </summary>
    Private Sub InitGridData()

        On Error Resume Next
        ' No add row: Mono drops the values set into it, which would lose each grid's last slot.
        dgvLicensedPersonal.AllowUserToAddRows = False
        ' Setting RowCount creates rows 0 to 13, so every index used below and in SetDatas2Grid is
        ' in range.
        dgvLicensedPersonal.RowCount = 14
        dgvLicensedPersonal(0, 0).Value = lang("Rennleiter:", "Race Dir.:")
        dgvLicensedPersonal(0, 1).Value = lang("Starter:", "Starter:")
        dgvLicensedPersonal(0, 2).Value = lang("Bahnrichter 1:", "Track Pers. 1:")
        dgvLicensedPersonal(0, 3).Value = lang("Bahnrichter 2:", "Track Pers. 2:")
        dgvLicensedPersonal(0, 4).Value = lang("Bahnrichter 3:", "Track Pers. 3")
        dgvLicensedPersonal(0, 5).Value = lang("Bahnrichter 4:", "Track Pers. 4:")
        dgvLicensedPersonal(0, 6).Value = lang("Bahnrichter 5:", "Track Pers. 5:")
        dgvLicensedPersonal(0, 7).Value = lang("Hauptzielrichter:", "Main Fin. Judge:")
        dgvLicensedPersonal(0, 8).Value = lang("Zielrichter 2:", "Finish Judge 2:")
        dgvLicensedPersonal(0, 9).Value = lang("Zielrichter 3:", "Finish Judge 3:")
        dgvLicensedPersonal(0, 10).Value = lang("Zielrichter 4:", "Finish Judge 4:")
        dgvLicensedPersonal(0, 11).Value = lang("Zielrichter 5:", "Finish Judge 5:")
        dgvLicensedPersonal(0, 12).Value = lang("Ersatzpersonal 1:", "Res. Personal 1:")
        dgvLicensedPersonal(0, 13).Value = lang("Ersatzpersonal 2:", "Res. Personal 2:")

        dgvProofedPersonal.AllowUserToAddRows = False
        dgvProofedPersonal.RowCount = 6
        dgvProofedPersonal(0, 0).Value = lang("Administrator 1:", "Administration 1:")
        dgvProofedPersonal(0, 1).Value = lang("Administration 2", "Administration 2:")
        dgvProofedPersonal(0, 2).Value = lang("Vorstart 1:", "Pre Starter 1:")
        dgvProofedPersonal(0, 3).Value = lang("Vorstart 2:", "Pre Starter 2:")
        dgvProofedPersonal(0, 4).Value = lang("Ersatzpersonal 1:", "Res. Personal 1:")
        dgvProofedPersonal(0, 5).Value = lang("Ersatzpersonal 2:", "Res. Personal 2:")

        dgvSpeaker.AllowUserToAddRows = False
        dgvSpeaker.RowCount = 2
        dgvSpeaker(0, 0).Value = lang("Sprecher:", "Speaker:")
        dgvSpeaker(0, 1).Value = lang("Ersatzsprecher:", "Res. Speaker")

    End Sub

    ''' <summary>
    ''' Reads the current row (.actrow) of MyXML(20) into the header labels and the grids. Fields 13
    ''' to 26 fill the fourteen licensed rows in order. Fields 27 to 30 fill proofed rows 0 to 3,
    ''' while fields 33 and 34 fill the two proofed reserve rows. Fields 31 and 32 fill the
    ''' speakers.
    ''' </summary>
    Private Sub SetDatas2Grid()
        ' Any failing read or cell write skips to the next statement, so a missing field leaves
        ' only that cell unchanged.
        On Error Resume Next

        With MyXML(20)
            lblTitle.Text = .data(.actrow, 1)
            lblOrganisation.Text = .data(.actrow, 2)
            lblLocation.Text = .data(.actrow, 3)
            lblDate.Text = .data(.actrow, 4)
            ' Field 5 of the event row is not displayed here.
            lblRaceNum.Text = .data(.actrow, 6)
            ' Chief Race Director
            Dim name As String
            ' The name text is the lookup key for every Is* call. It must equal the "first last"
            ' form built from MyXML(12), or the mark cells stay blank.
            name = .data(.actrow, 13)
            dgvLicensedPersonal(1, 0).Value = name
            ' The race director row shows "---" in the judge column instead of a lookup result.
            ' CreatePrintPages prints this as blank, because only a trimmed "X" counts as a mark.
            dgvLicensedPersonal(2, 0).Value = "---"
            dgvLicensedPersonal(3, 0).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 0).Value = IsChief(name)
            ' Starter
            name = .data(.actrow, 14)
            dgvLicensedPersonal(1, 1).Value = name
            dgvLicensedPersonal(2, 1).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 1).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 1).Value = IsChief(name)
            ' Track Judge 1
            name = .data(.actrow, 15)
            dgvLicensedPersonal(1, 2).Value = name
            dgvLicensedPersonal(2, 2).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 2).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 2).Value = IsChief(name)
            ' Track Judge 2
            name = .data(.actrow, 16)
            dgvLicensedPersonal(1, 3).Value = name
            dgvLicensedPersonal(2, 3).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 3).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 3).Value = IsChief(name)
            ' Track Judge 3
            name = .data(.actrow, 17)
            dgvLicensedPersonal(1, 4).Value = name
            dgvLicensedPersonal(2, 4).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 4).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 4).Value = IsChief(name)
            ' Track Judge 4
            name = .data(.actrow, 18)
            dgvLicensedPersonal(1, 5).Value = name
            dgvLicensedPersonal(2, 5).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 5).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 5).Value = IsChief(name)
            ' Track Judge 5
            name = .data(.actrow, 19)
            dgvLicensedPersonal(1, 6).Value = name
            dgvLicensedPersonal(2, 6).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 6).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 6).Value = IsChief(name)
            ' Finish Judge 1
            name = .data(.actrow, 20)
            dgvLicensedPersonal(1, 7).Value = name
            dgvLicensedPersonal(2, 7).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 7).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 7).Value = IsChief(name)
            ' Finish Judge 2
            name = .data(.actrow, 21)
            dgvLicensedPersonal(1, 8).Value = name
            dgvLicensedPersonal(2, 8).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 8).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 8).Value = IsChief(name)
            ' Finish Judge 3
            name = .data(.actrow, 22)
            dgvLicensedPersonal(1, 9).Value = name
            dgvLicensedPersonal(2, 9).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 9).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 9).Value = IsChief(name)
            ' Finish Judge 4
            name = .data(.actrow, 23)
            dgvLicensedPersonal(1, 10).Value = name
            dgvLicensedPersonal(2, 10).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 10).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 10).Value = IsChief(name)
            ' Finish Judge 5
            name = .data(.actrow, 24)
            dgvLicensedPersonal(1, 11).Value = name
            dgvLicensedPersonal(2, 11).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 11).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 11).Value = IsChief(name)
            ' Reserve Personal 1
            name = .data(.actrow, 25)
            dgvLicensedPersonal(1, 12).Value = name
            dgvLicensedPersonal(2, 12).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 12).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 12).Value = IsChief(name)
            ' Reserve Personal 2
            name = .data(.actrow, 26)
            dgvLicensedPersonal(1, 13).Value = name
            dgvLicensedPersonal(2, 13).Value = IsRaceJudge(name)
            dgvLicensedPersonal(3, 13).Value = IsRaceDirector(name)
            dgvLicensedPersonal(4, 13).Value = IsChief(name)

            ' Administrator
            name = .data(.actrow, 27)
            ' Proofed rows have an extra column 5 holding the value returned by IsIssuedOn for the
            ' same name.
            dgvProofedPersonal(1, 0).Value = name
            dgvProofedPersonal(2, 0).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 0).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 0).Value = IsChief(name)
            dgvProofedPersonal(5, 0).Value = IsIssuedOn(name)
            ' Administration
            name = .data(.actrow, 28)
            dgvProofedPersonal(1, 1).Value = name
            dgvProofedPersonal(2, 1).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 1).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 1).Value = IsChief(name)
            dgvProofedPersonal(5, 1).Value = IsIssuedOn(name)
            ' Pre Starter 1
            name = .data(.actrow, 29)
            dgvProofedPersonal(1, 2).Value = name
            dgvProofedPersonal(2, 2).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 2).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 2).Value = IsChief(name)
            dgvProofedPersonal(5, 2).Value = IsIssuedOn(name)
            ' Pre Starter 2
            name = .data(.actrow, 30)
            dgvProofedPersonal(1, 3).Value = name
            dgvProofedPersonal(2, 3).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 3).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 3).Value = IsChief(name)
            dgvProofedPersonal(5, 3).Value = IsIssuedOn(name)
            ' Reserve Personal 1
            name = .data(.actrow, 33)
            ' The proofed reserve rows take fields 33 and 34 rather than continuing after field
            ' 30, because fields 31 and 32 belong to the speakers.
            dgvProofedPersonal(1, 4).Value = name
            dgvProofedPersonal(2, 4).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 4).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 4).Value = IsChief(name)
            dgvProofedPersonal(5, 4).Value = IsIssuedOn(name)
            ' Reserve Personal 2
            name = .data(.actrow, 34)
            dgvProofedPersonal(1, 5).Value = name
            dgvProofedPersonal(2, 5).Value = IsRaceJudge(name)
            dgvProofedPersonal(3, 5).Value = IsRaceDirector(name)
            dgvProofedPersonal(4, 5).Value = IsChief(name)
            dgvProofedPersonal(5, 5).Value = IsIssuedOn(name)

            ' SPEAKER
            ' Speaker
            name = .data(.actrow, 31)
            ' Speaker rows get only the name, with no role marks or date.
            dgvSpeaker(1, 0).Value = name
            ' Reserved Speaker
            name = .data(.actrow, 32)
            dgvSpeaker(1, 1).Value = name
        End With

    End Sub

    ''' <summary>
    ''' Scans every row of MyXML(12) from 0 to limrows inclusive. It returns the padded mark "
    ''' X" when any row whose "first last" name equals name has a fifth field starting with "bmx-r",
    ''' ignoring case. A later non-matching row never clears a mark already found. With no matching
    ''' row the result is "".
    ''' </summary>
    Public Function IsRaceDirector(name As String) As String

        Dim value As String = ""
        For row = 0 To MyXML(12).limrows
            ' The name is built from fields 1 and 2 joined by one space, so "Anna" and "Muster"
            ' only match the grid text "Anna Muster" exactly.
            If MyXML(12).data(row, 1) & " " & MyXML(12).data(row, 2) = name Then
                Dim key As String = MyXML(12).data(row, 5)
                ' Left returns the whole key when it is shorter than five characters, so a short
                ' key can never equal a five-letter prefix. For example, "BMX-R12" gives "BMX-R",
                ' which lowercases to "bmx-r" and matches.
                Dim sublen As String = Microsoft.VisualBasic.Left(key, 5)
                If LCase(sublen) = ("bmx-r") Then
                    ' The leading spaces place the X toward the middle of the grid cell. The print
                    ' code trims them before testing for the mark.
                    value = "      X"
                End If
            End If
        Next
        Return (value)
    End Function

    ''' <summary>
    ''' Works the same way as IsRaceDirector, but tests the key prefix "bmx-k". The result is either
    ''' "" or "      X".
    ''' </summary>
    Public Function IsRaceJudge(name As String) As String
        Dim value As String = ""
        For row = 0 To MyXML(12).limrows
            If MyXML(12).data(row, 1) & " " & MyXML(12).data(row, 2) = name Then
                Dim key As String = MyXML(12).data(row, 5)
                Dim sublen As String = Microsoft.VisualBasic.Left(key, 5)
                If LCase(sublen) = ("bmx-k") Then
                    value = "      X"
                End If
            End If
        Next
        Return (value)
    End Function

    ''' <summary>
    ''' Works the same way as IsRaceDirector, but tests the key prefix "chief", again compared in
    ''' lowercase.
    ''' </summary>
    Public Function IsChief(name As String) As String
        Dim value As String = ""
        For row = 0 To MyXML(12).limrows
            If MyXML(12).data(row, 1) & " " & MyXML(12).data(row, 2) = name Then
                Dim key As String = MyXML(12).data(row, 5)
                Dim sublen As String = Microsoft.VisualBasic.Left(key, 5)
                If LCase(sublen) = ("chief") Then
                    value = "      X"
                End If
            End If
        Next
        Return (value)
    End Function

    ''' <summary>
    ''' Returns field 8 of the matching person row, prefixed with three spaces. If several rows
    ''' match, the last one in table order wins. With no match the result is just the three spaces.
    ''' </summary>
    Public Function IsIssuedOn(name As String) As String
        Dim value As String = ""
        For row = 0 To MyXML(12).limrows
            If MyXML(12).data(row, 1) & " " & MyXML(12).data(row, 2) = name Then
                value = MyXML(12).data(row, 8)
            End If
        Next
        ' The prefix is always added, so even an unmatched name yields a non-empty string.
        Return ("   " & value)
    End Function

    ''' <summary>
    ''' The form closes only when the user answers Yes; any other answer leaves it open with its
    ''' data intact.
    ''' </summary>
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Dim response As Integer
        Dim msg As String = ""
        Dim title As String = ""

        Call langexit_p(msg, lang("Personalplan", "Personal Plan"))
        Call langexit_t(title, lang("Personalplan", "Personal Plan"))

        response = MsgBox(msg, vbYesNo + vbQuestion, title)

        If response = vbYes Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the shared print buffer, then shows the print-start dialog and passes its choices
    ''' to clsListviewPrint. On Error Resume Next lets any failing step fall through to the next one
    ''' instead of stopping the print.
    ''' </summary>
    Private Sub PrintList()
        On Error Resume Next
        ' The buffer is cleared before CreatePrintPages refills the shared pp_* and pri_* values,
        ' so a previous print leaves nothing behind.
        ClearPrintBuffer()
        Call CreatePrintPages()

        Dim myPrint As clsListviewPrint
        Dim myHead As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim FontHead As String = Nothing
        ' The print object is created before the dialog so that it can receive the dialog settings
        ' afterwards.
        myPrint = New clsListviewPrint(ListView1, myHead)

        Using frm As New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = FontHead
            frm.Copies = 1
            frm.ShowDialog()
            ' Leaving on cancel exits the Using block, so the dialog is still disposed and nothing
            ' is printed.
            If frm.Cancel Then Exit Sub
            Application.DoEvents()
            myPrint.Copies = frm.Copies
            myPrint.Preview = frm.Preview
            myPrint.PrinterName = frm.PrinterName
            ' Orientation and centring come from the form's own controls, not from the dialog.
            myPrint.Landscape = rbtQuer.Checked
            myPrint.ListviewAlignCenter = chkAlign.Checked
            myPrint.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fills the shared pri_* and pp_* variables that the print code reads. Each grid row becomes
    ''' one fixed-width line: the label trimmed or fitted by LeftString to 24 characters, the name
    ''' to 31, then a six-character cell for each of three marks. Any exception is logged and
    ''' reported in a message box, and lines built before the failure stay in place.
    ''' </summary>
    Private Sub CreatePrintPages()
        Try

            pri_mode = 42
            pri_title = "PERSONAL PLAN"
            pri_footlineFixedBold = ""
            pri_footlineFixed = ""

            pri_limit = -1
            pri_idx = 0

            Dim row As Integer
            Dim buffer As String = ""

            Dim col1_len As Integer

            col1_len = 35

            pp_title = "PERSONAL EINSATZ PLAN"
            ' The header lines use the current label texts, so they reflect whatever SetDatas2Grid
            ' loaded.
            pp_event = "Veranstaltung:  " & lblTitle.Text
            pp_location = "         Ort:  " & lblLocation.Text
            pp_organisation = "Veranstalter:  " & lblOrganisation.Text
            pp_oervno = "ÖRV Reg.Nr.:  " & lblRaceNum.Text
            pp_date = "      Datum:  " & lblDate.Text
            pp_line = "______________________________________________________________________________________________________________"
            pp_lic_head = "Lizensiertes Personal   Name                           -KR-  -RL-  -CC-"
            ' The upper bound 13 matches the 14 rows created in InitGridData. A grid with fewer
            ' rows would throw, which ends up in the Catch block.
            For row = 0 To 13
                ' The 24-character label width lines up with the text "Lizensiertes Personal   "
                ' at the start of the header line.
                buffer = LeftString(dgvLicensedPersonal(0, row).Value, 24)
                buffer = buffer & LeftString(dgvLicensedPersonal(1, row).Value, 31)
                ' Only a cell marked X (the grid marks are padded) prints as X; the "---"
                ' placeholder and empty cells print blank.
                If Trim(dgvLicensedPersonal(2, row).Value) = "X" Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                If Trim(dgvLicensedPersonal(3, row).Value) = "X" Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                If Trim(dgvLicensedPersonal(4, row).Value) = "X" Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                pp_lic_text(row) = buffer
            Next

            pp_proof_head = "Geprüftes Personal      Name                           -KR-  -RL-  -CC-  Nächste Schulung"
            ' The six proofed rows mirror the RowCount of 6 set in InitGridData.
            For row = 0 To 5
                buffer = LeftString(dgvProofedPersonal(0, row).Value, 24)
                buffer = buffer & LeftString(dgvProofedPersonal(1, row).Value, 31)
                ' Here any non-empty cell counts as a mark. The Is* functions return either "" or
                ' the padded X, so this gives the same result as the trimmed comparison used for
                ' licensed staff.
                If Len(dgvProofedPersonal(2, row).Value) > 0 Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                If Len(dgvProofedPersonal(3, row).Value) > 0 Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                If Len(dgvProofedPersonal(4, row).Value) > 0 Then
                    buffer = buffer & " X    "
                Else
                    buffer = buffer & "      "
                End If
                ' Column 5 already starts with the three spaces added by IsIssuedOn, so the date
                ' follows four spaces after the last mark cell.
                buffer = buffer & " " & dgvProofedPersonal(5, row).Value
                pp_proof_text(row) = buffer
            Next

            pp_speak_head = "Bahnsprecher            Name"
            ' Speaker lines carry only label and name, matching the two-word header above.
            For row = 0 To 1
                buffer = LeftString(dgvSpeaker(0, row).Value, 24)
                buffer = buffer & LeftString(dgvSpeaker(1, row).Value, 30)
                pp_speak_text(row) = buffer
            Next
            pp_head(0) = "Der Personaleinsatzplan  ist vom Rennveranstalter am Tage der Veranstaltung vor Beginn der Veranstaltung dem"
            pp_head(1) = " Chief Commissaire bekannt zu geben und im Rennbericht zu dokumentieren."
            pp_foot(0) = "Es wir ausdrücklich darauf hingewiesen, dass sich während der Rennveranstaltung ohne Zustimmung des "
            pp_foot(1) = "Chief Commissaire, keine Personen ohne gültige Lizenz, mit Ausnahme des Bahnsprechers und des "
            pp_foot(2) = "Sanitätspersonal, im Innenbereich der Bahn aufhalten dürfen (siehe BMX Reglement 2014, Punkt: 6.7.038)."
            pp_signature = "Name / Unterschrift: ___________________________________________"
            pp_signature_info = "       (vertretungsbefugter Vereinsfunktionär)"

        Catch ex As Exception
            ' Err still holds the exception raised inside the Try block, so LogError receives its
            ' details together with this form and method name.
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Call PrintList()
    End Sub

End Class
