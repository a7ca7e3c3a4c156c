''' <summary>
''' Normalises a scanned barcode string in two passes. The first pass turns every character that is
''' not an ASCII digit or letter into an underscore, so "A-1" becomes "A_1". The second pass swaps Z
''' with Y, in both cases, one character at a time; zreset only stops the original character being
''' copied as well. So "Zy9" returns "Yz9". The output has the same length as the input, and an
''' empty input returns an empty string.
''' </summary>
Module modBarcode

    Public Function CleanBarcode(ByVal raw As String) As String
        Dim clean As String = ""
        Dim _line As String = ""
        Dim _char As String
        Dim ascii As Integer
        Dim length, i As Integer
        Dim zreset As Boolean

        length = Len(raw)
        CleanBarcode = ""
        zreset = False

        For i = 1 To length
            _char = Mid(raw, i, 1)
            ascii = Asc(_char)
            If (ascii >= 48 And ascii <= 57) Or (ascii >= 65 And ascii <= 90) Or (ascii >= 97 And ascii <= 122) Then
                clean = clean + _char
            Else
                clean = clean & "_"
            End If
        Next i

        For i = 1 To length
            _char = Mid(clean, i, 1)

            If _char = "Z" And zreset = False Then
                _line = _line & "Y"
                zreset = True
            End If

            If _char = "z" And zreset = False Then
                _line = _line & "y"
                zreset = True
            End If

            If _char = "Y" And zreset = False Then
                _line = _line & "Z"
                zreset = True
            End If

            If _char = "y" And zreset = False Then
                _line = _line & "z"
                zreset = True
            End If

            If zreset = False Then
                _line = _line & _char
            End If
            zreset = False

        Next i

        Return _line

    End Function

End Module
