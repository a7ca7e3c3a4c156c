Imports System.Xml.Linq

' Rulebook forms (frmRBRUNS, frmRBRUNSMM, frmRBSTARTPOSITIONS, frmRBQUALIFIED): rows typed into
' the text boxes and saved land in their XML files, the track going through CheckTrack.
Public Class RulebookTests

    ''' <summary>
    ''' Gets the form's default instance from My.Forms by its property name through CallByName, so
    ''' one theory can drive any of the four rulebook forms from a string, then shows it.
    ''' </summary>
    Private Shared Function OpenRulebookForm(ByVal name As String) As Form
        Dim f = CType(CallByName(BMX_Race.My.MyProject.Forms, name, CallType.Get), Form)
        f.Show()
        Return f
    End Function

    Private Shared Sub Type(ByVal f As Form, ByVal box As Integer, ByVal text As String)
        ' Text boxes are found by the name "TextBox" plus their number, so box numbers in the
        ' InlineData rows match the form's control names.
        Ui.Ctl(Of TextBox)(f, "TextBox" & box).Text = text
    End Sub

    Private Shared Sub Press(ByVal f As Form, ByVal button As String)
        Ui.Ctl(Of Button)(f, button).PerformClick()
    End Sub

    ''' <summary>
    ''' Two rows through the form: track "b" saved with Save + New, then an empty track saved
    ''' with Save. The file holds B and A, and ReadXML reads them back.
    ''' </summary>
    <Theory>
    <InlineData("frmRBRUNS", 1, "Rules\runsstd.xml", 2, 1, "Riders")>
    <InlineData("frmRBRUNSMM", 7, "Rules\runsmm.xml", 2, 1, "Riders")>
    <InlineData("frmRBSTARTPOSITIONS", 3, "Rules\startpositions.xml", 2, 1, "Moto")>
    <InlineData("frmRBQUALIFIED", 6, "Rules\qual.xml", 1, 2, "RidersRel")>
    Public Sub RowsSavedLandInTheirFile(ByVal formName As String, ByVal dbindex As Integer, ByVal file As String, ByVal trackBox As Integer, ByVal numberBox As Integer, ByVal numberHeader As String)
        Program.Start()
        ' Only messages raised after this count are checked by the final assertion, so messages
        ' from starting the program do not count.
        Dim started = Dialogs.Messages.Count
        Ui.Run(Sub()
                   Dim f = OpenRulebookForm(formName)
                   Press(f, "btnNew")
                   Type(f, numberBox, "8")
                   Type(f, trackBox, "b")
                   Type(f, 3, "2")
                   ' Save + New stores the first row (number 8, track "b", box 3 "2"); the second
                   ' row then gets only its number, and the assertions expect its track as "A".
                   Press(f, "btnSaveNew")
                   Type(f, numberBox, "9")
                   Press(f, "btnSave")
               End Sub)

        Dim rows = XDocument.Load(Program.WorkFile(file)).Root.Elements("Entry").ToList()
        Assert.Equal({"1", "2"}, rows.Select(Function(r) r.Attribute("ID").Value))
        Assert.Equal({"8", "9"}, rows.Select(Function(r) r.Attribute(numberHeader).Value))
        Assert.Equal({"B", "A"}, rows.Select(Function(r) r.Attribute("Track").Value))
        Ui.Run(Sub()
                   With BMX_Race.modXML.MyXML(dbindex)
                       ' A fresh empty data array, so the values checked below can only come from
                       ' ReadXML, not from what the form left in memory.
                       .data = New String(.maxrows, .maxcols) {}
                   End With
                   BMX_Race.modXML.ReadXML(dbindex)
                   With BMX_Race.modXML.MyXML(dbindex)
                       ' limrows holds the last row index, so two rows read back (indexes 0 and 1)
                       ' give 1.
                       Assert.Equal(1, .limrows)
                       ' The column index of each value equals the number of the text box it was
                       ' typed into.
                       Assert.Equal("B", .data(0, trackBox))
                       Assert.Equal("2", .data(0, 3))
                       Assert.Equal("A", .data(1, trackBox))
                   End With
               End Sub)
        ' No dialog at all may appear while saving or reading back.
        Assert.Empty(Dialogs.Messages.Skip(started))
    End Sub

    ''' <summary>A row picked for editing and its delete answered No stays in the file.</summary>
    <Fact>
    Public Sub DeleteAnsweredNoKeepsTheRow()
        Program.Start()
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmRBRUNS
                   f.Show()
                   f.btnNew.PerformClick()
                   f.TextBox1.Text = "8"
                   f.TextBox2.Text = "b"
                   f.btnSave.PerformClick()
                   f.btnEdit.PerformClick()
                   f.cboSelection.SelectedIndex = 0
                   Assert.Equal("EDT", f.lblMode.Text)
                   ' Answers are queued before the click because the delete question is modal.
                   Dialogs.Answer("No", "Nein")
                   f.btnDelete.PerformClick()
               End Sub)
        Assert.Contains(Dialogs.Messages, Function(m) m.Contains("Laufgruppen Schema für B-Bahn, 8 Fahrer wirklich löschen"))
        Dim rows = XDocument.Load(Program.WorkFile("Rules\runsstd.xml")).Root.Elements("Entry")
        Assert.Equal("B", rows.Single().Attribute("Track").Value)
    End Sub
End Class
