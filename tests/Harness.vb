' Test harness: runs the program's own code on one UI thread, in a fresh working folder seeded
' from data/, answers its modal dialogs the way a user would and reads printed PDFs back.
Imports System.Threading
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Private uiThread As Thread
    Private uiControl As Control
    Private ReadOnly ready As New ManualResetEvent(False)

    ''' <summary>Runs the action on the one UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      uiControl = New Control()
                                      uiControl.CreateControl()
                                      Dim h = uiControl.Handle
                                      Dialogs.Start()
                                      ready.Set()
                                      Application.Run()
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
            ' Forms left open make the runner's domain unload time out: close them and end the loop.
            AddHandler AppDomain.CurrentDomain.DomainUnload,
                Sub()
                    uiControl.Invoke(New MethodInvoker(Sub()
                                                           For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                                               f.Dispose()
                                                           Next
                                                           Application.ExitThread()
                                                       End Sub))
                    uiThread.Join(5000)
                End Sub
        End If
        Dim failure As Exception = Nothing
        If uiThread Is Thread.CurrentThread Then
            action()
            Return
        End If
        ' A test step that never ends (a dialog nobody answers, a stopped loop) fails, not hangs.
        Dim done = uiControl.BeginInvoke(New MethodInvoker(Sub()
                                                              Try
                                                                  action()
                                                              Catch ex As Exception
                                                                  failure = ex
                                                              End Try
                                                          End Sub))
        If Not done.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI step did not end within 3 minutes")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Lets the forms process their pending events for a while.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While DateTime.Now < until
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Runs the main window's handler of a menu entry as a click on it does; it reaches the
    ''' entries that the licence check disables too.
    ''' </summary>
    Public Sub ClickMenu(ByVal entry As String)
        Dim main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
        main.GetType().GetMethod(entry & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
    End Sub

    ''' <summary>The control of that name on the form, searched through all containers.</summary>
    Public Function Ctl(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).First(), T)
    End Function
End Module

''' <summary>
''' Answers modal dialogs: each open modal form is handed to the next queued handler, which
''' returns False to leave it (and stay queued); an unhandled message box gets its first button
''' pressed. Every message box text is recorded.
''' </summary>
Public Module Dialogs
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly handlers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly firstSeen As New Dictionary(Of Form, DateTime)
    Private WithEvents timer As Windows.Forms.Timer
    Private busy As Boolean

    Friend Sub Start()
        timer = New Windows.Forms.Timer With {.Interval = 40}
        timer.Start()
    End Sub

    Public Sub Reset()
        Messages.Clear()
        handlers.Clear()
    End Sub

    ''' <summary>Queues a handler for the next modal form it fits (it returns True when it took it).</summary>
    Public Sub Expect(ByVal handler As Func(Of Form, Boolean))
        handlers.Enqueue(handler)
    End Sub

    ''' <summary>Queues a press of the message-box button whose text is one of the given ones.</summary>
    Public Sub Answer(ByVal ParamArray buttonTexts() As String)
        Expect(Function(f) PressButton(f, buttonTexts))
    End Sub

    Public Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Public Function MessageText(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    Public Function PressButton(ByVal f As Form, ByVal texts() As String) As Boolean
        For Each b In AllControls(f).OfType(Of Button)()
            If texts.Any(Function(t) String.Equals(b.Text.Replace("&", ""), t, StringComparison.OrdinalIgnoreCase)) Then
                b.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    Public Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child)
            list.AddRange(AllControls(child))
        Next
        Return list
    End Function

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        If busy Then Exit Sub
        busy = True
        Try
            ' A dialog shown again (a common dialog reuses its form) is answered anew.
            answered.RemoveWhere(Function(x) Not x.Visible)
            For Each gone In firstSeen.Keys.Where(Function(x) Not x.Visible).ToList()
                firstSeen.Remove(gone)
            Next
            For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Modal OrElse Not f.Visible OrElse f.IsDisposed OrElse answered.Contains(f) Then Continue For
                If Not firstSeen.ContainsKey(f) Then
                    firstSeen(f) = DateTime.Now
                    If IsMessageBox(f) Then Messages.Add(f.Text & ": " & MessageText(f))
                End If
                Dim handled = handlers.Count > 0 AndAlso handlers.Peek()(f)
                If handled Then
                    handlers.Dequeue()
                ElseIf IsMessageBox(f) Then
                    ' No answer queued for it: the first button, as a user in a hurry would.
                    Dim first = AllControls(f).OfType(Of Button)().OrderBy(Function(b) b.Left).FirstOrDefault()
                    If first IsNot Nothing Then first.PerformClick()
                    handled = True
                ElseIf DateTime.Now - firstSeen(f) > TimeSpan.FromSeconds(15) Then
                    ' A dialog that no test answers is closed, so a run never hangs on it.
                    Messages.Add("Closed unanswered: " & f.GetType().Name)
                    f.Close()
                    handled = True
                End If
                If handled Then answered.Add(f)
            Next
        Finally
            busy = False
        End Try
    End Sub
End Module

''' <summary>The program started as its user starts it, in a fresh working folder.</summary>
Public Module Program
    Public WorkFolder As String

    Public Function DataFolder() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until d Is Nothing OrElse Directory.Exists(Path.Combine(d.FullName, "data", "Rules"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "data")
    End Function

    ''' <summary>Closes every form, seeds a new working folder and opens the main window.</summary>
    Public Function Start() As frmAPPLICATION
        Return Open(True)
    End Function

    ''' <summary>
    ''' Closes every form and starts the program again as a new process would, on the files that
    ''' the earlier steps wrote in the working folder.
    ''' </summary>
    Public Function Restart() As frmAPPLICATION
        Return Open(False)
    End Function

    Private Function Open(ByVal newFolder As Boolean) As frmAPPLICATION
        Dim main As frmAPPLICATION = Nothing
        Ui.Run(Sub()
                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                       f.Dispose()
                   Next
                   Dialogs.Reset()
                   If newFolder Then
                       WorkFolder = Path.Combine(Path.GetTempPath(), "bmxrace-tests", Guid.NewGuid().ToString("N"))
                       My.Computer.FileSystem.CopyDirectory(DataFolder(), WorkFolder)
                   End If
                   Directory.SetCurrentDirectory(WorkFolder)
                   ' The file and table slots and the program's switches start as in a new process.
                   BMX_Race.modFILES.MyFile = New BMX_Race.modFILES.MyFiles(15) {}
                   BMX_Race.modXML.MyXML = New BMX_Race.modXML.MyXMLS(50) {}
                   BMX_Race.modAPPLICATION.OpenClass = False
                   BMX_Race.modAPPLICATION.bNoEventSelected = True
                   BMX_Race.modAPPLICATION.bClientMode = False
                   BMX_Race.modAPPLICATION.bMixedMotos = False
                   BMX_Race.modLANGUAGES._de = True
                   BMX_Race.modLANGUAGES._en = False
                   BMX_Race.modLANGUAGES.mLang = "DE"
                   BMX_Race.modLICENCE.LicOK = True
                   BMX_Race.modLICENCE.mLicNumberIS = Nothing
                   BMX_Race.modOptStartPositions.OptStartPositions = True
                   BMX_Race.modResultsV2.ClearGlobalResultsArrays()
                   main = BMX_Race.My.MyProject.Forms.frmAPPLICATION
                   main.Show()
                   Ui.Pump()
               End Sub)
        Return main
    End Function

    ''' <summary>A file of the working folder, its path given with backslashes as the program does.</summary>
    Public Function WorkFile(ByVal relative As String) As String
        Return Path.Combine(WorkFolder, relative.Replace("\", "/"))
    End Function
End Module

''' <summary>Reads back what the printer stand-in (CUPS with cups-pdf) printed.</summary>
Public Module Printer
    Public Function PdfFolders() As String()
        Return {"/root/PDF", "/var/spool/cups-pdf/ANONYMOUS", Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")}
    End Function

    Public Function PdfFiles() As List(Of String)
        Return PdfFolders().Where(Function(d) Directory.Exists(d)).SelectMany(Function(d) Directory.GetFiles(d, "*.pdf")).Distinct().ToList()
    End Function

    ''' <summary>Runs the print action and returns the text of the PDF files it printed.</summary>
    Public Function PrintedText(ByVal print As Action, Optional ByVal files As Integer = 1) As String
        ' One print at a time on this machine, so the new PDF files are this test's own. The lock
        ' is a file made with CreateNew (Mono does not keep FileShare.None across processes); one
        ' older than two minutes is left over from a killed run.
        Dim lockFile = Path.Combine(Path.GetTempPath(), "bmxrace-print.lock")
        Do
            Try
                Using lock As New FileStream(lockFile, FileMode.CreateNew)
                End Using
                Exit Do
            Catch ex As IOException
                If File.Exists(lockFile) AndAlso DateTime.Now - File.GetCreationTime(lockFile) > TimeSpan.FromMinutes(2) Then File.Delete(lockFile)
                Thread.Sleep(200)
            End Try
        Loop
        Try
            Return PrintAndRead(print, files)
        Finally
            File.Delete(lockFile)
        End Try
    End Function

    Private Function PrintAndRead(ByVal print As Action, ByVal files As Integer) As String
        Dim before = PdfFiles()
        Ui.Run(print)
        Dim found As New List(Of String)
        Dim until = DateTime.Now.AddSeconds(30)
        Do
            found = PdfFiles().Except(before).ToList()
            If found.Count >= files Then Exit Do
            Thread.Sleep(200)
        Loop While DateTime.Now < until
        Thread.Sleep(500)
        Dim text = ""
        For Each f In found.OrderBy(Function(x) x)
            Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            text &= p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        Next
        Return text
    End Function

    ''' <summary>Queues the answer to the print dialog: printer PDF, no preview, OK (or Cancel).</summary>
    Public Sub AnswerPrintDialog(Optional ByVal cancel As Boolean = False, Optional ByVal pages As String = "")
        Dialogs.Expect(Function(f)
                           Dim dlg = TryCast(f, frmPRINTSTART)
                           If dlg Is Nothing Then Return False
                           If cancel Then dlg.btnCancel.PerformClick() : Return True
                           dlg.cboPrinter.SelectedItem = "PDF"
                           dlg.chkPreview.Checked = False
                           dlg.txtPages.Text = pages
                           dlg.btnOK.PerformClick()
                           Return True
                       End Function)
    End Sub
End Module
