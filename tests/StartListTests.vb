Imports System.Xml.Linq

''' <summary>
''' The standard start lists (Mixed Motos off): moto start lists (frmSLSTARTLISTMOTOS) and the 1/4,
''' 1/2 and final start lists (frmSLSTARTLISTFIN4/2/1), made and printed as a user does it.
''' </summary>
Public Class StartListTests

    ''' <summary>
    ''' Two classes with four riders each and one runs schema row for four riders (one heat of
    ''' four, a pseudo final of four): Klassen laden counts a rider registered after the form was
    ''' opened, Startlisten erstellen writes one runs row per class and one race row per rider, and
    ''' the printed start list carries the organisation, name and date of the event.
    ''' </summary>
    <Fact>
    Public Sub StandardStartListsOfTwoClassesArePrintedUnderTheEvent()
        Program.Start()
        NewClass("Boys 8", 5, 10)
        NewClass("Girls 8", 5, 10, female:=True)
        EnterRaceRiders({"Amann", "Bergh", "Cramer", "Dorn"}, 11, Now.Year - 8)
        EnterRaceRiders({"Ebert", "Frank", "Gruber", "Heinz"}, 21, Now.Year - 8, female:=True)
        NewEvent("01.06.2024", "Std Cup", "Std Club")
        RegisterRaceRiders({"Amann", "Bergh", "Cramer"}, "Boys 8")
        RegisterRaceRiders({"Ebert", "Frank", "Gruber", "Heinz"}, "Girls 8")
        EnterRunsRow(4, "A", {4}, {}, {}, {0, 0, 4})

        Dim f = OpenMotoStartLists()
        Dim cls = EventFileRows("20240601", "CLS.xml")
        Assert.Equal({"Boys 8", "3", "1"}, {cls(0).@Class, cls(0).@NumOfRiders, cls(0).@Relation})
        Assert.Equal({"Girls 8", "4", "2"}, {cls(1).@Class, cls(1).@NumOfRiders, cls(1).@Relation})

        RegisterRaceRiders({"Dorn"}, "Boys 8")
        Ui.Run(Sub() f.btnLoadClasses.PerformClick())
        Assert.Equal("4", EventFileRows("20240601", "CLS.xml")(0).@NumOfRiders)
        Ui.Run(Sub() Assert.StartsWith("4", f.lblRider1.Text.Trim()))

        CreateStdStartLists(f)
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Keine doppelten Startnummer vorhanden"))
        Dim runs = EventFileRows("20240601", "RUNS.xml")
        Assert.Equal(2, runs.Count)
        Assert.Equal({"1", "Boys 8", "1", "4", "101"}, {runs(0).@Relation, runs(0).@Classes, runs(0).@RunNoMoto1, runs(0).@RidersOnMoto1, runs(0).@RunNoFin1_P})
        Assert.Equal({"2", "Girls 8", "2", "4", "102"}, {runs(1).@Relation, runs(1).@Classes, runs(1).@RunNoMoto1, runs(1).@RidersOnMoto1, runs(1).@RunNoFin1_P})
        Dim race = EventFileRows("20240601", "RACE.xml")
        Assert.Equal(8, race.Count)
        For Each cl In {"Boys 8", "Girls 8"}
            Dim rows = race.Where(Function(r) r.@Class = cl).ToList()
            Assert.Equal(4, rows.Count)
            Assert.Single(rows.Select(Function(r) r.@MotoRunNo).Distinct())
            Assert.Equal({"1", "2", "3", "4"}, rows.Select(Function(r) r.@MotoPos).OrderBy(Function(p) p).ToArray())
        Next

        Dim text = PrintedList(f)
        Assert.Contains("Std Club", text)
        Assert.Contains("Std Cup 01.06.2024", text)
        Assert.Contains("Lauf Nr./Run No.: 1 Boys 8", text)
        Assert.Contains("Lauf Nr./Run No.: 2 Girls 8", text)
        Assert.Contains("11 AMANN Tom", text)
    End Sub

    ''' <summary>
    ''' Started again on the saved files and the event picked, Startlisten > Vorläufe finds the
    ''' event's race classes and counts their riders.
    ''' </summary>
    <Fact>
    Public Sub MotoStartListsAfterARestartFindTheRaceClasses()
        Program.Start()
        NewClass("Boys 8", 5, 10)
        EnterRaceRiders({"Amann", "Bergh"}, 11, Now.Year - 8)
        NewEvent("01.06.2024", "Std Cup", "Std Club")
        RegisterRaceRiders({"Amann", "Bergh"}, "Boys 8")
        Program.Restart()
        PickEvent("Std Cup")
        OpenMotoStartLists()
        Dim cls = EventFileRows("20240601", "CLS.xml")(0)
        Assert.Equal({"Boys 8", "2"}, {cls.@Class, cls.@NumOfRiders})
    End Sub

    ''' <summary>
    ''' The race class of 33 riders: its start lists are five heats of 7/7/7/6/6 (runs 1-5), four
    ''' 1/4 finals (401-404), two 1/2 finals (201, 202) and the B and A final (101, 102); the set
    ''' rider starts in heat 1 from slot 1 and a second one (Bauer) in heat 2 from slot 7, the
    ''' riders drawn after him fill the slots below, every slot gets its gates of motos 1-3 from the
    ''' start positions table, and Exportieren writes the start lists to Export\20240701RACE.csv.
    ''' </summary>
    <Fact>
    Public Sub MotoStartListsPlaceTheSetRiderAndTheGatesAndAreExported()
        BuildRace(RaceStep.Registered)
        ' A second set rider on the last slot of heat 2 fills that heat up to its highest slot.
        EnterSetListRow(5, "A", 2, {0, 7})
        SetRiderSetPosition("Bauer", 2)
        Dim f = OpenMotoStartLists()
        Dim cls = RaceEventRows("CLS.xml")(0)
        Assert.Equal({RaceClassName, "33", "3"}, {cls.@Class, cls.@NumOfRiders, cls.@MinRiders})
        Ui.Run(Sub() Assert.Equal("Klasse OK", f.lblRemark1.Text))

        CreateStdStartLists(f)
        Dim runs = RaceEventRows("RUNS.xml").Single()
        Assert.Equal({"1", "7", "2", "7", "3", "7", "4", "6", "5", "6", "0"},
                     {runs.@RunNoMoto1, runs.@RidersOnMoto1, runs.@RunNoMoto2, runs.@RidersOnMoto2, runs.@RunNoMoto3, runs.@RidersOnMoto3,
                      runs.@RunNoMoto4, runs.@RidersOnMoto4, runs.@RunNoMoto5, runs.@RidersOnMoto5, runs.@RunNoMoto6})
        Assert.Equal({"401", "402", "403", "404", "201", "202", "102", "101", "0"},
                     {runs.@RunNoFin4_1, runs.@RunNoFin4_2, runs.@RunNoFin4_3, runs.@RunNoFin4_4, runs.@RunNoFin2_1, runs.@RunNoFin2_2,
                      runs.@RunNoFin1_A, runs.@RunNoFin1_B, runs.@RunNoFin1_P})
        Assert.Equal("1", runs.@RelationMixed)

        Dim race = RaceEventRows("RACE.xml")
        Assert.Equal(33, race.Count)
        Assert.Equal({7, 7, 7, 6, 6}, {"1", "2", "3", "4", "5"}.Select(Function(h) race.Where(Function(r) r.@MotoRunNo = h).Count()).ToArray())
        Dim setRider = RaceFileRow(RacePlate(RaceSetRider))
        Assert.Equal({"1", "1", "1 - 8 - 4"}, {setRider.@MotoRunNo, setRider.@MotoPos, setRider.@StartPos})
        Dim bauer = RaceFileRow(RacePlate("Bauer"))
        Assert.Equal({"2", "7"}, {bauer.@MotoRunNo, bauer.@MotoPos})
        Dim gates = {"1 - 8 - 4", "2 - 7 - 5", "3 - 6 - 3", "4 - 5 - 6", "5 - 4 - 2", "6 - 3 - 7", "7 - 2 - 1"}
        Assert.All(race, Sub(r) Assert.Equal(gates(CInt(r.@MotoPos) - 1), r.@StartPos))

        Ui.Run(Sub() f.btnExport.PerformClick())
        Dim csv = File.ReadAllLines(Program.WorkFile("Export\20240701RACE.csv"))
        Assert.Equal(33, csv.Length)
        Assert.Equal("1;Boys 14;201;ADLER;Tom;GER;BMX Club;M;2010;1 - 8 - 4;", csv(0))
    End Sub

    ''' <summary>
    ''' Klasse neu mischen, Yes, the class ticked, Mischen, Yes: the class is mixed again (the set
    ''' rider keeps heat 1, slot 1, every heat keeps its size), the Mischen button hides again and
    ''' the printed start list tells it was mixed twice.
    ''' </summary>
    <Fact>
    Public Sub RemixedClassIsMixedAgainAndPrintedAsMixedTwice()
        BuildRace(RaceStep.StartLists)
        Dim f = OpenMotoStartLists()
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Dialogs.Answer("OK")
                   f.btnRemixClass.PerformClick()
                   Assert.True(f.btnMixNow.Visible)
                   f.chkClass1.Checked = True
                   Dialogs.Answer("Ja", "Yes")
                   f.btnMixNow.PerformClick()
                   Assert.False(f.btnMixNow.Visible)
                   Assert.False(f.chkClass1.Checked)
               End Sub)
        Dim race = RaceEventRows("RACE.xml")
        Assert.Equal({7, 7, 7, 6, 6}, {"1", "2", "3", "4", "5"}.Select(Function(h) race.Where(Function(r) r.@MotoRunNo = h).Count()).ToArray())
        Assert.Equal({"1", "1"}, {RaceFileRow("201").@MotoRunNo, RaceFileRow("201").@MotoPos})
        Assert.Equal("2", RaceEventRows("RUNS.xml").Single().@RelationMixed)

        Dim text = PrintedList(f)
        Assert.Contains("STARTLISTE / STARTERS LIST", text)
        Assert.Contains("Lauf Nr./Run No.: 5 Boys 14", text)
        Assert.Contains("5. von 5 Vorläufen", text)
        Assert.Contains("Class mixed for 2 time(s)", text)
        Assert.Contains("4 riders qualified for final runs", text)
        Assert.Contains("201 ADLER Tom", text)
    End Sub

    ''' <summary>
    ''' Startlisten > 1/4 Finale after the motos: places 1-4 of the five heats, 20 riders, go into
    ''' the four 1/4 finals 401-404 with five riders on gates 1-5 each; the list prints.
    ''' </summary>
    <Fact>
    Public Sub QuarterFinalStartListsAreBuiltFromTheMotosAndPrinted()
        BuildRace(RaceStep.Motos)
        Dim f = OpenFinalStartLists(4)
        Dim race = RaceEventRows("RACE.xml")
        Dim fin4 = race.Where(Function(r) r.@F4RunNo <> "").ToList()
        Assert.Equal(20, fin4.Count)
        Assert.All(fin4, Sub(r) Assert.InRange(CInt(r.@PlcMotos), 1, 4))
        For Each runNo In {"401", "402", "403", "404"}
            Assert.Equal({"1", "2", "3", "4", "5"}, fin4.Where(Function(r) r.@F4RunNo = runNo).Select(Function(r) r.@F4SPos).OrderBy(Function(p) p).ToArray())
        Next

        Dim text = PrintedList(f)
        Assert.Contains("STARTLISTE 1/4 FINAL LÄUFE", text)
        Assert.Contains("Lauf Nr./Run No.: 404 Boys 14", text)
        Assert.Contains("4. von 4 1/4 Final Läufe", text)
        Assert.Contains("4 riders qualified for 1/2 final runs", text)
        Assert.Contains("201 ADLER Tom", text)
    End Sub

    ''' <summary>
    ''' Startlisten > 1/2 Finale after the 1/4 finals: places 1-4 of the four 1/4 finals go into
    ''' the 1/2 finals 201 and 202 with eight riders on gates 1-8 each; the list prints.
    ''' </summary>
    <Fact>
    Public Sub SemiFinalStartListsAreBuiltFromTheQuarterFinalsAndPrinted()
        BuildRace(RaceStep.QuarterFinals)
        Dim f = OpenFinalStartLists(2)
        Dim race = RaceEventRows("RACE.xml")
        Dim fin2 = race.Where(Function(r) r.@F2RunNo <> "").ToList()
        Assert.Equal(16, fin2.Count)
        Assert.All(fin2, Sub(r) Assert.InRange(CInt(r.@F4Plc), 1, 4))
        For Each runNo In {"201", "202"}
            Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, fin2.Where(Function(r) r.@F2RunNo = runNo).Select(Function(r) r.@F2SPos).OrderBy(Function(p) p).ToArray())
        Next

        Dim text = PrintedList(f)
        Assert.Contains("STARTLISTE 1/2 FINAL LÄUFE", text)
        Assert.Contains("Lauf Nr./Run No.: 202 Boys 14", text)
        Assert.Contains("2. von 2 1/2 - Final Läufe", text)
        Assert.Contains("201 ADLER Tom", text)
    End Sub

    ''' <summary>
    ''' Startlisten > Finale after the 1/2 finals: places 1-4 of both 1/2 finals start in the A
    ''' final 102, places 5-8 in the B final 101, on gates 1-8; the list prints.
    ''' </summary>
    <Fact>
    Public Sub FinalStartListsAreBuiltFromTheSemiFinalsAndPrinted()
        BuildRace(RaceStep.SemiFinals)
        Dim f = OpenFinalStartLists(1)
        Dim race = RaceEventRows("RACE.xml")
        Dim finalA = race.Where(Function(r) r.@F1ARunNo = "102").ToList()
        Dim finalB = race.Where(Function(r) r.@F1BRunNo = "101").ToList()
        Assert.Equal(8, finalA.Count)
        Assert.Equal(8, finalB.Count)
        Assert.All(finalA, Sub(r) Assert.InRange(CInt(r.@F2Plc), 1, 4))
        Assert.All(finalB, Sub(r) Assert.InRange(CInt(r.@F2Plc), 5, 8))
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, finalA.Select(Function(r) r.@F1SPos).OrderBy(Function(p) p).ToArray())

        Dim text = PrintedList(f)
        Assert.Contains("STARTLISTE FINAL LÄUFE", text)
        Assert.Contains("Lauf Nr./Run No.: 101 Boys 14", text)
        Assert.Contains("B - Finale / B - Final Run", text)
        Assert.Contains("Lauf Nr./Run No.: 102 Boys 14", text)
        Assert.Contains("A - Finale / A - Final Run", text)
        Assert.Contains("201 ADLER Tom", text)
    End Sub

    ''' <summary>
    ''' What the start list form checks: a class below its minimum is marked to be combined;
    ''' Startlisten erstellen answered No (first or second question) writes nothing; two riders
    ''' with one plate in a class are reported as double plates; Klasse neu mischen answered No
    ''' leaves the Mischen button hidden, and Mischen answered No changes no rider.
    ''' </summary>
    <Fact>
    Public Sub StartListChecksAndQuestionsAnsweredNo()
        Program.Start()
        NewClass("Boys 8", 5, 10, minRiders:=5)
        EnterRaceRiders({"Amann", "Bergh", "Cramer"}, 11, Now.Year - 8)
        EnterRaceRiders({"Dorn"}, 12, Now.Year - 8)
        NewEvent("01.06.2024", "Std Cup", "Std Club")
        RegisterRaceRiders({"Amann", "Bergh", "Cramer", "Dorn"}, "Boys 8")
        EnterRunsRow(4, "A", {4}, {}, {}, {0, 0, 4})

        Dim f = OpenMotoStartLists()
        Ui.Run(Sub() Assert.Equal("Klasse zusammenlegen !", f.lblRemark1.Text))
        Ui.Run(Sub()
                   Dialogs.Answer("Nein", "No")
                   f.btnCreateStartlist.PerformClick()
                   Dialogs.Answer("Ja", "Yes")
                   Dialogs.Answer("Nein", "No")
                   f.btnCreateStartlist.PerformClick()
               End Sub)
        Assert.False(File.Exists(Program.WorkFile("Database\20240601RUNS.xml")))
        Assert.False(File.Exists(Program.WorkFile("Database\20240601RACE.xml")))

        CreateStdStartLists(f)
        Dim report = Dialogs.Messages.Last()
        Assert.Contains("Bitte die doppelten Startnummern korrigieren", report)
        Assert.Contains("12  BERGH Tom", report)
        Assert.Contains("12  DORN Tom", report)

        Dim before = File.ReadAllText(Program.WorkFile("Database\20240601RACE.xml"))
        Ui.Run(Sub()
                   Dialogs.Answer("Nein", "No")
                   f.btnRemixClass.PerformClick()
                   Assert.False(f.btnMixNow.Visible)
                   Dialogs.Answer("Ja", "Yes")
                   Dialogs.Answer("OK")
                   f.btnRemixClass.PerformClick()
                   f.chkClass1.Checked = True
                   Dialogs.Answer("Nein", "No")
                   f.btnMixNow.PerformClick()
                   Assert.True(f.btnMixNow.Visible)
               End Sub)
        Assert.Equal(before, File.ReadAllText(Program.WorkFile("Database\20240601RACE.xml")))
    End Sub

    ''' <summary>
    ''' The start list of a start list form printed by its Drucken button (the print dialog
    ''' answered), as text with every run of white space made one blank.
    ''' </summary>
    Private Shared Function PrintedList(ByVal f As Form) As String
        Printer.AnswerPrintDialog()
        Dim printed = Printer.PrintedText(Sub() Ui.Ctl(Of Button)(f, "btnPrint").PerformClick())
        Return System.Text.RegularExpressions.Regex.Replace(printed, "\s+", " ")
    End Function
End Class
