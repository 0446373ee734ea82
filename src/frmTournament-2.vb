<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTournament
    Inherits LoadOnceForm

    ''' <summary>
    ''' Starts at 0 and, as a Short, has the same -32768 to 32767 range as the value tables.
    ''' </summary>
    Dim m_Current As Short
    ''' <summary>
    ''' Declaring (15) gives an upper bound, not a count, so each table has 16 slots with indices 0
    ''' through 15. A loop over it runs For i = 0 To 15, and index 16 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim m_Values1(15) As Short
    ''' <summary>
    ''' Has the same 16-slot shape as m_Values1. Elements are Short, so storing a value outside
    ''' -32768 to 32767 raises OverflowException under the default integer overflow checks, for
    ''' example 40000 produced by an Integer sum.
    ''' </summary>
    Dim m_Values2(15) As Short
    ''' <summary>
    ''' The field initializer runs after MyBase.New and before the rest of the constructor, so the
    ''' list already exists when InitializeComponent runs. ArrayList stores Object, so items need a
    ''' cast when read back, and it keeps duplicates.
    ''' </summary>
    Dim m_List As New ArrayList
    ''' <summary>
    ''' Starts as False until something sets it.
    ''' </summary>
    Dim m_Flag As Boolean
    ''' <summary>
    ''' In this form of declaration the trailing As applies to every name, and the empty parentheses
    ''' make each lblArrayN a Label() rather than a single Label. All of them start as Nothing, so
    ''' an array must be assigned before any index is read, or a NullReferenceException follows.
    ''' </summary>
    Dim lblArray1(), lblArray2(), lblArray3(), lblArray4(), lblArray5() As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the line above, the single trailing As covers lblArray6 through lblArray12, so all
    ''' seven are Label() fields. Assigning an array with ReDim lblArray6(n) gives n + 1 slots, for
    ''' example 16 slots for n = 15. Each slot is Nothing until a Label is stored in it, so
    ''' allocating the array creates no labels.
    ''' </summary>
    Dim lblArray6(), lblArray7(), lblArray8(), lblArray9(), lblArray10(), lblArray11(), lblArray12() As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds CheckBox references and starts as Nothing, like the label arrays.
    ''' </summary>
    Dim chkArray() As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The five arrays lblArray13 through lblArray17 follow the same rule. Declaring chkArray
    ''' between the groups of label arrays has no effect on how any of them behaves.
    ''' </summary>
    Dim lblArray13(), lblArray14(), lblArray15(), lblArray16(), lblArray17() As System.Windows.Forms.Label
    ''' <summary>
    ''' This line adds eight more, lblArray18 through lblArray25, so the four declaration lines give
    ''' 5 + 7 + 5 + 8 = 25 label arrays, numbered without gaps. An array's length is fixed once it
    ''' is assigned. Growing it takes ReDim Preserve, which copies the existing references into a
    ''' new array, while a plain ReDim discards them.
    ''' </summary>
    Dim lblArray18(), lblArray19(), lblArray20(), lblArray21(), lblArray22(), lblArray23(), lblArray24(), lblArray25() As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields declared with bounds, such as m_Values1(15) and m_Values2(15), are allocated during
    ''' instance initialization, so each table already holds 16 zeros by the time
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        ' The base Form is constructed first. InitializeComponent runs after the field
        ' initializers such as m_List, so code inside it can rely on them.
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Disposing is True when reached through Dispose() and False when reached from finalization.
	''' The container is only disposed in the first case, because during finalization the objects it
	''' holds may already have been finalized.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' There is no Catch, so an exception from components.Dispose is not swallowed: the Finally
		' block runs MyBase.Dispose, and then the exception continues to the caller.
		Try
			' When Disposing is False, the whole If is skipped and only MyBase.Dispose(False)
			' runs, so on the finalization path this method touches no other managed object of its
			' own.
			If Disposing Then
				' components stays Nothing when no component needed a container, and this check
				' avoids a NullReferenceException in that case.
				If Not components Is Nothing Then
					' The container holds only the components that were added to it. Controls
					' placed on the form are disposed by MyBase.Dispose through the form's own
					' Controls collection, not through this call.
					components.Dispose()
				End If
			End If
		Finally
			' Placed in Finally so the base form is still disposed even if components.Dispose
			' throws.
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' None of these fields is declared WithEvents, so a Handles clause cannot name them, and their
    ''' events must be wired with AddHandler.
    ''' </summary>
    Private Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Panel1 and Panel2 are the first of thirteen panel fields, Panel1 through Panel13, named
    ''' without gaps. Like every control field here, each starts as Nothing and is Private, so only
    ''' code inside frmTournament can reach it.
    ''' </summary>
    Private Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Five check box fields are declared, CheckBox1 through CheckBox5. Reading Checked on one
    ''' before it is assigned throws NullReferenceException. Once a CheckBox is created, Checked
    ''' reads False until it is set.
    ''' </summary>
    Private CheckBox1 As System.Windows.Forms.CheckBox
    Private CheckBox2 As System.Windows.Forms.CheckBox
    Private CheckBox3 As System.Windows.Forms.CheckBox
    Private CheckBox4 As System.Windows.Forms.CheckBox
    Private CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Label1 through Label50 make 50 label fields declared ahead of Panel3. The ComboBox1 and
    ''' PictureBox1 declarations inside this run do not break the numbering.
    ''' </summary>
    Private Label1 As System.Windows.Forms.Label
    Private Label2 As System.Windows.Forms.Label
    Private Label3 As System.Windows.Forms.Label
    Private Label4 As System.Windows.Forms.Label
    Private Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox1 is the only combo box field. When nothing is selected, its SelectedIndex is -1 and
    ''' its SelectedItem is Nothing, so code that reads the selection has to allow for both.
    ''' </summary>
    Private ComboBox1 As System.Windows.Forms.ComboBox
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
    Private Label33 As System.Windows.Forms.Label
    Private Label34 As System.Windows.Forms.Label
    Private Label35 As System.Windows.Forms.Label
    Private Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox1 is the only picture box declared before Panel3, and the next one is
    ''' PictureBox14. The picture box fields are therefore PictureBox1 and PictureBox14 through
    ''' PictureBox24, twelve in all. The gap in the numbering exists only in the names and changes
    ''' nothing at run time.
    ''' </summary>
    Private PictureBox1 As System.Windows.Forms.PictureBox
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
    ''' <summary>
    ''' Label50 closes the first run of labels. Counting from Label1 gives 50 labels, the largest
    ''' run among these declarations.
    ''' </summary>
    Private Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here the declarations repeat one shape: a panel, a picture box, a run of labels and a
    ''' closing picture box. The order of field declarations has no effect at run time.
    ''' </summary>
    Private Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Label51 through Label86 follow Panel3 directly, with no picture box before them. That gives
    ''' 86 - 51 + 1 = 36 labels, the largest run after any panel.
    ''' </summary>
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
    ''' <summary>
    ''' Setting one of these fields to Nothing drops only the field's reference. A control already
    ''' added to a parent's Controls collection stays there and is still drawn.
    ''' </summary>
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
    ''' <summary>
    ''' Panel4 is followed by Label87 through Label119, which gives 119 - 87 + 1 = 33 labels, with
    ''' no picture box before or after them.
    ''' </summary>
    Private Panel4 As System.Windows.Forms.Panel
    Private Label87 As System.Windows.Forms.Label
    Private Label88 As System.Windows.Forms.Label
    Private Label89 As System.Windows.Forms.Label
    Private Label90 As System.Windows.Forms.Label
    Private Label91 As System.Windows.Forms.Label
    Private Label92 As System.Windows.Forms.Label
    Private Label93 As System.Windows.Forms.Label
    Private Label94 As System.Windows.Forms.Label
    Private Label95 As System.Windows.Forms.Label
    Private Label96 As System.Windows.Forms.Label
    Private Label97 As System.Windows.Forms.Label
    Private Label98 As System.Windows.Forms.Label
    Private Label99 As System.Windows.Forms.Label
    Private Label100 As System.Windows.Forms.Label
    Private Label101 As System.Windows.Forms.Label
    Private Label102 As System.Windows.Forms.Label
    Private Label103 As System.Windows.Forms.Label
    Private Label104 As System.Windows.Forms.Label
    Private Label105 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each label is a separate field, so code that walks a run such as Label87 to Label119 must
    ''' name each field or gather them into one of the label arrays. Short of reflection, there is
    ''' no index over the fields themselves.
    ''' </summary>
    Private Label106 As System.Windows.Forms.Label
    Private Label107 As System.Windows.Forms.Label
    Private Label108 As System.Windows.Forms.Label
    Private Label109 As System.Windows.Forms.Label
    Private Label110 As System.Windows.Forms.Label
    Private Label111 As System.Windows.Forms.Label
    Private Label112 As System.Windows.Forms.Label
    Private Label113 As System.Windows.Forms.Label
    Private Label114 As System.Windows.Forms.Label
    Private Label115 As System.Windows.Forms.Label
    Private Label116 As System.Windows.Forms.Label
    Private Label117 As System.Windows.Forms.Label
    Private Label118 As System.Windows.Forms.Label
    Private Label119 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel5 is followed by Label120 through Label149, which gives 149 - 120 + 1 = 30 labels,
    ''' three fewer than the run after Panel4.
    ''' </summary>
    Private Panel5 As System.Windows.Forms.Panel
    Private Label120 As System.Windows.Forms.Label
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
    Private Label135 As System.Windows.Forms.Label
    Private Label136 As System.Windows.Forms.Label
    Private Label137 As System.Windows.Forms.Label
    Private Label138 As System.Windows.Forms.Label
    Private Label139 As System.Windows.Forms.Label
    Private Label140 As System.Windows.Forms.Label
    Private Label141 As System.Windows.Forms.Label
    Private Label142 As System.Windows.Forms.Label
    Private Label143 As System.Windows.Forms.Label
    Private Label144 As System.Windows.Forms.Label
    Private Label145 As System.Windows.Forms.Label
    Private Label146 As System.Windows.Forms.Label
    Private Label147 As System.Windows.Forms.Label
    Private Label148 As System.Windows.Forms.Label
    Private Label149 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel6 is followed by Label150 through Label176, which gives 176 - 150 + 1 = 27 labels.
    ''' </summary>
    Private Panel6 As System.Windows.Forms.Panel
    Private Label150 As System.Windows.Forms.Label
    Private Label151 As System.Windows.Forms.Label
    Private Label152 As System.Windows.Forms.Label
    Private Label153 As System.Windows.Forms.Label
    Private Label154 As System.Windows.Forms.Label
    Private Label155 As System.Windows.Forms.Label
    Private Label156 As System.Windows.Forms.Label
    Private Label157 As System.Windows.Forms.Label
    Private Label158 As System.Windows.Forms.Label
    Private Label159 As System.Windows.Forms.Label
    Private Label160 As System.Windows.Forms.Label
    Private Label161 As System.Windows.Forms.Label
    Private Label162 As System.Windows.Forms.Label
    Private Label163 As System.Windows.Forms.Label
    Private Label164 As System.Windows.Forms.Label
    Private Label165 As System.Windows.Forms.Label
    Private Label166 As System.Windows.Forms.Label
    Private Label167 As System.Windows.Forms.Label
    Private Label168 As System.Windows.Forms.Label
    Private Label169 As System.Windows.Forms.Label
    Private Label170 As System.Windows.Forms.Label
    Private Label171 As System.Windows.Forms.Label
    Private Label172 As System.Windows.Forms.Label
    Private Label173 As System.Windows.Forms.Label
    Private Label174 As System.Windows.Forms.Label
    Private Label175 As System.Windows.Forms.Label
    Private Label176 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel7 is followed by Label177 through Label203, which gives 203 - 177 + 1 = 27 labels, the
    ''' same count as the run after Panel6.
    ''' </summary>
    Private Panel7 As System.Windows.Forms.Panel
    Private Label177 As System.Windows.Forms.Label
    Private Label178 As System.Windows.Forms.Label
    Private Label179 As System.Windows.Forms.Label
    Private Label180 As System.Windows.Forms.Label
    Private Label181 As System.Windows.Forms.Label
    Private Label182 As System.Windows.Forms.Label
    Private Label183 As System.Windows.Forms.Label
    Private Label184 As System.Windows.Forms.Label
    Private Label185 As System.Windows.Forms.Label
    Private Label186 As System.Windows.Forms.Label
    Private Label187 As System.Windows.Forms.Label
    Private Label188 As System.Windows.Forms.Label
    Private Label189 As System.Windows.Forms.Label
    Private Label190 As System.Windows.Forms.Label
    Private Label191 As System.Windows.Forms.Label
    Private Label192 As System.Windows.Forms.Label
    Private Label193 As System.Windows.Forms.Label
    Private Label194 As System.Windows.Forms.Label
    Private Label195 As System.Windows.Forms.Label
    Private Label196 As System.Windows.Forms.Label
    Private Label197 As System.Windows.Forms.Label
    Private Label198 As System.Windows.Forms.Label
    Private Label199 As System.Windows.Forms.Label
    Private Label200 As System.Windows.Forms.Label
    Private Label201 As System.Windows.Forms.Label
    Private Label202 As System.Windows.Forms.Label
    Private Label203 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel8 is followed by Label204 through Label227, which gives 227 - 204 + 1 = 24 labels. It
    ''' is the first panel whose run ends with a picture box.
    ''' </summary>
    Private Panel8 As System.Windows.Forms.Panel
    Private Label204 As System.Windows.Forms.Label
    Private Label205 As System.Windows.Forms.Label
    Private Label206 As System.Windows.Forms.Label
    Private Label207 As System.Windows.Forms.Label
    Private Label208 As System.Windows.Forms.Label
    Private Label209 As System.Windows.Forms.Label
    Private Label210 As System.Windows.Forms.Label
    Private Label211 As System.Windows.Forms.Label
    Private Label212 As System.Windows.Forms.Label
    Private Label213 As System.Windows.Forms.Label
    Private Label214 As System.Windows.Forms.Label
    Private Label215 As System.Windows.Forms.Label
    Private Label216 As System.Windows.Forms.Label
    Private Label217 As System.Windows.Forms.Label
    Private Label218 As System.Windows.Forms.Label
    Private Label219 As System.Windows.Forms.Label
    Private Label220 As System.Windows.Forms.Label
    Private Label221 As System.Windows.Forms.Label
    Private Label222 As System.Windows.Forms.Label
    Private Label223 As System.Windows.Forms.Label
    Private Label224 As System.Windows.Forms.Label
    Private Label225 As System.Windows.Forms.Label
    Private Label226 As System.Windows.Forms.Label
    Private Label227 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox14 closes the run after Panel8. From Panel9 onward, each panel comes with two
    ''' picture boxes, one before its labels and one after them.
    ''' </summary>
    Private PictureBox14 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Panel9 is the first panel followed directly by a picture box, PictureBox15. The full shape
    ''' of panel, picture box, labels and picture box therefore holds for Panel9 through Panel13
    ''' only.
    ''' </summary>
    Private Panel9 As System.Windows.Forms.Panel
    Private PictureBox15 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Label228 through Label251 give 251 - 228 + 1 = 24 labels, the same count as the run after
    ''' Panel8.
    ''' </summary>
    Private Label228 As System.Windows.Forms.Label
    Private Label229 As System.Windows.Forms.Label
    Private Label230 As System.Windows.Forms.Label
    Private Label231 As System.Windows.Forms.Label
    Private Label232 As System.Windows.Forms.Label
    Private Label233 As System.Windows.Forms.Label
    Private Label234 As System.Windows.Forms.Label
    Private Label235 As System.Windows.Forms.Label
    Private Label236 As System.Windows.Forms.Label
    Private Label237 As System.Windows.Forms.Label
    Private Label238 As System.Windows.Forms.Label
    Private Label239 As System.Windows.Forms.Label
    Private Label240 As System.Windows.Forms.Label
    Private Label241 As System.Windows.Forms.Label
    Private Label242 As System.Windows.Forms.Label
    Private Label243 As System.Windows.Forms.Label
    Private Label244 As System.Windows.Forms.Label
    Private Label245 As System.Windows.Forms.Label
    Private Label246 As System.Windows.Forms.Label
    Private Label247 As System.Windows.Forms.Label
    Private Label248 As System.Windows.Forms.Label
    Private Label249 As System.Windows.Forms.Label
    Private Label250 As System.Windows.Forms.Label
    Private Label251 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox16 closes the Panel9 group, which thus holds two picture boxes and 24 labels.
    ''' </summary>
    Private PictureBox16 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Panel10 starts the next group, which PictureBox17 opens.
    ''' </summary>
    Private Panel10 As System.Windows.Forms.Panel
    Private PictureBox17 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Label252 through Label272 give 272 - 252 + 1 = 21 labels, and PictureBox18 closes the run.
    ''' </summary>
    Private Label252 As System.Windows.Forms.Label
    Private Label253 As System.Windows.Forms.Label
    Private Label254 As System.Windows.Forms.Label
    Private Label255 As System.Windows.Forms.Label
    Private Label256 As System.Windows.Forms.Label
    Private Label257 As System.Windows.Forms.Label
    Private Label258 As System.Windows.Forms.Label
    Private Label259 As System.Windows.Forms.Label
    Private Label260 As System.Windows.Forms.Label
    Private Label261 As System.Windows.Forms.Label
    Private Label262 As System.Windows.Forms.Label
    Private Label263 As System.Windows.Forms.Label
    Private Label264 As System.Windows.Forms.Label
    Private Label265 As System.Windows.Forms.Label
    Private Label266 As System.Windows.Forms.Label
    Private Label267 As System.Windows.Forms.Label
    Private Label268 As System.Windows.Forms.Label
    Private Label269 As System.Windows.Forms.Label
    Private Label270 As System.Windows.Forms.Label
    Private Label271 As System.Windows.Forms.Label
    Private Label272 As System.Windows.Forms.Label
    Private PictureBox18 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The Panel11 group is PictureBox19, then Label273 through Label287, which gives 287 - 273 + 1
    ''' = 15 labels, then PictureBox20.
    ''' </summary>
    Private Panel11 As System.Windows.Forms.Panel
    Private PictureBox19 As System.Windows.Forms.PictureBox
    Private Label273 As System.Windows.Forms.Label
    Private Label274 As System.Windows.Forms.Label
    Private Label275 As System.Windows.Forms.Label
    Private Label276 As System.Windows.Forms.Label
    Private Label277 As System.Windows.Forms.Label
    Private Label278 As System.Windows.Forms.Label
    Private Label279 As System.Windows.Forms.Label
    Private Label280 As System.Windows.Forms.Label
    Private Label281 As System.Windows.Forms.Label
    Private Label282 As System.Windows.Forms.Label
    Private Label283 As System.Windows.Forms.Label
    Private Label284 As System.Windows.Forms.Label
    Private Label285 As System.Windows.Forms.Label
    Private Label286 As System.Windows.Forms.Label
    Private Label287 As System.Windows.Forms.Label
    Private PictureBox20 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The Panel12 group is PictureBox21, then Label288 through Label296, only 296 - 288 + 1 = 9
    ''' labels and the smallest run, then PictureBox22.
    ''' </summary>
    Private Panel12 As System.Windows.Forms.Panel
    Private PictureBox21 As System.Windows.Forms.PictureBox
    Private Label288 As System.Windows.Forms.Label
    Private Label289 As System.Windows.Forms.Label
    Private Label290 As System.Windows.Forms.Label
    Private Label291 As System.Windows.Forms.Label
    Private Label292 As System.Windows.Forms.Label
    Private Label293 As System.Windows.Forms.Label
    Private Label294 As System.Windows.Forms.Label
    Private Label295 As System.Windows.Forms.Label
    Private Label296 As System.Windows.Forms.Label
    Private PictureBox22 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Panel13 is the last panel. After PictureBox23 come Label297 through Label317, which gives
    ''' 317 - 297 + 1 = 21 labels, the same count as the Panel10 group.
    ''' </summary>
    Private Panel13 As System.Windows.Forms.Panel
    Private PictureBox23 As System.Windows.Forms.PictureBox
    Private Label297 As System.Windows.Forms.Label
    Private Label298 As System.Windows.Forms.Label
    Private Label299 As System.Windows.Forms.Label
    Private Label300 As System.Windows.Forms.Label
    Private Label301 As System.Windows.Forms.Label
    Private Label302 As System.Windows.Forms.Label
    Private Label303 As System.Windows.Forms.Label
    Private Label304 As System.Windows.Forms.Label
    Private Label305 As System.Windows.Forms.Label
    Private Label306 As System.Windows.Forms.Label
    Private Label307 As System.Windows.Forms.Label
    Private Label308 As System.Windows.Forms.Label
    Private Label309 As System.Windows.Forms.Label
    Private Label310 As System.Windows.Forms.Label
    Private Label311 As System.Windows.Forms.Label
    Private Label312 As System.Windows.Forms.Label
    Private Label313 As System.Windows.Forms.Label
    Private Label314 As System.Windows.Forms.Label
    Private Label315 As System.Windows.Forms.Label
    Private Label316 As System.Windows.Forms.Label
    Private Label317 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox24 is the last control field. In total the class declares 13 panels, 12 picture
    ''' boxes, 317 labels, 5 check boxes and 1 combo box, which is 348 control fields, besides the
    ''' 25 label arrays and chkArray.
    ''' </summary>
    Private PictureBox24 As System.Windows.Forms.PictureBox
#End Region
End Class
