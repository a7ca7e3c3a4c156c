' A finals result-entry form: its designer part holds the component container and its disposal,
' and this part adds form-level state. That state covers tables of runs (with relation, class,
' start mode and type), up to eight riders with their rows and rankings, and positions and drag
' points for movable labels.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSFIN1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose runs even if disposing the
        ' components throws.
        Try
            ' When disposing is False, only the base cleanup runs and the component container is
            ' left alone.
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

    ' Fom data to database
    Dim dbindex As Integer = 32
    Dim formname As String = "frmRESULTSFIN1"
    Dim formtitle As String = "Zielerfassung Finale"
    Dim dbtitle As String = "race.xml"
    Dim modname As String = formname

    ' Form parameter

    Dim pr_z As Integer = 0
    Dim pr_lim As Integer = 50

    'Race parameter
    Dim sRun(100) As String
    ''' <summary>
    ''' sRun(100) holds 101 entries, indices 0 to 100; iRun starts at -1, one below the first index.
    ''' </summary>
    Dim iRun As Integer = -1
    Dim sRelation(100) As String    ' Run-Relaton
    Dim sClass(100, 8) As String
    Dim sStartMode(100) As String
    Dim sRunType(100) As String

    'Rider parameter

    Dim sRider(7) As String
    Dim iRider As Integer = -1
    Dim sSNo(7) As String
    Dim iActRow(7) As Integer
    Dim iFocus As Integer
    Dim aRanking(7, 6) As Integer
    ''' <summary>
    ''' aPFin, aMovePos and aResultPos have nine rows, one more than the rider arrays.
    ''' </summary>
    Dim aPFin(8, 5) As Integer
    Dim iPFin As Integer = 0

    'Moving-Labels
    Dim iStartPositions As Integer
    Dim sTrackType As String
    Dim aMovePos(8, 3) As Integer
    Dim aResultPos(8, 3) As Integer

    Dim nStartPos As Point
    Dim nDragPos As Point
    Dim inFieldIdx As Integer = 0
    Dim lb As Label = lblRemark1

    ''' <summary>
    ''' The labels and other controls exist only after InitializeComponent runs, so code that uses
    ''' them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
