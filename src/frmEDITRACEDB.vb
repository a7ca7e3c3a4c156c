''' <summary>
''' Lets the user edit the table held in MyXML slot 32 one row at a time. On load the table is read,
''' and each row becomes one combo entry in row order, so the combo's selected index is also the row
''' index that ShowRiderData and SaveRiderData use. Showing a row copies column 0 into Label0 and
''' columns 1 to 55 into the matching numbered text boxes through GetTextBox. Saving asks for OK,
''' copies the values back into the table and writes it out with WriteXML. All steps share
''' MyXML(dbindex), so the table has to be loaded before anything else touches it.
''' </summary>
Public Class frmEDITRACEDB

    ''' <summary>
    ''' Slot of MyXML that every read, display and write in this form uses; changing it points the
    ''' whole form at another table.
    ''' </summary>
    Dim dbindex As Integer = 32
    ''' <summary>
    ''' Passed to LogError so that logged errors name this form.
    ''' </summary>
    Dim formname = "frmEDITRACEDB"
    Dim formtitle = "Race DB editieren"
    Dim dbtitle = "race.xml"

    Private Sub frmEDITRACEDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        CreateDBFilenames()
        ' FillCombo reads MyXML(dbindex), so this load has to come before it.
        ReadXML(dbindex)

        FillCombo()


    End Sub

    Private Sub FillCombo()

        Dim r As Integer
        Dim tempstr As String


        Try


            With MyXML(dbindex)
                ' Clearing first keeps each item's position equal to its row number, which the
                ' show and save routines rely on.
                cboRider.Items.Clear()

                ' The bound is inclusive: with limrows = 9 the loop adds ten entries, rows 0 to 9.
                For r = 0 To .limrows
                    ' Entry text is column 3 passed through LeftString with 5, then column 1, two
                    ' spaces and column 2.
                    tempstr = LeftString(.data(r, 3), 5) & .data(r, 1) & "  " & .data(r, 2)
                    cboRider.Items.Add(tempstr)
                Next

            End With

        Catch ex As Exception
            LogError(Err, formname, "SetDataToTextBox")
            MsgBox("Error while transfering datas to textboxes", MsgBoxStyle.Exclamation, "Error")

        End Try

    End Sub


    Private Sub cboRider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRider.SelectedIndexChanged

        ShowRiderData(cboRider.SelectedIndex)

    End Sub

    Private Sub ShowRiderData(ByVal idx As Integer)
        Dim i As Integer
        Dim ctxt As TextBox

        Try
            With MyXML(dbindex)
                ' Column 0 goes to a label rather than a text box, so it is shown but cannot be
                ' typed into; SaveRiderData writes the label text back unchanged.
                Label0.Text = .data(idx, 0)

                ' Column i maps to TextBox i, so column 7 fills TextBox7.
                For i = 1 To 55
                    ctxt = GetTextBox(i)
                    ctxt.Text = .data(idx, i)


                Next

            End With

        Catch ex As Exception
            LogError(Err, formname, "ShowRiderData")
            MsgBox("Error while showing rider datas to textbox", MsgBoxStyle.Exclamation, "Error")

        End Try


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveRiderData(cboRider.SelectedIndex)
    End Sub

    Private Sub SaveRiderData(ByVal idx As Integer)
        Dim i As Integer
        Dim ctxt As TextBox
        Dim answer As Integer


        Try
            answer = MsgBox("Daten wirklich sichern ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "ATTENTION")
            ' 1 is the OK result; Cancel or closing the box leaves both the table and the file
            ' untouched.
            If answer <> 1 Then Exit Sub

            With MyXML(dbindex)
                .data(idx, 0) = Label0.Text

                For i = 1 To 55
                    ctxt = GetTextBox(i)
                    ' Column 52 is shown but never copied back, so text typed into TextBox52 is
                    ' dropped and .data(idx, 52) keeps its old value after saving.
                    If i <> 52 Then .data(idx, i) = ctxt.Text

                Next

                ' The table is written only after every column of the row has been updated, so an
                ' error inside the loop leaves the file unwritten.
                WriteXML(dbindex)
                MsgBox("Datenbank wurde geändert", MsgBoxStyle.Critical, "INFO")
            End With

        Catch ex As Exception
            LogError(Err, formname, "SaveRiderData")
            MsgBox("Error while saving rider datas from textbox", MsgBoxStyle.Exclamation, "Error")

        End Try


    End Sub


    ''' <summary>
    ''' Maps a column number to its text box; any number outside 1 to 55 matches no Case and returns
    ''' TextBox1, the initial value.
    ''' </summary>
    Private Function GetTextBox(ByVal idx As Integer) As TextBox
        Dim textbox As TextBox = TextBox1


        Select Case idx
            Case 1
                textbox = TextBox1
            Case 2
                textbox = TextBox2
            Case 3
                textbox = TextBox3
            Case 4
                textbox = TextBox4
            Case 5
                textbox = TextBox5
            Case 6
                textbox = TextBox6
            Case 7
                textbox = TextBox7
            Case 8
                textbox = TextBox8
            Case 9
                textbox = TextBox9
            Case 10
                textbox = TextBox10
            Case 11
                textbox = TextBox11
            Case 12
                textbox = TextBox12
            Case 13
                textbox = TextBox13
            Case 14
                textbox = TextBox14
            Case 15
                textbox = TextBox15
            Case 16
                textbox = TextBox16
            Case 17
                textbox = TextBox17
            Case 18
                textbox = TextBox18
            Case 19
                textbox = TextBox19
            Case 20
                textbox = TextBox20
            Case 21
                textbox = TextBox21
            Case 22
                textbox = TextBox22
            Case 23
                textbox = TextBox23
            Case 24
                textbox = TextBox24
            Case 25
                textbox = TextBox25
            Case 26
                textbox = TextBox26
            Case 27
                textbox = TextBox27
            Case 28
                textbox = TextBox28
            Case 29
                textbox = TextBox29
            Case 30
                textbox = TextBox30
            Case 31
                textbox = TextBox31
            Case 32
                textbox = TextBox32
            Case 33
                textbox = TextBox33
            Case 34
                textbox = TextBox34
            Case 35
                textbox = TextBox35
            Case 36
                textbox = TextBox36
            Case 37
                textbox = TextBox37
            Case 38
                textbox = TextBox38
            Case 39
                textbox = TextBox39
            Case 40
                textbox = TextBox40
            Case 41
                textbox = TextBox41
            Case 42
                textbox = TextBox42
            Case 43
                textbox = TextBox43
            Case 44
                textbox = TextBox44
            Case 45
                textbox = TextBox45
            Case 46
                textbox = TextBox46
            Case 47
                textbox = TextBox47
            Case 48
                textbox = TextBox48
            Case 49
                textbox = TextBox49
            Case 50
                textbox = TextBox50
            Case 51
                textbox = TextBox51
            Case 52
                textbox = TextBox52
            Case 53
                textbox = TextBox53
            Case 54
                textbox = TextBox54
            Case 55
                textbox = TextBox55

        End Select

        Return textbox


    End Function

End Class
