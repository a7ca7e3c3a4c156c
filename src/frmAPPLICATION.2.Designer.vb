<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAPPLICATION
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAPPLICATION))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AdministrativeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsV2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UrkundenV2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RaceReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RaceCertificatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopiereDatenbankenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinshEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Moto1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Moto2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Moto3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Finals8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Finals4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Finals2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalRuns1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotoStartlistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalRuns8startlistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalRuns4StartlistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalRuns2StartlistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalRuns1StartlistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonalPlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeammanagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RidersRegToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlassenZusammenlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungslegungInvoicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterDatasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdressbookRidersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdressbookOfficialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultiKlasssenVerwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RulebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NumOfRunsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartpositionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunctionOfficialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QualifizierteFahrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankeditierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdressbuchSynchronisierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FTPUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpertModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzGenerierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickLicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbtLicenseClasses = New System.Windows.Forms.RadioButton()
        Me.rbtOpenClasses = New System.Windows.Forms.RadioButton()
        Me.btnSave2USB = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.chkDummy = New System.Windows.Forms.CheckBox()
        Me.lblDummy = New System.Windows.Forms.Label()
        Me.txtDummy = New System.Windows.Forms.TextBox()
        Me.lblUSBDevice = New System.Windows.Forms.Label()
        Me.lblClientMode = New System.Windows.Forms.Label()
        Me.chkClientMode = New System.Windows.Forms.CheckBox()
        Me.cdlFolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picNatGBR = New System.Windows.Forms.PictureBox()
        Me.picNatAUT = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblUSBBackupInfo = New System.Windows.Forms.Label()
        Me.btnRestore2USB = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picNatGBR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNatAUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministrativeToolStripMenuItem, Me.FinshEntriesToolStripMenuItem, Me.StartListsToolStripMenuItem, Me.RegistrationToolStripMenuItem, Me.MasterDatasToolStripMenuItem, Me.RulebookToolStripMenuItem, Me.FTPUploadToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 4, 0, 4)
        Me.MenuStrip1.Size = New System.Drawing.Size(1494, 44)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AdministrativeToolStripMenuItem
        '
        Me.AdministrativeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResultsV2ToolStripMenuItem, Me.UrkundenV2ToolStripMenuItem, Me.RaceReportsToolStripMenuItem, Me.RechnungToolStripMenuItem, Me.ResultsToolStripMenuItem, Me.RaceCertificatesToolStripMenuItem, Me.KopiereDatenbankenToolStripMenuItem})
        Me.AdministrativeToolStripMenuItem.Name = "AdministrativeToolStripMenuItem"
        Me.AdministrativeToolStripMenuItem.Size = New System.Drawing.Size(183, 36)
        Me.AdministrativeToolStripMenuItem.Text = "&Administration"
        '
        'ResultsV2ToolStripMenuItem
        '
        Me.ResultsV2ToolStripMenuItem.Name = "ResultsV2ToolStripMenuItem"
        Me.ResultsV2ToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.ResultsV2ToolStripMenuItem.Text = "&Ergebnislisten"
        '
        'UrkundenV2ToolStripMenuItem
        '
        Me.UrkundenV2ToolStripMenuItem.Name = "UrkundenV2ToolStripMenuItem"
        Me.UrkundenV2ToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.UrkundenV2ToolStripMenuItem.Text = "&Urkunden"
        '
        'RaceReportsToolStripMenuItem
        '
        Me.RaceReportsToolStripMenuItem.Name = "RaceReportsToolStripMenuItem"
        Me.RaceReportsToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.RaceReportsToolStripMenuItem.Text = "&Rennbericht"
        '
        'RechnungToolStripMenuItem
        '
        Me.RechnungToolStripMenuItem.Name = "RechnungToolStripMenuItem"
        Me.RechnungToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.RechnungToolStripMenuItem.Text = "Re&chnung"
        '
        'ResultsToolStripMenuItem
        '
        Me.ResultsToolStripMenuItem.Name = "ResultsToolStripMenuItem"
        Me.ResultsToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.ResultsToolStripMenuItem.Text = "  --- &Ergebnislisten (nur für Notfälle)"
        '
        'RaceCertificatesToolStripMenuItem
        '
        Me.RaceCertificatesToolStripMenuItem.Name = "RaceCertificatesToolStripMenuItem"
        Me.RaceCertificatesToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.RaceCertificatesToolStripMenuItem.Text = "  --- &Urkunden (nur für Notfälle)"
        '
        'KopiereDatenbankenToolStripMenuItem
        '
        Me.KopiereDatenbankenToolStripMenuItem.Name = "KopiereDatenbankenToolStripMenuItem"
        Me.KopiereDatenbankenToolStripMenuItem.Size = New System.Drawing.Size(475, 36)
        Me.KopiereDatenbankenToolStripMenuItem.Text = "Kopiere &Datenbanken"
        '
        'FinshEntriesToolStripMenuItem
        '
        Me.FinshEntriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Moto1ToolStripMenuItem, Me.Moto2ToolStripMenuItem, Me.Moto3ToolStripMenuItem, Me.Finals8ToolStripMenuItem, Me.Finals4ToolStripMenuItem, Me.Finals2ToolStripMenuItem, Me.FinalRuns1ToolStripMenuItem})
        Me.FinshEntriesToolStripMenuItem.Name = "FinshEntriesToolStripMenuItem"
        Me.FinshEntriesToolStripMenuItem.Size = New System.Drawing.Size(168, 36)
        Me.FinshEntriesToolStripMenuItem.Text = "&ZielErfassung"
        '
        'Moto1ToolStripMenuItem
        '
        Me.Moto1ToolStripMenuItem.Name = "Moto1ToolStripMenuItem"
        Me.Moto1ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Moto1ToolStripMenuItem.Text = "Moto / Vorlauf &1"
        '
        'Moto2ToolStripMenuItem
        '
        Me.Moto2ToolStripMenuItem.Name = "Moto2ToolStripMenuItem"
        Me.Moto2ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Moto2ToolStripMenuItem.Text = "Moto / Vorlauf &2"
        '
        'Moto3ToolStripMenuItem
        '
        Me.Moto3ToolStripMenuItem.Name = "Moto3ToolStripMenuItem"
        Me.Moto3ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Moto3ToolStripMenuItem.Text = "Moto / Vorlauf &3"
        '
        'Finals8ToolStripMenuItem
        '
        Me.Finals8ToolStripMenuItem.Enabled = False
        Me.Finals8ToolStripMenuItem.Name = "Finals8ToolStripMenuItem"
        Me.Finals8ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Finals8ToolStripMenuItem.Text = "1/8 Final Läufe"
        '
        'Finals4ToolStripMenuItem
        '
        Me.Finals4ToolStripMenuItem.Name = "Finals4ToolStripMenuItem"
        Me.Finals4ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Finals4ToolStripMenuItem.Text = "1/&4 Final Läufe"
        '
        'Finals2ToolStripMenuItem
        '
        Me.Finals2ToolStripMenuItem.Name = "Finals2ToolStripMenuItem"
        Me.Finals2ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.Finals2ToolStripMenuItem.Text = "1/&2 Final Läufe"
        '
        'FinalRuns1ToolStripMenuItem
        '
        Me.FinalRuns1ToolStripMenuItem.Name = "FinalRuns1ToolStripMenuItem"
        Me.FinalRuns1ToolStripMenuItem.Size = New System.Drawing.Size(266, 36)
        Me.FinalRuns1ToolStripMenuItem.Text = "&Final Läufe"
        '
        'StartListsToolStripMenuItem
        '
        Me.StartListsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MotoStartlistsToolStripMenuItem, Me.FinalRuns8startlistsToolStripMenuItem, Me.FinalRuns4StartlistsToolStripMenuItem, Me.FinalRuns2StartlistsToolStripMenuItem, Me.FinalRuns1StartlistsToolStripMenuItem})
        Me.StartListsToolStripMenuItem.Name = "StartListsToolStripMenuItem"
        Me.StartListsToolStripMenuItem.Size = New System.Drawing.Size(137, 36)
        Me.StartListsToolStripMenuItem.Text = "&StartListen"
        '
        'MotoStartlistsToolStripMenuItem
        '
        Me.MotoStartlistsToolStripMenuItem.Name = "MotoStartlistsToolStripMenuItem"
        Me.MotoStartlistsToolStripMenuItem.Size = New System.Drawing.Size(255, 36)
        Me.MotoStartlistsToolStripMenuItem.Text = "Vorläufe/&Motos"
        '
        'FinalRuns8startlistsToolStripMenuItem
        '
        Me.FinalRuns8startlistsToolStripMenuItem.Enabled = False
        Me.FinalRuns8startlistsToolStripMenuItem.Name = "FinalRuns8startlistsToolStripMenuItem"
        Me.FinalRuns8startlistsToolStripMenuItem.Size = New System.Drawing.Size(255, 36)
        Me.FinalRuns8startlistsToolStripMenuItem.Text = "1/8 Final Läufe"
        '
        'FinalRuns4StartlistsToolStripMenuItem
        '
        Me.FinalRuns4StartlistsToolStripMenuItem.Name = "FinalRuns4StartlistsToolStripMenuItem"
        Me.FinalRuns4StartlistsToolStripMenuItem.Size = New System.Drawing.Size(255, 36)
        Me.FinalRuns4StartlistsToolStripMenuItem.Text = "1/&4 Final Läufe"
        '
        'FinalRuns2StartlistsToolStripMenuItem
        '
        Me.FinalRuns2StartlistsToolStripMenuItem.Name = "FinalRuns2StartlistsToolStripMenuItem"
        Me.FinalRuns2StartlistsToolStripMenuItem.Size = New System.Drawing.Size(255, 36)
        Me.FinalRuns2StartlistsToolStripMenuItem.Text = "1/&2 Final Läufe"
        '
        'FinalRuns1StartlistsToolStripMenuItem
        '
        Me.FinalRuns1StartlistsToolStripMenuItem.Name = "FinalRuns1StartlistsToolStripMenuItem"
        Me.FinalRuns1StartlistsToolStripMenuItem.Size = New System.Drawing.Size(255, 36)
        Me.FinalRuns1StartlistsToolStripMenuItem.Text = "&Final Läufe"
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventsToolStripMenuItem, Me.PersonalPlanToolStripMenuItem, Me.TeammanagerToolStripMenuItem, Me.RidersRegToolStripMenuItem, Me.RegistrationListToolStripMenuItem, Me.KlassenZusammenlegenToolStripMenuItem, Me.RechnungslegungInvoicesToolStripMenuItem})
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(168, 36)
        Me.RegistrationToolStripMenuItem.Text = "&Registrierung"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.EventsToolStripMenuItem.Text = "&Veranstaltungen"
        '
        'PersonalPlanToolStripMenuItem
        '
        Me.PersonalPlanToolStripMenuItem.Name = "PersonalPlanToolStripMenuItem"
        Me.PersonalPlanToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.PersonalPlanToolStripMenuItem.Text = "&Personal Plan"
        '
        'TeammanagerToolStripMenuItem
        '
        Me.TeammanagerToolStripMenuItem.Name = "TeammanagerToolStripMenuItem"
        Me.TeammanagerToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.TeammanagerToolStripMenuItem.Text = "&Teammanager Registrierung"
        '
        'RidersRegToolStripMenuItem
        '
        Me.RidersRegToolStripMenuItem.Name = "RidersRegToolStripMenuItem"
        Me.RidersRegToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.RidersRegToolStripMenuItem.Text = "&Fahrer Registrierung"
        '
        'RegistrationListToolStripMenuItem
        '
        Me.RegistrationListToolStripMenuItem.Name = "RegistrationListToolStripMenuItem"
        Me.RegistrationListToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.RegistrationListToolStripMenuItem.Text = "Fahrer/&Nennlisten"
        '
        'KlassenZusammenlegenToolStripMenuItem
        '
        Me.KlassenZusammenlegenToolStripMenuItem.Name = "KlassenZusammenlegenToolStripMenuItem"
        Me.KlassenZusammenlegenToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.KlassenZusammenlegenToolStripMenuItem.Text = "Klassen &Zusammenlegen/Startlisten drucken"
        '
        'RechnungslegungInvoicesToolStripMenuItem
        '
        Me.RechnungslegungInvoicesToolStripMenuItem.Name = "RechnungslegungInvoicesToolStripMenuItem"
        Me.RechnungslegungInvoicesToolStripMenuItem.Size = New System.Drawing.Size(562, 36)
        Me.RechnungslegungInvoicesToolStripMenuItem.Text = "&Rechnungslegung / Invoices"
        Me.RechnungslegungInvoicesToolStripMenuItem.Visible = False
        '
        'MasterDatasToolStripMenuItem
        '
        Me.MasterDatasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdressbookRidersToolStripMenuItem, Me.AdressbookOfficialsToolStripMenuItem, Me.ClassesToolStripMenuItem, Me.MultiKlasssenVerwaltungToolStripMenuItem})
        Me.MasterDatasToolStripMenuItem.Name = "MasterDatasToolStripMenuItem"
        Me.MasterDatasToolStripMenuItem.Size = New System.Drawing.Size(162, 36)
        Me.MasterDatasToolStripMenuItem.Text = "Stamm&daten"
        '
        'AdressbookRidersToolStripMenuItem
        '
        Me.AdressbookRidersToolStripMenuItem.Name = "AdressbookRidersToolStripMenuItem"
        Me.AdressbookRidersToolStripMenuItem.Size = New System.Drawing.Size(358, 36)
        Me.AdressbookRidersToolStripMenuItem.Text = "Adressbuch &Fahrer"
        '
        'AdressbookOfficialsToolStripMenuItem
        '
        Me.AdressbookOfficialsToolStripMenuItem.Name = "AdressbookOfficialsToolStripMenuItem"
        Me.AdressbookOfficialsToolStripMenuItem.Size = New System.Drawing.Size(358, 36)
        Me.AdressbookOfficialsToolStripMenuItem.Text = "Adressbuch &Offizielle"
        '
        'ClassesToolStripMenuItem
        '
        Me.ClassesToolStripMenuItem.Name = "ClassesToolStripMenuItem"
        Me.ClassesToolStripMenuItem.Size = New System.Drawing.Size(358, 36)
        Me.ClassesToolStripMenuItem.Text = "&Klassen"
        '
        'MultiKlasssenVerwaltungToolStripMenuItem
        '
        Me.MultiKlasssenVerwaltungToolStripMenuItem.Name = "MultiKlasssenVerwaltungToolStripMenuItem"
        Me.MultiKlasssenVerwaltungToolStripMenuItem.Size = New System.Drawing.Size(358, 36)
        Me.MultiKlasssenVerwaltungToolStripMenuItem.Text = "&Multi Klassen Verwaltung"
        '
        'RulebookToolStripMenuItem
        '
        Me.RulebookToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NumOfRunsToolStripMenuItem, Me.LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem, Me.StartpositionsToolStripMenuItem, Me.TransferSystemToolStripMenuItem, Me.SettingSystemToolStripMenuItem, Me.FunctionOfficialsToolStripMenuItem, Me.QualifizierteFahrerToolStripMenuItem, Me.DatenbankeditierenToolStripMenuItem, Me.AdressbuchSynchronisierenToolStripMenuItem})
        Me.RulebookToolStripMenuItem.Enabled = False
        Me.RulebookToolStripMenuItem.Name = "RulebookToolStripMenuItem"
        Me.RulebookToolStripMenuItem.Size = New System.Drawing.Size(251, 36)
        Me.RulebookToolStripMenuItem.Text = "&Regelwerk(Rulebook)"
        '
        'NumOfRunsToolStripMenuItem
        '
        Me.NumOfRunsToolStripMenuItem.Name = "NumOfRunsToolStripMenuItem"
        Me.NumOfRunsToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.NumOfRunsToolStripMenuItem.Text = "&Laufgruppen Schema Standard"
        '
        'StartpositionsToolStripMenuItem
        '
        Me.StartpositionsToolStripMenuItem.Name = "StartpositionsToolStripMenuItem"
        Me.StartpositionsToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.StartpositionsToolStripMenuItem.Text = "&Startpositionen"
        '
        'TransferSystemToolStripMenuItem
        '
        Me.TransferSystemToolStripMenuItem.Enabled = False
        Me.TransferSystemToolStripMenuItem.Name = "TransferSystemToolStripMenuItem"
        Me.TransferSystemToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.TransferSystemToolStripMenuItem.Text = "&Transfer System"
        '
        'SettingSystemToolStripMenuItem
        '
        Me.SettingSystemToolStripMenuItem.Enabled = False
        Me.SettingSystemToolStripMenuItem.Name = "SettingSystemToolStripMenuItem"
        Me.SettingSystemToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.SettingSystemToolStripMenuItem.Text = "S&etzsystem"
        '
        'FunctionOfficialsToolStripMenuItem
        '
        Me.FunctionOfficialsToolStripMenuItem.Name = "FunctionOfficialsToolStripMenuItem"
        Me.FunctionOfficialsToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.FunctionOfficialsToolStripMenuItem.Text = "Funktionen &Offizielle"
        '
        'QualifizierteFahrerToolStripMenuItem
        '
        Me.QualifizierteFahrerToolStripMenuItem.Name = "QualifizierteFahrerToolStripMenuItem"
        Me.QualifizierteFahrerToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.QualifizierteFahrerToolStripMenuItem.Text = "&Qualifizierte Fahrer"
        '
        'DatenbankeditierenToolStripMenuItem
        '
        Me.DatenbankeditierenToolStripMenuItem.Name = "DatenbankeditierenToolStripMenuItem"
        Me.DatenbankeditierenToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.DatenbankeditierenToolStripMenuItem.Text = "Datenbank &editieren"
        '
        'AdressbuchSynchronisierenToolStripMenuItem
        '
        Me.AdressbuchSynchronisierenToolStripMenuItem.Name = "AdressbuchSynchronisierenToolStripMenuItem"
        Me.AdressbuchSynchronisierenToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.AdressbuchSynchronisierenToolStripMenuItem.Text = "Adressbuch synchronisieren"
        '
        'LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem
        '
        Me.LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem.Name = "LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem"
        Me.LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem.Size = New System.Drawing.Size(568, 36)
        Me.LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem.Text = "Laufgruppenschema Mixed Motos/Full Gates"
        '
        'FTPUploadToolStripMenuItem
        '
        Me.FTPUploadToolStripMenuItem.Enabled = False
        Me.FTPUploadToolStripMenuItem.Name = "FTPUploadToolStripMenuItem"
        Me.FTPUploadToolStripMenuItem.Size = New System.Drawing.Size(151, 36)
        Me.FTPUploadToolStripMenuItem.Text = "&FTP_Upload"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentationToolStripMenuItem, Me.HistoryToolStripMenuItem, Me.ExpertModeToolStripMenuItem, Me.LicenseToolStripMenuItem, Me.AboutToolStripMenuItem, Me.LizenzGenerierungToolStripMenuItem, Me.SoftwareUpdateToolStripMenuItem, Me.QuickLicenseToolStripMenuItem})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(69, 36)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'DocumentationToolStripMenuItem
        '
        Me.DocumentationToolStripMenuItem.Name = "DocumentationToolStripMenuItem"
        Me.DocumentationToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.DocumentationToolStripMenuItem.Text = "&Dokumentation"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.HistoryToolStripMenuItem.Text = "Software &Historie"
        Me.HistoryToolStripMenuItem.Visible = False
        '
        'ExpertModeToolStripMenuItem
        '
        Me.ExpertModeToolStripMenuItem.Name = "ExpertModeToolStripMenuItem"
        Me.ExpertModeToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.ExpertModeToolStripMenuItem.Text = "&Expertenmodus"
        '
        'LicenseToolStripMenuItem
        '
        Me.LicenseToolStripMenuItem.Name = "LicenseToolStripMenuItem"
        Me.LicenseToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.LicenseToolStripMenuItem.Text = "&Lizenzierung"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.AboutToolStripMenuItem.Text = "&Applikation"
        '
        'LizenzGenerierungToolStripMenuItem
        '
        Me.LizenzGenerierungToolStripMenuItem.Name = "LizenzGenerierungToolStripMenuItem"
        Me.LizenzGenerierungToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.LizenzGenerierungToolStripMenuItem.Text = "Lizenz &Generierung"
        '
        'SoftwareUpdateToolStripMenuItem
        '
        Me.SoftwareUpdateToolStripMenuItem.Name = "SoftwareUpdateToolStripMenuItem"
        Me.SoftwareUpdateToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.SoftwareUpdateToolStripMenuItem.Text = "Software &Update"
        '
        'QuickLicenseToolStripMenuItem
        '
        Me.QuickLicenseToolStripMenuItem.Name = "QuickLicenseToolStripMenuItem"
        Me.QuickLicenseToolStripMenuItem.Size = New System.Drawing.Size(296, 36)
        Me.QuickLicenseToolStripMenuItem.Text = "Quick License"
        '
        'rbtLicenseClasses
        '
        Me.rbtLicenseClasses.AutoSize = True
        Me.rbtLicenseClasses.Checked = True
        Me.rbtLicenseClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtLicenseClasses.Location = New System.Drawing.Point(138, 121)
        Me.rbtLicenseClasses.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtLicenseClasses.Name = "rbtLicenseClasses"
        Me.rbtLicenseClasses.Size = New System.Drawing.Size(508, 46)
        Me.rbtLicenseClasses.TabIndex = 1
        Me.rbtLicenseClasses.TabStop = True
        Me.rbtLicenseClasses.Text = "Amateuer && Lizenz Klassen"
        Me.rbtLicenseClasses.UseVisualStyleBackColor = True
        '
        'rbtOpenClasses
        '
        Me.rbtOpenClasses.AutoSize = True
        Me.rbtOpenClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtOpenClasses.Location = New System.Drawing.Point(138, 183)
        Me.rbtOpenClasses.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtOpenClasses.Name = "rbtOpenClasses"
        Me.rbtOpenClasses.Size = New System.Drawing.Size(285, 46)
        Me.rbtOpenClasses.TabIndex = 2
        Me.rbtOpenClasses.Text = "Open Klassen"
        Me.rbtOpenClasses.UseVisualStyleBackColor = True
        '
        'btnSave2USB
        '
        Me.btnSave2USB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave2USB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2USB.Location = New System.Drawing.Point(130, 362)
        Me.btnSave2USB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave2USB.Name = "btnSave2USB"
        Me.btnSave2USB.Size = New System.Drawing.Size(424, 54)
        Me.btnSave2USB.TabIndex = 3
        Me.btnSave2USB.Text = "Datensicherung auf USB Stick"
        Me.btnSave2USB.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Yellow
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(18, 529)
        Me.lblInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(150, 38)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "info"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDummy
        '
        Me.chkDummy.AutoSize = True
        Me.chkDummy.Location = New System.Drawing.Point(1192, 202)
        Me.chkDummy.Margin = New System.Windows.Forms.Padding(6)
        Me.chkDummy.Name = "chkDummy"
        Me.chkDummy.Size = New System.Drawing.Size(150, 29)
        Me.chkDummy.TabIndex = 5
        Me.chkDummy.Text = "chkDummy"
        Me.chkDummy.UseVisualStyleBackColor = True
        Me.chkDummy.Visible = False
        '
        'lblDummy
        '
        Me.lblDummy.AutoSize = True
        Me.lblDummy.Location = New System.Drawing.Point(1192, 248)
        Me.lblDummy.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(106, 25)
        Me.lblDummy.TabIndex = 6
        Me.lblDummy.Text = "lblDummy"
        Me.lblDummy.Visible = False
        '
        'txtDummy
        '
        Me.txtDummy.Location = New System.Drawing.Point(1198, 281)
        Me.txtDummy.Margin = New System.Windows.Forms.Padding(6)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.Size = New System.Drawing.Size(196, 31)
        Me.txtDummy.TabIndex = 7
        Me.txtDummy.Text = "txtDummy"
        Me.txtDummy.Visible = False
        '
        'lblUSBDevice
        '
        Me.lblUSBDevice.AutoSize = True
        Me.lblUSBDevice.Location = New System.Drawing.Point(138, 427)
        Me.lblUSBDevice.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblUSBDevice.Name = "lblUSBDevice"
        Me.lblUSBDevice.Size = New System.Drawing.Size(67, 25)
        Me.lblUSBDevice.TabIndex = 8
        Me.lblUSBDevice.Text = "?USB"
        '
        'lblClientMode
        '
        Me.lblClientMode.AutoSize = True
        Me.lblClientMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientMode.Location = New System.Drawing.Point(434, 529)
        Me.lblClientMode.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblClientMode.Name = "lblClientMode"
        Me.lblClientMode.Size = New System.Drawing.Size(1296, 73)
        Me.lblClientMode.TabIndex = 9
        Me.lblClientMode.Text = "!! CLIENT MODE / REMOTE OPERATION !!"
        Me.lblClientMode.Visible = False
        '
        'chkClientMode
        '
        Me.chkClientMode.AutoSize = True
        Me.chkClientMode.Location = New System.Drawing.Point(138, 319)
        Me.chkClientMode.Margin = New System.Windows.Forms.Padding(6)
        Me.chkClientMode.Name = "chkClientMode"
        Me.chkClientMode.Size = New System.Drawing.Size(263, 29)
        Me.chkClientMode.TabIndex = 10
        Me.chkClientMode.Text = "Client Modus akivieren"
        Me.chkClientMode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picNatGBR)
        Me.GroupBox1.Controls.Add(Me.picNatAUT)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 610)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(588, 185)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Sprachauswahl / Language Selection "
        '
        'picNatGBR
        '
        Me.picNatGBR.Image = CType(resources.GetObject("picNatGBR.Image"), System.Drawing.Image)
        Me.picNatGBR.Location = New System.Drawing.Point(326, 38)
        Me.picNatGBR.Margin = New System.Windows.Forms.Padding(6)
        Me.picNatGBR.Name = "picNatGBR"
        Me.picNatGBR.Size = New System.Drawing.Size(200, 96)
        Me.picNatGBR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNatGBR.TabIndex = 2
        Me.picNatGBR.TabStop = False
        '
        'picNatAUT
        '
        Me.picNatAUT.Image = CType(resources.GetObject("picNatAUT.Image"), System.Drawing.Image)
        Me.picNatAUT.Location = New System.Drawing.Point(52, 38)
        Me.picNatAUT.Margin = New System.Windows.Forms.Padding(6)
        Me.picNatAUT.Name = "picNatAUT"
        Me.picNatAUT.Size = New System.Drawing.Size(200, 96)
        Me.picNatAUT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNatAUT.TabIndex = 0
        Me.picNatAUT.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1200, 106)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(248, 42)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "CreateSimRegistration"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblUSBBackupInfo
        '
        Me.lblUSBBackupInfo.AutoSize = True
        Me.lblUSBBackupInfo.BackColor = System.Drawing.Color.Yellow
        Me.lblUSBBackupInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSBBackupInfo.Location = New System.Drawing.Point(133, 427)
        Me.lblUSBBackupInfo.Name = "lblUSBBackupInfo"
        Me.lblUSBBackupInfo.Size = New System.Drawing.Size(1056, 55)
        Me.lblUSBBackupInfo.TabIndex = 14
        Me.lblUSBBackupInfo.Text = "    Please wait - USB backup is in progress !    "
        Me.lblUSBBackupInfo.Visible = False
        '
        'btnRestore2USB
        '
        Me.btnRestore2USB.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRestore2USB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestore2USB.Location = New System.Drawing.Point(572, 362)
        Me.btnRestore2USB.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRestore2USB.Name = "btnRestore2USB"
        Me.btnRestore2USB.Size = New System.Drawing.Size(617, 54)
        Me.btnRestore2USB.TabIndex = 15
        Me.btnRestore2USB.Text = "Datensicherung auf USB Stick"
        Me.btnRestore2USB.UseVisualStyleBackColor = False
        '
        'frmAPPLICATION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1494, 1035)
        Me.Controls.Add(Me.lblUSBBackupInfo)
        Me.Controls.Add(Me.btnRestore2USB)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkClientMode)
        Me.Controls.Add(Me.lblClientMode)
        Me.Controls.Add(Me.lblUSBDevice)
        Me.Controls.Add(Me.txtDummy)
        Me.Controls.Add(Me.lblDummy)
        Me.Controls.Add(Me.chkDummy)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnSave2USB)
        Me.Controls.Add(Me.rbtOpenClasses)
        Me.Controls.Add(Me.rbtLicenseClasses)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAPPLICATION"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picNatGBR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNatAUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AdministrativeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RaceCertificatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RaceReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinshEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Moto1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Moto2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Moto3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Finals4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Finals2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalRuns1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartListsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotoStartlistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalRuns4StartlistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalRuns2StartlistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalRuns1StartlistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RidersRegToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeammanagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterDatasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdressbookRidersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdressbookOfficialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RulebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumOfRunsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartpositionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunctionOfficialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpertModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbtLicenseClasses As System.Windows.Forms.RadioButton
    Friend WithEvents rbtOpenClasses As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave2USB As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents PersonalPlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDummy As System.Windows.Forms.CheckBox
    Friend WithEvents lblDummy As System.Windows.Forms.Label
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents KlassenZusammenlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenbankeditierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QualifizierteFahrerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUSBDevice As System.Windows.Forms.Label
    Friend WithEvents LizenzGenerierungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungslegungInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FTPUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiKlasssenVerwaltungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblClientMode As System.Windows.Forms.Label
    Friend WithEvents chkClientMode As System.Windows.Forms.CheckBox
    Friend WithEvents cdlFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picNatGBR As System.Windows.Forms.PictureBox
    Friend WithEvents picNatAUT As System.Windows.Forms.PictureBox
    Friend WithEvents ResultsV2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UrkundenV2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents QuickLicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Finals8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalRuns8startlistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUSBBackupInfo As System.Windows.Forms.Label
    Friend WithEvents btnRestore2USB As System.Windows.Forms.Button
    Friend WithEvents AdressbuchSynchronisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopiereDatenbankenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufgruppenschemaMixedMotosFullGatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
