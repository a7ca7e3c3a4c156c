<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLICENSE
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
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblCurrentCode = New System.Windows.Forms.Label()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblOwnerName = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.txtA = New System.Windows.Forms.TextBox()
        Me.txtB = New System.Windows.Forms.TextBox()
        Me.txtC = New System.Windows.Forms.TextBox()
        Me.txtD = New System.Windows.Forms.TextBox()
        Me.txtE = New System.Windows.Forms.TextBox()
        Me.txtF = New System.Windows.Forms.TextBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblRestart = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.Location = New System.Drawing.Point(12, 12)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(85, 13)
        Me.lblCurrent.TabIndex = 0
        Me.lblCurrent.Text = "Aktueller Code:"
        '
        'lblCurrentCode
        '
        Me.lblCurrentCode.Location = New System.Drawing.Point(130, 12)
        Me.lblCurrentCode.Name = "lblCurrentCode"
        Me.lblCurrentCode.Size = New System.Drawing.Size(370, 13)
        Me.lblCurrentCode.TabIndex = 1
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Location = New System.Drawing.Point(12, 35)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(79, 13)
        Me.lblOwner.TabIndex = 2
        Me.lblOwner.Text = "Lizenziert für:"
        '
        'lblOwnerName
        '
        Me.lblOwnerName.Location = New System.Drawing.Point(130, 35)
        Me.lblOwnerName.Name = "lblOwnerName"
        Me.lblOwnerName.Size = New System.Drawing.Size(370, 13)
        Me.lblOwnerName.TabIndex = 3
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.Location = New System.Drawing.Point(12, 68)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(95, 13)
        Me.lblNew.TabIndex = 4
        Me.lblNew.Text = "Neuer Code (A-F):"
        '
        'txtA
        '
        Me.txtA.Location = New System.Drawing.Point(130, 65)
        Me.txtA.Name = "txtA"
        Me.txtA.Size = New System.Drawing.Size(56, 20)
        Me.txtA.TabIndex = 5
        '
        'txtB
        '
        Me.txtB.Location = New System.Drawing.Point(192, 65)
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(56, 20)
        Me.txtB.TabIndex = 6
        '
        'txtC
        '
        Me.txtC.Location = New System.Drawing.Point(254, 65)
        Me.txtC.Name = "txtC"
        Me.txtC.Size = New System.Drawing.Size(56, 20)
        Me.txtC.TabIndex = 7
        '
        'txtD
        '
        Me.txtD.Location = New System.Drawing.Point(316, 65)
        Me.txtD.Name = "txtD"
        Me.txtD.Size = New System.Drawing.Size(56, 20)
        Me.txtD.TabIndex = 8
        '
        'txtE
        '
        Me.txtE.Location = New System.Drawing.Point(378, 65)
        Me.txtE.Name = "txtE"
        Me.txtE.Size = New System.Drawing.Size(56, 20)
        Me.txtE.TabIndex = 9
        '
        'txtF
        '
        Me.txtF.Location = New System.Drawing.Point(440, 65)
        Me.txtF.Name = "txtF"
        Me.txtF.Size = New System.Drawing.Size(56, 20)
        Me.txtF.TabIndex = 10
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(339, 95)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(161, 35)
        Me.btnApply.TabIndex = 11
        Me.btnApply.Text = "Code speichern && prüfen"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblRestart
        '
        Me.lblRestart.Location = New System.Drawing.Point(12, 138)
        Me.lblRestart.Name = "lblRestart"
        Me.lblRestart.Size = New System.Drawing.Size(488, 13)
        Me.lblRestart.TabIndex = 12
        Me.lblRestart.Text = "Ein neuer Code wird nach einem Neustart des Programms vollständig wirksam."
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Yellow
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(1, 160)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(516, 23)
        Me.lblInfo.TabIndex = 13
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmLICENSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 184)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblRestart)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.txtF)
        Me.Controls.Add(Me.txtE)
        Me.Controls.Add(Me.txtD)
        Me.Controls.Add(Me.txtC)
        Me.Controls.Add(Me.txtB)
        Me.Controls.Add(Me.txtA)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.lblOwnerName)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblCurrentCode)
        Me.Controls.Add(Me.lblCurrent)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLICENSE"
        Me.Text = "  Lizenzierung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents lblCurrentCode As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblOwnerName As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents txtA As System.Windows.Forms.TextBox
    Friend WithEvents txtB As System.Windows.Forms.TextBox
    Friend WithEvents txtC As System.Windows.Forms.TextBox
    Friend WithEvents txtD As System.Windows.Forms.TextBox
    Friend WithEvents txtE As System.Windows.Forms.TextBox
    Friend WithEvents txtF As System.Windows.Forms.TextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblRestart As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
