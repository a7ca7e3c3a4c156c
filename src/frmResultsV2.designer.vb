<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResultsV2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResultsV2))
        Me.btnExport = New System.Windows.Forms.Button()
        Me.prgBarText = New System.Windows.Forms.Label()
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.rtfRuns = New System.Windows.Forms.RichTextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.rtfPreView = New System.Windows.Forms.RichTextBox()
        Me.lblForm = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.chkAlign = New System.Windows.Forms.CheckBox()
        Me.rbtQuer = New System.Windows.Forms.RadioButton()
        Me.rbtHoch = New System.Windows.Forms.RadioButton()
        Me.btnRaceCertificates = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.Cyan
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(634, 11)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(146, 43)
        Me.btnExport.TabIndex = 812
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'prgBarText
        '
        Me.prgBarText.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.prgBarText.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBarText.ForeColor = System.Drawing.Color.Yellow
        Me.prgBarText.Location = New System.Drawing.Point(335, 175)
        Me.prgBarText.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.prgBarText.Name = "prgBarText"
        Me.prgBarText.Size = New System.Drawing.Size(445, 27)
        Me.prgBarText.TabIndex = 811
        Me.prgBarText.Text = "Searching in process - please wait !"
        Me.prgBarText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.prgBarText.Visible = False
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(335, 204)
        Me.prgBar.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(445, 43)
        Me.prgBar.TabIndex = 810
        Me.prgBar.Visible = False
        '
        'rtfRuns
        '
        Me.rtfRuns.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rtfRuns.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfRuns.Location = New System.Drawing.Point(12, 81)
        Me.rtfRuns.Name = "rtfRuns"
        Me.rtfRuns.Size = New System.Drawing.Size(589, 320)
        Me.rtfRuns.TabIndex = 809
        Me.rtfRuns.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(478, 11)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(146, 43)
        Me.btnPrint.TabIndex = 808
        Me.btnPrint.Text = "Drucken"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'rtfPreView
        '
        Me.rtfPreView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rtfPreView.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfPreView.Location = New System.Drawing.Point(604, 81)
        Me.rtfPreView.Name = "rtfPreView"
        Me.rtfPreView.Size = New System.Drawing.Size(589, 320)
        Me.rtfPreView.TabIndex = 807
        Me.rtfPreView.Text = ""
        '
        'lblForm
        '
        Me.lblForm.AutoSize = True
        Me.lblForm.BackColor = System.Drawing.Color.Blue
        Me.lblForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm.ForeColor = System.Drawing.Color.Yellow
        Me.lblForm.Location = New System.Drawing.Point(12, 19)
        Me.lblForm.Name = "lblForm"
        Me.lblForm.Size = New System.Drawing.Size(279, 33)
        Me.lblForm.TabIndex = 806
        Me.lblForm.Text = "ERGEBNISLISTEN"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1046, 11)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(146, 43)
        Me.btnExit.TabIndex = 805
        Me.btnExit.Text = "Beenden"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(614, 396)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(226, 150)
        Me.ListView1.TabIndex = 804
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'chkAlign
        '
        Me.chkAlign.AutoSize = True
        Me.chkAlign.Location = New System.Drawing.Point(634, 58)
        Me.chkAlign.Name = "chkAlign"
        Me.chkAlign.Size = New System.Drawing.Size(118, 17)
        Me.chkAlign.TabIndex = 803
        Me.chkAlign.Text = "ListviewAlignCenter"
        Me.chkAlign.UseVisualStyleBackColor = True
        '
        'rbtQuer
        '
        Me.rbtQuer.AutoSize = True
        Me.rbtQuer.Location = New System.Drawing.Point(551, 58)
        Me.rbtQuer.Name = "rbtQuer"
        Me.rbtQuer.Size = New System.Drawing.Size(64, 17)
        Me.rbtQuer.TabIndex = 802
        Me.rbtQuer.Text = "A4-Quer"
        Me.rbtQuer.UseVisualStyleBackColor = True
        '
        'rbtHoch
        '
        Me.rbtHoch.AutoSize = True
        Me.rbtHoch.Checked = True
        Me.rbtHoch.Location = New System.Drawing.Point(478, 58)
        Me.rbtHoch.Name = "rbtHoch"
        Me.rbtHoch.Size = New System.Drawing.Size(67, 17)
        Me.rbtHoch.TabIndex = 801
        Me.rbtHoch.TabStop = True
        Me.rbtHoch.Text = "A4-Hoch"
        Me.rbtHoch.UseVisualStyleBackColor = True
        '
        'btnRaceCertificates
        '
        Me.btnRaceCertificates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRaceCertificates.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRaceCertificates.Location = New System.Drawing.Point(803, 11)
        Me.btnRaceCertificates.Name = "btnRaceCertificates"
        Me.btnRaceCertificates.Size = New System.Drawing.Size(189, 43)
        Me.btnRaceCertificates.TabIndex = 813
        Me.btnRaceCertificates.Text = "=> Urkunden"
        Me.btnRaceCertificates.UseVisualStyleBackColor = False
        '
        'frmResultsV2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1102, 596)
        Me.Controls.Add(Me.btnRaceCertificates)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.prgBarText)
        Me.Controls.Add(Me.prgBar)
        Me.Controls.Add(Me.rtfRuns)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.rtfPreView)
        Me.Controls.Add(Me.lblForm)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.chkAlign)
        Me.Controls.Add(Me.rbtQuer)
        Me.Controls.Add(Me.rbtHoch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResultsV2"
        Me.Text = "frmResultsV2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents prgBarText As System.Windows.Forms.Label
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents rtfRuns As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents rtfPreView As System.Windows.Forms.RichTextBox
    Friend WithEvents lblForm As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents btnRaceCertificates As System.Windows.Forms.Button
End Class
