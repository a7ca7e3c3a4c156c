' Administration: copy databases (frmCopyDB), edit race database (frmEDITRACEDB), synchronise the
' address book (frmSyncDB) and FTP upload (frmFTPUPLOAD), on data entered through the program.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class AdministrationTests

    ''' <summary>A class with MEIER (plate 12) and KERN (plate 15) registered for a selected event.</summary>
    Private Shared Sub RegisteredRace()
        ' Every scenario starts with Program.Start. The birth years are taken from the current
        ' year, so the two riders are 12 and 11 in any year the test runs. Both ages fall inside
        ' the class bounds of 11 to 12.
        Program.Start()
        Scenario.NewClass("Boys 11-12", 11, 12, minRiders:=1)
        Scenario.NewRider("Meier", "Max", "12", Now.Year - 12, club:="BMX Club Wien")
        Scenario.NewRider("Kern", "Paul", "15", Now.Year - 11, club:="BMX Club Wien")
        Scenario.NewEvent("14.06.2025", "Spring Cup", "BMX Club Wien")
        ' Registration order sets row order. The first-registered rider comes first both in the
        ' race file (plates 12, 15) and in the editor's rider list.
        Scenario.Register("Meier", "Boys 11-12")
        Scenario.Register("Kern", "Boys 11-12")
    End Sub

    ''' <summary>
    ''' The race database of the event, as the program makes it: a runs row for two riders (one
    ''' moto heat of 2, an A final of 2) in the rulebook, then Startlisten > Vorläufe, Startlisten
    ''' erstellen answered Yes twice.
    ''' </summary>
    Private Shared Sub CreateRaceDatabase()
        ' Per the summary, the arguments describe two riders in one moto heat of 2 and an A final
        ' of 2. This is the runs row that the start list creation needs.
        EnterRunsRow(2, "A", {2}, {}, {}, {2})
        Dim lists = OpenMotoStartLists()
        CreateStdStartLists(lists)
        ' The start lists form is closed on the UI thread, because the forms are only touched
        ' inside Ui.Run.
        Ui.Run(Sub() lists.Close())
        ' The race file holds one row per registered rider, in registration order, so the plate
        ' column reads 12 then 15.
        Assert.Equal({"12", "15"}, RaceColumn("StartNo"))
    End Sub

    ''' <summary>
    ''' Reads the race database, which is named by the event date's digits plus RACE. It returns one
    ''' column in row order, so callers compare positionally.
    ''' </summary>
    Private Shared Function RaceColumn(ByVal name As String) As String()
        Return Scenario.ReadTable("Database\20250614RACE.xml").Select(Function(r) r(name)).ToArray()
    End Function

    ''' <summary>
    ''' Reads the same column from the address book in Configuration. Its row order follows the
    ''' rider entries, so index 1 is the second rider here as well.
    ''' </summary>
    Private Shared Function RidersColumn(ByVal name As String) As String()
        Return Scenario.ReadTable("Configuration\riders.xml").Select(Function(r) r(name)).ToArray()
    End Function

    ''' <summary>
    ''' The registered race with its race database made; then the race database editor opened,
    ''' KERN picked and a new plate and club saved, the question answered as given.
    ''' </summary>
    Private Shared Sub EditKernInRaceDatabase(ByVal ParamArray answer() As String)
        RegisteredRace()
        CreateRaceDatabase()
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmEDITRACEDB
                   f.Show()
                   ' Each list item is the plate, three spaces, the upper-case last name, two
                   ' spaces and the first name.
                   Assert.Equal({"12   MEIER  Max", "15   KERN  Paul"}, f.cboRider.Items.Cast(Of String)())
                   ' Selecting index 1 fills the text boxes with the second rider's row. The next
                   ' line checks those boxes before they are changed.
                   f.cboRider.SelectedIndex = 1
                   Assert.Equal({"KERN", "Paul", "15", "BMX Club Wien", "Boys 11-12"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text, f.TextBox7.Text, f.TextBox17.Text})
                   f.TextBox3.Text = "51"
                   f.TextBox7.Text = "Radclub Linz"
                   ' The answers are queued before the click, so the question that saving raises
                   ' finds them waiting.
                   Dialogs.Answer(answer)
                   f.btnSave.PerformClick()
               End Sub)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Edit race database and synchronise the address book
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub EditedRaceRowIsSavedToTheRaceFile()
        EditKernInRaceDatabase("OK")
        ' Only the edited row changes. The first rider's plate and club stay as they were.
        Assert.Equal({"12", "51"}, RaceColumn("StartNo"))
        Assert.Equal({"BMX Club Wien", "Radclub Linz"}, RaceColumn("Club"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde geändert"))
    End Sub

    <Fact>
    Public Sub RaceRowEditCancelledIsNotSaved()
        ' Each answer is given in two label forms. The cancelled save leaves the race file as it
        ' was and shows no change message.
        EditKernInRaceDatabase("Abbrechen", "Cancel")
        Assert.Equal({"12", "15"}, RaceColumn("StartNo"))
        Assert.DoesNotContain(Dialogs.Messages, Function(m) m.Contains("Datenbank wurde geändert"))
    End Sub

    <Fact>
    Public Sub ChangedRiderAnsweredYesIsWrittenToTheAddressBook()
        EditKernInRaceDatabase("OK")
        ' These answers are for the "Update Riders Database ??" question, which frmSyncDB asks
        ' when it finds a difference.
        Dialogs.Answer("Ja", "Yes")
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmSyncDB
                   f.Show()
                   ' The form shows the race database values (new plate and club) against the
                   ' address book values still in force (old plate and club).
                   Assert.Equal({"KERN", "51", "Radclub Linz", "15", "BMX Club Wien"}, {f.lblTarLastname.Text, f.txtSrcPlate.Text, f.txtSrcClub.Text, f.lblTarPlate.Text, f.lblTarClub.Text})
                   Assert.Equal("Syncronisation is finished", f.lblDBInfo.Text)
                   f.btnCommand.PerformClick()
                   ' After the command button the form is no longer open.
                   Assert.Null(Ui.OpenForm(Of frmSyncDB)())
               End Sub)
        Assert.Equal({"12", "51"}, RidersColumn("StartNo"))
        Assert.Equal({"BMX Club Wien", "Radclub Linz"}, RidersColumn("Club"))
        ' One changed rider gives exactly one question.
        Assert.Single(Dialogs.Messages, Function(m) m.Contains("Update Riders Database ??"))
    End Sub

    <Fact>
    Public Sub ChangedRiderAnsweredNoOrCancelKeepsTheAddressBook()
        EditKernInRaceDatabase("OK")
        Dialogs.Answer("Nein", "No")
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmSyncDB
                   f.Show()
                   Assert.Equal("Syncronisation is finished", f.lblDBInfo.Text)
                   f.btnCommand.PerformClick()
               End Sub)
        ' Opening the form a second time asks the question again. Cancel closes the form without
        ' writing.
        Dialogs.Answer("Abbrechen", "Cancel")
        Ui.Run(Sub()
                   BMX_Race.My.MyProject.Forms.frmSyncDB.Show()
                   ' Pump lets pending window messages run, so the question and the close happen
                   ' before the check.
                   Ui.Pump()
                   Assert.Null(Ui.OpenForm(Of frmSyncDB)())
               End Sub)
        Assert.Equal({"12", "15"}, RidersColumn("StartNo"))
        ' The question was asked once per opening, two in all. Neither No nor Cancel wrote to the
        ' address book.
        Assert.Equal(2, Dialogs.Messages.Where(Function(m) m.Contains("Update Riders Database ??")).Count())
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Copy databases
    ' ---------------------------------------------------------------------------------------

    ''' <summary>Saves the certificate layout of the event, for the licence and the open classes.</summary>
    Private Shared Sub SaveCertificateLayouts()
        Ui.Run(Sub()
                   Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   For Each openClasses In {False, True}
                       ' The selected class type on the main form decides which certificate file
                       ' the layout is saved to: the CERT file for licence classes, the OCERT file
                       ' for open classes.
                       If openClasses Then main.rbtOpenClasses.Checked = True Else main.rbtLicenseClasses.Checked = True
                       Dim cert = BMX_Race.My.MyProject.Forms.frmRACECERTIFICATES
                       cert.Show()
                       cert.txtName.Text = If(openClasses, "Open", "Licence")
                       cert.btnSave.PerformClick()
                       cert.Close()
                   Next
                   ' Licence classes are selected again so later steps start from that choice.
                   main.rbtLicenseClasses.Checked = True
               End Sub)
    End Sub

    ''' <summary>
    ''' The form is returned so the caller can read the date boxes after the copy has rewritten
    ''' them.
    ''' </summary>
    Private Shared Function CopyDatabases(ByVal fromDate As String, ByVal toDate As String, ByVal reg As Boolean, ByVal cert As Boolean, ByVal ParamArray answers() As String) As frmCopyDB
        Dim f As frmCopyDB = BMX_Race.My.MyProject.Forms.frmCopyDB
        Ui.Run(Sub()
                   f.Show()
                   f.txtCopyFrom.Text = fromDate
                   f.txtCopyTo.Text = toDate
                   f.cboRegDB.Checked = reg
                   f.cboCertDB.Checked = cert
                   Dialogs.Answer(answers)
                   f.btnCopyNow.PerformClick()
               End Sub)
        Return f
    End Function

    <Fact>
    Public Sub RegistrationAndCertificatesAreCopiedToAnotherDate()
        RegisteredRace()
        SaveCertificateLayouts()
        ' The source date has a single-digit month, which tests that the form normalises both
        ' dates.
        Dim copy = CopyDatabases("14.6.2025", "21.06.2025", True, True, "Ja", "Yes")
        ' Both dates end up as eight digits: year, two-digit month, two-digit day.
        Ui.Run(Sub() Assert.Equal({"20250614", "20250621"}, {copy.txtCopyFrom.Text, copy.txtCopyTo.Text}))
        Dim db = Program.WorkFile("Database\")
        ' Each copied file must match its source text exactly.
        Assert.Equal(File.ReadAllText(db & "20250614REG.xml"), File.ReadAllText(db & "20250621REG.xml"))
        Assert.Equal(File.ReadAllText(db & "20250614CERT.xml"), File.ReadAllText(db & "20250621CERT.xml"))
        Assert.Equal(File.ReadAllText(db & "20250614OCERT.xml"), File.ReadAllText(db & "20250621OCERT.xml"))
        ' The OCERT copy holds the layout named "Open". This shows the open-class layout went to
        ' the open-class file.
        Assert.Contains("Open", File.ReadAllText(db & "20250621OCERT.xml"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Registration DB copied successfull !"))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Certifcate DB´s copied successfull !"))
    End Sub

    <Fact>
    Public Sub CopyAnsweredNoCopiesNothing()
        RegisteredRace()
        ' Answering No to "All date correct ??" stops the copy before any file is written.
        CopyDatabases("14.06.2025", "21.06.2025", True, False, "Nein", "No")
        Assert.False(File.Exists(Program.WorkFile("Database\20250621REG.xml")))
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("All date correct ??"))
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' FTP upload
    ' ---------------------------------------------------------------------------------------

    ''' <summary>
    ''' An FTP server on 127.0.0.1 (Debian's python3-pyftpdlib) with user bmx / password secret,
    ''' serving a fresh folder that holds the upload path of the form.
    ''' </summary>
    Private NotInheritable Class FtpServer
        Implements IDisposable
        ''' <summary>
        ''' A new GUID folder per server keeps the files of repeated or parallel tests apart.
        ''' </summary>
        Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "bmxrace-ftp", Guid.NewGuid().ToString("N"))
        Public ReadOnly Url As String
        Private ReadOnly server As Process

        Public Sub New()
            ' Creating the nested upload folder also creates Root.
            Directory.CreateDirectory(UploadFolder)
            ' Port 0 makes the system pick a free port. The listener is stopped at once so the
            ' server can bind that port.
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            ' -w allows writes, -d serves Root, and -u/-P set the only login the server accepts.
            server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -w -d """ & Root & """ -u bmx -P secret") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            ' Both redirected streams are read asynchronously, so the server never blocks on a
            ' full output pipe.
            server.BeginErrorReadLine()
            server.BeginOutputReadLine()
            Url = "ftp://127.0.0.1:" & port
            ' The server is polled every 100 ms for up to 10 seconds. A successful connect ends
            ' the wait. Past the deadline, the last SocketException is rethrown.
            Dim until = DateTime.Now.AddSeconds(10)
            Do
                Try
                    Using c As New TcpClient("127.0.0.1", port)
                        Exit Do
                    End Using
                Catch ex As SocketException
                    If DateTime.Now > until Then Throw
                    Thread.Sleep(100)
                End Try
            Loop
        End Sub

        Public ReadOnly Property UploadFolder As String
            Get
                ' The folder below Root that the form uploads into. The upload check looks for the
                ' file here.
                Return Path.Combine(Root, "web", "www.raceresults.example", "htdocs", "ftp")
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Kill is only called on a process still running. WaitForExit makes sure it has ended
            ' before its handle is released.
            If Not server.HasExited Then server.Kill()
            server.WaitForExit()
            server.Dispose()
        End Sub
    End Class

    ''' <summary>A printed list saved by the user as ftp\classes.pdf in the data folder.</summary>
    Private Shared Function PrintToFtpFolder() As Byte()
        Scenario.NewClass("Boys 11-12", 11, 12)
        ' The PDFs present before printing are recorded, so the new one can be found by
        ' difference.
        Dim before = Printer.PdfFiles()
        Printer.AnswerPrintDialog()
        Printer.PrintedText(Sub()
                                Dim classes = BMX_Race.My.MyProject.Forms.frmMDCLASSES
                                classes.Show()
                                classes.btnPrint.PerformClick()
                            End Sub)
        ' Of the new PDFs, the first whose text (via pdftotext) contains the class name is taken.
        ' First throws if none matches.
        Dim printed = Printer.PdfFiles().Except(before).First(
            Function(f) Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Contains("Boys 11-12"))
        ' The upload form lists the ftp folder of the data folder, so the copy must be placed
        ' there.
        Directory.CreateDirectory(Program.WorkFile("ftp"))
        File.Copy(printed, Program.WorkFile("ftp\classes.pdf"))
        ' The bytes are returned so the uploaded file can be compared with them.
        Return File.ReadAllBytes(printed)
    End Function

    Private Shared Function Upload(ByVal server As FtpServer, ByVal password As String) As frmFTPUPLOAD
        Dim f As frmFTPUPLOAD = BMX_Race.My.MyProject.Forms.frmFTPUPLOAD
        Ui.Run(Sub()
                   f.Show()
                   ' classes.pdf must be the only file offered.
                   Assert.Equal({"classes.pdf"}, f.cboFiles.Items.Cast(Of String)())
                   f.cboFiles.SelectedIndex = 0
                   f.txtFTPServer.Text = server.Url
                   f.txtUser.Text = "bmx"
                   f.txtPassword.Text = password
                   f.btnUploadNow.PerformClick()
               End Sub)
        Return f
    End Function

    <Fact>
    Public Sub PdfOfTheFtpFolderIsUploadedToTheServer()
        Program.Start()
        Dim pdf = PrintToFtpFolder()
        Using server As New FtpServer()
            Dim f = Upload(server, "secret")
            Ui.Run(Sub()
                       ' The confirmation names both the file and the server URL.
                       Assert.Equal("File classes.pdf was uploaded to FTP Server " & server.Url & " successfully", f.rtfInfo.Text)
                       ' After a successful upload the file box shows the done marker.
                       Assert.Equal("--- done ---", f.cboFiles.Text)
                   End Sub)
            Dim uploaded = Path.Combine(server.UploadFolder, "classes.pdf")
            Dim until = DateTime.Now.AddSeconds(10)
            ' The server may finish writing after the form reports success. The loop waits until
            ' the file exists with the full length, or 10 seconds pass.
            Do Until File.Exists(uploaded) AndAlso New FileInfo(uploaded).Length = pdf.Length OrElse DateTime.Now > until
                Thread.Sleep(100)
            Loop
            ' The upload must arrive byte for byte.
            Assert.Equal(pdf, File.ReadAllBytes(uploaded))
        End Using
    End Sub

    <Fact>
    Public Sub UploadWithAWrongPasswordShowsTheError()
        Program.Start()
        PrintToFtpFolder()
        Using server As New FtpServer()
            Dim f = Upload(server, "wrong")
            Ui.Run(Sub()
                       ' A rejected login gives the error text and the error marker instead of the
                       ' success text.
                       Assert.Equal("Error while uploading file classes.pdf to FTP Server", f.rtfInfo.Text)
                       Assert.Equal("!!! error !!!", f.cboFiles.Text)
                   End Sub)
            ' A rejected login writes nothing into the upload folder.
            Assert.Empty(Directory.GetFiles(server.UploadFolder))
        End Using
    End Sub

End Class
