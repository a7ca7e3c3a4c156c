' RACE READY
' The steps of a standard race (Mixed Motos off), done through the program's forms as a user
' does them: the class and the event entered through Scenario, the riders typed into the address
' book and registered in one sitting each, the rulebook rows typed into frmRBRUNS,
' frmRBSTARTPOSITIONS and frmRBSETLIST (opened directly, behind the licence check), the start lists
' made in Startlisten > Vorläufe / 1/4 / 1/2 / Finale and the finish orders typed into the forms of
' ZielErfassung. BuildRace(step) gives a race up to that step; the other steps are usable alone.
Imports System.Reflection
Imports System.Xml.Linq

Public Module RaceScenario

    ''' <summary>How far BuildRace takes the race; each step includes the ones before it.</summary>
    Public Enum RaceStep
        Registered      ' event, class, 33 riders registered, rulebook rows entered
        StartLists      ' moto start lists created (Startlisten erstellen)
        Motos           ' motos 1 to 3 of all five heats entered
        QuarterFinals   ' 1/4 final start lists built and the four 1/4 finals entered
        SemiFinals      ' 1/2 final start lists built and the two 1/2 finals entered
        Finals          ' final start lists built and the B and A finals entered: the whole race
    End Enum

    Public Const RaceEventDate As String = "01.07.2024"
    Public Const RaceEventFile As String = "20240701"
    Public Const RaceEventName As String = "Race Cup"
    Public Const RaceOrganisation As String = "Race Club"
    Public Const RaceClassName As String = "Boys 14"

    ''' <summary>
    ''' The 33 riders of the race class, with the plates 201 to 233 in this order. The first five
    ''' letters differ, so each rider has his own 14-character barcode.
    ''' </summary>
    Public ReadOnly RaceRiders As String() = {
        "Adler", "Bauer", "Clausen", "Dreher", "Ernst", "Funke", "Graefe", "Hauser", "Imhof", "Jaeger",
        "Keller", "Lorenz", "Maier", "Neuman", "Otten", "Pohlmann", "Quast", "Richter", "Schmidt", "Thiele",
        "Ulrich", "Vogel", "Weber", "Xaver", "Albers", "Brandt", "Conrad", "Dietrich", "Engel", "Fischer",
        "Gerber", "Hoffmann", "Ickert"}

    ''' <summary>The rider whose registration carries set position 1 (Setzposition).</summary>
    Public Const RaceSetRider As String = "Adler"

    Public Function RacePlate(ByVal name As String) As String
        Return CStr(201 + Array.IndexOf(RaceRiders, name))
    End Function

    ''' <summary>
    ''' A fresh program with a standard race built up to the given step, all through the forms:
    ''' class Boys 14, 33 riders (plates 201-233), event Race Cup (01.07.2024, track A) with
    ''' everyone registered and Adler set to position 1; the runs schema for 33 riders (five heats
    ''' 7/7/7/6/6, four 1/4 finals of 5, two 1/2 finals of 8, A and B final of 8), gates for motos
    ''' 1-3 and the set list row. The start lists are made in Startlisten > Vorläufe; from there
    ''' the race goes on as a user runs it, by the forms' own buttons: Zielerfassung Vorläufe
    ''' (motos 1, 2 and 3 by the Moto buttons), => Startlisten 1/4 Finale, => Zielerfassung 1/4
    ''' Finale, and so on to the finals. Every finish order is the order the form shows the
    ''' riders in, so in each run the rider of the lowest race-file row wins. The form of the last
    ''' step is closed at the end; only the main window stays open.
    ''' </summary>
    Public Sub BuildRace(ByVal upTo As RaceStep)
        Program.Start()
        NewClass(RaceClassName, 5, 99, minRiders:=3)
        EnterRaceRiders(RaceRiders, 201)
        NewEvent(RaceEventDate, RaceEventName, RaceOrganisation)
        RegisterRaceRiders(RaceRiders, RaceClassName)
        SetRiderSetPosition(RaceSetRider, 1)
        EnterRaceRulebook()
        If upTo = RaceStep.Registered Then Exit Sub

        Dim sl = OpenMotoStartLists()
        CreateStdStartLists(sl)
        If upTo = RaceStep.StartLists Then
            Ui.Run(Sub() CloseForm(sl, sl.btnExit))
            Exit Sub
        End If

        Dim current As Form = Nothing
        Ui.Run(Sub()
                   sl.btnRegisterResultsMotos.PerformClick()
                   Dim motos = BMX_Race.My.MyProject.Forms.frmRESULTSMOTOS
                   EnterAllMotosAsShown(motos)
                   current = motos
                   If upTo = RaceStep.Motos Then Exit Sub

                   motos.btnGotoStartlistsF4.PerformClick()
                   BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN4.btnRegisterResultsF4.PerformClick()
                   Dim fin4 = BMX_Race.My.MyProject.Forms.frmRESULTSFIN4
                   EnterAllRunsAsShown(fin4)
                   current = fin4
                   If upTo = RaceStep.QuarterFinals Then Exit Sub

                   fin4.btnGotoStartlistsF2.PerformClick()
                   BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN2.btnRegisterResultsF2.PerformClick()
                   Dim fin2 = BMX_Race.My.MyProject.Forms.frmRESULTSFIN2
                   EnterAllRunsAsShown(fin2)
                   current = fin2
                   If upTo = RaceStep.SemiFinals Then Exit Sub

                   fin2.btnGotoStartlistsF1.PerformClick()
                   BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN1.btnRegisterResultsF1.PerformClick()
                   Dim fin1 = BMX_Race.My.MyProject.Forms.frmRESULTSFIN1
                   EnterAllRunsAsShown(fin1)
                   current = fin1
               End Sub)
        ' The finish entry forms have no Beenden button: closed as by the window's close box.
        Ui.Run(Sub() current.Close())
    End Sub

    ''' <summary>
    ''' The rulebook rows the race needs: the runs schema for 33 riders on track A, the gates of
    ''' motos 1 to 3 and the set list row that puts set position 1 on heat 1, slot 1.
    ''' </summary>
    Public Sub EnterRaceRulebook()
        EnterRunsRow(33, "A", {7, 7, 7, 6, 6}, {5, 5, 5, 5}, {8, 8}, {8, 8, 0})
        EnterStartPositionsRow(1, "A", {1, 2, 3, 4, 5, 6, 7, 8})
        EnterStartPositionsRow(2, "A", {8, 7, 6, 5, 4, 3, 2, 1})
        EnterStartPositionsRow(3, "A", {4, 5, 3, 6, 2, 7, 1, 8})
        EnterSetListRow(5, "A", 1, {1})
    End Sub

#Region "Riders"
    ''' <summary>
    ''' Riders typed into the riders address book (frmMDABRIDERS) in one sitting, as a user
    ''' enters a list: per rider New, name, first name Tom, plate (from firstPlate on), birth year,
    ''' nation GER, club BMX Club, gender, 20" licence, Save; then Beenden.
    ''' </summary>
    Public Sub EnterRaceRiders(ByVal names() As String, ByVal firstPlate As Integer,
                               Optional ByVal birthYear As Integer = 2010, Optional ByVal female As Boolean = False)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmMDABRIDERS
                   f.Show()
                   For i = 0 To names.Length - 1
                       f.btnNew.PerformClick()
                       f.TextBox1.Text = names(i)
                       f.TextBox2.Text = "Tom"
                       f.TextBox3.Text = CStr(firstPlate + i)
                       f.TextBox5.Text = CStr(birthYear)
                       f.TextBox6.Text = "GER"
                       f.TextBox7.Text = "BMX Club"
                       If female Then f.rbtFemale.Checked = True Else f.rbtMale.Checked = True
                       f.TextBox12.Text = "0"
                       f.rbt20Inch.Checked = True
                       f.btnSave.PerformClick()
                   Next
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub

    ''' <summary>
    ''' Riders of the address book registered for the selected event in one sitting of the
    ''' registration (frmRERIDERS): per rider picked from the list, the class ticked, Save.
    ''' </summary>
    Public Sub RegisterRaceRiders(ByVal names() As String, ByVal className As String)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRERIDERS
                   f.Show()
                   For Each name In names
                       Dim item = f.cboSelection.Items.Cast(Of Object)().First(Function(i) CStr(i).StartsWith(UCase(name) & "  "))
                       f.cboSelection.SelectedIndex = f.cboSelection.Items.IndexOf(item)
                       For Each chk In {f.chkClass1, f.chkClass2, f.chkClass3, f.chkClass4}
                           If chk.Text = className Then chk.Checked = True
                       Next
                       f.btnSave.PerformClick()
                   Next
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub
#End Region

#Region "Rulebook (Regelwerk) forms"
    ''' <summary>
    ''' A row of the standard runs schema (frmRBRUNS), or with mixedMotos of the Mixed Motos runs
    ''' schema (frmRBRUNSMM, the same boxes): New, rider count, track and the riders per heat
    ''' (Moto1-8), 1/4 final, 1/2 final and A/B/P final typed, Save, Beenden.
    ''' </summary>
    Public Sub EnterRunsRow(ByVal riders As Integer, ByVal track As String, ByVal motos() As Integer,
                            ByVal fin4() As Integer, ByVal fin2() As Integer, ByVal fin1() As Integer,
                            Optional ByVal mixedMotos As Boolean = False)
        Ui.Run(Sub()
                   Dim f As Form = If(mixedMotos, CType(BMX_Race.My.MyProject.Forms.frmRBRUNSMM, Form), BMX_Race.My.MyProject.Forms.frmRBRUNS)
                   f.Show()
                   Ui.Ctl(Of Button)(f, "btnNew").PerformClick()
                   Ui.Ctl(Of TextBox)(f, "TextBox1").Text = CStr(riders)
                   Ui.Ctl(Of TextBox)(f, "TextBox2").Text = track
                   TypeNumbers(f, 3, motos)
                   TypeNumbers(f, 11, fin4)
                   TypeNumbers(f, 15, fin2)
                   TypeNumbers(f, 17, fin1)
                   Ui.Ctl(Of Button)(f, "btnSave").PerformClick()
                   CloseForm(f, Ui.Ctl(Of Button)(f, "btnExit"))
               End Sub)
    End Sub

    ''' <summary>
    ''' A row of the gates table (frmRBSTARTPOSITIONS): New, moto (1-3), track and the gate of
    ''' each start slot 1-8 typed, Save, Beenden.
    ''' </summary>
    Public Sub EnterStartPositionsRow(ByVal moto As Integer, ByVal track As String, ByVal gates() As Integer)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRBSTARTPOSITIONS
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = CStr(moto)
                   f.TextBox2.Text = track
                   TypeNumbers(f, 3, gates)
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub

    ''' <summary>
    ''' A row of the set list (frmRBSETLIST): New, number of heats, track, set position and the
    ''' slot in heat 1.. (M1Pos-M8Pos) typed, Save, Beenden.
    ''' </summary>
    Public Sub EnterSetListRow(ByVal heats As Integer, ByVal track As String, ByVal setPos As Integer, ByVal slots() As Integer)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRBSETLIST
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = CStr(heats)
                   f.TextBox2.Text = track
                   f.TextBox3.Text = CStr(setPos)
                   TypeNumbers(f, 4, slots)
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub

    Private Sub TypeNumbers(ByVal f As Form, ByVal firstBox As Integer, ByVal values() As Integer)
        For i = 0 To values.Length - 1
            Ui.Ctl(Of TextBox)(f, "TextBox" & (firstBox + i)).Text = CStr(values(i))
        Next
    End Sub

    ''' <summary>
    ''' The set position of a registered rider (frmRERIDERS): the rider picked again from the
    ''' address-book list, "already registered, edit?" answered Yes, Setzposition typed, Save.
    ''' </summary>
    Public Sub SetRiderSetPosition(ByVal lastname As String, ByVal setPos As Integer)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRERIDERS
                   f.Show()
                   Dim item = f.cboSelection.Items.Cast(Of Object)().First(Function(i) CStr(i).StartsWith(UCase(lastname) & "  "))
                   Dialogs.Answer("Ja", "Yes")
                   f.cboSelection.SelectedIndex = f.cboSelection.Items.IndexOf(item)
                   f.TextBox9.Text = CStr(setPos)
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub
#End Region

#Region "Start lists and finish entry"
    ''' <summary>Startlisten > Vorläufe: the standard moto start list form, classes loaded.</summary>
    Public Function OpenMotoStartLists() As BMX_Race.frmSLSTARTLISTMOTOS
        Dim f As BMX_Race.frmSLSTARTLISTMOTOS = Nothing
        Ui.Run(Sub()
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.MotoStartlistsToolStripMenuItem.PerformClick()
                   f = BMX_Race.My.MyProject.Forms.frmSLSTARTLISTMOTOS
               End Sub)
        Return f
    End Function

    ''' <summary>Startlisten erstellen pressed, both questions answered Yes, the result box OK.</summary>
    Public Sub CreateStdStartLists(ByVal f As BMX_Race.frmSLSTARTLISTMOTOS)
        Ui.Run(Sub()
                   Dialogs.Answer("Ja", "Yes")
                   Dialogs.Answer("Ja", "Yes")
                   f.btnCreateStartlist.PerformClick()
               End Sub)
    End Sub

    ''' <summary>ZielErfassung > Moto 1/2/3: the standard moto finish entry for that moto.</summary>
    Public Function OpenMotoResults(ByVal moto As Integer) As BMX_Race.frmRESULTSMOTOS
        Dim f As BMX_Race.frmRESULTSMOTOS = Nothing
        Ui.Run(Sub()
                   Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   Dim item = {main.Moto1ToolStripMenuItem, main.Moto2ToolStripMenuItem, main.Moto3ToolStripMenuItem}(moto - 1)
                   item.PerformClick()
                   f = BMX_Race.My.MyProject.Forms.frmRESULTSMOTOS
               End Sub)
        Return f
    End Function

    ''' <summary>Startlisten > 1/4, 1/2 or Finale (round 4, 2 or 1): the lists are built on opening.</summary>
    Public Function OpenFinalStartLists(ByVal round As Integer) As Form
        Dim f As Form = Nothing
        Ui.Run(Sub()
                   Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   Select Case round
                       Case 4
                           main.FinalRuns4StartlistsToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN4
                       Case 2
                           main.FinalRuns2StartlistsToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN2
                       Case Else
                           main.FinalRuns1StartlistsToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmSLSTARTLISTFIN1
                   End Select
               End Sub)
        Return f
    End Function

    ''' <summary>ZielErfassung > 1/4, 1/2 or Finale (round 4, 2 or 1): that finish entry form.</summary>
    Public Function OpenFinalResults(ByVal round As Integer) As Form
        Dim f As Form = Nothing
        Ui.Run(Sub()
                   Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   Select Case round
                       Case 4
                           main.Finals4ToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmRESULTSFIN4
                       Case 2
                           main.Finals2ToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmRESULTSFIN2
                       Case Else
                           main.FinalRuns1ToolStripMenuItem.PerformClick()
                           f = BMX_Race.My.MyProject.Forms.frmRESULTSFIN1
                   End Select
               End Sub)
        Return f
    End Function

    ''' <summary>The start numbers a finish entry form shows for the selected run, top down.</summary>
    Public Function ShownRunPlates(ByVal f As Form) As String()
        Dim l As New List(Of String)
        For k = 1 To 8
            Dim t = Ui.Ctl(Of Label)(f, "lblRider" & k).Text
            If t.Trim() <> "" Then l.Add(t.Substring(0, 5).Trim())
        Next
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' A finish order stored in a finish entry form: the run picked in cboSelection, the start
    ''' numbers typed into txtMan1.. (Nothing leaves that box as it is, e.g. filled by a scan or a
    ''' drag), OK pressed and the questions answered as given (Yes when none are given). Runs on
    ''' the UI thread.
    ''' </summary>
    Public Sub EnterRunFinish(ByVal f As Form, ByVal run As Integer, ByVal order() As String, ByVal ParamArray answers() As String)
        Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
        If cbo.SelectedIndex <> run Then cbo.SelectedIndex = run
        For k = 0 To order.Length - 1
            If order(k) IsNot Nothing Then Ui.Ctl(Of TextBox)(f, "txtMan" & (k + 1)).Text = order(k)
        Next
        If answers.Length = 0 Then answers = {"Ja"}
        For Each a In answers
            Dialogs.Answer(a, If(a = "Ja", "Yes", "No"))
        Next
        Ui.Ctl(Of Button)(f, "btnManOK").PerformClick()
    End Sub

    ''' <summary>
    ''' The start number label lblMove&lt;from&gt; of a finish entry form dragged onto the place box
    ''' txtMan&lt;toBox&gt;: pressed, moved over the box (the label follows the mouse) and released.
    ''' Runs on the UI thread.
    ''' </summary>
    Public Sub DragPlate(ByVal f As Form, ByVal from As Integer, ByVal toBox As Integer)
        Dim lbl = Ui.Ctl(Of Label)(f, "lblMove" & from)
        Dim box = Ui.Ctl(Of TextBox)(f, "txtMan" & toBox)
        Dim dx = box.Left + 10 - lbl.Left, dy = box.Top + 5 - lbl.Top
        MouseEvent(lbl, "OnMouseDown", 5, 5)
        MouseEvent(lbl, "OnMouseMove", 5 + dx, 5 + dy)
        MouseEvent(lbl, "OnMouseMove", 5, 5)
        MouseEvent(lbl, "OnMouseUp", 5, 5)
    End Sub

    ''' <summary>The plate label lblMove&lt;from&gt; pressed and released where it is.</summary>
    Public Sub ClickPlate(ByVal f As Form, ByVal from As Integer)
        Dim lbl = Ui.Ctl(Of Label)(f, "lblMove" & from)
        MouseEvent(lbl, "OnMouseDown", 5, 5)
        MouseEvent(lbl, "OnMouseUp", 5, 5)
    End Sub

    Private Sub MouseEvent(ByVal c As Control, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Every run of a finish entry form stored, each in the order its riders are shown.</summary>
    Public Sub EnterAllRunsAsShown(ByVal f As Form)
        Ui.Run(Sub()
                   Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
                   For r = 0 To cbo.Items.Count - 1
                       cbo.SelectedIndex = r
                       EnterRunFinish(f, r, ShownRunPlates(f))
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Every run of motos 1, 2 and 3 of a moto finish entry form (standard or Mixed Motos, on
    ''' moto 1) stored as shown; the motos switched by the form's Moto 2 and Moto 3 buttons.
    ''' </summary>
    Public Sub EnterAllMotosAsShown(ByVal f As Form)
        Ui.Run(Sub()
                   EnterAllRunsAsShown(f)
                   Ui.Ctl(Of Button)(f, "btnMoto2").PerformClick()
                   EnterAllRunsAsShown(f)
                   Ui.Ctl(Of Button)(f, "btnMoto3").PerformClick()
                   EnterAllRunsAsShown(f)
               End Sub)
    End Sub
#End Region

#Region "Files written"
    ''' <summary>The rows of a per-event table (Database\&lt;event file&gt; + suffix, e.g. "RACE.xml").</summary>
    Public Function EventFileRows(ByVal eventFile As String, ByVal suffix As String) As List(Of XElement)
        Return XDocument.Load(Program.WorkFile("Database\" & eventFile & suffix)).Root.Elements("Entry").ToList()
    End Function

    ''' <summary>The rows of a per-event table of the race event (Database\20240701 + suffix).</summary>
    Public Function RaceEventRows(ByVal suffix As String) As List(Of XElement)
        Return EventFileRows(RaceEventFile, suffix)
    End Function

    ''' <summary>The race file row (Database\20240701RACE.xml) of the rider with that start number.</summary>
    Public Function RaceFileRow(ByVal plate As String) As XElement
        Return RaceEventRows("RACE.xml").Single(Function(r) r.@StartNo = plate)
    End Function
#End Region

End Module
