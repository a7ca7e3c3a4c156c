' The Mixed Motos steps of a race, done through the program's forms as a user does them: the
' event with its class and riders (through Scenario), the runs schema typed into frmRBRUNSMM, the
' start lists created in frmSLSTARTLISTMOTOSMM and the finish orders typed into the result forms.
' The steps both kinds of race share (the runs schema row, finish entry, shown plates, plate drag,
' reading the event files) are RaceScenario's; only the Mixed Motos ones are here.
' A class, not a module, so its names never clash with the other scenario files.
Imports System.Xml.Linq

Public NotInheritable Class MixedMotosScenario

    ''' <summary>The class of the race: eight riders with the plates 11 to 18.</summary>
    Public Const RaceClass As String = "Boys 10"
    Public Shared ReadOnly RiderNames As String() = {"Adler", "Brand", "Claus", "Dreher", "Ernst", "Funke", "Graefe", "Hauser"}

    ''' <summary>
    ''' A Mixed Motos event (01.06.2024, "Mixed Cup") with the class Boys 10 and its eight riders
    ''' registered, and the runs schema for eight riders entered in frmRBRUNSMM: motos of 4 + 4,
    ''' four 1/4 finals of two, two 1/2 finals of two and an A final of four. The last rider
    ''' (Hauser) gets plate 18 unless another is given.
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
        EnterRunsRow(8, If(trackB, "B", "A"), {4, 4}, {2, 2, 2, 2}, {2, 2}, {4, 0, 0}, mixedMotos:=True)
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

    ''' <summary>A per-event table of the selected event as written (Database\yyyymmdd + suffix).</summary>
    Public Shared Function EventRows(ByVal suffix As String) As List(Of XElement)
        Return EventFileRows(SelectedEventFile(), suffix)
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
