' Shows and edits the race report for the currently selected event, using row .actrow of the
' events table held in MyXML(20). ShowDatas copies that row's columns into labels, text boxes,
' check boxes and rich text boxes, and SaveNewEntries writes the editable columns 35 to 46 back to
' the same row before persisting them with WriteXML(20). Every edit handler makes the save button
' visible and tints the edited control, and saving hides the button again. Printing copies the
' values on screen into shared rr_ and pri_ globals, fills the class arrays, and then runs the
' print dialog.
Option Strict Off
Option Explicit On

Public Class frmRACEREPORT
    '
    ' => grundeinstellung forms
    '

    Dim dbindex As Integer = 20 ' events.xml
    ''' <summary>
    ''' Passed to LogError so that logged print errors name this form.
    ''' </summary>
    Dim formname = "frmRACEREPORT"
    Dim formtitle = "Rennbericht"
    Dim dbtitle = "events.xml"


    ''' <summary>
    ''' The order matters: window size, then captions, then the English notice, then data. Setting
    ''' text boxes and check boxes in ShowDatas raises their change handlers whenever a value
    ''' differs from the control's current one, so the save button can already be visible after
    ''' loading.
    ''' </summary>
    Private Sub frmRACEREPORT_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '
        ' => grundeinstellung forms ----------------------------------------
        '
        Try
            SetMaxScreen(Me)
            InitLanguage()
            InfoEN()
            '
            ' => daten anzeigen ------------------------------------------------
            '
            ShowDatas()
            '
            ' => das wars mer scho ----------------------------------------------
            '
        Catch ex As Exception
            Dim title = "ERROR"
            ' Any exception from the setup steps ends up here, including one raised while
            ' ShowDatas reads MyXML(20).
            Dim prompt = lang("Bitte zuerst eine Veranstaltung auswählen !", "Please select an event first !")
            Dim ret = MsgBox(prompt, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, title)
            ' Closed once Show has returned: closing inside Load makes Show throw under Mono.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End Try
    End Sub

    Private Sub InitLanguage()

        ' lang picks the German or English string, and ShowTitle builds the window title from it.
        Me.Text = modAPPLICATION.ShowTitle(lang("Rennbericht", "Race Report"))

        lblRaceReport.Text = lang("Rennbericht 2016", "Race Report 2016")

        langctl(btnNew)
        langctl(btnSave)
        langctl(btnPrint)
        langctl(btnExit)

    End Sub

    ''' <summary>
    ''' Shown only when _en is set, once at load, because the report text stays German either way.
    ''' </summary>
    Private Sub InfoEN()
        '
        ' => meldung englisch
        '
        If _en Then
            Dim prompt = "The race report is available in german language only !"
            Dim title = "Race Reoprt Information"
            Dim ret = MsgBox(prompt, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, title)
        End If

    End Sub

    ''' <summary>
    ''' Called with True by every edit handler and with False only after SaveNewEntries has copied
    ''' the values back.
    ''' </summary>
    Private Sub ShowSave(ok As Boolean)
        '
        ' => sichern anzeigen
        '
        If ok Then
            btnSave.Visible = True
        Else
            btnSave.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Column layout of the events row: 1 to 6 and 11 to 13 are read-only header labels, 35 to 39
    ''' are text boxes, 40 to 43 are "Ja"/"Nein" flags, and 44 to 46 are free text. SaveNewEntries
    ''' writes back only 35 to 46.
    ''' </summary>
    Private Sub ShowDatas()
        '
        ' => daten anzeigen
        '
        Dim i As Integer

        With MyXML(20)
            lblTitle.Text = .data(.actrow, 1)
            lblOrganisation.Text = .data(.actrow, 2)
            lblLocation.Text = .data(.actrow, 3)
            lblDate.Text = .data(.actrow, 4)
            lblTrack.Text = .data(.actrow, 5)
            lblOeRVNo.Text = .data(.actrow, 6)
            lblChief.Text = .data(.actrow, 11)
            lblAssist.Text = .data(.actrow, 12)
            lblRaceDirector.Text = .data(.actrow, 13)
            '
            ' => TextBoxes setzen
            '
            txtMedicalPersonal.Text = .data(.actrow, 35)
            txtTimeStart.Text = .data(.actrow, 36)
            txtTimeEnd.Text = .data(.actrow, 37)
            txtTimeCeremony.Text = .data(.actrow, 38)
            txtLicences.Text = .data(.actrow, 39)
            '
            ' => CheckBoxes setzen
            '
            If .data(.actrow, 40) = "Ja" Then
                chkTrackOK.Checked = True
            Else
                chkTrackOK.Checked = False
            End If
            If .data(.actrow, 41) = "Ja" Then
                chkPersonalPlan.Checked = True
            Else
                chkPersonalPlan.Checked = False
            End If
            If .data(.actrow, 42) = "Ja" Then
                chkRegistrationList.Checked = True
            Else
                chkRegistrationList.Checked = False
            End If
            If .data(.actrow, 43) = "Ja" Then
                chkResultList.Checked = True
            Else
                chkResultList.Checked = False
            End If
            '
            ' => anzahl der funktionäre
            '
            Dim anzahl As Integer = 0
            ' Counts the filled official slots in columns 13 to 34 inclusive, which are 22 columns
            ' including the race director in 13. An entry counts only when it is longer than 5
            ' characters. For example, "Huber" (5 characters) is not counted, "Karl Mayer" is, and
            ' an empty column gives Len 0.
            For i = 13 To 34
                If Len(.data(.actrow, i)) > 5 Then anzahl += 1
            Next
            ' The Integer is turned into text implicitly under Option Strict Off. CreatePrintPages
            ' later reads the count back from this label.
            lblNumOfficials.Text = anzahl
            '
            ' => text aus der überfläche
            '
            rtfPenalties.Text = .data(.actrow, 44)
            rtfInjuries.Text = .data(.actrow, 45)
            rtfRemarks.Text = .data(.actrow, 46)
        End With

    End Sub

    ''' <summary>
    ''' Shared captions come from langcst. Only Yes, which is MsgBoxResult 6, closes the form, and
    ''' edits that were not saved are not written to the XML.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' => alle evt. wieder freigeben ----------------------------------------
        Dim myquestion As String = langcst(1) '"Programm beenden ?"
        Dim mytitle As String = langcst(2) '"Beenden"
        Dim r As Integer = MsgBox(myquestion, MsgBoxStyle.YesNo + MsgBoxStyle.Question, mytitle)
        If r <> 6 Then Exit Sub

        ' => beenden ------------------------------------------------
        Me.Close()
        Exit Sub
    End Sub


    ''' <summary>
    ''' Reloads the row from the in-memory table, which replaces unsaved on-screen edits. It does
    ''' not reset the tinted background colors.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        '
        ' => daten anzeigen --------------------------------------------------
        '
        ShowDatas()
    End Sub

    ''' <summary>
    ''' The AntiqueWhite tint marks an edited field. Nothing in this form resets it, not even
    ''' saving.
    ''' </summary>
    Private Sub txtMedicalPersonal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMedicalPersonal.TextChanged
        ShowSave(True)
        txtMedicalPersonal.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub txtLicences_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLicences.TextChanged
        ShowSave(True)
        txtLicences.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub txtTimeStart_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTimeStart.TextChanged
        ShowSave(True)
        txtTimeStart.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub txtTimeEnd_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTimeEnd.TextChanged
        ShowSave(True)
        txtTimeEnd.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub


    Private Sub txtTimeCeremony_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTimeCeremony.TextChanged
        ShowSave(True)
        txtTimeCeremony.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        '
        ' => eintrag speichern
        '
        SaveNewEntries()
    End Sub

    ''' <summary>
    ''' Mirrors the column mapping of ShowDatas. The check boxes are stored as "Ja"/"Nein" so that
    ''' ShowDatas reads them back in the same state.
    ''' </summary>
    Private Sub SaveNewEntries()
        '
        ' => neuen eintrag speichern
        '
        With MyXML(20)
            .data(.actrow, 35) = txtMedicalPersonal.Text
            .data(.actrow, 36) = txtTimeStart.Text
            .data(.actrow, 37) = txtTimeEnd.Text
            .data(.actrow, 38) = txtTimeCeremony.Text
            .data(.actrow, 39) = txtLicences.Text
            If chkTrackOK.Checked = True Then
                .data(.actrow, 40) = "Ja"
            Else
                .data(.actrow, 40) = "Nein"
            End If
            If chkPersonalPlan.Checked = True Then
                .data(.actrow, 41) = "Ja"
            Else
                .data(.actrow, 41) = "Nein"
            End If
            If chkRegistrationList.Checked = True Then
                .data(.actrow, 42) = "Ja"
            Else
                .data(.actrow, 42) = "Nein"
            End If
            If chkResultList.Checked = True Then
                .data(.actrow, 43) = "Ja"
            Else
                .data(.actrow, 43) = "Nein"
            End If
            '
            ' => text aus der überfläche
            '
            .data(.actrow, 44) = rtfPenalties.Text
            .data(.actrow, 45) = rtfInjuries.Text
            .data(.actrow, 46) = rtfRemarks.Text
            '
            ' => rest
            '
            ShowSave(False)
            ' Persists the whole events table, not only this row, so any other pending changes in
            ' MyXML(20) are written as well.
            WriteXML(20)
        End With
    End Sub

    Private Sub chkTrackOK_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTrackOK.CheckedChanged
        ShowSave(True)
        chkTrackOK.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub chkPersonalPlan_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPersonalPlan.CheckedChanged
        ShowSave(True)
        chkPersonalPlan.BackColor = System.Drawing.Color.AntiqueWhite

    End Sub

    Private Sub chkRegistrationList_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRegistrationList.CheckedChanged
        ShowSave(True)
        chkRegistrationList.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub chkResultList_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkResultList.CheckedChanged
        ShowSave(True)
        chkResultList.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    ''' <summary>
    ''' The rich text boxes mark the edit on their tab page instead of on the box itself.
    ''' </summary>
    Private Sub rtfRemarks_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtfRemarks.TextChanged
        ShowSave(True)
        tabPageRemarks.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub rtfInjuries_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtfInjuries.TextChanged
        ShowSave(True)
        tabPageInjuries.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    Private Sub rtfPenalties_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtfPenalties.TextChanged
        ShowSave(True)
        tabPagePenalties.BackColor = System.Drawing.Color.AntiqueWhite
    End Sub

    ''' <summary>
    ''' The page buffer is cleared and then refilled by CreatePrintPages before the report object
    ''' and dialog are built. Any runtime error from here on jumps to ErrPrint, where it is logged
    ''' and reported.
    ''' </summary>
    Private Sub PrintList()
        '
        ' => Listview (!) drucken
        '
        On Error GoTo ErrPrint

        '
        ' => druckbuffer loeschen
        '
        ClearPrintBuffer()

        '
        ' => create print pages (if any)
        '
        CreatePrintPages()

        '
        ' => add new report page
        '
        Dim cTitle As String = "Hier kommt die Überschrift" & vbNewLine & "_______"
        ' Starts as Nothing, and the printer chosen in frmPRINTSTART is read back from
        ' .PrinterName after the dialog closes.
        Dim cSource As String = Nothing
        Dim objReport As New clsListviewPrint(ListView1, cTitle)
        Dim pr As New frmPRINTSTART
        With pr
            '
            ' => parameter übergeben
            ' 
            .FormularName = "Drucken Listview"
            .PrinterName = cSource
            .Copies = 1
            .ShowDialog()
            ' When the dialog is cancelled, it is disposed and nothing is printed. The buffer that
            ' was prepared above is kept.
            If pr.Cancel Then
                .Dispose()
                Return
            End If
            ' Lets the closed dialog finish repainting before the print job starts.
            Application.DoEvents()
            '
            ' => parameter setzen
            '
            objReport.Copies = .Copies
            objReport.Preview = .Preview
            objReport.PrinterName = .PrinterName
            ' Orientation and centering come from controls on this form (rbtQuer, chkAlign), not
            ' from the dialog.
            objReport.Landscape = rbtQuer.Checked
            objReport.ListviewAlignCenter = chkAlign.Checked
            objReport.Print(Nothing)
            .Dispose()
        End With
        Application.DoEvents()
        Exit Sub
ErrPrint:
        LogError(Err, formname, "PrintList")
        MsgBox("Error while printing", MsgBoxStyle.Exclamation, "Error")
    End Sub

    ''' <summary>
    ''' Sets the shared print globals that the format module reads: mode, title, empty footers,
    ''' limit and index. The values are taken as they stand. Exceptions are caught here, so
    ''' PrintList still goes on to the dialog if page creation fails.
    ''' </summary>
    Private Sub CreatePrintPages()
        Try
            '
            ' => set print mode
            '
            pri_mode = 43 ' in modFormatPrint.vb
            '
            ' => page title
            '
            pri_title = "RENNBERICHT"
            pri_footlineFixedBold = ""
            pri_footlineFixed = ""
            '
            ' => print limit
            '
            pri_limit = -1
            pri_idx = 0
            '
            Dim pagetitle As String = ""

            Dim actrunning As Integer = 35

            '
            ' => globals
            '
            rr_title = "RENNBERICHT " & Year(Now())
            ' Everything is read from the controls, so unsaved on-screen edits are printed even
            ' though the XML still holds the old values.
            rr_event = lblTitle.Text
            rr_organisation = lblOrganisation.Text
            rr_location = lblLocation.Text
            rr_racedirector = lblRaceDirector.Text
            rr_date = lblDate.Text
            rr_medsupport = txtMedicalPersonal.Text
            rr_track = lblTrack.Text
            rr_raceno = lblOeRVNo.Text
            rr_chief = lblChief.Text
            rr_assistant = lblAssist.Text
            rr_remarks = rtfRemarks.Text
            rr_injuries = rtfInjuries.Text
            rr_penalties = rtfPenalties.Text
            If chkPersonalPlan.Checked Then
                rr_personalplan = True
            Else
                rr_personalplan = False
            End If
            If chkRegistrationList.Checked Then
                rr_registrationlist = True
            Else
                rr_registrationlist = False
            End If
            If chkResultList.Checked Then
                rr_resultlist = True
            Else
                rr_resultlist = False
            End If
            rr_numofficials = lblNumOfficials.Text
            rr_timestart = txtTimeStart.Text
            rr_timeend = txtTimeEnd.Text
            rr_timeceremony = txtTimeCeremony.Text
            ' The single track flag selects a pair of texts. Unchecked prints a defect marker and
            ' points the reader to the remarks.
            If chkTrackOK.Checked Then
                rr_trackok = "OK"
                rr_trackinfo = "Keine Mängel festgestellt"
            Else
                rr_trackok = "Mängel"
                rr_trackinfo = "Weitere Details unter Verbesserungen/Anmerkungen !"
            End If
            rr_forgotlics = txtLicences.Text

            ' get raceclass array
            CleanClassArrays()
            ' get all riders
            FillClassArrays()
            ' get num of riders
            FillNumOfRiders()
            ' make xml reduction per selected raceclasses
            FindRidersSummary()

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Printing always rebuilds the pages from the current screen values through PrintList.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '
        ' =>  drucken
        '
        PrintList()
    End Sub

End Class
