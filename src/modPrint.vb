''' <summary>
''' Parses a page list string into up to 501 page numbers and answers whether a given page is in
''' that list. GetPrintPages must run before PrintPage.
''' </summary>
Module modPRINT
    Public PrintAllPages As Boolean
    Public PrintPageNumber(500) As Integer
    Public Sub ClearPrintPages()
        Dim i As Integer
        For i = 0 To 500
            PrintPageNumber(i) = 0
        Next i
    End Sub
    Public Sub GetPrintPages(ByVal pages As String)
        Dim i As Integer
        Dim pstr As String
        Dim k As Integer = 0

        ClearPrintPages()
        For i = 1 To Len(pages)
            pstr = Mid(pages, i, 1)
            If pstr >= "0" And pstr <= "9" Then
                ' Digits are appended as text and converted back to a number, so "1,12" gives
                ' slots 1 and 12. Other characters are skipped, and once k reaches 500 every later
                ' entry is added to the last slot.
                PrintPageNumber(k) = PrintPageNumber(k) & CStr(CInt(pstr))
            End If
            If pstr = "," Or pstr = ";" Then
                k = k + 1
            End If
            If k > 500 Then k = 500
        Next i
        k = 0
    End Sub
    Public Function PrintPage(ByVal page As Integer) As Boolean
        Dim i As Integer
        Dim prt As Boolean = False
        For i = 0 To 500
            ' Unused slots hold 0, so page 0 matches whenever the list has fewer than 501 entries.
            If PrintPageNumber(i) = page Then prt = True : Exit For
        Next i
        Return prt
    End Function

End Module
