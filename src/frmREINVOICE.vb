' Builds an invoice for start fees. On load it lists clubs as check boxes. Ticking clubs and the
' amateur, licence and open class boxes rebuilds a second set of check boxes, one per rider with
' that rider's fees. Printing asks for the customer and fills shared invoice variables (customer,
' date, event, reason line, checked riders and their fees), then hands a list view to
' clsListviewPrint through the print start dialog. The runtime boxes are found again only by their
' position in each group's Controls collection, so iIvClub and iIvRider must always match the
' boxes present.
Option Explicit On

Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

Public Class frmREINVOICE

    Private dbindex As Integer = 44
    ''' <summary>
    ''' Passed to LogError as the form label in both error paths.
    ''' </summary>
    Private formname = "frmINVOICE"
    Private formtitle = "Rechnungslegung / Invoices"
    Private dbtitle = "none"

    ' ********************************************************************************
    ' *
    ' * InitForm
    ' *
    ' ********************************************************************************

    Private Sub frmREINVOICE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Order matters: the groups must be resized before FindClubs, because AddChkClub reads
        ' grpClubs.Height to decide where its second column starts.
        SetMaxScreen(Me)
        InitLanguage()
        ResizeElements()
        ReadXML(21)
        ReadXML(13)
        FindClubs()
        ' Setting the radio raises CheckedChanged only if its state changes, so the explicit
        ' CheckPayMode call below makes sure iv_paycash and iv_cashmode are set even when no event
        ' fires.
        rbtPayCash.Checked = True
        CheckPayMode()

    End Sub

    Private Sub frmREINVOICE_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The club and rider boxes go with the form, so the next invoice form starts without any.
        iIvClub = 0
        iIvRider = 0
    End Sub

    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Rechnungslegung", "Invoices"))

        langctl(btnPrint)
        langctl(btnExit)

        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        btnGotoRegistration.Text = lang("=> Fahrer Registrierung", "=> Riders Registration")

        chkAmateurs.Text = lang("Amateuer Klassen", "Amateur Classes")
        chkLicence.Text = lang("Lizenz Klassen", "Licence Classes")
        chkOpen.Text = lang("Open Klassen", "Open Classes")
        btnUpdateRiders.Text = lang("Fahrer Update / Anzeige zu selektierten Klassen", "Riders Update / View on selected classes")
        rbtPayCash.Text = lang("Rechnung wird in Bar beglichen", "Cash Payment")
        rbtPayTransfer.Text = lang("Rechnungsbetrag wird überwiesen", "Payment by bank transfer")
        grpClubs.Text = lang("Selektion nach Verein(e)", "Selection on club(s)")
        grpRiders.Text = lang("Selektion nach Fahrer(n)", "Selection on rider(s)")
        chkSelAllClubs.Text = lang("Alle Vereine", "All clubs")
        chkSelAllRiders.Text = lang("Alle Fahrer", "All riders")

    End Sub

    Private Sub ResizeElements()

        With grpClubs
            Dim scrTop As Long = .Top
            ' Stretches the group down to 100 units above the bottom of the form, whatever its
            ' starting height.
            Dim scrHeight As Long = Me.Height - scrTop - 100
            .Height = CInt(scrHeight)
        End With

        With grpRiders
            Dim scrTop As Long = .Top
            Dim scrHeight As Long = Me.Height - scrTop - 100
            .Height = CInt(scrHeight)
        End With

    End Sub

    ' ********************************************************************************
    ' *
    ' * Exit Button
    ' *
    ' ********************************************************************************

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        ExitForm()

    End Sub

    Private Sub ExitForm()

        Dim answer As Integer

        Dim sMsg = langcst(1)
        Dim sTitle = langcst(2)

        answer = MsgBox(sMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, sTitle)
        ' Only Yes closes the form; No leaves it open with all selections intact.
        If answer = vbYes Then
            Me.Close()
        End If

    End Sub

    ' ********************************************************************************
    ' *
    ' * Find Clubs
    ' *
    ' ********************************************************************************

    Private Sub FindClubs()

        Dim ix As Integer

        ' delete old controls
        If iIvClub > 0 Then
            ' Boxes are disposed from the highest index down, so removing one never shifts the
            ' positions of those still waiting to be removed.
            For ix = iIvClub To 1 Step -1
                RemoveChkClub(ix)
            Next
        End If

        CleanClubArrays()
        CreateClubArray()

        ' create controls
        For ix = 1 To iIvClub
            AddChkClub(ix)
        Next

    End Sub

    Private Sub AddChkClub(idx As Integer)

        Dim tmpCheck As New CheckBox

        ' This is the number of rows that fit in the first column. For a group height of 440, fit
        ' = CInt(400 / 20) = 20; CInt rounds to nearest, so a height of 450 gives 20.5, which also
        ' rounds to 20.
        Dim fit As Integer = CInt((grpClubs.Height - 40) / 20)

        With grpClubs
            .Controls.Add(tmpCheck)
        End With

        With tmpCheck
            ' With fit = 20, club 5 goes at Left 23, Top 140. Club 20 starts the second column at
            ' Left 309, Top 40 + 400 - 400 = 40, level with where the first column began.
            If idx >= fit Then
                .Left = 309
                .Top = 40 + (idx * 20) - (20 * fit)
            Else
                .Left = 23
                .Top = 40 + idx * 20
            End If
            .Text = sIvClub(idx)
            .Name = "chkClub" & CStr(idx)
            .AutoSize = True
            .Visible = True
        End With

    End Sub

    Private Sub RemoveChkClub(idx As Integer)

        ' Controls(idx) assumes the club boxes sit at positions 1 to iIvClub in creation order,
        ' with position 0 taken by another control of the group.
        grpClubs.Controls(idx).Dispose()

    End Sub

    Private Sub chkSelAllClubs_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelAllClubs.CheckedChanged

        Dim cu As New CheckBox
        Dim ix As Integer

        If chkSelAllClubs.Checked = True Then
            For ix = 1 To iIvClub
                ' Each box change here raises no handler, since the dynamic club boxes get none,
                ' so the rider list is rebuilt only once, by the call after the loop.
                cu = CType(grpClubs.Controls(ix), CheckBox)
                cu.Checked = True
            Next
        Else
            For ix = 1 To iIvClub
                cu = CType(grpClubs.Controls(ix), CheckBox)
                cu.Checked = False
            Next
        End If

        DoUpdateRiders()

    End Sub

    Private Sub chkAmateurs_CheckedChanged(sender As Object, e As EventArgs) Handles chkAmateurs.CheckedChanged

        ' Changing a class selection always rebuilds the rider list, because the listed riders
        ' depend on the chosen classes.
        DoUpdateRiders()

    End Sub

    Private Sub chkLicence_CheckedChanged(sender As Object, e As EventArgs) Handles chkLicence.CheckedChanged

        DoUpdateRiders()

    End Sub

    Private Sub chkOpen_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpen.CheckedChanged

        DoUpdateRiders()

    End Sub

    Private Sub btnUpdateRiders_Click(sender As Object, e As EventArgs) Handles btnUpdateRiders.Click

        DoUpdateRiders()

    End Sub

    Private Sub DoUpdateRiders()

        Dim ic As Integer

        ' If it was ticked, unticking it first runs its handler, which unticks every current rider
        ' box before they are thrown away.
        chkSelAllRiders.Checked = False

        ' find selected clubs
        For ic = 1 To iIvClub
            ' The club ticks are copied into bIvClubChecked before the rider arrays are rebuilt,
            ' so the rebuild sees the current selection.
            bIvClubChecked(ic) = CheckStateClub(ic)
        Next

        ' delete old controls
        If iIvRider > 0 Then
            For ic = iIvRider To 1 Step -1
                RemoveChkRider(ic)
            Next
        End If

        CleanRiderArrays()
        CreateRiderArray()


        ' create new controls
        For ic = 1 To iIvRider
            AddChkRider(ic)
        Next

    End Sub

    Private Function CheckStateClub(idx As Integer) As Boolean

        Dim rc As Boolean = False
        Dim co As New CheckBox

        ' The cast fails if the control at this position is not a CheckBox, so the Controls order
        ' must stay as FindClubs left it.
        co = CType(grpClubs.Controls(idx), CheckBox)
        If co.Checked = True Then
            rc = True
        End If

        Return rc

    End Function

    Private Sub AddChkRider(idx As Integer)

        Dim tmpCheck As New CheckBox

        ' Same two-column layout as the club boxes, worked out from the rider group's own height.
        Dim fit As Integer = CInt((grpRiders.Height - 40) / 20)

        With grpRiders
            .Controls.Add(tmpCheck)
        End With

        Dim s_rider As String

        With tmpCheck
            If idx >= fit Then
                .Left = 309
                .Top = 40 + (idx * 20) - (20 * fit)
            Else
                .Left = 23
                .Top = 40 + idx * 20
            End If

            ' Only the first 16 characters of the rider text are shown. For a name
            ' "ABCDEFGHIJKLMNOPQR" with fee 1 = 25 and fee 3 = 30, the text becomes
            ' "ABCDEFGHIJKLMNOP   >  25.00 ; 30.00 ".
            s_rider = Microsoft.VisualBasic.Left(sIvRider(idx), 16) & "   > "

            ' Fees of zero or less are left out. If only later fees are positive, the list starts
            ' with "; ". Format follows the current culture, so the decimal mark may be a comma.
            If fIvFee(idx, 1) > 0 Then
                s_rider = s_rider & " " & Format(fIvFee(idx, 1), "#0.00") & " "
            End If

            If fIvFee(idx, 2) > 0 Then
                s_rider = s_rider & "; " & Format(fIvFee(idx, 2), "#0.00") & " "
            End If

            If fIvFee(idx, 3) > 0 Then
                s_rider = s_rider & "; " & Format(fIvFee(idx, 3), "#0.00") & " "
            End If

            If fIvFee(idx, 4) > 0 Then
                s_rider = s_rider & "; " & Format(fIvFee(idx, 4), "#0.00")
            End If

            .Text = s_rider
            .Name = "chkRider" & CStr(idx)
            .AutoSize = True
            .Visible = True
        End With

    End Sub

    Private Sub RemoveChkRider(idx As Integer)

        grpRiders.Controls(idx).Dispose()

    End Sub

    Private Sub chkSelAllRiders_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelAllRiders.CheckedChanged

        Dim cu As New CheckBox
        Dim ix As Integer

        If chkSelAllRiders.Checked = True Then
            For ix = 1 To iIvRider
                ' Assumes the rider boxes occupy positions 1 to iIvRider of grpRiders.Controls, as
                ' DoUpdateRiders creates them.
                cu = CType(grpRiders.Controls(ix), CheckBox)
                cu.Checked = True
            Next
        Else
            For ix = 1 To iIvRider
                cu = CType(grpRiders.Controls(ix), CheckBox)
                cu.Checked = False
            Next
        End If

    End Sub

    ' *******************************************
    ' *
    ' * pay mode
    ' *
    ' *******************************************

    Private Sub rbtPayCash_CheckedChanged(sender As Object, e As EventArgs) Handles rbtPayCash.CheckedChanged

        CheckPayMode()

    End Sub

    Private Sub rbtPayTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles rbtPayTransfer.CheckedChanged

        CheckPayMode()

    End Sub

    Private Sub CheckPayMode()

        ' Switching radios raises CheckedChanged on both buttons, so this runs twice; both runs
        ' read the same final state.
        If rbtPayCash.Checked = True Then
            iv_paycash = True
            iv_cashmode = lang("Rechnung wurde in Bar beglichen. Betrag dankend erhalten.", "Start fee(s) was paid in cash - thank you very much")
        Else
            iv_paycash = False
            iv_cashmode = lang("Rechnung bitte innerhalb von 14 Tagen per Bank Überweisung begleichen.", "Please pay the fee(s) during bank transfer in the next 14 days - thank you very much.")
        End If

    End Sub

    ' *******************************************
    ' *
    ' * print process
    ' *
    ' *******************************************

    Private Sub PrintList()

        ' Any error in building the pages or printing jumps to the handler at the end, which logs
        ' it under this form's name and shows a message.
        On Error GoTo PrintListError

        ' clear printbuffer
        ClearPrintBuffer()

        ' Create print pages
        CreatePrintPages()

        ' Titel der Spalten 
        Dim headerTextSingleLine As String = "Hier kommt die Überschrift" + vbCrLf + "_______"

        ' ListView Name
        Dim listviewname As String = Nothing

        ' The printer object is built before the dialog, so it exists even when the user cancels.
        Dim printLv As New clsListviewPrint(ListView1, headerTextSingleLine)

        Using frm = New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            frm.PrinterName = listviewname
            frm.Copies = 1
            frm.ShowDialog()

            ' On cancel the sub leaves inside the Using block, which still disposes the dialog;
            ' nothing is printed.
            If frm.Cancel = True Then Exit Sub

            System.Windows.Forms.Application.DoEvents()

            ' Copies, preview and printer come from the dialog. The orientation and centring come
            ' from this form's own radio and check boxes.
            printLv.Copies = frm.Copies
            printLv.Preview = frm.Preview
            printLv.PrinterName = frm.PrinterName
            printLv.Landscape = rbtQuer.Checked

            ' Soll die Listview nach rechts verschoben werden um sie zu zentrieren Ja / Nein 
            printLv.ListviewAlignCenter = chkAlign.Checked

            ' GO !!!
            printLv.Print(Nothing)

        End Using

        ' Lets pending window messages run after printing, before the sub returns.
        System.Windows.Forms.Application.DoEvents()
        Exit Sub

PrintListError:
        LogError(Err, formname, "PrintList")
        MsgBox("Error while printing", vbExclamation, "Error")

    End Sub

    ' *******************************************
    ' *
    ' * create print buffer
    ' *
    ' *******************************************

    Private Sub CreatePrintPages()

        ' Both steps run inside this Try; any exception is logged and reported here, so PrintList
        ' goes on to the print dialog.
        Try

            '###################################################################################
            '#
            '# Setup variables to print buffer
            '#
            '###################################################################################

            ' pri_mode --> defines the database and the DB_PRINT_HEADER data row printed
            ' have a look at frmprintdata
            pri_mode = 44

            ' when manual change is done, here is the place
            pri_title = lang("RECHNUNG", "INVOICE")

            ' optional footline
            ' information can be released when new information requires this.
            pri_footlineFixedBold = ""
            pri_footlineFixed = ""

            ' No of lines on a page
            pri_limit = -1

            ' don't touch pri_buffer and loadTextLine

            pri_idx = 0

            '###################################################################################

            ' creates the header text subroutine

            Dim myline = ""
            Dim myheight = 35
            ' CreateHeader must run before Move2PrintBuffer only as the shown order; it fills the
            ' invoice header variables, while Move2PrintBuffer fills the rider and fee lines.
            CreateHeader()

            ' move the information to the buffer

            Move2PrintBuffer()

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        PrintList()

    End Sub

    Private Sub CreateHeader()

        Dim myline As String
        Dim cu As New CheckBox
        Dim ix As Integer

        ' find selected club
        For ix = 1 To iIvClub
            ' The first ticked club (lowest position) becomes the customer. If none is ticked,
            ' iv_customer keeps whatever value it already had.
            cu = CType(grpClubs.Controls(ix), CheckBox)
            If cu.Checked = True Then
                iv_customer = sIvClub(ix)
                Exit For
            End If
        Next

        Dim e_title = lang("Kundendaten beibehalten / ändern", "Customers datas ok / edit") & vbCrLf & vbCrLf
        Dim s_answer = ""

        e_title = e_title & iv_customer

        s_answer = InputBox(e_title, lang("Kundendaten OK ?", "Customers data OK ?"))

        ' An answer of two characters or fewer, including the empty string InputBox returns on
        ' Cancel, keeps the proposed customer text.
        If Len(s_answer) > 2 Then
            iv_customer = s_answer
        End If

        ' The invoice date is always today's date in day.month.year form.
        iv_date = Format(Now, "dd.MM.yyyy")

        iv_event = MyXML(20).data(MyXML(20).actrow, 1)

        ' create reason line
        myline = "Startgeld/Start fee: "
        Dim tx = ""

        ' The number of ticked class boxes, from 0 to 3, picks the wording. With 0 ticked, tx
        ' stays empty and the reason is just "Startgeld/Start fee: ".
        Dim ca = GetNoClasses()

        If ca = 1 Then
            If chkAmateurs.Checked = True Then tx = lang("Amateur Klassen", "Amateur Classes")
            If chkLicence.Checked = True Then tx = lang("Lizenz Klassen", "Licence Classes")
            If chkOpen.Checked = True Then tx = lang("Open Klassen", "Open Classes")
        End If

        ' With two classes ticked: Amateur plus Licence gives "Amateur & Licence Classes"; Amateur
        ' plus Open gives "Amateur & Open Classes". Without Amateur, the pair can only be Licence
        ' and Open.
        If ca = 2 Then
            If chkAmateurs.Checked = True Then
                tx = lang("Amateur & ", "Amateur & ")
                If chkLicence.Checked = True Then
                    tx = tx & lang("Lizenzklassen", "Licence Classes")
                Else
                    tx = tx & lang("Open Klassen", "Open Classes")
                End If
            Else
                tx = lang("Lizenz & Openklassen", "Licence & Open Classes")
            End If
        End If

        If ca = 3 Then
            tx = lang("Amateur, Lizenz & Openklassen", "Amateur, Licence & Open Classes")
        End If

        iv_reason = myline & tx

    End Sub

    Private Function GetNoClasses() As Integer

        Dim rc = 0

        ' Each ticked class box adds one, so the result is 0 to 3.
        If chkAmateurs.Checked = True Then rc += 1
        If chkLicence.Checked = True Then rc += 1
        If chkOpen.Checked = True Then rc += 1

        Return rc

    End Function

    Private Sub Move2PrintBuffer()


        Dim cu As New CheckBox
        Dim ir As Integer

        ' Checked riders are packed from index 1 without gaps. If boxes 2 and 4 of 5 are ticked,
        ' iv_riders ends at 2, with iv_rider(1) = sIvRider(2) and iv_rider(2) = sIvRider(4).
        iv_riders = 0

        For ir = 1 To iIvRider
            cu = CType(grpRiders.Controls(ir), CheckBox)
            If cu.Checked = True Then
                iv_riders = iv_riders + 1
                iv_rider(iv_riders) = sIvRider(ir)
                ' Each of the four fee slots is copied as is when positive and stored as 0
                ' otherwise, so no negative fee reaches the invoice.
                If fIvFee(ir, 1) > 0 Then
                    iv_fee(iv_riders, 1) = fIvFee(ir, 1)
                Else
                    iv_fee(iv_riders, 1) = 0
                End If

                If fIvFee(ir, 2) > 0 Then
                    iv_fee(iv_riders, 2) = fIvFee(ir, 2)
                Else
                    iv_fee(iv_riders, 2) = 0
                End If

                If fIvFee(ir, 3) > 0 Then
                    iv_fee(iv_riders, 3) = fIvFee(ir, 3)
                Else
                    iv_fee(iv_riders, 3) = 0
                End If

                If fIvFee(ir, 4) > 0 Then
                    iv_fee(iv_riders, 4) = fIvFee(ir, 4)
                Else
                    iv_fee(iv_riders, 4) = 0
                End If
            End If
        Next

    End Sub

    Private Sub btnGotoRegistration_Click(sender As Object, e As EventArgs) Handles btnGotoRegistration.Click

        ' Opens the registration form and then closes this one; its Disposed handler resets the
        ' club and rider counts.
        frmRERIDERS.Show()
        Me.Close()

    End Sub

End Class
