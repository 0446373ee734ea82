' Declares the controls and state for a Windows Forms form derived from LoadOnceForm. The
' constructor runs InitializeComponent before anything else, so every control field is Nothing
' until that call has run. Dispose releases the designer's components container and then always
' hands off to the base class. The rest of the class is state: integer counters, four fixed-size
' integer arrays, three ArrayLists, two flags and two unsized Label arrays, all set to their
' defaults when an instance is created.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTeamInfo
  Inherits LoadOnceForm

  ''' <summary>
  ''' The controls exist only once InitializeComponent has returned, so any code placed in this
  ''' constructor that touches a control must come after that call.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Try/Finally makes sure MyBase.Dispose runs even if disposing the components container
    ' throws.
    Try
      ' When disposing is False the call comes from finalization, so managed components are left
      ' alone. The Nothing check covers a form whose designer never created the container.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      ' The base class receives the same disposing flag on both the normal path and the exception
      ' path.
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' None of the control fields are declared WithEvents, so a Handles clause cannot bind to them
  ''' and events have to be attached with AddHandler.
  ''' </summary>
  Private btnSave As System.Windows.Forms.Button
  Private btnOK As System.Windows.Forms.Button
  Private btnCancel As System.Windows.Forms.Button
  Private btnDelAll As System.Windows.Forms.Button
  Private btnDelAllBW As System.Windows.Forms.Button
  Private btnQuit As System.Windows.Forms.Button
  Private BoxTeamOption As System.Windows.Forms.ComboBox
  ''' <summary>
  ''' Several fields named PanelN are really PictureBox or Label controls, and only Panel2 is an
  ''' actual Panel, so rely on each field's declared type rather than its name.
  ''' </summary>
  Private Panel10 As System.Windows.Forms.PictureBox
  Private chkTeamDefined As System.Windows.Forms.CheckBox
  Private txtA1AA1 As System.Windows.Forms.TextBox
  Private txtA2AA1 As System.Windows.Forms.TextBox
  Private txtA3AA1 As System.Windows.Forms.TextBox
  Private btnSearchLic As System.Windows.Forms.Button
  Private btnSearchLoc As System.Windows.Forms.Button
  Private btnClear As System.Windows.Forms.Button
  Private picColourAccLnk As System.Windows.Forms.PictureBox
  Private picColourDef As System.Windows.Forms.PictureBox
  Private Panel8 As System.Windows.Forms.PictureBox
  Private txtNotesAA1 As System.Windows.Forms.TextBox
  Private txtPhoneAA1 As System.Windows.Forms.TextBox
  Private txtFaxAA1 As System.Windows.Forms.TextBox
  Private txtMobileAA1 As System.Windows.Forms.TextBox
  Private lblCodeVal As System.Windows.Forms.Label
  Private lblNumberVal As System.Windows.Forms.Label
  Private lblNameVal As System.Windows.Forms.Label
  Private lblAddLabel4Val As System.Windows.Forms.Label
  Private lblAddLabel2Val As System.Windows.Forms.Label
  Private lblAddLabel3Val As System.Windows.Forms.Label
  Private lblDefPriceListVal As System.Windows.Forms.Label
  Private lblDefStoreVal As System.Windows.Forms.Label
  Private Panel1 As System.Windows.Forms.Label
  Private lblCustLnk1Val As System.Windows.Forms.Label
  Private lblCustLnk2Val As System.Windows.Forms.Label
  Private lblCustLnk3Val As System.Windows.Forms.Label
  Private lblCustLnk4Val As System.Windows.Forms.Label
  Private lblCustLnk5Val As System.Windows.Forms.Label
  Private lblCustLnk6Val As System.Windows.Forms.Label
  Private Panel13 As System.Windows.Forms.Label
  Private lblCustLnk9Val As System.Windows.Forms.Label
  Private lblCustLnk10Val As System.Windows.Forms.Label
  Private lblCustLnk11Val As System.Windows.Forms.Label
  Private lblCustLnk12Val As System.Windows.Forms.Label
  Private Panel14 As System.Windows.Forms.Label
  Private Panel15 As System.Windows.Forms.Label
  Private lblCustLnk7Val As System.Windows.Forms.Label
  Private lblCustLnk8Val As System.Windows.Forms.Label
  Private Panel18 As System.Windows.Forms.PictureBox
  Private Panel16 As System.Windows.Forms.PictureBox
  Private lblCode As System.Windows.Forms.Label
  Private lblLegCode As System.Windows.Forms.Label
  Private lblName As System.Windows.Forms.Label
  Private lblNotes As System.Windows.Forms.Label
  Private lblPhone As System.Windows.Forms.Label
  Private lblAddLabel1 As System.Windows.Forms.Label
  Private lblAddLabel2 As System.Windows.Forms.Label
  Private lblAddLabel3 As System.Windows.Forms.Label
  Private lblAddLabel4 As System.Windows.Forms.Label
  Private lblPriceList As System.Windows.Forms.Label
  Private lblDefaultStore As System.Windows.Forms.Label
  Private lblPriceLevel As System.Windows.Forms.Label
  Private lblFax As System.Windows.Forms.Label
  Private lblMobile As System.Windows.Forms.Label
  Private Panel6 As System.Windows.Forms.PictureBox
  Private Label2 As System.Windows.Forms.Label
  Private Panel25 As System.Windows.Forms.PictureBox
  Private lblNumber As System.Windows.Forms.Label
  Private txtNameAA1 As System.Windows.Forms.TextBox
  Private txtCodeAA1 As System.Windows.Forms.TextBox
  Private cboPriceLevelAA1 As System.Windows.Forms.ComboBox
  Private txtNumberAA1 As System.Windows.Forms.TextBox
  Private txtAddr1AA1 As System.Windows.Forms.TextBox
  Private txtAddr2AA1 As System.Windows.Forms.TextBox
  Private txtAddr3AA1 As System.Windows.Forms.TextBox
  Private cboPriceListAA1 As System.Windows.Forms.ComboBox
  Private cboStoreAA1 As System.Windows.Forms.ComboBox
  Private Label14 As System.Windows.Forms.Label
  Private Panel26 As System.Windows.Forms.PictureBox
  Private Panel27 As System.Windows.Forms.PictureBox
  Private Panel2 As System.Windows.Forms.Panel
  Private Panel28 As System.Windows.Forms.PictureBox
  Private Panel30 As System.Windows.Forms.PictureBox
  Private Panel31 As System.Windows.Forms.PictureBox
  Private Panel32 As System.Windows.Forms.PictureBox
  Private lblCustLnk1 As System.Windows.Forms.Label
  Private lblCustLnk2 As System.Windows.Forms.Label
  Private lblCustLnk3 As System.Windows.Forms.Label
  Private Panel33 As System.Windows.Forms.PictureBox
  Private Panel34 As System.Windows.Forms.PictureBox
  Private Panel4 As System.Windows.Forms.PictureBox
  Private btnAddLine As System.Windows.Forms.Button
  Private lblCustLnk4 As System.Windows.Forms.Label
  Private btnDeleteLine As System.Windows.Forms.Button
  Private lblCustLnk5 As System.Windows.Forms.Label
  Private lblCustLnk6 As System.Windows.Forms.Label
  Private lblCustLnk7 As System.Windows.Forms.Label
  Private lblCustLnk8 As System.Windows.Forms.Label
  Private lblCustLnk9 As System.Windows.Forms.Label
  Private btnColourAccLnk As System.Windows.Forms.Button
  Private lblCustLnk10 As System.Windows.Forms.Label
  Private btnColourDef As System.Windows.Forms.Button
  Private lblCustLnk11 As System.Windows.Forms.Label
  Private lblCustLnk12 As System.Windows.Forms.Label
  Private lblFollowUp As System.Windows.Forms.Label
  Private Label15 As System.Windows.Forms.Label
  Private Label16 As System.Windows.Forms.Label
  Private Label17 As System.Windows.Forms.Label
  Private Label18 As System.Windows.Forms.Label
  Private mnuQuit As System.Windows.Forms.Button

  ''' <summary>
  ''' Integer fields start at 0, so a zero here cannot be told apart from a value that was never
  ''' assigned.
  ''' </summary>
  Private mintOldIDAA1 As Integer
  Private mintOldNumAA1 As Integer
  Private mintDeleteGrid As Integer
  Private mintNewRowIndex As Integer

  ''' <summary>
  ''' In VB the bound 200 gives 201 elements, indices 0 through 200. All four arrays have that size,
  ''' are allocated when the instance is created and start out zero-filled, so index 201 and above
  ''' throws IndexOutOfRangeException.
  ''' </summary>
  Private B2AA1(200) As Integer
  Private C2AA1(200) As Integer
  Private B3AA1(200) As Integer
  Private C3AA1(200) As Integer

  ''' <summary>
  ''' This string starts as Nothing rather than an empty string, so compare with care before calling
  ''' members on it.
  ''' </summary>
  Private mstrParBuildMenu As String

  ''' <summary>
  ''' Both flags start as False.
  ''' </summary>
  Private mblnAmendAA1 As Boolean
  Private mblnCancelAA1 As Boolean

  ''' <summary>
  ''' The three lists are created together with the form, so they are never Nothing unless
  ''' reassigned. They are untyped, so their items come back as Object and need a cast.
  ''' </summary>
  Private mcolNotesAA1 As New System.Collections.ArrayList
  Private mcolContactsAA1 As New System.Collections.ArrayList
  Private mcolLinksAA1 As New System.Collections.ArrayList

  ''' <summary>
  ''' These arrays have no bounds and stay Nothing until assigned. The form declares twelve
  ''' lblCustLnkN and twelve lblCustLnkNVal labels, numbered 1 to 12, but an array built from them
  ''' would be indexed from 0.
  ''' </summary>
  Private mlblCustLnk() As System.Windows.Forms.Label
  Private mlblCustLnkVal() As System.Windows.Forms.Label

End Class
