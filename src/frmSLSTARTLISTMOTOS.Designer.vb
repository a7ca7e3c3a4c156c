Partial Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSLSTARTLISTMOTOS))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.rtfPreView = New System.Windows.Forms.RichTextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.btnCreateStartlist = New System.Windows.Forms.Button()
        Me.btnRegisterResultsMotos = New System.Windows.Forms.Button()
        Me.btnRemixClass = New System.Windows.Forms.Button()
        Me.chkClass1 = New System.Windows.Forms.CheckBox()
        Me.lblRider1 = New System.Windows.Forms.Label()
        Me.txtRelation1 = New System.Windows.Forms.TextBox()
        Me.lblRemark1 = New System.Windows.Forms.Label()
        Me.lblRemark2 = New System.Windows.Forms.Label()
        Me.txtRelation2 = New System.Windows.Forms.TextBox()
        Me.lblRider2 = New System.Windows.Forms.Label()
        Me.chkClass2 = New System.Windows.Forms.CheckBox()
        Me.lblRemark3 = New System.Windows.Forms.Label()
        Me.txtRelation3 = New System.Windows.Forms.TextBox()
        Me.lblRider3 = New System.Windows.Forms.Label()
        Me.chkClass3 = New System.Windows.Forms.CheckBox()
        Me.lblRemark4 = New System.Windows.Forms.Label()
        Me.txtRelation4 = New System.Windows.Forms.TextBox()
        Me.lblRider4 = New System.Windows.Forms.Label()
        Me.chkClass4 = New System.Windows.Forms.CheckBox()
        Me.lblRemark5 = New System.Windows.Forms.Label()
        Me.txtRelation5 = New System.Windows.Forms.TextBox()
        Me.lblRider5 = New System.Windows.Forms.Label()
        Me.chkClass5 = New System.Windows.Forms.CheckBox()
        Me.lblRemark6 = New System.Windows.Forms.Label()
        Me.txtRelation6 = New System.Windows.Forms.TextBox()
        Me.lblRider6 = New System.Windows.Forms.Label()
        Me.chkClass6 = New System.Windows.Forms.CheckBox()
        Me.lblRemark7 = New System.Windows.Forms.Label()
        Me.txtRelation7 = New System.Windows.Forms.TextBox()
        Me.lblRider7 = New System.Windows.Forms.Label()
        Me.chkClass7 = New System.Windows.Forms.CheckBox()
        Me.lblRemark8 = New System.Windows.Forms.Label()
        Me.txtRelation8 = New System.Windows.Forms.TextBox()
        Me.lblRider8 = New System.Windows.Forms.Label()
        Me.chkClass8 = New System.Windows.Forms.CheckBox()
        Me.lblRemark9 = New System.Windows.Forms.Label()
        Me.txtRelation9 = New System.Windows.Forms.TextBox()
        Me.lblRider9 = New System.Windows.Forms.Label()
        Me.chkClass9 = New System.Windows.Forms.CheckBox()
        Me.lblRemark10 = New System.Windows.Forms.Label()
        Me.txtRelation10 = New System.Windows.Forms.TextBox()
        Me.lblRider10 = New System.Windows.Forms.Label()
        Me.chkClass10 = New System.Windows.Forms.CheckBox()
        Me.lblRemark11 = New System.Windows.Forms.Label()
        Me.txtRelation11 = New System.Windows.Forms.TextBox()
        Me.lblRider11 = New System.Windows.Forms.Label()
        Me.chkClass11 = New System.Windows.Forms.CheckBox()
        Me.lblRemark12 = New System.Windows.Forms.Label()
        Me.txtRelation12 = New System.Windows.Forms.TextBox()
        Me.lblRider12 = New System.Windows.Forms.Label()
        Me.chkClass12 = New System.Windows.Forms.CheckBox()
        Me.lblRemark13 = New System.Windows.Forms.Label()
        Me.txtRelation13 = New System.Windows.Forms.TextBox()
        Me.lblRider13 = New System.Windows.Forms.Label()
        Me.chkClass13 = New System.Windows.Forms.CheckBox()
        Me.lblRemark14 = New System.Windows.Forms.Label()
        Me.txtRelation14 = New System.Windows.Forms.TextBox()
        Me.lblRider14 = New System.Windows.Forms.Label()
        Me.chkClass14 = New System.Windows.Forms.CheckBox()
        Me.lblRemark15 = New System.Windows.Forms.Label()
        Me.txtRelation15 = New System.Windows.Forms.TextBox()
        Me.lblRider15 = New System.Windows.Forms.Label()
        Me.chkClass15 = New System.Windows.Forms.CheckBox()
        Me.lblRemark16 = New System.Windows.Forms.Label()
        Me.txtRelation16 = New System.Windows.Forms.TextBox()
        Me.lblRider16 = New System.Windows.Forms.Label()
        Me.chkClass16 = New System.Windows.Forms.CheckBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblRemark17 = New System.Windows.Forms.Label()
        Me.txtRelation17 = New System.Windows.Forms.TextBox()
        Me.lblRider17 = New System.Windows.Forms.Label()
        Me.chkClass17 = New System.Windows.Forms.CheckBox()
        Me.lblRemark18 = New System.Windows.Forms.Label()
        Me.txtRelation18 = New System.Windows.Forms.TextBox()
        Me.lblRider18 = New System.Windows.Forms.Label()
        Me.chkClass18 = New System.Windows.Forms.CheckBox()
        Me.lblRemark19 = New System.Windows.Forms.Label()
        Me.txtRelation19 = New System.Windows.Forms.TextBox()
        Me.lblRider19 = New System.Windows.Forms.Label()
        Me.chkClass19 = New System.Windows.Forms.CheckBox()
        Me.lblRemark20 = New System.Windows.Forms.Label()
        Me.txtRelation20 = New System.Windows.Forms.TextBox()
        Me.lblRider20 = New System.Windows.Forms.Label()
        Me.chkClass20 = New System.Windows.Forms.CheckBox()
        Me.lblRemark21 = New System.Windows.Forms.Label()
        Me.txtRelation21 = New System.Windows.Forms.TextBox()
        Me.lblRider21 = New System.Windows.Forms.Label()
        Me.chkClass21 = New System.Windows.Forms.CheckBox()
        Me.lblRemark22 = New System.Windows.Forms.Label()
        Me.txtRelation22 = New System.Windows.Forms.TextBox()
        Me.lblRider22 = New System.Windows.Forms.Label()
        Me.chkClass22 = New System.Windows.Forms.CheckBox()
        Me.lblRemark23 = New System.Windows.Forms.Label()
        Me.txtRelation23 = New System.Windows.Forms.TextBox()
        Me.lblRider23 = New System.Windows.Forms.Label()
        Me.chkClass23 = New System.Windows.Forms.CheckBox()
        Me.lblRemark24 = New System.Windows.Forms.Label()
        Me.txtRelation24 = New System.Windows.Forms.TextBox()
        Me.lblRider24 = New System.Windows.Forms.Label()
        Me.chkClass24 = New System.Windows.Forms.CheckBox()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.lblNoOfRiders = New System.Windows.Forms.Label()
        Me.lblRelation = New System.Windows.Forms.Label()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.btnLoadClasses = New System.Windows.Forms.Button()
        Me.btnMixNow = New System.Windows.Forms.Button()
        Me.btnGotoRegistration = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(21, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(441, 44)
        Me.lblTitle.TabIndex = 534
        Me.lblTitle.Text = "STARTLISTEN MOTOS"
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(889, 21)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(165, 44)
        Me.btnExport.TabIndex = 532
        Me.btnExport.Text = "Exportieren"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(716, 21)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(165, 44)
        Me.btnPrint.TabIndex = 531
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1409, 18)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 44)
        Me.btnExit.TabIndex = 533
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'rtfPreView
        '
        Me.rtfPreView.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfPreView.Location = New System.Drawing.Point(620, 166)
        Me.rtfPreView.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfPreView.Name = "rtfPreView"
        Me.rtfPreView.Size = New System.Drawing.Size(404, 381)
        Me.rtfPreView.TabIndex = 530
        Me.rtfPreView.Text = ""
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(828, 496)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(300, 184)
        Me.ListView1.TabIndex = 529
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(931, 71)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 528
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(825, 71)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(83, 21)
        Me.rbtQuer.TabIndex = 527
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(717, 71)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(84, 21)
        Me.rbtHoch.TabIndex = 526
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'btnCreateStartlist
        '
        Me.btnCreateStartlist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCreateStartlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateStartlist.Location = New System.Drawing.Point(261, 101)
        Me.btnCreateStartlist.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCreateStartlist.Name = "btnCreateStartlist"
        Me.btnCreateStartlist.Size = New System.Drawing.Size(339, 44)
        Me.btnCreateStartlist.TabIndex = 535
        Me.btnCreateStartlist.Text = "Startlisten erstellen"
        Me.btnCreateStartlist.UseVisualStyleBackColor = False
        '
        'btnRegisterResultsMotos
        '
        Me.btnRegisterResultsMotos.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRegisterResultsMotos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegisterResultsMotos.Location = New System.Drawing.Point(1165, 101)
        Me.btnRegisterResultsMotos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRegisterResultsMotos.Name = "btnRegisterResultsMotos"
        Me.btnRegisterResultsMotos.Size = New System.Drawing.Size(405, 44)
        Me.btnRegisterResultsMotos.TabIndex = 536
        Me.btnRegisterResultsMotos.Text = "==> Zielerfassung Vorläufe/Motos"
        Me.btnRegisterResultsMotos.UseVisualStyleBackColor = False
        '
        'btnRemixClass
        '
        Me.btnRemixClass.BackColor = System.Drawing.Color.Red
        Me.btnRemixClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemixClass.Location = New System.Drawing.Point(716, 101)
        Me.btnRemixClass.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRemixClass.Name = "btnRemixClass"
        Me.btnRemixClass.Size = New System.Drawing.Size(211, 44)
        Me.btnRemixClass.TabIndex = 537
        Me.btnRemixClass.Text = "Klasse neu mischen"
        Me.btnRemixClass.UseVisualStyleBackColor = False
        '
        'chkClass1
        '
        Me.chkClass1.AutoSize = True
        Me.chkClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass1.Location = New System.Drawing.Point(29, 185)
        Me.chkClass1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass1.Name = "chkClass1"
        Me.chkClass1.Size = New System.Drawing.Size(116, 24)
        Me.chkClass1.TabIndex = 539
        Me.chkClass1.Text = "CheckBox1"
        Me.chkClass1.UseVisualStyleBackColor = True
        '
        'lblRider1
        '
        Me.lblRider1.AutoSize = True
        Me.lblRider1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider1.Location = New System.Drawing.Point(257, 186)
        Me.lblRider1.Name = "lblRider1"
        Me.lblRider1.Size = New System.Drawing.Size(90, 20)
        Me.lblRider1.TabIndex = 540
        Me.lblRider1.Text = "xx (Min:xx)"
        '
        'txtRelation1
        '
        Me.txtRelation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation1.Location = New System.Drawing.Point(364, 183)
        Me.txtRelation1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation1.Name = "txtRelation1"
        Me.txtRelation1.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation1.TabIndex = 541
        Me.txtRelation1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRemark1
        '
        Me.lblRemark1.AutoSize = True
        Me.lblRemark1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark1.Location = New System.Drawing.Point(433, 187)
        Me.lblRemark1.Name = "lblRemark1"
        Me.lblRemark1.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark1.TabIndex = 542
        Me.lblRemark1.Text = "Klassen zusammenlegen"
        '
        'lblRemark2
        '
        Me.lblRemark2.AutoSize = True
        Me.lblRemark2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark2.Location = New System.Drawing.Point(433, 217)
        Me.lblRemark2.Name = "lblRemark2"
        Me.lblRemark2.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark2.TabIndex = 546
        Me.lblRemark2.Text = "Klassen zusammenlegen"
        '
        'txtRelation2
        '
        Me.txtRelation2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation2.Location = New System.Drawing.Point(364, 213)
        Me.txtRelation2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation2.Name = "txtRelation2"
        Me.txtRelation2.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation2.TabIndex = 545
        Me.txtRelation2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider2
        '
        Me.lblRider2.AutoSize = True
        Me.lblRider2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider2.Location = New System.Drawing.Point(257, 215)
        Me.lblRider2.Name = "lblRider2"
        Me.lblRider2.Size = New System.Drawing.Size(90, 20)
        Me.lblRider2.TabIndex = 544
        Me.lblRider2.Text = "xx (Min:xx)"
        '
        'chkClass2
        '
        Me.chkClass2.AutoSize = True
        Me.chkClass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass2.Location = New System.Drawing.Point(29, 214)
        Me.chkClass2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass2.Name = "chkClass2"
        Me.chkClass2.Size = New System.Drawing.Size(116, 24)
        Me.chkClass2.TabIndex = 543
        Me.chkClass2.Text = "CheckBox1"
        Me.chkClass2.UseVisualStyleBackColor = True
        '
        'lblRemark3
        '
        Me.lblRemark3.AutoSize = True
        Me.lblRemark3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark3.Location = New System.Drawing.Point(433, 246)
        Me.lblRemark3.Name = "lblRemark3"
        Me.lblRemark3.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark3.TabIndex = 550
        Me.lblRemark3.Text = "Klassen zusammenlegen"
        '
        'txtRelation3
        '
        Me.txtRelation3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation3.Location = New System.Drawing.Point(364, 242)
        Me.txtRelation3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation3.Name = "txtRelation3"
        Me.txtRelation3.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation3.TabIndex = 549
        Me.txtRelation3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider3
        '
        Me.lblRider3.AutoSize = True
        Me.lblRider3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider3.Location = New System.Drawing.Point(257, 245)
        Me.lblRider3.Name = "lblRider3"
        Me.lblRider3.Size = New System.Drawing.Size(90, 20)
        Me.lblRider3.TabIndex = 548
        Me.lblRider3.Text = "xx (Min:xx)"
        '
        'chkClass3
        '
        Me.chkClass3.AutoSize = True
        Me.chkClass3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass3.Location = New System.Drawing.Point(29, 244)
        Me.chkClass3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass3.Name = "chkClass3"
        Me.chkClass3.Size = New System.Drawing.Size(116, 24)
        Me.chkClass3.TabIndex = 547
        Me.chkClass3.Text = "CheckBox1"
        Me.chkClass3.UseVisualStyleBackColor = True
        '
        'lblRemark4
        '
        Me.lblRemark4.AutoSize = True
        Me.lblRemark4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark4.Location = New System.Drawing.Point(433, 276)
        Me.lblRemark4.Name = "lblRemark4"
        Me.lblRemark4.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark4.TabIndex = 554
        Me.lblRemark4.Text = "Klassen zusammenlegen"
        '
        'txtRelation4
        '
        Me.txtRelation4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation4.Location = New System.Drawing.Point(364, 272)
        Me.txtRelation4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation4.Name = "txtRelation4"
        Me.txtRelation4.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation4.TabIndex = 553
        Me.txtRelation4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider4
        '
        Me.lblRider4.AutoSize = True
        Me.lblRider4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider4.Location = New System.Drawing.Point(257, 274)
        Me.lblRider4.Name = "lblRider4"
        Me.lblRider4.Size = New System.Drawing.Size(90, 20)
        Me.lblRider4.TabIndex = 552
        Me.lblRider4.Text = "xx (Min:xx)"
        '
        'chkClass4
        '
        Me.chkClass4.AutoSize = True
        Me.chkClass4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass4.Location = New System.Drawing.Point(29, 273)
        Me.chkClass4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass4.Name = "chkClass4"
        Me.chkClass4.Size = New System.Drawing.Size(116, 24)
        Me.chkClass4.TabIndex = 551
        Me.chkClass4.Text = "CheckBox1"
        Me.chkClass4.UseVisualStyleBackColor = True
        '
        'lblRemark5
        '
        Me.lblRemark5.AutoSize = True
        Me.lblRemark5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark5.Location = New System.Drawing.Point(433, 305)
        Me.lblRemark5.Name = "lblRemark5"
        Me.lblRemark5.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark5.TabIndex = 558
        Me.lblRemark5.Text = "Klassen zusammenlegen"
        '
        'txtRelation5
        '
        Me.txtRelation5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation5.Location = New System.Drawing.Point(364, 302)
        Me.txtRelation5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation5.Name = "txtRelation5"
        Me.txtRelation5.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation5.TabIndex = 557
        Me.txtRelation5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider5
        '
        Me.lblRider5.AutoSize = True
        Me.lblRider5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider5.Location = New System.Drawing.Point(257, 304)
        Me.lblRider5.Name = "lblRider5"
        Me.lblRider5.Size = New System.Drawing.Size(90, 20)
        Me.lblRider5.TabIndex = 556
        Me.lblRider5.Text = "xx (Min:xx)"
        '
        'chkClass5
        '
        Me.chkClass5.AutoSize = True
        Me.chkClass5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass5.Location = New System.Drawing.Point(29, 303)
        Me.chkClass5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass5.Name = "chkClass5"
        Me.chkClass5.Size = New System.Drawing.Size(116, 24)
        Me.chkClass5.TabIndex = 555
        Me.chkClass5.Text = "CheckBox1"
        Me.chkClass5.UseVisualStyleBackColor = True
        '
        'lblRemark6
        '
        Me.lblRemark6.AutoSize = True
        Me.lblRemark6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark6.Location = New System.Drawing.Point(433, 335)
        Me.lblRemark6.Name = "lblRemark6"
        Me.lblRemark6.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark6.TabIndex = 562
        Me.lblRemark6.Text = "Klassen zusammenlegen"
        '
        'txtRelation6
        '
        Me.txtRelation6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation6.Location = New System.Drawing.Point(364, 331)
        Me.txtRelation6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation6.Name = "txtRelation6"
        Me.txtRelation6.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation6.TabIndex = 561
        Me.txtRelation6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider6
        '
        Me.lblRider6.AutoSize = True
        Me.lblRider6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider6.Location = New System.Drawing.Point(257, 334)
        Me.lblRider6.Name = "lblRider6"
        Me.lblRider6.Size = New System.Drawing.Size(90, 20)
        Me.lblRider6.TabIndex = 560
        Me.lblRider6.Text = "xx (Min:xx)"
        '
        'chkClass6
        '
        Me.chkClass6.AutoSize = True
        Me.chkClass6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass6.Location = New System.Drawing.Point(29, 332)
        Me.chkClass6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass6.Name = "chkClass6"
        Me.chkClass6.Size = New System.Drawing.Size(116, 24)
        Me.chkClass6.TabIndex = 559
        Me.chkClass6.Text = "CheckBox1"
        Me.chkClass6.UseVisualStyleBackColor = True
        '
        'lblRemark7
        '
        Me.lblRemark7.AutoSize = True
        Me.lblRemark7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark7.Location = New System.Drawing.Point(433, 364)
        Me.lblRemark7.Name = "lblRemark7"
        Me.lblRemark7.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark7.TabIndex = 566
        Me.lblRemark7.Text = "Klassen zusammenlegen"
        '
        'txtRelation7
        '
        Me.txtRelation7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation7.Location = New System.Drawing.Point(364, 361)
        Me.txtRelation7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation7.Name = "txtRelation7"
        Me.txtRelation7.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation7.TabIndex = 565
        Me.txtRelation7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider7
        '
        Me.lblRider7.AutoSize = True
        Me.lblRider7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider7.Location = New System.Drawing.Point(257, 363)
        Me.lblRider7.Name = "lblRider7"
        Me.lblRider7.Size = New System.Drawing.Size(90, 20)
        Me.lblRider7.TabIndex = 564
        Me.lblRider7.Text = "xx (Min:xx)"
        '
        'chkClass7
        '
        Me.chkClass7.AutoSize = True
        Me.chkClass7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass7.Location = New System.Drawing.Point(29, 362)
        Me.chkClass7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass7.Name = "chkClass7"
        Me.chkClass7.Size = New System.Drawing.Size(116, 24)
        Me.chkClass7.TabIndex = 563
        Me.chkClass7.Text = "CheckBox1"
        Me.chkClass7.UseVisualStyleBackColor = True
        '
        'lblRemark8
        '
        Me.lblRemark8.AutoSize = True
        Me.lblRemark8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark8.Location = New System.Drawing.Point(433, 394)
        Me.lblRemark8.Name = "lblRemark8"
        Me.lblRemark8.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark8.TabIndex = 570
        Me.lblRemark8.Text = "Klassen zusammenlegen"
        '
        'txtRelation8
        '
        Me.txtRelation8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation8.Location = New System.Drawing.Point(364, 390)
        Me.txtRelation8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation8.Name = "txtRelation8"
        Me.txtRelation8.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation8.TabIndex = 569
        Me.txtRelation8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider8
        '
        Me.lblRider8.AutoSize = True
        Me.lblRider8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider8.Location = New System.Drawing.Point(257, 393)
        Me.lblRider8.Name = "lblRider8"
        Me.lblRider8.Size = New System.Drawing.Size(90, 20)
        Me.lblRider8.TabIndex = 568
        Me.lblRider8.Text = "xx (Min:xx)"
        '
        'chkClass8
        '
        Me.chkClass8.AutoSize = True
        Me.chkClass8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass8.Location = New System.Drawing.Point(29, 391)
        Me.chkClass8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass8.Name = "chkClass8"
        Me.chkClass8.Size = New System.Drawing.Size(116, 24)
        Me.chkClass8.TabIndex = 567
        Me.chkClass8.Text = "CheckBox1"
        Me.chkClass8.UseVisualStyleBackColor = True
        '
        'lblRemark9
        '
        Me.lblRemark9.AutoSize = True
        Me.lblRemark9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark9.Location = New System.Drawing.Point(433, 423)
        Me.lblRemark9.Name = "lblRemark9"
        Me.lblRemark9.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark9.TabIndex = 574
        Me.lblRemark9.Text = "Klassen zusammenlegen"
        '
        'txtRelation9
        '
        Me.txtRelation9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation9.Location = New System.Drawing.Point(364, 420)
        Me.txtRelation9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation9.Name = "txtRelation9"
        Me.txtRelation9.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation9.TabIndex = 573
        Me.txtRelation9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider9
        '
        Me.lblRider9.AutoSize = True
        Me.lblRider9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider9.Location = New System.Drawing.Point(257, 422)
        Me.lblRider9.Name = "lblRider9"
        Me.lblRider9.Size = New System.Drawing.Size(90, 20)
        Me.lblRider9.TabIndex = 572
        Me.lblRider9.Text = "xx (Min:xx)"
        '
        'chkClass9
        '
        Me.chkClass9.AutoSize = True
        Me.chkClass9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass9.Location = New System.Drawing.Point(29, 421)
        Me.chkClass9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass9.Name = "chkClass9"
        Me.chkClass9.Size = New System.Drawing.Size(116, 24)
        Me.chkClass9.TabIndex = 571
        Me.chkClass9.Text = "CheckBox1"
        Me.chkClass9.UseVisualStyleBackColor = True
        '
        'lblRemark10
        '
        Me.lblRemark10.AutoSize = True
        Me.lblRemark10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark10.Location = New System.Drawing.Point(433, 453)
        Me.lblRemark10.Name = "lblRemark10"
        Me.lblRemark10.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark10.TabIndex = 578
        Me.lblRemark10.Text = "Klassen zusammenlegen"
        '
        'txtRelation10
        '
        Me.txtRelation10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation10.Location = New System.Drawing.Point(364, 449)
        Me.txtRelation10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation10.Name = "txtRelation10"
        Me.txtRelation10.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation10.TabIndex = 577
        Me.txtRelation10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider10
        '
        Me.lblRider10.AutoSize = True
        Me.lblRider10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider10.Location = New System.Drawing.Point(257, 452)
        Me.lblRider10.Name = "lblRider10"
        Me.lblRider10.Size = New System.Drawing.Size(90, 20)
        Me.lblRider10.TabIndex = 576
        Me.lblRider10.Text = "xx (Min:xx)"
        '
        'chkClass10
        '
        Me.chkClass10.AutoSize = True
        Me.chkClass10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass10.Location = New System.Drawing.Point(29, 450)
        Me.chkClass10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass10.Name = "chkClass10"
        Me.chkClass10.Size = New System.Drawing.Size(116, 24)
        Me.chkClass10.TabIndex = 575
        Me.chkClass10.Text = "CheckBox1"
        Me.chkClass10.UseVisualStyleBackColor = True
        '
        'lblRemark11
        '
        Me.lblRemark11.AutoSize = True
        Me.lblRemark11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark11.Location = New System.Drawing.Point(433, 482)
        Me.lblRemark11.Name = "lblRemark11"
        Me.lblRemark11.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark11.TabIndex = 582
        Me.lblRemark11.Text = "Klassen zusammenlegen"
        '
        'txtRelation11
        '
        Me.txtRelation11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation11.Location = New System.Drawing.Point(364, 479)
        Me.txtRelation11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation11.Name = "txtRelation11"
        Me.txtRelation11.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation11.TabIndex = 581
        Me.txtRelation11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider11
        '
        Me.lblRider11.AutoSize = True
        Me.lblRider11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider11.Location = New System.Drawing.Point(257, 481)
        Me.lblRider11.Name = "lblRider11"
        Me.lblRider11.Size = New System.Drawing.Size(90, 20)
        Me.lblRider11.TabIndex = 580
        Me.lblRider11.Text = "xx (Min:xx)"
        '
        'chkClass11
        '
        Me.chkClass11.AutoSize = True
        Me.chkClass11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass11.Location = New System.Drawing.Point(29, 480)
        Me.chkClass11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass11.Name = "chkClass11"
        Me.chkClass11.Size = New System.Drawing.Size(116, 24)
        Me.chkClass11.TabIndex = 579
        Me.chkClass11.Text = "CheckBox1"
        Me.chkClass11.UseVisualStyleBackColor = True
        '
        'lblRemark12
        '
        Me.lblRemark12.AutoSize = True
        Me.lblRemark12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark12.Location = New System.Drawing.Point(433, 512)
        Me.lblRemark12.Name = "lblRemark12"
        Me.lblRemark12.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark12.TabIndex = 586
        Me.lblRemark12.Text = "Klassen zusammenlegen"
        '
        'txtRelation12
        '
        Me.txtRelation12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation12.Location = New System.Drawing.Point(364, 508)
        Me.txtRelation12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation12.Name = "txtRelation12"
        Me.txtRelation12.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation12.TabIndex = 585
        Me.txtRelation12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider12
        '
        Me.lblRider12.AutoSize = True
        Me.lblRider12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider12.Location = New System.Drawing.Point(257, 511)
        Me.lblRider12.Name = "lblRider12"
        Me.lblRider12.Size = New System.Drawing.Size(90, 20)
        Me.lblRider12.TabIndex = 584
        Me.lblRider12.Text = "xx (Min:xx)"
        '
        'chkClass12
        '
        Me.chkClass12.AutoSize = True
        Me.chkClass12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass12.Location = New System.Drawing.Point(29, 510)
        Me.chkClass12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass12.Name = "chkClass12"
        Me.chkClass12.Size = New System.Drawing.Size(116, 24)
        Me.chkClass12.TabIndex = 583
        Me.chkClass12.Text = "CheckBox1"
        Me.chkClass12.UseVisualStyleBackColor = True
        '
        'lblRemark13
        '
        Me.lblRemark13.AutoSize = True
        Me.lblRemark13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark13.Location = New System.Drawing.Point(433, 542)
        Me.lblRemark13.Name = "lblRemark13"
        Me.lblRemark13.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark13.TabIndex = 590
        Me.lblRemark13.Text = "Klassen zusammenlegen"
        '
        'txtRelation13
        '
        Me.txtRelation13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation13.Location = New System.Drawing.Point(364, 538)
        Me.txtRelation13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation13.Name = "txtRelation13"
        Me.txtRelation13.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation13.TabIndex = 589
        Me.txtRelation13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider13
        '
        Me.lblRider13.AutoSize = True
        Me.lblRider13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider13.Location = New System.Drawing.Point(257, 540)
        Me.lblRider13.Name = "lblRider13"
        Me.lblRider13.Size = New System.Drawing.Size(90, 20)
        Me.lblRider13.TabIndex = 588
        Me.lblRider13.Text = "xx (Min:xx)"
        '
        'chkClass13
        '
        Me.chkClass13.AutoSize = True
        Me.chkClass13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass13.Location = New System.Drawing.Point(29, 539)
        Me.chkClass13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass13.Name = "chkClass13"
        Me.chkClass13.Size = New System.Drawing.Size(116, 24)
        Me.chkClass13.TabIndex = 587
        Me.chkClass13.Text = "CheckBox1"
        Me.chkClass13.UseVisualStyleBackColor = True
        '
        'lblRemark14
        '
        Me.lblRemark14.AutoSize = True
        Me.lblRemark14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark14.Location = New System.Drawing.Point(433, 571)
        Me.lblRemark14.Name = "lblRemark14"
        Me.lblRemark14.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark14.TabIndex = 594
        Me.lblRemark14.Text = "Klassen zusammenlegen"
        '
        'txtRelation14
        '
        Me.txtRelation14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation14.Location = New System.Drawing.Point(364, 567)
        Me.txtRelation14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation14.Name = "txtRelation14"
        Me.txtRelation14.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation14.TabIndex = 593
        Me.txtRelation14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider14
        '
        Me.lblRider14.AutoSize = True
        Me.lblRider14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider14.Location = New System.Drawing.Point(257, 570)
        Me.lblRider14.Name = "lblRider14"
        Me.lblRider14.Size = New System.Drawing.Size(90, 20)
        Me.lblRider14.TabIndex = 592
        Me.lblRider14.Text = "xx (Min:xx)"
        '
        'chkClass14
        '
        Me.chkClass14.AutoSize = True
        Me.chkClass14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass14.Location = New System.Drawing.Point(29, 569)
        Me.chkClass14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass14.Name = "chkClass14"
        Me.chkClass14.Size = New System.Drawing.Size(116, 24)
        Me.chkClass14.TabIndex = 591
        Me.chkClass14.Text = "CheckBox1"
        Me.chkClass14.UseVisualStyleBackColor = True
        '
        'lblRemark15
        '
        Me.lblRemark15.AutoSize = True
        Me.lblRemark15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark15.Location = New System.Drawing.Point(433, 601)
        Me.lblRemark15.Name = "lblRemark15"
        Me.lblRemark15.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark15.TabIndex = 598
        Me.lblRemark15.Text = "Klassen zusammenlegen"
        '
        'txtRelation15
        '
        Me.txtRelation15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation15.Location = New System.Drawing.Point(364, 597)
        Me.txtRelation15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation15.Name = "txtRelation15"
        Me.txtRelation15.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation15.TabIndex = 597
        Me.txtRelation15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider15
        '
        Me.lblRider15.AutoSize = True
        Me.lblRider15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider15.Location = New System.Drawing.Point(257, 599)
        Me.lblRider15.Name = "lblRider15"
        Me.lblRider15.Size = New System.Drawing.Size(90, 20)
        Me.lblRider15.TabIndex = 596
        Me.lblRider15.Text = "xx (Min:xx)"
        '
        'chkClass15
        '
        Me.chkClass15.AutoSize = True
        Me.chkClass15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass15.Location = New System.Drawing.Point(29, 598)
        Me.chkClass15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass15.Name = "chkClass15"
        Me.chkClass15.Size = New System.Drawing.Size(116, 24)
        Me.chkClass15.TabIndex = 595
        Me.chkClass15.Text = "CheckBox1"
        Me.chkClass15.UseVisualStyleBackColor = True
        '
        'lblRemark16
        '
        Me.lblRemark16.AutoSize = True
        Me.lblRemark16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark16.Location = New System.Drawing.Point(433, 630)
        Me.lblRemark16.Name = "lblRemark16"
        Me.lblRemark16.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark16.TabIndex = 602
        Me.lblRemark16.Text = "Klassen zusammenlegen"
        '
        'txtRelation16
        '
        Me.txtRelation16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation16.Location = New System.Drawing.Point(364, 626)
        Me.txtRelation16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation16.Name = "txtRelation16"
        Me.txtRelation16.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation16.TabIndex = 601
        Me.txtRelation16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider16
        '
        Me.lblRider16.AutoSize = True
        Me.lblRider16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider16.Location = New System.Drawing.Point(257, 629)
        Me.lblRider16.Name = "lblRider16"
        Me.lblRider16.Size = New System.Drawing.Size(90, 20)
        Me.lblRider16.TabIndex = 600
        Me.lblRider16.Text = "xx (Min:xx)"
        '
        'chkClass16
        '
        Me.chkClass16.AutoSize = True
        Me.chkClass16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass16.Location = New System.Drawing.Point(29, 628)
        Me.chkClass16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass16.Name = "chkClass16"
        Me.chkClass16.Size = New System.Drawing.Size(116, 24)
        Me.chkClass16.TabIndex = 599
        Me.chkClass16.Text = "CheckBox1"
        Me.chkClass16.UseVisualStyleBackColor = True
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Location = New System.Drawing.Point(25, 71)
        Me.lblFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(51, 17)
        Me.lblFile.TabIndex = 603
        Me.lblFile.Text = "Label2"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRemark17
        '
        Me.lblRemark17.AutoSize = True
        Me.lblRemark17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark17.Location = New System.Drawing.Point(433, 660)
        Me.lblRemark17.Name = "lblRemark17"
        Me.lblRemark17.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark17.TabIndex = 607
        Me.lblRemark17.Text = "Klassen zusammenlegen"
        '
        'txtRelation17
        '
        Me.txtRelation17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation17.Location = New System.Drawing.Point(364, 656)
        Me.txtRelation17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation17.Name = "txtRelation17"
        Me.txtRelation17.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation17.TabIndex = 606
        Me.txtRelation17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider17
        '
        Me.lblRider17.AutoSize = True
        Me.lblRider17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider17.Location = New System.Drawing.Point(257, 658)
        Me.lblRider17.Name = "lblRider17"
        Me.lblRider17.Size = New System.Drawing.Size(90, 20)
        Me.lblRider17.TabIndex = 605
        Me.lblRider17.Text = "xx (Min:xx)"
        '
        'chkClass17
        '
        Me.chkClass17.AutoSize = True
        Me.chkClass17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass17.Location = New System.Drawing.Point(29, 657)
        Me.chkClass17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass17.Name = "chkClass17"
        Me.chkClass17.Size = New System.Drawing.Size(116, 24)
        Me.chkClass17.TabIndex = 604
        Me.chkClass17.Text = "CheckBox1"
        Me.chkClass17.UseVisualStyleBackColor = True
        '
        'lblRemark18
        '
        Me.lblRemark18.AutoSize = True
        Me.lblRemark18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark18.Location = New System.Drawing.Point(433, 689)
        Me.lblRemark18.Name = "lblRemark18"
        Me.lblRemark18.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark18.TabIndex = 611
        Me.lblRemark18.Text = "Klassen zusammenlegen"
        '
        'txtRelation18
        '
        Me.txtRelation18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation18.Location = New System.Drawing.Point(364, 686)
        Me.txtRelation18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation18.Name = "txtRelation18"
        Me.txtRelation18.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation18.TabIndex = 610
        Me.txtRelation18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider18
        '
        Me.lblRider18.AutoSize = True
        Me.lblRider18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider18.Location = New System.Drawing.Point(257, 688)
        Me.lblRider18.Name = "lblRider18"
        Me.lblRider18.Size = New System.Drawing.Size(90, 20)
        Me.lblRider18.TabIndex = 609
        Me.lblRider18.Text = "xx (Min:xx)"
        '
        'chkClass18
        '
        Me.chkClass18.AutoSize = True
        Me.chkClass18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass18.Location = New System.Drawing.Point(29, 687)
        Me.chkClass18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass18.Name = "chkClass18"
        Me.chkClass18.Size = New System.Drawing.Size(116, 24)
        Me.chkClass18.TabIndex = 608
        Me.chkClass18.Text = "CheckBox1"
        Me.chkClass18.UseVisualStyleBackColor = True
        '
        'lblRemark19
        '
        Me.lblRemark19.AutoSize = True
        Me.lblRemark19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark19.Location = New System.Drawing.Point(433, 719)
        Me.lblRemark19.Name = "lblRemark19"
        Me.lblRemark19.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark19.TabIndex = 615
        Me.lblRemark19.Text = "Klassen zusammenlegen"
        '
        'txtRelation19
        '
        Me.txtRelation19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation19.Location = New System.Drawing.Point(364, 715)
        Me.txtRelation19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation19.Name = "txtRelation19"
        Me.txtRelation19.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation19.TabIndex = 614
        Me.txtRelation19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider19
        '
        Me.lblRider19.AutoSize = True
        Me.lblRider19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider19.Location = New System.Drawing.Point(257, 718)
        Me.lblRider19.Name = "lblRider19"
        Me.lblRider19.Size = New System.Drawing.Size(90, 20)
        Me.lblRider19.TabIndex = 613
        Me.lblRider19.Text = "xx (Min:xx)"
        '
        'chkClass19
        '
        Me.chkClass19.AutoSize = True
        Me.chkClass19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass19.Location = New System.Drawing.Point(29, 716)
        Me.chkClass19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass19.Name = "chkClass19"
        Me.chkClass19.Size = New System.Drawing.Size(116, 24)
        Me.chkClass19.TabIndex = 612
        Me.chkClass19.Text = "CheckBox1"
        Me.chkClass19.UseVisualStyleBackColor = True
        '
        'lblRemark20
        '
        Me.lblRemark20.AutoSize = True
        Me.lblRemark20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark20.Location = New System.Drawing.Point(433, 748)
        Me.lblRemark20.Name = "lblRemark20"
        Me.lblRemark20.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark20.TabIndex = 619
        Me.lblRemark20.Text = "Klassen zusammenlegen"
        '
        'txtRelation20
        '
        Me.txtRelation20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation20.Location = New System.Drawing.Point(364, 745)
        Me.txtRelation20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation20.Name = "txtRelation20"
        Me.txtRelation20.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation20.TabIndex = 618
        Me.txtRelation20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider20
        '
        Me.lblRider20.AutoSize = True
        Me.lblRider20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider20.Location = New System.Drawing.Point(257, 747)
        Me.lblRider20.Name = "lblRider20"
        Me.lblRider20.Size = New System.Drawing.Size(90, 20)
        Me.lblRider20.TabIndex = 617
        Me.lblRider20.Text = "xx (Min:xx)"
        '
        'chkClass20
        '
        Me.chkClass20.AutoSize = True
        Me.chkClass20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass20.Location = New System.Drawing.Point(29, 746)
        Me.chkClass20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass20.Name = "chkClass20"
        Me.chkClass20.Size = New System.Drawing.Size(116, 24)
        Me.chkClass20.TabIndex = 616
        Me.chkClass20.Text = "CheckBox1"
        Me.chkClass20.UseVisualStyleBackColor = True
        '
        'lblRemark21
        '
        Me.lblRemark21.AutoSize = True
        Me.lblRemark21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark21.Location = New System.Drawing.Point(433, 778)
        Me.lblRemark21.Name = "lblRemark21"
        Me.lblRemark21.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark21.TabIndex = 623
        Me.lblRemark21.Text = "Klassen zusammenlegen"
        '
        'txtRelation21
        '
        Me.txtRelation21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation21.Location = New System.Drawing.Point(364, 774)
        Me.txtRelation21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation21.Name = "txtRelation21"
        Me.txtRelation21.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation21.TabIndex = 622
        Me.txtRelation21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider21
        '
        Me.lblRider21.AutoSize = True
        Me.lblRider21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider21.Location = New System.Drawing.Point(257, 777)
        Me.lblRider21.Name = "lblRider21"
        Me.lblRider21.Size = New System.Drawing.Size(90, 20)
        Me.lblRider21.TabIndex = 621
        Me.lblRider21.Text = "xx (Min:xx)"
        '
        'chkClass21
        '
        Me.chkClass21.AutoSize = True
        Me.chkClass21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass21.Location = New System.Drawing.Point(29, 775)
        Me.chkClass21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass21.Name = "chkClass21"
        Me.chkClass21.Size = New System.Drawing.Size(116, 24)
        Me.chkClass21.TabIndex = 620
        Me.chkClass21.Text = "CheckBox1"
        Me.chkClass21.UseVisualStyleBackColor = True
        '
        'lblRemark22
        '
        Me.lblRemark22.AutoSize = True
        Me.lblRemark22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark22.Location = New System.Drawing.Point(433, 807)
        Me.lblRemark22.Name = "lblRemark22"
        Me.lblRemark22.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark22.TabIndex = 627
        Me.lblRemark22.Text = "Klassen zusammenlegen"
        '
        'txtRelation22
        '
        Me.txtRelation22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation22.Location = New System.Drawing.Point(364, 804)
        Me.txtRelation22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation22.Name = "txtRelation22"
        Me.txtRelation22.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation22.TabIndex = 626
        Me.txtRelation22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider22
        '
        Me.lblRider22.AutoSize = True
        Me.lblRider22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider22.Location = New System.Drawing.Point(257, 806)
        Me.lblRider22.Name = "lblRider22"
        Me.lblRider22.Size = New System.Drawing.Size(90, 20)
        Me.lblRider22.TabIndex = 625
        Me.lblRider22.Text = "xx (Min:xx)"
        '
        'chkClass22
        '
        Me.chkClass22.AutoSize = True
        Me.chkClass22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass22.Location = New System.Drawing.Point(29, 805)
        Me.chkClass22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass22.Name = "chkClass22"
        Me.chkClass22.Size = New System.Drawing.Size(116, 24)
        Me.chkClass22.TabIndex = 624
        Me.chkClass22.Text = "CheckBox1"
        Me.chkClass22.UseVisualStyleBackColor = True
        '
        'lblRemark23
        '
        Me.lblRemark23.AutoSize = True
        Me.lblRemark23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark23.Location = New System.Drawing.Point(433, 837)
        Me.lblRemark23.Name = "lblRemark23"
        Me.lblRemark23.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark23.TabIndex = 631
        Me.lblRemark23.Text = "Klassen zusammenlegen"
        '
        'txtRelation23
        '
        Me.txtRelation23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation23.Location = New System.Drawing.Point(364, 833)
        Me.txtRelation23.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation23.Name = "txtRelation23"
        Me.txtRelation23.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation23.TabIndex = 630
        Me.txtRelation23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider23
        '
        Me.lblRider23.AutoSize = True
        Me.lblRider23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider23.Location = New System.Drawing.Point(257, 836)
        Me.lblRider23.Name = "lblRider23"
        Me.lblRider23.Size = New System.Drawing.Size(90, 20)
        Me.lblRider23.TabIndex = 629
        Me.lblRider23.Text = "xx (Min:xx)"
        '
        'chkClass23
        '
        Me.chkClass23.AutoSize = True
        Me.chkClass23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass23.Location = New System.Drawing.Point(29, 834)
        Me.chkClass23.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass23.Name = "chkClass23"
        Me.chkClass23.Size = New System.Drawing.Size(116, 24)
        Me.chkClass23.TabIndex = 628
        Me.chkClass23.Text = "CheckBox1"
        Me.chkClass23.UseVisualStyleBackColor = True
        '
        'lblRemark24
        '
        Me.lblRemark24.AutoSize = True
        Me.lblRemark24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark24.Location = New System.Drawing.Point(433, 866)
        Me.lblRemark24.Name = "lblRemark24"
        Me.lblRemark24.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark24.TabIndex = 635
        Me.lblRemark24.Text = "Klassen zusammenlegen"
        '
        'txtRelation24
        '
        Me.txtRelation24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation24.Location = New System.Drawing.Point(364, 863)
        Me.txtRelation24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation24.Name = "txtRelation24"
        Me.txtRelation24.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation24.TabIndex = 634
        Me.txtRelation24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider24
        '
        Me.lblRider24.AutoSize = True
        Me.lblRider24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider24.Location = New System.Drawing.Point(257, 865)
        Me.lblRider24.Name = "lblRider24"
        Me.lblRider24.Size = New System.Drawing.Size(90, 20)
        Me.lblRider24.TabIndex = 633
        Me.lblRider24.Text = "xx (Min:xx)"
        '
        'chkClass24
        '
        Me.chkClass24.AutoSize = True
        Me.chkClass24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass24.Location = New System.Drawing.Point(29, 864)
        Me.chkClass24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass24.Name = "chkClass24"
        Me.chkClass24.Size = New System.Drawing.Size(116, 24)
        Me.chkClass24.TabIndex = 632
        Me.chkClass24.Text = "CheckBox1"
        Me.chkClass24.UseVisualStyleBackColor = True
        '
        'lblClasses
        '
        Me.lblClasses.AutoSize = True
        Me.lblClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasses.ForeColor = System.Drawing.Color.Blue
        Me.lblClasses.Location = New System.Drawing.Point(55, 159)
        Me.lblClasses.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(69, 20)
        Me.lblClasses.TabIndex = 636
        Me.lblClasses.Text = "Klassen"
        '
        'lblNoOfRiders
        '
        Me.lblNoOfRiders.AutoSize = True
        Me.lblNoOfRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfRiders.ForeColor = System.Drawing.Color.Blue
        Me.lblNoOfRiders.Location = New System.Drawing.Point(257, 159)
        Me.lblNoOfRiders.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoOfRiders.Name = "lblNoOfRiders"
        Me.lblNoOfRiders.Size = New System.Drawing.Size(96, 20)
        Me.lblNoOfRiders.TabIndex = 637
        Me.lblNoOfRiders.Text = "Anz. Fahrer"
        '
        'lblRelation
        '
        Me.lblRelation.AutoSize = True
        Me.lblRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelation.ForeColor = System.Drawing.Color.Blue
        Me.lblRelation.Location = New System.Drawing.Point(360, 159)
        Me.lblRelation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRelation.Name = "lblRelation"
        Me.lblRelation.Size = New System.Drawing.Size(57, 20)
        Me.lblRelation.TabIndex = 638
        Me.lblRelation.Text = "Bezug"
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.Color.Blue
        Me.lblRemark.Location = New System.Drawing.Point(447, 159)
        Me.lblRemark.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(93, 20)
        Me.lblRemark.TabIndex = 639
        Me.lblRemark.Text = "Anmerkung"
        '
        'btnLoadClasses
        '
        Me.btnLoadClasses.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoadClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadClasses.Location = New System.Drawing.Point(28, 101)
        Me.btnLoadClasses.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLoadClasses.Name = "btnLoadClasses"
        Me.btnLoadClasses.Size = New System.Drawing.Size(203, 44)
        Me.btnLoadClasses.TabIndex = 640
        Me.btnLoadClasses.Text = "Klassen neu laden"
        Me.btnLoadClasses.UseVisualStyleBackColor = False
        '
        'btnMixNow
        '
        Me.btnMixNow.BackColor = System.Drawing.Color.Red
        Me.btnMixNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMixNow.Location = New System.Drawing.Point(947, 101)
        Me.btnMixNow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnMixNow.Name = "btnMixNow"
        Me.btnMixNow.Size = New System.Drawing.Size(119, 44)
        Me.btnMixNow.TabIndex = 641
        Me.btnMixNow.Text = "Mischen"
        Me.btnMixNow.UseVisualStyleBackColor = False
        Me.btnMixNow.Visible = False
        '
        'btnGotoRegistration
        '
        Me.btnGotoRegistration.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGotoRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGotoRegistration.Location = New System.Drawing.Point(1135, 21)
        Me.btnGotoRegistration.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnGotoRegistration.Name = "btnGotoRegistration"
        Me.btnGotoRegistration.Size = New System.Drawing.Size(217, 44)
        Me.btnGotoRegistration.TabIndex = 762
        Me.btnGotoRegistration.Text = "=> Registrierung"
        Me.btnGotoRegistration.UseVisualStyleBackColor = False
        '
        'frmSLSTARTLISTMOTOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1668, 902)
        Me.Controls.Add(Me.btnGotoRegistration)
        Me.Controls.Add(Me.btnMixNow)
        Me.Controls.Add(Me.btnLoadClasses)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.lblRelation)
        Me.Controls.Add(Me.lblNoOfRiders)
        Me.Controls.Add(Me.lblClasses)
        Me.Controls.Add(Me.lblRemark24)
        Me.Controls.Add(Me.txtRelation24)
        Me.Controls.Add(Me.lblRider24)
        Me.Controls.Add(Me.chkClass24)
        Me.Controls.Add(Me.lblRemark23)
        Me.Controls.Add(Me.txtRelation23)
        Me.Controls.Add(Me.lblRider23)
        Me.Controls.Add(Me.chkClass23)
        Me.Controls.Add(Me.lblRemark22)
        Me.Controls.Add(Me.txtRelation22)
        Me.Controls.Add(Me.lblRider22)
        Me.Controls.Add(Me.chkClass22)
        Me.Controls.Add(Me.lblRemark21)
        Me.Controls.Add(Me.txtRelation21)
        Me.Controls.Add(Me.lblRider21)
        Me.Controls.Add(Me.chkClass21)
        Me.Controls.Add(Me.lblRemark20)
        Me.Controls.Add(Me.txtRelation20)
        Me.Controls.Add(Me.lblRider20)
        Me.Controls.Add(Me.chkClass20)
        Me.Controls.Add(Me.lblRemark19)
        Me.Controls.Add(Me.txtRelation19)
        Me.Controls.Add(Me.lblRider19)
        Me.Controls.Add(Me.chkClass19)
        Me.Controls.Add(Me.lblRemark18)
        Me.Controls.Add(Me.txtRelation18)
        Me.Controls.Add(Me.lblRider18)
        Me.Controls.Add(Me.chkClass18)
        Me.Controls.Add(Me.lblRemark17)
        Me.Controls.Add(Me.txtRelation17)
        Me.Controls.Add(Me.lblRider17)
        Me.Controls.Add(Me.chkClass17)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lblRemark16)
        Me.Controls.Add(Me.txtRelation16)
        Me.Controls.Add(Me.lblRider16)
        Me.Controls.Add(Me.chkClass16)
        Me.Controls.Add(Me.lblRemark15)
        Me.Controls.Add(Me.txtRelation15)
        Me.Controls.Add(Me.lblRider15)
        Me.Controls.Add(Me.chkClass15)
        Me.Controls.Add(Me.lblRemark14)
        Me.Controls.Add(Me.txtRelation14)
        Me.Controls.Add(Me.lblRider14)
        Me.Controls.Add(Me.chkClass14)
        Me.Controls.Add(Me.lblRemark13)
        Me.Controls.Add(Me.txtRelation13)
        Me.Controls.Add(Me.lblRider13)
        Me.Controls.Add(Me.chkClass13)
        Me.Controls.Add(Me.lblRemark12)
        Me.Controls.Add(Me.txtRelation12)
        Me.Controls.Add(Me.lblRider12)
        Me.Controls.Add(Me.chkClass12)
        Me.Controls.Add(Me.lblRemark11)
        Me.Controls.Add(Me.txtRelation11)
        Me.Controls.Add(Me.lblRider11)
        Me.Controls.Add(Me.chkClass11)
        Me.Controls.Add(Me.lblRemark10)
        Me.Controls.Add(Me.txtRelation10)
        Me.Controls.Add(Me.lblRider10)
        Me.Controls.Add(Me.chkClass10)
        Me.Controls.Add(Me.lblRemark9)
        Me.Controls.Add(Me.txtRelation9)
        Me.Controls.Add(Me.lblRider9)
        Me.Controls.Add(Me.chkClass9)
        Me.Controls.Add(Me.lblRemark8)
        Me.Controls.Add(Me.txtRelation8)
        Me.Controls.Add(Me.lblRider8)
        Me.Controls.Add(Me.chkClass8)
        Me.Controls.Add(Me.lblRemark7)
        Me.Controls.Add(Me.txtRelation7)
        Me.Controls.Add(Me.lblRider7)
        Me.Controls.Add(Me.chkClass7)
        Me.Controls.Add(Me.lblRemark6)
        Me.Controls.Add(Me.txtRelation6)
        Me.Controls.Add(Me.lblRider6)
        Me.Controls.Add(Me.chkClass6)
        Me.Controls.Add(Me.lblRemark5)
        Me.Controls.Add(Me.txtRelation5)
        Me.Controls.Add(Me.lblRider5)
        Me.Controls.Add(Me.chkClass5)
        Me.Controls.Add(Me.lblRemark4)
        Me.Controls.Add(Me.txtRelation4)
        Me.Controls.Add(Me.lblRider4)
        Me.Controls.Add(Me.chkClass4)
        Me.Controls.Add(Me.lblRemark3)
        Me.Controls.Add(Me.txtRelation3)
        Me.Controls.Add(Me.lblRider3)
        Me.Controls.Add(Me.chkClass3)
        Me.Controls.Add(Me.lblRemark2)
        Me.Controls.Add(Me.txtRelation2)
        Me.Controls.Add(Me.lblRider2)
        Me.Controls.Add(Me.chkClass2)
        Me.Controls.Add(Me.lblRemark1)
        Me.Controls.Add(Me.txtRelation1)
        Me.Controls.Add(Me.lblRider1)
        Me.Controls.Add(Me.chkClass1)
        Me.Controls.Add(Me.btnRemixClass)
        Me.Controls.Add(Me.btnRegisterResultsMotos)
        Me.Controls.Add(Me.btnCreateStartlist)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.rtfPreView)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSLSTARTLISTMOTOS"
        Me.Text = "frmSLSTARTLISTMOTOS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
