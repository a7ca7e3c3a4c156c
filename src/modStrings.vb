' Helpers for fixed-width text output and lenient parsing: padding or cutting strings to a width,
' building rule lines, appending pieces, finding and extracting text after a marker, and turning
' text into an Integer with a fallback value. GetYear depends on CInt_1, so an unreadable year
' becomes -1 and is shown as "????".
Option Explicit On
Module modStrings
    Function fStars(ByVal le As Integer) As String
        Dim s As String
        s = "****************************************************************************************************************************************************************"
        ' Left never returns more than the whole pattern, so a width above its length gives a
        ' shorter string.
        fStars = Left(s, le)
    End Function
    Function fLine(ByVal le As Integer) As String
        Dim s As String
        s = "----------------------------------------------------------------------------------------------------------------------------------------------------------------"
        fLine = Left(s, le)
    End Function
    Public Sub AddStrings(ByRef sText As String, ByVal ParamArray aTexts() As String)
        Dim i As Integer
        sText = sText
        With aTexts
            For i = 0 To .Length - 1
                ' Each extra argument is appended in order straight onto the caller's variable,
                ' since sText is ByRef.
                sText = sText + aTexts(i)
            Next i
        End With
    End Sub
    Function LeftString(ByVal stext As String, ByVal ilen As Integer) As String
        On Error Resume Next
        Dim text As String = ""
        ' Padding and then cutting makes the result exactly ilen wide, so "ab" with 4 gives "ab
        ' ".
        text = stext + Space(255)
        LeftString = Left(text, ilen)
    End Function
    Function RightString(ByVal stext As String, ByVal ilen As Integer) As String
        On Error Resume Next
        Dim text As String = ""
        text = Space(255) + stext
        ' Right-aligns instead, so "ab" with 4 gives "  ab".
        RightString = Right(text, ilen)
    End Function
    Function GetYear(ByVal dt As String) As String
        Dim i As Integer = 1900
        If Len(dt) > 4 Then
            i = CInt_1(Right(dt, 4))
        Else
            i = CInt_1(dt)
        End If
        ' Both bounds are exclusive, so only 1901 through 2012 pass; "12/05/1999" yields "1999".
        If i > 1900 And i < 2013 Then
            GetYear = CStr(i)
        Else
            GetYear = "????"
        End If
    End Function
    Function IsString(ByVal text As String, ByVal mask As String) As Boolean
        Dim leng As Integer
        Dim pos As Integer
        On Error Resume Next
        Dim b As Boolean = False
        leng = Len(mask)
        pos = InStr(text, mask)
        If pos > 0 Then
            b = True
        End If
        IsString = b
    End Function
    Sub GetTokenRest(ByRef text As String, ByRef token As String, ByVal mask As String, ByVal leng As Integer)
        Dim pos As Integer
        Dim erest As Integer
        On Error Resume Next
        pos = InStr(text, mask)
        If pos > 0 Then
            ' Token is leng characters after the first mask, and text keeps what follows it:
            ' "id=12345x", mask "id=", leng 3 gives token "123" and text "45x". With no match,
            ' both stay unchanged.
            erest = pos + Len(mask)
            token = Mid(text, erest, leng)
            erest = Len(text) - (erest + leng) + 1
            text = Right(text, erest)
        End If
    End Sub
    Function CInt0(ByVal sval As String) As Integer
        Dim iSt As Integer = 0
        Try
            ' Implicit conversion; any failure, such as "" or "abc", returns the default 0.
            iSt = sval
            CInt0 = iSt
        Catch ex As Exception
            CInt0 = iSt
        End Try
    End Function
    Function CInt_1(ByVal sval As String) As Integer
        Dim iSt As Integer = -1
        Try
            iSt = sval
            CInt_1 = iSt
        Catch ex As Exception
            CInt_1 = iSt
        End Try
    End Function
    Function CInt99(ByVal sval As String) As Integer
        Dim iSt As Integer = 99
        Try
            iSt = sval
            CInt99 = iSt
        Catch ex As Exception
            CInt99 = iSt
        End Try
    End Function


End Module
