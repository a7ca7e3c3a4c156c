' Partial form class that pairs with designer code: the constructor builds the controls and then
' keeps lblRemark1 in lb, and Dispose releases the component container before the base form. The
' fields hold fixed-size arrays and counters for runs, riders, rankings and drag positions.
Option Explicit On

Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRESULTSFIN1MM
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' lb is set only after InitializeComponent, because lblRemark1 is created there and would
        ' still be Nothing before that call.
        lb = lblRemark1
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no designer component needs disposal, and it is
            ' disposed only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is always disposed, even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMoto1_4 As System.Windows.Forms.Label
    Friend WithEvents lblRider4 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_3 As System.Windows.Forms.Label
    Friend WithEvents lblRider3 As System.Windows.Forms.Label
    Friend WithEvents lblRider2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_2 As System.Windows.Forms.Label
    Friend WithEvents lblFinal As System.Windows.Forms.Label
    Friend WithEvents lblRider As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_1 As System.Windows.Forms.Label
    Friend WithEvents lblRider1 As System.Windows.Forms.Label
    Friend WithEvents lblFinalType As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label

    '### Deklaration modulglobale Variable
    Private dbindex As Integer = 32
    Private formname As String = "frmRESULTSFIN1MM"
    Private formtitle As String = "Zielerfassung Finale"
    Private dbtitle As String = "race.xml"
    ''' <summary>
    ''' modname takes the value formname has at initialization.
    ''' </summary>
    Private modname As String = formname

    Private pr_z As Integer = 0
    Private pr_lim As Integer = 50
    ''' <summary>
    ''' VB upper bounds are inclusive, so sRun(100) has 101 slots, 0 to 100; iRun starts at -1, one
    ''' below the first index.
    ''' </summary>
    Private sRun(100) As String
    Private iRun As Integer = -1
    Private sRelation(100) As String
    Private sClass(100, 8) As String
    Private sStartMode(100) As String
    Private sRunType(100) As String
    ''' <summary>
    ''' sRider(7) has eight slots, 0 to 7, and iRider likewise starts at -1.
    ''' </summary>
    Private sRider(7) As String
    Private iRider As Integer = -1
    Private sSNo(7) As String
    Private iActRow(7) As Integer
    Private iFocus As Integer
    ''' <summary>
    ''' Inclusive bounds again: aRanking is 8 by 7 and aPFin is 9 by 6.
    ''' </summary>
    Private aRanking(7, 6) As Integer
    Private aPFin(8, 5) As Integer
    Private iPFin As Integer = 0

    Private iStartPositions As Integer
    Private sTrackType As String
    Private aMovePos(8, 3) As Integer
    Private aResultPos(8, 3) As Integer
    Private nStartPos As Point
    Private nDragPos As Point
    Private inFieldIdx As Integer = 0

    Private lb As Label
End Class
