' Declares part of a Windows Forms form for building start lists. It releases designer components
' on disposal and declares the label, checkbox, textbox and button fields. It also holds
' form-level counters and fixed-size arrays that keep per-class, per-relation, rider, moto and
' race data shared by the rest of the class.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Das Formular enthält alle Funktionen um eine Startliste zu erstellen.
''' Läufe / Vorläufe / Finale
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSLSTARTLISTMOTOS
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal (disposing True), not when called
            ' from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRider23 As System.Windows.Forms.Label
    Friend WithEvents chkClass23 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRemark24 As System.Windows.Forms.Label
    Friend WithEvents txtRelation24 As System.Windows.Forms.TextBox
    Friend WithEvents lblRider24 As System.Windows.Forms.Label
    Friend WithEvents chkClass24 As System.Windows.Forms.CheckBox
    Friend WithEvents lblClasses As System.Windows.Forms.Label
    Friend WithEvents lblNoOfRiders As System.Windows.Forms.Label
    Friend WithEvents lblRelation As System.Windows.Forms.Label
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents btnLoadClasses As System.Windows.Forms.Button
    Friend WithEvents btnMixNow As System.Windows.Forms.Button
    Friend WithEvents btnGotoRegistration As System.Windows.Forms.Button

    ''' <summary>
    ''' Fields declared without an As clause, like formname, are typed Object.
    ''' </summary>
    Dim dbindex As Integer = 21
    Dim formname = "frmSLSTARTLISTMOTOS"
    Dim formtitle = "Startlisten Vorläufe/Motos"
    Dim dbtitle = "runs.xml"

    Dim iClsNum As Integer = 0
    ''' <summary>
    ''' An upper bound of 24 gives 25 slots, indices 0 to 24; these parallel arrays share one index
    ''' per class.
    ''' </summary>
    Dim sClsClass(24) As String
    Dim bClsChecked(24) As Boolean
    Dim iClsRiders(24) As Integer
    Dim iClsMinRiders(24) As Integer
    Dim sClsRelation(24) As String
    Dim sClsRemark(24) As String
    Dim iRelNum As Integer = 0
    Dim sRelRelation(24) As String
    ''' <summary>
    ''' Each of the 25 relations has five class slots, indices 0 to 4.
    ''' </summary>
    Dim sRelClass(24, 4) As String
    Dim iRelRiders(24) As Integer

    Dim iRunNo As Integer  'Current run number
    Dim iRunsPerRelation As Integer
    Dim sTrackType As String = "A"

    Dim iRidersMax As Integer = -1
    ''' <summary>
    ''' 64 rows by 2 columns.
    ''' </summary>
    Dim aRiders(63, 1) As Integer   'helper array for riders, Nr2RiderIndex
    Dim aRidersTemp(63, 1) As Integer   'helper array for riders, Nr2RiderIndex copy
    Dim iMotosMax As Integer = -1
    ''' <summary>
    ''' aMotos is 9 by 3 and aMotoIdx 9 by 9.
    ''' </summary>
    Dim aMotos(8, 2) As Integer
    Dim aMotoIdx(8, 8) As Integer
    Dim iQualified(100) As Integer
    Dim PrintUpperList As Boolean = False

    ''' <summary>
    ''' The -1 start lies below the first valid index 0.
    ''' </summary>
    Dim iRacesMax As Integer = -1
    Dim aRaces(99) As Integer

    ''' <summary>
    ''' InitializeComponent is called first so the designer's controls exist before the form is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
