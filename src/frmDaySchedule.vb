' Declares the designer-side half of a schedule form built on LoadOnceForm: the controls it holds,
' the per-instance state its other code can share, construction and disposal. The constructor
' builds the controls through InitializeComponent, and Dispose releases the components container
' before handing off to the base form. The fields below the control list use Dim, so they are
' private to this form instance and shared by every method of the partial class.
Imports System.Collections
Imports DAO
Imports System.Windows.Forms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Control references are plain Private fields without WithEvents, so handlers cannot be
    ''' attached to them with Handles clauses. Any event wiring must use AddHandler once the
    ''' controls exist.
    ''' </summary>
    Private lblHeader As System.Windows.Forms.Label
    Private lblTitle As System.Windows.Forms.Label
    Private lblFooter As System.Windows.Forms.Label
    Private lblLine As System.Windows.Forms.Label
    Private lblCol1 As System.Windows.Forms.Label
    Private lblCol2 As System.Windows.Forms.Label
    Private lblCol3 As System.Windows.Forms.Label
    Private cmdNS As System.Windows.Forms.Button
    Private cmdNSConfig As System.Windows.Forms.Button
    Private imgMin As System.Windows.Forms.PictureBox
    Private imgClose As System.Windows.Forms.PictureBox
    Private imgTopLeft As System.Windows.Forms.PictureBox
    Private imgTopRight As System.Windows.Forms.PictureBox
    Private lblStaff As System.Windows.Forms.Label
    Private lblRange As System.Windows.Forms.Label
    Private lblDays As System.Windows.Forms.Label
    Private imgLogo As System.Windows.Forms.PictureBox
    Private imgBackground As System.Windows.Forms.PictureBox
    Private lblInfo1 As System.Windows.Forms.Label
    Private lblInfo2 As System.Windows.Forms.Label
    Private lblInfo3 As System.Windows.Forms.Label
    Private lblInfo4 As System.Windows.Forms.Label
    Private lblInfo5 As System.Windows.Forms.Label
    Private lblSlotHeader As System.Windows.Forms.Label
    Private lblSlotFooter As System.Windows.Forms.Label
    Private lblSlot1 As System.Windows.Forms.Label
    Private lblSlot2 As System.Windows.Forms.Label
    Private lblSlot3 As System.Windows.Forms.Label
    Private lblSlot4 As System.Windows.Forms.Label
    Private lblSlot5 As System.Windows.Forms.Label
    Private lblSlot6 As System.Windows.Forms.Label
    Private lblSlot7 As System.Windows.Forms.Label
    Private lblSlot8 As System.Windows.Forms.Label
    Private lblSlot9 As System.Windows.Forms.Label
    Private lblSlot10 As System.Windows.Forms.Label
    Private lblDayHeader As System.Windows.Forms.Label
    Private lblDayFooter As System.Windows.Forms.Label
    Private lblDay1 As System.Windows.Forms.Label
    Private lblDay2 As System.Windows.Forms.Label
    Private lblDay3 As System.Windows.Forms.Label
    Private lblDay4 As System.Windows.Forms.Label
    Private lblDay5 As System.Windows.Forms.Label
    Private lblDay6 As System.Windows.Forms.Label
    Private lblDay7 As System.Windows.Forms.Label
    Private Panel1 As System.Windows.Forms.Panel
    Private cmdOK As System.Windows.Forms.Button
    Private Image1 As System.Windows.Forms.PictureBox
    Private lblSaveAll As System.Windows.Forms.Label
    Private chkSaveAll As System.Windows.Forms.CheckBox
    Private chkSaveAllToNS As System.Windows.Forms.CheckBox
    Private cmdCancel As System.Windows.Forms.Button
    Private cboStaff As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' From here to lblDayName16 the controls come in sixteen triples of check box, bracket picture
    ''' and day-name label, numbered 1 to 16. Code that walks them by number must keep all three in
    ''' step.
    ''' </summary>
    Private chkDay1 As System.Windows.Forms.CheckBox
    Private picBracket1 As System.Windows.Forms.PictureBox
    Private lblDayName1 As System.Windows.Forms.Label
    Private chkDay2 As System.Windows.Forms.CheckBox
    Private picBracket2 As System.Windows.Forms.PictureBox
    Private lblDayName2 As System.Windows.Forms.Label
    Private chkDay3 As System.Windows.Forms.CheckBox
    Private picBracket3 As System.Windows.Forms.PictureBox
    Private lblDayName3 As System.Windows.Forms.Label
    Private chkDay4 As System.Windows.Forms.CheckBox
    Private picBracket4 As System.Windows.Forms.PictureBox
    Private lblDayName4 As System.Windows.Forms.Label
    Private chkDay5 As System.Windows.Forms.CheckBox
    Private picBracket5 As System.Windows.Forms.PictureBox
    Private lblDayName5 As System.Windows.Forms.Label
    Private chkDay6 As System.Windows.Forms.CheckBox
    Private picBracket6 As System.Windows.Forms.PictureBox
    Private lblDayName6 As System.Windows.Forms.Label
    Private chkDay7 As System.Windows.Forms.CheckBox
    Private picBracket7 As System.Windows.Forms.PictureBox
    Private lblDayName7 As System.Windows.Forms.Label
    Private chkDay8 As System.Windows.Forms.CheckBox
    Private picBracket8 As System.Windows.Forms.PictureBox
    Private lblDayName8 As System.Windows.Forms.Label
    Private chkDay9 As System.Windows.Forms.CheckBox
    Private picBracket9 As System.Windows.Forms.PictureBox
    Private lblDayName9 As System.Windows.Forms.Label
    Private chkDay10 As System.Windows.Forms.CheckBox
    Private picBracket10 As System.Windows.Forms.PictureBox
    Private lblDayName10 As System.Windows.Forms.Label
    Private chkDay11 As System.Windows.Forms.CheckBox
    Private picBracket11 As System.Windows.Forms.PictureBox
    Private lblDayName11 As System.Windows.Forms.Label
    Private chkDay12 As System.Windows.Forms.CheckBox
    Private picBracket12 As System.Windows.Forms.PictureBox
    Private lblDayName12 As System.Windows.Forms.Label
    Private chkDay13 As System.Windows.Forms.CheckBox
    Private picBracket13 As System.Windows.Forms.PictureBox
    Private lblDayName13 As System.Windows.Forms.Label
    Private chkDay14 As System.Windows.Forms.CheckBox
    Private picBracket14 As System.Windows.Forms.PictureBox
    Private lblDayName14 As System.Windows.Forms.Label
    Private chkDay15 As System.Windows.Forms.CheckBox
    Private picBracket15 As System.Windows.Forms.PictureBox
    Private lblDayName15 As System.Windows.Forms.Label
    Private chkDay16 As System.Windows.Forms.CheckBox
    Private picBracket16 As System.Windows.Forms.PictureBox
    Private lblDayName16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single closing bracket follows the sixteen numbered brackets, so it is not part of the
    ''' numbered sequence.
    ''' </summary>
    Private picBracketEnd As System.Windows.Forms.PictureBox
    Private cboRangeFrom As System.Windows.Forms.ComboBox
    Private cboRangeTo As System.Windows.Forms.ComboBox
    Private lblRangeTo As System.Windows.Forms.Label
    Private cmdSelectAll As System.Windows.Forms.Button
    Private cmdClearAll As System.Windows.Forms.Button
    Private imgSeparator As System.Windows.Forms.PictureBox
    Private lblStatus As System.Windows.Forms.Label
    Private imgLine As System.Windows.Forms.PictureBox
    Private imgLine2 As System.Windows.Forms.PictureBox

    'declarations
    Dim intMaxSlots As Short
    ''' <summary>
    ''' Short is 16-bit, so these slot counters hold at most 32767. Arithmetic that goes past that
    ''' raises an OverflowException rather than wrapping.
    ''' </summary>
    Dim intDayStartSlot As Short
    Dim intStartSlot As Short
    Dim intMinsPerSlot As Short
    Dim intCurrentSel As Short
    ''' <summary>
    ''' Declared 0 To 32, so it has 33 elements, and valid indexes run from 0 through 32 inclusive.
    ''' </summary>
    Dim intDayNumber(0 To 32) As Short
    Dim strDayDate As String
    Dim rdtWorkData As DAO.Database
    Dim rstWorkData As DAO.Recordset
    Dim strStaffCode As String
    ''' <summary>
    ''' The 0 To 16 bounds give 17 elements. That lets indexes 1 to 16 line up with the sixteen
    ''' numbered day controls and leaves index 0 over.
    ''' </summary>
    Dim intTimetableDayNo(0 To 16) As Short
    ''' <summary>
    ''' Has the same 0 To 16 shape as intTimetableDayNo, so the two arrays can be compared element
    ''' by element without bounds checks.
    ''' </summary>
    Dim intOrigTimetableDayNo(0 To 16) As Short
    Dim bolValidData As Boolean
    Dim shtrangeselist As Short
    ''' <summary>
    ''' Both this array and intselectedlist run 0 To 15, which is 16 elements. That is one fewer
    ''' than the timetable arrays, so index 16 is out of range here.
    ''' </summary>
    Dim intCountsel(0 To 15) As Short
    Dim intselectedlist(0 To 15) As Short
    Dim bolDoNotRefresh As Boolean
    Dim bolDoNotUpdate As Boolean
    ''' <summary>
    ''' These ArrayLists are created by field initializers, which run when the instance is
    ''' constructed and before InitializeComponent. They are therefore never Nothing when later code
    ''' first touches them. They hold untyped Objects, so reads need casts.
    ''' </summary>
    Dim colSlotRangeList As ArrayList = New ArrayList
    Dim colSlotRangeListNo As ArrayList = New ArrayList
    Dim colDaySelections As ArrayList = New ArrayList

    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until some code assigns them.
    ''' Indexing one earlier throws a NullReferenceException.
    ''' </summary>
    Dim picButtons() As PictureBox
    Dim lblButtons() As Label
    Dim chkButtons() As CheckBox
    Dim lblA() As Label
    Dim lblb() As Label
    Dim lblc() As Label
    Dim lbld() As Label
    Dim lble() As Label

    ''' <summary>
    ''' All controls are created inside InitializeComponent, so the control fields above are Nothing
    ''' until this call returns.
    ''' </summary>
    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Dispose still runs even if disposing the components
        ' container throws.
        Try
            ' components can be Nothing, so it is only disposed when it exists. The check on
            ' disposing also skips it on a finalizer-driven call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Dispose of the base form runs last, after this form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
