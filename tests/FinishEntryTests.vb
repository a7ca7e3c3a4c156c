Imports System.Xml.Linq

''' <summary>
''' The standard finish entry forms (Mixed Motos off): motos 1-3 (frmRESULTSMOTOS), 1/4 finals
''' (frmRESULTSFIN4), 1/2 finals (frmRESULTSFIN2) and finals (frmRESULTSFIN1), used as a user does:
''' a run picked, the finish order typed, scanned or dragged, OK and the questions answered.
''' </summary>
Public Class FinishEntryTests

    ''' <summary>
    ''' ZielErfassung > Moto 1 on the race's start lists: the moto start list of the next moto
    ''' prints (mode 33; its button shows only until a run is picked, so no run is chosen yet and
    ''' only its head and foot carry text); run 1 shows its seven riders; the second rider's
    ''' barcode is scanned into place 1, the first rider's plate dragged onto place 2, the rest
    ''' typed, places 3 and 4 marked DNF and DSQ; OK stores the places, remarks, points (DNF =
    ''' riders in the run, DSQ = 100) and the ranking. In moto 2 a DNS adds 100 points.
    ''' </summary>
    <Fact>
    Public Sub MotoFinishScannedDraggedAndTypedIsStoredWithPointsAndRanking()
        BuildRace(RaceStep.StartLists)
        Dim f = OpenMotoResults(1)
        Dialogs.Answer("Ja", "Yes")
        Printer.AnswerPrintDialog()
        Dim printed = Flat(Printer.PrintedText(Sub() f.btnPrintMotoStartlists.PerformClick()))
        Assert.Contains("Zielerfassung Vorläufe/Motos", printed)
        Assert.Contains("Race Cup 01.07.2024", printed)
        Assert.Contains("Moto 2", printed)
        Assert.Contains("Vorlauf Startliste nur bei GESETZTEN Klassen gültig !", printed)

        Dim heat = RaceEventRows("RACE.xml").Where(Function(r) r.@MotoRunNo = "1").Select(Function(r) r.@StartNo).ToArray()
        Dim barcode = RaceFileRow(heat(1)).@Barcode
        Ui.Run(Sub()
                   Assert.Equal(5, f.cboSelection.Items.Count)
                   Assert.Equal("    Lauf # 1", f.cboSelection.Items(0))
                   f.cboSelection.SelectedIndex = 0
                   Assert.Equal(RaceClassName, f.lblClass.Text)
                   Assert.Equal(heat, ShownRunPlates(f))
                   Assert.Equal("", f.lblRider8.Text)

                   f.txtMan1.Text = barcode
                   Assert.Equal(heat(1), f.txtMan1.Text)
                   Assert.True(f.txtMan2.Focused)
                   DragPlate(f, 1, 2)
                   Assert.Equal(heat(0), f.txtMan2.Text)
                   ' A plain click on another plate fills no box.
                   ClickPlate(f, 3)
                   Assert.Equal(heat(0), f.txtMan2.Text)
                   f.txtMan3.Focus()
                   f.btnDNF.PerformClick()
                   f.txtMan4.Focus()
                   f.btnDSQ.PerformClick()
                   Assert.Equal({"DNF", "DSQ"}, {f.lblMRemark3.Text, f.lblMRemark4.Text})
                   EnterRunFinish(f, 0, {Nothing, Nothing, heat(2), heat(3), heat(4), heat(5), heat(6)})
                   Assert.Equal("", f.txtMan1.Text)
                   Assert.Equal({"2", "2", "2"}, {f.lblMoto1_1.Text, f.lblPoints1.Text, f.lblRanking1.Text})
               End Sub)
        Dim order = {heat(1), heat(0), heat(2), heat(3), heat(4), heat(5), heat(6)}
        Dim rows = order.Select(Function(p) RaceFileRow(p)).ToList()
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7"}, rows.Select(Function(r) r.@ResMoto1).ToArray())
        Assert.Equal({"", "", "DNF", "DSQ", "", "", ""}, rows.Select(Function(r) r.@RemMoto1).ToArray())
        Assert.Equal({"1", "2", "7", "100", "5", "6", "7"}, rows.Select(Function(r) r.@PtsMotos).ToArray())
        Assert.Equal({"1", "2", "5", "7", "3", "4", "6"}, rows.Select(Function(r) r.@PlcMotos).ToArray())

        Ui.Run(Sub()
                   f.btnMoto2.PerformClick()
                   Assert.True(f.btnDNS.Visible)
                   f.txtMan1.Focus()
                   f.btnDNS.PerformClick()
                   EnterRunFinish(f, 0, heat)
               End Sub)
        Dim first = RaceFileRow(heat(0))
        Assert.Equal({"1", "DNS", "102"}, {first.@ResMoto2, first.@RemMoto2, first.@PtsMotos})
        Assert.Equal("3", RaceFileRow(heat(1)).@PtsMotos)
    End Sub

    ''' <summary>
    ''' What the moto finish entry checks once run 1 is stored: OK answered No, or Yes and then No
    ''' to overwriting the finished run, stores nothing; a number not in the run turns its box red
    ''' and a number entered twice turns the second box red, with the wrong-rider message, and
    ''' nothing is stored.
    ''' </summary>
    <Fact>
    Public Sub MotoFinishIsNotStoredWhenAnsweredNoOrWithAWrongNumber()
        BuildRace(RaceStep.StartLists)
        Dim f = OpenMotoResults(1)
        Dim heat() As String = Nothing
        Ui.Run(Sub()
                   f.cboSelection.SelectedIndex = 0
                   heat = ShownRunPlates(f)
                   EnterRunFinish(f, 0, heat)
               End Sub)
        Dim stored = File.ReadAllText(Program.WorkFile("Database\" & RaceEventFile & "RACE.xml"))
        Dim reversed = heat.Reverse().ToArray()
        Ui.Run(Sub()
                   EnterRunFinish(f, 0, reversed, "Nein")
                   Assert.Equal(reversed(0), f.txtMan1.Text)
                   EnterRunFinish(f, 0, reversed, "Ja", "Nein")
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Es wurde keine Änderungen am Ergebis durchgeführt"))

                   EnterRunFinish(f, 0, {"999"}.Concat(heat.Skip(1)).ToArray())
                   Assert.Equal(Color.Red, f.txtMan1.BackColor)
                   Assert.Equal(Color.LightBlue, f.txtMan2.BackColor)
                   EnterRunFinish(f, 0, {heat(0), heat(0)}.Concat(heat.Skip(2)).ToArray())
                   Assert.Equal(Color.LightBlue, f.txtMan1.BackColor)
                   Assert.Equal(Color.Red, f.txtMan2.BackColor)
               End Sub)
        Assert.Equal(2, Dialogs.Messages.Where(Function(m) m.Contains("Falsche Startnummer oder fehlender Fahrer")).Count())
        Assert.Equal(stored, File.ReadAllText(Program.WorkFile("Database\" & RaceEventFile & "RACE.xml")))
    End Sub

    ''' <summary>
    ''' ZielErfassung > 1/4 Finale once its start lists exist: runs 401-404 are offered, 401 shows
    ''' its five riders, the first plate dragged onto place 1 and the rest typed are stored as the
    ''' 1/4 final places (race file column F4Plc); a number not in run 402 turns its box red and
    ''' stores nothing.
    ''' </summary>
    <Fact>
    Public Sub QuarterFinalFinishIsStoredAndAWrongNumberMarkedRed()
        BuildRace(RaceStep.Motos)
        CheckFinalRound(OpenRoundResults(4), {"401", "402", "403", "404"}, "F4RunNo", "F4Plc")
    End Sub

    ''' <summary>
    ''' ZielErfassung > 1/2 Finale once its start lists exist: as for the 1/4 finals, with runs
    ''' 201 and 202 of eight riders and the places in race file column F2Plc.
    ''' </summary>
    <Fact>
    Public Sub SemiFinalFinishIsStoredAndAWrongNumberMarkedRed()
        BuildRace(RaceStep.QuarterFinals)
        CheckFinalRound(OpenRoundResults(2), {"201", "202"}, "F2RunNo", "F2Plc")
    End Sub

    ''' <summary>
    ''' ZielErfassung > Finale once the final start lists exist: the B final 101 is stored with
    ''' its places in F1BPlc and overall places 9-16, the A final 102 with F1APlc and overall
    ''' places 1-8 (race file column Place); a number not in the A final turns its box red and
    ''' changes nothing.
    ''' </summary>
    <Fact>
    Public Sub FinalFinishGivesTheOverallPlaces()
        BuildRace(RaceStep.SemiFinals)
        Dim f = CType(OpenRoundResults(1), BMX_Race.frmRESULTSFIN1)
        Dim race = RaceEventRows("RACE.xml")
        Dim finalB = race.Where(Function(r) r.@F1BRunNo = "101").Select(Function(r) r.@StartNo).ToArray()
        Dim finalA = race.Where(Function(r) r.@F1ARunNo = "102").Select(Function(r) r.@StartNo).ToArray()
        Dim orderA = finalA.Reverse().ToArray()
        Ui.Run(Sub()
                   Assert.Equal({"    Lauf # 101", "    Lauf # 102"}, f.cboSelection.Items.Cast(Of String)().ToArray())
                   f.cboSelection.SelectedIndex = 0
                   Assert.Equal("B-Finale", f.lblFinalType.Text)
                   Assert.Equal(finalB, ShownRunPlates(f))
                   EnterRunFinish(f, 0, finalB)
                   f.cboSelection.SelectedIndex = 1
                   Assert.Equal("A-Finale", f.lblFinalType.Text)
                   Assert.Equal(finalA, ShownRunPlates(f))
                   DragPlate(f, 8, 1)
                   Assert.Equal(orderA(0), f.txtMan1.Text)
                   EnterRunFinish(f, 1, New String() {Nothing}.Concat(orderA.Skip(1)).ToArray())
                   EnterRunFinish(f, 1, {"999"}.Concat(orderA.Skip(1)).ToArray())
                   Assert.Equal(Color.Red, f.txtMan1.BackColor)
               End Sub)
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, finalB.Select(Function(p) RaceFileRow(p).@F1BPlc).ToArray())
        Assert.Equal({"9", "10", "11", "12", "13", "14", "15", "16"}, finalB.Select(Function(p) RaceFileRow(p).@Place).ToArray())
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, orderA.Select(Function(p) RaceFileRow(p).@F1APlc).ToArray())
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8"}, orderA.Select(Function(p) RaceFileRow(p).@Place).ToArray())
    End Sub

    ''' <summary>
    ''' A class of four riders with a pseudo final straight from the motos: after motos 1-3 the
    ''' final start list puts the four into final 101; the pseudo final stored in reverse moto
    ''' order gives each rider his final place (F1PPlc), the sum of his moto and final places
    ''' (PtsSum) and the overall place ranked by that sum (Place).
    ''' </summary>
    <Fact>
    Public Sub PseudoFinalRanksTheClassBySumOfMotosAndFinal()
        Program.Start()
        NewClass("Boys 8", 5, 10)
        EnterRaceRiders({"Amann", "Bergh", "Cramer", "Dorn"}, 11, Now.Year - 8)
        NewEvent("01.06.2024", "Std Cup", "Std Club")
        RegisterRaceRiders({"Amann", "Bergh", "Cramer", "Dorn"}, "Boys 8")
        EnterRunsRow(4, "A", {4}, {}, {}, {0, 0, 4})
        CreateStdStartLists(OpenMotoStartLists())
        For moto = 1 To 3
            EnterAllRunsAsShown(OpenMotoResults(moto))
        Next
        OpenFinalStartLists(1)
        Dim f = CType(OpenFinalResults(1), BMX_Race.frmRESULTSFIN1)
        Dim motoOrder() As String = Nothing
        Ui.Run(Sub()
                   f.cboSelection.SelectedIndex = 0
                   Assert.Equal("P-Finale", f.lblFinalType.Text)
                   motoOrder = ShownRunPlates(f)
                   EnterRunFinish(f, 0, motoOrder.Reverse().ToArray())
               End Sub)
        Dim rows = motoOrder.Select(Function(p) EventFileRows("20240601", "RACE.xml").Single(Function(r) r.@StartNo = p)).ToList()
        Assert.Equal({"3", "6", "9", "12"}, rows.Select(Function(r) r.@PtsMotos).ToArray())
        Assert.Equal({"4", "3", "2", "1"}, rows.Select(Function(r) r.@F1PPlc).ToArray())
        Assert.Equal({"7", "9", "11", "13"}, rows.Select(Function(r) r.@PtsSum).ToArray())
        Assert.Equal({"1", "2", "3", "4"}, rows.Select(Function(r) r.@Place).ToArray())
    End Sub

    ''' <summary>
    ''' Startlisten > 1/4, 1/2 or Finale (round 4, 2 or 1) opened, which builds the round's start
    ''' lists, and left by Beenden; then ZielErfassung of that round opened.
    ''' </summary>
    Private Shared Function OpenRoundResults(ByVal round As Integer) As Form
        Dim sl = OpenFinalStartLists(round)
        Ui.Run(Sub() CloseForm(sl, Ui.Ctl(Of Button)(sl, "btnExit")))
        Return OpenFinalResults(round)
    End Function

    ''' <summary>
    ''' A 1/4 or 1/2 final finish entry: the runs offered, run 1 showing its riders, the first plate
    ''' dragged onto place 1 and the others typed in reverse, stored; then a wrong number in run 2.
    ''' </summary>
    Private Sub CheckFinalRound(ByVal f As Form, ByVal runs() As String, ByVal runColumn As String, ByVal placeColumn As String)
        Dim race = RaceEventRows("RACE.xml")
        Dim first = race.Where(Function(r) r.Attribute(runColumn).Value = runs(0)).Select(Function(r) r.@StartNo).ToArray()
        Dim second = race.Where(Function(r) r.Attribute(runColumn).Value = runs(1)).Select(Function(r) r.@StartNo).ToArray()
        Dim order = {first(0)}.Concat(first.Skip(1).Reverse()).ToArray()
        Ui.Run(Sub()
                   Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
                   Assert.Equal(runs.Select(Function(r) " # " & r).ToArray(), cbo.Items.Cast(Of String)().Select(Function(i) i.Substring(i.IndexOf(" # "))).ToArray())
                   cbo.SelectedIndex = 0
                   Assert.Equal(first, ShownRunPlates(f))
                   DragPlate(f, 1, 1)
                   Assert.Equal(first(0), Ui.Ctl(Of TextBox)(f, "txtMan1").Text)
                   EnterRunFinish(f, 0, New String() {Nothing}.Concat(order.Skip(1)).ToArray())
                   Assert.Equal("1", Ui.Ctl(Of Label)(f, "lblMoto1_1").Text)

                   EnterRunFinish(f, 1, {"999"}.Concat(second.Skip(1)).ToArray())
                   Assert.Equal(Color.Red, Ui.Ctl(Of TextBox)(f, "txtMan1").BackColor)
               End Sub)
        Assert.Equal(Enumerable.Range(1, first.Length).Select(Function(i) CStr(i)).ToArray(),
                     order.Select(Function(p) RaceFileRow(p).Attribute(placeColumn).Value).ToArray())
        Assert.All(second, Sub(p) Assert.Equal("", RaceFileRow(p).Attribute(placeColumn).Value))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Falsche Startnummer oder fehlender Fahrer"))
    End Sub

    ''' <summary>Printed text with every run of white space made one blank.</summary>
    Private Shared Function Flat(ByVal printed As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(printed, "\s+", " ")
    End Function
End Class
