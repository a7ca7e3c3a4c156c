' Issue 11 (Mixed Motos) with issue 7 (fixed start positions) and issue 8 (the MM result forms):
' a Mixed Motos race run through its start list and finish entry forms.
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports MM = BMXRace.Tests.MixedMotosScenario

Public Class MixedMotosTests

    <Fact>
    Public Sub MotoStartListsAreCreatedFromTheClassesAndPrinted()
        MM.NewRace()
        Dim f = MM.CreateStartLists()
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Startlisten wurden erfolgreich erstellt"))
        Assert.Single(MM.EventRows("CLS.xml"), Function(c) c.@Class = MM.RaceClass AndAlso c.@Relation = "1")
        ' The runs file numbers the heats of the relation: motos 1-2, 1/4 finals 401-404, 1/2 finals 201-202, A final 101.
        Dim rel = MM.EventRows("RUNS.xml").Single()
        Assert.Equal({MM.RaceClass, "1", "4", "2", "4", "401", "404", "201", "202", "101", "4", "8"},
                     {rel.@Classes, rel.@RunNoMoto1, rel.@RidersOnMoto1, rel.@RunNoMoto2, rel.@RidersOnMoto2, rel.@RunNoFin4_1,
                      rel.@RunNoFin4_4, rel.@RunNoFin2_1, rel.@RunNoFin2_2, rel.@RunNoFin1_A, rel.@RidersOnFin1_A, rel.@RidersPerRelation})
        ' Every rider has a run/gate in each moto: moto 1 in runs 1-2, moto 2 in 3-4, moto 3 in 5-6,
        ' each heat on gates 1-4 as the optimised start positions set them: a rider's start block
        ' (1-3) turns from moto to moto, 1 > 3 > 2, 2 > 1 > 3, 3 > 2 > 1.
        Dim rows = MM.RaceRows()
        Assert.Equal(8, rows.Count)
        For moto = 1 To 3
            Dim entries = rows.Select(Function(r) r.Attribute("SPoMoto" & moto).Value.Split("/"c)).ToList()
            For Each heat In entries.GroupBy(Function(e) e(0))
                Assert.Contains(CInt(heat.Key), {2 * moto - 1, 2 * moto})
                Assert.Equal({"1", "2", "3", "4"}, heat.Select(Function(e) e(1)).OrderBy(Function(g) g))
            Next
        Next
        Dim blocks As New Dictionary(Of String, String) From {{"1", "132"}, {"2", "213"}, {"3", "321"}}
        Assert.All(rows, Sub(r) Assert.Equal(blocks(r.Attribute("S-Block1").Value), r.Attribute("S-Block1").Value & r.Attribute("S-Block2").Value & r.Attribute("S-Block3").Value))

        ' The hang-out list (mode 34) gives each rider his three motos, the detail list (mode 35) each heat.
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() f.btnPrintHangOut.PerformClick())
        Assert.Contains("STARTLISTE / STARTERS LIST", text)
        For Each r In rows
            Assert.Matches(r.@StartNo & "\s+" & r.@Lastname & " Tom .*BMX Club\s+" & r.@SPoMoto1 & "\s+" & r.@SPoMoto2 & "\s+" & r.@SPoMoto3, text)
        Next
        Printer.AnswerPrintDialog()
        text = Printer.PrintedText(Sub() f.btnPrintDetail.PerformClick())
        For heatNo = 1 To 6
            Assert.Matches("Moto " & (heatNo + 1) \ 2 & "\s+Lauf.*Run No\.: " & heatNo & "\s+" & MM.RaceClass, text)
        Next
        Assert.Contains("END OF MOTO RUNS #3", text)

        ' Creating again with no class ticked (creating unticks them) is refused and changes nothing.
        Dim before = File.ReadAllText(Program.WorkFile("Database\" & SelectedEventFile() & "RACE.xml"))
        Ui.Run(Sub() f.btnCreateStartlist.PerformClick())
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Startlisten wurden bereits erstellt"))
        Assert.Equal(before, File.ReadAllText(Program.WorkFile("Database\" & SelectedEventFile() & "RACE.xml")))

        ' Opened again, the form shows the class with its riders; a class added to the master data
        ' comes in with Klassen neu laden.
        Ui.Run(Sub()
                   CloseForm(f, f.btnExit)
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.MotoStartlistsToolStripMenuItem.PerformClick()
               End Sub)
        Dim again = OpenForm(Of frmSLSTARTLISTMOTOSMM)()
        Assert.NotSame(f, again)
        Ui.Run(Sub() Assert.Equal({MM.RaceClass, "8(3)", "1", "OK", ""}, {again.chkClass1.Text, again.lblRider1.Text, again.txtRelation1.Text, again.lblRemark1.Text, again.chkClass2.Text}))
        NewClass("Girls 10", 5, 99, female:=True, minRiders:=3)
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   again.btnLoadClasses.PerformClick()
                   Assert.Equal({"Girls 10", "0(3)", "2"}, {again.chkClass2.Text, again.lblRider2.Text, again.txtRelation2.Text})
               End Sub)
        Assert.Equal({MM.RaceClass, "Girls 10"}, MM.EventRows("CLS.xml").Select(Function(c) c.@Class))
    End Sub

    <Fact>
    Public Sub WithoutOptimisedStartPositionsTheGatesFollowTheFixedTableOfTheTrack()
        MM.NewRace(trackB:=True)
        Ui.Run(Sub() BMX_Race.modOptStartPositions.OptStartPositions = False)
        Try
            MM.CreateStartLists()
        Finally
            Ui.Run(Sub() BMX_Race.modOptStartPositions.OptStartPositions = True)
        End Try
        ' Track B has 6 gates: the four riders of a moto 1 heat stand on gates 6 to 3, and keep
        ' their heat in motos 2 and 3 (runs + 2 and + 4) on the gates SetPos gives for track B.
        Dim setPosB As New Dictionary(Of String, String()) From {{"6", {"2", "3"}}, {"5", {"3", "2"}}, {"4", {"1", "6"}}, {"3", {"6", "1"}}}
        Dim rows = MM.RaceRows()
        Assert.Equal(8, rows.Count)
        For Each r In rows
            Dim m1 = r.@SPoMoto1.Split("/"c)
            Assert.True(setPosB.ContainsKey(m1(1)), r.@SPoMoto1)
            Assert.Equal(CStr(CInt(m1(0)) + 2) & "/" & setPosB(m1(1))(0), r.@SPoMoto2)
            Assert.Equal(CStr(CInt(m1(0)) + 4) & "/" & setPosB(m1(1))(1), r.@SPoMoto3)
        Next
        For Each heat In rows.GroupBy(Function(r) r.@SPoMoto1.Split("/"c)(0))
            Assert.Equal({"3", "4", "5", "6"}, heat.Select(Function(r) r.@SPoMoto1.Split("/"c)(1)).OrderBy(Function(g) g))
        Next
    End Sub

    <Fact>
    Public Sub StartListsWithAPlateTwiceInAClassOpenTheDoublePlateFix()
        MM.NewRace(lastPlate:="11")
        MM.CreateStartLists()
        Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Startlisten wurden erfolgreich erstellt"))
        Dim fix = OpenForm(Of frmFIXDOUBLEPLATES)()
        Assert.NotNull(fix)
        Ui.Run(Sub()
                   Assert.Equal({"11", "11"}, {Ui.Ctl(Of TextBox)(fix, "TextBox1").Text, Ui.Ctl(Of TextBox)(fix, "TextBox2").Text})
                   Assert.Equal({"ADLER Tom", "HAUSER Tom"}, {Ui.Ctl(Of Label)(fix, "Label1").Text, Ui.Ctl(Of Label)(fix, "Label2").Text}.Select(Function(t) t.Substring(0, 25).Trim()).OrderBy(Function(t) t))
               End Sub)
    End Sub

    <Fact>
    Public Sub MotoFinishTypedScannedOrDraggedIsStoredWithPointsAndRanking()
        MM.NewRace()
        MM.CreateStartLists()
        Dim f = MM.OpenMotoResults()
        Dim shown As String() = Nothing
        Ui.Run(Sub()
                   Assert.Equal({"    Lauf #1", "    Lauf #2"}, f.cboSelection.Items.Cast(Of String)())
                   f.cboSelection.SelectedIndex = 0
                   shown = ShownRunPlates(f)
                   ' The first plate dragged to place 1, the second scanned (the 14-character
                   ' barcode turns into the plate and moves on), the rest typed, the last one DSQ.
                   DragPlate(f, 1, 1)
                   Assert.Equal(shown(0), f.txtMan1.Text)
                   f.txtMan2.Focus()
                   f.txtMan2.Text = MM.RaceRow(shown(1)).@Barcode
                   Assert.Equal(shown(1), f.txtMan2.Text)
                   Assert.True(f.txtMan3.Focused)
                   f.txtMan3.Text = shown(2)
                   f.txtMan4.Focus()
                   f.txtMan4.Text = shown(3)
                   f.btnDSQ.PerformClick()
                   Dialogs.Answer("Ja", "Yes")
                   f.btnManOK.PerformClick()
                   Assert.Equal({"1", "2", "3", "4"}, {f.lblMoto1_1.Text, f.lblMoto1_2.Text, f.lblMoto1_3.Text, f.lblMoto1_4.Text}.OrderBy(Function(x) x))
               End Sub)
        ' The heat of run 1 is the riders whose moto 1 entry is in run 1.
        Assert.Equal(MM.RaceRows().Where(Function(r) r.@SPoMoto1.StartsWith("1/")).Select(Function(r) r.@StartNo).OrderBy(Function(x) x), shown.OrderBy(Function(x) x))
        For k = 0 To 3
            Dim r = MM.RaceRow(shown(k))
            Assert.Equal({CStr(k + 1), If(k = 3, "DSQ", ""), If(k = 3, "100", CStr(k + 1))}, {r.@ResMoto1, r.@RemMoto1, r.@PtsMotos})
        Next

        ' The moto start list of the run is printed (mode 33) with the event's name.
        Dialogs.Answer("Ja", "Yes")
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() f.btnPrintMotoStartlists.PerformClick())
        Assert.Contains("Zielerfassung Vorläufe/Motos", text)
        Assert.Matches("Mixed Cup\s+01\.06\.2024\s+Rennleiter:", text)
        Assert.Matches("Lauf #1\s+Moto", text)
        Assert.Contains("Vorlauf Startliste nur bei GESETZTEN Klassen", text)

        ' The other runs of motos 1 to 3 (switched with the moto buttons) entered as shown;
        ' leaving the form ranks the class by the points of the three motos.
        Ui.Run(Sub()
                   f.cboSelection.SelectedIndex = 1
                   EnterRunFinish(f, 1, ShownRunPlates(f))
                   f.btnMoto2.PerformClick()
                   Assert.Equal({"    Lauf #3", "    Lauf #4"}, f.cboSelection.Items.Cast(Of String)())
                   EnterAllRunsAsShown(f)
                   f.btnMoto3.PerformClick()
                   EnterAllRunsAsShown(f)
                   f.Close()
               End Sub)
        Dim rows = MM.RaceRows()
        For Each r In rows
            Assert.Equal(CInt(r.@PtsMotos), {r.@ResMoto1, r.@ResMoto2, r.@ResMoto3}.Sum(Function(p) CInt(p)) + If(r.@RemMoto1 = "DSQ", 100 - 4, 0))
        Next
        Dim ranked = rows.OrderBy(Function(r) CInt(r.@PlcMotos)).ToList()
        Assert.Equal(Enumerable.Range(1, 8), ranked.Select(Function(r) CInt(r.@PlcMotos)))
        Assert.Equal(ranked.Select(Function(r) CInt(r.@PtsMotos)).OrderBy(Function(p) p), ranked.Select(Function(r) CInt(r.@PtsMotos)))
        Assert.Equal(shown(3), ranked.Last().@StartNo)
    End Sub

    ''' <summary>Closing the moto finish entry ranks the class and keeps every rider's ID.</summary>
    <Fact>
    Public Sub ClosingMotoFinishEntryKeepsTheRiderIds()
        MM.NewRace()
        MM.CreateStartLists()
        Dim ids = MM.RaceRows().Select(Function(r) r.@StartNo & ":" & r.@ID).ToList()
        Dim f = MM.OpenMotoResults()
        Ui.Run(Sub() f.Close())
        Assert.Equal(ids, MM.RaceRows().Select(Function(r) r.@StartNo & ":" & r.@ID))
    End Sub

    <Fact>
    Public Sub MotoFinishWithAPlateNotInTheRunOrADeclinedOverwriteStoresNothing()
        MM.NewRace()
        MM.CreateStartLists()
        Dim f = MM.OpenMotoResults()
        Ui.Run(Sub()
                   f.cboSelection.SelectedIndex = 0
                   Dim shown = ShownRunPlates(f)
                   Dim other = MM.RaceRows().First(Function(r) r.@SPoMoto1.StartsWith("2/")).@StartNo
                   EnterRunFinish(f, 0, {other, shown(1), shown(2), shown(3)})
                   Assert.Equal(Color.Red, f.txtMan1.BackColor)
                   Assert.Equal(Color.LightBlue, f.txtMan2.BackColor)
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Falsche Startnummer oder fehlender Fahrer"))
                   Assert.All(MM.RaceRows(), Sub(r) Assert.Equal("", r.@ResMoto1))

                   ' Stored, then entered again the other way round: the overwrite answered No.
                   EnterRunFinish(f, 0, shown)
                   EnterRunFinish(f, 0, shown.Reverse().ToArray(), "Ja", "Nein")
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Lauf ist bereits abgeschlossen"))
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Es wurde keine Änderungen am Ergebis durchgeführt"))
                   For k = 0 To 3
                       Assert.Equal(CStr(k + 1), MM.RaceRow(shown(k)).@ResMoto1)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub FinalsAreDrawnFromTheRoundBeforeAndTheirFinishesStored()
        MM.NewRace()
        MM.CreateStartLists()
        Dim motos = MM.OpenMotoResults()
        EnterAllMotosAsShown(motos)
        Ui.Run(Sub() motos.btnGotoStartlistsF4.PerformClick())

        ' 1/4 finals: the moto ranking dealt over the runs 401-404 (places 1-4, then 8-5).
        Dim deal4 = {"401/1", "402/1", "403/1", "404/1", "404/2", "403/2", "402/2", "401/2"}
        Dim rows = MM.RaceRows()
        For Each r In rows
            Assert.Equal(deal4(CInt(r.@PlcMotos) - 1), r.@F4RunNo & "/" & r.@F4SPos)
        Next
        Dim sl4 = OpenForm(Of frmSLSTARTLISTFIN4MM)()
        Dim lists = PrintLists(sl4.btnPrintHangOut, sl4.btnPrintDetail)
        Assert.Contains("STARTLISTE 1/4 FINAL LÄUFE", lists(0))
        Assert.Matches("Fin4\s+Lauf.*Run No\.: 404\s+" & MM.RaceClass, lists(1))
        For Each r In rows
            Assert.Matches("F4\s+" & r.@PlcMotos & " \(\s*" & r.@PtsMotos & "\)\s+" & Rider(r) & r.@F4RunNo & "/" & r.@F4SPos, lists(0))
            Assert.Matches(Rider(r) & r.@F4RunNo & "/" & r.@F4SPos, lists(1))
        Next
        Ui.Run(Sub() sl4.btnRegisterResultsF4.PerformClick())
        Dim res4 = OpenForm(Of frmRESULTSFIN4MM)()
        CheckAndEnterFinishes(res4, "F4RunNo", "F4Plc", {"401", "402", "403", "404"})
        Ui.Run(Sub() res4.btnGotoStartlistsF2.PerformClick())

        ' 1/2 finals: the winners of the 1/4 finals, 401 and 404 to run 201, 402 and 403 to 202.
        Dim deal2 As New Dictionary(Of String, String) From {{"401", "201/1"}, {"402", "202/1"}, {"403", "202/2"}, {"404", "201/2"}}
        rows = MM.RaceRows()
        For Each r In rows
            Assert.Equal(If(r.@F4Plc = "1", deal2(r.@F4RunNo), "/"), r.@F2RunNo & "/" & r.@F2SPos)
        Next
        Dim sl2 = OpenForm(Of frmSLSTARTLISTFIN2MM)()
        lists = PrintLists(sl2.btnPrintHangOut, sl2.btnPrintDetail)
        Assert.Contains("STARTLISTE 1/2 FINAL LÄUFE", lists(0))
        Assert.Matches("Fin2\s+Lauf.*Run No\.: 202\s+" & MM.RaceClass, lists(1))
        For Each r In rows
            Assert.Matches(If(r.@F4Plc = "1", "F2", "out") & "\s+\d+\s+" & Rider(r) & r.@F2RunNo & "/" & r.@F2SPos, lists(0))
        Next
        For Each r In rows.Where(Function(x) x.@F4Plc = "1")
            Assert.Matches(Rider(r) & r.@F2RunNo & "/" & r.@F2SPos, lists(1))
        Next
        Ui.Run(Sub() sl2.btnRegisterResultsF2.PerformClick())
        Dim res2 = OpenForm(Of frmRESULTSFIN2MM)()
        CheckAndEnterFinishes(res2, "F2RunNo", "F2Plc", {"201", "202"})
        Ui.Run(Sub() res2.btnGotoStartlistsF1.PerformClick())

        ' The A final of four (the class has no B final): the 1/2 final places dealt 201/1,
        ' 202/1, 202/2, 201/2.
        Dim deal1 As New Dictionary(Of String, String) From {{"201/1", "101/1"}, {"202/1", "101/2"}, {"202/2", "101/3"}, {"201/2", "101/4"}}
        rows = MM.RaceRows()
        For Each r In rows
            Dim semi = r.@F2RunNo & "/" & r.@F2Plc
            Assert.Equal(If(deal1.ContainsKey(semi), deal1(semi), "/"), r.@F1ARunNo & "/" & r.@F1SPos)
        Next
        Dim sl1 = OpenForm(Of frmSLSTARTLISTFIN1MM)()
        lists = PrintLists(sl1.btnPrintHangOut, sl1.btnPrintDetail)
        Assert.Contains("STARTLISTE FINAL LÄUFE", lists(0))
        Assert.Matches("Fin1\s+Lauf.*Run No\.: 101\s+" & MM.RaceClass & "\s+A - Finale", lists(1))
        For Each r In rows.Where(Function(x) x.@F1ARunNo = "101")
            Assert.Matches("F1A\s+\d+\s+" & Rider(r) & "101/" & r.@F1SPos, lists(0))
            Assert.Matches(Rider(r) & "101/" & r.@F1SPos, lists(1))
        Next
        Ui.Run(Sub() sl1.btnRegisterResultsF1.PerformClick())
        Dim res1 = OpenForm(Of frmRESULTSFIN1MM)()
        CheckAndEnterFinishes(res1, "F1ARunNo", "F1APlc", {"101"})
        Ui.Run(Sub() Assert.Equal("A-Finale", res1.lblFinalType.Text))
        ' The A final's places are the overall places.
        rows = MM.RaceRows()
        Assert.All(rows, Sub(r) Assert.Equal(r.@F1APlc, r.@Place))
        Assert.Equal({"1", "2", "3", "4"}, rows.Select(Function(r) r.@Place).Where(Function(p) p <> "").OrderBy(Function(p) p))

        ' The 1/2 final start list opened again: Cancel on the first deletion warning asks nothing more.
        Dialogs.Answer("Abbrechen", "Cancel")
        Ui.Run(Sub() BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN2MM.Show())
        Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Wollen Sie wirklich alle Ergebnisse der 1/2 Final Läufe löschen"))
    End Sub

    ''' <summary>
    ''' Two classes in the finals: the hang-out list of the final start lists, printed after the
    ''' detail list, still names each class (before, the detail list left the A final's class on
    ''' the second class).
    ''' </summary>
    <Fact>
    Public Sub FinalHangOutListPrintedAfterTheDetailListNamesEachClass()
        MM.NewRace()
        NewClass("Girls 10", 5, 99, female:=True, minRiders:=3)
        Dim girls = {"Albers", "Berger", "Conrad", "Dietz", "Engel", "Fink", "Gerber", "Horn"}
        For i = 0 To girls.Length - 1
            NewRider(girls(i), "Tom", CStr(21 + i), Now.Year - 10, female:=True)
            Register(girls(i), "Girls 10")
        Next
        MM.CreateStartLists()
        Dim motos = MM.OpenMotoResults()
        EnterAllMotosAsShown(motos)
        Ui.Run(Sub() motos.btnGotoStartlistsF4.PerformClick())
        Ui.Run(Sub() OpenForm(Of frmSLSTARTLISTFIN4MM)().btnRegisterResultsF4.PerformClick())
        Dim res4 = OpenForm(Of frmRESULTSFIN4MM)()
        EnterAllRunsAsShown(res4)
        Ui.Run(Sub() res4.btnGotoStartlistsF2.PerformClick())
        Ui.Run(Sub() OpenForm(Of frmSLSTARTLISTFIN2MM)().btnRegisterResultsF2.PerformClick())
        Dim res2 = OpenForm(Of frmRESULTSFIN2MM)()
        EnterAllRunsAsShown(res2)
        Ui.Run(Sub() res2.btnGotoStartlistsF1.PerformClick())

        Dim sl1 = OpenForm(Of frmSLSTARTLISTFIN1MM)()
        Dim lists = PrintLists(sl1.btnPrintDetail, sl1.btnPrintHangOut)
        Assert.Contains(MM.RaceClass, lists(1))
        Assert.Contains("Girls 10", lists(1))
    End Sub

    ''' <summary>A rider's line in the printed lists: start number, name, ..., club, then the run/gate.</summary>
    Private Shared Function Rider(ByVal r As XElement) As String
        Return r.@StartNo & "\s+" & r.@Lastname & " Tom .*BMX Club\s+"
    End Function

    ''' <summary>The hang-out list (mode 34) and the detail list (mode 35) of a start list form, printed.</summary>
    Private Shared Function PrintLists(ByVal hangOut As Button, ByVal detail As Button) As String()
        Printer.AnswerPrintDialog()
        Dim a = Printer.PrintedText(Sub() hangOut.PerformClick())
        Printer.AnswerPrintDialog()
        Dim b = Printer.PrintedText(Sub() detail.PerformClick())
        Return {a, b}
    End Function

    ''' <summary>
    ''' Issue 8 on one result form: its runs are listed, the first run shows its riders, the first
    ''' plate dragged onto place 1 fills it, a plate of another run turns its box red and stores
    ''' nothing; then every run is entered as shown and its places are stored.
    ''' </summary>
    Private Shared Sub CheckAndEnterFinishes(ByVal f As Form, ByVal runColumn As String, ByVal placeColumn As String, ByVal runs() As String)
        Ui.Run(Sub()
                   Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
                   Assert.Equal(runs, cbo.Items.Cast(Of String)().Select(Function(i) i.Split("#"c)(1).Trim()))
                   cbo.SelectedIndex = 0
                   Dim shown = ShownRunPlates(f)
                   Dim rows = MM.RaceRows()
                   Assert.Equal(rows.Where(Function(r) r.Attribute(runColumn).Value = runs(0)).Select(Function(r) r.@StartNo).OrderBy(Function(p) p),
                                shown.OrderBy(Function(p) p))
                   DragPlate(f, 1, 1)
                   Assert.Equal(shown(0), Ui.Ctl(Of TextBox)(f, "txtMan1").Text)
                   Dim order = shown.ToArray()
                   order(0) = rows.First(Function(r) r.Attribute(runColumn).Value <> runs(0)).@StartNo
                   Dialogs.Messages.Clear()
                   EnterRunFinish(f, 0, order)
                   Assert.Equal(Color.Red, Ui.Ctl(Of TextBox)(f, "txtMan1").BackColor)
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Falsche Startnummer oder fehlender Fahrer"))
                   Assert.All(MM.RaceRows(), Sub(r) Assert.Equal("", r.Attribute(placeColumn).Value))
                   EnterAllRunsAsShown(f)
               End Sub)
        For Each heat In MM.RaceRows().Where(Function(r) runs.Contains(r.Attribute(runColumn).Value)).GroupBy(Function(r) r.Attribute(runColumn).Value)
            Assert.Equal(Enumerable.Range(1, heat.Count()).Select(Function(p) CStr(p)), heat.Select(Function(r) r.Attribute(placeColumn).Value).OrderBy(Function(p) p))
        Next
    End Sub

End Class
