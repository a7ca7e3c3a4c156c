Imports System.Drawing.Printing

''' <summary>
''' Prints the shared print buffer of modFormatPrint; pri_mode chooses the layout:
''' 40 certificates, 41 result lists, 32 to 35 and 42 to 44 the pages of clsListviewPrint.SpecialPageLayouts.vb
''' (SpecialPageCount, DrawSpecialPage), every other mode a table or list, one buffer page
''' pri_data(p) per printed page in a fixed-width font. Only the pages chosen in frmPRINTSTART are
''' printed (modPRINT: PrintAllPages or PrintPage(n), n counted from 1).
''' </summary>
Partial Public Class clsListviewPrint

    Public Copies As Integer = 1
    Public Preview As Boolean = False
    Public Landscape As Boolean = False
    Public ListviewAlignCenter As Boolean = False
    ''' <summary>
    ''' Nothing or "" prints on the default printer.
    ''' </summary>
    Public PrinterName As String = Nothing

    Private Const classname As String = "clsListviewPrint"
    Private Const ListFont As String = "Courier New"
    Private Const ListSize As Single = 10

    Private WithEvents mDoc As PrintDocument
    ' One entry per page of the document: buffer page p, first body line, number of body lines.
    Private mPages As List(Of Integer())
    Private mNext As Integer
    ' Layout of the tables, lists and result lists, worked out on the first page.
    Private mBody()() As String
    Private mHead As List(Of String)
    Private mHeadBold As List(Of Boolean)
    Private mFoot As List(Of String)
    Private mFont As Font
    Private mBold As Font
    Private mLineH As Single
    Private mLeft As Single

    ''' <summary>
    ''' The ListView and the title handed in are not printed: the callers leave the ListView
    ''' empty and pass a placeholder title, the pages come from the print buffer.
    ''' </summary>
    Public Sub New(ByVal lv As ListView, ByVal title As String)
    End Sub

    ''' <summary>
    ''' Shows the preview (Preview) or prints Copies copies on PrinterName. The callers always pass
    ''' Nothing for pdfName; it is not used.
    ''' </summary>
    Public Sub Print(Optional ByVal pdfName As String = Nothing)
        Try
            mDoc = New PrintDocument
            mDoc.DocumentName = "BMX Race"
            If PrinterName <> "" Then mDoc.PrinterSettings.PrinterName = PrinterName
            mDoc.PrinterSettings.Copies = CShort(Math.Max(1, Math.Min(Copies, 999)))
            mDoc.DefaultPageSettings.Landscape = Landscape
            If Landscape And Not Preview And Type.GetType("Mono.Runtime") IsNot Nothing Then
                ' Mono hands "landscape" on to CUPS, which then turns every page after the first
                ' once more onto a portrait area: the turned sheet goes as a paper size instead.
                With mDoc.DefaultPageSettings
                    .PaperSize = New PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width)
                    .Landscape = False
                End With
            End If
            mDoc.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)
            If Preview Then
                Using dlg As New PrintPreviewDialog
                    dlg.Document = mDoc
                    dlg.WindowState = FormWindowState.Maximized
                    dlg.ShowDialog()
                End Using
            Else
                mDoc.Print()
            End If
        Catch ex As Exception
            LogError(Err, classname, "Print")
            MsgBox("Error while printing: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        Finally
            If mDoc IsNot Nothing Then mDoc.Dispose()
        End Try
    End Sub

    Private Sub mDoc_BeginPrint(sender As Object, e As PrintEventArgs) Handles mDoc.BeginPrint
        ' The preview dialog prints the document again, so every run starts from the first page.
        mPages = Nothing
        mNext = 0
    End Sub

    Private Sub mDoc_EndPrint(sender As Object, e As PrintEventArgs) Handles mDoc.EndPrint
        If mFont IsNot Nothing Then mFont.Dispose() : mFont = Nothing
        If mBold IsNot Nothing Then mBold.Dispose() : mBold = Nothing
    End Sub

    Private Sub mDoc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles mDoc.PrintPage
        Try
            ' Mono prints in points (1/72 inch) instead of 1/100 inch, on one Graphics for all pages;
            ' its preview draws landscape pages on portrait sheets, so they are turned there.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                e.Graphics.ResetTransform()
                If mDoc.PrintController Is Nothing OrElse Not mDoc.PrintController.IsPreview Then
                    e.Graphics.ScaleTransform(0.72F, 0.72F)
                ElseIf Landscape And e.PageBounds.Width < e.PageBounds.Height Then
                    e.Graphics.TranslateTransform(0, e.PageBounds.Height)
                    e.Graphics.RotateTransform(-90)
                End If
            End If
            If mPages Is Nothing Then MakePages(e.Graphics, e.MarginBounds)
            mNext = NextPage(mNext)
            If mNext >= mPages.Count Then
                ' No page to print (empty buffer or no chosen page in it).
                e.Cancel = True
                Exit Sub
            End If
            Select Case pri_mode
                Case 32, 33, 34, 35, 42, 43, 44
                    DrawSpecialPage(e.Graphics, e.MarginBounds, mPages(mNext)(0))
                Case 40
                    DrawCertificate(e.Graphics, e.MarginBounds, mPages(mNext)(0))
                Case Else
                    DrawListPage(e.Graphics, e.MarginBounds, mNext)
            End Select
            mNext = NextPage(mNext + 1)
            e.HasMorePages = mNext < mPages.Count
        Catch ex As Exception
            LogError(Err, classname, "PrintPage")
            MsgBox("Error while printing a page: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
            e.HasMorePages = False
        End Try
    End Sub

    ''' <summary>
    ''' The first chosen page from index i on (0-based), or mPages.Count when there is none.
    ''' </summary>
    Private Function NextPage(ByVal i As Integer) As Integer
        Do While i < mPages.Count AndAlso Not (PrintAllPages OrElse modPRINT.PrintPage(i + 1))
            i += 1
        Loop
        Return i
    End Function

    Private Sub MakePages(ByVal g As Graphics, ByVal area As Rectangle)
        Dim p, i, n, maxChars, maxLines, fixedLines, perPage As Integer
        Dim charW, lineH, size As Single
        mPages = New List(Of Integer())
        Select Case pri_mode
            Case 32, 33, 34, 35, 42, 43, 44
                For i = 0 To SpecialPageCount() - 1
                    mPages.Add(New Integer() {i, 0, 0})
                Next
            Case 40
                ' pri_limit is the last certificate, -1 for none.
                For p = 0 To pri_limit
                    mPages.Add(New Integer() {p, 0, 0})
                Next
            Case Else
                ' Some callers leave pri_limit at -1 with their only page in pri_data(0).
                n = Math.Max(pri_limit, 0)
                mHead = New List(Of String)
                mHeadBold = New List(Of Boolean)
                AddHead(pri_organisation, True)
                AddHead(pri_title, True)
                AddHead(pri_event_date, False)
                AddHead(pri_officials, False)
                AddHead(pri_info, True)
                mFoot = New List(Of String)
                If pri_mode <> 41 Then
                    If pri_footlineFixedBold <> "" Then mFoot.Add(pri_footlineFixedBold)
                    If pri_footlineFixed <> "" Then mFoot.Add(pri_footlineFixed)
                End If
                ' head, blank line, (class and blank line), body, blank line, foot, page number
                fixedLines = mHead.Count + 1 + mFoot.Count + 2
                If pri_mode = 41 Then fixedLines += 2
                maxChars = 0
                For Each s As String In mHead.Concat(mFoot)
                    maxChars = Math.Max(maxChars, Len(s))
                Next
                maxLines = 0
                ReDim mBody(n)
                For p = 0 To n
                    mBody(p) = SplitLines(pri_data(p))
                    For Each s As String In mBody(p)
                        maxChars = Math.Max(maxChars, Len(s))
                    Next
                    If pri_mode = 41 Then maxChars = Math.Max(maxChars, Len(pri_class(p)))
                    maxLines = Math.Max(maxLines, mBody(p).Length)
                Next
                ' 10 pt, smaller when the widest line does not fit the width; also smaller (down
                ' to 7 pt) when the longest page does not fit the height. Longer pages go on.
                Using f As New Font(ListFont, ListSize)
                    lineH = f.GetHeight(g)
                End Using
                charW = CharWidth(g, ListSize)
                size = ListSize
                If maxChars * charW > area.Width Then size = ListSize * area.Width / (maxChars * charW)
                ' Mono draws each glyph at its width rounded for the size, which can be wider than
                ' the 10 pt width scaled down: measured again at the size until the line fits.
                Do While size > 1 And maxChars * CharWidth(g, size) > area.Width
                    size -= 0.1F
                Loop
                Dim hsize As Single = ListSize * area.Height / ((fixedLines + maxLines) * lineH)
                If hsize < size Then size = Math.Max(hsize, Math.Min(size, 7))
                mFont = New Font(ListFont, size)
                mBold = New Font(ListFont, size, FontStyle.Bold)
                mLineH = lineH * size / ListSize
                mLeft = area.Left
                If ListviewAlignCenter Then mLeft += Math.Max(0, (area.Width - maxChars * CharWidth(g, size)) / 2)
                perPage = Math.Max(1, CInt(Int(area.Height / mLineH)) - fixedLines)
                For p = 0 To n
                    i = 0
                    Do
                        mPages.Add(New Integer() {p, i, Math.Min(perPage, mBody(p).Length - i)})
                        i += perPage
                    Loop While i < mBody(p).Length
                Next
        End Select
    End Sub

    Private Function CharWidth(ByVal g As Graphics, ByVal size As Single) As Single
        Using f As New Font(ListFont, size)
            Return g.MeasureString(New String("X"c, 100), f, PointF.Empty, StringFormat.GenericTypographic).Width / 100
        End Using
    End Function

    Private Sub AddHead(ByVal text As String, ByVal bold As Boolean)
        If text <> "" Then
            mHead.Add(text)
            mHeadBold.Add(bold)
        End If
    End Sub

    ''' <summary>
    ''' The lines of a buffer page; callers end lines with vbCrLf / vbNewLine, a trailing line
    ''' break gives no extra line.
    ''' </summary>
    Private Function SplitLines(ByVal text As String) As String()
        If text = "" Then Return New String() {}
        text = Replace(Replace(text, vbCrLf, vbLf), vbCr, vbLf)
        If text.EndsWith(vbLf) Then text = text.Substring(0, text.Length - 1)
        Return text.Split(CChar(vbLf))
    End Function

    ''' <summary>
    ''' Head (pri_organisation, pri_title, pri_event_date, pri_officials, pri_info where set), for
    ''' result lists the class, then the body lines of the page, at the foot pri_footlineFixedBold
    ''' and pri_footlineFixed (not for result lists) and the page number.
    ''' </summary>
    Private Sub DrawListPage(ByVal g As Graphics, ByVal area As Rectangle, ByVal pageIndex As Integer)
        Dim pg() As Integer = mPages(pageIndex)
        Dim y As Single = area.Top
        Dim i As Integer
        For i = 0 To mHead.Count - 1
            g.DrawString(mHead(i), If(mHeadBold(i), mBold, mFont), Brushes.Black, mLeft, y)
            y += mLineH
        Next
        y += mLineH
        If pri_mode = 41 Then
            g.DrawString(pri_class(pg(0)), mBold, Brushes.Black, mLeft, y)
            y += 2 * mLineH
        End If
        For i = pg(1) To pg(1) + pg(2) - 1
            g.DrawString(mBody(pg(0))(i), mFont, Brushes.Black, mLeft, y)
            y += mLineH
        Next
        y = area.Bottom - mLineH * (mFoot.Count + 1)
        For i = 0 To mFoot.Count - 1
            g.DrawString(mFoot(i), If(i = 0 And pri_footlineFixedBold <> "", mBold, mFont), Brushes.Black, mLeft, y)
            y += mLineH
        Next
        Using sf As New StringFormat
            sf.Alignment = StringAlignment.Far
            g.DrawString(lang("Seite ", "Page ") & (pageIndex + 1), mFont, Brushes.Black, area.Right, y, sf)
        End Using
    End Sub

    ''' <summary>
    ''' Field f = 0..8 of certificate p: priText(p, f) in font priFont(f), size priFontSize(f, 1),
    ''' top priFontSize(f, 2) mm from the paper edge, centred on priFontSize(f, 3) mm (on the
    ''' middle of the paper when that is 0; the margins are equal, so the middle of area).
    ''' </summary>
    Private Sub DrawCertificate(ByVal g As Graphics, ByVal area As Rectangle, ByVal p As Integer)
        Dim f As Integer
        Dim x, y As Single
        Dim sFont As String
        For f = 0 To 8
            If priText(p, f) <> "" And priFontSize(f, 1) > 0 Then
                sFont = priFont(f)
                If sFont = "" Then sFont = "Arial"
                Using fnt As New Font(sFont, priFontSize(f, 1))
                    ' 1 mm = 100 / 25.4 hundredths of an inch
                    x = CSng(priFontSize(f, 3) * 100 / 25.4)
                    If priFontSize(f, 3) <= 0 Then x = (area.Left + area.Right) / 2.0F
                    y = CSng(priFontSize(f, 2) * 100 / 25.4)
                    x -= g.MeasureString(priText(p, f), fnt).Width / 2
                    g.DrawString(priText(p, f), fnt, Brushes.Black, x, y)
                End Using
            End If
        Next
    End Sub

End Class
