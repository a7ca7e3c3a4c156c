' Edits the start positions table held in MyXML(dbindex), whose rows have eleven columns: ID,
' moto, track and eight start positions. The text boxes TextBox0 to TextBox10 mirror the row at
' MyXML(dbindex).actrow, and lblMode ("NEU", "EDT" or "?") tells SaveEntry whether that row is
' new. Every save, sort or delete writes the file, reads it back and shows it again in dgvData, so
' the grid always shows the stored state. PrintList fills the shared print buffer through
' CreatePrintPages, asks frmPRINTSTART for printer and pages, and hands the buffer to
' clsListviewPrint.
Imports Microsoft.VisualBasic.ControlChars

Public Class frmRBSTARTPOSITIONS
    ''' <summary>
    ''' Selects the slot in MyXML that this form works on; ExportList names the same slot with a
    ''' literal 3.
    ''' </summary>
    Private dbindex As Integer = 3
    Private formname = "frmRBSTARTPOSITIONS"
    Private formtitle = "Startpositionen"
    Private dbtitle = "startpositions.xml"

    Private Sub frmRBSTARTPOSITIONS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMaxScreen(CType(Me, Form))
        Me.Text = ShowTitle("Startpositionen - Startpositions")
        ' "?" means neither new nor edit, so a save before any choice does not grow limrows.
        lblMode.Text = "?"
        ShowXML(CType(Me, Form), dgvData, dbindex)
        lblCell.Text = ShowCell(dbindex)
    End Sub


    Private Sub frmRBSTARTPOSITIONS_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        With dgvData
            ' The grid keeps its offset from the form edges.
            .Width = Me.Width - 3 * .Left
            ' Worked example: Height 600 and Top 40 give 600 - 60 = 540; CType rounds the Double
            ' result to an Integer.
            .Height = CType(Me.Height - 1.5 * .Top, Integer)
        End With
    End Sub

    Private Sub SetDataToTextBox()
        Dim myindex As Integer
        Try
            With MyXML(dbindex)
                ' Callers set actrow before this runs: EditEntry after a grid double-click or a
                ' combo choice.
                myindex = .actrow
                TextBox0.Text = .data(myindex, 0)
                TextBox1.Text = .data(myindex, 1)
                TextBox2.Text = .data(myindex, 2)
                TextBox3.Text = .data(myindex, 3)
                TextBox4.Text = .data(myindex, 4)
                TextBox5.Text = .data(myindex, 5)
                TextBox6.Text = .data(myindex, 6)
                TextBox7.Text = .data(myindex, 7)
                TextBox8.Text = .data(myindex, 8)
                TextBox9.Text = .data(myindex, 9)
                TextBox10.Text = .data(myindex, 10)
            End With

        Catch ex As Exception
            LogError(Err, CStr(formname), "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


    Private Sub GetDataFromTextBox()
        Dim myindex As Integer
        Try
            With MyXML(dbindex)
                myindex = .actrow
                .data(myindex, 0) = CheckNumber0(TextBox0.Text)
                .data(myindex, 1) = CheckNumber0(TextBox1.Text)
                ' Column 2 holds the track and goes through CheckTrack; every other column, the ID
                ' included, goes through CheckNumber0.
                .data(myindex, 2) = CheckTrack(TextBox2.Text)
                .data(myindex, 3) = CheckNumber0(TextBox3.Text)
                .data(myindex, 4) = CheckNumber0(TextBox4.Text)
                .data(myindex, 5) = CheckNumber0(TextBox5.Text)
                .data(myindex, 6) = CheckNumber0(TextBox6.Text)
                .data(myindex, 7) = CheckNumber0(TextBox7.Text)
                .data(myindex, 8) = CheckNumber0(TextBox8.Text)
                .data(myindex, 9) = CheckNumber0(TextBox9.Text)
                .data(myindex, 10) = CheckNumber0(TextBox10.Text)
            End With

        Catch ex As Exception
            LogError(Err, CStr(formname), "GetDataFromTextBox")
            MsgBox("Error while transfering datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub RemoveDataFromTextBox()
        Try
            TextBox0.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""

        Catch ex As Exception
            LogError(Err, CStr(formname), "RemoveDataFromTextBox")
            MsgBox("Error while removing datas from textboxes", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#Region "Management of Buttons"

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewEntry()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim i As Integer
        With cboSelection
            .Visible = True
            .Items.Clear()
            ' Rows are added in order 0 to limrows, so the combo's SelectedIndex equals the data
            ' row, which cboSelection_SelectedIndexChanged relies on.
            For i = 0 To MyXML(dbindex).limrows
                .Items.Add(GetTrackMoto(i))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Text of one row for the selection and the delete messages, for example "A-Bahn, Moto 2".
    ''' </summary>
    Private Function GetTrackMoto(ByVal idx As Integer) As String
        Dim myname As String = ""
        With MyXML(dbindex)
            myname = .data(idx, 2) & "-Bahn, "
            myname += "Moto " & .data(idx, 1)
        End With
        Return myname
    End Function


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveEntry()
    End Sub

    Private Sub btnSaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        ' Order matters: SaveEntry clears the text boxes, so NewEntry must run after it.
        SaveEntry()
        NewEntry()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportList()
    End Sub

    Private Sub btnSort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSort.Click
        SortList()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteEntry()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitForm()
    End Sub
#End Region

#Region "Management of Database"
    Private Sub NewEntry()
        Try
            lblMode.Text = "NEU"
            RemoveDataFromTextBox()
            ' The new ID goes into TextBox0 so that GetDataFromTextBox writes it into column 0 of
            ' the new row.
            TextBox0.Text = FindUniqueID(dbindex)
            ' A new entry goes in the slot after the last row; limrows grows only in SaveEntry.
            MyXML(dbindex).actrow = MyXML(dbindex).limrows + 1
            lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, CStr(formname), "NewEntry")
            MsgBox("Error while creating new entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub EditEntry()
        Try
            lblMode.Text = "EDT"
            SetDataToTextBox()
            lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            LogError(Err, CStr(formname), "EditEntry")
            MsgBox("Error while editing entry", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Worked example in NEU mode with limrows 4: NewEntry set actrow to 5, limrows becomes 5, and
    ''' row 5 is filled from the text boxes.
    ''' </summary>
    Private Sub SaveEntry()
        Try
            ' Only in NEU mode does limrows grow, so that the row written at actrow falls inside 0 To
            ' limrows.
            If lblMode.Text = "NEU" Then
                MyXML(dbindex).limrows += 1
            End If
            GetDataFromTextBox()

            WriteXML(dbindex)
            ' Reading the file back drops what WriteXML left out, so the grid and MyXML show the
            ' stored rows.
            ReadXML(dbindex)
            ShowXML(CType(Me, Form), dgvData, dbindex)

            RemoveDataFromTextBox()
            lblMode.Text = "?"
            ' With actrow at -1, DeleteEntry does nothing until a row is chosen again.
            MyXML(dbindex).actrow = -1
            lblCell.Text = ShowCell(dbindex)

        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, CStr(formname), "SaveEntry")
            MsgBox("Error while saving database", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub ExportList()
        Dim i, j As Integer
        Dim mydata As String
        Try
            With MyXML(3)
                ' Index 3 is the same table as dbindex. File number 5 is closed again in the Catch so that
                ' a failed write does not leave it open.
                FileOpen(5, .csvfullname, OpenMode.Output, OpenAccess.Write)
                PrintLine(5, "Startpositionen;")
                ' The header names eleven fields, columns 0 to 10. Each data line ends with a ";".
                PrintLine(5, "ID;Moto;Track;Startpos1;Startpos2;Startpos3;Startpos4;Startpos5;Startpos6;Startpos7;Startpos8")
                ' One line per row from 0 to limrows, with the columns 0 to maxcols joined by ";".
                For i = 0 To .limrows
                    mydata = ""
                    For j = 0 To .maxcols
                        mydata &= .data(i, j) & ";"
                    Next
                    PrintLine(5, mydata)
                Next
                FileClose(5)
            End With

        Catch ex As Exception
            FileClose(5)
            LogError(Err, CStr(formname), "ExportList")
            MsgBox("Error while exporting database", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub SortList()
        Dim myreply As Integer
        Dim mymess, mytitl As String
        Dim answer As String
        Dim mysort As Integer

        Try
            mymess = "Wollen Sie die Datenbank wirklich sortieren ?"
            mytitl = "Datenbank sortieren"
            myreply = MsgBox(mymess, MsgBoxStyle.Question + MsgBoxStyle.YesNo, mytitl)

            If myreply = MsgBoxResult.Yes Then
                mymess = "Geben Sie die Spalte nach der sortiert werden soll ein:"
                answer = InputBox(mymess, mytitl)
                ' An empty answer, such as the one InputBox gives on Cancel, or text that is not a
                ' number, makes this conversion throw; the Catch then shows the error and nothing
                ' is sorted.
                mysort = CType(answer, Integer)

                ' Sorts rows 0 to limrows of the data on the chosen column, then stores and
                ' reloads them like a save.
                QuickSortMultiDim(MyXML(dbindex).data, mysort, 0, MyXML(dbindex).limrows)
                WriteXML(dbindex)
                ReadXML(dbindex)
                ShowXML(CType(Me, Form), dgvData, dbindex)
                lblMode.Text = "?"
                MyXML(dbindex).actrow = -1
                ShowInfo(CType(Me.dbtitle & " wurde neu sortiert", String))
            End If

        Catch ex As Exception
            LogError(Err, CStr(formname), "SortEntry")
            MsgBox("Error while sorting entries", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub DeleteEntry()
        Dim myreply As Integer
        Dim mymess As String
        Dim mytitl As String
        Dim myname As String

        Try
            With MyXML(dbindex)
                ' With no row chosen (actrow -1) no question is asked and nothing is deleted.
                If .actrow >= 0 Then
                    myname = GetTrackMoto(.actrow)
                    mymess = "Wollen Sie die Startpositionen für " & myname & " wirklich löschen ?"
                    mytitl = "Startpositionen löschen"
                    myreply = MsgBox(mymess, MsgBoxStyle.Question + MsgBoxStyle.YesNo, mytitl)
                    If myreply = MsgBoxResult.Yes Then
                        ' The row is only marked with DEL in column 0; WriteXML leaves it out of the
                        ' file.
                        .data(.actrow, 0) = "DEL"
                        WriteXML(dbindex)
                        ' After the reload the row marked DEL is gone, so the remaining rows can
                        ' move up and actrow is reset below.
                        ReadXML(dbindex)
                        ShowXML(CType(Me, Form), dgvData, dbindex)
                        RemoveDataFromTextBox()
                        lblCell.Text = ShowCell(dbindex)
                        lblMode.Text = "?"
                        ShowInfo("Startpositionen " & myname & " wurden aus Datenbank gelöscht !")
                        .actrow = -1
                    End If
                End If
            End With

        Catch ex As Exception
            RemoveDataFromTextBox()
            lblMode.Text = "?"
            LogError(Err, CStr(formname), "DeleteEntry")
            MsgBox("Error while deleting entry", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub ExitForm()
        Dim myreply As Integer
        Dim mymess As String
        Dim mytitl As String


        mymess = "Wollen Sie die Datenbank <" & Me.dbtitle & "> wirklich schliessen ?"
        mytitl = Me.dbtitle & " beenden"
        myreply = MsgBox(mymess, MsgBoxStyle.Question + MsgBoxStyle.YesNo, mytitl)

        ' Only closes: every change was already written when it was made.
        If myreply = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "Management of List and combo etsc."
    Private Sub dgvData_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvData.CellMouseDoubleClick
        Dim idx As Integer = e.RowIndex
        ' Grid row idx is taken as data row idx - 1; a double-click on grid row 0 or on the header
        ' (RowIndex -1) is ignored.
        If idx > 0 Then
            MyXML(dbindex).actrow = idx - 1
            EditEntry()
        End If
    End Sub


    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
        ' Items.Clear in btnEdit_Click also fires this event with index -1, which must not select
        ' a row.
        If cboSelection.SelectedIndex < 0 Then Exit Sub
        MyXML(dbindex).actrow = cboSelection.SelectedIndex
        EditEntry()
        ' The combo stays hidden until btnEdit shows it again.
        cboSelection.Visible = False
    End Sub
#End Region

#Region "Management of Print"

    Private Sub PrintList()
        On Error Resume Next
        ClearPrintBuffer()
        ' Mode 3 is none of the special modes of clsListviewPrint, so it prints the buffer as a
        ' list, one buffer page after another.
        pri_mode = 3
        pri_organisation = MyApp.owner
        pri_title = CStr(formtitle)
        ' CreatePrintPages sets pri_limit again, to the last buffer page it fills.
        pri_limit = 25
        pri_idx = 0
        Call CreatePrintPages()

        Dim pTitle As String = "Hier kommt die Überschrift" & vbNewLine & "_______"
        Dim pInfo As String = Nothing
        ' The ListView and the title are handed in but not printed; the pages come from the buffer
        ' filled above.
        Dim ptext As New clsListviewPrint(ListView1, pTitle)
        Using frm = New frmPRINTSTART
            frm.FormularName = "Drucken Listview"
            ' pInfo is Nothing, so the dialog preselects the default printer.
            frm.PrinterName = pInfo
            frm.Copies = 1
            frm.ShowDialog()
            ' Cancel stays True unless the dialog was left with OK, so closing the window prints
            ' nothing.
            If frm.Cancel Then Exit Sub
            Application.DoEvents()

            ptext.Copies = frm.Copies
            ptext.Preview = frm.Preview
            ptext.PrinterName = frm.PrinterName
            ' Orientation and centring come from this form's own controls, not from the dialog.
            ptext.Landscape = rbtQuer.Checked
            ptext.ListviewAlignCenter = chkAlign.Checked
            ptext.Print()
        End Using
        Application.DoEvents()
    End Sub

    Private Sub CreatePrintPages()
        Dim i As Integer
        Dim mylimit As Integer
        Dim t1 As String
        Dim iseite As Integer

        Try
            ' pri_limit is the index of the buffer page being filled, counted from 0.
            pri_limit = 0
            iseite = 0
            mylimit = 20
            With MyXML(dbindex)
                t1 = ""
                For i = 0 To .limrows
                    iseite += 1
                    ' Worked example: track "A" and moto "2" give "A-Bahn Moto 2 => P1:… P8:…",
                    ' with columns 3 to 10 as P1 to P8.
                    t1 &= .data(i, 2) & "-Bahn Moto " & .data(i, 1)
                    t1 &= " => P1:" & .data(i, 3) & " P2:" & .data(i, 4)
                    t1 &= " P3:" & .data(i, 5) & " P4:" & .data(i, 6)
                    t1 &= " P5:" & .data(i, 7) & " P6:" & .data(i, 8)
                    t1 &= " P7:" & .data(i, 9) & " P8:" & .data(i, 10)
                    ' NewLine comes from the ControlChars import; clsListviewPrint splits pages on
                    ' these breaks and gets no extra line from the trailing one.
                    t1 &= NewLine
                    pri_data(pri_limit) = t1

                    ' A page break follows once iseite exceeds mylimit, that is after 21 rows.
                    If iseite > mylimit And i < .limrows Then
                        pri_limit += 1
                        iseite = 0
                        pri_data(pri_limit) = t1
                        t1 = ""
                    End If
                Next
            End With

        Catch ex As Exception
            LogError(Err, CStr(formname), "CreatePrintPages")
            MsgBox("Error while creating print pages", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#End Region


End Class
