' Race certificates, the race report, licence/open classes and the registration simulation,
' each run through the forms on data entered through the program (tests/Scenario.vb).
Public Class CertificateReportTests

    ''' <summary>Two licence classes, an open class, three riders, the event, four registrations.</summary>
    Private Function EnterEvent() As String
        Scenario.NewClass("Boys 9-10", 9, 10)
        Scenario.NewClass("Girls 9-10", 9, 10, female:=True)
        Scenario.NewClass("Open F4", 0, 99, type:=Scenario.ClassType.Open)
        Scenario.NewRider("Huber", "Max", "11", Now.Year - 10)
        Scenario.NewRider("Berger", "Lena", "12", Now.Year - 10, female:=True)
        Scenario.NewRider("Gruber", "Paul", "13", Now.Year - 10)
        Dim stem = Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien", location:="Wien")
        Scenario.Register("Huber", "Boys 9-10")
        Scenario.Register("Berger", "Girls 9-10")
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
        Assert.Contains("Medical=""Rotes Kreuz"" TimeStart=""09:00"" TimeEnd=""17:30"" TimeCeremony="""" ForgottenLics=""20"" TrackOK=""Ja"" PersonalPlan=""Nein"" RegistrationList=""Nein"" ResultList=""Ja"" Penalties="""" Injuries=""Keine""", xml)

        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() rr.btnPrint.PerformClick())
        Dim lines = text.Split({vbLf}, StringSplitOptions.None).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToList()
        Assert.Contains("Veranstaltung: Testrennen", lines)
        Assert.Contains("Sanitätsdienst: Rotes Kreuz", lines)
        Assert.Contains("Bahnbesichtigung: OK - Keine Mängel festgestellt", lines)
        Assert.Contains("Ergebnisliste liegt bei: Ja", lines)
        Assert.Contains("Fahrer gesamt: 4", lines)
        Assert.Contains("Fahrer ohne Open: 3", lines)
        Assert.Contains("Fahrer Open: 1", lines)
        Assert.Contains("Boys 9-10 9-10 2", lines)
        Assert.Contains("Girls 9-10 9-10 1", lines)
        Assert.Contains("Open F4 -99 1", lines)
    End Sub

    <Fact>
    Public Sub RaceReportNeedsAnEventAndNewDropsUnsavedEdits()
        Program.Start()
        Ui.Run(Sub() BMX_Race.My.MyProject.Forms.frmRACEREPORT.Show())
        Ui.Run(Sub()
                   Ui.Pump()
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Bitte zuerst eine Veranstaltung auswählen !"))
                   Assert.Null(Ui.OpenForm(Of BMX_Race.frmRACEREPORT)())
               End Sub)

        Scenario.NewEvent("12.05.2024", "Testrennen", "BMX Club Wien")
        Ui.Run(Sub()
                   Dim rr = BMX_Race.My.MyProject.Forms.frmRACEREPORT
                   rr.Show()
                   rr.txtMedicalPersonal.Text = "Rotes Kreuz"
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
                   main.rbtOpenClasses.PerformClick()
                   Dim cert = BMX_Race.My.MyProject.Forms.frmRaceCertificates2
                   cert.Show()
                   cert.txtInfo1.Text = "Open Cup"
                   cert.btnSave.PerformClick()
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
                   main.Button1.PerformClick()
               End Sub)
        Dim reg = XDocument.Load(Program.WorkFile("Database\" & stem & "REG.xml")).Root.Elements("Entry").ToList()
        Assert.Equal(64, reg.Count)
        Assert.Equal("HUBER", reg(0).@Lastname)
        Assert.Equal("12", reg(1).@StartNo)
        Assert.Equal(CStr(Now.Year - 11), reg(1).@AgeGroup)
        Assert.True(reg.All(Function(r) r.@Class4 = "Open F4" And r.@DoClass4 = "Ja" And r.@DoClass1 = "Nein"))
    End Sub

End Class
