' The Mixed Motos steps of a race, done through the program's forms as a user does them: the
' event with its class and riders (through Scenario), the runs schema typed into frmRBRUNSMM, the
' start lists created in frmSLSTARTLISTMOTOSMM and the finish orders typed into the result forms.
' A class, not a module, so its names never clash with the other scenario files.
Imports System.Reflection
Imports System.Xml.Linq

Public NotInheritable Class MixedMotosScenario

    ''' <summary>The class of the race: eight riders with the plates 11 to 18.</summary>
    Public Const RaceClass As String = "Boys 10"
    Public Shared ReadOnly RiderNames As String() = {"Adler", "Brand", "Claus", "Dreher", "Ernst", "Funke", "Graefe", "Hauser"}

    ''' <summary>
    ''' A Mixed Motos event (01.06.2024, "Mixed Cup") with the class Boys 10 and its eight riders
    ''' registered, and the runs schema for eight riders entered: motos of 4 + 4, four 1/4 finals
    ''' of two, two 1/2 finals of two and an A final of four. The last rider (Hauser) gets plate 18
    ''' unless another is given.
    ''' </summary>
    Public Shared Sub NewRace(Optional ByVal trackB As Boolean = False, Optional ByVal lastPlate As String = "18")
        Program.Start()
        NewClass(RaceClass, 5, 99, minRiders:=3)
        For i = 0 To RiderNames.Length - 1
            NewRider(RiderNames(i), "Tom", If(i = 7, lastPlate, CStr(11 + i)), Now.Year - 10)
        Next
        NewEvent("01.06.2024", "Mixed Cup", "MM Club", trackB:=trackB, mixedMotos:=True)
        For Each name In RiderNames
            Register(name, RaceClass)
        Next
        NewRunsSchema(8, If(trackB, "B", "A"), {4, 4}, {2, 2, 2, 2}, {2, 2}, {4, 0, 0})
    End Sub

    ''' <summary>
    ''' A row of the Mixed Motos runs schema (frmRBRUNSMM, opened directly): New, the rider count,
    ''' track and the riders per moto heat, 1/4 final, 1/2 final and A/B/pseudo final typed, Save.
    ''' </summary>
    Public Shared Sub NewRunsSchema(ByVal riders As Integer, ByVal track As String, ByVal motos() As Integer,
                                    ByVal fin4() As Integer, ByVal fin2() As Integer, ByVal fin1() As Integer)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRBRUNSMM
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = CStr(riders)
                   f.TextBox2.Text = track
                   TypeInto(f, 3, motos)
                   TypeInto(f, 11, fin4)
                   TypeInto(f, 15, fin2)
                   TypeInto(f, 17, fin1)
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
    End Sub

    Private Shared Sub TypeInto(ByVal f As Form, ByVal firstBox As Integer, ByVal values() As Integer)
        For i = 0 To values.Length - 1
            Ui.Ctl(Of TextBox)(f, "TextBox" & (firstBox + i)).Text = CStr(values(i))
        Next
    End Sub

    ''' <summary>
    ''' Startlisten > Vorläufe opens frmSLSTARTLISTMOTOSMM, which loads the classes; Startlisten
    ''' erstellen is pressed and answered Yes. The form stays open.
    ''' </summary>
    Public Shared Function CreateStartLists() As BMX_Race.frmSLSTARTLISTMOTOSMM
        Dim f As BMX_Race.frmSLSTARTLISTMOTOSMM = Nothing
        Ui.Run(Sub()
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.MotoStartlistsToolStripMenuItem.PerformClick()
                   f = BMX_Race.My.MyProject.Forms.frmSLSTARTLISTMOTOSMM
                   Dialogs.Answer("OK")
                   Dialogs.Answer("Ja", "Yes")
                   f.btnCreateStartlist.PerformClick()
               End Sub)
        Return f
    End Function

    ''' <summary>ZielErfassung > Moto 1 opens the Mixed Motos finish entry of moto 1.</summary>
    Public Shared Function OpenMotoResults() As BMX_Race.frmRESULTSMOTOSMM
        Dim f As BMX_Race.frmRESULTSMOTOSMM = Nothing
        Ui.Run(Sub()
                   BMX_Race.My.MyProject.Forms.frmAPPLICATION.Moto1ToolStripMenuItem.PerformClick()
                   f = BMX_Race.My.MyProject.Forms.frmRESULTSMOTOSMM
               End Sub)
        Return f
    End Function

    ''' <summary>The start numbers of the riders a result form shows for the selected run.</summary>
    Public Shared Function ShownPlates(ByVal f As Form) As String()
        Dim l As New List(Of String)
        For k = 1 To 8
            Dim t = Ui.Ctl(Of Label)(f, "lblRider" & k).Text
            If t.Trim() <> "" Then l.Add(t.Substring(0, 5).Trim())
        Next
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' A finish order entered in a result form: the run picked, the start numbers typed into
    ''' txtMan1.., OK pressed and the confirmations answered as given (Yes when none are given).
    ''' Runs on the UI thread.
    ''' </summary>
    Public Shared Sub EnterFinish(ByVal f As Form, ByVal run As Integer, ByVal order() As String, ByVal ParamArray answers() As String)
        Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
        If cbo.SelectedIndex <> run Then cbo.SelectedIndex = run
        For k = 0 To order.Length - 1
            Ui.Ctl(Of TextBox)(f, "txtMan" & (k + 1)).Text = order(k)
        Next
        If answers.Length = 0 Then answers = {"Ja"}
        For Each a In answers
            Dialogs.Answer(a, If(a = "Ja", "Yes", "No"))
        Next
        Ui.Ctl(Of Button)(f, "btnManOK").PerformClick()
    End Sub

    ''' <summary>Every run of a result form entered, each in the order its riders are shown.</summary>
    Public Shared Sub EnterAllRuns(ByVal f As Form)
        Dim cbo = Ui.Ctl(Of ComboBox)(f, "cboSelection")
        For r = 0 To cbo.Items.Count - 1
            cbo.SelectedIndex = r
            EnterFinish(f, r, ShownPlates(f))
        Next
    End Sub

    ''' <summary>
    ''' The start number label lblMove1 of a result form dragged onto the first place box: pressed,
    ''' moved over txtMan1 (the label follows the mouse) and released. Runs on the UI thread.
    ''' </summary>
    Public Shared Sub DragFirstPlateToFirstPlace(ByVal f As Form)
        Dim lbl = Ui.Ctl(Of Label)(f, "lblMove1")
        Dim box = Ui.Ctl(Of TextBox)(f, "txtMan1")
        Dim dx = box.Left + 10 - lbl.Left, dy = box.Top + 5 - lbl.Top
        Mouse(lbl, "OnMouseDown", 5, 5)
        Mouse(lbl, "OnMouseMove", 5 + dx, 5 + dy)
        Mouse(lbl, "OnMouseMove", 5, 5)
        Mouse(lbl, "OnMouseUp", 5, 5)
    End Sub

    Private Shared Sub Mouse(ByVal c As Control, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>A per-event table of the selected event as written (Database\yyyymmdd + suffix).</summary>
    Public Shared Function EventRows(ByVal suffix As String) As List(Of XElement)
        Return XDocument.Load(Program.WorkFile("Database\" & SelectedEventFile() & suffix)).Root.Elements("Entry").ToList()
    End Function

    ''' <summary>The rows of the race file (Database\yyyymmddRACE.xml).</summary>
    Public Shared Function RaceRows() As List(Of XElement)
        Return EventRows("RACE.xml")
    End Function

    ''' <summary>The race file row of the rider with that start number.</summary>
    Public Shared Function RaceRow(ByVal plate As String) As XElement
        Return RaceRows().Single(Function(r) r.@StartNo = plate)
    End Function
End Class
