Partial Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSLSTARTLISTMOTOSMM))
        Me.btnMixNow = New System.Windows.Forms.Button()
        Me.btnLoadClasses = New System.Windows.Forms.Button()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.lblRelation = New System.Windows.Forms.Label()
        Me.lblNoOfRiders = New System.Windows.Forms.Label()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.lblRemark24 = New System.Windows.Forms.Label()
        Me.txtRelation24 = New System.Windows.Forms.TextBox()
        Me.lblRider24 = New System.Windows.Forms.Label()
        Me.chkClass24 = New System.Windows.Forms.CheckBox()
        Me.lblRemark23 = New System.Windows.Forms.Label()
        Me.txtRelation23 = New System.Windows.Forms.TextBox()
        Me.lblRider23 = New System.Windows.Forms.Label()
        Me.chkClass23 = New System.Windows.Forms.CheckBox()
        Me.lblRemark22 = New System.Windows.Forms.Label()
        Me.txtRelation22 = New System.Windows.Forms.TextBox()
        Me.lblRider22 = New System.Windows.Forms.Label()
        Me.chkClass22 = New System.Windows.Forms.CheckBox()
        Me.lblRemark21 = New System.Windows.Forms.Label()
        Me.txtRelation21 = New System.Windows.Forms.TextBox()
        Me.lblRider21 = New System.Windows.Forms.Label()
        Me.chkClass21 = New System.Windows.Forms.CheckBox()
        Me.lblRemark20 = New System.Windows.Forms.Label()
        Me.txtRelation20 = New System.Windows.Forms.TextBox()
        Me.lblRider20 = New System.Windows.Forms.Label()
        Me.chkClass20 = New System.Windows.Forms.CheckBox()
        Me.lblRemark19 = New System.Windows.Forms.Label()
        Me.txtRelation19 = New System.Windows.Forms.TextBox()
        Me.lblRider19 = New System.Windows.Forms.Label()
        Me.chkClass19 = New System.Windows.Forms.CheckBox()
        Me.lblRemark18 = New System.Windows.Forms.Label()
        Me.txtRelation18 = New System.Windows.Forms.TextBox()
        Me.lblRider18 = New System.Windows.Forms.Label()
        Me.chkClass18 = New System.Windows.Forms.CheckBox()
        Me.lblRemark17 = New System.Windows.Forms.Label()
        Me.txtRelation17 = New System.Windows.Forms.TextBox()
        Me.lblRider17 = New System.Windows.Forms.Label()
        Me.chkClass17 = New System.Windows.Forms.CheckBox()
        Me.lblRemark16 = New System.Windows.Forms.Label()
        Me.txtRelation16 = New System.Windows.Forms.TextBox()
        Me.lblRider16 = New System.Windows.Forms.Label()
        Me.chkClass16 = New System.Windows.Forms.CheckBox()
        Me.lblRemark15 = New System.Windows.Forms.Label()
        Me.txtRelation15 = New System.Windows.Forms.TextBox()
        Me.lblRider15 = New System.Windows.Forms.Label()
        Me.chkClass15 = New System.Windows.Forms.CheckBox()
        Me.lblRemark14 = New System.Windows.Forms.Label()
        Me.txtRelation14 = New System.Windows.Forms.TextBox()
        Me.lblRider14 = New System.Windows.Forms.Label()
        Me.chkClass14 = New System.Windows.Forms.CheckBox()
        Me.lblRemark13 = New System.Windows.Forms.Label()
        Me.txtRelation13 = New System.Windows.Forms.TextBox()
        Me.lblRider13 = New System.Windows.Forms.Label()
        Me.chkClass13 = New System.Windows.Forms.CheckBox()
        Me.lblRemark12 = New System.Windows.Forms.Label()
        Me.txtRelation12 = New System.Windows.Forms.TextBox()
        Me.lblRider12 = New System.Windows.Forms.Label()
        Me.chkClass12 = New System.Windows.Forms.CheckBox()
        Me.lblRemark11 = New System.Windows.Forms.Label()
        Me.txtRelation11 = New System.Windows.Forms.TextBox()
        Me.lblRider11 = New System.Windows.Forms.Label()
        Me.chkClass11 = New System.Windows.Forms.CheckBox()
        Me.lblRemark10 = New System.Windows.Forms.Label()
        Me.txtRelation10 = New System.Windows.Forms.TextBox()
        Me.lblRider10 = New System.Windows.Forms.Label()
        Me.chkClass10 = New System.Windows.Forms.CheckBox()
        Me.lblRemark9 = New System.Windows.Forms.Label()
        Me.txtRelation9 = New System.Windows.Forms.TextBox()
        Me.lblRider9 = New System.Windows.Forms.Label()
        Me.chkClass9 = New System.Windows.Forms.CheckBox()
        Me.lblRemark8 = New System.Windows.Forms.Label()
        Me.txtRelation8 = New System.Windows.Forms.TextBox()
        Me.lblRider8 = New System.Windows.Forms.Label()
        Me.chkClass8 = New System.Windows.Forms.CheckBox()
        Me.lblRemark7 = New System.Windows.Forms.Label()
        Me.txtRelation7 = New System.Windows.Forms.TextBox()
        Me.lblRider7 = New System.Windows.Forms.Label()
        Me.chkClass7 = New System.Windows.Forms.CheckBox()
        Me.lblRemark6 = New System.Windows.Forms.Label()
        Me.txtRelation6 = New System.Windows.Forms.TextBox()
        Me.lblRider6 = New System.Windows.Forms.Label()
        Me.chkClass6 = New System.Windows.Forms.CheckBox()
        Me.lblRemark5 = New System.Windows.Forms.Label()
        Me.txtRelation5 = New System.Windows.Forms.TextBox()
        Me.lblRider5 = New System.Windows.Forms.Label()
        Me.chkClass5 = New System.Windows.Forms.CheckBox()
        Me.lblRemark4 = New System.Windows.Forms.Label()
        Me.txtRelation4 = New System.Windows.Forms.TextBox()
        Me.lblRider4 = New System.Windows.Forms.Label()
        Me.chkClass4 = New System.Windows.Forms.CheckBox()
        Me.lblRemark3 = New System.Windows.Forms.Label()
        Me.txtRelation3 = New System.Windows.Forms.TextBox()
        Me.lblRider3 = New System.Windows.Forms.Label()
        Me.chkClass3 = New System.Windows.Forms.CheckBox()
        Me.lblRemark2 = New System.Windows.Forms.Label()
        Me.txtRelation2 = New System.Windows.Forms.TextBox()
        Me.lblRider2 = New System.Windows.Forms.Label()
        Me.chkClass2 = New System.Windows.Forms.CheckBox()
        Me.lblRemark1 = New System.Windows.Forms.Label()
        Me.txtRelation1 = New System.Windows.Forms.TextBox()
        Me.lblRider1 = New System.Windows.Forms.Label()
        Me.chkClass1 = New System.Windows.Forms.CheckBox()
        Me.btnRemixClass = New System.Windows.Forms.Button()
        Me.btnRegisterResultsMotos = New System.Windows.Forms.Button()
        Me.btnCreateStartlist = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnPrintHangOut = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.rtfPreView = New System.Windows.Forms.RichTextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPrintDetail = New System.Windows.Forms.Button()
        Me.chkAllClasses = New System.Windows.Forms.CheckBox()
        Me.btnGotoRegistration = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnMixNow
        '
        Me.btnMixNow.BackColor = System.Drawing.Color.Red
        Me.btnMixNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMixNow.Location = New System.Drawing.Point(952, 106)
        Me.btnMixNow.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMixNow.Name = "btnMixNow"
        Me.btnMixNow.Size = New System.Drawing.Size(119, 44)
        Me.btnMixNow.TabIndex = 756
        Me.btnMixNow.Text = "Mischen"
        Me.btnMixNow.UseVisualStyleBackColor = False
        Me.btnMixNow.Visible = False
        '
        'btnLoadClasses
        '
        Me.btnLoadClasses.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoadClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadClasses.Location = New System.Drawing.Point(33, 106)
        Me.btnLoadClasses.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLoadClasses.Name = "btnLoadClasses"
        Me.btnLoadClasses.Size = New System.Drawing.Size(203, 44)
        Me.btnLoadClasses.TabIndex = 755
        Me.btnLoadClasses.Text = "Klassen neu laden"
        Me.btnLoadClasses.UseVisualStyleBackColor = False
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.Color.Blue
        Me.lblRemark.Location = New System.Drawing.Point(452, 164)
        Me.lblRemark.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(93, 20)
        Me.lblRemark.TabIndex = 754
        Me.lblRemark.Text = "Anmerkung"
        '
        'lblRelation
        '
        Me.lblRelation.AutoSize = True
        Me.lblRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelation.ForeColor = System.Drawing.Color.Blue
        Me.lblRelation.Location = New System.Drawing.Point(365, 164)
        Me.lblRelation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRelation.Name = "lblRelation"
        Me.lblRelation.Size = New System.Drawing.Size(57, 20)
        Me.lblRelation.TabIndex = 753
        Me.lblRelation.Text = "Bezug"
        '
        'lblNoOfRiders
        '
        Me.lblNoOfRiders.AutoSize = True
        Me.lblNoOfRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfRiders.ForeColor = System.Drawing.Color.Blue
        Me.lblNoOfRiders.Location = New System.Drawing.Point(263, 164)
        Me.lblNoOfRiders.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoOfRiders.Name = "lblNoOfRiders"
        Me.lblNoOfRiders.Size = New System.Drawing.Size(96, 20)
        Me.lblNoOfRiders.TabIndex = 752
        Me.lblNoOfRiders.Text = "Anz. Fahrer"
        '
        'lblClasses
        '
        Me.lblClasses.AutoSize = True
        Me.lblClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasses.ForeColor = System.Drawing.Color.Blue
        Me.lblClasses.Location = New System.Drawing.Point(60, 164)
        Me.lblClasses.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(69, 20)
        Me.lblClasses.TabIndex = 751
        Me.lblClasses.Text = "Klassen"
        '
        'lblRemark24
        '
        Me.lblRemark24.AutoSize = True
        Me.lblRemark24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark24.Location = New System.Drawing.Point(439, 871)
        Me.lblRemark24.Name = "lblRemark24"
        Me.lblRemark24.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark24.TabIndex = 750
        Me.lblRemark24.Text = "Klassen zusammenlegen"
        '
        'txtRelation24
        '
        Me.txtRelation24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation24.Location = New System.Drawing.Point(369, 868)
        Me.txtRelation24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation24.Name = "txtRelation24"
        Me.txtRelation24.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation24.TabIndex = 749
        Me.txtRelation24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider24
        '
        Me.lblRider24.AutoSize = True
        Me.lblRider24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider24.Location = New System.Drawing.Point(263, 870)
        Me.lblRider24.Name = "lblRider24"
        Me.lblRider24.Size = New System.Drawing.Size(90, 20)
        Me.lblRider24.TabIndex = 748
        Me.lblRider24.Text = "xx (Min:xx)"
        '
        'chkClass24
        '
        Me.chkClass24.AutoSize = True
        Me.chkClass24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass24.Location = New System.Drawing.Point(35, 869)
        Me.chkClass24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass24.Name = "chkClass24"
        Me.chkClass24.Size = New System.Drawing.Size(116, 24)
        Me.chkClass24.TabIndex = 747
        Me.chkClass24.Text = "CheckBox1"
        Me.chkClass24.UseVisualStyleBackColor = True
        '
        'lblRemark23
        '
        Me.lblRemark23.AutoSize = True
        Me.lblRemark23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark23.Location = New System.Drawing.Point(439, 842)
        Me.lblRemark23.Name = "lblRemark23"
        Me.lblRemark23.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark23.TabIndex = 746
        Me.lblRemark23.Text = "Klassen zusammenlegen"
        '
        'txtRelation23
        '
        Me.txtRelation23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation23.Location = New System.Drawing.Point(369, 838)
        Me.txtRelation23.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation23.Name = "txtRelation23"
        Me.txtRelation23.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation23.TabIndex = 745
        Me.txtRelation23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider23
        '
        Me.lblRider23.AutoSize = True
        Me.lblRider23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider23.Location = New System.Drawing.Point(263, 841)
        Me.lblRider23.Name = "lblRider23"
        Me.lblRider23.Size = New System.Drawing.Size(90, 20)
        Me.lblRider23.TabIndex = 744
        Me.lblRider23.Text = "xx (Min:xx)"
        '
        'chkClass23
        '
        Me.chkClass23.AutoSize = True
        Me.chkClass23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass23.Location = New System.Drawing.Point(35, 839)
        Me.chkClass23.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass23.Name = "chkClass23"
        Me.chkClass23.Size = New System.Drawing.Size(116, 24)
        Me.chkClass23.TabIndex = 743
        Me.chkClass23.Text = "CheckBox1"
        Me.chkClass23.UseVisualStyleBackColor = True
        '
        'lblRemark22
        '
        Me.lblRemark22.AutoSize = True
        Me.lblRemark22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark22.Location = New System.Drawing.Point(439, 812)
        Me.lblRemark22.Name = "lblRemark22"
        Me.lblRemark22.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark22.TabIndex = 742
        Me.lblRemark22.Text = "Klassen zusammenlegen"
        '
        'txtRelation22
        '
        Me.txtRelation22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation22.Location = New System.Drawing.Point(369, 809)
        Me.txtRelation22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation22.Name = "txtRelation22"
        Me.txtRelation22.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation22.TabIndex = 741
        Me.txtRelation22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider22
        '
        Me.lblRider22.AutoSize = True
        Me.lblRider22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider22.Location = New System.Drawing.Point(263, 811)
        Me.lblRider22.Name = "lblRider22"
        Me.lblRider22.Size = New System.Drawing.Size(90, 20)
        Me.lblRider22.TabIndex = 740
        Me.lblRider22.Text = "xx (Min:xx)"
        '
        'chkClass22
        '
        Me.chkClass22.AutoSize = True
        Me.chkClass22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass22.Location = New System.Drawing.Point(35, 810)
        Me.chkClass22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass22.Name = "chkClass22"
        Me.chkClass22.Size = New System.Drawing.Size(116, 24)
        Me.chkClass22.TabIndex = 739
        Me.chkClass22.Text = "CheckBox1"
        Me.chkClass22.UseVisualStyleBackColor = True
        '
        'lblRemark21
        '
        Me.lblRemark21.AutoSize = True
        Me.lblRemark21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark21.Location = New System.Drawing.Point(439, 783)
        Me.lblRemark21.Name = "lblRemark21"
        Me.lblRemark21.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark21.TabIndex = 738
        Me.lblRemark21.Text = "Klassen zusammenlegen"
        '
        'txtRelation21
        '
        Me.txtRelation21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation21.Location = New System.Drawing.Point(369, 779)
        Me.txtRelation21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation21.Name = "txtRelation21"
        Me.txtRelation21.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation21.TabIndex = 737
        Me.txtRelation21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider21
        '
        Me.lblRider21.AutoSize = True
        Me.lblRider21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider21.Location = New System.Drawing.Point(263, 782)
        Me.lblRider21.Name = "lblRider21"
        Me.lblRider21.Size = New System.Drawing.Size(90, 20)
        Me.lblRider21.TabIndex = 736
        Me.lblRider21.Text = "xx (Min:xx)"
        '
        'chkClass21
        '
        Me.chkClass21.AutoSize = True
        Me.chkClass21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass21.Location = New System.Drawing.Point(35, 780)
        Me.chkClass21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass21.Name = "chkClass21"
        Me.chkClass21.Size = New System.Drawing.Size(116, 24)
        Me.chkClass21.TabIndex = 735
        Me.chkClass21.Text = "CheckBox1"
        Me.chkClass21.UseVisualStyleBackColor = True
        '
        'lblRemark20
        '
        Me.lblRemark20.AutoSize = True
        Me.lblRemark20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark20.Location = New System.Drawing.Point(439, 753)
        Me.lblRemark20.Name = "lblRemark20"
        Me.lblRemark20.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark20.TabIndex = 734
        Me.lblRemark20.Text = "Klassen zusammenlegen"
        '
        'txtRelation20
        '
        Me.txtRelation20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation20.Location = New System.Drawing.Point(369, 750)
        Me.txtRelation20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation20.Name = "txtRelation20"
        Me.txtRelation20.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation20.TabIndex = 733
        Me.txtRelation20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider20
        '
        Me.lblRider20.AutoSize = True
        Me.lblRider20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider20.Location = New System.Drawing.Point(263, 752)
        Me.lblRider20.Name = "lblRider20"
        Me.lblRider20.Size = New System.Drawing.Size(90, 20)
        Me.lblRider20.TabIndex = 732
        Me.lblRider20.Text = "xx (Min:xx)"
        '
        'chkClass20
        '
        Me.chkClass20.AutoSize = True
        Me.chkClass20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass20.Location = New System.Drawing.Point(35, 751)
        Me.chkClass20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass20.Name = "chkClass20"
        Me.chkClass20.Size = New System.Drawing.Size(116, 24)
        Me.chkClass20.TabIndex = 731
        Me.chkClass20.Text = "CheckBox1"
        Me.chkClass20.UseVisualStyleBackColor = True
        '
        'lblRemark19
        '
        Me.lblRemark19.AutoSize = True
        Me.lblRemark19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark19.Location = New System.Drawing.Point(439, 724)
        Me.lblRemark19.Name = "lblRemark19"
        Me.lblRemark19.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark19.TabIndex = 730
        Me.lblRemark19.Text = "Klassen zusammenlegen"
        '
        'txtRelation19
        '
        Me.txtRelation19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation19.Location = New System.Drawing.Point(369, 720)
        Me.txtRelation19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation19.Name = "txtRelation19"
        Me.txtRelation19.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation19.TabIndex = 729
        Me.txtRelation19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider19
        '
        Me.lblRider19.AutoSize = True
        Me.lblRider19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider19.Location = New System.Drawing.Point(263, 722)
        Me.lblRider19.Name = "lblRider19"
        Me.lblRider19.Size = New System.Drawing.Size(90, 20)
        Me.lblRider19.TabIndex = 728
        Me.lblRider19.Text = "xx (Min:xx)"
        '
        'chkClass19
        '
        Me.chkClass19.AutoSize = True
        Me.chkClass19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass19.Location = New System.Drawing.Point(35, 721)
        Me.chkClass19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass19.Name = "chkClass19"
        Me.chkClass19.Size = New System.Drawing.Size(116, 24)
        Me.chkClass19.TabIndex = 727
        Me.chkClass19.Text = "CheckBox1"
        Me.chkClass19.UseVisualStyleBackColor = True
        '
        'lblRemark18
        '
        Me.lblRemark18.AutoSize = True
        Me.lblRemark18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark18.Location = New System.Drawing.Point(439, 694)
        Me.lblRemark18.Name = "lblRemark18"
        Me.lblRemark18.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark18.TabIndex = 726
        Me.lblRemark18.Text = "Klassen zusammenlegen"
        '
        'txtRelation18
        '
        Me.txtRelation18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation18.Location = New System.Drawing.Point(369, 690)
        Me.txtRelation18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation18.Name = "txtRelation18"
        Me.txtRelation18.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation18.TabIndex = 725
        Me.txtRelation18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider18
        '
        Me.lblRider18.AutoSize = True
        Me.lblRider18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider18.Location = New System.Drawing.Point(263, 693)
        Me.lblRider18.Name = "lblRider18"
        Me.lblRider18.Size = New System.Drawing.Size(90, 20)
        Me.lblRider18.TabIndex = 724
        Me.lblRider18.Text = "xx (Min:xx)"
        '
        'chkClass18
        '
        Me.chkClass18.AutoSize = True
        Me.chkClass18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass18.Location = New System.Drawing.Point(35, 692)
        Me.chkClass18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass18.Name = "chkClass18"
        Me.chkClass18.Size = New System.Drawing.Size(116, 24)
        Me.chkClass18.TabIndex = 723
        Me.chkClass18.Text = "CheckBox1"
        Me.chkClass18.UseVisualStyleBackColor = True
        '
        'lblRemark17
        '
        Me.lblRemark17.AutoSize = True
        Me.lblRemark17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark17.Location = New System.Drawing.Point(439, 665)
        Me.lblRemark17.Name = "lblRemark17"
        Me.lblRemark17.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark17.TabIndex = 722
        Me.lblRemark17.Text = "Klassen zusammenlegen"
        '
        'txtRelation17
        '
        Me.txtRelation17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation17.Location = New System.Drawing.Point(369, 661)
        Me.txtRelation17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation17.Name = "txtRelation17"
        Me.txtRelation17.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation17.TabIndex = 721
        Me.txtRelation17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider17
        '
        Me.lblRider17.AutoSize = True
        Me.lblRider17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider17.Location = New System.Drawing.Point(263, 663)
        Me.lblRider17.Name = "lblRider17"
        Me.lblRider17.Size = New System.Drawing.Size(90, 20)
        Me.lblRider17.TabIndex = 720
        Me.lblRider17.Text = "xx (Min:xx)"
        '
        'chkClass17
        '
        Me.chkClass17.AutoSize = True
        Me.chkClass17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass17.Location = New System.Drawing.Point(35, 662)
        Me.chkClass17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass17.Name = "chkClass17"
        Me.chkClass17.Size = New System.Drawing.Size(116, 24)
        Me.chkClass17.TabIndex = 719
        Me.chkClass17.Text = "CheckBox1"
        Me.chkClass17.UseVisualStyleBackColor = True
        '
        'lblRemark16
        '
        Me.lblRemark16.AutoSize = True
        Me.lblRemark16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark16.Location = New System.Drawing.Point(439, 635)
        Me.lblRemark16.Name = "lblRemark16"
        Me.lblRemark16.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark16.TabIndex = 717
        Me.lblRemark16.Text = "Klassen zusammenlegen"
        '
        'txtRelation16
        '
        Me.txtRelation16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation16.Location = New System.Drawing.Point(369, 631)
        Me.txtRelation16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation16.Name = "txtRelation16"
        Me.txtRelation16.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation16.TabIndex = 716
        Me.txtRelation16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider16
        '
        Me.lblRider16.AutoSize = True
        Me.lblRider16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider16.Location = New System.Drawing.Point(263, 634)
        Me.lblRider16.Name = "lblRider16"
        Me.lblRider16.Size = New System.Drawing.Size(90, 20)
        Me.lblRider16.TabIndex = 715
        Me.lblRider16.Text = "xx (Min:xx)"
        '
        'chkClass16
        '
        Me.chkClass16.AutoSize = True
        Me.chkClass16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass16.Location = New System.Drawing.Point(35, 633)
        Me.chkClass16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass16.Name = "chkClass16"
        Me.chkClass16.Size = New System.Drawing.Size(116, 24)
        Me.chkClass16.TabIndex = 714
        Me.chkClass16.Text = "CheckBox1"
        Me.chkClass16.UseVisualStyleBackColor = True
        '
        'lblRemark15
        '
        Me.lblRemark15.AutoSize = True
        Me.lblRemark15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark15.Location = New System.Drawing.Point(439, 606)
        Me.lblRemark15.Name = "lblRemark15"
        Me.lblRemark15.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark15.TabIndex = 713
        Me.lblRemark15.Text = "Klassen zusammenlegen"
        '
        'txtRelation15
        '
        Me.txtRelation15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation15.Location = New System.Drawing.Point(369, 602)
        Me.txtRelation15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation15.Name = "txtRelation15"
        Me.txtRelation15.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation15.TabIndex = 712
        Me.txtRelation15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider15
        '
        Me.lblRider15.AutoSize = True
        Me.lblRider15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider15.Location = New System.Drawing.Point(263, 604)
        Me.lblRider15.Name = "lblRider15"
        Me.lblRider15.Size = New System.Drawing.Size(90, 20)
        Me.lblRider15.TabIndex = 711
        Me.lblRider15.Text = "xx (Min:xx)"
        '
        'chkClass15
        '
        Me.chkClass15.AutoSize = True
        Me.chkClass15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass15.Location = New System.Drawing.Point(35, 603)
        Me.chkClass15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass15.Name = "chkClass15"
        Me.chkClass15.Size = New System.Drawing.Size(116, 24)
        Me.chkClass15.TabIndex = 710
        Me.chkClass15.Text = "CheckBox1"
        Me.chkClass15.UseVisualStyleBackColor = True
        '
        'lblRemark14
        '
        Me.lblRemark14.AutoSize = True
        Me.lblRemark14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark14.Location = New System.Drawing.Point(439, 576)
        Me.lblRemark14.Name = "lblRemark14"
        Me.lblRemark14.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark14.TabIndex = 709
        Me.lblRemark14.Text = "Klassen zusammenlegen"
        '
        'txtRelation14
        '
        Me.txtRelation14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation14.Location = New System.Drawing.Point(369, 572)
        Me.txtRelation14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation14.Name = "txtRelation14"
        Me.txtRelation14.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation14.TabIndex = 708
        Me.txtRelation14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider14
        '
        Me.lblRider14.AutoSize = True
        Me.lblRider14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider14.Location = New System.Drawing.Point(263, 575)
        Me.lblRider14.Name = "lblRider14"
        Me.lblRider14.Size = New System.Drawing.Size(90, 20)
        Me.lblRider14.TabIndex = 707
        Me.lblRider14.Text = "xx (Min:xx)"
        '
        'chkClass14
        '
        Me.chkClass14.AutoSize = True
        Me.chkClass14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass14.Location = New System.Drawing.Point(35, 574)
        Me.chkClass14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass14.Name = "chkClass14"
        Me.chkClass14.Size = New System.Drawing.Size(116, 24)
        Me.chkClass14.TabIndex = 706
        Me.chkClass14.Text = "CheckBox1"
        Me.chkClass14.UseVisualStyleBackColor = True
        '
        'lblRemark13
        '
        Me.lblRemark13.AutoSize = True
        Me.lblRemark13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark13.Location = New System.Drawing.Point(439, 546)
        Me.lblRemark13.Name = "lblRemark13"
        Me.lblRemark13.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark13.TabIndex = 705
        Me.lblRemark13.Text = "Klassen zusammenlegen"
        '
        'txtRelation13
        '
        Me.txtRelation13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation13.Location = New System.Drawing.Point(369, 543)
        Me.txtRelation13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation13.Name = "txtRelation13"
        Me.txtRelation13.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation13.TabIndex = 704
        Me.txtRelation13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider13
        '
        Me.lblRider13.AutoSize = True
        Me.lblRider13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider13.Location = New System.Drawing.Point(263, 545)
        Me.lblRider13.Name = "lblRider13"
        Me.lblRider13.Size = New System.Drawing.Size(90, 20)
        Me.lblRider13.TabIndex = 703
        Me.lblRider13.Text = "xx (Min:xx)"
        '
        'chkClass13
        '
        Me.chkClass13.AutoSize = True
        Me.chkClass13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass13.Location = New System.Drawing.Point(35, 544)
        Me.chkClass13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass13.Name = "chkClass13"
        Me.chkClass13.Size = New System.Drawing.Size(116, 24)
        Me.chkClass13.TabIndex = 702
        Me.chkClass13.Text = "CheckBox1"
        Me.chkClass13.UseVisualStyleBackColor = True
        '
        'lblRemark12
        '
        Me.lblRemark12.AutoSize = True
        Me.lblRemark12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark12.Location = New System.Drawing.Point(439, 517)
        Me.lblRemark12.Name = "lblRemark12"
        Me.lblRemark12.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark12.TabIndex = 701
        Me.lblRemark12.Text = "Klassen zusammenlegen"
        '
        'txtRelation12
        '
        Me.txtRelation12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation12.Location = New System.Drawing.Point(369, 513)
        Me.txtRelation12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation12.Name = "txtRelation12"
        Me.txtRelation12.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation12.TabIndex = 700
        Me.txtRelation12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider12
        '
        Me.lblRider12.AutoSize = True
        Me.lblRider12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider12.Location = New System.Drawing.Point(263, 516)
        Me.lblRider12.Name = "lblRider12"
        Me.lblRider12.Size = New System.Drawing.Size(90, 20)
        Me.lblRider12.TabIndex = 699
        Me.lblRider12.Text = "xx (Min:xx)"
        '
        'chkClass12
        '
        Me.chkClass12.AutoSize = True
        Me.chkClass12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass12.Location = New System.Drawing.Point(35, 514)
        Me.chkClass12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass12.Name = "chkClass12"
        Me.chkClass12.Size = New System.Drawing.Size(116, 24)
        Me.chkClass12.TabIndex = 698
        Me.chkClass12.Text = "CheckBox1"
        Me.chkClass12.UseVisualStyleBackColor = True
        '
        'lblRemark11
        '
        Me.lblRemark11.AutoSize = True
        Me.lblRemark11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark11.Location = New System.Drawing.Point(439, 487)
        Me.lblRemark11.Name = "lblRemark11"
        Me.lblRemark11.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark11.TabIndex = 697
        Me.lblRemark11.Text = "Klassen zusammenlegen"
        '
        'txtRelation11
        '
        Me.txtRelation11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation11.Location = New System.Drawing.Point(369, 484)
        Me.txtRelation11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation11.Name = "txtRelation11"
        Me.txtRelation11.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation11.TabIndex = 696
        Me.txtRelation11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider11
        '
        Me.lblRider11.AutoSize = True
        Me.lblRider11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider11.Location = New System.Drawing.Point(263, 486)
        Me.lblRider11.Name = "lblRider11"
        Me.lblRider11.Size = New System.Drawing.Size(90, 20)
        Me.lblRider11.TabIndex = 695
        Me.lblRider11.Text = "xx (Min:xx)"
        '
        'chkClass11
        '
        Me.chkClass11.AutoSize = True
        Me.chkClass11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass11.Location = New System.Drawing.Point(35, 485)
        Me.chkClass11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass11.Name = "chkClass11"
        Me.chkClass11.Size = New System.Drawing.Size(116, 24)
        Me.chkClass11.TabIndex = 694
        Me.chkClass11.Text = "CheckBox1"
        Me.chkClass11.UseVisualStyleBackColor = True
        '
        'lblRemark10
        '
        Me.lblRemark10.AutoSize = True
        Me.lblRemark10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark10.Location = New System.Drawing.Point(439, 458)
        Me.lblRemark10.Name = "lblRemark10"
        Me.lblRemark10.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark10.TabIndex = 693
        Me.lblRemark10.Text = "Klassen zusammenlegen"
        '
        'txtRelation10
        '
        Me.txtRelation10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation10.Location = New System.Drawing.Point(369, 454)
        Me.txtRelation10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation10.Name = "txtRelation10"
        Me.txtRelation10.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation10.TabIndex = 692
        Me.txtRelation10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider10
        '
        Me.lblRider10.AutoSize = True
        Me.lblRider10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider10.Location = New System.Drawing.Point(263, 457)
        Me.lblRider10.Name = "lblRider10"
        Me.lblRider10.Size = New System.Drawing.Size(90, 20)
        Me.lblRider10.TabIndex = 691
        Me.lblRider10.Text = "xx (Min:xx)"
        '
        'chkClass10
        '
        Me.chkClass10.AutoSize = True
        Me.chkClass10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass10.Location = New System.Drawing.Point(35, 455)
        Me.chkClass10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass10.Name = "chkClass10"
        Me.chkClass10.Size = New System.Drawing.Size(116, 24)
        Me.chkClass10.TabIndex = 690
        Me.chkClass10.Text = "CheckBox1"
        Me.chkClass10.UseVisualStyleBackColor = True
        '
        'lblRemark9
        '
        Me.lblRemark9.AutoSize = True
        Me.lblRemark9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark9.Location = New System.Drawing.Point(439, 428)
        Me.lblRemark9.Name = "lblRemark9"
        Me.lblRemark9.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark9.TabIndex = 689
        Me.lblRemark9.Text = "Klassen zusammenlegen"
        '
        'txtRelation9
        '
        Me.txtRelation9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation9.Location = New System.Drawing.Point(369, 425)
        Me.txtRelation9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation9.Name = "txtRelation9"
        Me.txtRelation9.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation9.TabIndex = 688
        Me.txtRelation9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider9
        '
        Me.lblRider9.AutoSize = True
        Me.lblRider9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider9.Location = New System.Drawing.Point(263, 427)
        Me.lblRider9.Name = "lblRider9"
        Me.lblRider9.Size = New System.Drawing.Size(90, 20)
        Me.lblRider9.TabIndex = 687
        Me.lblRider9.Text = "xx (Min:xx)"
        '
        'chkClass9
        '
        Me.chkClass9.AutoSize = True
        Me.chkClass9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass9.Location = New System.Drawing.Point(35, 426)
        Me.chkClass9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass9.Name = "chkClass9"
        Me.chkClass9.Size = New System.Drawing.Size(116, 24)
        Me.chkClass9.TabIndex = 686
        Me.chkClass9.Text = "CheckBox1"
        Me.chkClass9.UseVisualStyleBackColor = True
        '
        'lblRemark8
        '
        Me.lblRemark8.AutoSize = True
        Me.lblRemark8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark8.Location = New System.Drawing.Point(439, 399)
        Me.lblRemark8.Name = "lblRemark8"
        Me.lblRemark8.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark8.TabIndex = 685
        Me.lblRemark8.Text = "Klassen zusammenlegen"
        '
        'txtRelation8
        '
        Me.txtRelation8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation8.Location = New System.Drawing.Point(369, 395)
        Me.txtRelation8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation8.Name = "txtRelation8"
        Me.txtRelation8.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation8.TabIndex = 684
        Me.txtRelation8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider8
        '
        Me.lblRider8.AutoSize = True
        Me.lblRider8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider8.Location = New System.Drawing.Point(263, 398)
        Me.lblRider8.Name = "lblRider8"
        Me.lblRider8.Size = New System.Drawing.Size(90, 20)
        Me.lblRider8.TabIndex = 683
        Me.lblRider8.Text = "xx (Min:xx)"
        '
        'chkClass8
        '
        Me.chkClass8.AutoSize = True
        Me.chkClass8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass8.Location = New System.Drawing.Point(35, 396)
        Me.chkClass8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass8.Name = "chkClass8"
        Me.chkClass8.Size = New System.Drawing.Size(116, 24)
        Me.chkClass8.TabIndex = 682
        Me.chkClass8.Text = "CheckBox1"
        Me.chkClass8.UseVisualStyleBackColor = True
        '
        'lblRemark7
        '
        Me.lblRemark7.AutoSize = True
        Me.lblRemark7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark7.Location = New System.Drawing.Point(439, 369)
        Me.lblRemark7.Name = "lblRemark7"
        Me.lblRemark7.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark7.TabIndex = 681
        Me.lblRemark7.Text = "Klassen zusammenlegen"
        '
        'txtRelation7
        '
        Me.txtRelation7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation7.Location = New System.Drawing.Point(369, 366)
        Me.txtRelation7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation7.Name = "txtRelation7"
        Me.txtRelation7.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation7.TabIndex = 680
        Me.txtRelation7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider7
        '
        Me.lblRider7.AutoSize = True
        Me.lblRider7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider7.Location = New System.Drawing.Point(263, 368)
        Me.lblRider7.Name = "lblRider7"
        Me.lblRider7.Size = New System.Drawing.Size(90, 20)
        Me.lblRider7.TabIndex = 679
        Me.lblRider7.Text = "xx (Min:xx)"
        '
        'chkClass7
        '
        Me.chkClass7.AutoSize = True
        Me.chkClass7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass7.Location = New System.Drawing.Point(35, 367)
        Me.chkClass7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass7.Name = "chkClass7"
        Me.chkClass7.Size = New System.Drawing.Size(116, 24)
        Me.chkClass7.TabIndex = 678
        Me.chkClass7.Text = "CheckBox1"
        Me.chkClass7.UseVisualStyleBackColor = True
        '
        'lblRemark6
        '
        Me.lblRemark6.AutoSize = True
        Me.lblRemark6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark6.Location = New System.Drawing.Point(439, 340)
        Me.lblRemark6.Name = "lblRemark6"
        Me.lblRemark6.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark6.TabIndex = 677
        Me.lblRemark6.Text = "Klassen zusammenlegen"
        '
        'txtRelation6
        '
        Me.txtRelation6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation6.Location = New System.Drawing.Point(369, 336)
        Me.txtRelation6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation6.Name = "txtRelation6"
        Me.txtRelation6.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation6.TabIndex = 676
        Me.txtRelation6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider6
        '
        Me.lblRider6.AutoSize = True
        Me.lblRider6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider6.Location = New System.Drawing.Point(263, 338)
        Me.lblRider6.Name = "lblRider6"
        Me.lblRider6.Size = New System.Drawing.Size(90, 20)
        Me.lblRider6.TabIndex = 675
        Me.lblRider6.Text = "xx (Min:xx)"
        '
        'chkClass6
        '
        Me.chkClass6.AutoSize = True
        Me.chkClass6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass6.Location = New System.Drawing.Point(35, 337)
        Me.chkClass6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass6.Name = "chkClass6"
        Me.chkClass6.Size = New System.Drawing.Size(116, 24)
        Me.chkClass6.TabIndex = 674
        Me.chkClass6.Text = "CheckBox1"
        Me.chkClass6.UseVisualStyleBackColor = True
        '
        'lblRemark5
        '
        Me.lblRemark5.AutoSize = True
        Me.lblRemark5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark5.Location = New System.Drawing.Point(439, 310)
        Me.lblRemark5.Name = "lblRemark5"
        Me.lblRemark5.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark5.TabIndex = 673
        Me.lblRemark5.Text = "Klassen zusammenlegen"
        '
        'txtRelation5
        '
        Me.txtRelation5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation5.Location = New System.Drawing.Point(369, 306)
        Me.txtRelation5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation5.Name = "txtRelation5"
        Me.txtRelation5.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation5.TabIndex = 672
        Me.txtRelation5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider5
        '
        Me.lblRider5.AutoSize = True
        Me.lblRider5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider5.Location = New System.Drawing.Point(263, 309)
        Me.lblRider5.Name = "lblRider5"
        Me.lblRider5.Size = New System.Drawing.Size(90, 20)
        Me.lblRider5.TabIndex = 671
        Me.lblRider5.Text = "xx (Min:xx)"
        '
        'chkClass5
        '
        Me.chkClass5.AutoSize = True
        Me.chkClass5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass5.Location = New System.Drawing.Point(35, 308)
        Me.chkClass5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass5.Name = "chkClass5"
        Me.chkClass5.Size = New System.Drawing.Size(116, 24)
        Me.chkClass5.TabIndex = 670
        Me.chkClass5.Text = "CheckBox1"
        Me.chkClass5.UseVisualStyleBackColor = True
        '
        'lblRemark4
        '
        Me.lblRemark4.AutoSize = True
        Me.lblRemark4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark4.Location = New System.Drawing.Point(439, 281)
        Me.lblRemark4.Name = "lblRemark4"
        Me.lblRemark4.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark4.TabIndex = 669
        Me.lblRemark4.Text = "Klassen zusammenlegen"
        '
        'txtRelation4
        '
        Me.txtRelation4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation4.Location = New System.Drawing.Point(369, 277)
        Me.txtRelation4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation4.Name = "txtRelation4"
        Me.txtRelation4.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation4.TabIndex = 668
        Me.txtRelation4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider4
        '
        Me.lblRider4.AutoSize = True
        Me.lblRider4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider4.Location = New System.Drawing.Point(263, 279)
        Me.lblRider4.Name = "lblRider4"
        Me.lblRider4.Size = New System.Drawing.Size(90, 20)
        Me.lblRider4.TabIndex = 667
        Me.lblRider4.Text = "xx (Min:xx)"
        '
        'chkClass4
        '
        Me.chkClass4.AutoSize = True
        Me.chkClass4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass4.Location = New System.Drawing.Point(35, 278)
        Me.chkClass4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass4.Name = "chkClass4"
        Me.chkClass4.Size = New System.Drawing.Size(116, 24)
        Me.chkClass4.TabIndex = 666
        Me.chkClass4.Text = "CheckBox1"
        Me.chkClass4.UseVisualStyleBackColor = True
        '
        'lblRemark3
        '
        Me.lblRemark3.AutoSize = True
        Me.lblRemark3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark3.Location = New System.Drawing.Point(439, 251)
        Me.lblRemark3.Name = "lblRemark3"
        Me.lblRemark3.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark3.TabIndex = 665
        Me.lblRemark3.Text = "Klassen zusammenlegen"
        '
        'txtRelation3
        '
        Me.txtRelation3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation3.Location = New System.Drawing.Point(369, 247)
        Me.txtRelation3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation3.Name = "txtRelation3"
        Me.txtRelation3.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation3.TabIndex = 664
        Me.txtRelation3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider3
        '
        Me.lblRider3.AutoSize = True
        Me.lblRider3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider3.Location = New System.Drawing.Point(263, 250)
        Me.lblRider3.Name = "lblRider3"
        Me.lblRider3.Size = New System.Drawing.Size(90, 20)
        Me.lblRider3.TabIndex = 663
        Me.lblRider3.Text = "xx (Min:xx)"
        '
        'chkClass3
        '
        Me.chkClass3.AutoSize = True
        Me.chkClass3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass3.Location = New System.Drawing.Point(35, 249)
        Me.chkClass3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass3.Name = "chkClass3"
        Me.chkClass3.Size = New System.Drawing.Size(116, 24)
        Me.chkClass3.TabIndex = 662
        Me.chkClass3.Text = "CheckBox1"
        Me.chkClass3.UseVisualStyleBackColor = True
        '
        'lblRemark2
        '
        Me.lblRemark2.AutoSize = True
        Me.lblRemark2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark2.Location = New System.Drawing.Point(439, 222)
        Me.lblRemark2.Name = "lblRemark2"
        Me.lblRemark2.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark2.TabIndex = 661
        Me.lblRemark2.Text = "Klassen zusammenlegen"
        '
        'txtRelation2
        '
        Me.txtRelation2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation2.Location = New System.Drawing.Point(369, 218)
        Me.txtRelation2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation2.Name = "txtRelation2"
        Me.txtRelation2.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation2.TabIndex = 660
        Me.txtRelation2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider2
        '
        Me.lblRider2.AutoSize = True
        Me.lblRider2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider2.Location = New System.Drawing.Point(263, 220)
        Me.lblRider2.Name = "lblRider2"
        Me.lblRider2.Size = New System.Drawing.Size(90, 20)
        Me.lblRider2.TabIndex = 659
        Me.lblRider2.Text = "xx (Min:xx)"
        '
        'chkClass2
        '
        Me.chkClass2.AutoSize = True
        Me.chkClass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass2.Location = New System.Drawing.Point(35, 219)
        Me.chkClass2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass2.Name = "chkClass2"
        Me.chkClass2.Size = New System.Drawing.Size(116, 24)
        Me.chkClass2.TabIndex = 658
        Me.chkClass2.Text = "CheckBox1"
        Me.chkClass2.UseVisualStyleBackColor = True
        '
        'lblRemark1
        '
        Me.lblRemark1.AutoSize = True
        Me.lblRemark1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark1.Location = New System.Drawing.Point(439, 192)
        Me.lblRemark1.Name = "lblRemark1"
        Me.lblRemark1.Size = New System.Drawing.Size(165, 17)
        Me.lblRemark1.TabIndex = 657
        Me.lblRemark1.Text = "Klassen zusammenlegen"
        '
        'txtRelation1
        '
        Me.txtRelation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelation1.Location = New System.Drawing.Point(369, 188)
        Me.txtRelation1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRelation1.Name = "txtRelation1"
        Me.txtRelation1.Size = New System.Drawing.Size(51, 27)
        Me.txtRelation1.TabIndex = 656
        Me.txtRelation1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRider1
        '
        Me.lblRider1.AutoSize = True
        Me.lblRider1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider1.Location = New System.Drawing.Point(263, 191)
        Me.lblRider1.Name = "lblRider1"
        Me.lblRider1.Size = New System.Drawing.Size(90, 20)
        Me.lblRider1.TabIndex = 655
        Me.lblRider1.Text = "xx (Min:xx)"
        '
        'chkClass1
        '
        Me.chkClass1.AutoSize = True
        Me.chkClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClass1.Location = New System.Drawing.Point(35, 190)
        Me.chkClass1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkClass1.Name = "chkClass1"
        Me.chkClass1.Size = New System.Drawing.Size(116, 24)
        Me.chkClass1.TabIndex = 654
        Me.chkClass1.Text = "CheckBox1"
        Me.chkClass1.UseVisualStyleBackColor = True
        '
        'btnRemixClass
        '
        Me.btnRemixClass.BackColor = System.Drawing.Color.Red
        Me.btnRemixClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemixClass.Location = New System.Drawing.Point(721, 106)
        Me.btnRemixClass.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRemixClass.Name = "btnRemixClass"
        Me.btnRemixClass.Size = New System.Drawing.Size(211, 44)
        Me.btnRemixClass.TabIndex = 653
        Me.btnRemixClass.Text = "Klasse neu mischen"
        Me.btnRemixClass.UseVisualStyleBackColor = False
        Me.btnRemixClass.Visible = False
        '
        'btnRegisterResultsMotos
        '
        Me.btnRegisterResultsMotos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRegisterResultsMotos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegisterResultsMotos.Location = New System.Drawing.Point(1171, 106)
        Me.btnRegisterResultsMotos.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRegisterResultsMotos.Name = "btnRegisterResultsMotos"
        Me.btnRegisterResultsMotos.Size = New System.Drawing.Size(405, 44)
        Me.btnRegisterResultsMotos.TabIndex = 652
        Me.btnRegisterResultsMotos.Text = "==> Zielerfassung Vorläufe/Motos"
        Me.btnRegisterResultsMotos.UseVisualStyleBackColor = False
        '
        'btnCreateStartlist
        '
        Me.btnCreateStartlist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCreateStartlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateStartlist.Location = New System.Drawing.Point(267, 106)
        Me.btnCreateStartlist.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCreateStartlist.Name = "btnCreateStartlist"
        Me.btnCreateStartlist.Size = New System.Drawing.Size(339, 44)
        Me.btnCreateStartlist.TabIndex = 651
        Me.btnCreateStartlist.Text = "Startlisten erstellen"
        Me.btnCreateStartlist.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Yellow
        Me.lblTitle.Location = New System.Drawing.Point(27, 26)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(441, 44)
        Me.lblTitle.TabIndex = 650
        Me.lblTitle.Text = "STARTLISTEN MOTOS"
        '
        'btnPrintHangOut
        '
        Me.btnPrintHangOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintHangOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintHangOut.Location = New System.Drawing.Point(721, 26)
        Me.btnPrintHangOut.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrintHangOut.Name = "btnPrintHangOut"
        Me.btnPrintHangOut.Size = New System.Drawing.Size(195, 44)
        Me.btnPrintHangOut.TabIndex = 647
        Me.btnPrintHangOut.Text = "Drucken Aushang"
        Me.btnPrintHangOut.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1411, 26)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 44)
        Me.btnExit.TabIndex = 649
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'rtfPreView
        '
        Me.rtfPreView.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfPreView.Location = New System.Drawing.Point(625, 171)
        Me.rtfPreView.Margin = New System.Windows.Forms.Padding(4)
        Me.rtfPreView.Name = "rtfPreView"
        Me.rtfPreView.Size = New System.Drawing.Size(404, 381)
        Me.rtfPreView.TabIndex = 646
        Me.rtfPreView.Text = ""
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(833, 501)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(300, 184)
        Me.ListView1.TabIndex = 645
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(936, 76)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 644
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(831, 76)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(83, 21)
        Me.rbtQuer.TabIndex = 643
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(723, 76)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(84, 21)
        Me.rbtHoch.TabIndex = 642
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(521, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 46)
        Me.Label1.TabIndex = 757
        Me.Label1.Text = "MIXED"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(513, 49)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 46)
        Me.Label2.TabIndex = 758
        Me.Label2.Text = "MOTOS"
        '
        'btnPrintDetail
        '
        Me.btnPrintDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintDetail.Location = New System.Drawing.Point(936, 26)
        Me.btnPrintDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrintDetail.Name = "btnPrintDetail"
        Me.btnPrintDetail.Size = New System.Drawing.Size(199, 44)
        Me.btnPrintDetail.TabIndex = 759
        Me.btnPrintDetail.Text = "Drucken Details"
        Me.btnPrintDetail.UseVisualStyleBackColor = False
        '
        'chkAllClasses
        '
        Me.chkAllClasses.AutoSize = True
        Me.chkAllClasses.Location = New System.Drawing.Point(35, 164)
        Me.chkAllClasses.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAllClasses.Name = "chkAllClasses"
        Me.chkAllClasses.Size = New System.Drawing.Size(18, 17)
        Me.chkAllClasses.TabIndex = 760
        Me.chkAllClasses.UseVisualStyleBackColor = True
        '
        'btnGotoRegistration
        '
        Me.btnGotoRegistration.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGotoRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGotoRegistration.Location = New System.Drawing.Point(1171, 26)
        Me.btnGotoRegistration.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGotoRegistration.Name = "btnGotoRegistration"
        Me.btnGotoRegistration.Size = New System.Drawing.Size(217, 44)
        Me.btnGotoRegistration.TabIndex = 761
        Me.btnGotoRegistration.Text = "=> Registrierung"
        Me.btnGotoRegistration.UseVisualStyleBackColor = False
        '
        'frmSLSTARTLISTMOTOSMM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1556, 902)
        Me.Controls.Add(Me.btnGotoRegistration)
        Me.Controls.Add(Me.chkAllClasses)
        Me.Controls.Add(Me.btnPrintDetail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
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
        Me.Controls.Add(Me.btnPrintHangOut)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.rtfPreView)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSLSTARTLISTMOTOSMM"
        Me.Text = "frmSLSTARTLISTMOTOSMM"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
