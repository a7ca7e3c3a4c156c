Option Explicit On

Imports System.Drawing.Printing
Imports System.Windows.Forms.PaintEventArgs
Imports System.Data.OleDb

Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads. CreateDBFilenames has to run before the Dir check, because the
    ''' check reads the class file path from MyXML(30).fullname. Both branches end in
    ''' CheckAllClasses, whether the classes were read from disk or rebuilt.
    ''' </summary>
    Private Sub frmSLSTARTLISTMOTOSMM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(Me)
        '
        InitLanguage()
        '
        CreateDBFilenames()
        '
        If Dir(MyXML(30).fullname) <> "" Then
            ' The class file already exists, so its contents are kept. The classes file (30), the
            ' registrations (21) and files 31 and 32 are all read before ShowClassDatas.
            ' ShowClassDatas takes names, minimums and relations from 30 and rider counts from 21.
            ReadXML(30)
            ReadXML(21)
            ReadXML(31)
            ReadXML(32)
            '
            ShowClassDatas()
            '
        Else
            ' There is no class file yet, so only the registrations are read here.
            ' CreateReloadClasses then builds, writes and re-reads file 30, and it shows the data
            ' itself through CopyClassesFromMasterdatas.
            ReadXML(21)
            '
            CreateReloadClasses()
            '
        End If
        '
        CheckAllClasses()
        '
    End Sub

    ''' <summary>
    ''' The caption and text are fixed English strings and do not go through lang, so this warning
    ''' looks the same in either language.
    ''' </summary>
    Private Sub ShowMMModeInfo()
        '
        Dim strTemp As String = "INFORMATION: MIXED MOTOS !!!"
        Dim strMsg As String = "ATTENTION: Mixed Motos are on development state. It´s not"
        strMsg &= "recommended to use this mode on real races up to now !!"
        '
        MsgBox(strMsg, MsgBoxStyle.Information, strTemp)
        '
    End Sub

    ''' <summary>
    ''' Keeps the preview box at its current Left/Top and stretches it to leave 100 pixels at the
    ''' right and bottom. For example, a form 1200 wide with the box at Left 300 gives a box width
    ''' of 800.
    ''' </summary>
    Private Sub frmSLSTARTLISTMOTOSMM_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        '
        With rtfPreView
            '
            .Width = Me.Width - .Left - 100
            '
            .Height = Me.Height - .Top - 100
            '
        End With
        '
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing through this button always goes through the Yes/No confirmation in ExitForm.
        ExitForm()
    End Sub

    ''' <summary>
    ''' The form closes only on a Yes answer. No, or any other result, returns and leaves the form
    ''' open.
    ''' </summary>
    Private Sub ExitForm()
        '
        Dim intMsg As Integer
        Dim strMsg As String = ""
        Dim strTitle As String = ""
        '
        langexit_p(strMsg, lang("die Moto Startlisten", "the moto startlists"))
        langexit_t(strTitle, lang("Moto Startlisten", "Moto Startlists"))
        ' 4 + 32 is YesNo with the question icon, and 6 is the Yes result.
        intMsg = MsgBox(strMsg, CType(4 + 32 + 0, MsgBoxStyle), strTitle)
        If intMsg = CType(6, MsgBoxResult) Then
            '
            Close()
            '
        Else
            Exit Sub
        End If
        '
    End Sub

    ''' <summary>
    ''' Here strTitle holds the question and is passed as the prompt, while strMsg holds the short
    ''' caption. On Yes the classes are rebuilt from master data and then checked again. No does
    ''' nothing.
    ''' </summary>
    Private Sub btnLoadClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadClasses.Click
        '
        Dim intMessage As Integer
        Dim strTitle As String = lang("Wollen Sie die Klassen wirklich neu laden ?", "Do you really wan´t to reload the classes ?")
        Dim strMsg As String = lang("Klassen neu laden", "Reload classes")
        '
        intMessage = MsgBox(strTitle, CType(4 + 32 + 0, MsgBoxStyle), strMsg)
        ' Only Yes (6) continues. The rebuild drops relations edited in file 30, as the summary on
        ' CreateReloadClasses states.
        If intMessage = CType(6, MsgBoxResult) Then
            '
            CreateReloadClasses()
            CheckAllClasses()
            '
        End If
        '
    End Sub

    ''' <summary>
    ''' Sets the form caption, the fixed labels and the translated controls from the current
    ''' language. Every text goes through lang with the German text first and the English text
    ''' second.
    ''' </summary>
    Private Sub InitLanguage()
        '
        Me.Text = ShowTitle(lang("Startlisten Vorläufe", "Starterlists Moto Runs"))
        lblTitle.Text = lang("STARTLISTEN MOTOS", "STARTLISTS MOTOS")
        '
        langctl(Me.btnPrintHangOut)
        langctl(Me.btnPrintDetail)
        langctl(Me.btnGotoRegistration)
        langctl(Me.btnRemixClass)
        langctl(Me.btnMixNow)
        langctl(Me.btnCreateStartlist)
        langctl(Me.btnRegisterResultsMotos)
        langctl(Me.btnLoadClasses)
        '
        langctl(Me.rbtHoch)
        langctl(Me.rbtQuer)
        langctl(Me.chkAlign)
        '
        Me.lblClasses.Text = lang("Klassen", "Classes")
        Me.lblNoOfRiders.Text = lang("Anz. Fahrer", "No. of Rid.")
        Me.lblRelation.Text = lang("Bezug", "Relation")
        Me.lblRemark.Text = lang("Anmerkung", "Remark")
        '
    End Sub

    ''' <summary>
    ''' Fills the 24 display slots. Every array slot and control is cleared first. Then, for each
    ''' row of file 30, the class name is stored and the rider count, minimum, relation and remark
    ''' are computed. Finally slots 0 to 23 are pushed into controls numbered 1 to 24, so chkClass1
    ''' shows aClass(0). Only the first 24 slots are ever shown.
    ''' </summary>
    Private Sub ShowClassDatas()
        '
        Dim i As Integer
        Dim intIdx As Integer
        Dim strMsg As String = "Error while searching for classes"
        Dim strTitle As String = "Error"
        '
        Try
            '
            ClearArraysStdCtls()
            '
            With MyXML(30)
                '
                iClasses = .limrows
                '
                For intIdx = 0 To .limrows
                    '
                    aClass(intIdx) = .data(intIdx, 1)
                    ' iClasses ends as the last index whose class name is longer than 5
                    ' characters. It stays at .limrows when no name qualifies.
                    If Len(aClass(intIdx)) > 5 Then
                        '
                        iClasses = intIdx
                        '
                    End If
                    '
                    FindRidersPerClass(intIdx)
                    ' Order matters here. FindRemarks compares aRidersPerClass with
                    ' aRidersMinPerClass, so both must be filled for this index before it runs.
                    FindMinRidersPerClass(intIdx)
                    FindRelation(intIdx)
                    FindRemarks(intIdx)
                Next intIdx
                '
                For i = 0 To 23
                    '
                    SetText2Checkbox("chkClass", i + 1, aClass(i))
                    SetChecked2Checkbox("chkClass", i + 1, False)
                    ' Shows count and minimum, e.g. 7 riders with minimum 8 gives "7(8)".
                    SetText2Label("lblRider", i + 1, aRidersPerClass(i) & "(" & aRidersMinPerClass(i) & ")")
                    SetText2Textbox("txtRelation", i + 1, aRelationPerClass(i))
                    SetText2LabelWithColor("lblRemark", i + 1, aRemarkPerClass(i))
                    '
                Next i
                '
                Me.Refresh()
                ' Refresh redraws the form now and Update flushes any pending paint, so the new
                ' values show before control returns.
                Me.Update()
                '
            End With
            '
        Catch ex As Exception
            '
            LogError(Err, formname, "ShowClasses")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
            '
        End Try
        '
    End Sub

    ''' <summary>
    ''' Resets the five per-class arrays and the controls numbered 1 to 24. The rider and relation
    ''' fields get a "." placeholder. The remark label is cleared with SetText2Label and not with
    ''' the colour variant, so its background keeps whatever colour it last had.
    ''' </summary>
    Private Sub ClearArraysStdCtls()
        '
        Dim i As Integer
        Dim strMsg As String = "Error while clearing arrays + standard controls"
        Dim strTitle As String = "Error"
        '
        Try
            '
            For i = 0 To 23
                '
                aClass(i) = ""
                aRidersPerClass(i) = 0
                aRidersMinPerClass(i) = 0
                aRelationPerClass(i) = 0
                aRemarkPerClass(i) = ""
                '
                SetChecked2Checkbox("chkClass", i + 1, False)
                SetText2Checkbox("chkClass", i + 1, "")
                SetText2Label("lblRider", i + 1, ".")
                SetText2Textbox("txtRelation", i + 1, ".")
                SetText2Label("lblRemark", i + 1, "")
                '
            Next i
            '
        Catch ex As Exception
            '
            LogError(Err, formname, "ClearArraysStdCtls")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
            '
        End Try
        '
    End Sub

    ''' <summary>
    ''' The remark falls into one of three cases. With 9 riders and a minimum of 8 it is "OK"
    ''' (green). With 7 riders and a minimum of 8 it is "combine" (red). With a minimum of 0 it is
    ''' empty (grey), whatever the rider count.
    ''' </summary>
    Private Sub FindRemarks(ByVal idx As Integer)
        '
        Dim strRemark As String
        Dim strMsg As String = "Error while searching for remarks"
        Dim strTitle As String = "Error"
        '
        Try
            '
            strRemark = ""
            '
            With MyXML(30)
                '
                If aRidersPerClass(idx) >= aRidersMinPerClass(idx) And aRidersMinPerClass(idx) > 0 Then
                    aRemarkPerClass(idx) = "OK"
                    ' Exit Sub inside the Try leaves at once with the "OK" result, so the lines
                    ' below never overwrite it.
                    Exit Sub
                End If
                '
                If aRidersMinPerClass(idx) > 0 Then
                    ' Any text other than "" or "OK" turns the label red in
                    ' SetText2LabelWithColor, so this marks the class to combine.
                    aRemarkPerClass(idx) = lang("Klassen zusammenlegen", "Combine classes")
                Else
                    aRemarkPerClass(idx) = ""
                End If
                '
            End With
            '
        Catch ex As Exception
            LogError(Err, formname, "FindRemarks")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' Finds the first row in file 30 whose name equals this slot's class and is longer than 5
    ''' characters, and stores its column 5. It stores "0" when there is no match or the name is
    ''' short. Since ShowClassDatas fills slot idx from row idx, the match is row idx itself unless
    ''' an earlier row has the same name.
    ''' </summary>
    Private Sub FindRelation(ByVal idx As Integer)
        '
        Dim i As Integer
        Dim strFindRiderClass As String
        Dim strRelation As String
        Dim strMsg As String = "Error while searching relation for classes"
        Dim strTitle As String = "Error"
        '
        Try
            '
            strRelation = "0"
            '
            strFindRiderClass = aClass(idx)
            '
            With MyXML(30)
                '
                For i = 0 To .limrows
                    '
                    If .data(i, 1) = strFindRiderClass And Len(strFindRiderClass) > 5 Then
                        '
                        strRelation = .data(i, 5)
                        '
                        Exit For
                        '
                    End If
                    '
                Next i
                '
            End With
            '
            aRelationPerClass(idx) = strRelation
            '
        Catch ex As Exception
            LogError(Err, formname, "FindRelation")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' Counts flagged class entries across every row of the registration file (21) for the class in
    ''' slot idx. The total replaces the slot's previous count only if the whole scan succeeds.
    ''' </summary>
    Private Sub FindRidersPerClass(ByVal idx As Integer)
        '
        Dim i As Integer
        Dim intRiders As Integer
        Dim strFindRiderClass As String
        Dim strMsg As String = "Error while searching riders for classes"
        Dim strTitle As String = "Error"
        '
        Try
            '
            intRiders = 0
            '
            strFindRiderClass = aClass(idx)
            '
            With MyXML(21)
                '
                For i = 0 To .limrows
                    '
                    If .data(i, 16) = strFindRiderClass And LCase(Strings.Left(.data(i, 17), 1)) = "j" Then intRiders = intRiders + 1
                    ' Each registration row holds four class/flag pairs in columns 16/17, 18/19,
                    ' 20/21 and 22/23. A pair counts when its flag starts with "j" in any case,
                    ' e.g. "Ja" or "ja". One rider can add to several classes, or twice to one
                    ' class if two pairs name it.
                    If .data(i, 18) = strFindRiderClass And LCase(Strings.Left(.data(i, 19), 1)) = "j" Then intRiders = intRiders + 1
                    If .data(i, 20) = strFindRiderClass And LCase(Strings.Left(.data(i, 21), 1)) = "j" Then intRiders = intRiders + 1
                    If .data(i, 22) = strFindRiderClass And LCase(Strings.Left(.data(i, 23), 1)) = "j" Then intRiders = intRiders + 1
                    '
                Next i
                '
                aRidersPerClass(idx) = intRiders
                '
            End With
            '
        Catch ex As Exception
            LogError(Err, formname, "FindRidersPerClass")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' Takes column 4 of the first file-30 row whose name matches, with no length test, so an empty
    ''' slot name can match an empty row. CInt throws on non-numeric text. The catch then skips the
    ''' assignment, and the slot keeps the 0 set by ClearArraysStdCtls.
    ''' </summary>
    Private Sub FindMinRidersPerClass(ByVal idx As Integer)
        '
        Dim i As Integer
        Dim intRiders As Integer
        Dim strFindClass As String
        Dim strMsg As String = "Error while searching min riders for classes"
        Dim strTitle As String = "Error"
        '
        Try
            '
            intRiders = 0
            '
            strFindClass = aClass(idx)
            '
            With MyXML(30)
                '
                For i = 0 To .limrows
                    '
                    If .data(i, 1) = strFindClass Then
                        '
                        intRiders = CInt(.data(i, 4))
                        ' Exit For means only the first matching row counts, even if later rows
                        ' repeat the name.
                        Exit For
                        '
                    End If
                    '
                Next i
                '
                aRidersMinPerClass(idx) = intRiders
                '
            End With
            '
        Catch ex As Exception
            LogError(Err, formname, "FindMinRidersPerClass")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' The control is found by name plus number, e.g. "chkClass" and 3 give "chkClass3". Only the
    ''' form's direct child controls are searched. A missing name or a wrong type makes chk Nothing,
    ''' and the next line then throws NullReferenceException. The callers shown all run inside Try
    ''' blocks.
    ''' </summary>
    Private Sub SetChecked2Checkbox(ByVal ctlname As String, ByVal idx As Integer, ByVal checked As Boolean)
        '
        Dim chk As CheckBox
        '
        chk = TryCast(Me.Controls(ctlname & idx.ToString), CheckBox)
        chk.Checked = checked
        chk.Refresh()
        '
    End Sub

    ''' <summary>
    ''' Reads the checked state of the numbered checkbox. The name-plus-number lookup and its
    ''' failure on a missing control are the same as in SetChecked2Checkbox.
    ''' </summary>
    Private Function GetCheckedFromCheckbox(ByVal ctlname As String, ByVal idx As Integer) As Boolean
        '
        Dim chk As CheckBox
        '
        chk = TryCast(Me.Controls(ctlname & idx.ToString), CheckBox)
        '
        Return chk.Checked
        '
    End Function

    ''' <summary>
    ''' Sets the caption of the numbered checkbox and repaints it at once, so each slot updates
    ''' visibly during the fill loop.
    ''' </summary>
    Private Sub SetText2Checkbox(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        '
        Dim chk As CheckBox
        '
        chk = TryCast(Me.Controls(ctlname & idx.ToString), CheckBox)
        chk.Text = text
        chk.Refresh()
        '
    End Sub

    ''' <summary>
    ''' Returns the caption of the numbered checkbox, which ShowClassDatas set to the class name.
    ''' </summary>
    Private Function GetTextFromCheckbox(ByVal ctlname As String, ByVal idx As Integer) As String
        '
        Dim chk As CheckBox
        '
        chk = TryCast(Me.Controls(ctlname & idx.ToString), CheckBox)
        '
        Return chk.Text
        '
    End Function

    ''' <summary>
    ''' Sets label text without touching BackColor. Use SetText2LabelWithColor where the remark
    ''' colour must follow the text.
    ''' </summary>
    Private Sub SetText2Label(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        '
        Dim lbl As Label
        '
        lbl = TryCast(Me.Controls(ctlname & idx.ToString), Label)
        lbl.Text = text
        lbl.Refresh()
        '
    End Sub

    ''' <summary>
    ''' Returns the numbered label's text. For lblRider this is the "count(minimum)" form or the "."
    ''' placeholder.
    ''' </summary>
    Private Function GetTextFromLabel(ByVal ctlname As String, ByVal idx As Integer) As String
        '
        Dim lbl As Label
        '
        lbl = TryCast(Me.Controls(ctlname & idx.ToString), Label)
        '
        Return lbl.Text
        '
    End Function

    ''' <summary>
    ''' The colour follows the exact text: "" gives grey, "OK" gives light green, anything else
    ''' gives red. The match is on the exact string, so "ok" or "OK " would show red.
    ''' </summary>
    Private Sub SetText2LabelWithColor(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        '
        Dim lbl As Label
        '
        lbl = TryCast(Me.Controls(ctlname & idx.ToString), Label)
        lbl.Text = text
        '
        If text = "" Then
            lbl.BackColor = Color.Gray
        ElseIf text = "OK" Then
            lbl.BackColor = Color.LightGreen
        Else
            lbl.BackColor = Color.Red
        End If
        '
        lbl.Refresh()
        '
    End Sub

    ''' <summary>
    ''' Sets text in the numbered textbox. txtRelation receives the relation value here and the "."
    ''' placeholder while cleared.
    ''' </summary>
    Private Sub SetText2Textbox(ByVal ctlname As String, ByVal idx As Integer, ByVal text As String)
        '
        Dim txt As TextBox
        '
        txt = TryCast(Me.Controls(ctlname & idx.ToString), TextBox)
        txt.Text = text
        txt.Refresh()
        '
    End Sub

    ''' <summary>
    ''' Returns the numbered textbox's text as typed, with no conversion to a number.
    ''' </summary>
    Private Function GetTextFromTextbox(ByVal ctlname As String, ByVal idx As Integer) As String
        '
        Dim txt As TextBox
        '
        txt = TryCast(Me.Controls(ctlname & idx.ToString), TextBox)
        Return txt.Text
        '
    End Function

    ''' <summary>
    ''' The class file is rebuilt from the master data, which drops any relations or settings it
    ''' held.
    ''' </summary>
    Private Sub CreateReloadClasses()
        '
        Dim strMsg As String = "Error while creating/reloading new classes"
        ' Errors from the clear step or the copy step end up here. The copy has its own catch, so
        ' most of its failures are reported there instead.
        Dim strTitle As String = "Error"
        '
        Try
            '
            ClearArraysStdCtls()
            '
            CopyClassesFromMasterdatas()
            '
        Catch ex As Exception
            LogError(Err, formname, "CreateReloadClasses")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' Copies master rows (file 10) into file 30. In the test, And binds tighter than Or, so a row
    ''' is kept when column 9 is "Nein" with OpenClass False, or "Ja" with OpenClass True. Any other
    ''' value in column 9 drops the row.
    ''' </summary>
    Private Sub CopyClassesFromMasterdatas()
        '
        Dim i As Integer
        ' j starts at -1, so the first kept row lands at index 0. If no row is kept,
        ' MyXML(30).limrows is never assigned and keeps its previous value.
        Dim j As Integer = -1
        Dim strMsg As String = "Error while copying classes from masterdatas"
        Dim strTitle As String = "Error"
        '
        Try
            '
            With MyXML(10)
                '
                For i = 0 To .limrows
                    '
                    If OpenClass = False And .data(i, 9) = "Nein" Or OpenClass = True And .data(i, 9) = "Ja" Then
                        '
                        j = j + 1
                        ' limrows is moved forward with every kept row, so after the loop it is
                        ' the last filled index. Column 0 stores the 1-based master row number (i
                        ' + 1), not the new position.
                        MyXML(30).limrows = j
                        MyXML(30).data(j, 0) = CStr(i + 1)
                        MyXML(30).data(j, 1) = .data(i, 1)
                        aClass(j) = .data(i, 1)
                        MyXML(30).data(j, 2) = "Nein"
                        MyXML(30).data(j, 3) = "0"
                        MyXML(30).data(j, 4) = .data(i, 7)
                        ' CInt throws on a non-numeric minimum. The catch then skips WriteXML, so
                        ' the class file is not written, but MyXML(30) keeps the rows copied so
                        ' far.
                        aRidersMinPerClass(j) = CInt(.data(i, 7))
                        ' Each class starts related to its own 1-based position, e.g. the third
                        ' kept class gets relation 3.
                        MyXML(30).data(j, 5) = CStr(j + 1)
                        ' Column 2 starts as "Nein" and column 3 as "0" for every copied class.
                        ' Column 6, set next, starts empty.
                        aRelationPerClass(j) = j + 1
                        MyXML(30).data(j, 6) = ""
                        iClasses = j
                        '
                    End If
                    '
                Next i
                '
            End With
            '
            WriteXML(30)
            ' The file is read back and shown. ShowClassDatas clears and recomputes all slot
            ' arrays from the file, which replaces the values this loop put into aClass,
            ' aRidersMinPerClass and aRelationPerClass.
            ReadXML(30)
            ShowClassDatas()
            '
        Catch ex As Exception
            LogError(Err, formname, "CopyClassesFromMasterdatas")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

    ''' <summary>
    ''' The sorting hint is always shown first. An iRelationMix of 0 then blocks creation with an
    ''' information message. Otherwise the user must confirm before every moto is remixed.
    ''' </summary>
    Private Sub btnCreateStartlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateStartlist.Click
        '
        Dim intMsg As Integer
        Dim strMsg As String
        Dim strTitle As String
        '
        strTitle = "Information"
        strMsg = lang("Die Fahrerregistreirung sollte vor dem erstellen der Startlisten" & vbNewLine &
                                   "alphabetisch geordnet werden !", "The riders database should be sorted alphabeticly before" & vbNewLine &
                                                                         "creating the startlists !")
        ' 64 is the information icon with an OK button only. The result is not used.
        intMsg = MsgBox(strMsg, CType(64 + 0, MsgBoxStyle), strTitle)
        '
        strTitle = lang("Startlisten erstellen", "Create startlists")
        '
        If iRelationMix = 0 Then
            strMsg = lang("Startlisten wurden bereits erstellt !" & vbNewLine &
                                   "Bitte alle Klassen anwählen !", "Classes were already created !" & vbNewLine &
                                                                                              "Please select all classes !")
            intMsg = MsgBox(strMsg, CType(64 + 0, MsgBoxStyle), strTitle)
        Else
            strMsg = lang("Wollen Sie wirklich die Startlisten erstellen ?" & vbNewLine & "ACHTUNG: Sämtliche Vorläufe werden neu gemischt !",
                          "Do you really want to create the startlists ?" & vbNewLine & "ATTENTION: All motos will be remixed new !")
            ' 4 + 48 is YesNo with the exclamation icon, and 6 is Yes.
            intMsg = MsgBox(strMsg, CType(4 + 48 + 0, MsgBoxStyle), strTitle)
            ' Yes builds the lists and then unchecks every class. No leaves without changing
            ' anything.
            If intMsg = CType(6, MsgBoxResult) Then
                '
                Me.CreateStartlists()
                '
                UnCheckAllClasses()
                '
            Else
                Exit Sub
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Appends one debug line to the preview box. On Error Resume Next means a failing step is
    ''' skipped and the rest still run. For linefeed, 0 adds a newline, 1 adds a 20-character fLine
    ''' rule and 2 adds a 20-character fStars rule. Any other value adds no line break.
    ''' </summary>
    Private Sub DebugInfo(msg As String(), ByVal linefeed As Integer, ByVal tab As Integer)
        '
        'order: do,variable,value -> msg(0) = "do" + msg(1) = "variable" + msg(2) = "value"
        ' tab: 0 = no tab, 1 = tab
        On Error Resume Next
        '
        Dim iLen As Integer
        Dim strMsg As String = ""
        '
        iLen = msg.Length
        ' With an empty array strMsg stays empty, so only the two-space indent (when tab is 1) is
        ' appended.
        If iLen > 0 Then
            ' The parts are joined as first, ": " second, then ", " for the rest, e.g.
            ' {"do","var","5"} gives "do: var, 5".
            For i As Integer = 0 To iLen - 1
                If i = 0 Then
                    strMsg = msg(i)
                ElseIf i = 1 Then
                    strMsg &= ": " & msg(i)
                Else
                    strMsg &= ", " & msg(i)
                End If
            Next
            '
            If linefeed = 0 Then strMsg &= vbNewLine
            ' Both the rule and the star options also add a newline before and after the
            ' separator.
            If linefeed = 1 Then strMsg &= vbNewLine & fLine(20) & vbNewLine
            If linefeed = 2 Then strMsg &= vbNewLine & fStars(20) & vbNewLine
            '
        End If
        '
        If tab = 1 Then strMsg = "  " & strMsg
        '
        rtfPreView.Text &= strMsg
        ' The caret moves to the end so the newest text is where the view sits.
        rtfPreView.Focus()
        rtfPreView.Select(rtfPreView.Text.Length, 0)
        '
    End Sub

    ''' <summary>
    ''' Runs the creation steps in a fixed order: track type, relations, storing to the runs
    ''' database, building the moto lists, the duplicate plate check, fixed start positions and
    ''' renumbering. The result is written to file 32. Any exception skips every step after it,
    ''' including the write.
    ''' </summary>
    Private Sub CreateStartlists()
        '
        Dim strMsg As String = "Error while creating startlists"
        Dim strTitle As String = "Error"
        '
        Try
            '
            getTrackType()
            '
            CreateRelations()
            '
            StoreDatas2RunsDB()
            '
            CreateMotoStartlists()
            ' The duplicate check runs after the lists are built and before start positions and
            ' run numbers are set.
            CheckForDoublePlates()
            SetFixedStartPositions()
            ReNumberRunNumbers()
            '
            WriteXML(32)
            '
            If bDoublePlates = False Then
                '
                strMsg = lang("Startlisten wurden erfolgreich erstellt " & vbNewLine & "und können ausgedruckt werden !",
                      "Startlists were created successfully " & vbNewLine & "and are ready for print out !")
                ' The success message appears only when CheckForDoublePlates left bDoublePlates
                ' False. Otherwise frmFIXDOUBLEPLATES is opened with Show, which does not wait, so
                ' this method returns right away.
                strTitle = "Information"
                MsgBox(strMsg, MsgBoxStyle.Information, strTitle)
                '
            Else
                '
                frmFIXDOUBLEPLATES.Show()
                '
            End If
            '
        Catch ex As Exception
            LogError(Err, formname, "CreateStartlists")
            MsgBox(strMsg, MsgBoxStyle.Exclamation, strTitle)
            Exit Sub
        End Try
        '
    End Sub

End Class
