' Builds and shows the list of up to 24 race classes for the moto startlists, and shows any
' existing run startlist as text in rtfPreView. On load, the class file MyXML(30) is read back
' into the shared class arrays when it exists. Otherwise the arrays are derived: FindClasses takes
' class names from MyXML(13), FindRidersInClass counts riders from MyXML(21), FindMinRiders takes
' minimums, SetRelation sets defaults, then GetClsData copies the arrays into MyXML(30) for
' WriteXML. Every step shares the 1-based slot arrays (sClsClass, iClsRiders, iClsMinRiders,
' sClsRelation, sClsRemark) and iClsNum, so FindClasses must run before the loops that stop at
' iClsNum.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports  System.Windows.Forms
Imports System.Drawing

Partial Public Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    '**********************************************************************************************************************************
    '*
    '* Project:          Race run management for clubs and events
    '*
    '* File:             Form frmSTARTLISTMOTOS.VB
    '*
    '* Description:  procedures to handle startlist motos
    '*
    '**********************************************************************************************************************************

    '*************************************************************************************************
    'move and Resize
    Private Sub frmSLSTARTLISTMOTOS_Resize(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Resize

        ' Keeps the preview box stretched to the form with a 100-pixel margin right and bottom;
        ' for example, a form 1200 wide with the box at Left 300 gives a box width of 800.
        With rtfPreView
            .Width = Me.Width - .Left - 100
            .Height = Me.Height - .Top - 100
        End With
    End Sub

    '****************************************************************************************************
    'Exit
    Private Sub btnExit_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnExit.Click

        ' Leaving goes through the same confirmation as any other exit path that calls ExitForm.
        ExitForm()
    End Sub

    ''' <summary>
    ''' Asks a localized yes/no question and closes the form only on Yes; any other answer leaves
    ''' the form open.
    ''' </summary>
    Private Sub ExitForm()

        'Prepare
        Dim iAnswer As Integer
        Dim sTxt As String = ""
        Dim sTitle As String = ""
        ' langexit_p and langexit_t fill sTxt and sTitle through their ByRef arguments, so both
        ' start empty and are set here.
        langexit_p(sTxt, lang("die Moto Startlisten", "the moto startlists"))
        langexit_t(sTitle, lang("Moto Startlisten", "Moto Startlists"))

        'Confirm Exit
        iAnswer = MsgBox(sTxt, vbQuestion + vbYesNo, sTitle)
        If iAnswer = vbYes Then
            Me.Close()
        End If
    End Sub

    '*******************************************************************************************************
    'Load
    Private Sub ShowFilename(ByVal md As String)
        ' Only "class" and "runs" change the label; any other mode leaves the previous text.
        If md = "class" Then lblFile.Text = MyXML(30).fullname
        If md = "runs" Then lblFile.Text = MyXML(31).fullname
    End Sub

    Private Sub frmSLSTARTLISTMOTOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '*************************************************************************************************************
        'Anwendung instanzieren
        SetMaxScreen(Me)        'Maximize size form
        ' Labels are set first, then the file names are completed, because every later Dir and
        ' ReadXML call depends on MyXML(...).fullname.
        InitLanguage()          'Multi language controls
        CreateDBFilenames()     'Complete XML-Array with filenames
        ' MyXML(13) is read up front because both FindClasses and FindMinRiders in the else branch
        ' scan it.
        ReadXML(13)             'Race classes of the event, read by FindClasses
        ShowFilename("class")   'Show which file we are editing

        'Clean dataset Classes
        CleanStdControls()      'Clean textboxes
        'Build Classlist
        GetTrackType()          'Get trackdefinition
        ' An existing class file wins over recomputing, so stored relations and remarks survive a
        ' reopen; only btnLoadClasses rebuilds it.
        If Dir(MyXML(30).fullname) <> "" Then
            'Classlist exists: get datas and show them
            ReadXML(30)
            ' SetClsData fills the arrays before ShowClassDatas, which reads only the arrays, not
            ' the file.
            SetClsData()
            ShowClassDatas()
        Else
            'classlist does not exist: create datas
            CleanStdControls()
            ' Arrays are cleared before FindClasses because AddClass appends after iClsNum and
            ' IncRider adds to existing counts.
            CleanClassArrays()
            FindClasses()
            ReadXML(21)
            FindRidersInClass()
            FindMinRiders()
            SetRelation()
            ShowClassDatas()
            ' The arrays are copied into MyXML(30) before WriteXML(30), so the file holds what was
            ' just shown.
            GetClsData()
            WriteXML(30)
        End If

        'If Runs exist
        If Dir(MyXML(31).fullname) <> "" Then
            'Read and show startlists runs
            ReadXML(31)
            ' With no runs file the preview box is left as it was.
            ShowRaceDatas()
        End If

        'Upload file simple_start_results.xml
        'Motofile exists: read file
        If Dir(MyXML(32).fullname) <> "" Then
            ' The file is read when present; nothing else in this part uses it after reading.
            ReadXML(32)
        End If

    End Sub

    Private Sub InitLanguage()

        ' Each lang call is given a German and an English text, in that order.
        Me.Text = ShowTitle(lang("Startlisten Vorläufe", "Starterlists Moto Runs"))
        lblTitle.Text = lang("STARTLISTEN MOTOS", "STARTLISTS MOTOS")

        'Buttons
        langctl(btnPrint)
        langctl(btnExport)
        langctl(btnRemixClass)
        langctl(btnMixNow)
        langctl(btnCreateStartlist)
        langctl(btnRegisterResultsMotos)
        langctl(btnLoadClasses)
        langctl(btnGotoRegistration)

        'Radiobuttons
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)

        'Labels
        lblClasses.Text = lang("Klassen", "Classes")
        lblNoOfRiders.Text = lang("Anz. Fahrer", "No. of Rid.")
        lblRelation.Text = lang("Bezug", "Relation")
        lblRemark.Text = lang("Anmerkung", "Remark")

    End Sub

    '******************************************************************************
    'Get datas
    Private Sub GetTrackType()
        Dim sTT As String
        With MyXML(20)
            ' Reads column 5 of the current row (actrow) of MyXML(20); this is the only input to
            ' the track type.
            sTT = .data(.actrow, 5)
            ' "a", "A" and "8" select type "A"; everything else, including an empty cell, selects
            ' "B".
            If sTT = "a" Or sTT = "A" Or sTT = "8" Then
                sTrackType = "A"
            Else
                sTrackType = "B"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets all 24 on-screen rows to placeholders, whatever iClsNum holds, so rows from an
    ''' earlier list never stay visible.
    ''' </summary>
    Private Sub CleanStdControls()
        'Clean controls

        'Wiederholung 1 bis 24
        For i As Integer = 1 To 24
            'RHS
            SetChkClassText(i, "...")
            SetChkClassValue(i, False)
            SetLblRidersText(i, "?")
            SetTxtRelationText(i, "")
            SetLblRemarkText(i, "   ")
            SetLblRemarkBackcolor(i, "grey")

        Next i
    End Sub


    Private Sub CleanClassArrays()
        'Clean dataset

        'Clean class arrays
        iClsNum = 0
        For iClasses As Integer = 1 To 24
            'dataset
            sClsClass(iClasses) = ""
            bClsChecked(iClasses) = False
            iClsRiders(iClasses) = 0
            iClsMinRiders(iClasses) = 0
            sClsRelation(iClasses) = ""
            sClsRemark(iClasses) = ""
        Next iClasses
    End Sub

    Private Sub FindClasses()
        'Select all Classes from riderlist

        'Locals
        Dim ie As Integer

        Try
            'Search for classes
            With MyXML(13)
                ' The loop runs to .limrows inclusive, so limrows is the last row index, not a row
                ' count.
                For ie = 0 To .limrows
                    'Open Class
                    If OpenClass = True And IsOpenClass(ie) = True Then
                        AddClass(ie)
                    End If
                    'NoOpen Class
                    If OpenClass = False And IsNoOpenClass(ie) = True Then
                        AddClass(ie)
                    End If
                Next
            End With

        Catch ex As Exception
            ' On an error, classes added before it remain in the arrays and the load sequence
            ' continues with them.
            LogError(Err, formname, "FindClasses")
            MsgBox("Error while searching for classes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Increments first, then stores, so slots are 1-based; the name comes from column 1 of the
    ''' row.
    ''' </summary>
    Private Sub AddClass(ByVal idx As Integer)
        'Add new class to dataset
        iClsNum += 1
        sClsClass(iClsNum) = MyXML(13).data(idx, 1)
    End Sub

    ''' <summary>
    ''' True only when column 9 is exactly "Ja"; any other value, including "ja" or empty, gives
    ''' False.
    ''' </summary>
    Private Function IsOpenClass(ByVal idx As Integer) As Boolean
        'Check if class is ''open''

        'Prepare
        IsOpenClass = False

        'Open Class and Open Class = yes ?
        With MyXML(13)
            If .data(idx, 9) = "Ja" Then
                IsOpenClass = True
            End If
        End With

    End Function

    ''' <summary>
    ''' Returns the opposite of IsOpenClass: False only when column 9 is exactly "Ja".
    ''' </summary>
    Private Function IsNoOpenClass(ByVal idx As Integer) As Boolean
        'Check if class is ''open''

        'Prepare
        IsNoOpenClass = True

        'Open Class and Open Class = yes ?
        With MyXML(13)
            If .data(idx, 9) = "Ja" Then
                IsNoOpenClass = False
            End If
        End With

    End Function

    ''' <summary>
    ''' Each row of MyXML(21) is checked against each found class through four column pairs (16/17,
    ''' 18/19, 20/21, 22/23); a pair counts when its class column matches and its flag is "Ja".
    ''' </summary>
    Private Sub FindRidersInClass()
        'Find riders in selected class     

        'Locals
        Dim iClas As Integer
        Dim ie As Integer

        Try
            'Search for classes
            With MyXML(21)
                'Wiederholung Klassen
                For iClas = 1 To iClsNum
                    'Durchsuchen nach Klassen
                    For ie = 0 To .limrows

                        'Check class in class A, Starter class up (2/3)
                        If .data(ie, 16) = sClsClass(iClas) And .data(ie, 17) = "Ja" Then
                            ' Pairs are checked independently, so one row can count more than
                            ' once; for example, column 16 = "X" with 17 = "Ja" and column 20 =
                            ' "X" with 21 = "Ja" adds 2 to class X.
                            IncRider(iClas)
                        End If
                        If .data(ie, 18) = sClsClass(iClas) And .data(ie, 19) = "Ja" Then
                            IncRider(iClas)
                        End If

                        'Check class in class B
                        If .data(ie, 20) = sClsClass(iClas) And .data(ie, 21) = "Ja" Then
                            IncRider(iClas)
                        End If

                        'Check class in class C, qualified C4+
                        If .data(ie, 22) = sClsClass(iClas) And .data(ie, 23) = "Ja" Then
                            IncRider(iClas)
                        End If
                    Next ie
                Next iClas
            End With

        Catch ex As Exception
            LogError(Err, formname, "FindRidersInClass")
            MsgBox("Error while searching for riders in class", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Matches on column 1 of MyXML(13) and takes column 7 through CInt0; with several matching
    ''' rows the last one wins, because the loop does not stop at a match.
    ''' </summary>
    Private Sub FindMinRiders()
        'Min. riders in start class

        'Locals
        Dim iClas As Integer
        Dim ie As Integer

        Try
            'Search for classes
            With MyXML(13)
                'Wiederholung Klassen
                For iClas = 1 To iClsNum
                    'Durchsuchen nach Klassen
                    For ie = 0 To .limrows
                        If .data(ie, 1) = sClsClass(iClas) Then
                            iClsMinRiders(iClas) = CInt0(.data(ie, 7))
                        End If
                    Next ie
                Next iClas
            End With

        Catch ex As Exception
            LogError(Err, formname, "FindMinRiders")
            MsgBox("Error while searching for min riders in class", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Counts accumulate onto iClsRiders, which depends on CleanClassArrays having zeroed them
    ''' beforehand.
    ''' </summary>
    Private Sub IncRider(ByVal idx As Integer)
        'Inc riderscounter
        iClsRiders(idx) += 1
    End Sub

    ''' <summary>
    ''' Gives each found class its own slot number as its default relation; slots above iClsNum keep
    ''' the empty value set by CleanClassArrays.
    ''' </summary>
    Private Sub SetRelation()
        'Default values for relation
        '====================================

        'Locals
        Dim iClas As Integer

        Try
            'Wiederholung Klassen
            For iClas = 1 To iClsNum
                'Class available ?
                If Len(sClsClass(iClas)) > 2 Then
                    'Default relation
                    sClsRelation(iClas) = iClas
                Else
                    ' Names of two characters or fewer count as no class here, the same test
                    ' SetClsData uses to find the highest used slot.
                    sClsRelation(iClas) = ""
                End If
            Next iClas

        Catch ex As Exception
            LogError(Err, formname, "SetRelation")
            MsgBox("Error while setting default relations", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Copies all 24 slots into MyXML(30), slot n to row n-1, so slot 1 lands in row 0; column 0
    ''' holds the slot number and column 2 is always "Nein".
    ''' </summary>
    Private Sub GetClsData()
        'Get datas from dataset 

        'Locals
        Dim iRec As Integer
        Dim iRow As Integer

        Try
            With MyXML(30)

                'Wiederholung 1 bis 24
                For iRec = 1 To 24
                    iRow = iRec - 1
                    'Get values        enter row: zero based
                    .data(iRow, 0) = CStr(iRec)
                    .data(iRow, 1) = sClsClass(iRec)
                    .data(iRow, 2) = "Nein"
                    .data(iRow, 3) = CStr(iClsRiders(iRec))
                    .data(iRow, 4) = CStr(iClsMinRiders(iRec))
                    .data(iRow, 5) = sClsRelation(iRec)
                    .data(iRow, 6) = sClsRemark(iRec)
                Next iRec
            End With

        Catch ex As Exception
            LogError(Err, formname, "GetClsData")
            MsgBox("Error while transfering datas from std-controls", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses GetClsData, row n-1 into slot n; the checked flag is not read from the file and
    ''' always starts False.
    ''' </summary>
    Private Sub SetClsData()
        'Set datas from control to dataset 

        'Locals
        Dim iRec As Integer
        Dim iRow As Integer

        Try
            With MyXML(30)

                'Wiederholung 1 bis 24
                For iRec = 1 To 24
                    iRow = iRec - 1
                    'Get values from dataset
                    sClsClass(iRec) = .data(iRow, 1)
                    ' iClsNum becomes the highest slot whose name is longer than two characters;
                    ' for example, names in slots 1 to 5 and in slot 8 give 8. It is not reset
                    ' here, so with no such name it keeps its earlier value.
                    If Len(sClsClass(iRec)) > 2 Then
                        iClsNum = iRec
                    End If
                    bClsChecked(iRec) = False
                    iClsRiders(iRec) = CInt(.data(iRow, 3))
                    iClsMinRiders(iRec) = CInt0(.data(iRow, 4))
                    sClsRelation(iRec) = .data(iRow, 5)
                    sClsRemark(iRec) = .data(iRow, 6)
                Next iRec
            End With

        Catch ex As Exception
            LogError(Err, formname, "SetClsData")
            MsgBox("Error while transfering datas to std-controls", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes all 24 rows from the arrays only; each row shows the rider count via LeftString
    ''' with width 3, followed by "(Min:n)".
    ''' </summary>
    Private Sub ShowClassDatas()
        'Show with datas on screen 

        Try
            'Wiederholung 1 bis 24
            For iRec As Integer = 1 To 24

                'Name class is ''visible''              y/n ?
                Call SetChkClassValue(iRec, bClsChecked(iRec))
                Call SetChkClassText(iRec, sClsClass(iRec))

                Dim sRR As String = LeftString(iClsRiders(iRec), 3) & "(Min:" & _
                    CStr(iClsMinRiders(iRec)) & ")"
                Call SetLblRidersText(iRec, sRR)
                Call SetTxtRelationText(iRec, sClsRelation(iRec))

                'Enough riders in class ?
                If iClsRiders(iRec) < iClsMinRiders(iRec) Then
                    SetLblRemarkText(iRec, lang("Klasse zusammenlegen !", "Combine classe !"))
                    SetLblRemarkBackcolor(iRec, "red")
                Else
                    SetLblRemarkText(iRec, lang("Klasse OK", "Class OK"))
                    SetLblRemarkBackcolor(iRec, "green")
                End If

                'No riders
                If iClsRiders(iRec) = 0 Then
                    SetLblRemarkText(iRec, "---")
                    SetLblRemarkBackcolor(iRec, "grey")
                End If
            Next iRec

        Catch ex As Exception
            LogError(Err, formname, "ShowClassDatas")
            MsgBox("Error while showing class datas", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one text block per row of MyXML(31) into a local string and assigns it once at the
    ''' end, so an error leaves the box empty from the clearing step.
    ''' </summary>
    Private Sub ShowRaceDatas()
        'Show startlist race runs on screen

        'Locals
        Dim ie As Integer
        Dim txt As String

        Try
            txt = ""
            rtfPreView.Text = ""

            With MyXML(31)
                For ie = 0 To .limrows

                    ' The header shows the relation from column 1, column 42 after the rider
                    ' label, and column 2.
                    txt = txt & "Rel.:" & LeftString(.data(ie, 1), 4) & _
                        lang("Fahrer:", "Rider:") & LeftString(.data(ie, 42), 4) & _
                        .data(ie, 2) & vbCrLf
                    ' Moto heats use column pairs 7/8 through 21/22, eight pairs, each shown as
                    ' RightString(odd column, 3) ":" even column.
                    txt = txt & "  Motos:   " & RightString(.data(ie, 7), 3) & ":" & .data(ie, 8) & ", "
                    txt = txt & RightString(.data(ie, 9), 3) & ":" & .data(ie, 10) & ", "
                    txt = txt & RightString(.data(ie, 11), 3) & ":" & .data(ie, 12) & ", "
                    txt = txt & RightString(.data(ie, 13), 3) & ":" & .data(ie, 14) & ", "
                    txt = txt & RightString(.data(ie, 15), 3) & ":" & .data(ie, 16) & ", "
                    txt = txt & RightString(.data(ie, 17), 3) & ":" & .data(ie, 18) & ", "
                    txt = txt & RightString(.data(ie, 19), 3) & ":" & .data(ie, 20) & ", "
                    txt = txt & RightString(.data(ie, 21), 3) & ":" & .data(ie, 22) & ", " & vbCrLf

                    'Quarter Final 8 Riders
                    txt = txt & "  1/4 Fin: " & RightString(.data(ie, 23), 3) & ":" & .data(ie, 24) & ", "
                    txt = txt & RightString(.data(ie, 25), 3) & ":" & .data(ie, 26) & ", "
                    txt = txt & RightString(.data(ie, 27), 3) & ":" & .data(ie, 28) & ", "
                    txt = txt & RightString(.data(ie, 29), 3) & ":" & .data(ie, 30) & ", " & vbCrLf

                    'Semi Final 8 Riders 
                    txt = txt & "  1/2 Fin: " & RightString(.data(ie, 31), 3) & ":" & .data(ie, 32) & ", "
                    txt = txt & RightString(.data(ie, 33), 3) & ":" & .data(ie, 34) & ", " & vbCrLf

                    'Finali 8 Riders 
                    txt = txt & "  1/1 Fin: " & RightString(.data(ie, 35), 3) & ":" & .data(ie, 36) & ", "
                    txt = txt & RightString(.data(ie, 37), 3) & ":" & .data(ie, 38) & ", "
                    txt = txt & RightString(.data(ie, 39), 3) & ":" & .data(ie, 40) & ", " & vbCrLf
                    ' A separator line from fLine(40) closes each block.
                    txt = txt & fLine(40) & vbCrLf

                Next ie
            End With
            rtfPreView.Text = txt
        Catch ex As Exception
            LogError(Err, formname, "ShowRaceDatas")
            MsgBox("Error while showing race datas", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    'Reload 
    Private Sub btnLoadClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnLoadClasses.Click

        'Find missings classes 
        ReloadClasses()
    End Sub


    ''' <summary>
    ''' Runs the same rebuild as a first load without a class file and overwrites MyXML(30), so
    ''' relations and remarks stored there are replaced with the defaults.
    ''' </summary>
    Private Sub ReloadClasses()
        'Find missing classes

        'Build Classlist
        Try
            CleanStdControls()
            CleanClassArrays()
            FindClasses()
            ' MyXML(21) is reread before counting, so riders registered since the form opened are
            ' included.
            ReadXML(21)
            FindRidersInClass()
            FindMinRiders()
            SetRelation()
            ShowClassDatas()
            GetClsData()
            ' Writing comes last; if an earlier step fails inside this Try, the file is not
            ' written.
            WriteXML(30)
        Catch ex As Exception
            LogError(Err, formname, "ReloadClasses")
            MsgBox("Error while reloading classes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '*************************************************************************************************
    'Create startlist
    '********************************************************************************************

    Private Sub btnCreateStartlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateStartlist.Click
        'Createstartlist
        '- Confirm if true 

        'Locals
        Dim iAnswer As Integer
        ' The first prompt's text warns that all classes are remixed and earlier results are
        ' dropped.
        Dim sTxt As String
        Dim sTitle As String

        'Prepare
        sTitle = lang("STARTLISTEN ERSTELLEN", "CREATE STARTLISTS")
        sTxt = lang("Wollen Sie wirklich neue Startlisten erstellen ?", "Do you really want to create the startlists ?") & vbCrLf
        sTxt = sTxt + vbCrLf

        sTxt = sTxt & lang("ACHTUNG: Sämtliche Klassen werden neu gemischt,", _
                 "ATTENTION: All classes will be remied new,")
        sTxt = sTxt + lang(" ALLE bisherigen Ergebnisse werden annulliert !", _
            "All results until now will be deleted !")

        'Confirm
        iAnswer = MsgBox(sTxt, vbQuestion + vbYesNo, sTitle)
        ' Two Yes answers in a row are needed; a No at either prompt leaves everything unchanged.
        If iAnswer = vbYes Then
            sTxt = lang("Sind Sie sich wirklich sicher ??", "Are you really sure ??")
            iAnswer = MsgBox(sTxt, vbCritical + vbQuestion + vbYesNo, sTitle)
            If iAnswer = vbYes Then

                'And Createlists
                Call CreateRaceLists()

            End If
        End If

    End Sub


End Class
