''' <summary>
''' Loads registration rows, finds riders within each class who share the same start number, and
''' shows the result as text in rtfPreView, which can also be printed. Loading runs a fixed chain:
''' CleanArray resets the per-class arrays, CreateClassArray takes class names from MyXML(10),
''' Check4Doubles scans MyXML(21) and stores every rider with a shared number, CleanDuplicatedRiders
''' blanks repeated copies, and CreatePrintList turns the arrays into preview text. The class-level
''' arrays are the state these steps share, indexed by class and then by entry slot. Printing copies
''' the text into global print fields and hands it to clsListviewPrint.
''' </summary>
Public Class frmREDOUBLEPLATES

    'local variables
    Private dbindex As Integer = 21
    Dim formname As Object = "frmREDOUBLEPLATES"    'used for logfile
    Dim formtitle As Object = "Doppelte Startnummern überprüfen"
    Dim dbtitle As Object = "registration.xml"
    Private iClass As Integer                       'number of classes
    Private sClass(50) As String                    'all classes
    ''' <summary>
    ''' Holds the highest filled slot index per class rather than a count: -1 after CleanArray means
    ''' no entries, so a class with one pair of shared numbers ends at 1.
    ''' </summary>
    Private iLimit(50) As Integer                   'number of riders in class
    Private sRider(50, 100) As String               'class X, index 0 = rider
    Private sSNumber(50, 100) As String             'class X, index 0 = starter number
    Private sNation(50, 100) As String              'class X, index 0 = nation
    Private sPrintList As String = ""               'list to print

    'Form load
    Private Sub frmREDOUBLEPLATES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'resize form
        SetMaxScreen(Me)

        'set formtitle
        Me.Text = ShowTitle("Doppelte Startnummern überprüfen / Check for double platenumbers")

        'create xml-filenames
        CreateDBFilenames()

        'read xml
        ReadXML(21)

        'start to check for doubles
        Check4DoubleNumbers()

        'create printlist
        CreatePrintList()

    End Sub

    'Resize form
    Private Sub frmREDOUBLEPLATES_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the preview box's left and top position and stretches it to fill the form, leaving
        ' a 100 pixel margin on the right and bottom.
        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With
    End Sub

    'Exit form
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    Private Sub ExitForm()
        'This sub will be called by the exit button
        'Close the form

        Dim Msg As String, Style As MsgBoxStyle, Title As String, Response As Integer
        Msg = "Wollen Sie die " & dbtitle & " wirklich schliessen ?"
        Style = vbYesNo + vbQuestion
        Title = dbtitle & " beenden"
        Response = MsgBox(Msg, Style, Title)
        ' 6 is the MsgBox result for the Yes button, so the form closes only when the user
        ' confirms.
        If Response = 6 Then
            Me.Close()
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        PrintList()

    End Sub

    Private Sub PrintList()

        Try
        ' clsListviewPrint is built before the printer dialog opens, but its printing options are
        ' only set after the dialog returns without being cancelled.
        Dim fx As clsListviewPrint
        Dim Text As String

        ' The buffer is cleared before CreatePrintPages writes fresh values into the global pri_
        ' fields.
        ClearPrintBuffer()

        'create printbuffer
        CreatePrintPages()

        Text = "Hier kommt die Überschrift" & vbNewLine & "_______"
        fx = New clsListviewPrint(ListView1, Text)

        'show the Windows pinterdialog
        Dim prt As New frmPRINTSTART
        With prt
            .FormularName = "Drucken Listview"
            .PrinterName = Nothing
            .Copies = 1
            .ShowDialog()
            ' Cancelling the dialog leaves the Sub before anything is sent to the printer; the Try
            ' block has nothing to undo.
            If .Cancel Then
                Exit Sub
            End If
            Application.DoEvents()

            fx.Copies = .Copies
            fx.Preview = .Preview
            fx.PrinterName = .PrinterName

            fx.Landscape = rbtQuer.Checked
            fx.ListviewAlignCenter = chkAlign.Checked
            fx.Print()

        End With
        Application.DoEvents()

        Catch ex As Exception
            LogError(Err, formname, "PrintList")
            MsgBox("Error while printing", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreatePrintPages()

        Try

            'printmode        
            pri_mode = 45
            ' Header values are taken from the current row (actrow) of MyXML(20), with columns 1
            ' and 4 joined by five spaces to form the event line.
            pri_organisation = MyXML(20).data(MyXML(20).actrow, 2)
            pri_event_date = MyXML(20).data(MyXML(20).actrow, 1) & "     " & MyXML(20).data(MyXML(20).actrow, 4)
            pri_title = "CHECK: DOPPELTE STARTNUMMERN / DOUBLE PLATE NUMBERS"
            pri_footlineFixedBold = "Administration Info:"
            pri_footlineFixed = "Please change double plate numbers !  Bitte doppelte Startnummern korrigieren !"
            pri_limit = -1

            pri_idx = 0


            ' The whole preview text goes in as a single pri_data entry, with pri_idx left at 0.
            pri_data(0) = sPrintList

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub Check4DoubleNumbers()

        Try
            ' The order matters: the arrays must be reset and the class names filled before
            ' doubles are collected, and repeated copies must be blanked before the list is built.
            CleanArray()
            CreateClassArray()
            Check4Doubles()
            CleanDuplicatedRiders()
            CreatePrintList()
        Catch ex As Exception
            LogError(Err, formname, "Check4DoubleNumbers")
            MsgBox("Error while checking for double numbers", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreatePrintList()

        Dim iClass As Integer
        Dim iLimit As Integer
        Dim sLine As String

        Try

            sLine = ""
            sPrintList = ""

            ' Runs from 0 to the last class index, so if CreateClassArray failed and Me.iClass is
            ' still -1, no classes are listed.
            For iClass = 0 To Me.iClass

                sLine = Me.sClass(iClass)

                'check if class has riders with double numbers
                If Me.iLimit(iClass) > 0 Then

                    'new line
                    sLine = sLine & vbNewLine

                    'create rider list
                    For iLimit = 0 To Me.iLimit(iClass)
                        ' Skips slots that CleanDuplicatedRiders blanked, so each rider appears
                        ' only once under the class.
                        If Not Me.sRider(iClass, iLimit) = "" Then
                            sLine = sLine & "   " & Me.sSNumber(iClass, iLimit) & Me.sRider(iClass, iLimit) & Me.sNation(iClass, iLimit) & vbNewLine
                        End If
                    Next

                Else

                    'class without double plates
                    sLine = sLine & " - OK"

                End If

                'add to printlist
                sPrintList += sLine & vbNewLine

            Next

            'write to textbox
            rtfPreView.Text = sPrintList

        Catch ex As Exception
            LogError(Err, formname, "CreatePrintList")
            MsgBox("Error while creating print list", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CleanDuplicatedRiders()

        Dim iClass As Integer
        Dim iLimit As Integer
        Dim iCheckDbl As Integer
        Dim sDoubleRider(1, 2) As String

        Try

            'loop through each class
            For iClass = 0 To Me.iClass

                'each class
                'loopt through all limrows
                For iLimit = 0 To Me.iLimit(iClass) - 1
                    'create search string
                    sDoubleRider(0, 0) = Me.sSNumber(iClass, iLimit)
                    ' Number, rider and nation together form the key; an entry is treated as a
                    ' repeat only when all three match.
                    sDoubleRider(0, 1) = Me.sRider(iClass, iLimit)
                    sDoubleRider(0, 2) = Me.sNation(iClass, iLimit)

                    'loop through all limrows below to find duplicated entries until end of rows
                    For iCheckDbl = iLimit + 1 To Me.iLimit(iClass)
                        ' The check for a non-empty rider stops already-blanked slots from
                        ' matching one another. Example: plates A, B and C all share 12, and
                        ' Check4Doubles stores A,B,C,B,C in slots 0 to 4. This pass blanks slots 3
                        ' and 4 because they match slots 1 and 2.
                        If Me.sSNumber(iClass, iCheckDbl) = sDoubleRider(0, 0) And
                            Me.sRider(iClass, iCheckDbl) = sDoubleRider(0, 1) And
                            Me.sNation(iClass, iCheckDbl) = sDoubleRider(0, 2) And
                            Not Me.sRider(iClass, iCheckDbl) = "" Then

                            'duplicate entry delete all 3 columns
                            Me.sSNumber(iClass, iCheckDbl) = ""
                            Me.sRider(iClass, iCheckDbl) = ""
                            Me.sNation(iClass, iCheckDbl) = ""

                        End If
                    Next iCheckDbl

                Next iLimit

            Next iClass

        Catch ex As Exception
            LogError(Err, formname, "CleanDuplicatedRiders")
            MsgBox("Error while cleaning duplicated riders", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub Check4Doubles()

        Dim iClass As Integer
        Dim iRow As Integer
        Dim iCurrent As Integer
        Dim iCheck As Integer
        Dim iCheckDbl As Integer
        Dim sCheck As String
        Dim sDoubles(100, 2) As String
        Dim bFirstCopied As Boolean

        Try

            'loop through class array
            With MyXML(21)
                ' sDoubles is reused for every class; it is not cleared, but iCheck limits the
                ' reads to rows collected for the current class.
                For iClass = 0 To Me.iClass

                    'each class
                    iCheck = -1 
                    'loops through all rows
                    For iRow = 0 To .limrows

                        'check if rider is riding current class
                        If .data(iRow, 16) = sClass(iClass) And .data(iRow, 17) = "Ja" Or
                            .data(iRow, 18) = sClass(iClass) And .data(iRow, 19) = "Ja" Or
                            .data(iRow, 20) = sClass(iClass) And .data(iRow, 21) = "Ja" Or
                            .data(iRow, 22) = sClass(iClass) And .data(iRow, 23) = "Ja" Then

                            ' iCheck is the last used index in sDoubles. More than 101 matching
                            ' rows in one class raises an index error, which the Catch block logs.
                            iCheck += 1

                            'copy entry to check array
                            sDoubles(iCheck, 0) = LeftString(.data(iRow, 3), 5)
                            ' Numbers are compared only on their first 5 characters. The name is
                            ' padded to 28 characters so the printed columns line up.
                            sDoubles(iCheck, 1) = LeftString(.data(iRow, 1) & "  " & .data(iRow, 2), 28)
                            sDoubles(iCheck, 2) = .data(iRow, 6)
                        End If

                    Next iRow

                    'loop through all entrys in the current class
                    For iCurrent = 0 To iCheck - 1
                        'copy first number to string
                        sCheck = sDoubles(iCurrent, 0)
                        ' The first match for a number copies both the current row and the matched
                        ' row. Later matches copy only the matched row, so a number shared by
                        ' three riders adds three slots here. Later passes with iCurrent repeat
                        ' some of them, which is why CleanDuplicatedRiders runs afterwards.
                        bFirstCopied = False

                        'loop through the rest to check for an entry
                        For iCheckDbl = iCurrent + 1 To iCheck
                            If sCheck = sDoubles(iCheckDbl, 0) Then

                                'find doubles and save to array
                                If Not bFirstCopied Then
                                    'first doublefound, so copy 2 entries
                                    bFirstCopied = True
                                    Me.iLimit(iClass) += 1
                                    Me.sSNumber(iClass, Me.iLimit(iClass)) = sDoubles(iCurrent, 0)
                                    Me.sRider(iClass, Me.iLimit(iClass)) = sDoubles(iCurrent, 1)
                                    Me.sNation(iClass, Me.iLimit(iClass)) = sDoubles(iCurrent, 2)
                                End If

                                'copy second double
                                Me.iLimit(iClass) += 1
                                Me.sSNumber(iClass, Me.iLimit(iClass)) = sDoubles(iCheckDbl, 0)
                                Me.sRider(iClass, Me.iLimit(iClass)) = sDoubles(iCheckDbl, 1)
                                Me.sNation(iClass, Me.iLimit(iClass)) = sDoubles(iCheckDbl, 2)

                            End If

                        Next iCheckDbl

                    Next iCurrent

                Next iClass
            End With

        Catch ex As Exception
            LogError(Err, formname, "Check4Doubles")
            MsgBox("Error while checking for doubles", MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    Private Sub CreateClassArray()

        Dim iRow As Integer

        Try
            With MyXML(10)
                ' limrows is treated as the last row index, so every row from 0 through limrows
                ' becomes a class. More than 51 rows would overrun sClass, and the Catch block
                ' would log that error.
                Me.iClass = .limrows
                For iRow = 0 To Me.iClass
                    'copy classname
                    Me.sClass(iRow) = .data(iRow, 1)
                Next iRow

            End With

        Catch ex As Exception
            LogError(Err, formname, "CreateClassArray")
            MsgBox("Error while creating class array", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CleanArray()
        ' All 51 class slots and the 101 entry slots of each class are blanked on every run, so
        ' stale findings from an earlier check do not remain.
        Dim i As Integer = 0
        Dim rider As Integer = 0


        Do
            'class
            Me.sClass(i) = ""
            Me.iLimit(i) = -1

            'rider/SRider/sNation
            For rider = 0 To 100
                Me.sRider(i, rider) = ""
                Me.sSNumber(i, rider) = ""
                Me.sNation(i, rider) = ""
            Next

            i += 1
        Loop Until i > 50

        ' Setting Me.iClass to -1 keeps the later class loops empty until CreateClassArray fills
        ' in the real count.
        Me.iClass = -1

    End Sub

    Private Sub btnStarterList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStarterList.Click
        ' The next form is shown before this one closes; the close skips the confirmation that
        ' ExitForm asks for.
        frmRESTARTERLISTS.Show()
        Me.Close()

    End Sub

    Private Sub btnRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistration.Click

        frmRERIDERS.Show()
        Me.Close()

    End Sub

End Class
