<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmABOUT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmABOUT))
        Me.rtfAbout = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'rtfAbout
        '
        Me.rtfAbout.Location = New System.Drawing.Point(387, 60)
        Me.rtfAbout.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfAbout.Name = "rtfAbout"
        Me.rtfAbout.ReadOnly = True
        Me.rtfAbout.Size = New System.Drawing.Size(139, 130)
        Me.rtfAbout.TabIndex = 0
        Me.rtfAbout.Text = ""
        '
        'frmABOUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1045, 690)
        Me.Controls.Add(Me.rtfAbout)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmABOUT"
        Me.Text = "frmABOUT"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtfAbout As System.Windows.Forms.RichTextBox
End Class
