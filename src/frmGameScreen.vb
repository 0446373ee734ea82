' Holds the design-time fields for a game screen form built on LoadOnceForm, along with a few
' small pieces of game state. The fields include panels, buttons, check boxes, combo boxes, text
' boxes, labels, picture boxes, grids, timers and binding sources, plus Short counters, two
' six-slot Short arrays, Boolean flags and ten ArrayLists. The constructor leaves all setup to
' InitializeComponent, and the lists already exist when it runs. Dispose works in a fixed order:
' it releases the components container first, then always hands off to the base class, even if
' that first step throws.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmGameScreen
    Inherits LoadOnceForm
    ''' <summary>
    ''' Dispose releases this container only when disposing is True and the container is not
    ''' Nothing. Disposing a Container disposes every component registered in it, so anything added
    ''' here is released with the form without any code of its own.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field below holds only a reference and is Nothing until it is assigned. Any
    ''' member access before assignment throws NullReferenceException.
    ''' </summary>
    Private B2AAA As System.Windows.Forms.Panel
    ''' <summary>
    ''' None of these fields is declared WithEvents, so a Handles clause cannot name them. Any event
    ''' wiring for these controls must use AddHandler, and a field reassigned later keeps no
    ''' handlers from the control it replaced.
    ''' </summary>
    Private C2AA1 As System.Windows.Forms.Button
    Private bwg As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox.Checked is True for both the Checked and Indeterminate states. Code that has to
    ''' tell those two apart when ThreeState is on must read CheckState instead.
    ''' </summary>
    Private bwh As System.Windows.Forms.CheckBox
    Private bwi As System.Windows.Forms.CheckBox
    Private bwj As System.Windows.Forms.CheckBox
    Private bwk As System.Windows.Forms.Panel
    ''' <summary>
    ''' A PictureBox does not dispose its previous Image when a new one is assigned. The code that
    ''' created an image stays responsible for disposing it once it is replaced.
    ''' </summary>
    Private bwl As System.Windows.Forms.PictureBox
    Private bwm As System.Windows.Forms.Label
    Private bwn As System.Windows.Forms.Button
    Private bwo As System.Windows.Forms.Panel
    ''' <summary>
    ''' With no selection, a ComboBox reports SelectedIndex -1 and SelectedItem Nothing, so code
    ''' that reads a choice from these lists has to handle that case first.
    ''' </summary>
    Private bwp As System.Windows.Forms.ComboBox
    Private B3AAA As System.Windows.Forms.ComboBox
    Private C3AA1 As System.Windows.Forms.ComboBox
    Private bwq As System.Windows.Forms.Button
    Private bwr As System.Windows.Forms.Button
    ''' <summary>
    ''' While AllowUserToAddRows is True, which is its default, a DataGridView shows an extra blank
    ''' row at the end. In that state Rows.Count is one more than the number of data rows; for
    ''' example, 10 bound items give a count of 11.
    ''' </summary>
    Private bws As System.Windows.Forms.DataGridView
    Private bwt As System.Windows.Forms.DataGridView
    Private bwu As System.Windows.Forms.PictureBox
    Private bwv As System.Windows.Forms.PictureBox
    Private bww As System.Windows.Forms.PictureBox
    Private bwx As System.Windows.Forms.PictureBox
    Private bwy As System.Windows.Forms.PictureBox
    Private bwz As System.Windows.Forms.PictureBox
    Private B4AAA As System.Windows.Forms.PictureBox
    Private C4AA1 As System.Windows.Forms.PictureBox
    Private bxa As System.Windows.Forms.Label
    Private bxb As System.Windows.Forms.PictureBox
    Private bxc As System.Windows.Forms.Label
    Private bxd As System.Windows.Forms.PictureBox
    Private bxe As System.Windows.Forms.Label
    Private bxf As System.Windows.Forms.PictureBox
    Private bxg As System.Windows.Forms.Label
    Private bxh As System.Windows.Forms.CheckBox
    Private bxi As System.Windows.Forms.Label
    Private bxj As System.Windows.Forms.ComboBox
    Private B5AAA As System.Windows.Forms.Label
    Private C5AA1 As System.Windows.Forms.Label
    Private bxk As System.Windows.Forms.Label
    Private bxl As System.Windows.Forms.CheckBox
    Private bxm As System.Windows.Forms.Label
    Private bxn As System.Windows.Forms.ComboBox
    Private bxo As System.Windows.Forms.Label
    Private bxp As System.Windows.Forms.Label
    Private bxq As System.Windows.Forms.Label
    Private bxr As System.Windows.Forms.CheckBox
    Private bxs As System.Windows.Forms.PictureBox
    Private bxt As System.Windows.Forms.ComboBox
    Private B6AAA As System.Windows.Forms.PictureBox
    Private C6AA1 As System.Windows.Forms.Label
    Private bxu As System.Windows.Forms.PictureBox
    Private bxv As System.Windows.Forms.CheckBox
    Private bxw As System.Windows.Forms.PictureBox
    Private bxx As System.Windows.Forms.ComboBox
    Private bxy As System.Windows.Forms.PictureBox
    Private bxz As System.Windows.Forms.Label
    Private bya As System.Windows.Forms.CheckBox
    Private byb As System.Windows.Forms.ComboBox
    Private byc As System.Windows.Forms.Label
    Private byd As System.Windows.Forms.CheckBox
    Private B7AAA As System.Windows.Forms.CheckBox
    Private C7AA1 As System.Windows.Forms.CheckBox
    Private bye As System.Windows.Forms.CheckBox
    Private byf As System.Windows.Forms.TextBox
    Private byg As System.Windows.Forms.TextBox
    Private byh As System.Windows.Forms.TextBox
    Private byi As System.Windows.Forms.TextBox
    Private byj As System.Windows.Forms.TextBox
    Private byk As System.Windows.Forms.ComboBox
    Private byl As System.Windows.Forms.Button
    Private bym As System.Windows.Forms.Label
    Private byn As System.Windows.Forms.Label
    Private B8AAA As System.Windows.Forms.Label
    Private C8AA1 As System.Windows.Forms.Label
    Private byo As System.Windows.Forms.Label
    Private byp As System.Windows.Forms.Label
    Private byq As System.Windows.Forms.Label
    Private byr As System.Windows.Forms.Label
    Private bys As System.Windows.Forms.Label
    Private byt As System.Windows.Forms.Label
    Private byu As System.Windows.Forms.Panel
    Private byv As System.Windows.Forms.PictureBox
    Private byw As System.Windows.Forms.Panel
    Private byx As System.Windows.Forms.ComboBox
    Private B9AAA As System.Windows.Forms.ComboBox
    Private C9AA1 As System.Windows.Forms.ComboBox
    Private byy As System.Windows.Forms.Button
    Private byz As System.Windows.Forms.Button
    Private bza As System.Windows.Forms.Button
    Private bzb As System.Windows.Forms.DataGridView
    Private bzc As System.Windows.Forms.DataGridView
    Private bzd As System.Windows.Forms.PictureBox
    Private bze As System.Windows.Forms.PictureBox
    Private bzf As System.Windows.Forms.PictureBox
    Private bzg As System.Windows.Forms.PictureBox
    Private bzh As System.Windows.Forms.PictureBox
    Private BBAAA As System.Windows.Forms.Label
    Private CBAA1 As System.Windows.Forms.Label
    Private bzi As System.Windows.Forms.Label
    Private bzj As System.Windows.Forms.Label
    Private bzk As System.Windows.Forms.Label
    Private bzl As System.Windows.Forms.PictureBox
    Private bzm As System.Windows.Forms.Label
    Private bzn As System.Windows.Forms.Label
    Private bzo As System.Windows.Forms.PictureBox
    Private bzp As System.Windows.Forms.Label
    Private bzq As System.Windows.Forms.Label
    Private bzr As System.Windows.Forms.PictureBox
    Private BCAAA As System.Windows.Forms.Label
    Private CCAA1 As System.Windows.Forms.PictureBox
    Private bzs As System.Windows.Forms.PictureBox
    Private bzt As System.Windows.Forms.PictureBox
    Private bzu As System.Windows.Forms.PictureBox
    Private bzv As System.Windows.Forms.PictureBox
    Private bzw As System.Windows.Forms.PictureBox
    Private bzx As System.Windows.Forms.PictureBox
    Private bzy As System.Windows.Forms.CheckBox
    Private bzz As System.Windows.Forms.PictureBox
    Private caa As System.Windows.Forms.ComboBox
    Private cab As System.Windows.Forms.Label
    Private BDAAA As System.Windows.Forms.CheckBox
    Private CDAA1 As System.Windows.Forms.ComboBox
    Private cac As System.Windows.Forms.Label
    Private cad As System.Windows.Forms.CheckBox
    Private cae As System.Windows.Forms.ComboBox
    Private caf As System.Windows.Forms.Label
    Private cag As System.Windows.Forms.CheckBox
    Private cah As System.Windows.Forms.ComboBox
    Private cai As System.Windows.Forms.Label
    Private caj As System.Windows.Forms.CheckBox
    Private cak As System.Windows.Forms.ComboBox
    Private cal As System.Windows.Forms.Label
    Private BEAAA As System.Windows.Forms.CheckBox
    Private CEAA1 As System.Windows.Forms.CheckBox
    Private cam As System.Windows.Forms.CheckBox
    Private can As System.Windows.Forms.CheckBox
    Private cao As System.Windows.Forms.TextBox
    Private cap As System.Windows.Forms.TextBox
    Private caq As System.Windows.Forms.TextBox
    Private car As System.Windows.Forms.TextBox
    Private cas As System.Windows.Forms.TextBox
    Private cat As System.Windows.Forms.ComboBox
    Private cau As System.Windows.Forms.Button
    Private cav As System.Windows.Forms.Label
    Private BFAAA As System.Windows.Forms.Label
    Private CFAA1 As System.Windows.Forms.Label
    Private caw As System.Windows.Forms.Label
    Private cax As System.Windows.Forms.Label
    Private cay As System.Windows.Forms.Label
    Private caz As System.Windows.Forms.Label
    Private cba As System.Windows.Forms.Label
    Private cbb As System.Windows.Forms.Label
    Private cbc As System.Windows.Forms.Label
    Private cbd As System.Windows.Forms.Label
    Private cbe As System.Windows.Forms.ComboBox
    Private cbf As System.Windows.Forms.ComboBox
    Private BGAAA As System.Windows.Forms.TextBox
    Private CGAA1 As System.Windows.Forms.TextBox
    Private cbg As System.Windows.Forms.ComboBox
    Private cbh As System.Windows.Forms.ComboBox
    Private cbi As System.Windows.Forms.ComboBox
    Private cbj As System.Windows.Forms.ComboBox
    Private cbk As System.Windows.Forms.ComboBox
    Private cbl As System.Windows.Forms.ComboBox
    Private cbm As System.Windows.Forms.Button
    Private cbn As System.Windows.Forms.ComboBox
    Private cbo As System.Windows.Forms.ComboBox
    Private cbp As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so its
    ''' handlers can touch these controls directly. A Tick handler that runs long delays the next
    ''' Tick rather than overlapping with it.
    ''' </summary>
    Private BHAAA As System.Windows.Forms.Timer
    Private CHAA1 As System.Windows.Forms.Timer
    Private cbq As System.Windows.Forms.Timer
    Private cbr As System.Windows.Forms.Timer
    Private cbs As System.Windows.Forms.Timer
    ''' <summary>
    ''' Every control bound to the same BindingSource shares one current position. Moving Position
    ''' on one of these sources moves all controls bound to it together.
    ''' </summary>
    Private cbt As System.Windows.Forms.BindingSource
    Private cbu As System.Windows.Forms.BindingSource
    Private cbv As System.Windows.Forms.BindingSource
    Private cbw As System.Windows.Forms.BindingSource
    Private cbx As System.Windows.Forms.PictureBox
    Private cby As System.Windows.Forms.PictureBox
    Private cbz As System.Windows.Forms.PictureBox
    Private BA0AA As System.Windows.Forms.PictureBox
    Private CA0A1 As System.Windows.Forms.PictureBox
    Private cca As System.Windows.Forms.PictureBox
    Private ccb As System.Windows.Forms.PictureBox
    Private ccc As System.Windows.Forms.PictureBox
    Private ccd As System.Windows.Forms.PictureBox
    Private cce As System.Windows.Forms.PictureBox
    Private ccf As System.Windows.Forms.Panel
    Private ccg As System.Windows.Forms.PictureBox
    Private cch As System.Windows.Forms.PictureBox
    Private cci As System.Windows.Forms.TextBox
    Private ccj As System.Windows.Forms.PictureBox
    Private B00AA As System.Windows.Forms.PictureBox
    Private C00A1 As System.Windows.Forms.PictureBox
    Private cck As System.Windows.Forms.PictureBox
    Private ccl As System.Windows.Forms.PictureBox
    Private ccm As System.Windows.Forms.PictureBox
    Private ccn As System.Windows.Forms.PictureBox
    Private cco As System.Windows.Forms.PictureBox
    Private ccp As System.Windows.Forms.PictureBox
    Private ccq As System.Windows.Forms.PictureBox
    Private ccr As System.Windows.Forms.PictureBox
    Private ccs As System.Windows.Forms.Label
    Private cct As System.Windows.Forms.Label
    Private B10AA As System.Windows.Forms.Label
    Private C10A1 As System.Windows.Forms.Label
    Private ccu As System.Windows.Forms.PictureBox
    Private ccv As System.Windows.Forms.Label
    Private ccw As System.Windows.Forms.Label
    Private ccx As System.Windows.Forms.Label
    Private ccy As System.Windows.Forms.Label
    Private ccz As System.Windows.Forms.PictureBox
    Private cda As System.Windows.Forms.Label
    Private cdb As System.Windows.Forms.PictureBox
    Private cdc As System.Windows.Forms.Label
    Private cdd As System.Windows.Forms.PictureBox
    Private B20AA As System.Windows.Forms.PictureBox
    Private C20A1 As System.Windows.Forms.PictureBox
    Private cde As System.Windows.Forms.PictureBox
    Private cdf As System.Windows.Forms.PictureBox
    Private cdg As System.Windows.Forms.PictureBox
    Private cdh As System.Windows.Forms.PictureBox
    Private cdi As System.Windows.Forms.PictureBox
    Private cdj As System.Windows.Forms.PictureBox
    Private cdk As System.Windows.Forms.PictureBox
    Private cdl As System.Windows.Forms.PictureBox
    Private cdm As System.Windows.Forms.PictureBox
    Private cdn As System.Windows.Forms.Label
    Private B30AA As System.Windows.Forms.Label
    Private C30A1 As System.Windows.Forms.Label
    Private cdo As System.Windows.Forms.Panel
    ''' <summary>
    ''' These two sources behave the same way as the four above: each one keeps its own current
    ''' position, separate from the others.
    ''' </summary>
    Private cdp As System.Windows.Forms.BindingSource
    Private cdq As System.Windows.Forms.BindingSource
    Private cdr As System.Windows.Forms.Label
    Private cds As System.Windows.Forms.Label
    Private cdt As System.Windows.Forms.Label
    Private cdu As System.Windows.Forms.Label
    Private cdv As System.Windows.Forms.Label
    Private cdw As System.Windows.Forms.Label
    Private cdx As System.Windows.Forms.Label
    Private B40AA As System.Windows.Forms.Label
    Private C40A1 As System.Windows.Forms.Label
    Private cdy As System.Windows.Forms.Label
    Private cdz As System.Windows.Forms.Label
    Private cea As System.Windows.Forms.Label
    Private ceb As System.Windows.Forms.Label
    Private cec As System.Windows.Forms.Label
    Private ced As System.Windows.Forms.Label
    Private cee As System.Windows.Forms.Label
    Private cef As System.Windows.Forms.Label
    Private ceg As System.Windows.Forms.Label
    Private ceh As System.Windows.Forms.Label
    Private B50AA As System.Windows.Forms.Label
    Private C50A1 As System.Windows.Forms.Label
    Private cei As System.Windows.Forms.Label
    Private cej As System.Windows.Forms.Label
    Private cek As System.Windows.Forms.Label
    Private cel As System.Windows.Forms.Label
    Private cem As System.Windows.Forms.Label
    Private cen As System.Windows.Forms.PictureBox
    Private ceo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These grids follow the same rule as the other grids: the extra blank row is counted in
    ''' Rows.Count while AllowUserToAddRows is True.
    ''' </summary>
    Private cep As System.Windows.Forms.DataGridView
    Private ceq As System.Windows.Forms.DataGridView
    Private cer As System.Windows.Forms.Label
    Private B60AA As System.Windows.Forms.Label
    Private C60A1 As System.Windows.Forms.TextBox
    Private ces As System.Windows.Forms.Panel
    Private cet As System.Windows.Forms.Panel
    ''' <summary>
    ''' This starts as Nothing, so calling a String member on it before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private strConfirm As String
    ''' <summary>
    ''' Short holds -32768 to 32767. With VB's default overflow checking, a Short sum past the range
    ''' throws OverflowException rather than wrapping; for example, 32767 + 1 fails. iMoveCounter, iScrollerCount, cfb
    ''' and B70AA share this limit.
    ''' </summary>
    Private iHalftimer As Short
    ''' <summary>
    ''' Like every numeric field here, this starts at 0. An increment that would pass 32767 throws
    ''' instead of wrapping back to the lowest value.
    ''' </summary>
    Private iMoveCounter As Short
    Private iScrollerCount As Short
    ''' <summary>
    ''' Boolean fields start False until code sets them, so a check on one before assignment reads
    ''' as not set.
    ''' </summary>
    Private cey As Boolean
    ''' <summary>
    ''' An upper bound of 5 gives six elements, indexes 0 through 5, all starting at 0. Index 6
    ''' throws IndexOutOfRangeException. iAwayLineup has the same bounds, so one index can walk both arrays.
    ''' </summary>
    Private iHomeLineup(5) As Short
    ''' <summary>
    ''' Arrays are reference types. Assigning this array to another variable shares its six elements
    ''' rather than copying them; Clone gives a separate copy, which a change through one reference
    ''' then leaves alone.
    ''' </summary>
    Private iAwayLineup(5) As Short
    Private cfb As Short
    Private B70AA As Short
    ''' <summary>
    ''' This flag is separate from cey; both start False and neither is tied to the other by any
    ''' shown code.
    ''' </summary>
    Private C70A1 As Boolean
    Private TimeoutAutoSubForm As udtSubstitutionType
    ''' <summary>
    ''' These arrays are declared without a size, so they are Nothing until assigned. Reading Length
    ''' or indexing them before then throws NullReferenceException.
    ''' </summary>
    ''' <summary>
    ''' Every list here is created at declaration, so it is empty rather than Nothing at start.
    ''' ArrayList stores Object, so value types are boxed on Add and items need a cast when read
    ''' back.
    ''' </summary>
    Private colChoosePlay0 As New System.Collections.ArrayList()
    ''' <summary>
    ''' Each list has a sibling whose name differs only by the trailing 0 or 1. The two are separate
    ''' objects, so clearing or filling one leaves the other unchanged, and code that resets one of
    ''' a pair must touch both if they are meant to stay in step.
    ''' </summary>
    Private colChoosePlay1 As New System.Collections.ArrayList()
    Private colOffFocus0 As New System.Collections.ArrayList()
    Private colOffFocus1 As New System.Collections.ArrayList()
    ''' <summary>
    ''' Items read back from these lists are typed Object. A direct cast to the wrong type throws
    ''' InvalidCastException at run time, not at compile time.
    ''' </summary>
    Private colOffSet0 As New System.Collections.ArrayList()
    Private colOffSet1 As New System.Collections.ArrayList()
    Private colDefSet0 As New System.Collections.ArrayList()
    Private colDefSet1 As New System.Collections.ArrayList()
    ''' <summary>
    ''' These two pressure lists follow the same pattern as the pairs above: each is created empty
    ''' at declaration and changes independently of its partner.
    ''' </summary>
    Private colPressureSet0 As New System.Collections.ArrayList()
    Private colPressureSet1 As New System.Collections.ArrayList()

    ''' <summary>
    ''' Field initializers such as the New ArrayList declarations run before the rest of Sub New, so
    ''' those lists already exist when InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default when only user code
    ''' is being debugged. Breakpoints set inside it still stop execution.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if components.Dispose throws. The base
        ' form still releases its own resources, and the exception then propagates after that
        ' step.
        Try
            ' disposing is False only when the finalizer calls this. Other managed objects may
            ' already be finalized then, so only the base class runs. components stays Nothing when no
            ' component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                ' This disposes every component registered in the container, in the container's
                ' own order. This form does not dispose any of those components individually.
                components.Dispose()
            End If
        Finally
            ' Passing the same flag lets the base class choose the same managed or finalizer path
            ' as this override. When disposing is True, disposing the form also disposes its child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
