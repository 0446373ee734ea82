' Declares a Windows Forms window as a designer-managed partial class that holds a long list of
' control fields, Short counters, fixed-size Short arrays, DataTables and ArrayLists, and unsized
' control arrays. When an instance is built, its field initializers run first, so the tables and
' lists already exist when the constructor body calls InitializeComponent, which is where the
' control fields get their instances. Teardown goes through the Dispose override, which releases
' the components container only on an explicit dispose and always passes control to the base form.
' Two user32 caret functions are imported for the class's own use. Because the class is Partial,
' its event handlers and other members can sit in another part of the same class and share these
' private fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        ' Skipping the base call would leave the form's window handle and the base classes' own
        ' resources unreleased.
        Try
            ' disposing is True when the call comes through Dispose() and False when it comes from
            ' the finalizer. Managed objects are released only in the True case, because during
            ' finalization they may already have been collected. components can be Nothing if it
            ' was never assigned, so the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component that was added to it. If the
                ' Timer and BindingSource fields were registered there, this is what stops the
                ' timers from raising Tick after the form is gone.
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base classes make the same
            ' managed-versus-finalizer split. Child controls in the Controls collection are
            ' disposed by the base Control logic, not by the components container.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' None of the control fields is declared WithEvents, so no handler can attach to them with a
    ''' Handles clause; event wiring has to use AddHandler. Each field stays Nothing until
    ''' InitializeComponent assigns it, so touching one earlier throws NullReferenceException.
    ''' </summary>
    Private PictureBox2 As System.Windows.Forms.PictureBox
    Private PictureBox1 As System.Windows.Forms.PictureBox
    Private Command4 As System.Windows.Forms.Button
    Private Command3 As System.Windows.Forms.Button
    Private Command2 As System.Windows.Forms.Button
    Private Command1 As System.Windows.Forms.Button
    Private Picture1 As System.Windows.Forms.PictureBox
    Private Picture2 As System.Windows.Forms.PictureBox
    Private Picture3 As System.Windows.Forms.PictureBox
    Private Picture4 As System.Windows.Forms.PictureBox
    Private Picture5 As System.Windows.Forms.PictureBox
    Private Picture6 As System.Windows.Forms.PictureBox
    Private PictureBox3 As System.Windows.Forms.PictureBox
    Private PictureBox11 As System.Windows.Forms.PictureBox
    Private Label4 As System.Windows.Forms.Label
    Private Label3 As System.Windows.Forms.Label
    Private Label2 As System.Windows.Forms.Label
    Private Label18 As System.Windows.Forms.Label
    Private Label1 As System.Windows.Forms.Label
    Private Label17 As System.Windows.Forms.Label
    Private Label5 As System.Windows.Forms.Label
    Private Label6 As System.Windows.Forms.Label
    Private Label7 As System.Windows.Forms.Label
    Private Label8 As System.Windows.Forms.Label
    Private Label9 As System.Windows.Forms.Label
    Private Label19 As System.Windows.Forms.Label
    Private Label15 As System.Windows.Forms.Label
    Private Label14 As System.Windows.Forms.Label
    Private Label13 As System.Windows.Forms.Label
    Private Label12 As System.Windows.Forms.Label
    Private Label11 As System.Windows.Forms.Label
    Private Label10 As System.Windows.Forms.Label
    Private Label16 As System.Windows.Forms.Label
    Private Label25 As System.Windows.Forms.Label
    Private Label26 As System.Windows.Forms.Label
    Private Label27 As System.Windows.Forms.Label
    Private Label28 As System.Windows.Forms.Label
    Private Label29 As System.Windows.Forms.Label
    Private Label32 As System.Windows.Forms.Label
    Private Label47 As System.Windows.Forms.Label
    Private Label49 As System.Windows.Forms.Label
    Private Label66 As System.Windows.Forms.Label
    Private Label67 As System.Windows.Forms.Label
    Private Command5 As System.Windows.Forms.Button
    Private picLogs1 As System.Windows.Forms.PictureBox
    Private picLogs2 As System.Windows.Forms.PictureBox
    Private lblJobs As System.Windows.Forms.Label
    Private cmdViewDown As System.Windows.Forms.Button
    Private Label20 As System.Windows.Forms.Label
    Private cmdViewUp As System.Windows.Forms.Button
    Private Label21 As System.Windows.Forms.Label
    Private Label22 As System.Windows.Forms.Label
    Private Label23 As System.Windows.Forms.Label
    Private Label24 As System.Windows.Forms.Label
    Private Label31 As System.Windows.Forms.Label
    Private Label30 As System.Windows.Forms.Label
    Private picServices As System.Windows.Forms.PictureBox
    Private Label34 As System.Windows.Forms.Label
    Private Label33 As System.Windows.Forms.Label
    Private picAttendant As System.Windows.Forms.PictureBox
    Private Label37 As System.Windows.Forms.Label
    Private picLogos3 As System.Windows.Forms.PictureBox
    Private lblPlPayed As System.Windows.Forms.Label
    Private Label35 As System.Windows.Forms.Label
    Private Label38 As System.Windows.Forms.Label
    Private Label36 As System.Windows.Forms.Label
    Private Label40 As System.Windows.Forms.Label
    Private Label39 As System.Windows.Forms.Label
    Private picLogos4 As System.Windows.Forms.PictureBox
    Private picJobCode As System.Windows.Forms.PictureBox
    Private lblSemiBold As System.Windows.Forms.Label
    Private Label68 As System.Windows.Forms.Label
    Private Label70 As System.Windows.Forms.Label
    Private Label85 As System.Windows.Forms.Label
    Private Label87 As System.Windows.Forms.Label
    Private Label88 As System.Windows.Forms.Label
    Private Label89 As System.Windows.Forms.Label
    Private Label90 As System.Windows.Forms.Label
    Private PictureBox13 As System.Windows.Forms.PictureBox
    Private PictureBox14 As System.Windows.Forms.PictureBox
    Private Label91 As System.Windows.Forms.Label
    Private Label92 As System.Windows.Forms.Label
    Private Label93 As System.Windows.Forms.Label
    Private Label94 As System.Windows.Forms.Label
    Private Label95 As System.Windows.Forms.Label
    Private Label96 As System.Windows.Forms.Label
    Private Label99 As System.Windows.Forms.Label
    Private PictureBox15 As System.Windows.Forms.PictureBox
    Private Label100 As System.Windows.Forms.Label
    Private Label101 As System.Windows.Forms.Label
    Private Label102 As System.Windows.Forms.Label
    Private Label103 As System.Windows.Forms.Label
    Private PictureBox17 As System.Windows.Forms.PictureBox
    Private Label104 As System.Windows.Forms.Label
    Private Label105 As System.Windows.Forms.Label
    Private ComboBox2 As System.Windows.Forms.ComboBox
    Private lblDescription As System.Windows.Forms.Label
    Private cmdSave As System.Windows.Forms.Button
    Private Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it. Changing its
    ''' DataSource or calling ResetBindings refreshes every control bound through it, and its
    ''' Position is the current item those controls share, so moving it moves all of them together.
    ''' </summary>
    Private boundJobCode As System.Windows.Forms.BindingSource
    Private Picture7 As System.Windows.Forms.PictureBox
    Private Panel3 As System.Windows.Forms.Panel
    Private PictureBox18 As System.Windows.Forms.PictureBox
    Private ComboBox3 As System.Windows.Forms.ComboBox
    Private btn1F5 As System.Windows.Forms.Button
    Private btn2F5 As System.Windows.Forms.Button
    Private btn1F6 As System.Windows.Forms.Button
    Private btn2F6 As System.Windows.Forms.Button
    Private btnGrat1 As System.Windows.Forms.Button
    Private btnGrat2 As System.Windows.Forms.Button
    Private Label42 As System.Windows.Forms.Label
    Private Command8 As System.Windows.Forms.Button
    Private PictureBox19 As System.Windows.Forms.PictureBox
    Private ComboBox4 As System.Windows.Forms.ComboBox
    Private btnCrPay As System.Windows.Forms.Button
    Private Panel1 As System.Windows.Forms.Panel
    Private PictureBox20 As System.Windows.Forms.PictureBox
    Private PictureBox21 As System.Windows.Forms.PictureBox
    Private PictureBox22 As System.Windows.Forms.PictureBox
    Private PictureBox23 As System.Windows.Forms.PictureBox
    Private PictureBox24 As System.Windows.Forms.PictureBox
    Private PictureBox25 As System.Windows.Forms.PictureBox
    Private PictureBox26 As System.Windows.Forms.PictureBox
    Private txtSGList As System.Windows.Forms.TextBox
    Private txtSaleTotal As System.Windows.Forms.TextBox
    Private txtAmtPaid As System.Windows.Forms.TextBox
    Private txtAmtGiven As System.Windows.Forms.TextBox
    Private txtChangeDue As System.Windows.Forms.TextBox
    Private txtFinalServ As System.Windows.Forms.TextBox
    Private txtFinalError As System.Windows.Forms.TextBox
    Private txtFinalDue As System.Windows.Forms.TextBox
    Private cmdUp As System.Windows.Forms.Button
    Private boundGunNo As System.Windows.Forms.BindingSource
    Private Label51 As System.Windows.Forms.Label
    Private Label50 As System.Windows.Forms.Label
    Private PictureBox6 As System.Windows.Forms.PictureBox
    Private Label59 As System.Windows.Forms.Label
    Private Label58 As System.Windows.Forms.Label
    Private Label57 As System.Windows.Forms.Label
    Private Label56 As System.Windows.Forms.Label
    Private Label55 As System.Windows.Forms.Label
    Private Label54 As System.Windows.Forms.Label
    Private Label53 As System.Windows.Forms.Label
    Private Label52 As System.Windows.Forms.Label
    Private Label106 As System.Windows.Forms.Label
    Private Label107 As System.Windows.Forms.Label
    Private Label108 As System.Windows.Forms.Label
    Private Label109 As System.Windows.Forms.Label
    Private ComboBox5 As System.Windows.Forms.ComboBox
    Private Command10 As System.Windows.Forms.Button
    Private PictureBox4 As System.Windows.Forms.PictureBox
    Private PictureBox8 As System.Windows.Forms.PictureBox
    Private Label60 As System.Windows.Forms.Label
    Private Label61 As System.Windows.Forms.Label
    Private Label62 As System.Windows.Forms.Label
    Private Panel5 As System.Windows.Forms.Panel
    Private Label63 As System.Windows.Forms.Label
    Private Picture9 As System.Windows.Forms.PictureBox
    Private Label65 As System.Windows.Forms.Label
    Private Label64 As System.Windows.Forms.Label
    Private PictureBox10 As System.Windows.Forms.PictureBox
    Private Label69 As System.Windows.Forms.Label
    Private Label43 As System.Windows.Forms.Label
    Private Picture13 As System.Windows.Forms.PictureBox
    Private Picture15 As System.Windows.Forms.PictureBox
    Private Command13 As System.Windows.Forms.Button
    Private Panel7 As System.Windows.Forms.Panel
    Private Label71 As System.Windows.Forms.Label
    Private Label72 As System.Windows.Forms.Label
    Private Label73 As System.Windows.Forms.Label
    Private Label74 As System.Windows.Forms.Label
    Private Label76 As System.Windows.Forms.Label
    Private Picture14 As System.Windows.Forms.PictureBox
    Private Picture16 As System.Windows.Forms.PictureBox
    Private Label75 As System.Windows.Forms.Label
    Private Label77 As System.Windows.Forms.Label
    Private Label78 As System.Windows.Forms.Label
    Private Label81 As System.Windows.Forms.Label
    Private Label80 As System.Windows.Forms.Label
    Private Label79 As System.Windows.Forms.Label
    Private Label44 As System.Windows.Forms.Label
    Private Label45 As System.Windows.Forms.Label
    Private Picture18 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so a
    ''' handler can update controls directly, but a slow handler freezes the window. Ticks never
    ''' overlap, and while the thread is busy, pending ticks are merged rather than queued.
    ''' </summary>
    Private Timer1 As System.Windows.Forms.Timer
    Private Label82 As System.Windows.Forms.Label
    Private Command14 As System.Windows.Forms.Button
    Private boundVoidTicketID As System.Windows.Forms.BindingSource
    Private boundVoidLog As System.Windows.Forms.BindingSource
    Private Command20 As System.Windows.Forms.Button
    Private Label84 As System.Windows.Forms.Label
    Private PictureBox5 As System.Windows.Forms.PictureBox
    Private Label46 As System.Windows.Forms.Label
    Private Command21 As System.Windows.Forms.Button
    Private Label48 As System.Windows.Forms.Label
    Private Command9 As System.Windows.Forms.Button
    Private Label110 As System.Windows.Forms.Label
    Private Label111 As System.Windows.Forms.Label
    Private Picture17 As System.Windows.Forms.PictureBox
    Private Command22 As System.Windows.Forms.Button
    Private Picture11 As System.Windows.Forms.PictureBox
    Private Command16 As System.Windows.Forms.Button
    Private Timer2 As System.Windows.Forms.Timer
    Private Command18 As System.Windows.Forms.Button
    Private DGList7 As System.Windows.Forms.DataGridView
    Private txtHidden As System.Windows.Forms.TextBox
    Private DGList5 As System.Windows.Forms.DataGridView
    Private Panel2 As System.Windows.Forms.Panel
    Private Command17 As System.Windows.Forms.Button
    Private Command6 As System.Windows.Forms.Button
    Private Label112 As System.Windows.Forms.Label
    Private Label113 As System.Windows.Forms.Label
    Private Label114 As System.Windows.Forms.Label
    Private Command15 As System.Windows.Forms.Button
    Private Label86 As System.Windows.Forms.Label
    Private cmbTktDest As System.Windows.Forms.ComboBox
    Private Timer3 As System.Windows.Forms.Timer
    Private Command23 As System.Windows.Forms.Button
    Private Command24 As System.Windows.Forms.Button
    Private boundOverride As System.Windows.Forms.BindingSource
    Private boundQueueJobCode As System.Windows.Forms.BindingSource
    Private Command25 As System.Windows.Forms.Button
    Private PictureBox27 As System.Windows.Forms.PictureBox
    Private Panel8 As System.Windows.Forms.Panel
    Private Command19 As System.Windows.Forms.Button
    Private Picture22 As System.Windows.Forms.PictureBox
    Private Label83 As System.Windows.Forms.Label
    Private Picture21 As System.Windows.Forms.PictureBox
    Private Label115 As System.Windows.Forms.Label
    Private Picture20 As System.Windows.Forms.PictureBox
    Private Label116 As System.Windows.Forms.Label
    Private Label117 As System.Windows.Forms.Label
    Private Label118 As System.Windows.Forms.Label
    Private Label119 As System.Windows.Forms.Label
    Private TextBox19 As System.Windows.Forms.TextBox
    Private Command26 As System.Windows.Forms.Button
    Private Command11 As System.Windows.Forms.Button
    Private PictureBox7 As System.Windows.Forms.PictureBox
    Private lblNo As System.Windows.Forms.Label
    Private PictureBox9 As System.Windows.Forms.PictureBox
    Private Panel4 As System.Windows.Forms.Panel
    Private Picture19 As System.Windows.Forms.PictureBox
    Private Panel6 As System.Windows.Forms.Panel
    Private DGList12 As System.Windows.Forms.DataGridView
    Private cboPriceType As System.Windows.Forms.ComboBox
    Private PictureBox30 As System.Windows.Forms.PictureBox
    Private Label98 As System.Windows.Forms.Label
    Private Label97 As System.Windows.Forms.Label
    Private Panel9 As System.Windows.Forms.Panel
    Private PictureBox28 As System.Windows.Forms.PictureBox
    Private Label120 As System.Windows.Forms.Label
    Private Panel16 As System.Windows.Forms.Panel
    Private PictureBox16 As System.Windows.Forms.PictureBox
    Private DGList2 As System.Windows.Forms.DataGridView
    Private DGList24 As System.Windows.Forms.DataGridView
    Private PictureBox29 As System.Windows.Forms.PictureBox
    Private Panel35 As System.Windows.Forms.Panel
    Private DGList25 As System.Windows.Forms.DataGridView
    Private Panel10 As System.Windows.Forms.Panel
    Private Panel11 As System.Windows.Forms.Panel
    Private DGList16 As System.Windows.Forms.DataGridView
    Private ComboBox1 As System.Windows.Forms.ComboBox
    Private PictureBox31 As System.Windows.Forms.PictureBox
    Private PictureBox32 As System.Windows.Forms.PictureBox
    Private PictureBox34 As System.Windows.Forms.PictureBox
    Private Label121 As System.Windows.Forms.Label
    Private Label122 As System.Windows.Forms.Label
    Private Label123 As System.Windows.Forms.Label
    Private Label124 As System.Windows.Forms.Label
    Private Label125 As System.Windows.Forms.Label
    Private Label126 As System.Windows.Forms.Label
    Private Label127 As System.Windows.Forms.Label
    Private Label128 As System.Windows.Forms.Label
    Private Label129 As System.Windows.Forms.Label
    Private Label130 As System.Windows.Forms.Label
    Private Label131 As System.Windows.Forms.Label
    Private Label132 As System.Windows.Forms.Label
    Private Label133 As System.Windows.Forms.Label
    Private Label134 As System.Windows.Forms.Label
    Private PictureBox35 As System.Windows.Forms.PictureBox
    Private Label135 As System.Windows.Forms.Label
    Private Label136 As System.Windows.Forms.Label
    Private PictureBox33 As System.Windows.Forms.PictureBox
    Private Label137 As System.Windows.Forms.Label
    Private Label138 As System.Windows.Forms.Label
    Private boundAmount As System.Windows.Forms.BindingSource
    Private Panel12 As System.Windows.Forms.Panel
    Private Command27 As System.Windows.Forms.Button
    Private PictureBox36 As System.Windows.Forms.PictureBox
    Private Label139 As System.Windows.Forms.Label
    Private Label140 As System.Windows.Forms.Label
    Private Label141 As System.Windows.Forms.Label
    Private PictureBox37 As System.Windows.Forms.PictureBox
    Private Label142 As System.Windows.Forms.Label
    Private Label143 As System.Windows.Forms.Label
    Private Label144 As System.Windows.Forms.Label
    Private PictureBox38 As System.Windows.Forms.PictureBox
    Private PictureBox39 As System.Windows.Forms.PictureBox
    Private PictureBox40 As System.Windows.Forms.PictureBox
    Private PictureBox41 As System.Windows.Forms.PictureBox
    Private PictureBox42 As System.Windows.Forms.PictureBox
    Private Label145 As System.Windows.Forms.Label
    Private Label146 As System.Windows.Forms.Label
    Private Label147 As System.Windows.Forms.Label
    Private Label148 As System.Windows.Forms.Label
    Private Label149 As System.Windows.Forms.Label
    Private PictureBox43 As System.Windows.Forms.PictureBox
    Private PictureBox44 As System.Windows.Forms.PictureBox
    Private Label150 As System.Windows.Forms.Label
    Private Label151 As System.Windows.Forms.Label
    Private Label152 As System.Windows.Forms.Label
    Private Label153 As System.Windows.Forms.Label
    Private Label154 As System.Windows.Forms.Label
    Private Label155 As System.Windows.Forms.Label
    Private Label156 As System.Windows.Forms.Label
    Private Command28 As System.Windows.Forms.Button
    Private Command29 As System.Windows.Forms.Button
    Private PictureBox45 As System.Windows.Forms.PictureBox
    Private Label157 As System.Windows.Forms.Label

    ''' <summary>
    ''' Until code assigns them, Boolean fields start False and numeric fields start at 0. A Short
    ''' holds only -32768 to 32767. With VB's default overflow checking, a result outside that range
    ''' throws OverflowException instead of wrapping; for example, 32767 + 1 stored back into a
    ''' Short throws.
    ''' </summary>
    Private Open As Boolean
    ''' <summary>
    ''' String fields start as Nothing until assigned. Calling an instance member such as Length or
    ''' Trim on them before then throws NullReferenceException, whereas VB's Len function returns 0
    ''' for Nothing.
    ''' </summary>
    Private strValue1 As String
    Private rightNow As Short
    Private currentDay As Short
    Private currentWeek As Short
    Private weekOffset As Short
    Private callerID As Short
    Private callerType As Short
    Private emailPlayerID As Short
    Private dudNewsStoryCount As Short
    ''' <summary>
    ''' In VB the number in an array declaration is the upper index, not the length. intList1(200)
    ''' allocates 201 elements, indexes 0 through 200, all starting at 0, and index 201 throws
    ''' IndexOutOfRangeException. intList2 has the same shape, so a loop For i = 0 To 200 stays in
    ''' range for both.
    ''' </summary>
    Private intList1(200) As Short
    Private intList2(200) As Short
    Private intValue9 As Short
    Private intValue10 As Short
    Private intValue11 As Short
    Private intValue12 As Short
    Private intValue13 As Short
    Private intValue14 As Short
    ''' <summary>
    ''' Holds 8 elements, indexes 0 to 7. A loop For i = 1 To 7 leaves element 0 untouched at its
    ''' initial 0, while For i = 0 To 7 visits all eight.
    ''' </summary>
    Private intList3(7) As Short
    Private intValue15 As Short
    Private intValue16 As Short
    Private intValue17 As Short
    Private intValue18 As Short
    Private strValue2 As String
    Private hoverActive As Boolean
    ''' <summary>
    ''' Holds 4 elements, indexes 0 to 3. Reading suggestionInfo(4) throws, so any index computed
    ''' from other values must be kept within 0..3.
    ''' </summary>
    Private suggestionInfo(3) As Short
    Private intValue19 As Short
    Private intValue20 As Short
    Private intValue21 As Short
    Private intValue22 As Short
    Private intValue23 As Short
    Private intValue24 As Short
    ''' <summary>
    ''' The same upper-index rule applies to this group. intCurrentRank(68) has 69 slots (0..68),
    ''' intRPIRank(32) has 33 (0..32), intList7(16) has 17 (0..16) and intConfChamp(33) has 34
    ''' (0..33). Their sizes differ, so a single loop bound cannot be shared between them without
    ''' overrunning the shorter arrays.
    ''' </summary>
    Private intCurrentRank(68) As Short
    Private intRPIRank(32) As Short
    Private intList7(16) As Short
    Private intConfChamp(33) As Short
    Private intValue25 As Short
    Private intValue26 As Short
    Private bolFlag3 As Boolean
    ''' <summary>
    ''' As New runs when each instance is constructed, before the constructor calls
    ''' InitializeComponent. Each DataTable here therefore starts as an empty table with no columns
    ''' rather than Nothing. Columns must be added before rows can be added. Each form instance gets
    ''' its own tables, which are not shared with other instances.
    ''' </summary>
    Private EmailGridRecords As New DataTable
    Private RPIGridRecords As New DataTable
    Private BubbleInGridRecords As New DataTable
    Private BubbleOutGridRecords As New DataTable
    Private SigningsGridRecords As New DataTable
    Private InjuryGridRecords As New DataTable
    Private AwardGridRecords As New DataTable
    ''' <summary>
    ''' Each ArrayList starts empty and stores its items as Object. Reading an item back needs a
    ''' conversion such as CShort, CStr or DirectCast to the type that was added. If one list mixes
    ''' types, the mistake surfaces only at that conversion, as an InvalidCastException.
    ''' </summary>
    Private cmbNewsDayRecords As New ArrayList
    Private cmbInjuryConfRecords As New ArrayList
    Private cmbAwardsConfRecords As New ArrayList
    Private cmbSigningsConfRecords As New ArrayList
    Private callGroupItems As New ArrayList
    Private callListItems As New ArrayList
    Private subjectItems As New ArrayList
    ''' <summary>
    ''' These control arrays are declared without bounds, so each one is Nothing until a whole array
    ''' is assigned to it. Indexing it or running For Each over it before then throws
    ''' NullReferenceException. Fill them only after InitializeComponent has run, because before
    ''' that the control fields they would hold are still Nothing and the array would hold Nothing
    ''' entries.
    ''' </summary>
    Private btnArray1() As System.Windows.Forms.Button
    Private labRating() As System.Windows.Forms.Label
    Private imgRatingS() As System.Windows.Forms.PictureBox
    Private imgRatingP() As System.Windows.Forms.PictureBox
    Private lblArray2() As System.Windows.Forms.Label
    Private lblArray3() As System.Windows.Forms.Label
    Private magazineButtons() As System.Windows.Forms.PictureBox
    Private magazineLabels() As System.Windows.Forms.Label
    Private dayGameLabels() As System.Windows.Forms.Label
    Private dayDateLabels() As System.Windows.Forms.Label
    Private dayLogoImages() As System.Windows.Forms.PictureBox
    Private lblArray7() As System.Windows.Forms.Label
    Private btnArray2() As System.Windows.Forms.Button

    ''' <summary>
    ''' A Declare binds to the user32 export on first call. HideCaret returns nonzero on success and
    ''' zero when the given window does not own the caret. Hiding is cumulative: hiding twice needs
    ''' two ShowCaret calls before the caret appears again. A caret exists only while its window has
    ''' focus, so a call made before the control is focused has nothing to hide.
    ''' </summary>
    Private Declare Function HideCaret Lib "user32" (ByVal hWnd As Integer) As Integer
    ''' <summary>
    ''' Each ShowCaret call undoes one HideCaret. The caret becomes visible only when the hide count
    ''' returns to zero, and calling it with nothing hidden has no effect. Pass the window handle of
    ''' the control that owns the caret, and keep the calls paired with HideCaret so the count does
    ''' not drift.
    ''' </summary>
    Private Declare Function ShowCaret Lib "user32" (ByVal hWnd As Integer) As Integer

    ''' <summary>
    ''' Field initializers such as the As New tables and lists run before this body.
    ''' InitializeComponent then creates and lays out the controls. Any setup that reads control
    ''' fields, fills the control arrays or binds the DataTables must come after this call, or it
    ''' will find Nothing where controls are expected.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
