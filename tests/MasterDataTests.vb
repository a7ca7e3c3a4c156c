' Master data: classes (frmMDCLASSES), multi class administration (frmCLASSADMIN), the address
' books of riders (frmMDABRIDERS) and officials (frmMDABOFFICIALS), each driven through its form.
Imports ZXing

Public Class MasterDataTests

    ''' <summary>
    ''' Each property goes through My.Forms, which hands out one default instance per form and
    ''' creates it on first use. The tests therefore read and drive the same form object the
    ''' application opens. My.Forms keeps these instances per thread, so the properties are read
    ''' inside Ui.Run.
    ''' </summary>
    Private Shared ReadOnly Property Classes As frmMDCLASSES
        Get
            Return BMX_Race.My.MyProject.Forms.frmMDCLASSES
        End Get
    End Property

    Private Shared ReadOnly Property Riders As frmMDABRIDERS
        Get
            Return BMX_Race.My.MyProject.Forms.frmMDABRIDERS
        End Get
    End Property

    Private Shared ReadOnly Property Officials As frmMDABOFFICIALS
        Get
            Return BMX_Race.My.MyProject.Forms.frmMDABOFFICIALS
        End Get
    End Property

    ''' <summary>The text the barcode image shows, read by a barcode reader.</summary>
    Private Shared Function ReadBarcode(ByVal image As Image) As String
        ' Decoding is limited to CODE_128, and TryHarder makes ZXing scan more thoroughly, so a
        ' symbol drawn into a small picture box image can still be read.
        Dim reader As New BarcodeReader()
        reader.Options.PossibleFormats = {BarcodeFormat.CODE_128}
        reader.Options.TryHarder = True
        ' The picture box image is cast to Bitmap because that is the input type this
        ' BarcodeReader decodes. When nothing is found, Decode returns Nothing, so the helper
        ' returns Nothing and the calling assertion fails as a mismatch rather than an exception.
        Dim result = reader.Decode(CType(image, Bitmap))
        Return If(result Is Nothing, Nothing, result.Text)
    End Function

    ''' <summary>The button's form shown and the button pressed, on the UI thread (where the form is made).</summary>
    Private Shared Sub ShowAndPress(ByVal button As Func(Of Button))
        ' The button is looked up inside Ui.Run rather than passed in, so the form instance is the
        ' one owned by the UI thread. Showing the form first matters because PerformClick raises
        ' Click only on a control that can be selected, which needs it visible and enabled.
        Ui.Run(Sub()
                   Dim b = button()
                   b.FindForm().Show()
                   b.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Projects one named field from every row of the XML table in file order, so a comparison
    ''' against an array checks both the values and their order.
    ''' </summary>
    Private Shared Function Column(ByVal relative As String, ByVal name As String) As String()
        Return Scenario.ReadTable(relative).Select(Function(r) r(name)).ToArray()
    End Function

    ' ---------------------------------------------------------------------------------------
    ' Classes
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub ClassTypeButtonsSetLicenceOpenCruiserAnd16InchColumns()
        Program.Start()
        ' Five classes, one per class type, let the assertions below pair each ClassType with its
        ' four flag columns by row position.
        Scenario.NewClass("Boys 13-14", 13, 14, Scenario.ClassType.Licence20, minRiders:=3, startFee:="12.5")
        Scenario.NewClass("Cruiser 30+", 30, 99, Scenario.ClassType.LicenceCruiser)
        Scenario.NewClass("Girls 9-10", 9, 10, Scenario.ClassType.Amateur, female:=True)
        Scenario.NewClass("16 Inch 7-8", 7, 8, Scenario.ClassType.Amateur16)
        Scenario.NewClass("Open 13-16", 13, 16, Scenario.ClassType.Open)

        Dim rows = Scenario.ReadTable("Configuration\classes.xml")
        ' IDs follow save order, so row n is the n-th class created above.
        Assert.Equal({"1", "2", "3", "4", "5"}, rows.Select(Function(r) r("ID")))
        ' License, OpenClass, Cruiser, C16inch per class type
        Assert.Equal({"Ja Nein Nein Nein", "Ja Nein Ja Nein", "Nein Nein Nein Nein", "Nein Nein Nein Ja", "Nein Ja Nein Nein"},
                     rows.Select(Function(r) String.Join(" ", r("License"), r("OpenClass"), r("Cruiser"), r("C16inch"))))
        ' Row 0 is the licence-20 class. AgeFrom, AgeTo and MinRiders come straight from the
        ' arguments, and Gender is "M" because female was not set.
        Assert.Equal({"13", "14", "3", "M"}, {rows(0)("AgeFrom"), rows(0)("AgeTo"), rows(0)("MinRiders"), rows(0)("Gender")})
        ' The fee is compared as a number, so the test does not fix how the value is written in
        ' the file.
        Assert.Equal(12.5, CDbl(rows(0)("StartFee")))
        ' Row 2 is the only class created with female:=True.
        Assert.Equal("F", rows(2)("Gender"))
    End Sub

    ''' <summary>
    ''' A click on a class type button shows at once the licence, open class, cruiser and 16"
    ''' values that saving the class then writes.
    ''' </summary>
    <Fact>
    Public Sub ClassTypeButtonsShowWhatIsSaved()
        Program.Start()
        ' Collects what the form shows for each class type, joined in the same space-separated
        ' order as the file columns, so the display and the saved rows compare as two sequences.
        Dim shown As New List(Of String)
        Ui.Run(Sub()
                   Classes.Show()
                   ' btnNew clears the form before each class, so the order of this list only
                   ' decides row order. The final comparison reads the file in that same order.
                   For Each button In {Classes.rbtOpen, Classes.rbtLicCru, Classes.rbtAma, Classes.rbtAma16, Classes.rbtLic20}
                       Classes.btnNew.PerformClick()
                       ' The button's Name is used as the class name, so every saved row has a
                       ' distinct name.
                       Classes.TextBox1.Text = button.Name
                       ' The four values are read right after Checked is set and before btnSave,
                       ' so only the radio button's change can have filled them.
                       button.Checked = True
                       shown.Add(String.Join(" ", Classes.cboLicence.Text, Classes.TextBox9.Text, Classes.TextBox12.Text, Classes.TextBox13.Text))
                       Classes.btnSave.PerformClick()
                   Next
               End Sub)
        ' Comparing whole sequences checks each displayed value against the row saved from it,
        ' pair by pair in save order.
        Assert.Equal(Scenario.ReadTable("Configuration\classes.xml").Select(Function(r) String.Join(" ", r("License"), r("OpenClass"), r("Cruiser"), r("C16inch"))), shown)
    End Sub

    <Fact>
    Public Sub ClassPickedFromTheEditListIsSavedInPlace()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Scenario.NewClass("Girls 13-14", 13, 14, female:=True)
        Ui.Run(Sub()
                   Classes.Show()
                   ' btnEdit fills cboSelection with the class names in file order. Setting
                   ' SelectedIndex loads that class and switches lblMode to "EDT".
                   Classes.btnEdit.PerformClick()
                   Assert.Equal({"Boys 13-14", "Girls 13-14"}, Classes.cboSelection.Items.Cast(Of String)())
                   Classes.cboSelection.SelectedIndex = 1
                   Assert.Equal("EDT", Classes.lblMode.Text)
                   Assert.Equal("Girls 13-14", Classes.TextBox1.Text)
                   Assert.True(Classes.rbtFemale.Checked)
                   ' The second class was created without a type, so rbtLic20 being checked shows
                   ' the type NewClass uses by default.
                   Assert.True(Classes.rbtLic20.Checked)
                   ' TextBox3 is the AgeTo field, as the saved "15" shows. Checking rbtOpen turns
                   ' License into "Nein" and OpenClass into "Ja".
                   Classes.TextBox3.Text = "15"
                   Classes.rbtOpen.Checked = True
                   Classes.btnSave.PerformClick()
               End Sub)
        Dim rows = Scenario.ReadTable("Configuration\classes.xml")
        ' The count stays at two because saving in EDT mode overwrote the picked row instead of
        ' appending one.
        Assert.Equal(2, rows.Count)
        Assert.Equal({"Girls 13-14", "15", "Nein", "Ja", "F"}, {rows(1)("Class"), rows(1)("AgeTo"), rows(1)("License"), rows(1)("OpenClass"), rows(1)("Gender")})
    End Sub

    <Fact>
    Public Sub ClassesAreSortedByTheTypedColumn()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Scenario.NewClass("Amateurs 7-8", 7, 8, Scenario.ClassType.Amateur)
        ' The confirmation reply and the column number are set before the click, because both
        ' dialogs open modally inside the sort handler.
        Dialogs.Answer("Ja", "Yes")
        Scenario.AnswerInput("2")   ' the columns count from 1: 2 is the class name
        Ui.Run(Sub()
                   Classes.Show()
                   Classes.btnSort.PerformClick()
                   Assert.Equal("Amateurs 7-8", Classes.dgvData.Item(1, 1).Value)
               End Sub)
        ' The class file itself is rewritten in sorted order, not only the grid.
        Assert.Equal({"Amateurs 7-8", "Boys 13-14"}, Column("Configuration\classes.xml", "Class"))
        ' Messages collects every message box text shown so far, so success is checked by text.
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde erfolgreich sortiert"))
    End Sub

    <Fact>
    Public Sub ClassesSortWithoutAColumnNumberSortsNothing()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Scenario.NewClass("Amateurs 7-8", 7, 8, Scenario.ClassType.Amateur)
        Dialogs.Answer("Ja", "Yes")
        ' "Class" is not a column number, so the sort fails with "Error while sorting entries" and
        ' the file keeps its creation order.
        Scenario.AnswerInput("Class")
        ShowAndPress(Function() Classes.btnSort)
        Assert.Equal({"Boys 13-14", "Amateurs 7-8"}, Column("Configuration\classes.xml", "Class"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Error while sorting entries"))
    End Sub

    <Fact>
    Public Sub ClassDeleteAnsweredNoKeepsItAndYesRemovesIt()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Scenario.NewClass("Girls 13-14", 13, 14, female:=True)
        Ui.Run(Sub()
                   Classes.Show()
                   ' Double-clicking grid row 0 loads the first class into the edit fields, which
                   ' is what btnDelete acts on.
                   Scenario.DoubleClickRow(Classes.dgvData, 0)
                   Assert.Equal("Boys 13-14", Classes.TextBox1.Text)
                   ' After the "No" reply the class stays loaded, so the second delete below works
                   ' on the same class without another double-click.
                   Dialogs.Answer("Nein", "No")
                   Classes.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"Boys 13-14", "Girls 13-14"}, Column("Configuration\classes.xml", "Class"))
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Classes.btnDelete.PerformClick()
                   ' lblMode shows "?" once the deleted class is no longer loaded.
                   Assert.Equal("?", Classes.lblMode.Text)
               End Sub)
        Assert.Equal({"Girls 13-14"}, Column("Configuration\classes.xml", "Class"))
        ' The confirmation text names the class being deleted.
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("die Klasse Boys 13-14 wirklich löschen"))
        ' The result is reported in the main application form's info label rather than in a
        ' message box.
        Ui.Run(Sub() Assert.Contains("Klasse wurde gelöscht", BMX_Race.My.MyProject.Forms.frmAPPLICATION.lblInfo.Text))
    End Sub

    <Fact>
    Public Sub ClassesAreExportedToCsv()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14, startFee:="10")
        ' The export writes Export\classes.csv in the work folder: a title line, a header line,
        ' then one ";"-separated line per class.
        ShowAndPress(Function() Classes.btnExport)
        Dim lines = File.ReadAllLines(Program.WorkFile("Export\classes.csv"))
        Assert.Equal("Classes;", lines(0))
        Assert.Equal("ID;Class;AgeFrom;AgeTo;License;GirlsBonus;SepResults;MinRiders;Gender;OpenClass;SortNo;StartFee;Cruiser;C16inch", lines(1))
        ' Only the start of the line is fixed, because the fields after License are not set by
        ' this test.
        Assert.StartsWith("1;Boys 13-14;13;14;Ja;", lines(2))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde erfolgreich exportiert"))
    End Sub

    <Fact>
    Public Sub ClassesListPrintsEveryClass()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Scenario.NewClass("Open 13-16", 13, 16, Scenario.ClassType.Open)
        ' The print dialog reply is queued first, and PrintedText returns the text drawn while the
        ' action runs.
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() ShowAndPress(Function() Classes.btnPrint))
        Assert.Contains("Klassen Einteilung", text)
        ' The printout is passed as the assertion message so a failure shows it in full. A "Ja"
        ' licence prints as "Lic.:J".
        Assert.True(System.Text.RegularExpressions.Regex.IsMatch(text, "Boys 13-14\s+Age:13\.\.14\s+Lic\.:J"), text)
        ' An open class prints "Lic.:N" and later on the line "OC:J", so "Ja"/"Nein" values print
        ' as their first letter.
        Assert.Matches("Open 13-16\s+Age:13\.\.16\s+Lic\.:N.*OC:J", text)
    End Sub

    <Fact>
    Public Sub ClassesFormClosesOnlyWhenConfirmed()
        Program.Start()
        Ui.Run(Sub()
                   Classes.Show()
                   Dialogs.Answer("Nein", "No")
                   Classes.btnExit.PerformClick()
                   ' OpenForm finds the form among the open forms. After "No" it is still there,
                   ' and after "Yes" below it is gone.
                   Assert.NotNull(Ui.OpenForm(Of frmMDCLASSES)())
                   Dialogs.Answer("Ja", "Yes")
                   Classes.btnExit.PerformClick()
                   Assert.Null(Ui.OpenForm(Of frmMDCLASSES)())
               End Sub)
        ' Two confirmations are counted, one per click, which shows the "No" click asked too.
        Assert.Equal(2, Dialogs.Messages.Where(Function(m) m.Contains("Wollen sie die Klassenverwaltung wirklich beenden ?")).Count())
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Multi class administration
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub ChosenClassFileBecomesTheClassesAndTheOldOneIsKept()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        ' A stored class file as the user keeps them in the configuration folder: this season's
        ' classes under their own name, then the classes go on with one more.
        File.Copy(Program.WorkFile("Configuration\classes.xml"), Program.WorkFile("Configuration\classes 2024.xml"))
        Scenario.NewClass("Girls 13-14", 13, 14, female:=True)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmCLASSADMIN
                   f.Show()
                   ' cboClasses lists the XML files of the configuration folder. The names are
                   ' sorted because the listing order is not fixed.
                   Assert.Equal({"classes 2024.xml", "classes.xml"}, f.cboClasses.Items.Cast(Of String)().OrderBy(Function(n) n))
                   f.cboClasses.Text = "classes 2024.xml"
                   f.txtPostfix.Text = "2025"
                   ' The exchange renames the current classes.xml to "classes - " plus the postfix
                   ' plus ".xml", and turns the chosen file into classes.xml. That is why the
                   ' chosen name no longer exists afterwards.
                   f.btnExchangeNow.PerformClick()
                   Assert.Contains("Klassendateien wurden erfolgreich gewechselt", f.lblInfo.Text)
                   Assert.Equal({"classes - 2025.xml", "classes.xml"}, f.cboClasses.Items.Cast(Of String)().OrderBy(Function(n) n))
                   ' table 10 holds the chosen classes now
                   Assert.Equal(0, BMX_Race.modXML.MyXML(BMX_Race.modXML._masterdata_classes).limrows)
                   Classes.Show()
                   ' Reopening the classes form shows the exchanged single-class file.
                   Assert.Equal("Boys 13-14", Classes.dgvData.Item(1, 1).Value)
                   Assert.Equal(2, Classes.dgvData.RowCount)
               End Sub)
        Assert.Equal({"Boys 13-14"}, Column("Configuration\classes.xml", "Class"))
        Assert.Equal({"Boys 13-14", "Girls 13-14"}, Column("Configuration\classes - 2025.xml", "Class"))
        Assert.False(File.Exists(Program.WorkFile("Configuration\classes 2024.xml")))
    End Sub

    <Fact>
    Public Sub ClassFileExchangeWithoutAChosenFileShowsTheError()
        Program.Start()
        Scenario.NewClass("Boys 13-14", 13, 14)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmCLASSADMIN
                   f.Show()
                   ' With no file chosen, the exchange reports an error in lblInfo, and
                   ' classes.xml keeps its one class.
                   f.btnExchangeNow.PerformClick()
                   Assert.Contains("Fehler beim Austausch der Klassendateien", f.lblInfo.Text)
               End Sub)
        Assert.Equal({"Boys 13-14"}, Column("Configuration\classes.xml", "Class"))
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Address book riders
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub RiderIsSavedWithItsBarcodeTextAndImage()
        Program.Start()
        ' The birth year is taken from the current year, so the rider is always 12 and the
        ' barcode's year digits follow from it.
        Dim year = Now.Year - 12
        ' Lower-case first name and nation are passed to check that saving upper-cases the last
        ' name and nation and capitalises the first name.
        Dim id = Scenario.NewRider("Meier", "max", "12", year, nation:="ger", club:="BMX Club Wien", stepUp:=1)
        Dim row = Scenario.ReadTable("Configuration\riders.xml").Single()
        ' The expected barcode is the licence "2o", the upper-cased last name, the first two
        ' letters of the first name, the last two digits of the birth year and the nation. For
        ' example, a birth year ending in 10 ends the code in "10GER".
        Dim code = "2oMEIERMA" & Right(CStr(year), 2) & "GER"
        ' NewRider takes only a year, and the stored DateOfBirth is 1 January of that year.
        ' stepUp:=1 is stored as "1".
        Assert.Equal({"1", "MEIER", "Max", "12", "2o", "01.01." & year, "GER", "BMX Club Wien", "M", "1", code},
                     {row("ID"), row("Lastname"), row("Firstname"), row("StartNo"), row("License"), row("DateOfBirth"), row("Nation"), row("Club"), row("Gender"), row("StepUp"), row("BarCode")})
        Ui.Run(Sub()
                   Riders.Show()
                   Scenario.DoubleClickRow(Riders.dgvData, 0)
                   Assert.Equal(code, Riders.lblBarCode.Text)
                   ' The rendered image is decoded back, so the picture must encode the same text
                   ' the label shows.
                   Assert.Equal(code, ReadBarcode(Riders.picBarCode.Image))
               End Sub)
    End Sub

    <Fact>
    Public Sub RiderPickedFromTheEditListIsSavedWithANewBarcode()
        Program.Start()
        Dim year = Now.Year - 12
        Scenario.NewRider("Meier", "Max", "12", year)
        Scenario.NewRider("Huber", "Anna", "7", year, female:=True)
        Ui.Run(Sub()
                   Riders.Show()
                   Riders.btnEdit.PerformClick()
                   Riders.cboSelection.SelectedIndex = 1
                   Assert.Equal("HUBER", Riders.TextBox1.Text)
                   Assert.True(Riders.rbtFemale.Checked)
                   ' Switching to cruiser changes the licence to "Cr". Saving rebuilds the barcode
                   ' with "Cr" in place of the old prefix, and the nation defaults to GER.
                   Riders.rbtCruiser.Checked = True
                   Riders.TextBox3.Text = "77"
                   Riders.btnSave.PerformClick()
               End Sub)
        Dim rows = Scenario.ReadTable("Configuration\riders.xml")
        Assert.Equal(2, rows.Count)
        Assert.Equal({"77", "Cr", "CrHUBERAN" & Right(CStr(year), 2) & "GER"}, {rows(1)("StartNo"), rows(1)("License"), rows(1)("BarCode")})
    End Sub

    <Fact>
    Public Sub RidersAreSortedByTheTypedColumn()
        Program.Start()
        Scenario.NewRider("Meier", "Max", "12", 2010)
        Scenario.NewRider("Huber", "Anna", "7", 2011)
        Dialogs.Answer("Ja", "Yes")
        ' Column 2 is the last name for riders as well, so the file ends up in alphabetical
        ' last-name order.
        Scenario.AnswerInput("2")
        ShowAndPress(Function() Riders.btnSort)
        Assert.Equal({"HUBER", "MEIER"}, Column("Configuration\riders.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub RiderDeleteAnsweredNoKeepsItAndYesRemovesIt()
        Program.Start()
        Scenario.NewRider("Meier", "Max", "12", 2010)
        Scenario.NewRider("Huber", "Anna", "7", 2011)
        Ui.Run(Sub()
                   Riders.Show()
                   ' Grid rows count from 0, so row 1 selects the second rider, and only that
                   ' rider disappears after "Yes".
                   Scenario.DoubleClickRow(Riders.dgvData, 1)
                   Dialogs.Answer("Nein", "No")
                   Riders.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"MEIER", "HUBER"}, Column("Configuration\riders.xml", "Lastname"))
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Riders.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"MEIER"}, Column("Configuration\riders.xml", "Lastname"))
        ' The confirmation names the rider as last name followed by first name.
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("den/die Fahrer(in) HUBER Anna"))
    End Sub

    <Fact>
    Public Sub RidersAreExportedToCsv()
        Program.Start()
        Scenario.NewRider("Meier", "Max", "12", 2010)
        ShowAndPress(Function() Riders.btnExport)
        Dim lines = File.ReadAllLines(Program.WorkFile("Export\riders.csv"))
        Assert.Equal("Adressbook Riders;", lines(0))
        Assert.StartsWith("ID;Lastname;Firstname;StartNo.;", lines(1))
        ' Fields NewRider does not set are empty, StepUp is "0", club, nation and licence take
        ' their defaults, and the line ends with a trailing separator.
        Assert.Equal("1;MEIER;Max;12;2o;01.01.2010;GER;BMX Club;M;;;;0;2oMEIERMA10GER;", lines(2))
    End Sub

    <Fact>
    Public Sub RidersListPrintsEveryRider()
        Program.Start()
        Scenario.NewRider("Meier", "Max", "12", 2010)
        Scenario.NewRider("Huber", "Anna", "7", 2011, female:=True, club:="Radclub")
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() ShowAndPress(Function() Riders.btnPrint))
        Assert.Contains("Adressbuch Fahrer", text)
        ' The licence "2o" prints as "Lic:2", only its first character, followed by birth date,
        ' nation, club and gender.
        Assert.Matches("12\s+MEIER\s+Max\s+Lic:2 01\.01\.2010 GER BMX Club\s+M", text)
        Assert.Matches("7\s+HUBER\s+Anna\s+Lic:2 01\.01\.2011 GER Radclub\s+F", text)
    End Sub

    <Fact>
    Public Sub AddressBookGoesToTheRegistrationOfTheSelectedEvent()
        Program.Start()
        Scenario.NewClass("Boys 11-12", 11, 12)
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12)
        ' The rider's age, 12, falls into the 11-12 class created first.
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club")
        Ui.Run(Sub()
                   Riders.Show()
                   ' The button closes the address book and opens the rider registration for the
                   ' event. lblEvent joins date and name with ": ", and each selection entry
                   ' begins with the last name, two spaces and the first name.
                   Riders.btnGotoRegistration.PerformClick()
                   Assert.Null(Ui.OpenForm(Of frmMDABRIDERS)())
                   Dim reg = Ui.OpenForm(Of frmRERIDERS)()
                   Assert.NotNull(reg)
                   Assert.Equal("14.06.2025: Spring Cup", reg.lblEvent.Text)
                   Assert.Contains(reg.cboSelection.Items.Cast(Of String)(), Function(i) i.StartsWith("MEIER  Max"))
               End Sub)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Address book officials
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub OfficialIsSavedWithItsBarcodeTextAndImage()
        Program.Start()
        ' An official has no birth year; nation "aut" is passed in lower case to check that it is
        ' upper-cased.
        Scenario.NewOfficial("Huber", "hans", nation:="aut", licenceType:="BMX-Kommissär", phone:="0664 123", email:="hans@club.example")
        Dim row = Scenario.ReadTable("Configuration\officials.xml").Single()
        ' License "Ja" and club "BMX Club" are stored without being passed. In the barcode, "xx"
        ' stands where a rider's code has the year digits, and "Kr" is the prefix for this licence
        ' type.
        Assert.Equal({"1", "HUBER", "Hans", "AUT", "Ja", "BMX-Kommissär", "BMX Club", "0664 123", "hans@club.example", "KrHUBERHAxxAUT"},
                     {row("ID"), row("Lastname"), row("Firstname"), row("Nation"), row("License"), row("LicType"), row("Club"), row("Phone"), row("Email"), row("Barcode")})
        Ui.Run(Sub()
                   Officials.Show()
                   Scenario.DoubleClickRow(Officials.dgvData, 0)
                   Assert.Equal("KrHUBERHAxxAUT", Officials.lblBarCode.Text)
                   Assert.Equal("KrHUBERHAxxAUT", ReadBarcode(Officials.picBarCode.Image))
               End Sub)
    End Sub

    <Fact>
    Public Sub OfficialPickedFromTheEditListIsSavedWithANewBarcode()
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans")
        Scenario.NewOfficial("Berger", "Eva")
        Ui.Run(Sub()
                   Officials.Show()
                   Officials.btnEdit.PerformClick()
                   Officials.cboSelection.SelectedIndex = 1
                   Assert.Equal("BERGER", Officials.TextBox1.Text)
                   ' TextBox5 is the licence type field. Saving builds the barcode with the new
                   ' "Cc" prefix, and the six-letter last name is cut to five letters, as "BERGE"
                   ' shows.
                   Officials.TextBox5.Text = "Chief Commissaire"
                   Officials.btnSave.PerformClick()
               End Sub)
        Dim rows = Scenario.ReadTable("Configuration\officials.xml")
        Assert.Equal(2, rows.Count)
        Assert.Equal({"Chief Commissaire", "CcBERGEEVxxGER"}, {rows(1)("LicType"), rows(1)("Barcode")})
    End Sub

    <Fact>
    Public Sub OfficialsAreSortedByTheTypedColumn()
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans")
        Scenario.NewOfficial("Berger", "Eva")
        Dialogs.Answer("Ja", "Yes")
        Scenario.AnswerInput("2")
        ShowAndPress(Function() Officials.btnSort)
        Assert.Equal({"BERGER", "HUBER"}, Column("Configuration\officials.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub OfficialDeleteAnsweredNoKeepsItAndYesRemovesIt()
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans")
        Scenario.NewOfficial("Berger", "Eva")
        Ui.Run(Sub()
                   Officials.Show()
                   Scenario.DoubleClickRow(Officials.dgvData, 0)
                   Dialogs.Answer("Nein", "No")
                   Officials.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"HUBER", "BERGER"}, Column("Configuration\officials.xml", "Lastname"))
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Officials.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"BERGER"}, Column("Configuration\officials.xml", "Lastname"))
    End Sub

    <Fact>
    Public Sub OfficialsAreExportedToCsv()
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans", phone:="0664 123")
        ShowAndPress(Function() Officials.btnExport)
        Dim lines = File.ReadAllLines(Program.WorkFile("Export\officials.csv"))
        Assert.Equal("Adressbook Officials;", lines(0))
        Assert.Equal("ID;Lastname;Firstname;Nation;License;Lic.type;Lic.no.;CodeUCI;Iss.on;Club;Phone;Email;Barcode;", lines(1))
        ' The default licence type "BMX-R" gives the barcode prefix "Rl". Email and the licence
        ' number fields stay empty.
        Assert.Equal("1;HUBER;Hans;GER;Ja;BMX-R;;;;BMX Club;0664 123;;RlHUBERHAxxGER;", lines(2))
    End Sub

    <Fact>
    Public Sub OfficialsListPrintsEveryOfficial()
        Program.Start()
        Scenario.NewOfficial("Huber", "Hans")
        Scenario.NewOfficial("Berger", "Eva", licenceType:="BMX-Kommissär")
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() ShowAndPress(Function() Officials.btnPrint))
        Assert.Contains("Adressbuch Offizielle", text)
        ' Nation, the "Ja" licence printed as "Lic:J", and the licence type follow the name on one
        ' line.
        Assert.Matches("HUBER\s+Hans\s+GER Lic:J BMX-R", text)
        ' The pattern stops before the umlaut, so how the printout renders "ä" does not matter.
        Assert.Matches("BERGER\s+Eva\s+GER Lic:J BMX-Kommiss", text)
    End Sub

End Class
