<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHISTORY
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHISTORY))
        Me.rtfHISTORY = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtfHISTORY
        '
        Me.rtfHISTORY.Location = New System.Drawing.Point(76, 52)
        Me.rtfHISTORY.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfHISTORY.Name = "rtfHISTORY"
        Me.rtfHISTORY.ReadOnly = True
        Me.rtfHISTORY.Size = New System.Drawing.Size(132, 117)
        Me.rtfHISTORY.TabIndex = 0
        Me.rtfHISTORY.Text = ""
        '
        'frmHISTORY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1045, 690)
        Me.Controls.Add(Me.rtfHISTORY)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHISTORY"
        Me.Text = "frmHISTORY"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtfHISTORY As System.Windows.Forms.RichTextBox
End Class
