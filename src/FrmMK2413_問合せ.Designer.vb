<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMK2413_問合せ
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.txtTenpo_F = New NnsTextBox.NnsTextBox
        Me.lblTenpo = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvMK2413 = New System.Windows.Forms.DataGridView
        Me.lblTenpo_FNm = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl8_T = New System.Windows.Forms.Label
        Me.lbl8_F = New System.Windows.Forms.Label
        Me.lbl7_T = New System.Windows.Forms.Label
        Me.lbl7_F = New System.Windows.Forms.Label
        Me.txt8_T = New NnsTextBox.NnsTextBox
        Me.lbl8_kara = New System.Windows.Forms.Label
        Me.txt7_T = New NnsTextBox.NnsTextBox
        Me.lbl7_kara = New System.Windows.Forms.Label
        Me.txt7_F = New NnsTextBox.NnsTextBox
        Me.lbl7 = New System.Windows.Forms.Label
        Me.txt8_F = New NnsTextBox.NnsTextBox
        Me.lbl8 = New System.Windows.Forms.Label
        Me.lbl6_T = New System.Windows.Forms.Label
        Me.txt6_T = New NnsTextBox.NnsTextBox
        Me.lbl6_kara = New System.Windows.Forms.Label
        Me.lbl5_T = New System.Windows.Forms.Label
        Me.txt5_T = New NnsTextBox.NnsTextBox
        Me.lbl5_kara = New System.Windows.Forms.Label
        Me.lbl5_F = New System.Windows.Forms.Label
        Me.txt5_F = New NnsTextBox.NnsTextBox
        Me.lbl5 = New System.Windows.Forms.Label
        Me.lbl6_F = New System.Windows.Forms.Label
        Me.txt6_F = New NnsTextBox.NnsTextBox
        Me.lbl6 = New System.Windows.Forms.Label
        Me.lbl3_T = New System.Windows.Forms.Label
        Me.txt3_T = New NnsTextBox.NnsTextBox
        Me.lbl3_kara = New System.Windows.Forms.Label
        Me.lbl3_F = New System.Windows.Forms.Label
        Me.txt3_F = New NnsTextBox.NnsTextBox
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl4_T = New System.Windows.Forms.Label
        Me.txt4_T = New NnsTextBox.NnsTextBox
        Me.lbl4_kara = New System.Windows.Forms.Label
        Me.lbl4_F = New System.Windows.Forms.Label
        Me.txt4_F = New NnsTextBox.NnsTextBox
        Me.lbl4 = New System.Windows.Forms.Label
        Me.txtDate_F = New NnsTextBox.NnsTextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblTenpo_TNm = New System.Windows.Forms.Label
        Me.txtTEnpo_T = New NnsTextBox.NnsTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Tenpo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BUMON = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SYOHN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HINCOSI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KOSU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TKOSU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HKOSU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvMK2413, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1008, 88)
        Me.CntHP.TabIndex = 10
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 620)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1016, 100)
        Me.CntFP.TabIndex = 11
        '
        'txtTenpo_F
        '
        Me.txtTenpo_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo_F.Location = New System.Drawing.Point(76, 14)
        Me.txtTenpo_F.Name = "txtTenpo_F"
        Me.txtTenpo_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txtTenpo_F.NnsDecimal = 0
        Me.txtTenpo_F.NnsDefault = ""
        Me.txtTenpo_F.NnsErrValue = False
        Me.txtTenpo_F.NnsExitCheck = True
        Me.txtTenpo_F.NnsFormat = ""
        Me.txtTenpo_F.NnsMaxByte = 32767
        Me.txtTenpo_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTenpo_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txtTenpo_F.NnsMsg = ""
        Me.txtTenpo_F.NnsNextFocus = True
        Me.txtTenpo_F.NnsOnlyChar = ""
        Me.txtTenpo_F.NnsSelAll = True
        Me.txtTenpo_F.Nnsﾏｲﾅｽ = False
        Me.txtTenpo_F.ReadOnly = True
        Me.txtTenpo_F.Size = New System.Drawing.Size(60, 19)
        Me.txtTenpo_F.TabIndex = 13
        Me.txtTenpo_F.TabStop = False
        Me.txtTenpo_F.Text = "123456789"
        Me.txtTenpo_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTenpo
        '
        Me.lblTenpo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo.Location = New System.Drawing.Point(8, 14)
        Me.lblTenpo.Name = "lblTenpo"
        Me.lblTenpo.Size = New System.Drawing.Size(68, 18)
        Me.lblTenpo.TabIndex = 12
        Me.lblTenpo.Text = "店舗 :"
        Me.lblTenpo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvMK2413)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(986, 420)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'dgvMK2413
        '
        Me.dgvMK2413.AllowUserToAddRows = False
        Me.dgvMK2413.AllowUserToDeleteRows = False
        Me.dgvMK2413.AllowUserToOrderColumns = True
        Me.dgvMK2413.AllowUserToResizeColumns = False
        Me.dgvMK2413.AllowUserToResizeRows = False
        Me.dgvMK2413.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMK2413.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMK2413.ColumnHeadersHeight = 25
        Me.dgvMK2413.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMK2413.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tenpo, Me.TNAME, Me.BUMON, Me.SYOHN, Me.SNAME, Me.HINCOSI, Me.DKIN, Me.UKIN, Me.KOSU, Me.TKOSU, Me.HKOSU})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMK2413.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvMK2413.Location = New System.Drawing.Point(10, 10)
        Me.dgvMK2413.MultiSelect = False
        Me.dgvMK2413.Name = "dgvMK2413"
        Me.dgvMK2413.ReadOnly = True
        Me.dgvMK2413.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMK2413.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMK2413.RowHeadersVisible = False
        Me.dgvMK2413.RowHeadersWidth = 20
        Me.dgvMK2413.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMK2413.RowTemplate.Height = 21
        Me.dgvMK2413.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMK2413.Size = New System.Drawing.Size(954, 402)
        Me.dgvMK2413.TabIndex = 1
        '
        'lblTenpo_FNm
        '
        Me.lblTenpo_FNm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTenpo_FNm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpo_FNm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo_FNm.Location = New System.Drawing.Point(136, 14)
        Me.lblTenpo_FNm.Name = "lblTenpo_FNm"
        Me.lblTenpo_FNm.Size = New System.Drawing.Size(134, 18)
        Me.lblTenpo_FNm.TabIndex = 16
        Me.lblTenpo_FNm.Text = "対象年月 :"
        Me.lblTenpo_FNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl8_T)
        Me.GroupBox2.Controls.Add(Me.lbl8_F)
        Me.GroupBox2.Controls.Add(Me.lbl7_T)
        Me.GroupBox2.Controls.Add(Me.lbl7_F)
        Me.GroupBox2.Controls.Add(Me.txt8_T)
        Me.GroupBox2.Controls.Add(Me.lbl8_kara)
        Me.GroupBox2.Controls.Add(Me.txt7_T)
        Me.GroupBox2.Controls.Add(Me.lbl7_kara)
        Me.GroupBox2.Controls.Add(Me.txt7_F)
        Me.GroupBox2.Controls.Add(Me.lbl7)
        Me.GroupBox2.Controls.Add(Me.txt8_F)
        Me.GroupBox2.Controls.Add(Me.lbl8)
        Me.GroupBox2.Controls.Add(Me.lbl6_T)
        Me.GroupBox2.Controls.Add(Me.txt6_T)
        Me.GroupBox2.Controls.Add(Me.lbl6_kara)
        Me.GroupBox2.Controls.Add(Me.lbl5_T)
        Me.GroupBox2.Controls.Add(Me.txt5_T)
        Me.GroupBox2.Controls.Add(Me.lbl5_kara)
        Me.GroupBox2.Controls.Add(Me.lbl5_F)
        Me.GroupBox2.Controls.Add(Me.txt5_F)
        Me.GroupBox2.Controls.Add(Me.lbl5)
        Me.GroupBox2.Controls.Add(Me.lbl6_F)
        Me.GroupBox2.Controls.Add(Me.txt6_F)
        Me.GroupBox2.Controls.Add(Me.lbl6)
        Me.GroupBox2.Controls.Add(Me.lbl3_T)
        Me.GroupBox2.Controls.Add(Me.txt3_T)
        Me.GroupBox2.Controls.Add(Me.lbl3_kara)
        Me.GroupBox2.Controls.Add(Me.lbl3_F)
        Me.GroupBox2.Controls.Add(Me.txt3_F)
        Me.GroupBox2.Controls.Add(Me.lbl3)
        Me.GroupBox2.Controls.Add(Me.lbl4_T)
        Me.GroupBox2.Controls.Add(Me.txt4_T)
        Me.GroupBox2.Controls.Add(Me.lbl4_kara)
        Me.GroupBox2.Controls.Add(Me.lbl4_F)
        Me.GroupBox2.Controls.Add(Me.txt4_F)
        Me.GroupBox2.Controls.Add(Me.lbl4)
        Me.GroupBox2.Controls.Add(Me.txtDate_F)
        Me.GroupBox2.Controls.Add(Me.lblDate)
        Me.GroupBox2.Controls.Add(Me.lblTenpo_TNm)
        Me.GroupBox2.Controls.Add(Me.txtTEnpo_T)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblTenpo_FNm)
        Me.GroupBox2.Controls.Add(Me.txtTenpo_F)
        Me.GroupBox2.Controls.Add(Me.lblTenpo)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(988, 102)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        '
        'lbl8_T
        '
        Me.lbl8_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl8_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl8_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl8_T.Location = New System.Drawing.Point(844, 74)
        Me.lbl8_T.Name = "lbl8_T"
        Me.lbl8_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl8_T.TabIndex = 79
        Me.lbl8_T.Text = "対象年月 :"
        Me.lbl8_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl8_T.Visible = False
        '
        'lbl8_F
        '
        Me.lbl8_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl8_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl8_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl8_F.Location = New System.Drawing.Point(624, 74)
        Me.lbl8_F.Name = "lbl8_F"
        Me.lbl8_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl8_F.TabIndex = 78
        Me.lbl8_F.Text = "対象年月 :"
        Me.lbl8_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl8_F.Visible = False
        '
        'lbl7_T
        '
        Me.lbl7_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl7_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl7_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl7_T.Location = New System.Drawing.Point(356, 74)
        Me.lbl7_T.Name = "lbl7_T"
        Me.lbl7_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl7_T.TabIndex = 77
        Me.lbl7_T.Text = "対象年月 :"
        Me.lbl7_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl7_T.Visible = False
        '
        'lbl7_F
        '
        Me.lbl7_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl7_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl7_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl7_F.Location = New System.Drawing.Point(136, 74)
        Me.lbl7_F.Name = "lbl7_F"
        Me.lbl7_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl7_F.TabIndex = 76
        Me.lbl7_F.Text = "対象年月 :"
        Me.lbl7_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl7_F.Visible = False
        '
        'txt8_T
        '
        Me.txt8_T.AcceptsTab = True
        Me.txt8_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt8_T.Location = New System.Drawing.Point(784, 73)
        Me.txt8_T.Name = "txt8_T"
        Me.txt8_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt8_T.NnsDecimal = 0
        Me.txt8_T.NnsDefault = ""
        Me.txt8_T.NnsErrValue = False
        Me.txt8_T.NnsExitCheck = True
        Me.txt8_T.NnsFormat = ""
        Me.txt8_T.NnsMaxByte = 32767
        Me.txt8_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt8_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt8_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt8_T.NnsMsg = ""
        Me.txt8_T.NnsNextFocus = True
        Me.txt8_T.NnsOnlyChar = ""
        Me.txt8_T.NnsSelAll = True
        Me.txt8_T.Nnsﾏｲﾅｽ = False
        Me.txt8_T.ReadOnly = True
        Me.txt8_T.Size = New System.Drawing.Size(60, 19)
        Me.txt8_T.TabIndex = 75
        Me.txt8_T.TabStop = False
        Me.txt8_T.Text = "12345678901234"
        Me.txt8_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl8_kara
        '
        Me.lbl8_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl8_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl8_kara.Location = New System.Drawing.Point(758, 74)
        Me.lbl8_kara.Name = "lbl8_kara"
        Me.lbl8_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl8_kara.TabIndex = 74
        Me.lbl8_kara.Text = "～"
        Me.lbl8_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt7_T
        '
        Me.txt7_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt7_T.Location = New System.Drawing.Point(296, 74)
        Me.txt7_T.Name = "txt7_T"
        Me.txt7_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt7_T.NnsDecimal = 0
        Me.txt7_T.NnsDefault = ""
        Me.txt7_T.NnsErrValue = False
        Me.txt7_T.NnsExitCheck = True
        Me.txt7_T.NnsFormat = ""
        Me.txt7_T.NnsMaxByte = 32767
        Me.txt7_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt7_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt7_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt7_T.NnsMsg = ""
        Me.txt7_T.NnsNextFocus = True
        Me.txt7_T.NnsOnlyChar = ""
        Me.txt7_T.NnsSelAll = True
        Me.txt7_T.Nnsﾏｲﾅｽ = False
        Me.txt7_T.ReadOnly = True
        Me.txt7_T.Size = New System.Drawing.Size(60, 19)
        Me.txt7_T.TabIndex = 73
        Me.txt7_T.TabStop = False
        Me.txt7_T.Text = "1234"
        Me.txt7_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt7_T.Visible = False
        '
        'lbl7_kara
        '
        Me.lbl7_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl7_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl7_kara.Location = New System.Drawing.Point(270, 74)
        Me.lbl7_kara.Name = "lbl7_kara"
        Me.lbl7_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl7_kara.TabIndex = 72
        Me.lbl7_kara.Text = "～"
        Me.lbl7_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl7_kara.Visible = False
        '
        'txt7_F
        '
        Me.txt7_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt7_F.Location = New System.Drawing.Point(76, 74)
        Me.txt7_F.Name = "txt7_F"
        Me.txt7_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt7_F.NnsDecimal = 0
        Me.txt7_F.NnsDefault = ""
        Me.txt7_F.NnsErrValue = False
        Me.txt7_F.NnsExitCheck = True
        Me.txt7_F.NnsFormat = ""
        Me.txt7_F.NnsMaxByte = 32767
        Me.txt7_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt7_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt7_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt7_F.NnsMsg = ""
        Me.txt7_F.NnsNextFocus = True
        Me.txt7_F.NnsOnlyChar = ""
        Me.txt7_F.NnsSelAll = True
        Me.txt7_F.Nnsﾏｲﾅｽ = False
        Me.txt7_F.ReadOnly = True
        Me.txt7_F.Size = New System.Drawing.Size(60, 19)
        Me.txt7_F.TabIndex = 70
        Me.txt7_F.TabStop = False
        Me.txt7_F.Text = "123456789"
        Me.txt7_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt7_F.Visible = False
        '
        'lbl7
        '
        Me.lbl7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl7.Location = New System.Drawing.Point(8, 74)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(68, 18)
        Me.lbl7.TabIndex = 69
        Me.lbl7.Text = "店舗 :"
        Me.lbl7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl7.Visible = False
        '
        'txt8_F
        '
        Me.txt8_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt8_F.Location = New System.Drawing.Point(564, 74)
        Me.txt8_F.Name = "txt8_F"
        Me.txt8_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt8_F.NnsDecimal = 0
        Me.txt8_F.NnsDefault = ""
        Me.txt8_F.NnsErrValue = False
        Me.txt8_F.NnsExitCheck = True
        Me.txt8_F.NnsFormat = ""
        Me.txt8_F.NnsMaxByte = 32767
        Me.txt8_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt8_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt8_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt8_F.NnsMsg = ""
        Me.txt8_F.NnsNextFocus = True
        Me.txt8_F.NnsOnlyChar = ""
        Me.txt8_F.NnsSelAll = True
        Me.txt8_F.Nnsﾏｲﾅｽ = False
        Me.txt8_F.ReadOnly = True
        Me.txt8_F.Size = New System.Drawing.Size(60, 19)
        Me.txt8_F.TabIndex = 67
        Me.txt8_F.TabStop = False
        Me.txt8_F.Text = "12345678901234"
        Me.txt8_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl8
        '
        Me.lbl8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl8.Location = New System.Drawing.Point(492, 74)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(72, 18)
        Me.lbl8.TabIndex = 66
        Me.lbl8.Text = "店舗 :"
        Me.lbl8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl6_T
        '
        Me.lbl6_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl6_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl6_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl6_T.Location = New System.Drawing.Point(844, 54)
        Me.lbl6_T.Name = "lbl6_T"
        Me.lbl6_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl6_T.TabIndex = 65
        Me.lbl6_T.Text = "対象年月 :"
        Me.lbl6_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl6_T.Visible = False
        '
        'txt6_T
        '
        Me.txt6_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt6_T.Location = New System.Drawing.Point(784, 54)
        Me.txt6_T.Name = "txt6_T"
        Me.txt6_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt6_T.NnsDecimal = 0
        Me.txt6_T.NnsDefault = ""
        Me.txt6_T.NnsErrValue = False
        Me.txt6_T.NnsExitCheck = True
        Me.txt6_T.NnsFormat = ""
        Me.txt6_T.NnsMaxByte = 32767
        Me.txt6_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt6_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt6_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt6_T.NnsMsg = ""
        Me.txt6_T.NnsNextFocus = True
        Me.txt6_T.NnsOnlyChar = ""
        Me.txt6_T.NnsSelAll = True
        Me.txt6_T.Nnsﾏｲﾅｽ = False
        Me.txt6_T.ReadOnly = True
        Me.txt6_T.Size = New System.Drawing.Size(60, 19)
        Me.txt6_T.TabIndex = 64
        Me.txt6_T.TabStop = False
        Me.txt6_T.Text = "1234"
        Me.txt6_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt6_T.Visible = False
        '
        'lbl6_kara
        '
        Me.lbl6_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl6_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl6_kara.Location = New System.Drawing.Point(758, 54)
        Me.lbl6_kara.Name = "lbl6_kara"
        Me.lbl6_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl6_kara.TabIndex = 63
        Me.lbl6_kara.Text = "～"
        Me.lbl6_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl6_kara.Visible = False
        '
        'lbl5_T
        '
        Me.lbl5_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl5_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl5_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl5_T.Location = New System.Drawing.Point(356, 54)
        Me.lbl5_T.Name = "lbl5_T"
        Me.lbl5_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl5_T.TabIndex = 62
        Me.lbl5_T.Text = "対象年月 :"
        Me.lbl5_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl5_T.Visible = False
        '
        'txt5_T
        '
        Me.txt5_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt5_T.Location = New System.Drawing.Point(296, 54)
        Me.txt5_T.Name = "txt5_T"
        Me.txt5_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt5_T.NnsDecimal = 0
        Me.txt5_T.NnsDefault = ""
        Me.txt5_T.NnsErrValue = False
        Me.txt5_T.NnsExitCheck = True
        Me.txt5_T.NnsFormat = ""
        Me.txt5_T.NnsMaxByte = 32767
        Me.txt5_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt5_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt5_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt5_T.NnsMsg = ""
        Me.txt5_T.NnsNextFocus = True
        Me.txt5_T.NnsOnlyChar = ""
        Me.txt5_T.NnsSelAll = True
        Me.txt5_T.Nnsﾏｲﾅｽ = False
        Me.txt5_T.ReadOnly = True
        Me.txt5_T.Size = New System.Drawing.Size(60, 19)
        Me.txt5_T.TabIndex = 61
        Me.txt5_T.TabStop = False
        Me.txt5_T.Text = "1234"
        Me.txt5_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt5_T.Visible = False
        '
        'lbl5_kara
        '
        Me.lbl5_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl5_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl5_kara.Location = New System.Drawing.Point(270, 54)
        Me.lbl5_kara.Name = "lbl5_kara"
        Me.lbl5_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl5_kara.TabIndex = 60
        Me.lbl5_kara.Text = "～"
        Me.lbl5_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl5_kara.Visible = False
        '
        'lbl5_F
        '
        Me.lbl5_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl5_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl5_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl5_F.Location = New System.Drawing.Point(136, 54)
        Me.lbl5_F.Name = "lbl5_F"
        Me.lbl5_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl5_F.TabIndex = 59
        Me.lbl5_F.Text = "対象年月 :"
        Me.lbl5_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl5_F.Visible = False
        '
        'txt5_F
        '
        Me.txt5_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt5_F.Location = New System.Drawing.Point(76, 54)
        Me.txt5_F.Name = "txt5_F"
        Me.txt5_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt5_F.NnsDecimal = 0
        Me.txt5_F.NnsDefault = ""
        Me.txt5_F.NnsErrValue = False
        Me.txt5_F.NnsExitCheck = True
        Me.txt5_F.NnsFormat = ""
        Me.txt5_F.NnsMaxByte = 32767
        Me.txt5_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt5_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt5_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt5_F.NnsMsg = ""
        Me.txt5_F.NnsNextFocus = True
        Me.txt5_F.NnsOnlyChar = ""
        Me.txt5_F.NnsSelAll = True
        Me.txt5_F.Nnsﾏｲﾅｽ = False
        Me.txt5_F.ReadOnly = True
        Me.txt5_F.Size = New System.Drawing.Size(60, 19)
        Me.txt5_F.TabIndex = 58
        Me.txt5_F.TabStop = False
        Me.txt5_F.Text = "123456789"
        Me.txt5_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt5_F.Visible = False
        '
        'lbl5
        '
        Me.lbl5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl5.Location = New System.Drawing.Point(8, 54)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(68, 18)
        Me.lbl5.TabIndex = 57
        Me.lbl5.Text = "店舗 :"
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl5.Visible = False
        '
        'lbl6_F
        '
        Me.lbl6_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl6_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl6_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl6_F.Location = New System.Drawing.Point(624, 54)
        Me.lbl6_F.Name = "lbl6_F"
        Me.lbl6_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl6_F.TabIndex = 56
        Me.lbl6_F.Text = "対象年月 :"
        Me.lbl6_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl6_F.Visible = False
        '
        'txt6_F
        '
        Me.txt6_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt6_F.Location = New System.Drawing.Point(564, 54)
        Me.txt6_F.Name = "txt6_F"
        Me.txt6_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt6_F.NnsDecimal = 0
        Me.txt6_F.NnsDefault = ""
        Me.txt6_F.NnsErrValue = False
        Me.txt6_F.NnsExitCheck = True
        Me.txt6_F.NnsFormat = ""
        Me.txt6_F.NnsMaxByte = 32767
        Me.txt6_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt6_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt6_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt6_F.NnsMsg = ""
        Me.txt6_F.NnsNextFocus = True
        Me.txt6_F.NnsOnlyChar = ""
        Me.txt6_F.NnsSelAll = True
        Me.txt6_F.Nnsﾏｲﾅｽ = False
        Me.txt6_F.ReadOnly = True
        Me.txt6_F.Size = New System.Drawing.Size(60, 19)
        Me.txt6_F.TabIndex = 55
        Me.txt6_F.TabStop = False
        Me.txt6_F.Text = "123456789"
        Me.txt6_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt6_F.Visible = False
        '
        'lbl6
        '
        Me.lbl6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl6.Location = New System.Drawing.Point(492, 54)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(72, 18)
        Me.lbl6.TabIndex = 54
        Me.lbl6.Text = "店舗 :"
        Me.lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl6.Visible = False
        '
        'lbl3_T
        '
        Me.lbl3_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl3_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl3_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl3_T.Location = New System.Drawing.Point(356, 34)
        Me.lbl3_T.Name = "lbl3_T"
        Me.lbl3_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl3_T.TabIndex = 53
        Me.lbl3_T.Text = "対象年月 :"
        Me.lbl3_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl3_T.Visible = False
        '
        'txt3_T
        '
        Me.txt3_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt3_T.Location = New System.Drawing.Point(296, 34)
        Me.txt3_T.Name = "txt3_T"
        Me.txt3_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt3_T.NnsDecimal = 0
        Me.txt3_T.NnsDefault = ""
        Me.txt3_T.NnsErrValue = False
        Me.txt3_T.NnsExitCheck = True
        Me.txt3_T.NnsFormat = ""
        Me.txt3_T.NnsMaxByte = 32767
        Me.txt3_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt3_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt3_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt3_T.NnsMsg = ""
        Me.txt3_T.NnsNextFocus = True
        Me.txt3_T.NnsOnlyChar = ""
        Me.txt3_T.NnsSelAll = True
        Me.txt3_T.Nnsﾏｲﾅｽ = False
        Me.txt3_T.ReadOnly = True
        Me.txt3_T.Size = New System.Drawing.Size(60, 19)
        Me.txt3_T.TabIndex = 52
        Me.txt3_T.TabStop = False
        Me.txt3_T.Text = "1234"
        Me.txt3_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt3_T.Visible = False
        '
        'lbl3_kara
        '
        Me.lbl3_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl3_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl3_kara.Location = New System.Drawing.Point(270, 34)
        Me.lbl3_kara.Name = "lbl3_kara"
        Me.lbl3_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl3_kara.TabIndex = 51
        Me.lbl3_kara.Text = "～"
        Me.lbl3_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl3_kara.Visible = False
        '
        'lbl3_F
        '
        Me.lbl3_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl3_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl3_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl3_F.Location = New System.Drawing.Point(136, 34)
        Me.lbl3_F.Name = "lbl3_F"
        Me.lbl3_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl3_F.TabIndex = 50
        Me.lbl3_F.Text = "対象年月 :"
        Me.lbl3_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl3_F.Visible = False
        '
        'txt3_F
        '
        Me.txt3_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt3_F.Location = New System.Drawing.Point(76, 34)
        Me.txt3_F.Name = "txt3_F"
        Me.txt3_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt3_F.NnsDecimal = 0
        Me.txt3_F.NnsDefault = ""
        Me.txt3_F.NnsErrValue = False
        Me.txt3_F.NnsExitCheck = True
        Me.txt3_F.NnsFormat = ""
        Me.txt3_F.NnsMaxByte = 32767
        Me.txt3_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt3_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt3_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt3_F.NnsMsg = ""
        Me.txt3_F.NnsNextFocus = True
        Me.txt3_F.NnsOnlyChar = ""
        Me.txt3_F.NnsSelAll = True
        Me.txt3_F.Nnsﾏｲﾅｽ = False
        Me.txt3_F.ReadOnly = True
        Me.txt3_F.Size = New System.Drawing.Size(60, 19)
        Me.txt3_F.TabIndex = 49
        Me.txt3_F.TabStop = False
        Me.txt3_F.Text = "123456789"
        Me.txt3_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt3_F.Visible = False
        '
        'lbl3
        '
        Me.lbl3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl3.Location = New System.Drawing.Point(8, 34)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(68, 18)
        Me.lbl3.TabIndex = 48
        Me.lbl3.Text = "店舗 :"
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl3.Visible = False
        '
        'lbl4_T
        '
        Me.lbl4_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl4_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl4_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl4_T.Location = New System.Drawing.Point(844, 34)
        Me.lbl4_T.Name = "lbl4_T"
        Me.lbl4_T.Size = New System.Drawing.Size(134, 18)
        Me.lbl4_T.TabIndex = 47
        Me.lbl4_T.Text = "対象年月 :"
        Me.lbl4_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl4_T.Visible = False
        '
        'txt4_T
        '
        Me.txt4_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt4_T.Location = New System.Drawing.Point(784, 34)
        Me.txt4_T.Name = "txt4_T"
        Me.txt4_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt4_T.NnsDecimal = 0
        Me.txt4_T.NnsDefault = ""
        Me.txt4_T.NnsErrValue = False
        Me.txt4_T.NnsExitCheck = True
        Me.txt4_T.NnsFormat = ""
        Me.txt4_T.NnsMaxByte = 32767
        Me.txt4_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt4_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt4_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt4_T.NnsMsg = ""
        Me.txt4_T.NnsNextFocus = True
        Me.txt4_T.NnsOnlyChar = ""
        Me.txt4_T.NnsSelAll = True
        Me.txt4_T.Nnsﾏｲﾅｽ = False
        Me.txt4_T.ReadOnly = True
        Me.txt4_T.Size = New System.Drawing.Size(60, 19)
        Me.txt4_T.TabIndex = 46
        Me.txt4_T.TabStop = False
        Me.txt4_T.Text = "1234"
        Me.txt4_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt4_T.Visible = False
        '
        'lbl4_kara
        '
        Me.lbl4_kara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl4_kara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl4_kara.Location = New System.Drawing.Point(758, 34)
        Me.lbl4_kara.Name = "lbl4_kara"
        Me.lbl4_kara.Size = New System.Drawing.Size(26, 18)
        Me.lbl4_kara.TabIndex = 45
        Me.lbl4_kara.Text = "～"
        Me.lbl4_kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl4_kara.Visible = False
        '
        'lbl4_F
        '
        Me.lbl4_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl4_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl4_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl4_F.Location = New System.Drawing.Point(624, 34)
        Me.lbl4_F.Name = "lbl4_F"
        Me.lbl4_F.Size = New System.Drawing.Size(134, 18)
        Me.lbl4_F.TabIndex = 44
        Me.lbl4_F.Text = "対象年月 :"
        Me.lbl4_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl4_F.Visible = False
        '
        'txt4_F
        '
        Me.txt4_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt4_F.Location = New System.Drawing.Point(564, 34)
        Me.txt4_F.Name = "txt4_F"
        Me.txt4_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txt4_F.NnsDecimal = 0
        Me.txt4_F.NnsDefault = ""
        Me.txt4_F.NnsErrValue = False
        Me.txt4_F.NnsExitCheck = True
        Me.txt4_F.NnsFormat = ""
        Me.txt4_F.NnsMaxByte = 32767
        Me.txt4_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt4_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt4_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txt4_F.NnsMsg = ""
        Me.txt4_F.NnsNextFocus = True
        Me.txt4_F.NnsOnlyChar = ""
        Me.txt4_F.NnsSelAll = True
        Me.txt4_F.Nnsﾏｲﾅｽ = False
        Me.txt4_F.ReadOnly = True
        Me.txt4_F.Size = New System.Drawing.Size(60, 19)
        Me.txt4_F.TabIndex = 43
        Me.txt4_F.TabStop = False
        Me.txt4_F.Text = "123456789"
        Me.txt4_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt4_F.Visible = False
        '
        'lbl4
        '
        Me.lbl4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl4.Location = New System.Drawing.Point(492, 34)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(72, 18)
        Me.lbl4.TabIndex = 42
        Me.lbl4.Text = "店舗 :"
        Me.lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl4.Visible = False
        '
        'txtDate_F
        '
        Me.txtDate_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate_F.Location = New System.Drawing.Point(564, 14)
        Me.txtDate_F.Name = "txtDate_F"
        Me.txtDate_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txtDate_F.NnsDecimal = 0
        Me.txtDate_F.NnsDefault = ""
        Me.txtDate_F.NnsErrValue = False
        Me.txtDate_F.NnsExitCheck = True
        Me.txtDate_F.NnsFormat = ""
        Me.txtDate_F.NnsMaxByte = 32767
        Me.txtDate_F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDate_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDate_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txtDate_F.NnsMsg = ""
        Me.txtDate_F.NnsNextFocus = True
        Me.txtDate_F.NnsOnlyChar = ""
        Me.txtDate_F.NnsSelAll = True
        Me.txtDate_F.Nnsﾏｲﾅｽ = False
        Me.txtDate_F.ReadOnly = True
        Me.txtDate_F.Size = New System.Drawing.Size(100, 19)
        Me.txtDate_F.TabIndex = 41
        Me.txtDate_F.TabStop = False
        Me.txtDate_F.Text = "9999/99/99"
        Me.txtDate_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDate
        '
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDate.Location = New System.Drawing.Point(492, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(72, 18)
        Me.lblDate.TabIndex = 40
        Me.lblDate.Text = "店舗 :"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTenpo_TNm
        '
        Me.lblTenpo_TNm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTenpo_TNm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpo_TNm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo_TNm.Location = New System.Drawing.Point(356, 14)
        Me.lblTenpo_TNm.Name = "lblTenpo_TNm"
        Me.lblTenpo_TNm.Size = New System.Drawing.Size(134, 18)
        Me.lblTenpo_TNm.TabIndex = 39
        Me.lblTenpo_TNm.Text = "対象年月 :"
        Me.lblTenpo_TNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTEnpo_T
        '
        Me.txtTEnpo_T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTEnpo_T.Location = New System.Drawing.Point(296, 14)
        Me.txtTEnpo_T.Name = "txtTEnpo_T"
        Me.txtTEnpo_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ALL
        Me.txtTEnpo_T.NnsDecimal = 0
        Me.txtTEnpo_T.NnsDefault = ""
        Me.txtTEnpo_T.NnsErrValue = False
        Me.txtTEnpo_T.NnsExitCheck = True
        Me.txtTEnpo_T.NnsFormat = ""
        Me.txtTEnpo_T.NnsMaxByte = 32767
        Me.txtTEnpo_T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTEnpo_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTEnpo_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL
        Me.txtTEnpo_T.NnsMsg = ""
        Me.txtTEnpo_T.NnsNextFocus = True
        Me.txtTEnpo_T.NnsOnlyChar = ""
        Me.txtTEnpo_T.NnsSelAll = True
        Me.txtTEnpo_T.Nnsﾏｲﾅｽ = False
        Me.txtTEnpo_T.ReadOnly = True
        Me.txtTEnpo_T.Size = New System.Drawing.Size(60, 19)
        Me.txtTEnpo_T.TabIndex = 38
        Me.txtTEnpo_T.TabStop = False
        Me.txtTEnpo_T.Text = "1234"
        Me.txtTEnpo_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(270, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 18)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tenpo
        '
        Me.Tenpo.DataPropertyName = "TENPO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.Format = "####0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Tenpo.DefaultCellStyle = DataGridViewCellStyle3
        Me.Tenpo.HeaderText = "店舗"
        Me.Tenpo.Name = "TENPO"
        Me.Tenpo.ReadOnly = True
        Me.Tenpo.Width = 41
        '
        'TNAME
        '
        Me.TNAME.DataPropertyName = "TNAME"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TNAME.DefaultCellStyle = DataGridViewCellStyle4
        Me.TNAME.HeaderText = "店舗名称"
        Me.TNAME.Name = "TNAME"
        Me.TNAME.ReadOnly = True
        Me.TNAME.Width = 85
        '
        'BUMON
        '
        Me.BUMON.DataPropertyName = "BUMON"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.Format = "#0"
        Me.BUMON.DefaultCellStyle = DataGridViewCellStyle5
        Me.BUMON.HeaderText = "部門"
        Me.BUMON.Name = "BUMON"
        Me.BUMON.ReadOnly = True
        Me.BUMON.Width = 64
        '
        'SYOHN
        '
        Me.SYOHN.DataPropertyName = "Syohn"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.Format = "#0"
        Me.SYOHN.DefaultCellStyle = DataGridViewCellStyle7
        Me.SYOHN.HeaderText = "商品"
        Me.SYOHN.Name = "SYOHN"
        Me.SYOHN.ReadOnly = True
        Me.SYOHN.Width = 90
        '
        'SNAME
        '
        Me.SNAME.DataPropertyName = "SNAME"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SNAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.SNAME.HeaderText = "商品名称"
        Me.SNAME.Name = "SNAME"
        Me.SNAME.ReadOnly = True
        Me.SNAME.Width = 315
        '
        'HINCOSI
        '
        Me.HINCOSI.DataPropertyName = "HINCOSI"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HINCOSI.DefaultCellStyle = DataGridViewCellStyle9
        Me.HINCOSI.HeaderText = "専門店"
        Me.HINCOSI.Name = "HINCOSI"
        Me.HINCOSI.ReadOnly = True
        Me.HINCOSI.Visible = False
        Me.HINCOSI.Width = 200
        '
        'DKIN
        '
        Me.DKIN.DataPropertyName = "DKIN"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.Format = "#,##0"
        Me.DKIN.DefaultCellStyle = DataGridViewCellStyle10
        Me.DKIN.HeaderText = "原価"
        Me.DKIN.Name = "DKIN"
        Me.DKIN.ReadOnly = True
        Me.DKIN.Width = 72
        '
        'UKIN
        '
        Me.UKIN.DataPropertyName = "UKIN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.Format = "#,##0"
        Me.UKIN.DefaultCellStyle = DataGridViewCellStyle11
        Me.UKIN.HeaderText = "売価"
        Me.UKIN.Name = "UKIN"
        Me.UKIN.ReadOnly = True
        Me.UKIN.Width = 72
        '
        'KOSU
        '
        Me.KOSU.DataPropertyName = "KOSU"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.Format = "#,##0"
        Me.KOSU.DefaultCellStyle = DataGridViewCellStyle12
        Me.KOSU.HeaderText = "在庫数"
        Me.KOSU.Name = "KOSU"
        Me.KOSU.ReadOnly = True
        Me.KOSU.Width = 70
        '
        'TKOSU
        '
        Me.TKOSU.DataPropertyName = "TKOSU"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.Format = "#,##0"
        Me.TKOSU.DefaultCellStyle = DataGridViewCellStyle13
        Me.TKOSU.HeaderText = "取置在庫"
        Me.TKOSU.Name = "TKOSU"
        Me.TKOSU.ReadOnly = True
        Me.TKOSU.Width = 70
        '
        'HKOSU
        '
        Me.HKOSU.DataPropertyName = "HKOSU"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.Format = "#,##0"
        Me.HKOSU.DefaultCellStyle = DataGridViewCellStyle14
        Me.HKOSU.HeaderText = "返品在庫"
        Me.HKOSU.Name = "HKOSU"
        Me.HKOSU.ReadOnly = True
        Me.HKOSU.Width = 70
        '
        'FrmMK2413_問合せ
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 723)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.CntHP)
        Me.KeyPreview = True
        Me.Name = "FrmMK2413_問合せ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmMT2412_問合せ"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvMK2413, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#Region " 固定設定 Designer変更可 "

    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents txtTenpo_F As NnsTextBox.NnsTextBox
    Friend WithEvents lblTenpo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMK2413 As System.Windows.Forms.DataGridView
    Friend WithEvents lblTenpo_FNm As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTenpo_TNm As System.Windows.Forms.Label
    Friend WithEvents txtTEnpo_T As NnsTextBox.NnsTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDate_F As NnsTextBox.NnsTextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lbl4_T As System.Windows.Forms.Label
    Friend WithEvents txt4_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl4_kara As System.Windows.Forms.Label
    Friend WithEvents lbl4_F As System.Windows.Forms.Label
    Friend WithEvents txt4_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl3_T As System.Windows.Forms.Label
    Friend WithEvents txt3_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl3_kara As System.Windows.Forms.Label
    Friend WithEvents lbl3_F As System.Windows.Forms.Label
    Friend WithEvents txt3_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl5_T As System.Windows.Forms.Label
    Friend WithEvents txt5_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl5_kara As System.Windows.Forms.Label
    Friend WithEvents lbl5_F As System.Windows.Forms.Label
    Friend WithEvents txt5_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl6_F As System.Windows.Forms.Label
    Friend WithEvents txt6_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents txt7_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl7_kara As System.Windows.Forms.Label
    Friend WithEvents txt7_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents txt8_F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents lbl6_T As System.Windows.Forms.Label
    Friend WithEvents txt6_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl6_kara As System.Windows.Forms.Label
    Friend WithEvents txt8_T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl8_kara As System.Windows.Forms.Label
    Friend WithEvents lbl7_T As System.Windows.Forms.Label
    Friend WithEvents lbl7_F As System.Windows.Forms.Label
    Friend WithEvents lbl8_T As System.Windows.Forms.Label
    Friend WithEvents lbl8_F As System.Windows.Forms.Label
    Friend WithEvents Tenpo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SYOHN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINCOSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KOSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TKOSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HKOSU As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region

End Class
