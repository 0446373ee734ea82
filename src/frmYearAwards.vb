' Declares the controls, timer and working state of a Windows Forms form derived from
' LoadOnceForm. The constructor calls InitializeComponent, from the form's other partial part, to
' create and set these controls. Alongside the controls sit Short counters and arrays, a large
' string array, a DAO database and recordset, and two ArrayLists, all shared by the rest of the
' class. Dispose releases the designer component container before handing off to the base class.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared without WithEvents, so Handles clauses cannot attach to them;
    ''' any event handler must be wired with AddHandler instead.
    ''' </summary>
    Private LAB_T0 As System.Windows.Forms.Label
    Private LAB_T4 As System.Windows.Forms.Label
    Private LAB_T5 As System.Windows.Forms.Label
    Private LAB_T6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch the form's
    ''' controls directly.
    ''' </summary>
    Private Snd8 As System.Windows.Forms.Timer
    Private LAB_T9 As System.Windows.Forms.Label
    Private B0AAA As System.Windows.Forms.Label
    Private C0AA1 As System.Windows.Forms.Label
    Private LAB_T10 As System.Windows.Forms.Label
    Private D0AAA As System.Windows.Forms.PictureBox
    Private LAB_T11 As System.Windows.Forms.Label
    Private D2AAA As System.Windows.Forms.PictureBox
    Private D3AAA As System.Windows.Forms.PictureBox
    Private D4AAA As System.Windows.Forms.PictureBox
    Private LAB_Rank2_1 As System.Windows.Forms.Label
    Private LAB_Rank2_2 As System.Windows.Forms.Label
    Private LAB_Rank2_3 As System.Windows.Forms.Label
    Private LAB_Rank2_4 As System.Windows.Forms.Label
    Private B1AAA As System.Windows.Forms.Label
    Private C1AA1 As System.Windows.Forms.Label
    Private LAB_T18 As System.Windows.Forms.Label
    Private LAB_T19 As System.Windows.Forms.Label
    Private LAB_T20 As System.Windows.Forms.Label
    Private LAB_T21 As System.Windows.Forms.Label
    Private LAB_T22 As System.Windows.Forms.Label
    Private LAB_T23 As System.Windows.Forms.Label
    Private LAB_T24 As System.Windows.Forms.Label
    Private D6AAA As System.Windows.Forms.PictureBox
    Private D7AAA As System.Windows.Forms.PictureBox
    Private D8AAA As System.Windows.Forms.Panel
    Private B2AAA As System.Windows.Forms.Label
    Private C2AA1 As System.Windows.Forms.Label
    Private LAB_T27 As System.Windows.Forms.Label
    Private LAB_T28 As System.Windows.Forms.Label
    Private LAB_T29 As System.Windows.Forms.Label
    Private D10AAA As System.Windows.Forms.PictureBox
    Private D11AAA As System.Windows.Forms.PictureBox
    Private LAB_T33 As System.Windows.Forms.Label
    Private LAB_T34 As System.Windows.Forms.Label
    Private LAB_T35 As System.Windows.Forms.Label
    Private LAB_T36 As System.Windows.Forms.Label
    Private LAB_T37 As System.Windows.Forms.Label
    Private B3AAA As System.Windows.Forms.Label
    Private C3AA1 As System.Windows.Forms.Label
    Private D12AAA As System.Windows.Forms.PictureBox
    Private D13AAA As System.Windows.Forms.PictureBox
    Private D14AAA As System.Windows.Forms.Panel
    Private LAB_T41 As System.Windows.Forms.Label
    Private LAB_T42 As System.Windows.Forms.Label
    Private LAB_T43 As System.Windows.Forms.Label
    Private LAB_T44 As System.Windows.Forms.Label
    Private LAB_T45 As System.Windows.Forms.Label
    Private LAB_T46 As System.Windows.Forms.Label
    Private LAB_T47 As System.Windows.Forms.Label
    Private B4AAA As System.Windows.Forms.PictureBox
    Private C4AA1 As System.Windows.Forms.PictureBox
    Private LAB_T50 As System.Windows.Forms.Label
    Private LAB_T51 As System.Windows.Forms.Label
    Private LAB_T52 As System.Windows.Forms.Label
    Private LAB_T53 As System.Windows.Forms.Label
    Private LAB_T54 As System.Windows.Forms.Label
    Private LAB_T55 As System.Windows.Forms.Label
    Private LAB_T56 As System.Windows.Forms.Label
    Private D25AAA As System.Windows.Forms.PictureBox
    Private CMB_List As System.Windows.Forms.ComboBox
    Private D26AAA As System.Windows.Forms.PictureBox
    Private B5AAA As System.Windows.Forms.Panel
    Private C5AA1 As System.Windows.Forms.PictureBox
    Private LAB_T60 As System.Windows.Forms.Label
    Private LAB_T61 As System.Windows.Forms.Label
    Private LAB_T62 As System.Windows.Forms.Label
    Private LAB_T63 As System.Windows.Forms.Label
    Private LAB_T64 As System.Windows.Forms.Label
    Private LAB_T65 As System.Windows.Forms.Label
    Private LAB_T66 As System.Windows.Forms.Label
    Private LAB_T67 As System.Windows.Forms.Label
    Private LAB_T68 As System.Windows.Forms.Label
    Private LAB_T69 As System.Windows.Forms.Label
    Private B6AAA As System.Windows.Forms.Label
    Private C6AA1 As System.Windows.Forms.Label
    Private LAB_T70 As System.Windows.Forms.Label
    Private D28AAA As System.Windows.Forms.PictureBox
    Private D29AAA As System.Windows.Forms.PictureBox
    Private LISTROOM As System.Windows.Forms.ComboBox
    Private LAB_Shift As System.Windows.Forms.Button
    Private XAX_Y0 As System.Windows.Forms.PictureBox
    Private LAB_T1 As System.Windows.Forms.Label
    Private XAX_Y1 As System.Windows.Forms.PictureBox
    Private LAB_T2 As System.Windows.Forms.Label
    Private XAX_Y2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' These Short fields start at 0 and hold values from -32768 to 32767; a count or index beyond
    ''' that overflows.
    ''' </summary>
    Dim B7AAA As Short
    Dim C7AA1 As Short
    Dim mintCount As Short
    Dim mintIndex As Short

    ''' <summary>
    ''' VB array bounds give the last index, so each of these four arrays has 34 elements, indexed 0
    ''' to 33, all starting at 0.
    ''' </summary>
    Dim SN0() As Short = New Short(33) {}
    Dim SN1() As Short = New Short(33) {}
    Dim SN2() As Short = New Short(33) {}
    Dim SN3() As Short = New Short(33) {}
    ''' <summary>
    ''' Each two-dimensional array is 6 by 34, indexed (0 to 5, 0 to 33), for 204 elements of 0.
    ''' </summary>
    Dim SN4(,) As Short = New Short(5, 33) {}
    Dim SN5(,) As Short = New Short(5, 33) {}
    ''' <summary>
    ''' Holds 5281 strings, indexed 0 to 5280; each is Nothing until assigned, so readers must allow
    ''' for Nothing.
    ''' </summary>
    Dim SN6() As String = New String(5280) {}

    ''' <summary>
    ''' Both DAO objects are Nothing until code in the class opens them, so they must be set before
    ''' use.
    ''' </summary>
    Dim mstDBREAL As DAO.Database
    Dim B8AAA As DAO.Recordset
    Dim C8AA1 As String

    ''' <summary>
    ''' Starts at 0, and the Boolean below starts at False, until the form's code changes them.
    ''' </summary>
    Dim mintAROWCLICKED As Short
    Dim SE0AAA As Boolean

    ''' <summary>
    ''' Both lists are created with the form, so they are never Nothing, only empty at first.
    ''' </summary>
    Dim FONT_LIST As New ArrayList
    Dim FONT_LIST2 As New ArrayList

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above stays Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only when the container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
