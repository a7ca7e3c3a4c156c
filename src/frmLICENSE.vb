''' <summary>
''' Shows the current licence code and its owner, takes a new code as its six fields A-F, lets
''' checkLicence decide about it and saves it to the licence file only when it is accepted.
''' </summary>
Public Class frmLICENSE

    Private formname = "frmLICENSE"

    Private Sub frmLICENSE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        InitLanguage()
        ShowCurrent()
        Info(lang("Lizenzcode in die Felder A-F eingeben", "Enter the licence code into the fields A-F"))

    End Sub
    Private Sub InitLanguage()
        Me.Text = lang("  Lizenzierung", "  Licensing")
        lblCurrent.Text = lang("Aktueller Code:", "Current code:")
        lblOwner.Text = lang("Lizenziert für:", "Licensed for:")
        lblNew.Text = lang("Neuer Code (A-F):", "New code (A-F):")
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
            LicNumberIS(0) = Trim(txtA.Text)
            LicNumberIS(1) = Trim(txtB.Text)
            LicNumberIS(2) = Trim(txtC.Text)
            LicNumberIS(3) = Trim(txtD.Text)
            LicNumberIS(4) = Trim(txtE.Text)
            LicNumberIS(5) = Trim(txtF.Text)
            Dim sKept As String = mLicNumberIS
            mLicNumberIS = String.Join(" ", LicNumberIS)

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
