''' <summary>
''' The licence forms (issues 6 and 19): a code typed in either form goes to checkLicence, and only
''' a code it accepts is saved as the single line of Configuration\lic.bmx; a refused code leaves
''' the saved line as it was and the program unlicensed. Only obviously invalid codes are used.
''' </summary>
Public Class LicenceTests

    Private Const SavedLine As String = "SAVED LINE OF THIS TEST"

    <Fact>
    Public Sub LicenceFormRefusesUnknownCodeAndKeepsTheSavedOne()
        Dim main = StartWithSavedLine()
        Ui.Run(Sub()
                   main.LicenseToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of frmLICENSE)()
                   Assert.Equal(SavedLine, f.lblCurrentCode.Text)
                   For Each box In {f.txtA, f.txtB, f.txtC, f.txtD, f.txtE, f.txtF}
                       box.Text = " ZZ "
                   Next
                   f.btnApply.PerformClick()
                   Assert.Equal("  Nicht lizenziert", f.lblInfo.Text)
                   Assert.Equal(SavedLine, f.lblCurrentCode.Text)
                   Assert.Contains("{Non licenced Version}", f.lblOwnerName.Text)
               End Sub)
        AssertUnlicensedWithSavedLineAfterRestart()
    End Sub

    <Fact>
    Public Sub QuickLicenceFormRefusesUnknownCodeAndKeepsTheSavedOne()
        Dim main = StartWithSavedLine()
        Ui.Run(Sub()
                   main.QuickLicenseToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of frmLicenseQuick)()
                   f.txtCode.Text = "NOT A VALID CODE"
                   f.btnApply.PerformClick()
                   Assert.Equal("  Nicht lizenziert", f.lblInfo.Text)
                   Assert.Contains("{Non licenced Version}", f.lblOwnerName.Text)
               End Sub)
        AssertUnlicensedWithSavedLineAfterRestart()
    End Sub

    ''' <summary>The program started on a licence file holding the test's own line (no valid code).</summary>
    Private Shared Function StartWithSavedLine() As frmAPPLICATION
        Program.Start()
        File.WriteAllLines(Program.WorkFile("Configuration\lic.bmx"), {SavedLine})
        Return Program.Restart()
    End Function

    ''' <summary>
    ''' The licence file still holds the test's line; started again, the program reads it and
    ''' stays unlicensed.
    ''' </summary>
    Private Shared Sub AssertUnlicensedWithSavedLineAfterRestart()
        Assert.Equal({SavedLine}, File.ReadAllLines(Program.WorkFile("Configuration\lic.bmx")))
        Dim main = Program.Restart()
        Ui.Run(Sub()
                   Assert.Equal(SavedLine, mLicNumberIS)
                   Assert.DoesNotContain("BMXRace: Error while reading licence file", Dialogs.Messages)
                   Assert.Contains("BMXRace: sorry-application is not licenced", Dialogs.Messages)
                   Assert.Contains("{Non licenced Version}", main.Text)
                   Assert.False(main.MasterDatasToolStripMenuItem.Enabled)
                   Assert.False(main.RegistrationToolStripMenuItem.Enabled)
                   Assert.False(main.AdministrativeToolStripMenuItem.Enabled)
               End Sub)
    End Sub
End Class
