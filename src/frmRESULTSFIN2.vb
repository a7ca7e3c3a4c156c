<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSFIN2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control, so no code may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        lb = lblRemark1
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if components.Dispose throws.
        Try
            ' disposing is False on the finaliser path, and managed objects must not be touched
            ' there.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMove3 As System.Windows.Forms.Label
    Friend WithEvents lblMove2 As System.Windows.Forms.Label
    Friend WithEvents lblMove1 As System.Windows.Forms.Label
    Friend WithEvents lblMousePos As System.Windows.Forms.Label
    Friend WithEvents lblBarcodeInfo As System.Windows.Forms.Label

    '****** 040 ***********************************************************************************
    ' DB Index in DBP
    '**********************************************************************************************
    Private dbindex As Integer = 32
    ''' <summary>
    ''' modname below is initialised from this field. VB runs field initialisers in declaration
    ''' order, so this line must stay above it.
    ''' </summary>
    Private formname As String = "frmRESULTSFIN2"
    Private formtitle As String = "Zielerfassung 1/2 Finale"
    Private dbtitle As String = "race.xml"

    ' Fenster Ausgabe an MsgBox
    Private modname As String = formname
    ' Temporäre Variable
    Private pr_z As Integer = 0
    ' maximaler Wert für temporäre Variablen
    Private pr_lim As Integer = 50

    ' Temporäre Arrays aller Läufe
    Private sRun(100) As String
    ''' <summary>
    ''' -1 lies below every index of sRun (0 to 100), so iRun has to be set before it is used as an
    ''' index.
    ''' </summary>
    Private iRun As Integer = -1    ' akuelle Laufnummer
    Private sRelation(100) As String
    ''' <summary>
    ''' This gives 101 runs by 9 class fields, indices 0 to 100 and 0 to 8.
    ''' </summary>
    Private sClass(100, 8) As String    ' Klassendaten aller Läufe
    Private sStartMode(100) As String

    ''' <summary>
    ''' VB array bounds are upper bounds, so sRider, sSNo and iActRow each hold eight slots (0 to
    ''' 7), one per rider row.
    ''' </summary>
    Private sRider(7) As String   ' Fahrerdaten
    Private iRider As Integer = -1
    Private sSNo(7) As String   ' Startnummern
    Private iActRow(7) As Integer   ' tatsächliche Zeile incl. Filter

    Private iFocus As Integer   ' gefokustes Feld

    ''' <summary>
    ''' This gives 8 rider rows (0 to 7) by 7 columns (0 to 6).
    ''' </summary>
    Private aRanking(7, 6) As Integer ' Ranking 

    ''' <summary>
    ''' The first dimension runs 0 to 8, nine entries, one more than the eight rider slots in
    ''' sRider.
    ''' </summary>
    Private aMovePos(8, 3) As Integer
    Private aResultPos(8, 3) As Integer

    Private nStartPos As Point
    Private nDragPos As Point

    Private inFieldIdx As Integer = 0

    Private lb As Label
End Class
