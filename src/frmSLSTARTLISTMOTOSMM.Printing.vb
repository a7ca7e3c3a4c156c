' Builds and prints start lists for this form. Each print routine first clears the shared print
' buffer in modFormatPrint and fills it with page entries. It then shows the frmPRINTSTART dialog
' and, unless the dialog is cancelled, passes the dialog's copies, preview and printer choices,
' plus this form's orientation and centering options, to a clsListviewPrint built on ListView1.
' The hang-out path fills the buffer itself by grouping riders per class into entries of at most
' 43 lines, while the detail button path fills it with CreatePrintPages.
Option Strict Off
Option Explicit On
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------
    'Print Finals Start list (maxi, ETC. - not BRC)
    '-----------------------------------------------------
    Private Sub PrintListHangOut()
        ' Errors are skipped line by line, so a failure in the fill step or the dialog does not
        ' stop the remaining steps; CreatePrintPagesHangOut reports its own errors before
        ' returning.
        On Error Resume Next
        Dim zwtext As String


        ' The buffer is cleared before filling so entries from an earlier print do not remain.
        modFormatPrint.ClearPrintBuffer()
        CreatePrintPagesHangOut()

        ' Switched off for this print; PrintList does not set it, so there it keeps whatever value
        ' it already had.
        modFormatPrint.pri_finalinfo_now = False


        'Ausgabebereich initialisieren
        zwtext = "Hier kommt die Überschrift" & vbNewLine & "_______"


        'Printerobjekt erzeugen
        Dim printSetup As New clsListviewPrint(ListView1, zwtext)
        Dim myname As String = Nothing

        Using frmPP As New frmPRINTSTART
            With frmPP
                .FormularName = "Drucken Listview"
                ' The printer name starts as Nothing, leaving the choice to the dialog, whose
                ' Copies, Preview and PrinterName are read back after it closes.
                .PrinterName = myname
                .Copies = 1
                .ShowDialog()

                If Not .Cancel Then
                    'Print settings per User Interface


                    Application.DoEvents()

                    'Print settings per Code

                    With printSetup
                        .Copies = frmPP.Copies
                        .Preview = frmPP.Preview
                        .PrinterName = frmPP.PrinterName
                        ' Orientation and centering come from this form's controls, not from the
                        ' dialog.
                        .Landscape = rbtQuer.Checked
                        .ListviewAlignCenter = chkAlign.Checked


                        .Print()

                    End With


                End If
            End With
        End Using


        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Fills the print buffer with one or more entries per class; pri_limit holds the index of the
    ''' last entry written, and starting it at -1 puts the first class at index 0. Event header
    ''' fields come from the current row of MyXML(20).
    ''' </summary>
    Private Sub CreatePrintPagesHangOut()

        Dim maxi As Integer
        Dim cnt As Integer
        Dim idx As Integer
        Dim ist_vorherige As String
        Dim strf As String
        Dim hinweis As String
        Dim idx2 As Integer
        Dim fahrerliste, fahrerliste2, fahrerliste3 As String




        Try


            pri_mode = 34 'MOT exports
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2)
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) & "     " & MyXML(20).data(MyXML(20).actrow, 4)
            hinweis = "Rennleiter/Race Director: "
            hinweis &= MyXML(20).data(MyXML(20).actrow, 13)
            hinweis &= "  /  Chief Commissaire: "
            hinweis &= MyXML(20).data(MyXML(20).actrow, 11)
            pri_officials = hinweis


            pri_limit = -1
            pri_idx = 0

            pri_title = "STARTLISTE / STARTERS LIST"
            maxi = 0


            ' The outer loop walks each class row of MyXML(31); the inner loop scans every rider
            ' row of MyXML(32) and keeps the riders whose column 16 matches the class's column 1.
            With MyXML(32)


                For idx2 = 0 To MyXML(31).limrows
                    ist_vorherige = MyXML(31).data(idx2, 2)

                    strf = ""
                    cnt = 0

                    fahrerliste = ""
                    fahrerliste2 = ""
                    fahrerliste3 = ""

                    ' Every class gets at least one entry; with no matching riders its data is
                    ' empty and its line count is 0.
                    pri_limit = pri_limit + 1

                    pri_class(pri_limit) = ist_vorherige
                    pri_breakline(pri_limit) = False


                    For idx = 0 To .limrows
                        If MyXML(31).data(idx2, 1) = .data(idx, 16) Then


                            strf = modFormat.fmtRider4MixedMotos(idx)

                            cnt = cnt + 1

                            ' Riders are split into chunks: 1 to 43 go in the first list, 44 to 86
                            ' in the second, and every rider after 86 in the third, so the third
                            ' has no upper limit.
                            If cnt <= 43 Then
                                fahrerliste &= strf
                            Else
                                If cnt <= 86 Then
                                    fahrerliste2 &= strf
                                Else
                                    fahrerliste3 &= strf
                                End If

                            End If


                        End If
                    Next

                    pri_data(pri_limit) = fahrerliste
                    pri_breakline(pri_limit) = True
                    ' The line count is the chunk size; for 100 riders the entries get 43, 43 and
                    ' 100 - 86 = 14 lines.
                    If cnt <= 43 Then
                        pri_datalines(pri_limit) = cnt
                    Else
                        pri_datalines(pri_limit) = 43
                    End If
                    ' Each entry of a class carries the same finals qualification info, looked up
                    ' by the class row index.
                    pri_infos(pri_limit) = getQualifiedRidersForFinals(idx2)


                    ' Continuation entries repeat the class name so each entry carries its class.
                    If cnt > 43 Then
                        pri_limit = pri_limit + 1

                        pri_data(pri_limit) = fahrerliste2

                        pri_breakline(pri_limit) = True
                        If cnt <= 86 Then
                            pri_datalines(pri_limit) = cnt - 43
                        Else
                            pri_datalines(pri_limit) = 43
                        End If
                        pri_infos(pri_limit) = getQualifiedRidersForFinals(idx2)

                        pri_class(pri_limit) = ist_vorherige
                    End If


                    If cnt > 86 Then
                        pri_limit = pri_limit + 1

                        pri_data(pri_limit) = fahrerliste3

                        pri_breakline(pri_limit) = True
                        pri_datalines(pri_limit) = cnt - 86
                        pri_infos(pri_limit) = getQualifiedRidersForFinals(idx2)

                        pri_class(pri_limit) = ist_vorherige
                    End If



                Next 'klasse


            End With


        Catch ex As Exception
            ' The error is logged under the name CreatePrintPages and the user is warned; entries
            ' written before the failure stay in the buffer.
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try

    End Sub

    Private Sub btnPrintDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDetail.Click
        ' The detail button prints through PrintList, not the hang-out routine.
        PrintList()
    End Sub

    ''' <summary>
    ''' Same flow as PrintListHangOut, except that it fills the buffer with CreatePrintPages and
    ''' leaves pri_finalinfo_now unchanged.
    ''' </summary>
    Private Sub PrintList()
        On Error Resume Next
        Dim zwtext As String


        modFormatPrint.ClearPrintBuffer()
        CreatePrintPages()


        'Ausgabebereich initialisieren
        zwtext = "Hier kommt die Überschrift" & vbNewLine & "_______"


        'Printerobjekt erzeugen
        Dim printSetup As New clsListviewPrint(ListView1, zwtext)
        Dim myname As String = Nothing

        Using frmPP As New frmPRINTSTART
            With frmPP
                .FormularName = "Drucken Listview"
                .PrinterName = myname
                .Copies = 1
                .ShowDialog()

                If Not .Cancel Then
                    'Print settings per User Interface


                    Application.DoEvents()

                    'Print settings per Code

                    With printSetup
                        .Copies = frmPP.Copies
                        .Preview = frmPP.Preview
                        .PrinterName = frmPP.PrinterName
                        .Landscape = rbtQuer.Checked
                        .ListviewAlignCenter = chkAlign.Checked


                        .Print()

                    End With


                End If
            End With
        End Using


        Application.DoEvents()

    End Sub

End Class
