''' <summary>
''' Draws Code 128 barcodes
''' </summary>
Public NotInheritable Class Code128Rendering

    ''' <summary>
    ''' Module widths (bar, space, bar, space, bar, space) of the code values 0-105
    ''' and of the stop code 106 (bar, space, bar, space, bar, space, bar),
    ''' as given by the Code 128 specification
    ''' </summary>
    Private Shared ReadOnly cPatterns As String() = {
        "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213",
        "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132",
        "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211",
        "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313",
        "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331",
        "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111",
        "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214",
        "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111",
        "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141",
        "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141",
        "114131", "311141", "411131", "211412", "211214", "211232", "2331112"}

    ' quiet zone on each side, in modules
    Private Const cQUIETWIDTH As Integer = 10
    ' bar height in pixels
    Private Const cBARHEIGHT As Integer = 50

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Draw a Code 128 barcode of a string
    ''' </summary>
    ''' <param name="InputData">text to encode (ASCII)</param>
    ''' <param name="BarWeight">width of one module in pixels</param>
    ''' <param name="AddQuietZone">add the quiet zones of 10 modules on both sides</param>
    ''' <returns>image of the barcode, black bars on white</returns>
    Public Shared Function MakeBarcodeImage(ByVal InputData As String, ByVal BarWeight As Integer, ByVal AddQuietZone As Boolean) As System.Drawing.Image
        Dim content As New Code128Content(InputData)
        Dim codes As Integer() = content.Codes
        Dim modules As Integer = 0
        Dim x As Integer
        Dim img As Bitmap

        ' total width in modules
        For Each code As Integer In codes
            For Each w As Char In cPatterns(code)
                modules += AscW(w) - AscW("0"c)
            Next
        Next
        If AddQuietZone Then
            modules += 2 * cQUIETWIDTH
        End If

        img = New Bitmap(modules * BarWeight, cBARHEIGHT)
        Using g As Graphics = Graphics.FromImage(img)
            g.Clear(Color.White)
            x = If(AddQuietZone, cQUIETWIDTH * BarWeight, 0)
            For Each code As Integer In codes
                Dim pattern As String = cPatterns(code)
                For i As Integer = 0 To pattern.Length - 1
                    Dim width As Integer = (AscW(pattern(i)) - AscW("0"c)) * BarWeight
                    ' even positions are bars, odd positions are spaces
                    If i Mod 2 = 0 Then
                        g.FillRectangle(Brushes.Black, x, 0, width, cBARHEIGHT)
                    End If
                    x += width
                Next
            Next
        End Using

        Return img
    End Function

End Class
