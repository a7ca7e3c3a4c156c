' Declares part of a Windows form: the labels, buttons and combo box it exposes, and the arrays
' and counters that hold run, rider and result state. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form is torn down.
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSMOTOS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls with Handles clauses, and each one
    ''' is reattached whenever the field is assigned.
    ''' </summary>
    Friend WithEvents lblMoto3_3 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_3 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_3 As System.Windows.Forms.Label
    Friend WithEvents lblRider3 As System.Windows.Forms.Label
    Friend WithEvents lblRanking2 As System.Windows.Forms.Label
    Friend WithEvents lblPoints2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_2 As System.Windows.Forms.Label
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRider As System.Windows.Forms.Label
    Friend WithEvents lblRanking1 As System.Windows.Forms.Label
    Friend WithEvents lblPoints1 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_1 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_1 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_1 As System.Windows.Forms.Label
    Friend WithEvents lblRider1 As System.Windows.Forms.Label
    Friend WithEvents btnMoto3 As System.Windows.Forms.Button
    Friend WithEvents btnMoto2 As System.Windows.Forms.Button
    Friend WithEvents btnMoto1 As System.Windows.Forms.Button
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblMousePos As System.Windows.Forms.Label
    Friend WithEvents lblMove8 As System.Windows.Forms.Label
    Friend WithEvents lblMove7 As System.Windows.Forms.Label
    Friend WithEvents lblMove6 As System.Windows.Forms.Label
    Friend WithEvents lblMove5 As System.Windows.Forms.Label
    Friend WithEvents lblMove4 As System.Windows.Forms.Label
    Friend WithEvents lblMove3 As System.Windows.Forms.Label
    Friend WithEvents lblMove2 As System.Windows.Forms.Label
    Friend WithEvents lblMove1 As System.Windows.Forms.Label
    Friend WithEvents lblBarcodeInfo As System.Windows.Forms.Label

    ''' <summary>
    ''' modname copies formname when initialized because field initializers run in declaration
    ''' order, so it also starts as "frmRESULTSMOTOS".
    ''' </summary>
    Private dbindex As Integer = 32
    Private formname As String = "frmRESULTSMOTOS"
    Private formtitle As String = "Zielerfassung Vorläufe/Motos"
    Private dbtitle As String = "race.xml"
    Private modname As String = formname
    Private pr_z As Integer = 0
    Private pr_lim As Integer = 50

    ' Variables for Run
    Private sRun(100) As String
    ''' <summary>
    ''' VB array bounds are inclusive, so sRun, sRelation and sStartMode each hold 101 entries (0 to
    ''' 100). iRun starts at -1, below any valid index.
    ''' </summary>
    Private iRun As Integer = -1
    Private sRelation(100) As String
    ''' <summary>
    ''' sClass is 101 by 9 (indices 0..100 and 0..8), so its first dimension matches the 101 run
    ''' slots.
    ''' </summary>
    Private sClass(100, 8) As String
    Private sStartMode(100) As String

    'Variables for Rider
    Private sRider(7) As String
    ''' <summary>
    ''' sRider holds 8 entries (0 to 7). iRider starts at -1, below any valid index.
    ''' </summary>
    Private iRider As Integer = -1

    'Variables for Results
    Private sSNo(7) As String
    Private iActRow(7) As Integer
    Private iFocus As Integer
    ''' <summary>
    ''' aRanking is 8 by 7, and aMovePos and aResultPos are each 9 by 4, since every bound counts
    ''' from zero.
    ''' </summary>
    Private aRanking(7, 6) As Integer
    Private aMovePos(8, 3) As Integer
    Private aResultPos(8, 3) As Integer
    Private nStartPos As Point
    Private nDragPos As Point
    Private inFieldIdx As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components throws, and the IsNot
        ' Nothing check covers a form that created no container.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
