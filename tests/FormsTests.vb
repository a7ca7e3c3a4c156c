''' <summary>
''' Issue 9: every form the main window's menu entries open, and every go-to button between forms,
''' builds and shows for a selected event without an exception or an error message (the forms'
''' own message boxes answered with their first button). The Stammdaten, Registrierung,
''' Administration and Regelwerk menus are disabled without licence (and without expert mode), so
''' their forms are opened directly as their menu entries do; the other entries are clicked.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub EveryMenuFormAndGotoButtonOpens()
        ' Program.Start returns the main window. RunSteps never disposes it, so its menu items
        ' stay clickable across all steps.
        Dim main = Program.Start()
        ' Failures are collected rather than asserted one by one, so a single run reports every
        ' form that failed to open.
        Dim failures As New List(Of String)
        ' The default form instances are used, as the menu entries and go-to buttons use them too.
        Dim fm = BMX_Race.My.MyProject.Forms
        ' The selected event has one rider registered.
        Scenario.NewClass("Boys 11-12", 11, 12)
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12)
        Scenario.NewEvent("06.06.2026", "Forms Cup", "BMX Club")
        ' The rider is registered in the event just created, which is the selected event for the
        ' first group of steps.
        Scenario.Register("Meier")
        ' The folder the FTP upload lists; the shipped data set lacks it.
        Directory.CreateDirectory(Program.WorkFile("ftp"))

        ' Menu entries: the standard forms.
        Dim menuSteps As New List(Of Tuple(Of String, Action, String)) From {
            S("UrkundenV2", Sub() fm.frmRaceCertificates2.Show(), "frmRaceCertificates2"),
            S("ResultsV2", Sub() fm.frmResultsV2.Show(), "frmResultsV2"),
            S("Results", Sub() fm.frmRESULTS.Show(), "frmRESULTS"),
            S("RaceCertificates", Sub() fm.frmRACECERTIFICATES.Show(), "frmRACECERTIFICATES"),
            S("RaceReports", Sub() fm.frmRACEREPORT.Show(), "frmRACEREPORT"),
            S("Rechnung", Sub() fm.frmREINVOICE.Show(), "frmREINVOICE"),
            S("KopiereDatenbanken", Sub() fm.frmCopyDB.Show(), "frmCopyDB"),
            S("FTPUpload", Sub() fm.frmFTPUPLOAD.Show(), "frmFTPUPLOAD"),
            S("Moto1", Sub() main.Moto1ToolStripMenuItem.PerformClick(), "frmRESULTSMOTOS"),
            S("Moto2", Sub() main.Moto2ToolStripMenuItem.PerformClick(), "frmRESULTSMOTOS"),
            S("Moto3", Sub() main.Moto3ToolStripMenuItem.PerformClick(), "frmRESULTSMOTOS"),
            S("Finals4", Sub() main.Finals4ToolStripMenuItem.PerformClick(), "frmRESULTSFIN4"),
            S("Finals2", Sub() main.Finals2ToolStripMenuItem.PerformClick(), "frmRESULTSFIN2"),
            S("FinalRuns1", Sub() main.FinalRuns1ToolStripMenuItem.PerformClick(), "frmRESULTSFIN1"),
            S("MotoStartlists", Sub() main.MotoStartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTMOTOS"),
            S("FinalRuns4Startlists", Sub() main.FinalRuns4StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN4"),
            S("FinalRuns2Startlists", Sub() main.FinalRuns2StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN2"),
            S("FinalRuns1Startlists", Sub() main.FinalRuns1StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN1"),
            S("RidersReg", Sub() fm.frmRERIDERS.Show(), "frmRERIDERS"),
            S("RegistrationList", Sub() fm.frmRESTARTERLISTS.Show(), "frmRESTARTERLISTS"),
            S("Teammanager", Sub() fm.frmRETEAMMANAGERS.Show(), "frmRETEAMMANAGERS"),
            S("PersonalPlan", Sub() fm.frmREPERSONALPLAN.Show(), "frmREPERSONALPLAN"),
            S("KlassenZusammenlegen", Sub() fm.frmSLSTARTLISTMOTOS.Show(), "frmSLSTARTLISTMOTOS"),
            S("AdressbookRiders", Sub() fm.frmMDABRIDERS.Show(), "frmMDABRIDERS"),
            S("AdressbookOfficials", Sub() fm.frmMDABOFFICIALS.Show(), "frmMDABOFFICIALS"),
            S("Classes", Sub() fm.frmMDCLASSES.Show(), "frmMDCLASSES"),
            S("MultiKlassenVerwaltung", Sub() fm.frmCLASSADMIN.Show(), "frmCLASSADMIN"),
            S("NumOfRuns", Sub() fm.frmRBRUNS.Show(), "frmRBRUNS"),
            S("LaufgruppenschemaMixedMotos", Sub() fm.frmRBRUNSMM.Show(), "frmRBRUNSMM"),
            S("Startpositions", Sub() fm.frmRBSTARTPOSITIONS.Show(), "frmRBSTARTPOSITIONS"),
            S("TransferSystem", Sub() fm.frmRBTRANSFER.Show(), "frmRBTRANSFER"),
            S("SettingSystem", Sub() fm.frmRBSETLIST.Show(), "frmRBSETLIST"),
            S("FunctionOfficials", Sub() fm.frmRBOFFICIALS.Show(), "frmRBOFFICIALS"),
            S("QualifizierteFahrer", Sub() fm.frmRBQUALIFIED.Show(), "frmRBQUALIFIED"),
            S("Datenbankeditieren", Sub() fm.frmEDITRACEDB.Show(), "frmEDITRACEDB"),
            S("AdressbuchSynchronisieren", Sub() fm.frmSyncDB.Show(), "frmSyncDB"),
            S("History", Sub() fm.frmHISTORY.Show(), "frmHISTORY"),
            S("About", Sub() main.AboutToolStripMenuItem.PerformClick(), "frmABOUT"),
            S("License", Sub() main.LicenseToolStripMenuItem.PerformClick(), "frmLICENSE"),
            S("QuickLicense", Sub() main.QuickLicenseToolStripMenuItem.PerformClick(), "frmLicenseQuick")}
        ' Go-to buttons: the form is opened, its button clicked.
        Dim gotoSteps As New List(Of Tuple(Of String, Action, String)) From {
            S("ABRiders>Registration", Sub() GoTo_(fm.frmMDABRIDERS, "btnGotoRegistration"), "frmRERIDERS"),
            S("DoublePlates>StarterList", Sub() GoTo_(fm.frmREDOUBLEPLATES, "btnStarterList"), "frmRESTARTERLISTS"),
            S("DoublePlates>Registration", Sub() GoTo_(fm.frmREDOUBLEPLATES, "btnRegistration"), "frmRERIDERS"),
            S("Invoice>Registration", Sub() GoTo_(fm.frmREINVOICE, "btnGotoRegistration"), "frmRERIDERS"),
            S("Riders>StarterLists", Sub() GoTo_(fm.frmRERIDERS, "btnCreateStarterLists"), "frmRESTARTERLISTS"),
            S("Riders>AddressbookRiders", Sub() GoTo_(fm.frmRERIDERS, "btnGotoAddressbookRiders"), "frmMDABRIDERS"),
            S("Riders>Invoices", Sub() GoTo_(fm.frmRERIDERS, "btnGotoInvoices"), "frmREINVOICE"),
            S("StarterLists>CheckPlates", Sub() GoTo_(fm.frmRESTARTERLISTS, "btnCheckPlates"), "frmREDOUBLEPLATES"),
            S("StarterLists>StartList", Sub() GoTo_(fm.frmRESTARTERLISTS, "btnStartList"), "frmSLSTARTLISTMOTOS"),
            S("ResultsFin1>Resultlists", Sub() GoTo_(fm.frmRESULTSFIN1, "btnGotoResultlists"), "frmResultsV2"),
            S("ResultsFin2>StartlistsF1", Sub() GoTo_(fm.frmRESULTSFIN2, "btnGotoStartlistsF1"), "frmSLSTARTLISTFIN1"),
            S("ResultsFin4>StartlistsF2", Sub() GoTo_(fm.frmRESULTSFIN4, "btnGotoStartlistsF2"), "frmSLSTARTLISTFIN2"),
            S("ResultsMotos>StartlistsF4", Sub() GoTo_(fm.frmRESULTSMOTOS, "btnGotoStartlistsF4"), "frmSLSTARTLISTFIN4"),
            S("ResultsV2>RaceCertificates", Sub() GoTo_(fm.frmResultsV2, "btnRaceCertificates"), "frmRaceCertificates2"),
            S("SLFin1>ResultsF1", Sub() GoTo_(fm.frmSLSTARTLISTFIN1, "btnRegisterResultsF1"), "frmRESULTSFIN1"),
            S("SLFin2>ResultsF2", Sub() GoTo_(fm.frmSLSTARTLISTFIN2, "btnRegisterResultsF2"), "frmRESULTSFIN2"),
            S("SLFin4>ResultsF4", Sub() GoTo_(fm.frmSLSTARTLISTFIN4, "btnRegisterResultsF4"), "frmRESULTSFIN4"),
            S("SLMotos>ResultsMotos", Sub() GoTo_(fm.frmSLSTARTLISTMOTOS, "btnRegisterResultsMotos"), "frmRESULTSMOTOS")}
        ' Menu and go-to steps run in one pass against the standard event. Each step expects the
        ' non-MM form type, because this event has Mixed Motos off.
        RunSteps(main, menuSteps.Concat(gotoSteps), failures)

        ' A mixed motos event: the entries and buttons that pick the MM forms.
        Scenario.NewEvent("07.06.2026", "Forms MM Cup", "BMX Club", mixedMotos:=True)
        ' A second event is created with mixed motos on, and the rider registered again, so the
        ' same menu entries now have to pick the MM forms.
        Scenario.Register("Meier")
        Dim mmSteps As New List(Of Tuple(Of String, Action, String)) From {
            S("Moto1 MM", Sub() main.Moto1ToolStripMenuItem.PerformClick(), "frmRESULTSMOTOSMM"),
            S("Finals4 MM", Sub() main.Finals4ToolStripMenuItem.PerformClick(), "frmRESULTSFIN4MM"),
            S("Finals2 MM", Sub() main.Finals2ToolStripMenuItem.PerformClick(), "frmRESULTSFIN2MM"),
            S("FinalRuns1 MM", Sub() main.FinalRuns1ToolStripMenuItem.PerformClick(), "frmRESULTSFIN1MM"),
            S("MotoStartlists MM", Sub() main.MotoStartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTMOTOSMM"),
            S("FinalRuns4Startlists MM", Sub() main.FinalRuns4StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN4MM"),
            S("FinalRuns2Startlists MM", Sub() main.FinalRuns2StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN2MM"),
            S("FinalRuns1Startlists MM", Sub() main.FinalRuns1StartlistsToolStripMenuItem.PerformClick(), "frmSLSTARTLISTFIN1MM"),
            S("StarterLists>StartList MM", Sub() GoTo_(fm.frmRESTARTERLISTS, "btnStartList"), "frmSLSTARTLISTMOTOSMM"),
            S("ResultsFin1MM>Resultlists", Sub() GoTo_(fm.frmRESULTSFIN1MM, "btnGotoResultlists"), "frmResultsV2"),
            S("ResultsFin2MM>StartlistsF1", Sub() GoTo_(fm.frmRESULTSFIN2MM, "btnGotoStartlistsF1"), "frmSLSTARTLISTFIN1MM"),
            S("ResultsFin4MM>StartlistsF2", Sub() GoTo_(fm.frmRESULTSFIN4MM, "btnGotoStartlistsF2"), "frmSLSTARTLISTFIN2MM"),
            S("ResultsMotosMM>StartlistsF4", Sub() GoTo_(fm.frmRESULTSMOTOSMM, "btnGotoStartlistsF4"), "frmSLSTARTLISTFIN4MM"),
            S("SLFin1MM>ResultsF1", Sub() GoTo_(fm.frmSLSTARTLISTFIN1MM, "btnRegisterResultsF1"), "frmRESULTSFIN1MM"),
            S("SLFin2MM>ResultsF2", Sub() GoTo_(fm.frmSLSTARTLISTFIN2MM, "btnRegisterResultsF2"), "frmRESULTSFIN2MM"),
            S("SLFin4MM>ResultsF4", Sub() GoTo_(fm.frmSLSTARTLISTFIN4MM, "btnRegisterResultsF4"), "frmRESULTSFIN4MM"),
            S("SLMotosMM>ResultsMotos", Sub() GoTo_(fm.frmSLSTARTLISTMOTOSMM, "btnRegisterResultsMotos"), "frmRESULTSMOTOSMM"),
            S("SLMotosMM>Registration", Sub() GoTo_(fm.frmSLSTARTLISTMOTOSMM, "btnGotoRegistration"), "frmRERIDERS"),
            S("Events", Sub() fm.frmREEVENTS.Show(), "frmREEVENTS")} ' last: its Load rereads the events table, which clears the selected row
        ' The failures list is shared with the first pass, so the final assert reports both passes
        ' together.
        RunSteps(main, mmSteps, failures)

        ' The message lists every failing step with its name, so one run shows all broken forms.
        Assert.True(failures.Count = 0, String.Join(Environment.NewLine, failures))
    End Sub

    ''' <summary>
    ''' The event's tables that only later stages make (team managers, start lists, race list, race
    ''' certificates): the forms say in their own message that they can't read them yet, and log it.
    ''' </summary>
    Private Shared ReadOnly NotYetMade As Integer() = {_registration_teammanagers, _startlist_runs, _racelist, _racecertificates}

    ''' <summary>
    ''' A step holds its label for failure messages, the action that opens the form, and the type
    ''' name of the form that must end up visible.
    ''' </summary>
    Private Shared Function S(ByVal name As String, ByVal open As Action, ByVal formName As String) As Tuple(Of String, Action, String)
        Return Tuple.Create(name, open, formName)
    End Function

    ''' <summary>Shows the form and clicks its go-to button.</summary>
    Private Shared Sub GoTo_(ByVal f As Form, ByVal button As String)
        ' Ui.Ctl finds the button by its name on the shown form, so a renamed button makes the
        ' step fail with an exception.
        f.Show()
        Ui.Ctl(Of Button)(f, button).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs each step alone (the forms of the step before closed), then checks that the form is
    ''' shown and that nothing went wrong: no exception, no error message, no new line in errors.txt.
    ''' </summary>
    Private Shared Sub RunSteps(ByVal main As Form, ByVal steps As IEnumerable(Of Tuple(Of String, Action, String)), ByVal failures As List(Of String))
        ' errors.txt is compared by line count before and after each step, so only lines a step
        ' adds are judged.
        Dim errors = Program.WorkFile("errors.txt")
        ' The exception handler closes over this variable, so it labels each exception with the
        ' step running at the time.
        Dim current = ""
        ' An exception escaping a form's event handler goes to ThreadException: recorded here, it
        ' fails the step (without a handler Mono prints it and ends the UI thread's loop).
        Dim onException As Threading.ThreadExceptionEventHandler = Sub(o, e) failures.Add(current & ": " & e.Exception.ToString())
        ' The handler is attached on the UI thread, where the forms' event handlers run.
        Ui.Run(Sub() AddHandler Application.ThreadException, onException)
        Try
            For Each st In steps
                current = st.Item1
                ' The message count taken before the step lets only that step's messages be judged
                ' afterwards.
                Dim messagesBefore = Dialogs.Messages.Count
                Dim errorsBefore = If(File.Exists(errors), File.ReadAllLines(errors).Length, 0)
                Try
                    Ui.Run(Sub()
                               ' Every form except the main window is disposed before the step, so
                               ' a form left open by the step before cannot satisfy the visibility
                               ' check.
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot main).ToList()
                                   f.Dispose()
                               Next
                               st.Item2.Invoke()
                               ' Pumping lets the opened form's load and any deferred work run,
                               ' and raise its messages, before it is checked.
                               Ui.Pump(50)
                           End Sub)
                    Dim shown = False
                    ' The form is matched by its type name and must be visible. A form that closed
                    ' itself or never opened fails the step.
                    Ui.Run(Sub() shown = Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = st.Item3 AndAlso f.Visible))
                    If Not shown Then failures.Add(st.Item1 & ": " & st.Item3 & " not shown")
                Catch ex As Exception
                    ' Exceptions thrown straight out of the step's action arrive here; those
                    ' thrown inside event handlers reach the ThreadException handler instead.
                    failures.Add(st.Item1 & ": " & ex.ToString())
                End Try
                ' A message counts as an error if it contains "error" in any case, contains
                ' "Fehler", or starts with "Closed unanswered". The exact read error of a table in
                ' NotYetMade is excused, for example "Error: Error while reading xml file (" &
                ' _racelist & ")".
                Dim newMessages = Dialogs.Messages.Skip(messagesBefore).Where(
                    Function(m) (m.IndexOf("error", StringComparison.OrdinalIgnoreCase) >= 0 OrElse m.Contains("Fehler") OrElse m.StartsWith("Closed unanswered")) AndAlso
                                Not NotYetMade.Any(Function(t) m = "Error: Error while reading xml file (" & t & ")")).ToList()
                If newMessages.Count > 0 Then failures.Add(st.Item1 & ": " & String.Join(" | ", newMessages))
                ' New log lines ending in {modXML/ReadXML} are ignored, so the read errors that
                ' match the excused messages don't fail the step through the log.
                Dim newErrors = If(File.Exists(errors), File.ReadAllLines(errors).Skip(errorsBefore).Where(Function(l) Not l.EndsWith("{modXML/ReadXML}")).ToList(), New List(Of String))
                If newErrors.Count > 0 Then failures.Add(st.Item1 & ": errors.txt " & String.Join(" | ", newErrors))
            Next
        Finally
            ' The handler is removed and the remaining forms disposed even when a step throws, so
            ' the next pass or test starts with only the main window open.
            Ui.Run(Sub()
                       RemoveHandler Application.ThreadException, onException
                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot main).ToList()
                           f.Dispose()
                       Next
                   End Sub)
        End Try
    End Sub
End Class
