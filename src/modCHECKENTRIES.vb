''' <summary>
''' Normalises imported entry fields into fixed text forms: dates as dd.mm.yyyy or a four-digit
''' year, names with set capitalisation, whole and two-decimal numbers, a track letter, yes/no,
''' gender and three-letter nation codes. Each function works only on its argument and keeps no
''' state. Several catch conversion errors and return a fallback such as "0", "A" or "0000" instead
''' of throwing. For example, "5.3.2001" becomes "05.03.2001", a bare "2001" becomes "01.01.2001",
''' and "anna-lena" becomes "Anna-Lena", while leading and repeated spaces or hyphens are dropped
''' from first names.
''' </summary>
Module modCHECKENTRIES

    Public Function CheckDoB(ByVal sDoB As String) As String
        Dim sformat As String
        Dim sdate As String
        Dim DoB As String
        Dim ipos As Integer
        Dim ilen As Integer
        Dim schar As String
        Dim sday As String
        Dim smonth As String
        Dim syear As String
        Dim idot As Integer
        Dim ret1 As String


        Try
            ret1 = "?"

            If Len(sDoB) < 5 Then
                ' only year ?
                sformat = Format(CInt(sDoB), "0000")
                DoB = "01.01." & sformat
                ret1 = DoB

            Else
                Dim satz(2) As String
                ilen = Len(sDoB)
                idot = 0
                sday = ""
                smonth = ""
                syear = ""
                For ipos = 1 To ilen
                    schar = Mid$(sDoB, ipos, 1)
                    If schar = "." Then
                        idot = idot + 1
                    Else
                        If idot = 0 Then sday = sday & schar
                        If idot = 1 Then smonth = smonth & schar
                        If idot = 2 Then syear = syear & schar
                    End If
                Next ipos
                sformat = Format(CInt(sday), "00") & "." & Format(CInt(smonth), "00") & "." & Format(CInt(syear), "0000")
                DoB = sformat
                ret1 = DoB
            End If

            CheckDoB = ret1

            Exit Function
        Catch ex As Exception
            CheckDoB = "0000"
        End Try


    End Function

    Public Function GetAgegroup1(ByVal sDoB As String) As String
        Dim ipos As Integer
        Dim ilen As Integer
        Dim schar As String
        Dim idot As Boolean
        Dim sout As String
        Dim ret1, ret2 As String

        ret2 = "0000"
        Try
            idot = False
            ilen = Len(sDoB)
            sout = ""
            For ipos = ilen To 1 Step -1
                schar = Mid$(sDoB, ipos, 1)
                If schar = "." Then
                    idot = True
                End If
                If idot = False Then
                    sout = schar & sout
                End If
            Next ipos
            ret1 = Format(CInt(sout), "0000")
            ret2 = ret1
            GetAgegroup1 = ret1
        Catch
            GetAgegroup1 = ret2
        End Try
    End Function


    Public Function CheckFirstnameOld(ByVal sname As String) As String
        Dim ret1 As String
        Dim lname, rname, firstchar As String


        ret1 = "?"
        Try
            lname = LCase(sname)
            If Len(lname) > 1 Then
                firstchar = UCase(Left(lname, 1))
                rname = Right(lname, Len(lname) - 1)
                ret1 = firstchar & rname
            End If
            CheckFirstnameOld = ret1
        Catch
            CheckFirstnameOld = ret1
        End Try

    End Function

    Public Function CheckFirstname(ByVal sname As String) As String
        Dim sChar As String
        Dim i, iLen As Integer
        Dim ret1 As String
        Dim bSet As Boolean
        Dim bSkip As Boolean
        Dim aFirst As Boolean

        bSet = True
        aFirst = False
        ret1 = ""
        iLen = Len(sname)

        bSet = True
        For i = 1 To iLen

            sChar = Mid(sname, i, 1)

            If Not bSet Then
                ret1 = ret1 & LCase(sChar)
            End If

            ' bSet ' bei space oder minus setzen...
            If sChar = " " Or sChar = "-" Then
                bSet = True
                aFirst = True
            End If

            ' okay, bSet... markieren
            If bSet = True Then
                If sChar <> " " And Not sChar = "-" Then
                    If Not aFirst Then
                        ret1 = ret1 & UCase(sChar)
                        bSet = False
                    End If
                End If
            End If

            ' space oder minus ?
            If sChar = " " Or sChar = "-" Then
                If Not aFirst Then
                    ret1 = ret1 & sChar
                    bSet = True
                End If
            End If

            aFirst = False
        Next i

        CheckFirstname = ret1

    End Function

    Public Function CheckLastname(ByVal sname As String) As String
        Dim ret1 As String

        ret1 = "?"
        Try
            ret1 = UCase(sname)
            CheckLastname = ret1
        Catch
            CheckLastname = ret1
        End Try
    End Function

    Public Function CheckNumber0(ByVal snum As String) As String
        Dim itmp As Integer

        Try
            itmp = CInt(Trim(snum))
            CheckNumber0 = CStr(itmp)
        Catch
            CheckNumber0 = "0"
        End Try
    End Function

    Public Function CheckNumberICC(ByVal snum As String) As String
        Dim itmp As Single

        Try
            itmp = CSng(Trim(snum))
            CheckNumberICC = Format(itmp, "#0.00")
        Catch
            CheckNumberICC = "0"
        End Try
    End Function


    Public Function CheckTrack(ByVal strack As String) As String
        Dim s1 As String

        Try
            s1 = Left(Trim(strack), 1)
            If s1 = "6" Or s1 = "b" Or s1 = "B" Then
                CheckTrack = "B"
                Exit Function
            Else
                CheckTrack = "A"
            End If
        Catch
            CheckTrack = "A"
        End Try

    End Function


    Public Function CheckYesNo(ByVal text As String) As String
        CheckYesNo = "Ja"
        Dim stmp As String

        stmp = Left(LCase(text), 1)
        If stmp = "n" Or stmp = "0" Or stmp = "" Then
            CheckYesNo = "Nein"
        End If
    End Function

    Public Function CheckGender(ByVal text As String) As String
        CheckGender = "M"
        Dim stmp As String

        stmp = Left(LCase(text), 1)
        If stmp = "w" Or stmp = "f" Then
            CheckGender = "F"
        End If
    End Function

    Public Function CheckStartNumber(ByVal text As String) As String
        CheckStartNumber = "?"

        CheckStartNumber = Trim(text)
    End Function

    Public Function CheckNation(ByVal text As String) As String
        CheckNation = "?"

        CheckNation = UCase(Left(text & "   ", 3))
    End Function

    Public Function CheckText(ByVal text As String) As String
        CheckText = "?"

        If Len(text) > 0 Then
            CheckText = text
        End If
    End Function


End Module
