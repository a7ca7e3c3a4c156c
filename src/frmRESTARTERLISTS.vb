''' <summary>
''' Builds registration (starter) lists from the rider table MyXML(21) and the class table
''' MyXML(13), and shows them in a preview box. For each class it gathers the riders who have signed
''' up for that class and stores page texts in the shared pri_data array, with per-class counts and
''' final totals. While it builds the lists, AddRider also collects a semicolon-separated export
''' text in mExport, which ExportList writes to the rider table's CSV path. CreatePrintPages runs on
''' Load and again before each print, so the preview, pages and export always come from one fresh
''' pass over the tables.
''' </summary>
Public Class frmRESTARTERLISTS

    Dim dbindex As Integer = 21
    Dim formname = "frmRESTARTERLISTS"
    Dim formtitle = "Registrierung    Nenn-/Starterlisten"
    Dim dbtitle = "riders.xml"

    ' class array stuff
    Dim iClasses As Integer = -1
    Dim sClass(20) As String
    Dim iMinRiders(20) As Integer
    Dim iActRiders(20) As Integer

    ''' <summary>
    ''' Holds one semicolon-separated line per listed rider. It is filled by AddRider during
    ''' CreatePrintPages and written out unchanged by ExportList, so an export reflects the last
    ''' build; Load builds it, so exporting works without printing first.
    ''' </summary>
    Dim mExport As String = ""


    '=======================================================================================
    '
    ' resize
    '
    '=======================================================================================
    Private Sub frmRESTARTERLISTS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        With rtfPreView
            ' Keeps the preview box 100 pixels inside the form's right and bottom edges as the
            ' form is resized.
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With
    End Sub

    '=======================================================================================
    '
    ' frame
    '
    '=======================================================================================
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExitForm()
    End Sub

    Private Sub ExitForm()
        Dim ret As Integer
        Dim t1, t3 As String
        t1 = ""
        t3 = ""
        langexit_p(t1, lang("die Nennlisten", "the starterlists"))
        langexit_t(t3, lang("Nennlisten", "Starterlists"))
        ' The form closes only when the user answers Yes; any other answer leaves it open.
        ret = MsgBox(t1, MsgBoxStyle.YesNo + MsgBoxStyle.Question, t3)
        If ret = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRESTARTERLISTS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitLanguages sets the captions before the data is read, so the title and buttons appear
        ' even if the later table reads or the build fail.
        SetMaxScreen(Me)
        InitLanguages()
        ' ReadXML(21) and ReadXML(13) load the rider and race class tables that CreatePrintPages
        ' reads, so these calls must stay in this order.
        CreateDBFilenames()
        ReadXML(21)
        ReadXML(13)
        CreatePrintPages()
    End Sub

    '=======================================================================================
    '
    ' printing
    '
    '=======================================================================================

    ' nennliste ausgeben ....
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub


    Private Sub PrintList()

        ' A failing step is logged and reported, and the remaining steps are not run.
        Try
        ClearPrintBuffer()
        ' The pages are rebuilt before printing so that the export text and page data match the
        ' current tables.
        CreatePrintPages()

        Dim msg As String = _
        "Hier kommt die Überschrift" & vbCrLf & _
        "_______"
        Dim printername As String = Nothing
        ' The printer object prints ListView1 with msg as its heading; the rider pages built above
        ' go into pri_data and the preview box, not into this object.
        Dim pf As clsListviewPrint = New clsListviewPrint(ListView1, msg)

        Using frmISTPRINT As New frmPRINTSTART
            frmISTPRINT.FormularName = "Drucken Listview"
            frmISTPRINT.PrinterName = printername
            frmISTPRINT.Copies = 1
            frmISTPRINT.ShowDialog()
            ' Leaving here inside the Using block still disposes the dialog, and nothing is
            ' printed.
            If frmISTPRINT.Cancel Then Exit Sub

            Application.DoEvents()
            pf.Copies = frmISTPRINT.Copies
            pf.Preview = frmISTPRINT.Preview
            pf.PrinterName = frmISTPRINT.PrinterName

            ' alle allgemeinen Infos für das Drucken
            pf.Landscape = rbtQuer.Checked
            pf.ListviewAlignCenter = chkAlign.Checked

            pf.Print(Nothing)
        End Using

        Application.DoEvents()
        Catch ex As Exception
            LogError(Err, formname, "PrintList")
            MsgBox("Error while printing", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub


    Private Sub CreatePrintPages()

        Try
            ' Load and every print build the list again, so the export text and the preview start empty.
            mExport = ""
            rtfPreView.Text = ""
            pri_mode = 21

            ' The organisation comes from column 2 of the current row of table 20, and the event
            ' line joins column 1 and column 4 with five spaces.
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                pri_event_date = "" & .data(.actrow, 1) & _
                                 "     " & .data(.actrow, 4)
            End With

            pri_title = "REGISTRATION LIST / NENNLISTE"
            pri_footlineFixedBold = "Team Manager´s Info:"
            pri_footlineFixed = "Please check the registration lists !  Bitte Nennlisten überprüfen !"

            Dim i_NAME_COUNT, i_RIDER_NR, i_RIDER_COUNT, iOpenClass, iClass, iOpenRiders, iRiders, i As Integer
            Dim sHeader, sBody, sFoot, sFoot2 As String

            ' pri_limit starts at -1 because it is incremented before each store, so the first
            ' page lands in pri_data(0).
            pri_limit = -1
            pri_idx = 0
            i_NAME_COUNT = 0
            iOpenClass = 0      ' open classes
            iClass = 0          ' licence classes
            iOpenRiders = 0     ' riders open class
            iRiders = 0         ' riders licence class
            sBody = ""
            ' i is the page-break threshold: a page is closed once more than 32 names are
            ' collected for the current class.
            i = 32

            With MyXML(21)
                ' each class
                For i_RIDER_NR = 0 To MyXML(13).limrows
                    sHeader = vbCrLf & vbCrLf & fStars(80) & vbCrLf
                    sHeader = sHeader & MyXML(13).data(i_RIDER_NR, 1) & vbCrLf
                    sHeader = sHeader & fLine(80) & vbCrLf
                    i_NAME_COUNT = 0
                    sBody = ""
                    ' Every rider row is tested against each class, so a class with no matching
                    ' riders still produces a page with only its header and footer.
                    For i_RIDER_COUNT = 0 To .limrows
                        ' A rider can enter up to four classes, each as a class-name column paired
                        ' with a "ja" flag: 16/17, 18/19, 20/21 and 22/23. A rider who matches in
                        ' several pairs is listed and counted once per matching pair.
                        If MyXML(13).data(i_RIDER_NR, 1) = .data(i_RIDER_COUNT, 16) And _
                            LCase(.data(i_RIDER_COUNT, 17)) = "ja" Then
                            sBody = sBody & AddRider(i_RIDER_COUNT)
                            i_NAME_COUNT = i_NAME_COUNT + 1
                            If LCase(MyXML(13).data(i_RIDER_NR, 9)) = "ja" Then
                                ' Open-class riders go into both the running total (iOpenRiders)
                                ' and the per-class count (iOpenClass); only the per-class count
                                ' is reset after each class.
                                iOpenRiders = iOpenRiders + 1
                                iOpenClass = iOpenClass + 1
                            Else
                                iRiders = iRiders + 1
                                iClass = iClass + 1
                            End If
                        End If
                        If MyXML(13).data(i_RIDER_NR, 1) = .data(i_RIDER_COUNT, 18) And _
                            LCase(.data(i_RIDER_COUNT, 19)) = "ja" Then
                            sBody = sBody & AddRider(i_RIDER_COUNT)
                            i_NAME_COUNT = i_NAME_COUNT + 1
                            If LCase(MyXML(13).data(i_RIDER_NR, 9)) = "ja" Then
                                iOpenRiders = iOpenRiders + 1
                                iOpenClass = iOpenClass + 1
                            Else
                                iRiders = iRiders + 1
                                iClass = iClass + 1
                            End If
                        End If
                        If MyXML(13).data(i_RIDER_NR, 1) = .data(i_RIDER_COUNT, 20) And _
                            LCase(.data(i_RIDER_COUNT, 21)) = "ja" Then
                            sBody = sBody & AddRider(i_RIDER_COUNT)
                            i_NAME_COUNT = i_NAME_COUNT + 1
                            If LCase(MyXML(13).data(i_RIDER_NR, 9)) = "ja" Then
                                iOpenRiders = iOpenRiders + 1
                                iOpenClass = iOpenClass + 1
                            Else
                                iRiders = iRiders + 1
                                iClass = iClass + 1
                            End If
                        End If
                        If MyXML(13).data(i_RIDER_NR, 1) = .data(i_RIDER_COUNT, 22) And _
                            LCase(.data(i_RIDER_COUNT, 23)) = "ja" Then
                            sBody = sBody & AddRider(i_RIDER_COUNT)
                            i_NAME_COUNT = i_NAME_COUNT + 1
                            If LCase(MyXML(13).data(i_RIDER_NR, 9)) = "ja" Then
                                iOpenRiders = iOpenRiders + 1
                                iOpenClass = iOpenClass + 1
                            Else
                                iRiders = iRiders + 1
                                iClass = iClass + 1
                            End If
                        End If
                        ' The check runs once per rider row after up to four names were added, so
                        ' a page holds 33 to 36 names. For example, 40 names in one class give a
                        ' first page of 33 and a last page of 7 plus the footer. The class header
                        ' is repeated on each continuation page.
                        If i_NAME_COUNT > i Then
                            i_NAME_COUNT = 0
                            pri_limit = pri_limit + 1
                            rtfPreView.Text = rtfPreView.Text & sHeader & sBody
                            pri_data(pri_limit) = sHeader & sBody
                            sBody = ""
                            i_NAME_COUNT = 0
                        End If
                        ' The last rider row closes the class: whatever is left in sBody becomes a
                        ' page with the class count as its footer.
                        If i_RIDER_COUNT = .limrows Then
                            i_NAME_COUNT = 0
                            pri_limit = pri_limit + 1
                            sFoot = vbCrLf & vbCrLf
                            If LCase(MyXML(13).data(i_RIDER_NR, 9)) <> "ja" Then
                                sFoot = sFoot & "Riders per Class (Licence/Amateurs) / Fahrer pro Klasse (Lizenz/Amateure): " & iClass & vbCrLf
                            Else
                                sFoot = sFoot & "Riders per Class (Open Classes) / Fahrer pro Klasse (Open Klassen): " & iOpenClass & vbCrLf
                            End If
                            ' The preview gets only the header and body; the footers go only into
                            ' pri_data.
                            rtfPreView.Text = rtfPreView.Text & sHeader & sBody

                            ' The overall licence and open totals are added only to the page of
                            ' the last class, after every class has been counted.
                            If i_RIDER_NR = MyXML(13).limrows Then
                                sFoot2 = vbCrLf & vbCrLf
                                sFoot2 = sFoot2 & "Riders on Start (Licence/Amateurs) / Fahrer am Start(Lizenz/Amateure): " & iRiders & vbCrLf
                                sFoot2 = sFoot2 & "Riders on Start (Open Classes) / Fahrer am Start(Open Klassen): " & iOpenRiders & vbCrLf
                            Else
                                sFoot2 = ""
                            End If
                            pri_data(pri_limit) = sHeader & sBody & sFoot & sFoot2
                            ' Per-class counters are reset here so that the next class footer
                            ' starts from zero, while iRiders and iOpenRiders keep adding up.
                            iClass = 0
                            iOpenClass = 0
                        End If
                    Next
                Next
            End With

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns one fixed-layout preview line for rider row idx and appends the same fields to
    ''' mExport as one CSV line. The fields are column 3 (width 5), columns 1 and 2 joined (width
    ''' 30), the gender mark, the last 4 characters of column 5, an optional plus value, the first 3
    ''' characters of column 6, and column 7.
    ''' </summary>
    Private Function AddRider(ByVal idx As Integer)
        Dim out As String = "?"

        With MyXML(21)
            out = LeftString(.data(idx, 3), 5)
            mExport = mExport & .data(idx, 3) & ";"
            out = out & LeftString(.data(idx, 1) & " " & _
                                   .data(idx, 2), 30)
            mExport = mExport & .data(idx, 1) & ";" & .data(idx, 2) & ";"
            out = out & GetGender(.data(idx, 8))
            mExport = mExport & GetGender(.data(idx, 8)) & ";"
            out = out & Strings.Right(.data(idx, 5), 4)
            mExport = mExport & Strings.Right(.data(idx, 5), 4) & ";"
            ' plus
            If CInt(.data(idx, 12)) <> 0 Then
                out = out & "+" & .data(idx, 12)
                mExport = mExport & .data(idx, 12) & ";"
            Else
                out = out & "  "
                mExport = mExport & ";"
            End If
            out = out & " " & LeftString(.data(idx, 6), 3) & "  "
            mExport = mExport & .data(idx, 6) & ";"

            out = out & .data(idx, 7)
            mExport = mExport & .data(idx, 7) & ";" & vbCrLf

        End With

        out = out & vbCrLf

        Return out

    End Function

    Private Function GetGender(ByVal gen As String) As String
        ' Only an exact "F" is marked; any other value, including lowercase or empty, gives two
        ' spaces so that the columns stay aligned.
        If gen = "F" Then Return " F"
        Return "  "
    End Function

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportList()
    End Sub

    Private Sub ExportList()
        Try
            With MyXML(21)
                ' File number 5 is opened in Output mode, so an existing CSV at that path is
                ' replaced by the current mExport text.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                Print(5, mExport)
                FileClose(5)
                ExportSuccessful()
            End With
        Catch ex As Exception
            ' The file is closed here as well so that number 5 is released after a failed Print.
            FileClose(5)
            LogError(Err, formname, "ExportList")
            MsgBox("Error while exporting starterlists", MsgBoxStyle.Exclamation, "ERROR")
        End Try

    End Sub

    Private Sub btnExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    Private Sub btnCheckPlates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckPlates.Click
        ' The plate check form is opened before this form closes, so the user moves straight from
        ' one screen to the other.
        frmREDOUBLEPLATES.Show()
        Me.Close()
    End Sub

    Private Sub chkAlign_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlign.CheckedChanged

    End Sub

    ' ==================================================

    Private Sub rbtQuer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtQuer.CheckedChanged

    End Sub

    Private Sub rbtHoch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtHoch.CheckedChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click

    End Sub

    Private Sub rtfPreView_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfPreView.TextChanged

    End Sub

    Private Sub btnStartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartList.Click
        ' bMixedMotos decides which start-list form opens; either way this form then closes.
        If bMixedMotos Then
            frmSLSTARTLISTMOTOSMM.Show()
        Else
            frmSLSTARTLISTMOTOS.Show()
        End If
        Me.Close()
    End Sub


    Private Sub InitLanguages()
        ' lang takes a German and an English text and chooses one of them; langctl sets the
        ' captions of the print and exit buttons.
        Me.Text = ShowTitle(lang("Nennlisten", "Registration Lists"))
        langctl(btnPrint)
        langctl(btnExit)
        btnStartList.Text = lang("=> Startlisten", "=> Startlists")
        lblTitle.Text = lang("NENN-/STARTERLISTEN", "REGISTRATION LISTS")
        btnCheckPlates.Text = lang("PRÜFEN: Doppelte Startnummern", "CHECK: Double plate numbers")
    End Sub

End Class
