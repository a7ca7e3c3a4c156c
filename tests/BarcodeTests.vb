Imports ZXing

' Code 128 barcode (Code128Content, Code128Code, Code128Rendering): the images decode back to
' their text.
Public Class BarcodeTests

    Private Shared Function Decode(ByVal img As Image) As String
        Dim reader As New BarcodeReader()
        reader.Options.PossibleFormats = New List(Of BarcodeFormat) From {BarcodeFormat.CODE_128}
        reader.Options.TryHarder = True
        Dim result = reader.Decode(CType(img, Bitmap))
        Return If(result Is Nothing, Nothing, result.Text)
    End Function

    ''' <summary>
    ''' A rider saved through the address book and picked again for editing shows its barcode;
    ''' the image the form draws decodes to the barcode text stored with the rider.
    ''' </summary>
    <Fact>
    Public Sub RiderBarcodeDecodesToItsText()
        Program.Start()
        Scenario.NewRider("Smith", "john", "12", 2005, licence:=Scenario.RiderLicence.Cruiser, nation:="ger")
        Dim stored = Xml.Linq.XDocument.Load(Program.WorkFile("Configuration\riders.xml")).Root.Element("Entry").Attribute("BarCode").Value
        Assert.Equal("CrSMITHJO05GER", stored)
        Ui.Run(Sub()
                   Dim f = BMX_Race.My.MyProject.Forms.frmMDABRIDERS
                   f.Show()
                   f.btnEdit.PerformClick()
                   f.cboSelection.SelectedIndex = 0
                   Assert.Equal(stored, f.lblBarCode.Text)
                   Assert.Equal(stored, Decode(f.picBarCode.Image))
               End Sub)
    End Sub

    ''' <summary>
    ''' Lower-case letters, then control characters (switch to code set A), lower-case letters
    ''' again (switch back to B) and a single control character between them (shift).
    ''' </summary>
    <Fact>
    Public Sub CodeSetSwitchesDecode()
        Dim text = "ab" & vbTab & vbCr & "xy" & vbTab & "z"
        Dim img = Code128Rendering.MakeBarcodeImage(text, 2, True)
        Assert.Equal(text, Decode(img))
    End Sub
End Class
