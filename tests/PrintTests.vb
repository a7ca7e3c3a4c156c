Imports System.Text.RegularExpressions

' Printing (frmPRINTSTART + clsListviewPrint) of a table layout: the classes list of
' frmMDCLASSES, with the classes entered through the form.
Public Class PrintTests

    Private Shared Sub PrintClasses()
        Dim f = BMX_Race.My.MyProject.Forms.frmMDCLASSES
        f.Show()
        f.btnPrint.PerformClick()
    End Sub

    ''' <summary>Head (owner, title), the class line as body and the page number as foot.</summary>
    <Fact>
    Public Sub ClassesListPrintsHeadBodyAndFoot()
        Program.Start()
        Scenario.NewClass("Boys 7-8", 7, 8, startFee:="12.50")
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(AddressOf PrintClasses)
        Assert.Matches("(?m)^" & Regex.Escape(BMX_Race.modAPPLICATION.MyApp.owner) & "\r?\nKlassen Einteilung\s*$", text)
        Assert.Matches("Boys 7-8 +Age:7\.\.8 +Lic\.:J .* Gen\.:M OC:NFee:12\.50", text)
        Assert.Matches("(?m) Seite 1\s*$", text)
    End Sub

    ''' <summary>Cancel in the print dialog prints nothing.</summary>
    <Fact>
    Public Sub CancelPrintsNothing()
        Program.Start()
        Scenario.NewClass("Cancelled 7-8", 7, 8)
        Dim shown = False
        Dialogs.Expect(Function(f)
                           If TypeOf f IsNot frmPRINTSTART Then Return False
                           shown = True
                           CType(f, frmPRINTSTART).btnCancel.PerformClick()
                           Return True
                       End Function)
        ' A print would land within this wait.
        Dim text = Printer.PrintedText(Sub()
                                           PrintClasses()
                                           Threading.Thread.Sleep(2000)
                                       End Sub, 0)
        Assert.True(shown)
        ' (Another process's print may land in the wait; this class list must not.)
        Assert.DoesNotContain("Cancelled 7-8", text)
        Assert.Empty(Application.OpenForms.OfType(Of frmPRINTSTART)())
    End Sub

    ''' <summary>
    ''' 22 classes make two pages (21 rows on the first); page list "2" with 2 copies prints the
    ''' second page twice and not the first.
    ''' </summary>
    <Fact>
    Public Sub PageListPrintsOnlyTheChosenPageInCopies()
        Program.Start()
        For i = 1 To 22
            Scenario.NewClass("Klasse " & i, 7, 8)
        Next
        Dialogs.Expect(Function(f)
                           Dim dlg = TryCast(f, frmPRINTSTART)
                           If dlg Is Nothing Then Return False
                           dlg.cboPrinter.SelectedItem = "PDF"
                           dlg.nudCopies.Value = 2
                           dlg.txtPages.Text = "2"
                           dlg.btnOK.PerformClick()
                           Return True
                       End Function)
        Dim text = Printer.PrintedText(AddressOf PrintClasses)
        Assert.Equal(2, Regex.Matches(text, "Klasse 22 +Age").Count)
        Assert.Equal(2, Regex.Matches(text, "Klassen Einteilung").Count)
        Assert.DoesNotContain("Klasse 1 ", text)
        Assert.DoesNotContain("Klasse 21 ", text)
        Assert.Contains("Seite 2", text)
    End Sub
End Class
