' Builds a lookup from run number to relation value and provides navigation to the results and
' registration forms. getNumberOfMoto1RunsDB is called first, then every row of MyXML(32) is read.
' Each row's three moto entries (columns 29 to 31) each resolve to a run, and column 16 is stored
' at that run index.
Imports System.Data.OleDb
Imports System.Math
Imports vb = Microsoft.VisualBasic
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

#Region "Render"

    Private Sub ActualizeRelationsPerRun()
        Try
            getNumberOfMoto1RunsDB()
            With MyXML(32)
                ' 3 rounds per MOTO
                For rowX As Integer = 0 To .limrows
                    Dim lRunR1, lRunR2, lRunR3, lPOS, ix As Integer
                    lRunR1 = getRunFromMixedMotos(.data(rowX, 29))
                    lPOS = getSPosFromMixedMotos(.data(rowX, 29))
                    ix = lRunR1
                    ' When two rows resolve to the same run, the later row's value overwrites the
                    ' earlier one.
                    aRelationOnRun(ix) = .data(rowX, 16)
                    lRunR2 = getRunFromMixedMotos(.data(rowX, 30))
                    lPOS = getSPosFromMixedMotos(.data(rowX, 30))
                    ix = lRunR2
                    aRelationOnRun(ix) = .data(rowX, 16)
                    lRunR3 = getRunFromMixedMotos(.data(rowX, 31))
                    lPOS = getSPosFromMixedMotos(.data(rowX, 31))
                    ix = lRunR3
                    aRelationOnRun(ix) = .data(rowX, 16)
                Next
            End With
        Catch ex As Exception
            ' Any exception, such as a run index outside aRelationOnRun's bounds, ends the loop
            ' with earlier entries already written.
            LogError(Err, formname, "ReNumberRunNumbers")
            MsgBox("Error while renumbering run numbers", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub btnRegisterResultsMotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterResultsMotos.Click
        frmRESULTSMOTOSMM.Show()
        ' This form is hidden, not closed, so its state persists when it is shown again.
        Me.Hide()
    End Sub

    Private Sub btnGotoRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoRegistration.Click
        frmRERIDERS.Show()
        Me.Hide()
    End Sub

#End Region

End Class
