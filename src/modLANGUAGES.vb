''' <summary>
''' Supplies the program's German or English user-facing text from one global switch, _de. lang is
''' the core: the other routines either pass it a German/English pair or test _de themselves, so
''' flipping _de changes any text produced afterwards but not text already placed on controls.
''' langcst turns the numeric message ids declared here into fixed strings, langctl relabels one
''' control by matching its name, and the lang*_p, lang*_t and other lang* routines fill a ByRef
''' string with a prompt or title. ExportSuccessful and SortSuccessful show complete information
''' boxes. Nothing is cached, so controls keep their old captions until langctl is run on them again
''' after a language change.
''' </summary>
Module modLANGUAGES

    '
    ' the constances in ger or engl
    '
    Public Const _exit_p = 1
    ''' <summary>
    ''' Ids for langcst come in pairs: 1 with 2 gives the exit prompt and its title, and 3 with 4
    ''' gives the export message and its title.
    ''' </summary>
    Public Const _exit_t = 2
    Public Const _export_p = 3
    ''' <summary>
    ''' A new id needs its own distinct constant here and a matching If in langcst; otherwise
    ''' langcst answers "?" for it.
    ''' </summary>
    Public Const _export_t = 4

    '
    ' Language setting

    Public _de As Boolean = True
    ''' <summary>
    ''' lang and every message builder below branch on _de alone: True selects German and False
    ''' selects English, whatever _en holds.
    ''' </summary>
    Public _en As Boolean = False
    Public mLang As String = "DE"

    '
    ' Function to return text according to language setting
    ' Input: DE text and EN text
    ' Output: language selected text
    '
    Public Function lang(ByVal mDE As String, ByVal mEN As String) As String

        ' setup default EN
        lang = mEN

        ' DE Text
        If _de = True Then
            ' _de = False falls through and keeps the English text, so English is the fallback;
            ' for example lang("Neu", "New") gives "Neu" while _de is True and "New" once it is
            ' False.
            lang = mDE
        End If

    End Function

    '
    ' Function to return language constances
    '
    Public Function langcst(ByVal id As Integer) As String

        ' This is what a caller gets for an id none of the tests below match, for example
        ' langcst(0) or langcst(5).
        langcst = "?"

        ' Each test is a separate If rather than ElseIf; the four ids differ, so at most one
        ' branch assigns and the rest are only comparisons.
        If id = _exit_p Then
            ' For id 1 with _de True the result is the German question; with _de False it is the
            ' English one.
            langcst = lang("Wollen Sie dieses Formblatt wirklich beenden ?", "Do you really want to close this sheet ?")
        End If

        If id = _exit_t Then
            ' Same caption that langctl gives a control named btnExit.
            langcst = lang("Beenden", "Exit")
        End If

        If id = _export_p Then
            langcst = lang("Datenbank wurde erfolreich exportiert", "Database was exported successfully")
        End If

        If id = _export_t Then
            ' Both arguments are identical, so this title is the same in either language.
            langcst = lang("Information", "Information")
        End If

    End Function

    ''' <summary>
    ''' Sets the caption of one control from its Name. stdctl is typed Object, so .name and .text
    ''' are resolved at run time, and an object without those members raises an error on the first
    ''' test. Names are compared with =, every If is evaluated on each call, and because all listed
    ''' names differ, at most one branch assigns. A control whose name is not listed keeps its
    ''' current text.
    ''' </summary>
    Public Sub langctl(ByRef stdctl As Object)

        '
        ' CMD Buttons Class
        '
        If stdctl.name = "btnNew" Then
            stdctl.text = lang("Neu", "New")
        End If
        If stdctl.name = "btnEdit" Then
            stdctl.text = lang("Bearbeiten", "Edit")
        End If
        If stdctl.name = "btnSave" Then
            stdctl.text = lang("Sichern", "Save")
        End If
        If stdctl.name = "btnSaveNew" Then
            ' A single & in a Windows Forms caption marks the next letter as the access key, so &&
            ' is needed to show one ampersand: "Sichern && Neu" displays as "Sichern & Neu".
            stdctl.text = lang("Sichern && Neu", "Save && New")
        End If
        If stdctl.name = "btnPrint" Then
            stdctl.text = lang("Drucken", "Print")
        End If
        If stdctl.name = "btnPrintDetail" Then
            stdctl.text = lang("Drucken Details", "Print Details")
        End If
        If stdctl.name = "btnPrintHangOut" Then
            stdctl.text = lang("Drucken Aushang", "Print HangOut")
        End If
        If stdctl.name = "btnExport" Then
            stdctl.text = lang("Exportieren", "Export")
        End If
        If stdctl.name = "btnSort" Then
            stdctl.text = lang("Sortieren", "Sort")
        End If
        If stdctl.name = "btnDelete" Then
            stdctl.text = lang("Löschen", "Delete")
        End If
        If stdctl.name = "btnExit" Then
            stdctl.text = lang("Beenden", "Exit")
        End If
        If stdctl.name = "btnLoadClasses" Then
            stdctl.text = lang("Klassen neu laden", "Reload Classes")
        End If

        '
        ' CMD GoTo Buttons
        '
        If stdctl.name = "rbtHoch" Then
            ' Only the name is matched, so radio buttons and check boxes are relabeled the same
            ' way as buttons.
            stdctl.text = lang("A4-Hoch", "Portrait")
        End If
        If stdctl.name = "rbtQuer" Then
            stdctl.text = lang("A4-Quer", "Landscape")
        End If

        '
        ' CHK Check Boxes
        '
        If stdctl.name = "chkAlign" Then
            stdctl.text = lang("Zentriert", "Centered")
        End If

        '
        ' GoTo Buttons
        '
        If stdctl.name = "btnCreateStarterLists" Then
            ' The leading "=>" is part of the caption in both languages.
            stdctl.text = lang("=> Nennlisten", "=> Starterlists")
        End If
        If stdctl.name = "btnGotoAddressbookRiders" Then
            stdctl.text = lang("=> Adressbuch Fahrer", "=> Addressbook Riders")
        End If
        If stdctl.name = "btnGotoAdressbookOfficials" Then
            stdctl.text = lang("=> Adressbuch Funktionäre", "=> Addressbook Officials")
        End If
        If stdctl.name = "btnPrintBarCode" Then
            stdctl.text = lang("BarCode drucken", "Print BarCode")
        End If
        If stdctl.name = "btnGotoInvoices" Then
            stdctl.text = lang("=> Rechnungslegung", "=> Invoices")
        End If
        If stdctl.name = "btnCreateStartlist" Then
            stdctl.text = lang("Startlisten erstellen", "Create Startlists")
        End If
        If stdctl.name = "btnRemixClass" Then
            stdctl.text = lang("Klasse neu mischen", "Mix class new")
        End If
        If stdctl.name = "btnMixNow" Then
            stdctl.text = lang("Mischen", "Mix Now")
        End If
        If stdctl.name = "btnRegisterResultsMotos" Then
            stdctl.text = lang("=> Zielerfassung Motos", "=> Finish Registration Motos")
        End If
        If stdctl.name = "btnRegisterResultsF4" Then
            stdctl.text = lang("=> Zielerfassung 1/4 Finale", "=> Finish Registration 1/4 Finals")
        End If
        If stdctl.name = "btnRegisterResultsF2" Then
            stdctl.text = lang("=> Zielerfassung 1/2 Finale", "=> Finish Registration 1/2 Finals")
        End If
        If stdctl.name = "btnRegisterResultsF1" Then
            stdctl.text = lang("=> Zielerfassung Finale", "=> Finish Registration Finals")
        End If
        If stdctl.name = "btnGotoStartlistsF4" Then
            stdctl.text = lang("=> Startlisten 1/4 Finale", "=> Startlists 1/4 Finals")
        End If
        If stdctl.name = "btnGotoStartlistsF2" Then
            stdctl.text = lang("=> Startlisten 1/2 Finale", "=> Startlists 1/2 Finals")
        End If
        If stdctl.name = "btnGotoStartlistsF1" Then
            stdctl.text = lang("=> Startlisten Finale", "=> Startlists Finals")
        End If
        If stdctl.name = "btnGotoResultlists" Then
            stdctl.text = lang("=> Ergebnislisten", "=> Resultlists")
        End If
        If stdctl.name = "btnGotoRegistration" Then
            stdctl.text = lang("=> Registrierung", "=> Registration")
        End If
        If stdctl.name = "btnPrintMotoStartlists" Then
            stdctl.text = lang("Vorlauf Startlisten drucken", "Print Moto Startlists")
        End If

        '
        ' Label Excel
        '
        If stdctl.name = "lblCell1" Then
            ' Names in this group carry the suffix 1, so a control named lblCell without it is
            ' left unchanged.
            stdctl.text = lang("Zelle:", "Cell:")
        End If
        If stdctl.name = "lblLicense1" Then
            stdctl.text = lang("Lizenz:", "License:")
        End If
        If stdctl.name = "lblStepUp1" Then
            stdctl.text = lang("Aufstufung:", "Step Up:")
        End If
        If stdctl.name = "lblSetPos1" Then
            stdctl.text = lang("Setzpos.:", "Set Pos.:")
        End If

        '
        ' Label Event
        '
        If stdctl.name = "lblEvent1" Then
            stdctl.text = lang("Veranstaltung:", "Event:")
        End If
        If stdctl.name = "lblOrganisation1" Then
            stdctl.text = lang("Organisator:", "Organisation:")
        End If
        If stdctl.name = "lblLocation1" Then
            stdctl.text = lang("Lokalität:", "Location:")
        End If
        If stdctl.name = "lblDate1" Then
            stdctl.text = lang("Datum:", "Date:")
        End If
        If stdctl.name = "lblOeRVNo1" Then
            stdctl.text = lang("ÖRV Gen. Nr.:", "OeRV Race No.:")
        End If
        If stdctl.name = "lblTrack1" Then
            stdctl.text = lang("Bahn:", "Track:")
        End If
        If stdctl.name = "lblTimeTraining1" Then
            stdctl.text = lang("Trainingsbeg.:", "Time Training:")
        End If
        If stdctl.name = "lblTimeRace1" Then
            stdctl.text = lang("Startzeit:", "Time Race:")
        End If
        If stdctl.name = "lblTimeOpen1" Then
            stdctl.text = lang("Start Open:", "Time Open:")
        End If

        '
        ' Label Startlisten
        '
        If stdctl.name = "lblRider" Then
            stdctl.text = lang("Fahrer", "Rider")
        End If
        If stdctl.name = "lblPoints" Then
            stdctl.text = lang("Punkte", "Points")
        End If
        If stdctl.name = "lblPlace" Then
            stdctl.text = lang("Platz", "Place")
        End If
        If stdctl.name = "lblRemark" Then
            stdctl.text = lang("Bem.", "Rem.")
        End If

        '
        ' Label Riders
        '
        If stdctl.name = "lblPlateNumber1" Then
            stdctl.text = lang("Start Nummer:", "Plate Number:")
        End If
        If stdctl.name = "lblDateOfBirth1" Then
            stdctl.text = lang("Geb,datum:", "Day of Birth:")
        End If
        If stdctl.name = "lblLicenseNumber1" Then
            stdctl.text = lang("Liz.nummer:", "Lic.number:")
        End If
        If stdctl.name = "lblUCICode1" Then
            ' German and English texts are identical, so this caption does not change with _de.
            stdctl.text = lang("UCI Code:", "UCI Code:")
        End If
        If stdctl.name = "lblGender1" Then
            stdctl.text = lang("Gender:", "Gender:")
        End If
        If stdctl.name = "lblDateOfIssue1" Then
            stdctl.text = lang("Ausst.datum:", "Date of Iss.:")
        End If
        If stdctl.name = "lblLastName1" Then
            stdctl.text = lang("Nachname:", "Familyname:")
        End If
        If stdctl.name = "lblFirstName1" Then
            stdctl.text = lang("Vorname:", "Firstname:")
        End If
        If stdctl.name = "lblClass1" Then
            stdctl.text = lang("Klasse:", "Class:")
        End If
        If stdctl.name = "lblAgeFrom1" Then
            stdctl.text = lang("Alter von:", "Age from:")
        End If
        If stdctl.name = "lblAgeTo1" Then
            stdctl.text = lang("Alter bis:", "Age to:")
        End If

        '
        ' Label Classes
        '
        If stdctl.name = "lblLicenseClasses1" Then
            stdctl.text = lang("Lizenz Klassen", "License Classes")
        End If
        If stdctl.name = "lblAmateuerClasses1" Then
            stdctl.text = lang("Amateur Klassen", "Amateuer Classes")
        End If
        If stdctl.name = "lblGirlsBonus1" Then
            stdctl.text = lang("Girls Bonus:", "Girls Bonus:")
        End If
        If stdctl.name = "lblSepResults1" Then
            stdctl.text = lang("Getr. Wertung:", "Sep. Results:")
        End If
        If stdctl.name = "lblRidersMin1" Then
            stdctl.text = lang("Anz. Fahrer min.:", "Minimum Riders:")
        End If
        If stdctl.name = "lblOpenClass1" Then
            stdctl.text = lang("Open Klasse:", "Open Class:")
        End If
        If stdctl.name = "lblCruiserClass1" Then
            stdctl.text = lang("Cruiser Klasse:", "Cruiser Class:")
        End If
        If stdctl.name = "lbl16InchClass1" Then
            stdctl.text = lang("16' Klasse:", "16' Class:")
        End If
        If stdctl.name = "lblStartFee1" Then
            stdctl.text = lang("Nenngeld [€]:", "Start Fee [€]:")
        End If
        If stdctl.name = "lblSortNum1" Then
            stdctl.text = lang("Sort. Num.:", "Sort Num.:")
        End If
        If stdctl.name = "lblLicenseType1" Then
            stdctl.text = lang("Liz. Type:", "Lic. Type:")
        End If

        '
        ' Label ContactDetails
        '
        If stdctl.name = "lblPhoneNumber1" Then
            stdctl.text = lang("Tel. Nr.:", "Phone No.:")
        End If
        If stdctl.name = "lblEmail1" Then
            stdctl.text = lang("E-Mail:", "E-mail:")
        End If
        ' These radio buttons sit under the ContactDetails heading but are matched by name like
        ' everything else.
        If stdctl.name = "rbtATrack" Then
            stdctl.text = lang("A-Bahn", "A-Track")
        End If
        If stdctl.name = "rbtBTrack" Then
            stdctl.text = lang("B-Bahn", "B-Track")
        End If

        '
        ' Label Officials
        '
        If stdctl.name = "lblCC" Then
            stdctl.text = lang("Chief Commissaire:", "Chief Commissaire:")
        End If
        If stdctl.name = "lblCA" Then
            stdctl.text = lang("Chief Assist:", "Chief Assist:")
        End If
        If stdctl.name = "lblRD" Then
            stdctl.text = lang("Rennleiter:", "Race Director:")
        End If
        If stdctl.name = "lblST" Then
            stdctl.text = lang("Starter:", "Starter:")
        End If
        If stdctl.name = "lblTP1" Then
            stdctl.text = lang("Bahnrichter 1", "Track Personal 1:")
        End If
        If stdctl.name = "lblTP2" Then
            stdctl.text = lang("Bahnrichter 2", "Track Personal 2:")
        End If
        If stdctl.name = "lblTP3" Then
            stdctl.text = lang("Bahnrichter 3", "Track Personal 3:")
        End If
        If stdctl.name = "lblTP4" Then
            stdctl.text = lang("Bahnrichter 4", "Track Personal 4:")
        End If
        If stdctl.name = "lblTP5" Then
            stdctl.text = lang("Bahnrichter 5", "Track Personal 5:")
        End If
        If stdctl.name = "lblF1" Then
            stdctl.text = lang("Hauptzielrichter:", "Main Finish Judge:")
        End If
        If stdctl.name = "lblF2" Then
            stdctl.text = lang("Zielrichter 2:", "Finish Judge 2:")
        End If
        If stdctl.name = "lblF3" Then
            stdctl.text = lang("Zielrichter 3:", "Finish Judge 3:")
        End If
        If stdctl.name = "lblF4" Then
            stdctl.text = lang("Zielrichter 4:", "Finish Judge 4:")
        End If
        If stdctl.name = "lblF5" Then
            stdctl.text = lang("Zielrichter 5:", "Finish Judge 5:")
        End If
        If stdctl.name = "lblRPL1" Then
            ' lblRPL1 here and lblRPP1 further down are different names that receive the same
            ' caption.
            stdctl.text = lang("Ersatzpersonal 1:", "Res. Personal 1:")
        End If
        If stdctl.name = "lblRPL2" Then
            stdctl.text = lang("Ersatzpersonal 2:", "Res. Personal 2:")
        End If
        If stdctl.name = "lblAD1" Then
            stdctl.text = lang("Administrator 1:", "Administration 1:")
        End If
        If stdctl.name = "lblAD2" Then
            stdctl.text = lang("Administrator 2:", "Administration 2:")
        End If
        If stdctl.name = "lblPS1" Then
            stdctl.text = lang("Vorstarter 1:", "Pre Start 1:")
        End If
        If stdctl.name = "lblPS2" Then
            stdctl.text = lang("Vorstarter 2:", "Pre Start 2:")
        End If
        If stdctl.name = "lblSP" Then
            stdctl.text = lang("Sprecher:", "Speaker:")
        End If
        If stdctl.name = "lblRSP" Then
            stdctl.text = lang("Ersatzsprecher:", "Res. Speaker:")
        End If
        If stdctl.name = "lblRPP1" Then
            stdctl.text = lang("Ersatzpersonal 1:", "Res. Personal 1:")
        End If
        If stdctl.name = "lblRPP2" Then
            stdctl.text = lang("Ersatzpersonal 2:", "Res. Personal 2:")
        End If

        '
        ' Grop Boxes
        '
        If stdctl.name = "grpManFinish" Then
            ' The padding spaces are part of both texts, so the caption shows a space on each side
            ' inside the group box frame.
            stdctl.text = lang(" Zielerfassung MANUELL ", " MANUAL FINISH REGISTRATION ")
        End If

    End Sub

    '
    ' build exit program message text
    '
    Public Sub langexit_p(ByRef p As String, ByVal msg As String)

        ' Both branches below assign p, so whatever the caller passed in p is discarded and p ends
        ' as one of the two built sentences.
        p = "Quit ?"

        If _de = True Then
            ' msg is inserted verbatim: with msg = "Rechnungen" this yields "Wollen sie Rechnungen
            ' wirklich beenden ?".
            p = "Wollen sie " & msg & " wirklich beenden ?"
        Else
            ' Nothing translates msg, so the same "Rechnungen" gives "Do you really want to exit
            ' Rechnungen ?"; a caller wanting msg in the current language must translate it first,
            ' for example with lang.
            p = "Do you really want to exit " & msg & " ?"
        End If

    End Sub

    '
    ' build exit program message title
    '
    Public Sub langexit_t(ByRef t As String, ByVal msg As String)

        ' Both branches replace this value, so t always ends as one of the two titles.
        t = ""

        If _de = True Then
            ' With msg = "Fahrer" the title is "Fahrer beenden"; an empty msg leaves " beenden"
            ' with a leading space.
            t = msg & " beenden"
        Else
            ' The English order puts the verb first: msg = "Fahrer" gives "Exit Fahrer", and an
            ' empty msg gives "Exit ".
            t = "Exit " & msg
        End If

    End Sub

    '
    ' build delete program message text
    '
    Public Sub langdelete_p(ByRef p As String, ByVal msg As String)

        ' Same shape as langexit_p with the verb for deleting; langdelete_t builds the matching
        ' title from the same msg.
        p = "Delete entry ?"

        If _de = True Then
            p = "Wollen sie " & msg & " wirklich löschen ?"
        Else
            p = "Do you really want to delete " & msg & " ?"
        End If

    End Sub

    '
    ' build delete program message title
    '
    Public Sub langdelete_t(ByRef t As String, ByVal msg As String)

        t = ""

        If _de = True Then
            ' With msg = "Fahrer" this gives "Fahrer löschen", while the English branch gives
            ' "Delete Fahrer".
            t = msg & " löschen"
        Else
            t = "Delete " & msg
        End If

    End Sub

    '
    ' build sort program message text
    '
    Public Sub langsort_p(ByRef p As String, ByVal msg As String)

        p = "Sort entry ?"

        If _de = True Then
            ' Same pattern again: with msg = "Klassen" this gives "Wollen sie Klassen wirklich
            ' sortieren ?".
            p = "Wollen sie " & msg & " wirklich sortieren ?"
        Else
            p = "Do you really want to sort " & msg & " ?"
        End If

    End Sub

    '
    ' build sort program message title
    '
    Public Sub langsort_t(ByRef t As String, ByVal msg As String)

        t = ""

        If _de = True Then
            ' German puts the verb after msg and English before it, as in the exit and delete
            ' titles.
            t = msg & " sortieren"
        Else
            t = "Sort " & msg
        End If

    End Sub

    '
    ' build sort program message text1
    '
    Public Sub langsort(ByRef p As String)

        ' Both branches replace this value, so the result is always one of the two column prompts.
        p = "Please select the sort colum ?"

        If _de = True Then
            ' The prompt only asks for a column number; nothing here reads or checks the answer.
            p = "Geben sie die Spaltennummer, nach der zu sortieren ist, ein:"
        Else
            p = "Please enter the column number for sort to:"
        End If

    End Sub

    '
    ' build barcodeready
    '
    Public Sub langbarcodeready(ByRef p As String)

        p = ""

        If _de = True Then
            ' Unlike the prompts above, this status text takes no msg and is fixed apart from the
            ' language.
            p = "Barcode Scanner BEREIT"
        Else
            p = "Barcode reader READY"
        End If

    End Sub

    '
    ' build select run
    '
    Public Sub langbarcodeselectrun(ByRef p As String)

        p = ""

        If _de = True Then
            ' Fixed request to pick a run, built the same way as the barcode status text.
            p = "Bitte Lauf auswählen !"
        Else
            p = "Please select a run !"
        End If

    End Sub

    '
    ' build accept message
    '
    Public Sub langbarcodeaccept(ByRef p As String)

        p = ""

        If _de = True Then
            ' Asks the user to confirm the results; langresultsok below supplies the matching
            ' yes/no question.
            p = "Bitte die Ergebnisse bestätigen !"
        Else
            p = "Please accept the results !"
        End If

    End Sub

    '
    ' build results ok message
    '
    Public Sub langresultsok(ByRef p As String)

        p = ""

        If _de = True Then
            ' Worded as a yes/no question, unlike the statements around it.
            p = "Wollen sie die Ergebnisse wirklich übernehmen ?"
        Else
            p = "Do you really want to store the results ?"
        End If

    End Sub

    '
    ' build run already finished
    '
    Public Sub langresultsfinished(ByRef p As String)

        p = ""

        If _de = True Then
            ' Plain statement that the run is already closed; it asks nothing.
            p = "Lauf ist bereits abgeschlossen !"
        Else
            p = "Run is already finished !"
        End If

    End Sub

    '
    ' build override results
    '
    Public Sub langresultsoverwrite(ByRef p As String)

        p = ""

        If _de = True Then
            ' Question about overwriting results, separate from the storing question in
            ' langresultsok.
            p = "Wollen sie die Ergebnisse wirklich überschreiben ?"
        Else
            p = "Do you really want to overwrite the results ?"
        End If

    End Sub

    '
    ' build no changes made on the results
    '
    Public Sub langresultsnochanges(ByRef p As String)

        p = ""

        If _de = True Then
            ' Statement that the results were left unchanged.
            p = "Es wurde keine Änderungen am Ergebis durchgeführt !"
        Else
            p = "No changes were made on the results !"
        End If

    End Sub

    '
    ' build wrong rider
    '
    Public Sub langresultswrongrider(ByRef p As String)

        p = ""

        If _de = True Then
            ' One text covers both a wrong plate number and a missing rider.
            p = "Falsche Startnummer oder fehlender Fahrer !"
        Else
            p = "Wrong plate number or missing rider !"
        End If

    End Sub

    '
    ' build recalcuation message
    '
    Public Sub langresultsrecalcutation(ByRef p As String)

        p = ""

        If _de = True Then
            ' Announces that all points and rankings will be recalculated; this routine only
            ' builds the text.
            p = "Alle Punkte/Platzierungen werden neu berechnet !"
        Else
            p = "All points/rankings will be recalculated !"
        End If

    End Sub

    '
    ' build ExportSuccessful
    '
    Public Sub ExportSuccessful()

        Dim msg As String = ""
        Dim cap As String = ""

        ' export database successfull
        msg = lang("Datenbank wurde erfolgreich exportiert !", "Database was exported successful !")
        ' Both strings come from lang when the box is shown, so the message follows the current
        ' value of _de.
        cap = lang("Export Info", "Export Information")
        ' OkOnly (0) plus Information (64) gives 64: a single OK button with the information icon.
        ' MsgBox is modal, so the call returns only after the user closes the box, and its result
        ' is not used.
        MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, cap)

    End Sub

    Public Sub SortSuccessful()

        Dim msg As String = ""
        Dim cap As String = ""

        ' sort database successfull
        msg = lang("Datenbank wurde erfolgreich sortiert !", "Database was sorted successful !")
        ' Caption and message are chosen per call, as in ExportSuccessful.
        cap = lang("Sortier Info", "Sort Information")
        ' Same style value 64 as the export box; execution continues only after the user presses
        ' OK.
        MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, cap)

    End Sub

End Module
