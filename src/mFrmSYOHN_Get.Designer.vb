Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.dgvDisplay = New System.Windows.Forms.DataGridView
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86
        Me.lbl部門 = New System.Windows.Forms.Label
        Me.lbl部門から = New System.Windows.Forms.Label
        Me.txt部門F = New NnsTextBox.NnsTextBox
        Me.lbl部門F = New System.Windows.Forms.Label
        Me.txt部門T = New NnsTextBox.NnsTextBox
        Me.lbl部門T = New System.Windows.Forms.Label
        Me.lblメーカー = New System.Windows.Forms.Label
        Me.lblメーカーから = New System.Windows.Forms.Label
        Me.txtメーカーF = New NnsTextBox.NnsTextBox
        Me.lblメーカーF = New System.Windows.Forms.Label
        Me.txtメーカーT = New NnsTextBox.NnsTextBox
        Me.lblメーカーT = New System.Windows.Forms.Label
        Me.lblクラス = New System.Windows.Forms.Label
        Me.lblクラスから = New System.Windows.Forms.Label
        Me.txtクラスF = New NnsTextBox.NnsTextBox
        Me.txtクラスT = New NnsTextBox.NnsTextBox
        Me.lbl登録日付 = New System.Windows.Forms.Label
        Me.lbl登録日付から = New System.Windows.Forms.Label
        Me.txt登録日付F = New NnsTextBox.NnsTextBox
        Me.txt登録日付T = New NnsTextBox.NnsTextBox
        Me.lbl棚番号 = New System.Windows.Forms.Label
        Me.lbl棚番号から = New System.Windows.Forms.Label
        Me.txt棚番号F = New NnsTextBox.NnsTextBox
        Me.txt棚番号T = New NnsTextBox.NnsTextBox
        Me.lblクラスF = New System.Windows.Forms.Label
        Me.lblクラスT = New System.Windows.Forms.Label
        Me.lbl店舗 = New System.Windows.Forms.Label
        Me.txt店舗F = New NnsTextBox.NnsTextBox
        Me.lbl店舗F = New System.Windows.Forms.Label
        Me.cbo店舗F = New System.Windows.Forms.ComboBox
        Me.cbo部門F = New System.Windows.Forms.ComboBox
        Me.cboメーカーF = New System.Windows.Forms.ComboBox
        Me.cboクラスF = New System.Windows.Forms.ComboBox
        Me.cbo部門T = New System.Windows.Forms.ComboBox
        Me.cboメーカーT = New System.Windows.Forms.ComboBox
        Me.cboクラスT = New System.Windows.Forms.ComboBox
        Me.lbl商品名 = New System.Windows.Forms.Label
        Me.txt商品名 = New NnsTextBox.NnsTextBox
        Me.gbx検索方法 = New System.Windows.Forms.GroupBox
        Me.rbn部分一致 = New System.Windows.Forms.RadioButton
        Me.rbn前方一致 = New System.Windows.Forms.RadioButton
        Me.pnlHead = New System.Windows.Forms.Panel
        Me.lbl仕入 = New System.Windows.Forms.Label
        Me.cbo店舗T = New System.Windows.Forms.ComboBox
        Me.txtサイズ名T = New NnsTextBox.NnsTextBox
        Me.lbl店舗T = New System.Windows.Forms.Label
        Me.txtサイズ名F = New NnsTextBox.NnsTextBox
        Me.txt店舗T = New NnsTextBox.NnsTextBox
        Me.lblサイズ名 = New System.Windows.Forms.Label
        Me.lbl店舗から = New System.Windows.Forms.Label
        Me.lblサイズ名から = New System.Windows.Forms.Label
        Me.txt商品番号 = New NnsTextBox.NnsTextBox
        Me.txtカラー名T = New NnsTextBox.NnsTextBox
        Me.lbl商品番号Memo = New System.Windows.Forms.Label
        Me.txtカラー名F = New NnsTextBox.NnsTextBox
        Me.lbl商品番号 = New System.Windows.Forms.Label
        Me.lblカラー名 = New System.Windows.Forms.Label
        Me.lblカラー名から = New System.Windows.Forms.Label
        Me.lbl品番T = New System.Windows.Forms.Label
        Me.txt品番T = New NnsTextBox.NnsTextBox
        Me.lbl品番F = New System.Windows.Forms.Label
        Me.txt品番F = New NnsTextBox.NnsTextBox
        Me.lbl品番 = New System.Windows.Forms.Label
        Me.lbl品番から = New System.Windows.Forms.Label
        Me.cboサイズT = New System.Windows.Forms.ComboBox
        Me.cboサイズF = New System.Windows.Forms.ComboBox
        Me.lblサイズT = New System.Windows.Forms.Label
        Me.txtサイズT = New NnsTextBox.NnsTextBox
        Me.lblサイズF = New System.Windows.Forms.Label
        Me.txtサイズF = New NnsTextBox.NnsTextBox
        Me.lblサイズ = New System.Windows.Forms.Label
        Me.lblサイズから = New System.Windows.Forms.Label
        Me.cboカラーT = New System.Windows.Forms.ComboBox
        Me.cboカラーF = New System.Windows.Forms.ComboBox
        Me.lblカラーT = New System.Windows.Forms.Label
        Me.txtカラーT = New NnsTextBox.NnsTextBox
        Me.lblカラーF = New System.Windows.Forms.Label
        Me.txtカラーF = New NnsTextBox.NnsTextBox
        Me.lblカラー = New System.Windows.Forms.Label
        Me.lblカラーから = New System.Windows.Forms.Label
        Me.cbo仕入T = New System.Windows.Forms.ComboBox
        Me.cbo仕入F = New System.Windows.Forms.ComboBox
        Me.lbl仕入T = New System.Windows.Forms.Label
        Me.txt仕入T = New NnsTextBox.NnsTextBox
        Me.lbl仕入F = New System.Windows.Forms.Label
        Me.txt仕入F = New NnsTextBox.NnsTextBox
        Me.lbl仕入から = New System.Windows.Forms.Label
        Me.lblMemo1 = New System.Windows.Forms.Label
        Me.txtレポートT = New NnsTextBox.NnsTextBox
        Me.txtレポートF = New NnsTextBox.NnsTextBox
        Me.lblレポートから = New System.Windows.Forms.Label
        Me.lblレポート = New System.Windows.Forms.Label
        CType(Me.dgvDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx検索方法.SuspendLayout()
        Me.pnlHead.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Blue
        Me.lblTITLE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.Yellow
        Me.lblTITLE.Location = New System.Drawing.Point(4, 4)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(788, 28)
        Me.lblTITLE.TabIndex = 78
        Me.lblTITLE.Text = "商品マスター一括選択"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvDisplay
        '
        Me.dgvDisplay.AllowUserToAddRows = False
        Me.dgvDisplay.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDisplay.ColumnHeadersHeight = 24
        Me.dgvDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDisplay.Location = New System.Drawing.Point(4, 392)
        Me.dgvDisplay.Name = "dgvDisplay"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplay.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDisplay.RowHeadersVisible = False
        Me.dgvDisplay.RowHeadersWidth = 4
        Me.dgvDisplay.RowTemplate.Height = 21
        Me.dgvDisplay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDisplay.Size = New System.Drawing.Size(788, 182)
        Me.dgvDisplay.TabIndex = 7
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(4, 604)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(788, 92)
        Me.CntFP.TabIndex = 95
        '
        'lbl部門
        '
        Me.lbl部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門.Enabled = False
        Me.lbl部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門.Location = New System.Drawing.Point(12, 29)
        Me.lbl部門.Name = "lbl部門"
        Me.lbl部門.Size = New System.Drawing.Size(120, 20)
        Me.lbl部門.TabIndex = 0
        Me.lbl部門.Text = "部門ｺｰﾄﾞ*:"
        Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl部門.Visible = False
        '
        'lbl部門から
        '
        Me.lbl部門から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門から.Enabled = False
        Me.lbl部門から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門から.Location = New System.Drawing.Point(420, 29)
        Me.lbl部門から.Name = "lbl部門から"
        Me.lbl部門から.Size = New System.Drawing.Size(20, 20)
        Me.lbl部門から.TabIndex = 2
        Me.lbl部門から.Text = "～"
        Me.lbl部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl部門から.Visible = False
        '
        'txt部門F
        '
        Me.txt部門F.Enabled = False
        Me.txt部門F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門F.Location = New System.Drawing.Point(132, 29)
        Me.txt部門F.MaxLength = 4
        Me.txt部門F.Name = "txt部門F"
        Me.txt部門F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt部門F.NnsDecimal = 0
        Me.txt部門F.NnsDefault = ""
        Me.txt部門F.NnsErrValue = False
        Me.txt部門F.NnsExitCheck = True
        Me.txt部門F.NnsFormat = "#0"
        Me.txt部門F.NnsMaxByte = 4
        Me.txt部門F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt部門F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt部門F.NnsMsg = "入力は、0-9999 です。"
        Me.txt部門F.NnsNextFocus = True
        Me.txt部門F.NnsOnlyChar = ""
        Me.txt部門F.NnsSelAll = True
        Me.txt部門F.Nnsﾏｲﾅｽ = False
        Me.txt部門F.Size = New System.Drawing.Size(92, 20)
        Me.txt部門F.TabIndex = 2
        Me.txt部門F.Tag = "20"
        Me.txt部門F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門F.Visible = False
        '
        'lbl部門F
        '
        Me.lbl部門F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl部門F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門F.Enabled = False
        Me.lbl部門F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門F.Location = New System.Drawing.Point(244, 29)
        Me.lbl部門F.Name = "lbl部門F"
        Me.lbl部門F.Size = New System.Drawing.Size(172, 20)
        Me.lbl部門F.TabIndex = 10
        Me.lbl部門F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門F.Visible = False
        '
        'txt部門T
        '
        Me.txt部門T.Enabled = False
        Me.txt部門T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門T.Location = New System.Drawing.Point(440, 29)
        Me.txt部門T.MaxLength = 4
        Me.txt部門T.Name = "txt部門T"
        Me.txt部門T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt部門T.NnsDecimal = 0
        Me.txt部門T.NnsDefault = ""
        Me.txt部門T.NnsErrValue = False
        Me.txt部門T.NnsExitCheck = True
        Me.txt部門T.NnsFormat = "#0"
        Me.txt部門T.NnsMaxByte = 4
        Me.txt部門T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt部門T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt部門T.NnsMsg = "入力は、0-9999 です。"
        Me.txt部門T.NnsNextFocus = True
        Me.txt部門T.NnsOnlyChar = ""
        Me.txt部門T.NnsSelAll = True
        Me.txt部門T.Nnsﾏｲﾅｽ = False
        Me.txt部門T.Size = New System.Drawing.Size(92, 20)
        Me.txt部門T.TabIndex = 3
        Me.txt部門T.Tag = "21"
        Me.txt部門T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門T.Visible = False
        '
        'lbl部門T
        '
        Me.lbl部門T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl部門T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門T.Enabled = False
        Me.lbl部門T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門T.Location = New System.Drawing.Point(552, 29)
        Me.lbl部門T.Name = "lbl部門T"
        Me.lbl部門T.Size = New System.Drawing.Size(172, 20)
        Me.lbl部門T.TabIndex = 13
        Me.lbl部門T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門T.Visible = False
        '
        'lblメーカー
        '
        Me.lblメーカー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカー.Enabled = False
        Me.lblメーカー.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカー.Location = New System.Drawing.Point(12, 53)
        Me.lblメーカー.Name = "lblメーカー"
        Me.lblメーカー.Size = New System.Drawing.Size(120, 20)
        Me.lblメーカー.TabIndex = 14
        Me.lblメーカー.Text = "メーカーｺｰﾄﾞ*:"
        Me.lblメーカー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblメーカー.Visible = False
        '
        'lblメーカーから
        '
        Me.lblメーカーから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカーから.Enabled = False
        Me.lblメーカーから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカーから.Location = New System.Drawing.Point(420, 53)
        Me.lblメーカーから.Name = "lblメーカーから"
        Me.lblメーカーから.Size = New System.Drawing.Size(20, 20)
        Me.lblメーカーから.TabIndex = 15
        Me.lblメーカーから.Text = "～"
        Me.lblメーカーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblメーカーから.Visible = False
        '
        'txtメーカーF
        '
        Me.txtメーカーF.Enabled = False
        Me.txtメーカーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカーF.Location = New System.Drawing.Point(132, 53)
        Me.txtメーカーF.MaxLength = 9
        Me.txtメーカーF.Name = "txtメーカーF"
        Me.txtメーカーF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtメーカーF.NnsDecimal = 0
        Me.txtメーカーF.NnsDefault = ""
        Me.txtメーカーF.NnsErrValue = False
        Me.txtメーカーF.NnsExitCheck = True
        Me.txtメーカーF.NnsFormat = "#0"
        Me.txtメーカーF.NnsMaxByte = 9
        Me.txtメーカーF.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカーF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカーF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtメーカーF.NnsMsg = "入力は、0-999999999 です。"
        Me.txtメーカーF.NnsNextFocus = True
        Me.txtメーカーF.NnsOnlyChar = ""
        Me.txtメーカーF.NnsSelAll = True
        Me.txtメーカーF.Nnsﾏｲﾅｽ = False
        Me.txtメーカーF.Size = New System.Drawing.Size(92, 20)
        Me.txtメーカーF.TabIndex = 4
        Me.txtメーカーF.Tag = "30"
        Me.txtメーカーF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカーF.Visible = False
        '
        'lblメーカーF
        '
        Me.lblメーカーF.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblメーカーF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカーF.Enabled = False
        Me.lblメーカーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカーF.Location = New System.Drawing.Point(244, 53)
        Me.lblメーカーF.Name = "lblメーカーF"
        Me.lblメーカーF.Size = New System.Drawing.Size(172, 20)
        Me.lblメーカーF.TabIndex = 17
        Me.lblメーカーF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカーF.Visible = False
        '
        'txtメーカーT
        '
        Me.txtメーカーT.Enabled = False
        Me.txtメーカーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカーT.Location = New System.Drawing.Point(440, 53)
        Me.txtメーカーT.MaxLength = 9
        Me.txtメーカーT.Name = "txtメーカーT"
        Me.txtメーカーT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtメーカーT.NnsDecimal = 0
        Me.txtメーカーT.NnsDefault = ""
        Me.txtメーカーT.NnsErrValue = False
        Me.txtメーカーT.NnsExitCheck = True
        Me.txtメーカーT.NnsFormat = "#0"
        Me.txtメーカーT.NnsMaxByte = 9
        Me.txtメーカーT.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカーT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカーT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtメーカーT.NnsMsg = "入力は、0-999999999 です。"
        Me.txtメーカーT.NnsNextFocus = True
        Me.txtメーカーT.NnsOnlyChar = ""
        Me.txtメーカーT.NnsSelAll = True
        Me.txtメーカーT.Nnsﾏｲﾅｽ = False
        Me.txtメーカーT.Size = New System.Drawing.Size(92, 20)
        Me.txtメーカーT.TabIndex = 5
        Me.txtメーカーT.Tag = "31"
        Me.txtメーカーT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカーT.Visible = False
        '
        'lblメーカーT
        '
        Me.lblメーカーT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblメーカーT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカーT.Enabled = False
        Me.lblメーカーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカーT.Location = New System.Drawing.Point(552, 53)
        Me.lblメーカーT.Name = "lblメーカーT"
        Me.lblメーカーT.Size = New System.Drawing.Size(172, 20)
        Me.lblメーカーT.TabIndex = 19
        Me.lblメーカーT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカーT.Visible = False
        '
        'lblクラス
        '
        Me.lblクラス.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラス.Enabled = False
        Me.lblクラス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラス.Location = New System.Drawing.Point(12, 77)
        Me.lblクラス.Name = "lblクラス"
        Me.lblクラス.Size = New System.Drawing.Size(120, 20)
        Me.lblクラス.TabIndex = 20
        Me.lblクラス.Text = "クラスｺｰﾄﾞ *:"
        Me.lblクラス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblクラス.Visible = False
        '
        'lblクラスから
        '
        Me.lblクラスから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスから.Enabled = False
        Me.lblクラスから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスから.Location = New System.Drawing.Point(420, 77)
        Me.lblクラスから.Name = "lblクラスから"
        Me.lblクラスから.Size = New System.Drawing.Size(20, 20)
        Me.lblクラスから.TabIndex = 21
        Me.lblクラスから.Text = "～"
        Me.lblクラスから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblクラスから.Visible = False
        '
        'txtクラスF
        '
        Me.txtクラスF.Enabled = False
        Me.txtクラスF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスF.Location = New System.Drawing.Point(132, 77)
        Me.txtクラスF.MaxLength = 4
        Me.txtクラスF.Name = "txtクラスF"
        Me.txtクラスF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtクラスF.NnsDecimal = 0
        Me.txtクラスF.NnsDefault = ""
        Me.txtクラスF.NnsErrValue = False
        Me.txtクラスF.NnsExitCheck = True
        Me.txtクラスF.NnsFormat = "#0"
        Me.txtクラスF.NnsMaxByte = 4
        Me.txtクラスF.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtクラスF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtクラスF.NnsMsg = "入力は、0-9999 です。"
        Me.txtクラスF.NnsNextFocus = True
        Me.txtクラスF.NnsOnlyChar = ""
        Me.txtクラスF.NnsSelAll = True
        Me.txtクラスF.Nnsﾏｲﾅｽ = False
        Me.txtクラスF.Size = New System.Drawing.Size(92, 20)
        Me.txtクラスF.TabIndex = 6
        Me.txtクラスF.Tag = "40"
        Me.txtクラスF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスF.Visible = False
        '
        'txtクラスT
        '
        Me.txtクラスT.Enabled = False
        Me.txtクラスT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスT.Location = New System.Drawing.Point(440, 77)
        Me.txtクラスT.MaxLength = 4
        Me.txtクラスT.Name = "txtクラスT"
        Me.txtクラスT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtクラスT.NnsDecimal = 0
        Me.txtクラスT.NnsDefault = ""
        Me.txtクラスT.NnsErrValue = False
        Me.txtクラスT.NnsExitCheck = True
        Me.txtクラスT.NnsFormat = "#0"
        Me.txtクラスT.NnsMaxByte = 4
        Me.txtクラスT.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtクラスT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtクラスT.NnsMsg = "入力は、0-9999 です。"
        Me.txtクラスT.NnsNextFocus = True
        Me.txtクラスT.NnsOnlyChar = ""
        Me.txtクラスT.NnsSelAll = True
        Me.txtクラスT.Nnsﾏｲﾅｽ = False
        Me.txtクラスT.Size = New System.Drawing.Size(92, 20)
        Me.txtクラスT.TabIndex = 7
        Me.txtクラスT.Tag = "41"
        Me.txtクラスT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスT.Visible = False
        '
        'lbl登録日付
        '
        Me.lbl登録日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付.Enabled = False
        Me.lbl登録日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付.Location = New System.Drawing.Point(12, 104)
        Me.lbl登録日付.Name = "lbl登録日付"
        Me.lbl登録日付.Size = New System.Drawing.Size(120, 20)
        Me.lbl登録日付.TabIndex = 25
        Me.lbl登録日付.Text = "登録日付 :"
        Me.lbl登録日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl登録日付.Visible = False
        '
        'lbl登録日付から
        '
        Me.lbl登録日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付から.Enabled = False
        Me.lbl登録日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付から.Location = New System.Drawing.Point(224, 104)
        Me.lbl登録日付から.Name = "lbl登録日付から"
        Me.lbl登録日付から.Size = New System.Drawing.Size(20, 20)
        Me.lbl登録日付から.TabIndex = 26
        Me.lbl登録日付から.Text = "～"
        Me.lbl登録日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl登録日付から.Visible = False
        '
        'txt登録日付F
        '
        Me.txt登録日付F.Enabled = False
        Me.txt登録日付F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付F.Location = New System.Drawing.Point(132, 104)
        Me.txt登録日付F.Name = "txt登録日付F"
        Me.txt登録日付F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt登録日付F.NnsDecimal = 0
        Me.txt登録日付F.NnsDefault = ""
        Me.txt登録日付F.NnsErrValue = False
        Me.txt登録日付F.NnsExitCheck = True
        Me.txt登録日付F.NnsFormat = ""
        Me.txt登録日付F.NnsMaxByte = 32767
        Me.txt登録日付F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt登録日付F.NnsMsg = "入力は 日付 です。"
        Me.txt登録日付F.NnsNextFocus = True
        Me.txt登録日付F.NnsOnlyChar = ""
        Me.txt登録日付F.NnsSelAll = True
        Me.txt登録日付F.Nnsﾏｲﾅｽ = False
        Me.txt登録日付F.Size = New System.Drawing.Size(92, 20)
        Me.txt登録日付F.TabIndex = 8
        Me.txt登録日付F.Tag = "50"
        Me.txt登録日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付F.Visible = False
        '
        'txt登録日付T
        '
        Me.txt登録日付T.Enabled = False
        Me.txt登録日付T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付T.Location = New System.Drawing.Point(244, 104)
        Me.txt登録日付T.Name = "txt登録日付T"
        Me.txt登録日付T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt登録日付T.NnsDecimal = 0
        Me.txt登録日付T.NnsDefault = ""
        Me.txt登録日付T.NnsErrValue = False
        Me.txt登録日付T.NnsExitCheck = True
        Me.txt登録日付T.NnsFormat = ""
        Me.txt登録日付T.NnsMaxByte = 32767
        Me.txt登録日付T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt登録日付T.NnsMsg = "入力は 日付 です。"
        Me.txt登録日付T.NnsNextFocus = True
        Me.txt登録日付T.NnsOnlyChar = ""
        Me.txt登録日付T.NnsSelAll = True
        Me.txt登録日付T.Nnsﾏｲﾅｽ = False
        Me.txt登録日付T.Size = New System.Drawing.Size(92, 20)
        Me.txt登録日付T.TabIndex = 51
        Me.txt登録日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付T.Visible = False
        '
        'lbl棚番号
        '
        Me.lbl棚番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号.Enabled = False
        Me.lbl棚番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号.Location = New System.Drawing.Point(12, 125)
        Me.lbl棚番号.Name = "lbl棚番号"
        Me.lbl棚番号.Size = New System.Drawing.Size(120, 20)
        Me.lbl棚番号.TabIndex = 29
        Me.lbl棚番号.Text = "棚番号 :"
        Me.lbl棚番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl棚番号.Visible = False
        '
        'lbl棚番号から
        '
        Me.lbl棚番号から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号から.Enabled = False
        Me.lbl棚番号から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号から.Location = New System.Drawing.Point(224, 125)
        Me.lbl棚番号から.Name = "lbl棚番号から"
        Me.lbl棚番号から.Size = New System.Drawing.Size(20, 20)
        Me.lbl棚番号から.TabIndex = 30
        Me.lbl棚番号から.Text = "～"
        Me.lbl棚番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl棚番号から.Visible = False
        '
        'txt棚番号F
        '
        Me.txt棚番号F.Enabled = False
        Me.txt棚番号F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号F.Location = New System.Drawing.Point(132, 125)
        Me.txt棚番号F.MaxLength = 8
        Me.txt棚番号F.Name = "txt棚番号F"
        Me.txt棚番号F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt棚番号F.NnsDecimal = 0
        Me.txt棚番号F.NnsDefault = ""
        Me.txt棚番号F.NnsErrValue = False
        Me.txt棚番号F.NnsExitCheck = True
        Me.txt棚番号F.NnsFormat = "#0"
        Me.txt棚番号F.NnsMaxByte = 8
        Me.txt棚番号F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt棚番号F.NnsMsg = "入力は、0-99999999 です。"
        Me.txt棚番号F.NnsNextFocus = True
        Me.txt棚番号F.NnsOnlyChar = ""
        Me.txt棚番号F.NnsSelAll = True
        Me.txt棚番号F.Nnsﾏｲﾅｽ = False
        Me.txt棚番号F.Size = New System.Drawing.Size(92, 20)
        Me.txt棚番号F.TabIndex = 10
        Me.txt棚番号F.Tag = "60"
        Me.txt棚番号F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号F.Visible = False
        '
        'txt棚番号T
        '
        Me.txt棚番号T.Enabled = False
        Me.txt棚番号T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号T.Location = New System.Drawing.Point(244, 125)
        Me.txt棚番号T.MaxLength = 8
        Me.txt棚番号T.Name = "txt棚番号T"
        Me.txt棚番号T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt棚番号T.NnsDecimal = 0
        Me.txt棚番号T.NnsDefault = ""
        Me.txt棚番号T.NnsErrValue = False
        Me.txt棚番号T.NnsExitCheck = True
        Me.txt棚番号T.NnsFormat = "#0"
        Me.txt棚番号T.NnsMaxByte = 8
        Me.txt棚番号T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt棚番号T.NnsMsg = ""
        Me.txt棚番号T.NnsNextFocus = True
        Me.txt棚番号T.NnsOnlyChar = ""
        Me.txt棚番号T.NnsSelAll = True
        Me.txt棚番号T.Nnsﾏｲﾅｽ = False
        Me.txt棚番号T.Size = New System.Drawing.Size(92, 20)
        Me.txt棚番号T.TabIndex = 61
        Me.txt棚番号T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号T.Visible = False
        '
        'lblクラスF
        '
        Me.lblクラスF.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblクラスF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスF.Enabled = False
        Me.lblクラスF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスF.Location = New System.Drawing.Point(244, 77)
        Me.lblクラスF.Name = "lblクラスF"
        Me.lblクラスF.Size = New System.Drawing.Size(172, 20)
        Me.lblクラスF.TabIndex = 33
        Me.lblクラスF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラスF.Visible = False
        '
        'lblクラスT
        '
        Me.lblクラスT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblクラスT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスT.Enabled = False
        Me.lblクラスT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスT.Location = New System.Drawing.Point(552, 77)
        Me.lblクラスT.Name = "lblクラスT"
        Me.lblクラスT.Size = New System.Drawing.Size(172, 20)
        Me.lblクラスT.TabIndex = 34
        Me.lblクラスT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラスT.Visible = False
        '
        'lbl店舗
        '
        Me.lbl店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗.Enabled = False
        Me.lbl店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗.Location = New System.Drawing.Point(12, 5)
        Me.lbl店舗.Name = "lbl店舗"
        Me.lbl店舗.Size = New System.Drawing.Size(120, 20)
        Me.lbl店舗.TabIndex = 35
        Me.lbl店舗.Text = "店舗ｺｰﾄﾞ*:"
        Me.lbl店舗.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl店舗.Visible = False
        '
        'txt店舗F
        '
        Me.txt店舗F.Enabled = False
        Me.txt店舗F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗F.Location = New System.Drawing.Point(132, 5)
        Me.txt店舗F.MaxLength = 5
        Me.txt店舗F.Name = "txt店舗F"
        Me.txt店舗F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt店舗F.NnsDecimal = 0
        Me.txt店舗F.NnsDefault = ""
        Me.txt店舗F.NnsErrValue = False
        Me.txt店舗F.NnsExitCheck = True
        Me.txt店舗F.NnsFormat = "#0"
        Me.txt店舗F.NnsMaxByte = 5
        Me.txt店舗F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt店舗F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt店舗F.NnsMsg = "入力は、0-99999 です。"
        Me.txt店舗F.NnsNextFocus = True
        Me.txt店舗F.NnsOnlyChar = ""
        Me.txt店舗F.NnsSelAll = True
        Me.txt店舗F.Nnsﾏｲﾅｽ = False
        Me.txt店舗F.Size = New System.Drawing.Size(92, 20)
        Me.txt店舗F.TabIndex = 1
        Me.txt店舗F.Tag = "10"
        Me.txt店舗F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt店舗F.Visible = False
        '
        'lbl店舗F
        '
        Me.lbl店舗F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl店舗F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗F.Enabled = False
        Me.lbl店舗F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗F.Location = New System.Drawing.Point(244, 6)
        Me.lbl店舗F.Name = "lbl店舗F"
        Me.lbl店舗F.Size = New System.Drawing.Size(172, 20)
        Me.lbl店舗F.TabIndex = 37
        Me.lbl店舗F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗F.Visible = False
        '
        'cbo店舗F
        '
        Me.cbo店舗F.Enabled = False
        Me.cbo店舗F.FormattingEnabled = True
        Me.cbo店舗F.Location = New System.Drawing.Point(224, 6)
        Me.cbo店舗F.Name = "cbo店舗F"
        Me.cbo店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗F.TabIndex = 440
        Me.cbo店舗F.TabStop = False
        Me.cbo店舗F.Visible = False
        '
        'cbo部門F
        '
        Me.cbo部門F.Enabled = False
        Me.cbo部門F.FormattingEnabled = True
        Me.cbo部門F.Location = New System.Drawing.Point(224, 29)
        Me.cbo部門F.Name = "cbo部門F"
        Me.cbo部門F.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門F.TabIndex = 441
        Me.cbo部門F.TabStop = False
        Me.cbo部門F.Visible = False
        '
        'cboメーカーF
        '
        Me.cboメーカーF.Enabled = False
        Me.cboメーカーF.FormattingEnabled = True
        Me.cboメーカーF.Location = New System.Drawing.Point(224, 54)
        Me.cboメーカーF.Name = "cboメーカーF"
        Me.cboメーカーF.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーF.TabIndex = 442
        Me.cboメーカーF.TabStop = False
        Me.cboメーカーF.Visible = False
        '
        'cboクラスF
        '
        Me.cboクラスF.Enabled = False
        Me.cboクラスF.FormattingEnabled = True
        Me.cboクラスF.Location = New System.Drawing.Point(224, 77)
        Me.cboクラスF.Name = "cboクラスF"
        Me.cboクラスF.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスF.TabIndex = 443
        Me.cboクラスF.TabStop = False
        Me.cboクラスF.Visible = False
        '
        'cbo部門T
        '
        Me.cbo部門T.Enabled = False
        Me.cbo部門T.FormattingEnabled = True
        Me.cbo部門T.Location = New System.Drawing.Point(532, 29)
        Me.cbo部門T.Name = "cbo部門T"
        Me.cbo部門T.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門T.TabIndex = 442
        Me.cbo部門T.TabStop = False
        Me.cbo部門T.Visible = False
        '
        'cboメーカーT
        '
        Me.cboメーカーT.Enabled = False
        Me.cboメーカーT.FormattingEnabled = True
        Me.cboメーカーT.Location = New System.Drawing.Point(532, 53)
        Me.cboメーカーT.Name = "cboメーカーT"
        Me.cboメーカーT.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーT.TabIndex = 445
        Me.cboメーカーT.TabStop = False
        Me.cboメーカーT.Visible = False
        '
        'cboクラスT
        '
        Me.cboクラスT.Enabled = False
        Me.cboクラスT.FormattingEnabled = True
        Me.cboクラスT.Location = New System.Drawing.Point(532, 77)
        Me.cboクラスT.Name = "cboクラスT"
        Me.cboクラスT.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスT.TabIndex = 446
        Me.cboクラスT.TabStop = False
        Me.cboクラスT.Visible = False
        '
        'lbl商品名
        '
        Me.lbl商品名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品名.Enabled = False
        Me.lbl商品名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品名.Location = New System.Drawing.Point(12, 148)
        Me.lbl商品名.Name = "lbl商品名"
        Me.lbl商品名.Size = New System.Drawing.Size(120, 20)
        Me.lbl商品名.TabIndex = 447
        Me.lbl商品名.Text = "商品名 :"
        Me.lbl商品名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商品名.Visible = False
        '
        'txt商品名
        '
        Me.txt商品名.Enabled = False
        Me.txt商品名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt商品名.Location = New System.Drawing.Point(132, 148)
        Me.txt商品名.MaxLength = 40
        Me.txt商品名.Name = "txt商品名"
        Me.txt商品名.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt商品名.NnsDecimal = 0
        Me.txt商品名.NnsDefault = ""
        Me.txt商品名.NnsErrValue = False
        Me.txt商品名.NnsExitCheck = True
        Me.txt商品名.NnsFormat = ""
        Me.txt商品名.NnsMaxByte = 40
        Me.txt商品名.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt商品名.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品名.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txt商品名.NnsMsg = ""
        Me.txt商品名.NnsNextFocus = True
        Me.txt商品名.NnsOnlyChar = ""
        Me.txt商品名.NnsSelAll = True
        Me.txt商品名.Nnsﾏｲﾅｽ = False
        Me.txt商品名.Size = New System.Drawing.Size(284, 20)
        Me.txt商品名.TabIndex = 448
        Me.txt商品名.Tag = "80"
        Me.txt商品名.Visible = False
        '
        'gbx検索方法
        '
        Me.gbx検索方法.Controls.Add(Me.rbn部分一致)
        Me.gbx検索方法.Controls.Add(Me.rbn前方一致)
        Me.gbx検索方法.Enabled = False
        Me.gbx検索方法.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx検索方法.Location = New System.Drawing.Point(367, 130)
        Me.gbx検索方法.Name = "gbx検索方法"
        Me.gbx検索方法.Size = New System.Drawing.Size(357, 44)
        Me.gbx検索方法.TabIndex = 466
        Me.gbx検索方法.TabStop = False
        Me.gbx検索方法.Text = "検索方法"
        Me.gbx検索方法.Visible = False
        '
        'rbn部分一致
        '
        Me.rbn部分一致.AutoSize = True
        Me.rbn部分一致.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn部分一致.Location = New System.Drawing.Point(197, 19)
        Me.rbn部分一致.Name = "rbn部分一致"
        Me.rbn部分一致.Size = New System.Drawing.Size(81, 17)
        Me.rbn部分一致.TabIndex = 202
        Me.rbn部分一致.Text = "部分一致"
        Me.rbn部分一致.UseVisualStyleBackColor = True
        '
        'rbn前方一致
        '
        Me.rbn前方一致.AutoSize = True
        Me.rbn前方一致.Checked = True
        Me.rbn前方一致.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn前方一致.Location = New System.Drawing.Point(33, 19)
        Me.rbn前方一致.Name = "rbn前方一致"
        Me.rbn前方一致.Size = New System.Drawing.Size(81, 17)
        Me.rbn前方一致.TabIndex = 201
        Me.rbn前方一致.TabStop = True
        Me.rbn前方一致.Text = "前方一致"
        Me.rbn前方一致.UseVisualStyleBackColor = True
        '
        'pnlHead
        '
        Me.pnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlHead.Controls.Add(Me.txtレポートT)
        Me.pnlHead.Controls.Add(Me.txtレポートF)
        Me.pnlHead.Controls.Add(Me.lblレポートから)
        Me.pnlHead.Controls.Add(Me.lblレポート)
        Me.pnlHead.Controls.Add(Me.lbl仕入)
        Me.pnlHead.Controls.Add(Me.cbo店舗T)
        Me.pnlHead.Controls.Add(Me.txtサイズ名T)
        Me.pnlHead.Controls.Add(Me.lbl店舗T)
        Me.pnlHead.Controls.Add(Me.txtサイズ名F)
        Me.pnlHead.Controls.Add(Me.txt店舗T)
        Me.pnlHead.Controls.Add(Me.lblサイズ名)
        Me.pnlHead.Controls.Add(Me.lbl店舗から)
        Me.pnlHead.Controls.Add(Me.lblサイズ名から)
        Me.pnlHead.Controls.Add(Me.txt商品番号)
        Me.pnlHead.Controls.Add(Me.txtカラー名T)
        Me.pnlHead.Controls.Add(Me.lbl商品番号Memo)
        Me.pnlHead.Controls.Add(Me.txtカラー名F)
        Me.pnlHead.Controls.Add(Me.lbl商品番号)
        Me.pnlHead.Controls.Add(Me.lblカラー名)
        Me.pnlHead.Controls.Add(Me.gbx検索方法)
        Me.pnlHead.Controls.Add(Me.lblカラー名から)
        Me.pnlHead.Controls.Add(Me.txt商品名)
        Me.pnlHead.Controls.Add(Me.lbl品番T)
        Me.pnlHead.Controls.Add(Me.lbl商品名)
        Me.pnlHead.Controls.Add(Me.txt品番T)
        Me.pnlHead.Controls.Add(Me.cboクラスT)
        Me.pnlHead.Controls.Add(Me.lbl品番F)
        Me.pnlHead.Controls.Add(Me.cboメーカーT)
        Me.pnlHead.Controls.Add(Me.txt品番F)
        Me.pnlHead.Controls.Add(Me.cbo部門T)
        Me.pnlHead.Controls.Add(Me.lbl品番)
        Me.pnlHead.Controls.Add(Me.cboクラスF)
        Me.pnlHead.Controls.Add(Me.lbl品番から)
        Me.pnlHead.Controls.Add(Me.cboメーカーF)
        Me.pnlHead.Controls.Add(Me.cboサイズT)
        Me.pnlHead.Controls.Add(Me.cbo部門F)
        Me.pnlHead.Controls.Add(Me.cboサイズF)
        Me.pnlHead.Controls.Add(Me.cbo店舗F)
        Me.pnlHead.Controls.Add(Me.lblサイズT)
        Me.pnlHead.Controls.Add(Me.lbl店舗F)
        Me.pnlHead.Controls.Add(Me.txtサイズT)
        Me.pnlHead.Controls.Add(Me.txt店舗F)
        Me.pnlHead.Controls.Add(Me.lblサイズF)
        Me.pnlHead.Controls.Add(Me.lbl店舗)
        Me.pnlHead.Controls.Add(Me.txtサイズF)
        Me.pnlHead.Controls.Add(Me.lblクラスT)
        Me.pnlHead.Controls.Add(Me.lblサイズ)
        Me.pnlHead.Controls.Add(Me.lblクラスF)
        Me.pnlHead.Controls.Add(Me.lblサイズから)
        Me.pnlHead.Controls.Add(Me.txt棚番号T)
        Me.pnlHead.Controls.Add(Me.cboカラーT)
        Me.pnlHead.Controls.Add(Me.txt棚番号F)
        Me.pnlHead.Controls.Add(Me.cboカラーF)
        Me.pnlHead.Controls.Add(Me.lbl棚番号から)
        Me.pnlHead.Controls.Add(Me.lblカラーT)
        Me.pnlHead.Controls.Add(Me.lbl棚番号)
        Me.pnlHead.Controls.Add(Me.txtカラーT)
        Me.pnlHead.Controls.Add(Me.txt登録日付T)
        Me.pnlHead.Controls.Add(Me.lblカラーF)
        Me.pnlHead.Controls.Add(Me.txt登録日付F)
        Me.pnlHead.Controls.Add(Me.txtカラーF)
        Me.pnlHead.Controls.Add(Me.lbl登録日付から)
        Me.pnlHead.Controls.Add(Me.lblカラー)
        Me.pnlHead.Controls.Add(Me.lbl登録日付)
        Me.pnlHead.Controls.Add(Me.lblカラーから)
        Me.pnlHead.Controls.Add(Me.txtクラスT)
        Me.pnlHead.Controls.Add(Me.cbo仕入T)
        Me.pnlHead.Controls.Add(Me.txtクラスF)
        Me.pnlHead.Controls.Add(Me.cbo仕入F)
        Me.pnlHead.Controls.Add(Me.lblクラスから)
        Me.pnlHead.Controls.Add(Me.lbl仕入T)
        Me.pnlHead.Controls.Add(Me.lblクラス)
        Me.pnlHead.Controls.Add(Me.txt仕入T)
        Me.pnlHead.Controls.Add(Me.lblメーカーT)
        Me.pnlHead.Controls.Add(Me.lbl仕入F)
        Me.pnlHead.Controls.Add(Me.txt仕入F)
        Me.pnlHead.Controls.Add(Me.txtメーカーT)
        Me.pnlHead.Controls.Add(Me.lbl仕入から)
        Me.pnlHead.Controls.Add(Me.lblメーカーF)
        Me.pnlHead.Controls.Add(Me.txtメーカーF)
        Me.pnlHead.Controls.Add(Me.lblメーカーから)
        Me.pnlHead.Controls.Add(Me.lblメーカー)
        Me.pnlHead.Controls.Add(Me.lbl部門T)
        Me.pnlHead.Controls.Add(Me.txt部門T)
        Me.pnlHead.Controls.Add(Me.lbl部門F)
        Me.pnlHead.Controls.Add(Me.txt部門F)
        Me.pnlHead.Controls.Add(Me.lbl部門から)
        Me.pnlHead.Controls.Add(Me.lbl部門)
        Me.pnlHead.Location = New System.Drawing.Point(4, 38)
        Me.pnlHead.Name = "pnlHead"
        Me.pnlHead.Size = New System.Drawing.Size(788, 354)
        Me.pnlHead.TabIndex = 94
        '
        'lbl仕入
        '
        Me.lbl仕入.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入.Enabled = False
        Me.lbl仕入.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入.Location = New System.Drawing.Point(12, 184)
        Me.lbl仕入.Name = "lbl仕入"
        Me.lbl仕入.Size = New System.Drawing.Size(120, 20)
        Me.lbl仕入.TabIndex = 470
        Me.lbl仕入.Text = "仕入ｺｰﾄﾞ*:"
        Me.lbl仕入.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl仕入.Visible = False
        '
        'cbo店舗T
        '
        Me.cbo店舗T.Enabled = False
        Me.cbo店舗T.FormattingEnabled = True
        Me.cbo店舗T.Location = New System.Drawing.Point(532, 8)
        Me.cbo店舗T.Name = "cbo店舗T"
        Me.cbo店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗T.TabIndex = 473
        Me.cbo店舗T.TabStop = False
        Me.cbo店舗T.Visible = False
        '
        'txtサイズ名T
        '
        Me.txtサイズ名T.Enabled = False
        Me.txtサイズ名T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズ名T.Location = New System.Drawing.Point(440, 296)
        Me.txtサイズ名T.MaxLength = 10
        Me.txtサイズ名T.Name = "txtサイズ名T"
        Me.txtサイズ名T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtサイズ名T.NnsDecimal = 0
        Me.txtサイズ名T.NnsDefault = ""
        Me.txtサイズ名T.NnsErrValue = False
        Me.txtサイズ名T.NnsExitCheck = True
        Me.txtサイズ名T.NnsFormat = "#0"
        Me.txtサイズ名T.NnsMaxByte = 10
        Me.txtサイズ名T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtサイズ名T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズ名T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txtサイズ名T.NnsMsg = ""
        Me.txtサイズ名T.NnsNextFocus = True
        Me.txtサイズ名T.NnsOnlyChar = ""
        Me.txtサイズ名T.NnsSelAll = True
        Me.txtサイズ名T.Nnsﾏｲﾅｽ = False
        Me.txtサイズ名T.Size = New System.Drawing.Size(92, 20)
        Me.txtサイズ名T.TabIndex = 507
        Me.txtサイズ名T.Tag = "131"
        Me.txtサイズ名T.Visible = False
        '
        'lbl店舗T
        '
        Me.lbl店舗T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl店舗T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗T.Enabled = False
        Me.lbl店舗T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗T.Location = New System.Drawing.Point(552, 8)
        Me.lbl店舗T.Name = "lbl店舗T"
        Me.lbl店舗T.Size = New System.Drawing.Size(172, 20)
        Me.lbl店舗T.TabIndex = 472
        Me.lbl店舗T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗T.Visible = False
        '
        'txtサイズ名F
        '
        Me.txtサイズ名F.Enabled = False
        Me.txtサイズ名F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズ名F.Location = New System.Drawing.Point(132, 296)
        Me.txtサイズ名F.MaxLength = 10
        Me.txtサイズ名F.Name = "txtサイズ名F"
        Me.txtサイズ名F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtサイズ名F.NnsDecimal = 0
        Me.txtサイズ名F.NnsDefault = ""
        Me.txtサイズ名F.NnsErrValue = False
        Me.txtサイズ名F.NnsExitCheck = True
        Me.txtサイズ名F.NnsFormat = "#0"
        Me.txtサイズ名F.NnsMaxByte = 10
        Me.txtサイズ名F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtサイズ名F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズ名F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txtサイズ名F.NnsMsg = ""
        Me.txtサイズ名F.NnsNextFocus = True
        Me.txtサイズ名F.NnsOnlyChar = ""
        Me.txtサイズ名F.NnsSelAll = True
        Me.txtサイズ名F.Nnsﾏｲﾅｽ = False
        Me.txtサイズ名F.Size = New System.Drawing.Size(92, 20)
        Me.txtサイズ名F.TabIndex = 505
        Me.txtサイズ名F.Tag = "130"
        Me.txtサイズ名F.Visible = False
        '
        'txt店舗T
        '
        Me.txt店舗T.Enabled = False
        Me.txt店舗T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗T.Location = New System.Drawing.Point(440, 8)
        Me.txt店舗T.MaxLength = 4
        Me.txt店舗T.Name = "txt店舗T"
        Me.txt店舗T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt店舗T.NnsDecimal = 0
        Me.txt店舗T.NnsDefault = ""
        Me.txt店舗T.NnsErrValue = False
        Me.txt店舗T.NnsExitCheck = True
        Me.txt店舗T.NnsFormat = "#0"
        Me.txt店舗T.NnsMaxByte = 5
        Me.txt店舗T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt店舗T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt店舗T.NnsMsg = "入力は、0-99999 です。"
        Me.txt店舗T.NnsNextFocus = True
        Me.txt店舗T.NnsOnlyChar = ""
        Me.txt店舗T.NnsSelAll = True
        Me.txt店舗T.Nnsﾏｲﾅｽ = False
        Me.txt店舗T.Size = New System.Drawing.Size(92, 20)
        Me.txt店舗T.TabIndex = 471
        Me.txt店舗T.Tag = "11"
        Me.txt店舗T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt店舗T.Visible = False
        '
        'lblサイズ名
        '
        Me.lblサイズ名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ名.Enabled = False
        Me.lblサイズ名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ名.Location = New System.Drawing.Point(12, 296)
        Me.lblサイズ名.Name = "lblサイズ名"
        Me.lblサイズ名.Size = New System.Drawing.Size(120, 20)
        Me.lblサイズ名.TabIndex = 504
        Me.lblサイズ名.Text = "サイズ名称 :"
        Me.lblサイズ名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblサイズ名.Visible = False
        '
        'lbl店舗から
        '
        Me.lbl店舗から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗から.Enabled = False
        Me.lbl店舗から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗から.Location = New System.Drawing.Point(420, 8)
        Me.lbl店舗から.Name = "lbl店舗から"
        Me.lbl店舗から.Size = New System.Drawing.Size(20, 20)
        Me.lbl店舗から.TabIndex = 470
        Me.lbl店舗から.Text = "～"
        Me.lbl店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl店舗から.Visible = False
        '
        'lblサイズ名から
        '
        Me.lblサイズ名から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ名から.Enabled = False
        Me.lblサイズ名から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ名から.Location = New System.Drawing.Point(420, 296)
        Me.lblサイズ名から.Name = "lblサイズ名から"
        Me.lblサイズ名から.Size = New System.Drawing.Size(20, 20)
        Me.lblサイズ名から.TabIndex = 506
        Me.lblサイズ名から.Text = "～"
        Me.lblサイズ名から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblサイズ名から.Visible = False
        '
        'txt商品番号
        '
        Me.txt商品番号.Enabled = False
        Me.txt商品番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt商品番号.Location = New System.Drawing.Point(464, 104)
        Me.txt商品番号.MaxLength = 40
        Me.txt商品番号.Name = "txt商品番号"
        Me.txt商品番号.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt商品番号.NnsDecimal = 0
        Me.txt商品番号.NnsDefault = ""
        Me.txt商品番号.NnsErrValue = False
        Me.txt商品番号.NnsExitCheck = True
        Me.txt商品番号.NnsFormat = ""
        Me.txt商品番号.NnsMaxByte = 13
        Me.txt商品番号.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt商品番号.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品番号.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt商品番号.NnsMsg = "入力は、0-9999999999999 です。"
        Me.txt商品番号.NnsNextFocus = True
        Me.txt商品番号.NnsOnlyChar = ""
        Me.txt商品番号.NnsSelAll = True
        Me.txt商品番号.Nnsﾏｲﾅｽ = False
        Me.txt商品番号.Size = New System.Drawing.Size(112, 20)
        Me.txt商品番号.TabIndex = 468
        Me.txt商品番号.Tag = "70"
        Me.txt商品番号.Text = "1234567890123"
        Me.txt商品番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商品番号.Visible = False
        '
        'txtカラー名T
        '
        Me.txtカラー名T.Enabled = False
        Me.txtカラー名T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラー名T.Location = New System.Drawing.Point(440, 276)
        Me.txtカラー名T.MaxLength = 10
        Me.txtカラー名T.Name = "txtカラー名T"
        Me.txtカラー名T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtカラー名T.NnsDecimal = 0
        Me.txtカラー名T.NnsDefault = ""
        Me.txtカラー名T.NnsErrValue = False
        Me.txtカラー名T.NnsExitCheck = True
        Me.txtカラー名T.NnsFormat = "#0"
        Me.txtカラー名T.NnsMaxByte = 10
        Me.txtカラー名T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtカラー名T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラー名T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txtカラー名T.NnsMsg = ""
        Me.txtカラー名T.NnsNextFocus = True
        Me.txtカラー名T.NnsOnlyChar = ""
        Me.txtカラー名T.NnsSelAll = True
        Me.txtカラー名T.Nnsﾏｲﾅｽ = False
        Me.txtカラー名T.Size = New System.Drawing.Size(92, 20)
        Me.txtカラー名T.TabIndex = 503
        Me.txtカラー名T.Tag = "121"
        Me.txtカラー名T.Visible = False
        '
        'lbl商品番号Memo
        '
        Me.lbl商品番号Memo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl商品番号Memo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品番号Memo.Enabled = False
        Me.lbl商品番号Memo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品番号Memo.Location = New System.Drawing.Point(576, 104)
        Me.lbl商品番号Memo.Name = "lbl商品番号Memo"
        Me.lbl商品番号Memo.Size = New System.Drawing.Size(199, 20)
        Me.lbl商品番号Memo.TabIndex = 469
        Me.lbl商品番号Memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商品番号Memo.Visible = False
        '
        'txtカラー名F
        '
        Me.txtカラー名F.Enabled = False
        Me.txtカラー名F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラー名F.Location = New System.Drawing.Point(132, 276)
        Me.txtカラー名F.MaxLength = 10
        Me.txtカラー名F.Name = "txtカラー名F"
        Me.txtカラー名F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtカラー名F.NnsDecimal = 0
        Me.txtカラー名F.NnsDefault = ""
        Me.txtカラー名F.NnsErrValue = False
        Me.txtカラー名F.NnsExitCheck = True
        Me.txtカラー名F.NnsFormat = "#0"
        Me.txtカラー名F.NnsMaxByte = 10
        Me.txtカラー名F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtカラー名F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラー名F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txtカラー名F.NnsMsg = ""
        Me.txtカラー名F.NnsNextFocus = True
        Me.txtカラー名F.NnsOnlyChar = ""
        Me.txtカラー名F.NnsSelAll = True
        Me.txtカラー名F.Nnsﾏｲﾅｽ = False
        Me.txtカラー名F.Size = New System.Drawing.Size(92, 20)
        Me.txtカラー名F.TabIndex = 501
        Me.txtカラー名F.Tag = "120"
        Me.txtカラー名F.Visible = False
        '
        'lbl商品番号
        '
        Me.lbl商品番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品番号.Enabled = False
        Me.lbl商品番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品番号.Location = New System.Drawing.Point(340, 104)
        Me.lbl商品番号.Name = "lbl商品番号"
        Me.lbl商品番号.Size = New System.Drawing.Size(120, 20)
        Me.lbl商品番号.TabIndex = 467
        Me.lbl商品番号.Text = "商品番号 :"
        Me.lbl商品番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商品番号.Visible = False
        '
        'lblカラー名
        '
        Me.lblカラー名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー名.Enabled = False
        Me.lblカラー名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー名.Location = New System.Drawing.Point(12, 276)
        Me.lblカラー名.Name = "lblカラー名"
        Me.lblカラー名.Size = New System.Drawing.Size(120, 20)
        Me.lblカラー名.TabIndex = 500
        Me.lblカラー名.Text = "カラー名称 :"
        Me.lblカラー名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblカラー名.Visible = False
        '
        'lblカラー名から
        '
        Me.lblカラー名から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー名から.Enabled = False
        Me.lblカラー名から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー名から.Location = New System.Drawing.Point(420, 276)
        Me.lblカラー名から.Name = "lblカラー名から"
        Me.lblカラー名から.Size = New System.Drawing.Size(20, 20)
        Me.lblカラー名から.TabIndex = 502
        Me.lblカラー名から.Text = "～"
        Me.lblカラー名から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblカラー名から.Visible = False
        '
        'lbl品番T
        '
        Me.lbl品番T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl品番T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番T.Enabled = False
        Me.lbl品番T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番T.Location = New System.Drawing.Point(552, 252)
        Me.lbl品番T.Name = "lbl品番T"
        Me.lbl品番T.Size = New System.Drawing.Size(172, 20)
        Me.lbl品番T.TabIndex = 499
        Me.lbl品番T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl品番T.Visible = False
        '
        'txt品番T
        '
        Me.txt品番T.Enabled = False
        Me.txt品番T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番T.Location = New System.Drawing.Point(440, 252)
        Me.txt品番T.MaxLength = 15
        Me.txt品番T.Name = "txt品番T"
        Me.txt品番T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt品番T.NnsDecimal = 0
        Me.txt品番T.NnsDefault = ""
        Me.txt品番T.NnsErrValue = False
        Me.txt品番T.NnsExitCheck = True
        Me.txt品番T.NnsFormat = "#0"
        Me.txt品番T.NnsMaxByte = 15
        Me.txt品番T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt品番T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txt品番T.NnsMsg = ""
        Me.txt品番T.NnsNextFocus = True
        Me.txt品番T.NnsOnlyChar = ""
        Me.txt品番T.NnsSelAll = True
        Me.txt品番T.Nnsﾏｲﾅｽ = False
        Me.txt品番T.Size = New System.Drawing.Size(112, 20)
        Me.txt品番T.TabIndex = 497
        Me.txt品番T.Tag = "141"
        Me.txt品番T.Visible = False
        '
        'lbl品番F
        '
        Me.lbl品番F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl品番F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番F.Enabled = False
        Me.lbl品番F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番F.Location = New System.Drawing.Point(244, 252)
        Me.lbl品番F.Name = "lbl品番F"
        Me.lbl品番F.Size = New System.Drawing.Size(172, 20)
        Me.lbl品番F.TabIndex = 498
        Me.lbl品番F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl品番F.Visible = False
        '
        'txt品番F
        '
        Me.txt品番F.Enabled = False
        Me.txt品番F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番F.Location = New System.Drawing.Point(132, 252)
        Me.txt品番F.MaxLength = 15
        Me.txt品番F.Name = "txt品番F"
        Me.txt品番F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt品番F.NnsDecimal = 0
        Me.txt品番F.NnsDefault = ""
        Me.txt品番F.NnsErrValue = False
        Me.txt品番F.NnsExitCheck = True
        Me.txt品番F.NnsFormat = "#0"
        Me.txt品番F.NnsMaxByte = 15
        Me.txt品番F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt品番F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.すべて
        Me.txt品番F.NnsMsg = ""
        Me.txt品番F.NnsNextFocus = True
        Me.txt品番F.NnsOnlyChar = ""
        Me.txt品番F.NnsSelAll = True
        Me.txt品番F.Nnsﾏｲﾅｽ = False
        Me.txt品番F.Size = New System.Drawing.Size(112, 20)
        Me.txt品番F.TabIndex = 495
        Me.txt品番F.Tag = "140"
        Me.txt品番F.Text = "123456789012345"
        Me.txt品番F.Visible = False
        '
        'lbl品番
        '
        Me.lbl品番.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番.Enabled = False
        Me.lbl品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番.Location = New System.Drawing.Point(12, 252)
        Me.lbl品番.Name = "lbl品番"
        Me.lbl品番.Size = New System.Drawing.Size(120, 20)
        Me.lbl品番.TabIndex = 494
        Me.lbl品番.Text = "品番 :"
        Me.lbl品番.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl品番.Visible = False
        '
        'lbl品番から
        '
        Me.lbl品番から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番から.Enabled = False
        Me.lbl品番から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番から.Location = New System.Drawing.Point(420, 252)
        Me.lbl品番から.Name = "lbl品番から"
        Me.lbl品番から.Size = New System.Drawing.Size(20, 20)
        Me.lbl品番から.TabIndex = 496
        Me.lbl品番から.Text = "～"
        Me.lbl品番から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl品番から.Visible = False
        '
        'cboサイズT
        '
        Me.cboサイズT.Enabled = False
        Me.cboサイズT.FormattingEnabled = True
        Me.cboサイズT.Location = New System.Drawing.Point(532, 224)
        Me.cboサイズT.Name = "cboサイズT"
        Me.cboサイズT.Size = New System.Drawing.Size(20, 20)
        Me.cboサイズT.TabIndex = 493
        Me.cboサイズT.TabStop = False
        Me.cboサイズT.Visible = False
        '
        'cboサイズF
        '
        Me.cboサイズF.Enabled = False
        Me.cboサイズF.FormattingEnabled = True
        Me.cboサイズF.Location = New System.Drawing.Point(224, 224)
        Me.cboサイズF.Name = "cboサイズF"
        Me.cboサイズF.Size = New System.Drawing.Size(20, 20)
        Me.cboサイズF.TabIndex = 492
        Me.cboサイズF.TabStop = False
        Me.cboサイズF.Visible = False
        '
        'lblサイズT
        '
        Me.lblサイズT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblサイズT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズT.Enabled = False
        Me.lblサイズT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズT.Location = New System.Drawing.Point(552, 224)
        Me.lblサイズT.Name = "lblサイズT"
        Me.lblサイズT.Size = New System.Drawing.Size(172, 20)
        Me.lblサイズT.TabIndex = 491
        Me.lblサイズT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblサイズT.Visible = False
        '
        'txtサイズT
        '
        Me.txtサイズT.Enabled = False
        Me.txtサイズT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズT.Location = New System.Drawing.Point(440, 224)
        Me.txtサイズT.MaxLength = 4
        Me.txtサイズT.Name = "txtサイズT"
        Me.txtサイズT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtサイズT.NnsDecimal = 0
        Me.txtサイズT.NnsDefault = ""
        Me.txtサイズT.NnsErrValue = False
        Me.txtサイズT.NnsExitCheck = True
        Me.txtサイズT.NnsFormat = "#0"
        Me.txtサイズT.NnsMaxByte = 4
        Me.txtサイズT.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtサイズT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtサイズT.NnsMsg = "入力は、0-9999 です。"
        Me.txtサイズT.NnsNextFocus = True
        Me.txtサイズT.NnsOnlyChar = ""
        Me.txtサイズT.NnsSelAll = True
        Me.txtサイズT.Nnsﾏｲﾅｽ = False
        Me.txtサイズT.Size = New System.Drawing.Size(92, 20)
        Me.txtサイズT.TabIndex = 489
        Me.txtサイズT.Tag = "111"
        Me.txtサイズT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtサイズT.Visible = False
        '
        'lblサイズF
        '
        Me.lblサイズF.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblサイズF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズF.Enabled = False
        Me.lblサイズF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズF.Location = New System.Drawing.Point(244, 224)
        Me.lblサイズF.Name = "lblサイズF"
        Me.lblサイズF.Size = New System.Drawing.Size(172, 20)
        Me.lblサイズF.TabIndex = 490
        Me.lblサイズF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblサイズF.Visible = False
        '
        'txtサイズF
        '
        Me.txtサイズF.Enabled = False
        Me.txtサイズF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズF.Location = New System.Drawing.Point(132, 224)
        Me.txtサイズF.MaxLength = 4
        Me.txtサイズF.Name = "txtサイズF"
        Me.txtサイズF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtサイズF.NnsDecimal = 0
        Me.txtサイズF.NnsDefault = ""
        Me.txtサイズF.NnsErrValue = False
        Me.txtサイズF.NnsExitCheck = True
        Me.txtサイズF.NnsFormat = "#0"
        Me.txtサイズF.NnsMaxByte = 4
        Me.txtサイズF.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtサイズF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtサイズF.NnsMsg = "入力は、0-9999 です。"
        Me.txtサイズF.NnsNextFocus = True
        Me.txtサイズF.NnsOnlyChar = ""
        Me.txtサイズF.NnsSelAll = True
        Me.txtサイズF.Nnsﾏｲﾅｽ = False
        Me.txtサイズF.Size = New System.Drawing.Size(92, 20)
        Me.txtサイズF.TabIndex = 487
        Me.txtサイズF.Tag = "110"
        Me.txtサイズF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtサイズF.Visible = False
        '
        'lblサイズ
        '
        Me.lblサイズ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ.Enabled = False
        Me.lblサイズ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ.Location = New System.Drawing.Point(12, 224)
        Me.lblサイズ.Name = "lblサイズ"
        Me.lblサイズ.Size = New System.Drawing.Size(120, 20)
        Me.lblサイズ.TabIndex = 486
        Me.lblサイズ.Text = "サイズｺｰﾄﾞ*:"
        Me.lblサイズ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblサイズ.Visible = False
        '
        'lblサイズから
        '
        Me.lblサイズから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズから.Enabled = False
        Me.lblサイズから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズから.Location = New System.Drawing.Point(420, 224)
        Me.lblサイズから.Name = "lblサイズから"
        Me.lblサイズから.Size = New System.Drawing.Size(20, 20)
        Me.lblサイズから.TabIndex = 488
        Me.lblサイズから.Text = "～"
        Me.lblサイズから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblサイズから.Visible = False
        '
        'cboカラーT
        '
        Me.cboカラーT.Enabled = False
        Me.cboカラーT.FormattingEnabled = True
        Me.cboカラーT.Location = New System.Drawing.Point(532, 204)
        Me.cboカラーT.Name = "cboカラーT"
        Me.cboカラーT.Size = New System.Drawing.Size(20, 20)
        Me.cboカラーT.TabIndex = 485
        Me.cboカラーT.TabStop = False
        Me.cboカラーT.Visible = False
        '
        'cboカラーF
        '
        Me.cboカラーF.Enabled = False
        Me.cboカラーF.FormattingEnabled = True
        Me.cboカラーF.Location = New System.Drawing.Point(224, 204)
        Me.cboカラーF.Name = "cboカラーF"
        Me.cboカラーF.Size = New System.Drawing.Size(20, 20)
        Me.cboカラーF.TabIndex = 484
        Me.cboカラーF.TabStop = False
        Me.cboカラーF.Visible = False
        '
        'lblカラーT
        '
        Me.lblカラーT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblカラーT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーT.Enabled = False
        Me.lblカラーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーT.Location = New System.Drawing.Point(552, 204)
        Me.lblカラーT.Name = "lblカラーT"
        Me.lblカラーT.Size = New System.Drawing.Size(172, 20)
        Me.lblカラーT.TabIndex = 483
        Me.lblカラーT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblカラーT.Visible = False
        '
        'txtカラーT
        '
        Me.txtカラーT.Enabled = False
        Me.txtカラーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラーT.Location = New System.Drawing.Point(440, 204)
        Me.txtカラーT.MaxLength = 4
        Me.txtカラーT.Name = "txtカラーT"
        Me.txtカラーT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtカラーT.NnsDecimal = 0
        Me.txtカラーT.NnsDefault = ""
        Me.txtカラーT.NnsErrValue = False
        Me.txtカラーT.NnsExitCheck = True
        Me.txtカラーT.NnsFormat = "#0"
        Me.txtカラーT.NnsMaxByte = 4
        Me.txtカラーT.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtカラーT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラーT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtカラーT.NnsMsg = "入力は、0-9999 です。"
        Me.txtカラーT.NnsNextFocus = True
        Me.txtカラーT.NnsOnlyChar = ""
        Me.txtカラーT.NnsSelAll = True
        Me.txtカラーT.Nnsﾏｲﾅｽ = False
        Me.txtカラーT.Size = New System.Drawing.Size(92, 20)
        Me.txtカラーT.TabIndex = 481
        Me.txtカラーT.Tag = "101"
        Me.txtカラーT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtカラーT.Visible = False
        '
        'lblカラーF
        '
        Me.lblカラーF.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblカラーF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーF.Enabled = False
        Me.lblカラーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーF.Location = New System.Drawing.Point(244, 204)
        Me.lblカラーF.Name = "lblカラーF"
        Me.lblカラーF.Size = New System.Drawing.Size(172, 20)
        Me.lblカラーF.TabIndex = 482
        Me.lblカラーF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblカラーF.Visible = False
        '
        'txtカラーF
        '
        Me.txtカラーF.Enabled = False
        Me.txtカラーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラーF.Location = New System.Drawing.Point(132, 204)
        Me.txtカラーF.MaxLength = 4
        Me.txtカラーF.Name = "txtカラーF"
        Me.txtカラーF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtカラーF.NnsDecimal = 0
        Me.txtカラーF.NnsDefault = ""
        Me.txtカラーF.NnsErrValue = False
        Me.txtカラーF.NnsExitCheck = True
        Me.txtカラーF.NnsFormat = "#0"
        Me.txtカラーF.NnsMaxByte = 4
        Me.txtカラーF.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtカラーF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラーF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtカラーF.NnsMsg = "入力は、0-9999 です。"
        Me.txtカラーF.NnsNextFocus = True
        Me.txtカラーF.NnsOnlyChar = ""
        Me.txtカラーF.NnsSelAll = True
        Me.txtカラーF.Nnsﾏｲﾅｽ = False
        Me.txtカラーF.Size = New System.Drawing.Size(92, 20)
        Me.txtカラーF.TabIndex = 479
        Me.txtカラーF.Tag = "100"
        Me.txtカラーF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtカラーF.Visible = False
        '
        'lblカラー
        '
        Me.lblカラー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー.Enabled = False
        Me.lblカラー.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー.Location = New System.Drawing.Point(12, 204)
        Me.lblカラー.Name = "lblカラー"
        Me.lblカラー.Size = New System.Drawing.Size(120, 20)
        Me.lblカラー.TabIndex = 478
        Me.lblカラー.Text = "カラーｺｰﾄﾞ*:"
        Me.lblカラー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblカラー.Visible = False
        '
        'lblカラーから
        '
        Me.lblカラーから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーから.Enabled = False
        Me.lblカラーから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーから.Location = New System.Drawing.Point(420, 204)
        Me.lblカラーから.Name = "lblカラーから"
        Me.lblカラーから.Size = New System.Drawing.Size(20, 20)
        Me.lblカラーから.TabIndex = 480
        Me.lblカラーから.Text = "～"
        Me.lblカラーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblカラーから.Visible = False
        '
        'cbo仕入T
        '
        Me.cbo仕入T.Enabled = False
        Me.cbo仕入T.FormattingEnabled = True
        Me.cbo仕入T.Location = New System.Drawing.Point(532, 184)
        Me.cbo仕入T.Name = "cbo仕入T"
        Me.cbo仕入T.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入T.TabIndex = 477
        Me.cbo仕入T.TabStop = False
        Me.cbo仕入T.Visible = False
        '
        'cbo仕入F
        '
        Me.cbo仕入F.Enabled = False
        Me.cbo仕入F.FormattingEnabled = True
        Me.cbo仕入F.Location = New System.Drawing.Point(224, 184)
        Me.cbo仕入F.Name = "cbo仕入F"
        Me.cbo仕入F.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入F.TabIndex = 476
        Me.cbo仕入F.TabStop = False
        Me.cbo仕入F.Visible = False
        '
        'lbl仕入T
        '
        Me.lbl仕入T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl仕入T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入T.Enabled = False
        Me.lbl仕入T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入T.Location = New System.Drawing.Point(552, 184)
        Me.lbl仕入T.Name = "lbl仕入T"
        Me.lbl仕入T.Size = New System.Drawing.Size(172, 20)
        Me.lbl仕入T.TabIndex = 475
        Me.lbl仕入T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl仕入T.Visible = False
        '
        'txt仕入T
        '
        Me.txt仕入T.Enabled = False
        Me.txt仕入T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt仕入T.Location = New System.Drawing.Point(440, 184)
        Me.txt仕入T.MaxLength = 4
        Me.txt仕入T.Name = "txt仕入T"
        Me.txt仕入T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt仕入T.NnsDecimal = 0
        Me.txt仕入T.NnsDefault = ""
        Me.txt仕入T.NnsErrValue = False
        Me.txt仕入T.NnsExitCheck = True
        Me.txt仕入T.NnsFormat = "#0"
        Me.txt仕入T.NnsMaxByte = 6
        Me.txt仕入T.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt仕入T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt仕入T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt仕入T.NnsMsg = "入力は、0-999999 です。"
        Me.txt仕入T.NnsNextFocus = True
        Me.txt仕入T.NnsOnlyChar = ""
        Me.txt仕入T.NnsSelAll = True
        Me.txt仕入T.Nnsﾏｲﾅｽ = False
        Me.txt仕入T.Size = New System.Drawing.Size(92, 20)
        Me.txt仕入T.TabIndex = 473
        Me.txt仕入T.Tag = "91"
        Me.txt仕入T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt仕入T.Visible = False
        '
        'lbl仕入F
        '
        Me.lbl仕入F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl仕入F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入F.Enabled = False
        Me.lbl仕入F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入F.Location = New System.Drawing.Point(244, 184)
        Me.lbl仕入F.Name = "lbl仕入F"
        Me.lbl仕入F.Size = New System.Drawing.Size(172, 20)
        Me.lbl仕入F.TabIndex = 474
        Me.lbl仕入F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl仕入F.Visible = False
        '
        'txt仕入F
        '
        Me.txt仕入F.Enabled = False
        Me.txt仕入F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt仕入F.Location = New System.Drawing.Point(132, 184)
        Me.txt仕入F.MaxLength = 4
        Me.txt仕入F.Name = "txt仕入F"
        Me.txt仕入F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txt仕入F.NnsDecimal = 0
        Me.txt仕入F.NnsDefault = ""
        Me.txt仕入F.NnsErrValue = False
        Me.txt仕入F.NnsExitCheck = True
        Me.txt仕入F.NnsFormat = "#0"
        Me.txt仕入F.NnsMaxByte = 6
        Me.txt仕入F.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt仕入F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt仕入F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txt仕入F.NnsMsg = "入力は、0-999999 です。"
        Me.txt仕入F.NnsNextFocus = True
        Me.txt仕入F.NnsOnlyChar = ""
        Me.txt仕入F.NnsSelAll = True
        Me.txt仕入F.Nnsﾏｲﾅｽ = False
        Me.txt仕入F.Size = New System.Drawing.Size(92, 20)
        Me.txt仕入F.TabIndex = 471
        Me.txt仕入F.Tag = "90"
        Me.txt仕入F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt仕入F.Visible = False
        '
        'lbl仕入から
        '
        Me.lbl仕入から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入から.Enabled = False
        Me.lbl仕入から.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入から.Location = New System.Drawing.Point(420, 184)
        Me.lbl仕入から.Name = "lbl仕入から"
        Me.lbl仕入から.Size = New System.Drawing.Size(20, 20)
        Me.lbl仕入から.TabIndex = 472
        Me.lbl仕入から.Text = "～"
        Me.lbl仕入から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl仕入から.Visible = False
        '
        'lblMemo1
        '
        Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(4, 577)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(788, 24)
        Me.lblMemo1.TabIndex = 96
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtレポートT
        '
        Me.txtレポートT.Enabled = False
        Me.txtレポートT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートT.Location = New System.Drawing.Point(244, 316)
        Me.txtレポートT.MaxLength = 8
        Me.txtレポートT.Name = "txtレポートT"
        Me.txtレポートT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtレポートT.NnsDecimal = 0
        Me.txtレポートT.NnsDefault = ""
        Me.txtレポートT.NnsErrValue = False
        Me.txtレポートT.NnsExitCheck = True
        Me.txtレポートT.NnsFormat = "#0"
        Me.txtレポートT.NnsMaxByte = 8
        Me.txtレポートT.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtレポートT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtレポートT.NnsMsg = ""
        Me.txtレポートT.NnsNextFocus = True
        Me.txtレポートT.NnsOnlyChar = ""
        Me.txtレポートT.NnsSelAll = True
        Me.txtレポートT.Nnsﾏｲﾅｽ = False
        Me.txtレポートT.Size = New System.Drawing.Size(92, 20)
        Me.txtレポートT.TabIndex = 511
        Me.txtレポートT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートT.Visible = False
        '
        'txtレポートF
        '
        Me.txtレポートF.Enabled = False
        Me.txtレポートF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートF.Location = New System.Drawing.Point(132, 316)
        Me.txtレポートF.MaxLength = 8
        Me.txtレポートF.Name = "txtレポートF"
        Me.txtレポートF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.すべて可
        Me.txtレポートF.NnsDecimal = 0
        Me.txtレポートF.NnsDefault = ""
        Me.txtレポートF.NnsErrValue = False
        Me.txtレポートF.NnsExitCheck = True
        Me.txtレポートF.NnsFormat = "#0"
        Me.txtレポートF.NnsMaxByte = 8
        Me.txtレポートF.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtレポートF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値
        Me.txtレポートF.NnsMsg = "入力は、0-99999999 です。"
        Me.txtレポートF.NnsNextFocus = True
        Me.txtレポートF.NnsOnlyChar = ""
        Me.txtレポートF.NnsSelAll = True
        Me.txtレポートF.Nnsﾏｲﾅｽ = False
        Me.txtレポートF.Size = New System.Drawing.Size(92, 20)
        Me.txtレポートF.TabIndex = 508
        Me.txtレポートF.Tag = "60"
        Me.txtレポートF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートF.Visible = False
        '
        'lblレポートから
        '
        Me.lblレポートから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポートから.Enabled = False
        Me.lblレポートから.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポートから.Location = New System.Drawing.Point(224, 316)
        Me.lblレポートから.Name = "lblレポートから"
        Me.lblレポートから.Size = New System.Drawing.Size(20, 20)
        Me.lblレポートから.TabIndex = 510
        Me.lblレポートから.Text = "～"
        Me.lblレポートから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblレポートから.Visible = False
        '
        'lblレポート
        '
        Me.lblレポート.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポート.Enabled = False
        Me.lblレポート.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポート.Location = New System.Drawing.Point(12, 316)
        Me.lblレポート.Name = "lblレポート"
        Me.lblレポート.Size = New System.Drawing.Size(120, 20)
        Me.lblレポート.TabIndex = 509
        Me.lblレポート.Text = "レポート :"
        Me.lblレポート.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblレポート.Visible = False
        '
        'mFrmSYOHN_Get
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.dgvDisplay)
        Me.Controls.Add(Me.pnlHead)
        Me.Controls.Add(Me.lblTITLE)
        Me.KeyPreview = True
        Me.Name = "mFrmSYOHN_Get"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品選択処理"
        CType(Me.dgvDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx検索方法.ResumeLayout(False)
        Me.gbx検索方法.PerformLayout()
        Me.pnlHead.ResumeLayout(False)
        Me.pnlHead.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
