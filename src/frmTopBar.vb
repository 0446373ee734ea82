' Designer-side half of a partial WinForms form class that derives from LoadOnceForm and holds
' private references to its child controls: buttons, labels, panels, picture boxes, a combo box
' and a tooltip. The constructor runs the base constructor and then InitializeComponent, in that
' order. Dispose releases the components container before handing off to the base form. The two
' fields after the designer region are instance state that outlives the designer setup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTopBar
    Inherits LoadOnceForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must stay first so LoadOnceForm is constructed before any control is created;
    ''' InitializeComponent follows because the control fields below have no initializers and stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form's Dispose still runs if disposing the container
        ' throws, so the form's own handle and resources are not left behind.
        Try
            ' Only an explicit Dispose call passes True; the finalizer path passes False, and then
            ' managed objects such as the container must not be touched because they may already
            ' be finalized.
            If disposing Then
                ' The container can be Nothing when no component needed one, so it is checked
                ' before use.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' The same disposing flag is forwarded so the base class can choose between managed
            ' and unmanaged cleanup consistently.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' None of these fields is declared WithEvents, so a Handles clause cannot target them and any
    ''' event handler has to be attached with AddHandler.
    ''' </summary>
    Private User_ui_btn As System.Windows.Forms.Button
    Private alter_pwd_img As System.Windows.Forms.PictureBox
    Private lock_screen_btn As System.Windows.Forms.Button
    Private exit_system_btn As System.Windows.Forms.Button
    Private clock_img As System.Windows.Forms.PictureBox
    Private logout_system_btn As System.Windows.Forms.Button
    Private logout_system_panel As System.Windows.Forms.Panel
    Private login_panel As System.Windows.Forms.Panel
    Private moveto_row0_btn As System.Windows.Forms.Button
    Private moveto_last_row_btn As System.Windows.Forms.Button
    ''' <summary>
    ''' The only combo box in the set; its items and selection come from code outside these
    ''' declarations.
    ''' </summary>
    Private curr_no_cbbx As System.Windows.Forms.ComboBox
    Private moveto_next_row_btn As System.Windows.Forms.Button
    Private dock_user_panel As System.Windows.Forms.Panel
    Private first_record_btn As System.Windows.Forms.Button
    Private second_record_btn As System.Windows.Forms.Button
    Private prev_record_btn As System.Windows.Forms.Button
    Private next_record_btn As System.Windows.Forms.Button
    Private trans_batch_lbl As System.Windows.Forms.Label
    Private currrecpointer_lbl As System.Windows.Forms.Label
    Private trans_batch_lbl_value As System.Windows.Forms.Label
    Private record_nav_panel As System.Windows.Forms.Panel
    Private last_record_btn As System.Windows.Forms.Button
    Private new_record_btn As System.Windows.Forms.Button
    Private save_record_btn As System.Windows.Forms.Button
    Private cancel_record_btn As System.Windows.Forms.Button
    Private save_record_img As System.Windows.Forms.PictureBox
    Private cancel_record_img As System.Windows.Forms.PictureBox
    Private query_btn As System.Windows.Forms.Button
    Private print_btn As System.Windows.Forms.Button
    Private export_btn As System.Windows.Forms.Button
    Private import_btn As System.Windows.Forms.Button
    Private refresh_btn As System.Windows.Forms.Button
    Private copy_record_btn As System.Windows.Forms.Button
    Private paste_record_btn As System.Windows.Forms.Button
    Private edit_record_btn As System.Windows.Forms.Button
    Private undo_btn As System.Windows.Forms.Button
    Private redo_btn As System.Windows.Forms.Button
    Private currrecpointer_lbl_value As System.Windows.Forms.Label
    Private delete_record_btn As System.Windows.Forms.Button
    Private delete_record_img As System.Windows.Forms.PictureBox
    Private move_into_collect_sys As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can provide tip text for many controls through SetToolTip, so a single
    ''' instance serves the whole bar.
    ''' </summary>
    Private ToolTip1 As System.Windows.Forms.ToolTip
    Private move_cancel_panel As System.Windows.Forms.Panel
    Private helpful_topics_lbl As System.Windows.Forms.Label
    Private update_themes As System.Windows.Forms.Button
    Private move_forward_row_btn As System.Windows.Forms.Button
    Private move_backward_row_btn As System.Windows.Forms.Button
    Private add_query_scheme_lbl_btn As System.Windows.Forms.Button
    Private remove_query_scheme_btn As System.Windows.Forms.Button
    Private save_query_scheme_btn As System.Windows.Forms.Button
    Private advance_search_img As System.Windows.Forms.PictureBox
    Private advance_query_tag_img As System.Windows.Forms.PictureBox
    Private ezqueryscheme_lbl As System.Windows.Forms.Label
    Private ezqueryscheme_img As System.Windows.Forms.PictureBox
    Private ezqueryscheme_lbl_caption As System.Windows.Forms.Label
    Private ezqueryscheme_save_img As System.Windows.Forms.PictureBox
    Private helptopic_show_btn As System.Windows.Forms.Button
    Private ezqueryscheme_lbl_save_value As System.Windows.Forms.Label
    Private queryscheme_num_value_lbl As System.Windows.Forms.Label
    Private queryscheme_txt_lbl As System.Windows.Forms.Label
    Private extrainfo_btn As System.Windows.Forms.Button
    Private look_decrypt_progress_lbl As System.Windows.Forms.Label
    Private extrainfo_lbl As System.Windows.Forms.Label
    Private slogan_lbl As System.Windows.Forms.Label
    Private version_lbl As System.Windows.Forms.Label
    Private status_lbl As System.Windows.Forms.Label
    Private update_themes_img As System.Windows.Forms.PictureBox
    Private upgradeinfo_img As System.Windows.Forms.PictureBox
    Private up_grade_btn As System.Windows.Forms.PictureBox
    Private translucent_img As System.Windows.Forms.PictureBox
    Private opacity_img As System.Windows.Forms.PictureBox
    Private system_display As System.Windows.Forms.PictureBox
    Private language_switch As System.Windows.Forms.PictureBox
    Private dock_user_img As System.Windows.Forms.PictureBox
    Private update_booking_sunday_img As System.Windows.Forms.PictureBox
    Private remark_sunday_img As System.Windows.Forms.PictureBox
    Private update_booking_moon_img As System.Windows.Forms.PictureBox
    Private refresh_booking_btn As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Instance field initializers run right after MyBase.New and before InitializeComponent, so
    ''' this list already exists when the constructor body continues. ArrayList stores items as
    ''' Object, so values read back need casting.
    ''' </summary>
    Dim custom_row_li As ArrayList = New ArrayList()
    ''' <summary>
    ''' No initializer is given, so the flag starts as False for every new form until code assigns
    ''' it.
    ''' </summary>
    Private _blnkeeppwd_flg As Boolean '是否保留PWD

End Class 'frmTopBar
