' Shows and edits finish results for the moto runs of a race, using two in-memory XML tables:
' MyXML(31) supplies run numbers with their relation and class, and MyXML(32) supplies the riders.
' Loading reads both tables, marks the current moto, fills the parallel arrays sRun, sRelation and
' sClass, then writes both tables back. Picking a run in cboSelection fills up to eight display
' rows with the riders of that run. iRun is the last used index of the run arrays, iRider is the
' last used display row, and iMotoResult is the chosen moto (1 to 3).
Imports System.Drawing.Color
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D

Partial Public Class frmRESULTSMOTOS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: both tables must be read before any list is built, and CreateRunList must
    ''' fill sRun and iRun before CreateRelationList and CreateClassList search for those runs.
    ''' </summary>
    Private Sub frmRESULTMOTOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetMaxScreen(Me)

            InitLanguage()

            CreateDBFilenames()

            ReadXML(32)
            ReadXML(31)

            ShowActualMoto()
            ShowRemarks(iMotoResult)

            Me.Show()

            CreateRunList()
            CreateRelationList()
            CreateClassList()

            WriteXML(32)
            WriteXML(31)

            InitMove()

        Catch ex As Exception
            ' An exception at any step skips all later steps, so the lists may stay unbuilt and
            ' neither table is written back.
            LogError(Err, modname, "frmResultsMotos_Load")
            MsgBox("Error while loading form frmResultsMotos", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Zielerfassung Vorläufe", "Finish Registration Moto Runs"))
        langctl(btnPrintMotoStartlists)
        langctl(btnGotoStartlistsF4)
        langctl(rbtHoch)
        langctl(rbtQuer)
        langctl(chkAlign)
        langctl(grpManFinish)
        langctl(lblRider)
        langctl(lblPoints)
        langctl(lblPlace)
        langctl(lblRemark)
    End Sub

    ''' <summary>
    ''' When iMotoResult is 1, 2 or 3, exactly one moto button is lime; any other value leaves all
    ''' three gray.
    ''' </summary>
    Private Sub ShowActualMoto()
        Try
            If iMotoResult = 1 Then
                btnMoto1.BackColor = Lime
            Else
                btnMoto1.BackColor = LightGray
            End If
            If iMotoResult = 2 Then
                btnMoto2.BackColor = Lime
            Else
                btnMoto2.BackColor = LightGray
            End If
            If iMotoResult = 3 Then
                btnMoto3.BackColor = Lime
            Else
                btnMoto3.BackColor = LightGray
            End If

        Catch ex As Exception
            LogError(Err, modname, "ShowActualMoto")
            MsgBox("Error while showing actual moto", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Only the highlight and the remarks are refreshed here; the rider labels keep their current
    ''' text.
    ''' </summary>
    Private Sub btnMoto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto1.Click
        iMotoResult = 1
        ShowActualMoto()
        ShowRemarks(iMotoResult)
    End Sub

    Private Sub btnMoto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto2.Click
        iMotoResult = 2
        ShowActualMoto()
        ShowRemarks(iMotoResult)
    End Sub

    Private Sub btnMoto3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto3.Click
        iMotoResult = 3
        ShowActualMoto()
        ShowRemarks(iMotoResult)
    End Sub

    ''' <summary>
    ''' Scans every row of table 31 at the eight odd columns 7 to 21. Each cell whose CInt0 value is
    ''' above zero is appended to sRun and also added to the combo, so each combo index equals its
    ''' sRun index. Example: if row 0 holds "12" in column 7, "0" in column 9 and "13" in column 11,
    ''' the result is sRun(0)="12", sRun(1)="13" and iRun=1.
    ''' </summary>
    Private Sub CreateRunList()
        Dim row, col As Integer
        Dim DoPrintOut As Boolean
        Dim valstr As String

        Try
            DoPrintOut = True

            With MyXML(31)
                cboSelection.Items.Clear()

                ' Starting at -1 means an empty table leaves iRun at -1, and the later loops over
                ' 0 To iRun then run zero times.
                iRun = -1

                If (DoPrintOut) Then
                    ' rtfPrint collects a plain-text trace of every list built on load.
                    rtfPrint.Text = ""
                End If

                For row = 0 To .limrows
                    For col = 7 To 21 Step 2
                        valstr = .data(row, col)
                        If (CInt0(valstr) > 0) Then
                            iRun = iRun + 1
                            sRun(iRun) = valstr
                            If (DoPrintOut) Then
                                rtfPrint.Text = rtfPrint.Text + valstr + vbCrLf
                            End If
                            cboSelection.Items.Add(lang("    Lauf # ", "    Run # ") + valstr)
                        End If
                    Next
                Next

                If (DoPrintOut) Then
                    rtfPrint.Text = rtfPrint.Text + "--- end of create run list ---" + vbCrLf
                End If

            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateRunList")
            MsgBox("Error while creating run list", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' For each run index, searches table 31 for cells equal to that run string and stores column 1
    ''' of the matching row in sRelation. If the run string appears in several cells, the last match
    ''' in row and column order wins.
    ''' </summary>
    Private Sub CreateRelationList()
        Dim idx, row, col As Integer
        Dim DoPrintOut As Boolean
        Dim valstr As String

        Try
            DoPrintOut = True

            With MyXML(31)
                For idx = 0 To iRun
                    For row = 0 To .limrows
                        For col = 7 To 21 Step 2
                            valstr = .data(row, col)
                            If (valstr = sRun(idx)) Then
                                sRelation(idx) = .data(row, 1)
                                If (DoPrintOut) Then
                                    rtfPrint.Text = rtfPrint.Text + sRelation(idx) + vbCrLf
                                End If
                            End If
                        Next
                    Next
                Next

                If (DoPrintOut) Then
                    rtfPrint.Text = rtfPrint.Text + "--- end of create relation list ---" + vbCrLf
                End If

            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateRelationList")
            MsgBox("Error while creating relation list", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same search as CreateRelationList but stores column 2 of the matching row in
    ''' sClass(idx, 0). Only cells with a positive CInt0 value can match.
    ''' </summary>
    Private Sub CreateClassList()
        Dim value As String
        Dim row, col, idx As Integer
        Dim DoPrintOut As Boolean
        Dim valstr As String

        Try
            DoPrintOut = True

            With MyXML(31)
                For idx = 0 To iRun
                    For row = 0 To .limrows
                        For col = 7 To 21 Step 2
                            valstr = .data(row, col)
                            If (valstr = sRun(idx)) And CInt0(valstr) > 0 Then
                                value = .data(row, 2)
                                sClass(idx, 0) = value
                                If (DoPrintOut) Then
                                    rtfPrint.Text = rtfPrint.Text + value + vbCrLf
                                End If
                            End If
                        Next
                    Next
                Next

                If (DoPrintOut) Then
                    rtfPrint.Text = rtfPrint.Text + "--- end of create class list ---" + vbCrLf
                End If

            End With

        Catch ex As Exception
            LogError(Err, modname, "CreateClassList")
            MsgBox("Error while creating class list", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The selected index goes straight into sRun and sClass, which is valid because the combo
    ''' items were added in the same order as sRun.
    ''' </summary>
    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        Dim idx As Integer

        idx = cboSelection.SelectedIndex
        ShowClass(idx)

        EnablePrintButton(idx)

        ShowRidersData()

        ' Focus moves to the first manual-finish entry box so that results can be typed at once.
        txtMan1.Focus()
    End Sub

    ''' <summary>
    ''' A bad index raises inside the Try, so the error is logged and reported here instead of
    ''' leaving this handler.
    ''' </summary>
    Private Sub ShowClass(ByVal idx As Integer)
        Try
            lblClass.Text = sClass(idx, 0)
        Catch ex As Exception
            LogError(Err, modname, "ShowClass")
            MsgBox("Error while showing class", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears all eight display rows (0 to 7), then adds each table-32 row whose column 18 equals
    ''' the selected run string. AddRider must come before AddRiderDatas because it advances iRider,
    ''' which both methods use as the display row.
    ''' </summary>
    Private Sub ShowRidersData()
        Dim i, idx As Integer
        Dim lbl As Label
        Dim valstr As String
        Dim run As String

        Try
            idx = cboSelection.SelectedIndex

            For i = 0 To 7
                lbl = GetLabelRider(i)
                lbl.Text = ""
                lbl = GetLabelMoto1(i)
                lbl.Text = ""
                lbl = GetLabelMoto2(i)
                lbl.Text = ""
                lbl = GetLabelMoto3(i)
                lbl.Text = ""
                lbl = GetLabelPoints(i)
                lbl.Text = ""
                lbl = GetLabelRanking(i)
                lbl.Text = ""
                lbl = GetLabelRemark(i)
                lbl.Text = ""
            Next

            With MyXML(32)
                run = sRun(idx)

                ' Reset to -1 so the first matching rider lands in display row 0.
                iRider = -1

                For i = 0 To .limrows
                    valstr = .data(i, 18)
                    If (valstr = run) Then
                        AddRider(i)
                        AddRiderDatas(i)
                    End If
                Next

                ' InitMove runs again after the rows are refilled, just as it does at the end of
                ' loading.
                InitMove()
            End With

        Catch ex As Exception
            LogError(Err, modname, "ShowRiders")
            MsgBox("Error while showing riders", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Copies columns 21 to 25 of table row idx into the moto 1 to 3, points and ranking labels of
    ''' display row iRider. The remark label joins columns 26, 27 and 28 with commas, so the values
    ''' "a", "" and "c" show as "a,,c".
    ''' </summary>
    Private Sub AddRiderDatas(ByVal idx As Integer)
        Dim lbl As Label

        With MyXML(32)
            lbl = GetLabelMoto1(iRider)
            lbl.Text = .data(idx, 21)
            lbl = GetLabelMoto2(iRider)
            lbl.Text = .data(idx, 22)
            lbl = GetLabelMoto3(iRider)
            lbl.Text = .data(idx, 23)
            lbl = GetLabelPoints(iRider)
            lbl.Text = .data(idx, 24)
            lbl = GetLabelRanking(iRider)
            lbl.Text = .data(idx, 25)
            lbl = GetLabelRemark(iRider)
            lbl.Text = .data(idx, 26)
            lbl.Text = lbl.Text + "," + .data(idx, 27)
            lbl.Text = lbl.Text + "," + .data(idx, 28)
        End With
    End Sub

    ''' <summary>
    ''' Advances iRider, then builds the rider line from three parts: column 3 passed through
    ''' LeftString with length 5, then column 1 in upper case plus two spaces plus column 2 passed
    ''' through LeftString with length 25, then column 6.
    ''' </summary>
    Private Sub AddRider(ByVal idx As Integer)
        Dim lbl As Label
        Dim valstr As String = "??"

        iRider = iRider + 1

        With MyXML(32)
            valstr = LeftString(.data(idx, 3), 5)
            valstr = valstr + LeftString(UCase(.data(idx, 1)) + "  " + .data(idx, 2), 25)
            valstr = valstr + .data(idx, 6)

            ' sSNo and iActRow link each display row back to its start number and to its source
            ' row in table 32.
            sSNo(iRider) = .data(idx, 3)
            iActRow(iRider) = idx

            lbl = GetLabelRider(iRider)
            lbl.Text = valstr

        End With
    End Sub

End Class
