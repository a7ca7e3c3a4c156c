''' <summary>
''' Page layouts of the printer class for the special print modes: 32 to 35 (start lists), 42
''' (personal plan), 43 (race report) and 44 (invoice). The core part of the class calls
''' SpecialPageCount and DrawSpecialPage; everything else here is private to these layouts.
''' Text that the fillers pad into columns is drawn in "Courier New", headings in a bold font.
''' All lines of a page are drawn with one base size, chosen so the page fits its area.
''' </summary>
Partial Public Class clsListviewPrint

    ' Kinds of lines on a special page.
    Private Const SpecialKindTitle As Integer = 1     ' bold, larger, wraps
    Private Const SpecialKindBold As Integer = 2      ' bold, wraps
    Private Const SpecialKindText As Integer = 3      ' regular, wraps
    Private Const SpecialKindMono As Integer = 4      ' fixed width, one line
    Private Const SpecialKindMonoBold As Integer = 5  ' fixed width bold, one line
    Private Const SpecialKindGap As Integer = 6       ' half an empty line
    Private Const SpecialKindLine As Integer = 7      ' drawn separator line

    Private Const SpecialFontMono As String = "Courier New"
    Private Const SpecialFontText As String = "Arial"
    Private Const SpecialMaxSize As Single = 10.0F
    Private Const SpecialMinSize As Single = 5.0F

    Private Class SpecialPrintLine
        Public Text As String
        Public Kind As Integer
        Public Sub New(ByVal t As String, ByVal k As Integer)
            If t Is Nothing Then t = ""
            Text = t
            Kind = k
        End Sub
    End Class

    ''' <summary>
    ''' Number of pages of the current pri_mode. 32: one page per pair of heats, the last page
    ''' may hold only the upper heat; 33: one page per filled index up to pri_limit; 34 and 35:
    ''' one page per index 0 to pri_limit; 42, 43, 44: one page. Never less than one.
    ''' </summary>
    Private Function SpecialPageCount() As Integer
        Dim lim As Integer = SpecialLimit()
        Dim n As Integer
        Dim i As Integer

        Select Case pri_mode
            Case 32
                If lim < 0 Then Return 1
                ' pri_limit counts the complete pairs; an odd last heat sits in the upper slot
                ' at index pri_limit.
                n = lim
                If SpecialHasHeat32(lim, False) Or SpecialHasHeat32(lim, True) Then n += 1
                Return Math.Max(1, n)
            Case 33
                n = 0
                For i = 0 To lim
                    If SpecialS(pri_class(i)) <> "" Or SpecialS(pri_data(i)) <> "" Or SpecialS(pri_footline(i)) <> "" Then n = i + 1
                Next
                Return Math.Max(1, n)
            Case 34, 35
                Return Math.Max(1, lim + 1)
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Draws page pageIndex (0-based) of the current pri_mode inside area (1/100 inch).
    ''' </summary>
    Private Sub DrawSpecialPage(ByVal g As Graphics, ByVal area As Rectangle, ByVal pageIndex As Integer)
        Dim lines As New List(Of SpecialPrintLine)

        Select Case pri_mode
            Case 32
                SpecialLayout32(lines, pageIndex)
            Case 33
                SpecialLayout33(lines, pageIndex)
            Case 34
                SpecialLayout34(lines, pageIndex)
            Case 35
                SpecialLayout35(lines, pageIndex)
            Case 42
                SpecialLayout42(lines)
            Case 43
                SpecialLayout43(lines)
            Case 44
                SpecialLayout44(lines)
        End Select

        SpecialRender(g, area, lines)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Layouts
    '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Mode 32: head, then the upper heat (pri_class, pri_runinfo, pri_infos, pri_qualified,
    ''' pri_data) and the lower heat (the same arrays ending in 1) of index pageIndex.
    ''' </summary>
    Private Sub SpecialLayout32(ByVal lines As List(Of SpecialPrintLine), ByVal idx As Integer)
        SpecialAddListHead(lines, True)
        If idx < 0 Or idx > 999 Then Exit Sub
        SpecialAddHeat32(lines, pri_class(idx), pri_runinfo(idx), pri_infos(idx), pri_qualified(idx), pri_data(idx))
        SpecialAddHeat32(lines, pri_class1(idx), pri_runinfo1(idx), pri_infos1(idx), pri_qualified1(idx), pri_data1(idx))
    End Sub

    Private Function SpecialHasHeat32(ByVal idx As Integer, ByVal lower As Boolean) As Boolean
        If lower Then
            Return SpecialS(pri_class1(idx)) <> "" Or SpecialS(pri_data1(idx)) <> "" Or SpecialS(pri_runinfo1(idx)) <> "" Or SpecialS(pri_qualified1(idx)) <> "" Or SpecialS(pri_infos1(idx)) <> ""
        End If
        Return SpecialS(pri_class(idx)) <> "" Or SpecialS(pri_data(idx)) <> "" Or SpecialS(pri_runinfo(idx)) <> "" Or SpecialS(pri_qualified(idx)) <> "" Or SpecialS(pri_infos(idx)) <> ""
    End Function

    Private Sub SpecialAddHeat32(ByVal lines As List(Of SpecialPrintLine), ByVal cls As String, ByVal runinfo As String, ByVal infos As String, ByVal qualified As String, ByVal data As String)
        If SpecialS(cls) = "" And SpecialS(runinfo) = "" And SpecialS(infos) = "" And SpecialS(qualified) = "" And SpecialS(data) = "" Then Exit Sub
        SpecialAdd(lines, cls, SpecialKindBold)
        SpecialAdd(lines, runinfo, SpecialKindText)
        SpecialAdd(lines, infos, SpecialKindText)
        SpecialAdd(lines, qualified, SpecialKindText)
        SpecialAddBlock(lines, data, SpecialKindMono)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
    End Sub

    ''' <summary>
    ''' Mode 33: head (pri_organisation, pri_title, pri_event_date, pri_info), then pri_class,
    ''' pri_data and pri_footline of index pageIndex.
    ''' </summary>
    Private Sub SpecialLayout33(ByVal lines As List(Of SpecialPrintLine), ByVal idx As Integer)
        SpecialAddListHead(lines, False)
        If idx < 0 Or idx > 999 Then Exit Sub
        SpecialAdd(lines, pri_class(idx), SpecialKindBold)
        SpecialAddBlock(lines, pri_data(idx), SpecialKindMono)
        If SpecialS(pri_footline(idx)) <> "" Then
            lines.Add(New SpecialPrintLine("", SpecialKindGap))
            SpecialAdd(lines, pri_footline(idx), SpecialKindBold)
        End If
    End Sub

    ''' <summary>
    ''' Mode 34 (lists to hang out): head, pri_class and the rider lines of pri_data of index
    ''' pageIndex, a separator line after the first pri_breakline riders (the qualified ones),
    ''' then pri_infos and, when pri_finalinfo_now is set, pri_finalinfo.
    ''' </summary>
    Private Sub SpecialLayout34(ByVal lines As List(Of SpecialPrintLine), ByVal idx As Integer)
        Dim rows() As String
        Dim i As Integer
        Dim brk As Integer

        SpecialAddListHead(lines, True)
        If idx < 0 Or idx > 999 Then Exit Sub
        SpecialAdd(lines, pri_class(idx), SpecialKindBold)

        rows = SpecialSplit(pri_data(idx))
        ' The MOTO lists store True (-1) here, the final lists the number of qualified riders;
        ' the continuation page of a class gets 0.
        brk = pri_breakline(idx)
        For i = 0 To rows.Length - 1
            lines.Add(New SpecialPrintLine(rows(i), SpecialKindMono))
            If brk > 0 And i + 1 = brk And i < rows.Length - 1 Then
                lines.Add(New SpecialPrintLine("", SpecialKindLine))
            End If
        Next

        If SpecialS(pri_infos(idx)) <> "" Or pri_finalinfo_now Then
            lines.Add(New SpecialPrintLine("", SpecialKindGap))
        End If
        SpecialAdd(lines, pri_infos(idx), SpecialKindText)
        If pri_finalinfo_now Then SpecialAdd(lines, pri_finalinfo, SpecialKindBold)
    End Sub

    ''' <summary>
    ''' Mode 35: head, then the three heats of index pageIndex, each with pri_moto, pri_run and
    ''' pri_class as heading, pri_motoruns, pri_qualified and the rider lines of pri_data (and
    ''' the same arrays ending in 1 and 2). An empty slot may carry only an end text in pri_run.
    ''' </summary>
    Private Sub SpecialLayout35(ByVal lines As List(Of SpecialPrintLine), ByVal idx As Integer)
        SpecialAddListHead(lines, True)
        If idx < 0 Or idx > 999 Then Exit Sub
        SpecialAddHeat35(lines, pri_moto(idx), pri_run(idx), pri_class(idx), pri_motoruns(idx), pri_qualified(idx), pri_data(idx))
        SpecialAddHeat35(lines, pri_moto1(idx), pri_run1(idx), pri_class1(idx), pri_motoruns1(idx), pri_qualified1(idx), pri_data1(idx))
        SpecialAddHeat35(lines, pri_moto2(idx), pri_run2(idx), pri_class2(idx), pri_motoruns2(idx), pri_qualified2(idx), pri_data2(idx))
    End Sub

    Private Sub SpecialAddHeat35(ByVal lines As List(Of SpecialPrintLine), ByVal moto As String, ByVal run As String, ByVal cls As String, ByVal motoruns As String, ByVal qualified As String, ByVal data As String)
        Dim head As String

        moto = SpecialS(moto) : run = SpecialS(run) : cls = SpecialS(cls)
        If moto = "" And run = "" And cls = "" And SpecialS(motoruns) = "" And SpecialS(qualified) = "" And SpecialS(data) = "" Then Exit Sub

        If moto = "" And cls = "" Then
            ' e.g. "END OF MOTO RUNS #1"
            head = run
        Else
            head = moto
            If run <> "" Then head &= "    Lauf Nr./Run No.: " & run
            If cls <> "" Then head &= "    " & cls
            head = Trim(head)
        End If
        SpecialAdd(lines, head, SpecialKindBold)
        SpecialAdd(lines, motoruns, SpecialKindText)
        SpecialAdd(lines, qualified, SpecialKindText)
        SpecialAddBlock(lines, data, SpecialKindMono)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
    End Sub

    ''' <summary>
    ''' Mode 42: the personal plan from the pp_ fields of modPERSONALPLAN.
    ''' </summary>
    Private Sub SpecialLayout42(ByVal lines As List(Of SpecialPrintLine))
        Dim i As Integer

        SpecialAddPageTitle(lines, pp_title)
        SpecialAdd(lines, pp_event, SpecialKindMono)
        SpecialAdd(lines, pp_location, SpecialKindMono)
        SpecialAdd(lines, pp_organisation, SpecialKindMono)
        SpecialAdd(lines, pp_oervno, SpecialKindMono)
        SpecialAdd(lines, pp_date, SpecialKindMono)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
        For i = 0 To pp_head.Length - 1
            SpecialAdd(lines, pp_head(i), SpecialKindText)
        Next
        SpecialAdd(lines, pp_line, SpecialKindMono)

        SpecialAdd(lines, pp_lic_head, SpecialKindMonoBold)
        For i = 0 To pp_lic_text.Length - 1
            SpecialAdd(lines, pp_lic_text(i), SpecialKindMono)
        Next
        SpecialAdd(lines, pp_line, SpecialKindMono)

        SpecialAdd(lines, pp_proof_head, SpecialKindMonoBold)
        For i = 0 To pp_proof_text.Length - 1
            SpecialAdd(lines, pp_proof_text(i), SpecialKindMono)
        Next
        SpecialAdd(lines, pp_line, SpecialKindMono)

        SpecialAdd(lines, pp_speak_head, SpecialKindMonoBold)
        For i = 0 To pp_speak_text.Length - 1
            SpecialAdd(lines, pp_speak_text(i), SpecialKindMono)
        Next
        SpecialAdd(lines, pp_line, SpecialKindMono)

        For i = 0 To pp_foot.Length - 1
            SpecialAdd(lines, pp_foot(i), SpecialKindText)
        Next
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
        SpecialAdd(lines, pp_signature, SpecialKindMono)
        SpecialAdd(lines, pp_signature_info, SpecialKindMono)
    End Sub

    ''' <summary>
    ''' Mode 43: the race report from the rr_ and rra_ fields of modRaceReport (German only, as
    ''' the form).
    ''' </summary>
    Private Sub SpecialLayout43(ByVal lines As List(Of SpecialPrintLine))
        Dim cat As Integer
        Dim slot As Integer
        Dim first As Boolean
        Dim catnames() As String = {"", "Lizenzklassen weiblich", "Lizenzklassen männlich", "Cruiser", "Amateurklassen", "Open Klassen"}

        SpecialAddPageTitle(lines, rr_title)
        SpecialAddLabeled(lines, "Veranstaltung:", rr_event)
        SpecialAddLabeled(lines, "Veranstalter:", rr_organisation)
        SpecialAddLabeled(lines, "Ort:", rr_location)
        SpecialAddLabeled(lines, "Datum:", rr_date)
        SpecialAddLabeled(lines, "ÖRV-Nr.:", rr_raceno)
        SpecialAddLabeled(lines, "Bahn:", rr_track)
        SpecialAddLabeled(lines, "Rennleiter:", rr_racedirector)
        SpecialAddLabeled(lines, "Chief Commissaire:", rr_chief)
        SpecialAddLabeled(lines, "Assistant:", rr_assistant)
        SpecialAddLabeled(lines, "Sanitätsdienst:", rr_medsupport)
        SpecialAddLabeled(lines, "Anzahl Funktionäre:", rr_numofficials)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))

        SpecialAdd(lines, "ZEITEN", SpecialKindBold)
        SpecialAddLabeled(lines, "Beginn:", rr_timestart)
        SpecialAddLabeled(lines, "Ende:", rr_timeend)
        SpecialAddLabeled(lines, "Siegerehrung:", rr_timeceremony)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))

        SpecialAddLabeled(lines, "Bahnbesichtigung:", SpecialS(rr_trackok) & "  -  " & SpecialS(rr_trackinfo))
        SpecialAddLabeled(lines, "Bußgelder vergessene Lizenzen:", SpecialS(rr_forgotlics) & " €")
        SpecialAddLabeled(lines, "Personalplan liegt bei:", SpecialYesNo(rr_personalplan))
        SpecialAddLabeled(lines, "Nennliste liegt bei:", SpecialYesNo(rr_registrationlist))
        SpecialAddLabeled(lines, "Ergebnisliste liegt bei:", SpecialYesNo(rr_resultlist))
        lines.Add(New SpecialPrintLine("", SpecialKindGap))

        SpecialAdd(lines, "FAHRER", SpecialKindBold)
        SpecialAddLabeled(lines, "Fahrer gesamt:", CStr(rr_riderssum))
        SpecialAddLabeled(lines, "Fahrer ohne Open:", CStr(rr_ridersreg))
        SpecialAddLabeled(lines, "Fahrer Open:", CStr(rr_ridersopen))
        first = True
        For cat = 1 To 5
            For slot = 1 To 7
                If SpecialS(rra_class(cat, slot)) <> "" Then
                    If first Then
                        SpecialAdd(lines, "  " & LeftString("Klasse", 32) & LeftString("Alter", 8) & RightString("Fahrer", 6), SpecialKindMonoBold)
                        first = False
                    End If
                    If slot = 1 OrElse SpecialS(rra_class(cat, slot - 1)) = "" Then
                        SpecialAdd(lines, catnames(cat), SpecialKindMonoBold)
                    End If
                    SpecialAdd(lines, "  " & LeftString(rra_class(cat, slot), 32) & LeftString(SpecialS(rra_classage(cat, slot)), 8) & RightString(CStr(rra_classriders(cat, slot)), 6), SpecialKindMono)
                End If
            Next
        Next
        lines.Add(New SpecialPrintLine("", SpecialKindGap))

        SpecialAdd(lines, "Penalties/Proteste:", SpecialKindBold)
        SpecialAdd(lines, rr_penalties, SpecialKindText)
        SpecialAdd(lines, "Verletzungen:", SpecialKindBold)
        SpecialAdd(lines, rr_injuries, SpecialKindText)
        SpecialAdd(lines, "Bemerkungen/Verbesserungen:", SpecialKindBold)
        SpecialAdd(lines, rr_remarks, SpecialKindText)
    End Sub

    ''' <summary>
    ''' Mode 44: the invoice from the iv_ fields of modINVOICE; one row per rider 1 to
    ''' iv_riders with the four class fees (empty when 0) and their sum, then the total.
    ''' </summary>
    Private Sub SpecialLayout44(ByVal lines As List(Of SpecialPrintLine))
        Dim i As Integer
        Dim c As Integer
        Dim n As Integer
        Dim row As String
        Dim sum As Single
        Dim total As Single = 0

        SpecialAddPageTitle(lines, "")
        SpecialAddLabeled(lines, lang("Datum:", "Date:"), iv_date)
        SpecialAddLabeled(lines, lang("Kunde:", "Customer:"), iv_customer)
        SpecialAddLabeled(lines, lang("Veranstaltung:", "Event:"), iv_event)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
        SpecialAdd(lines, iv_reason, SpecialKindBold)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))

        row = RightString(lang("Nr", "No"), 3) & " " & LeftString(lang("Fahrer", "Rider"), 30)
        For c = 1 To 4
            row &= RightString(lang("Klasse ", "Class ") & c, 10)
        Next
        row &= RightString(lang("Summe", "Sum"), 11)
        SpecialAdd(lines, row, SpecialKindMonoBold)

        n = Math.Min(iv_riders, iv_rider.Length - 1)
        For i = 1 To n
            sum = 0
            row = RightString(CStr(i), 3) & " " & LeftString(SpecialS(iv_rider(i)), 30)
            For c = 1 To 4
                If iv_fee(i, c) <> 0 Then
                    row &= RightString(Format(iv_fee(i, c), "0.00"), 10)
                Else
                    row &= Space(10)
                End If
                sum += iv_fee(i, c)
            Next
            row &= RightString(Format(sum, "0.00"), 11)
            total += sum
            SpecialAdd(lines, row, SpecialKindMono)
        Next
        SpecialAdd(lines, New String("-"c, 85), SpecialKindMono)
        SpecialAdd(lines, LeftString(lang("Gesamt", "Total"), 74) & RightString(Format(total, "0.00"), 11), SpecialKindMonoBold)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
        SpecialAdd(lines, iv_cashmode, SpecialKindText)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Building helpers
    '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Head of the list modes: pri_organisation, pri_title, pri_event_date, pri_officials (only
    ''' when withOfficials, modes 32, 34, 35) and pri_info.
    ''' </summary>
    Private Sub SpecialAddListHead(ByVal lines As List(Of SpecialPrintLine), ByVal withOfficials As Boolean)
        SpecialAdd(lines, pri_organisation, SpecialKindBold)
        SpecialAdd(lines, pri_title, SpecialKindTitle)
        SpecialAdd(lines, pri_event_date, SpecialKindMono)
        If withOfficials Then SpecialAdd(lines, pri_officials, SpecialKindMono)
        SpecialAdd(lines, pri_info, SpecialKindMono)
        lines.Add(New SpecialPrintLine("", SpecialKindLine))
    End Sub

    ''' <summary>
    ''' Title of the one-page modes: pri_title, and the page's own title below it unless that
    ''' already contains pri_title.
    ''' </summary>
    Private Sub SpecialAddPageTitle(ByVal lines As List(Of SpecialPrintLine), ByVal own As String)
        Dim t As String = SpecialS(pri_title)
        own = SpecialS(own)
        If t <> "" And InStr(own, t, CompareMethod.Text) = 0 Then SpecialAdd(lines, t, SpecialKindTitle)
        SpecialAdd(lines, own, SpecialKindTitle)
        lines.Add(New SpecialPrintLine("", SpecialKindGap))
    End Sub

    ''' <summary>
    ''' Adds a text when it is not empty. Fixed-width kinds are split into single lines.
    ''' </summary>
    Private Sub SpecialAdd(ByVal lines As List(Of SpecialPrintLine), ByVal text As String, ByVal kind As Integer)
        If SpecialS(text) = "" Then Exit Sub
        If kind = SpecialKindMono Or kind = SpecialKindMonoBold Then
            SpecialAddBlock(lines, text, kind)
        Else
            lines.Add(New SpecialPrintLine(text, kind))
        End If
    End Sub

    ''' <summary>
    ''' Adds every line of a block (lines ended by vbCrLf), empty ones included.
    ''' </summary>
    Private Sub SpecialAddBlock(ByVal lines As List(Of SpecialPrintLine), ByVal text As String, ByVal kind As Integer)
        For Each s As String In SpecialSplit(text)
            lines.Add(New SpecialPrintLine(s, kind))
        Next
    End Sub

    ''' <summary>
    ''' Fixed-width "label  value" line(s); further lines of the value are indented.
    ''' </summary>
    Private Sub SpecialAddLabeled(ByVal lines As List(Of SpecialPrintLine), ByVal label As String, ByVal value As String)
        Dim rows() As String = SpecialSplit(value)
        Dim i As Integer
        Dim w As Integer = Math.Max(22, Len(label) + 1)

        If rows.Length = 0 Then
            lines.Add(New SpecialPrintLine(label, SpecialKindMono))
            Exit Sub
        End If
        For i = 0 To rows.Length - 1
            If i = 0 Then
                lines.Add(New SpecialPrintLine(LeftString(label, w) & rows(i), SpecialKindMono))
            Else
                lines.Add(New SpecialPrintLine(Space(w) & rows(i), SpecialKindMono))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Splits a text at its line breaks; a break at the very end makes no extra empty line.
    ''' </summary>
    Private Function SpecialSplit(ByVal text As String) As String()
        Dim t As String = SpecialS(text).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        If t = "" Then Return New String() {}
        If t.EndsWith(vbLf) Then t = t.Substring(0, t.Length - 1)
        Return t.Split(CChar(vbLf))
    End Function

    Private Function SpecialS(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s
    End Function

    Private Function SpecialYesNo(ByVal b As Boolean) As String
        If b Then Return "Ja"
        Return "Nein"
    End Function

    Private Function SpecialLimit() As Integer
        If pri_limit > 999 Then Return 999
        Return pri_limit
    End Function

    '------------------------------------------------------------------------------------------
    ' Drawing
    '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Draws the lines from the top of area down. The base size starts at 10 pt and goes down
    ''' in half points (to 5 pt at least) until the widest fixed-width line fits the width and all
    ''' lines fit the height. Fixed-width lines made only of - _ = are rules: they do not count
    ''' for the width and are cut to it.
    ''' </summary>
    Private Sub SpecialRender(ByVal g As Graphics, ByVal area As Rectangle, ByVal lines As List(Of SpecialPrintLine))
        Dim size As Single = SpecialMaxSize
        Dim fits As Boolean

        If lines.Count = 0 Then Exit Sub
        Do
            fits = SpecialLayoutAt(g, area, lines, size, False)
            If fits Or size <= SpecialMinSize Then Exit Do
            size -= 0.5F
        Loop
        SpecialLayoutAt(g, area, lines, size, True)
    End Sub

    ''' <summary>
    ''' Measures (draw False) or draws (draw True) all lines with base size size; returns True
    ''' when they fit area.
    ''' </summary>
    Private Function SpecialLayoutAt(ByVal g As Graphics, ByVal area As Rectangle, ByVal lines As List(Of SpecialPrintLine), ByVal size As Single, ByVal draw As Boolean) As Boolean
        Dim y As Single = area.Top
        Dim x As Single = area.Left
        Dim w As Single = area.Width
        Dim h As Single
        Dim maxw As Single = 0
        Dim t As String
        Dim f As Font
        Dim n As Integer

        Using fTitle As New Font(SpecialFontText, size * 1.4F, FontStyle.Bold, GraphicsUnit.Point),
              fBold As New Font(SpecialFontText, size * 1.1F, FontStyle.Bold, GraphicsUnit.Point),
              fText As New Font(SpecialFontText, size, FontStyle.Regular, GraphicsUnit.Point),
              fMono As New Font(SpecialFontMono, size, FontStyle.Regular, GraphicsUnit.Point),
              fMonoBold As New Font(SpecialFontMono, size, FontStyle.Bold, GraphicsUnit.Point),
              sf As New StringFormat(StringFormat.GenericTypographic),
              pen As New Pen(Color.Black, 1.5F)

            Dim monoH As Single = fMono.GetHeight(g)
            Dim charW As Single = g.MeasureString(New String("-"c, 40), fMono, New PointF(0, 0), sf).Width / 40.0F

            For Each ln As SpecialPrintLine In lines
                Select Case ln.Kind
                    Case SpecialKindMono, SpecialKindMonoBold
                        If ln.Kind = SpecialKindMono Then f = fMono Else f = fMonoBold
                        t = ln.Text.TrimEnd()
                        h = monoH
                        If SpecialIsRule(t) Then
                            ' Cut rules to the width.
                            If charW > 0 Then n = CInt(Math.Floor(w / charW)) Else n = t.Length
                            If t.Length > n Then t = t.Substring(0, Math.Max(0, n))
                        ElseIf t <> "" Then
                            maxw = Math.Max(maxw, g.MeasureString(t, f, New PointF(0, 0), sf).Width)
                        End If
                        If draw And t <> "" Then g.DrawString(t, f, Brushes.Black, x, y, sf)
                    Case SpecialKindGap
                        h = monoH / 2
                    Case SpecialKindLine
                        h = monoH / 2
                        If draw Then g.DrawLine(pen, x, y + h / 2, x + w, y + h / 2)
                    Case Else
                        If ln.Kind = SpecialKindTitle Then
                            f = fTitle
                        ElseIf ln.Kind = SpecialKindBold Then
                            f = fBold
                        Else
                            f = fText
                        End If
                        h = g.MeasureString(ln.Text, f, New SizeF(w, 100000.0F), sf).Height
                        If h < f.GetHeight(g) Then h = f.GetHeight(g)
                        If draw Then g.DrawString(ln.Text, f, Brushes.Black, New RectangleF(x, y, w, h + monoH), sf)
                        If ln.Kind = SpecialKindTitle Then h += monoH / 4
                End Select
                y += h
            Next
        End Using

        Return maxw <= w And (y - area.Top) <= area.Height
    End Function

    Private Function SpecialIsRule(ByVal t As String) As Boolean
        If t.Length < 20 Then Return False
        For Each ch As Char In t
            If ch <> "-"c And ch <> "_"c And ch <> "="c Then Return False
        Next
        Return True
    End Function

End Class
