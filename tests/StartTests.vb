''' <summary>
''' Starts the program, then inside Ui.Run checks the window title, status text, licence warning
''' message, disabled menu item and work files.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowStartsUnlicensed()
        Dim main = Program.Start()
        Ui.Run(Sub()
                   ' Splitting on spaces and rejoining collapses runs of spaces, so the check
                   ' holds however the title is padded.
                   Assert.Contains("BMX RACE Application [V18.07g] by", String.Join(" ", main.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)))
                   Assert.Equal("BMX RACE Software wurde erfolgreich gestartet !", main.lblInfo.Text.Trim())
                   Assert.Contains(Dialogs.Messages, Function(m) m.Contains("application is not licenced"))
                   Assert.False(main.MasterDatasToolStripMenuItem.Enabled)
                   Assert.True(File.Exists(Program.WorkFile("Configuration\version.app")))
                   Assert.False(File.Exists(Program.WorkFile("errors.txt")))
               End Sub)
    End Sub
End Class
