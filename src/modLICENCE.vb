''' <summary>
''' Holds the licence code read from file, the code built from a user text, and the licence check
''' result.
''' </summary>
Module modLICENCE

    Public LicNumberIS(5) As String         'licence numbers A-F, is for check
    Public LicNumberGEN(5) As String         'licence numbers A-F, is for check
    Public mLicNumberIS As String           'licence number string -> is from file
    Public mLicNumberGEN As String          'licence number string -> is from file
    Public LicOK As Boolean = True
    'add 1->chr(asc(c)+3)   - convF = converted F
    'add 2->chr(asc(c)-7)   - convE = converted E
    'add 3->chr(asc(c1)+11) - convA = converted A
    'add 4->chr(asc(c1)-13) - convD = converted D
    'add 5->chr(asc(c2)+17) - convC = converted C
    'add 6->chr(asc(c2)-19) - convB = converted B

    ' List of prime numbers: 2,3,5,7,11,13,17,19,23,29,31,37,41,43,47,53,59,61,67,71,73,79,83,89,97


    Const c1 As Integer = 3
    Const c2 As Integer = 7
    Const c3 As Integer = 11
    Const c4 As Integer = 13
    Const c5 As Integer = 17
    Const c6 As Integer = 19

    ''' <summary>
    ''' The stored code must match one of these texts exactly, including case and single spaces.
    ''' Anything else, including a code never read, ends in the unlicensed branch.
    ''' </summary>
    Public Sub checkLicence()

        Select Case mLicNumberIS
            Case "79 6F 70 58 7A 56"
                doLicVei()
            Case "65 5B 6C 54 7A 56"
                doLicBai()
            Case "70 66 107 EF 79 55"
                doLicMüh()
            Case "79 6F 101 E9 84 60"
                doLicVös()
            Case "65 5B 77 5F 86 62"
                doLicBlu()
            Case "65 5B 101 E9 79 55"
                doLicBöh()
            Case "70 66 6C 54 83 5F"
                doLicMar()
            Case "76 6C 7A 62 81 5D"
                doLicSop()
            Case "6A 60 70 58 7F 5B"
                doLicGen()
            Case "75 6B 74 5C 87 63"
                doLicRiv()
            Case "55 4B 6C 54 7B 57"
                doLicRaj()
            Case Else
                doNoAcception()
        End Select
    End Sub


    Private Sub doLicVei()
        MyApp.owner = "Riverside Cycling Club"
    End Sub

    Private Sub doLicBai()
        MyApp.owner = "Hillcrest Riders"
    End Sub

    Private Sub doLicMüh()
        MyApp.owner = "Meadow Sport Team"
    End Sub

    Private Sub doLicVös()
        MyApp.owner = "Lakeside Racing Club"
    End Sub

    Private Sub doLicBlu()
        MyApp.owner = "Valley Bike Club"
    End Sub

    Private Sub doLicBöh()
        MyApp.owner = "Oakridge Riders"
    End Sub


    Private Sub doLicMar()
        MyApp.owner = "Stonebridge Team"
    End Sub

    Private Sub doLicSop()
        MyApp.owner = "Harbor Racing Club"
    End Sub

    Private Sub doLicGen()
        MyApp.owner = "Pine Hill Riders"
    End Sub

    Private Sub doLicRiv()
        MyApp.owner = "Summit Cycling Team"
    End Sub

    Private Sub doLicRaj()
        MyApp.owner = "Brookfield Club"
    End Sub

    'Licence is not OK
    'LicOK is set to False
    Private Sub doNoAcception()
        LicOK = False
        frmAPPLICATION.MasterDatasToolStripMenuItem.Enabled = False
        frmAPPLICATION.RegistrationToolStripMenuItem.Enabled = False
        frmAPPLICATION.AdministrativeToolStripMenuItem.Enabled = False
        MyApp.owner = "Riverside Cycling Club {Non licenced Version}"
        MsgBox("sorry-application is not licenced")

    End Sub

    ''' <summary>
    ''' Only the current code is written, as the single line of the file. On failure the file is
    ''' closed and just a message is shown.
    ''' </summary>
    Public Sub writeLicence()
        Dim myerr As Exception
        Try
            FileOpen(66, MyFile(6).fullname, OpenMode.Output, OpenAccess.Write)
            PrintLine(66, mLicNumberIS)
            FileClose(66)
        Catch myerr
            FileClose(66)
            MsgBox("Error while writing licence file", MsgBoxStyle.Critical, "ERROR")
        End Try


    End Sub

    ''' <summary>
    ''' Only the first line is read. If reading fails, mLicNumberIS keeps whatever value it had
    ''' before.
    ''' </summary>
    Public Sub readLicence()
        Dim myerr As Exception
        Try
            FileOpen(67, MyFile(6).fullname, OpenMode.Input, OpenAccess.Read)
            mLicNumberIS = LineInput(67)
            FileClose(67)
        Catch myerr
            FileClose(67)
            MsgBox("Error while reading licence file", MsgBoxStyle.Critical)
        End Try
    End Sub

    'add 1->chr(asc(c)+3)   - convF = converted F
    'add 2->chr(asc(c)-7)   - convE = converted E
    'add 3->chr(asc(c1)+11) - convA = converted A
    'add 4->chr(asc(c1)-13) - convD = converted D
    'add 5->chr(asc(c2)+17) - convC = converted C
    'add 6->chr(asc(c2)-19) - convB = converted B
    Public Function generateLicence(ByVal usr As String) As String
        ' Appending "ABC" means a user text shorter than three characters still yields three
        ' characters. Each character gives two values offset as listed above, written in hex
        ' without padding, separated by single spaces.
        Dim strCode As String
        Dim c1, c2, c3 As String
        strCode = usr + "ABC"
        c1 = Mid(strCode, 1, 1)
        c2 = Mid(strCode, 2, 1)
        c3 = Mid(strCode, 3, 1)
        LicNumberGEN(0) = Hex(Asc(c1) + 3)
        LicNumberGEN(1) = Hex(Asc(c1) - 7)
        LicNumberGEN(2) = Hex(Asc(c2) + 11)
        LicNumberGEN(3) = Hex(Asc(c2) - 13)
        LicNumberGEN(4) = Hex(Asc(c3) + 17)
        LicNumberGEN(5) = Hex(Asc(c3) - 19)
        mLicNumberGEN = LicNumberGEN(0) + " " + LicNumberGEN(1) + " " + LicNumberGEN(2) + " " + LicNumberGEN(3) + " " + LicNumberGEN(4) + " " + LicNumberGEN(5)
        Return mLicNumberGEN
    End Function

End Module
