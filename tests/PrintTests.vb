Imports System.Text.RegularExpressions

' Printing (frmPRINTSTART + clsListviewPrint) of a table layout: the classes list of
' frmMDCLASSES, with the classes entered through the form.
Public Class PrintTests

    Private Shared Sub PrintClasses()
        Dim f = BMX_Race.My.MyProject.Forms.frmMDCLASSES
        f.Show()
        f.btnPrint.PerformClick()
    End Sub

    ''' <summary>The classes "Klasse 1" to "Klasse n" entered through the form.</summary>
    Private Shared Sub NewClasses(ByVal n As Integer)
        For i = 1 To n
            Scenario.NewClass("Klasse " & i, 7, 8)
        Next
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
        NewClasses(22)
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

    ''' <summary>
    ''' 22 classes printed on the default A4-Quer: the second page is as whole as the first, its
    ''' page number at the right of the foot included.
    ''' </summary>
    <Fact>
    Public Sub LandscapePagesAfterTheFirstArePrintedWhole()
        Program.Start()
        NewClasses(22)
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(AddressOf PrintClasses)
        Assert.Contains("Klasse 22 ", text)
        Assert.Matches("(?m) Seite 1\s*$", text)
        Assert.Matches("(?m) Seite 2\s*$", text)
    End Sub

    ''' <summary>21 classes fill one page: it is printed once, with no second page.</summary>
    <Fact>
    Public Sub TwentyOneRowsPrintOnePage()
        Program.Start()
        NewClasses(21)
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(AddressOf PrintClasses)
        Assert.Single(Regex.Matches(text, "Klasse 21 +Age"))
        Assert.DoesNotContain("Seite 2", text)
    End Sub

    ''' <summary>
    ''' A qualified riders row of 192 characters, printed on the default A4-Quer: the font made
    ''' smaller for it is measured at its own size, so the line ends on the page.
    ''' </summary>
    <Fact>
    Public Sub LongLinesFitThePage()
        Program.Start()
        Dim f = BMX_Race.My.MyProject.Forms.frmRBQUALIFIED
        Ui.Run(Sub()
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = "A"
                   For box = 2 To 29
                       Ui.Ctl(Of TextBox)(f, "TextBox" & box).Text = If(box = 2, "16", If(box <= 26, "100", "12"))
                   Next
                   f.TextBox30.Text = "8"
                   f.btnSave.PerformClick()
               End Sub)
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub() f.btnPrint.PerformClick())
        Assert.Contains("F1/2-2:12/8", text)
    End Sub
End Class
