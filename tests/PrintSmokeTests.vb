Public Class PrintSmokeTests
    <Fact>
    Public Sub ClassesListPrints()
        Program.Start()
        Printer.AnswerPrintDialog()
        Dim text = Printer.PrintedText(Sub()
                                           BMX_Race.My.MyProject.Forms.frmMDCLASSES.Show()
                                           BMX_Race.My.MyProject.Forms.frmMDCLASSES.btnPrint.PerformClick()
                                       End Sub)
        Assert.True(text.Contains("Klassen"), String.Join(" | ", Dialogs.Messages))
    End Sub
End Class
