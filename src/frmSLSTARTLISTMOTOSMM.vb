Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSLSTARTLISTMOTOSMM
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' components stays Nothing when the designer added no components, so it is checked
            ' before disposing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCreateStartlist As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnPrintHangOut As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents rtfPreView As System.Windows.Forms.RichTextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents chkAlign As System.Windows.Forms.CheckBox
    Friend WithEvents rbtQuer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtHoch As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPrintDetail As System.Windows.Forms.Button
    Friend WithEvents chkAllClasses As System.Windows.Forms.CheckBox
    Friend WithEvents btnGotoRegistration As System.Windows.Forms.Button

    Private dbindex As Integer = 21

    ''' <summary>
    ''' No As clause: class fields are never type-inferred, so these three are Object and only
    ''' compile with Option Strict Off.
    ''' </summary>
    Private formname = "frmSLSTARTLISTMOTOSMM"
    Private formtitle = "Startlisten Vorläufe/Motos"
    Private dbtitle = "runs.xml"

    ''' <summary>
    ''' VB array bounds are inclusive, so (24) gives 25 slots, indices 0 to 24. Every per-class and
    ''' per-relation array here shares this bound, and they must change together.
    ''' </summary>
    Private aClass(24) As String  ' Array of class abbrevations
    Private iClasses As Integer  ' total number of classes
    Private aRidersPerClass(24) As Integer  ' array of riders per class
    Private aRidersMinPerClass(24) As Integer
    Private aRelationPerClass(24) As Integer ' Array of relation per class
    Private aRemarkPerClass(24) As String
    Private aRelation(24) As String  ' Array of all relations existing
    ''' <summary>
    ''' Starts at -1, while iRelationMix starts at 0. The two counters start on different footings,
    ''' so check how each is incremented before comparing them.
    ''' </summary>
    Private iRelations As Integer = -1  ' total number of relations
    Private aRelationMix(24) As Boolean ' relation can be mixed true/false array
    Private iRelationMix As Integer = 0  ' total number of relations which can be mixed
    ''' <summary>
    ''' The second bound of 4 allows indices 0 to 4, at most five classes per relation.
    ''' </summary>
    Private aClassPerRelation(24, 4) As String ' Array of classes per relation
    Private aRidersPerRelation(24) As Integer ' number of riders per relation
    Private aRelationCombined(24) As String ' relations which can be mixed

    ''' <summary>
    ''' The second dimension runs from 0 to 8, nine slots per class. aOSP uses the same upper bound
    ''' of 8.
    ''' </summary>
    Private aRidersOnMoto(24, 8) As Integer ' array holding number of riders on moto per class
    Private aRunNumberOnMotos(24, 8) As String  ' array holding run numbers
    ''' <summary>
    ''' These F4, F2 and F1 pairs hold counts and run numbers with the same bounds. A change to one
    ''' array's bounds has to be mirrored in its partner.
    ''' </summary>
    Private aRidersOnF4(24, 4) As Integer  ' array holding number of riders in F4 per class
    Private aRunNumberOnF4(24, 4) As String  ' array holding run numbers
    Private aRidersOnF2(24, 2) As Integer  ' array holding number of riders in F2 per class
    Private aRunNumberOnF2(24, 2) As String  ' array holding run numbers
    Private aRidersOnF1(24, 3) As Integer  ' array holding number of riders in F1 per class
    Private aRunNumberOnF1(24, 3) As String  ' array holding run numbers


    Private iRunNumber As Integer  ' variable to store run number
    ''' <summary>
    ''' 64 rows (0 to 63) by 55 columns (0 to 54). iRiders and iIdxRider must stay within the row
    ''' bound of 63.
    ''' </summary>
    Private aRider(63, 54) As String  ' holding all the riders
    Private iRiders As Integer  ' holding number of riders to process
    Private iIdxRider As Integer  ' pointing to rider index
    ''' <summary>
    ''' Indices 0 to 999. Any value used as an index here must stay in that range, or an
    ''' IndexOutOfRangeException is raised.
    ''' </summary>
    Private aRelationOnRun(999) As String

    ''' <summary>
    ''' Same row bound of 63 as aRider, with two columns (0 and 1) per double-plate entry.
    ''' </summary>
    Private aDP(63, 1) As String  ' double Plate riders
    Private iDP As Integer  ' number of double plate riders
    ''' <summary>
    ''' Upper bound 8 matches the second dimension of aRidersOnMoto and aRunNumberOnMotos.
    ''' </summary>
    Private aOSP(8) As Integer  ' to manage number of open start points in case of double plate

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control above. Any code added to the
    ''' constructor that touches a control has to come after this call, or the control is still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
