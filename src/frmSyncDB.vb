''' <summary>
''' Compares the rider rows loaded into MyXML(32) with those in MyXML(11) while the form loads. For
''' each source rider it looks for stored riders with the same last and first name whose plate,
''' nation or club differs, and shows both side by side. The user can copy the source values into
''' MyXML(11) and save them, skip the pair, or stop, which closes the form. When the scan finishes,
''' the button becomes Exit, and clicking it closes the form.
''' </summary>
Public Class frmSyncDB
    Dim formname As String = "frmSyncDB"

    Private Sub frmSyncDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both tables must be read before SyncDatabase, which indexes their data arrays directly.
        ReadXML(11)
        ReadXML(32)
        SyncDatabase()
    End Sub

    Private Sub SyncDatabase()
        Try
            Dim a, p As Integer
            Dim response As Integer = 0
            Dim msg, title As String

            title = "Update Riders Database ??"
            msg = "Press <YES> for update the riders database," + ControlChars.NewLine + _
                  "press <NO> to ignore the update," + ControlChars.NewLine + _
                  "press <CANCEL> to exit the update sequence !"

            With MyXML(32)
                ' limrows is the last index rather than the count, so the loop is inclusive: with
                ' limrows 4, five rows are checked and the first shows "rider 0 of 4".
                For I As Integer = 0 To .limrows
                    ShowProgress(I, .limrows)
                    lblSrcLastname.Text = .data(I, 1)
                    lblSrcFirstname.Text = .data(I, 2)
                    txtSrcPlate.Text = .data(I, 3)
                    lblSrcLicense.Text = .data(I, 4)
                    txtSrcNation.Text = .data(I, 6)
                    txtSrcClub.Text = .data(I, 7)
                    For p = 0 To MyXML(11).limrows
                        ' A pair counts only when both names match exactly and at least one of
                        ' plate, nation or club differs; the license column is shown but never
                        ' compared.
                        If .data(I, 1) = MyXML(11).data(p, 1) And _
                           .data(I, 2) = MyXML(11).data(p, 2) And _
                         (.data(I, 3) <> MyXML(11).data(p, 3) Or _
                          .data(I, 6) <> MyXML(11).data(p, 6) Or _
                          .data(I, 7) <> MyXML(11).data(p, 7)) Then
                            lblTarLastname.Text = MyXML(11).data(p, 1)
                            lblTarFirstname.Text = MyXML(11).data(p, 2)
                            lblTarPlate.Text = MyXML(11).data(p, 3)
                            lblTarLicense.Text = MyXML(11).data(p, 4)
                            lblTarNation.Text = MyXML(11).data(p, 6)
                            lblTarClub.Text = MyXML(11).data(p, 7)
                            btnCommand.Text = "Update/Cancel now !"
                            ' Show, Refresh and Update make the still-loading form paint both
                            ' riders before the modal box blocks.
                            Me.Show()
                            Me.Refresh()
                            Me.Update()
                            ' OkCancel Or AbortRetryIgnore combines to the YesNoCancel button set,
                            ' which matches the message text.
                            response = MsgBox(msg, MsgBoxStyle.OkCancel Or _
                                                   MsgBoxStyle.AbortRetryIgnore Or _
                                                   MsgBoxStyle.Question, title)
                            ' Yes updates the row; No moves on to the next stored row; any other
                            ' result, such as Cancel, stops the whole scan.
                            If response = MsgBoxResult.Yes Then
                                ' Values come from the text boxes rather than from MyXML(32), so
                                ' any edits typed there are what gets stored, and the file is
                                ' written at once for each accepted pair.
                                MyXML(11).data(p, 3) = txtSrcPlate.Text
                                MyXML(11).data(p, 6) = txtSrcNation.Text
                                MyXML(11).data(p, 7) = txtSrcClub.Text
                                WriteXML(11)
                            ElseIf response <> MsgBoxResult.No Then
                                ' Mono ignores Close while Load runs, so the form is closed once Load has ended.
                                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                                Exit Sub
                            End If
                        End If
                    Next
                Next
            End With
            ' Reached only when no Cancel or error occurred; an exception leaves the button text
            ' unchanged, so Exit is not offered then.
            lblDBInfo.Text = "Syncronisation is finished"
            btnCommand.Text = "Exit"

        Catch ex As Exception
            LogError(Err, formname, "SyncDatabase")
            MsgBox("Error while syncronization of databases", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub ShowProgress(idx As Integer, lim As Integer)
        Try
            Dim msg As String
            msg = "Syncronisation rider " + CStr(idx) + " of " + CStr(lim) + " riders"
            lblDBInfo.Text = msg
        Catch ex As Exception
            LogError(Err, formname, "ShowProgress")
            MsgBox("Error while showing syncronisation progress", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub btnCommand_Click(sender As Object, e As EventArgs) Handles btnCommand.Click
        Try
            ' Any other button text, such as the one set during a prompt, makes the click do
            ' nothing.
            If btnCommand.Text = "Exit" Then Me.Close()
        Catch ex As Exception
            LogError(Err, formname, "btnCommand_Click")
            MsgBox("Error while trying button command", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
End Class
