' Declares the controls and working state of a Windows Forms results form. Numbered rows of
' labels, where lblMotoN_R holds moto N in row R, sit beside points, ranking and rider labels.
' Three moto buttons, a selection combo box and a progress bar with its text label complete the
' controls. The constructor builds the controls through InitializeComponent, and Dispose releases
' the component container before the base form cleans up.
Imports System.Xml
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSMOTOSMM
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Row suffixes run from 1 to 8 across these labels, so a row number picks one line of the
    ''' results grid.
    ''' </summary>
    Friend WithEvents lblPoints8 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_8 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_8 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_8 As System.Windows.Forms.Label
    Friend WithEvents lblRanking7 As System.Windows.Forms.Label
    Friend WithEvents lblPoints7 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_7 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_7 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_7 As System.Windows.Forms.Label
    Friend WithEvents lblRider7 As System.Windows.Forms.Label
    Friend WithEvents lblRanking6 As System.Windows.Forms.Label
    Friend WithEvents lblPoints6 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_6 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_6 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_6 As System.Windows.Forms.Label
    Friend WithEvents lblRider6 As System.Windows.Forms.Label
    Friend WithEvents lblRanking5 As System.Windows.Forms.Label
    Friend WithEvents lblPoints5 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_5 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_5 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_5 As System.Windows.Forms.Label
    Friend WithEvents lblRider5 As System.Windows.Forms.Label
    Friend WithEvents lblRanking4 As System.Windows.Forms.Label
    Friend WithEvents lblPoints4 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_4 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_4 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_4 As System.Windows.Forms.Label
    Friend WithEvents lblRider4 As System.Windows.Forms.Label
    Friend WithEvents lblRanking3 As System.Windows.Forms.Label
    Friend WithEvents lblPoints3 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_3 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_3 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_3 As System.Windows.Forms.Label
    Friend WithEvents lblRider3 As System.Windows.Forms.Label
    Friend WithEvents lblRanking2 As System.Windows.Forms.Label
    Friend WithEvents lblPoints2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto3_2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto1_2 As System.Windows.Forms.Label
    Friend WithEvents lblMoto2_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' These unnumbered labels stand apart from the numbered rows.
    ''' </summary>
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
    ''' <summary>
    ''' The three buttons match the three moto label columns by number.
    ''' </summary>
    Friend WithEvents btnMoto3 As System.Windows.Forms.Button
    Friend WithEvents btnMoto2 As System.Windows.Forms.Button
    Friend WithEvents btnMoto1 As System.Windows.Forms.Button
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' prgBarText is a Label, not a progress control, and is paired with prgBar.
    ''' </summary>
    Friend WithEvents prgBarText As System.Windows.Forms.Label
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar

    ' Constants
    Private dbindex As Integer = 32
    Private formname As String = "frmRESULTSMOTOS"
    Private formtitle As String = "Zielerfassung Vorläufe/Motos"
    Private dbtitle As String = "race.xml"

    ' Misc
    Private modname As String = formname
    Private pr_z As Integer = 0
    Private pr_lim As Integer = 50
    ''' <summary>
    ''' A VB bound of 999 gives 1000 elements, indices 0 to 999; iRun starts at -1, one below the
    ''' first valid index.
    ''' </summary>
    Dim sRun(999) As String
    Dim iRun As Integer = -1
    Dim sRelation(999) As String
    ''' <summary>
    ''' sClass has 1000 rows of 9 columns, indices 0 to 8.
    ''' </summary>
    Dim sClass(999, 8) As String
    Dim sStartMode(999) As String
    ''' <summary>
    ''' sRider, sSNo and iActRow each hold 8 entries, indices 0 to 7; iRider starts at -1 in the
    ''' same way as iRun.
    ''' </summary>
    Private sRider(7) As String
    Private iRider As Integer = -1
    Private sSNo(7) As String
    Private iActRow(7) As Integer
    Private iFocus As Integer
    ''' <summary>
    ''' aRanking is 8 by 7, indices 0 to 7 and 0 to 6.
    ''' </summary>
    Private aRanking(7, 6) As Integer
    Private sRel(100) As String
    Private iRel As Integer
    ''' <summary>
    ''' sData is 64 rows by 53 columns.
    ''' </summary>
    Private sData(63, 52) As String
    Private iData As Integer
    ''' <summary>
    ''' aMovePos and aResultPos are each 9 by 4.
    ''' </summary>
    Private aMovePos(8, 3) As Integer
    Private aResultPos(8, 3) As Integer
    ''' <summary>
    ''' Point is a structure, so both positions start at (0, 0) until assigned.
    ''' </summary>
    Private nStartPos As Point
    Private nDragPos As Point
    Private inFieldIdx As Integer = 0

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any setup that touches them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' With disposing False, as from a finalizer, managed components are left alone;
            ' AndAlso also skips the call when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
