Option Strict On
Option Explicit On

Public Class frmABOUT

    Private Sub frmHISTORY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackColor = _col_administration
        Call InitLanguage()
        ResizeElements()
        ' In debug builds the path is shown first; the message box is modal, so the text loads only after it is closed.
#If DEBUG Then
        MsgBox("Application Path: " & AppPath, MsgBoxStyle.Information, "FILEINFO")
#End If
        Call ShowRTFText()

    End Sub

    Private Sub frmHISTORY_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call ResizeElements()
    End Sub

    Private Sub ResizeElements()
        With rtfAbout
            .Top = 10
            ' Based on the outer window size, borders and title bar included, so the box follows
            ' every resize.
            .Height = Me.Height - 60
            .Left = 10
            .Width = Me.Width - 40
        End With

    End Sub

    Private Sub InitLanguage()

        Me.Text = ShowTitle(lang(" ... über diese Applikation", " ... about this Application"))

    End Sub
    Private Sub ShowRTFText()
        Try
            ' english only
            rtfAbout.LoadFile(MyFile(3).fullname)

        Catch ex As Exception
            ' A load failure is only logged; the form still opens with the text box empty.
            LogError(Err, "frmABOUT", "ShowRTFText")
        End Try

    End Sub


End Class
