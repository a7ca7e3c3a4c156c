' Declares part of a Windows Forms form: identifying strings and a database index, fixed-size
' arrays for runs, classification rows, up to eight riders and screen positions, plus the
' designer's component container and labels.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSFIN4
    Inherits System.Windows.Forms.Form

    Dim dbindex As Integer = 32
    Dim formname As String = "frmRESULTSFIN4"
    Dim formtitle As String = "Zielerfassung 1/4 Finale"
    Dim dbtitle As String = "race.xml"
    Dim modname As String = formname

    'Print
    Dim pr_z As Int32 = 0
    Dim pr_lim As Int32 = 50

    ''' <summary>
    ''' VB bounds are upper indexes, so sRun and sRelation each hold 101 entries, 0 to 100; iRun
    ''' starts at -1, below the first index.
    ''' </summary>
    Dim sRun(100) As String
    Dim iRun As Int32 = -1
    Dim sRelation(100) As String

    'Classification >> S-Nr
    Dim sClass(100, 8) As String
    Dim sStartMode(100) As String

    'Actual >>
    Dim sRider(7) As String
    ''' <summary>
    ''' sRider, sSNo and iActRow each have eight slots, 0 to 7; iRider starts at -1, below slot 0.
    ''' </summary>
    Dim iRider As Int32 = -1
    Dim sSNo(7) As String
    Dim iActRow(7) As Int32
    Dim iFocus As Int32 'actual cursor position

    'Real Ranking
    Dim aRanking(7, 6) As Int32

    'Position
    Dim aMovePos(8, 3) As Int32
    Dim aResultPos(8, 3) As Int32
    Dim nStartPos As Point
    Dim nDragPos As Point

    'Handy Infields
    Dim inFieldIdx As Int32 = 0

    Dim lb As Label = lblRemark1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on an explicit dispose, and Finally makes the
            ' base cleanup run even if that release throws.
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
End Class
