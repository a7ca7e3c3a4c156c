' Declares a Windows form's labels and list view, its name and title settings, and fixed-size
' working arrays, and releases its component container on disposal. The constructor calls
' InitializeComponent before the form is used.
Imports System.ComponentModel

Imports System.Xml
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSFIN2MM
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer, and
            ' only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMoto1_3 As System.Windows.Forms.Label
    Friend WithEvents lblRider3 As System.Windows.Forms.Label
    Friend WithEvents lblRider2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_2 As System.Windows.Forms.Label
    Friend WithEvents lblFinal As System.Windows.Forms.Label
    Friend WithEvents lblRider As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_1 As System.Windows.Forms.Label
    Friend WithEvents lblRider1 As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lblTitle As System.Windows.Forms.Label

    Private dbindex As Integer = 32
    Private formname As String = "frmRESULTSFIN2MM"
    Private formtitle As String = "Zielerfassung 1/2 Finale"
    Private dbtitle As String = "race.xml"
    ''' <summary>
    ''' Takes the value of formname once, at initialization; later assignments to formname do not
    ''' change it.
    ''' </summary>
    Private modname As String = formname

    Private pr_z As Integer = 0
    Private pr_lim As Integer = 50
    ''' <summary>
    ''' A bound of 100 gives 101 slots, indices 0 to 100, as with sRelation and sStartMode.
    ''' </summary>
    Private sRun(100) As String
    ''' <summary>
    ''' Starts at -1, below the lowest array index of 0.
    ''' </summary>
    Private iRun As Integer = -1
    Private sRelation(100) As String
    Private sClass(100, 8) As String
    Private sStartMode(100) As String

    ''' <summary>
    ''' Bound 7 gives eight slots, indices 0 to 7, the same count as sSNo and iActRow.
    ''' </summary>
    Private sRider(7) As String
    Private iRider As Integer = -1
    Private sSNo(7) As String

    Private iActRow(7) As Integer

    Private iFocus As Integer
    Private aRanking(7, 6) As Integer
    Private aMovePos(8, 3) As Integer
    Private aResultPos(8, 3) As Integer

    Private nStartPos As Point 'Drag and Drop of Labelbox Postions
    Private nDragPos As Point
    Private inFieldIdx As Integer = 0

    Private lb As Label = lblRemark1

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
