<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRaceCertificates2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRaceCertificates2))
        Me.chkWithPoint = New System.Windows.Forms.CheckBox()
        Me.txtPrintTo = New System.Windows.Forms.TextBox()
        Me.txtPrintFrom = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnPrintPatch = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cboNameFont = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtInfo2Center = New System.Windows.Forms.TextBox()
        Me.txtInfo2Top = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboInfo2FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo2Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtInfo1Center = New System.Windows.Forms.TextBox()
        Me.txtInfo1Top = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboInfo1FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo1Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPlaceCenter = New System.Windows.Forms.TextBox()
        Me.txtPlaceTop = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboPlaceFontSize = New System.Windows.Forms.ComboBox()
        Me.cboPlaceFont = New System.Windows.Forms.ComboBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtClassCenter = New System.Windows.Forms.TextBox()
        Me.txtClassTop = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboClassFontSize = New System.Windows.Forms.ComboBox()
        Me.cboClassFont = New System.Windows.Forms.ComboBox()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNameCenter = New System.Windows.Forms.TextBox()
        Me.txtNameTop = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboNameFontSize = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox0 = New System.Windows.Forms.CheckBox()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnPrintSingle = New System.Windows.Forms.Button()
        Me.rtfDebug = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInfo3Center = New System.Windows.Forms.TextBox()
        Me.txtInfo3Top = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboInfo3FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo3Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtInfo4Center = New System.Windows.Forms.TextBox()
        Me.txtInfo4Top = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboInfo4FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo4Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo4 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtInfo5Center = New System.Windows.Forms.TextBox()
        Me.txtInfo5Top = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboInfo5FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo5Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo5 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtInfo6Center = New System.Windows.Forms.TextBox()
        Me.txtInfo6Top = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboInfo6FontSize = New System.Windows.Forms.ComboBox()
        Me.cboInfo6Font = New System.Windows.Forms.ComboBox()
        Me.txtInfo6 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkWithPoint
        '
        Me.chkWithPoint.AutoSize = True
        Me.chkWithPoint.Location = New System.Drawing.Point(420, 244)
        Me.chkWithPoint.Margin = New System.Windows.Forms.Padding(6)
        Me.chkWithPoint.Name = "chkWithPoint"
        Me.chkWithPoint.Size = New System.Drawing.Size(344, 29)
        Me.chkWithPoint.TabIndex = 886
        Me.chkWithPoint.Text = "Platzierung mit ""Punkt"" drucken"
        Me.chkWithPoint.UseVisualStyleBackColor = True
        '
        'txtPrintTo
        '
        Me.txtPrintTo.Location = New System.Drawing.Point(1064, 238)
        Me.txtPrintTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrintTo.Name = "txtPrintTo"
        Me.txtPrintTo.Size = New System.Drawing.Size(56, 31)
        Me.txtPrintTo.TabIndex = 893
        Me.txtPrintTo.Text = "99"
        Me.txtPrintTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrintFrom
        '
        Me.txtPrintFrom.Location = New System.Drawing.Point(940, 238)
        Me.txtPrintFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrintFrom.Name = "txtPrintFrom"
        Me.txtPrintFrom.Size = New System.Drawing.Size(56, 31)
        Me.txtPrintFrom.TabIndex = 892
        Me.txtPrintFrom.Text = "1"
        Me.txtPrintFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1012, 244)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 25)
        Me.Label19.TabIndex = 965
        Me.Label19.Text = "bis"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(830, 242)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 25)
        Me.Label18.TabIndex = 964
        Me.Label18.Text = "von Platz"
        '
        'btnPrintPatch
        '
        Me.btnPrintPatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPatch.Location = New System.Drawing.Point(830, 156)
        Me.btnPrintPatch.Margin = New System.Windows.Forms.Padding(6)
        Me.btnPrintPatch.Name = "btnPrintPatch"
        Me.btnPrintPatch.Size = New System.Drawing.Size(292, 69)
        Me.btnPrintPatch.TabIndex = 963
        Me.btnPrintPatch.Text = "Batch drucken"
        Me.btnPrintPatch.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(544, 12)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(248, 69)
        Me.btnSave.TabIndex = 962
        Me.btnSave.Text = "Sichern"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'cboNameFont
        '
        Me.cboNameFont.FormattingEnabled = True
        Me.cboNameFont.Location = New System.Drawing.Point(420, 374)
        Me.cboNameFont.Margin = New System.Windows.Forms.Padding(6)
        Me.cboNameFont.Name = "cboNameFont"
        Me.cboNameFont.Size = New System.Drawing.Size(252, 33)
        Me.cboNameFont.TabIndex = 961
        Me.cboNameFont.Text = "Arial"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(1188, 811)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 25)
        Me.Label15.TabIndex = 960
        Me.Label15.Text = "mm"
        '
        'txtInfo2Center
        '
        Me.txtInfo2Center.Location = New System.Drawing.Point(1064, 803)
        Me.txtInfo2Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo2Center.Name = "txtInfo2Center"
        Me.txtInfo2Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo2Center.TabIndex = 959
        '
        'txtInfo2Top
        '
        Me.txtInfo2Top.Location = New System.Drawing.Point(940, 803)
        Me.txtInfo2Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo2Top.Name = "txtInfo2Top"
        Me.txtInfo2Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo2Top.TabIndex = 958
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(800, 813)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(125, 25)
        Me.Label16.TabIndex = 957
        Me.Label16.Text = "Center/Top:"
        '
        'cboInfo2FontSize
        '
        Me.cboInfo2FontSize.FormattingEnabled = True
        Me.cboInfo2FontSize.Location = New System.Drawing.Point(688, 805)
        Me.cboInfo2FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo2FontSize.Name = "cboInfo2FontSize"
        Me.cboInfo2FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo2FontSize.TabIndex = 956
        Me.cboInfo2FontSize.Text = "24"
        '
        'cboInfo2Font
        '
        Me.cboInfo2Font.FormattingEnabled = True
        Me.cboInfo2Font.Location = New System.Drawing.Point(420, 807)
        Me.cboInfo2Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo2Font.Name = "cboInfo2Font"
        Me.cboInfo2Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo2Font.TabIndex = 955
        Me.cboInfo2Font.Text = "Arial"
        '
        'txtInfo2
        '
        Me.txtInfo2.Location = New System.Drawing.Point(420, 767)
        Me.txtInfo2.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo2.Name = "txtInfo2"
        Me.txtInfo2.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo2.TabIndex = 891
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(414, 734)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 25)
        Me.Label17.TabIndex = 954
        Me.Label17.Text = "Info 2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1188, 703)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 25)
        Me.Label12.TabIndex = 953
        Me.Label12.Text = "mm"
        '
        'txtInfo1Center
        '
        Me.txtInfo1Center.Location = New System.Drawing.Point(1064, 696)
        Me.txtInfo1Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo1Center.Name = "txtInfo1Center"
        Me.txtInfo1Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo1Center.TabIndex = 952
        '
        'txtInfo1Top
        '
        Me.txtInfo1Top.Location = New System.Drawing.Point(940, 696)
        Me.txtInfo1Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo1Top.Name = "txtInfo1Top"
        Me.txtInfo1Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo1Top.TabIndex = 951
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(800, 705)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 25)
        Me.Label13.TabIndex = 950
        Me.Label13.Text = "Center/Top:"
        '
        'cboInfo1FontSize
        '
        Me.cboInfo1FontSize.FormattingEnabled = True
        Me.cboInfo1FontSize.Location = New System.Drawing.Point(688, 698)
        Me.cboInfo1FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo1FontSize.Name = "cboInfo1FontSize"
        Me.cboInfo1FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo1FontSize.TabIndex = 949
        Me.cboInfo1FontSize.Text = "32"
        '
        'cboInfo1Font
        '
        Me.cboInfo1Font.FormattingEnabled = True
        Me.cboInfo1Font.Location = New System.Drawing.Point(420, 699)
        Me.cboInfo1Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo1Font.Name = "cboInfo1Font"
        Me.cboInfo1Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo1Font.TabIndex = 948
        Me.cboInfo1Font.Text = "Arial"
        '
        'txtInfo1
        '
        Me.txtInfo1.Location = New System.Drawing.Point(420, 660)
        Me.txtInfo1.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo1.TabIndex = 890
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(414, 627)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 25)
        Me.Label14.TabIndex = 947
        Me.Label14.Text = "Info 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1188, 595)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 25)
        Me.Label9.TabIndex = 946
        Me.Label9.Text = "mm"
        '
        'txtPlaceCenter
        '
        Me.txtPlaceCenter.Location = New System.Drawing.Point(1064, 588)
        Me.txtPlaceCenter.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPlaceCenter.Name = "txtPlaceCenter"
        Me.txtPlaceCenter.Size = New System.Drawing.Size(108, 31)
        Me.txtPlaceCenter.TabIndex = 945
        '
        'txtPlaceTop
        '
        Me.txtPlaceTop.Location = New System.Drawing.Point(940, 588)
        Me.txtPlaceTop.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPlaceTop.Name = "txtPlaceTop"
        Me.txtPlaceTop.Size = New System.Drawing.Size(108, 31)
        Me.txtPlaceTop.TabIndex = 944
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(800, 597)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 25)
        Me.Label10.TabIndex = 943
        Me.Label10.Text = "Center/Top:"
        '
        'cboPlaceFontSize
        '
        Me.cboPlaceFontSize.FormattingEnabled = True
        Me.cboPlaceFontSize.Location = New System.Drawing.Point(688, 590)
        Me.cboPlaceFontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboPlaceFontSize.Name = "cboPlaceFontSize"
        Me.cboPlaceFontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboPlaceFontSize.TabIndex = 942
        Me.cboPlaceFontSize.Text = "72"
        '
        'cboPlaceFont
        '
        Me.cboPlaceFont.FormattingEnabled = True
        Me.cboPlaceFont.Location = New System.Drawing.Point(420, 592)
        Me.cboPlaceFont.Margin = New System.Windows.Forms.Padding(6)
        Me.cboPlaceFont.Name = "cboPlaceFont"
        Me.cboPlaceFont.Size = New System.Drawing.Size(254, 33)
        Me.cboPlaceFont.TabIndex = 941
        Me.cboPlaceFont.Text = "Arial"
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(420, 552)
        Me.txtPlace.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(254, 31)
        Me.txtPlace.TabIndex = 889
        Me.txtPlace.Text = "1"
        '
        'lblPlace
        '
        Me.lblPlace.AutoSize = True
        Me.lblPlace.Location = New System.Drawing.Point(414, 519)
        Me.lblPlace.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(60, 25)
        Me.lblPlace.TabIndex = 940
        Me.lblPlace.Text = "Platz"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1188, 486)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 25)
        Me.Label5.TabIndex = 939
        Me.Label5.Text = "mm"
        '
        'txtClassCenter
        '
        Me.txtClassCenter.Location = New System.Drawing.Point(1064, 479)
        Me.txtClassCenter.Margin = New System.Windows.Forms.Padding(6)
        Me.txtClassCenter.Name = "txtClassCenter"
        Me.txtClassCenter.Size = New System.Drawing.Size(108, 31)
        Me.txtClassCenter.TabIndex = 938
        '
        'txtClassTop
        '
        Me.txtClassTop.Location = New System.Drawing.Point(940, 479)
        Me.txtClassTop.Margin = New System.Windows.Forms.Padding(6)
        Me.txtClassTop.Name = "txtClassTop"
        Me.txtClassTop.Size = New System.Drawing.Size(108, 31)
        Me.txtClassTop.TabIndex = 937
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(800, 488)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 25)
        Me.Label6.TabIndex = 936
        Me.Label6.Text = "Center/Top:"
        '
        'cboClassFontSize
        '
        Me.cboClassFontSize.FormattingEnabled = True
        Me.cboClassFontSize.Location = New System.Drawing.Point(688, 481)
        Me.cboClassFontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboClassFontSize.Name = "cboClassFontSize"
        Me.cboClassFontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboClassFontSize.TabIndex = 935
        Me.cboClassFontSize.Text = "32"
        '
        'cboClassFont
        '
        Me.cboClassFont.FormattingEnabled = True
        Me.cboClassFont.Location = New System.Drawing.Point(420, 483)
        Me.cboClassFont.Margin = New System.Windows.Forms.Padding(6)
        Me.cboClassFont.Name = "cboClassFont"
        Me.cboClassFont.Size = New System.Drawing.Size(254, 33)
        Me.cboClassFont.TabIndex = 934
        Me.cboClassFont.Text = "Arial"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(420, 443)
        Me.txtClass.Margin = New System.Windows.Forms.Padding(6)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(882, 31)
        Me.txtClass.TabIndex = 888
        Me.txtClass.Text = "Boys 11-12"
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(414, 410)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(77, 25)
        Me.lblClass.TabIndex = 933
        Me.lblClass.Text = "Klasse"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1188, 380)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 25)
        Me.Label4.TabIndex = 932
        Me.Label4.Text = "mm"
        '
        'txtNameCenter
        '
        Me.txtNameCenter.Location = New System.Drawing.Point(1064, 372)
        Me.txtNameCenter.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNameCenter.Name = "txtNameCenter"
        Me.txtNameCenter.Size = New System.Drawing.Size(108, 31)
        Me.txtNameCenter.TabIndex = 931
        '
        'txtNameTop
        '
        Me.txtNameTop.Location = New System.Drawing.Point(940, 372)
        Me.txtNameTop.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNameTop.Name = "txtNameTop"
        Me.txtNameTop.Size = New System.Drawing.Size(108, 31)
        Me.txtNameTop.TabIndex = 930
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(800, 382)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 25)
        Me.Label3.TabIndex = 929
        Me.Label3.Text = "Center/Top:"
        '
        'cboNameFontSize
        '
        Me.cboNameFontSize.FormattingEnabled = True
        Me.cboNameFontSize.Location = New System.Drawing.Point(688, 374)
        Me.cboNameFontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboNameFontSize.Name = "cboNameFontSize"
        Me.cboNameFontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboNameFontSize.TabIndex = 928
        Me.cboNameFontSize.Text = "33"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(420, 336)
        Me.txtName.Margin = New System.Windows.Forms.Padding(6)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(882, 31)
        Me.txtName.TabIndex = 887
        Me.txtName.Text = "MUSTERMANN Max"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(414, 304)
        Me.lblName.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 25)
        Me.lblName.TabIndex = 927
        Me.lblName.Text = "Name"
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(36, 1254)
        Me.CheckBox24.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox24.TabIndex = 926
        Me.CheckBox24.Text = "?"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(36, 1210)
        Me.CheckBox23.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox23.TabIndex = 925
        Me.CheckBox23.Text = "?"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(36, 1165)
        Me.CheckBox22.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox22.TabIndex = 924
        Me.CheckBox22.Text = "?"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(36, 1121)
        Me.CheckBox21.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox21.TabIndex = 923
        Me.CheckBox21.Text = "?"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(36, 1077)
        Me.CheckBox20.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox20.TabIndex = 922
        Me.CheckBox20.Text = "?"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(36, 1033)
        Me.CheckBox19.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox19.TabIndex = 921
        Me.CheckBox19.Text = "?"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(36, 988)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox18.TabIndex = 920
        Me.CheckBox18.Text = "?"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(36, 944)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox17.TabIndex = 919
        Me.CheckBox17.Text = "?"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(36, 900)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox16.TabIndex = 918
        Me.CheckBox16.Text = "?"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(36, 856)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox15.TabIndex = 917
        Me.CheckBox15.Text = "?"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(36, 812)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox14.TabIndex = 916
        Me.CheckBox14.Text = "?"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(36, 767)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox13.TabIndex = 915
        Me.CheckBox13.Text = "?"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(36, 723)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox12.TabIndex = 914
        Me.CheckBox12.Text = "?"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(36, 679)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox11.TabIndex = 913
        Me.CheckBox11.Text = "?"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(36, 635)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox10.TabIndex = 912
        Me.CheckBox10.Text = "?"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(36, 590)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox9.TabIndex = 911
        Me.CheckBox9.Text = "?"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(36, 546)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox8.TabIndex = 910
        Me.CheckBox8.Text = "?"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(36, 502)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox7.TabIndex = 909
        Me.CheckBox7.Text = "?"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(36, 458)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox6.TabIndex = 908
        Me.CheckBox6.Text = "?"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(36, 413)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox5.TabIndex = 907
        Me.CheckBox5.Text = "?"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(36, 369)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox4.TabIndex = 906
        Me.CheckBox4.Text = "?"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(36, 325)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox3.TabIndex = 905
        Me.CheckBox3.Text = "?"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(36, 281)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox2.TabIndex = 904
        Me.CheckBox2.Text = "?"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(36, 237)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(56, 29)
        Me.CheckBox1.TabIndex = 903
        Me.CheckBox1.Text = "?"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox0
        '
        Me.CheckBox0.AutoSize = True
        Me.CheckBox0.Location = New System.Drawing.Point(36, 192)
        Me.CheckBox0.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox0.Name = "CheckBox0"
        Me.CheckBox0.Size = New System.Drawing.Size(163, 29)
        Me.CheckBox0.TabIndex = 885
        Me.CheckBox0.Text = "Alle Klassen"
        Me.CheckBox0.UseVisualStyleBackColor = True
        '
        'lblClasses
        '
        Me.lblClasses.AutoSize = True
        Me.lblClasses.Location = New System.Drawing.Point(30, 160)
        Me.lblClasses.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(77, 25)
        Me.lblClasses.TabIndex = 902
        Me.lblClasses.Text = "Klasse"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Blue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(24, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(459, 67)
        Me.Label7.TabIndex = 901
        Me.Label7.Text = "Urkunden Druck"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(1020, 365)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(6)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(282, 250)
        Me.ListView1.TabIndex = 900
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(868, 96)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(233, 29)
        Me.chkAlign.TabIndex = 899
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(688, 96)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(123, 29)
        Me.rbtQuer.TabIndex = 898
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(544, 96)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(6)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(126, 29)
        Me.rbtHoch.TabIndex = 897
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1064, 12)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(248, 69)
        Me.btnExit.TabIndex = 896
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnPrintSingle
        '
        Me.btnPrintSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrintSingle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintSingle.Location = New System.Drawing.Point(540, 156)
        Me.btnPrintSingle.Margin = New System.Windows.Forms.Padding(6)
        Me.btnPrintSingle.Name = "btnPrintSingle"
        Me.btnPrintSingle.Size = New System.Drawing.Size(248, 69)
        Me.btnPrintSingle.TabIndex = 895
        Me.btnPrintSingle.Text = "Einzeldruck"
        Me.btnPrintSingle.UseVisualStyleBackColor = False
        '
        'rtfDebug
        '
        Me.rtfDebug.Location = New System.Drawing.Point(1394, 65)
        Me.rtfDebug.Margin = New System.Windows.Forms.Padding(6)
        Me.rtfDebug.Name = "rtfDebug"
        Me.rtfDebug.Size = New System.Drawing.Size(608, 1171)
        Me.rtfDebug.TabIndex = 966
        Me.rtfDebug.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1183, 919)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 25)
        Me.Label1.TabIndex = 974
        Me.Label1.Text = "mm"
        '
        'txtInfo3Center
        '
        Me.txtInfo3Center.Location = New System.Drawing.Point(1059, 911)
        Me.txtInfo3Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo3Center.Name = "txtInfo3Center"
        Me.txtInfo3Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo3Center.TabIndex = 973
        '
        'txtInfo3Top
        '
        Me.txtInfo3Top.Location = New System.Drawing.Point(935, 911)
        Me.txtInfo3Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo3Top.Name = "txtInfo3Top"
        Me.txtInfo3Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo3Top.TabIndex = 972
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(795, 921)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 25)
        Me.Label2.TabIndex = 971
        Me.Label2.Text = "Center/Top:"
        '
        'cboInfo3FontSize
        '
        Me.cboInfo3FontSize.FormattingEnabled = True
        Me.cboInfo3FontSize.Location = New System.Drawing.Point(683, 913)
        Me.cboInfo3FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo3FontSize.Name = "cboInfo3FontSize"
        Me.cboInfo3FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo3FontSize.TabIndex = 970
        Me.cboInfo3FontSize.Text = "24"
        '
        'cboInfo3Font
        '
        Me.cboInfo3Font.FormattingEnabled = True
        Me.cboInfo3Font.Location = New System.Drawing.Point(415, 915)
        Me.cboInfo3Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo3Font.Name = "cboInfo3Font"
        Me.cboInfo3Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo3Font.TabIndex = 969
        Me.cboInfo3Font.Text = "Arial"
        '
        'txtInfo3
        '
        Me.txtInfo3.Location = New System.Drawing.Point(415, 875)
        Me.txtInfo3.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo3.Name = "txtInfo3"
        Me.txtInfo3.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo3.TabIndex = 967
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(409, 842)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 25)
        Me.Label8.TabIndex = 968
        Me.Label8.Text = "Info 3"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1189, 1028)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 25)
        Me.Label11.TabIndex = 982
        Me.Label11.Text = "mm"
        '
        'txtInfo4Center
        '
        Me.txtInfo4Center.Location = New System.Drawing.Point(1065, 1020)
        Me.txtInfo4Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo4Center.Name = "txtInfo4Center"
        Me.txtInfo4Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo4Center.TabIndex = 981
        '
        'txtInfo4Top
        '
        Me.txtInfo4Top.Location = New System.Drawing.Point(941, 1020)
        Me.txtInfo4Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo4Top.Name = "txtInfo4Top"
        Me.txtInfo4Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo4Top.TabIndex = 980
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(801, 1030)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 25)
        Me.Label20.TabIndex = 979
        Me.Label20.Text = "Center/Top:"
        '
        'cboInfo4FontSize
        '
        Me.cboInfo4FontSize.FormattingEnabled = True
        Me.cboInfo4FontSize.Location = New System.Drawing.Point(689, 1022)
        Me.cboInfo4FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo4FontSize.Name = "cboInfo4FontSize"
        Me.cboInfo4FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo4FontSize.TabIndex = 978
        Me.cboInfo4FontSize.Text = "24"
        '
        'cboInfo4Font
        '
        Me.cboInfo4Font.FormattingEnabled = True
        Me.cboInfo4Font.Location = New System.Drawing.Point(421, 1024)
        Me.cboInfo4Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo4Font.Name = "cboInfo4Font"
        Me.cboInfo4Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo4Font.TabIndex = 977
        Me.cboInfo4Font.Text = "Arial"
        '
        'txtInfo4
        '
        Me.txtInfo4.Location = New System.Drawing.Point(421, 984)
        Me.txtInfo4.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo4.Name = "txtInfo4"
        Me.txtInfo4.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo4.TabIndex = 975
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(415, 951)
        Me.Label21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 25)
        Me.Label21.TabIndex = 976
        Me.Label21.Text = "Info 4"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(1192, 1137)
        Me.Label22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 25)
        Me.Label22.TabIndex = 990
        Me.Label22.Text = "mm"
        '
        'txtInfo5Center
        '
        Me.txtInfo5Center.Location = New System.Drawing.Point(1068, 1129)
        Me.txtInfo5Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo5Center.Name = "txtInfo5Center"
        Me.txtInfo5Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo5Center.TabIndex = 989
        '
        'txtInfo5Top
        '
        Me.txtInfo5Top.Location = New System.Drawing.Point(944, 1129)
        Me.txtInfo5Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo5Top.Name = "txtInfo5Top"
        Me.txtInfo5Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo5Top.TabIndex = 988
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(804, 1139)
        Me.Label23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 25)
        Me.Label23.TabIndex = 987
        Me.Label23.Text = "Center/Top:"
        '
        'cboInfo5FontSize
        '
        Me.cboInfo5FontSize.FormattingEnabled = True
        Me.cboInfo5FontSize.Location = New System.Drawing.Point(692, 1131)
        Me.cboInfo5FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo5FontSize.Name = "cboInfo5FontSize"
        Me.cboInfo5FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo5FontSize.TabIndex = 986
        Me.cboInfo5FontSize.Text = "24"
        '
        'cboInfo5Font
        '
        Me.cboInfo5Font.FormattingEnabled = True
        Me.cboInfo5Font.Location = New System.Drawing.Point(424, 1133)
        Me.cboInfo5Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo5Font.Name = "cboInfo5Font"
        Me.cboInfo5Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo5Font.TabIndex = 985
        Me.cboInfo5Font.Text = "Arial"
        '
        'txtInfo5
        '
        Me.txtInfo5.Location = New System.Drawing.Point(424, 1093)
        Me.txtInfo5.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo5.Name = "txtInfo5"
        Me.txtInfo5.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo5.TabIndex = 983
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(418, 1060)
        Me.Label24.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 25)
        Me.Label24.TabIndex = 984
        Me.Label24.Text = "Info 5"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(1192, 1246)
        Me.Label25.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 25)
        Me.Label25.TabIndex = 998
        Me.Label25.Text = "mm"
        '
        'txtInfo6Center
        '
        Me.txtInfo6Center.Location = New System.Drawing.Point(1068, 1238)
        Me.txtInfo6Center.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo6Center.Name = "txtInfo6Center"
        Me.txtInfo6Center.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo6Center.TabIndex = 997
        '
        'txtInfo6Top
        '
        Me.txtInfo6Top.Location = New System.Drawing.Point(944, 1238)
        Me.txtInfo6Top.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo6Top.Name = "txtInfo6Top"
        Me.txtInfo6Top.Size = New System.Drawing.Size(108, 31)
        Me.txtInfo6Top.TabIndex = 996
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(804, 1248)
        Me.Label26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(125, 25)
        Me.Label26.TabIndex = 995
        Me.Label26.Text = "Center/Top:"
        '
        'cboInfo6FontSize
        '
        Me.cboInfo6FontSize.FormattingEnabled = True
        Me.cboInfo6FontSize.Location = New System.Drawing.Point(692, 1240)
        Me.cboInfo6FontSize.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo6FontSize.Name = "cboInfo6FontSize"
        Me.cboInfo6FontSize.Size = New System.Drawing.Size(96, 33)
        Me.cboInfo6FontSize.TabIndex = 994
        Me.cboInfo6FontSize.Text = "24"
        '
        'cboInfo6Font
        '
        Me.cboInfo6Font.FormattingEnabled = True
        Me.cboInfo6Font.Location = New System.Drawing.Point(424, 1242)
        Me.cboInfo6Font.Margin = New System.Windows.Forms.Padding(6)
        Me.cboInfo6Font.Name = "cboInfo6Font"
        Me.cboInfo6Font.Size = New System.Drawing.Size(254, 33)
        Me.cboInfo6Font.TabIndex = 993
        Me.cboInfo6Font.Text = "Arial"
        '
        'txtInfo6
        '
        Me.txtInfo6.Location = New System.Drawing.Point(424, 1202)
        Me.txtInfo6.Margin = New System.Windows.Forms.Padding(6)
        Me.txtInfo6.Name = "txtInfo6"
        Me.txtInfo6.Size = New System.Drawing.Size(882, 31)
        Me.txtInfo6.TabIndex = 991
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(418, 1169)
        Me.Label27.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 25)
        Me.Label27.TabIndex = 992
        Me.Label27.Text = "Info 6"
        '
        'frmRaceCertificates2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 1322)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtInfo6Center)
        Me.Controls.Add(Me.txtInfo6Top)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.cboInfo6FontSize)
        Me.Controls.Add(Me.cboInfo6Font)
        Me.Controls.Add(Me.txtInfo6)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtInfo5Center)
        Me.Controls.Add(Me.txtInfo5Top)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cboInfo5FontSize)
        Me.Controls.Add(Me.cboInfo5Font)
        Me.Controls.Add(Me.txtInfo5)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtInfo4Center)
        Me.Controls.Add(Me.txtInfo4Top)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cboInfo4FontSize)
        Me.Controls.Add(Me.cboInfo4Font)
        Me.Controls.Add(Me.txtInfo4)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInfo3Center)
        Me.Controls.Add(Me.txtInfo3Top)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboInfo3FontSize)
        Me.Controls.Add(Me.cboInfo3Font)
        Me.Controls.Add(Me.txtInfo3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.rtfDebug)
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
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtClassCenter)
        Me.Controls.Add(Me.txtClassTop)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboClassFontSize)
        Me.Controls.Add(Me.cboClassFont)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNameCenter)
        Me.Controls.Add(Me.txtNameTop)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboNameFontSize)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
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
        Me.Controls.Add(Me.lblClasses)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrintSingle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRaceCertificates2"
        Me.Text = "frmRaceCertificates2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkWithPoint As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrintTo As System.Windows.Forms.TextBox
    Friend WithEvents txtPrintFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnPrintPatch As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboNameFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtInfo2Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo2Top As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboInfo2FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo2Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtInfo1Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo1Top As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboInfo1FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo1Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPlaceCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtPlaceTop As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPlaceFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboPlaceFont As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtClassCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtClassTop As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboClassFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboClassFont As System.Windows.Forms.ComboBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNameCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtNameTop As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboNameFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblClasses As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrintSingle As System.Windows.Forms.Button
    Friend WithEvents rtfDebug As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInfo3Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo3Top As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboInfo3FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo3Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtInfo4Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo4Top As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboInfo4FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo4Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo4 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtInfo5Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo5Top As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboInfo5FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo5Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo5 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtInfo6Center As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo6Top As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboInfo6FontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboInfo6Font As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfo6 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
End Class
