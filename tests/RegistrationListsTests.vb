' The lists made from a registration: registration lists (frmRESTARTERLISTS), double plates
' (frmREDOUBLEPLATES), the personal plan (frmREPERSONALPLAN) and invoices (frmREINVOICE), each
' reached as the program joins them and fed with data entered through the program.
Public Class RegistrationListsTests

    ''' <summary>
    ''' Each read goes through the project's default form instance, so the helpers that show the
    ''' registration and press its buttons all act on one and the same frmRERIDERS object.
    ''' </summary>
    Private Shared ReadOnly Property Registration As frmRERIDERS
        Get
            Return BMX_Race.My.MyProject.Forms.frmRERIDERS
        End Get
    End Property

    ''' <summary>
    ''' Two classes, three riders (two of them sharing plate 12) registered for a selected event:
    ''' MEIER in Boys and Open, HUBER in Open, KERN in Boys.
    ''' </summary>
    Private Shared Sub RegisteredRace()
        ' Birth years are counted back from the current year, so the riders stay 12 and 11 years
        ' old whenever the tests run: inside both class ranges, 11-12 and 11-16.
        Program.Start()
        ' The start fees 12 and 8 come back on the invoices: a rider in both classes is offered as
        ' 12.00 ; 8.00 and billed 20.00 in all.
        Scenario.NewClass("Boys 11-12", 11, 12, startFee:="12")
        Scenario.NewClass("Open 11-16", 11, 16, Scenario.ClassType.Open, startFee:="8")
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12, club:="BMX Club Wien")
        Scenario.NewRider("Huber", "Anna", "7", Now.Year - 11, female:=True, club:="Radclub Linz")
        ' Plate 12 a second time gives Boys 11-12 a double plate pair; stepUp 1 shows up as +1
        ' after the birth year in the printed list and as 1 in the CSV step-up column.
        Scenario.NewRider("Kern", "Paul", "12", Now.Year - 11, club:="BMX Club Wien", stepUp:=1)
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        ' Registered in two classes, this rider has two class entries, so every list below shows
        ' him once under each class.
        Scenario.Register("Meier", "Boys 11-12", "Open 11-16")
        Scenario.Register("Huber", "Open 11-16")
        Scenario.Register("Kern", "Boys 11-12")
    End Sub

    ''' <summary>Opens the registration lists from the riders registration.</summary>
    Private Shared Function OpenRegistrationLists() As frmRESTARTERLISTS
        ' Filled inside the Ui.Run callback and returned after it, because the lambda itself
        ' returns nothing.
        Dim lists As frmRESTARTERLISTS = Nothing
        Ui.Run(Sub()
                   Registration.Show()
                   ' Reached by the registration's own button, not by a menu entry; Ui.OpenForm
                   ' then finds the open instance.
                   Registration.btnCreateStarterLists.PerformClick()
                   lists = Ui.OpenForm(Of frmRESTARTERLISTS)()
               End Sub)
        Return lists
    End Function

    ' ---------------------------------------------------------------------------------------
    ' Registration lists
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub RegistrationListPrintsEachClassWithItsCounts()
        RegisteredRace()
        Dim lists = OpenRegistrationLists()
        ' [\s\S]* also spans line breaks, so this checks the order: each class heading followed by
        ' its riders in registration order, Boys before Open.
        Ui.Run(Sub() Assert.Matches("Boys 11-12[\s\S]*MEIER Max[\s\S]*KERN Paul[\s\S]*Open 11-16[\s\S]*MEIER Max[\s\S]*HUBER Anna", lists.rtfPreView.Text))
        ' The answer is queued before the click, because the print dialog opens while the print
        ' button's click is running.
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() lists.btnPrint.PerformClick())
        Assert.Contains("REGISTRATION LIST / NENNLISTE", text)
        Assert.Contains("Spring Cup", text)
        Assert.Matches("12\s+MEIER Max\s+" & (Now.Year - 12) & "\s+GER\s+BMX Club Wien", text)
        Assert.Matches("12\s+KERN Paul\s+" & (Now.Year - 11) & "\+1\s+GER\s+BMX Club Wien", text)
        ' The F before the birth year marks the female rider; \s* lets it touch the year.
        Assert.Matches("7\s+HUBER Anna\s+F\s*" & (Now.Year - 11) & "\s+GER\s+Radclub Linz", text)
        ' Two per kind: the two Boys riders under licence/amateurs, the two Open riders under open
        ' classes. The two-class rider counts once in each.
        Assert.Contains("Fahrer pro Klasse (Lizenz/Amateure): 2", text)
        Assert.Contains("Fahrer pro Klasse (Open Klassen): 2", text)
        Assert.Contains("Fahrer am Start(Lizenz/Amateure): 2", text)
        Assert.Contains("Fahrer am Start(Open Klassen): 2", text)
    End Sub

    ''' <summary>
    ''' Started again on the saved files and the event picked, the menu entry's registration list
    ''' finds the event's race classes.
    ''' </summary>
    <Fact>
    Public Sub RegistrationListFromTheMenuAfterARestartListsTheRiders()
        RegisteredRace()
        ' A restart reloads everything from the saved files, so the list below can only come from
        ' what the registration wrote.
        Program.Restart()
        Scenario.PickEvent("Spring Cup")
        Ui.Run(Sub()
                   Ui.ClickMenu("RegistrationListToolStripMenuItem")
                   Assert.Matches("Boys 11-12[\s\S]*MEIER Max[\s\S]*KERN Paul[\s\S]*Open 11-16[\s\S]*HUBER Anna", Ui.OpenForm(Of frmRESTARTERLISTS)().rtfPreView.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationListIsExportedToCsvOnceAlsoAfterPrinting()
        RegisteredRace()
        Dim lists = OpenRegistrationLists()
        Printer.AnswerPrintDialog()
        ' The export follows a print, so both checks below see the form as it is after printing.
        Printer.PrintedText(Sub() lists.btnPrint.PerformClick())
        Ui.Run(Sub()
                   ' the preview shows each class entry once, also after printing
                   Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(lists.rtfPreView.Text, "MEIER Max").Count)
                   lists.btnExport.PerformClick()
               End Sub)
        ' The file name is the event date in year-month-day order plus REG.csv; blank lines are
        ' dropped before comparing.
        Dim lines = File.ReadAllLines(Program.WorkFile("Export\20250614REG.csv")).Where(Function(l) l <> "").ToArray()
        ' One line per class entry in list order. The fields are plate, last name, first name, a
        ' two-character gender field (blank or F), birth year, step-up (empty or 1), nation, club
        ' and a trailing separator.
        Assert.Equal({"12;MEIER;Max;  ;" & (Now.Year - 12) & ";;GER;BMX Club Wien;",
                      "12;KERN;Paul;  ;" & (Now.Year - 11) & ";1;GER;BMX Club Wien;",
                      "12;MEIER;Max;  ;" & (Now.Year - 12) & ";;GER;BMX Club Wien;",
                      "7;HUBER;Anna; F;" & (Now.Year - 11) & ";;GER;Radclub Linz;"}, lines)
        ' Dialogs.Messages holds the texts of the message boxes shown during the test.
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde erfolgreich exportiert"))
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Double plates
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub DoublePlatesListsTheRidersOfAClassSharingAPlate()
        RegisteredRace()
        Dim lists = OpenRegistrationLists()
        Dim check As frmREDOUBLEPLATES = Nothing
        Ui.Run(Sub()
                   lists.btnCheckPlates.PerformClick()
                   check = Ui.OpenForm(Of frmREDOUBLEPLATES)()
                   ' Opening the check closes the registration lists, so no instance of that form
                   ' is left open.
                   Assert.Null(Ui.OpenForm(Of frmRESTARTERLISTS)())
                   ' Anchored at both ends, so the preview holds only the Boys pair on plate 12
                   ' and an OK line for Open, whose plates 12 and 7 differ. Last and first name
                   ' are two spaces apart here.
                   Assert.Matches("^Boys 11-12\s+12\s+MEIER  Max\s+GER\s+12\s+KERN  Paul\s+GER\s+Open 11-16 - OK\s*$", check.rtfPreView.Text)
               End Sub)
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() check.btnPrint.PerformClick())
        Assert.Contains("CHECK: DOPPELTE STARTNUMMERN / DOUBLE PLATE NUMBERS", text)
        Assert.Matches("12\s+MEIER\s+Max\s+GER", text)
        Assert.Matches("12\s+KERN\s+Paul\s+GER", text)
        Assert.Contains("Open 11-16 - OK", text)
    End Sub

    <Fact>
    Public Sub DoublePlatesListsEveryPairOfAClass()
        RegisteredRace()
        ' Two more Open riders, each sharing a plate already used in Open (7 and 12). Open then
        ' has two pairs, and all four riders must be listed.
        Scenario.NewRider("Berg", "Lena", "7", Now.Year - 13, female:=True, club:="Radclub Linz")
        Scenario.NewRider("Lang", "Tim", "12", Now.Year - 14, club:="Radclub Linz")
        Scenario.Register("Berg", "Open 11-16")
        Scenario.Register("Lang", "Open 11-16")
        Dim lists = OpenRegistrationLists()
        Ui.Run(Sub()
                   lists.btnCheckPlates.PerformClick()
                   Dim text = Ui.OpenForm(Of frmREDOUBLEPLATES)().rtfPreView.Text
                   For Each rider In {"MEIER  Max", "LANG  Tim", "HUBER  Anna", "BERG  Lena"}
                       Assert.Contains(rider, text)
                   Next
               End Sub)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Personal plan
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub PersonalPlanPrintsTheOfficialsOfTheEvent()
        ' Only officials and an event are needed. No classes or riders are entered.
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans", licenceType:="BMX-Rennleiter")
        Scenario.NewOfficial("Berger", "Eva", licenceType:="BMX-Kommissär")
        Scenario.NewOfficial("Kern", "Ida", licenceType:="Chief Commissaire")
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien", location:="Wien")
        ' the officials are set in the event and the event is picked again
        Ui.Run(Sub()
                   Dim ev = BMX_Race.My.MyProject.Forms.frmREEVENTS
                   ev.Show()
                   ' A double-click on the first row loads the event into the edit boxes; the
                   ' second one after Save picks the saved event again, and the personal plan is
                   ' read from that event.
                   Scenario.DoubleClickRow(ev.dgvData, 0)
                   ev.ComboBox3.SelectedItem = "HUBER Hans"    ' race director
                   ev.ComboBox4.SelectedItem = "BERGER Eva"    ' starter
                   ev.ComboBox17.SelectedItem = "KERN Ida"     ' administration 1
                   ' The same official fills two slots; both must print with a mark.
                   ev.ComboBox16.SelectedItem = "KERN Ida"     ' reserve 2, the last licensed slot
                   ev.ComboBox21.Text = "Tom Speaker"          ' speaker
                   ev.ComboBox22.Text = "Uwe Reserve"          ' reserve speaker
                   ev.btnSave.PerformClick()
                   Scenario.DoubleClickRow(ev.dgvData, 0)
               End Sub)
        Dim plan As frmREPERSONALPLAN = BMX_Race.My.MyProject.Forms.frmREPERSONALPLAN
        Ui.Run(Sub()
                   plan.Show()
                   Assert.Equal({"Spring Cup", "Wien", "14.06.2025"}, {plan.lblTitle.Text, plan.lblLocation.Text, plan.lblDate.Text})
                   ' The DataGridView indexer takes the column first, then the row. Row 0 is the
                   ' race director, with the name in column 1 and the mark in column 3. Row 1 is
                   ' the starter, with the mark in column 2.
                   Assert.Equal("HUBER Hans", plan.dgvLicensedPersonal(1, 0).Value)
                   Assert.Equal("      X", plan.dgvLicensedPersonal(3, 0).Value)
                   Assert.Equal("      X", plan.dgvLicensedPersonal(2, 1).Value)
               End Sub)
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() plan.btnPrint.PerformClick())
        Assert.Contains("PERSONAL EINSATZ PLAN", text)
        Assert.Contains("Veranstaltung: Spring Cup", text)
        ' One X, under -RL-: the "---" of the race director's -KR- cell prints blank.
        Assert.Matches("Rennleiter:\s+HUBER Hans\s+X\r?\n", text)
        Assert.Matches("Starter:\s+BERGER Eva\s+X", text)
        Assert.Matches("Administrator 1:\s+KERN Ida\s+X", text)
        Assert.Matches("Ersatzpersonal 2:\s+KERN Ida\s+X", text)
        Assert.Matches("Sprecher:\s+Tom Speaker", text)
        Assert.Matches("Ersatzsprecher:\s+Uwe Reserve", text)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Invoices
    ' ---------------------------------------------------------------------------------------

    Private Shared Function OpenInvoices() As frmREINVOICE
        Dim invoice As frmREINVOICE = Nothing
        Ui.Run(Sub()
                   Registration.Show()
                   ' As with the lists, the invoices are opened by the registration's button and
                   ' looked up as the open instance.
                   Registration.btnGotoInvoices.PerformClick()
                   invoice = Ui.OpenForm(Of frmREINVOICE)()
               End Sub)
        Return invoice
    End Function

    Private Shared Function Boxes(ByVal group As GroupBox) As List(Of CheckBox)
        ' The first check box in each group's Controls collection is left out; the tests compare
        ' and index only the rest.
        Return group.Controls.OfType(Of CheckBox)().Skip(1).ToList()
    End Function

    <Fact>
    Public Sub InvoiceForTheChosenClubClassesAndRidersPrints()
        RegisteredRace()
        Dim invoice = OpenInvoices()
        Ui.Run(Sub()
                   Assert.Equal({"BMX Club Wien", "Radclub Linz"}, Boxes(invoice.grpClubs).Select(Function(c) c.Text))
                   ' A new invoice starts with all three fee kinds ticked.
                   Assert.True(invoice.chkAmateurs.Checked And invoice.chkLicence.Checked And invoice.chkOpen.Checked)
                   Boxes(invoice.grpClubs)(0).Checked = True
                   ' With amateurs unticked, licence and open fees remain, so each rider box shows
                   ' the club's fees per class: 12.00 ; 8.00 for the two-class rider, 12.00 for
                   ' the other one.
                   invoice.chkAmateurs.Checked = False
                   Assert.Equal({"MEIER Max   >  12.00 ; 8.00 ", "KERN Paul   >  12.00 "}, Boxes(invoice.grpRiders).Select(Function(c) c.Text))
                   ' Only the first rider is ticked, so the other one must not appear in the
                   ' print, and the total is 12.00 + 8.00 = 20.00.
                   Boxes(invoice.grpRiders)(0).Checked = True
                   invoice.rbtPayTransfer.Checked = True
               End Sub)
        ' The customer text is queued before the print click that asks for it.
        Scenario.AnswerInput("BMX Club Wien, Hauptstrasse 1")
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() invoice.btnPrint.PerformClick())
        Assert.Contains("RECHNUNG", text)
        Assert.Matches("Kunde:\s+BMX Club Wien, Hauptstrasse 1", text)
        Assert.Matches("Veranstaltung:\s+Spring Cup", text)
        Assert.Contains("Startgeld/Start fee: Lizenz & Openklassen", text)
        ' The leading 1 is the line number, followed by the two class fees and their sum.
        Assert.Matches("1 MEIER Max\s+12.00\s+8.00\s+20.00", text)
        Assert.DoesNotContain("KERN", text)
        Assert.Matches("Gesamt\s+20.00", text)
        Assert.Contains("per Bank", text)
    End Sub

    ''' <summary>
    ''' Started again on the saved files and the event picked, the menu entry's invoices list the
    ''' riders of the chosen club.
    ''' </summary>
    <Fact>
    Public Sub InvoiceFromTheMenuAfterARestartListsTheClubsRiders()
        RegisteredRace()
        Program.Restart()
        Scenario.PickEvent("Spring Cup")
        Ui.Run(Sub()
                   Ui.ClickMenu("RechnungToolStripMenuItem")
                   Dim invoice = Ui.OpenForm(Of frmREINVOICE)()
                   Boxes(invoice.grpClubs)(0).Checked = True
                   invoice.chkAmateurs.Checked = False
                   Assert.Equal({"MEIER Max   >  12.00 ; 8.00 ", "KERN Paul   >  12.00 "}, Boxes(invoice.grpRiders).Select(Function(c) c.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceListsTheRidersWithoutAClubUnderOneEntry()
        RegisteredRace()
        ' An empty club puts both new riders under a third entry, Kein Verein.
        Scenario.NewRider("Berg", "Lena", "31", Now.Year - 13, female:=True, club:="")
        Scenario.NewRider("Lang", "Tim", "32", Now.Year - 14, club:="")
        Scenario.Register("Berg", "Open 11-16")
        Scenario.Register("Lang", "Open 11-16")
        Dim invoice = OpenInvoices()
        Ui.Run(Sub()
                   Assert.Equal({"BMX Club Wien", "Radclub Linz", "Kein Verein"}, Boxes(invoice.grpClubs).Select(Function(c) c.Text))
                   Boxes(invoice.grpClubs)(2).Checked = True
                   ' Here the rider list is rebuilt by its own button after the club box is
                   ' ticked.
                   invoice.btnUpdateRiders.PerformClick()
                   ' Each box text is cut at '>' so that only the name is compared, not the fees.
                   Assert.Equal({"BERG Lena", "LANG Tim"}, Boxes(invoice.grpRiders).Select(Function(c) c.Text.Split(">"c)(0).Trim()))
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceCustomerPromptCancelledKeepsTheClub()
        RegisteredRace()
        Dim invoice = OpenInvoices()
        Ui.Run(Sub()
                   Boxes(invoice.grpClubs)(1).Checked = True
                   invoice.chkAmateurs.Checked = False
                   invoice.chkLicence.Checked = False
                   ' Only the second club, only open fees, all of its riders selected.
                   invoice.chkSelAllRiders.Checked = True
               End Sub)
        ' The match is on the exact type Form, so it only catches a plain prompt window, not one
        ' of the program's own form classes. Cancelling the customer prompt leaves the club name
        ' as customer.
        Dialogs.Expect(Function(f) f.GetType() Is GetType(Form) AndAlso Dialogs.PressButton(f, {"Cancel", "Abbrechen"}))
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() invoice.btnPrint.PerformClick())
        Assert.Matches("Kunde:\s+Radclub Linz", text)
        Assert.Contains("Startgeld/Start fee: Open Klassen", text)
        ' One Open entry at 8.00, so the line fee and the total are both 8.00.
        Assert.Matches("1 HUBER Anna\s+8.00\s+8.00", text)
        ' No payment button was chosen in this test, and the invoice prints as paid in cash.
        Assert.Contains("in Bar beglichen", text)
    End Sub

End Class
