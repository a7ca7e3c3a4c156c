' SCENARIO READY
' The data-entry steps every race test needs, each done through the program's forms as a user
' does it: the text boxes typed, the radio buttons and check boxes clicked, the buttons pressed and
' the dialogs answered. Each step opens its form, enters one record, saves it and closes the form
' with its Beenden button, so the next step sees what was saved.
Imports System.Reflection
Imports System.Xml.Linq

Public Module Scenario

    ''' <summary>The class types of the class master data (the radio buttons of frmMDCLASSES).</summary>
    Public Enum ClassType
        Licence20       ' 20" licence class: License Ja, OpenClass Nein, Cruiser Nein, 16" Nein
        LicenceCruiser  ' cruiser licence class: License Ja, Cruiser Ja
        Amateur         ' amateur class: all Nein
        Amateur16       ' 16" amateur class: 16" Ja
        Open            ' open class: OpenClass Ja
    End Enum

    ''' <summary>The licence of a rider (the radio buttons of frmMDABRIDERS).</summary>
    Public Enum RiderLicence
        Licence20       ' stored as "2o"
        Cruiser         ' stored as "Cr"
        Amateur         ' stored as "Am"
        Inch16          ' stored as "16"
    End Enum

    ''' <summary>
    ''' A class in the master data (frmMDCLASSES): New, the fields typed, the class type and gender
    ''' clicked, Save. Returns the class ID the program gave it.
    ''' </summary>
    Public Function NewClass(ByVal name As String, ByVal ageFrom As Integer, ByVal ageTo As Integer,
                             Optional ByVal type As ClassType = ClassType.Licence20,
                             Optional ByVal female As Boolean = False,
                             Optional ByVal minRiders As Integer = 0,
                             Optional ByVal girlsBonus As Boolean = False,
                             Optional ByVal sepResults As Boolean = False,
                             Optional ByVal sortNo As Integer = 0,
                             Optional ByVal startFee As String = "") As String
        Dim id As String = Nothing
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmMDCLASSES
                   f.Show()
                   f.btnNew.PerformClick()
                   id = f.TextBox0.Text
                   f.TextBox1.Text = name
                   f.TextBox2.Text = CStr(ageFrom)
                   f.TextBox3.Text = CStr(ageTo)
                   f.cboGirlsBonus.Checked = girlsBonus
                   f.cboSepResults.Checked = sepResults
                   f.TextBox7.Text = CStr(minRiders)
                   If female Then f.rbtFemale.Checked = True Else f.rbtMale.Checked = True
                   f.TextBox10.Text = CStr(sortNo)
                   f.TextBox11.Text = startFee
                   Select Case type
                       Case ClassType.Licence20 : f.rbtLic20.Checked = True
                       Case ClassType.LicenceCruiser : f.rbtLicCru.Checked = True
                       Case ClassType.Amateur : f.rbtAma.Checked = True
                       Case ClassType.Amateur16 : f.rbtAma16.Checked = True
                       Case ClassType.Open : f.rbtOpen.Checked = True
                   End Select
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
        Return id
    End Function

    ''' <summary>
    ''' A rider in the address book (frmMDABRIDERS): New, the fields typed, licence and gender
    ''' clicked, Save. Returns the rider's ID.
    ''' </summary>
    Public Function NewRider(ByVal lastname As String, ByVal firstname As String, ByVal plate As String,
                             ByVal birthYear As Integer,
                             Optional ByVal female As Boolean = False,
                             Optional ByVal licence As RiderLicence = RiderLicence.Licence20,
                             Optional ByVal nation As String = "GER",
                             Optional ByVal club As String = "BMX Club",
                             Optional ByVal stepUp As Integer = 0) As String
        Dim id As String = Nothing
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmMDABRIDERS
                   f.Show()
                   f.btnNew.PerformClick()
                   id = f.TextBox0.Text
                   f.TextBox1.Text = lastname
                   f.TextBox2.Text = firstname
                   f.TextBox3.Text = plate
                   f.TextBox5.Text = CStr(birthYear)
                   f.TextBox6.Text = nation
                   f.TextBox7.Text = club
                   If female Then f.rbtFemale.Checked = True Else f.rbtMale.Checked = True
                   f.TextBox12.Text = CStr(stepUp)
                   Select Case licence
                       Case RiderLicence.Licence20 : f.rbt20Inch.Checked = True
                       Case RiderLicence.Cruiser : f.rbtCruiser.Checked = True
                       Case RiderLicence.Amateur : f.rbtAmateur.Checked = True
                       Case RiderLicence.Inch16 : f.rbt16Inch.Checked = True
                   End Select
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
        Return id
    End Function

    ''' <summary>
    ''' An official in the officials address book (frmMDABOFFICIALS): New, the fields typed, Save.
    ''' Returns the official's ID.
    ''' </summary>
    Public Function NewOfficial(ByVal lastname As String, ByVal firstname As String,
                                Optional ByVal nation As String = "GER",
                                Optional ByVal club As String = "BMX Club",
                                Optional ByVal licence As String = "Ja",
                                Optional ByVal licenceType As String = "BMX-R",
                                Optional ByVal phone As String = "",
                                Optional ByVal email As String = "") As String
        Dim id As String = Nothing
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmMDABOFFICIALS
                   f.Show()
                   f.btnNew.PerformClick()
                   id = f.TextBox0.Text
                   f.TextBox1.Text = lastname
                   f.TextBox2.Text = firstname
                   f.TextBox3.Text = nation
                   f.TextBox4.Text = licence
                   f.TextBox5.Text = licenceType
                   f.TextBox9.Text = club
                   f.TextBox10.Text = phone
                   f.TextBox11.Text = email
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
        Return id
    End Function

    ''' <summary>
    ''' An event (frmREEVENTS): New, the fields typed (date as dd.mm.yyyy), track and Mixed Motos
    ''' clicked, Save; then the event picked (PickEvent). Returns the event's file name stem.
    ''' </summary>
    Public Function NewEvent(ByVal eventDate As String, ByVal name As String, ByVal organisation As String,
                             Optional ByVal trackB As Boolean = False,
                             Optional ByVal mixedMotos As Boolean = False,
                             Optional ByVal location As String = "",
                             Optional ByVal openWithCruiser As Boolean = False) As String
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmREEVENTS
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = name
                   f.TextBox2.Text = organisation
                   f.TextBox3.Text = location
                   f.TextBox4.Text = eventDate
                   If trackB Then f.rbtBTrack.Checked = True Else f.rbtATrack.Checked = True
                   f.CheckBox1.Checked = mixedMotos
                   f.chkOpenWithCruiser.Checked = openWithCruiser
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
        Return PickEvent(name)
    End Function

    ''' <summary>
    ''' Registrierung > Veranstaltungen: the event picked from the edit list, which selects it for
    ''' the forms that need an event. Returns the event's file name stem (yyyymmdd).
    ''' </summary>
    Public Function PickEvent(ByVal name As String) As String
        Ui.Run(Sub()
                   Ui.ClickMenu("EventsToolStripMenuItem")
                   Dim f = BMX_Race.My.MyProject.Forms.frmREEVENTS
                   f.btnEdit.PerformClick()
                   Dim row = f.cboSelection.Items.IndexOf(name)
                   If row < 0 Then Throw New InvalidOperationException("Event not in the edit list: " & name)
                   f.cboSelection.SelectedIndex = row
                   CloseForm(f, f.btnExit)
               End Sub)
        Return SelectedEventFile()
    End Function

    ''' <summary>The file name stem of the selected event (column 10 of events.xml).</summary>
    Public Function SelectedEventFile() As String
        With BMX_Race.modXML.MyXML(BMX_Race.modXML._registration_events)
            Return .data(.actrow, 10)
        End With
    End Function

    ''' <summary>
    ''' Registers a rider of the address book for the selected event (frmRERIDERS): the rider
    ''' picked from the address-book list, the named proposed classes ticked (the first proposed
    ''' one when none is named), Save. Returns the class names that were ticked.
    ''' </summary>
    Public Function Register(ByVal lastname As String, ByVal ParamArray classes() As String) As String()
        Dim ticked As New List(Of String)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRERIDERS
                   f.Show()
                   Dim item = f.cboSelection.Items.Cast(Of Object)().FirstOrDefault(Function(i) CStr(i).StartsWith(UCase(lastname) & "  "))
                   If item Is Nothing Then Throw New InvalidOperationException("Rider not in the address book list: " & lastname)
                   f.cboSelection.SelectedIndex = f.cboSelection.Items.IndexOf(item)
                   For Each chk In {f.chkClass1, f.chkClass2, f.chkClass3, f.chkClass4}
                       Dim wanted = If(classes.Length = 0, ticked.Count = 0 AndAlso chk.Text.Trim() <> "", classes.Contains(chk.Text))
                       If wanted Then
                           chk.Checked = True
                           ticked.Add(chk.Text)
                       End If
                   Next
                   f.btnSave.PerformClick()
                   CloseForm(f, f.btnExit)
               End Sub)
        Return ticked.ToArray()
    End Function

    ''' <summary>
    ''' Queues the text typed into the next input box (the program's InputBox) and its OK button.
    ''' </summary>
    Public Sub AnswerInput(ByVal text As String)
        Dialogs.Expect(Function(f)
                           If f.GetType() IsNot GetType(Form) Then Return False
                           Dim box = Dialogs.AllControls(f).OfType(Of TextBox)().FirstOrDefault()
                           If box Is Nothing Then Return False
                           box.Text = text
                           Return Dialogs.PressButton(f, {"OK"})
                       End Function)
    End Sub

    ''' <summary>
    ''' Double-clicks the grid row of data row n of a table grid (grid row n + 1; grid row 0 holds
    ''' the headers), as the user does to pick an entry for editing.
    ''' </summary>
    Public Sub DoubleClickRow(ByVal grid As DataGridView, ByVal dataRow As Integer)
        Dim onDoubleClick = GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        onDoubleClick.Invoke(grid, {New DataGridViewCellMouseEventArgs(1, dataRow + 1, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))})
    End Sub

    ''' <summary>The rows of a table file the program wrote: one dictionary of column to value per Entry.</summary>
    Public Function ReadTable(ByVal relative As String) As List(Of Dictionary(Of String, String))
        Return XDocument.Load(Program.WorkFile(relative)).Root.Elements("Entry").Select(
            Function(e) e.Attributes().ToDictionary(Function(a) a.Name.LocalName, Function(a) a.Value)).ToList()
    End Function

    ''' <summary>Closes a form with its Beenden button, answering Yes to its question.</summary>
    Public Sub CloseForm(ByVal f As Form, ByVal exitButton As Button)
        Dialogs.Answer("Ja", "Yes")
        exitButton.PerformClick()
    End Sub

End Module
