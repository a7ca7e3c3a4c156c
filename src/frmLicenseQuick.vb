''' <summary>
''' Shows the current licence code and its owner, takes a new code in one field, lets checkLicence
''' decide about it and saves it to the licence file only when it is accepted.
''' </summary>
Public Class frmLicenseQuick

    Private formname = "frmLicenseQuick"

    Private Sub frmLicenseQuick_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        InitLanguage()
        ShowCurrent()
        Info(lang("Lizenzcode eingeben", "Enter the licence code"))

    End Sub
    Private Sub InitLanguage()
        Me.Text = lang("  Schnell-Lizenzierung", "  Quick License")
        lblCurrent.Text = lang("Aktueller Code:", "Current code:")
        lblOwner.Text = lang("Lizenziert für:", "Licensed for:")
        lblNew.Text = lang("Neuer Code:", "New code:")
        btnApply.Text = lang("Code speichern && prüfen", "Save && check code")
        lblRestart.Text = lang("Ein neuer Code wird nach einem Neustart des Programms vollständig wirksam.", "A new code takes full effect after a restart of the program.")
    End Sub

    Private Sub ShowCurrent()
        lblCurrentCode.Text = mLicNumberIS
        lblOwnerName.Text = MyApp.owner
    End Sub

    Private Sub Info(msg As String)
        lblInfo.Text = "  " & msg
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        Try
            Dim sKept As String = mLicNumberIS
            mLicNumberIS = Trim(txtCode.Text)

            ' checkLicence sets LicOK to False only when it does not accept the code. Only an
            ' accepted code is saved; a refused one leaves the saved code as it was.
            LicOK = True
            checkLicence()
            If LicOK Then writeLicence() Else mLicNumberIS = sKept
            ShowHeadline()
            ShowCurrent()

            If LicOK Then
                Info(lang("Lizenziert für ", "Licensed for ") & MyApp.owner)
            Else
                Info(lang("Nicht lizenziert", "Not licenced"))
            End If

        Catch ex As Exception
            LogError(Err, formname, "btnApply_Click")
            MsgBox("Error while saving the licence code", vbExclamation + vbOKOnly, "Error")
        End Try

    End Sub
End Class
