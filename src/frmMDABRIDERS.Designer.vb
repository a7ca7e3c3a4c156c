<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDABRIDERS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDABRIDERS))
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.lblDateOfIssue1 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.lblUCICode1 = New System.Windows.Forms.Label()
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
        Me.lblLicenseNumber1 = New System.Windows.Forms.Label()
        Me.lblGender1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.lblClub1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lblNation1 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lblDateOfBirth1 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.lblLicense1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lblPlateNumber1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lblFirstName1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblLastName1 = New System.Windows.Forms.Label()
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
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.lblStepUp1 = New System.Windows.Forms.Label()
        Me.btnGotoRegistration = New System.Windows.Forms.Button()
        Me.picBarCode = New System.Windows.Forms.PictureBox()
        Me.lblBarCode = New System.Windows.Forms.Label()
        Me.btnPrintBarCode = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtFemale = New System.Windows.Forms.RadioButton()
        Me.rbtMale = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbt16Inch = New System.Windows.Forms.RadioButton()
        Me.rbtAmateur = New System.Windows.Forms.RadioButton()
        Me.rbtCruiser = New System.Windows.Forms.RadioButton()
        Me.rbt20Inch = New System.Windows.Forms.RadioButton()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(1011, 98)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(127, 26)
        Me.TextBox11.TabIndex = 15
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDateOfIssue1
        '
        Me.lblDateOfIssue1.AutoSize = True
        Me.lblDateOfIssue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfIssue1.Location = New System.Drawing.Point(883, 101)
        Me.lblDateOfIssue1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateOfIssue1.Name = "lblDateOfIssue1"
        Me.lblDateOfIssue1.Size = New System.Drawing.Size(119, 20)
        Me.lblDateOfIssue1.TabIndex = 390
        Me.lblDateOfIssue1.Text = "Ausst.datum:"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(741, 158)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(180, 26)
        Me.TextBox10.TabIndex = 14
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUCICode1
        '
        Me.lblUCICode1.AutoSize = True
        Me.lblUCICode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCICode1.Location = New System.Drawing.Point(613, 162)
        Me.lblUCICode1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUCICode1.Name = "lblUCICode1"
        Me.lblUCICode1.Size = New System.Drawing.Size(95, 20)
        Me.lblUCICode1.TabIndex = 388
        Me.lblUCICode1.Text = "UCI Code:"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(1371, 169)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(189, 162)
        Me.ListView1.TabIndex = 387
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(1276, 66)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4)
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
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4)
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
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4)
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
        Me.cboSelection.Margin = New System.Windows.Forms.Padding(4)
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
        Me.TextBox0.Margin = New System.Windows.Forms.Padding(4)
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
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(741, 128)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(140, 26)
        Me.TextBox9.TabIndex = 13
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLicenseNumber1
        '
        Me.lblLicenseNumber1.AutoSize = True
        Me.lblLicenseNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseNumber1.Location = New System.Drawing.Point(613, 132)
        Me.lblLicenseNumber1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicenseNumber1.Name = "lblLicenseNumber1"
        Me.lblLicenseNumber1.Size = New System.Drawing.Size(113, 20)
        Me.lblLicenseNumber1.TabIndex = 376
        Me.lblLicenseNumber1.Text = "Liz.nummer:"
        '
        'lblGender1
        '
        Me.lblGender1.AutoSize = True
        Me.lblGender1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGender1.Location = New System.Drawing.Point(613, 103)
        Me.lblGender1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGender1.Name = "lblGender1"
        Me.lblGender1.Size = New System.Drawing.Size(76, 20)
        Me.lblGender1.TabIndex = 374
        Me.lblGender1.Text = "Gender:"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(501, 186)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(420, 26)
        Me.TextBox7.TabIndex = 11
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClub1
        '
        Me.lblClub1.AutoSize = True
        Me.lblClub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClub1.Location = New System.Drawing.Point(435, 190)
        Me.lblClub1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClub1.Name = "lblClub1"
        Me.lblClub1.Size = New System.Drawing.Size(53, 20)
        Me.lblClub1.TabIndex = 372
        Me.lblClub1.Text = "Club:"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(501, 158)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(60, 26)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNation1
        '
        Me.lblNation1.AutoSize = True
        Me.lblNation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNation1.Location = New System.Drawing.Point(376, 160)
        Me.lblNation1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNation1.Name = "lblNation1"
        Me.lblNation1.Size = New System.Drawing.Size(69, 20)
        Me.lblNation1.TabIndex = 370
        Me.lblNation1.Text = "Nation:"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(501, 127)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(111, 26)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDateOfBirth1
        '
        Me.lblDateOfBirth1.AutoSize = True
        Me.lblDateOfBirth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfBirth1.Location = New System.Drawing.Point(376, 130)
        Me.lblDateOfBirth1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateOfBirth1.Name = "lblDateOfBirth1"
        Me.lblDateOfBirth1.Size = New System.Drawing.Size(105, 20)
        Me.lblDateOfBirth1.TabIndex = 368
        Me.lblDateOfBirth1.Text = "Geb.datum:"
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(99, 187)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(33, 26)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLicense1
        '
        Me.lblLicense1.AutoSize = True
        Me.lblLicense1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense1.Location = New System.Drawing.Point(13, 190)
        Me.lblLicense1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicense1.Name = "lblLicense1"
        Me.lblLicense1.Size = New System.Drawing.Size(71, 20)
        Me.lblLicense1.TabIndex = 366
        Me.lblLicense1.Text = "Lizenz:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(171, 158)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(103, 26)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPlateNumber1
        '
        Me.lblPlateNumber1.AutoSize = True
        Me.lblPlateNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNumber1.Location = New System.Drawing.Point(13, 160)
        Me.lblPlateNumber1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlateNumber1.Name = "lblPlateNumber1"
        Me.lblPlateNumber1.Size = New System.Drawing.Size(132, 20)
        Me.lblPlateNumber1.TabIndex = 364
        Me.lblPlateNumber1.Text = "Start Nummer:"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(153, 127)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(211, 26)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFirstName1
        '
        Me.lblFirstName1.AutoSize = True
        Me.lblFirstName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName1.Location = New System.Drawing.Point(12, 130)
        Me.lblFirstName1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFirstName1.Name = "lblFirstName1"
        Me.lblFirstName1.Size = New System.Drawing.Size(89, 20)
        Me.lblFirstName1.TabIndex = 362
        Me.lblFirstName1.Text = "Vorname:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(153, 98)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(211, 26)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLastName1
        '
        Me.lblLastName1.AutoSize = True
        Me.lblLastName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName1.Location = New System.Drawing.Point(12, 101)
        Me.lblLastName1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastName1.Name = "lblLastName1"
        Me.lblLastName1.Size = New System.Drawing.Size(103, 20)
        Me.lblLastName1.TabIndex = 360
        Me.lblLastName1.Text = "Nachname:"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1400, 12)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnSort.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnSaveNew.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnNew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(165, 44)
        Me.btnNew.TabIndex = 351
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'dgvData
        '
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(16, 233)
        Me.dgvData.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.Size = New System.Drawing.Size(1545, 158)
        Me.dgvData.TabIndex = 350
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(1011, 127)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(127, 26)
        Me.TextBox12.TabIndex = 16
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblStepUp1
        '
        Me.lblStepUp1.AutoSize = True
        Me.lblStepUp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepUp1.Location = New System.Drawing.Point(896, 130)
        Me.lblStepUp1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStepUp1.Name = "lblStepUp1"
        Me.lblStepUp1.Size = New System.Drawing.Size(105, 20)
        Me.lblStepUp1.TabIndex = 392
        Me.lblStepUp1.Text = "Aufstufung:"
        '
        'btnGotoRegistration
        '
        Me.btnGotoRegistration.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGotoRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGotoRegistration.Location = New System.Drawing.Point(1231, 98)
        Me.btnGotoRegistration.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGotoRegistration.Name = "btnGotoRegistration"
        Me.btnGotoRegistration.Size = New System.Drawing.Size(335, 44)
        Me.btnGotoRegistration.TabIndex = 540
        Me.btnGotoRegistration.Text = "=>Fahrer Registrierung"
        Me.btnGotoRegistration.UseVisualStyleBackColor = False
        '
        'picBarCode
        '
        Me.picBarCode.Location = New System.Drawing.Point(936, 160)
        Me.picBarCode.Margin = New System.Windows.Forms.Padding(4)
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.Size = New System.Drawing.Size(295, 52)
        Me.picBarCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBarCode.TabIndex = 543
        Me.picBarCode.TabStop = False
        '
        'lblBarCode
        '
        Me.lblBarCode.AutoSize = True
        Me.lblBarCode.Location = New System.Drawing.Point(939, 212)
        Me.lblBarCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBarCode.Name = "lblBarCode"
        Me.lblBarCode.Size = New System.Drawing.Size(16, 17)
        Me.lblBarCode.TabIndex = 544
        Me.lblBarCode.Text = "?"
        Me.lblBarCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrintBarCode
        '
        Me.btnPrintBarCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintBarCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBarCode.Location = New System.Drawing.Point(1239, 167)
        Me.btnPrintBarCode.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrintBarCode.Name = "btnPrintBarCode"
        Me.btnPrintBarCode.Size = New System.Drawing.Size(229, 44)
        Me.btnPrintBarCode.TabIndex = 548
        Me.btnPrintBarCode.Text = "Barcode Drucken"
        Me.btnPrintBarCode.UseVisualStyleBackColor = False
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtFemale)
        Me.Panel1.Controls.Add(Me.rbtMale)
        Me.Panel1.Location = New System.Drawing.Point(741, 98)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(113, 28)
        Me.Panel1.TabIndex = 549
        '
        'rbtFemale
        '
        Me.rbtFemale.AutoSize = True
        Me.rbtFemale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFemale.Location = New System.Drawing.Point(63, 4)
        Me.rbtFemale.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtFemale.Name = "rbtFemale"
        Me.rbtFemale.Size = New System.Drawing.Size(38, 21)
        Me.rbtFemale.TabIndex = 1
        Me.rbtFemale.TabStop = True
        Me.rbtFemale.Text = "F"
        Me.rbtFemale.UseVisualStyleBackColor = True
        '
        'rbtMale
        '
        Me.rbtMale.AutoSize = True
        Me.rbtMale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMale.Location = New System.Drawing.Point(4, 4)
        Me.rbtMale.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtMale.Name = "rbtMale"
        Me.rbtMale.Size = New System.Drawing.Size(41, 21)
        Me.rbtMale.TabIndex = 0
        Me.rbtMale.TabStop = True
        Me.rbtMale.Text = "M"
        Me.rbtMale.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbt16Inch)
        Me.Panel2.Controls.Add(Me.rbtAmateur)
        Me.Panel2.Controls.Add(Me.rbtCruiser)
        Me.Panel2.Controls.Add(Me.rbt20Inch)
        Me.Panel2.Location = New System.Drawing.Point(140, 188)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(287, 26)
        Me.Panel2.TabIndex = 550
        '
        'rbt16Inch
        '
        Me.rbt16Inch.AutoSize = True
        Me.rbt16Inch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt16Inch.Location = New System.Drawing.Point(220, 4)
        Me.rbt16Inch.Margin = New System.Windows.Forms.Padding(4)
        Me.rbt16Inch.Name = "rbt16Inch"
        Me.rbt16Inch.Size = New System.Drawing.Size(50, 21)
        Me.rbt16Inch.TabIndex = 3
        Me.rbt16Inch.TabStop = True
        Me.rbt16Inch.Text = "16"""
        Me.rbt16Inch.UseVisualStyleBackColor = True
        '
        'rbtAmateur
        '
        Me.rbtAmateur.AutoSize = True
        Me.rbtAmateur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtAmateur.Location = New System.Drawing.Point(129, 4)
        Me.rbtAmateur.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtAmateur.Name = "rbtAmateur"
        Me.rbtAmateur.Size = New System.Drawing.Size(90, 21)
        Me.rbtAmateur.TabIndex = 2
        Me.rbtAmateur.TabStop = True
        Me.rbtAmateur.Text = "Amateuer"
        Me.rbtAmateur.UseVisualStyleBackColor = True
        '
        'rbtCruiser
        '
        Me.rbtCruiser.AutoSize = True
        Me.rbtCruiser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtCruiser.Location = New System.Drawing.Point(56, 4)
        Me.rbtCruiser.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtCruiser.Name = "rbtCruiser"
        Me.rbtCruiser.Size = New System.Drawing.Size(74, 21)
        Me.rbtCruiser.TabIndex = 1
        Me.rbtCruiser.TabStop = True
        Me.rbtCruiser.Text = "Cruiser"
        Me.rbtCruiser.UseVisualStyleBackColor = True
        '
        'rbt20Inch
        '
        Me.rbt20Inch.AutoSize = True
        Me.rbt20Inch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt20Inch.Location = New System.Drawing.Point(4, 4)
        Me.rbt20Inch.Margin = New System.Windows.Forms.Padding(4)
        Me.rbt20Inch.Name = "rbt20Inch"
        Me.rbt20Inch.Size = New System.Drawing.Size(50, 21)
        Me.rbt20Inch.TabIndex = 0
        Me.rbt20Inch.TabStop = True
        Me.rbt20Inch.Text = "20"""
        Me.rbt20Inch.UseVisualStyleBackColor = True
        '
        'frmMDABRIDERS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1631, 750)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnPrintBarCode)
        Me.Controls.Add(Me.lblBarCode)
        Me.Controls.Add(Me.picBarCode)
        Me.Controls.Add(Me.btnGotoRegistration)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.lblStepUp1)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.lblDateOfIssue1)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.lblUCICode1)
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
        Me.Controls.Add(Me.lblLicenseNumber1)
        Me.Controls.Add(Me.lblGender1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.lblClub1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.lblNation1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.lblDateOfBirth1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.lblLicense1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.lblPlateNumber1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lblFirstName1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblLastName1)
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
        Me.Name = "frmMDABRIDERS"
        Me.Text = "frmMDABRIDERS"
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents lblDateOfIssue1 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCICode1 As System.Windows.Forms.Label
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
    Friend WithEvents lblLicenseNumber1 As System.Windows.Forms.Label
    Friend WithEvents lblGender1 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents lblClub1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lblNation1 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDateOfBirth1 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLicense1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lblPlateNumber1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName1 As System.Windows.Forms.Label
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
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents lblStepUp1 As System.Windows.Forms.Label
    Friend WithEvents btnGotoRegistration As System.Windows.Forms.Button
    Friend WithEvents picBarCode As System.Windows.Forms.PictureBox
    Friend WithEvents lblBarCode As System.Windows.Forms.Label
    Friend WithEvents btnPrintBarCode As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtFemale As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMale As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbt16Inch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAmateur As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCruiser As System.Windows.Forms.RadioButton
    Friend WithEvents rbt20Inch As System.Windows.Forms.RadioButton
End Class
