<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRESULTSFIN4MM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblIndex As System.Windows.Forms.Label
    Friend WithEvents lblMRemark8 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark7 As System.Windows.Forms.Label
    Friend WithEvents lblMRemark6 As System.Windows.Forms.Label
    Friend WithEvents txtMan8 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents cboSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label

    'Main Program
    Dim dbindex As Integer = 32
    ''' <summary>
    ''' Field initializers run in declaration order, so formname must stay above modname, which
    ''' copies it.
    ''' </summary>
    Dim formname As String = "frmRESULTSFIN4MM"
    Dim formtitle As String = "Zielerfassung 1/4 Finale"

    Dim dbtitle As String = "race.xml"   ' current database
    Dim modname As String = formname   ' current Module                             

    Dim pr_z As Integer = 0   ' printing: current array element
    Dim pr_lim As Integer = 50   ' limit

    ' RUNS 
    Dim sRun(100) As String   ' array for Runs "n.nn"
    ''' <summary>
    ''' -1 means no run element is current yet, so it must be set before being used as an index into
    ''' sRun.
    ''' </summary>
    Dim iRun As Integer = -1   ' current XML Element in Datenbank / Runs

    Dim sRelation(100) As String   ' array for Related Run "n.nn"

    ''' <summary>
    ''' Upper bounds are inclusive: 101 elements (0..100) with 9 attribute slots (0..8) each.
    ''' </summary>
    Dim sClass(100, 8) As String  ' array for Classes 
    'First subscript is Element, second subscript is Attribute

    Dim sStartMode(100) As String ' array for Start Mode "Fix" or "Rdm"

    ' RIDERS 
    Dim sRider(7) As String   ' array for Riders
    ''' <summary>
    ''' -1 means no rider element is current yet.
    ''' </summary>
    Dim iRider As Integer = -1   ' current XML Element in Datenbank / Setup 

    ''' <summary>
    ''' The bound 7 gives 8 entries (0..7), one per rider row, matching sRider and iActRow.
    ''' </summary>
    Dim sSNo(7) As String ' array for  SNo
    Dim iActRow(7) As Integer  '  current row  
    Dim iFocus As Integer   ' current row 

    ''' <summary>
    ''' 8 rider rows (0..7) by 7 result slots (0..6); the comment names only five of them.
    ''' </summary>
    Dim aRanking(7, 6) As Integer  ' Moto1..3, Semi, Final 

    ''' <summary>
    ''' Bounds are inclusive, so this holds 9 rows (0..8) by 4 columns (0..3), one row more than the
    ''' rider arrays.
    ''' </summary>
    Dim aMovePos(8, 3) As Integer   ' Id, coordinates
    Dim aResultPos(8, 3) As Integer   ' Id, coordinates 

    ''' <summary>
    ''' Point is a structure, so both positions start at (0,0) until a drag sets them.
    ''' </summary>
    Dim nStartPos As System.Drawing.Point  'Startposition of draging window
    Dim nDragPos As System.Drawing.Point  'Dragged Position 
    Dim inFieldIdx As Integer = 0   ' copied Index 

    Dim lb As Label = lblRemark1  ' just a shortcut   

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
