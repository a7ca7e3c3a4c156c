''' <summary>
''' Main window of the BMX race application: it runs the startup sequence, opens the other forms
''' from its menus, and handles backing up and restoring data on a USB stick, client mode and the
''' interface language. Most menu handlers pass through Check4EventSelected first and open a form
''' only when it returns True. Where mixed motos are active (bMixedMotos), the handler opens the
''' "MM" variant of the form instead. USB backup and restore share PathUSB, which FindUSBDevice sets
''' by looking for a marker file on every logical drive; ShowUSBDevice enables the two USB buttons
''' only when that path is non-empty. Switching the language re-runs InitLanguage and the USB
''' status, so every label built with lang is rebuilt in the new language.
''' </summary>
Public Class frmAPPLICATION
    Dim formname = "frmAPPLICATION"

#Region "INIT"
    Private Sub frmAPPLICATION_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BackColor = _col_application_std
        SetMaxScreen(Me)   ' bringt das Fenster in den Vollbildmodus
        ' InitFiles is the first call after the window setup; the licence, XML and USB steps that
        ' follow come after it.
        InitFiles()   ' Datei-Name und Pfade initialisieren 
        readLicence()   ' lizenzdatei einlesen
        checkLicence()   ' validieren der lizenz 
        InitApplication()   ' alle Defaults 
        InitXML()    ' XML Initialisierung und den Rest 
        InitLanguage()  ' sprache Labels in den strings setzen 
        ' The USB search runs before ShowUSBDevice, because ShowUSBDevice only reads the PathUSB
        ' that FindUSBDevice leaves behind.
        FindUSBDevice()  ' USB Devices suchen 
        ShowUSBDevice()   'Usb Lable Update
        ' Layout comes last, after the form has been maximised, so that lblInfo is placed against
        ' the final window size.
        ResizeElements()   ' Position unsichtbarer Elemente setzen 
        ShowInfo(lang("BMX RACE Software wurde erfolgreich gestartet !", "BMX RACE Application started successfull !"))
    End Sub

    Private Sub ResizeElements()
        ' Positions Label - Textbox on bottom of form
        With lblInfo
            .Left = 0
            .Width = Me.Width
            ' Places the label three label-heights above the form's bottom edge; for example, a
            ' form 800 high with a label 20 high gives Top = 800 - 60 = 740.
            .Top = Me.Height - (.Height * 3)
        End With
    End Sub

#Region "Resize Form"
    Private Sub frmAPPLICATION_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Runs on every size change so that lblInfo keeps its full width and its place near the
        ' bottom.
        ResizeElements()
    End Sub
#End Region



#End Region


#Region "Administration Menu"
    Private Sub UrkundenV2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UrkundenV2ToolStripMenuItem.Click
        ' Check4EventSelected acts as the gate: when it returns False, no form is opened.
        If Check4EventSelected() Then frmRaceCertificates2.Show()
    End Sub
    Private Sub ResultsV2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResultsV2ToolStripMenuItem.Click
        If Check4EventSelected() Then frmResultsV2.Show()
    End Sub
    Private Sub ResultsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResultsToolStripMenuItem.Click
        If Check4EventSelected() Then frmRESULTS.Show()
    End Sub
    Private Sub RaceCertificatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RaceCertificatesToolStripMenuItem.Click
        If Check4EventSelected() Then frmRACECERTIFICATES.Show()
    End Sub
    Private Sub RaceReportsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RaceReportsToolStripMenuItem.Click
        frmRACEREPORT.Show()
    End Sub
#End Region

#Region "Finish Entries / Results Menu"
    Private Sub Moto1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Moto1ToolStripMenuItem.Click
        ' The moto number is stored in the shared iMotoResult before the event check, so it holds
        ' 1, 2 or 3 even when no form opens; the Moto2 and Moto3 handlers below differ only in
        ' this value.
        iMotoResult = 1
        If Check4EventSelected() Then
            ' With bMixedMotos set, the mixed-motos variant of the results form is opened;
            ' otherwise the standard one is opened. The final-run and start-list handlers below
            ' choose their form the same way.
            If bMixedMotos Then
                frmRESULTSMOTOSMM.Show()
            Else
                frmRESULTSMOTOS.Show()
            End If
        End If
    End Sub
    Private Sub Moto2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Moto2ToolStripMenuItem.Click
        iMotoResult = 2
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmRESULTSMOTOSMM.Show()
            Else
                frmRESULTSMOTOS.Show()
            End If
        End If

    End Sub
    Private Sub Moto3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Moto3ToolStripMenuItem.Click
        iMotoResult = 3
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmRESULTSMOTOSMM.Show()
            Else
                frmRESULTSMOTOS.Show()
            End If
        End If
    End Sub
    Private Sub Finals8ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Finals4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Finals4ToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmRESULTSFIN4MM.Show()
            Else
                frmRESULTSFIN4.Show()
            End If
        End If
    End Sub
    Private Sub Finals2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Finals2ToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmRESULTSFIN2MM.Show()
            Else
                frmRESULTSFIN2.Show()
            End If
        End If
    End Sub
    Private Sub FinalRuns1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinalRuns1ToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmRESULTSFIN1MM.Show()
            Else
                frmRESULTSFIN1.Show()
            End If
        End If
    End Sub
#End Region

#Region "StartListen Menu"
    Private Sub MotoStartlistsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MotoStartlistsToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmSLSTARTLISTMOTOSMM.Show()
            Else
                frmSLSTARTLISTMOTOS.Show()
            End If
        End If
    End Sub
    Private Sub FinalRuns4StartlistsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinalRuns4StartlistsToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmSLSTARTLISTFIN4MM.Show()
            Else
                frmSLSTARTLISTFIN4.Show()
            End If
        End If
    End Sub
    Private Sub FinalRuns2StartlistsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinalRuns2StartlistsToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmSLSTARTLISTFIN2MM.Show()
            Else
                frmSLSTARTLISTFIN2.Show()
            End If
        End If
    End Sub
    Private Sub FinalRuns1StartlistsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinalRuns1StartlistsToolStripMenuItem.Click
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmSLSTARTLISTFIN1MM.Show()
            Else
                frmSLSTARTLISTFIN1.Show()
            End If
        End If
    End Sub
#End Region

#Region "Registration Menu"
    ''' <summary>
    ''' The events form and the master-data forms below open without the event check, unlike the
    ''' registration entries that follow.
    ''' </summary>
    Private Sub EventsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EventsToolStripMenuItem.Click
        frmREEVENTS.Show()
    End Sub
    Private Sub RidersRegToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RidersRegToolStripMenuItem.Click
        If Check4EventSelected() Then frmRERIDERS.Show()
    End Sub
    Private Sub RegistrationListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegistrationListToolStripMenuItem.Click
        If Check4EventSelected() Then frmRESTARTERLISTS.Show()
    End Sub
    Private Sub TeammanagerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TeammanagerToolStripMenuItem.Click
        If Check4EventSelected() Then frmRETEAMMANAGERS.Show()
    End Sub
#End Region

#Region "MasterDatas Menu"
    Private Sub AdressbookRidersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdressbookRidersToolStripMenuItem.Click
        frmMDABRIDERS.Show()
    End Sub
    Private Sub AdressbookOfficialsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdressbookOfficialsToolStripMenuItem.Click
        frmMDABOFFICIALS.Show()
    End Sub
    Private Sub ClassesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClassesToolStripMenuItem.Click
        frmMDCLASSES.Show()
    End Sub
    Private Sub NumOfRunsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NumOfRunsToolStripMenuItem.Click
        frmRBRUNS.Show()
    End Sub
    Private Sub StartpositionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StartpositionsToolStripMenuItem.Click
        frmRBSTARTPOSITIONS.Show()
    End Sub
    Private Sub TransferSystemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransferSystemToolStripMenuItem.Click
        frmRBTRANSFER.Show()
    End Sub
    Private Sub SettingSystemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingSystemToolStripMenuItem.Click
        frmRBSETLIST.Show()
    End Sub
    Private Sub FunctionOfficialsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FunctionOfficialsToolStripMenuItem.Click
        frmRBOFFICIALS.Show()
    End Sub

#End Region

#Region "Info"

    Private Sub DocumentationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DocumentationToolStripMenuItem.Click
        Dim ansError As Integer
        Dim sTitle, sInfo As String
        sTitle = "Dokumentation/Documentation"
        sInfo = "Die aktuelle Dokumentation ist ab sofort unter ..." & vbCrLf
        sInfo &= "The actual documention is available under ..." & vbCrLf & vbCrLf
        sInfo &= "         www.docs-portal.example"
        ' The message box only shows information; its return value is stored but never read.
        ansError = MsgBox(sInfo, vbInformation, sTitle)
    End Sub
    Private Sub HistoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HistoryToolStripMenuItem.Click
        frmHISTORY.Show()
    End Sub

    Private Sub ExpertModeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpertModeToolStripMenuItem.Click
        ' Expert mode is a toggle: the flag, the check mark on the menu item and the Rulebook
        ' menu's Enabled state are always switched together.
        If ExpertMode Then
            ExpertMode = False
            ExpertModeToolStripMenuItem.Checked = False
            RulebookToolStripMenuItem.Enabled = False
        Else
            ExpertMode = True
            ExpertModeToolStripMenuItem.Checked = True
            RulebookToolStripMenuItem.Enabled = True
        End If
        ' Refreshes the headline after each toggle, whichever way the flag went.
        ShowHeadline()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmABOUT.Show()
    End Sub

    Private Sub LicenseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LicenseToolStripMenuItem.Click
        frmLICENSE.Show()
    End Sub

#End Region

#Region "Personal Plan"

    Private Sub PersonalPlanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PersonalPlanToolStripMenuItem.Click
        frmREPERSONALPLAN.Show()
    End Sub

#End Region

#Region "Class Combination"
    Private Sub ClassCombinationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        frmSLSTARTLISTMOTOS.Show()
    End Sub
#End Region

#Region "OpenClasses/AmateurClasses"
    Private Sub rbtLicenseClasses_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtLicenseClasses.CheckedChanged
        ' The flag is set before CreateDBFilenames is called, so the file names are recreated
        ' after OpenClass already holds the new value; rbtOpenClasses does the same with True.
        OpenClass = False
        CreateDBFilenames()
    End Sub

    Private Sub rbtOpenClasses_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtOpenClasses.CheckedChanged
        OpenClass = True
        CreateDBFilenames()
    End Sub

#End Region

#Region "Start Klassen Zusammenlegung"
    Private Sub KlassenZusammenlegenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KlassenZusammenlegenToolStripMenuItem.Click
        ' Opens the same moto start-list form as the Moto Start-lists menu, with the same event
        ' check and the same mixed-motos choice.
        If Check4EventSelected() Then
            If bMixedMotos Then
                frmSLSTARTLISTMOTOSMM.Show()
            Else
                frmSLSTARTLISTMOTOS.Show()
            End If
        End If

    End Sub
#End Region

#Region "Edit Race Datenbank"
    Private Sub DatenbankeditierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DatenbankeditierenToolStripMenuItem.Click
        frmEDITRACEDB.Show()
    End Sub
#End Region

#Region "Qualifizierte Fahrer"
    Private Sub QualifizierteFahrerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QualifizierteFahrerToolStripMenuItem.Click
        frmRBQUALIFIED.Show()
    End Sub
#End Region

#Region "Button Save2USB"
    Private Sub btnSave2USB_Click(sender As System.Object, e As System.EventArgs) Handles btnSave2USB.Click
        ' Searches the drives again just before the backup, so a stick plugged in after startup is
        ' found and PathUSB is up to date when CopyToUSB builds its target paths.
        FindUSBDevice()  ' USB Devices suchen
        ShowUSBDevice() ' show status of USB device
        CopyToUSB()   ' copy all files to usb device
    End Sub
#End Region

#Region "Button RestoreFromUSB"
    Private Sub btnRestore2USB_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore2USB.Click
        RestoreFromUSB()   ' restore datas from usb device
    End Sub
#End Region


    ''' <summary>
    ''' Copies the database, configuration and export folders into a new
    ''' Backup_&lt;date&gt;_&lt;time&gt; folder on the USB drive, one subfolder for each. Existing
    ''' files are overwritten. Any exception hides the progress label, logs the error and shows a
    ''' message; folders copied before the failure stay on the stick.
    ''' </summary>
    Private Sub CopyToUSB()
        Dim pa, sPath As String
        Dim sFolderName As String
        Try
            ' Short date and long time are joined with "_", so each backup gets its own folder
            ' name. Any dots or colons these strings contain are removed later by CleanFilePath.
            sFolderName = Date.Today.ToShortDateString & "_" & Now.ToLongTimeString
            lblUSBBackupInfo.Visible = True
            ' Update and Refresh draw the progress label now, because the directory copies that
            ' follow run on the UI thread and block painting until they finish.
            Me.Update()
            Me.Refresh()
            ' PathUSB is a drive root such as "E:\", so the result has the form
            ' "E:\Backup_<name>\database".
            sPath = PathUSB & "Backup_" & sFolderName & "\database"
            sPath = CleanFilePath(sPath)
            ' RemoveLastChar drops the last character of the configured path before it is used as
            ' the copy source; for a path that ends in a separator, this leaves the folder itself.
            pa = MyXML(20).path   ' database
            pa = RemoveLastChar(pa)
            ' The third argument, True, overwrites files that already exist in the target.
            My.Computer.FileSystem.CopyDirectory(pa, sPath, True)

            sPath = PathUSB & "Backup_" & sFolderName & "\configuration"
            sPath = CleanFilePath(sPath)
            pa = MyXML(10).path   ' configuration
            pa = RemoveLastChar(pa)
            My.Computer.FileSystem.CopyDirectory(pa, sPath, True)

            sPath = PathUSB & "Backup_" & sFolderName & "\export"
            sPath = CleanFilePath(sPath)
            ' The export folder is built by appending "Export" to MyFile(0).path and is used
            ' without trimming, unlike the two XML paths above.
            pa = MyFile(0).path & "Export"   ' Export
            My.Computer.FileSystem.CopyDirectory(pa, sPath, True)

            lblUSBBackupInfo.Visible = False
            MsgBox(lang("Backup wurde erfolgreich ausgeführt", "Backup finished successfull"), vbInformation, "INFO")
        Catch ex As Exception
            ' Hides the progress label on failure as well, so it does not stay on screen after an
            ' error.
            lblUSBBackupInfo.Visible = False
            LogError(Err, "frmAPPLICATION", "CopyToUSB")
            MsgBox("Error while saving to usb device", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Copies database, configuration and export back from a chosen backup folder into the live
    ''' folders, overwriting existing files. It expects the three subfolders that CopyToUSB creates,
    ''' then reloads the XML data.
    ''' </summary>
    Private Sub RestoreFromUSB()
        Dim pa, sPath As String
        Dim sFolderName As String
        Try
            sFolderName = Date.Today.ToShortDateString & "_" & Now.ToLongTimeString
            lblUSBBackupInfo.Visible = True
            Me.Update()
            Me.Refresh()

            cdlFolderDialog.SelectedPath = PathUSB
            ' The dialog starts at the USB root. Its result is not checked; a cancel leaves
            ' SelectedPath at the preset value.
            cdlFolderDialog.ShowDialog()
            sPath = cdlFolderDialog.SelectedPath.ToString
            ' The length test tells a backup folder from a bare drive root. For example, a cancel
            ' leaves "E:\" (3 characters), which counts as cancelled, while "E:\Backup_x" (11
            ' characters) goes on to restore.
            If Len(sPath) > 8 Then
                ' Names that CopyToUSB wrote already had their dots and colons after the drive
                ' removed, so CleanFilePath leaves such a path unchanged.
                sPath = CleanFilePath(sPath)
                pa = MyXML(20).path   ' database
                pa = RemoveLastChar(pa)
                ' The source subfolder names must match the ones CopyToUSB wrote ("database",
                ' "configuration", "export"); a missing subfolder throws and ends in the error
                ' branch.
                My.Computer.FileSystem.CopyDirectory(sPath & "\database", pa, True)

                pa = MyXML(10).path   ' configuration
                pa = RemoveLastChar(pa)
                My.Computer.FileSystem.CopyDirectory(sPath & "\configuration", pa, True)

                pa = MyFile(0).path & "Export"   ' Export
                My.Computer.FileSystem.CopyDirectory(sPath & "\export", pa, True)
                ' The tables in memory are read again from the restored files.
                InitXML()
                MsgBox(lang("Restore wurde erfolgreich ausgeführt", "Restore finished successfull"), vbInformation, "INFO")
            Else
                MsgBox(lang("Datenwiederherstellung wurde abgebrochen", "Restoring of datas was canceled"), vbInformation, "INFO")
            End If
            ' The label is hidden on both the restore path and the cancel path.
            lblUSBBackupInfo.Visible = False
        Catch ex As Exception
            lblUSBBackupInfo.Visible = False
            LogError(Err, "frmAPPLICATION", "RestoreFromUSB")
            MsgBox("Error while restoring from USB device", vbExclamation, "Error")
        End Try
    End Sub



    ''' <summary>
    ''' Reflects PathUSB in the UI: it shows the drive in the label text and enables both USB
    ''' buttons, or shows a "not found" text and disables them.
    ''' </summary>
    Public Sub ShowUSBDevice()

        ' In VB string comparison, any non-empty PathUSB is greater than "", so this branch runs
        ' whenever a drive was found.
        If PathUSB > "" Then
            lblUSBDevice.Text = lang("BackUp wird auf USB Stick <", "Backup will be done on USB Stick <") + PathUSB + lang("> durchgeführt", ">")
            btnSave2USB.Enabled = True
            btnRestore2USB.Enabled = True
        Else
            lblUSBDevice.Text = lang("Kein geeignetes USB Gerät gefunden !", "No USB Device was found !")
            btnSave2USB.Enabled = False
            btnRestore2USB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The root of the drive holding the marker file, such as "E:\", or "" when none was found; the
    ''' backup and restore paths are built from it.
    ''' </summary>
    Private PathUSB As String = ""
    ''' <summary>
    ''' Holds the drive roots from the last search at indices 0 to iDrives.
    ''' </summary>
    Private aDrives(100) As String       '  Maximum = 100 USB devices
    ''' <summary>
    ''' Index of the last filled slot in aDrives; it is -1 when no drive was listed.
    ''' </summary>
    Private iDrives As Integer = 0


    ' suche ein USB Device - sucht nach Datei "bmx.bak" in einem der vorhandenen Drives
    Public Sub FindUSBDevice()
        ' Lists every logical drive, then takes the first one in that order whose root contains
        ' "bmx.bak". PathUSB is always overwritten, so it becomes "" when no drive has the file.
        Dim sFile, _path As String
        Dim lg As Integer

        _path = ""

        ' Starting at -1 makes the first drive land at index 0; with no drives it stays -1, and
        ' the check loop below does not run.
        iDrives = -1
        For Each dl In Environment.GetLogicalDrives
            iDrives += 1
            aDrives(iDrives) = dl
        Next
        ' prüfen ob Datei bmx.bak auf einem der Devices vorhanden ist
        For lg = 0 To iDrives
            ' Drive roots from GetLogicalDrives end in a separator (for example "E:\"), so
            ' appending the file name gives "E:\bmx.bak".
            sFile = aDrives(lg) & "bmx.bak"
            If My.Computer.FileSystem.FileExists(sFile) Then
                _path = aDrives(lg)
                Exit For
            End If
        Next lg
        PathUSB = _path
    End Sub

    ''' <summary>
    ''' Returns the text without its final character, using Len and Left; for example, "D:\data\"
    ''' becomes "D:\data".
    ''' </summary>
    Private Function RemoveLastChar(txt As String) As String
        Dim le As Integer
        le = Len(txt)
        RemoveLastChar = Strings.Left(txt, le - 1)
    End Function

    ''' <summary>
    ''' Makes a path usable as a folder name: it keeps the first ':' (the drive colon) and
    ''' everything before it. After that colon it drops every '.' and ':', which is where date and
    ''' time text puts them. Example: "E:\Backup_1.2_3:4" gives "E:\Backup_12_34".
    ''' </summary>
    Private Function CleanFilePath(txt As String) As String
        Dim le As Integer
        Dim i As Integer
        Dim allow As Boolean
        Dim [char], reg As String
        allow = True
        le = Len(txt)
        reg = ""
        For i = 1 To le
            [char] = Mid(txt, i, 1)
            ' When the first colon is met, it is appended and allow turns False; the Continue on
            ' the next line then stops the same colon from being appended a second time.
            If [char] = ":" And allow Then
                reg = reg + [char]
                allow = False
            End If
            ' Dots before the drive colon are kept, because allow is still True there.
            If ([char] = "." Or [char] = ":") And allow = False Then Continue For
            reg += [char]
        Next i
        CleanFilePath = reg
    End Function


#Region "License Generator"
    ''' <summary>
    ''' Asks for a password and compares it to a fixed string; only on a match does it ask for a
    ''' user key and show the code that generateLicence returns for it.
    ''' </summary>
    Private Sub LizenzGenerierungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LizenzGenerierungToolStripMenuItem.Click
        Dim pwd, title, msg As String
        Dim lic, uid As String
        pwd = "Please enter Password for License Generator (e.g.: bx_pn):"
        title = "License Generator"
        pwd = InputBox(pwd, title)
        If pwd = "LICENSE_GENERATOR_PASSWORD_PLACEHOLDER" Then  'gültiges password eingegeben
            uid = InputBox("Enter User Key:", "Licence Generator")
            ' The user key is passed to generateLicence exactly as typed; an empty or cancelled
            ' input box gives an empty string.
            lic = generateLicence(uid)
            MsgBox("Generated License Code: " & lic, vbInformation, "License Generator")
        Else
            msg = "Wrong Password ! Generating of License failed !"
            title = "ERROR"
            MsgBox(msg, vbCritical, title)
        End If
    End Sub
#End Region

#Region "Rechnung"

    Private Sub RechnungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RechnungToolStripMenuItem.Click
        frmREINVOICE.Show()
    End Sub

#End Region

#Region "FTP Upload XML and TXT Files"
    Private Sub FTPUploadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FTPUploadToolStripMenuItem.Click
        frmFTPUPLOAD.Show()
    End Sub

#End Region

#Region " Multi Klassen Verwaltung"
    Private Sub MultiKlasssenVerwaltungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MultiKlasssenVerwaltungToolStripMenuItem.Click
        frmCLASSADMIN.Show()
    End Sub
#End Region

#Region "Easy Software Update"

    ''' <summary>
    ''' Asks for confirmation; on Yes it starts the program whose path is in MyFile(9).fullname and
    ''' then closes this application.
    ''' </summary>
    Private Sub SoftwareUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SoftwareUpdateToolStripMenuItem.Click
        Dim ansError As Integer
        Dim sTitle, sInfo As String
        sTitle = "Easy Software Update"
        sInfo = lang("Wollen Sie wirklich das 'EASY SOFTWARE UPDATE TOOL' starten ?", "Do you really want to use the 'EASY SOFTWARE UPDATE TOOL' ?") + vbCrLf + vbCrLf
        sInfo += lang("Die Auswertesoftware wird beendet und muss nach den Updates", "The BMX_Race Software will be stopped and has to be restarted") + vbCrLf
        sInfo += lang("neu gestartet werden. Es gehen keine Daten verloren, nur die", "after the Update is finished. No Datas will be lost, only the") + vbCrLf
        sInfo += lang("markierten Datenbanken bzw. Programmteile werden aktualisiert.", "marked databases und software components are changed.") + vbCrLf + vbCrLf
        sInfo += lang("Wollen Sie wirklich zum Update Tool wechseln ?", "Do you really want to switch to the Update Tool ?")
        ' vbYesNo + vbCritical shows Yes and No buttons with the critical icon; the answer is
        ' compared with vbYes below.
        ansError = MsgBox(sInfo, vbYesNo + vbCritical, sTitle)

        If ansError = vbYes Then
            ' The update tool is started first and Application.Exit follows, so the tool is
            ' already running when this program closes.
            System.Diagnostics.Process.Start(MyFile(9).fullname)
            Application.Exit()
        End If

    End Sub
#End Region

#Region "Enable/Disable Client Mode"
    ''' <summary>
    ''' Checking the box turns client mode on and asks for a network folder; unchecking turns it
    ''' off. Both paths end in DoClientMode, which acts on bClientMode.
    ''' </summary>
    Private Sub chkClientMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkClientMode.CheckedChanged
        Dim pa As String
        If chkClientMode.Checked Then
            ' The flag is set before the folder dialog, so a cancel has to reset it; the
            ' unchecking below does that.
            bClientMode = True
            MsgBox(lang("Bitte Netzlaufwerk auswählen !", "Please select a network drive !"), vbInformation, "INFO")
            If cdlFolderDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                ' Unchecking the box here raises this handler again: that nested call sets
                ' bClientMode to False and calls DoClientMode, so the Exit Sub that follows skips
                ' a second call.
                chkClientMode.Checked = False
                Exit Sub
            End If
            pa = cdlFolderDialog.SelectedPath
            ' Only the picked folder's drive is used; CleanPath turns it into that drive's
            ' BMX_Race folder.
            NetworkPath = CleanPath(pa)
            lblClientMode.Text = lang("!! Client Modus auf Netzlaufwerk: ", "!! Client mode on network drive: ") + NetworkPath + " !!"
        Else
            bClientMode = False
        End If
        DoClientMode()
    End Sub

    ''' <summary>
    ''' Keeps everything up to and including the first '\' (or '/', the root under Mono) and appends
    ''' "BMX_Race\", so any folder picked on a drive maps to that drive's BMX_Race folder. Example:
    ''' "Z:\share\events" gives "Z:\BMX_Race\"; "/mnt/share" gives "/BMX_Race\".
    ''' </summary>
    Private Function CleanPath(pa As String) As String
        ' On Error Resume Next lets an error on any statement pass and carries on with the next
        ' one.
        On Error Resume Next
        Dim le As Integer
        Dim i As Integer
        Dim c, reg As String
        Dim ct As Integer

        ct = 0
        le = Len(pa)
        reg = ""
        For i = 1 To le
            c = Mid(pa, i, 1)
            ' Characters are appended only while ct is 0. The first separator is still appended,
            ' because ct is incremented after the append.
            If ct = 0 Then reg += c
            If c = "\" Or c = "/" Then ct += 1
        Next i
        CleanPath = reg & "BMX_Race\"
    End Function

#End Region

    ''' <summary>
    ''' Switches the interface to German, with English as the second language, and refreshes
    ''' everything built with lang; picNatGBR does the reverse.
    ''' </summary>
    Private Sub picNatAUT_Click(sender As System.Object, e As System.EventArgs) Handles picNatAUT.Click
        Dim s1, s2 As String
        s1 = "Standardsprache: Österreichisch"
        s2 = "Als primäre Sprache wird Österreichisch/Deutsch verwendet."
        s2 += vbCrLf & "Lists also printed in english language."

        MsgBox(s2, vbOKOnly, s1)
        ' _de, _en and mLang are always set together, so these flags and the language code agree.
        _de = True
        _en = False
        mLang = "DE"
        ' InitLanguage rewrites every menu and control caption for the language just chosen.
        InitLanguage()
        ' The USB status is refreshed too, because the label text in ShowUSBDevice comes from lang
        ' and would otherwise stay in the old language.
        FindUSBDevice()  ' USB Devices suchen
        ShowUSBDevice() ' show status of USB device
    End Sub

    Private Sub picNatGBR_Click(sender As System.Object, e As System.EventArgs) Handles picNatGBR.Click
        Dim s1, s2 As String
        s1 = "Standard language: English"
        s2 = "As primary language english will be used !" & vbCrLf
        s2 += vbCrLf & "Listen werden auch in deutscher Sprache gedruckt."

        MsgBox(s2, vbOKOnly, s1)
        _de = False
        _en = True
        mLang = "EN"
        InitLanguage()
        FindUSBDevice()  ' USB Devices suchen
        ShowUSBDevice() ' show status of USB device
    End Sub

    ''' <summary>
    ''' Sets every caption from a lang(German, English) pair; in both languages, '&amp;' marks the
    ''' access-key letter. It runs at load and again whenever the language changes.
    ''' </summary>
    Private Sub InitLanguage()
        AdministrativeToolStripMenuItem.Text = lang("&Administration", "&Administration")
        ResultsV2ToolStripMenuItem.Text = lang("&Ergebnislisten", "&Resultlists")
        UrkundenV2ToolStripMenuItem.Text = lang("&Urkunden", "Race &Certificates")
        RaceReportsToolStripMenuItem.Text = lang("Renn&bericht", "Race Rep&ort")
        RechnungToolStripMenuItem.Text = lang("&Rechnungen", "&Invoices")
        ResultsToolStripMenuItem.Text = lang("  --- Ergebnislisten (nur für Notfälle)", "  --- Resultlists (for emergeny only)")
        RaceCertificatesToolStripMenuItem.Text = lang("  --- Urkunden (nur für Notfälle)", "  --- Race Certificates (for emergency only)")
        FinshEntriesToolStripMenuItem.Text = lang("&ZielErfassung", "&FinishRegistration")
        Moto1ToolStripMenuItem.Text = lang("Moto / Vorlauf &1", "Moto Run &1")
        Moto2ToolStripMenuItem.Text = lang("Moto / Vorlauf &2", "Moto Run &2")
        Moto3ToolStripMenuItem.Text = lang("Moto / Vorlauf &3", "Moto Run &3")
        Finals4ToolStripMenuItem.Text = lang("1/&4 Final Läufe", "1/&4 Final Runs")
        Finals2ToolStripMenuItem.Text = lang("1/&2 Final Läufe", "1/&2 Final Runs")
        FinalRuns1ToolStripMenuItem.Text = lang("&Final Läufe", "&Final Runs")
        StartListsToolStripMenuItem.Text = lang("&Startlisten", "&Startlists")
        MotoStartlistsToolStripMenuItem.Text = lang("&Vorläufe / Motos", "&Moto Runs")
        FinalRuns4StartlistsToolStripMenuItem.Text = lang("1/&4 Finale", "1/&4 Final Runs")
        FinalRuns2StartlistsToolStripMenuItem.Text = lang("1/&2 Finale", "1/&2 Final Runs")
        FinalRuns1StartlistsToolStripMenuItem.Text = lang("Final Läufe", "Final Runs")
        RegistrationToolStripMenuItem.Text = lang("&Registrierung", "&Registration")
        EventsToolStripMenuItem.Text = lang("&Veranstaltungen", "&Events")
        PersonalPlanToolStripMenuItem.Text = lang("&Personal Plan", "&Personal Plan")
        TeammanagerToolStripMenuItem.Text = lang("&Team Manager Registrierung", "&Team Managers Registration")
        RidersRegToolStripMenuItem.Text = lang("&Fahrer Registrierung", "&Riders Registration")
        RegistrationListToolStripMenuItem.Text = lang("Fahrer / &Nennlisten", "Riders Registration&lists")
        KlassenZusammenlegenToolStripMenuItem.Text = lang("&Klassen zusammenlegen / Startlisten drucken", "&Combine Classes / Print Startlists")
        RechnungslegungInvoicesToolStripMenuItem.Text = lang("R&echnungslegung", "&Invoices")
        KopiereDatenbankenToolStripMenuItem.Text = lang("Kopiere &Datenbanken", "Copy Databases")
        MasterDatasToolStripMenuItem.Text = lang("&Stammdaten", "&MasterDatas")
        AdressbookRidersToolStripMenuItem.Text = lang("Adressbuch &Fahrer", "Adressbook &Riders")
        AdressbookOfficialsToolStripMenuItem.Text = lang("Adressbuch F&unktionäre", "Adressbook &Officials")
        ClassesToolStripMenuItem.Text = lang("&Klassen", "&Classes")
        MultiKlasssenVerwaltungToolStripMenuItem.Text = lang("M&ulti Klassen Verwaltung", "M&ulti Classes Management")
        RulebookToolStripMenuItem.Text = lang("&Regelwerk(Rulebook)", "&Rulebook")
        NumOfRunsToolStripMenuItem.Text = lang("&Laufgruppen Schema", "Schematic of Run &Groups")
        StartpositionsToolStripMenuItem.Text = lang("Start&positionen", "Start&positions")
        TransferSystemToolStripMenuItem.Text = lang("&Transfer System", "&Transfer System")
        SettingSystemToolStripMenuItem.Text = lang("&Setz System", "&Setting System")
        FunctionOfficialsToolStripMenuItem.Text = lang("Funktionen &Funktionäre", "Functions &Officials")
        QualifizierteFahrerToolStripMenuItem.Text = lang("&Qualifizierte Fahrer", "&Qualified Riders")
        DatenbankeditierenToolStripMenuItem.Text = lang("Datenbank &editieren", "&Edit Database")
        FTPUploadToolStripMenuItem.Text = lang("Ftp&Upload", "Ftp&Upload")
        InfoToolStripMenuItem.Text = lang("&Info", "&Info")
        DocumentationToolStripMenuItem.Text = lang("&Dokumentation", "&Documentation")
        HistoryToolStripMenuItem.Text = lang("Software &Historie", "Software &History")
        ExpertModeToolStripMenuItem.Text = lang("&Expertenmodus", "&Expert Mode")
        LicenseToolStripMenuItem.Text = lang("&Lizenzierung", "&Licensing")
        AboutToolStripMenuItem.Text = lang("... &über BMX_Race", "... &about BMX_Race")
        LizenzGenerierungToolStripMenuItem.Text = lang("Lizenz &Generierung", "&Generating License")
        SoftwareUpdateToolStripMenuItem.Text = lang("Software &Update", "Software &Update")
        rbtLicenseClasses.Text = lang("&Lizenz- und Amateuerklassen", "&License- and Amateurclasses")
        rbtOpenClasses.Text = lang("&Open Klassen", "&Open Classes")
        chkClientMode.Text = lang("&Client Modus aktivieren", "Activate &Client Mode")
        btnSave2USB.Text = lang("Daten&sicherung auf USB Stick", "&Save Backup to USB Stick")
        btnRestore2USB.Text = lang("Daten&wiederherstellung vom USB Speicher", "&Restore datas from USB device")
    End Sub


#Region "Create Sim Entries "
    ''' <summary>
    ''' Creates simulated rider registrations by calling SimCreateRegistration.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        SimCreateRegistration()   ' Fahrer anlegen 
    End Sub
#End Region

#Region "QuickLicense"
    ''' <summary>
    ''' Opens the quick-licence form without an event check.
    ''' </summary>
    Private Sub QuickLicenseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuickLicenseToolStripMenuItem.Click
        frmLicenseQuick.Show()

    End Sub
#End Region

    Private Sub FinshEntriesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinshEntriesToolStripMenuItem.Click

    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InfoToolStripMenuItem.Click

    End Sub

    Private Sub RulebookToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RulebookToolStripMenuItem.Click

    End Sub

#Region "Adressbuch Datenbank Synchronisieren"
    ''' <summary>
    ''' The database-sync, database-copy and mixed-motos run-group forms below are also opened
    ''' without the event check.
    ''' </summary>
    Private Sub AdressbuchSynchronisierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdressbuchSynchronisierenToolStripMenuItem.Click
        frmSyncDB.Show()
    End Sub
#End Region

#Region "Kopiere Datenbanken"

    Private Sub KopiereDatenbankenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopiereDatenbankenToolStripMenuItem.Click
        frmCopyDB.Show()
    End Sub
#End Region

    ''' <summary>
    ''' Opens the run-group schema for mixed motos, the counterpart of frmRBRUNS opened from the
    ''' Number of Runs menu.
    ''' </summary>
    Private Sub LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem.Click
        frmRBRUNSMM.Show()
    End Sub
End Class
