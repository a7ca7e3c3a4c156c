''' <summary>
''' Displays a rich-text history file in a box that fills the form, re-sizing it on every resize and
''' titling the window in the current language; a load failure is logged instead of raised.
''' </summary>
Public Class frmHISTORY

    Private Sub frmHISTORY_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ResizeElements()
        InitLanguage()
        ShowRTFText()
    End Sub

    Private Sub frmHISTORY_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ResizeElements()
    End Sub

    Private Sub ResizeElements()
        With rtfHISTORY
            .Top = 10
            ' The fixed offsets keep the box inside the form's borders and title bar.
            .Height = Me.Height - 60
            .Left = 10
            .Width = Me.Width - 40
        End With
    End Sub

    Private Sub InitLanguage()
        Me.Text = ShowTitle(lang("Software Historie", "Software History"))
    End Sub

    '---------------------------------------------------------------------------------------------------------------------------
    '----- ShowRTFText
    '---------------------------------------------------------------------------------------------------------------------------
    Private Sub ShowRTFText()
        Try
            ' An unreadable or missing file is logged under this form and method name rather than
            ' stopping the form from opening.
            rtfHISTORY.LoadFile(MyFile(2).fullname)
        Catch ex As Exception
            LogError(Err, "frmHISTORY", "ShowRTFText")
        End Try
    End Sub

End Class
