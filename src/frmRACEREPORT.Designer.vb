<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRACEREPORT
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRACEREPORT))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.lblRaceReport = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblOrganisation = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblRaceDirector = New System.Windows.Forms.Label()
        Me.lblTrack = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAssist = New System.Windows.Forms.Label()
        Me.lblChief = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtMedicalPersonal = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkTrackOK = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTimeStart = New System.Windows.Forms.TextBox()
        Me.txtTimeEnd = New System.Windows.Forms.TextBox()
        Me.txtTimeCeremony = New System.Windows.Forms.TextBox()
        Me.lblNumOfficials = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkPersonalPlan = New System.Windows.Forms.CheckBox()
        Me.tabRemarks = New System.Windows.Forms.TabControl()
        Me.tabPagePenalties = New System.Windows.Forms.TabPage()
        Me.rtfPenalties = New System.Windows.Forms.RichTextBox()
        Me.tabPageInjuries = New System.Windows.Forms.TabPage()
        Me.rtfInjuries = New System.Windows.Forms.RichTextBox()
        Me.tabPageRemarks = New System.Windows.Forms.TabPage()
        Me.rtfRemarks = New System.Windows.Forms.RichTextBox()
        Me.rtfRidersPerClass = New System.Windows.Forms.RichTextBox()
        Me.txtLicences = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblOeRVNo = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkRegistrationList = New System.Windows.Forms.CheckBox()
        Me.chkResultList = New System.Windows.Forms.CheckBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.tabRemarks.SuspendLayout()
        Me.tabPagePenalties.SuspendLayout()
        Me.tabPageInjuries.SuspendLayout()
        Me.tabPageRemarks.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1403, 14)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 44)
        Me.btnExit.TabIndex = 392
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(709, 15)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(165, 44)
        Me.btnPrint.TabIndex = 388
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(901, 66)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 454
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(807, 66)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(83, 21)
        Me.rbtQuer.TabIndex = 453
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(711, 66)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(84, 21)
        Me.rbtHoch.TabIndex = 452
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.Lime
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(16, 15)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(165, 44)
        Me.btnNew.TabIndex = 455
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'lblRaceReport
        '
        Me.lblRaceReport.AutoSize = True
        Me.lblRaceReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaceReport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRaceReport.Location = New System.Drawing.Point(211, 14)
        Me.lblRaceReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRaceReport.Name = "lblRaceReport"
        Me.lblRaceReport.Size = New System.Drawing.Size(269, 36)
        Me.lblRaceReport.TabIndex = 456
        Me.lblRaceReport.Text = "Rennbericht 2015"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 69)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 457
        Me.Label2.Text = "Veranstaltung:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 94)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 17)
        Me.Label3.TabIndex = 458
        Me.Label3.Text = "Veranstalter:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 118)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 17)
        Me.Label4.TabIndex = 459
        Me.Label4.Text = "Ort:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 143)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 17)
        Me.Label6.TabIndex = 460
        Me.Label6.Text = "Datum:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(129, 69)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(35, 17)
        Me.lblTitle.TabIndex = 461
        Me.lblTitle.Text = "titel"
        '
        'lblOrganisation
        '
        Me.lblOrganisation.AutoSize = True
        Me.lblOrganisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganisation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOrganisation.Location = New System.Drawing.Point(129, 94)
        Me.lblOrganisation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOrganisation.Name = "lblOrganisation"
        Me.lblOrganisation.Size = New System.Drawing.Size(98, 17)
        Me.lblOrganisation.TabIndex = 462
        Me.lblOrganisation.Text = "organisation"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLocation.Location = New System.Drawing.Point(129, 118)
        Me.lblLocation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(65, 17)
        Me.lblLocation.TabIndex = 463
        Me.lblLocation.Text = "location"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(129, 143)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 17)
        Me.lblDate.TabIndex = 464
        Me.lblDate.Text = "date"
        '
        'lblRaceDirector
        '
        Me.lblRaceDirector.AutoSize = True
        Me.lblRaceDirector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaceDirector.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRaceDirector.Location = New System.Drawing.Point(641, 94)
        Me.lblRaceDirector.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRaceDirector.Name = "lblRaceDirector"
        Me.lblRaceDirector.Size = New System.Drawing.Size(96, 17)
        Me.lblRaceDirector.TabIndex = 469
        Me.lblRaceDirector.Text = "racedirector"
        '
        'lblTrack
        '
        Me.lblTrack.AutoSize = True
        Me.lblTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTrack.Location = New System.Drawing.Point(641, 69)
        Me.lblTrack.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.Size = New System.Drawing.Size(44, 17)
        Me.lblTrack.TabIndex = 468
        Me.lblTrack.Text = "track"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(528, 118)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 17)
        Me.Label9.TabIndex = 467
        Me.Label9.Text = "Sanitätsdienst:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(528, 94)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 466
        Me.Label10.Text = "Rennleiter:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(528, 69)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 17)
        Me.Label11.TabIndex = 465
        Me.Label11.Text = "Bahn:"
        '
        'lblAssist
        '
        Me.lblAssist.AutoSize = True
        Me.lblAssist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAssist.Location = New System.Drawing.Point(1032, 118)
        Me.lblAssist.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssist.Name = "lblAssist"
        Me.lblAssist.Size = New System.Drawing.Size(50, 17)
        Me.lblAssist.TabIndex = 474
        Me.lblAssist.Text = "assist"
        '
        'lblChief
        '
        Me.lblChief.AutoSize = True
        Me.lblChief.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChief.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChief.Location = New System.Drawing.Point(1032, 94)
        Me.lblChief.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChief.Name = "lblChief"
        Me.lblChief.Size = New System.Drawing.Size(43, 17)
        Me.lblChief.TabIndex = 473
        Me.lblChief.Text = "chief"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(897, 118)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 17)
        Me.Label14.TabIndex = 472
        Me.Label14.Text = "Assistant:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(897, 94)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 17)
        Me.Label15.TabIndex = 471
        Me.Label15.Text = "Chief Commissaire:"
        '
        'txtMedicalPersonal
        '
        Me.txtMedicalPersonal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMedicalPersonal.Location = New System.Drawing.Point(645, 113)
        Me.txtMedicalPersonal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtMedicalPersonal.Name = "txtMedicalPersonal"
        Me.txtMedicalPersonal.Size = New System.Drawing.Size(228, 22)
        Me.txtMedicalPersonal.TabIndex = 475
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(532, 15)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(165, 44)
        Me.btnSave.TabIndex = 476
        Me.btnSave.Text = "Sichern"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(528, 143)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 17)
        Me.Label5.TabIndex = 477
        Me.Label5.Text = "Bahnbesichtigung:"
        '
        'chkTrackOK
        '
        Me.chkTrackOK.AutoSize = True
        Me.chkTrackOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkTrackOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrackOK.Location = New System.Drawing.Point(663, 143)
        Me.chkTrackOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkTrackOK.Name = "chkTrackOK"
        Me.chkTrackOK.Size = New System.Drawing.Size(82, 21)
        Me.chkTrackOK.TabIndex = 478
        Me.chkTrackOK.Text = "  OK    "
        Me.chkTrackOK.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(784, 143)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(293, 17)
        Me.Label7.TabIndex = 479
        Me.Label7.Text = "Mängel siehe Bemerkungen/Verbesserungen"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1217, 117)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 17)
        Me.Label16.TabIndex = 482
        Me.Label16.Text = "Siegerehrung:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1217, 92)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 17)
        Me.Label17.TabIndex = 481
        Me.Label17.Text = "Ende:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1217, 68)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 17)
        Me.Label18.TabIndex = 480
        Me.Label18.Text = "Beginn:"
        '
        'txtTimeStart
        '
        Me.txtTimeStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTimeStart.Location = New System.Drawing.Point(1332, 64)
        Me.txtTimeStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTimeStart.Name = "txtTimeStart"
        Me.txtTimeStart.Size = New System.Drawing.Size(111, 22)
        Me.txtTimeStart.TabIndex = 483
        '
        'txtTimeEnd
        '
        Me.txtTimeEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTimeEnd.Location = New System.Drawing.Point(1332, 89)
        Me.txtTimeEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTimeEnd.Name = "txtTimeEnd"
        Me.txtTimeEnd.Size = New System.Drawing.Size(111, 22)
        Me.txtTimeEnd.TabIndex = 484
        '
        'txtTimeCeremony
        '
        Me.txtTimeCeremony.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTimeCeremony.Location = New System.Drawing.Point(1332, 113)
        Me.txtTimeCeremony.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTimeCeremony.Name = "txtTimeCeremony"
        Me.txtTimeCeremony.Size = New System.Drawing.Size(111, 22)
        Me.txtTimeCeremony.TabIndex = 485
        '
        'lblNumOfficials
        '
        Me.lblNumOfficials.AutoSize = True
        Me.lblNumOfficials.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumOfficials.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNumOfficials.Location = New System.Drawing.Point(1284, 144)
        Me.lblNumOfficials.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumOfficials.Name = "lblNumOfficials"
        Me.lblNumOfficials.Size = New System.Drawing.Size(51, 17)
        Me.lblNumOfficials.TabIndex = 487
        Me.lblNumOfficials.Text = "no-off"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1129, 144)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 17)
        Me.Label12.TabIndex = 486
        Me.Label12.Text = "Anzahl Funktionäre:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1193, 52)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 17)
        Me.Label8.TabIndex = 488
        Me.Label8.Text = "ZEITEN"
        '
        'chkPersonalPlan
        '
        Me.chkPersonalPlan.AutoSize = True
        Me.chkPersonalPlan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkPersonalPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPersonalPlan.Location = New System.Drawing.Point(321, 170)
        Me.chkPersonalPlan.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkPersonalPlan.Name = "chkPersonalPlan"
        Me.chkPersonalPlan.Size = New System.Drawing.Size(188, 21)
        Me.chkPersonalPlan.TabIndex = 489
        Me.chkPersonalPlan.Text = "Personalplan liegt bei"
        Me.chkPersonalPlan.UseVisualStyleBackColor = False
        '
        'tabRemarks
        '
        Me.tabRemarks.Controls.Add(Me.tabPagePenalties)
        Me.tabRemarks.Controls.Add(Me.tabPageInjuries)
        Me.tabRemarks.Controls.Add(Me.tabPageRemarks)
        Me.tabRemarks.Location = New System.Drawing.Point(20, 203)
        Me.tabRemarks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabRemarks.Name = "tabRemarks"
        Me.tabRemarks.SelectedIndex = 0
        Me.tabRemarks.Size = New System.Drawing.Size(1064, 510)
        Me.tabRemarks.TabIndex = 490
        '
        'tabPagePenalties
        '
        Me.tabPagePenalties.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabPagePenalties.Controls.Add(Me.rtfPenalties)
        Me.tabPagePenalties.Location = New System.Drawing.Point(4, 25)
        Me.tabPagePenalties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPagePenalties.Name = "tabPagePenalties"
        Me.tabPagePenalties.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPagePenalties.Size = New System.Drawing.Size(1056, 481)
        Me.tabPagePenalties.TabIndex = 0
        Me.tabPagePenalties.Text = "Penalties/Proteste"
        '
        'rtfPenalties
        '
        Me.rtfPenalties.Location = New System.Drawing.Point(8, 7)
        Me.rtfPenalties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfPenalties.Name = "rtfPenalties"
        Me.rtfPenalties.Size = New System.Drawing.Size(1036, 462)
        Me.rtfPenalties.TabIndex = 0
        Me.rtfPenalties.Text = ""
        '
        'tabPageInjuries
        '
        Me.tabPageInjuries.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabPageInjuries.Controls.Add(Me.rtfInjuries)
        Me.tabPageInjuries.Location = New System.Drawing.Point(4, 25)
        Me.tabPageInjuries.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPageInjuries.Name = "tabPageInjuries"
        Me.tabPageInjuries.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPageInjuries.Size = New System.Drawing.Size(1056, 481)
        Me.tabPageInjuries.TabIndex = 1
        Me.tabPageInjuries.Text = "Verletzungen"
        '
        'rtfInjuries
        '
        Me.rtfInjuries.Location = New System.Drawing.Point(8, 7)
        Me.rtfInjuries.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfInjuries.Name = "rtfInjuries"
        Me.rtfInjuries.Size = New System.Drawing.Size(1036, 462)
        Me.rtfInjuries.TabIndex = 1
        Me.rtfInjuries.Text = ""
        '
        'tabPageRemarks
        '
        Me.tabPageRemarks.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabPageRemarks.Controls.Add(Me.rtfRemarks)
        Me.tabPageRemarks.Location = New System.Drawing.Point(4, 25)
        Me.tabPageRemarks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPageRemarks.Name = "tabPageRemarks"
        Me.tabPageRemarks.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabPageRemarks.Size = New System.Drawing.Size(1056, 481)
        Me.tabPageRemarks.TabIndex = 2
        Me.tabPageRemarks.Text = "Bemerkungen/Verbesserungen"
        '
        'rtfRemarks
        '
        Me.rtfRemarks.Location = New System.Drawing.Point(8, 7)
        Me.rtfRemarks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfRemarks.Name = "rtfRemarks"
        Me.rtfRemarks.Size = New System.Drawing.Size(1036, 462)
        Me.rtfRemarks.TabIndex = 2
        Me.rtfRemarks.Text = ""
        '
        'rtfRidersPerClass
        '
        Me.rtfRidersPerClass.Location = New System.Drawing.Point(1112, 230)
        Me.rtfRidersPerClass.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfRidersPerClass.Name = "rtfRidersPerClass"
        Me.rtfRidersPerClass.Size = New System.Drawing.Size(451, 482)
        Me.rtfRidersPerClass.TabIndex = 491
        Me.rtfRidersPerClass.Text = ""
        '
        'txtLicences
        '
        Me.txtLicences.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtLicences.Location = New System.Drawing.Point(1332, 167)
        Me.txtLicences.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLicences.Name = "txtLicences"
        Me.txtLicences.Size = New System.Drawing.Size(85, 22)
        Me.txtLicences.TabIndex = 493
        Me.txtLicences.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(972, 171)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(305, 17)
        Me.Label13.TabIndex = 492
        Me.Label13.Text = "Eingehobene Bußgelder vergessene Lizenzen:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1427, 171)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 17)
        Me.Label19.TabIndex = 494
        Me.Label19.Text = "€"
        '
        'lblOeRVNo
        '
        Me.lblOeRVNo.AutoSize = True
        Me.lblOeRVNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOeRVNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOeRVNo.Location = New System.Drawing.Point(391, 144)
        Me.lblOeRVNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOeRVNo.Name = "lblOeRVNo"
        Me.lblOeRVNo.Size = New System.Drawing.Size(52, 17)
        Me.lblOeRVNo.TabIndex = 496
        Me.lblOeRVNo.Text = "örv-nr"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(317, 144)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 17)
        Me.Label21.TabIndex = 495
        Me.Label21.Text = "ÖRV-Nr.:"
        '
        'chkRegistrationList
        '
        Me.chkRegistrationList.AutoSize = True
        Me.chkRegistrationList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkRegistrationList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegistrationList.Location = New System.Drawing.Point(532, 170)
        Me.chkRegistrationList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkRegistrationList.Name = "chkRegistrationList"
        Me.chkRegistrationList.Size = New System.Drawing.Size(161, 21)
        Me.chkRegistrationList.TabIndex = 497
        Me.chkRegistrationList.Text = "Nennliste liegt bei"
        Me.chkRegistrationList.UseVisualStyleBackColor = False
        '
        'chkResultList
        '
        Me.chkResultList.AutoSize = True
        Me.chkResultList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkResultList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResultList.Location = New System.Drawing.Point(723, 171)
        Me.chkResultList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkResultList.Name = "chkResultList"
        Me.chkResultList.Size = New System.Drawing.Size(187, 21)
        Me.chkResultList.TabIndex = 498
        Me.chkResultList.Text = "Ergebnisliste liegt bei"
        Me.chkResultList.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(1087, 335)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(189, 162)
        Me.ListView1.TabIndex = 499
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'frmRACEREPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1600, 775)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkResultList)
        Me.Controls.Add(Me.chkRegistrationList)
        Me.Controls.Add(Me.lblOeRVNo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtLicences)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.rtfRidersPerClass)
        Me.Controls.Add(Me.tabRemarks)
        Me.Controls.Add(Me.chkPersonalPlan)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblNumOfficials)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTimeCeremony)
        Me.Controls.Add(Me.txtTimeEnd)
        Me.Controls.Add(Me.txtTimeStart)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkTrackOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtMedicalPersonal)
        Me.Controls.Add(Me.lblAssist)
        Me.Controls.Add(Me.lblChief)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblRaceDirector)
        Me.Controls.Add(Me.lblTrack)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblOrganisation)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblRaceReport)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRACEREPORT"
        Me.Text = "frmRACEREPORT"
        Me.tabRemarks.ResumeLayout(False)
        Me.tabPagePenalties.ResumeLayout(False)
        Me.tabPageInjuries.ResumeLayout(False)
        Me.tabPageRemarks.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents lblRaceReport As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblOrganisation As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblRaceDirector As System.Windows.Forms.Label
    Friend WithEvents lblTrack As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblAssist As System.Windows.Forms.Label
    Friend WithEvents lblChief As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMedicalPersonal As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkTrackOK As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTimeStart As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeCeremony As System.Windows.Forms.TextBox
    Friend WithEvents lblNumOfficials As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkPersonalPlan As System.Windows.Forms.CheckBox
    Friend WithEvents tabRemarks As System.Windows.Forms.TabControl
    Friend WithEvents tabPagePenalties As System.Windows.Forms.TabPage
    Friend WithEvents tabPageInjuries As System.Windows.Forms.TabPage
    Friend WithEvents tabPageRemarks As System.Windows.Forms.TabPage
    Friend WithEvents rtfRidersPerClass As System.Windows.Forms.RichTextBox
    Friend WithEvents txtLicences As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents rtfPenalties As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfInjuries As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfRemarks As System.Windows.Forms.RichTextBox
    Friend WithEvents lblOeRVNo As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkRegistrationList As System.Windows.Forms.CheckBox
    Friend WithEvents chkResultList As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
End Class
