<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyDB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopyDB))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCopyFrom = New System.Windows.Forms.TextBox()
        Me.txtCopyTo = New System.Windows.Forms.TextBox()
        Me.cboRegDB = New System.Windows.Forms.CheckBox()
        Me.cboCertDB = New System.Windows.Forms.CheckBox()
        Me.btnCopyNow = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date to Copy:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Copy to NEW date:"
        '
        'txtCopyFrom
        '
        Me.txtCopyFrom.Location = New System.Drawing.Point(290, 41)
        Me.txtCopyFrom.Name = "txtCopyFrom"
        Me.txtCopyFrom.Size = New System.Drawing.Size(174, 31)
        Me.txtCopyFrom.TabIndex = 2
        '
        'txtCopyTo
        '
        Me.txtCopyTo.Location = New System.Drawing.Point(290, 101)
        Me.txtCopyTo.Name = "txtCopyTo"
        Me.txtCopyTo.Size = New System.Drawing.Size(174, 31)
        Me.txtCopyTo.TabIndex = 3
        '
        'cboRegDB
        '
        Me.cboRegDB.AutoSize = True
        Me.cboRegDB.Checked = True
        Me.cboRegDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboRegDB.Location = New System.Drawing.Point(102, 162)
        Me.cboRegDB.Name = "cboRegDB"
        Me.cboRegDB.Size = New System.Drawing.Size(194, 29)
        Me.cboRegDB.TabIndex = 4
        Me.cboRegDB.Text = "Registration DB"
        Me.cboRegDB.UseVisualStyleBackColor = True
        '
        'cboCertDB
        '
        Me.cboCertDB.AutoSize = True
        Me.cboCertDB.Checked = True
        Me.cboCertDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboCertDB.Location = New System.Drawing.Point(102, 214)
        Me.cboCertDB.Name = "cboCertDB"
        Me.cboCertDB.Size = New System.Drawing.Size(187, 29)
        Me.cboCertDB.TabIndex = 5
        Me.cboCertDB.Text = "Certificates DB"
        Me.cboCertDB.UseVisualStyleBackColor = True
        '
        'btnCopyNow
        '
        Me.btnCopyNow.Location = New System.Drawing.Point(43, 260)
        Me.btnCopyNow.Name = "btnCopyNow"
        Me.btnCopyNow.Size = New System.Drawing.Size(421, 58)
        Me.btnCopyNow.TabIndex = 6
        Me.btnCopyNow.Text = "Copy NOW !!"
        Me.btnCopyNow.UseVisualStyleBackColor = True
        '
        'frmCopyDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 351)
        Me.Controls.Add(Me.btnCopyNow)
        Me.Controls.Add(Me.cboCertDB)
        Me.Controls.Add(Me.cboRegDB)
        Me.Controls.Add(Me.txtCopyTo)
        Me.Controls.Add(Me.txtCopyFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopyDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Copy REG- & CERT Databases"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCopyFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtCopyTo As System.Windows.Forms.TextBox
    Friend WithEvents cboRegDB As System.Windows.Forms.CheckBox
    Friend WithEvents cboCertDB As System.Windows.Forms.CheckBox
    Friend WithEvents btnCopyNow As System.Windows.Forms.Button
End Class
