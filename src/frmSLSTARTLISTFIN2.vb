''' <summary>
''' Builds the start lists for the 1/2 final runs, assigns riders to each run and prepares them for
''' printing. On load it reads the tables and takes 6 or 8 start positions from the current row of
''' MyXML(20). ShowRuns and AddRun then record every run found in MyXML(31) in parallel arrays
''' indexed by iRun. FindRiders4Run picks each run's riders, either from moto results or from
''' earlier final runs, and writes run number and start place into columns 36 and 37 of MyXML(32).
''' CreatePrintPages reads those two columns back to fill the shared pri_ print buffers, which
''' PrintList sends to the printer.
''' </summary>
Public Class frmSLSTARTLISTFIN2
  Private dbindex As Integer = 32
  Private formname As String = "frmSLSTARTLISTFIN2"
  Private formtitle As String = "Startlisten 1/2 Finale"
  Private dbtitle As String = "race.xml"
  Private modname As String = formname
  Private msg As String = ""
  Private dbg As String = ""
  ''' <summary>
  ''' Counter that AddRunNumber raises by one for every run AddRun records.
  ''' </summary>
  Private iRunNo = 200
  ''' <summary>
  ''' Index of the last recorded run. -1 means none, so every "For ... 0 To iRun" loop is skipped
  ''' until ShowRuns has found a run.
  ''' </summary>
  Private iRun As Integer = -1
  ''' <summary>
  ''' Parallel per-run arrays, all indexed by iRun (0 to 100). A 102nd run raises an index
  ''' exception, which AddRun's handler catches.
  ''' </summary>
  Private sRunNo(100) As String
  Private sRunType(100) As String
  ''' <summary>
  ''' Columns 1 and 2 hold the "n. of m" numbers printed in each run's heading.
  ''' </summary>
  Private iRunNoOff(100, 2) As Integer
  Private sRelation(100) As String
  Private iRidersOnRelation(100) As Integer
  Private iRidersOnRun(100) As Integer
  Private sClass(100) As String
  Private bResultsFromMotos(100) As Boolean
  ''' <summary>
  ''' Pre-run numbers per run in slots 1 to 8; slot 0 is never filled.
  ''' </summary>
  Private sPreRuns(100, 8) As String
  Private iPreRuns(100) As Integer
  Private iQualified(100) As Integer
  Private iRider As Integer
  ''' <summary>
  ''' Scratch list for the run being built: rows 1 to 8, column 0 the MyXML(32) row, columns 1 to 5
  ''' the sort keys copied by AddRiderFromMoto.
  ''' </summary>
  Private aRider(8, 5) As Integer
  Private ia(16, 10) As Integer
  ''' <summary>
  ''' Flipped once per printed run, so runs alternate between the upper and lower half of a print
  ''' page.
  ''' </summary>
  Private PrintUpperList As Boolean
  Private iStartPositions As Integer
  ''' <summary>
  ''' Running start place handed out by AddRiderFromFinals, in call order.
  ''' </summary>
  Private iStartPlace As Integer

  Private Sub frmSLSTARTLISTFIN2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    SetMaxScreen(Me)
    InitLanguage()
    CreateDBFilenames()
    ReadXML(31)
    ReadXML(32)
    ReadXML(3)
    ' Must run before ShowRuns, because AddRun passes iStartPositions on when computing the
    ' qualified count.
    GetStartPositions()
    ShowRuns()
    ' Depends on the run arrays that ShowRuns has just filled.
    FindRiders4Run()
    ' Saves the run numbers and start places written into MyXML(32), including those from the
    ' final-run paths, which do not save themselves.
    WriteXML(32)
  End Sub
  Private Sub InitLanguage()

    Me.Text = ShowTitle(lang("Startlisten 1/2 Finale", "Startlists 1/2 Final Runs"))
    lblTitle.Text = lang("1/2 FINAL STARTLISTEN", "1/2 FINAL STARTLISTS")
    langctl(btnPrint)
    langctl(btnExit)
    langctl(btnRegisterResultsF2)
    langctl(rbtHoch)
    langctl(rbtQuer)
    langctl(chkAlign)
  End Sub
  Private Sub frmSLSTARTLISTFIN2_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    With rtfRuns
      ' Stretches the lists to the form's edges with a 100 pixel margin.
      .Height = Me.Height - .Top - 100
    End With
    With rtfPreView
      .Width = Me.Width - .Left - 100
      .Height = Me.Height - .Top - 100
    End With
  End Sub
  Private Sub GetStartPositions()
    With MyXML(20)
      ' Only "B" in column 5 (any case, through UCase) gives 6 positions; any other value, empty
      ' included, gives 8.
      If UCase(.data(.actrow, 5)) = "B" Then
        iStartPositions = 6
      Else
        iStartPositions = 8
      End If
    End With
  End Sub
#Region " Exit Form "
  Private Sub btnRegisterResultsF2_Click(sender As Object, e As EventArgs) Handles btnRegisterResultsF2.Click
    ' Opens the results form before closing this one, so control passes straight to result entry.
    frmRESULTSFIN2.Show()
    Me.Close()
  End Sub
  Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
    ExitForm()
  End Sub
  Private Sub ExitForm()
    Dim answer As Integer
    Dim ptext As String = ""
    Dim ptitle As String = ""
    langexit_p(ptext, lang("die 1/2 Fianl Startlisten", "the 1/2 final startlists"))
    langexit_t(ptitle, lang("1/2 Final Startlisten", "1/2 Final Startlists"))
    ' The form closes only on Yes; No leaves it open unchanged.
    answer = MsgBox(ptext, MsgBoxStyle.Question + MsgBoxStyle.YesNo, ptitle)
    If answer = vbYes Then
      Me.Close()
    End If
  End Sub
#End Region
  Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
    PrintList()
  End Sub
  ''' <summary>
  ''' A failing step here is logged and reported to the user. The print buffers are
  ''' cleared and rebuilt on each call.
  ''' </summary>
  Private Sub PrintList()
    Try
    ' The buffers are emptied first, so a second print does not repeat earlier pages.
    ClearPrintBuffer()
    CreatePrintPages()

    Dim LVP As clsListviewPrint
    Dim Titel As String = "Hier kommt die Überschrift" & vbNewLine & "_______"
    Dim header As String = Nothing

    ' The printer class gets ListView1 with a fixed title; layout choices are applied after the
    ' dialog.
    LVP = New clsListviewPrint(ListView1, Titel)
    Using testform As New frmPRINTSTART
      testform.FormularName = "Drucken Listview"
      testform.PrinterName = header
      testform.Copies = 1
      testform.ShowDialog()
      ' Cancelling in the dialog leaves before printing; Using still disposes the dialog.
      If testform.Cancel Then Exit Sub
      Application.DoEvents()
      LVP.Copies = testform.Copies
      LVP.Preview = testform.Preview
      LVP.PrinterName = testform.PrinterName
      ' Orientation comes from the landscape radio button, centring from the align check box.
      LVP.Landscape = rbtQuer.Checked
      LVP.ListviewAlignCenter = chkAlign.Checked
      LVP.Print(Nothing)
    End Using
    Application.DoEvents()
    Catch ex As Exception
      LogError(Err, modname, "PrintList")
      MsgBox("Error while printing", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  Private Sub FindRiders4Run()
    Dim i As Integer
    Try
      ' Each recorded run is routed by two things: the source of its pre-run results and its run
      ' type. A type other than "1" or "2" gets no riders. The Try encloses the whole loop, so one
      ' failure skips all remaining runs.
      For i = 0 To iRun
        If bResultsFromMotos(i) Then
          'Positions from moto results
          If sRunType(i) = "1" Then CreateFinal1FromMotoRuns(i)
          If sRunType(i) = "2" Then CreateFinal2FromMotoRuns(i)
        Else
          'Positions from final runs
          If sRunType(i) = "1" Then CreateFinal1FromFinalRuns(i)
          If sRunType(i) = "2" Then CreateFinal2FromFinalRuns(i)
        End If
      Next
    Catch ex As Exception
      LogError(Err, modname, "FindRiders4Run")
      MsgBox("Error while searching for riders", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Finds the first MyXML(32) row whose column 18 equals the pre-run number and whose column 25
  ''' equals the wanted place, skipping rows outInMotos rejects. It stamps that row with the run
  ''' number and place, then appends it to aRider with columns 24, 23, 22, 21 and 18 as sort keys.
  ''' If no row matches, nothing is added and iRider stays unchanged.
  ''' </summary>
  Private Sub AddRiderFromMoto(ByVal prerunno As String, ByVal place As Integer, runno As String, type As String)
    Dim row As Integer
    Try
      With MyXML(32)
        For row = 0 To .limrows
          If .data(row, 18) = prerunno And CInt0(.data(row, 25)) = place And Not outInMotos(row) Then
            'found searched rider
            .data(row, 36) = runno
            ' This place is provisional: StoreArray2DB later overwrites column 37 with the sorted
            ' position.
            .data(row, 37) = place
            ' aRider holds only rows 1 to 8, so at most eight calls may succeed between two
            ' CleanTmpArray calls.
            iRider = iRider + 1
            aRider(iRider, 0) = row
            aRider(iRider, 1) = CInt0(.data(row, 24))
            aRider(iRider, 2) = CInt0(.data(row, 23))
            aRider(iRider, 3) = CInt0(.data(row, 22))
            aRider(iRider, 4) = CInt0(.data(row, 21))
            aRider(iRider, 5) = CInt0(.data(row, 18))
            Exit Sub
          End If
        Next
      End With
    Catch ex As Exception
      LogError(Err, modname, "AddRiderFromMoto")
      MsgBox("Error while adding rider from moto run", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Finds the rider with a given place (column 34) in a given earlier final run (column 32),
  ''' skipping rows outInFin4 rejects. The start place is simply the next value of iStartPlace, so
  ''' start order equals call order and nothing is sorted. If a place finds no row, the counter does
  ''' not advance and later riders move up: with the second call missing, the third rider gets place
  ''' 2.
  ''' </summary>
  Private Sub AddRiderFromFinals(ByVal prerunno As String, ByVal place As Integer, runno As String, type As String)
    Dim row As Integer
    Try
      With MyXML(32)
        For row = 0 To .limrows
          If .data(row, 32) = prerunno And CInt0(.data(row, 34)) = place And Not outInFin4(row) Then
            'found searched rider
            .data(row, 36) = runno
            iStartPlace = iStartPlace + 1
            .data(row, 37) = iStartPlace
            Exit Sub
          End If
        Next
      End With
    Catch ex As Exception
      LogError(Err, modname, "AddRiderFromMoto")
      MsgBox("Error while adding rider from moto run", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub

  Private Sub CleanTmpArray()
    Dim i As Integer
    Dim j As Integer
    ' Row 0 of aRider is never used, so only rows 1 to 8 are reset.
    For i = 1 To 8
      For j = 0 To 5
        aRider(i, j) = 0
      Next
    Next
    iRider = 0
  End Sub
  ''' <summary>
  ''' aRider must already be sorted: position i in the list becomes start place i for run idx. Each
  ''' rider's column 1 value is also appended to the preview.
  ''' </summary>
  Private Sub StoreArray2DB(idx As Integer)
    Dim i As Integer
    Dim row As Integer
    With MyXML(32)
      For i = 1 To iRider
        row = aRider(i, 0) 'database row
        .data(row, 36) = sRunNo(idx) 'Runno
        .data(row, 37) = i 'Startplace
        rtfPreView.Text = rtfPreView.Text & vbNewLine & .data(row, 1)
      Next
    End With
  End Sub
  ''' <summary>
  ''' Five bubble-sort passes, one key each. Every later pass swaps neighbours only when all earlier
  ''' keys are equal, so the order already set is kept and the result ascends by column 1, then 2,
  ''' 3, 4, 5. Example: (5,2) and (5,1) are left alone by the first pass and swapped by the second.
  ''' iRider sweeps of iRider-1 comparisons are enough for up to eight riders.
  ''' </summary>
  Private Sub SortTmpArray()
    Dim i As Integer
    Dim j As Integer
    'sort by Ridersum
    For i = 1 To iRider
      For j = 1 To iRider - 1
        If aRider(j, 1) > aRider(j + 1, 1) Then
          ChangeArray(j)
        End If
      Next
    Next
    'sort by LevelNo:
    For i = 1 To iRider
      For j = 1 To iRider - 1
        If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) > aRider(j + 1, 2) Then
          ChangeArray(j)
        End If
      Next
    Next
    'sort by Riderno (from column 2 the Riderno)
    For i = 1 To iRider
      For j = 1 To iRider - 1
        If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) > aRider(j + 1, 3) Then
          ChangeArray(j)
        End If
      Next
    Next
    'sort by Raceno (from column 2 the Raceno)
    For i = 1 To iRider
      For j = 1 To iRider - 1
        If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) = aRider(j + 1, 3) And aRider(j, 4) > aRider(j + 1, 4) Then
          ChangeArray(j)
        End If
      Next
    Next
    'sort by prerunno (from column 5 the prerunno)
    For i = 1 To iRider
      For j = 1 To iRider - 1
        If aRider(j, 1) = aRider(j + 1, 1) And aRider(j, 2) = aRider(j + 1, 2) And aRider(j, 3) = aRider(j + 1, 3) And aRider(j, 4) = aRider(j + 1, 4) And aRider(j, 5) > aRider(j + 1, 5) Then
          ChangeArray(j)
        End If
      Next
    Next
  End Sub
  ''' <summary>
  ''' Swaps all six columns of rows idx and idx+1; the sort passes rely on this to keep a rider's
  ''' keys and database row together.
  ''' </summary>
  Private Sub ChangeArray(idx As Integer)
    Dim tmpArray(5) As Integer
    Dim i As Integer
    For i = 0 To 5 Step 1
      tmpArray(i) = aRider(idx, i)
      aRider(idx, i) = aRider(idx + 1, i)
      aRider(idx + 1, i) = tmpArray(i)
    Next
  End Sub
  ''' <summary>
  ''' Picks (pre-run, place) pairs that depend on the start-position count and the relation's rider
  ''' total. The pairs are complementary to CreateFinal2FromMotoRuns, so the two semis split each
  ''' pre-run's qualifiers between them. Totals outside the listed ranges, such as 16 riders with 8
  ''' positions, add no one, and the run stays empty.
  ''' </summary>
  Private Sub CreateFinal1FromMotoRuns(ByVal idx As Integer) 'Final rounds need dynamic positions from step 8-8, step 6-6
    Try
      CleanTmpArray()
      'Step 8 // 8 pos.
      If iStartPositions = 8 Then
        ' Example with 18 riders: 1st and 3rd of pre-run 1, 2nd and 4th of pre-run 2, 2nd and 3rd
        ' of pre-run 3. That gives six riders; the other semi takes the other six.
        If iRidersOnRelation(idx) >= 17 And iRidersOnRelation(idx) <= 19 Then
          AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
        End If
        If iRidersOnRelation(idx) >= 20 Then
          AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 4, sRunNo(idx), sRunType(idx))
        End If
      End If
      'step 6
      If iStartPositions = 6 Then
        ' Three pre-runs give nine qualifiers: five here and four in the second semi.
        If iRidersOnRelation(idx) >= 13 And iRidersOnRelation(idx) <= 15 Then
          AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
        End If

        If iRidersOnRelation(idx) >= 16 Then
          AddRiderFromMoto(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
        End If
      End If
      ' Call order does not matter here; the sort fixes the start order before it is stored and
      ' saved.
      SortTmpArray()
      StoreArray2DB(idx)
      WriteXML(32)
    Catch ex As Exception
      LogError(Err, modname, "CreateFinal1FromMotoRuns")
      MsgBox("Error while creating 1.st 1/2 final run from moto runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  Private Sub CreateFinal2FromMotoRuns(ByVal idx As Integer)
    Try
      CleanTmpArray()
      'Step 8 // 8 pos.
      If iStartPositions = 8 Then
        If iRidersOnRelation(idx) >= 17 And iRidersOnRelation(idx) <= 19 Then
          ' Mirror of the first semi: with 17 to 19 riders it takes 1st and 3rd of pre-run 2, 1st
          ' and 4th of pre-run 3, 2nd and 4th of pre-run 1.
          AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 4, sRunNo(idx), sRunType(idx))
        End If
        If iRidersOnRelation(idx) >= 20 Then
          AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 4, sRunNo(idx), sRunType(idx))
        End If
      End If
      'step 6
      If iStartPositions = 6 Then
        ' Only four riders here: the places of pre-runs 1 to 3 that the first semi did not take.
        If iRidersOnRelation(idx) >= 13 And iRidersOnRelation(idx) <= 15 Then
          AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
        End If
        If iRidersOnRelation(idx) >= 16 Then
          AddRiderFromMoto(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromMoto(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
        End If
      End If
      SortTmpArray()
      StoreArray2DB(idx)
      WriteXML(32)
    Catch ex As Exception
      LogError(Err, modname, "CreateFinal2FromMotoRuns")
      MsgBox("Error while creating 2.nd final run from moto runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Used when the pre-runs were earlier final runs. Only totals of at least 33 (8 positions) or 25
  ''' (6 positions) assign anyone. Riders are written straight into MyXML(32) in call order, with no
  ''' sort and no save here. Places 1 and 3 of pre-runs 1 and 4 and places 2 and 4 of pre-runs 2 and
  ''' 3 make up this semi.
  ''' </summary>
  Private Sub CreateFinal1FromFinalRuns(ByVal idx As Integer) 'Final rounds need dynamic positions from step 8-8, step 6-6
    Try
      CleanTmpArray()
      iStartPlace = 0 'start at zero because of final results must keep running
      'Step 8 // 8 pos.
      If iStartPositions = 8 Then
        If iRidersOnRelation(idx) >= 33 Then
          AddRiderFromFinals(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 2), 4, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 4, sRunNo(idx), sRunType(idx))
        End If
      End If
      'step 6
      If iStartPositions = 6 Then
        If iRidersOnRelation(idx) >= 25 Then
          AddRiderFromFinals(sPreRuns(idx, 1), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 2), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
        End If
      End If
    Catch ex As Exception
      LogError(Err, modname, "CreateFinal1FromFinalRuns")
      MsgBox("Error while creating 1.st 1/2 final from 1/4 final runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Complement of CreateFinal1FromFinalRuns: places 1 and 3 of pre-runs 2 and 3, and places 2 and
  ''' 4 of pre-runs 1 and 4 (only up to place 3 with 6 positions).
  ''' </summary>
  Private Sub CreateFinal2FromFinalRuns(ByVal idx As Integer) 'Final rounds need dynamic positions from step 8-8, step 6-6
    Try
      CleanTmpArray()
      iStartPlace = 0 'start at zero because of final results must keep running
      'Step 8 // 8 pos.
      If iStartPositions = 8 Then
        If iRidersOnRelation(idx) >= 33 Then
          AddRiderFromFinals(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 2), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 1), 4, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 4, sRunNo(idx), sRunType(idx))
        End If
      End If
      'step 6
      If iStartPositions = 6 Then
        If iRidersOnRelation(idx) >= 25 Then
          AddRiderFromFinals(sPreRuns(idx, 2), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 3), 1, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 1), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 2, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 1), 3, sRunNo(idx), sRunType(idx))
          AddRiderFromFinals(sPreRuns(idx, 4), 3, sRunNo(idx), sRunType(idx))
        End If
      End If
    Catch ex As Exception
      LogError(Err, modname, "CreateFinal2FromFinalRuns")
      MsgBox("Error while creating 2.nd 1/2 final run from 1/4 final runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  Private Sub ShowRuns()
    Dim row As Integer
    Try
      ' The summary text is rebuilt from scratch on every call and appended to the preview at the
      ' end.
      msg = ""
      With MyXML(31) 'LF-Table
        'Lauf 1
        For row = 0 To .limrows
          ' One row can yield two runs: a nonzero run number in column 31 gives a first semi, one
          ' in column 33 a second semi.
          If CInt0(.data(row, 31)) > 0 Then AddRun(row, 31, "1")
          If CInt0(.data(row, 33)) > 0 Then AddRun(row, 33, "2")
        Next
      End With
      rtfPreView.Text = rtfPreView.Text & vbNewLine & msg
    Catch ex As Exception
      LogError(Err, modname, "ShowRuns")
      MsgBox("Error while showing runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' idx is the column that holds the run number (31 or 33); the rider count for the run sits in
  ''' the column right after it.
  ''' </summary>
  Private Sub AddRun(ByVal arow As Integer, ByVal idx As Integer, type As String) 'tno=1, 2
    Try
      With MyXML(31) 'LF-Table
        ' Incremented before use, so the first run lands at index 0.
        iRun = iRun + 1
        AddRunNumber()
        sRunNo(iRun) = .data(arow, idx)
        AddMsg("", sRunNo(iRun), ": ")
        sRunType(iRun) = type
        ' AddMsg takes Strings, so numbers and Booleans passed to it are converted to text
        ' ("True"/"False").
        AddMsg("", sRunType(iRun), ". 1/2 -Finale  Rel.:")
        sRelation(iRun) = .data(arow, 1)
        AddMsg("", sRelation(iRun), " ")
        iRidersOnRelation(iRun) = CInt0(.data(arow, 42))
        AddMsg("Rider sum.: ", iRidersOnRelation(iRun), " ")
        sClass(iRun) = .data(arow, 2)
        AddMsg("", sClass(iRun), " Riders:")
        iRidersOnRun(iRun) = CInt0(.data(arow, (idx + 1)))
        AddMsg("", iRidersOnRun(iRun), " RfM:")
        'Qualified riders
        iQualified(iRun) = GetQualifiedRacersFromFinals(iStartPositions)

        ' Sets the printed heading to "1. of 2" for type "1" and "2. of 2" for type "2".
        If sRunType(iRun) = "1" Then
          iRunNoOff(iRun, 1) = 1
          iRunNoOff(iRun, 2) = 2
        End If
        If sRunType(iRun) = "2" Then
          iRunNoOff(iRun, 1) = 2
          iRunNoOff(iRun, 2) = 2
        End If
        'check if resuts from moto runs or final runs
        If CInt0(.data(arow, 23)) > 0 Then
          bResultsFromMotos(iRun) = False
          sPreRuns(iRun, 1) = .data(arow, 23)
          sPreRuns(iRun, 2) = .data(arow, 25)
          sPreRuns(iRun, 3) = .data(arow, 27)
          sPreRuns(iRun, 4) = .data(arow, 29)
          iPreRuns(iRun) = 4
        Else
          bResultsFromMotos(iRun) = True
          ' Moto pre-runs come from columns 7 to 21, step 2. iPreRuns ends at the highest slot
          ' with a nonzero number, so a gap does not lower it. Example: slots 1 to 3 filled and
          ' slots 4 to 8 zero gives 3.
          sPreRuns(iRun, 1) = .data(arow, 7) : If CInt0(sPreRuns(iRun, 1)) > 0 Then iPreRuns(iRun) = 1
          sPreRuns(iRun, 2) = .data(arow, 9) : If CInt0(sPreRuns(iRun, 2)) > 0 Then iPreRuns(iRun) = 2
          sPreRuns(iRun, 3) = .data(arow, 11) : If CInt0(sPreRuns(iRun, 3)) > 0 Then iPreRuns(iRun) = 3
          sPreRuns(iRun, 4) = .data(arow, 13) : If CInt0(sPreRuns(iRun, 4)) > 0 Then iPreRuns(iRun) = 4
          sPreRuns(iRun, 5) = .data(arow, 15) : If CInt0(sPreRuns(iRun, 5)) > 0 Then iPreRuns(iRun) = 5
          sPreRuns(iRun, 6) = .data(arow, 17) : If CInt0(sPreRuns(iRun, 6)) > 0 Then iPreRuns(iRun) = 6
          sPreRuns(iRun, 7) = .data(arow, 19) : If CInt0(sPreRuns(iRun, 7)) > 0 Then iPreRuns(iRun) = 7
          sPreRuns(iRun, 8) = .data(arow, 21) : If CInt0(sPreRuns(iRun, 8)) > 0 Then iPreRuns(iRun) = 8
        End If
        AddMsg("", bResultsFromMotos(iRun), vbNewLine)

      End With
    Catch ex As Exception
      LogError(Err, modname, "AddRun")
      MsgBox("Error while adding new runs", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  Private Sub AddRunNumber()
    iRunNo = iRunNo + 1

  End Sub
  Private Sub AddMsg(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
    msg = msg & t1 & t2 & t3
  End Sub
  Private Sub AddMsgNL(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
    msg = msg & t1 & t2 & t3 & vbNewLine
  End Sub
  Private Sub CreatePrintPages()
    Dim j, k As Integer
    Dim prta1 As String
    Dim pagebreak As Integer
    Dim prta1h1 As String, prta1h2 As String, prta1h3 As String
    Dim posno1 As Integer, posno2 As Integer
    Dim prta2, prta3, prta4, pzus As String
    Dim row As Integer

    Try
      ' Fills the shared pri_ buffers: page header, then for each run the heading texts and an
      ' eight-slot rider block.
      pri_mode = 32
      'pri_officials
      With MyXML(20)
        pri_organisation = .data(.actrow, 2)
        ' Date and location are joined with five spaces; officials come from columns 13 and 11 of
        ' the same row.
        pri_event_date = .data(.actrow, 1) & "     " & .data(.actrow, 4)
        pzus = "Rennleiter/Race Director: "
        pzus = pzus & .data(.actrow, 13) & "  /  Chief Commisaire: "
        pzus = pzus & .data(.actrow, 11)
        pri_officials = pzus
      End With
      pri_csv = pri_organisation & ";" & vbNewLine
      pri_csv = pri_csv & pri_title & ";" & vbNewLine
      pri_limit = 0 : pri_idx = 0

      pri_title = "STARTLISTE 1/2 FINAL LÄUFE - STARTERS LIST 1/2 FINAL RUNS"

      prta3 = "" : prta4 = "" : prta2 = ""
      posno2 = 0
      pagebreak = 80 'pagelength in rows
      PrintUpperList = False
      '****************************************************************************************************************************************
      Dim runid As String, runidn As Integer, posidn As Integer
      ' Progress runs from 0 to iRun, the same range as the run loop.
      StartProgressBar(0, iRun)
      For row = 0 To iRun
        SetProgressBar(row)
        runid = sRunNo(row)
        prta3 = Strings.Left(sRunType(row), 1)
        ' Runs whose number is zero or not numeric produce no page entry.
        If CInt0(runid) > 0 Then
          runidn = iRunNoOff(row, 1)
          posidn = iRunNoOff(row, 2)
          prta2 = runidn & ". von " & posidn & " 1/2 - Final Läufe  /  " & runidn & ". of " & posidn & " 1/2 - Final Runs"
          ' The first run goes to the upper half. pri_limit advances only after a lower half, so
          ' runs 0 and 1 share index 0 and run 2 starts index 1.
          toggle(PrintUpperList)

          prta4 = sClass(row)
          pri_csv = ""
          '--- Line '1' 
          prta1 = "Lauf Nr./Run No.: " & runid & "    " & prta4
          If PrintUpperList Then
            pri_class(pri_limit) = prta1 : pri_runinfo(pri_limit) = prta2 : pri_qualified(pri_limit) = iQualified(row) & " Fahrer qualifizieren sich fürs Finale / " & iQualified(row) & " riders qualified for final runs"
          Else
            pri_class1(pri_limit) = prta1 : pri_runinfo1(pri_limit) = prta2 : pri_qualified1(pri_limit) = iQualified(row) & " Fahrer qualifizieren sich fürs Finale / " & iQualified(row) & " riders qualified for final runs"
          End If

          prta1 = ""
          With MyXML(32) 'Riders-Table
            k = 0
            addPrintNL(prta1, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88) : k = k + 1
            ' For each start place from 1 to 8, the loop scans all riders and takes the first one
            ' stamped with this run and place, then leaves the inner loop.
            For posno1 = 1 To 8
              For posno2 = 0 To .limrows
                If runid = .data(posno2, 36) And posno1 = CInt0(.data(posno2, 37)) Then
                  '--- Line '1' 
                  prta1h1 = ""
                  addPrint(prta1h1, .data(posno2, 3), 3) 'Startnummer
                  addPrint(prta1h1, .data(posno2, 1) & " " & .data(posno2, 2), 21) 'Fahrername
                  prta1h2 = .data(posno2, 8) & "-" : prta1h2 = prta1h2 & .data(posno2, 14) : prta1h2 = prta1h2 & getStepUp(.data(posno2, 12)) : addPrint(prta1h1, prta1h2, 10) 'PP-Category + Fahrerkategorie
                  addPrint(prta1h1, .data(posno2, 6), 3) 'Club, Nation
                  addPrint(prta1h1, .data(posno2, 7), 28) 'Club, Nation
                  If bResultsFromMotos(row) Then
                    ' Moto-based runs show the four key columns and the moto place; final-based
                    ' runs show only the earlier final's place.
                    prta1h3 = .data(posno2, 21) & "," & .data(posno2, 22) & "," & .data(posno2, 23) & " (" & .data(posno2, 24) & ") #" & .data(posno2, 25)
                  Else
                    prta1h3 = .data(posno2, 34) 'Sum order and place
                  End If
                  addPrintNL(prta1h1, prta1h3, 12) 'Ridersum + Levelnumber: 11 Start Value: 1
                  addPrintNL(prta1h1, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88) : k = k + 1
                  ' A rider with a column 24 value of 100 or more, or marked DSQ or DNS, keeps his
                  ' slot but prints as a blank line.
                  If CInt0((.data(posno2, 24))) < 100 And .data(posno2, 35) <> "DSQ" And .data(posno2, 35) <> "DNS" Then
                    prta1 = prta1 & prta1h1
                  Else
                    prta1 = prta1 & " " & vbNewLine
                  End If
                  Exit For
                End If
              Next
            Next
            ' k counts the separator lines written so far. Padding brings every run to eight
            ' slots: with six riders found, k is 7 and two empty slots are added.
            If k < 9 Then
              For j = k To 8
                addPrintNL(prta1, "  ", 4)
                addPrintNL(prta1, LeftString("----------------------------------------------------------------------------------------------------------------------------------------------------------------", 88), 88) : k = k + 1
              Next
            End If
          End With
          rtfRuns.Text = rtfRuns.Text & vbNewLine & "********************************" & vbNewLine & prta1
          If PrintUpperList Then
            pri_data(pri_limit) = prta1 : prta1 = ""
          Else
            ' A lower half completes the page entry, so the index moves on only here.
            pri_data1(pri_limit) = prta1 : prta1 = "" : pri_limit = pri_limit + 1
          End If
        End If
        SetProgressBar(row)
      Next
      StopProgressBar()
    Catch ex As Exception
      LogError(Err, modname, "CreatePrintPages")
      MsgBox("Error while creating print pages", vbOKOnly + vbExclamation, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Flips the referenced flag in place; CreatePrintPages uses it to alternate the list halves.
  ''' </summary>
  Private Sub toggle(ByRef b As Boolean)
    If b Then
      b = False
    Else
      b = True
    End If
  End Sub
  ''' <summary>
  ''' Joins column 3 of the given MyXML(31) row with columns 4 to 6, adding a column only when its
  ''' value is longer than one character. Example: "A", "B1", "C" and "D2" give "A, B1, D2".
  ''' </summary>
  Public Function GetClass1(ByVal idx As Integer) As String
    Dim pclass As String
    With MyXML(31)
      pclass = .data(idx, 3)
      If Len(.data(idx, 4)) > 1 Then pclass = pclass & ", " & .data(idx, 4)
      If Len(.data(idx, 5)) > 1 Then pclass = pclass & ", " & .data(idx, 5)
      If Len(.data(idx, 6)) > 1 Then pclass = pclass & ", " & .data(idx, 6)
    End With
    Return pclass
  End Function
  ''' <summary>
  ''' Writes rows 1 to 16 and columns 0 to 5 of ia to the runs box, one row per line.
  ''' </summary>
  Private Sub ShowDebug()
    Dim msg As String = ""
    Dim i, j As Integer
    For i = 1 To 16 'Stufenanzahl
      For j = 0 To 5 ' Maximale Anzahl. an Positionen
        msg = msg & ia(i, j) & "; "
      Next
      msg = msg & vbNewLine
    Next
    msg = msg & "--------------------------------" & vbNewLine
    rtfRuns.Text = rtfRuns.Text & msg
  End Sub
  Private Sub StartProgressBar(ByVal mi As Integer, ByVal ma As Integer)
    ' Any error while setting the bar is ignored, so progress display never stops the calculation.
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
  Private Sub SetProgressBar(ByVal v As Integer)
    On Error Resume Next
    Dim p As Integer
    prgBar.Value = v
    ' Percent of the maximum: v = 2 with Maximum 4 gives 50. With Maximum 0, a single run, the
    ' conversion fails; the error is ignored and the text shows the previous value of p, which is
    ' 0.
    p = CInt(v / prgBar.Maximum * 100)
    prgBarText.Text = "Please wait - " & p & "% of calculation is done !"
    Me.Update()
  End Sub
  ''' <summary>
  ''' Marks column 0 of every ia row with -1 and clears columns 1 to 10.
  ''' </summary>
  Private Sub CleanArray()
    Dim iCol As Integer
    Dim iRow As Integer
    For iCol = 0 To 16
      ia(iCol, 0) = -1
      For iRow = 1 To 10
        ia(iCol, iRow) = 0
      Next
    Next
  End Sub
End Class
