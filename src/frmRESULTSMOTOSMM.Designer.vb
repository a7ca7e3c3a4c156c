Partial Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.prgBarText = New System.Windows.Forms.Label()
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.lblBarcodeInfo = New System.Windows.Forms.Label()
        Me.grpManFinish = New System.Windows.Forms.GroupBox()
        Me.lblMove1 = New System.Windows.Forms.Label()
        Me.lblMove2 = New System.Windows.Forms.Label()
        Me.lblMove3 = New System.Windows.Forms.Label()
        Me.lblMove4 = New System.Windows.Forms.Label()
        Me.lblMove5 = New System.Windows.Forms.Label()
        Me.lblMove6 = New System.Windows.Forms.Label()
        Me.lblMove7 = New System.Windows.Forms.Label()
        Me.lblMove8 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtMan1 = New System.Windows.Forms.TextBox()
        Me.txtMan2 = New System.Windows.Forms.TextBox()
        Me.txtMan3 = New System.Windows.Forms.TextBox()
        Me.txtMan4 = New System.Windows.Forms.TextBox()
        Me.txtMan5 = New System.Windows.Forms.TextBox()
        Me.txtMan6 = New System.Windows.Forms.TextBox()
        Me.txtMan7 = New System.Windows.Forms.TextBox()
        Me.txtMan8 = New System.Windows.Forms.TextBox()
        Me.lblMRemark1 = New System.Windows.Forms.Label()
        Me.lblMRemark2 = New System.Windows.Forms.Label()
        Me.lblMRemark3 = New System.Windows.Forms.Label()
        Me.lblMRemark4 = New System.Windows.Forms.Label()
        Me.lblMRemark5 = New System.Windows.Forms.Label()
        Me.lblMRemark6 = New System.Windows.Forms.Label()
        Me.lblMRemark7 = New System.Windows.Forms.Label()
        Me.lblMRemark8 = New System.Windows.Forms.Label()
        Me.btnManOK = New System.Windows.Forms.Button()
        Me.btnDNS = New System.Windows.Forms.Button()
        Me.btnDNF = New System.Windows.Forms.Button()
        Me.btnDSQ = New System.Windows.Forms.Button()
        Me.btnCR = New System.Windows.Forms.Button()
        Me.btnREL = New System.Windows.Forms.Button()
        Me.btnREV = New System.Windows.Forms.Button()
        Me.btnX = New System.Windows.Forms.Button()
        Me.lblIndex = New System.Windows.Forms.Label()
        Me.btnMoto1 = New System.Windows.Forms.Button()
        Me.btnMoto2 = New System.Windows.Forms.Button()
        Me.btnMoto3 = New System.Windows.Forms.Button()
        Me.btnGotoStartlistsF4 = New System.Windows.Forms.Button()
        Me.cboSelection = New System.Windows.Forms.ComboBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.btnPrintMotoStartlists = New System.Windows.Forms.Button()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.lblRider = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.lblRider1 = New System.Windows.Forms.Label()
        Me.lblRider2 = New System.Windows.Forms.Label()
        Me.lblRider3 = New System.Windows.Forms.Label()
        Me.lblRider4 = New System.Windows.Forms.Label()
        Me.lblRider5 = New System.Windows.Forms.Label()
        Me.lblRider6 = New System.Windows.Forms.Label()
        Me.lblRider7 = New System.Windows.Forms.Label()
        Me.lblRider8 = New System.Windows.Forms.Label()
        Me.lblMoto1_1 = New System.Windows.Forms.Label()
        Me.lblMoto1_2 = New System.Windows.Forms.Label()
        Me.lblMoto1_3 = New System.Windows.Forms.Label()
        Me.lblMoto1_4 = New System.Windows.Forms.Label()
        Me.lblMoto1_5 = New System.Windows.Forms.Label()
        Me.lblMoto1_6 = New System.Windows.Forms.Label()
        Me.lblMoto1_7 = New System.Windows.Forms.Label()
        Me.lblMoto1_8 = New System.Windows.Forms.Label()
        Me.lblMoto2_1 = New System.Windows.Forms.Label()
        Me.lblMoto2_2 = New System.Windows.Forms.Label()
        Me.lblMoto2_3 = New System.Windows.Forms.Label()
        Me.lblMoto2_4 = New System.Windows.Forms.Label()
        Me.lblMoto2_5 = New System.Windows.Forms.Label()
        Me.lblMoto2_6 = New System.Windows.Forms.Label()
        Me.lblMoto2_7 = New System.Windows.Forms.Label()
        Me.lblMoto2_8 = New System.Windows.Forms.Label()
        Me.lblMoto3_1 = New System.Windows.Forms.Label()
        Me.lblMoto3_2 = New System.Windows.Forms.Label()
        Me.lblMoto3_3 = New System.Windows.Forms.Label()
        Me.lblMoto3_4 = New System.Windows.Forms.Label()
        Me.lblMoto3_5 = New System.Windows.Forms.Label()
        Me.lblMoto3_6 = New System.Windows.Forms.Label()
        Me.lblMoto3_7 = New System.Windows.Forms.Label()
        Me.lblMoto3_8 = New System.Windows.Forms.Label()
        Me.lblPoints1 = New System.Windows.Forms.Label()
        Me.lblPoints2 = New System.Windows.Forms.Label()
        Me.lblPoints3 = New System.Windows.Forms.Label()
        Me.lblPoints4 = New System.Windows.Forms.Label()
        Me.lblPoints5 = New System.Windows.Forms.Label()
        Me.lblPoints6 = New System.Windows.Forms.Label()
        Me.lblPoints7 = New System.Windows.Forms.Label()
        Me.lblPoints8 = New System.Windows.Forms.Label()
        Me.lblRanking1 = New System.Windows.Forms.Label()
        Me.lblRanking2 = New System.Windows.Forms.Label()
        Me.lblRanking3 = New System.Windows.Forms.Label()
        Me.lblRanking4 = New System.Windows.Forms.Label()
        Me.lblRanking5 = New System.Windows.Forms.Label()
        Me.lblRanking6 = New System.Windows.Forms.Label()
        Me.lblRanking7 = New System.Windows.Forms.Label()
        Me.lblRanking8 = New System.Windows.Forms.Label()
        Me.lblRemark1 = New System.Windows.Forms.Label()
        Me.lblRemark2 = New System.Windows.Forms.Label()
        Me.lblRemark3 = New System.Windows.Forms.Label()
        Me.lblRemark4 = New System.Windows.Forms.Label()
        Me.lblRemark5 = New System.Windows.Forms.Label()
        Me.lblremark6 = New System.Windows.Forms.Label()
        Me.lblRemark7 = New System.Windows.Forms.Label()
        Me.lblRemark8 = New System.Windows.Forms.Label()
        Me.rtfPrint = New System.Windows.Forms.RichTextBox()
        Me.rtfDebug = New System.Windows.Forms.RichTextBox()
        Me.lblMousePos = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.grpManFinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'prgBarText
        '
        Me.prgBarText.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.prgBarText.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBarText.ForeColor = System.Drawing.Color.Yellow
        Me.prgBarText.Location = New System.Drawing.Point(204, 260)
        Me.prgBarText.Name = "prgBarText"
        Me.prgBarText.Size = New System.Drawing.Size(600, 33)
        Me.prgBarText.TabIndex = 20
        Me.prgBarText.Text = "Please wait - calculation in process !"
        Me.prgBarText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.prgBarText.Visible = False
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(204, 295)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(600, 40)
        Me.prgBar.TabIndex = 13
        Me.prgBar.Visible = False
        '
        'lblBarcodeInfo
        '
        Me.lblBarcodeInfo.BackColor = System.Drawing.Color.Yellow
        Me.lblBarcodeInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBarcodeInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarcodeInfo.ForeColor = System.Drawing.Color.Red
        Me.lblBarcodeInfo.Location = New System.Drawing.Point(620, 338)
        Me.lblBarcodeInfo.Name = "lblBarcodeInfo"
        Me.lblBarcodeInfo.Size = New System.Drawing.Size(380, 44)
        Me.lblBarcodeInfo.TabIndex = 21
        Me.lblBarcodeInfo.Text = "Barcode Scanner BEREIT"
        Me.lblBarcodeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBarcodeInfo.Visible = False
        '
        'grpManFinish
        '
        Me.grpManFinish.Controls.Add(Me.lblMove1)
        Me.grpManFinish.Controls.Add(Me.lblMove2)
        Me.grpManFinish.Controls.Add(Me.lblMove3)
        Me.grpManFinish.Controls.Add(Me.lblMove4)
        Me.grpManFinish.Controls.Add(Me.lblMove5)
        Me.grpManFinish.Controls.Add(Me.lblMove6)
        Me.grpManFinish.Controls.Add(Me.lblMove7)
        Me.grpManFinish.Controls.Add(Me.lblMove8)
        Me.grpManFinish.Controls.Add(Me.Label49)
        Me.grpManFinish.Controls.Add(Me.Label50)
        Me.grpManFinish.Controls.Add(Me.Label51)
        Me.grpManFinish.Controls.Add(Me.Label52)
        Me.grpManFinish.Controls.Add(Me.Label53)
        Me.grpManFinish.Controls.Add(Me.Label54)
        Me.grpManFinish.Controls.Add(Me.Label55)
        Me.grpManFinish.Controls.Add(Me.Label56)
        Me.grpManFinish.Controls.Add(Me.txtMan1)
        Me.grpManFinish.Controls.Add(Me.txtMan2)
        Me.grpManFinish.Controls.Add(Me.txtMan3)
        Me.grpManFinish.Controls.Add(Me.txtMan4)
        Me.grpManFinish.Controls.Add(Me.txtMan5)
        Me.grpManFinish.Controls.Add(Me.txtMan6)
        Me.grpManFinish.Controls.Add(Me.txtMan7)
        Me.grpManFinish.Controls.Add(Me.txtMan8)
        Me.grpManFinish.Controls.Add(Me.lblMRemark1)
        Me.grpManFinish.Controls.Add(Me.lblMRemark2)
        Me.grpManFinish.Controls.Add(Me.lblMRemark3)
        Me.grpManFinish.Controls.Add(Me.lblMRemark4)
        Me.grpManFinish.Controls.Add(Me.lblMRemark5)
        Me.grpManFinish.Controls.Add(Me.lblMRemark6)
        Me.grpManFinish.Controls.Add(Me.lblMRemark7)
        Me.grpManFinish.Controls.Add(Me.lblMRemark8)
        Me.grpManFinish.Controls.Add(Me.btnManOK)
        Me.grpManFinish.Controls.Add(Me.btnDNS)
        Me.grpManFinish.Controls.Add(Me.btnDNF)
        Me.grpManFinish.Controls.Add(Me.btnDSQ)
        Me.grpManFinish.Controls.Add(Me.btnCR)
        Me.grpManFinish.Controls.Add(Me.btnREL)
        Me.grpManFinish.Controls.Add(Me.btnREV)
        Me.grpManFinish.Controls.Add(Me.btnX)
        Me.grpManFinish.Controls.Add(Me.lblIndex)
        Me.grpManFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpManFinish.Location = New System.Drawing.Point(8, 330)
        Me.grpManFinish.Name = "grpManFinish"
        Me.grpManFinish.Size = New System.Drawing.Size(600, 362)
        Me.grpManFinish.TabIndex = 1
        Me.grpManFinish.TabStop = False
        Me.grpManFinish.Text = " Zielerfassung MANUELL "
        '
        'lblMove1
        '
        Me.lblMove1.BackColor = System.Drawing.Color.Orange
        Me.lblMove1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove1.Location = New System.Drawing.Point(16, 24)
        Me.lblMove1.Name = "lblMove1"
        Me.lblMove1.Size = New System.Drawing.Size(90, 30)
        Me.lblMove1.TabIndex = 16
        Me.lblMove1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove2
        '
        Me.lblMove2.BackColor = System.Drawing.Color.Orange
        Me.lblMove2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove2.Location = New System.Drawing.Point(16, 64)
        Me.lblMove2.Name = "lblMove2"
        Me.lblMove2.Size = New System.Drawing.Size(90, 30)
        Me.lblMove2.TabIndex = 17
        Me.lblMove2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove3
        '
        Me.lblMove3.BackColor = System.Drawing.Color.Orange
        Me.lblMove3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove3.Location = New System.Drawing.Point(16, 104)
        Me.lblMove3.Name = "lblMove3"
        Me.lblMove3.Size = New System.Drawing.Size(90, 30)
        Me.lblMove3.TabIndex = 18
        Me.lblMove3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove4
        '
        Me.lblMove4.BackColor = System.Drawing.Color.Orange
        Me.lblMove4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove4.Location = New System.Drawing.Point(16, 144)
        Me.lblMove4.Name = "lblMove4"
        Me.lblMove4.Size = New System.Drawing.Size(90, 30)
        Me.lblMove4.TabIndex = 19
        Me.lblMove4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove5
        '
        Me.lblMove5.BackColor = System.Drawing.Color.Orange
        Me.lblMove5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove5.Location = New System.Drawing.Point(16, 184)
        Me.lblMove5.Name = "lblMove5"
        Me.lblMove5.Size = New System.Drawing.Size(90, 30)
        Me.lblMove5.TabIndex = 20
        Me.lblMove5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove6
        '
        Me.lblMove6.BackColor = System.Drawing.Color.Orange
        Me.lblMove6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove6.Location = New System.Drawing.Point(16, 224)
        Me.lblMove6.Name = "lblMove6"
        Me.lblMove6.Size = New System.Drawing.Size(90, 30)
        Me.lblMove6.TabIndex = 21
        Me.lblMove6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove7
        '
        Me.lblMove7.BackColor = System.Drawing.Color.Orange
        Me.lblMove7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove7.Location = New System.Drawing.Point(16, 264)
        Me.lblMove7.Name = "lblMove7"
        Me.lblMove7.Size = New System.Drawing.Size(90, 30)
        Me.lblMove7.TabIndex = 22
        Me.lblMove7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMove8
        '
        Me.lblMove8.BackColor = System.Drawing.Color.Orange
        Me.lblMove8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMove8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMove8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove8.Location = New System.Drawing.Point(16, 304)
        Me.lblMove8.Name = "lblMove8"
        Me.lblMove8.Size = New System.Drawing.Size(90, 30)
        Me.lblMove8.TabIndex = 23
        Me.lblMove8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(124, 27)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(36, 24)
        Me.Label49.TabIndex = 24
        Me.Label49.Text = "1."
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(124, 67)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(36, 24)
        Me.Label50.TabIndex = 25
        Me.Label50.Text = "2."
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(124, 107)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(36, 24)
        Me.Label51.TabIndex = 26
        Me.Label51.Text = "3."
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(124, 147)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(36, 24)
        Me.Label52.TabIndex = 27
        Me.Label52.Text = "4."
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(124, 187)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(36, 24)
        Me.Label53.TabIndex = 28
        Me.Label53.Text = "5."
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(124, 227)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(36, 24)
        Me.Label54.TabIndex = 29
        Me.Label54.Text = "6."
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(124, 267)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(36, 24)
        Me.Label55.TabIndex = 30
        Me.Label55.Text = "7."
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(124, 307)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(36, 24)
        Me.Label56.TabIndex = 31
        Me.Label56.Text = "8."
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMan1
        '
        Me.txtMan1.BackColor = System.Drawing.Color.Lime
        Me.txtMan1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan1.Location = New System.Drawing.Point(164, 26)
        Me.txtMan1.Name = "txtMan1"
        Me.txtMan1.Size = New System.Drawing.Size(100, 26)
        Me.txtMan1.TabIndex = 0
        Me.txtMan1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan2
        '
        Me.txtMan2.BackColor = System.Drawing.Color.Lime
        Me.txtMan2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan2.Location = New System.Drawing.Point(164, 66)
        Me.txtMan2.Name = "txtMan2"
        Me.txtMan2.Size = New System.Drawing.Size(100, 26)
        Me.txtMan2.TabIndex = 1
        Me.txtMan2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan3
        '
        Me.txtMan3.BackColor = System.Drawing.Color.Lime
        Me.txtMan3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan3.Location = New System.Drawing.Point(164, 106)
        Me.txtMan3.Name = "txtMan3"
        Me.txtMan3.Size = New System.Drawing.Size(100, 26)
        Me.txtMan3.TabIndex = 2
        Me.txtMan3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan4
        '
        Me.txtMan4.BackColor = System.Drawing.Color.Lime
        Me.txtMan4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan4.Location = New System.Drawing.Point(164, 146)
        Me.txtMan4.Name = "txtMan4"
        Me.txtMan4.Size = New System.Drawing.Size(100, 26)
        Me.txtMan4.TabIndex = 3
        Me.txtMan4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan5
        '
        Me.txtMan5.BackColor = System.Drawing.Color.Lime
        Me.txtMan5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan5.Location = New System.Drawing.Point(164, 186)
        Me.txtMan5.Name = "txtMan5"
        Me.txtMan5.Size = New System.Drawing.Size(100, 26)
        Me.txtMan5.TabIndex = 4
        Me.txtMan5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan6
        '
        Me.txtMan6.BackColor = System.Drawing.Color.Lime
        Me.txtMan6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan6.Location = New System.Drawing.Point(164, 226)
        Me.txtMan6.Name = "txtMan6"
        Me.txtMan6.Size = New System.Drawing.Size(100, 26)
        Me.txtMan6.TabIndex = 5
        Me.txtMan6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan7
        '
        Me.txtMan7.BackColor = System.Drawing.Color.Lime
        Me.txtMan7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan7.Location = New System.Drawing.Point(164, 266)
        Me.txtMan7.Name = "txtMan7"
        Me.txtMan7.Size = New System.Drawing.Size(100, 26)
        Me.txtMan7.TabIndex = 6
        Me.txtMan7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMan8
        '
        Me.txtMan8.BackColor = System.Drawing.Color.Lime
        Me.txtMan8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMan8.Location = New System.Drawing.Point(164, 306)
        Me.txtMan8.Name = "txtMan8"
        Me.txtMan8.Size = New System.Drawing.Size(100, 26)
        Me.txtMan8.TabIndex = 7
        Me.txtMan8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMRemark1
        '
        Me.lblMRemark1.BackColor = System.Drawing.Color.White
        Me.lblMRemark1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark1.Location = New System.Drawing.Point(272, 26)
        Me.lblMRemark1.Name = "lblMRemark1"
        Me.lblMRemark1.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark1.TabIndex = 32
        Me.lblMRemark1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark2
        '
        Me.lblMRemark2.BackColor = System.Drawing.Color.White
        Me.lblMRemark2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark2.Location = New System.Drawing.Point(272, 66)
        Me.lblMRemark2.Name = "lblMRemark2"
        Me.lblMRemark2.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark2.TabIndex = 33
        Me.lblMRemark2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark3
        '
        Me.lblMRemark3.BackColor = System.Drawing.Color.White
        Me.lblMRemark3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark3.Location = New System.Drawing.Point(272, 106)
        Me.lblMRemark3.Name = "lblMRemark3"
        Me.lblMRemark3.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark3.TabIndex = 34
        Me.lblMRemark3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark4
        '
        Me.lblMRemark4.BackColor = System.Drawing.Color.White
        Me.lblMRemark4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark4.Location = New System.Drawing.Point(272, 146)
        Me.lblMRemark4.Name = "lblMRemark4"
        Me.lblMRemark4.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark4.TabIndex = 35
        Me.lblMRemark4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark5
        '
        Me.lblMRemark5.BackColor = System.Drawing.Color.White
        Me.lblMRemark5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark5.Location = New System.Drawing.Point(272, 186)
        Me.lblMRemark5.Name = "lblMRemark5"
        Me.lblMRemark5.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark5.TabIndex = 36
        Me.lblMRemark5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark6
        '
        Me.lblMRemark6.BackColor = System.Drawing.Color.White
        Me.lblMRemark6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark6.Location = New System.Drawing.Point(272, 226)
        Me.lblMRemark6.Name = "lblMRemark6"
        Me.lblMRemark6.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark6.TabIndex = 37
        Me.lblMRemark6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark7
        '
        Me.lblMRemark7.BackColor = System.Drawing.Color.White
        Me.lblMRemark7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark7.Location = New System.Drawing.Point(272, 266)
        Me.lblMRemark7.Name = "lblMRemark7"
        Me.lblMRemark7.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark7.TabIndex = 38
        Me.lblMRemark7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMRemark8
        '
        Me.lblMRemark8.BackColor = System.Drawing.Color.White
        Me.lblMRemark8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRemark8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRemark8.Location = New System.Drawing.Point(272, 306)
        Me.lblMRemark8.Name = "lblMRemark8"
        Me.lblMRemark8.Size = New System.Drawing.Size(70, 26)
        Me.lblMRemark8.TabIndex = 39
        Me.lblMRemark8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnManOK
        '
        Me.btnManOK.BackColor = System.Drawing.Color.LightGreen
        Me.btnManOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManOK.Location = New System.Drawing.Point(360, 216)
        Me.btnManOK.Name = "btnManOK"
        Me.btnManOK.Size = New System.Drawing.Size(210, 60)
        Me.btnManOK.TabIndex = 8
        Me.btnManOK.Text = "OK"
        Me.btnManOK.UseVisualStyleBackColor = False
        '
        'btnDNS
        '
        Me.btnDNS.BackColor = System.Drawing.Color.LightGray
        Me.btnDNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDNS.Location = New System.Drawing.Point(360, 24)
        Me.btnDNS.Name = "btnDNS"
        Me.btnDNS.Size = New System.Drawing.Size(100, 40)
        Me.btnDNS.TabIndex = 9
        Me.btnDNS.Text = "DNS"
        Me.btnDNS.UseVisualStyleBackColor = False
        '
        'btnDNF
        '
        Me.btnDNF.BackColor = System.Drawing.Color.LightGray
        Me.btnDNF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDNF.Location = New System.Drawing.Point(360, 70)
        Me.btnDNF.Name = "btnDNF"
        Me.btnDNF.Size = New System.Drawing.Size(100, 40)
        Me.btnDNF.TabIndex = 10
        Me.btnDNF.Text = "DNF"
        Me.btnDNF.UseVisualStyleBackColor = False
        '
        'btnDSQ
        '
        Me.btnDSQ.BackColor = System.Drawing.Color.LightGray
        Me.btnDSQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDSQ.Location = New System.Drawing.Point(360, 116)
        Me.btnDSQ.Name = "btnDSQ"
        Me.btnDSQ.Size = New System.Drawing.Size(100, 40)
        Me.btnDSQ.TabIndex = 11
        Me.btnDSQ.Text = "DSQ"
        Me.btnDSQ.UseVisualStyleBackColor = False
        '
        'btnCR
        '
        Me.btnCR.BackColor = System.Drawing.Color.LightGray
        Me.btnCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCR.Location = New System.Drawing.Point(470, 24)
        Me.btnCR.Name = "btnCR"
        Me.btnCR.Size = New System.Drawing.Size(100, 40)
        Me.btnCR.TabIndex = 12
        Me.btnCR.Text = "CR"
        Me.btnCR.UseVisualStyleBackColor = False
        '
        'btnREL
        '
        Me.btnREL.BackColor = System.Drawing.Color.LightGray
        Me.btnREL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnREL.Location = New System.Drawing.Point(470, 70)
        Me.btnREL.Name = "btnREL"
        Me.btnREL.Size = New System.Drawing.Size(100, 40)
        Me.btnREL.TabIndex = 13
        Me.btnREL.Text = "REL"
        Me.btnREL.UseVisualStyleBackColor = False
        '
        'btnREV
        '
        Me.btnREV.BackColor = System.Drawing.Color.LightGray
        Me.btnREV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnREV.Location = New System.Drawing.Point(470, 116)
        Me.btnREV.Name = "btnREV"
        Me.btnREV.Size = New System.Drawing.Size(100, 40)
        Me.btnREV.TabIndex = 14
        Me.btnREV.Text = "REV"
        Me.btnREV.UseVisualStyleBackColor = False
        '
        'btnX
        '
        Me.btnX.BackColor = System.Drawing.Color.LightGray
        Me.btnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX.Location = New System.Drawing.Point(360, 162)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(100, 40)
        Me.btnX.TabIndex = 15
        Me.btnX.Text = "X"
        Me.btnX.UseVisualStyleBackColor = False
        '
        'lblIndex
        '
        Me.lblIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndex.Location = New System.Drawing.Point(360, 290)
        Me.lblIndex.Name = "lblIndex"
        Me.lblIndex.Size = New System.Drawing.Size(50, 26)
        Me.lblIndex.TabIndex = 40
        Me.lblIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMoto1
        '
        Me.btnMoto1.BackColor = System.Drawing.Color.LightGray
        Me.btnMoto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoto1.Location = New System.Drawing.Point(12, 8)
        Me.btnMoto1.Name = "btnMoto1"
        Me.btnMoto1.Size = New System.Drawing.Size(100, 36)
        Me.btnMoto1.TabIndex = 3
        Me.btnMoto1.Text = "Moto 1"
        Me.btnMoto1.UseVisualStyleBackColor = False
        '
        'btnMoto2
        '
        Me.btnMoto2.BackColor = System.Drawing.Color.LightGray
        Me.btnMoto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoto2.Location = New System.Drawing.Point(118, 8)
        Me.btnMoto2.Name = "btnMoto2"
        Me.btnMoto2.Size = New System.Drawing.Size(100, 36)
        Me.btnMoto2.TabIndex = 4
        Me.btnMoto2.Text = "Moto 2"
        Me.btnMoto2.UseVisualStyleBackColor = False
        '
        'btnMoto3
        '
        Me.btnMoto3.BackColor = System.Drawing.Color.LightGray
        Me.btnMoto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoto3.Location = New System.Drawing.Point(224, 8)
        Me.btnMoto3.Name = "btnMoto3"
        Me.btnMoto3.Size = New System.Drawing.Size(100, 36)
        Me.btnMoto3.TabIndex = 5
        Me.btnMoto3.Text = "Moto 3"
        Me.btnMoto3.UseVisualStyleBackColor = False
        '
        'btnGotoStartlistsF4
        '
        Me.btnGotoStartlistsF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGotoStartlistsF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGotoStartlistsF4.Location = New System.Drawing.Point(712, 8)
        Me.btnGotoStartlistsF4.Name = "btnGotoStartlistsF4"
        Me.btnGotoStartlistsF4.Size = New System.Drawing.Size(288, 36)
        Me.btnGotoStartlistsF4.TabIndex = 2
        Me.btnGotoStartlistsF4.Text = "=> Startlisten 1/4 Finale"
        Me.btnGotoStartlistsF4.UseVisualStyleBackColor = False
        '
        'cboSelection
        '
        Me.cboSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelection.FormattingEnabled = True
        Me.cboSelection.Location = New System.Drawing.Point(12, 50)
        Me.cboSelection.MaxDropDownItems = 20
        Me.cboSelection.Name = "cboSelection"
        Me.cboSelection.Size = New System.Drawing.Size(230, 28)
        Me.cboSelection.TabIndex = 0
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.Color.LightYellow
        Me.lblClass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.Location = New System.Drawing.Point(250, 50)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(240, 28)
        Me.lblClass.TabIndex = 22
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrintMotoStartlists
        '
        Me.btnPrintMotoStartlists.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintMotoStartlists.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMotoStartlists.Location = New System.Drawing.Point(500, 48)
        Me.btnPrintMotoStartlists.Name = "btnPrintMotoStartlists"
        Me.btnPrintMotoStartlists.Size = New System.Drawing.Size(230, 32)
        Me.btnPrintMotoStartlists.TabIndex = 6
        Me.btnPrintMotoStartlists.Text = "Vorlauf Startlisten drucken"
        Me.btnPrintMotoStartlists.UseVisualStyleBackColor = False
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(740, 56)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(67, 17)
        Me.rbtHoch.TabIndex = 7
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(826, 56)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(64, 17)
        Me.rbtQuer.TabIndex = 8
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(912, 56)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(68, 17)
        Me.chkAlign.TabIndex = 9
        Me.chkAlign.Text = "Zentriert"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'lblRider
        '
        Me.lblRider.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider.Location = New System.Drawing.Point(12, 90)
        Me.lblRider.Name = "lblRider"
        Me.lblRider.Size = New System.Drawing.Size(440, 22)
        Me.lblRider.TabIndex = 23
        Me.lblRider.Text = "Fahrer"
        Me.lblRider.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(456, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 22)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Moto 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(516, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 22)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Moto 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(576, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 22)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Moto 3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints
        '
        Me.lblPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints.Location = New System.Drawing.Point(636, 90)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(60, 22)
        Me.lblPoints.TabIndex = 27
        Me.lblPoints.Text = "Punkte"
        Me.lblPoints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPlace
        '
        Me.lblPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlace.Location = New System.Drawing.Point(700, 90)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(60, 22)
        Me.lblPlace.TabIndex = 28
        Me.lblPlace.Text = "Platz"
        Me.lblPlace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemark
        '
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(764, 90)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(160, 22)
        Me.lblRemark.TabIndex = 29
        Me.lblRemark.Text = "Bem."
        Me.lblRemark.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider1
        '
        Me.lblRider1.BackColor = System.Drawing.Color.White
        Me.lblRider1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider1.Location = New System.Drawing.Point(12, 114)
        Me.lblRider1.Name = "lblRider1"
        Me.lblRider1.Size = New System.Drawing.Size(440, 24)
        Me.lblRider1.TabIndex = 30
        Me.lblRider1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider2
        '
        Me.lblRider2.BackColor = System.Drawing.Color.White
        Me.lblRider2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider2.Location = New System.Drawing.Point(12, 140)
        Me.lblRider2.Name = "lblRider2"
        Me.lblRider2.Size = New System.Drawing.Size(440, 24)
        Me.lblRider2.TabIndex = 31
        Me.lblRider2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider3
        '
        Me.lblRider3.BackColor = System.Drawing.Color.White
        Me.lblRider3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider3.Location = New System.Drawing.Point(12, 166)
        Me.lblRider3.Name = "lblRider3"
        Me.lblRider3.Size = New System.Drawing.Size(440, 24)
        Me.lblRider3.TabIndex = 32
        Me.lblRider3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider4
        '
        Me.lblRider4.BackColor = System.Drawing.Color.White
        Me.lblRider4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider4.Location = New System.Drawing.Point(12, 192)
        Me.lblRider4.Name = "lblRider4"
        Me.lblRider4.Size = New System.Drawing.Size(440, 24)
        Me.lblRider4.TabIndex = 33
        Me.lblRider4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider5
        '
        Me.lblRider5.BackColor = System.Drawing.Color.White
        Me.lblRider5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider5.Location = New System.Drawing.Point(12, 218)
        Me.lblRider5.Name = "lblRider5"
        Me.lblRider5.Size = New System.Drawing.Size(440, 24)
        Me.lblRider5.TabIndex = 34
        Me.lblRider5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider6
        '
        Me.lblRider6.BackColor = System.Drawing.Color.White
        Me.lblRider6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider6.Location = New System.Drawing.Point(12, 244)
        Me.lblRider6.Name = "lblRider6"
        Me.lblRider6.Size = New System.Drawing.Size(440, 24)
        Me.lblRider6.TabIndex = 35
        Me.lblRider6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider7
        '
        Me.lblRider7.BackColor = System.Drawing.Color.White
        Me.lblRider7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider7.Location = New System.Drawing.Point(12, 270)
        Me.lblRider7.Name = "lblRider7"
        Me.lblRider7.Size = New System.Drawing.Size(440, 24)
        Me.lblRider7.TabIndex = 36
        Me.lblRider7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRider8
        '
        Me.lblRider8.BackColor = System.Drawing.Color.White
        Me.lblRider8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRider8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRider8.Location = New System.Drawing.Point(12, 296)
        Me.lblRider8.Name = "lblRider8"
        Me.lblRider8.Size = New System.Drawing.Size(440, 24)
        Me.lblRider8.TabIndex = 37
        Me.lblRider8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMoto1_1
        '
        Me.lblMoto1_1.BackColor = System.Drawing.Color.White
        Me.lblMoto1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_1.Location = New System.Drawing.Point(456, 114)
        Me.lblMoto1_1.Name = "lblMoto1_1"
        Me.lblMoto1_1.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_1.TabIndex = 38
        Me.lblMoto1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_2
        '
        Me.lblMoto1_2.BackColor = System.Drawing.Color.White
        Me.lblMoto1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_2.Location = New System.Drawing.Point(456, 140)
        Me.lblMoto1_2.Name = "lblMoto1_2"
        Me.lblMoto1_2.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_2.TabIndex = 39
        Me.lblMoto1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_3
        '
        Me.lblMoto1_3.BackColor = System.Drawing.Color.White
        Me.lblMoto1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_3.Location = New System.Drawing.Point(456, 166)
        Me.lblMoto1_3.Name = "lblMoto1_3"
        Me.lblMoto1_3.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_3.TabIndex = 40
        Me.lblMoto1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_4
        '
        Me.lblMoto1_4.BackColor = System.Drawing.Color.White
        Me.lblMoto1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_4.Location = New System.Drawing.Point(456, 192)
        Me.lblMoto1_4.Name = "lblMoto1_4"
        Me.lblMoto1_4.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_4.TabIndex = 41
        Me.lblMoto1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_5
        '
        Me.lblMoto1_5.BackColor = System.Drawing.Color.White
        Me.lblMoto1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_5.Location = New System.Drawing.Point(456, 218)
        Me.lblMoto1_5.Name = "lblMoto1_5"
        Me.lblMoto1_5.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_5.TabIndex = 42
        Me.lblMoto1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_6
        '
        Me.lblMoto1_6.BackColor = System.Drawing.Color.White
        Me.lblMoto1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_6.Location = New System.Drawing.Point(456, 244)
        Me.lblMoto1_6.Name = "lblMoto1_6"
        Me.lblMoto1_6.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_6.TabIndex = 43
        Me.lblMoto1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_7
        '
        Me.lblMoto1_7.BackColor = System.Drawing.Color.White
        Me.lblMoto1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_7.Location = New System.Drawing.Point(456, 270)
        Me.lblMoto1_7.Name = "lblMoto1_7"
        Me.lblMoto1_7.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_7.TabIndex = 44
        Me.lblMoto1_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto1_8
        '
        Me.lblMoto1_8.BackColor = System.Drawing.Color.White
        Me.lblMoto1_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto1_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto1_8.Location = New System.Drawing.Point(456, 296)
        Me.lblMoto1_8.Name = "lblMoto1_8"
        Me.lblMoto1_8.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto1_8.TabIndex = 45
        Me.lblMoto1_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_1
        '
        Me.lblMoto2_1.BackColor = System.Drawing.Color.White
        Me.lblMoto2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_1.Location = New System.Drawing.Point(516, 114)
        Me.lblMoto2_1.Name = "lblMoto2_1"
        Me.lblMoto2_1.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_1.TabIndex = 46
        Me.lblMoto2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_2
        '
        Me.lblMoto2_2.BackColor = System.Drawing.Color.White
        Me.lblMoto2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_2.Location = New System.Drawing.Point(516, 140)
        Me.lblMoto2_2.Name = "lblMoto2_2"
        Me.lblMoto2_2.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_2.TabIndex = 47
        Me.lblMoto2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_3
        '
        Me.lblMoto2_3.BackColor = System.Drawing.Color.White
        Me.lblMoto2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_3.Location = New System.Drawing.Point(516, 166)
        Me.lblMoto2_3.Name = "lblMoto2_3"
        Me.lblMoto2_3.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_3.TabIndex = 48
        Me.lblMoto2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_4
        '
        Me.lblMoto2_4.BackColor = System.Drawing.Color.White
        Me.lblMoto2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_4.Location = New System.Drawing.Point(516, 192)
        Me.lblMoto2_4.Name = "lblMoto2_4"
        Me.lblMoto2_4.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_4.TabIndex = 49
        Me.lblMoto2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_5
        '
        Me.lblMoto2_5.BackColor = System.Drawing.Color.White
        Me.lblMoto2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_5.Location = New System.Drawing.Point(516, 218)
        Me.lblMoto2_5.Name = "lblMoto2_5"
        Me.lblMoto2_5.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_5.TabIndex = 50
        Me.lblMoto2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_6
        '
        Me.lblMoto2_6.BackColor = System.Drawing.Color.White
        Me.lblMoto2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_6.Location = New System.Drawing.Point(516, 244)
        Me.lblMoto2_6.Name = "lblMoto2_6"
        Me.lblMoto2_6.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_6.TabIndex = 51
        Me.lblMoto2_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_7
        '
        Me.lblMoto2_7.BackColor = System.Drawing.Color.White
        Me.lblMoto2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_7.Location = New System.Drawing.Point(516, 270)
        Me.lblMoto2_7.Name = "lblMoto2_7"
        Me.lblMoto2_7.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_7.TabIndex = 52
        Me.lblMoto2_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto2_8
        '
        Me.lblMoto2_8.BackColor = System.Drawing.Color.White
        Me.lblMoto2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto2_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto2_8.Location = New System.Drawing.Point(516, 296)
        Me.lblMoto2_8.Name = "lblMoto2_8"
        Me.lblMoto2_8.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto2_8.TabIndex = 53
        Me.lblMoto2_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_1
        '
        Me.lblMoto3_1.BackColor = System.Drawing.Color.White
        Me.lblMoto3_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_1.Location = New System.Drawing.Point(576, 114)
        Me.lblMoto3_1.Name = "lblMoto3_1"
        Me.lblMoto3_1.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_1.TabIndex = 54
        Me.lblMoto3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_2
        '
        Me.lblMoto3_2.BackColor = System.Drawing.Color.White
        Me.lblMoto3_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_2.Location = New System.Drawing.Point(576, 140)
        Me.lblMoto3_2.Name = "lblMoto3_2"
        Me.lblMoto3_2.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_2.TabIndex = 55
        Me.lblMoto3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_3
        '
        Me.lblMoto3_3.BackColor = System.Drawing.Color.White
        Me.lblMoto3_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_3.Location = New System.Drawing.Point(576, 166)
        Me.lblMoto3_3.Name = "lblMoto3_3"
        Me.lblMoto3_3.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_3.TabIndex = 56
        Me.lblMoto3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_4
        '
        Me.lblMoto3_4.BackColor = System.Drawing.Color.White
        Me.lblMoto3_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_4.Location = New System.Drawing.Point(576, 192)
        Me.lblMoto3_4.Name = "lblMoto3_4"
        Me.lblMoto3_4.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_4.TabIndex = 57
        Me.lblMoto3_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_5
        '
        Me.lblMoto3_5.BackColor = System.Drawing.Color.White
        Me.lblMoto3_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_5.Location = New System.Drawing.Point(576, 218)
        Me.lblMoto3_5.Name = "lblMoto3_5"
        Me.lblMoto3_5.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_5.TabIndex = 58
        Me.lblMoto3_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_6
        '
        Me.lblMoto3_6.BackColor = System.Drawing.Color.White
        Me.lblMoto3_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_6.Location = New System.Drawing.Point(576, 244)
        Me.lblMoto3_6.Name = "lblMoto3_6"
        Me.lblMoto3_6.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_6.TabIndex = 59
        Me.lblMoto3_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_7
        '
        Me.lblMoto3_7.BackColor = System.Drawing.Color.White
        Me.lblMoto3_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_7.Location = New System.Drawing.Point(576, 270)
        Me.lblMoto3_7.Name = "lblMoto3_7"
        Me.lblMoto3_7.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_7.TabIndex = 60
        Me.lblMoto3_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMoto3_8
        '
        Me.lblMoto3_8.BackColor = System.Drawing.Color.White
        Me.lblMoto3_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoto3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoto3_8.Location = New System.Drawing.Point(576, 296)
        Me.lblMoto3_8.Name = "lblMoto3_8"
        Me.lblMoto3_8.Size = New System.Drawing.Size(56, 24)
        Me.lblMoto3_8.TabIndex = 61
        Me.lblMoto3_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints1
        '
        Me.lblPoints1.BackColor = System.Drawing.Color.White
        Me.lblPoints1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints1.Location = New System.Drawing.Point(636, 114)
        Me.lblPoints1.Name = "lblPoints1"
        Me.lblPoints1.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints1.TabIndex = 62
        Me.lblPoints1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints2
        '
        Me.lblPoints2.BackColor = System.Drawing.Color.White
        Me.lblPoints2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints2.Location = New System.Drawing.Point(636, 140)
        Me.lblPoints2.Name = "lblPoints2"
        Me.lblPoints2.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints2.TabIndex = 63
        Me.lblPoints2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints3
        '
        Me.lblPoints3.BackColor = System.Drawing.Color.White
        Me.lblPoints3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints3.Location = New System.Drawing.Point(636, 166)
        Me.lblPoints3.Name = "lblPoints3"
        Me.lblPoints3.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints3.TabIndex = 64
        Me.lblPoints3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints4
        '
        Me.lblPoints4.BackColor = System.Drawing.Color.White
        Me.lblPoints4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints4.Location = New System.Drawing.Point(636, 192)
        Me.lblPoints4.Name = "lblPoints4"
        Me.lblPoints4.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints4.TabIndex = 65
        Me.lblPoints4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints5
        '
        Me.lblPoints5.BackColor = System.Drawing.Color.White
        Me.lblPoints5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints5.Location = New System.Drawing.Point(636, 218)
        Me.lblPoints5.Name = "lblPoints5"
        Me.lblPoints5.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints5.TabIndex = 66
        Me.lblPoints5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints6
        '
        Me.lblPoints6.BackColor = System.Drawing.Color.White
        Me.lblPoints6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints6.Location = New System.Drawing.Point(636, 244)
        Me.lblPoints6.Name = "lblPoints6"
        Me.lblPoints6.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints6.TabIndex = 67
        Me.lblPoints6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints7
        '
        Me.lblPoints7.BackColor = System.Drawing.Color.White
        Me.lblPoints7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints7.Location = New System.Drawing.Point(636, 270)
        Me.lblPoints7.Name = "lblPoints7"
        Me.lblPoints7.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints7.TabIndex = 68
        Me.lblPoints7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoints8
        '
        Me.lblPoints8.BackColor = System.Drawing.Color.White
        Me.lblPoints8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPoints8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints8.Location = New System.Drawing.Point(636, 296)
        Me.lblPoints8.Name = "lblPoints8"
        Me.lblPoints8.Size = New System.Drawing.Size(60, 24)
        Me.lblPoints8.TabIndex = 69
        Me.lblPoints8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking1
        '
        Me.lblRanking1.BackColor = System.Drawing.Color.White
        Me.lblRanking1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking1.Location = New System.Drawing.Point(700, 114)
        Me.lblRanking1.Name = "lblRanking1"
        Me.lblRanking1.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking1.TabIndex = 70
        Me.lblRanking1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking2
        '
        Me.lblRanking2.BackColor = System.Drawing.Color.White
        Me.lblRanking2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking2.Location = New System.Drawing.Point(700, 140)
        Me.lblRanking2.Name = "lblRanking2"
        Me.lblRanking2.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking2.TabIndex = 71
        Me.lblRanking2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking3
        '
        Me.lblRanking3.BackColor = System.Drawing.Color.White
        Me.lblRanking3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking3.Location = New System.Drawing.Point(700, 166)
        Me.lblRanking3.Name = "lblRanking3"
        Me.lblRanking3.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking3.TabIndex = 72
        Me.lblRanking3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking4
        '
        Me.lblRanking4.BackColor = System.Drawing.Color.White
        Me.lblRanking4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking4.Location = New System.Drawing.Point(700, 192)
        Me.lblRanking4.Name = "lblRanking4"
        Me.lblRanking4.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking4.TabIndex = 73
        Me.lblRanking4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking5
        '
        Me.lblRanking5.BackColor = System.Drawing.Color.White
        Me.lblRanking5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking5.Location = New System.Drawing.Point(700, 218)
        Me.lblRanking5.Name = "lblRanking5"
        Me.lblRanking5.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking5.TabIndex = 74
        Me.lblRanking5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking6
        '
        Me.lblRanking6.BackColor = System.Drawing.Color.White
        Me.lblRanking6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking6.Location = New System.Drawing.Point(700, 244)
        Me.lblRanking6.Name = "lblRanking6"
        Me.lblRanking6.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking6.TabIndex = 75
        Me.lblRanking6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking7
        '
        Me.lblRanking7.BackColor = System.Drawing.Color.White
        Me.lblRanking7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking7.Location = New System.Drawing.Point(700, 270)
        Me.lblRanking7.Name = "lblRanking7"
        Me.lblRanking7.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking7.TabIndex = 76
        Me.lblRanking7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRanking8
        '
        Me.lblRanking8.BackColor = System.Drawing.Color.White
        Me.lblRanking8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRanking8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRanking8.Location = New System.Drawing.Point(700, 296)
        Me.lblRanking8.Name = "lblRanking8"
        Me.lblRanking8.Size = New System.Drawing.Size(60, 24)
        Me.lblRanking8.TabIndex = 77
        Me.lblRanking8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemark1
        '
        Me.lblRemark1.BackColor = System.Drawing.Color.White
        Me.lblRemark1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark1.Location = New System.Drawing.Point(764, 114)
        Me.lblRemark1.Name = "lblRemark1"
        Me.lblRemark1.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark1.TabIndex = 78
        Me.lblRemark1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark2
        '
        Me.lblRemark2.BackColor = System.Drawing.Color.White
        Me.lblRemark2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark2.Location = New System.Drawing.Point(764, 140)
        Me.lblRemark2.Name = "lblRemark2"
        Me.lblRemark2.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark2.TabIndex = 79
        Me.lblRemark2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark3
        '
        Me.lblRemark3.BackColor = System.Drawing.Color.White
        Me.lblRemark3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark3.Location = New System.Drawing.Point(764, 166)
        Me.lblRemark3.Name = "lblRemark3"
        Me.lblRemark3.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark3.TabIndex = 80
        Me.lblRemark3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark4
        '
        Me.lblRemark4.BackColor = System.Drawing.Color.White
        Me.lblRemark4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark4.Location = New System.Drawing.Point(764, 192)
        Me.lblRemark4.Name = "lblRemark4"
        Me.lblRemark4.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark4.TabIndex = 81
        Me.lblRemark4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark5
        '
        Me.lblRemark5.BackColor = System.Drawing.Color.White
        Me.lblRemark5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark5.Location = New System.Drawing.Point(764, 218)
        Me.lblRemark5.Name = "lblRemark5"
        Me.lblRemark5.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark5.TabIndex = 82
        Me.lblRemark5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblremark6
        '
        Me.lblremark6.BackColor = System.Drawing.Color.White
        Me.lblremark6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblremark6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblremark6.Location = New System.Drawing.Point(764, 244)
        Me.lblremark6.Name = "lblremark6"
        Me.lblremark6.Size = New System.Drawing.Size(160, 24)
        Me.lblremark6.TabIndex = 83
        Me.lblremark6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark7
        '
        Me.lblRemark7.BackColor = System.Drawing.Color.White
        Me.lblRemark7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark7.Location = New System.Drawing.Point(764, 270)
        Me.lblRemark7.Name = "lblRemark7"
        Me.lblRemark7.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark7.TabIndex = 84
        Me.lblRemark7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemark8
        '
        Me.lblRemark8.BackColor = System.Drawing.Color.White
        Me.lblRemark8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemark8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark8.Location = New System.Drawing.Point(764, 296)
        Me.lblRemark8.Name = "lblRemark8"
        Me.lblRemark8.Size = New System.Drawing.Size(160, 24)
        Me.lblRemark8.TabIndex = 85
        Me.lblRemark8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtfPrint
        '
        Me.rtfPrint.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfPrint.Location = New System.Drawing.Point(620, 392)
        Me.rtfPrint.Name = "rtfPrint"
        Me.rtfPrint.Size = New System.Drawing.Size(188, 270)
        Me.rtfPrint.TabIndex = 10
        Me.rtfPrint.Text = ""
        '
        'rtfDebug
        '
        Me.rtfDebug.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfDebug.Location = New System.Drawing.Point(812, 392)
        Me.rtfDebug.Name = "rtfDebug"
        Me.rtfDebug.Size = New System.Drawing.Size(188, 270)
        Me.rtfDebug.TabIndex = 11
        Me.rtfDebug.Text = ""
        '
        'lblMousePos
        '
        Me.lblMousePos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMousePos.Location = New System.Drawing.Point(620, 668)
        Me.lblMousePos.Name = "lblMousePos"
        Me.lblMousePos.Size = New System.Drawing.Size(188, 20)
        Me.lblMousePos.TabIndex = 86
        Me.lblMousePos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(812, 668)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(188, 20)
        Me.ListView1.TabIndex = 12
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'frmRESULTSMOTOSMM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1008, 700)
        Me.Controls.Add(Me.prgBarText)
        Me.Controls.Add(Me.prgBar)
        Me.Controls.Add(Me.lblBarcodeInfo)
        Me.Controls.Add(Me.grpManFinish)
        Me.Controls.Add(Me.btnMoto1)
        Me.Controls.Add(Me.btnMoto2)
        Me.Controls.Add(Me.btnMoto3)
        Me.Controls.Add(Me.btnGotoStartlistsF4)
        Me.Controls.Add(Me.cboSelection)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.btnPrintMotoStartlists)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.lblRider)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPoints)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.lblRider1)
        Me.Controls.Add(Me.lblRider2)
        Me.Controls.Add(Me.lblRider3)
        Me.Controls.Add(Me.lblRider4)
        Me.Controls.Add(Me.lblRider5)
        Me.Controls.Add(Me.lblRider6)
        Me.Controls.Add(Me.lblRider7)
        Me.Controls.Add(Me.lblRider8)
        Me.Controls.Add(Me.lblMoto1_1)
        Me.Controls.Add(Me.lblMoto1_2)
        Me.Controls.Add(Me.lblMoto1_3)
        Me.Controls.Add(Me.lblMoto1_4)
        Me.Controls.Add(Me.lblMoto1_5)
        Me.Controls.Add(Me.lblMoto1_6)
        Me.Controls.Add(Me.lblMoto1_7)
        Me.Controls.Add(Me.lblMoto1_8)
        Me.Controls.Add(Me.lblMoto2_1)
        Me.Controls.Add(Me.lblMoto2_2)
        Me.Controls.Add(Me.lblMoto2_3)
        Me.Controls.Add(Me.lblMoto2_4)
        Me.Controls.Add(Me.lblMoto2_5)
        Me.Controls.Add(Me.lblMoto2_6)
        Me.Controls.Add(Me.lblMoto2_7)
        Me.Controls.Add(Me.lblMoto2_8)
        Me.Controls.Add(Me.lblMoto3_1)
        Me.Controls.Add(Me.lblMoto3_2)
        Me.Controls.Add(Me.lblMoto3_3)
        Me.Controls.Add(Me.lblMoto3_4)
        Me.Controls.Add(Me.lblMoto3_5)
        Me.Controls.Add(Me.lblMoto3_6)
        Me.Controls.Add(Me.lblMoto3_7)
        Me.Controls.Add(Me.lblMoto3_8)
        Me.Controls.Add(Me.lblPoints1)
        Me.Controls.Add(Me.lblPoints2)
        Me.Controls.Add(Me.lblPoints3)
        Me.Controls.Add(Me.lblPoints4)
        Me.Controls.Add(Me.lblPoints5)
        Me.Controls.Add(Me.lblPoints6)
        Me.Controls.Add(Me.lblPoints7)
        Me.Controls.Add(Me.lblPoints8)
        Me.Controls.Add(Me.lblRanking1)
        Me.Controls.Add(Me.lblRanking2)
        Me.Controls.Add(Me.lblRanking3)
        Me.Controls.Add(Me.lblRanking4)
        Me.Controls.Add(Me.lblRanking5)
        Me.Controls.Add(Me.lblRanking6)
        Me.Controls.Add(Me.lblRanking7)
        Me.Controls.Add(Me.lblRanking8)
        Me.Controls.Add(Me.lblRemark1)
        Me.Controls.Add(Me.lblRemark2)
        Me.Controls.Add(Me.lblRemark3)
        Me.Controls.Add(Me.lblRemark4)
        Me.Controls.Add(Me.lblRemark5)
        Me.Controls.Add(Me.lblremark6)
        Me.Controls.Add(Me.lblRemark7)
        Me.Controls.Add(Me.lblRemark8)
        Me.Controls.Add(Me.rtfPrint)
        Me.Controls.Add(Me.rtfDebug)
        Me.Controls.Add(Me.lblMousePos)
        Me.Controls.Add(Me.ListView1)
        Me.Name = "frmRESULTSMOTOSMM"
        Me.Text = "Zielerfassung Vorläufe"
        Me.grpManFinish.ResumeLayout(False)
        Me.grpManFinish.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtMan6 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtMan5 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtMan4 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtMan3 As System.Windows.Forms.TextBox
    Friend WithEvents lblRider2 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtMan2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtMan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents grpManFinish As System.Windows.Forms.GroupBox
    Friend WithEvents lblBarcodeInfo As System.Windows.Forms.Label
    Friend WithEvents lblMove8 As System.Windows.Forms.Label
    Friend WithEvents lblMove7 As System.Windows.Forms.Label
    Friend WithEvents lblMove6 As System.Windows.Forms.Label
    Friend WithEvents lblMove5 As System.Windows.Forms.Label
    Friend WithEvents lblMove4 As System.Windows.Forms.Label
    Friend WithEvents lblMove3 As System.Windows.Forms.Label
    Friend WithEvents lblMove2 As System.Windows.Forms.Label
    Friend WithEvents lblMove1 As System.Windows.Forms.Label
    Friend WithEvents lblMousePos As System.Windows.Forms.Label
    Friend WithEvents btnREV As System.Windows.Forms.Button
    Friend WithEvents btnREL As System.Windows.Forms.Button
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents lblIndex As System.Windows.Forms.Label
    Friend WithEvents lblMRemark8 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark7 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark6 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark5 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark4 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark3 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark2 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark1 As System.Windows.Forms.Label
    Friend WithEvents btnDNF As System.Windows.Forms.Button
    Friend WithEvents btnCR As System.Windows.Forms.Button
    Friend WithEvents btnDSQ As System.Windows.Forms.Button
    Friend WithEvents btnDNS As System.Windows.Forms.Button
    Friend WithEvents btnManOK As System.Windows.Forms.Button
    Friend WithEvents txtMan8 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtMan7 As System.Windows.Forms.TextBox
    Friend WithEvents rtfDebug As System.Windows.Forms.RichTextBox
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrintMotoStartlists As System.Windows.Forms.Button
    Friend WithEvents lblRemark8 As System.Windows.Forms.Label
    Friend WithEvents lblRemark7 As System.Windows.Forms.Label
    Friend WithEvents lblremark6 As System.Windows.Forms.Label
    Friend WithEvents lblRemark5 As System.Windows.Forms.Label
    Friend WithEvents lblRemark4 As System.Windows.Forms.Label
    Friend WithEvents lblRemark3 As System.Windows.Forms.Label
    Friend WithEvents lblRemark2 As System.Windows.Forms.Label
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents lblRemark1 As System.Windows.Forms.Label
    Friend WithEvents rtfPrint As System.Windows.Forms.RichTextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lblRider8 As System.Windows.Forms.Label
    Friend WithEvents btnGotoStartlistsF4 As System.Windows.Forms.Button
    Friend WithEvents lblRanking8 As System.Windows.Forms.Label
End Class
