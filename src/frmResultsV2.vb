''' <summary>
''' Builds ranked result lists per result class for a race from three loaded XML tables, then shows
''' them as a preview, exports them as semicolon CSV and prints them. On load the steps run in a
''' fixed order. GetRelations turns the rows of the class table into result classes,
''' FindRidersInRace copies each class's riders into aResultDatas, and SortRiders reorders every
''' class through the local slot array a before copying it back. Ranking fills slots stage by stage:
''' A and B final places first, then 1/4 final, 1/2 final and moto-only riders appended in that
''' order, and DNS and DSQ riders last. FormatPreview reads a, while FormatCSV and FormatPrint read
''' aResultDatas, so export and printing rely on the sorting done during load.
''' </summary>
Public Class frmResultsV2
    Dim dbindex As Integer = 32
    Dim formname As String = "frmResultsV2"
    Dim formtitle As String = "Ergebnislisten"
    Dim dbtitle As String = "race.xml"
    ''' <summary>
    ''' Module name passed to LogError by the Catch blocks, so logged errors name this form.
    ''' </summary>
    Dim modulname As String = formname
    ''' <summary>
    ''' Start positions per final. The default 8 is replaced at load by dbGetNumOfStartPositions.
    ''' Only 8 is tested explicitly; any other value takes the six-rider branches (final places 1 to
    ''' 6, B final offset 6, dropout places 4 to 6).
    ''' </summary>
    Dim iStartPositions As Integer = 8
    ''' <summary>
    ''' Fixed-width column header that CreatePrintPages puts at the top of every printed class page.
    ''' </summary>
    Dim PrintHeader As String
    ''' <summary>
    ''' Header row written after each class name in the CSV export. Its leading blank field lines up
    ''' with the blank first field that FormatCSV writes.
    ''' </summary>
    Dim CsvHeader As String
    ''' <summary>
    ''' Local ordering for the class being sorted. The row is the result slot (1 to 64), column 0
    ''' holds the place label, and columns 1 to 52 hold the rider data copied by CopyRecordset. It
    ''' is cleared for every class and copied back into aResultDatas at the end.
    ''' </summary>
    Dim a(64, 52) As String
    ''' <summary>
    ''' Last slot used in a, kept per class index. SetDefaultIndex resets it to iStartPositions * 2,
    ''' so appended riders start right after the A and B final slots.
    ''' </summary>
    Dim id(100) As Integer
    ''' <summary>
    ''' Scratch array with the same shape as a; ClearTempArray empties it.
    ''' </summary>
    Dim t(64, 52) As String
    ''' <summary>
    ''' End slot of the block just appended by a SortOutIn step; it stays equal to its unless two or
    ''' more riders were added.
    ''' </summary>
    Dim ite As Integer
    ''' <summary>
    ''' First slot of the block a SortOutIn step appends, which limits QuickSortMultiDim to that
    ''' block.
    ''' </summary>
    Dim its As Integer

    ''' <summary>
    ''' The order of calls matters. The tables must be read before start positions and relations.
    ''' GetRelations must fill aResultClasses and iLimResultClassIndex before FindRidersInRace.
    ''' SortRiders needs the riders already in aResultDatas.
    ''' </summary>
    Private Sub frmResultsV2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(Me)
        InitLanguage()
        CreateDBFilenames()
        ReadXML(31) ' Stammdaten
        ReadXML(13) ' Klassen
        ReadXML(32) ' Fahrerdaten
        ' Read before any sorting, because the slot layout and every place range below depend on
        ' it.
        iStartPositions = dbGetNumOfStartPositions()
        CreateHeaders()
        ClearGlobalResultsArrays()
        GetRelations()
        FindRidersInRace()
        SortRiders()
    End Sub

    ''' <summary>
    ''' Stretches both text boxes to 100 pixels above the form's bottom edge and widens the preview
    ''' to 100 pixels short of the right edge. btnExit is then moved so its right edge lines up with
    ''' the preview's right edge; the Top and Left positions stay as designed.
    ''' </summary>
    Private Sub frmResultsV2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        With rtfRuns
            .Height = Me.Height - .Top - 100
        End With
        With rtfPreView
            .Height = Me.Height - .Top - 100
            .Width = Me.Width - .Left - 100
        End With
        With btnExit
            .Left = rtfPreView.Left + rtfPreView.Width - .Width
        End With
    End Sub

    ''' <summary>
    ''' Each caption gets a German and an English text from lang; langctl sets the listed controls.
    ''' </summary>
    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Ergebnislisten", "Resultlists"))
        lblForm.Text = lang("Ergebnislisten", "Resultlists")
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnExit)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        btnRaceCertificates.Text = lang("=> Urkunden", "=> Race Certificates")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportResultFile()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    ''' <summary>
    ''' Asks for confirmation with the texts from langcst(1) and langcst(2), and closes the form
    ''' only when the answer is Yes.
    ''' </summary>
    Private Sub ExitForm()
        Dim b As Integer
        Dim t1 As String
        Dim t2 As String

        t1 = langcst(1)
        t2 = langcst(2)
        b = MsgBox(t1, vbYesNo + vbQuestion, t2)
        If b = vbYes Then Me.Close()
    End Sub

    ''' <summary>
    ''' Builds both header rows once at load. The column order here follows the field order written
    ''' by FormatPrint and FormatCSV, so a column added there must be added here too.
    ''' </summary>
    Private Sub CreateHeaders()
        PrintHeader = LeftString("PLC", 4) & LeftString("SNR", 5) & LeftString("NAME", 25) & LeftString("AG", 7) & LeftString("NAT", 4) & LeftString("CLUB", 25) & _
                      LeftString("M1", 5) & LeftString("M2", 5) & LeftString("M3", 5) & LeftString("PTS", 5) & LeftString("PMO", 5) & LeftString("F1/4", 5) & LeftString("F1/2", 5) & LeftString("F1/1", 5) & _
                      LeftString("PSUM", 5)
        ' Fifteen named fields after an empty first one. NAME holds first and last name together,
        ' and AG carries an appended penalty such as +2.
        CsvHeader = " ;PLC;SNR;NAME;AG;NAT;CLUB;M1;M2;M3;PTS;PMO;F1/4;F1/2;F1/1;PSUM;"
    End Sub

    ''' <summary>
    ''' Builds one export row for slot rider of result class idx from aResultDatas, with fields
    ''' joined by semicolons in CsvHeader order. Where a stage has a text column (26 to 28, 35, 39,
    ''' 47 to 49) longer than one character, that text is written instead of the stage's number. For
    ''' example, DNS in column 26 replaces the moto 1 value from column 21. Any exception returns an
    ''' empty string, which ExportResultFile drops through its length test.
    ''' </summary>
    Private Function FormatCSV(ByVal idx As Integer, ByVal rider As Integer) As String
        Dim msg As String
        Dim msgp As String
        Dim bFinalDone As Boolean
        Dim ipen As Integer

        Try
            msg = ""
            bFinalDone = False
            ' The first field is blank, then the place label from column 0, the start number from
            ' column 3, and columns 1 and 2 joined by a space as the name.
            msg = " " & ";" & aResultDatas(idx, rider, 0) & _
                  ";" & aResultDatas(idx, rider, 3) & _
                  ";" & aResultDatas(idx, rider, 1) & " " & aResultDatas(idx, rider, 2) & ";"
            ' When column 8 equals F, the AG value from column 14 is written with a leading F.
            If aResultDatas(idx, rider, 8) <> "F" Then
                msg = msg & aResultDatas(idx, rider, 14)
            Else
                msg = msg & "F" & aResultDatas(idx, rider, 14)
            End If
            ' A non-zero penalty from column 12 is appended to the AG field as +n. For example, AG
            ' value 3 with penalty 2 gives "3+2;"; a zero penalty only closes the field.
            ipen = CInt0(aResultDatas(idx, rider, 12))
            If ipen = 0 Then
                msg = msg & ";"
            Else
                msg = msg & "+" & ipen & ";"
            End If
            ' NAT and CLUB come from columns 6 and 7.
            msg = msg & aResultDatas(idx, rider, 6) & ";" & aResultDatas(idx, rider, 7) & ";"

            ' Moto 1
            If Len(aResultDatas(idx, rider, 26)) > 1 Then
                msg = msg & aResultDatas(idx, rider, 26) & ";"
            Else
                msg = msg & aResultDatas(idx, rider, 21) & ";"
            End If
            ' Moto 2
            If Len(aResultDatas(idx, rider, 27)) > 1 Then
                msg = msg & aResultDatas(idx, rider, 27) & ";"
            Else
                msg = msg & aResultDatas(idx, rider, 22) & ";"
            End If
            ' Moto 3
            If Len(aResultDatas(idx, rider, 28)) > 1 Then
                msg = msg & aResultDatas(idx, rider, 28) & ";"
            Else
                msg = msg & aResultDatas(idx, rider, 23) & ";"
            End If
            ' punkte + padding
            If CInt0(aResultDatas(idx, rider, 24)) < 99 Then
                ' Points from column 24 and the value in column 25 are written only for points
                ' below 99. At 99 or more two empty fields are written, so the column count stays
                ' the same.
                msg = msg & aResultDatas(idx, rider, 24) & ";" & aResultDatas(idx, rider, 25) & ";"
            Else
                msg = msg & " ; ;"
            End If

            ' F4
            If Len(aResultDatas(idx, rider, 35)) > 1 Then
                msg = msg & aResultDatas(idx, rider, 35) & ";"
            Else
                msg = msg & aResultDatas(idx, rider, 34) & ";"
            End If

            ' F2
            If Len(aResultDatas(idx, rider, 39)) > 1 Then
                msg = msg & aResultDatas(idx, rider, 39) & ";"
            Else
                msg = msg & aResultDatas(idx, rider, 38) & ";"
            End If

            ' F1
            bFinalDone = False
            ' Only one final column is written. Column 46 comes before 45 and 45 before 44, and
            ' the first above zero wins. If none is above zero, an empty field is written for it.
            If CInt0(aResultDatas(idx, rider, 46)) > 0 Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 49)) > 1 Then
                    msg = msg & aResultDatas(idx, rider, 49) & ";"
                Else
                    msg = msg & aResultDatas(idx, rider, 46) & ";"
                End If
            End If
            If (CInt0(aResultDatas(idx, rider, 45)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 48)) > 1 Then
                    msg = msg & aResultDatas(idx, rider, 48) & ";"
                Else
                    msg = msg & aResultDatas(idx, rider, 45) & ";"
                End If
            End If
            If (CInt0(aResultDatas(idx, rider, 44)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 47)) > 1 Then
                    msg = msg & aResultDatas(idx, rider, 47) & ";"
                Else
                    msg = msg & aResultDatas(idx, rider, 44) & ";"
                End If
            End If
            If bFinalDone = False Then msg = msg & ";"

            'PSUM
            If CInt0(aResultDatas(idx, rider, 51)) > 0 Then
                ' PSUM from column 51 is written only when it is above zero. Otherwise no field is
                ' added, and the row ends after the final column.
                msg = msg & aResultDatas(idx, rider, 51) & ";"
            End If

            FormatCSV = msg
        Catch ex As Exception
            FormatCSV = ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the printed line for slot rider of class idx from aResultDatas. It uses the same
    ''' field choice as FormatCSV, but each field is passed through LeftString with a fixed width
    ''' instead of being separated by semicolons. A text column replaces the number when it is
    ''' longer than one character. Exceptions return an empty string.
    ''' </summary>
    Private Function FormatPrint(ByVal idx As Integer, ByVal rider As Integer) As String
        Dim msg As String
        Dim bFinalDone As Boolean
        Dim ipen As Integer

        Try
            msg = ""
            bFinalDone = False
            ' Place 4 wide, start number 5 wide, then the name 23 wide followed by a separating
            ' space.
            msg = LeftString(aResultDatas(idx, rider, 0), 4) & _
                  LeftString(aResultDatas(idx, rider, 3), 5) & _
                  LeftString(aResultDatas(idx, rider, 1) & " " & aResultDatas(idx, rider, 2), 23) & " "
            ' AG field 5 wide: a blank and the value from column 14, or F instead of the blank
            ' when column 8 is F.
            If aResultDatas(idx, rider, 8) <> "F" Then
                msg = msg & LeftString(" " & aResultDatas(idx, rider, 14), 5)
            Else
                msg = msg & LeftString("F" & aResultDatas(idx, rider, 14), 5)
            End If
            ' Three spaces when there is no penalty. With a penalty, +n and a space are written;
            ' for single-digit penalties this is also three characters, for example "+2 ".
            ipen = CInt0(aResultDatas(idx, rider, 12))
            If ipen = 0 Then
                msg = msg & "   "
            Else
                msg = msg & "+" & ipen & " "
            End If
            ' NAT 4 wide and CLUB 25 wide, then a space before the moto columns.
            msg = msg & LeftString(aResultDatas(idx, rider, 6), 4) & _
                        LeftString(aResultDatas(idx, rider, 7), 25) & " "


            ' Moto 1
            If Len(aResultDatas(idx, rider, 26)) > 1 Then
                ' Moto columns are 5 wide each. The text in columns 26 to 28 wins over the numbers
                ' in 21 to 23 when it is longer than one character.
                msg = msg & LeftString(aResultDatas(idx, rider, 26), 5)
            Else
                msg = msg & LeftString(aResultDatas(idx, rider, 21), 5)
            End If

            ' Moto 2
            If Len(aResultDatas(idx, rider, 27)) > 1 Then
                msg = msg & LeftString(aResultDatas(idx, rider, 27), 5)
            Else
                msg = msg & LeftString(aResultDatas(idx, rider, 22), 5)
            End If
            ' Moto 3
            If Len(aResultDatas(idx, rider, 28)) > 1 Then
                msg = msg & LeftString(aResultDatas(idx, rider, 28), 5)
            Else
                msg = msg & LeftString(aResultDatas(idx, rider, 23), 5)
            End If
            ' punkte + padding
            If CInt0(aResultDatas(idx, rider, 24)) < 99 Then
                ' Points below 99 give two 5-wide fields (columns 24 and 25). Otherwise ten spaces
                ' keep the following columns in place.
                msg = msg & LeftString(aResultDatas(idx, rider, 24), 5) & _
                            LeftString(aResultDatas(idx, rider, 25), 5)
            Else
                msg = msg & "          "
            End If

            ' F4
            If Len(aResultDatas(idx, rider, 35)) > 1 Then
                msg = msg & LeftString(aResultDatas(idx, rider, 35), 5)
            Else
                msg = msg & LeftString(aResultDatas(idx, rider, 34), 5)
            End If

            ' F2
            If Len(aResultDatas(idx, rider, 39)) > 1 Then
                msg = msg & LeftString(aResultDatas(idx, rider, 39), 5)
            Else
                msg = msg & LeftString(aResultDatas(idx, rider, 38), 5)
            End If

            ' F1
            bFinalDone = False
            ' The same order as in FormatCSV: A final (46) before B final (45) before the column
            ' 44 final, first above zero only, with the text columns 49, 48 and 47 replacing the
            ' number when longer than one character.
            If CInt0(aResultDatas(idx, rider, 46)) > 0 Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 49)) > 1 Then
                    msg = msg & LeftString(aResultDatas(idx, rider, 49), 5)
                Else
                    msg = msg & LeftString(aResultDatas(idx, rider, 46), 5)
                End If
            End If
            If (CInt0(aResultDatas(idx, rider, 45)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 48)) > 1 Then
                    msg = msg & LeftString(aResultDatas(idx, rider, 48), 5)
                Else
                    msg = msg & LeftString(aResultDatas(idx, rider, 45), 5)
                End If
            End If
            If (CInt0(aResultDatas(idx, rider, 44)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(aResultDatas(idx, rider, 47)) > 1 Then
                    msg = msg & LeftString(aResultDatas(idx, rider, 47), 5)
                Else
                    msg = msg & LeftString(aResultDatas(idx, rider, 44), 5)
                End If
            End If
            ' Five spaces keep PSUM in its column when no final entry was written.
            If bFinalDone = False Then msg = msg & Space(5)

            'PSUM
            If CInt0(aResultDatas(idx, rider, 51)) > 0 Then
                msg = msg & aResultDatas(idx, rider, 51)
            End If

            ' A slot without a name in column 1 gives an empty line. CreatePrintPages keeps only
            ' lines longer than 60 characters, so empty slots vanish from the page.
            If Len(aResultDatas(idx, rider, 1)) < 1 Then msg = ""
            FormatPrint = msg
        Catch ex As Exception
            FormatPrint = ""
        End Try
    End Function

    ''' <summary>
    ''' Builds a compact line for slot idx of the local array a, showing the rider that
    ''' CopyRecordset has just put there. Name and club are only 12 wide, the AG field has no F
    ''' prefix, and a text column replaces a number only when it is longer than two characters. When
    ''' no final column is above zero, nothing is written for the final, so PSUM follows the F2
    ''' column directly.
    ''' </summary>
    Private Function FormatPreview(ByVal idx As Integer) As String
        Dim msg As String
        Dim bFinalDone As Boolean
        Dim ipen As Integer

        Try
            msg = ""
            bFinalDone = False
            ' Place 4, start number 5, name 12 wide plus a space, AG 4 wide.
            msg = LeftString(a(idx, 0), 4) & _
                  LeftString(a(idx, 3), 5) & _
                  LeftString(a(idx, 1) & " " & a(idx, 2), 12) & " "
            msg = msg & LeftString(a(idx, 14), 4)
            ipen = CInt0(a(idx, 12))
            If ipen = 0 Then
                msg = msg & "   "
            Else
                msg = msg & "+" & ipen & " "
            End If
            msg = msg & LeftString(a(idx, 6), 4) & _
                        LeftString(a(idx, 7), 12) & " "

            ' Moto 1
            If Len(a(idx, 26)) > 2 Then
                ' Moto, F4 and F2 columns are each 5 wide, with the same text-over-number choice
                ' as the printed line but a threshold of more than two characters.
                msg = msg & LeftString(a(idx, 26), 5)
            Else
                msg = msg & LeftString(a(idx, 21), 5)
            End If

            ' Moto 2
            If Len(a(idx, 27)) > 2 Then
                msg = msg & LeftString(a(idx, 27), 5)
            Else
                msg = msg & LeftString(a(idx, 22), 5)
            End If
            ' Moto 3
            If Len(a(idx, 28)) > 2 Then
                msg = msg & LeftString(a(idx, 28), 5)
            Else
                msg = msg & LeftString(a(idx, 23), 5)
            End If
            ' punkte + padding
            If CInt0(a(idx, 24)) < 99 Then
                msg = msg & LeftString(a(idx, 24), 5) & _
                            LeftString(a(idx, 25), 5)
            Else
                msg = msg & "          "
            End If

            ' F4
            If Len(a(idx, 35)) > 2 Then
                msg = msg & LeftString(a(idx, 35), 5)
            Else
                msg = msg & LeftString(a(idx, 34), 5)
            End If

            ' F2
            If Len(a(idx, 39)) > 2 Then
                msg = msg & LeftString(a(idx, 39), 5)
            Else
                msg = msg & LeftString(a(idx, 38), 5)
            End If

            ' F1
            bFinalDone = False
            If CInt0(a(idx, 46)) > 0 Then
                bFinalDone = True
                If Len(a(idx, 49)) > 2 Then
                    msg = msg & LeftString(a(idx, 49), 5)
                Else
                    msg = msg & LeftString(a(idx, 46), 5)
                End If
            End If
            If (CInt0(a(idx, 45)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(a(idx, 48)) > 2 Then
                    msg = msg & LeftString(a(idx, 48), 5)
                Else
                    msg = msg & LeftString(a(idx, 45), 5)
                End If
            End If
            If (CInt0(a(idx, 44)) > 0) And (bFinalDone = False) Then
                bFinalDone = True
                If Len(a(idx, 47)) > 2 Then
                    msg = msg & LeftString(a(idx, 47), 5)
                Else
                    msg = msg & LeftString(a(idx, 44), 5)
                End If
            End If
            ' PSUM is appended only when above zero.
            If CInt0(a(idx, 51)) > 0 Then
                msg = msg & a(idx, 51)
            End If
            FormatPreview = msg
        Catch ex As Exception
            FormatPreview = ""
        End Try
    End Function

    ''' <summary>
    ''' Turns each row of MyXML(31) into one or more result classes, counts them in
    ''' iLimResultClassIndex, and logs each one in rtfRuns. Column 1 of a row is the relation, and
    ''' columns 2 to 6 go into c1(0) to c1(4). Only rows with c1(2) filled, meaning at least two
    ''' combined classes, are checked for separate results by CheckForSeperatedResults.
    ''' </summary>
    Private Sub GetRelations()
        Dim c1(4) As String
        Dim i, j As Integer
        Dim msg As String
        Dim mrel As String
        Dim oksep As Boolean
        Dim ihelp1 As Integer


        Try
            ' Klassen suchen
            ' --------------------------------------------------------------------
            msg = "STEP 1: Search for all Classes in race & seperated combined classes" & vbNewLine
            ' Replaces the whole log text; FindRidersInRace then appends to it.
            rtfRuns.Text = msg
            With MyXML(31)
                ' The counter restarts at 0 and is raised before each SetResultClasses or
                ' SetResultClass call, so result classes are numbered from 1.
                iLimResultClassIndex = 0
                For i = 0 To .limrows
                    msg = ""
                    oksep = False
                    ' c1(0) is only used as the class shown in the log; c1(1) to c1(4) are the
                    ' classes matched against the class table.
                    mrel = .data(i, 1)
                    For j = 0 To 4
                        c1(j) = .data(i, j + 2)
                    Next j

                    If c1(2) <> "" Then
                        ' Kombi Klasse
                        CheckForSeperatedResults(oksep, c1)
                    End If

                    ' Not separated: the whole row becomes one result class, and SetResultClasses
                    ' receives every class of the row.
                    If oksep = False Then
                        iLimResultClassIndex = iLimResultClassIndex + 1
                        ' cl, rel, c1, c2, c3, c4, sep
                        SetResultClasses(CStr(mrel), c1, oksep)
                        msg = msg & "  -Rel:" & mrel
                        msg = msg & ", Cl:" & c1(0)
                        msg = msg & vbNewLine
                    Else
                        ' Separated: every class entry in columns 3 to 6 longer than three
                        ' characters becomes its own result class under the same relation. One
                        ' flagged class splits the whole row. For example, two filled entries
                        ' where only the second is flagged in MyXML(13) still give two result
                        ' classes.
                        For j = 1 To 4
                            If Len(.data(i, j + 2)) > 3 Then
                                iLimResultClassIndex = iLimResultClassIndex + 1
                                SetResultClass(CStr(mrel), c1(j), oksep)
                                msg = msg & "  -Rel:" & mrel
                                msg = msg & ", Cl:" & c1(j) & " <" & c1(0) & "> - sep. Results"
                                msg = msg & vbNewLine
                            End If
                        Next j
                    End If
                    ' Appends this row's log lines; a row with no entry longer than three
                    ' characters adds nothing.
                    rtfRuns.Text = rtfRuns.Text + msg
                Next i
            End With
        Catch ex As Exception
            ' An error ends the scan, and the result classes counted so far remain.
            LogError(Err, modulname, "GetRelations")
            MsgBox("Error while searching for relations !", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Sets sepres to True when any of cl(1) to cl(4) equals column 1 of a MyXML(13) row whose
    ''' column 6 starts with j or J. It never sets sepres back to False, so the caller must pass
    ''' False. An empty cl entry can match a row only if that row's column 1 is also empty.
    ''' </summary>
    Private Sub CheckForSeperatedResults(ByRef sepres As Boolean, ByVal cl() As String)
        Dim i, j As Integer

        With MyXML(13)
            For i = 0 To .limrows
                For j = 1 To 4
                    If .data(i, 1) = cl(j) And LCase(Strings.Left(.data(i, 6), 1)) = "j" Then
                        sepres = True
                    End If
                Next j
            Next i
        End With
    End Sub

    ''' <summary>
    ''' For each result class, collects its riders from MyXML(32) into aResultDatas and logs them
    ''' after a STEP 2 heading.
    ''' </summary>
    Private Sub FindRidersInRace()
        Dim i As Integer
        Dim msg As String
        Dim ii As Integer

        Try
            ii = 0
            msg = "STEP 2: Search for all riders in class" & vbNewLine
            rtfRuns.Text = rtfRuns.Text & vbNewLine & msg & vbNewLine
            For i = 1 To iLimResultClassIndex
                ' AddRider uses iActResultDataIndex as the running slot number, so it restarts at
                ' 0 for each class and the riders fill slots from 1.
                iActResultDataIndex = 0
                ' Column 7 equal to Nein means the class is not split, and every rider of the
                ' relation in column 1 is taken. Any other value also requires the rider's class
                ' to be one of columns 3 to 6.
                If aResultClasses(i, 7) = "Nein" Then
                    'Relation
                    FindRiderInNonSeperatedClass(i, aResultClasses(i, 1))
                Else
                    ' seperate Ergebnisse
                    FindRiderInSeperatedClass(i, aResultClasses(i, 1), aResultClasses(i, 3), aResultClasses(i, 4), aResultClasses(i, 5), aResultClasses(i, 6))
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindRidersInRace")
            MsgBox("Error while searching for riders in class/relation", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Adds every rider row of MyXML(32) whose column 16 equals rel and whose column 17 equals one
    ''' of c1 to c4. When fewer than four classes are set, an empty argument matches riders whose
    ''' column 17 is empty.
    ''' </summary>
    Private Sub FindRiderInSeperatedClass(ByVal idx As Integer, ByVal rel As String, ByVal c1 As String, ByVal c2 As String, ByVal c3 As String, ByVal c4 As String)
        Dim i As Integer

        Try
            With MyXML(32)
                For i = 0 To .limrows
                    If .data(i, 16) = rel And (.data(i, 17) = c1 Or .data(i, 17) = c2 Or .data(i, 17) = c3 Or .data(i, 17) = c4) Then
                        AddRider(idx, i)
                    End If
                Next i
            End With
        Catch ex As Exception
            LogError(Err, modulname, "FindRiderInSeperatedClass")
            MsgBox("Error while searching for riders in seperated class", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Adds every rider row of MyXML(32) whose column 16 equals rel, whatever the rider's class.
    ''' </summary>
    Private Sub FindRiderInNonSeperatedClass(ByVal idx As Integer, ByVal rel As String)
        Dim i As Integer

        Try
            With MyXML(32)
                For i = 0 To .limrows
                    If .data(i, 16) = rel Then
                        AddRider(idx, i)
                    End If
                Next i
            End With
        Catch ex As Exception
            LogError(Err, modulname, "FindRiderInNonSeperatedClass")
            MsgBox("Error while searching for riders in non seperated class", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends rider row arow of MyXML(32) as the next slot of class idx. Only columns 1 to 52 are
    ''' copied; column 0, the place label, is filled later by the sorting steps.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer, ByVal arow As Integer)
        Dim i As Integer
        Dim msg As String

        iActResultDataIndex = iActResultDataIndex + 1

        For i = 1 To 52
            aResultDatas(idx, iActResultDataIndex, i) = MyXML(32).data(arow, i)
        Next i
        ' The log line shows the class from column 17 and column 1.
        msg = "  Cl:" & aResultDatas(idx, iActResultDataIndex, 17) & ": " & aResultDatas(idx, iActResultDataIndex, 1) & vbNewLine
        rtfRuns.Text = rtfRuns.Text + msg
    End Sub

    ''' <summary>
    ''' For each result class, resets the slot counters, clears a, fills a in rank order and copies
    ''' it back into aResultDatas. The call order sets the ranking: A final, then B final, then the
    ''' third final into the first slots; then 1/4 final, 1/2 final and moto-only riders appended in
    ''' that order; DNS riders and then DSQ riders last. Any error stops the remaining classes.
    ''' </summary>
    Private Sub SortRiders()
        Dim mi1 As Integer
        Dim msg As String

        Try
            ' The bar runs over the result classes, and SetProgressBar(mi1) moves it once per
            ' class.
            StartProgressBar(0, iLimResultClassIndex)
            For mi1 = 1 To iLimResultClassIndex
                ' Both resets must run per class; otherwise the slot counter and the rows of the
                ' previous class would carry over into this one.
                SetDefaultIndex()
                SetProgressBar(mi1)
                ClearLocalArray()
                msg = aResultClasses(mi1, 2) & vbNewLine
                rtfPreView.Text = rtfPreView.Text + msg

                ' These three place riders at fixed slots given by their final place, so they must
                ' run before the SortOutIn steps, which append after id(mi1).
                SortInAFinal(mi1)
                SortInBFinal(mi1)
                SortInPFinal(mi1)

                SortOutInF4(mi1)
                SortOutInF2(mi1)
                SortOutInMotos(mi1)

                ' These scan aResultDatas, which still holds the riders in loaded order, and
                ' append after the last filled slot.
                FindDNS_Final1(mi1)
                FindDNS_Final2(mi1)
                FindDNS_Final4(mi1)
                FindDNS_Motos(mi1)

                FindDSQ_Final1(mi1)
                FindDSQ_Final2(mi1)
                FindDSQ_Final4(mi1)
                FindDSQ_Motos(mi1)

                ' Writes a back over slots 1 to 64 of this class. Slots that a never filled become
                ' empty strings there, and the formatting functions then produce empty lines for
                ' them.
                CopyLocal2GlobalArray(mi1)

            Next mi1
            StopProgressBar()

        Catch ex As Exception
            LogError(Err, modulname, "SortRiders")
            MsgBox("Error while sorting riders", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Copies rows 1 to 64, columns 0 to 52, of a into class idx of aResultDatas; row 0 of a is not
    ''' copied.
    ''' </summary>
    Private Sub CopyLocal2GlobalArray(ByVal idx As Integer)
        Dim i, j As Integer

        Try
            For i = 1 To 64
                For j = 0 To 52
                    aResultDatas(idx, i, j) = a(i, j)
                Next j
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "CopyLocal2GlobalArray")
            MsgBox("Error while copying local to global database", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends each rider with DNS in any of the moto text columns 26 to 28 at the next free slot
    ''' with the place label DNS, and shows its preview line.
    ''' </summary>
    Private Sub FindDNS_Motos(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                ' penok is reset per rider, and CheckDNS only ever sets it to True, so the three
                ' calls act as a logical OR.
                penok = False
                CheckDNS(penok, aResultDatas(idx, i, 26))
                CheckDNS(penok, aResultDatas(idx, i, 27))
                CheckDNS(penok, aResultDatas(idx, i, 28))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DNS")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    ' An empty preview leaves only two spaces and the line break, four characters,
                    ' which this test drops.
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDNS_Motos")
            MsgBox("Error while searching for riders with DNS in moto runs", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same as FindDNS_Motos, but for DSQ in columns 26 to 28, with the label DSQ.
    ''' </summary>
    Private Sub FindDSQ_Motos(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDSQ(penok, aResultDatas(idx, i, 26))
                CheckDSQ(penok, aResultDatas(idx, i, 27))
                CheckDSQ(penok, aResultDatas(idx, i, 28))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DSQ")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDSQ_Motos")
            MsgBox("Error while searching for riders with DSQ in moto runs", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DNS in column 35, the 1/4 final text column, labelled DNS.
    ''' </summary>
    Private Sub FindDNS_Final4(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDNS(penok, aResultDatas(idx, i, 35))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DNS")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDNS_Final4")
            MsgBox("Error while searching for riders with DNS in F4", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DSQ in column 35, labelled DSQ.
    ''' </summary>
    Private Sub FindDSQ_Final4(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDSQ(penok, aResultDatas(idx, i, 35))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DSQ")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDSQN_Final4")
            MsgBox("Error while searching for riders with DSQ in F4", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DNS in column 39, the 1/2 final text column, labelled DNS.
    ''' </summary>
    Private Sub FindDNS_Final2(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDNS(penok, aResultDatas(idx, i, 39))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DNS")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDNS_Final2")
            MsgBox("Error while searching for riders with DNS in F2", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DSQ in column 39, labelled DSQ.
    ''' </summary>
    Private Sub FindDSQ_Final2(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDSQ(penok, aResultDatas(idx, i, 39))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DSQ")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDSQ_Final2")
            MsgBox("Error while searching for riders with DSQ in F2", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DNS in any of the final text columns 49, 48 and 47, labelled DNS.
    ''' </summary>
    Private Sub FindDNS_Final1(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDNS(penok, aResultDatas(idx, i, 49))
                CheckDNS(penok, aResultDatas(idx, i, 48))
                CheckDNS(penok, aResultDatas(idx, i, 47))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DNS")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDNS_Final1")
            MsgBox("Error while searching for riders with DNS in F1", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends riders with DSQ in any of columns 49, 48 and 47, labelled DSQ.
    ''' </summary>
    Private Sub FindDSQ_Final1(ByVal idx As Integer)
        Dim penok As Boolean
        Dim i As Integer
        Dim msg As String

        Try
            penok = False
            For i = 1 To 64
                penok = False
                CheckDSQ(penok, aResultDatas(idx, i, 49))
                CheckDSQ(penok, aResultDatas(idx, i, 48))
                CheckDSQ(penok, aResultDatas(idx, i, 47))
                If penok = True Then
                    id(idx) = id(idx) + 1
                    CopyRecordset(idx, i, id(idx), "DSQ")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "FindDSQ_Final1")
            MsgBox("Error while searching for riders with DSQ in F1", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Sets ok to True when msg is exactly DNS and otherwise leaves it unchanged, so repeated calls
    ''' combine as OR.
    ''' </summary>
    Private Sub CheckDNS(ByRef ok As Boolean, ByVal msg As String)
        On Error Resume Next
        If msg = "DNS" Then ok = True
    End Sub

    ''' <summary>
    ''' Sets ok to True when msg is exactly DSQ and otherwise leaves it unchanged.
    ''' </summary>
    Private Sub CheckDSQ(ByRef ok As Boolean, ByVal msg As String)
        On Error Resume Next
        If msg = "DSQ" Then ok = True
    End Sub

    ''' <summary>
    ''' Appends riders who only rode the motos. They must have no DNS or DSQ in columns 26 to 28, no
    ''' place above zero in columns 34, 38, 44, 45 or 46, and a name of at least two characters in
    ''' column 1. Each gets the label M, and the appended block is then sorted on column 26.
    ''' </summary>
    Private Sub SortOutInMotos(ByVal idx As Integer)
        Dim i As Integer
        Dim m1ok As Boolean
        Dim m2ok As Boolean
        Dim m3ok As Boolean
        Dim nrok As Boolean
        Dim riderok As Boolean
        Dim ok As Boolean
        Dim msg As String

        Try
            ' set start index to next index (unsorted)
            its = id(idx) + 1
            ' Example: with 8 start positions and no earlier dropouts, id is 16, so its = ite =
            ' 17.
            ite = its

            For i = 1 To 64
                m1ok = CheckForPenalty(aResultDatas(idx, i, 26))
                m2ok = CheckForPenalty(aResultDatas(idx, i, 27))
                m3ok = CheckForPenalty(aResultDatas(idx, i, 28))
                ' Excludes riders who reached the 1/4 final, the 1/2 final or any final, since
                ' those are placed by earlier steps.
                nrok = CheckForNonRun(aResultDatas(idx, i, 34), aResultDatas(idx, i, 38), aResultDatas(idx, i, 44), aResultDatas(idx, i, 45), aResultDatas(idx, i, 46))
                ' Filters out empty slots, which have no name.
                riderok = CheckForRiderOnRace(aResultDatas(idx, i, 1))
                If m1ok = True And m2ok = True And m3ok = True And nrok And riderok Then
                    id(idx) = id(idx) + 1
                    ' ite tracks the last slot filled. Example: three riders fill slots 17 to 19,
                    ' and ite becomes 19.
                    ite = id(idx)
                    CopyRecordset(idx, i, id(idx), "M")
                    msg = "  " & FormatPreview(id(idx)) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
            Next i

            ' sort list into start/end
            If ite > its Then
                ' Only runs when at least two riders were added; one rider, or none, needs no
                ' sort.
                QuickSortMultiDim(a, 26, its, ite)
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortOutInMotos")
            MsgBox("Error while sorting riders out in moto runs", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends 1/2 final dropouts: F2 place (column 38) 5 to 8 with 8 start positions, or 4 to 6
    ''' otherwise. They must have no DNS or DSQ in column 39 and no place above zero in columns 44
    ''' to 46. Each is labelled F2, and the block is sorted on column 39.
    ''' </summary>
    Private Sub SortOutInF2(ByVal idx As Integer)
        Dim i As Integer
        Dim penok As Boolean
        Dim nrok As Boolean
        Dim ipla As Integer
        Dim msg As String

        Try
            ' set start index to next index (unsorted)
            its = id(idx) + 1
            ite = its
            For i = 1 To 64
                ' Places outside the range, and values where CInt0 gives zero, are not taken here.
                ipla = CInt0(aResultDatas(idx, i, 38))
                penok = CheckForPenalty(aResultDatas(idx, i, 39))
                nrok = CheckForNonRun(aResultDatas(idx, i, 44), aResultDatas(idx, i, 45), aResultDatas(idx, i, 46), "", "")
                ' Any start-position count other than 8 uses the six-rider range.
                If iStartPositions = 8 Then
                    If ipla >= 5 And ipla <= 8 And penok And nrok Then
                        id(idx) = id(idx) + 1
                        ite = id(idx)
                        CopyRecordset(idx, i, id(idx), "F2")
                        msg = "  " & FormatPreview(id(idx)) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                Else
                    If ipla >= 4 And ipla <= 6 And penok And nrok Then
                        id(idx) = id(idx) + 1
                        ite = id(idx)
                        CopyRecordset(idx, i, id(idx), "F2")
                        msg = "  " & FormatPreview(id(idx)) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                End If
            Next i
            If ite > its Then
                ' Sorts only the block this step appended, so slots placed earlier keep their
                ' order.
                QuickSortMultiDim(a, 39, its, ite)
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortOutInF2")
            MsgBox("Error while sorting riders out in 1/2 final run", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends 1/4 final dropouts: F4 place (column 34) 5 to 8 with 8 start positions, or 4 to 6
    ''' otherwise. They must have no DNS or DSQ in column 35 and no 1/2 final place in column 38.
    ''' Each is labelled F4, and the block is sorted on column 35.
    ''' </summary>
    Private Sub SortOutInF4(ByVal idx As Integer)
        Dim i As Integer
        Dim penok As Boolean
        Dim nrok As Boolean
        Dim ipla As Integer
        Dim msg As String

        Try
            ' set start index to next index (unsorted)
            its = id(idx) + 1
            ite = its
            For i = 1 To 64
                ipla = CInt0(aResultDatas(idx, i, 34))
                penok = CheckForPenalty(aResultDatas(idx, i, 35))
                ' Only the 1/2 final place is checked; later final columns are not looked at here.
                nrok = CheckForNonRun(aResultDatas(idx, i, 38), "", "", "", "")
                If iStartPositions = 8 Then
                    If ipla >= 5 And ipla <= 8 And penok And nrok Then
                        id(idx) = id(idx) + 1
                        ite = id(idx)
                        CopyRecordset(idx, i, id(idx), "F4")
                        msg = "  " & FormatPreview(id(idx)) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                Else
                    If ipla >= 4 And ipla <= 6 And penok And nrok Then
                        id(idx) = id(idx) + 1
                        ite = id(idx)
                        CopyRecordset(idx, i, id(idx), "F4")
                        msg = "  " & FormatPreview(id(idx)) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                End If
            Next i
            If ite > its Then
                ' Keyed on column 35, the 1/4 final text column, rather than the place in column
                ' 34.
                QuickSortMultiDim(a, 35, its, ite)
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortOutInF4")
            MsgBox("Error while sorting riders out in 1/4 final run", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Places riders by column 50 directly into the slot equal to that place, using slots 1 to 8
    ''' for places 1 to 8 whatever the start-position count. A rider qualifies only if column 47 has
    ''' no DNS or DSQ and columns 45 and 46 hold no place above zero. These are the same slots the A
    ''' final uses.
    ''' </summary>
    Private Sub SortInPFinal(ByVal idx As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim penok As Boolean
        Dim nrok As Boolean
        Dim pla, npla As Integer
        Dim msg As String

        Try
            i = 1
            Do While i <= 64
                pla = CInt0(aResultDatas(idx, i, 50))
                penok = CheckForPenalty(aResultDatas(idx, i, 47))
                nrok = CheckForNonRun(aResultDatas(idx, i, 45), aResultDatas(idx, i, 46), "", "", "")

                If pla >= 1 And pla <= 8 And penok And nrok = True Then
                    ' The label is the place itself, for example 3 for place 3, written into
                    ' column 0 of both the rider's row and slot 3 of a.
                    CopyRecordset(idx, i, pla, CStr(pla))
                    msg = "  " & FormatPreview(pla) & vbNewLine
                    If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                End If
                i = i + 1
            Loop
            ' Renumbers, starting at 1, the slots in the final's range that hold a label above
            ' zero, closing gaps from missing places. Example: labels 1, 2 and 4 in slots 1, 2 and
            ' 4 become 1, 2 and 3. The new label is also written into aResultDatas at the slot
            ' index.
            If iStartPositions = 8 Then
                npla = 1
                For i = 1 To 8
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(idx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            Else
                npla = 1
                For i = 1 To 6
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(idx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortInPFinal")
            MsgBox("Error while sorting riders in P final run", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Places B final riders (column 45) below the A final: place p goes to slot p + 8 with label p
    ''' + 8 for 8 start positions, or p + 6 otherwise. Example: B final place 3 with 8 start
    ''' positions gives slot 11 and label 11. Column 48 must not hold DNS or DSQ.
    ''' </summary>
    Private Sub SortInBFinal(ByVal idx As Integer)
        Dim i As Integer
        Dim ipla As Integer
        Dim penok As Boolean
        Dim msg As String
        Dim npla As Integer

        Try
            i = 1
            Do While i <= 64
                ipla = CInt0(aResultDatas(idx, i, 45))
                penok = CheckForPenalty(aResultDatas(idx, i, 48))
                If iStartPositions = 8 Then
                    If ipla >= 1 And ipla <= 8 And penok Then
                        CopyRecordset(idx, i, ipla + 8, CStr(ipla + 8))
                        msg = "  " & FormatPreview(ipla + 8) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                Else
                    If ipla >= 1 And ipla <= 6 And penok Then
                        CopyRecordset(idx, i, ipla + 6, CStr(ipla + 6))
                        msg = "  " & FormatPreview(ipla + 6) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                End If
                i = i + 1
            Loop
            ' Renumbers the B final slots, 9 to 16 starting at 9, or 7 to 12 starting at 7, so
            ' labels follow on without gaps. Example: slots 9, 10 and 12 filled become 9, 10 and
            ' 11.
            If iStartPositions = 8 Then
                npla = 9
                For i = 9 To 16
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(idx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            Else
                npla = 7
                For i = 7 To 12
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(idx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortInBFinal")
            MsgBox("Error while sorting riders in B final run", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Places A final riders by column 46 into the slot equal to their place, for places 1 to 8, or
    ''' 1 to 6 when the start-position count is not 8. Column 49 must not hold DNS or DSQ; a rider
    ''' who fails this gets no slot here.
    ''' </summary>
    Private Sub SortInAFinal(ByVal classidx As Integer)
        Dim i As Integer
        Dim apla As Integer
        Dim penok As Boolean
        Dim msg As String
        Dim npla As Integer

        Try
            i = 1
            Do While i <= 64
                apla = CInt0(aResultDatas(classidx, i, 46))
                penok = CheckForPenalty(aResultDatas(classidx, i, 49))
                If iStartPositions = 8 Then
                    If apla >= 1 And apla <= 8 And penok Then
                        CopyRecordset(classidx, i, apla, CStr(apla))
                        msg = "  " & FormatPreview(apla) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                Else
                    If apla >= 1 And apla <= 6 And penok Then
                        CopyRecordset(classidx, i, apla, CStr(apla))
                        msg = "  " & FormatPreview(apla) & vbNewLine
                        If Len(msg) > 10 Then rtfPreView.Text = rtfPreView.Text + msg
                    End If
                End If
                i = i + 1
            Loop

            '  Generate finalplaces
            If iStartPositions = 8 Then
                ' Example: with a DSQ rider missing at place 2, labels 1, 3 and 4 in slots 1, 3
                ' and 4 become 1, 2 and 3.
                npla = 1
                For i = 1 To 8
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(classidx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            Else
                npla = 1
                For i = 1 To 6
                    If CInt0(a(i, 0)) > 0 Then
                        a(i, 0) = CStr(npla)
                        aResultDatas(classidx, i, 0) = CStr(npla)
                        npla = npla + 1
                    End If
                Next i
            End If

        Catch ex As Exception
            LogError(Err, modulname, "SortInAFinal")
            MsgBox("Error while sorting riders in A final run", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' True unless the text is shorter than two characters; here it is used on the name column to
    ''' skip empty slots.
    ''' </summary>
    Private Function CheckForRiderOnRace(ByVal msg As String) As Boolean
        On Error Resume Next
        CheckForRiderOnRace = True
        If Len(msg) < 2 Then CheckForRiderOnRace = False
    End Function

    ''' <summary>
    ''' True only when none of the five values is above zero according to CInt0. Callers pass empty
    ''' strings for arguments they do not need.
    ''' </summary>
    Private Function CheckForNonRun(ByVal msg1 As String, ByVal msg2 As String, ByVal msg3 As String, ByVal msg4 As String, ByVal msg5 As String) As Boolean
        On Error Resume Next
        CheckForNonRun = True
        If CInt0(msg1) > 0 Or CInt0(msg2) > 0 Or CInt0(msg3) > 0 Or CInt0(msg4) > 0 Or CInt0(msg5) > 0 Then CheckForNonRun = False
    End Function

    ''' <summary>
    ''' True when the text is neither DNS nor DSQ; any other text, including empty, passes.
    ''' </summary>
    Private Function CheckForPenalty(ByVal msg As String) As Boolean
        CheckForPenalty = True
        If msg = "DNS" Or msg = "DSQ" Then CheckForPenalty = False
    End Function

    ''' <summary>
    ''' Writes label pl into column 0 of rider rid in aResultDatas, then copies all 53 columns of
    ''' that rider into slot plc of a, so the label travels with the row. A plc above 64 raises an
    ''' index error, which is handled by the calling step's Catch.
    ''' </summary>
    Private Sub CopyRecordset(ByVal idx As Integer, ByVal rid As Integer, ByVal plc As Integer, ByVal pl As String)
        Dim j As Integer

        aResultDatas(idx, rid, 0) = pl
        For j = 0 To 52
            a(plc, j) = aResultDatas(idx, rid, j)
        Next j
    End Sub

    ''' <summary>
    ''' Empties all 65 rows, including row 0, and all 53 columns of a.
    ''' </summary>
    Private Sub ClearLocalArray()
        Dim i, j As Integer

        For i = 0 To 64
            For j = 0 To 52
                a(i, j) = ""
            Next j
        Next i
    End Sub

    Private Sub SortTempArrayMotos(ByVal s As Integer, ByVal e As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim n As Integer
        Dim c(,) As String

        Try
            ReDim c(64, 52)
            ClearTempArray()
            For i = s To e
                j = 0
                k = 0
                Do
                    t(j, k) = a(i, k)
                    j = j + 1
                    k = k + 1
                Loop Until k > 52
            Next i

            ReDim c(j - 1, 52)
            For i = 0 To j - 1
                n = 0
                Do
                    c(i, n) = a(i, n)
                    n = n + 1
                Loop Until n > 52
            Next i

            For i = s To e
                j = 0
                n = 0
                Do
                    a(i, n) = t(j, n)
                    j = j + 1
                    n = n + 1
                Loop Until n > 52
            Next i
        Catch ex As Exception
            LogError(Err, modulname, "SortTempArray")
            MsgBox("Error while sorting temp array", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Empties every cell of t, 65 rows by 53 columns.
    ''' </summary>
    Private Sub ClearTempArray()
        Dim i, j As Integer

        For i = 0 To 64
            For j = 0 To 52
                t(i, j) = ""
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Resets every entry of id, not just the current class's, to iStartPositions * 2. This gives
    ''' 16 with 8 start positions and 12 with 6, the last slot reserved for the A and B finals.
    ''' </summary>
    Private Sub SetDefaultIndex()
        Dim i As Integer

        On Error Resume Next
        For i = 0 To 100
            id(i) = iStartPositions * 2
        Next i
    End Sub

    ' --------------------------------------------------------
    ' ProgressBar setzen
    ' --------------------------------------------------------
    ' Call : StartProgressBar(Minimum , Maximum)
    ' --------------------------------------------------------
    Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
        ' Errors from setting the range, for example a Minimum above the Maximum, are skipped.
        On Error Resume Next

        With prgBar
            .Visible = True
            .Minimum = mi
            .Maximum = ma
        End With
        prgBarText.Visible = True
    End Sub
    ' --------------------------------------------------------

    ' --------------------------------------------------------
    ' ProgressBar löschen
    ' --------------------------------------------------------
    Private Sub StopProgressBar()
        ' Hides the bar and its text, and resets Value to 0 for the next run.
        On Error Resume Next

        With prgBar
            .Visible = False
            .Value = 0
        End With
        prgBarText.Visible = False
    End Sub
    ' --------------------------------------------------------

    ' --------------------------------------------------------
    ' ProgressBar aktualisieren
    ' --------------------------------------------------------
    ' Call : SetProgressBar(Value)
    ' --------------------------------------------------------
    Private Sub SetProgressBar(ByVal v As Integer)
        ' Moves the bar and shows the share of work done as a whole percentage, for example v = 3
        ' with Maximum 12 gives 25%. When Maximum is 0 the conversion fails; On Error Resume Next
        ' then leaves prozent at 0.
        Dim prozent As Integer

        On Error Resume Next
        With prgBar
            .Value = v
            prozent = CInt(v / .Maximum * 100)
        End With
        With prgBarText
            .Text = "Please wait - " & prozent & "% of calculation is done !"
        End With
        ' Repaints the form so the bar and text update while the long loops keep the UI thread
        ' busy.
        Me.Update()
    End Sub

    ''' <summary>
    ''' Writes every result class to the CSV file named by MyXML(41) through file number 22. Each
    ''' class gets a line with its name, the header, one line per filled slot and a separator line.
    ''' Success is reported with the langcst(3) and langcst(4) texts.
    ''' </summary>
    Private Sub ExportResultFile()
        Dim i, j As Integer
        Dim msg As String
        Dim msgt As String
        Dim msgline As String

        Try
            ' OpenMode.Output creates the file or replaces an existing one.
            FileOpen(22, MyXML(41).csvfullname, OpenMode.Output, OpenAccess.Write)

            StartProgressBar(0, iLimResultClassIndex)
            For j = 1 To iLimResultClassIndex
                SetProgressBar(j)
                PrintLine(22, aResultClasses(j, 2) & ";")
                PrintLine(22, CsvHeader)
                For i = 1 To 64
                    msg = FormatCSV(j, i)
                    ' Rows of 40 characters or fewer are skipped. This drops empty slots, whose
                    ' rows are little more than separators, and the empty string FormatCSV returns
                    ' on error.
                    If Len(msg) > 40 Then PrintLine(22, msg)
                Next i
                ' Separator line between classes.
                PrintLine(22, "  " & ";")
            Next j
            StopProgressBar()

            FileClose(22)
            msgt = langcst(3)
            msgline = langcst(4)
            MsgBox(msgt, vbInformation, msgline)
        Catch ex As Exception
            ' Closes file number 22 before reporting, so a failed export does not leave it open.
            FileClose(22)
            LogError(Err, modulname, "ExportResultFile")
            MsgBox("Error while exporting result file to CSV", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared pri_ print buffer (mode 41, page index 0, organisation, event date,
    ''' officials, info text) and the per-class pages. It then shows the print start dialog and
    ''' passes its copies, preview and printer choices, plus this form's orientation and centering
    ''' options, to clsListviewPrint, which prints ListView1. With On Error Resume Next, a failing
    ''' step is skipped rather than reported.
    ''' </summary>
    Private Sub PrintList()
        Dim myPrintList As clsListviewPrint
        Dim sTitle, sPrinterName As String

        On Error Resume Next

        ' The buffer is cleared first, so pages from an earlier print do not remain in it.
        ClearPrintBuffer()
        pri_mode = 41
        ' only one page
        pri_idx = 0
        ' get relevant documnent parameters
        pri_organisation = GetOrganisation()
        pri_event_date = GetEventDate()
        pri_officials = GetOfficials()
        pri_info = "ERGEBNISLISTEN / FINAL RESULT LISTS"
        CreatePrintPages()

        sTitle = "Hier kommt die Überschrift" & vbNewLine & "_______"
        sPrinterName = Nothing
        ' The print object is created before the dialog, but it receives its settings only after
        ' the dialog closes.
        myPrintList = New clsListviewPrint(ListView1, sTitle)

        Using myPrint As New frmPRINTSTART
            With myPrint
                .FormularName = "Drucken Listview"
                .PrinterName = sPrinterName
                .Copies = 1
                .ShowDialog()
            End With
            ' Abbruch
            If myPrint.Cancel = True Then Exit Sub
            ' Senden
            Application.DoEvents()
            ' A cancelled dialog has already left the method through Exit Sub; the Using block
            ' still disposes the dialog.
            myPrintList.Copies = myPrint.Copies
            myPrintList.Preview = myPrint.Preview
            myPrintList.PrinterName = myPrint.PrinterName
            ' Landscape when rbtQuer is checked, portrait otherwise.
            myPrintList.Landscape = rbtQuer.Checked
            myPrintList.ListviewAlignCenter = chkAlign.Checked
            myPrintList.Print(Nothing)
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fills pri_class and pri_data from index 0, one entry per result class: the class name and a
    ''' text page made of PrintHeader, a blank line and every FormatPrint line longer than 60
    ''' characters.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim i, j As Integer
        Dim line As String
        Dim msg As String

        Try
            ' Starts at -1 and is raised before each use, so it ends at the index of the last
            ' page, or stays -1 when there are no classes.
            pri_limit = -1
            StartProgressBar(0, iLimResultClassIndex)
            SetProgressBar(0)
            For i = 1 To iLimResultClassIndex
                pri_limit = pri_limit + 1
                pri_class(pri_limit) = aResultClasses(i, 2)
                msg = PrintHeader & vbNewLine & vbNewLine
                For j = 1 To 64
                    line = FormatPrint(i, j)
                    ' Empty slots return an empty line and fall under this length limit.
                    If Len(line) > 60 Then
                        msg = msg & line & vbNewLine
                    End If
                Next j
                ' The page text for this class goes into the entry with the same index as its
                ' class name.
                pri_data(pri_limit) = msg
                SetProgressBar(i)
            Next i
            StopProgressBar()
        Catch ex As Exception
            LogError(Err, modulname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the race certificates form, then closes this one without the confirmation ExitForm
    ''' asks for.
    ''' </summary>
    Private Sub btnRaceCertificates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRaceCertificates.Click
        On Error Resume Next
        frmRaceCertificates2.Show()
        Me.Close()
    End Sub

End Class
