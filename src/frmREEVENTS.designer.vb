<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmREEVENTS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmREEVENTS))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.cboSelection = New System.Windows.Forms.ComboBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.TextBox0 = New System.Windows.Forms.TextBox()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.lblTimeRace1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.lblTimeTraining1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lblOeRVNo1 = New System.Windows.Forms.Label()
        Me.lblTrack1 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.lblDate1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lblLocation1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lblOrganisation1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblEvent1 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSort = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSaveNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.lblTimeOpen1 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.grpLP = New System.Windows.Forms.GroupBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.lblRPL2 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.lblRPL1 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.lblF5 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.lblF4 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.lblF3 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.lblF2 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.lblF1 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.lblTP5 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.lblTP4 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.lblTP3 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.lblTP2 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.lblTP1 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.lblST = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.lblRD = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.lblCA = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.grpPP = New System.Windows.Forms.GroupBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.lblRPP2 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.lblRPP1 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.lblRSP = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.lblSP = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.lblPS2 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.lblPS1 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.lblAD2 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.lblAD1 = New System.Windows.Forms.Label()
        Me.lblCell = New System.Windows.Forms.Label()
        Me.lblCell1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtBTrack = New System.Windows.Forms.RadioButton()
        Me.rbtATrack = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.chkOpenWithCruiser = New System.Windows.Forms.CheckBox()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLP.SuspendLayout()
        Me.grpPP.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(2060, 266)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(6)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(282, 251)
        Me.ListView1.TabIndex = 466
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(1936, 106)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(233, 29)
        Me.chkAlign.TabIndex = 465
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Checked = True
        Me.rbtQuer.Location = New System.Drawing.Point(1756, 106)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(123, 29)
        Me.rbtQuer.TabIndex = 464
        Me.rbtQuer.TabStop = True
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Location = New System.Drawing.Point(1584, 106)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(126, 29)
        Me.rbtHoch.TabIndex = 463
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'cboSelection
        '
        Me.cboSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelection.FormattingEnabled = True
        Me.cboSelection.Location = New System.Drawing.Point(214, 97)
        Me.cboSelection.Margin = New System.Windows.Forms.Padding(6)
        Me.cboSelection.Name = "cboSelection"
        Me.cboSelection.Size = New System.Drawing.Size(792, 45)
        Me.cboSelection.TabIndex = 1
        Me.cboSelection.Visible = False
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.Silver
        Me.lblMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(28, 97)
        Me.lblMode.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(150, 50)
        Me.lblMode.TabIndex = 459
        Me.lblMode.Text = "???"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox0
        '
        Me.TextBox0.BackColor = System.Drawing.Color.Silver
        Me.TextBox0.Enabled = False
        Me.TextBox0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox0.Location = New System.Drawing.Point(1114, 97)
        Me.TextBox0.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox0.Name = "TextBox0"
        Me.TextBox0.Size = New System.Drawing.Size(196, 44)
        Me.TextBox0.TabIndex = 458
        Me.TextBox0.Text = "id"
        Me.TextBox0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.Location = New System.Drawing.Point(1036, 106)
        Me.Label0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(57, 37)
        Me.Label0.TabIndex = 457
        Me.Label0.Text = "ID:"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(1784, 158)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(248, 37)
        Me.TextBox8.TabIndex = 9
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimeRace1
        '
        Me.lblTimeRace1.AutoSize = True
        Me.lblTimeRace1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRace1.Location = New System.Drawing.Point(1600, 161)
        Me.lblTimeRace1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTimeRace1.Name = "lblTimeRace1"
        Me.lblTimeRace1.Size = New System.Drawing.Size(135, 30)
        Me.lblTimeRace1.TabIndex = 456
        Me.lblTimeRace1.Text = "Start Zeit:"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(1290, 248)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(248, 37)
        Me.TextBox7.TabIndex = 8
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimeTraining1
        '
        Me.lblTimeTraining1.AutoSize = True
        Me.lblTimeTraining1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeTraining1.Location = New System.Drawing.Point(1046, 253)
        Me.lblTimeTraining1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTimeTraining1.Name = "lblTimeTraining1"
        Me.lblTimeTraining1.Size = New System.Drawing.Size(189, 30)
        Me.lblTimeTraining1.TabIndex = 455
        Me.lblTimeTraining1.Text = "Trainingsbeg.:"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(1290, 202)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(248, 37)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOeRVNo1
        '
        Me.lblOeRVNo1.AutoSize = True
        Me.lblOeRVNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOeRVNo1.Location = New System.Drawing.Point(1050, 206)
        Me.lblOeRVNo1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOeRVNo1.Name = "lblOeRVNo1"
        Me.lblOeRVNo1.Size = New System.Drawing.Size(185, 30)
        Me.lblOeRVNo1.TabIndex = 454
        Me.lblOeRVNo1.Text = "ÖRV Gen.Nr.:"
        '
        'lblTrack1
        '
        Me.lblTrack1.AutoSize = True
        Me.lblTrack1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrack1.Location = New System.Drawing.Point(1050, 161)
        Me.lblTrack1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTrack1.Name = "lblTrack1"
        Me.lblTrack1.Size = New System.Drawing.Size(84, 30)
        Me.lblTrack1.TabIndex = 453
        Me.lblTrack1.Text = "Bahn:"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(822, 248)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(184, 37)
        Me.TextBox4.TabIndex = 5
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDate1
        '
        Me.lblDate1.AutoSize = True
        Me.lblDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.Location = New System.Drawing.Point(698, 256)
        Me.lblDate1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(102, 30)
        Me.lblDate1.TabIndex = 452
        Me.lblDate1.Text = "Datum:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(246, 247)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(436, 37)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLocation1
        '
        Me.lblLocation1.AutoSize = True
        Me.lblLocation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation1.Location = New System.Drawing.Point(24, 252)
        Me.lblLocation1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLocation1.Name = "lblLocation1"
        Me.lblLocation1.Size = New System.Drawing.Size(156, 31)
        Me.lblLocation1.TabIndex = 451
        Me.lblLocation1.Text = "Örtlichkeit:"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(246, 200)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(760, 37)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrganisation1
        '
        Me.lblOrganisation1.AutoSize = True
        Me.lblOrganisation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganisation1.Location = New System.Drawing.Point(22, 206)
        Me.lblOrganisation1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOrganisation1.Name = "lblOrganisation1"
        Me.lblOrganisation1.Size = New System.Drawing.Size(178, 30)
        Me.lblOrganisation1.TabIndex = 450
        Me.lblOrganisation1.Text = "Organisation:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(246, 156)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(760, 37)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEvent1
        '
        Me.lblEvent1.AutoSize = True
        Me.lblEvent1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvent1.Location = New System.Drawing.Point(22, 159)
        Me.lblEvent1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblEvent1.Name = "lblEvent1"
        Me.lblEvent1.Size = New System.Drawing.Size(191, 30)
        Me.lblEvent1.TabIndex = 449
        Me.lblEvent1.Text = "Veranstaltung:"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(2104, 22)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(248, 69)
        Me.btnExit.TabIndex = 448
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(1844, 22)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(6)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(248, 69)
        Me.btnDelete.TabIndex = 447
        Me.btnDelete.Text = "Löschen"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnSort
        '
        Me.btnSort.BackColor = System.Drawing.Color.Silver
        Me.btnSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSort.Location = New System.Drawing.Point(1584, 23)
        Me.btnSort.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(248, 69)
        Me.btnSort.TabIndex = 446
        Me.btnSort.Text = "Sortieren"
        Me.btnSort.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExport.Enabled = False
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(1324, 23)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(6)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(248, 69)
        Me.btnExport.TabIndex = 445
        Me.btnExport.Text = "Exportieren"
        Me.btnExport.UseVisualStyleBackColor = False
        Me.btnExport.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(1064, 23)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(6)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(248, 69)
        Me.btnPrint.TabIndex = 444
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        Me.btnPrint.Visible = False
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSaveNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.Location = New System.Drawing.Point(804, 23)
        Me.btnSaveNew.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(248, 69)
        Me.btnSaveNew.TabIndex = 443
        Me.btnSaveNew.Text = "Sichern && Neu"
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(544, 23)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(248, 69)
        Me.btnSave.TabIndex = 442
        Me.btnSave.Text = "Sichern"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(284, 23)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(6)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(248, 69)
        Me.btnEdit.TabIndex = 441
        Me.btnEdit.Text = "Bearbeiten"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.Lime
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(24, 23)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(6)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(248, 69)
        Me.btnNew.TabIndex = 440
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'dgvData
        '
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(28, 833)
        Me.dgvData.Margin = New System.Windows.Forms.Padding(6)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.Size = New System.Drawing.Size(2318, 247)
        Me.dgvData.TabIndex = 439
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(1784, 206)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(248, 37)
        Me.TextBox9.TabIndex = 10
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimeOpen1
        '
        Me.lblTimeOpen1.AutoSize = True
        Me.lblTimeOpen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeOpen1.Location = New System.Drawing.Point(1600, 209)
        Me.lblTimeOpen1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTimeOpen1.Name = "lblTimeOpen1"
        Me.lblTimeOpen1.Size = New System.Drawing.Size(154, 30)
        Me.lblTimeOpen1.TabIndex = 468
        Me.lblTimeOpen1.Text = "Start Open:"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.Silver
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(1608, 252)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(424, 37)
        Me.TextBox10.TabIndex = 469
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpLP
        '
        Me.grpLP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpLP.Controls.Add(Me.ComboBox16)
        Me.grpLP.Controls.Add(Me.lblRPL2)
        Me.grpLP.Controls.Add(Me.ComboBox15)
        Me.grpLP.Controls.Add(Me.lblRPL1)
        Me.grpLP.Controls.Add(Me.ComboBox14)
        Me.grpLP.Controls.Add(Me.lblF5)
        Me.grpLP.Controls.Add(Me.ComboBox13)
        Me.grpLP.Controls.Add(Me.lblF4)
        Me.grpLP.Controls.Add(Me.ComboBox12)
        Me.grpLP.Controls.Add(Me.lblF3)
        Me.grpLP.Controls.Add(Me.ComboBox11)
        Me.grpLP.Controls.Add(Me.lblF2)
        Me.grpLP.Controls.Add(Me.ComboBox10)
        Me.grpLP.Controls.Add(Me.lblF1)
        Me.grpLP.Controls.Add(Me.ComboBox9)
        Me.grpLP.Controls.Add(Me.lblTP5)
        Me.grpLP.Controls.Add(Me.ComboBox8)
        Me.grpLP.Controls.Add(Me.lblTP4)
        Me.grpLP.Controls.Add(Me.ComboBox7)
        Me.grpLP.Controls.Add(Me.lblTP3)
        Me.grpLP.Controls.Add(Me.ComboBox6)
        Me.grpLP.Controls.Add(Me.lblTP2)
        Me.grpLP.Controls.Add(Me.ComboBox5)
        Me.grpLP.Controls.Add(Me.lblTP1)
        Me.grpLP.Controls.Add(Me.ComboBox4)
        Me.grpLP.Controls.Add(Me.lblST)
        Me.grpLP.Controls.Add(Me.ComboBox3)
        Me.grpLP.Controls.Add(Me.lblRD)
        Me.grpLP.Controls.Add(Me.ComboBox2)
        Me.grpLP.Controls.Add(Me.lblCA)
        Me.grpLP.Controls.Add(Me.ComboBox1)
        Me.grpLP.Controls.Add(Me.lblCC)
        Me.grpLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpLP.Location = New System.Drawing.Point(27, 347)
        Me.grpLP.Margin = New System.Windows.Forms.Padding(6)
        Me.grpLP.Name = "grpLP"
        Me.grpLP.Padding = New System.Windows.Forms.Padding(6)
        Me.grpLP.Size = New System.Drawing.Size(1520, 466)
        Me.grpLP.TabIndex = 470
        Me.grpLP.TabStop = False
        Me.grpLP.Text = "Lizensiertes Personal:"
        '
        'ComboBox16
        '
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(1056, 398)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox16.TabIndex = 26
        '
        'lblRPL2
        '
        Me.lblRPL2.AutoSize = True
        Me.lblRPL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPL2.ForeColor = System.Drawing.Color.Black
        Me.lblRPL2.Location = New System.Drawing.Point(786, 409)
        Me.lblRPL2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRPL2.Name = "lblRPL2"
        Me.lblRPL2.Size = New System.Drawing.Size(229, 30)
        Me.lblRPL2.TabIndex = 482
        Me.lblRPL2.Text = "Ersatzpersonal 2:"
        '
        'ComboBox15
        '
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(1056, 348)
        Me.ComboBox15.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox15.TabIndex = 25
        '
        'lblRPL1
        '
        Me.lblRPL1.AutoSize = True
        Me.lblRPL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPL1.ForeColor = System.Drawing.Color.Black
        Me.lblRPL1.Location = New System.Drawing.Point(786, 359)
        Me.lblRPL1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRPL1.Name = "lblRPL1"
        Me.lblRPL1.Size = New System.Drawing.Size(229, 30)
        Me.lblRPL1.TabIndex = 480
        Me.lblRPL1.Text = "Ersatzpersonal 1:"
        '
        'ComboBox14
        '
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(1056, 298)
        Me.ComboBox14.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox14.TabIndex = 24
        '
        'lblF5
        '
        Me.lblF5.AutoSize = True
        Me.lblF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF5.ForeColor = System.Drawing.Color.Black
        Me.lblF5.Location = New System.Drawing.Point(786, 309)
        Me.lblF5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblF5.Name = "lblF5"
        Me.lblF5.Size = New System.Drawing.Size(169, 30)
        Me.lblF5.TabIndex = 478
        Me.lblF5.Text = "Zielrichter 5:"
        '
        'ComboBox13
        '
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(1056, 248)
        Me.ComboBox13.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox13.TabIndex = 23
        '
        'lblF4
        '
        Me.lblF4.AutoSize = True
        Me.lblF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF4.ForeColor = System.Drawing.Color.Black
        Me.lblF4.Location = New System.Drawing.Point(786, 259)
        Me.lblF4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblF4.Name = "lblF4"
        Me.lblF4.Size = New System.Drawing.Size(169, 30)
        Me.lblF4.TabIndex = 476
        Me.lblF4.Text = "Zielrichter 4:"
        '
        'ComboBox12
        '
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(1056, 198)
        Me.ComboBox12.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox12.TabIndex = 22
        '
        'lblF3
        '
        Me.lblF3.AutoSize = True
        Me.lblF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF3.ForeColor = System.Drawing.Color.Black
        Me.lblF3.Location = New System.Drawing.Point(786, 209)
        Me.lblF3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblF3.Name = "lblF3"
        Me.lblF3.Size = New System.Drawing.Size(169, 30)
        Me.lblF3.TabIndex = 474
        Me.lblF3.Text = "Zielrichter 3:"
        '
        'ComboBox11
        '
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(1056, 148)
        Me.ComboBox11.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox11.TabIndex = 21
        '
        'lblF2
        '
        Me.lblF2.AutoSize = True
        Me.lblF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF2.ForeColor = System.Drawing.Color.Black
        Me.lblF2.Location = New System.Drawing.Point(786, 159)
        Me.lblF2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(169, 30)
        Me.lblF2.TabIndex = 472
        Me.lblF2.Text = "Zielrichter 2:"
        '
        'ComboBox10
        '
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(1056, 98)
        Me.ComboBox10.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox10.TabIndex = 20
        '
        'lblF1
        '
        Me.lblF1.AutoSize = True
        Me.lblF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1.ForeColor = System.Drawing.Color.Black
        Me.lblF1.Location = New System.Drawing.Point(786, 109)
        Me.lblF1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(216, 30)
        Me.lblF1.TabIndex = 470
        Me.lblF1.Text = "Hauptzielrichter:"
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(1056, 48)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox9.TabIndex = 19
        '
        'lblTP5
        '
        Me.lblTP5.AutoSize = True
        Me.lblTP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP5.ForeColor = System.Drawing.Color.Black
        Me.lblTP5.Location = New System.Drawing.Point(786, 59)
        Me.lblTP5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTP5.Name = "lblTP5"
        Me.lblTP5.Size = New System.Drawing.Size(186, 30)
        Me.lblTP5.TabIndex = 468
        Me.lblTP5.Text = "Bahnrichter 5:"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(298, 398)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox8.TabIndex = 18
        '
        'lblTP4
        '
        Me.lblTP4.AutoSize = True
        Me.lblTP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP4.ForeColor = System.Drawing.Color.Black
        Me.lblTP4.Location = New System.Drawing.Point(18, 409)
        Me.lblTP4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTP4.Name = "lblTP4"
        Me.lblTP4.Size = New System.Drawing.Size(186, 30)
        Me.lblTP4.TabIndex = 466
        Me.lblTP4.Text = "Bahnrichter 4:"
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(298, 348)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox7.TabIndex = 17
        '
        'lblTP3
        '
        Me.lblTP3.AutoSize = True
        Me.lblTP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP3.ForeColor = System.Drawing.Color.Black
        Me.lblTP3.Location = New System.Drawing.Point(18, 359)
        Me.lblTP3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTP3.Name = "lblTP3"
        Me.lblTP3.Size = New System.Drawing.Size(186, 30)
        Me.lblTP3.TabIndex = 464
        Me.lblTP3.Text = "Bahnrichter 3:"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(298, 298)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox6.TabIndex = 16
        '
        'lblTP2
        '
        Me.lblTP2.AutoSize = True
        Me.lblTP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP2.ForeColor = System.Drawing.Color.Black
        Me.lblTP2.Location = New System.Drawing.Point(18, 309)
        Me.lblTP2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTP2.Name = "lblTP2"
        Me.lblTP2.Size = New System.Drawing.Size(186, 30)
        Me.lblTP2.TabIndex = 462
        Me.lblTP2.Text = "Bahnrichter 2:"
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(298, 248)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox5.TabIndex = 15
        '
        'lblTP1
        '
        Me.lblTP1.AutoSize = True
        Me.lblTP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP1.ForeColor = System.Drawing.Color.Black
        Me.lblTP1.Location = New System.Drawing.Point(18, 259)
        Me.lblTP1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTP1.Name = "lblTP1"
        Me.lblTP1.Size = New System.Drawing.Size(186, 30)
        Me.lblTP1.TabIndex = 460
        Me.lblTP1.Text = "Bahnrichter 1:"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(298, 198)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox4.TabIndex = 14
        '
        'lblST
        '
        Me.lblST.AutoSize = True
        Me.lblST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST.ForeColor = System.Drawing.Color.Black
        Me.lblST.Location = New System.Drawing.Point(18, 209)
        Me.lblST.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblST.Name = "lblST"
        Me.lblST.Size = New System.Drawing.Size(105, 30)
        Me.lblST.TabIndex = 458
        Me.lblST.Text = "Starter:"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(298, 148)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox3.TabIndex = 13
        '
        'lblRD
        '
        Me.lblRD.AutoSize = True
        Me.lblRD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRD.ForeColor = System.Drawing.Color.Black
        Me.lblRD.Location = New System.Drawing.Point(18, 159)
        Me.lblRD.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRD.Name = "lblRD"
        Me.lblRD.Size = New System.Drawing.Size(148, 30)
        Me.lblRD.TabIndex = 456
        Me.lblRD.Text = "Rennleiter:"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(298, 98)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox2.TabIndex = 12
        '
        'lblCA
        '
        Me.lblCA.AutoSize = True
        Me.lblCA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCA.ForeColor = System.Drawing.Color.Black
        Me.lblCA.Location = New System.Drawing.Point(18, 109)
        Me.lblCA.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCA.Name = "lblCA"
        Me.lblCA.Size = New System.Drawing.Size(207, 30)
        Me.lblCA.TabIndex = 454
        Me.lblCA.Text = "Chief Assistant:"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(298, 48)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(448, 38)
        Me.ComboBox1.TabIndex = 11
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.Black
        Me.lblCC.Location = New System.Drawing.Point(18, 59)
        Me.lblCC.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(243, 30)
        Me.lblCC.TabIndex = 452
        Me.lblCC.Text = "Chief Commisaire:"
        '
        'grpPP
        '
        Me.grpPP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpPP.Controls.Add(Me.ComboBox24)
        Me.grpPP.Controls.Add(Me.lblRPP2)
        Me.grpPP.Controls.Add(Me.ComboBox23)
        Me.grpPP.Controls.Add(Me.lblRPP1)
        Me.grpPP.Controls.Add(Me.ComboBox22)
        Me.grpPP.Controls.Add(Me.lblRSP)
        Me.grpPP.Controls.Add(Me.ComboBox21)
        Me.grpPP.Controls.Add(Me.lblSP)
        Me.grpPP.Controls.Add(Me.ComboBox20)
        Me.grpPP.Controls.Add(Me.lblPS2)
        Me.grpPP.Controls.Add(Me.ComboBox19)
        Me.grpPP.Controls.Add(Me.lblPS1)
        Me.grpPP.Controls.Add(Me.ComboBox18)
        Me.grpPP.Controls.Add(Me.lblAD2)
        Me.grpPP.Controls.Add(Me.ComboBox17)
        Me.grpPP.Controls.Add(Me.lblAD1)
        Me.grpPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpPP.Location = New System.Drawing.Point(1568, 349)
        Me.grpPP.Margin = New System.Windows.Forms.Padding(6)
        Me.grpPP.Name = "grpPP"
        Me.grpPP.Padding = New System.Windows.Forms.Padding(6)
        Me.grpPP.Size = New System.Drawing.Size(784, 464)
        Me.grpPP.TabIndex = 471
        Me.grpPP.TabStop = False
        Me.grpPP.Text = "Geprüftes Personal:"
        '
        'ComboBox24
        '
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(266, 397)
        Me.ComboBox24.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox24.TabIndex = 34
        '
        'lblRPP2
        '
        Me.lblRPP2.AutoSize = True
        Me.lblRPP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPP2.ForeColor = System.Drawing.Color.Black
        Me.lblRPP2.Location = New System.Drawing.Point(16, 408)
        Me.lblRPP2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRPP2.Name = "lblRPP2"
        Me.lblRPP2.Size = New System.Drawing.Size(200, 30)
        Me.lblRPP2.TabIndex = 498
        Me.lblRPP2.Text = "Ers.personal 4:"
        '
        'ComboBox23
        '
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(266, 347)
        Me.ComboBox23.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox23.TabIndex = 33
        '
        'lblRPP1
        '
        Me.lblRPP1.AutoSize = True
        Me.lblRPP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPP1.ForeColor = System.Drawing.Color.Black
        Me.lblRPP1.Location = New System.Drawing.Point(16, 358)
        Me.lblRPP1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRPP1.Name = "lblRPP1"
        Me.lblRPP1.Size = New System.Drawing.Size(200, 30)
        Me.lblRPP1.TabIndex = 496
        Me.lblRPP1.Text = "Ers.personal 3:"
        '
        'ComboBox22
        '
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(264, 297)
        Me.ComboBox22.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox22.TabIndex = 32
        '
        'lblRSP
        '
        Me.lblRSP.AutoSize = True
        Me.lblRSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRSP.ForeColor = System.Drawing.Color.Black
        Me.lblRSP.Location = New System.Drawing.Point(14, 308)
        Me.lblRSP.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRSP.Name = "lblRSP"
        Me.lblRSP.Size = New System.Drawing.Size(208, 30)
        Me.lblRSP.TabIndex = 494
        Me.lblRSP.Text = "Ersatzsprecher:"
        '
        'ComboBox21
        '
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(264, 247)
        Me.ComboBox21.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox21.TabIndex = 31
        '
        'lblSP
        '
        Me.lblSP.AutoSize = True
        Me.lblSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSP.ForeColor = System.Drawing.Color.Black
        Me.lblSP.Location = New System.Drawing.Point(14, 258)
        Me.lblSP.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblSP.Name = "lblSP"
        Me.lblSP.Size = New System.Drawing.Size(133, 30)
        Me.lblSP.TabIndex = 492
        Me.lblSP.Text = "Sprecher:"
        '
        'ComboBox20
        '
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(264, 197)
        Me.ComboBox20.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox20.TabIndex = 30
        '
        'lblPS2
        '
        Me.lblPS2.AutoSize = True
        Me.lblPS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPS2.ForeColor = System.Drawing.Color.Black
        Me.lblPS2.Location = New System.Drawing.Point(14, 208)
        Me.lblPS2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPS2.Name = "lblPS2"
        Me.lblPS2.Size = New System.Drawing.Size(167, 30)
        Me.lblPS2.TabIndex = 490
        Me.lblPS2.Text = "Vorstarter 2:"
        '
        'ComboBox19
        '
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(262, 147)
        Me.ComboBox19.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox19.TabIndex = 29
        '
        'lblPS1
        '
        Me.lblPS1.AutoSize = True
        Me.lblPS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPS1.ForeColor = System.Drawing.Color.Black
        Me.lblPS1.Location = New System.Drawing.Point(12, 158)
        Me.lblPS1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPS1.Name = "lblPS1"
        Me.lblPS1.Size = New System.Drawing.Size(167, 30)
        Me.lblPS1.TabIndex = 488
        Me.lblPS1.Text = "Vorstarter 1:"
        '
        'ComboBox18
        '
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(262, 97)
        Me.ComboBox18.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox18.TabIndex = 28
        '
        'lblAD2
        '
        Me.lblAD2.AutoSize = True
        Me.lblAD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAD2.ForeColor = System.Drawing.Color.Black
        Me.lblAD2.Location = New System.Drawing.Point(12, 108)
        Me.lblAD2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAD2.Name = "lblAD2"
        Me.lblAD2.Size = New System.Drawing.Size(221, 30)
        Me.lblAD2.TabIndex = 486
        Me.lblAD2.Text = "Administration 2:"
        '
        'ComboBox17
        '
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(262, 47)
        Me.ComboBox17.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(488, 38)
        Me.ComboBox17.TabIndex = 27
        '
        'lblAD1
        '
        Me.lblAD1.AutoSize = True
        Me.lblAD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAD1.ForeColor = System.Drawing.Color.Black
        Me.lblAD1.Location = New System.Drawing.Point(12, 58)
        Me.lblAD1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAD1.Name = "lblAD1"
        Me.lblAD1.Size = New System.Drawing.Size(221, 30)
        Me.lblAD1.TabIndex = 484
        Me.lblAD1.Text = "Administration 1:"
        '
        'lblCell
        '
        Me.lblCell.BackColor = System.Drawing.Color.Silver
        Me.lblCell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell.Location = New System.Drawing.Point(1432, 97)
        Me.lblCell.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCell.Name = "lblCell"
        Me.lblCell.Size = New System.Drawing.Size(140, 50)
        Me.lblCell.TabIndex = 461
        Me.lblCell.Text = "???"
        Me.lblCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCell1
        '
        Me.lblCell1.AutoSize = True
        Me.lblCell1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell1.Location = New System.Drawing.Point(1326, 100)
        Me.lblCell1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCell1.Name = "lblCell1"
        Me.lblCell1.Size = New System.Drawing.Size(94, 37)
        Me.lblCell1.TabIndex = 460
        Me.lblCell1.Text = "Zelle:"
        Me.lblCell1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtBTrack)
        Me.Panel1.Controls.Add(Me.rbtATrack)
        Me.Panel1.Location = New System.Drawing.Point(1226, 158)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(292, 42)
        Me.Panel1.TabIndex = 472
        '
        'rbtBTrack
        '
        Me.rbtBTrack.AutoSize = True
        Me.rbtBTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtBTrack.Location = New System.Drawing.Point(148, 6)
        Me.rbtBTrack.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtBTrack.Name = "rbtBTrack"
        Me.rbtBTrack.Size = New System.Drawing.Size(122, 30)
        Me.rbtBTrack.TabIndex = 1
        Me.rbtBTrack.TabStop = True
        Me.rbtBTrack.Text = "B-Bahn"
        Me.rbtBTrack.UseVisualStyleBackColor = True
        '
        'rbtATrack
        '
        Me.rbtATrack.AutoSize = True
        Me.rbtATrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtATrack.Location = New System.Drawing.Point(6, 6)
        Me.rbtATrack.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtATrack.Name = "rbtATrack"
        Me.rbtATrack.Size = New System.Drawing.Size(122, 30)
        Me.rbtATrack.TabIndex = 0
        Me.rbtATrack.TabStop = True
        Me.rbtATrack.Text = "A-Bahn"
        Me.rbtATrack.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(379, 300)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(209, 35)
        Me.CheckBox1.TabIndex = 473
        Me.CheckBox1.Text = "Mixed Motos"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'chkOpenWithCruiser
        '
        Me.chkOpenWithCruiser.AutoSize = True
        Me.chkOpenWithCruiser.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpenWithCruiser.Location = New System.Drawing.Point(29, 300)
        Me.chkOpenWithCruiser.Name = "chkOpenWithCruiser"
        Me.chkOpenWithCruiser.Size = New System.Drawing.Size(282, 35)
        Me.chkOpenWithCruiser.TabIndex = 474
        Me.chkOpenWithCruiser.Text = "Open mit Cruisern"
        Me.chkOpenWithCruiser.UseVisualStyleBackColor = True
        '
        'frmREEVENTS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2404, 1161)
        Me.Controls.Add(Me.chkOpenWithCruiser)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grpPP)
        Me.Controls.Add(Me.grpLP)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.lblTimeOpen1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.cboSelection)
        Me.Controls.Add(Me.lblCell)
        Me.Controls.Add(Me.lblCell1)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.TextBox0)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.lblTimeRace1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.lblTimeTraining1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.lblOeRVNo1)
        Me.Controls.Add(Me.lblTrack1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.lblDate1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.lblLocation1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lblOrganisation1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblEvent1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSaveNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.dgvData)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmREEVENTS"
        Me.Text = "frmREEVENTS"
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLP.ResumeLayout(False)
        Me.grpLP.PerformLayout()
        Me.grpPP.ResumeLayout(False)
        Me.grpPP.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents TextBox0 As System.Windows.Forms.TextBox
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeRace1 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeTraining1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lblOeRVNo1 As System.Windows.Forms.Label
    Friend WithEvents lblTrack1 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblOrganisation1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEvent1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSort As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeOpen1 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents grpLP As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRPL2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRPL1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblF1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTP5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTP4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTP3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTP2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTP1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblST As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRD As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCA As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents grpPP As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAD2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAD1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRSP As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSP As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPS2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPS1 As System.Windows.Forms.Label
    Friend WithEvents lblCell As System.Windows.Forms.Label
    Friend WithEvents lblCell1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRPP2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRPP1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtBTrack As System.Windows.Forms.RadioButton
    Friend WithEvents rbtATrack As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenWithCruiser As System.Windows.Forms.CheckBox
End Class
