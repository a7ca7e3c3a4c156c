''' <summary>
''' The licence forms (issue 6): a code typed in either form is saved as the single line of
''' Configuration\lic.bmx and read back at the next start; a code checkLicence does not list
''' leaves the program unlicensed. Only obviously invalid codes are used.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub LicenceFormSavesCodeFieldsAndRejectsUnknownCode()
        Dim main = Program.Start()
        Ui.Run(Sub()
                   main.LicenseToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of frmLICENSE)()
                   For Each box In {f.txtA, f.txtB, f.txtC, f.txtD, f.txtE, f.txtF}
                       box.Text = " ZZ "
                   Next
                   f.btnApply.PerformClick()
                   Assert.Equal("  Nicht lizenziert", f.lblInfo.Text)
                   Assert.Equal("ZZ ZZ ZZ ZZ ZZ ZZ", f.lblCurrentCode.Text)
                   Assert.Contains("{Non licenced Version}", f.lblOwnerName.Text)
               End Sub)
        Assert.Equal({"ZZ ZZ ZZ ZZ ZZ ZZ"}, File.ReadAllLines(Program.WorkFile("Configuration\lic.bmx")))
        AssertUnlicensedAfterRestart("ZZ ZZ ZZ ZZ ZZ ZZ")
    End Sub

    <Fact>
    Public Sub QuickLicenceFormSavesCodeAndRejectsUnknownCode()
        Dim main = Program.Start()
        Ui.Run(Sub()
                   main.QuickLicenseToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of frmLicenseQuick)()
                   f.txtCode.Text = "NOT A VALID CODE"
                   f.btnApply.PerformClick()
                   Assert.Equal("  Nicht lizenziert", f.lblInfo.Text)
                   Assert.Contains("{Non licenced Version}", f.lblOwnerName.Text)
               End Sub)
        Assert.Equal({"NOT A VALID CODE"}, File.ReadAllLines(Program.WorkFile("Configuration\lic.bmx")))
        AssertUnlicensedAfterRestart("NOT A VALID CODE")
    End Sub

    ''' <summary>
    ''' Closes the program and starts it again in the same working folder, as a new process would
    ''' (no code read yet), and checks that it read the saved code and stays unlicensed.
    ''' </summary>
    Private Shared Sub AssertUnlicensedAfterRestart(ByVal code As String)
        Ui.Run(Sub()
                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                       f.Dispose()
                   Next
                   Dialogs.Reset()
                   mLicNumberIS = Nothing
                   Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   main.Show()
                   Ui.Pump()
                   Assert.Equal(code, mLicNumberIS)
                   Assert.DoesNotContain("BMXRace: Error while reading licence file", Dialogs.Messages)
                   Assert.Contains("BMXRace: sorry-application is not licenced", Dialogs.Messages)
                   Assert.Contains("{Non licenced Version}", main.Text)
                   Assert.False(main.MasterDatasToolStripMenuItem.Enabled)
                   Assert.False(main.RegistrationToolStripMenuItem.Enabled)
                   Assert.False(main.AdministrativeToolStripMenuItem.Enabled)
               End Sub)
    End Sub
End Class
