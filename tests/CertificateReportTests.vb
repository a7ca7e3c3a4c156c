' Race certificates, the race report, licence/open classes and the registration simulation,
' each run through the forms on data entered through the program (tests/Scenario.vb).
Imports System.Xml.Linq

''' <summary>
''' Each test starts the program itself through Program.Start or RaceScenario.BuildRace and then
''' enters its data through the Scenario helpers, so the event, classes and riders a test checks are
''' those it entered.
''' </summary>
Public Class CertificateReportTests

    ''' <summary>Two licence classes, an open class, three riders, the event, four registrations.</summary>
    Private Function EnterEvent() As String
        ' The two licence classes share the age span 9-10 and differ only by the female flag. The
        ' open class spans ages 0 to 99, so any rider can also be registered in it.
        Scenario.NewClass("Boys 9-10", 9, 10)
        Scenario.NewClass("Girls 9-10", 9, 10, female:=True)
        Scenario.NewClass("Open F4", 0, 99, type:=Scenario.ClassType.Open)
        ' All three riders are born ten years before the current year, so they fall into the 9-10
        ' classes whatever year the test runs in.
        Scenario.NewRider("Huber", "Max", "11", Now.Year - 10)
        Scenario.NewRider("Berger", "Lena", "12", Now.Year - 10, female:=True)
        Scenario.NewRider("Gruber", "Paul", "13", Now.Year - 10)
        Dim stem = Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien", location:="Wien")
        Scenario.Register("Huber", "Boys 9-10")
        Scenario.Register("Berger", "Girls 9-10")
        ' This rider is registered in two classes, so the event holds four registrations from
        ' three riders; the race report totals count registrations, not riders.
        Scenario.Register("Gruber", "Boys 9-10", "Open F4")
        Return stem
    End Function

    Private Function EventsXml() As String
        Return File.ReadAllText(Program.WorkFile("Database\events.xml"))
    End Function

    <Fact>
    Public Sub RaceReportShowsEditsSavesAndPrintsTheEvent()
        Program.Start()
        EnterEvent()
        Dim rr = BMX_Race.My.MyProject.Forms.frmRACEREPORT
        Ui.Run(Sub()
                   rr.Show()
                   Assert.Equal("Testrennen", rr.lblTitle.Text)
                   Assert.Equal("BMX Club Wien", rr.lblOrganisation.Text)
                   Assert.Equal("Wien", rr.lblLocation.Text)
                   rr.txtMedicalPersonal.Text = "Rotes Kreuz"
                   rr.txtTimeStart.Text = "09:00"
                   rr.txtTimeEnd.Text = "17:30"
                   rr.txtLicences.Text = "20"
                   rr.chkTrackOK.Checked = True
                   rr.chkResultList.Checked = True
                   rr.rtfInjuries.Text = "Keine"
                   Assert.True(rr.btnSave.Visible)
                   rr.btnSave.PerformClick()
                   Assert.False(rr.btnSave.Visible)
               End Sub)
        Dim xml = EventsXml()
        ' The saved attributes come in the form's field order. The two ticked boxes are stored as
        ' "Ja", the boxes left unticked as "Nein", and the fields left untouched (TimeCeremony,
        ' Penalties) as empty strings.
        Assert.Contains("Medical=""Rotes Kreuz"" TimeStart=""09:00"" TimeEnd=""17:30"" TimeCeremony="""" ForgottenLics=""20"" TrackOK=""Ja"" PersonalPlan=""Nein"" RegistrationList=""Nein"" ResultList=""Ja"" Penalties="""" Injuries=""Keine""", xml)

        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() rr.btnPrint.PerformClick())
        ' Each printed line has its runs of blanks squeezed to one, so the report's column padding
        ' does not matter when whole lines are compared.
        Dim lines = text.Split({vbLf}, StringSplitOptions.None).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToList()
        Assert.Contains("Veranstaltung: Testrennen", lines)
        Assert.Contains("Sanitätsdienst: Rotes Kreuz", lines)
        Assert.Contains("Bahnbesichtigung: OK - Keine Mängel festgestellt", lines)
        Assert.Contains("Ergebnisliste liegt bei: Ja", lines)
        ' Four entries in total, three without the open class (two boys, one girl) and one in the
        ' open class; the counts add up to the four registrations made in EnterEvent.
        Assert.Contains("Fahrer gesamt: 4", lines)
        Assert.Contains("Fahrer ohne Open: 3", lines)
        Assert.Contains("Fahrer Open: 1", lines)
        ' A class row reads name, age span and number of entries. The open class, created with
        ' ages 0 and 99, is expected to print as "-99".
        Assert.Contains("Boys 9-10 9-10 2", lines)
        Assert.Contains("Girls 9-10 9-10 1", lines)
        Assert.Contains("Open F4 -99 1", lines)
    End Sub

    <Fact>
    Public Sub RaceReportNeedsAnEventAndNewDropsUnsavedEdits()
        Program.Start()
        ' No event has been entered yet, so the race report is shown with nothing selected.
        Ui.Run(Sub() BMX_Race.My.MyProject.Forms.frmRACEREPORT.Show())
        Ui.Run(Sub()
                   ' Pumping lets the form's load run. It must warn that an event is needed and
                   ' then leave no report form open.
                   Ui.Pump()
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Bitte zuerst eine Veranstaltung auswählen !"))
                   Assert.Null(Ui.OpenForm(Of BMX_Race.frmRACEREPORT)())
               End Sub)

        Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien")
        Ui.Run(Sub()
                   Dim rr = BMX_Race.My.MyProject.Forms.frmRACEREPORT
                   rr.Show()
                   rr.txtMedicalPersonal.Text = "Rotes Kreuz"
                   ' btnNew empties the typed field before anything was saved, so the events file
                   ' must never receive the unsaved value.
                   rr.btnNew.PerformClick()
                   Assert.Equal("", rr.txtMedicalPersonal.Text)
               End Sub)
        Assert.DoesNotContain("Rotes Kreuz", EventsXml())
    End Sub

    <Fact>
    Public Sub OpenClassesSwitchThePerEventFilesToTheirOTwins()
        Dim main = Program.Start()
        Dim stem = Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien")
        Ui.Run(Sub()
                   ' With the open classes option chosen, the certificate layout is saved to the
                   ' event's OCERT file. With the licence classes option chosen, the next layout
                   ' goes to the CERT file, so each file keeps only its own text.
                   main.rbtOpenClasses.PerformClick()
                   Dim cert = BMX_Race.My.MyProject.Forms.frmRaceCertificates2
                   cert.Show()
                   cert.txtInfo1.Text = "Open Cup"
                   cert.btnSave.PerformClick()
                   ' The form is closed through its exit button before the class option changes,
                   ' so the next Show builds a new certificates form under the other option.
                   Scenario.CloseForm(cert, cert.btnExit)
                   main.rbtLicenseClasses.PerformClick()
                   cert = BMX_Race.My.MyProject.Forms.frmRaceCertificates2
                   cert.Show()
                   cert.txtInfo1.Text = "Landesmeisterschaft"
                   cert.btnSave.PerformClick()
                   Scenario.CloseForm(cert, cert.btnExit)
               End Sub)
        Assert.Contains("Open Cup", File.ReadAllText(Program.WorkFile("Database\" & stem & "OCERT.xml")))
        Assert.Contains("Landesmeisterschaft", File.ReadAllText(Program.WorkFile("Database\" & stem & "CERT.xml")))
    End Sub

    <Fact>
    Public Sub SimulationFillsTheRegistrationFromTheAddressBook()
        Dim main = Program.Start()
        Scenario.NewRider("Huber", "Max", "11", Now.Year - 10)
        Scenario.NewRider("Berger", "Lena", "12", Now.Year - 11, female:=True)
        Dim stem = Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien")
        Ui.Run(Sub()
                   ' The button is hidden in the shipped window; the developer shows it to run the simulation.
                   main.Button1.Visible = True
                   ' The simulation fills the registration of the selected event from the two
                   ' riders in the address book.
                   main.Button1.PerformClick()
               End Sub)
        Dim reg = XDocument.Load(Program.WorkFile("Database\" & stem & "REG.xml")).Root.Elements("Entry").ToList()
        ' Only two riders exist, yet 64 entries are expected. The first two entries are those
        ' riders in address book order: start number 12 is the second, and its AgeGroup is its
        ' birth year.
        Assert.Equal(64, reg.Count)
        Assert.Equal("HUBER", reg(0).@Lastname)
        Assert.Equal("12", reg(1).@StartNo)
        Assert.Equal(CStr(Now.Year - 11), reg(1).@AgeGroup)
        ' Every simulated entry is in the open class Open F4 and not in class 1.
        Assert.True(reg.All(Function(r) r.@Class4 = "Open F4" And r.@DoClass4 = "Ja" And r.@DoClass1 = "Nein"))
    End Sub

    ''' <summary>The last name of the rider on that place of the A final, from the race file.</summary>
    Private Function FinalName(ByVal place As Integer) As String
        ' Single throws unless exactly one rider of the race file holds that place in the A final.
        Return RaceScenario.RaceEventRows("RACE.xml").Single(Function(r) r.@F1APlc = CStr(place)).@Lastname
    End Function

    ''' <summary>Certificate fields on their own heights (mm), so the PDF text reads field by field.</summary>
    Private Sub TypeLayout(ByVal f As Form)
        ' The heights 30, 60, 120 and 160 put the info text, place, name and class on separate
        ' lines of the printed output, in that order.
        Ui.Ctl(Of TextBox)(f, "txtInfo1").Text = "Race Cup 2024"
        Ui.Ctl(Of TextBox)(f, "txtInfo1Top").Text = "30"
        Ui.Ctl(Of TextBox)(f, "txtPlaceTop").Text = "60"
        Ui.Ctl(Of TextBox)(f, "txtNameTop").Text = "120"
        Ui.Ctl(Of TextBox)(f, "txtClassTop").Text = "160"
        Ui.Ctl(Of CheckBox)(f, "chkWithPoint").Checked = True
    End Sub

    Private Function Squeezed(ByVal text As String) As String
        ' The text is split on blanks, line feeds, carriage returns and form feeds (ChrW(12)) and
        ' joined with single blanks, so several printed certificates read as one line.
        Return String.Join(" ", text.Split({" "c, vbLf(0), vbCr(0), ChrW(12)}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    <Fact>
    Public Sub CertificatesFromTheResultListLayoutSavedSingleAndBatchPrinted()
        RaceScenario.BuildRace(RaceScenario.RaceStep.Finals)
        Dim cert As BMX_Race.frmRaceCertificates2 = Nothing
        Ui.Run(Sub()
                   Dim v2 = BMX_Race.My.MyProject.Forms.frmResultsV2
                   v2.Show()
                   ' The certificate button closes the result list (it must be disposed) and opens
                   ' the certificates form.
                   v2.btnRaceCertificates.PerformClick()
                   cert = Ui.OpenForm(Of BMX_Race.frmRaceCertificates2)()
                   Assert.True(v2.IsDisposed)
                   ' Only one class raced, so slot 1 carries it and slot 2 shows the "..."
                   ' placeholder.
                   Assert.Equal("Boys 14", cert.CheckBox1.Text)
                   Assert.Equal("...", cert.CheckBox2.Text)
                   Assert.Equal("Arial", cert.cboNameFont.Text)
                   Assert.Equal("72", cert.cboPlaceFontSize.Text)
                   TypeLayout(cert)
                   cert.btnSave.PerformClick()
                   Scenario.CloseForm(cert, cert.btnExit)
               End Sub)
        Dim layout = RaceScenario.RaceEventRows("CERT.xml")
        ' The saved layout has nine rows. Row 3 is the info text with font Arial, size 32, top 30,
        ' not centred and with point. Row 0 holds the name field, whose top is the 120 typed in
        ' TypeLayout.
        Assert.Equal(9, layout.Count)
        Assert.Equal({"Race Cup 2024", "Arial", "32", "30", "0", "Ja"}, {layout(3).@Text, layout(3).@Font, layout(3).@FontSize, layout(3).@Top, layout(3).@Center, layout(3).@WithPoint})
        Assert.Equal("120", layout(0).@Top)

        ' Opened again, the layout is read back; the batch prints places 2 and 3 of the class.
        Ui.Run(Sub()
                   ' The certificates form is created anew here, so the asserted values can only
                   ' come from the saved CERT layout.
                   cert = BMX_Race.My.MyProject.Forms.frmRaceCertificates2
                   cert.Show()
                   Assert.Equal("Race Cup 2024", cert.txtInfo1.Text)
                   Assert.Equal("60", cert.txtPlaceTop.Text)
                   Assert.True(cert.chkWithPoint.Checked)
                   ' Ticking CheckBox0 also ticks the single used class slot.
                   cert.CheckBox0.Checked = True
                   Assert.True(cert.CheckBox1.Checked)
                   ' From 2 to 3 selects places 2 and 3 of the class for the batch.
                   cert.txtPrintFrom.Text = "2"
                   cert.txtPrintTo.Text = "3"
               End Sub)
        Printer.AnswerPrintDialog()
        Dim batch = Squeezed(Printer.PrintedText(Sub() cert.btnPrintPatch.PerformClick()))
        ' Each certificate prints the info text, the place with a point, the last name before the
        ' first name, and the class.
        Assert.Equal("Race Cup 2024 2. " & FinalName(2) & " Tom Boys 14 Race Cup 2024 3. " & FinalName(3) & " Tom Boys 14", batch)

        Ui.Run(Sub()
                   ' The single print uses the typed name, class and place, not the result list.
                   cert.txtName.Text = "Max Muster"
                   cert.txtClass.Text = "Girls 12"
                   cert.txtPlace.Text = "4"
               End Sub)
        Printer.AnswerPrintDialog()
        Assert.Equal("Race Cup 2024 4. Max Muster Girls 12", Squeezed(Printer.PrintedText(Sub() cert.btnPrintSingle.PerformClick())))
    End Sub

    <Fact>
    Public Sub EmergencyCertificatesFromResXmlLayoutSavedAndBatchPrinted()
        RaceScenario.BuildRace(RaceScenario.RaceStep.Finals)
        Dim cert As BMX_Race.frmRACECERTIFICATES = Nothing
        Ui.Run(Sub()
                   ' The results form is shown and left through its exit button before the
                   ' emergency certificates form opens on the same race.
                   Dim r = BMX_Race.My.MyProject.Forms.frmRESULTS
                   r.Show()
                   Scenario.CloseForm(r, r.btnExit)
                   cert = BMX_Race.My.MyProject.Forms.frmRACECERTIFICATES
                   cert.Show()
                   Assert.Equal("Boys 14", cert.CheckBox1.Text)
                   ' This form shows ".." in an unused slot, where frmRaceCertificates2 shows
                   ' "...".
                   Assert.Equal("..", cert.CheckBox2.Text)
                   TypeLayout(cert)
                   cert.btnSave.PerformClick()
                   cert.CheckBox1.Checked = True
                   ' Only the upper bound is set, so the batch starts at place 1 and prints places
                   ' 1 and 2.
                   cert.txtPrintTo.Text = "2"
               End Sub)
        Dim layout = RaceScenario.RaceEventRows("CERT.xml")
        ' The emergency layout has five rows against the nine of frmRaceCertificates2, and only
        ' text, top and with-point are checked here.
        Assert.Equal(5, layout.Count)
        Assert.Equal({"Race Cup 2024", "30", "Ja"}, {layout(3).@Text, layout(3).@Top, layout(3).@WithPoint})

        Printer.AnswerPrintDialog()
        Dim batch = Squeezed(Printer.PrintedText(Sub() cert.btnPrintPatch.PerformClick()))
        ' Unlike the V2 form, this form prints the first name before the last name.
        Assert.Equal("Race Cup 2024 1. Tom " & FinalName(1) & " Boys 14 Race Cup 2024 2. Tom " & FinalName(2) & " Boys 14", batch)
    End Sub

    <Fact>
    Public Sub CertificatesBeforeAnyResultList()
        Program.Start()
        Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien")
        Ui.Run(Sub()
                   Dim cert = BMX_Race.My.MyProject.Forms.frmRaceCertificates2
                   cert.Show()
                   ' Without a result list the V2 form warns and marks its first class slot with
                   ' "?".
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Bitte zuerst eine Ergebnisliste erstellen !"))
                   Assert.Equal("?", cert.CheckBox1.Text)
                   Scenario.CloseForm(cert, cert.btnExit)

                   Dim emergency = BMX_Race.My.MyProject.Forms.frmRACECERTIFICATES
                   emergency.Show()
                   ' The emergency form reports read error 41 instead. Ticking CheckBox0 then
                   ' leaves its placeholder slot unticked, so no class is chosen.
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Error while reading xml file (41)"))
                   Assert.Equal("..", emergency.CheckBox1.Text)
                   emergency.CheckBox0.Checked = True
                   Assert.False(emergency.CheckBox1.Checked)
               End Sub)
        Printer.AnswerPrintDialog()
        ' No class is ticked, so the batch print is expected to produce no text at all.
        Assert.Equal("", Printer.PrintedText(Sub() BMX_Race.My.MyProject.Forms.frmRACECERTIFICATES.btnPrintPatch.PerformClick(), 0))
    End Sub

End Class
