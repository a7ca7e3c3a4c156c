' Builds the printable start lists, runs the manual remix of selected classes and exports start
' lists to a semicolon-separated file, all from the shared MyXML tables MOTORUN and MOTORESULT.
' Each MOTORUN row holds up to eight run numbers in the odd columns 7 to 21, and column 41 counts
' how often the row was remixed. Riders are matched to a run through MOTORESULT column 18 (run
' number) and column 19 (start position). CreatePrintPages fills the shared pri_* print buffers
' with two runs per page. The remix is a two-click flow, btnRemixClass then btnMixNow, that ends
' in CreateMotoList1 rewriting both tables. ExportStartlist walks the same run slots as the print
' code.
Partial Public Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the pri_* print buffers. Every nonzero run slot of every MOTORUN row becomes a set of
    ''' header texts plus a body of rider lines. These go alternately into the upper half
    ''' (pri_class, pri_data…) or the lower half (pri_class1, pri_data1…) of page index pri_limit.
    ''' Errors are logged and reported, not rethrown.
    ''' </summary>
    Private Sub CreatePrintPages()
        Dim usedsize, usedrunsyst As Integer
        Dim sClass, sClass2, sRunInfos, sMixInfos, sRiders As String
        Dim ikl0, iMotoRunNo, iClassRef As Integer
        Dim iExecCntr As Integer
        Dim irun, irunmax As Integer

        Dim numrows1, numrows2 As Integer
        Dim s As String
        Dim sOfficials As String
        Dim iPageCntr As Integer
        Dim irdr As Integer

        Try
            'Use this for initialization
            pri_mode = 32
            pri_organisation = MyXML(ORGSET).data(MyXML(ORGSET).actrow, 2)
            ' The event date and ORGSET column 4 are joined by five spaces on one header line. All
            ' organisation data comes from the ORGSET row at actrow.
            pri_event_date = MyXML(ORGSET).data(MyXML(ORGSET).actrow, 1) & "     " & MyXML(ORGSET).data(MyXML(ORGSET).actrow, 4)
            sOfficials = "Rennleiter/Race Director: "
            sOfficials = sOfficials & MyXML(ORGSET).data(MyXML(ORGSET).actrow, 13) & "  /  Chief Commissaire: "
            sOfficials = sOfficials & MyXML(ORGSET).data(MyXML(ORGSET).actrow, 11)
            pri_officials = sOfficials
            ' pri_limit counts completed pages and is the shared index into every pri_* array
            ' below. It restarts at zero on each build.
            pri_limit = 0
            pri_idx = 0

            pri_title = "STARTLISTE / STARTERS LIST"

            irdr = 0
            numrows1 = 80
            ' PrintUpperList starts False, so the first toggle sends the first run to the upper
            ' half.
            PrintUpperList = False

            sClass = ""

            'Step through moto runs
            numrows2 = MyXML(MOTORUN).limrows
            ' The loop runs inclusively from row 0 through limrows, which is treated as the last
            ' row index.
            For ikl0 = 0 To numrows2
                ' Column 41 is the remix counter that CreateMotoList1 raises for each remix of
                ' this class. It is printed below as the "mixed N time(s)" line.
                iExecCntr = CInt0(MyXML(MOTORUN).data(ikl0, 41))


                'one class includes several moto runs (max. 8)
                irun = 7
                ' Slot columns step by two from 7 to 21, giving eight slots, and column irun + 1
                ' holds that run's field size. A slot value of zero or less counts as empty and is
                ' skipped.
                Do
                    iMotoRunNo = CInt0(MyXML(MOTORUN).data(ikl0, irun))
                    If iMotoRunNo > 0 Then
                        'find moto run status in this class
                        irunmax = 0 : usedrunsyst = 0
                        ' irunmax and usedrunsyst are zeroed first because CountRuns adds to r0.
                        ' Example: slots 7, 9 and 11 hold runs 12, 13 and 14, and the current run
                        ' is 13. This gives irunmax = 3 and usedrunsyst = 2, so the text reads "2.
                        ' von 3 Vorläufen / 2. of 3 moto runs".
                        Call CountRuns(ikl0, iMotoRunNo, irunmax, usedrunsyst)
                        sRunInfos = usedrunsyst & ". von " & irunmax & " Vorläufen  /  " & usedrunsyst & ". of " & irunmax & " moto runs"

                        ' The flag flips on every nonempty run across all rows, not per class.
                        ' Runs 1, 3, 5… go to the upper half and runs 2, 4, 6… to the lower half,
                        ' so a page can pair runs from different classes.
                        toggle(PrintUpperList)

                        sClass2 = GetClass1(ikl0)
                        pri_csv = ""

                        sClass = "Lauf Nr./Run No.: " & iMotoRunNo & "    " & sClass2
                        sMixInfos = "Klasse wurde " & iExecCntr & "x gemischt  /  Class mixed for " & iExecCntr & " time(s)"

                        'find qualified riders
                        usedsize = CInt0(MyXML(MOTORUN).data(ikl0, irun + 1))
                        iClassRef = CInt0(MyXML(MOTORUN).data(ikl0, 42))
                        ' Only element 0 of iQualified is used. The count depends on sTrackType,
                        ' the class reference in column 42 and this run's field size.
                        iQualified(0) = GetQualifiedRacersFromMotos(sTrackType, iClassRef, usedsize)

                        If PrintUpperList Then
                            pri_class(pri_limit) = sClass
                            pri_infos(pri_limit) = sMixInfos
                            pri_qualified(pri_limit) = iQualified(0) & " Fahrer qualifizieren sich fürs Finale / " & iQualified(0) & " riders qualified for final runs"

                            pri_runinfo(pri_limit) = sRunInfos
                        Else
                            pri_class1(pri_limit) = sClass
                            pri_infos1(pri_limit) = sMixInfos
                            pri_qualified1(pri_limit) = iQualified(0) & " Fahrer qualifizieren sich fürs Finale / " & iQualified(0) & " riders qualified for final runs"
                            pri_runinfo1(pri_limit) = sRunInfos
                        End If

                        s = ""
                        'Start Rider List
                        iPageCntr = 0
                        ' The body opens with a dash rule cut by LeftString to 88, the same width
                        ' given to addPrintNL for every body line.
                        addPrintNL(s, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)
                        iPageCntr += 1

                        'write riders until max. 8
                        For irdr = 1 To 8
                            sRiders = FindRider(iMotoRunNo, irdr)
                            addPrintNL(s, sRiders, 88)
                            addPrintNL(s, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)
                            iPageCntr += 1
                        Next
                        'fill up the list
                        If iPageCntr < 8 Then
                            For usedsize = iPageCntr To 8
                                addPrintNL(s, "  ", 4)
                                addPrintNL(s, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)
                                iPageCntr += 1
                            Next
                        End If

                        ' Only a lower half completes a page, so pri_limit advances only in the
                        ' Else branch. An upper half waits for the next run to share its index.
                        If PrintUpperList Then
                            pri_data(pri_limit) = s
                            s = ""
                        Else
                            pri_data1(pri_limit) = s
                            s = ""
                            pri_limit += 1
                        End If
                    End If

                    irun = irun + 2
                Loop While irun <= 21

            Next ikl0

        Catch ex As Exception
            ' The user sees only a generic message. Pages built before the failure stay in the
            ' buffers, and pri_limit keeps its count.
            LogError(Err(), formname, "CreatePrintPages")
            MsgBox("Error while creating print pages", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the print line for start position spos of run raceno, or an empty string when no
    ''' MOTORESULT row matches. Columns 18 and 19 are both compared numerically through CInt0, and
    ''' the first match wins. The line joins column 3 (width 4), columns 1 and 2 (width 25), columns
    ''' 8 and 14 linked by a dash, column 6 (width 5), column 7 (width 30), and column 20
    ''' unshortened.
    ''' </summary>
    Private Function FindRider(ByVal raceno As Integer, ByVal spos As Integer) As String
        Dim irdr As Integer
        Dim ret As String

        'set default values
        ret = ""

        'search each rider row for right number
        For irdr = 0 To MyXML(MOTORESULT).limrows
            If CInt0(MyXML(MOTORESULT).data(irdr, 18)) = raceno And CInt0(MyXML(MOTORESULT).data(irdr, 19)) = spos Then
                ret = LeftString(MyXML(MOTORESULT).data(irdr, 3), 4)
                ret = ret & LeftString(MyXML(MOTORESULT).data(irdr, 1) & " " & MyXML(MOTORESULT).data(irdr, 2), 25)
                ret = ret & MyXML(MOTORESULT).data(irdr, 8) & "-" & MyXML(MOTORESULT).data(irdr, 14) & "  "
                ret = ret & LeftString(MyXML(MOTORESULT).data(irdr, 6), 5)
                ret = ret & LeftString(MyXML(MOTORESULT).data(irdr, 7), 30)
                ret = ret & MyXML(MOTORESULT).data(irdr, 20)
                Exit For
            End If
        Next

        FindRider = ret
        Exit Function
    End Function

    ''' <summary>
    ''' Scans the eight run slots of MOTORUN row idx twice. r0 grows by one per nonzero slot, so the
    ''' caller must pass it zeroed. r1 becomes the 1-based slot position of rn, computed as (i - 7)
    ''' / 2 + 1; for example, column 13 gives 4. If rn is in no slot, r1 keeps its incoming value.
    ''' If rn is in several slots, the last one wins.
    ''' </summary>
    Private Sub CountRuns(ByVal idx As Integer, ByVal rn As Integer, ByRef r0 As Integer, ByRef r1 As Integer)
        Dim i, n As Integer
        'search for all runs
        For i = 7 To 21 Step 2
            n = CInt0(MyXML(MOTORUN).data(idx, i))
            If n > 0 Then r0 += 1
        Next
        'search for specific runnumber
        For i = 7 To 21 Step 2
            n = CInt0(MyXML(MOTORUN).data(idx, i))
            If n = rn Then r1 = (i - 7) / 2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Flips the passed Boolean in place. CreatePrintPages uses it to alternate page halves.
    ''' </summary>
    Private Sub toggle(ByRef bit As Boolean)

        If bit = True Then
            bit = False
        Else
            bit = True
        End If

    End Sub

    ''' <summary>
    ''' Returns column 2 of MOTORUN row idx, the same column that ExportStartlist writes as the
    ''' class field.
    ''' </summary>
    Function GetClass1(ByVal idx As Integer) As String
        Dim rel As String
        Dim ik As Integer

        'Find Class Relation in moto run list
        ik = MOTORUN
        'Class Relation
        rel = MyXML(ik).data(idx, 2)

        GetClass1 = rel
    End Function

    Private Sub btnRemixClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemixClass.Click
        Call MixOneClass()
    End Sub

    ''' <summary>
    ''' First step of the remix. It clears all 24 class checkboxes and asks for confirmation. On Yes
    ''' it only reveals btnMixNow so the user can tick classes; no data changes here.
    ''' </summary>
    Private Sub MixOneClass()
        'Starts manual remix of regarding class
        Dim i, answer As Integer
        Dim s2, s3 As String

        'reset all checkboxes
        For i = 1 To 24
            SetChkClassValue(i, False)
        Next

        s3 = lang("Klasse Mischen", "Mix Class")
        'Verify Mix
        s2 = lang("Wollen Sie die Klasse wirklich NEU mischen ???", "Do you really want to REMIX the class ???") & vbCrLf & vbCrLf
        s2 = s2 & lang("Ist der Rennleiter bzw. der Chief Commissaire davon informiert ??", "Is the Race Director and Chief informed ??") & vbCrLf & vbCrLf
        s2 = s2 & lang("ACHTUNG: Jeder Mischvorgang wird protokolliert und veröffentlicht !!", "ATTENTION: Every remix ist documented on the startlists !!")

        answer = MsgBox(s2, vbYesNo + vbQuestion, s3)

        If answer = vbYes Then
            'no stop button here, verify only
            'inform user
            s2 = lang("Vor dem Mischen bitte die entsprechenden Klassen anwählen !", "Please select the class to remix first !")
            MsgBox(s2, vbInformation, s3)
            'activate MIX NOW button
            btnMixNow.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Second step. After a critical-style confirmation, it remixes every ticked class, then clears
    ''' all 24 ticks and hides btnMixNow, so a new remix must start again from btnRemixClass. On No,
    ''' the ticks and the button stay as they are.
    ''' </summary>
    Private Sub btnMixNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMixNow.Click
        'User is ready to go
        Dim answer As Integer
        Dim s2, s3 As String
        Dim ikl0 As Integer

        'verify again
        s3 = lang("KLASSEN MISCHEN", "MIX CLASS")
        s2 = lang("ACHTUNG: Alle angewählten Klassen werden unwiderruflich neu gemischt !!", "ATTENTION: All selected classes will be remixed now, NO backstep is possible !!") & vbCrLf & vbCrLf
        s2 = s2 & lang("Wollen Sie dies WIRKLICH durchführen ?", "Are you sure you want to do this ??")

        answer = MsgBox(s2, vbYesNo + vbCritical, s3)

        If answer = vbYes Then
            'remix classes
            Call MixClassesNow()

            'reset all checkboxes
            For ikl0 = 1 To 24
                SetChkClassValue(ikl0, False)
            Next
            'make button invisible again
            btnMixNow.Visible = False
        End If
    End Sub

    Private Sub MixClassesNow()
        'User is ready to go - update data finally

        Try
            Call CreateMotoList1()

        Catch ex As Exception
            LogError(Err(), formname, "MixClassesNow")
            MsgBox("Error while manual mixing classes", vbExclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Remixes every MOTORUN row whose column 1 equals the relation text of a ticked class. The
    ''' rider arrays are shared between the helper calls, so they are cleared before each selected
    ''' row and the steps must keep their order. After all rows, start positions are found and both
    ''' MOTORESULT and MOTORUN are written back.
    ''' </summary>
    Private Sub CreateMotoList1()

        'The information, wich rider is allready set into the array, will be taken out of the XML MOTORESULT

        Dim BySpecialClass As Boolean
        Dim i, irow As Integer

        Try
            BySpecialClass = False

            irow = MOTORUN

            CheckTrackType(sTrackType)

            'Step through moto runs
            For i = 0 To MyXML(irow).limrows

                ' A row is mixed only if its column 1 matches a ticked slot's relation text.
                ' Unticked classes keep their current assignments.
                BySpecialClass = Check4ManualMix(MyXML(irow).data(i, 1))

                If BySpecialClass = True Then
                    'Clean the rider array
                    CleanRiderArrays()

                    'i.e. C1 (10-17 YEARS) (BOYS) - first run
                    Call SearchRunsPerRelation(i)

                    'get the riders who are allready set over several classes
                    'take them in, no matter if on right row or not
                    Call SetRiders2Array(MyXML(irow).data(i, 3))
                    Call SetRiders2Array(MyXML(irow).data(i, 4))
                    Call SetRiders2Array(MyXML(irow).data(i, 5))
                    Call SetRiders2Array(MyXML(irow).data(i, 6))

                    'Set Riders1, 2 to array
                    Call GetMotoRunDatas(i)

                    'Store manualy set riders
                    Call StoreSettedRiders()

                    'Store automatically set riders
                    Call StoreRandomRiders()

                    'Check Arrays
                    Call DebugRiders()

                    'insert into XML
                    Call WriteArray2DB()

                    ' Raises the remix count in column 41, which CreatePrintPages shows on each
                    ' run of this class.
                    MyXML(irow).data(i, 41) = CInt0(MyXML(irow).data(i, 41)) + 1


                    ' The flag is reset for each matched row, but the next iteration reassigns it
                    ' anyway from Check4ManualMix.
                    BySpecialClass = False

                End If

            Next i

            'find start positions
            Call FindStartPositions()

            'write data to XML
            Call WriteXML(MOTORESULT)
            Call WriteXML(MOTORUN)

        Catch ex As Exception
            LogError(Err(), formname, "CreateMotoList1")
            MsgBox("Error while creating moto list - manual mix", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any of the 24 class slots is ticked and its relation text equals rel. All
    ''' 24 slots are checked even after a match.
    ''' </summary>
    Private Function Check4ManualMix(ByVal rel As String) As Boolean

        Dim ikl0 As Integer
        Dim ret As Boolean
        Dim rel2 As String

        ret = False

        For ikl0 = 1 To 24
            rel2 = GetTxtRelationText(ikl0)
            If rel2 = rel And GetChkClassValue(ikl0) = True Then ret = True
        Next

        Check4ManualMix = ret

    End Function

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Call ExportStartlist()
    End Sub

    ''' <summary>
    ''' Overwrites the MOTORESULT csv file, opened as file number 44, with one line per occupied
    ''' start position: run number, class, then the rider fields. For each MOTORUN row, all eight
    ''' slots are visited and positions 1 to 8 are tried. The Catch also closes file 44 so a failed
    ''' export releases the handle.
    ''' </summary>
    Private Sub ExportStartlist()
        Dim s As String
        Dim i, i1, i2, irdr As Integer
        Dim s2 As String

        Try
            'open csv files
            FileOpen(44, MyXML(MOTORESULT).csvfullname, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
            'Step through moto results
            irdr = MOTORUN
            For i1 = 0 To MyXML(irdr).limrows
                'one runno includes 1-8 riders
                For i2 = 7 To 21 Step 2
                    'get runid
                    s2 = MyXML(irdr).data(i1, i2) + ";"

                    'get class of moto
                    s2 = s2 + MyXML(irdr).data(i1, 2) + ";"

                    For i = 1 To 8
                        'find rider wrapper function, get runid and position in moto in
                        s = s2 + FindRider4Export(MyXML(irdr).data(i1, i2), i)
                        ' With no rider found, s holds only the run/class prefix, and the length
                        ' test drops those lines.
                        If Len(s) > Len(s2) Then
                            PrintLine(44, s)
                        End If
                    Next
                Next i2
            Next i1

            'close output file
            FileClose(44)

            Call ExportSuccessful()

        Catch ex As Exception
            FileClose(44)
            LogError(Err(), formname, "ExportStartlist")
            MsgBox("Error while exporting startlists", vbExclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Unlike FindRider, this compares column 18 as text against runno, while column 19 is compared
    ''' numerically through CInt0. The first match returns eight fields (columns 3, 1, 2, 6, 7, 8,
    ''' 14 and 20), each followed by ";". No match returns an empty string.
    ''' </summary>
    Private Function FindRider4Export(ByVal runno As String, ByVal spos As Integer) As String
        Dim irdr, numrows As Integer
        Dim ret As String

        'set default values
        ret = ""
        'select right row in racer xml
        numrows = MyXML(MOTORESULT).limrows

        'search each rider row for right number
        For irdr = 0 To numrows
            If MyXML(MOTORESULT).data(irdr, 18) = runno And CInt0(MyXML(MOTORESULT).data(irdr, 19)) = spos Then

                'Start Number
                ret = MyXML(MOTORESULT).data(irdr, 3) & ";" 'Startnumber 

                'Firstname
                ret = ret & MyXML(MOTORESULT).data(irdr, 1) & ";"
                'Surname
                ret = ret & MyXML(MOTORESULT).data(irdr, 2) & ";"

                'Birthday
                ret = ret & MyXML(MOTORESULT).data(irdr, 6) & ";"
                'TSN
                ret = ret & MyXML(MOTORESULT).data(irdr, 7) & ";"
                'Track
                ret = ret & MyXML(MOTORESULT).data(irdr, 8) & ";"
                'Class
                ret = ret & MyXML(MOTORESULT).data(irdr, 14) & ";"
                'Coach
                ret = ret & MyXML(MOTORESULT).data(irdr, 20) & ";"
                Exit For
            End If
        Next

        FindRider4Export = ret
        Exit Function

    End Function

    ''' <summary>
    ''' Sets the shared iMotoResult flag to 1 before switching forms. This form is only hidden, not
    ''' closed, so its state remains when it is shown again.
    ''' </summary>
    Private Sub btnRegisterResultsMotos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegisterResultsMotos.Click
        'set motoresult
        iMotoResult = 1
        'hide this form
        Me.Hide()
        'show result form
        frmRESULTSMOTOS.Show()

    End Sub

    ''' <summary>
    ''' The registration form is shown before this form hides, so one of the two windows stays
    ''' visible during the switch.
    ''' </summary>
    Private Sub btnGotoRegistration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoRegistration.Click
        'go back to registration only from here
        Call frmRERIDERS.Show()
        Call Me.Hide()
    End Sub

End Class
