Imports System.Reflection

''' <summary>The main window's own jobs (issue 12), run through its menus, pictures and buttons.</summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Holds the root lock because the USB label asserted below reads "No USB Device was found !"
    ''' only while no other test has put /bmx.bak at the drive root.
    ''' </summary>
    <Fact>
    Public Sub FlagPicturesSwitchLanguage()
        Using RootLock()
            Dim main = Program.Start()
            Try
                ' The click is its own UI step. The dialog timer answers the message box it shows,
                ' and the assertions in the next step run only after the click handler has
                ' returned.
                Ui.Run(Sub() ClickPicture(main.picNatGBR))
                Ui.Run(Sub()
                           ' Each recorded entry is the box's title, a colon and a space, then its
                           ' text, so one StartsWith prefix can cover both parts.
                           Assert.Contains(Dialogs.Messages, Function(m) m.StartsWith("Standard language: English: As primary language english will be used !"))
                           Assert.True(_en AndAlso Not _de AndAlso mLang = "EN")
                           Assert.Equal("&Events", main.EventsToolStripMenuItem.Text)
                           Assert.Equal("&MasterDatas", main.MasterDatasToolStripMenuItem.Text)
                           Assert.Equal("&Expert Mode", main.ExpertModeToolStripMenuItem.Text)
                           Assert.Equal("&Save Backup to USB Stick", main.btnSave2USB.Text)
                           Assert.Equal("&Restore datas from USB device", main.btnRestore2USB.Text)
                           Assert.Equal("No USB Device was found !", main.lblUSBDevice.Text)
                       End Sub)
                ' Switching back to Austrian proves the switch works both ways and not only from
                ' the German start state.
                Ui.Run(Sub() ClickPicture(main.picNatAUT))
                Ui.Run(Sub()
                           Assert.Contains(Dialogs.Messages, Function(m) m.StartsWith("Standardsprache: Österreichisch: Als primäre Sprache wird Österreichisch/Deutsch verwendet."))
                           Assert.True(_de AndAlso Not _en AndAlso mLang = "DE")
                           Assert.Equal("&Veranstaltungen", main.EventsToolStripMenuItem.Text)
                           Assert.Equal("&Stammdaten", main.MasterDatasToolStripMenuItem.Text)
                           Assert.Equal("Daten&sicherung auf USB Stick", main.btnSave2USB.Text)
                           Assert.Equal("Kein geeignetes USB Gerät gefunden !", main.lblUSBDevice.Text)
                       End Sub)
            Finally
                ' Puts the shared language switches back to the German values that Program.Open
                ' also sets, even when an assertion above fails.
                _de = True : _en = False : mLang = "DE"
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ExpertModeTogglesRulebook()
        Dim main = Program.Start()
        Ui.Run(Sub()
                   ' The first click turns expert mode on; the second click further down turns it
                   ' off again, so the test ends in the state it started in.
                   main.ExpertModeToolStripMenuItem.PerformClick()
                   Assert.True(main.ExpertModeToolStripMenuItem.Checked)
                   Assert.True(main.RulebookToolStripMenuItem.Enabled)
                   Assert.EndsWith("<EXPERT MODE>", main.Text)
                   main.ExpertModeToolStripMenuItem.PerformClick()
                   Assert.False(main.ExpertModeToolStripMenuItem.Checked)
                   Assert.False(main.RulebookToolStripMenuItem.Enabled)
                   Assert.DoesNotContain("EXPERT", main.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub InfoMenuShowsDocumentationAboutAndHistory()
        Dim main = Program.Start()
        ' No answer is queued, so the documentation message box gets its first button pressed by
        ' the dialog timer, and its text lands in Dialogs.Messages.
        Ui.Run(Sub() main.DocumentationToolStripMenuItem.PerformClick())
        Ui.Run(Sub() main.AboutToolStripMenuItem.PerformClick())
        ' The history entry is hidden in the designer; the form is opened as its menu entry does.
        Ui.Run(Sub() BMX_Race.My.MyProject.Forms.frmHISTORY.Show())
        Ui.Run(Sub()
                   Assert.Contains(Dialogs.Messages, Function(m) m.StartsWith("Dokumentation/Documentation: ") AndAlso m.Contains("www.docs-portal.example"))
                   Assert.Contains(Dialogs.Messages, Function(m) m.StartsWith("FILEINFO: Application Path: "))
                   Assert.Contains("Race management for BMX events", Ui.OpenForm(Of frmABOUT)().rtfAbout.Text)
                   Assert.Contains("BMX RACE Software History", Ui.OpenForm(Of frmHISTORY)().rtfHISTORY.Text)
                   ' None of the three steps above may have written an errors.txt into the working
                   ' folder.
                   Assert.False(File.Exists(Program.WorkFile("errors.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub LicenceGeneratorRefusesWrongPassword()
        Dim main = Program.Start()
        ' Skips message boxes and forms with another title, which stay queued for later handlers.
        ' It types the wrong password into the first text box and counts as handled only if an OK
        ' button was pressed.
        Dialogs.Expect(Function(f)
                           If f.Text <> "License Generator" OrElse Dialogs.IsMessageBox(f) Then Return False
                           Dialogs.AllControls(f).OfType(Of TextBox)().First().Text = "wrong"
                           Return Dialogs.PressButton(f, {"OK"})
                       End Function)
        Ui.Run(Sub() main.LizenzGenerierungToolStripMenuItem.PerformClick())
        ' Read on the test thread, because Ui.Run returns only after the click handler and the
        ' modal dialogs it opened have finished.
        Assert.Contains("ERROR: Wrong Password ! Generating of License failed !", Dialogs.Messages)
        Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Generated License Code"))
    End Sub

    <Fact>
    Public Sub ClientModeWorksOnDriveFolder()
        Using RootLock()
            Dim main = Program.Start()
            ' A folder at the drive root, which is shared by every test on the machine; that is
            ' why the root lock is held.
            Dim server = "/BMX_Race"
            ' Refuses to start if the folder already exists, because the Finally block deletes it
            ' recursively.
            Assert.False(Directory.Exists(server), server & " exists already")
            Try
                ' The network drive's BMX_Race folder holds a fresh data set; the local one gets a class.
                My.Computer.FileSystem.CopyDirectory(Program.DataFolder(), server)
                ' Adding a class before switching gives the local classes.xml content that differs
                ' from the server copy.
                Scenario.NewClass("Local Class", 10, 12)
                ' Any folder picked on the drive leads to that drive's BMX_Race folder.
                Dialogs.Expect(FolderDialog(Program.WorkFolder))
                ' Checking the box opens the network-drive prompt and then the folder dialog that
                ' the handler queued above answers.
                Ui.Run(Sub() main.chkClientMode.Checked = True)
                Ui.Run(Sub()
                           Assert.Contains("INFO: Bitte Netzlaufwerk auswählen !", Dialogs.Messages)
                           ' The expected path ends in a backslash, the separator the program
                           ' uses.
                           Assert.Equal("/BMX_Race\", NetworkPath)
                           Assert.True(main.lblClientMode.Visible)
                           Assert.Equal("!! Client Modus auf Netzlaufwerk: /BMX_Race\ !!", main.lblClientMode.Text)
                           Assert.Equal("/BMX_Race\Configuration\classes.xml", MyXML(_masterdata_classes).fullname)
                           Assert.Equal(-1, MyXML(_masterdata_classes).limrows)
                       End Sub)
                Scenario.NewClass("Server Class", 13, 14)
                ' In client mode a new class goes to the server's classes.xml only; the local file
                ' must not receive it.
                Assert.Contains("Server Class", File.ReadAllText(server & "/Configuration/classes.xml"))
                Assert.DoesNotContain("Server Class", File.ReadAllText(Program.WorkFile("Configuration\classes.xml")))

                Ui.Run(Sub()
                           main.chkClientMode.Checked = False
                           Assert.False(main.lblClientMode.Visible)
                           ' Unchecking the box points the classes table back at the relative
                           ' local path.
                           Assert.Equal("Configuration\classes.xml", MyXML(_masterdata_classes).fullname)
                           Assert.Equal(0, MyXML(_masterdata_classes).limrows)
                       End Sub)
                ' Covers every step of both switches: no XML file failed to read.
                Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Error while reading xml file"))
            Finally
                ' Clears the shared client switch and removes the server folder even after a
                ' failed assertion.
                bClientMode = False
                If Directory.Exists(server) Then Directory.Delete(server, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub UsbBackupAndRestore()
        Using RootLock()
            ' An empty /bmx.bak marks the drive root as the USB stick; the label then names "/" as
            ' the backup target.
            Dim stick = "/bmx.bak"
            Assert.False(File.Exists(stick), stick & " exists already")
            ' Backup_ folders that already exist are listed first, so NewBackup and RemoveStick
            ' handle only the ones this test makes.
            Dim before = Directory.GetDirectories("/", "Backup_*")
            Try
                File.WriteAllText(stick, "")
                Dim main = Program.Start()
                Ui.Run(Sub()
                           Assert.Equal("BackUp wird auf USB Stick </> durchgeführt", main.lblUSBDevice.Text)
                           main.btnSave2USB.PerformClick()
                       End Sub)
                Assert.Contains("INFO: Backup wurde erfolgreich ausgeführt", Dialogs.Messages)
                Dim backup = NewBackup(before)
                ' The backup's subfolders have lowercase names, while the working folder uses
                ' Database, Configuration and Export.
                Assert.Equal(File.ReadAllText(Program.WorkFile("Database\events.xml")), File.ReadAllText(Path.Combine(backup, "database", "events.xml")))
                Assert.True(File.Exists(Path.Combine(backup, "configuration", "classes.xml")))
                Assert.True(Directory.Exists(Path.Combine(backup, "export")))

                ' A cancelled folder dialog restores nothing.
                File.WriteAllText(Path.Combine(backup, "export", "marker.txt"), "from the stick")
                ' With Nothing, the folder dialog handler presses Cancel.
                Dialogs.Expect(FolderDialog(Nothing))
                Ui.Run(Sub() main.btnRestore2USB.PerformClick())
                Assert.Contains("INFO: Datenwiederherstellung wurde abgebrochen", Dialogs.Messages)
                ' The marker written into the backup must not reach the working folder after the
                ' cancel.
                Assert.False(File.Exists(Program.WorkFile("Export\marker.txt")))

                ' Restored into a fresh working folder (a new main window, so a new folder dialog),
                ' from the backup that now holds one more export file.
                main = Program.Start()
                ' The same backup, now holding the marker, is picked for the restore.
                Dialogs.Expect(FolderDialog(backup))
                Ui.Run(Sub() main.btnRestore2USB.PerformClick())
                Assert.Contains("INFO: Restore wurde erfolgreich ausgeführt", Dialogs.Messages)
                Assert.Equal("from the stick", File.ReadAllText(Program.WorkFile("Export\marker.txt")))
            Finally
                RemoveStick(before)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' After a restore the program works on the restored tables: a class saved then is written
    ''' beside the backup's classes, not beside the one added after the backup.
    ''' </summary>
    <Fact>
    Public Sub UsbRestoreIsNotUndoneByTheNextSave()
        Using RootLock()
            Dim before = Directory.GetDirectories("/", "Backup_*")
            Try
                File.WriteAllText("/bmx.bak", "")
                Dim main = Program.Start()
                ' Only this class exists at backup time; the next one is added afterwards and must
                ' be lost on restore.
                Scenario.NewClass("Kept 7-8", 7, 8)
                Ui.Run(Sub() main.btnSave2USB.PerformClick())
                Scenario.NewClass("Dropped 9-10", 9, 10)
                Dialogs.Expect(FolderDialog(NewBackup(before)))
                Ui.Run(Sub() main.btnRestore2USB.PerformClick())
                Assert.Contains("INFO: Restore wurde erfolgreich ausgeführt", Dialogs.Messages)
                Scenario.NewClass("After 11-12", 11, 12)
                ' The order proves the restored table is the one being extended: the backup's
                ' class first, then the new one, and the dropped class is gone.
                Assert.Equal({"Kept 7-8", "After 11-12"}, Scenario.ReadTable("Configuration\classes.xml").Select(Function(r) r("Class")))
            Finally
                RemoveStick(before)
            End Try
        End Using
    End Sub

    ''' <summary>The folder of the backup made since the Backup_ folders listed before.</summary>
    Private Shared Function NewBackup(ByVal before As String()) As String
        ' The date of the folder name may hold "/" (it does in the invariant culture), so the
        ' folder holding "database" is searched below the new Backup_ folder.
        Return Directory.GetDirectories("/", "Backup_*").Except(before).
            SelectMany(Function(d) Directory.GetDirectories(d, "database", SearchOption.AllDirectories)).
            Select(Function(d) Path.GetDirectoryName(d)).Single()
    End Function

    ''' <summary>The stick's mark and the Backup_ folders made since those listed before removed.</summary>
    Private Shared Sub RemoveStick(ByVal before As String())
        File.Delete("/bmx.bak")
        ' Deletes only the Backup_ folders that were not there before, so older backups stay.
        For Each d In Directory.GetDirectories("/", "Backup_*").Except(before)
            Directory.Delete(d, True)
        Next
    End Sub

    <Fact>
    Public Sub UsbButtonsDisabledWithoutMarkedDrive()
        Using RootLock()
            ' A precondition: with no marker file, the label and both USB buttons must show that
            ' no device was found.
            Assert.False(File.Exists("/bmx.bak"))
            Dim main = Program.Start()
            Ui.Run(Sub()
                       Assert.Equal("Kein geeignetes USB Gerät gefunden !", main.lblUSBDevice.Text)
                       Assert.False(main.btnSave2USB.Enabled)
                       Assert.False(main.btnRestore2USB.Enabled)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SoftwareUpdateStartsUpdateProgramOnYes()
        Dim main = Program.Start()
        ' The stand-in of the update program, built by tests/run.sh, put where the program looks.
        Dim dest = Program.WorkFile("BMX_Race_Updates\bin\Release")
        Directory.CreateDirectory(dest)
        File.Copy(Path.Combine(Program.DataFolder(), "..", "stubs", "BMX_Race_Updates", "bin", "Release", "BMX_Race_Updates.exe"), Path.Combine(dest, "BMX_Race_Updates.exe"))
        Dim ranLog = Program.WorkFile("updates.log")

        ' Both spellings are listed, so the answer fits a German or an English button.
        Dialogs.Answer("Nein", "No")
        Ui.Run(Sub() main.SoftwareUpdateToolStripMenuItem.PerformClick())
        ' Gives a wrongly started update program time to write its log before its absence is
        ' asserted.
        Threading.Thread.Sleep(500)
        Assert.False(File.Exists(ranLog))
        Assert.False(main.IsDisposed)

        ' The program exits on Yes; a form of the test refuses that exit, so the test's UI thread
        ' keeps running after the program's own window has closed.
        Dim exitCalled = False
        ' This form is owned by the test, not by the program; it keeps an open form on the UI
        ' thread after the program closes its own windows.
        Dim guard As Form = Nothing
        Ui.Run(Sub()
                   guard = New Form()
                   AddHandler guard.FormClosing, Sub(s, e)
                                                     ' Only a close caused by Application.Exit is refused
                                                     ' and recorded, so the Finally block can still
                                                     ' dispose the form normally.
                                                     If e.CloseReason = CloseReason.ApplicationExitCall Then e.Cancel = True : exitCalled = True
                                                 End Sub
                   guard.Show()
               End Sub)
        Try
            Dialogs.Answer("Ja", "Yes")
            Ui.Run(Sub() main.SoftwareUpdateToolStripMenuItem.PerformClick())
            Dim until = DateTime.Now.AddSeconds(20)
            Do Until File.Exists(ranLog) OrElse DateTime.Now > until
                Threading.Thread.Sleep(100)
            Loop
            Assert.Contains("BMX_Race_Updates stand-in ran", File.ReadAllText(ranLog))
            Assert.True(exitCalled)
            Assert.True(main.IsDisposed)
        Finally
            ' Disposed on the UI thread, which created it, even when an assertion fails.
            Ui.Run(Sub() guard.Dispose())
        End Try
    End Sub

    ''' <summary>A user's click on a picture box.</summary>
    Private Shared Sub ClickPicture(ByVal pic As PictureBox)
        ' PictureBox has no PerformClick, so the protected OnClick is called instead; it raises
        ' Click the way a mouse click does.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers Mono's folder dialog: opens the tree from My Computer down to the folder, selects it
    ''' and presses OK; for Nothing it presses Cancel.
    ''' </summary>
    Private Shared Function FolderDialog(ByVal folder As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim tree = Dialogs.AllControls(f).OfType(Of TreeView)().FirstOrDefault()
                   ' Forms without a tree are not the folder dialog; returning False keeps the
                   ' handler queued for the next modal form.
                   If tree Is Nothing Then Return False
                   If folder Is Nothing Then Return Dialogs.PressButton(f, {"Cancel"})
                   ' The trailing slash is trimmed so the folder matches the node tags, which have
                   ' none.
                   Dim node = FindNode(tree.Nodes, folder.TrimEnd("/"c))
                   ' If the node cannot be found, the handler stays queued and is tried again on a
                   ' later timer tick.
                   If node Is Nothing Then Return False
                   tree.SelectedNode = node
                   Return Dialogs.PressButton(f, {"OK"})
               End Function
    End Function

    Private Shared Function FindNode(ByVal nodes As TreeNodeCollection, ByVal folder As String) As TreeNode
        For Each n As TreeNode In nodes
            Dim tag = CStr(n.Tag)
            If tag = folder Then Return n
            ' Only nodes on the way to the target are expanded. For folder "/tmp/x", the tag
            ' "/tmp" qualifies because "/tmp/x" starts with "/tmp/", but "/t" does not. The tag
            ' "/" is listed separately because "/" & "/" is never a prefix.
            If tag = "Desktop://" OrElse tag = "MyComputer://" OrElse tag = "/" OrElse folder.StartsWith(tag & "/") Then
                ' Opened as a user would open it, before its children are searched.
                n.Expand()
                Dim found = FindNode(n.Nodes, folder)
                If found IsNot Nothing Then Return found
            End If
        Next
        ' Nothing means no branch of this level leads to the folder.
        Return Nothing
    End Function

    ''' <summary>
    ''' One test at a time on this machine uses the drive root (bmx.bak, Backup_*, BMX_Race): a lock
    ''' file made with CreateNew, which Mono keeps exclusive across processes; one older than two
    ''' minutes is left over from a killed run.
    ''' </summary>
    Private Shared Function RootLock() As IDisposable
        Dim lockFile = Path.Combine(Path.GetTempPath(), "bmxrace-root.lock")
        Do
            Try
                ' DeleteOnClose removes the lock file when the caller's Using block disposes the
                ' returned stream. As long as the file exists, CreateNew fails for any other test.
                Return New FileStream(lockFile, FileMode.CreateNew, FileAccess.Write, FileShare.None, 1, FileOptions.DeleteOnClose)
            Catch ex As IOException
                ' Only a lock file not written for over two minutes is deleted; otherwise the loop
                ' waits 200 ms and tries again.
                If File.Exists(lockFile) AndAlso File.GetLastWriteTime(lockFile) < DateTime.Now.AddMinutes(-2) Then File.Delete(lockFile)
                Threading.Thread.Sleep(200)
            End Try
        Loop
    End Function
End Class
