<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyncDB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSyncDB))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSrcLastname = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSrcFirstname = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSrcNation = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSrcNation = New System.Windows.Forms.TextBox()
        Me.txtSrcPlate = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSrcClub = New System.Windows.Forms.TextBox()
        Me.lblTarLastname = New System.Windows.Forms.Label()
        Me.lblTarFirstname = New System.Windows.Forms.Label()
        Me.lblTarNation = New System.Windows.Forms.Label()
        Me.lblTarPlate = New System.Windows.Forms.Label()
        Me.lblTarClub = New System.Windows.Forms.Label()
        Me.btnCommand = New System.Windows.Forms.Button()
        Me.lblDBInfo = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTarLicense = New System.Windows.Forms.Label()
        Me.lblSrcLicense = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Race DB:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Riders Adressbook:"
        '
        'lblSrcLastname
        '
        Me.lblSrcLastname.AutoSize = True
        Me.lblSrcLastname.Location = New System.Drawing.Point(290, 113)
        Me.lblSrcLastname.Name = "lblSrcLastname"
        Me.lblSrcLastname.Size = New System.Drawing.Size(160, 25)
        Me.lblSrcLastname.TabIndex = 2
        Me.lblSrcLastname.Text = "lblSrcLastname"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 25)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Lastname"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(522, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 25)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Firstname"
        '
        'lblSrcFirstname
        '
        Me.lblSrcFirstname.AutoSize = True
        Me.lblSrcFirstname.Location = New System.Drawing.Point(522, 113)
        Me.lblSrcFirstname.Name = "lblSrcFirstname"
        Me.lblSrcFirstname.Size = New System.Drawing.Size(161, 25)
        Me.lblSrcFirstname.TabIndex = 5
        Me.lblSrcFirstname.Text = "lblSrcFirstname"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(717, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Nation"
        '
        'lblSrcNation
        '
        Me.lblSrcNation.AutoSize = True
        Me.lblSrcNation.Location = New System.Drawing.Point(722, 113)
        Me.lblSrcNation.Name = "lblSrcNation"
        Me.lblSrcNation.Size = New System.Drawing.Size(0, 25)
        Me.lblSrcNation.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(828, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 25)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Plate"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(828, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 25)
        Me.Label7.TabIndex = 9
        '
        'txtSrcNation
        '
        Me.txtSrcNation.Location = New System.Drawing.Point(722, 107)
        Me.txtSrcNation.Name = "txtSrcNation"
        Me.txtSrcNation.Size = New System.Drawing.Size(100, 31)
        Me.txtSrcNation.TabIndex = 10
        Me.txtSrcNation.Text = "tSNation"
        '
        'txtSrcPlate
        '
        Me.txtSrcPlate.Location = New System.Drawing.Point(833, 107)
        Me.txtSrcPlate.Name = "txtSrcPlate"
        Me.txtSrcPlate.Size = New System.Drawing.Size(100, 31)
        Me.txtSrcPlate.TabIndex = 11
        Me.txtSrcPlate.Text = "tSPlate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1074, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 25)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Club"
        '
        'txtSrcClub
        '
        Me.txtSrcClub.Location = New System.Drawing.Point(1079, 107)
        Me.txtSrcClub.Name = "txtSrcClub"
        Me.txtSrcClub.Size = New System.Drawing.Size(528, 31)
        Me.txtSrcClub.TabIndex = 13
        Me.txtSrcClub.Text = "tSClub"
        '
        'lblTarLastname
        '
        Me.lblTarLastname.AutoSize = True
        Me.lblTarLastname.Location = New System.Drawing.Point(290, 168)
        Me.lblTarLastname.Name = "lblTarLastname"
        Me.lblTarLastname.Size = New System.Drawing.Size(160, 25)
        Me.lblTarLastname.TabIndex = 14
        Me.lblTarLastname.Text = "lblTarLastname"
        '
        'lblTarFirstname
        '
        Me.lblTarFirstname.AutoSize = True
        Me.lblTarFirstname.Location = New System.Drawing.Point(522, 168)
        Me.lblTarFirstname.Name = "lblTarFirstname"
        Me.lblTarFirstname.Size = New System.Drawing.Size(161, 25)
        Me.lblTarFirstname.TabIndex = 15
        Me.lblTarFirstname.Text = "lblTarFirstname"
        '
        'lblTarNation
        '
        Me.lblTarNation.AutoSize = True
        Me.lblTarNation.Location = New System.Drawing.Point(717, 168)
        Me.lblTarNation.Name = "lblTarNation"
        Me.lblTarNation.Size = New System.Drawing.Size(92, 25)
        Me.lblTarNation.TabIndex = 16
        Me.lblTarNation.Text = "lTNation"
        '
        'lblTarPlate
        '
        Me.lblTarPlate.AutoSize = True
        Me.lblTarPlate.Location = New System.Drawing.Point(828, 168)
        Me.lblTarPlate.Name = "lblTarPlate"
        Me.lblTarPlate.Size = New System.Drawing.Size(79, 25)
        Me.lblTarPlate.TabIndex = 17
        Me.lblTarPlate.Text = "lTPlate"
        '
        'lblTarClub
        '
        Me.lblTarClub.AutoSize = True
        Me.lblTarClub.Location = New System.Drawing.Point(1074, 168)
        Me.lblTarClub.Name = "lblTarClub"
        Me.lblTarClub.Size = New System.Drawing.Size(74, 25)
        Me.lblTarClub.TabIndex = 18
        Me.lblTarClub.Text = "lTClub"
        '
        'btnCommand
        '
        Me.btnCommand.ForeColor = System.Drawing.Color.Blue
        Me.btnCommand.Location = New System.Drawing.Point(1079, 214)
        Me.btnCommand.Name = "btnCommand"
        Me.btnCommand.Size = New System.Drawing.Size(528, 40)
        Me.btnCommand.TabIndex = 19
        Me.btnCommand.Text = "btnCommand"
        Me.btnCommand.UseVisualStyleBackColor = True
        '
        'lblDBInfo
        '
        Me.lblDBInfo.AutoSize = True
        Me.lblDBInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblDBInfo.Location = New System.Drawing.Point(39, 228)
        Me.lblDBInfo.Name = "lblDBInfo"
        Me.lblDBInfo.Size = New System.Drawing.Size(98, 25)
        Me.lblDBInfo.TabIndex = 20
        Me.lblDBInfo.Text = "lblDBInfo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(946, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 25)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "License"
        '
        'lblTarLicense
        '
        Me.lblTarLicense.AutoSize = True
        Me.lblTarLicense.Location = New System.Drawing.Point(946, 168)
        Me.lblTarLicense.Name = "lblTarLicense"
        Me.lblTarLicense.Size = New System.Drawing.Size(105, 25)
        Me.lblTarLicense.TabIndex = 23
        Me.lblTarLicense.Text = "lTLicense"
        '
        'lblSrcLicense
        '
        Me.lblSrcLicense.AutoSize = True
        Me.lblSrcLicense.Location = New System.Drawing.Point(946, 110)
        Me.lblSrcLicense.Name = "lblSrcLicense"
        Me.lblSrcLicense.Size = New System.Drawing.Size(105, 25)
        Me.lblSrcLicense.TabIndex = 24
        Me.lblSrcLicense.Text = "lTLicense"
        '
        'frmSyncDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1716, 285)
        Me.Controls.Add(Me.lblSrcLicense)
        Me.Controls.Add(Me.lblTarLicense)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDBInfo)
        Me.Controls.Add(Me.btnCommand)
        Me.Controls.Add(Me.lblTarClub)
        Me.Controls.Add(Me.lblTarPlate)
        Me.Controls.Add(Me.lblTarNation)
        Me.Controls.Add(Me.lblTarFirstname)
        Me.Controls.Add(Me.lblTarLastname)
        Me.Controls.Add(Me.txtSrcClub)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSrcPlate)
        Me.Controls.Add(Me.txtSrcNation)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSrcNation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSrcFirstname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSrcLastname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSyncDB"
        Me.Text = "  Syncronize RACE DB + RIDERS ADRESSBOOK"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSrcLastname As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSrcFirstname As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSrcNation As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSrcNation As System.Windows.Forms.TextBox
    Friend WithEvents txtSrcPlate As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSrcClub As System.Windows.Forms.TextBox
    Friend WithEvents lblTarLastname As System.Windows.Forms.Label
    Friend WithEvents lblTarFirstname As System.Windows.Forms.Label
    Friend WithEvents lblTarNation As System.Windows.Forms.Label
    Friend WithEvents lblTarPlate As System.Windows.Forms.Label
    Friend WithEvents lblTarClub As System.Windows.Forms.Label
    Friend WithEvents btnCommand As System.Windows.Forms.Button
    Friend WithEvents lblDBInfo As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTarLicense As System.Windows.Forms.Label
    Friend WithEvents lblSrcLicense As System.Windows.Forms.Label
End Class
