' Handles finish entry for moto runs. On load it reads tables 31 and 32 and picks moto 1 if none
' is set. It then builds the run list for the selected moto from table 31, plus a parallel
' relation and class list for each run, and writes both tables back. The moto buttons repeat the
' same rebuild. Choosing a run in the combo box shows its class and the riders in table 32 whose
' combined run number matches. iMotoResult, iRun, sRun, sRelation and sClass are shared, so
' CreateRunList must run before the relation and class lists.
Option Strict Off
Option Explicit On

Partial Public Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

''' <summary>
''' The ranking is recalculated every time the form closes, whatever the close reason.
''' </summary>
Private Sub frmRESULTSMOTOSMM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
	CalculateRanking1()
End Sub

Private Sub frmRESULTMOTOSMM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	Try
		SetMaxScreen(Me)

		InitLanguage()

		CreateDBFilenames()
		ReadXML(32)
		ReadXML(31)

		' Zero means no moto has been chosen yet, so moto 1 is used and its run numbers get no
		' offset.
		If iMotoResult = 0 Then iMotoResult = 1
		ShowActualMoto()
		ShowRemarks(iMotoResult)
		CreateRunList()
		CreateRelationList()
		CreateClassList()
		' Both tables are written back only after the three lists have been rebuilt.
		WriteXML(32)
		WriteXML(31)

		InitMove()
	Catch ex As Exception
		LogError(Err, modname, "frmResultsMotos_Load")
		MsgBox("Error while loading form frmResultsMotos", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try

End Sub

Private Sub InitLanguage()
	Text = ShowTitle(lang("Zielerfassung Vorläufe", "Finish Registration Moto Runs"))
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

Private Sub ShowActualMoto()
	Try

		' Only the button of the current moto turns green; a value outside 1 to 3 leaves all three
		' grey.
		If iMotoResult = 1 Then btnMoto1.BackColor = Color.Lime Else btnMoto1.BackColor = Color.LightGray
		If iMotoResult = 2 Then btnMoto2.BackColor = Color.Lime Else btnMoto2.BackColor = Color.LightGray
		If iMotoResult = 3 Then btnMoto3.BackColor = Color.Lime Else btnMoto3.BackColor = Color.LightGray

	Catch ex As Exception
		LogError(Err, modname, "ShowActualMoto")
		MsgBox("Error while showing actual moto", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try

End Sub

''' <summary>
''' Same sequence as the load, but without rereading the tables; the order matters because the
''' relation and class lists loop up to iRun and compare against sRun.
''' </summary>
Private Sub btnMoto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto1.Click
	iMotoResult = 1
	ShowActualMoto()
	ShowRemarks(iMotoResult)
	CreateRunList()
	CreateRelationList()
	CreateClassList()
End Sub

Private Sub btnMoto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto2.Click
	iMotoResult = 2
	ShowActualMoto()
	ShowRemarks(iMotoResult)
	CreateRunList()
	CreateRelationList()
	CreateClassList()
End Sub

Private Sub btnMoto3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoto3.Click
	iMotoResult = 3
	ShowActualMoto()
	ShowRemarks(iMotoResult)
	CreateRunList()
	CreateRelationList()
	CreateClassList()
End Sub

Private Sub CreateRunList()
	Dim iRow, iCol As Integer
	Dim bDebug As Boolean
	Dim Data1 As String

	Try
		bDebug = True
		With MyXML(31)

			cboSelection.Items.Clear()

			' Starting at -1 puts the first run found at index 0; with no runs it stays -1 and the
			' later loops do nothing.
			iRun = -1

			If bDebug Then
				rtfPrint.Text = ""
			End If

			For iRow = 0 To .limrows
				' sRel is indexed by table row, not by run index.
				sRel(iRow) = .data(iRow, 1)
				' Called for every row before NumOfMoto1Runs is used in the offset below.
				getNumberOfMoto1RunsDB()
				iRel = iRow
				' Columns 7, 9, ..., 21 give eight run columns per row; a blank or zero entry is
				' skipped by the CInt0 test.
				For iCol = 7 To 21 Step 2
					Data1 = .data(iRow, iCol)
					If CInt0(Data1) > 0 Then
						iRun = iRun + 1
						' Runs of later motos are shifted by whole blocks of moto 1 runs. For
						' example, run 3 in moto 2 with NumOfMoto1Runs = 10 becomes "13". It is
						' kept as a string because later matches compare strings.
						sRun(iRun) = CStr(CDbl(Data1) + ((iMotoResult - 1) * NumOfMoto1Runs))
						If bDebug Then
							rtfPrint.Text = rtfPrint.Text & Data1 & vbCrLf
						End If
						' Each combo entry index equals its sRun index, which ShowClass and
						' ShowRidersData rely on.
						cboSelection.Items.Add(lang("    Lauf #", "    Run #") & sRun(iRun))
					End If
				Next iCol
			Next iRow

			If bDebug Then
				rtfPrint.Text = rtfPrint.Text & "--- end of create run list ---" & vbCrLf
			End If

		End With

	Catch ex As Exception
		LogError(Err, modname, "CreateRunList")
		MsgBox("Error while creating run list", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try
End Sub

Private Sub CreateRelationList()
	Dim iRow, iCol As Integer
	Dim iIndex As Integer
	Dim bDebug As Boolean
	Dim Data1 As String

	Try
		bDebug = True
		With MyXML(31)

			' Every run index rescans the whole table with the same offset rule; if two cells give
			' the same run string, the last matching row wins.
			For iIndex = 0 To iRun
				For iRow = 0 To .limrows
					For iCol = 7 To 21 Step 2
						Data1 = .data(iRow, iCol)
						If CInt0(Data1) > 0 AndAlso CStr(CDbl(Data1) + ((iMotoResult - 1) * NumOfMoto1Runs)) = sRun(iIndex) Then			'here is a match between Constant sRun (created from run) and XML Data (perhaps from Moto1 or Moto2)
							sRelation(iIndex) = .data(iRow, 1)
							If bDebug Then
								rtfPrint.Text = rtfPrint.Text & sRelation(iIndex) & vbCrLf
							End If
						End If
					Next iCol
				Next iRow
			Next iIndex

			If bDebug Then
				rtfPrint.Text = rtfPrint.Text & "--- end of create relation list ---" & vbCrLf
			End If

		End With

	Catch ex As Exception
		LogError(Err, modname, "CreateRelationList")
		MsgBox("Error while creating relation list", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try
End Sub

Private Sub CreateClassList()
	Dim NewClass As String
	Dim iRow, iCol As Integer
	Dim iIndex As Integer
	Dim bDebug As Boolean
	Dim Data1 As String

	Try
		bDebug = True
		With MyXML(31)

			For iIndex = 0 To iRun
				For iRow = 0 To .limrows
					For iCol = 7 To 21 Step 2
						Data1 = .data(iRow, iCol)
						' Same match as in CreateRelationList, but it stores the row's column 2 as
						' the class of that run.
						If CInt0(Data1) > 0 AndAlso CStr(CDbl(Data1) + ((iMotoResult - 1) * NumOfMoto1Runs)) = sRun(iIndex) Then
							NewClass = .data(iRow, 2)
							sClass(iIndex, 0) = NewClass
							If bDebug Then
								rtfPrint.Text = rtfPrint.Text & NewClass & vbCrLf
							End If
						End If
					Next iCol
				Next iRow
			Next iIndex

			If bDebug Then
				rtfPrint.Text = rtfPrint.Text & "--- end of create class list ---" & vbCrLf
			End If

		End With

	Catch ex As Exception
		LogError(Err, modname, "CreateClassList")
		MsgBox("Error while creating class list", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try
End Sub

Private Sub cboSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelection.SelectedIndexChanged
	Dim selection As Integer
	selection = cboSelection.SelectedIndex
	' The index is -1 after Items.Clear or with nothing selected, so no class or riders are shown.
	If selection < 0 Then Exit Sub
	ShowClass(selection)
	ShowRidersData()
	txtMan1.Focus()
End Sub

Private Sub ShowClass(ByVal idx As Integer)
	Try
		lblClass.Text = sClass(idx, 0)
	Catch ex As Exception
		LogError(Err, modname, "ShowClass")
		MsgBox("Error while showing class", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try
End Sub

Private Sub ShowRidersData()
	Dim i, iInx As Integer
	Dim oLabel As Label
	Dim data1, Data2 As String

	Try
		iInx = cboSelection.SelectedIndex

		' All eight rows of result labels are cleared first, so a run with fewer riders leaves no
		' stale entries.
		For i = 0 To 7
			oLabel = GetLabelRider(i)
			oLabel.Text = ""
			oLabel = GetLabelMoto1(i)
			oLabel.Text = ""
			oLabel = GetLabelMoto2(i)
			oLabel.Text = ""
			oLabel = GetLabelMoto3(i)
			oLabel.Text = ""
			oLabel = GetLabelPoints(i)
			oLabel.Text = ""
			oLabel = GetLabelRanking(i)
			oLabel.Text = ""
			oLabel = GetLabelRemark(i)
			oLabel.Text = ""
		Next

		With MyXML(32)

			Data2 = sRun(iInx)
			' Reset before matching rows are added for the selected run.
			iRider = -1

			For i = 0 To .limrows
				' A table 32 row belongs to the run when its combined number for the current moto
				' equals the selected sRun string.
				data1 = GetCombinedRunNumber(iMotoResult, i)
				If data1 = Data2 Then
					AddRider(i)
					AddRiderDatas(i)
				End If
			Next

			InitMove()

		End With

	Catch ex As Exception
		LogError(Err, modname, "ShowRiders")
		MsgBox("Error while showing riders", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
	End Try
End Sub

End Class
