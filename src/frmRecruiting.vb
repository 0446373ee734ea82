' Declares the controls and working state of a form built on LoadOnceForm, along with its
' constructor and disposal. Each new instance calls InitializeComponent before the constructor
' returns, so whatever that call sets up is in place before the form is used. Disposal first
' releases the designer component container, then always passes control to the base class. The
' remaining private fields hold category, price-category, selection and counter state for the
' form's methods. They also hold arrays of labels, picture boxes and check boxes, which must be
' assigned before any code indexes them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecruiting
    Inherits LoadOnceForm

    ''' <summary>
    ''' InitializeComponent is the only construction step. Field initializers such as the one
    ''' creating rstable have already run by this point, because Visual Basic executes them after
    ''' the implicit base constructor call and before the rest of the constructor body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class dispose even if releasing the container throws.
        Try
            ' disposing is True only for an explicit Dispose call, not during finalization, when
            ' other managed objects must not be touched. components can be Nothing when the form
            ' holds no container-tracked components, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last, so the base class cleans up after this class's own components have been
            ' released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private pnlSelectedItems As System.Windows.Forms.Panel
    Private btnSelectAnother1 As System.Windows.Forms.Button
    Private PictureBox7 As System.Windows.Forms.PictureBox
    Private picStockPic As System.Windows.Forms.PictureBox
    Private picHouseIcon As System.Windows.Forms.PictureBox
    Private PictureBox10 As System.Windows.Forms.PictureBox
    Private picMoneyBackGrnd As System.Windows.Forms.PictureBox
    Private PictureBox12 As System.Windows.Forms.PictureBox
    Private PictureBox13 As System.Windows.Forms.PictureBox
    Private PictureBox14 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Eleven check boxes, numbered 0 through 10, each held in its own field. The chkChecks field
    ''' declared below is a separate array reference that stays Nothing until an array is assigned
    ''' to it.
    ''' </summary>
    Private chkCheck0 As System.Windows.Forms.CheckBox
    Private chkCheck1 As System.Windows.Forms.CheckBox
    Private chkCheck2 As System.Windows.Forms.CheckBox
    Private chkCheck3 As System.Windows.Forms.CheckBox
    Private chkCheck4 As System.Windows.Forms.CheckBox
    Private chkCheck5 As System.Windows.Forms.CheckBox
    Private chkCheck6 As System.Windows.Forms.CheckBox
    Private chkCheck7 As System.Windows.Forms.CheckBox
    Private chkCheck8 As System.Windows.Forms.CheckBox
    Private chkCheck9 As System.Windows.Forms.CheckBox
    Private chkCheck10 As System.Windows.Forms.CheckBox
    Private cmbPriceCategory As System.Windows.Forms.ComboBox
    Private cmbCategory As System.Windows.Forms.ComboBox
    Private pnlCartTotal As System.Windows.Forms.Panel
    Private lblCartTotal As System.Windows.Forms.Label
    Private PictureBox17 As System.Windows.Forms.PictureBox
    Private PictureBox18 As System.Windows.Forms.PictureBox
    Private Label20 As System.Windows.Forms.Label
    Private PictureBox19 As System.Windows.Forms.PictureBox
    Private PictureBox20 As System.Windows.Forms.PictureBox
    Private PictureBox21 As System.Windows.Forms.PictureBox
    Private PictureBox22 As System.Windows.Forms.PictureBox
    Private PictureBox23 As System.Windows.Forms.PictureBox
    Private PictureBox24 As System.Windows.Forms.PictureBox
    Private PictureBox25 As System.Windows.Forms.PictureBox
    Private PictureBox26 As System.Windows.Forms.PictureBox
    Private SelectedItemsBindingSource As System.Windows.Forms.BindingSource
    Private dgvSelectedItems As System.Windows.Forms.DataGridView
    Private lblTotalCream As System.Windows.Forms.Label
    Private Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update controls
    ''' directly. It raises nothing until Enabled is set to True or Start is called.
    ''' </summary>
    Private VersionTimer As System.Windows.Forms.Timer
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
    Private Label17 As System.Windows.Forms.Label
    Private Label18 As System.Windows.Forms.Label
    Private Label19 As System.Windows.Forms.Label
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
    Private Label49 As System.Windows.Forms.Label
    Private Label50 As System.Windows.Forms.Label
    Private Label51 As System.Windows.Forms.Label
    Private Label52 As System.Windows.Forms.Label
    Private Label53 As System.Windows.Forms.Label
    Private Label54 As System.Windows.Forms.Label
    Private Label55 As System.Windows.Forms.Label
    Private Label56 As System.Windows.Forms.Label
    Private Label57 As System.Windows.Forms.Label
    Private Label58 As System.Windows.Forms.Label
    Private Label59 As System.Windows.Forms.Label
    Private Label60 As System.Windows.Forms.Label
    Private Label61 As System.Windows.Forms.Label
    Private Label62 As System.Windows.Forms.Label
    Private Label63 As System.Windows.Forms.Label
    Private Label64 As System.Windows.Forms.Label
    Private Label65 As System.Windows.Forms.Label
    Private Label66 As System.Windows.Forms.Label
    Private Label67 As System.Windows.Forms.Label
    Private Label68 As System.Windows.Forms.Label
    Private Label69 As System.Windows.Forms.Label
    Private Label70 As System.Windows.Forms.Label
    Private Label71 As System.Windows.Forms.Label
    Private Label72 As System.Windows.Forms.Label
    Private Label73 As System.Windows.Forms.Label
    Private Label74 As System.Windows.Forms.Label
    Private Label75 As System.Windows.Forms.Label
    Private Label76 As System.Windows.Forms.Label
    Private Label77 As System.Windows.Forms.Label
    Private Label78 As System.Windows.Forms.Label
    Private Label79 As System.Windows.Forms.Label
    Private Label80 As System.Windows.Forms.Label
    Private Label81 As System.Windows.Forms.Label
    Private Label82 As System.Windows.Forms.Label
    Private Label83 As System.Windows.Forms.Label
    Private Label84 As System.Windows.Forms.Label
    Private Label85 As System.Windows.Forms.Label
    Private Label86 As System.Windows.Forms.Label
    Private Label87 As System.Windows.Forms.Label
    Private Label88 As System.Windows.Forms.Label
    Private btnExit As System.Windows.Forms.Button

    ''' <summary>
    ''' State shared by the form's methods. String fields start as Nothing, Boolean fields as False
    ''' and numeric fields as 0 until something assigns them.
    ''' </summary>
    Private PriceCategory As String
    Private CategoryCheck As String
    Private selectedCategory As String
    ''' <summary>
    ''' Short holds only -32768 through 32767, so any count or index stored here past 32767 throws
    ''' OverflowException under default checked arithmetic.
    ''' </summary>
    Private CategoryNum As Short
    Private ItemsNum As Short
    Private selectedstockitem As String
    ''' <summary>
    ''' Visual Basic array declarations give the upper bound, not the length. This array therefore
    ''' holds 1801 Short values at indexes 0 through 1800, and accessing index 1801 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private ItemIndex(1800) As Short
    Private StockPicNum As Short
    Private Quan As Short
    Private ItemFound As Boolean
    Private rowcntr As Short
    Private colcntr As Short
    Private UpdateFlag As Boolean
    Private DeleteFlag As Boolean
    ''' <summary>
    ''' Created with each instance, so every form gets its own DataTable, which has no columns or
    ''' rows until code adds them.
    ''' </summary>
    Private rstable As New DataTable
    Private cntr As Short
    Private response As Short
    ''' <summary>
    ''' Control-array fields declared without a size. Each stays Nothing until an array is assigned,
    ''' so indexing one earlier throws NullReferenceException.
    ''' </summary>
    Private lblItemName As System.Windows.Forms.Label()
    Private lblItemPrice As System.Windows.Forms.Label()
    Private lblItemNumber As System.Windows.Forms.Label()
    Private lblItemDescription As System.Windows.Forms.Label()
    Private picItem As System.Windows.Forms.PictureBox()
    Private picHouseIcons As System.Windows.Forms.PictureBox()
    Private chkChecks As System.Windows.Forms.CheckBox()
End Class
