Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDABOFFICIALS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDABOFFICIALS))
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
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.lblDateOfIssue1 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.lblUCICode1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lblLicenseNumber1 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lblLicenseType1 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.lblLicense1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lblNation1 = New System.Windows.Forms.Label()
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
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.lblClub1 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.lblPhoneNumber1 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.lblEmail1 = New System.Windows.Forms.Label()
        Me.btnPrintBarCode = New System.Windows.Forms.Button()
        Me.lblBarCode = New System.Windows.Forms.Label()
        Me.picBarCode = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(1371, 169)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(189, 162)
        Me.ListView1.TabIndex = 430
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(1244, 66)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 429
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
        Me.rbtQuer.TabIndex = 428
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
        Me.rbtHoch.TabIndex = 427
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
        Me.lblCell.TabIndex = 425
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
        Me.lblCell1.TabIndex = 424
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
        Me.lblMode.TabIndex = 423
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
        Me.TextBox0.TabIndex = 422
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
        Me.Label0.TabIndex = 421
        Me.Label0.Text = "ID:"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(805, 186)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(149, 26)
        Me.TextBox8.TabIndex = 10
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDateOfIssue1
        '
        Me.lblDateOfIssue1.AutoSize = True
        Me.lblDateOfIssue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfIssue1.Location = New System.Drawing.Point(661, 191)
        Me.lblDateOfIssue1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateOfIssue1.Name = "lblDateOfIssue1"
        Me.lblDateOfIssue1.Size = New System.Drawing.Size(129, 20)
        Me.lblDateOfIssue1.TabIndex = 419
        Me.lblDateOfIssue1.Text = "Liz. gültig bis:"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(788, 156)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(167, 26)
        Me.TextBox7.TabIndex = 9
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUCICode1
        '
        Me.lblUCICode1.AutoSize = True
        Me.lblUCICode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCICode1.Location = New System.Drawing.Point(660, 160)
        Me.lblUCICode1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUCICode1.Name = "lblUCICode1"
        Me.lblUCICode1.Size = New System.Drawing.Size(95, 20)
        Me.lblUCICode1.TabIndex = 418
        Me.lblUCICode1.Text = "Code UCI:"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(501, 158)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(149, 26)
        Me.TextBox6.TabIndex = 8
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLicenseNumber1
        '
        Me.lblLicenseNumber1.AutoSize = True
        Me.lblLicenseNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseNumber1.Location = New System.Drawing.Point(376, 160)
        Me.lblLicenseNumber1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicenseNumber1.Name = "lblLicenseNumber1"
        Me.lblLicenseNumber1.Size = New System.Drawing.Size(122, 20)
        Me.lblLicenseNumber1.TabIndex = 417
        Me.lblLicenseNumber1.Text = "Liz. Nummer:"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(501, 127)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(424, 26)
        Me.TextBox5.TabIndex = 7
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLicenseType1
        '
        Me.lblLicenseType1.AutoSize = True
        Me.lblLicenseType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseType1.Location = New System.Drawing.Point(376, 130)
        Me.lblLicenseType1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicenseType1.Name = "lblLicenseType1"
        Me.lblLicenseType1.Size = New System.Drawing.Size(92, 20)
        Me.lblLicenseType1.TabIndex = 416
        Me.lblLicenseType1.Text = "Liz. Type:"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(501, 98)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60, 26)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLicense1
        '
        Me.lblLicense1.AutoSize = True
        Me.lblLicense1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense1.Location = New System.Drawing.Point(376, 103)
        Me.lblLicense1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicense1.Name = "lblLicense1"
        Me.lblLicense1.Size = New System.Drawing.Size(71, 20)
        Me.lblLicense1.TabIndex = 415
        Me.lblLicense1.Text = "Lizenz:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(140, 156)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(103, 26)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNation1
        '
        Me.lblNation1.AutoSize = True
        Me.lblNation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNation1.Location = New System.Drawing.Point(13, 160)
        Me.lblNation1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNation1.Name = "lblNation1"
        Me.lblNation1.Size = New System.Drawing.Size(69, 20)
        Me.lblNation1.TabIndex = 414
        Me.lblNation1.Text = "Nation:"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(140, 127)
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
        Me.lblFirstName1.TabIndex = 413
        Me.lblFirstName1.Text = "Vorname:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(140, 98)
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
        Me.lblLastName1.TabIndex = 412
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
        Me.btnExit.TabIndex = 411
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
        Me.btnDelete.TabIndex = 410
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
        Me.btnSort.TabIndex = 409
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
        Me.btnExport.TabIndex = 408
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
        Me.btnPrint.TabIndex = 407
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
        Me.btnSaveNew.TabIndex = 406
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
        Me.btnSave.TabIndex = 405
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
        Me.btnEdit.TabIndex = 404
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
        Me.btnNew.TabIndex = 403
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'dgvData
        '
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(16, 257)
        Me.dgvData.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.Size = New System.Drawing.Size(1545, 133)
        Me.dgvData.TabIndex = 402
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(140, 186)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(511, 26)
        Me.TextBox9.TabIndex = 5
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClub1
        '
        Me.lblClub1.AutoSize = True
        Me.lblClub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClub1.Location = New System.Drawing.Point(11, 191)
        Me.lblClub1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClub1.Name = "lblClub1"
        Me.lblClub1.Size = New System.Drawing.Size(53, 20)
        Me.lblClub1.TabIndex = 432
        Me.lblClub1.Text = "Club:"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(1092, 127)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(273, 26)
        Me.TextBox10.TabIndex = 11
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPhoneNumber1
        '
        Me.lblPhoneNumber1.AutoSize = True
        Me.lblPhoneNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNumber1.Location = New System.Drawing.Point(980, 130)
        Me.lblPhoneNumber1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPhoneNumber1.Name = "lblPhoneNumber1"
        Me.lblPhoneNumber1.Size = New System.Drawing.Size(68, 20)
        Me.lblPhoneNumber1.TabIndex = 434
        Me.lblPhoneNumber1.Text = "Tel.nr.:"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(1092, 156)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(472, 26)
        Me.TextBox11.TabIndex = 12
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEmail1
        '
        Me.lblEmail1.AutoSize = True
        Me.lblEmail1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail1.Location = New System.Drawing.Point(980, 160)
        Me.lblEmail1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmail1.Name = "lblEmail1"
        Me.lblEmail1.Size = New System.Drawing.Size(69, 20)
        Me.lblEmail1.TabIndex = 436
        Me.lblEmail1.Text = "E-Mail:"
        '
        'btnPrintBarCode
        '
        Me.btnPrintBarCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintBarCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBarCode.Location = New System.Drawing.Point(1281, 193)
        Me.btnPrintBarCode.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrintBarCode.Name = "btnPrintBarCode"
        Me.btnPrintBarCode.Size = New System.Drawing.Size(229, 44)
        Me.btnPrintBarCode.TabIndex = 551
        Me.btnPrintBarCode.Text = "Barcode Drucken"
        Me.btnPrintBarCode.UseVisualStyleBackColor = False
        '
        'lblBarCode
        '
        Me.lblBarCode.AutoSize = True
        Me.lblBarCode.Location = New System.Drawing.Point(981, 238)
        Me.lblBarCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBarCode.Name = "lblBarCode"
        Me.lblBarCode.Size = New System.Drawing.Size(16, 17)
        Me.lblBarCode.TabIndex = 550
        Me.lblBarCode.Text = "?"
        Me.lblBarCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picBarCode
        '
        Me.picBarCode.Location = New System.Drawing.Point(979, 186)
        Me.picBarCode.Margin = New System.Windows.Forms.Padding(4)
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.Size = New System.Drawing.Size(295, 52)
        Me.picBarCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBarCode.TabIndex = 549
        Me.picBarCode.TabStop = False
        '
        'PrintDocument1
        '
        '
        'frmMDABOFFICIALS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1573, 555)
        Me.Controls.Add(Me.btnPrintBarCode)
        Me.Controls.Add(Me.lblBarCode)
        Me.Controls.Add(Me.picBarCode)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.lblEmail1)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.lblPhoneNumber1)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.lblClub1)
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
        Me.Controls.Add(Me.lblDateOfIssue1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.lblUCICode1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.lblLicenseNumber1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.lblLicenseType1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.lblLicense1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.lblNation1)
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
        Me.Name = "frmMDABOFFICIALS"
        Me.Text = "frmMDABOFFICIALS"
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents lblDateOfIssue1 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCICode1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseNumber1 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseType1 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLicense1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lblNation1 As System.Windows.Forms.Label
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
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents lblClub1 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneNumber1 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail1 As System.Windows.Forms.Label
    Friend WithEvents btnPrintBarCode As System.Windows.Forms.Button
    Friend WithEvents lblBarCode As System.Windows.Forms.Label
    Friend WithEvents picBarCode As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
