<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmREINVOICE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmREINVOICE))
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.cboSelection = New System.Windows.Forms.ComboBox()
        Me.txtSelection = New System.Windows.Forms.TextBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.grpClubs = New System.Windows.Forms.GroupBox()
        Me.chkSelAllClubs = New System.Windows.Forms.CheckBox()
        Me.grpRiders = New System.Windows.Forms.GroupBox()
        Me.chkSelAllRiders = New System.Windows.Forms.CheckBox()
        Me.btnUpdateRiders = New System.Windows.Forms.Button()
        Me.chkAmateurs = New System.Windows.Forms.CheckBox()
        Me.chkLicence = New System.Windows.Forms.CheckBox()
        Me.chkOpen = New System.Windows.Forms.CheckBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.rbtPayCash = New System.Windows.Forms.RadioButton()
        Me.rbtPayTransfer = New System.Windows.Forms.RadioButton()
        Me.btnGotoRegistration = New System.Windows.Forms.Button()
        Me.pnlPayMode = New System.Windows.Forms.Panel()
        Me.grpClubs.SuspendLayout()
        Me.grpRiders.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(1247, 68)
        Me.chkAlign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(152, 21)
        Me.chkAlign.TabIndex = 455
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(1152, 68)
        Me.rbtQuer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(83, 21)
        Me.rbtQuer.TabIndex = 454
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(1056, 68)
        Me.rbtHoch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(84, 21)
        Me.rbtHoch.TabIndex = 453
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'cboSelection
        '
        Me.cboSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelection.FormattingEnabled = True
        Me.cboSelection.Location = New System.Drawing.Point(19, 59)
        Me.cboSelection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboSelection.Name = "cboSelection"
        Me.cboSelection.Size = New System.Drawing.Size(855, 33)
        Me.cboSelection.TabIndex = 452
        '
        'txtSelection
        '
        Me.txtSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelection.Location = New System.Drawing.Point(19, 100)
        Me.txtSelection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtSelection.Name = "txtSelection"
        Me.txtSelection.Size = New System.Drawing.Size(855, 26)
        Me.txtSelection.TabIndex = 440
        Me.txtSelection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Olive
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1403, 14)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 44)
        Me.btnExit.TabIndex = 438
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
        Me.btnPrint.TabIndex = 434
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'grpClubs
        '
        Me.grpClubs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpClubs.Controls.Add(Me.chkSelAllClubs)
        Me.grpClubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpClubs.Location = New System.Drawing.Point(13, 180)
        Me.grpClubs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpClubs.Name = "grpClubs"
        Me.grpClubs.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpClubs.Size = New System.Drawing.Size(780, 411)
        Me.grpClubs.TabIndex = 461
        Me.grpClubs.TabStop = False
        Me.grpClubs.Text = " Selektion nach Verein "
        '
        'chkSelAllClubs
        '
        Me.chkSelAllClubs.AutoSize = True
        Me.chkSelAllClubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelAllClubs.Location = New System.Drawing.Point(23, 25)
        Me.chkSelAllClubs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSelAllClubs.Name = "chkSelAllClubs"
        Me.chkSelAllClubs.Size = New System.Drawing.Size(195, 21)
        Me.chkSelAllClubs.TabIndex = 0
        Me.chkSelAllClubs.Text = "Alle Vereine an-/abwählen"
        Me.chkSelAllClubs.UseVisualStyleBackColor = True
        '
        'grpRiders
        '
        Me.grpRiders.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpRiders.Controls.Add(Me.chkSelAllRiders)
        Me.grpRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRiders.Location = New System.Drawing.Point(801, 180)
        Me.grpRiders.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpRiders.Name = "grpRiders"
        Me.grpRiders.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpRiders.Size = New System.Drawing.Size(780, 411)
        Me.grpRiders.TabIndex = 462
        Me.grpRiders.TabStop = False
        Me.grpRiders.Text = " Selektion nach Fahrer "
        '
        'chkSelAllRiders
        '
        Me.chkSelAllRiders.AutoSize = True
        Me.chkSelAllRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelAllRiders.Location = New System.Drawing.Point(23, 25)
        Me.chkSelAllRiders.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSelAllRiders.Name = "chkSelAllRiders"
        Me.chkSelAllRiders.Size = New System.Drawing.Size(184, 21)
        Me.chkSelAllRiders.TabIndex = 2
        Me.chkSelAllRiders.Text = "AlleFahrer an-/abwählen"
        Me.chkSelAllRiders.UseVisualStyleBackColor = True
        '
        'btnUpdateRiders
        '
        Me.btnUpdateRiders.BackColor = System.Drawing.Color.Yellow
        Me.btnUpdateRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateRiders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUpdateRiders.Location = New System.Drawing.Point(801, 134)
        Me.btnUpdateRiders.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnUpdateRiders.Name = "btnUpdateRiders"
        Me.btnUpdateRiders.Size = New System.Drawing.Size(431, 27)
        Me.btnUpdateRiders.TabIndex = 465
        Me.btnUpdateRiders.Text = "Fahrer Update / Anzeigen zu selektierten Vereinen"
        Me.btnUpdateRiders.UseVisualStyleBackColor = False
        '
        'chkAmateurs
        '
        Me.chkAmateurs.AutoSize = True
        Me.chkAmateurs.Checked = True
        Me.chkAmateurs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAmateurs.Location = New System.Drawing.Point(19, 132)
        Me.chkAmateurs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAmateurs.Name = "chkAmateurs"
        Me.chkAmateurs.Size = New System.Drawing.Size(131, 21)
        Me.chkAmateurs.TabIndex = 466
        Me.chkAmateurs.Text = "Amateurklassen"
        Me.chkAmateurs.UseVisualStyleBackColor = True
        '
        'chkLicence
        '
        Me.chkLicence.AutoSize = True
        Me.chkLicence.Checked = True
        Me.chkLicence.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLicence.Location = New System.Drawing.Point(161, 132)
        Me.chkLicence.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkLicence.Name = "chkLicence"
        Me.chkLicence.Size = New System.Drawing.Size(112, 21)
        Me.chkLicence.TabIndex = 467
        Me.chkLicence.Text = "Lizenklassen"
        Me.chkLicence.UseVisualStyleBackColor = True
        '
        'chkOpen
        '
        Me.chkOpen.AutoSize = True
        Me.chkOpen.Checked = True
        Me.chkOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpen.Location = New System.Drawing.Point(285, 132)
        Me.chkOpen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(113, 21)
        Me.chkOpen.TabIndex = 468
        Me.chkOpen.Text = "Openklassen"
        Me.chkOpen.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(709, 506)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(189, 162)
        Me.ListView1.TabIndex = 500
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'rbtPayCash
        '
        Me.rbtPayCash.AutoSize = True
        Me.rbtPayCash.Location = New System.Drawing.Point(0, 0)
        Me.rbtPayCash.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbtPayCash.Name = "rbtPayCash"
        Me.rbtPayCash.Size = New System.Drawing.Size(229, 21)
        Me.rbtPayCash.TabIndex = 501
        Me.rbtPayCash.TabStop = True
        Me.rbtPayCash.Text = "Rechnung wird in Bar beglichen"
        Me.rbtPayCash.UseVisualStyleBackColor = True
        '
        'rbtPayTransfer
        '
        Me.rbtPayTransfer.AutoSize = True
        Me.rbtPayTransfer.Location = New System.Drawing.Point(0, 25)
        Me.rbtPayTransfer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbtPayTransfer.Name = "rbtPayTransfer"
        Me.rbtPayTransfer.Size = New System.Drawing.Size(349, 21)
        Me.rbtPayTransfer.TabIndex = 502
        Me.rbtPayTransfer.TabStop = True
        Me.rbtPayTransfer.Text = "Rechnung wird per Banküberweisung durchgeführt"
        Me.rbtPayTransfer.UseVisualStyleBackColor = True
        '
        'btnGotoRegistration
        '
        Me.btnGotoRegistration.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGotoRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGotoRegistration.Location = New System.Drawing.Point(927, 15)
        Me.btnGotoRegistration.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnGotoRegistration.Name = "btnGotoRegistration"
        Me.btnGotoRegistration.Size = New System.Drawing.Size(335, 44)
        Me.btnGotoRegistration.TabIndex = 540
        Me.btnGotoRegistration.Text = "=> Fahrer  Registrierung"
        Me.btnGotoRegistration.UseVisualStyleBackColor = False
        '
        'pnlPayMode
        '
        Me.pnlPayMode.Controls.Add(Me.rbtPayTransfer)
        Me.pnlPayMode.Controls.Add(Me.rbtPayCash)
        Me.pnlPayMode.Location = New System.Drawing.Point(1259, 105)
        Me.pnlPayMode.Name = "pnlPayMode"
        Me.pnlPayMode.Size = New System.Drawing.Size(352, 48)
        Me.pnlPayMode.TabIndex = 503
        '
        'frmREINVOICE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1604, 726)
        Me.Controls.Add(Me.btnGotoRegistration)
        Me.Controls.Add(Me.pnlPayMode)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkOpen)
        Me.Controls.Add(Me.chkLicence)
        Me.Controls.Add(Me.chkAmateurs)
        Me.Controls.Add(Me.btnUpdateRiders)
        Me.Controls.Add(Me.grpRiders)
        Me.Controls.Add(Me.grpClubs)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Controls.Add(Me.cboSelection)
        Me.Controls.Add(Me.txtSelection)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmREINVOICE"
        Me.Text = "frmREINVOICE"
        Me.grpClubs.ResumeLayout(False)
        Me.grpClubs.PerformLayout()
        Me.grpRiders.ResumeLayout(False)
        Me.grpRiders.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelection As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents grpClubs As System.Windows.Forms.GroupBox
    Friend WithEvents grpRiders As System.Windows.Forms.GroupBox
    Friend WithEvents chkSelAllClubs As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelAllRiders As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdateRiders As System.Windows.Forms.Button
    Friend WithEvents chkAmateurs As System.Windows.Forms.CheckBox
    Friend WithEvents chkLicence As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents rbtPayCash As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPayTransfer As System.Windows.Forms.RadioButton
    Friend WithEvents btnGotoRegistration As System.Windows.Forms.Button
    Friend WithEvents pnlPayMode As System.Windows.Forms.Panel
End Class
