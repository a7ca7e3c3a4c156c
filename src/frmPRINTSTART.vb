Imports System.Drawing.Printing

''' <summary>
''' Print start dialog: printer, number of copies, all pages or a page list such as "1,3",
''' preview or print. The caller sets PrinterName and Copies before ShowDialog and reads Cancel,
''' Preview, PrinterName and Copies after it; the page choice goes to modPRINT (PrintAllPages,
''' GetPrintPages), where clsListviewPrint reads it.
''' </summary>
Public Class frmPRINTSTART

    Private formname As String = "frmPRINTSTART"

    ''' <summary>
    ''' Only a key to keep settings of different prints apart; kept, not used otherwise.
    ''' </summary>
    Public Property FormularName As String
    ''' <summary>
    ''' In: the printer to preselect, Nothing for the default printer. Out: the chosen printer.
    ''' </summary>
    Public Property PrinterName As String
    Public Property Copies As Integer = 1
    Public Property Preview As Boolean = False
    ''' <summary>
    ''' True unless the dialog was left with OK, so closing the window counts as cancel.
    ''' </summary>
    Public Property Cancel As Boolean = True

    Private Sub frmPRINTSTART_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sPrinter As String
        Try
            InitLanguage()
            Cancel = True
            For Each sPrinter In PrinterSettings.InstalledPrinters
                cboPrinter.Items.Add(sPrinter)
            Next
            sPrinter = PrinterName
            If sPrinter = "" Then sPrinter = New PrinterSettings().PrinterName
            cboPrinter.SelectedIndex = cboPrinter.Items.IndexOf(sPrinter)
            If cboPrinter.SelectedIndex < 0 And cboPrinter.Items.Count > 0 Then cboPrinter.SelectedIndex = 0
            nudCopies.Value = Math.Max(nudCopies.Minimum, Math.Min(nudCopies.Maximum, Copies))
            chkPreview.Checked = Preview
        Catch ex As Exception
            LogError(Err, formname, "frmPRINTSTART_Load")
            MsgBox("Error while reading the installed printers", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub InitLanguage()
        Me.Text = lang("  Drucken", "  Print")
        lblPrinter.Text = lang("Drucker:", "Printer:")
        lblCopies.Text = lang("Kopien:", "Copies:")
        rbtAllPages.Text = lang("Alle Seiten", "All pages")
        rbtPages.Text = lang("Seiten (z.B. 1,3):", "Pages (e.g. 1,3):")
        chkPreview.Text = lang("Vorschau", "Preview")
        btnCancel.Text = lang("Abbrechen", "Cancel")
    End Sub

    Private Sub txtPages_TextChanged(sender As Object, e As EventArgs) Handles txtPages.TextChanged
        If txtPages.Text <> "" Then rbtPages.Checked = True
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' With no printer installed the name stays as handed in.
            If cboPrinter.SelectedIndex >= 0 Then PrinterName = cboPrinter.Text
            Copies = CInt(nudCopies.Value)
            Preview = chkPreview.Checked
            ' An empty page list means all pages.
            PrintAllPages = rbtAllPages.Checked Or Trim(txtPages.Text) = ""
            If Not PrintAllPages Then GetPrintPages(txtPages.Text)
            Cancel = False
            Me.Close()
        Catch ex As Exception
            LogError(Err, formname, "btnOK_Click")
            MsgBox("Error while taking the print settings", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Cancel = True
        Me.Close()
    End Sub

End Class
