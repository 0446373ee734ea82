' Designer-side declarations for a Windows Forms window derived from LoadOnceForm, holding the
' controls for a photo-management section and an office section of fields, option pictures, date
' and pay-period pickers and navigation buttons. The construction and disposal logic is kept here,
' along with shared state such as counters, per-category ArrayLists, a binding source and an email
' table. The constructor calls InitializeComponent, and Dispose releases the component container
' before the base class disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is a plain private field and is Nothing until something assigns it.
    ''' </summary>
    Private PhotoMasterFile As PictureBox
    Private cmdShowPhotoFile As Button
    Private cmdGoLeft As Button
    Private txtNotes As TextBox
    Private txtDateCreated As TextBox
    Private txtDrive As TextBox
    Private txtPath As TextBox
    Private PhotoFile1 As PictureBox
    Private PhotoFile2 As PictureBox
    Private PhotoFile3 As PictureBox
    Private ckbShowNotes As CheckBox
    Private ckbIsOnCD As CheckBox
    Private ckbHasPhoto As CheckBox
    Private ckbIsMissing As CheckBox
    Private ckbShowPhoto As CheckBox
    Private cmdSavePhToDisk As Button
    Private cmdDeletePhoto As Button
    Private chkIsOnDisk As CheckBox
    Private chkSelectAllPhotos As CheckBox
    Private cmdLoadPhotos As Button
    Private cboTraineePhotoCB As ComboBox
    Private txtDefaultPhotoLocation As TextBox
    Private cboPhotoName As ComboBox
    Private cmdImportPhoto As Button
    Private cmdSetPhotoSource As Button
    Private cmdClearPhotoSource As Button
    Private cmdShowSourcePhotos As Button

    ''' <summary>
    ''' These four fields form a group for choosing source photos: a panel, a grid, a folder text
    ''' box and a removal button.
    ''' </summary>
    Private pnlShowSourcePhotos As Panel
    Private cmdRemoveFromList As Button
    Private SourcePhotosDGV As DataGridView
    Private txtSourcePhotoFolder As TextBox

    Private cmdGetFilesToLoad As Button
    Private cmdSelectFilesToLoad As Button
    Private cmdSelectFolderClose As Button
    Private cmdSelectFolder As Button

    Private cmdSelectAll As Button
    Private cmdClearSelection As Button

    Private Label23 As Label
    Private Label24 As Label
    Private lblCountPhotosSelected As Label
    Private cmdPhotoSource As Button
    Private Label22 As Label

    ' Coach Office 
    Private pnlCommisOfficeFields As Panel
    ''' <summary>
    ''' cmdClose is declared as a PictureBox, not a Button, so it raises PictureBox events such as
    ''' Click rather than button-specific ones.
    ''' </summary>
    Private cmdClose As PictureBox
    Private txtDefaultName As ComboBox
    Private txtNewFile As TextBox
    Private txtOldFile As TextBox
    Private txtFileDate As TextBox
    Private txtFileSize As TextBox
    Private txtTitle1 As TextBox
    Private txtTitle2 As TextBox
    Private txtTitle3 As TextBox
    Private txtErrorMsg As TextBox

    Private picGetVid As PictureBox
    Private picOKVid As PictureBox
    Private picHoliday As PictureBox
    Private picValidate As PictureBox
    Private picPayPeriod As PictureBox
    Private picExcel As PictureBox
    Private picGrabber As PictureBox
    Private picsourceToExcel As PictureBox
    Private chkShowAll As CheckBox

    Private cmbLookupCode As ComboBox
    Private cmbPosition As ComboBox
    Private cmbDateType As ComboBox
    Private cmbCalendarYr As ComboBox
    Private cmbPayPeriod As ComboBox

    Private txtDateInput As TextBox
    Private txtFileList As TextBox
    Private txtDateInput2 As TextBox
    Private txtStatus As TextBox
    Private cmdRun As Button
    Private picReport As PictureBox

    Private cmdPrevious As Button
    Private cmdNext As Button

    Private picCoach As PictureBox
    Private lblTitle1 As Label
    Private lblTitle2 As Label
    Private cmbDateType2 As ComboBox
    Private cmbCalendarYr2 As ComboBox
    Private picOption1 As PictureBox
    Private picOption2 As PictureBox
    Private picOption3 As PictureBox

    Private picOption4 As PictureBox
    Private picOption5 As PictureBox

    Private txtInfo As TextBox
    Private picTool1 As PictureBox
    Private picTool2 As PictureBox
    Private picTool3 As PictureBox
    Private picTool4 As PictureBox
    Private picTool5 As PictureBox

    Private txtField1 As TextBox
    Private txtField2 As TextBox
    Private txtField3 As TextBox
    Private txtField4 As TextBox
    Private txtField5 As TextBox
    Private txtField6 As TextBox

    Private txtNote1 As TextBox
    Private txtNote2 As TextBox
    Private txtNote3 As TextBox

    ''' <summary>
    ''' Both bsSource and blnAllSelected start with their defaults: Nothing for the binding source
    ''' and False for the flag.
    ''' </summary>
    Private bsSource As BindingSource
    Private blnAllSelected As Boolean

    ''' <summary>
    ''' These Int16 fields start at zero and can hold values from -32768 to 32767.
    ''' </summary>
    Private shtCounter1 As Int16
    Private shtCounter2 As Int16
    Private shtCounter3 As Int16
    Private shtCounter4 As Int16

    ''' <summary>
    ''' Each form instance creates its own clsCoach when it is constructed, so the object is never
    ''' shared between forms.
    ''' </summary>
    Private oCoach As New clsCoach

    Private ChangeTeamID As Int16
    Private NewCoachID As Int16
    Private shtPos3 As Int16
    Private shtPos4 As Int16
    Private shtPos5 As Int16
    Private shtPos6 As Int16

    Private Loaded As Boolean
    Private bEmailWarn As Boolean

    ''' <summary>
    ''' The array is declared without a size, so it stays Nothing until it is assigned.
    ''' </summary>
    Private aButtons() As Button

    ''' <summary>
    ''' The ArrayLists are created empty along with the form, so code can add to them without a
    ''' Nothing check.
    ''' </summary>
    Private ambDict As New ArrayList
    Private acadDict As New ArrayList
    Private discDict As New ArrayList
    Private integDict As New ArrayList
    Private tempDict As New ArrayList
    Private planDict As New ArrayList
    Private pot1Dict As New ArrayList
    Private coachDict As New ArrayList
    Private alList9 As New ArrayList
    Private alList10 As New ArrayList

    ''' <summary>
    ''' An empty DataTable with no columns is created for each form instance.
    ''' </summary>
    Private Email As New System.Data.DataTable

    ''' <summary>
    ''' HideCaret and ShowCaret come from user32 and hide or show the caret of the window whose
    ''' handle is passed in.
    ''' </summary>
    Private Declare Function HideCaret Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function ShowCaret Lib "user32" (ByVal hWnd As Integer) As Integer

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any code that touches a control
    ''' must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose runs even if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the component container
            ' is left alone. The container is also skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
