<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorCommish
    Inherits LoadOnceForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditorCommish))
        Me.txtRating40 = New System.Windows.Forms.TextBox
        Me.txtRating39 = New System.Windows.Forms.TextBox
        Me.txtRating38 = New System.Windows.Forms.TextBox
        Me.txtRating37 = New System.Windows.Forms.TextBox
        Me.txtRating36 = New System.Windows.Forms.TextBox
        Me.txtRating35 = New System.Windows.Forms.TextBox
        Me.txtRating34 = New System.Windows.Forms.TextBox
        Me.txtRating33 = New System.Windows.Forms.TextBox
        Me.txtRating32 = New System.Windows.Forms.TextBox
        Me.txtRating31 = New System.Windows.Forms.TextBox
        Me.txtRating30 = New System.Windows.Forms.TextBox
        Me.txtRating29 = New System.Windows.Forms.TextBox
        Me.txtRating28 = New System.Windows.Forms.TextBox
        Me.txtRating27 = New System.Windows.Forms.TextBox
        Me.txtRating26 = New System.Windows.Forms.TextBox
        Me.txtRating25 = New System.Windows.Forms.TextBox
        Me.txtRating24 = New System.Windows.Forms.TextBox
        Me.txtRating23 = New System.Windows.Forms.TextBox
        Me.txtRating22 = New System.Windows.Forms.TextBox
        Me.txtRating21 = New System.Windows.Forms.TextBox
        Me.txtRating20 = New System.Windows.Forms.TextBox
        Me.txtRating19 = New System.Windows.Forms.TextBox
        Me.txtRating18 = New System.Windows.Forms.TextBox
        Me.txtRating17 = New System.Windows.Forms.TextBox
        Me.txtRating16 = New System.Windows.Forms.TextBox
        Me.txtRating15 = New System.Windows.Forms.TextBox
        Me.txtRating14 = New System.Windows.Forms.TextBox
        Me.txtRating13 = New System.Windows.Forms.TextBox
        Me.txtRating12 = New System.Windows.Forms.TextBox
        Me.txtRating11 = New System.Windows.Forms.TextBox
        Me.txtRating10 = New System.Windows.Forms.TextBox
        Me.txtRating9 = New System.Windows.Forms.TextBox
        Me.txtRating8 = New System.Windows.Forms.TextBox
        Me.txtRating7 = New System.Windows.Forms.TextBox
        Me.txtRating6 = New System.Windows.Forms.TextBox
        Me.txtRating5 = New System.Windows.Forms.TextBox
        Me.txtRating4 = New System.Windows.Forms.TextBox
        Me.txtRating3 = New System.Windows.Forms.TextBox
        Me.txtRating2 = New System.Windows.Forms.TextBox
        Me.txtRating1 = New System.Windows.Forms.TextBox
        Me.imgPhoto = New System.Windows.Forms.PictureBox
        Me.cmbPosition = New System.Windows.Forms.ComboBox
        Me.txtHometown = New System.Windows.Forms.TextBox
        Me.txtJerseyNum = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.butSave = New System.Windows.Forms.Button
        Me.txtHighSchool = New System.Windows.Forms.TextBox
        Me.txtRating41 = New System.Windows.Forms.TextBox
        Me.txtRating42 = New System.Windows.Forms.TextBox
        Me.butClose = New System.Windows.Forms.Button
        CType(Me.imgPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRating40
        '
        Me.txtRating40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating40.Location = New System.Drawing.Point(741, 308)
        Me.txtRating40.Name = "txtRating40"
        Me.txtRating40.Size = New System.Drawing.Size(35, 18)
        Me.txtRating40.TabIndex = 366
        Me.txtRating40.Text = "100"
        '
        'txtRating39
        '
        Me.txtRating39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating39.Location = New System.Drawing.Point(741, 288)
        Me.txtRating39.Name = "txtRating39"
        Me.txtRating39.Size = New System.Drawing.Size(35, 18)
        Me.txtRating39.TabIndex = 365
        Me.txtRating39.Text = "100"
        '
        'txtRating38
        '
        Me.txtRating38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating38.Location = New System.Drawing.Point(741, 268)
        Me.txtRating38.Name = "txtRating38"
        Me.txtRating38.Size = New System.Drawing.Size(35, 18)
        Me.txtRating38.TabIndex = 364
        Me.txtRating38.Text = "100"
        '
        'txtRating37
        '
        Me.txtRating37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating37.Location = New System.Drawing.Point(741, 248)
        Me.txtRating37.Name = "txtRating37"
        Me.txtRating37.Size = New System.Drawing.Size(35, 18)
        Me.txtRating37.TabIndex = 363
        Me.txtRating37.Text = "100"
        '
        'txtRating36
        '
        Me.txtRating36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating36.Location = New System.Drawing.Point(741, 228)
        Me.txtRating36.Name = "txtRating36"
        Me.txtRating36.Size = New System.Drawing.Size(35, 18)
        Me.txtRating36.TabIndex = 362
        Me.txtRating36.Text = "100"
        '
        'txtRating35
        '
        Me.txtRating35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating35.Location = New System.Drawing.Point(741, 205)
        Me.txtRating35.Name = "txtRating35"
        Me.txtRating35.Size = New System.Drawing.Size(35, 18)
        Me.txtRating35.TabIndex = 361
        Me.txtRating35.Text = "100"
        '
        'txtRating34
        '
        Me.txtRating34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating34.Location = New System.Drawing.Point(741, 186)
        Me.txtRating34.Name = "txtRating34"
        Me.txtRating34.Size = New System.Drawing.Size(35, 18)
        Me.txtRating34.TabIndex = 360
        Me.txtRating34.Text = "100"
        '
        'txtRating33
        '
        Me.txtRating33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating33.Location = New System.Drawing.Point(741, 167)
        Me.txtRating33.Name = "txtRating33"
        Me.txtRating33.Size = New System.Drawing.Size(35, 18)
        Me.txtRating33.TabIndex = 359
        Me.txtRating33.Text = "100"
        '
        'txtRating32
        '
        Me.txtRating32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating32.Location = New System.Drawing.Point(741, 148)
        Me.txtRating32.Name = "txtRating32"
        Me.txtRating32.Size = New System.Drawing.Size(35, 18)
        Me.txtRating32.TabIndex = 358
        Me.txtRating32.Text = "100"
        '
        'txtRating31
        '
        Me.txtRating31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating31.Location = New System.Drawing.Point(741, 129)
        Me.txtRating31.Name = "txtRating31"
        Me.txtRating31.Size = New System.Drawing.Size(35, 18)
        Me.txtRating31.TabIndex = 357
        Me.txtRating31.Text = "100"
        '
        'txtRating30
        '
        Me.txtRating30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating30.Location = New System.Drawing.Point(610, 331)
        Me.txtRating30.Name = "txtRating30"
        Me.txtRating30.Size = New System.Drawing.Size(35, 18)
        Me.txtRating30.TabIndex = 356
        Me.txtRating30.Text = "100"
        '
        'txtRating29
        '
        Me.txtRating29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating29.Location = New System.Drawing.Point(610, 312)
        Me.txtRating29.Name = "txtRating29"
        Me.txtRating29.Size = New System.Drawing.Size(35, 18)
        Me.txtRating29.TabIndex = 355
        Me.txtRating29.Text = "100"
        '
        'txtRating28
        '
        Me.txtRating28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating28.Location = New System.Drawing.Point(610, 293)
        Me.txtRating28.Name = "txtRating28"
        Me.txtRating28.Size = New System.Drawing.Size(35, 18)
        Me.txtRating28.TabIndex = 354
        Me.txtRating28.Text = "100"
        '
        'txtRating27
        '
        Me.txtRating27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating27.Location = New System.Drawing.Point(610, 274)
        Me.txtRating27.Name = "txtRating27"
        Me.txtRating27.Size = New System.Drawing.Size(35, 18)
        Me.txtRating27.TabIndex = 353
        Me.txtRating27.Text = "100"
        '
        'txtRating26
        '
        Me.txtRating26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating26.Location = New System.Drawing.Point(610, 255)
        Me.txtRating26.Name = "txtRating26"
        Me.txtRating26.Size = New System.Drawing.Size(35, 18)
        Me.txtRating26.TabIndex = 352
        Me.txtRating26.Text = "100"
        '
        'txtRating25
        '
        Me.txtRating25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating25.Enabled = False
        Me.txtRating25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating25.Location = New System.Drawing.Point(610, 205)
        Me.txtRating25.Name = "txtRating25"
        Me.txtRating25.Size = New System.Drawing.Size(35, 18)
        Me.txtRating25.TabIndex = 351
        Me.txtRating25.Text = "100"
        '
        'txtRating24
        '
        Me.txtRating24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating24.Enabled = False
        Me.txtRating24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating24.Location = New System.Drawing.Point(610, 186)
        Me.txtRating24.Name = "txtRating24"
        Me.txtRating24.Size = New System.Drawing.Size(35, 18)
        Me.txtRating24.TabIndex = 350
        Me.txtRating24.Text = "100"
        '
        'txtRating23
        '
        Me.txtRating23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating23.Enabled = False
        Me.txtRating23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating23.Location = New System.Drawing.Point(610, 167)
        Me.txtRating23.Name = "txtRating23"
        Me.txtRating23.Size = New System.Drawing.Size(35, 18)
        Me.txtRating23.TabIndex = 349
        Me.txtRating23.Text = "100"
        '
        'txtRating22
        '
        Me.txtRating22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating22.Enabled = False
        Me.txtRating22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating22.Location = New System.Drawing.Point(610, 148)
        Me.txtRating22.Name = "txtRating22"
        Me.txtRating22.Size = New System.Drawing.Size(35, 18)
        Me.txtRating22.TabIndex = 348
        Me.txtRating22.Text = "100"
        '
        'txtRating21
        '
        Me.txtRating21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating21.Enabled = False
        Me.txtRating21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating21.Location = New System.Drawing.Point(610, 129)
        Me.txtRating21.Name = "txtRating21"
        Me.txtRating21.Size = New System.Drawing.Size(35, 18)
        Me.txtRating21.TabIndex = 347
        Me.txtRating21.Text = "100"
        '
        'txtRating20
        '
        Me.txtRating20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating20.Location = New System.Drawing.Point(487, 308)
        Me.txtRating20.Name = "txtRating20"
        Me.txtRating20.Size = New System.Drawing.Size(35, 18)
        Me.txtRating20.TabIndex = 346
        Me.txtRating20.Text = "100"
        '
        'txtRating19
        '
        Me.txtRating19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating19.Location = New System.Drawing.Point(487, 288)
        Me.txtRating19.Name = "txtRating19"
        Me.txtRating19.Size = New System.Drawing.Size(35, 18)
        Me.txtRating19.TabIndex = 345
        Me.txtRating19.Text = "100"
        '
        'txtRating18
        '
        Me.txtRating18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating18.Location = New System.Drawing.Point(487, 268)
        Me.txtRating18.Name = "txtRating18"
        Me.txtRating18.Size = New System.Drawing.Size(35, 18)
        Me.txtRating18.TabIndex = 344
        Me.txtRating18.Text = "100"
        '
        'txtRating17
        '
        Me.txtRating17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating17.Location = New System.Drawing.Point(487, 248)
        Me.txtRating17.Name = "txtRating17"
        Me.txtRating17.Size = New System.Drawing.Size(35, 18)
        Me.txtRating17.TabIndex = 343
        Me.txtRating17.Text = "100"
        '
        'txtRating16
        '
        Me.txtRating16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating16.Location = New System.Drawing.Point(487, 228)
        Me.txtRating16.Name = "txtRating16"
        Me.txtRating16.Size = New System.Drawing.Size(35, 18)
        Me.txtRating16.TabIndex = 342
        Me.txtRating16.Text = "100"
        '
        'txtRating15
        '
        Me.txtRating15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating15.Location = New System.Drawing.Point(487, 205)
        Me.txtRating15.Name = "txtRating15"
        Me.txtRating15.Size = New System.Drawing.Size(35, 18)
        Me.txtRating15.TabIndex = 341
        Me.txtRating15.Text = "100"
        '
        'txtRating14
        '
        Me.txtRating14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating14.Location = New System.Drawing.Point(487, 186)
        Me.txtRating14.Name = "txtRating14"
        Me.txtRating14.Size = New System.Drawing.Size(35, 18)
        Me.txtRating14.TabIndex = 340
        Me.txtRating14.Text = "100"
        '
        'txtRating13
        '
        Me.txtRating13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating13.Location = New System.Drawing.Point(487, 167)
        Me.txtRating13.Name = "txtRating13"
        Me.txtRating13.Size = New System.Drawing.Size(35, 18)
        Me.txtRating13.TabIndex = 339
        Me.txtRating13.Text = "100"
        '
        'txtRating12
        '
        Me.txtRating12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating12.Location = New System.Drawing.Point(487, 148)
        Me.txtRating12.Name = "txtRating12"
        Me.txtRating12.Size = New System.Drawing.Size(35, 18)
        Me.txtRating12.TabIndex = 338
        Me.txtRating12.Text = "100"
        '
        'txtRating11
        '
        Me.txtRating11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating11.Location = New System.Drawing.Point(487, 129)
        Me.txtRating11.Name = "txtRating11"
        Me.txtRating11.Size = New System.Drawing.Size(35, 18)
        Me.txtRating11.TabIndex = 337
        Me.txtRating11.Text = "100"
        '
        'txtRating10
        '
        Me.txtRating10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating10.Location = New System.Drawing.Point(356, 331)
        Me.txtRating10.Name = "txtRating10"
        Me.txtRating10.Size = New System.Drawing.Size(35, 18)
        Me.txtRating10.TabIndex = 336
        Me.txtRating10.Text = "100"
        '
        'txtRating9
        '
        Me.txtRating9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating9.Location = New System.Drawing.Point(356, 312)
        Me.txtRating9.Name = "txtRating9"
        Me.txtRating9.Size = New System.Drawing.Size(35, 18)
        Me.txtRating9.TabIndex = 335
        Me.txtRating9.Text = "100"
        '
        'txtRating8
        '
        Me.txtRating8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating8.Location = New System.Drawing.Point(356, 293)
        Me.txtRating8.Name = "txtRating8"
        Me.txtRating8.Size = New System.Drawing.Size(35, 18)
        Me.txtRating8.TabIndex = 334
        Me.txtRating8.Text = "100"
        '
        'txtRating7
        '
        Me.txtRating7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating7.Location = New System.Drawing.Point(356, 274)
        Me.txtRating7.Name = "txtRating7"
        Me.txtRating7.Size = New System.Drawing.Size(35, 18)
        Me.txtRating7.TabIndex = 333
        Me.txtRating7.Text = "100"
        '
        'txtRating6
        '
        Me.txtRating6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating6.Location = New System.Drawing.Point(356, 255)
        Me.txtRating6.Name = "txtRating6"
        Me.txtRating6.Size = New System.Drawing.Size(35, 18)
        Me.txtRating6.TabIndex = 332
        Me.txtRating6.Text = "100"
        '
        'txtRating5
        '
        Me.txtRating5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating5.Location = New System.Drawing.Point(356, 205)
        Me.txtRating5.Name = "txtRating5"
        Me.txtRating5.Size = New System.Drawing.Size(35, 18)
        Me.txtRating5.TabIndex = 331
        Me.txtRating5.Text = "100"
        '
        'txtRating4
        '
        Me.txtRating4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating4.Location = New System.Drawing.Point(356, 186)
        Me.txtRating4.Name = "txtRating4"
        Me.txtRating4.Size = New System.Drawing.Size(35, 18)
        Me.txtRating4.TabIndex = 330
        Me.txtRating4.Text = "100"
        '
        'txtRating3
        '
        Me.txtRating3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating3.Location = New System.Drawing.Point(356, 167)
        Me.txtRating3.Name = "txtRating3"
        Me.txtRating3.Size = New System.Drawing.Size(35, 18)
        Me.txtRating3.TabIndex = 329
        Me.txtRating3.Text = "100"
        '
        'txtRating2
        '
        Me.txtRating2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating2.Location = New System.Drawing.Point(356, 148)
        Me.txtRating2.Name = "txtRating2"
        Me.txtRating2.Size = New System.Drawing.Size(35, 18)
        Me.txtRating2.TabIndex = 328
        Me.txtRating2.Text = "100"
        '
        'txtRating1
        '
        Me.txtRating1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating1.Location = New System.Drawing.Point(356, 129)
        Me.txtRating1.Name = "txtRating1"
        Me.txtRating1.Size = New System.Drawing.Size(35, 18)
        Me.txtRating1.TabIndex = 327
        Me.txtRating1.Text = "100"
        '
        'imgPhoto
        '
        Me.imgPhoto.BackColor = System.Drawing.Color.Transparent
        Me.imgPhoto.Location = New System.Drawing.Point(40, 110)
        Me.imgPhoto.Name = "imgPhoto"
        Me.imgPhoto.Size = New System.Drawing.Size(65, 90)
        Me.imgPhoto.TabIndex = 326
        Me.imgPhoto.TabStop = False
        '
        'cmbPosition
        '
        Me.cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(101, 307)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(67, 22)
        Me.cmbPosition.TabIndex = 325
        '
        'txtHometown
        '
        Me.txtHometown.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHometown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHometown.Location = New System.Drawing.Point(116, 343)
        Me.txtHometown.Name = "txtHometown"
        Me.txtHometown.Size = New System.Drawing.Size(171, 20)
        Me.txtHometown.TabIndex = 324
        Me.txtHometown.Text = "MNL"
        '
        'txtJerseyNum
        '
        Me.txtJerseyNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtJerseyNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJerseyNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJerseyNum.Location = New System.Drawing.Point(145, 273)
        Me.txtJerseyNum.Name = "txtJerseyNum"
        Me.txtJerseyNum.Size = New System.Drawing.Size(51, 20)
        Me.txtJerseyNum.TabIndex = 323
        Me.txtJerseyNum.Text = "MNL"
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(116, 238)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(150, 20)
        Me.txtLastName.TabIndex = 322
        Me.txtLastName.Text = "MNL"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(120, 203)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(150, 20)
        Me.txtFirstName.TabIndex = 321
        Me.txtFirstName.Text = "MNL"
        '
        'butSave
        '
        Me.butSave.FlatAppearance.BorderSize = 0
        Me.butSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSave.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butSave.Location = New System.Drawing.Point(659, 443)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(101, 21)
        Me.butSave.TabIndex = 319
        Me.butSave.Text = "Save Changes"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'txtHighSchool
        '
        Me.txtHighSchool.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHighSchool.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHighSchool.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighSchool.Location = New System.Drawing.Point(124, 378)
        Me.txtHighSchool.Name = "txtHighSchool"
        Me.txtHighSchool.Size = New System.Drawing.Size(163, 20)
        Me.txtHighSchool.TabIndex = 367
        Me.txtHighSchool.Text = "MNL"
        '
        'txtRating41
        '
        Me.txtRating41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating41.Location = New System.Drawing.Point(487, 327)
        Me.txtRating41.Name = "txtRating41"
        Me.txtRating41.Size = New System.Drawing.Size(35, 18)
        Me.txtRating41.TabIndex = 368
        Me.txtRating41.Text = "100"
        '
        'txtRating42
        '
        Me.txtRating42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRating42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRating42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRating42.Location = New System.Drawing.Point(741, 326)
        Me.txtRating42.Name = "txtRating42"
        Me.txtRating42.Size = New System.Drawing.Size(35, 18)
        Me.txtRating42.TabIndex = 369
        Me.txtRating42.Text = "100"
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(773, 17)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(28, 29)
        Me.butClose.TabIndex = 460
        Me.butClose.UseVisualStyleBackColor = False
        '
        'frmEditorCommish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(830, 512)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.txtRating42)
        Me.Controls.Add(Me.txtRating41)
        Me.Controls.Add(Me.txtHighSchool)
        Me.Controls.Add(Me.txtRating40)
        Me.Controls.Add(Me.txtRating39)
        Me.Controls.Add(Me.txtRating38)
        Me.Controls.Add(Me.txtRating37)
        Me.Controls.Add(Me.txtRating36)
        Me.Controls.Add(Me.txtRating35)
        Me.Controls.Add(Me.txtRating34)
        Me.Controls.Add(Me.txtRating33)
        Me.Controls.Add(Me.txtRating32)
        Me.Controls.Add(Me.txtRating31)
        Me.Controls.Add(Me.txtRating30)
        Me.Controls.Add(Me.txtRating29)
        Me.Controls.Add(Me.txtRating28)
        Me.Controls.Add(Me.txtRating27)
        Me.Controls.Add(Me.txtRating26)
        Me.Controls.Add(Me.txtRating25)
        Me.Controls.Add(Me.txtRating24)
        Me.Controls.Add(Me.txtRating23)
        Me.Controls.Add(Me.txtRating22)
        Me.Controls.Add(Me.txtRating21)
        Me.Controls.Add(Me.txtRating20)
        Me.Controls.Add(Me.txtRating19)
        Me.Controls.Add(Me.txtRating18)
        Me.Controls.Add(Me.txtRating17)
        Me.Controls.Add(Me.txtRating16)
        Me.Controls.Add(Me.txtRating15)
        Me.Controls.Add(Me.txtRating14)
        Me.Controls.Add(Me.txtRating13)
        Me.Controls.Add(Me.txtRating12)
        Me.Controls.Add(Me.txtRating11)
        Me.Controls.Add(Me.txtRating10)
        Me.Controls.Add(Me.txtRating9)
        Me.Controls.Add(Me.txtRating8)
        Me.Controls.Add(Me.txtRating7)
        Me.Controls.Add(Me.txtRating6)
        Me.Controls.Add(Me.txtRating5)
        Me.Controls.Add(Me.txtRating4)
        Me.Controls.Add(Me.txtRating3)
        Me.Controls.Add(Me.txtRating2)
        Me.Controls.Add(Me.txtRating1)
        Me.Controls.Add(Me.imgPhoto)
        Me.Controls.Add(Me.cmbPosition)
        Me.Controls.Add(Me.txtHometown)
        Me.Controls.Add(Me.txtJerseyNum)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.butSave)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEditorCommish"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRating40 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating39 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating38 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating37 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating36 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating35 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating34 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating33 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating32 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating31 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating30 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating29 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating28 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating27 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating26 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating25 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating24 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating23 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating22 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating21 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating20 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating19 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating18 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating17 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating16 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating15 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating14 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating13 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating12 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating11 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating10 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating9 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating8 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating7 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating6 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating5 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating4 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating1 As System.Windows.Forms.TextBox
    Friend WithEvents imgPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPosition As System.Windows.Forms.ComboBox
    Friend WithEvents txtHometown As System.Windows.Forms.TextBox
    Friend WithEvents txtJerseyNum As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents txtHighSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtRating41 As System.Windows.Forms.TextBox
    Friend WithEvents txtRating42 As System.Windows.Forms.TextBox
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
