' Holds the fields and lifetime code for a form derived from LoadOnceForm: the Windows Forms
' controls built by InitializeComponent, scalar counters and flags, control arrays, untyped lists
' and a DataTable. Construction runs the field initializers first and then InitializeComponent, so
' every list and the table already exist while the controls are being created and wired. Disposal
' releases the designer's component container before the base form tears down its own resources.
' The control arrays start out as Nothing and have to be sized before any element is read or
' written.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStaff
    Inherits LoadOnceForm

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared Private without WithEvents, so no Handles clause in this
    ''' class can bind to one of them; any event hookup has to go through AddHandler.
    ''' </summary>
    Private ToolStripPanel1 As System.Windows.Forms.Panel
    Private btnCancel As System.Windows.Forms.Button
    Private dgvOnlyView As System.Windows.Forms.DataGridView
    Private cbo_Lista As System.Windows.Forms.ComboBox
    Private Chk_Responsable As System.Windows.Forms.CheckBox
    Private Chk_Recepcion As System.Windows.Forms.CheckBox
    Private Chk_Postventa As System.Windows.Forms.CheckBox
    Private lblPerson As System.Windows.Forms.Label
    Private btnNewRecord As System.Windows.Forms.Button
    Private pnlTabRegno As System.Windows.Forms.Panel
    Private lblTabRegno As System.Windows.Forms.Label
    Private btnRegNo As System.Windows.Forms.Button
    Private btnGrnNo As System.Windows.Forms.Button
    Private pnlTabName As System.Windows.Forms.Panel
    Private btnTabEmployeeName As System.Windows.Forms.Button
    Private btnemployeeName As System.Windows.Forms.Button
    Private lblTabName As System.Windows.Forms.Label
    Private pnlTabType As System.Windows.Forms.Panel
    Private btnTabEditType As System.Windows.Forms.Button
    Private btnEditType As System.Windows.Forms.Button
    Private lblTabVariance As System.Windows.Forms.Label
    Private pnlTabStatus As System.Windows.Forms.Panel
    Private btnTabStatus As System.Windows.Forms.Button
    Private btnStatus As System.Windows.Forms.Button
    Private lblTabStatus As System.Windows.Forms.Label
    Private pctTabHide1 As System.Windows.Forms.PictureBox
    Private pctTabHide2 As System.Windows.Forms.PictureBox
    Private pctTabHide3 As System.Windows.Forms.PictureBox
    Private pctTabHide4 As System.Windows.Forms.PictureBox
    Private pctTabHide5 As System.Windows.Forms.PictureBox
    Private btnFilter As System.Windows.Forms.Button
    Private btnShift As System.Windows.Forms.Button
    Private btnArrange As System.Windows.Forms.Button
    Private btnSettings As System.Windows.Forms.Button
    Private lblTabActions As System.Windows.Forms.Label
    Private lbl_TabDes1 As System.Windows.Forms.Label
    Private lbl_TabDes2 As System.Windows.Forms.Label
    Private lbl_TabDes3 As System.Windows.Forms.Label
    Private lbl_TabDes4 As System.Windows.Forms.Label
    Private lbl_TabDes5 As System.Windows.Forms.Label
    Private lbl_TabDes6 As System.Windows.Forms.Label
    Private lbl_TabDes7 As System.Windows.Forms.Label
    Private lbl_TabDes8 As System.Windows.Forms.Label
    Private lbl_TabDes9 As System.Windows.Forms.Label
    Private lbl_TabDes10 As System.Windows.Forms.Label
    Private lbl_TabDes11 As System.Windows.Forms.Label
    Private lbl_TabDes12 As System.Windows.Forms.Label
    Private lbl_TabDes13 As System.Windows.Forms.Label
    Private lbl_TabDes14 As System.Windows.Forms.Label
    Private lbl_TabDes15 As System.Windows.Forms.Label
    Private Picture10 As System.Windows.Forms.PictureBox
    Private Picture11 As System.Windows.Forms.PictureBox
    Private Picture12 As System.Windows.Forms.PictureBox
    Private Picture13 As System.Windows.Forms.PictureBox
    Private Picture14 As System.Windows.Forms.PictureBox
    Private Picture15 As System.Windows.Forms.PictureBox
    Private btnTab1 As System.Windows.Forms.Button
    Private btnTab2 As System.Windows.Forms.Button
    Private btnTab3 As System.Windows.Forms.Button
    Private Label1 As System.Windows.Forms.Label
    Private btnreg As System.Windows.Forms.Button
    Private Label2 As System.Windows.Forms.Label
    Private Label3 As System.Windows.Forms.Label
    Private Label4 As System.Windows.Forms.Label
    Private Label5 As System.Windows.Forms.Label
    Private Label6 As System.Windows.Forms.Label
    Private Label7 As System.Windows.Forms.Label
    Private Label8 As System.Windows.Forms.Label
    Private Label9 As System.Windows.Forms.Label
    Private Label10 As System.Windows.Forms.Label
    Private Label11 As System.Windows.Forms.Label
    Private Label12 As System.Windows.Forms.Label
    Private Label13 As System.Windows.Forms.Label
    Private Label14 As System.Windows.Forms.Label
    Private Label15 As System.Windows.Forms.Label
    Private Label16 As System.Windows.Forms.Label
    Private PictureBox1 As System.Windows.Forms.PictureBox
    Private PictureBox2 As System.Windows.Forms.PictureBox
    Private PictureBox3 As System.Windows.Forms.PictureBox
    Private BindingSource1 As System.Windows.Forms.BindingSource
    Private PictureBox4 As System.Windows.Forms.PictureBox
    Private PictureBox5 As System.Windows.Forms.PictureBox
    Private PictureBox6 As System.Windows.Forms.PictureBox
    Private Button1 As System.Windows.Forms.Button
    Private Button2 As System.Windows.Forms.Button
    Private Button3 As System.Windows.Forms.Button
    Private Button4 As System.Windows.Forms.Button
    Private Label17 As System.Windows.Forms.Label
    Private Label18 As System.Windows.Forms.Label
    Private Label19 As System.Windows.Forms.Label
    Private Label20 As System.Windows.Forms.Label
    Private Label21 As System.Windows.Forms.Label
    Private Label22 As System.Windows.Forms.Label
    Private Label23 As System.Windows.Forms.Label
    Private Label24 As System.Windows.Forms.Label
    Private Label25 As System.Windows.Forms.Label
    Private Label26 As System.Windows.Forms.Label
    Private Label27 As System.Windows.Forms.Label
    Private Label28 As System.Windows.Forms.Label
    Private Label29 As System.Windows.Forms.Label
    Private Label30 As System.Windows.Forms.Label
    Private Label31 As System.Windows.Forms.Label
    Private Label32 As System.Windows.Forms.Label
    Private PictureBox7 As System.Windows.Forms.PictureBox
    Private PictureBox8 As System.Windows.Forms.PictureBox
    Private PictureBox9 As System.Windows.Forms.PictureBox
    Private PictureBox10 As System.Windows.Forms.PictureBox
    Private PictureBox11 As System.Windows.Forms.PictureBox
    Private PictureBox12 As System.Windows.Forms.PictureBox
    Private Button5 As System.Windows.Forms.Button
    Private Button6 As System.Windows.Forms.Button
    Private Button7 As System.Windows.Forms.Button
    Private Button8 As System.Windows.Forms.Button
    Private Label33 As System.Windows.Forms.Label
    Private Label34 As System.Windows.Forms.Label
    Private Label35 As System.Windows.Forms.Label
    Private Label36 As System.Windows.Forms.Label
    Private Label37 As System.Windows.Forms.Label
    Private Label38 As System.Windows.Forms.Label
    Private Label39 As System.Windows.Forms.Label
    Private Label40 As System.Windows.Forms.Label
    Private Label41 As System.Windows.Forms.Label
    Private Label42 As System.Windows.Forms.Label
    Private Label43 As System.Windows.Forms.Label
    Private Label44 As System.Windows.Forms.Label
    Private Label45 As System.Windows.Forms.Label
    Private Label46 As System.Windows.Forms.Label
    Private Label47 As System.Windows.Forms.Label
    Private Label48 As System.Windows.Forms.Label
    Private Red As System.Windows.Forms.PictureBox
    Private cboYear As System.Windows.Forms.ComboBox
    Private btnApply As System.Windows.Forms.Button
    Private cboMonth As System.Windows.Forms.ComboBox
    Private lblMonth As System.Windows.Forms.Label
    Private PicYearR As System.Windows.Forms.PictureBox
    Private PicMonthG As System.Windows.Forms.PictureBox
    Private PicWeekY As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Class-level Dim makes these fields Private. The Short fields start at 0 and hold values only
    ''' from -32768 to 32767, so a value outside that range raises an OverflowException when it is
    ''' assigned.
    ''' </summary>
    Dim PreviousDay As Short
    Dim RunDay As Short
    Dim CalDay As Short
    Dim WeekInMonth As Integer
    Dim CurrentWeek As Integer
    Dim WeekNumber As Integer
    Dim Yearr As Short
    Dim TotalDays As Short
    ''' <summary>
    ''' The bound of 4 is the upper index, so this allocates five Shorts at indices 0 through 4, all
    ''' zero. Param(5) is out of range.
    ''' </summary>
    Dim Param(4) As Short
    Dim ReturnValue As Short
    ''' <summary>
    ''' These flags start as False until code sets them.
    ''' </summary>
    Dim PreviousScreen As Boolean
    Dim RunScreenDate As Boolean
    Dim FirstClicked As Boolean

    ''' <summary>
    ''' None of these arrays is given a size, so each one is Nothing after construction. Indexing
    ''' one before it is sized with ReDim or assigned throws a NullReferenceException. A ReDim
    ''' without Preserve also drops any controls that were already stored in it.
    ''' </summary>
    Dim pctSelRegNo() As PictureBox
    Dim lblRegNo() As Label
    Dim lblName() As Label
    Dim lblStatus() As Label
    Dim lblShift() As Label
    Dim lblReg() As Label
    Dim lblMilReq() As Label
    Dim lblMilAchieved() As Label
    Dim lblFtyHr() As Label
    Dim lblAbHr() As Label
    Dim lblBooHr() As Label
    Dim lblAllHr() As Label
    Dim lblVariance() As Label
    Dim lblColor() As Label
    Dim lblStaff() As Label
    Dim lblEfficiency() As Label
    Dim lblProductivity() As Label
    Dim pctImage1() As PictureBox
    Dim pctImage2() As PictureBox
    Dim pctImage3() As PictureBox
    Dim pctImage4() As PictureBox
    Dim pctImage5() As PictureBox
    Dim btnCertified() As Button
    Dim btnGrantCertify() As Button
    Dim btnCertifyWIP() As Button
    ''' <summary>
    ''' The element types follow the declarations rather than the prefixes. lblSummary stores Button
    ''' instances and lblFilters stores CheckBox instances, so code that reads them gets those types
    ''' back.
    ''' </summary>
    Dim lblSummary() As Button
    Dim lblFilters() As CheckBox

    ''' <summary>
    ''' Each ArrayList stores its items as Object, so a reader has to cast every item back to its
    ''' real type. A cast that does not match fails at run time, not at compile time. The lists are
    ''' created with the form and start empty.
    ''' </summary>
    Dim arrClankCard As New ArrayList
    Dim arrDetailMonth As New ArrayList
    Dim arrTabActivity As New ArrayList
    ''' <summary>
    ''' The table starts with no columns and no rows. Columns must be defined or loaded before rows
    ''' can be added or read by name.
    ''' </summary>
    Dim dtShift As New DataTable

    ''' <summary>
    ''' In Visual Basic the instance field initializers above run right after the implicit base
    ''' constructor call and before this body. That is why the lists and the table are already
    ''' allocated when InitializeComponent executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ' Métodos de ayuda de diseñador de formularios de Windows Forms
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, and the container's
            ' components are not touched. The IsNot Nothing test covers the case where no
            ' component was ever put into the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same flag on lets the base form release its own controls and handle on
            ' the same path.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
