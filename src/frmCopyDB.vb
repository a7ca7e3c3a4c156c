Public Class frmCopyDB
    Dim SrcDBReg As String                                  ' copy from database - in xml registration format !
    Dim SrcDBCert As String                                 ' copy from database - in xml cert format !
    Dim SrcDBOCert As String                                ' copy from database - in xml origin cert format !
    Dim TarDBReg As String                                  ' copy to database - in xml registration format !
    Dim TarDBCert As String                                 ' copy to database - in xml cert format !
    Dim TarDBOCert As String                                ' copy to datatase - in xml origin cert format !

    Private Sub btnCopyNow_Click(sender As Object, e As EventArgs) Handles btnCopyNow.Click
        Dim msg As String
        ' Any error jumps to CopyFailed, so a failed conversion or copy stops the messages that follow it.
        On Error GoTo CopyFailed

        ' The boxes are overwritten with the converted text. On a repeat click the text has no
        ' dots, so it is not converted again and the already converted text is kept.
        If InStr(txtCopyFrom.Text, ".") > 0 Then txtCopyFrom.Text = CheckDate(txtCopyFrom.Text)
        If InStr(txtCopyTo.Text, ".") > 0 Then txtCopyTo.Text = CheckDate(txtCopyTo.Text)

        SrcDBReg = CreateRegDB(txtCopyFrom.Text)
        TarDBReg = CreateRegDB(txtCopyTo.Text)
        SrcDBCert = CreateCertDB(txtCopyFrom.Text)
        TarDBCert = CreateCertDB(txtCopyTo.Text)
        SrcDBOCert = CreateOCertDB(txtCopyFrom.Text)
        TarDBOCert = CreateOCertDB(txtCopyTo.Text)

        ' No file is touched unless the user answers Yes.
        msg = MsgBox("All date correct ??", vbYesNo + vbQuestion, "Check Dates")

        If msg = vbYes Then
            If cboRegDB.Checked = True Then
                FileCopy(SrcDBReg, TarDBReg)
                msg = MsgBox("Registration DB copied successfull !", vbOKOnly + vbInformation, "REG database Copied")
            End If
            If cboCertDB.Checked = True Then
                ' The certificate option copies two files, CERT and OCERT, from the same folder.
                FileCopy(SrcDBCert, TarDBCert)
                FileCopy(SrcDBOCert, TarDBOCert)
                msg = MsgBox("Certifcate DB´s copied successfull !", vbOKOnly + vbInformation, "CERT databases Copied")
            End If
        End If

        Exit Sub
CopyFailed:
        MsgBox("Copy failed: " & Err.Description, vbOKOnly + vbCritical, "Copy DB")
    End Sub
    ''' <summary>
    ''' Splits the text at dots into day, month and year. Characters after a third dot are dropped.
    ''' Returns year (4 digits), month and day (2 digits each) with no separator. A missing or
    ''' non-numeric part makes CInt throw.
    ''' </summary>
    Private Function CheckDate(msg As String) As String
        Dim ch As String
        Dim Rdate As String
        Dim Day As String
        Dim Month As String
        Dim Year As String
        Dim Checksign As String
        Dim StrLen As Integer
        Dim ii As Integer
        Dim RDatefld As Integer

        Rdate = ""
        Day = ""
        Month = ""
        Year = ""
        RDatefld = 0
        StrLen = Len(msg)
        Checksign = ""

        For ii = 1 To StrLen
            ch = Mid(msg, ii, 1)                 ' take actual character of string
            If ch = "." Then
                RDatefld = RDatefld + 1
            Else
                If RDatefld = 0 Then
                    Day = Day & ch                   ' add ch to actual # - Day
                End If
                If RDatefld = 1 Then
                    Month = Month & ch               ' add ch to actual # - Month
                End If
                If RDatefld = 2 Then
                    Year = Year & ch                 ' add ch to actual # - Year
                End If
            End If
        Next ii

        Rdate = Format(CInt(Year), "0000") & Format(CInt(Month), "00") & Format(CInt(Day), "00")

        Return Rdate

    End Function

    ''' <summary>
    ''' Name is folder, then converted date, then "REG.xml", so .path must end with a separator.
    ''' </summary>
    Private Function CreateRegDB(msg As String) As String

        Dim DB As String

        DB = ""

        With MyXML(21)
            DB = .path & msg & "REG.xml"
        End With

        Return DB

    End Function
    Private Function CreateCertDB(msg As String) As String

        Dim DB As String

        DB = ""

        With MyXML(40)
            DB = .path & msg & "CERT.xml"
        End With

        Return DB

    End Function

    Private Function CreateOCertDB(msg As String) As String

        Dim DB As String

        DB = ""

        With MyXML(40)
            DB = .path & msg & "OCERT.xml"
        End With

        Return DB

    End Function

End Class
