' Result lists (frmResultsV2, and frmRESULTS for emergencies) built from the standard race of
' tests/RaceScenario.vb: shown, printed on the PDF printer (mode 41) and exported. The start lists
' are drawn at random, so the expected places come from the race file the race wrote.
Imports System.Xml.Linq

Public Class ResultsTests

    ''' <summary>A printed line with its runs of blanks made single.</summary>
    Private Function Squeeze(ByVal line As String) As String
        Return String.Join(" ", line.Split({" "c, ChrW(12)}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    Private Function PrintedLines(ByVal print As Action) As List(Of String)
        Printer.AnswerPrintDialog()
        Return Printer.PrintedText(print).Split({vbLf}, StringSplitOptions.None).Select(Function(l) Squeeze(l)).ToList()
    End Function

    Private Function ExportedLines() As List(Of String)
        Return File.ReadAllLines(Program.WorkFile("Export\" & RaceScenario.RaceEventFile & "RES.csv")).ToList()
    End Function

    Private Function Race() As List(Of XElement)
        Return RaceScenario.RaceEventRows("RACE.xml")
    End Function

    ''' <summary>The plate of the rider on that place of the A final (1-8) or the B final (9-16).</summary>
    Private Function FinalPlate(ByVal place As Integer) As String
        If place <= 8 Then Return Race().Single(Function(r) r.@F1APlc = CStr(place)).@StartNo
        Return Race().Single(Function(r) r.@F1BPlc = CStr(place - 8)).@StartNo
    End Function

    ''' <summary>A rider's columns: plate, name, year, nation, club, motos 1-3, points, moto place, then the rest given.</summary>
    Private Function RiderColumns(ByVal plate As String, ByVal sep As String, ByVal ParamArray rest() As String) As String
        Dim r = Race().Single(Function(x) x.@StartNo = plate)
        Dim cols = {plate, r.@Lastname & " " & r.@Firstname, r.@AgeGroup, r.@Nation, r.@Club, r.@ResMoto1, r.@ResMoto2, r.@ResMoto3, r.@PtsMotos, r.@PlcMotos}
        Return String.Join(sep, cols.Concat(rest))
    End Function

    Private Function FinalColumns(ByVal place As Integer, ByVal sep As String) As String
        Dim r = Race().Single(Function(x) x.@StartNo = FinalPlate(place))
        Return place & sep & RiderColumns(r.@StartNo, sep, r.@F4Plc, r.@F2Plc, If(place <= 8, r.@F1APlc, r.@F1BPlc))
    End Function

    ''' <summary>The plates of the riders out in the 1/4 finals, in race file order.</summary>
    Private Function OutInF4() As List(Of String)
        Return Race().Where(Function(r) r.@F4Plc <> "" And r.@F2Plc = "").Select(Function(r) r.@StartNo).ToList()
    End Function

    <Fact>
    Public Sub ResultListIsBuiltFromTheRacePrintedAndExported()
        RaceScenario.BuildRace(RaceScenario.RaceStep.Finals)
        Dim v2 = BMX_Race.My.MyProject.Forms.frmResultsV2
        Ui.Run(Sub()
                   v2.Show()
                   Assert.Contains("-Rel:1, Cl:Boys 14", v2.rtfRuns.Text)
                   Assert.Contains("Cl:Boys 14: ICKERT", v2.rtfRuns.Text)
                   Assert.StartsWith("Boys 14", v2.rtfPreView.Text)
               End Sub)

        Dim lines = PrintedLines(Sub() v2.btnPrint.PerformClick())
        Assert.Contains("Race Club", lines)
        Assert.Contains("Race Cup 01.07.2024", lines)
        Assert.Contains("ERGEBNISLISTEN / FINAL RESULT LISTS", lines)
        Assert.Contains("Boys 14", lines)
        Assert.Contains("PLC SNR NAME AG NAT CLUB M1 M2 M3 PTS PMO F1/4 F1/2 F1/1 PSUM", lines)
        ' A final places 1 to 8, B final 9 to 16, then the riders out in the 1/4 finals (place 5
        ' there) and the riders out in the motos, by their moto place.
        Dim rows = lines.Where(Function(l) l.Contains(" Tom ")).ToList()
        Assert.Equal(33, rows.Count)
        For place = 1 To 16
            Assert.Equal(FinalColumns(place, " "), rows(place - 1))
        Next
        Assert.Equal(OutInF4().OrderBy(Function(p) p), rows.Skip(16).Take(4).Select(Function(l) l.Split(" "c)(1)).OrderBy(Function(p) p))
        Assert.True(rows.Skip(16).Take(4).All(Function(l) l.StartsWith("F4 ") And l.EndsWith(" 5")), String.Join(vbLf, rows))
        Assert.True(rows.Skip(20).All(Function(l) l.StartsWith("M ")), String.Join(vbLf, rows))
        Dim motoPlaces = rows.Skip(20).Select(Function(l) CInt(l.Split(" "c)(10))).ToList()
        Assert.Equal(motoPlaces.OrderBy(Function(p) p), motoPlaces)

        Ui.Run(Sub() v2.btnExport.PerformClick())
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde erfolreich exportiert"))
        Dim csv = ExportedLines()
        Assert.Equal("Boys 14;", csv(0))
        Assert.Equal(" ;PLC;SNR;NAME;AG;NAT;CLUB;M1;M2;M3;PTS;PMO;F1/4;F1/2;F1/1;PSUM;", csv(1))
        Assert.Equal(" ;" & FinalColumns(1, ";") & ";", csv(2))
        Assert.Equal(" ;" & FinalColumns(9, ";") & ";", csv(10))
        Assert.Equal(33, csv.Where(Function(l) l.Contains(" Tom;")).Count())
    End Sub

    <Fact>
    Public Sub EmergencyResultListWritesResXmlPrintsAndExports()
        RaceScenario.BuildRace(RaceScenario.RaceStep.Finals)
        Dim r = BMX_Race.My.MyProject.Forms.frmRESULTS
        Ui.Run(Sub()
                   r.Show()
                   Assert.Contains("Rel.:1   Boys 14                    33 Fahrer", r.rtfRuns.Text)
               End Sub)
        Dim res = RaceScenario.RaceEventRows("RES.xml")
        Assert.Equal(Enumerable.Range(1, 33).Select(Function(i) CStr(i)), res.Select(Function(e) e.@Place))
        For place = 1 To 16
            Assert.Equal("Tom " & RaceScenario.RaceFileRow(FinalPlate(place)).@Lastname, res(place - 1).@Name)
        Next
        Assert.True(res.All(Function(e) e.@Class = "Boys 14" And e.@Relation = "1" And e.@Club = "BMX Club"))

        Dim lines = PrintedLines(Sub() r.btnPrint.PerformClick())
        Assert.Contains("RNG SNR NAME JG NAT VEREIN M1 M2 M3 PKT PMO F1/4 F1/2 F1/1 PGES", lines)
        Dim rows = lines.Where(Function(l) l.Contains(" Tom ")).ToList()
        Assert.Equal(33, rows.Count)
        For place = 1 To 16
            Assert.Equal(FinalColumns(place, " "), rows(place - 1))
        Next
        ' The riders out in the 1/4 finals and then in the motos follow without a place, in race
        ' file order; the moto lines end with a dot for the 1/4 final.
        Dim outF4 = OutInF4()
        Assert.Equal(outF4, rows.Skip(16).Take(4).Select(Function(l) l.Split(" "c)(0)))
        Assert.Equal(RiderColumns(outF4(0), " ", "5"), rows(16))
        Dim lastMoto = Race().Last(Function(x) x.@F4Plc = "").@StartNo
        Assert.Equal(RiderColumns(lastMoto, " ", "."), rows(32))

        Ui.Run(Sub() r.btnExport.PerformClick())
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Ergebnisliste wurde erfolgreich exportiert"))
        Dim csv = ExportedLines()
        Assert.Contains("Boys 14;", csv)
        Assert.Contains(" ;RNG;SNR;NAME;JG;NAT;VEREIN;M1;M2;M3;PKT;PMO;F1/4;F1/2;F1/1;PGES", csv)
        Assert.Contains(" ;" & FinalColumns(1, ";") & ";", csv)
        Assert.Contains(" ; ;" & RiderColumns(lastMoto, ";", ".") & ";", csv)
        Assert.Equal(33, csv.Where(Function(l) l.Contains(" Tom;")).Count())
    End Sub

    <Fact>
    Public Sub ResultListsBeforeAnyRaceCancelledPrintAndExitAnsweredNo()
        RaceScenario.BuildRace(RaceScenario.RaceStep.Registered)
        Dim v2 = BMX_Race.My.MyProject.Forms.frmResultsV2
        Ui.Run(Sub() v2.Show())
        ' No start lists yet: the runs and race files are missing and no class is listed.
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Error while reading xml file (31)"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Error while reading xml file (32)"))
        Ui.Run(Sub() Assert.DoesNotContain("-Rel:", v2.rtfRuns.Text))
        Printer.AnswerPrintDialog(cancel:=True)
        Assert.Equal("", Printer.PrintedText(Sub() v2.btnPrint.PerformClick(), 0))

        Dim r = BMX_Race.My.MyProject.Forms.frmRESULTS
        Ui.Run(Sub()
                   r.Show()
                   Dialogs.Answer("Nein", "No")
                   r.btnExit.PerformClick()
                   Assert.True(r.Visible)
                   Dialogs.Answer("Ja", "Yes")
                   r.btnExit.PerformClick()
                   Assert.True(r.IsDisposed)
               End Sub)
        Assert.Empty(RaceScenario.RaceEventRows("RES.xml"))
    End Sub

End Class
