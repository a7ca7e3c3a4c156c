''' <summary>
''' Shows the RTF file at MyFile(4).fullname in a rich text box that fills the form. The box is
''' resized again on every form resize.
''' </summary>
Public Class frmDOCUMENTATION


    Private Sub frmHISTORY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ResizeElements()
        InitLanguage()
        ShowRTFText()
    End Sub

    Private Sub frmHISTORY_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ResizeElements()
    End Sub

    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Dokumentation", "Documentation"))
    End Sub


    Private Sub ResizeElements()

        With rtfDocumentation
            .Top = 10
            .Height = Me.Height - 60
            .Left = 10
            .Width = Me.Width - 40
        End With


    End Sub

    Private Sub ShowRTFText()
        Try
            ' A missing or unreadable file is only logged through LogError, and the box stays
            ' empty.
            rtfDocumentation.LoadFile(MyFile(4).fullname)
        Catch ex As Exception
            LogError(Err, "frmDOCUMENTATION", "ShowRTFText")
        End Try
    End Sub

End Class
