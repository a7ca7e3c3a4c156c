<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRACECERTIFICATES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRACECERTIFICATES))
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.chkAlign = New System.Windows.Forms.CheckBox
        Me.rbtQuer = New System.Windows.Forms.RadioButton
        Me.rbtHoch = New System.Windows.Forms.RadioButton
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrintSingle = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox0 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboNameFontSize = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNameTop = New System.Windows.Forms.TextBox
        Me.txtNameCenter = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtClassCenter = New System.Windows.Forms.TextBox
        Me.txtClassTop = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboClassFontSize = New System.Windows.Forms.ComboBox
        Me.cboClassFont = New System.Windows.Forms.ComboBox
        Me.txtClass = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPlaceCenter = New System.Windows.Forms.TextBox
        Me.txtPlaceTop = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboPlaceFontSize = New System.Windows.Forms.ComboBox
        Me.cboPlaceFont = New System.Windows.Forms.ComboBox
        Me.txtPlace = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtInfo1Center = New System.Windows.Forms.TextBox
        Me.txtInfo1Top = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboInfo1FontSize = New System.Windows.Forms.ComboBox
        Me.cboInfo1Font = New System.Windows.Forms.ComboBox
        Me.txtInfo1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtInfo2Center = New System.Windows.Forms.TextBox
        Me.txtInfo2Top = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboInfo2FontSize = New System.Windows.Forms.ComboBox
        Me.cboInfo2Font = New System.Windows.Forms.ComboBox
        Me.txtInfo2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboNameFont = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrintPatch = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPrintFrom = New System.Windows.Forms.TextBox
        Me.txtPrintTo = New System.Windows.Forms.TextBox
        Me.chkWithPoint = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(510, 251)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(143, 132)
        Me.ListView1.TabIndex = 394
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(415, 55)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(118, 17)
        Me.chkAlign.TabIndex = 393
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(344, 55)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(64, 17)
        Me.rbtQuer.TabIndex = 392
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(272, 55)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(67, 17)
        Me.rbtHoch.TabIndex = 391
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(532, 11)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(124, 36)
        Me.btnExit.TabIndex = 390
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnPrintSingle
        '
        Me.btnPrintSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintSingle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintSingle.Location = New System.Drawing.Point(270, 86)
        Me.btnPrintSingle.Name = "btnPrintSingle"
        Me.btnPrintSingle.Size = New System.Drawing.Size(124, 36)
        Me.btnPrintSingle.TabIndex = 389
        Me.btnPrintSingle.Text = "Einzeldruck"
        Me.btnPrintSingle.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.Lime
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(-508, 12)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(124, 36)
        Me.btnNew.TabIndex = 388
        Me.btnNew.Text = "Neu"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Blue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(12, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 33)
        Me.Label7.TabIndex = 813
        Me.Label7.Text = "Urkunden Druck"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 814
        Me.Label1.Text = "Klasse"
        '
        'CheckBox0
        '
        Me.CheckBox0.AutoSize = True
        Me.CheckBox0.Location = New System.Drawing.Point(18, 105)
        Me.CheckBox0.Name = "CheckBox0"
        Me.CheckBox0.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox0.TabIndex = 1
        Me.CheckBox0.Text = "Alle Klassen"
        Me.CheckBox0.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(18, 128)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox1.TabIndex = 816
        Me.CheckBox1.Text = "?"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(18, 151)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox2.TabIndex = 817
        Me.CheckBox2.Text = "?"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(18, 174)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox3.TabIndex = 818
        Me.CheckBox3.Text = "?"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(18, 197)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox4.TabIndex = 819
        Me.CheckBox4.Text = "?"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(18, 220)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox5.TabIndex = 820
        Me.CheckBox5.Text = "?"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(18, 243)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox6.TabIndex = 821
        Me.CheckBox6.Text = "?"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(18, 266)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox7.TabIndex = 822
        Me.CheckBox7.Text = "?"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(18, 289)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox8.TabIndex = 823
        Me.CheckBox8.Text = "?"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(18, 312)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox9.TabIndex = 824
        Me.CheckBox9.Text = "?"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(18, 335)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox10.TabIndex = 825
        Me.CheckBox10.Text = "?"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(18, 358)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox11.TabIndex = 826
        Me.CheckBox11.Text = "?"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(18, 381)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox12.TabIndex = 827
        Me.CheckBox12.Text = "?"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(18, 404)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox13.TabIndex = 828
        Me.CheckBox13.Text = "?"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(18, 427)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox14.TabIndex = 829
        Me.CheckBox14.Text = "?"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(18, 450)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox15.TabIndex = 830
        Me.CheckBox15.Text = "?"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(18, 473)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox16.TabIndex = 831
        Me.CheckBox16.Text = "?"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(18, 496)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox17.TabIndex = 832
        Me.CheckBox17.Text = "?"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(18, 519)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox18.TabIndex = 833
        Me.CheckBox18.Text = "?"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(18, 542)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox19.TabIndex = 834
        Me.CheckBox19.Text = "?"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(18, 565)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox20.TabIndex = 835
        Me.CheckBox20.Text = "?"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(18, 588)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox21.TabIndex = 836
        Me.CheckBox21.Text = "?"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(18, 611)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox22.TabIndex = 837
        Me.CheckBox22.Text = "?"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(18, 634)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox23.TabIndex = 838
        Me.CheckBox23.Text = "?"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(18, 657)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox24.TabIndex = 839
        Me.CheckBox24.Text = "?"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(207, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 840
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(210, 236)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(443, 20)
        Me.txtName.TabIndex = 3
        '
        'cboNameFontSize
        '
        Me.cboNameFontSize.FormattingEnabled = True
        Me.cboNameFontSize.Location = New System.Drawing.Point(344, 262)
        Me.cboNameFontSize.Name = "cboNameFontSize"
        Me.cboNameFontSize.Size = New System.Drawing.Size(50, 21)
        Me.cboNameFontSize.TabIndex = 843
        Me.cboNameFontSize.Text = "33"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(400, 266)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 844
        Me.Label3.Text = "Center/Top:"
        '
        'txtNameTop
        '
        Me.txtNameTop.Location = New System.Drawing.Point(470, 261)
        Me.txtNameTop.Name = "txtNameTop"
        Me.txtNameTop.Size = New System.Drawing.Size(56, 20)
        Me.txtNameTop.TabIndex = 845
        '
        'txtNameCenter
        '
        Me.txtNameCenter.Location = New System.Drawing.Point(532, 261)
        Me.txtNameCenter.Name = "txtNameCenter"
        Me.txtNameCenter.Size = New System.Drawing.Size(56, 20)
        Me.txtNameCenter.TabIndex = 846
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(594, 265)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 847
        Me.Label4.Text = "mm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(594, 337)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 855
        Me.Label5.Text = "mm"
        '
        'txtClassCenter
        '
        Me.txtClassCenter.Location = New System.Drawing.Point(532, 333)
        Me.txtClassCenter.Name = "txtClassCenter"
        Me.txtClassCenter.Size = New System.Drawing.Size(56, 20)
        Me.txtClassCenter.TabIndex = 854
        '
        'txtClassTop
        '
        Me.txtClassTop.Location = New System.Drawing.Point(470, 333)
        Me.txtClassTop.Name = "txtClassTop"
        Me.txtClassTop.Size = New System.Drawing.Size(56, 20)
        Me.txtClassTop.TabIndex = 853
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(400, 338)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 852
        Me.Label6.Text = "Center/Top:"
        '
        'cboClassFontSize
        '
        Me.cboClassFontSize.FormattingEnabled = True
        Me.cboClassFontSize.Location = New System.Drawing.Point(344, 334)
        Me.cboClassFontSize.Name = "cboClassFontSize"
        Me.cboClassFontSize.Size = New System.Drawing.Size(50, 21)
        Me.cboClassFontSize.TabIndex = 851
        Me.cboClassFontSize.Text = "32"
        '
        'cboClassFont
        '
        Me.cboClassFont.FormattingEnabled = True
        Me.cboClassFont.Location = New System.Drawing.Point(210, 335)
        Me.cboClassFont.Name = "cboClassFont"
        Me.cboClassFont.Size = New System.Drawing.Size(129, 21)
        Me.cboClassFont.TabIndex = 850
        Me.cboClassFont.Text = "Arial"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(210, 308)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(443, 20)
        Me.txtClass.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(207, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 848
        Me.Label8.Text = "Klasse"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(594, 416)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 863
        Me.Label9.Text = "mm"
        '
        'txtPlaceCenter
        '
        Me.txtPlaceCenter.Location = New System.Drawing.Point(532, 412)
        Me.txtPlaceCenter.Name = "txtPlaceCenter"
        Me.txtPlaceCenter.Size = New System.Drawing.Size(56, 20)
        Me.txtPlaceCenter.TabIndex = 862
        '
        'txtPlaceTop
        '
        Me.txtPlaceTop.Location = New System.Drawing.Point(470, 412)
        Me.txtPlaceTop.Name = "txtPlaceTop"
        Me.txtPlaceTop.Size = New System.Drawing.Size(56, 20)
        Me.txtPlaceTop.TabIndex = 861
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(400, 417)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 860
        Me.Label10.Text = "Center/Top:"
        '
        'cboPlaceFontSize
        '
        Me.cboPlaceFontSize.FormattingEnabled = True
        Me.cboPlaceFontSize.Location = New System.Drawing.Point(344, 413)
        Me.cboPlaceFontSize.Name = "cboPlaceFontSize"
        Me.cboPlaceFontSize.Size = New System.Drawing.Size(50, 21)
        Me.cboPlaceFontSize.TabIndex = 859
        Me.cboPlaceFontSize.Text = "72"
        '
        'cboPlaceFont
        '
        Me.cboPlaceFont.FormattingEnabled = True
        Me.cboPlaceFont.Location = New System.Drawing.Point(210, 414)
        Me.cboPlaceFont.Name = "cboPlaceFont"
        Me.cboPlaceFont.Size = New System.Drawing.Size(129, 21)
        Me.cboPlaceFont.TabIndex = 858
        Me.cboPlaceFont.Text = "Arial"
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(210, 387)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(129, 20)
        Me.txtPlace.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(207, 370)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 856
        Me.Label11.Text = "Platz"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(594, 494)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 871
        Me.Label12.Text = "mm"
        '
        'txtInfo1Center
        '
        Me.txtInfo1Center.Location = New System.Drawing.Point(532, 490)
        Me.txtInfo1Center.Name = "txtInfo1Center"
        Me.txtInfo1Center.Size = New System.Drawing.Size(56, 20)
        Me.txtInfo1Center.TabIndex = 870
        '
        'txtInfo1Top
        '
        Me.txtInfo1Top.Location = New System.Drawing.Point(470, 490)
        Me.txtInfo1Top.Name = "txtInfo1Top"
        Me.txtInfo1Top.Size = New System.Drawing.Size(56, 20)
        Me.txtInfo1Top.TabIndex = 869
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(400, 495)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 868
        Me.Label13.Text = "Center/Top:"
        '
        'cboInfo1FontSize
        '
        Me.cboInfo1FontSize.FormattingEnabled = True
        Me.cboInfo1FontSize.Location = New System.Drawing.Point(344, 491)
        Me.cboInfo1FontSize.Name = "cboInfo1FontSize"
        Me.cboInfo1FontSize.Size = New System.Drawing.Size(50, 21)
        Me.cboInfo1FontSize.TabIndex = 867
        Me.cboInfo1FontSize.Text = "32"
        '
        'cboInfo1Font
        '
        Me.cboInfo1Font.FormattingEnabled = True
        Me.cboInfo1Font.Location = New System.Drawing.Point(210, 492)
        Me.cboInfo1Font.Name = "cboInfo1Font"
        Me.cboInfo1Font.Size = New System.Drawing.Size(129, 21)
        Me.cboInfo1Font.TabIndex = 866
        Me.cboInfo1Font.Text = "Arial"
        '
        'txtInfo1
        '
        Me.txtInfo1.Location = New System.Drawing.Point(210, 465)
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.Size = New System.Drawing.Size(443, 20)
        Me.txtInfo1.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(207, 448)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 864
        Me.Label14.Text = "Info 1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(594, 567)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 879
        Me.Label15.Text = "mm"
        '
        'txtInfo2Center
        '
        Me.txtInfo2Center.Location = New System.Drawing.Point(532, 563)
        Me.txtInfo2Center.Name = "txtInfo2Center"
        Me.txtInfo2Center.Size = New System.Drawing.Size(56, 20)
        Me.txtInfo2Center.TabIndex = 878
        '
        'txtInfo2Top
        '
        Me.txtInfo2Top.Location = New System.Drawing.Point(470, 563)
        Me.txtInfo2Top.Name = "txtInfo2Top"
        Me.txtInfo2Top.Size = New System.Drawing.Size(56, 20)
        Me.txtInfo2Top.TabIndex = 877
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(400, 568)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 876
        Me.Label16.Text = "Center/Top:"
        '
        'cboInfo2FontSize
        '
        Me.cboInfo2FontSize.FormattingEnabled = True
        Me.cboInfo2FontSize.Location = New System.Drawing.Point(344, 564)
        Me.cboInfo2FontSize.Name = "cboInfo2FontSize"
        Me.cboInfo2FontSize.Size = New System.Drawing.Size(50, 21)
        Me.cboInfo2FontSize.TabIndex = 875
        Me.cboInfo2FontSize.Text = "24"
        '
        'cboInfo2Font
        '
        Me.cboInfo2Font.FormattingEnabled = True
        Me.cboInfo2Font.Location = New System.Drawing.Point(210, 565)
        Me.cboInfo2Font.Name = "cboInfo2Font"
        Me.cboInfo2Font.Size = New System.Drawing.Size(129, 21)
        Me.cboInfo2Font.TabIndex = 874
        Me.cboInfo2Font.Text = "Arial"
        '
        'txtInfo2
        '
        Me.txtInfo2.Location = New System.Drawing.Point(210, 538)
        Me.txtInfo2.Name = "txtInfo2"
        Me.txtInfo2.Size = New System.Drawing.Size(443, 20)
        Me.txtInfo2.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(207, 521)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 872
        Me.Label17.Text = "Info 2"
        '
        'cboNameFont
        '
        Me.cboNameFont.FormattingEnabled = True
        Me.cboNameFont.Location = New System.Drawing.Point(210, 262)
        Me.cboNameFont.Name = "cboNameFont"
        Me.cboNameFont.Size = New System.Drawing.Size(128, 21)
        Me.cboNameFont.TabIndex = 880
        Me.cboNameFont.Text = "Arial"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(272, 11)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(124, 36)
        Me.btnSave.TabIndex = 881
        Me.btnSave.Text = "Sichern"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnPrintPatch
        '
        Me.btnPrintPatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPatch.Location = New System.Drawing.Point(415, 86)
        Me.btnPrintPatch.Name = "btnPrintPatch"
        Me.btnPrintPatch.Size = New System.Drawing.Size(146, 36)
        Me.btnPrintPatch.TabIndex = 882
        Me.btnPrintPatch.Text = "Batch drucken"
        Me.btnPrintPatch.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(415, 131)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 883
        Me.Label18.Text = "von Platz"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(506, 132)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 884
        Me.Label19.Text = "bis"
        '
        'txtPrintFrom
        '
        Me.txtPrintFrom.Location = New System.Drawing.Point(470, 129)
        Me.txtPrintFrom.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPrintFrom.Name = "txtPrintFrom"
        Me.txtPrintFrom.Size = New System.Drawing.Size(30, 20)
        Me.txtPrintFrom.TabIndex = 9
        Me.txtPrintFrom.Text = "1"
        Me.txtPrintFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrintTo
        '
        Me.txtPrintTo.Location = New System.Drawing.Point(532, 129)
        Me.txtPrintTo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPrintTo.Name = "txtPrintTo"
        Me.txtPrintTo.Size = New System.Drawing.Size(30, 20)
        Me.txtPrintTo.TabIndex = 10
        Me.txtPrintTo.Text = "99"
        Me.txtPrintTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkWithPoint
        '
        Me.chkWithPoint.AutoSize = True
        Me.chkWithPoint.Location = New System.Drawing.Point(210, 188)
        Me.chkWithPoint.Name = "chkWithPoint"
        Me.chkWithPoint.Size = New System.Drawing.Size(177, 17)
        Me.chkWithPoint.TabIndex = 2
        Me.chkWithPoint.Text = "Platzierung mit ""Punkt"" drucken"
        Me.chkWithPoint.UseVisualStyleBackColor = True
        '
        'frmRACECERTIFICATES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 685)
        Me.Controls.Add(Me.chkWithPoint)
        Me.Controls.Add(Me.txtPrintTo)
        Me.Controls.Add(Me.txtPrintFrom)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.btnPrintPatch)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboNameFont)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtInfo2Center)
        Me.Controls.Add(Me.txtInfo2Top)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboInfo2FontSize)
        Me.Controls.Add(Me.cboInfo2Font)
        Me.Controls.Add(Me.txtInfo2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtInfo1Center)
        Me.Controls.Add(Me.txtInfo1Top)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboInfo1FontSize)
        Me.Controls.Add(Me.cboInfo1Font)
        Me.Controls.Add(Me.txtInfo1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPlaceCenter)
        Me.Controls.Add(Me.txtPlaceTop)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboPlaceFontSize)
        Me.Controls.Add(Me.cboPlaceFont)
        Me.Controls.Add(Me.txtPlace)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtClassCenter)
        Me.Controls.Add(Me.txtClassTop)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboClassFontSize)
        Me.Controls.Add(Me.cboClassFont)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNameCenter)
        Me.Controls.Add(Me.txtNameTop)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboNameFontSize)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBox24)
        Me.Controls.Add(Me.CheckBox23)
        Me.Controls.Add(Me.CheckBox22)
        Me.Controls.Add(Me.CheckBox21)
        Me.Controls.Add(Me.CheckBox20)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.CheckBox18)
        Me.Controls.Add(Me.CheckBox17)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrintSingle)
        Me.Controls.Add(Me.btnNew)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRACECERTIFICATES"
        Me.Text = "frmRACECERTIFICATES"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrintSingle As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboNameFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNameTop As System.Windows.Forms.TextBox
    Friend WithEvents txtNameCenter As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtClassCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtClassTop As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboClassFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboClassFont As System.Windows.Forms.ComboBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPlaceCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtPlaceTop As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPlaceFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboPlaceFont As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtInfo1Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo1Top As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboInfo1FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo1Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtInfo2Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo2Top As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboInfo2FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo2Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboNameFont As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPrintPatch As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPrintFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtPrintTo As System.Windows.Forms.TextBox
    Friend WithEvents chkWithPoint As System.Windows.Forms.CheckBox
End Class
