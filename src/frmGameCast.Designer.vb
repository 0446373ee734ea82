<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameCast
    Inherits LoadOnceForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 （Overrides） Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private GameTimer As System.Windows.Forms.Timer
    Private DiscTimer As System.Windows.Forms.Timer
    Private RefreshTimer As System.Windows.Forms.Timer
    Private SockTimer As System.Windows.Forms.Timer

    Private DefBindingSource As System.Windows.Forms.BindingSource
    Private ClerkBindingSource As System.Windows.Forms.BindingSource
    Private VIPBindingSource As System.Windows.Forms.BindingSource
    Private TitleBindingSource As System.Windows.Forms.BindingSource
    Private DiscBindingSource As System.Windows.Forms.BindingSource
    Private BankBindingSource As System.Windows.Forms.BindingSource
    Private Label67 As System.Windows.Forms.Label
    Private Label68 As System.Windows.Forms.Label
    Private PictureBox5 As System.Windows.Forms.PictureBox
    Private Label69 As System.Windows.Forms.Label
    Private PictureBox14 As System.Windows.Forms.PictureBox
    Private PictureBox15 As System.Windows.Forms.PictureBox
    Private PictureBox16 As System.Windows.Forms.PictureBox
    Private PictureBox19 As System.Windows.Forms.PictureBox
    Private PictureBox20 As System.Windows.Forms.PictureBox
    Private PictureBox21 As System.Windows.Forms.PictureBox
    Private PictureBox22 As System.Windows.Forms.PictureBox
    Private PictureBox23 As System.Windows.Forms.PictureBox
    Private PictureBox17 As System.Windows.Forms.PictureBox
    Private Panel18 As System.Windows.Forms.Panel
    Private PictureBox8 As System.Windows.Forms.PictureBox
    Private PictureBox4 As System.Windows.Forms.PictureBox
    Private txtBGDsc As System.Windows.Forms.TextBox
    Private PictureBox24 As System.Windows.Forms.PictureBox
    Private PictureBox25 As System.Windows.Forms.PictureBox
    Private PictureBox26 As System.Windows.Forms.PictureBox
    Private PictureBox27 As System.Windows.Forms.PictureBox
    Private dgvBG As System.Windows.Forms.DataGridView
    Private Label70 As System.Windows.Forms.Label
    Private dgvDS As System.Windows.Forms.DataGridView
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
    Private Label114 As System.Windows.Forms.Label
    Private Label115 As System.Windows.Forms.Label
    Private Label116 As System.Windows.Forms.Label
    Private Label117 As System.Windows.Forms.Label
    Private Label118 As System.Windows.Forms.Label
    Private Label119 As System.Windows.Forms.Label
    Private Label120 As System.Windows.Forms.Label
    Private Label121 As System.Windows.Forms.Label
    Private txtBalance As System.Windows.Forms.TextBox
    Private Panel19 As System.Windows.Forms.Panel
    Private Panel20 As System.Windows.Forms.Panel
    Private Label88 As System.Windows.Forms.Label
    Private Label89 As System.Windows.Forms.Label
    Private Panel21 As System.Windows.Forms.Panel
    Private Panel22 As System.Windows.Forms.Panel
    Private Panel23 As System.Windows.Forms.Panel
    Private PictureBox35 As System.Windows.Forms.PictureBox
    Private Label90 As System.Windows.Forms.Label
    Private Label91 As System.Windows.Forms.Label
    Private Label92 As System.Windows.Forms.Label
    Private Panel24 As System.Windows.Forms.Panel
    Private Label93 As System.Windows.Forms.Label
    Private Label94 As System.Windows.Forms.Label
    Private Label95 As System.Windows.Forms.Label
    Private PictureBox36 As System.Windows.Forms.PictureBox
    Private Panel25 As System.Windows.Forms.Panel
    Private Label96 As System.Windows.Forms.Label
    Private Label97 As System.Windows.Forms.Label
    Private Label98 As System.Windows.Forms.Label
    Private PictureBox37 As System.Windows.Forms.PictureBox
    Private Panel26 As System.Windows.Forms.Panel
    Private Label99 As System.Windows.Forms.Label
    Private Label100 As System.Windows.Forms.Label
    Private Label101 As System.Windows.Forms.Label
    Private PictureBox38 As System.Windows.Forms.PictureBox
    Private Panel27 As System.Windows.Forms.Panel
    Private Label102 As System.Windows.Forms.Label
    Private Label103 As System.Windows.Forms.Label
    Private Label104 As System.Windows.Forms.Label
    Private PictureBox39 As System.Windows.Forms.PictureBox
    Private Panel29 As System.Windows.Forms.Panel
    Private Label122 As System.Windows.Forms.Label
    Private Label123 As System.Windows.Forms.Label
    Private Label124 As System.Windows.Forms.Label
    Private PictureBox46 As System.Windows.Forms.PictureBox
    Private Panel30 As System.Windows.Forms.Panel
    Private Label125 As System.Windows.Forms.Label
    Private Label126 As System.Windows.Forms.Label
    Private Label127 As System.Windows.Forms.Label
    Private PictureBox47 As System.Windows.Forms.PictureBox
    Private Panel31 As System.Windows.Forms.Panel
    Private Label128 As System.Windows.Forms.Label
    Private Label129 As System.Windows.Forms.Label
    Private Label130 As System.Windows.Forms.Label
    Private PictureBox48 As System.Windows.Forms.PictureBox
    Private Panel32 As System.Windows.Forms.Panel
    Private Label131 As System.Windows.Forms.Label
    Private Label132 As System.Windows.Forms.Label
    Private Label133 As System.Windows.Forms.Label
    Private PictureBox49 As System.Windows.Forms.PictureBox
    Private Panel33 As System.Windows.Forms.Panel
    Private Label134 As System.Windows.Forms.Label
    Private Label135 As System.Windows.Forms.Label
    Private Label136 As System.Windows.Forms.Label
    Private PictureBox6 As System.Windows.Forms.PictureBox
    Private PictureBox7 As System.Windows.Forms.PictureBox
    Private Panel16 As System.Windows.Forms.Panel
    Private btnClear As System.Windows.Forms.Button
    Private btnExec As System.Windows.Forms.Button
    Private chkIsAuth As System.Windows.Forms.CheckBox
    Private chkIsRead As System.Windows.Forms.CheckBox
    Private chkIsPrint As System.Windows.Forms.CheckBox
    Private Panel17 As System.Windows.Forms.Panel
    Private PictureBox40 As System.Windows.Forms.PictureBox
    Private CashModelCbo As System.Windows.Forms.ComboBox
    Private BankCbo As System.Windows.Forms.ComboBox
    Private FrontCardNoTxt As System.Windows.Forms.TextBox
    Private FrontCashCardModelCbo As System.Windows.Forms.ComboBox
    Private Label105 As System.Windows.Forms.Label
    Private btnCalculate As System.Windows.Forms.Button
    Private Panel28 As System.Windows.Forms.Panel
    Private VIPCbo As System.Windows.Forms.ComboBox
    Private AddressTxt As System.Windows.Forms.ComboBox
    Private btnVIPEnter As System.Windows.Forms.Button
    Private ClerkCbo As System.Windows.Forms.ComboBox
    Private DiscCbo As System.Windows.Forms.ComboBox
    Private BillTitleCbo As System.Windows.Forms.ComboBox
    Private btnOrderComb As System.Windows.Forms.Button
    Private btnClearComb As System.Windows.Forms.Button
    Private dgvWaitPay As System.Windows.Forms.DataGridView
    Private dgvBG2 As System.Windows.Forms.DataGridView
    Private PictureBox28 As System.Windows.Forms.PictureBox
    Private PictureBox29 As System.Windows.Forms.PictureBox
    Private PictureBox30 As System.Windows.Forms.PictureBox
    Private PictureBox31 As System.Windows.Forms.PictureBox
    Private PictureBox32 As System.Windows.Forms.PictureBox
    Private PictureBox33 As System.Windows.Forms.PictureBox
    Private PictureBox34 As System.Windows.Forms.PictureBox
    Private PictureBox50 As System.Windows.Forms.PictureBox
    Private lblBill1 As System.Windows.Forms.Label
    Private PictureBox41 As System.Windows.Forms.PictureBox
    Private lblBill2 As System.Windows.Forms.Label
    Private PictureBox42 As System.Windows.Forms.PictureBox
    Private Label5 As System.Windows.Forms.Label
    Private PictureBox43 As System.Windows.Forms.PictureBox
    Private Label137 As System.Windows.Forms.Label
    Private chkCompany As System.Windows.Forms.CheckBox
    Private Label106 As System.Windows.Forms.Label
    Private BankCodeCbo As System.Windows.Forms.ComboBox
    Private Label107 As System.Windows.Forms.Label
    Private Label108 As System.Windows.Forms.Label
    Private Label109 As System.Windows.Forms.Label
    Private chkDBA As System.Windows.Forms.CheckBox
    Private Label110 As System.Windows.Forms.Label
    Private UnitNoCbo As System.Windows.Forms.ComboBox
    Private Label111 As System.Windows.Forms.Label
    Private Label112 As System.Windows.Forms.Label
    Private Label138 As System.Windows.Forms.Label
    Private chkOtherCurr As System.Windows.Forms.CheckBox
    Private PictureBox44 As System.Windows.Forms.PictureBox
    Private CurrCodeCbo As System.Windows.Forms.ComboBox
    Private PictureBox51 As System.Windows.Forms.PictureBox
    Private Label139 As System.Windows.Forms.Label
    Private PictureBox52 As System.Windows.Forms.PictureBox
    Private CheckBox1 As System.Windows.Forms.CheckBox
    Private PictureBox53 As System.Windows.Forms.PictureBox
    Private ComboBox1 As System.Windows.Forms.ComboBox
    Private PictureBox54 As System.Windows.Forms.PictureBox
    Private Label140 As System.Windows.Forms.Label
    Private CheckBox2 As System.Windows.Forms.CheckBox
    Private ComboBox2 As System.Windows.Forms.ComboBox
    Private Label141 As System.Windows.Forms.Label
    Private CheckBox3 As System.Windows.Forms.CheckBox
    Private CheckBox4 As System.Windows.Forms.CheckBox
    Private CheckBox5 As System.Windows.Forms.CheckBox
    Private CheckBox6 As System.Windows.Forms.CheckBox
    Private CreditCardNoTxt As System.Windows.Forms.TextBox
    Private CreditAmountTxt As System.Windows.Forms.TextBox
    Private CurrencyTxt As System.Windows.Forms.TextBox
    Private ConsumeAmountTxt As System.Windows.Forms.TextBox
    Private RaiseAmountTxt As System.Windows.Forms.TextBox
    Private VIPDiscCbo As System.Windows.Forms.ComboBox
    Private btnUseLastItem As System.Windows.Forms.Button
    Private Label142 As System.Windows.Forms.Label
    Private Label143 As System.Windows.Forms.Label
    Private Label144 As System.Windows.Forms.Label
    Private Label145 As System.Windows.Forms.Label
    Private Label146 As System.Windows.Forms.Label
    Private Label147 As System.Windows.Forms.Label
    Private Label148 As System.Windows.Forms.Label
    Private Label149 As System.Windows.Forms.Label
    Private Label150 As System.Windows.Forms.Label
    Private Label151 As System.Windows.Forms.Label
    Private Panel34 As System.Windows.Forms.Panel
    Private PictureBox55 As System.Windows.Forms.PictureBox
    Private ComboBox3 As System.Windows.Forms.ComboBox
    Private ComboBox4 As System.Windows.Forms.ComboBox
    Private TextBox1 As System.Windows.Forms.TextBox
    Private ComboBox5 As System.Windows.Forms.ComboBox
    Private Panel35 As System.Windows.Forms.Panel
    Private ComboBox6 As System.Windows.Forms.ComboBox
    Private ComboBox7 As System.Windows.Forms.ComboBox
    Private Button1 As System.Windows.Forms.Button
    Private ComboBox8 As System.Windows.Forms.ComboBox
    Private ComboBox9 As System.Windows.Forms.ComboBox
    Private ComboBox10 As System.Windows.Forms.ComboBox
    Private Button2 As System.Windows.Forms.Button
    Private Button3 As System.Windows.Forms.Button
    Private Button4 As System.Windows.Forms.Button
    Private DataGridView1 As System.Windows.Forms.DataGridView
    Private DataGridView2 As System.Windows.Forms.DataGridView
    Private PictureBox56 As System.Windows.Forms.PictureBox
    Private PictureBox57 As System.Windows.Forms.PictureBox
    Private PictureBox58 As System.Windows.Forms.PictureBox
    Private PictureBox59 As System.Windows.Forms.PictureBox
    Private PictureBox60 As System.Windows.Forms.PictureBox
    Private Label152 As System.Windows.Forms.Label
    Private Label153 As System.Windows.Forms.Label
    Private Label154 As System.Windows.Forms.Label
    Private Label155 As System.Windows.Forms.Label
    Private Label156 As System.Windows.Forms.Label
    Private PictureBox61 As System.Windows.Forms.PictureBox
    Private Label157 As System.Windows.Forms.Label
    Private Label158 As System.Windows.Forms.Label
    Private PictureBox62 As System.Windows.Forms.PictureBox
    Private Label159 As System.Windows.Forms.Label
    Private Label160 As System.Windows.Forms.Label
    Private PictureBox63 As System.Windows.Forms.PictureBox
    Private Label161 As System.Windows.Forms.Label
    Private PictureBox64 As System.Windows.Forms.PictureBox
    Private PictureBox65 As System.Windows.Forms.PictureBox
    Private PictureBox66 As System.Windows.Forms.PictureBox
    Private PictureBox67 As System.Windows.Forms.PictureBox
    Private PictureBox68 As System.Windows.Forms.PictureBox
    Private PictureBox69 As System.Windows.Forms.PictureBox
    Private PictureBox70 As System.Windows.Forms.PictureBox
    Private CheckBox7 As System.Windows.Forms.CheckBox
    Private PictureBox71 As System.Windows.Forms.PictureBox
    Private ComboBox11 As System.Windows.Forms.ComboBox
    Private Label162 As System.Windows.Forms.Label
    Private CheckBox8 As System.Windows.Forms.CheckBox
    Private ComboBox12 As System.Windows.Forms.ComboBox
    Private Label163 As System.Windows.Forms.Label
    Private CheckBox9 As System.Windows.Forms.CheckBox
    Private ComboBox13 As System.Windows.Forms.ComboBox
    Private Label164 As System.Windows.Forms.Label
    Private CheckBox10 As System.Windows.Forms.CheckBox
    Private ComboBox14 As System.Windows.Forms.ComboBox
    Private Label165 As System.Windows.Forms.Label
    Private CheckBox11 As System.Windows.Forms.CheckBox
    Private ComboBox15 As System.Windows.Forms.ComboBox
    Private Label166 As System.Windows.Forms.Label
    Private CheckBox12 As System.Windows.Forms.CheckBox
    Private CheckBox13 As System.Windows.Forms.CheckBox
    Private CheckBox14 As System.Windows.Forms.CheckBox
    Private CheckBox15 As System.Windows.Forms.CheckBox
    Private ChangeAmountTxt As System.Windows.Forms.TextBox
    Private FrontResidueTxt As System.Windows.Forms.TextBox
    Private EndResidueTxt As System.Windows.Forms.TextBox
    Private TextBox2 As System.Windows.Forms.TextBox
    Private TextBox3 As System.Windows.Forms.TextBox
    Private AdvancePayTime As System.Windows.Forms.ComboBox
    Private btnBack As System.Windows.Forms.Button
    Private Label3 As System.Windows.Forms.Label
    Private Label113 As System.Windows.Forms.Label
    Private TimeLbl As System.Windows.Forms.Label
    Private PowerOnTimeLbl As System.Windows.Forms.Label
    Private UseTimeLbl As System.Windows.Forms.Label
    Private Label167 As System.Windows.Forms.Label
    Private Label168 As System.Windows.Forms.Label
    Private Label169 As System.Windows.Forms.Label
    Private Label170 As System.Windows.Forms.Label
    Private Label171 As System.Windows.Forms.Label
    Private Label172 As System.Windows.Forms.Label
    Private PictureBox45 As System.Windows.Forms.PictureBox
    Private PictureBox72 As System.Windows.Forms.PictureBox
    Private Label173 As System.Windows.Forms.Label
    Private PictureBox73 As System.Windows.Forms.PictureBox
    Private m_ScrollValue As String
    Private m_CurDefTypeIdx As Short
    Private m_CurClerkIdx As Short
    Private m_AdvancePayTime As Short
    Private m_MultiDiscFlag As Boolean
    Private m_BGData() As Short = New Short(5) {}
    Private m_DSData() As Short = New Short(5) {}
    Private m_CurCustNo As Short
    Private m_CurPayType As Short
    Private m_InitFlag As Boolean
    Private cmbDefIdxs() As System.Windows.Forms.ComboBox
    Private cmbDSIdxs() As System.Windows.Forms.ComboBox
    Private picTitles() As System.Windows.Forms.PictureBox
    Private lblTitles() As System.Windows.Forms.Label
    Private lblDefNos() As System.Windows.Forms.Label
    Private lblDefs() As System.Windows.Forms.PictureBox
    Private m_BGableList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayableList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayCashList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayCreditList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayTicketList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayPODiscountList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayPOCashCardList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayChecksList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_PayIntegralsList As System.Collections.ArrayList = New System.Collections.ArrayList()
    Private m_GetPDNoList As System.Collections.ArrayList = New System.Collections.ArrayList()
End Class
