<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDOCUMENTATION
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDOCUMENTATION))
        Me.rtfDocumentation = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtfDocumentation
        '
        Me.rtfDocumentation.Location = New System.Drawing.Point(81, 52)
        Me.rtfDocumentation.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rtfDocumentation.Name = "rtfDocumentation"
        Me.rtfDocumentation.ReadOnly = True
        Me.rtfDocumentation.Size = New System.Drawing.Size(132, 117)
        Me.rtfDocumentation.TabIndex = 0
        Me.rtfDocumentation.Text = ""
        '
        'frmDOCUMENTATION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1045, 690)
        Me.Controls.Add(Me.rtfDocumentation)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDOCUMENTATION"
        Me.Text = "frmDOCUMENTATION"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtfDocumentation As RichTextBox
End Class
