' Lets the user correct start plate numbers that occur more than once. On load it fills up to
' fourteen numbered textbox and label pairs from the MyXML(32) rows listed in aDoublePlates: each
' textbox holds a plate and each label the rider's name and other columns. Accepting writes each
' edited plate back to the MyXML(21) row with the same old plate, last name and first name, then
' saves and rereads that table. A separate print path fills the shared pri_ buffers with a header
' and the list, then prints ListView1 using the options chosen in a print dialog.
Imports System.Drawing.Printing.PrinterSettings
Imports BMX_Race.clsListViewPrinter
Public Class frmFIXDOUBLEPLATES

    ''' <summary>
    ''' Passed to LogError so that logged errors name this form.
    ''' </summary>
    Dim formname As String = "frmFIXDOUBLEPLATES"

    ''' <summary>
    ''' Runs captions first, then reads table 21, then fills the controls from MyXML(32).
    ''' </summary>
    Private Sub frmFIXDOUBLEPLATES_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitLanguage()
        Call ReadXML(21)

        Call ShowDoubleNumbers()
    End Sub

    ''' <summary>
    ''' lang receives the German and English version of each caption. The two radio buttons and the
    ''' checkbox are captioned through langctl instead.
    ''' </summary>
    Private Sub InitLanguage()
        Me.Text = lang("Doppelte Startnummern ändern", "Edit double plate numbers")
        lblDescription.Text = lang("Doppelte Startnummern ändern:", "Change doubled plate numbers:")
        btnAbort.Text = lang("Abbrechen", "Abort")
        btnOK.Text = lang("Übernehmen", "Accept")
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
    End Sub

    ''' <summary>
    ''' iDoublePlates is the highest index in aDoublePlates, not a count, so the loop covers
    ''' iDoublePlates + 1 entries. Only the first fourteen get controls. For example, with
    ''' iDoublePlates = 15, entries 0 to 13 fill TextBox1 to TextBox14 and entries 14 and 15 are
    ''' skipped. With -1 nothing is shown.
    ''' </summary>
    Private Sub ShowDoubleNumbers()
        Dim ln As Integer
        Dim lb As Integer
        Dim mntext As String
        Try
            With MyXML(32)
                For lb = 0 To iDoublePlates
                    If lb <= 13 Then
                        ln = aDoublePlates(lb)
                        ' Control numbering starts at 1, so entry lb goes to TextBox(lb+1) and
                        ' Label(lb+1).
                        Call SetText2Textbox("TextBox", lb + 1, .data(ln, 3))
                        ' Builds one label line from the name (25 wide plus a space) and columns
                        ' 14, 6 and 7 (widths 5, 5 and 22).
                        mntext = LeftString(.data(ln, 1) & " " & .data(ln, 2), 25) & " "
                        mntext = mntext & LeftString(.data(ln, 14), 5)
                        mntext = mntext & LeftString(.data(ln, 6), 5)
                        mntext = mntext & LeftString(.data(ln, 7), 22)
                        Call SetText2Label("Label", lb + 1, mntext)
                    End If
                Next lb
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "ShowDoubleNumbers")
            MsgBox("Error while transfering datas to standard controls", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the control by name plus index, for example "TextBox3". If no matching TextBox exists,
    ''' oText is Nothing and setting Text throws, which the caller's Catch handles.
    ''' </summary>
    Private Sub SetText2Textbox(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        Dim oText As TextBox = TryCast(Me.Controls(ctlname & idx.ToString), TextBox)
        oText.Text = text
        oText.Refresh()
    End Sub
    Private Function GetTextFromTextbox(ByVal ctlname As String, ByVal idx As Integer) As String
        Dim oText As TextBox = TryCast(Me.Controls(ctlname & idx.ToString), TextBox)
        GetTextFromTextbox = oText.Text
    End Function
    Private Sub SetText2Label(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        Dim oLabel As Label = TryCast(Me.Controls(ctlname & idx.ToString), Label)
        oLabel.Text = text
        oLabel.Refresh()
    End Sub

    ''' <summary>
    ''' The form closes only if Cancel is chosen in both warnings. OK in either one leaves it open
    ''' for editing.
    ''' </summary>
    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        Dim db As Integer
        Dim mymessage As String = lang("Die doppelten Startnummern müssen korrigiert werden !", "The double numbers have to be corrected !")
        Dim mytitle As String = lang("ACHTUNG", "ATTENTION")

        db = MsgBox(mymessage, vbOKCancel + vbCritical, mytitle)
        If db = vbCancel Then
            mymessage = lang("Es könnte Probleme bei der Zielerfassung geben !", "There could be troubles while the finish registration !")
            db = MsgBox(mymessage, vbOKCancel + vbCritical, mytitle)
            If db = vbCancel Then Me.Close()

        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call AcceptNewPlates()
    End Sub
    ''' <summary>
    ''' Uses the same lb &lt;= 13 limit as ShowDoubleNumbers, so textbox ln+1 is always read
    ''' together with entry ln of aDoublePlates.
    ''' </summary>
    Private Sub AcceptNewPlates()
        Dim pos As Integer
        Dim ln As Integer
        Dim mntitle As String
        Dim mntext As String
        Dim lb As Integer
        Dim firstname As String
        Dim lastname As String
        Dim newplate As String
        Dim oldplate As String

        Try
            With MyXML(32)
                '' Take the numbers out of the fields in registration and store them
                For ln = 0 To iDoublePlates
                    If ln <= 13 Then
                        newplate = GetTextFromTextbox("TextBox", ln + 1)
                        pos = aDoublePlates(ln)
                        ' The old plate and both names are taken from MyXML(32) before the change.
                        ' StoreInRegistration uses all three to find the registration row.
                        oldplate = .data(pos, 3)
                        lastname = .data(pos, 1) '' check for double name
                        firstname = .data(pos, 2)
                        Call StoreInRegistration(newplate, oldplate, lastname, firstname)
                    End If
                Next ln
            End With
            '' Save the competitors datas 
            Call WriteXML(21)
            '' read again to get the sorted values (registration nr must be set also)
            '' sort by category and plate
            Call ReadXML(21)
            mntitle = "Information"
            mntext = lang("Doppelte Startnummern wurden geändert." & vbNewLine & _
                           "Startlisten können jetzt erstellt werden.",
                           "Double plate numbers were edited." & vbNewLine & _
                           "Startlists can be created now.")
            lb = MsgBox(mntext, vbInformation, mntitle)
            Me.Close()
        Catch ex As Exception
            Call LogError(Err, formname, "AcceptNewPlates")
            MsgBox("Error while transfering datas to database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Scans MyXML(21) from row 0 to limrows and changes only the first row where plate, last name
    ''' and first name all match. Any later identical row keeps its old plate. If nothing matches,
    ''' nothing changes. Errors are caught here, so AcceptNewPlates goes on with the next entry.
    ''' </summary>
    Private Sub StoreInRegistration(ByVal newplate As String, ByVal oldplate As String, lname As String, fname As String)
        Dim ln As Integer
        Try
            With MyXML(21)
                For ln = 0 To .limrows
                    If oldplate = .data(ln, 3) And lname = .data(ln, 1) _
                        And fname = .data(ln, 2) Then
                        .data(ln, 3) = newplate
                        Exit Sub
                    End If
                Next ln
            End With
        Catch ex As Exception
            Call LogError(Err, formname, "StoreInRegistration")
            MsgBox("Error while transfering datas to database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintList()
    End Sub
    Private Sub PrintList()
        ' Errors anywhere in this routine are skipped, so a failure in building the buffer or
        ' printing does not stop it.
        On Error Resume Next

        Call ClearPrintBuffer()
        Call CreatePrintPages()

        Dim frm As frmPRINTSTART = New frmPRINTSTART()
        Dim PrinterName As String = Nothing

        Using frm
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = PrinterName
            frm.Copies = 1
            frm.ShowDialog()
            ' Leaving here still disposes frm through Using, and nothing is printed.
            If frm.Cancel Then
                Exit Sub
            End If
            Application.DoEvents()
            ' The printer is given ListView1 and a fixed heading. Copies, preview and printer name
            ' come from the dialog, and orientation and centering come from this form's own
            ' controls.
            Dim prtr As New clsListviewPrint(ListView1, "Hier kommt die Überschrift" & vbCrLf & "_______")
            prtr.Copies = frm.Copies
            prtr.Preview = frm.Preview
            prtr.PrinterName = frm.PrinterName
            prtr.Landscape = rbtQuer.Checked
            prtr.ListviewAlignCenter = chkAlign.Checked
            prtr.Print()
        End Using
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Header fields come from the current row (actrow) of MyXML(20): organisation from column 2,
    ''' event date from columns 1 and 4, officials from columns 13 and 11.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim lb As Integer
        Dim pos As Integer
        Dim mytext As String
        Try
            '' Make a space as template for the following lines
            pri_mode = 47 '' standard A4 listing datas
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
                mytext = "Rennleiter/Race Director: "
                mytext = mytext & .data(.actrow, 13) & "  /  Chief Commissaire: "
                mytext = mytext & .data(.actrow, 11)
                pri_officials = mytext '' should be transmitted also for reprint
                pri_limit = -1
                pri_idx = 0
                pri_title = "DOPPELTE STARTNUMMERN / DOUBLE PLATE NUMBERS"
            End With
            With MyXML(32)
                pri_limit = -1 '' reset kept pages for first time
                mytext = ""
                ' Unlike the on-screen list, this loop has no fourteen-entry limit, so every
                ' double plate gets a line.
                For lb = 0 To iDoublePlates
                    pos = aDoublePlates(lb)
                    mytext = mytext & LeftString(.data(pos, 3), 5)
                    mytext = mytext & LeftString(.data(pos, 1) & " " & .data(pos, 2), 25) & " "
                    mytext = mytext & LeftString(.data(pos, 14), 6)
                    mytext = mytext & LeftString(.data(pos, 6), 4)
                    mytext = mytext & LeftString(.data(pos, 7), 30) & vbNewLine
                Next
                ' All lines are joined into one string, so pri_limit goes from -1 to 0 and the
                ' whole list lands in pri_data(0). For example, three double plates give a
                ' three-line text in pri_data(0).
                pri_limit = pri_limit + 1
                pri_data(pri_limit) = mytext
            End With

        Catch ex As Exception
            Call LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End Try
    End Sub

End Class
