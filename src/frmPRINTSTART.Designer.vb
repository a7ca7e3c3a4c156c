<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPRINTSTART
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
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.lblCopies = New System.Windows.Forms.Label()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.rbtAllPages = New System.Windows.Forms.RadioButton()
        Me.rbtPages = New System.Windows.Forms.RadioButton()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Location = New System.Drawing.Point(12, 15)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(47, 13)
        Me.lblPrinter.TabIndex = 0
        Me.lblPrinter.Text = "Drucker:"
        '
        'cboPrinter
        '
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(130, 12)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(250, 21)
        Me.cboPrinter.TabIndex = 1
        '
        'lblCopies
        '
        Me.lblCopies.AutoSize = True
        Me.lblCopies.Location = New System.Drawing.Point(12, 45)
        Me.lblCopies.Name = "lblCopies"
        Me.lblCopies.Size = New System.Drawing.Size(42, 13)
        Me.lblCopies.TabIndex = 2
        Me.lblCopies.Text = "Kopien:"
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(130, 43)
        Me.nudCopies.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(60, 20)
        Me.nudCopies.TabIndex = 3
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbtAllPages
        '
        Me.rbtAllPages.AutoSize = True
        Me.rbtAllPages.Checked = True
        Me.rbtAllPages.Location = New System.Drawing.Point(12, 75)
        Me.rbtAllPages.Name = "rbtAllPages"
        Me.rbtAllPages.Size = New System.Drawing.Size(77, 17)
        Me.rbtAllPages.TabIndex = 4
        Me.rbtAllPages.TabStop = True
        Me.rbtAllPages.Text = "Alle Seiten"
        Me.rbtAllPages.UseVisualStyleBackColor = True
        '
        'rbtPages
        '
        Me.rbtPages.AutoSize = True
        Me.rbtPages.Location = New System.Drawing.Point(12, 100)
        Me.rbtPages.Name = "rbtPages"
        Me.rbtPages.Size = New System.Drawing.Size(112, 17)
        Me.rbtPages.TabIndex = 5
        Me.rbtPages.Text = "Seiten (z.B. 1,3):"
        Me.rbtPages.UseVisualStyleBackColor = True
        '
        'txtPages
        '
        Me.txtPages.Location = New System.Drawing.Point(130, 99)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.Size(250, 20)
        Me.txtPages.TabIndex = 6
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Location = New System.Drawing.Point(12, 132)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(68, 17)
        Me.chkPreview.TabIndex = 7
        Me.chkPreview.Text = "Vorschau"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(224, 165)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(305, 165)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmPRINTSTART
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 202)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.txtPages)
        Me.Controls.Add(Me.rbtPages)
        Me.Controls.Add(Me.rbtAllPages)
        Me.Controls.Add(Me.nudCopies)
        Me.Controls.Add(Me.lblCopies)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.lblPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPRINTSTART"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Drucken"
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents nudCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbtAllPages As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPages As System.Windows.Forms.RadioButton
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
