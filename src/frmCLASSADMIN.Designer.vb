<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCLASSADMIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCLASSADMIN))
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.lblPostfix = New System.Windows.Forms.Label()
        Me.cboClasses = New System.Windows.Forms.ComboBox()
        Me.txtPostfix = New System.Windows.Forms.TextBox()
        Me.btnExchangeNow = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(12, 9)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(178, 13)
        Me.lblSelect.TabIndex = 0
        Me.lblSelect.Text = "Wähle eine vorhandene Klasse aus:"
        '
        'lblPostfix
        '
        Me.lblPostfix.AutoSize = True
        Me.lblPostfix.Location = New System.Drawing.Point(12, 65)
        Me.lblPostfix.Name = "lblPostfix"
        Me.lblPostfix.Size = New System.Drawing.Size(209, 13)
        Me.lblPostfix.TabIndex = 1
        Me.lblPostfix.Text = "Aktuelle Klasse wird mit ""postfix"" gesichert:"
        '
        'cboClasses
        '
        Me.cboClasses.FormattingEnabled = True
        Me.cboClasses.Location = New System.Drawing.Point(255, 6)
        Me.cboClasses.Name = "cboClasses"
        Me.cboClasses.Size = New System.Drawing.Size(225, 21)
        Me.cboClasses.TabIndex = 2
        '
        'txtPostfix
        '
        Me.txtPostfix.Location = New System.Drawing.Point(255, 62)
        Me.txtPostfix.Name = "txtPostfix"
        Me.txtPostfix.Size = New System.Drawing.Size(225, 20)
        Me.txtPostfix.TabIndex = 3
        Me.txtPostfix.Text = "bak"
        '
        'btnExchangeNow
        '
        Me.btnExchangeNow.Location = New System.Drawing.Point(339, 88)
        Me.btnExchangeNow.Name = "btnExchangeNow"
        Me.btnExchangeNow.Size = New System.Drawing.Size(141, 35)
        Me.btnExchangeNow.TabIndex = 4
        Me.btnExchangeNow.Text = "Klasse aktualisieren && sichern"
        Me.btnExchangeNow.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Yellow
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(1, 129)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(496, 23)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCLASSADMIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 154)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnExchangeNow)
        Me.Controls.Add(Me.txtPostfix)
        Me.Controls.Add(Me.cboClasses)
        Me.Controls.Add(Me.lblPostfix)
        Me.Controls.Add(Me.lblSelect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCLASSADMIN"
        Me.Text = "  Multi Klassen Verwaltung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents lblPostfix As System.Windows.Forms.Label
    Friend WithEvents cboClasses As System.Windows.Forms.ComboBox
    Friend WithEvents txtPostfix As System.Windows.Forms.TextBox
    Friend WithEvents btnExchangeNow As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
