' Holds application-wide state and the helpers that use it: the version record in MyApp, global
' mode flags, window-title and status-line formatting, a row sort for 2-D arrays, an
' event-selection guard, and colour switches for client and mixed-moto modes. InitApplication must
' run before the title helpers, because it fills MyApp.title and MyApp.version and then writes the
' version file and the headline from them. MyApp.owner is read by every title helper but is left
' unset by InitApplication. The flags are plain public fields that the helpers read at call time.
Imports System.Windows.Forms

Module modAPPLICATION

    Public Structure MyApps
        Dim title As String
        Dim major As Integer
        Dim minor As Integer
        Dim version As String
        Dim build As String
        Dim owner As String
        Dim bank As String
        Dim bic As String
        Dim iban As String
    End Structure

    Public Const _cr As Integer = 0
    Public Const _crline As Integer = 1
    Public Const _crstars As Integer = 2
    Public Const _notab As Integer = 0
    Public Const _tab As Integer = 1

    ''' <summary>
    ''' These version parts are copied into MyApp by InitApplication; the formatted version string
    ''' is derived from them.
    ''' </summary>
    Private cVersionMajor As Integer = 18
    Private cVersionMinor As Integer = 7
    Private cVersionBuild As String = "g"

    Public MyApp As MyApps
    Public NetworkPath As String

    Public MaxScreen As Boolean = False
    Public ExpertMode As Boolean = False
    Public OpenClass As Boolean = False
    Public OpenClassWithCruiser = False
    Public FullGates As Boolean = True
    Public iMotoResult As Integer = 0
    Public bNoEventSelected As Boolean = True
    Public bPrintCertificates = False
    Public bClientMode As Boolean = False
    Public bMixedMotos As Boolean = False

    Public Sub InitApplication()

        MyApp.title = "BMX RACE Application"
        MyApp.major = cVersionMajor
        MyApp.minor = cVersionMinor
        MyApp.build = cVersionBuild
        ' The "#00" format pads the minor number to two digits, so major 18, minor 7 and build "g"
        ' give "V18.07g".
        MyApp.version = "V" & Format(MyApp.major, "#0") & "." & Format(MyApp.minor, "#00") & MyApp.build

        ' Both calls read MyApp.version, so they must come after it is assembled above.
        Call WriteVersion()
        Call modAPPLICATION.ShowHeadline()

        Dim i As Integer
        ' Fills seven DynFont rows with the same defaults, the font name in column 0 and the size
        ' as text in column 1.
        For i = 0 To 6
            DynFont(i, 0) = "Arial"
            DynFont(i, 1) = "16"
        Next i

    End Sub

    Public Sub WriteVersion()
        ' Any error in opening, writing or closing the file is ignored, so startup carries on even
        ' if the version file cannot be written.
        On Error Resume Next

        ' File number 66 is fixed. Output mode replaces any earlier content, so the file holds
        ' only the current version line.
        FileOpen(66, MyFile(_version).fullname, OpenMode.Output, OpenAccess.Write)

        PrintLine(66, MyApp.version)
        FileClose(66)

    End Sub

    Public Sub ShowHeadline()
        Dim line As String
        Dim ext As String

        If ExpertMode Then
            ext = "   <EXPERT MODE>"
        Else
            ext = ""
        End If

        ' With expert mode on, the result looks like "   BMX RACE Application    [V18.07g]  by
        ' <owner>   <EXPERT MODE>".
        line = "   " & modAPPLICATION.MyApp.title & "    [" & modAPPLICATION.MyApp.version & "]  by " & modAPPLICATION.MyApp.owner & ext
        frmAPPLICATION.Text = line

    End Sub

    Public Sub ShowInfo(ByVal infotext As String)
        Dim line As String

        line = "   " & infotext
        frmAPPLICATION.lblInfo.Text = line
    End Sub

    Public Function ShowTitle(ByVal stitle As String) As String
        Dim line As String

        line = "   " & stitle & "   (" & modAPPLICATION.MyApp.version & ")    - " & modAPPLICATION.MyApp.owner
        Return line
    End Function

    Public Sub ShowTitleSL(ByRef oform As Form, ByVal stitle As String)
        Dim text As String

        text = "  "

        ' The form title is taken from text after AddStrings returns. The licence part is chosen
        ' by lang from its German and English arguments.
        Call modStrings.AddStrings(text, _
                        MyApp.title, _
                        "  [ ", _
                        stitle, " ]  Version ", _
                        MyApp.version, _
                        " (Build: ", MyApp.build, _
                        ") ...by ", MyApp.owner, _
                        "            <" & lang("Lizenziert für ", "Licensed for ") & MyApp.owner, _
                        ">")

        oform.Text = text

    End Sub

    Public Sub ShowFormTitle(ByRef oform As Form, ByVal stitle As String)
        Dim line As String

        line = "   " & stitle & "   (" & modAPPLICATION.MyApp.version & ")    - " & modAPPLICATION.MyApp.owner
        oform.Text = line

    End Sub

    ''' <summary>
    ''' Returns the current row and the row limit of the MyXML entry at dbidx, such as "3/20". Any
    ''' exception, for example from an index out of range, yields "?".
    ''' </summary>
    Public Function ShowCell(ByVal dbidx As Integer) As String
        Dim text As String

        Try
            With MyXML(dbidx)
                text = .actrow & "/" & .limrows
            End With
        Catch ex As Exception
            text = "?"
        End Try

        Return text
    End Function

    ''' <summary>
    ''' Sorts the rows lngStart to lngEnd (both inclusive) in ascending order by column index - 1,
    ''' so index is one-based. Each swap moves whole rows across every column of dimension 2, which
    ''' keeps the values of a row together.
    ''' </summary>
    Public Sub QuickSortMultiDim(ByVal vSort As Object, ByVal index As Integer, ByVal lngStart As Object, ByVal lngEnd As Object)

        Dim vData As Object
        Dim LoopX As Long
        Dim vPivot As Object
        Dim lngMin As Integer
        Dim lngMax As Integer
        Dim lngLow As Long
        Dim lngHigh As Long

        lngMin = LBound(vSort, 2)
        lngMax = UBound(vSort, 2)

        lngLow = CLng(lngStart)
        lngHigh = CLng(lngEnd)

        'Set initial pivot point, I'll use the middle of the array.
        vPivot = vSort((lngStart + lngEnd) / 2, index - 1)

        Do
            ' Both scans stop at the pivot value at the latest, which keeps them inside the range
            ' on the first pass.
            Do While vSort(lngLow, index - 1) < vPivot
                lngLow = lngLow + 1
            Loop
            Do While vSort(lngHigh, index - 1) > vPivot
                lngHigh = lngHigh - 1
            Loop

            ' When lngLow equals lngHigh, the row is swapped with itself, and both pointers still
            ' advance so that the loop ends.
            If lngLow <= lngHigh Then
                'Swap rows
                For LoopX = lngMin To lngMax
                    vData = vSort(lngLow, LoopX)
                    vSort(lngLow, LoopX) = vSort(lngHigh, LoopX)
                    vSort(lngHigh, LoopX) = vData
                Next LoopX

                lngLow = lngLow + 1
                lngHigh = lngHigh - 1
            End If
        Loop Until lngLow > lngHigh

        'Recursion
        If lngStart < lngHigh Then QuickSortMultiDim(vSort, index, lngStart, lngHigh)
        ' After the loop, rows up to lngHigh are not greater than the pivot and rows from lngLow
        ' are not less, so each side is sorted separately.
        If lngLow < lngEnd Then QuickSortMultiDim(vSort, index, lngLow, lngEnd)
    End Sub

    ''' <summary>
    ''' Returns False and shows a warning when the flag says no event is chosen, or when the
    ''' registration-events table has a negative current row. The Select Case with only Case Else
    ''' just discards the MessageBox result.
    ''' </summary>
    Public Function Check4EventSelected() As Boolean
        Dim msgline As String
        Dim caption As String

        Check4EventSelected = True
        If bNoEventSelected = True Or MyXML(_registration_events).actrow < 0 Then
            msgline = lang("Bitte Veranstaltung auswählen !", "Please select an event !") & vbNewLine & vbNewLine & vbNewLine
            caption = lang("KEINE VERANSTALTUNG AUSGEWÄHLT", "NO EVENT SELECTED")
            msgline = msgline & lang("Die ausgewählte Funktion kann NICHT fortgesetzt werden !", "The selected function can NOT be continued !")
            Select Case MsgBox(msgline, MsgBoxStyle.Exclamation, caption)
                Case Else
            End Select
            Check4EventSelected = False
        End If
    End Function

    Public Sub DoClientMode()

        If bClientMode = True Then
            frmAPPLICATION.BackColor = Color.MistyRose
            frmAPPLICATION.lblClientMode.Visible = True
        Else
            frmAPPLICATION.BackColor = Color.LightGray
            frmAPPLICATION.lblClientMode.Visible = False
        End If

        ' Files and XML tables are set up again after the mode colours change, so the new
        ' bClientMode value is in effect when they load.
        InitFiles()
        InitXML()


    End Sub

    Public Sub ReadCommandLine()
        Dim cmdlist = My.Application.CommandLineArgs

        ' Only the first argument is checked, and only for an exact, case-sensitive match.
        If cmdlist.Count > 0 AndAlso cmdlist(0) = "-maxscreen" Then
            MaxScreen = True
        End If
    End Sub

    Public Sub SetMaxScreen(ByRef frm As Form)

        frm.WindowState = FormWindowState.Maximized
        ' The 60 is taken off after maximising, so the height is reduced from the maximised size.
        frm.Height = (frm.Height - 60)

    End Sub

    Public Sub ShowMotoMode()

        ' Mixed motos also mark CheckBox1 on frmREEVENTS in red, so the mode is visible on that
        ' form as well as on the main window.
        If bMixedMotos Then
            frmAPPLICATION.BackColor = Color.LightGreen
            frmREEVENTS.CheckBox1.ForeColor = Color.Red
        Else
            frmAPPLICATION.BackColor = Color.LightBlue
            frmREEVENTS.CheckBox1.ForeColor = Color.Black
        End If

    End Sub

End Module
