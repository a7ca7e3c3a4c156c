<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDCLASSES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDCLASSES))
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.lblSortNum1 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.cboSelection = New System.Windows.Forms.ComboBox()
        Me.lblCell = New System.Windows.Forms.Label()
        Me.lblCell1 = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.TextBox0 = New System.Windows.Forms.TextBox()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.lblOpenClass1 = New System.Windows.Forms.Label()
        Me.lblGender1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.lblRidersMin1 = New System.Windows.Forms.Label()
        Me.lblSepResults1 = New System.Windows.Forms.Label()
        Me.lblGirlsBonus1 = New System.Windows.Forms.Label()
        Me.lblLicense1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lblAgeTo1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lblAgeFrom1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblClass1 = New System.Windows.Forms.Label()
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
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.lblStartFee1 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.lblCruiserClass1 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.lbl16InchClass1 = New System.Windows.Forms.Label()
        Me.lblLicenseClasses1 = New System.Windows.Forms.Label()
        Me.lblAmateuerClasses1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtOpen = New System.Windows.Forms.RadioButton()
        Me.rbtAma16 = New System.Windows.Forms.RadioButton()
        Me.rbtAma = New System.Windows.Forms.RadioButton()
        Me.rbtLicCru = New System.Windows.Forms.RadioButton()
        Me.rbtLic20 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbtFemale = New System.Windows.Forms.RadioButton()
        Me.rbtMale = New System.Windows.Forms.RadioButton()
        Me.cboLicence = New System.Windows.Forms.CheckBox()
        Me.cboGirlsBonus = New System.Windows.Forms.CheckBox()
        Me.cboSepResults = New System.Windows.Forms.CheckBox()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(1055, 128)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(73, 26)
        Me.TextBox10.TabIndex = 19
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSortNum1
        '
        Me.lblSortNum1.AutoSize = True
        Me.lblSortNum1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSortNum1.Location = New System.Drawing.Point(925, 132)
        Me.lblSortNum1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSortNum1.Name = "lblSortNum1"
        Me.lblSortNum1.Size = New System.Drawing.Size(104, 20)
        Me.lblSortNum1.TabIndex = 388
        Me.lblSortNum1.Text = "Sort. Num.:"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(1371, 169)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(189, 162)
        Me.ListView1.TabIndex = 387
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(1244, 66)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 386
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Checked = True
        Me.rbtQuer.Location = New System.Drawing.Point(1149, 66)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(83, 21)
        Me.rbtQuer.TabIndex = 385
        Me.rbtQuer.TabStop = True
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Location = New System.Drawing.Point(1053, 66)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(84, 21)
        Me.rbtHoch.TabIndex = 384
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'cboSelection
        '
        Me.cboSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelection.FormattingEnabled = True
        Me.cboSelection.Location = New System.Drawing.Point(140, 60)
        Me.cboSelection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSelection.Name = "cboSelection"
        Me.cboSelection.Size = New System.Drawing.Size(529, 33)
        Me.cboSelection.TabIndex = 1
        Me.cboSelection.Visible = False
        '
        'lblCell
        '
        Me.lblCell.BackColor = System.Drawing.Color.Silver
        Me.lblCell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell.Location = New System.Drawing.Point(952, 60)
        Me.lblCell.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCell.Name = "lblCell"
        Me.lblCell.Size = New System.Drawing.Size(93, 32)
        Me.lblCell.TabIndex = 382
        Me.lblCell.Text = "???"
        Me.lblCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCell1
        '
        Me.lblCell1.AutoSize = True
        Me.lblCell1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell1.Location = New System.Drawing.Point(881, 63)
        Me.lblCell1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCell1.Name = "lblCell1"
        Me.lblCell1.Size = New System.Drawing.Size(60, 25)
        Me.lblCell1.TabIndex = 381
        Me.lblCell1.Text = "Zelle:"
        Me.lblCell1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.Silver
        Me.lblMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(16, 60)
        Me.lblMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(100, 32)
        Me.lblMode.TabIndex = 380
        Me.lblMode.Text = "???"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox0
        '
        Me.TextBox0.BackColor = System.Drawing.Color.Silver
        Me.TextBox0.Enabled = False
        Me.TextBox0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox0.Location = New System.Drawing.Point(740, 60)
        Me.TextBox0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox0.Name = "TextBox0"
        Me.TextBox0.Size = New System.Drawing.Size(132, 30)
        Me.TextBox0.TabIndex = 379
        Me.TextBox0.Text = "id"
        Me.TextBox0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.Location = New System.Drawing.Point(688, 66)
        Me.Label0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(37, 25)
        Me.Label0.TabIndex = 378
        Me.Label0.Text = "ID:"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(843, 128)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(60, 26)
        Me.TextBox9.TabIndex = 15
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOpenClass1
        '
        Me.lblOpenClass1.AutoSize = True
        Me.lblOpenClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenClass1.Location = New System.Drawing.Point(689, 130)
        Me.lblOpenClass1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOpenClass1.Name = "lblOpenClass1"
        Me.lblOpenClass1.Size = New System.Drawing.Size(122, 20)
        Me.lblOpenClass1.TabIndex = 376
        Me.lblOpenClass1.Text = "Open Klasse:"
        '
        'lblGender1
        '
        Me.lblGender1.AutoSize = True
        Me.lblGender1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGender1.Location = New System.Drawing.Point(689, 103)
        Me.lblGender1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGender1.Name = "lblGender1"
        Me.lblGender1.Size = New System.Drawing.Size(82, 20)
        Me.lblGender1.TabIndex = 374
        Me.lblGender1.Text = "Gender :"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(603, 186)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60, 26)
        Me.TextBox7.TabIndex = 13
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRidersMin1
        '
        Me.lblRidersMin1.AutoSize = True
        Me.lblRidersMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRidersMin1.Location = New System.Drawing.Point(440, 190)
        Me.lblRidersMin1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRidersMin1.Name = "lblRidersMin1"
        Me.lblRidersMin1.Size = New System.Drawing.Size(154, 20)
        Me.lblRidersMin1.TabIndex = 372
        Me.lblRidersMin1.Text = "Anz. Fahrer min.:"
        '
        'lblSepResults1
        '
        Me.lblSepResults1.AutoSize = True
        Me.lblSepResults1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSepResults1.Location = New System.Drawing.Point(443, 159)
        Me.lblSepResults1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSepResults1.Name = "lblSepResults1"
        Me.lblSepResults1.Size = New System.Drawing.Size(133, 20)
        Me.lblSepResults1.TabIndex = 370
        Me.lblSepResults1.Text = "Getr. Wertung:"
        '
        'lblGirlsBonus1
        '
        Me.lblGirlsBonus1.AutoSize = True
        Me.lblGirlsBonus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGirlsBonus1.Location = New System.Drawing.Point(443, 130)
        Me.lblGirlsBonus1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGirlsBonus1.Name = "lblGirlsBonus1"
        Me.lblGirlsBonus1.Size = New System.Drawing.Size(115, 20)
        Me.lblGirlsBonus1.TabIndex = 368
        Me.lblGirlsBonus1.Text = "Girls Bonus:"
        '
        'lblLicense1
        '
        Me.lblLicense1.AutoSize = True
        Me.lblLicense1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense1.Location = New System.Drawing.Point(443, 102)
        Me.lblLicense1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicense1.Name = "lblLicense1"
        Me.lblLicense1.Size = New System.Drawing.Size(71, 20)
        Me.lblLicense1.TabIndex = 366
        Me.lblLicense1.Text = "Lizenz:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(140, 158)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(132, 26)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAgeTo1
        '
        Me.lblAgeTo1.AutoSize = True
        Me.lblAgeTo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeTo1.Location = New System.Drawing.Point(13, 160)
        Me.lblAgeTo1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAgeTo1.Name = "lblAgeTo1"
        Me.lblAgeTo1.Size = New System.Drawing.Size(86, 20)
        Me.lblAgeTo1.TabIndex = 364
        Me.lblAgeTo1.Text = "Alter bis:"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(140, 127)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(132, 26)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAgeFrom1
        '
        Me.lblAgeFrom1.AutoSize = True
        Me.lblAgeFrom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeFrom1.Location = New System.Drawing.Point(12, 130)
        Me.lblAgeFrom1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAgeFrom1.Name = "lblAgeFrom1"
        Me.lblAgeFrom1.Size = New System.Drawing.Size(90, 20)
        Me.lblAgeFrom1.TabIndex = 362
        Me.lblAgeFrom1.Text = "Alter von:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(140, 98)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(273, 26)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClass1
        '
        Me.lblClass1.AutoSize = True
        Me.lblClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass1.Location = New System.Drawing.Point(12, 101)
        Me.lblClass1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClass1.Name = "lblClass1"
        Me.lblClass1.Size = New System.Drawing.Size(72, 20)
        Me.lblClass1.TabIndex = 360
        Me.lblClass1.Text = "Klasse:"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1400, 12)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 44)
        Me.btnExit.TabIndex = 359
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(1227, 12)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(165, 44)
        Me.btnDelete.TabIndex = 358
        Me.btnDelete.Text = "Löschen"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnSort
        '
        Me.btnSort.BackColor = System.Drawing.Color.Silver
        Me.btnSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSort.Location = New System.Drawing.Point(1053, 14)
        Me.btnSort.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(165, 44)
        Me.btnSort.TabIndex = 357
        Me.btnSort.Text = "Sortieren"
        Me.btnSort.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(880, 14)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(165, 44)
        Me.btnExport.TabIndex = 356
        Me.btnExport.Text = "Exportieren"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(707, 14)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(165, 44)
        Me.btnPrint.TabIndex = 355
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSaveNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.Location = New System.Drawing.Point(533, 14)
        Me.btnSaveNew.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(165, 44)
        Me.btnSaveNew.TabIndex = 354
        Me.btnSaveNew.Text = "Sichern && Neu"
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(360, 14)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(165, 44)
        Me.btnSave.TabIndex = 353
        Me.btnSave.Text = "Sichern"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(187, 14)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(165, 44)
        Me.btnEdit.TabIndex = 352
        Me.btnEdit.Text = "Bearbeiten"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.Lime
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(13, 14)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(165, 44)
        Me.btnNew.TabIndex = 351
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'dgvData
        '
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(16, 261)
        Me.dgvData.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.Size = New System.Drawing.Size(1545, 129)
        Me.dgvData.TabIndex = 350
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(1055, 100)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(73, 26)
        Me.TextBox11.TabIndex = 18
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblStartFee1
        '
        Me.lblStartFee1.AutoSize = True
        Me.lblStartFee1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartFee1.Location = New System.Drawing.Point(924, 103)
        Me.lblStartFee1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStartFee1.Name = "lblStartFee1"
        Me.lblStartFee1.Size = New System.Drawing.Size(121, 20)
        Me.lblStartFee1.TabIndex = 390
        Me.lblStartFee1.Text = "Nenngeld [€]:"
        '
        'TextBox12
        '
        Me.TextBox12.Enabled = False
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(843, 158)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(60, 26)
        Me.TextBox12.TabIndex = 16
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCruiserClass1
        '
        Me.lblCruiserClass1.AutoSize = True
        Me.lblCruiserClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCruiserClass1.Location = New System.Drawing.Point(689, 161)
        Me.lblCruiserClass1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCruiserClass1.Name = "lblCruiserClass1"
        Me.lblCruiserClass1.Size = New System.Drawing.Size(140, 20)
        Me.lblCruiserClass1.TabIndex = 392
        Me.lblCruiserClass1.Text = "Cruiser Klasse:"
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(843, 186)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60, 26)
        Me.TextBox13.TabIndex = 17
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl16InchClass1
        '
        Me.lbl16InchClass1.AutoSize = True
        Me.lbl16InchClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl16InchClass1.Location = New System.Drawing.Point(689, 190)
        Me.lbl16InchClass1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl16InchClass1.Name = "lbl16InchClass1"
        Me.lbl16InchClass1.Size = New System.Drawing.Size(105, 20)
        Me.lbl16InchClass1.TabIndex = 394
        Me.lbl16InchClass1.Text = "16"" Klasse:"
        '
        'lblLicenseClasses1
        '
        Me.lblLicenseClasses1.AutoSize = True
        Me.lblLicenseClasses1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseClasses1.Location = New System.Drawing.Point(48, 204)
        Me.lblLicenseClasses1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicenseClasses1.Name = "lblLicenseClasses1"
        Me.lblLicenseClasses1.Size = New System.Drawing.Size(124, 20)
        Me.lblLicenseClasses1.TabIndex = 399
        Me.lblLicenseClasses1.Text = "Lizenz Klassen"
        '
        'lblAmateuerClasses1
        '
        Me.lblAmateuerClasses1.AutoSize = True
        Me.lblAmateuerClasses1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmateuerClasses1.Location = New System.Drawing.Point(269, 204)
        Me.lblAmateuerClasses1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmateuerClasses1.Name = "lblAmateuerClasses1"
        Me.lblAmateuerClasses1.Size = New System.Drawing.Size(137, 20)
        Me.lblAmateuerClasses1.TabIndex = 400
        Me.lblAmateuerClasses1.Text = "Amateur Klassen"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtOpen)
        Me.Panel1.Controls.Add(Me.rbtAma16)
        Me.Panel1.Controls.Add(Me.rbtAma)
        Me.Panel1.Controls.Add(Me.rbtLicCru)
        Me.Panel1.Controls.Add(Me.rbtLic20)
        Me.Panel1.Location = New System.Drawing.Point(33, 224)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(571, 32)
        Me.Panel1.TabIndex = 401
        '
        'rbtOpen
        '
        Me.rbtOpen.AutoSize = True
        Me.rbtOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtOpen.Location = New System.Drawing.Point(452, 4)
        Me.rbtOpen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtOpen.Name = "rbtOpen"
        Me.rbtOpen.Size = New System.Drawing.Size(74, 24)
        Me.rbtOpen.TabIndex = 10
        Me.rbtOpen.TabStop = True
        Me.rbtOpen.Text = "Open"
        Me.rbtOpen.UseVisualStyleBackColor = True
        '
        'rbtAma16
        '
        Me.rbtAma16.AutoSize = True
        Me.rbtAma16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtAma16.Location = New System.Drawing.Point(353, 4)
        Me.rbtAma16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtAma16.Name = "rbtAma16"
        Me.rbtAma16.Size = New System.Drawing.Size(57, 24)
        Me.rbtAma16.TabIndex = 9
        Me.rbtAma16.TabStop = True
        Me.rbtAma16.Text = "16"""
        Me.rbtAma16.UseVisualStyleBackColor = True
        '
        'rbtAma
        '
        Me.rbtAma.AutoSize = True
        Me.rbtAma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtAma.Location = New System.Drawing.Point(227, 4)
        Me.rbtAma.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtAma.Name = "rbtAma"
        Me.rbtAma.Size = New System.Drawing.Size(110, 24)
        Me.rbtAma.TabIndex = 8
        Me.rbtAma.TabStop = True
        Me.rbtAma.Text = "Amateure"
        Me.rbtAma.UseVisualStyleBackColor = True
        '
        'rbtLicCru
        '
        Me.rbtLicCru.AutoSize = True
        Me.rbtLicCru.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtLicCru.Location = New System.Drawing.Point(79, 4)
        Me.rbtLicCru.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtLicCru.Name = "rbtLicCru"
        Me.rbtLicCru.Size = New System.Drawing.Size(92, 24)
        Me.rbtLicCru.TabIndex = 7
        Me.rbtLicCru.TabStop = True
        Me.rbtLicCru.Text = "Cruiser"
        Me.rbtLicCru.UseVisualStyleBackColor = True
        '
        'rbtLic20
        '
        Me.rbtLic20.AutoSize = True
        Me.rbtLic20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtLic20.Location = New System.Drawing.Point(4, 4)
        Me.rbtLic20.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtLic20.Name = "rbtLic20"
        Me.rbtLic20.Size = New System.Drawing.Size(57, 24)
        Me.rbtLic20.TabIndex = 6
        Me.rbtLic20.TabStop = True
        Me.rbtLic20.Text = "20"""
        Me.rbtLic20.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbtFemale)
        Me.Panel2.Controls.Add(Me.rbtMale)
        Me.Panel2.Location = New System.Drawing.Point(799, 98)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(119, 27)
        Me.Panel2.TabIndex = 402
        '
        'rbtFemale
        '
        Me.rbtFemale.AutoSize = True
        Me.rbtFemale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFemale.Location = New System.Drawing.Point(64, 4)
        Me.rbtFemale.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtFemale.Name = "rbtFemale"
        Me.rbtFemale.Size = New System.Drawing.Size(41, 24)
        Me.rbtFemale.TabIndex = 1
        Me.rbtFemale.TabStop = True
        Me.rbtFemale.Text = "F"
        Me.rbtFemale.UseVisualStyleBackColor = True
        '
        'rbtMale
        '
        Me.rbtMale.AutoSize = True
        Me.rbtMale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMale.Location = New System.Drawing.Point(4, 4)
        Me.rbtMale.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtMale.Name = "rbtMale"
        Me.rbtMale.Size = New System.Drawing.Size(45, 24)
        Me.rbtMale.TabIndex = 0
        Me.rbtMale.TabStop = True
        Me.rbtMale.Text = "M"
        Me.rbtMale.UseVisualStyleBackColor = True
        '
        'cboLicence
        '
        Me.cboLicence.AutoSize = True
        Me.cboLicence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLicence.Location = New System.Drawing.Point(592, 103)
        Me.cboLicence.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboLicence.Name = "cboLicence"
        Me.cboLicence.Size = New System.Drawing.Size(69, 24)
        Me.cboLicence.TabIndex = 403
        Me.cboLicence.Text = "Nein"
        Me.cboLicence.UseVisualStyleBackColor = True
        '
        'cboGirlsBonus
        '
        Me.cboGirlsBonus.AutoSize = True
        Me.cboGirlsBonus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGirlsBonus.Location = New System.Drawing.Point(592, 130)
        Me.cboGirlsBonus.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboGirlsBonus.Name = "cboGirlsBonus"
        Me.cboGirlsBonus.Size = New System.Drawing.Size(69, 24)
        Me.cboGirlsBonus.TabIndex = 404
        Me.cboGirlsBonus.Text = "Nein"
        Me.cboGirlsBonus.UseVisualStyleBackColor = True
        '
        'cboSepResults
        '
        Me.cboSepResults.AutoSize = True
        Me.cboSepResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSepResults.Location = New System.Drawing.Point(592, 158)
        Me.cboSepResults.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSepResults.Name = "cboSepResults"
        Me.cboSepResults.Size = New System.Drawing.Size(69, 24)
        Me.cboSepResults.TabIndex = 405
        Me.cboSepResults.Text = "Nein"
        Me.cboSepResults.UseVisualStyleBackColor = True
        '
        'frmMDCLASSES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1512, 734)
        Me.Controls.Add(Me.cboSepResults)
        Me.Controls.Add(Me.cboGirlsBonus)
        Me.Controls.Add(Me.cboLicence)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblAmateuerClasses1)
        Me.Controls.Add(Me.lblLicenseClasses1)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.lbl16InchClass1)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.lblCruiserClass1)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.lblStartFee1)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.lblSortNum1)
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
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.lblOpenClass1)
        Me.Controls.Add(Me.lblGender1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.lblRidersMin1)
        Me.Controls.Add(Me.lblSepResults1)
        Me.Controls.Add(Me.lblGirlsBonus1)
        Me.Controls.Add(Me.lblLicense1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.lblAgeTo1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lblAgeFrom1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblClass1)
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
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMDCLASSES"
        Me.Text = "frmMDCLASSES"
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents lblSortNum1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblCell As System.Windows.Forms.Label
    Friend WithEvents lblCell1 As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents TextBox0 As System.Windows.Forms.TextBox
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents lblOpenClass1 As System.Windows.Forms.Label
    Friend WithEvents lblGender1 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents lblRidersMin1 As System.Windows.Forms.Label
    Friend WithEvents lblSepResults1 As System.Windows.Forms.Label
    Friend WithEvents lblGirlsBonus1 As System.Windows.Forms.Label
    Friend WithEvents lblLicense1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lblAgeTo1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAgeFrom1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblClass1 As System.Windows.Forms.Label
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
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents lblStartFee1 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents lblCruiserClass1 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl16InchClass1 As System.Windows.Forms.Label
    Friend WithEvents lblLicenseClasses1 As System.Windows.Forms.Label
    Friend WithEvents lblAmateuerClasses1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtOpen As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAma16 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAma As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLicCru As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLic20 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtFemale As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMale As System.Windows.Forms.RadioButton
    Friend WithEvents cboLicence As System.Windows.Forms.CheckBox
    Friend WithEvents cboGirlsBonus As System.Windows.Forms.CheckBox
    Friend WithEvents cboSepResults As System.Windows.Forms.CheckBox
End Class
