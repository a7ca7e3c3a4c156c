' Registration: events (frmREEVENTS), riders registration (frmRERIDERS) and team managers
' (frmRETEAMMANAGERS), each driven through its form on data entered through the program.
Public Class RegistrationTests

    ''' <summary>
    ''' Gives the events form through the default instance that My.Forms keeps. Every test therefore
    ''' works on the same form the program's menus open, which the test that opens Veranstaltungen
    ''' through its menu and then reads Events.dgvData relies on.
    ''' </summary>
    Private Shared ReadOnly Property Events As frmREEVENTS
        Get
            Return BMX_Race.My.MyProject.Forms.frmREEVENTS
        End Get
    End Property

    ''' <summary>
    ''' Same default-instance access for the riders registration form. The Show and Null checks on
    ''' Ui.OpenForm(Of frmRERIDERS) further down depend on it.
    ''' </summary>
    Private Shared ReadOnly Property Registration As frmRERIDERS
        Get
            Return BMX_Race.My.MyProject.Forms.frmRERIDERS
        End Get
    End Property

    ''' <summary>
    ''' Same default-instance access for the team managers form, used both directly and through
    ''' AddTeamManager.
    ''' </summary>
    Private Shared ReadOnly Property TeamManagers As frmRETEAMMANAGERS
        Get
            Return BMX_Race.My.MyProject.Forms.frmRETEAMMANAGERS
        End Get
    End Property

    ''' <summary>
    ''' Returns the named attribute of every row of a table file in file order. Callers compare the
    ''' result with an ordered array, so it checks sorting and deleting by position, not only by
    ''' content.
    ''' </summary>
    Private Shared Function Column(ByVal relative As String, ByVal name As String) As String()
        Return Scenario.ReadTable(relative).Select(Function(r) r(name)).ToArray()
    End Function

    Private Shared Function CheckedClasses(ByVal f As frmRERIDERS) As String
        ' Each of the four class boxes yields its trimmed caption, prefixed with "[x]" when
        ' ticked. An unticked box with an empty caption yields "" and is dropped, so a rider with
        ' two proposed classes and the first one ticked gives "[x]Boys 11-12,Open 11-16".
        Return String.Join(",", {f.chkClass1, f.chkClass2, f.chkClass3, f.chkClass4}.Select(Function(c) If(c.Checked, "[x]", "") & c.Text.Trim()).Where(Function(t) t <> ""))
    End Function

    ''' <summary>A class, two riders of the address book and an event selected for them.</summary>
    Private Shared Sub RaceWithTwoRiders()
        Program.Start()
        ' Two classes that both cover ages 11 and 12, so both riders below fall into each of them;
        ' the second class is of the Open type.
        Scenario.NewClass("Boys 11-12", 11, 12, startFee:="12")
        Scenario.NewClass("Open 11-16", 11, 16, Scenario.ClassType.Open, startFee:="8")
        ' The birth years are counted back from the current year, so Max is 12 and Anna is 11
        ' whatever year the tests run in. That keeps the age-based class proposals stable.
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12, club:="BMX Club Wien")
        Scenario.NewRider("Huber", "Anna", "7", Now.Year - 11, female:=True, club:="Radclub Linz")
        ' The event on 14.06.2025 gives the file prefix 20250614, which the tests below expect in
        ' REG.xml, TM.xml and the printed event label.
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Events
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub EventIsSavedWithItsFileNameAndTheRaceClasses()
        Program.Start()
        Scenario.NewClass("Boys 11-12", 11, 12)
        ' Form actions and the checks on form state run inside Ui.Run; checks on the written files
        ' come after it returns.
        Ui.Run(Sub()
                   Events.Show()
                   Events.btnNew.PerformClick()
                   ' With an empty events table, btnNew switches to mode "NEU" and proposes ID 1.
                   Assert.Equal("NEU", Events.lblMode.Text)
                   Assert.Equal("1", Events.TextBox0.Text)
                   Events.TextBox1.Text = "Spring Cup"
                   Events.TextBox2.Text = "BMX Club Wien"
                   Events.TextBox3.Text = "Wien"
                   ' Typed without leading zeros: the saved row holds "07.06.2025", and the file
                   ' name is built as year, month, day, giving "20250607".
                   Events.TextBox4.Text = "7.6.2025"
                   Events.rbtBTrack.Checked = True
                   ' The B-track button is stored as Track "B". CheckBox1 ends up as MixedMotos
                   ' "Ja" while OpenWithCruiser stays "Nein".
                   Events.CheckBox1.Checked = True
                   Events.btnSave.PerformClick()
                   ' After a successful save the mode label falls back to "?".
                   Assert.Equal("?", Events.lblMode.Text)
               End Sub)
        Dim row = Scenario.ReadTable("Database\events.xml").Single()
        Assert.Equal({"1", "Spring Cup", "BMX Club Wien", "Wien", "07.06.2025", "B", "20250607", "Ja", "Nein"},
                     {row("ID"), row("Event"), row("Organisation"), row("Location"), row("Date"), row("Track"), row("Filename"), row("MixedMotos"), row("OpenWithCruiser")})
        ' Saving the event copies the configured class list unchanged into the event's own RACECLS
        ' file.
        Assert.Equal(File.ReadAllText(Program.WorkFile("Configuration\classes.xml")), File.ReadAllText(Program.WorkFile("Database\20250607RACECLS.xml")))
        ' Saving also points the riders registration file at the new event, so registration can
        ' follow without picking the event first.
        Assert.Equal("Database\20250607REG.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._registration_riders).fullname)
    End Sub

    <Fact>
    Public Sub EventWithoutAValidDateGetsNoFileName()
        Program.Start()
        Ui.Run(Sub()
                   Events.Show()
                   Events.btnNew.PerformClick()
                   Events.TextBox1.Text = "Spring Cup"
                   ' "June" cannot be read as a date. The row is still saved, but with an empty
                   ' Filename and an error message.
                   Events.TextBox4.Text = "June"
                   Events.btnSave.PerformClick()
               End Sub)
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Error while creating filename for registration"))
        Assert.Equal("", Scenario.ReadTable("Database\events.xml").Single()("Filename"))
    End Sub

    <Fact>
    Public Sub SelectedEventSetsTheFilesAndOpensTheFormsThatNeedIt()
        Program.Start()
        ' Two events that differ in mixedMotos, so switching between them must also switch the
        ' global flag.
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien", mixedMotos:=False)
        Scenario.NewEvent("21.06.2025", "Summer Cup", "Radclub Linz", mixedMotos:=True)
        Ui.Run(Sub()
                   Events.Show()
                   ' Double-clicking row 0 opens the event in mode "EDT" and selects it for the
                   ' whole program. It clears bNoEventSelected, copies its mixed-motos setting and
                   ' names all four event files from the date prefix 20250614.
                   Scenario.DoubleClickRow(Events.dgvData, 0)
                   Assert.Equal("EDT", Events.lblMode.Text)
                   Assert.Equal("Spring Cup", Events.TextBox1.Text)
                   Assert.False(BMX_Race.modAPPLICATION.bNoEventSelected)
                   Assert.False(BMX_Race.modAPPLICATION.bMixedMotos)
                   Assert.Equal("Database\20250614REG.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._registration_riders).fullname)
                   Assert.Equal("Database\20250614TM.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._registration_teammanagers).fullname)
                   Assert.Equal("Database\20250614RACE.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._racelist).fullname)
                   Assert.Equal("Database\20250614RACECLS.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._race_classes).fullname)
                   Events.btnEdit.PerformClick()
                   ' Picking index 1 from the edit list selects the second event in the same way,
                   ' so the flag and file names follow it.
                   Events.cboSelection.SelectedIndex = 1
                   Assert.True(BMX_Race.modAPPLICATION.bMixedMotos)
                   Assert.Equal("Database\20250621REG.xml", BMX_Race.modXML.MyXML(BMX_Race.modXML._registration_riders).fullname)
                   ' With mixed motos selected, the moto start lists menu opens the
                   ' frmSLSTARTLISTMOTOSMM variant.
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.MotoStartlistsToolStripMenuItem.PerformClick()
                   Assert.NotNull(Ui.OpenForm(Of frmSLSTARTLISTMOTOSMM)())
               End Sub)
        Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Bitte Veranstaltung auswählen"))
    End Sub

    <Fact>
    Public Sub FormsThatNeedAnEventDoNotOpenWithoutOne()
        Program.Start()
        ' Reproduces the state at program start, before any event is picked.
        BMX_Race.modAPPLICATION.bNoEventSelected = True   ' as the program starts
        Ui.Run(Sub()
                   ' The menu item checks for a selected event; without one it opens neither start
                   ' list form and shows the prompt asserted below.
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.MotoStartlistsToolStripMenuItem.PerformClick()
                   Assert.Null(Ui.OpenForm(Of frmSLSTARTLISTMOTOS)())
                   Assert.Null(Ui.OpenForm(Of frmSLSTARTLISTMOTOSMM)())
               End Sub)
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Bitte Veranstaltung auswählen !"))
    End Sub

    <Fact>
    Public Sub EventPickedFromTheEditListIsSavedInPlace()
        Program.Start()
        Scenario.NewClass("Boys 11-12", 11, 12)
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        Ui.Run(Sub()
                   Events.Show()
                   Events.btnEdit.PerformClick()
                   ' The edit list offers the event names from events.xml in their file order.
                   Assert.Equal({"Spring Cup"}, Events.cboSelection.Items.Cast(Of String)())
                   Events.cboSelection.SelectedIndex = 0
                   Events.TextBox1.Text = "Spring Cup Wien"
                   Events.rbtBTrack.Checked = True
                   ' Single() below proves the save replaced the picked row instead of adding one.
                   ' The Filename still follows the unchanged date.
                   Events.btnSave.PerformClick()
               End Sub)
        Dim row = Scenario.ReadTable("Database\events.xml").Single()
        Assert.Equal({"Spring Cup Wien", "B", "20250614"}, {row("Event"), row("Track"), row("Filename")})
    End Sub

    ''' <summary>
    ''' Saving the picked event again leaves no row picked: Fahrer Registrierung then asks for an
    ''' event instead of failing, and opens once the event is picked again.
    ''' </summary>
    <Fact>
    Public Sub EventSavedAgainMustBePickedBeforeTheRegistrationOpens()
        Program.Start()
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        Ui.Run(Sub()
                   ' Opens the events form through the application menu, as a user would.
                   Ui.ClickMenu("EventsToolStripMenuItem")
                   Scenario.DoubleClickRow(Events.dgvData, 0)
                   Events.TextBox3.Text = "Wien"
                   ' Saving the picked event again leaves no row picked, as the summary above
                   ' says, so the later menu click gets the prompt.
                   Events.btnSave.PerformClick()
                   ' Closes the form through its own exit button, so whatever that button does on
                   ' leaving takes effect before the next menu click.
                   Scenario.CloseForm(Events, Events.btnExit)
                   Ui.ClickMenu("RidersRegToolStripMenuItem")
                   Assert.Null(Ui.OpenForm(Of frmRERIDERS)())
               End Sub)
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Bitte Veranstaltung auswählen !"))
        ' Picking the event again is enough; the label then shows "date: name".
        Scenario.PickEvent("Spring Cup")
        Ui.Run(Sub()
                   Ui.ClickMenu("RidersRegToolStripMenuItem")
                   Assert.Equal("14.06.2025: Spring Cup", Ui.OpenForm(Of frmRERIDERS)().lblEvent.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EventsAreSortedByTheTypedColumn()
        Program.Start()
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        Scenario.NewEvent("21.06.2025", "Alpine Cup", "Radclub Linz")
        ' Confirms the sort question with its Ja/Yes button and types "2" as the column. Column 2
        ' is the event name, so "Alpine Cup" moves ahead of "Spring Cup" in the file.
        Dialogs.Answer("Ja", "Yes")
        Scenario.AnswerInput("2")
        Ui.Run(Sub()
                   Events.Show()
                   Events.btnSort.PerformClick()
               End Sub)
        Assert.Equal({"Alpine Cup", "Spring Cup"}, Column("Database\events.xml", "Event"))
    End Sub

    <Fact>
    Public Sub EventDeleteAnsweredNoKeepsItAndYesRemovesIt()
        Program.Start()
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        Scenario.NewEvent("21.06.2025", "Summer Cup", "Radclub Linz")
        Ui.Run(Sub()
                   Events.Show()
                   ' Selects Spring Cup; the selection stays on the open form for the second
                   ' Ui.Run below.
                   Scenario.DoubleClickRow(Events.dgvData, 0)
                   ' Answering No to the delete question leaves both rows, as the next assert
                   ' checks.
                   Dialogs.Answer("Nein", "No")
                   Events.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"Spring Cup", "Summer Cup"}, Column("Database\events.xml", "Event"))
        Ui.Run(Sub()
                   ' The same selection answered Yes removes Spring Cup only. The question text
                   ' names the event, as the last assert shows.
                   Dialogs.Answer("Ja", "Yes")
                   Events.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"Summer Cup"}, Column("Database\events.xml", "Event"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("die Veranstaltung Spring Cup wirklich löschen"))
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Riders registration
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub RiderFromTheAddressBookIsRegisteredInTheProposedClasses()
        Program.Start()
        Scenario.NewClass("Boys 11-12", 11, 12)
        Scenario.NewClass("Girls 11-12", 11, 12, female:=True)
        ' A licence cruiser class and an open class next to the two age classes. The cruiser class
        ' never appears among the proposals checked below.
        Scenario.NewClass("Cruiser 11-29", 11, 29, Scenario.ClassType.LicenceCruiser)
        Scenario.NewClass("Open 11-16", 11, 16, Scenario.ClassType.Open)
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12)
        Scenario.NewRider("Huber", "Anna", "7", Now.Year - 11, female:=True)
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        Ui.Run(Sub()
                   Registration.Show()
                   Assert.Equal("14.06.2025: Spring Cup", Registration.lblEvent.Text)
                   ' The file box shows the registration file name without the Database folder.
                   Assert.Equal("20250614REG.xml", Registration.txtXMLFile.Text)
                   ' Index 1 is Anna, the second rider in the address book; picking her starts a
                   ' new entry.
                   Registration.cboSelection.SelectedIndex = 1
                   Assert.Equal("NEU", Registration.lblMode.Text)
                   ' The form upper-cases the last name and fills gender "F" and age 11, which
                   ' comes from the birth year.
                   Assert.Equal({"HUBER", "Anna", "7", "F", "11"}, {Registration.TextBox1.Text, Registration.TextBox2.Text, Registration.TextBox3.Text, Registration.TextBox8.Text, Registration.TextBox12.Text})
                   ' Anna is offered three classes, none ticked. Max, picked later, is offered
                   ' only Boys 11-12 and Open 11-16.
                   Assert.Equal("Boys 11-12,Girls 11-12,Open 11-16", CheckedClasses(Registration))
                   ' Ticks the second and third proposed classes, Girls 11-12 and Open 11-16.
                   Registration.chkClass2.Checked = True
                   Registration.chkClass3.Checked = True
                   Registration.btnSave.PerformClick()
                   Assert.Contains("Fahrer #7 Anna HUBER wurde für die Veranstaltung angemeldet.", Registration.lblInformation.Text)
                   Registration.cboSelection.SelectedIndex = 0
                   Assert.Equal("Boys 11-12,Open 11-16", CheckedClasses(Registration))
                   Registration.chkClass1.Checked = True
                   Registration.btnSave.PerformClick()
               End Sub)
        Dim rows = Scenario.ReadTable("Database\20250614REG.xml")
        Assert.Equal(2, rows.Count)
        Dim anna = rows(0)
        ' The Barcode puts the License value, the last name, first-name letters, the last two
        ' birth-year digits and the nation together. Born 2014, it would read "2oHUBERAN14GER".
        Assert.Equal({"2", "HUBER", "Anna", "7", "2o", "F", CStr(Now.Year - 11), "11", "Girls 11-12", "Ja", "Open 11-16", "Ja", "2oHUBERAN" & Right(CStr(Now.Year - 11), 2) & "GER"},
                     {anna("ID"), anna("Lastname"), anna("Firstname"), anna("StartNo"), anna("License"), anna("Gender"), anna("AgeGroup"), anna("Age"), anna("Class2"), anna("DoClass2"), anna("Class3"), anna("DoClass3"), anna("Barcode")})
        ' An offered class left unticked is still stored, with its Do flag "Nein".
        Assert.Equal({"Boys 11-12", "Nein"}, {anna("Class1"), anna("DoClass1")})
        Assert.Equal({"MEIER", "Boys 11-12", "Ja", "Open 11-16", "Nein"}, {rows(1)("Lastname"), rows(1)("Class1"), rows(1)("DoClass1"), rows(1)("Class2"), rows(1)("DoClass2")})
    End Sub

    <Fact>
    Public Sub RiderWithoutAClassIsSavedOnlyWhenConfirmed()
        RaceWithTwoRiders()
        Ui.Run(Sub()
                   Registration.Show()
                   Registration.cboSelection.SelectedIndex = 0
                   ' Cancel on the no-class warning keeps the entry in "NEU" and writes no
                   ' registration file at all.
                   Dialogs.Answer("Abbrechen", "Cancel")
                   Registration.btnSave.PerformClick()
                   Assert.Equal("NEU", Registration.lblMode.Text)
               End Sub)
        Assert.False(File.Exists(Program.WorkFile("Database\20250614REG.xml")))
        Ui.Run(Sub()
                   ' OK saves the rider with every Do flag "Nein". The warning has shown once per
                   ' attempt, hence the count of 2 below.
                   Dialogs.Answer("OK")
                   Registration.btnSave.PerformClick()
               End Sub)
        Dim row = Scenario.ReadTable("Database\20250614REG.xml").Single()
        Assert.Equal({"MEIER", "Nein", "Nein"}, {row("Lastname"), row("DoClass1"), row("DoClass2")})
        Assert.Equal(2, Dialogs.Messages.Where(Function(m) m.Contains("ACHTUNG: Es wurde keine Klasse ausgewählt !")).Count())
    End Sub

    <Fact>
    Public Sub RegisteredRiderIsEditedAndNotRegisteredTwice()
        RaceWithTwoRiders()
        ' Registers Max beforehand, so picking him again from the address book finds an existing
        ' entry.
        Scenario.Register("Meier", "Boys 11-12")
        Ui.Run(Sub()
                   Registration.Show()
                   ' picked again from the address book: the program offers to edit the entry
                   Dialogs.Answer("Ja", "Yes")
                   Registration.cboSelection.SelectedIndex = 0
                   Assert.Equal("EDT", Registration.lblMode.Text)
                   ' The existing entry is loaded with its stored tick, Boys 11-12, and the other
                   ' proposal unticked.
                   Assert.Equal("[x]Boys 11-12,Open 11-16", CheckedClasses(Registration))
                   Registration.chkClass2.Checked = True
                   ' TextBox9 is saved as the SetPos attribute, "3" below.
                   Registration.TextBox9.Text = "3"
                   Registration.btnSave.PerformClick()
                   Assert.Contains("Fahrerdaten #12 Max MEIER wurden bearbeitet/geändert.", Registration.lblInformation.Text)
                   ' and through the grid
                   Scenario.DoubleClickRow(Registration.dgvData, 0)
                   Assert.Equal("[x]Boys 11-12,[x]Open 11-16", CheckedClasses(Registration))
               End Sub)
        ' Single() shows the rider was edited, not added a second time.
        Dim row = Scenario.ReadTable("Database\20250614REG.xml").Single()
        Assert.Equal({"Ja", "Ja", "3"}, {row("DoClass1"), row("DoClass2"), row("SetPos")})
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Fahrer ist bereits registriert"))
    End Sub

    <Fact>
    Public Sub RegisteredRidersAreSortedByTheTypedColumn()
        RaceWithTwoRiders()
        Scenario.Register("Meier", "Boys 11-12")
        Scenario.Register("Huber", "Open 11-16")
        Dialogs.Answer("Ja", "Yes")
        Scenario.AnswerInput("4")   ' the plate number
        Ui.Run(Sub()
                   Registration.Show()
                   Registration.btnSort.PerformClick()
               End Sub)
        ' "12" stays ahead of "7", the order that comparing the plates as text gives.
        Assert.Equal({"12", "7"}, Column("Database\20250614REG.xml", "StartNo"))
        ' Each sort uses up its own confirmation and input answer, so the second sort queues a
        ' fresh pair.
        Dialogs.Answer("Ja", "Yes")
        Scenario.AnswerInput("2")
        Ui.Run(Sub() Registration.btnSort.PerformClick())
        Assert.Equal({"HUBER", "MEIER"}, Column("Database\20250614REG.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub RegisteredRiderDeleteAnsweredNoKeepsItAndYesRemovesIt()
        RaceWithTwoRiders()
        Scenario.Register("Meier", "Boys 11-12")
        Scenario.Register("Huber", "Open 11-16")
        Ui.Run(Sub()
                   Registration.Show()
                   ' Selects row 0, Max MEIER, on the form that stays open for the second Ui.Run.
                   Scenario.DoubleClickRow(Registration.dgvData, 0)
                   Dialogs.Answer("Nein", "No")
                   Registration.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"MEIER", "HUBER"}, Column("Database\20250614REG.xml", "Lastname"))
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Registration.btnDelete.PerformClick()
                   ' On deleting, the information label names the plate and rider removed.
                   Assert.Contains("Fahrer #12 Max MEIER wurde von der Veranstaltung entfernt.", Registration.lblInformation.Text)
               End Sub)
        Assert.Equal({"HUBER"}, Column("Database\20250614REG.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub RegistrationListPrintsTheRidersWithTheirClasses()
        RaceWithTwoRiders()
        ' Registers Max in two classes; the printed line joins them with ", ".
        Scenario.Register("Meier", "Boys 11-12", "Open 11-16")
        Scenario.Register("Huber", "Open 11-16")
        ' The print dialog answer has to be queued before printing starts. PrintedText returns the
        ' text sent to the printer.
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub()
                                           Registration.Show()
                                           Registration.btnPrint.PerformClick()
                                       End Sub)
        Assert.Contains("Registrierung Fahrer", text)
        ' The \s+ in the pattern accepts any column spacing. GER appears although NewRider was
        ' given no nation here.
        Assert.Matches("12\s+MEIER Max\s+GER\s+BMX Club Wien\s+Boys 11-12, Open 11-16", text)
        Assert.Matches("7\s+HUBER Anna\s+GER\s+Radclub Linz\s+Open 11-16", text)
    End Sub

    <Fact>
    Public Sub RegistrationGoesToStartListsAddressBookAndInvoices()
        RaceWithTwoRiders()
        Ui.Run(Sub()
                   Registration.Show()
                   ' The invoices form opens while registration stays open.
                   Registration.btnGotoInvoices.PerformClick()
                   Assert.NotNull(Ui.OpenForm(Of frmREINVOICE)())
                   ' Going to the starter lists closes the registration form, so it is shown again
                   ' before the next button.
                   Registration.btnCreateStarterLists.PerformClick()
                   Assert.Null(Ui.OpenForm(Of frmRERIDERS)())
                   Assert.NotNull(Ui.OpenForm(Of frmRESTARTERLISTS)())
                   Registration.Show()
                   ' The address book button also closes registration and opens the riders address
                   ' book.
                   Registration.btnGotoAddressbookRiders.PerformClick()
                   Assert.Null(Ui.OpenForm(Of frmRERIDERS)())
                   Assert.NotNull(Ui.OpenForm(Of frmMDABRIDERS)())
               End Sub)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Team managers
    ' ---------------------------------------------------------------------------------------

    Private Shared Sub RaceWithTwoOfficials()
        Program.Start()
        ' Hans is given no nation or licence; he is saved as GER with License "Ja".
        Scenario.NewOfficial("Huber", "Hans", club:="BMX Club Wien", phone:="0664 123", email:="hans@club.example")
        ' Eva has nation SLO and licence "Nein", which the print shows as "No Lic.".
        Scenario.NewOfficial("Berger", "Eva", nation:="SLO", club:="Radclub Linz", licence:="Nein")
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
    End Sub

    ''' <summary>
    ''' Picks an official by position in the selection list, which follows the officials order, and
    ''' saves it as a new team manager of the event.
    ''' </summary>
    Private Shared Sub AddTeamManager(ByVal index As Integer)
        Ui.Run(Sub()
                   TeamManagers.Show()
                   TeamManagers.cboSelection.SelectedIndex = index
                   TeamManagers.btnSave.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub TeamManagerFromTheOfficialsIsSavedForTheEvent()
        RaceWithTwoOfficials()
        Ui.Run(Sub()
                   TeamManagers.Show()
                   ' Selection entries read upper-case last name, two blanks, first name.
                   Assert.Equal({"HUBER  Hans", "BERGER  Eva"}, TeamManagers.cboSelection.Items.Cast(Of String)())
                   TeamManagers.cboSelection.SelectedIndex = 0
                   Assert.Equal("NEU", TeamManagers.lblMode.Text)
                   ' Picking fills the fields from the official, the nation into a label rather
                   ' than a text box.
                   Assert.Equal({"HUBER", "Hans", "BMX Club Wien", "GER", "0664 123"}, {TeamManagers.TextBox1.Text, TeamManagers.TextBox2.Text, TeamManagers.TextBox3.Text, TeamManagers.lblNation.Text, TeamManagers.TextBox5.Text})
                   TeamManagers.btnSave.PerformClick()
               End Sub)
        Dim row = Scenario.ReadTable("Database\20250614TM.xml").Single()
        ' Email and licence are saved from the official although the form shows neither field
        ' here.
        Assert.Equal({"1", "HUBER", "Hans", "BMX Club Wien", "GER", "0664 123", "hans@club.example", "Ja"},
                     {row("ID"), row("Lastname"), row("Firstname"), row("Club"), row("Nation"), row("Phone"), row("Email"), row("License")})
    End Sub

    <Fact>
    Public Sub TeamManagerIsEditedThroughTheGrid()
        RaceWithTwoOfficials()
        AddTeamManager(0)
        AddTeamManager(1)
        Ui.Run(Sub()
                   ' Row 1 is Berger, added second. Only her phone changes; Huber's row keeps its
                   ' number.
                   Scenario.DoubleClickRow(TeamManagers.dgvData, 1)
                   Assert.Equal("EDT", TeamManagers.lblMode.Text)
                   Assert.Equal("BERGER", TeamManagers.TextBox1.Text)
                   TeamManagers.TextBox5.Text = "0650 999"
                   TeamManagers.btnSave.PerformClick()
               End Sub)
        Assert.Equal({"0664 123", "0650 999"}, Column("Database\20250614TM.xml", "Phone"))
    End Sub

    ''' <summary>
    ''' Bearbeiten lists the event's team managers (here in another order than the officials):
    ''' the one picked is opened for editing and saved in place.
    ''' </summary>
    <Fact>
    Public Sub TeamManagerPickedFromTheEditListIsSavedInPlace()
        RaceWithTwoOfficials()
        ' Berger is added first here, so the TM file and the edit list start with her even though
        ' she is second among the officials.
        AddTeamManager(1)
        AddTeamManager(0)
        Ui.Run(Sub()
                   TeamManagers.btnEdit.PerformClick()
                   TeamManagers.cboSelection.SelectedIndex = 0
                   Assert.Equal({"EDT", "BERGER"}, {TeamManagers.lblMode.Text, TeamManagers.TextBox1.Text})
                   TeamManagers.TextBox5.Text = "0650 999"
                   TeamManagers.btnSave.PerformClick()
               End Sub)
        ' Both rows keep their order, so the edit replaced Berger's row in place.
        Assert.Equal({"BERGER:0650 999", "HUBER:0664 123"}, Scenario.ReadTable("Database\20250614TM.xml").Select(Function(r) r("Lastname") & ":" & r("Phone")))
    End Sub

    <Fact>
    Public Sub TeamManagersAreSortedAndDeleted()
        RaceWithTwoOfficials()
        AddTeamManager(0)
        AddTeamManager(1)
        Dialogs.Answer("Ja", "Yes")
        ' Column 2 is the last name, so BERGER moves ahead of HUBER.
        Scenario.AnswerInput("2")
        Ui.Run(Sub() TeamManagers.btnSort.PerformClick())
        Assert.Equal({"BERGER", "HUBER"}, Column("Database\20250614TM.xml", "Lastname"))
        Ui.Run(Sub()
                   ' After sorting, row 0 is Berger; No keeps her, then Yes deletes her and leaves
                   ' HUBER.
                   Scenario.DoubleClickRow(TeamManagers.dgvData, 0)
                   Dialogs.Answer("Nein", "No")
                   TeamManagers.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"BERGER", "HUBER"}, Column("Database\20250614TM.xml", "Lastname"))
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   TeamManagers.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"HUBER"}, Column("Database\20250614TM.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub TeamManagersListPrints()
        RaceWithTwoOfficials()
        AddTeamManager(0)
        AddTeamManager(1)
        Printer.AnswerPrintDialog()
        ' Printing goes straight through btnPrint; the list header and the event name head the
        ' printed text.
        Dim text = Printer.PrintedText(Sub() TeamManagers.btnPrint.PerformClick())
        Assert.Contains("TEAMMANAGERS LIST / LISTE TEAMMANAGER", text)
        Assert.Contains("Spring Cup", text)
        ' A team manager with licence "Ja" is printed as "Lic.", and one with "Nein" as "No Lic.".
        Assert.Matches("HUBER Hans\s+GER\s+BMX Club Wien\s+0664 123\s+Lic\.", text)
        Assert.Matches("BERGER Eva\s+SLO\s+Radclub Linz\s+No Lic\.", text)
    End Sub

End Class
