''' <summary>
''' Builds the start lists for the quarter-final runs from the moto results and prepares them for
''' printing. On load it reads XML tables 31, 32 and 3, takes the number of start positions (six or
''' eight) from the current row of table 20, and ShowRuns registers up to four quarter-final runs
''' per row of table 31 in the parallel per-run arrays. FindRiders4Run then picks riders for each
''' registered run by pre-run and finishing place into the scratch array aRider, sorts them, and
''' writes the run number and start position back into table 32, which is saved before the form
''' appears. PrintList later rebuilds the paired upper and lower page buffers through
''' CreatePrintPages and sends a ListView print job through the print dialog. GetStartPositions must
''' run before ShowRuns and the Create methods, because both read iStartPositions.
''' </summary>
Public Class frmSLSTARTLISTFIN4

    ''' <summary>
    ''' Matches the rider table number 32 that the load handler reads and writes back.
    ''' </summary>
    Dim dbindex As Integer = 32

    ' Global Error Log Variables
    Dim formname As String = "frmSLSTARTLISTFIN4"
    Dim formtitle As String = "Startlisten 1/4 Finale"
    Dim dbtitle As String = "race.xml"
    Dim modname As String = formname
    Dim msg As String = ""
    Dim dbg As String = ""

    ''' <summary>
    ''' Counter advanced once by AddRunNumber for each run that AddRun registers; starting at 400,
    ''' the first run lifts it to 401.
    ''' </summary>
    Dim iRunNo = 400
    ''' <summary>
    ''' Slot of the last registered run. A value of -1 means no run yet, so every loop of the form
    ''' "For i = 0 To iRun" skips entirely. AddRun increments it before use, so the first run lands
    ''' in slot 0.
    ''' </summary>
    Dim iRun As Integer = -1
    ''' <summary>
    ''' The arrays from here down to iQualified run in parallel and are indexed by the run slot iRun
    ''' (0 to 100). AddRun fills one slot in each for every run it registers.
    ''' </summary>
    Dim sRunNo(100) As String
    Dim sRunType(100) As String
    ''' <summary>
    ''' Column 1 holds which quarter-final the run is (1 to 4), and column 2 holds the total, always
    ''' 4. CreatePrintPages prints them as "k. of 4".
    ''' </summary>
    Dim iRunNoOff(100, 2) As Integer
    Dim sRelation(100) As String
    Dim iRidersOnRelation(100) As Integer
    Dim iRidersOnRun(100) As Integer
    Dim sClass(100) As String
    Dim bResultsFromMotos(100) As Boolean
    ''' <summary>
    ''' Slots 1 to 8 hold the pre-run numbers taken from columns 7, 9 … 21 of table 31, and slot 0
    ''' stays unused. iPreRuns keeps the highest slot holding a positive number, not a count.
    ''' </summary>
    Dim sPreRuns(100, 8) As String
    Dim iPreRuns(100) As Integer
    ''' <summary>
    ''' Number of riders returned by GetQualifiedRacersFromFinals for the current start-position
    ''' count, printed in each run's heading.
    ''' </summary>
    Dim iQualified(100) As Integer

    ' Helper variables

    Dim iRider As Integer
    ''' <summary>
    ''' Scratch rows 1 to 8, one per picked rider (row 0 is never filled). Column 0 is the rider's
    ''' row in table 32, and columns 1 to 5 are sort keys copied from table 32 columns 24, 23, 22,
    ''' 21 and 18. Eight rows match the eight AddRiderFromMoto calls in the largest case.
    ''' </summary>
    Dim aRider(8, 5) As Integer
    ''' <summary>
    ''' 17 by 11 grid that CleanArray resets and ShowDebug dumps.
    ''' </summary>
    Dim ia(16, 10) As Integer   '  listview

    ' page selection
    Dim PrintUpperList As Boolean

    ' Startlist positions
    Dim iStartPositions As Integer
    ''' <summary>
    ''' Running start position handed out by AddRiderFromFinals. It is incremented before each
    ''' assignment, so the first rider gets 1.
    ''' </summary>
    Dim iStartPlace As Integer

    ' ==================================================
    ' INITIALLY
    ' ==================================================

    Private Sub frmSLSTARTLISTFIN4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The order matters here. Both tables must be loaded before ShowRuns and FindRiders4Run
        ' index them directly, and iStartPositions must be known before ShowRuns passes it to
        ' GetQualifiedRacersFromFinals.
        SetMaxScreen(Me)
        InitLanguage()

        CreateDBFilenames()
        ReadXML(31)
        ReadXML(32)
        ReadXML(3)

        ' Sets iStartPositions, which both AddRun and the CreateFinalN methods read.
        GetStartPositions()
        Call ShowRuns()

        ' Runs only after ShowRuns has filled the run slots it loops over.
        Call FindRiders4Run()

        ' Saves table 32 so that the run numbers and start positions written into columns 32 and
        ' 33 persist. Every opening of the form recomputes and saves them again.
        WriteXML(32)

    End Sub

    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang("Startlisten 1/4 Finale", "Startlists 1/4 Final Runs"))

        lblTitle.Text = lang("1/4 FINAL STARTLISTEN", "1/4 FINAL STARTLISTS")

        langctl(btnPrint)
        langctl(btnExit)
        langctl(btnRegisterResultsF4)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)

    End Sub

    ''' <summary>
    ''' Stretches rtfRuns down to the bottom of the form and rtfPreView to both the bottom and the
    ''' right edge, with a 100-pixel margin. The width of rtfRuns stays fixed.
    ''' </summary>
    Private Sub frmSLSTARTLISTFIN4_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        With rtfRuns
            .Height = Me.Height - .Top - 100
        End With

        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With

    End Sub

    Private Sub GetStartPositions()
        With MyXML(20)
            ' Column 5 of the current event row decides the count: "B" in either case gives 6
            ' start positions, and any other value, including an empty one, gives 8.
            If UCase(.data(.actrow, 5)) = "B" Then iStartPositions = 6 Else iStartPositions = 8
        End With
    End Sub

    Private Sub btnRegisterResultsF4_Click(sender As System.Object, e As System.EventArgs) Handles btnRegisterResultsF4.Click
        ' Nothing needs saving before switching forms, because the load handler already wrote the
        ' assignments back with WriteXML(32).
        frmRESULTSFIN4.Show()
        Me.Close()
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub

    Private Sub ExitForm()
        Dim reply As Integer
        Dim mymsg As String = ""
        Dim mytitle As String = ""

        langexit_p(mymsg, lang("die 1/4 Final Startlisten", "the 1/4 final startlists"))
        langexit_t(mytitle, lang("1/4 Final Startlisten", "1/4 Final Startlists"))
        ' Only a Yes answer closes the form; No keeps it open.
        reply = MsgBox(mymsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, mytitle)
        If reply = MsgBoxResult.Yes Then Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub PrintList()
        ' initialize preview

        On Error Resume Next

        ' Clears the shared print buffers before CreatePrintPages refills them. CreatePrintPages
        ' also appends to rtfRuns on every call.
        ClearPrintBuffer()
        CreatePrintPages()

        Dim title As String = "Hier kommt die Überschrift" & vbCrLf & "_______"
        Dim PrinterName As String = Nothing

        Dim pd As clsListviewPrint
        pd = New clsListviewPrint(ListView1, title)

        ' The Using block disposes the dialog on every path, including the early Exit Sub on
        ' cancel.
        Using f As New frmPRINTSTART
            f.FormularName = "Drucken Listview"
            f.PrinterName = PrinterName
            f.Copies = 1
            f.ShowDialog()
            ' A cancelled dialog leaves without printing anything.
            If f.Cancel Then Exit Sub

            System.Windows.Forms.Application.DoEvents()

            pd.Copies = f.Copies
            pd.Preview = f.Preview
            pd.PrinterName = f.PrinterName
            ' Orientation comes from the rbtQuer radio button and centring from chkAlign, both
            ' read at print time.
            pd.Landscape = rbtQuer.Checked
            pd.ListviewAlignCenter = chkAlign.Checked
            pd.Print(Nothing)
        End Using

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub FindRiders4Run()

        Try

        ' Every slot that AddRun registers has bResultsFromMotos set to True. Each run is
        ' therefore dispatched by its type "1" to "4" to the matching CreateFinalN method, and any
        ' other type string is passed over.
        For i = 0 To iRun
            If bResultsFromMotos(i) = True Then
                If sRunType(i) = "1" Then Call CreateFinal1FromMotoRuns(i)
                If sRunType(i) = "2" Then Call CreateFinal2FromMotoRuns(i)
                If sRunType(i) = "3" Then Call CreateFinal3FromMotoRuns(i)
                If sRunType(i) = "4" Then Call CreateFinal4FromMotoRuns(i)
            End If
        Next

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "FindRiders4Run")
            MsgBox("Error while searching for riders", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Claims one rider for a quarter-final. It scans table 32 for the first row whose column 18
    ''' equals prerunno as text, whose column 25 equals place, and for which outInMotos is False.
    ''' The string comparison means "07" does not match "7". When no row matches, nothing is added
    ''' and iRider stays unchanged, so the run ends up with fewer riders.
    ''' </summary>
    Private Sub AddRiderFromMoto(prerunno As String, place As Integer, runno As String, type As String)
        Dim i As Integer

        Try

            With MyXML(32)
                For i = 0 To .limrows
                    If .data(i, 18) = prerunno And CInt0(.data(i, 25)) = place And Not outInMotos(i) Then
                        ' Writes the target run and the pre-run place; StoreArray2DB later
                        ' overwrites column 33 with the sorted start position.
                        .data(i, 32) = runno
                        .data(i, 33) = CStr(place)
                        ' Incremented before use, so riders occupy rows 1 to 8; CleanTmpArray
                        ' resets the counter to 0 before each run.
                        iRider += 1
                        aRider(iRider, 0) = i
                        aRider(iRider, 1) = CInt0(.data(i, 24))
                        aRider(iRider, 2) = CInt0(.data(i, 23))
                        aRider(iRider, 3) = CInt0(.data(i, 22))
                        aRider(iRider, 4) = CInt0(.data(i, 21))
                        ' The pre-run number itself serves as the last tie-breaker key.
                        aRider(iRider, 5) = CInt0(.data(i, 18))
                        ' Stops at the first match, so each call adds at most one rider.
                        Exit Sub
                    End If
                Next
            End With

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "AddRiderFromMoto")
            MsgBox("Error while adding rider from moto run", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same first-match scan as AddRiderFromMoto, but for riders already placed in a run.
    ''' It matches column 32 (the run the rider is in) and column 34 (the place), then writes the
    ''' next run into column 36 and the next iStartPlace into column 37.
    ''' </summary>
    Private Sub AddRiderFromFinals(prerunno As String, place As Integer, runno As String, type As String)
        Dim i As Integer

        Try

            With MyXML(32)
                For i = 0 To .limrows
                    If .data(i, 32) = prerunno And CInt0(.data(i, 34)) = place Then
                        .data(i, 36) = runno
                        iStartPlace += 1
                        .data(i, 37) = CStr(iStartPlace)
                        Exit Sub
                    End If
                Next
            End With

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "AddRiderFromFinals")
            MsgBox("Error while adding rider from final run", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Resets rows 1 to 8 and the rider counter. It must run before each run's AddRiderFromMoto
    ''' calls, or riders picked for the previous run would be stored into this one.
    ''' </summary>
    Private Sub CleanTmpArray()
        Dim j As Integer

        For i = 1 To 8
            For j = 0 To 5
                aRider(i, j) = 0
            Next
        Next
        iRider = 0
    End Sub

    ''' <summary>
    ''' After sorting, row order becomes start order: the r-th row gets position r in column 33 and
    ''' the slot's run number in column 32. For example, sorted rows pointing at table rows 12, 5
    ''' and 30 give row 12 "1", row 5 "2" and row 30 "3".
    ''' </summary>
    Private Sub StoreArray2DB(idx As Integer)
        Dim k, r As Integer

        With MyXML(32)
            For r = 1 To iRider
                k = aRider(r, 0)
                .data(k, 32) = sRunNo(idx)
                .data(k, 33) = CStr(r)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Runs five bubble-sort passes. Each pass swaps neighbours only when they are equal on all
    ''' earlier keys and greater on its own key, so later passes never disturb earlier orders. The
    ''' result is ascending order by keys 1 to 5. Each pass makes iRider sweeps over iRider-1 pairs,
    ''' which is always enough for a bubble sort to finish.
    ''' </summary>
    Private Sub SortTmpArray()
        Dim i, j As Integer

        ' 1.) sort by qualification position

        For i = 1 To iRider
            For j = 1 To iRider - 1
                ' Key 1 (column 24) moves the lowest value to start position 1. For example, rows
                ' with keys (2,…) and (1,…) swap here.
                If aRider(j, 1) > aRider(j + 1, 1) Then Call ChangeArray(j)
            Next
        Next

        ' 2.) sort by motos/final run

        For i = 1 To iRider
            For j = 1 To iRider - 1
                ' Sorts only within groups that tie on key 1. For example, two riders with key 1
                ' equal to 2 and key 2 values of 5 and 3 swap, putting the 3 first.
                If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) > aRider(j + 1, 2) Then Call ChangeArray(j)
            Next
        Next

        ' 3.) sort by runno

        For i = 1 To iRider
            For j = 1 To iRider - 1
                If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) > aRider(j + 1, 3) Then Call ChangeArray(j)
            Next
        Next

        ' 4.) sort by runtype

        For i = 1 To iRider
            For j = 1 To iRider - 1
                If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) = aRider(j + 1, 3) And aRider(j, 4) > aRider(j + 1, 4) Then Call ChangeArray(j)
            Next
        Next

        ' 5.) sort by rider-id

        For i = 1 To iRider
            For j = 1 To iRider - 1
                If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) = aRider(j + 1, 3) And aRider(j, 4) = aRider(j + 1, 4) And aRider(j, 5) > aRider(j + 1, 5) Then Call ChangeArray(j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Swaps all six columns of rows idx and idx+1, so the link to table 32 in column 0 moves
    ''' together with the keys. The local ia hides the field of the same name.
    ''' </summary>
    Private Sub ChangeArray(idx As Integer)

        Dim ia(5) As Integer

        For i = 0 To 5
            ia(i) = aRider(idx, i)
            aRider(idx, i) = aRider(idx + 1, i)
            aRider(idx + 1, i) = ia(i)
        Next

    End Sub

    ''' <summary>
    ''' Builds quarter-final 1. With 41 or more riders on the relation and 8 positions,
    ''' quarter-final k takes place p from pre-runs ((k+p-2) mod 4)+1 and that number plus 4. As a
    ''' result, each pre-run's top four spread one per quarter-final. Relation counts outside the
    ''' tested ranges (for example 32 with 8 positions, or under 25 with 6) add nobody, and the run
    ''' is stored empty.
    ''' </summary>
    Private Sub CreateFinal1FromMotoRuns(idx As Integer)

        Try

        Call CleanTmpArray()

        If iStartPositions = 8 Then

            ' With 33 to 40 riders, places 1 to 4 come from pre-runs 1 to 4, and pre-run 5's
            ' places 1 to 4 go to quarter-finals 3, 4, 1 and 2. That gives five riders here.
            If iRidersOnRelation(idx) >= 33 And iRidersOnRelation(idx) <= 40 Then
                Call AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 4, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 41 Then
                Call AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 4, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 4, sRunNo(idx), sRunType(idx))
            End If

        End If

        If iStartPositions = 6 Then

            ' With 6 positions and 25 to 31 riders, pre-runs 1 to 6 each supply places 1 to 3
            ' across the four quarter-finals, 18 riders in all; this one gets five.
            If iRidersOnRelation(idx) >= 25 And iRidersOnRelation(idx) <= 31 Then
                Call AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
            End If

            ' With 32 or more riders, the same rotation as the eight-pre-run case applies, but
            ' only places 1 to 3 are used, giving six riders.
            If iRidersOnRelation(idx) >= 32 Then
                Call AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 3, sRunNo(idx), sRunType(idx))
            End If

        End If

        ' Sorting must come before storing, because StoreArray2DB turns row order into start
        ' positions.
        Call SortTmpArray()
        Call StoreArray2DB(idx)

        Catch ex As Exception
            Dim err As ErrObject = Information.Err
            LogError(err, modname, "CreateFinal1FromMotoRuns")
            MsgBox("Error while creating 1.st 1/4 final run from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same selection scheme as quarter-final 1, shifted by one pre-run. Place 1 comes
    ''' from pre-runs 2 and 6, and place 4 wraps round to pre-runs 1 and 5.
    ''' </summary>
    Private Sub CreateFinal2FromMotoRuns(idx As Integer)

        Try

        Call CleanTmpArray()

        If iStartPositions = 8 Then

            If iRidersOnRelation(idx) >= 33 And iRidersOnRelation(idx) <= 40 Then
                Call AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 4, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 41 Then
                Call AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 4, sRunNo(idx), sRunType(idx))
            End If

        End If

        If iStartPositions = 6 Then

            ' Here only four riders are picked: pre-runs 2 and 6 for place 1, 3 for place 2 and 4
            ' for place 3.
            If iRidersOnRelation(idx) >= 25 And iRidersOnRelation(idx) <= 31 Then
                Call AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 32 Then
                Call AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 3, sRunNo(idx), sRunType(idx))
            End If

        End If

        Call SortTmpArray()
        Call StoreArray2DB(idx)

        Catch ex As Exception
            Dim err As ErrObject = Information.Err
            LogError(err, modname, "CreateFinal2FromMotoRuns")
            MsgBox("Error while creating 2.nd 1/4 final run from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the scheme shifted by two pre-runs. Place 1 comes from pre-runs 3 and 7, and places 3
    ''' and 4 wrap round to pre-runs 1/5 and 2/6.
    ''' </summary>
    Private Sub CreateFinal3FromMotoRuns(idx As Integer)

        Try

        Call CleanTmpArray()

        If iStartPositions = 8 Then

            ' Pre-run 5 gives its winner to this quarter-final, alongside pre-run 3's.
            If iRidersOnRelation(idx) >= 33 And iRidersOnRelation(idx) <= 40 Then
                Call AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 41 Then
                Call AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 4, sRunNo(idx), sRunType(idx))
            End If

        End If

        If iStartPositions = 6 Then

            If iRidersOnRelation(idx) >= 25 And iRidersOnRelation(idx) <= 31 Then
                Call AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 3, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 32 Then
                Call AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 3, sRunNo(idx), sRunType(idx))
            End If

        End If

        Call SortTmpArray()
        Call StoreArray2DB(idx)

        Catch ex As Exception
            Dim err As ErrObject = Information.Err
            LogError(err, modname, "CreateFinal3FromMotoRuns")
            MsgBox("Error while creating 3.rd 1/4 final run from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the scheme shifted by three pre-runs. Place 1 comes from pre-runs 4 and 8, and places 2
    ''' to 4 wrap round to pre-runs 1/5, 2/6 and 3/7.
    ''' </summary>
    Private Sub CreateFinal4FromMotoRuns(idx As Integer)

        Try

        Call CleanTmpArray()

        If iStartPositions = 8 Then

            If iRidersOnRelation(idx) >= 33 And iRidersOnRelation(idx) <= 40 Then
                Call AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 4, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 41 Then
                Call AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 3), 4, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 7), 4, sRunNo(idx), sRunType(idx))
            End If

        End If

        If iStartPositions = 6 Then

            ' Here five riders are picked; together with the other three quarter-finals, that
            ' accounts for all 18 top-three places of pre-runs 1 to 6.
            If iRidersOnRelation(idx) >= 25 And iRidersOnRelation(idx) <= 31 Then
                Call AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 3, sRunNo(idx), sRunType(idx))
            End If

            If iRidersOnRelation(idx) >= 32 Then
                Call AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 8), 1, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 5), 2, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
                Call AddRiderFromMoto(sPreRuns(idx, 6), 3, sRunNo(idx), sRunType(idx))
            End If

        End If

        Call SortTmpArray()
        Call StoreArray2DB(idx)

        Catch ex As Exception
            Dim err As ErrObject = Information.Err
            LogError(err, modname, "CreateFinal4FromMotoRuns")
            MsgBox("Error while creating 4.th 1/4 final run from moto runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateFinal1FromFinalRuns(idx As Integer)

        Try


        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "CreateFinal1FromFinalRuns")
            MsgBox("Error while creating 1.st 1/4 final from 1/8 final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateFinal2FromFinalRuns(idx As Integer)

        Try


        Catch ex As Exception
            Dim Err As ErrObject = Information.Err

            LogError(Err, modname, "CreateFinal2FromFinalRuns")
            MsgBox("Error while creating 2.nd 1/4 final from 1/8 final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateFinal3FromFinalRuns(idx As Integer)

        Try


        Catch ex As Exception
            Dim Err As ErrObject = Information.Err

            LogError(Err, modname, "CreateFinal3FromFinalRuns")
            MsgBox("Error while creating 3.rd 1/4 final from 1/8 final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub CreateFinal4FromFinalRuns(idx As Integer)

        Try


        Catch ex As Exception
            Dim Err As ErrObject = Information.Err

            LogError(Err, modname, "CreateFinal4FromFinalRuns")
            MsgBox("Error while creating 4.th 1/4 final from 1/8 final runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ' ==================================================
    ' SHOW RUNS + ABOUT RIDERS
    ' ==================================================

    Private Sub ShowRuns()
        Dim i As Integer

        Try

            ' msg is the shared text buffer that AddRun appends to, one line per run; it is
            ' cleared so a repeated call starts fresh.
            msg = ""

            ' Each row of table 31 can register up to four runs. Columns 23, 25, 27 and 29 hold
            ' the run numbers of quarter-finals 1 to 4, and the column after each one holds its
            ' rider count. Values that CInt0 turns into 0 or less register nothing.
            With MyXML(31)
                For i = 0 To .limrows
                    If CInt0(.data(i, 23)) > 0 Then Call AddRun(i, 23, "1")
                    If CInt0(.data(i, 25)) > 0 Then Call AddRun(i, 25, "2")
                    If CInt0(.data(i, 27)) > 0 Then Call AddRun(i, 27, "3")
                    If CInt0(.data(i, 29)) > 0 Then Call AddRun(i, 29, "4")
                Next
            End With

            ' Appends the run summary to the preview box.
            rtfPreView.Text = rtfPreView.Text & vbCrLf & msg

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "ShowRuns")
            MsgBox("Error while showing runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub AddRun(arow As Integer, idx As Integer, type As String)

        Try

            With MyXML(31)
                ' Incremented before use, so the first registered run fills slot 0.
                iRun += 1
                Call AddRunNumber()
                sRunNo(iRun) = .data(arow, idx)
                msg = msg & sRunNo(iRun) & ": "
                sRunType(iRun) = type
                msg = msg & sRunType(iRun) & ". 1/4 -Finale  Rel.:"
                sRelation(iRun) = .data(arow, 1)
                msg = msg & sRelation(iRun) & " "
                ' Riders on the relation, from column 42, feeding the thresholds (25, 32, 33, 41)
                ' in the CreateFinalN methods.
                iRidersOnRelation(iRun) = CInt0(.data(arow, 42))
                sClass(iRun) = .data(arow, 2)
                msg = msg & sClass(iRun) & " Riders:"
                ' The result depends on iStartPositions, which is why GetStartPositions runs
                ' before ShowRuns.
                iQualified(iRun) = GetQualifiedRacersFromFinals(iStartPositions)
                ' Reads the column after the run number. For quarter-final 1, idx is 23, so column
                ' 24 is read.
                iRidersOnRun(iRun) = CInt0(.data(arow, idx + 1))
                msg = msg & iRidersOnRun(iRun) & " RfM:"

                ' Each type fixes which of the four quarter-finals the run is, for the printed
                ' heading.
                If sRunType(iRun) = "1" Then iRunNoOff(iRun, 1) = 1 : iRunNoOff(iRun, 2) = 4
                If sRunType(iRun) = "2" Then iRunNoOff(iRun, 1) = 2 : iRunNoOff(iRun, 2) = 4
                If sRunType(iRun) = "3" Then iRunNoOff(iRun, 1) = 3 : iRunNoOff(iRun, 2) = 4
                If sRunType(iRun) = "4" Then iRunNoOff(iRun, 1) = 4 : iRunNoOff(iRun, 2) = 4

                ' Every run registered here is marked as fed from motos. That routes it through
                ' the CreateFinalN dispatch and selects the moto-result column on printouts.
                bResultsFromMotos(iRun) = True

                ' Pre-run numbers sit in the odd columns 7 to 21. Because each positive value
                ' overwrites iPreRuns, filled slots 1, 2, 3 and 5 leave iPreRuns at 5.
                sPreRuns(iRun, 1) = .data(arow, 7)
                If CInt0(sPreRuns(iRun, 1)) > 0 Then iPreRuns(iRun) = 1

                sPreRuns(iRun, 2) = .data(arow, 9)
                If CInt0(sPreRuns(iRun, 2)) > 0 Then iPreRuns(iRun) = 2

                sPreRuns(iRun, 3) = .data(arow, 11)
                If CInt0(sPreRuns(iRun, 3)) > 0 Then iPreRuns(iRun) = 3

                sPreRuns(iRun, 4) = .data(arow, 13)
                If CInt0(sPreRuns(iRun, 4)) > 0 Then iPreRuns(iRun) = 4

                sPreRuns(iRun, 5) = .data(arow, 15)
                If CInt0(sPreRuns(iRun, 5)) > 0 Then iPreRuns(iRun) = 5

                sPreRuns(iRun, 6) = .data(arow, 17)
                If CInt0(sPreRuns(iRun, 6)) > 0 Then iPreRuns(iRun) = 6

                sPreRuns(iRun, 7) = .data(arow, 19)
                If CInt0(sPreRuns(iRun, 7)) > 0 Then iPreRuns(iRun) = 7

                sPreRuns(iRun, 8) = .data(arow, 21)
                If CInt0(sPreRuns(iRun, 8)) > 0 Then iPreRuns(iRun) = 8

                msg = msg & bResultsFromMotos(iRun) & vbCrLf

            End With

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "AddRun")
            MsgBox("Error while adding new runs", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub AddRunNumber()

        iRunNo += 1  ' render new run-number for final run
    End Sub

    ''' <summary>
    ''' AddMsg appends its three parts to msg; AddMsgNL below does the same and ends the line.
    ''' </summary>
    Private Sub AddMsg(t1 As String, t2 As String, t3 As String)
        msg = msg & t1 & t2 & t3
    End Sub

    Private Sub AddMsgNL(t1 As String, t2 As String, t3 As String)
        msg = msg & t1 & t2 & t3 & vbCrLf
    End Sub

    '  ==================================================
    '  print
    '  ==================================================

    Private Sub CreatePrintPages()   ' for BMX
        Dim i, j As Integer
        Dim rt As String
        Dim ioff As Integer
        Dim m1, m2, fline As String
        Dim sOff As String
        Dim k As Integer

        Dim k1, k7 As String
        Dim k4, k5 As Integer

        Try

            ' header info

            pri_mode = 32
            ' Header text comes from the current event row: column 2 for the organisation, columns
            ' 1 and 4 for the date line, and columns 13 and 11 for the officials.
            With MyXML(20)
                pri_organisation = .data(.actrow, 2)
                pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)

                sOff = "Rennleiter/Race Director: "
                sOff = sOff & .data(.actrow, 13) & "  /  Chief Commisaire: "
                sOff = sOff & .data(.actrow, 11)
                pri_officials = sOff

            End With


            pri_csv = pri_organisation & ";" & vbCrLf
            pri_csv = pri_csv & pri_title & ";" & vbCrLf

            ' pri_limit is the page index; each page holds two runs, one in the upper list and one
            ' in the lower.
            pri_limit = 0
            pri_idx = 0
            pri_title = "STARTLISTE 1/4 FINAL LÄUFE - STARTERS LIST 1/4 FINAL RUNS"

            ' pre-definitions

            Dim cnt As Integer = 0

            ioff = 80
            ' Starts at False so that the first toggle makes it True. With runs a, b and c, page 0
            ' gets a upper and b lower, page 1 gets c upper, and pri_limit ends at 1.
            PrintUpperList = False
            m2 = ""
            m1 = ""
            fline = ""

            StartProgressBar(0, iRun)

            For i = 0 To Me.iRun
                SetProgressBar(i)


                rt = sRunNo(i)
                m1 = Strings.Left(sRunType(i), 1)

                ' Slots whose run number is not positive are skipped entirely and do not flip the
                ' page half.
                If CInt0(rt) > 0 Then

                    k4 = iRunNoOff(i, 1)
                    k5 = iRunNoOff(i, 2)
                    ' For example, k4 = 2 and k5 = 4 give "2. von 4 1/4 Final Läufe / 2. von 4 1/4
                    ' Final Runs".
                    m1 = CStr(k4) & ". von " & CStr(k5) & " 1/4 Final Läufe / " & CStr(k4) & ". von " & CStr(k5) & " 1/4 Final Runs"
                    Call toggle(PrintUpperList)
                    k1 = sClass(i)

                    pri_csv = ""
                    fline = "Lauf Nr./Run No.: " & rt & "    " & k1

                    If PrintUpperList Then
                        pri_class(pri_limit) = fline
                        pri_runinfo(pri_limit) = m1
                        pri_qualified(pri_limit) = CStr(iQualified(i)) & " Fahrer qualifizieren sich fürs 1/2 Finale / " & CStr(iQualified(i)) & " riders qualified for 1/2 final runs"
                    Else
                        pri_class1(pri_limit) = fline
                        pri_runinfo1(pri_limit) = m1
                        pri_qualified1(pri_limit) = CStr(iQualified(i)) & " Fahrer qualifizieren sich fürs 1/2 Finale / " & CStr(iQualified(i)) & " riders qualified for 1/2 final runs"
                    End If

                    m2 = ""

                    With MyXML(32)

                        j = 0
                        ' column header
                        addPrintNL(m2, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)
                        j += 1

                        ' For positions 1 to 8, takes the first rider of table 32 whose column 32
                        ' is this run and whose column 33 is the position. This prints the riders
                        ' in start order, one line per filled position.
                        For c1 = 1 To 8
                            For j1 = 0 To .limrows
                                m1 = ""

                                ' field entry created in runresults

                                If sRunNo(i) = .data(j1, 32) And c1 = CInt0(.data(j1, 33)) Then

                                    addPrint(m1, .data(j1, 3), 3)
                                    addPrint(m1, .data(j1, 1) & " " & .data(j1, 2), 21)
                                    k7 = .data(j1, 8) & "-"
                                    k7 = k7 & .data(j1, 14)
                                    k7 = k7 & getStepUp(.data(j1, 12))
                                    addPrint(m1, k7, 10)
                                    addPrint(m1, .data(j1, 6), 3)
                                    addPrint(m1, .data(j1, 7), 28)
                                    ' Moto runs show columns 21, 22 and 23 separated by commas,
                                    ' column 24 in parentheses and column 25 after "#". For
                                    ' example, "3,1,2 (6) #2".
                                    If bResultsFromMotos(i) Then
                                        k7 = .data(j1, 21) & "," & .data(j1, 22) & "," & .data(j1, 23) & " (" & .data(j1, 24) & ") #" & .data(j1, 25)
                                    Else
                                        k7 = .data(j1, 34)
                                    End If

                                    addPrintNL(m1, k7, 12)
                                    addPrintNL(m1, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)
                                    j += 1

                                    ' A rider whose column 24 is 100 or more prints as a blank
                                    ' line instead of the entry, but still counts towards j.
                                    If CInt0(.data(j1, 24)) < 100 Then
                                        m2 = m2 & m1
                                    Else
                                        m2 = m2 & " " & vbCrLf
                                    End If
                                    Exit For
                                End If
                            Next
                        Next

                        ' fill up table
                        If j <= 8 Then
                            ' j starts at 1 after the header and rises by one per rider, so 9-j
                            ' blank rows pad the table to eight. For example, five riders leave j
                            ' at 6 and add three rows, and no riders add eight.
                            For k = j To 8

                                addPrintNL(m2, "  ", 4)
                                addPrintNL(m2, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88)

                                j += 1

                            Next
                        End If

                        ' Appends to rtfRuns on every build, so printing twice shows the lists
                        ' twice.
                        rtfRuns.Text = rtfRuns.Text & vbCrLf & "********************************" & vbCrLf & m2

                        ' The upper run goes to pri_data; the lower run goes to pri_data1 and then
                        ' moves on to the next page.
                        If PrintUpperList Then
                            pri_data(pri_limit) = m2
                            m2 = ""
                        Else
                            pri_data1(pri_limit) = m2
                            m2 = ""
                            pri_limit = pri_limit + 1
                        End If

                    End With

                End If

                SetProgressBar(i)
            Next

            StopProgressBar()

        Catch ex As Exception
            Dim Err As ErrObject = Information.Err
            LogError(Err, modname, "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub toggle(ByRef b As Boolean)
        ' Flips the caller's variable through ByRef.
        If b = True Then b = False Else b = True
    End Sub

    ' alternative = true  wenn nur 6 Positionen in 1/4 Finale

    ' ==================================================
    ' tools
    ' ==================================================

    Function GetClass1(idx As Integer) As String

        ' Joins column 3 with columns 4 to 6, separated by ", ", adding only values longer than
        ' one character. For example, "A", "BC" and "D" give "A, BC".
        With MyXML(31)
            GetClass1 = .data(idx, 3)
            If Len(.data(idx, 4)) > 1 Then GetClass1 = GetClass1 & ", " & .data(idx, 4)
            If Len(.data(idx, 5)) > 1 Then GetClass1 = GetClass1 & ", " & .data(idx, 5)
            If Len(.data(idx, 6)) > 1 Then GetClass1 = GetClass1 & ", " & .data(idx, 6)
        End With

    End Function

    Private Sub ShowDebug()
        Dim i, j As Integer
        Dim m1 As String

        m1 = ""
        ' Writes rows 1 to 16, columns 0 to 5, of the field ia into rtfRuns, one row per line.
        For i = 1 To 16
            For j = 0 To 5
                m1 = m1 & ia(i, j) & "; "
            Next
            m1 = m1 & vbCrLf
        Next
        m1 = m1 & "--------------------------------" & vbCrLf
        rtfRuns.Text = rtfRuns.Text & m1

    End Sub


    Private Sub StartProgressBar(mi As Integer, ma As Integer)

        ' Errors, for example a value outside the bar's range, are ignored.
        On Error Resume Next

        prgBar.Visible = True
        prgBar.Minimum = mi
        prgBar.Maximum = ma
        prgBar.Visible = True
        prgBarText.Visible = True
        prgBar.Value = 0

    End Sub


    Private Sub StopProgressBar()

        On Error Resume Next
        prgBar.Visible = False
        prgBarText.Visible = False
        prgBar.Value = 0

    End Sub

    Private Sub SetProgressBar(v As Integer)
        On Error Resume Next

        Dim ret As Integer

        prgBar.Value = v
        ' The division yields a Double that is converted to a whole percent, so v = 1 with Maximum
        ' = 3 gives 33. When Maximum is 0 (a single run slot), the result is not finite and its
        ' conversion fails; On Error Resume Next skips that assignment, so ret stays 0.
        ret = v / prgBar.Maximum * 100
        prgBarText.Text = "Please wait - " & CStr(ret) & "% of calculation is done !"
        ' Forces a repaint so the bar moves during the synchronous loop in CreatePrintPages.
        Me.Update()

    End Sub

    Private Sub CleanArray()
        Dim i, j As Integer

        ' Rows 0 to 16 get -1 in column 0 and 0 in columns 1 to 10.
        For i = 0 To 16
            ia(i, 0) = -1
            For j = 1 To 10
                ia(i, j) = 0
            Next
        Next

    End Sub


End Class
