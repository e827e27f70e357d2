Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    '/*******************************************************************
    '*                           InitializeComponentPart5
    '*
    '*  機能：       コントロールの初期設定を行う
    '*
    '*  返り値：      なし
    '*
    '*  機能説明：    コントロールの初期設定を行う
    '*
    '*  備考：        此処でコントロールの位置、サイズ、TabIndex等の
    '*                初期設定を行う
    '********************************************************************/
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'lbl売上店舗から
        '
        Me.lbl売上店舗から.TabIndex = 276
        Me.lbl売上店舗から.Text = "～"
        Me.lbl売上店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上店舗から.Visible = False
        '
        'cbo売上店舗T
        '
        Me.cbo売上店舗T.FormattingEnabled = True
        Me.cbo売上店舗T.Location = New System.Drawing.Point(476, 55)
        Me.cbo売上店舗T.Name = "cbo売上店舗T"
        Me.cbo売上店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上店舗T.TabIndex = 272
        Me.cbo売上店舗T.TabStop = False
        Me.cbo売上店舗T.Tag = "4"
        Me.cbo売上店舗T.Visible = False
        '
        'cbo売上店舗F
        '
        Me.cbo売上店舗F.FormattingEnabled = True
        Me.cbo売上店舗F.Location = New System.Drawing.Point(308, 55)
        Me.cbo売上店舗F.Name = "cbo売上店舗F"
        Me.cbo売上店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上店舗F.TabIndex = 271
        Me.cbo売上店舗F.TabStop = False
        Me.cbo売上店舗F.Tag = "3"
        Me.cbo売上店舗F.Visible = False
        '
        'lbl売上店舗
        '
        Me.lbl売上店舗.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上店舗.ForeColor = System.Drawing.Color.Black
        Me.lbl売上店舗.Location = New System.Drawing.Point(31, 55)
        Me.lbl売上店舗.Name = "lbl売上店舗"
        Me.lbl売上店舗.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上店舗.TabIndex = 273
        Me.lbl売上店舗.Text = "売上店舗："
        Me.lbl売上店舗.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上店舗.Visible = False
        '
        'lbl売上店舗F
        '
        Me.lbl売上店舗F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上店舗F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上店舗F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上店舗F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上店舗F.Location = New System.Drawing.Point(183, 76)
        Me.lbl売上店舗F.Name = "lbl売上店舗F"
        Me.lbl売上店舗F.Size = New System.Drawing.Size(145, 16)
        Me.lbl売上店舗F.TabIndex = 277
        Me.lbl売上店舗F.Text = "加入店舗名"
        Me.lbl売上店舗F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上店舗F.Visible = False
        '
        'lbl売上店舗T
        '
        Me.lbl売上店舗T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上店舗T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上店舗T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上店舗T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上店舗T.Location = New System.Drawing.Point(351, 76)
        Me.lbl売上店舗T.Name = "lbl売上店舗T"
        Me.lbl売上店舗T.Size = New System.Drawing.Size(145, 16)
        Me.lbl売上店舗T.TabIndex = 278
        Me.lbl売上店舗T.Text = "加入店舗名"
        Me.lbl売上店舗T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上店舗T.Visible = False
        '
        'lbl売上日付から
        '
        Me.lbl売上日付から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上日付から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上日付から.Location = New System.Drawing.Point(328, 27)
        Me.lbl売上日付から.Name = "lbl売上日付から"
        Me.lbl売上日付から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上日付から.TabIndex = 270
        Me.lbl売上日付から.Text = "～"
        Me.lbl売上日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上日付から.Visible = False
        '
        'cbo売上日付T
        '
        Me.cbo売上日付T.FormattingEnabled = True
        Me.cbo売上日付T.Location = New System.Drawing.Point(476, 27)
        Me.cbo売上日付T.Name = "cbo売上日付T"
        Me.cbo売上日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上日付T.TabIndex = 265
        Me.cbo売上日付T.TabStop = False
        Me.cbo売上日付T.Tag = "46"
        Me.cbo売上日付T.Visible = False
        '
        'cbo売上日付F
        '
        Me.cbo売上日付F.FormattingEnabled = True
        Me.cbo売上日付F.Location = New System.Drawing.Point(308, 27)
        Me.cbo売上日付F.Name = "cbo売上日付F"
        Me.cbo売上日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上日付F.TabIndex = 266
        Me.cbo売上日付F.TabStop = False
        Me.cbo売上日付F.Tag = "45"
        Me.cbo売上日付F.Visible = False
        '
        'txt売上日付T
        '
        Me.txt売上日付T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上日付T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上日付T.Location = New System.Drawing.Point(351, 27)
        Me.txt売上日付T.MaxLength = 8
        Me.txt売上日付T.Name = "txt売上日付T"
        Me.txt売上日付T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.txt売上日付T.NnsDecimal = 0
        Me.txt売上日付T.NnsDefault = ""
        Me.txt売上日付T.NnsErrValue = False
        Me.txt売上日付T.NnsExitCheck = True
        Me.txt売上日付T.NnsFormat = ""
        Me.txt売上日付T.NnsMaxByte = 8
        Me.txt売上日付T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt売上日付T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上日付T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付モード
        Me.txt売上日付T.NnsMsg = ""
        Me.txt売上日付T.NnsNextFocus = True
        Me.txt売上日付T.NnsOnlyChar = ""
        Me.txt売上日付T.NnsSelAll = True
        Me.txt売上日付T.Nnsﾏｲﾅｽ = False
        Me.txt売上日付T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上日付T.TabIndex = 269
        Me.txt売上日付T.Tag = "46"
        Me.txt売上日付T.Text = "9999/99/99"
        Me.txt売上日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上日付T.Visible = False
        '
        'txt売上日付F
        '
        Me.txt売上日付F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上日付F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上日付F.Location = New System.Drawing.Point(183, 27)
        Me.txt売上日付F.MaxLength = 8
        Me.txt売上日付F.Name = "txt売上日付F"
        Me.txt売上日付F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.txt売上日付F.NnsDecimal = 0
        Me.txt売上日付F.NnsDefault = ""
        Me.txt売上日付F.NnsErrValue = False
        Me.txt売上日付F.NnsExitCheck = True
        Me.txt売上日付F.NnsFormat = ""
        Me.txt売上日付F.NnsMaxByte = 8
        Me.txt売上日付F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt売上日付F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上日付F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付モード
        Me.txt売上日付F.NnsMsg = ""
        Me.txt売上日付F.NnsNextFocus = True
        Me.txt売上日付F.NnsOnlyChar = ""
        Me.txt売上日付F.NnsSelAll = True
        Me.txt売上日付F.Nnsﾏｲﾅｽ = False
        Me.txt売上日付F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上日付F.TabIndex = 268
        Me.txt売上日付F.Tag = "45"
        Me.txt売上日付F.Text = "9999/99/99"
        Me.txt売上日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上日付F.Visible = False
        '
        'lbl売上日付
        '
        Me.lbl売上日付.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上日付.ForeColor = System.Drawing.Color.Black
        Me.lbl売上日付.Location = New System.Drawing.Point(31, 27)
        Me.lbl売上日付.Name = "lbl売上日付"
        Me.lbl売上日付.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上日付.TabIndex = 267
        Me.lbl売上日付.Text = "売上日付 ："
        Me.lbl売上日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上日付.Visible = False
        '
        'lbl売上単価から
        '
        Me.lbl売上単価から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上単価から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上単価から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上単価から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上単価から.Location = New System.Drawing.Point(322, 248)
        Me.lbl売上単価から.Name = "lbl売上単価から"
        Me.lbl売上単価から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上単価から.TabIndex = 338
        Me.lbl売上単価から.Text = "～"
        Me.lbl売上単価から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上単価から.Visible = False
        '
        'txt売上単価T
        '
        Me.txt売上単価T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上単価T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上単価T.Location = New System.Drawing.Point(362, 248)
        Me.txt売上単価T.MaxLength = 7
        Me.txt売上単価T.Name = "txt売上単価T"
        Me.txt売上単価T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.txt売上単価T.NnsDecimal = 0
        Me.txt売上単価T.NnsDefault = ""
        Me.txt売上単価T.NnsErrValue = False
        Me.txt売上単価T.NnsExitCheck = True
        Me.txt売上単価T.NnsFormat = "#,##0"
        Me.txt売上単価T.NnsMaxByte = 7
        Me.txt売上単価T.NnsMaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txt売上単価T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上単価T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.txt売上単価T.NnsMsg = ""
        Me.txt売上単価T.NnsNextFocus = True
        Me.txt売上単価T.NnsOnlyChar = ""
        Me.txt売上単価T.NnsSelAll = True
        Me.txt売上単価T.Nnsﾏｲﾅｽ = False
        Me.txt売上単価T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上単価T.TabIndex = 337
        Me.txt売上単価T.Tag = "54"
        Me.txt売上単価T.Text = "99999"
        Me.txt売上単価T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上単価T.Visible = False
        '
        'txt売上単価F
        '
        Me.txt売上単価F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上単価F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上単価F.Location = New System.Drawing.Point(194, 248)
        Me.txt売上単価F.MaxLength = 7
        Me.txt売上単価F.Name = "txt売上単価F"
        Me.txt売上単価F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.txt売上単価F.NnsDecimal = 0
        Me.txt売上単価F.NnsDefault = ""
        Me.txt売上単価F.NnsErrValue = False
        Me.txt売上単価F.NnsExitCheck = True
        Me.txt売上単価F.NnsFormat = "#,##0"
        Me.txt売上単価F.NnsMaxByte = 7
        Me.txt売上単価F.NnsMaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txt売上単価F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上単価F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.txt売上単価F.NnsMsg = "範囲エラー"
        Me.txt売上単価F.NnsNextFocus = True
        Me.txt売上単価F.NnsOnlyChar = ""
        Me.txt売上単価F.NnsSelAll = True
        Me.txt売上単価F.Nnsﾏｲﾅｽ = False
        Me.txt売上単価F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上単価F.TabIndex = 336
        Me.txt売上単価F.Tag = "53"
        Me.txt売上単価F.Text = "99999"
        Me.txt売上単価F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上単価F.Visible = False
        '
        'lbl売上単価
        '
        Me.lbl売上単価.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上単価.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上単価.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上単価.ForeColor = System.Drawing.Color.Black
        Me.lbl売上単価.Location = New System.Drawing.Point(42, 248)
        Me.lbl売上単価.Name = "lbl売上単価"
        Me.lbl売上単価.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上単価.TabIndex = 335
        Me.lbl売上単価.Text = "売上金額 ："
        Me.lbl売上単価.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上単価.Visible = False
        '
        'GrpBoxTax
        '
        Me.GrpBoxTax.BackColor = System.Drawing.Color.Transparent
        Me.GrpBoxTax.Controls.Add(Me.rbnTaxI)
        Me.GrpBoxTax.Controls.Add(Me.rbnTaxO)
        Me.GrpBoxTax.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpBoxTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpBoxTax.Location = New System.Drawing.Point(328, 259)
        Me.GrpBoxTax.Name = "GrpBoxTax"
        Me.GrpBoxTax.Size = New System.Drawing.Size(164, 34)
        Me.GrpBoxTax.TabIndex = 339
        Me.GrpBoxTax.TabStop = False
        Me.GrpBoxTax.Visible = False
        '
        'rbnTaxI
        '
        Me.rbnTaxI.AutoSize = True
        Me.rbnTaxI.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbnTaxI.ForeColor = System.Drawing.Color.Black
        Me.rbnTaxI.Location = New System.Drawing.Point(81, 11)
        Me.rbnTaxI.Name = "rbnTaxI"
        Me.rbnTaxI.Size = New System.Drawing.Size(68, 19)
        Me.rbnTaxI.TabIndex = 1
        Me.rbnTaxI.TabStop = True
        Me.rbnTaxI.Text = "税込み"
        Me.rbnTaxI.UseVisualStyleBackColor = True
        '
        'rbnTaxO
        '
        Me.rbnTaxO.AutoSize = True
        Me.rbnTaxO.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbnTaxO.ForeColor = System.Drawing.Color.Black
        Me.rbnTaxO.Location = New System.Drawing.Point(6, 11)
        Me.rbnTaxO.Name = "rbnTaxO"
        Me.rbnTaxO.Size = New System.Drawing.Size(66, 19)
        Me.rbnTaxO.TabIndex = 0
        Me.rbnTaxO.TabStop = True
        Me.rbnTaxO.Text = "税抜き"
        Me.rbnTaxO.UseVisualStyleBackColor = True
        '
        'ItemKikaku
        '
        Me.ItemKikaku.BackColor = System.Drawing.Color.Transparent
        Me.ItemKikaku.ItemText = "企画No ： "
        Me.ItemKikaku.Location = New System.Drawing.Point(490, 341)
        Me.ItemKikaku.Name = "ItemKikaku"
        Me.ItemKikaku.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemKikaku.NnsDecimal = 0
        Me.ItemKikaku.NnsDefault = ""
        Me.ItemKikaku.NnsErrValue = False
        Me.ItemKikaku.NnsExitCheck = True
        Me.ItemKikaku.NnsFormat = ""
        Me.ItemKikaku.NnsMaxByte = 5
        Me.ItemKikaku.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemKikaku.NnsMinus = False
        Me.ItemKikaku.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemKikaku.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemKikaku.NnsMsg = "範囲エラー"
        Me.ItemKikaku.NnsNextFocus = True
        Me.ItemKikaku.NnsOnlyChar = ""
        Me.ItemKikaku.NnsSelAll = True
        Me.ItemKikaku.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemKikaku.Size = New System.Drawing.Size(466, 39)
        Me.ItemKikaku.TabIndex = 312
        '
        'ItemFreeKbn7
        '
        Me.ItemFreeKbn7.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn7.ItemText = "自由区分-7 ： "
        Me.ItemFreeKbn7.Location = New System.Drawing.Point(491, 303)
        Me.ItemFreeKbn7.Name = "ItemFreeKbn7"
        Me.ItemFreeKbn7.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn7.NnsDecimal = 0
        Me.ItemFreeKbn7.NnsDefault = ""
        Me.ItemFreeKbn7.NnsErrValue = False
        Me.ItemFreeKbn7.NnsExitCheck = True
        Me.ItemFreeKbn7.NnsFormat = ""
        Me.ItemFreeKbn7.NnsMaxByte = 5
        Me.ItemFreeKbn7.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn7.NnsMinus = False
        Me.ItemFreeKbn7.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn7.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn7.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn7.NnsNextFocus = True
        Me.ItemFreeKbn7.NnsOnlyChar = ""
        Me.ItemFreeKbn7.NnsSelAll = True
        Me.ItemFreeKbn7.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn7.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn7.TabIndex = 312
        '
        'ItemFreeKbn6
        '
        Me.ItemFreeKbn6.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn6.ItemText = "自由区分-6 ： "
        Me.ItemFreeKbn6.Location = New System.Drawing.Point(491, 281)
        Me.ItemFreeKbn6.Name = "ItemFreeKbn6"
        Me.ItemFreeKbn6.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn6.NnsDecimal = 0
        Me.ItemFreeKbn6.NnsDefault = ""
        Me.ItemFreeKbn6.NnsErrValue = False
        Me.ItemFreeKbn6.NnsExitCheck = True
        Me.ItemFreeKbn6.NnsFormat = ""
        Me.ItemFreeKbn6.NnsMaxByte = 5
        Me.ItemFreeKbn6.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn6.NnsMinus = False
        Me.ItemFreeKbn6.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn6.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn6.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn6.NnsNextFocus = True
        Me.ItemFreeKbn6.NnsOnlyChar = ""
        Me.ItemFreeKbn6.NnsSelAll = True
        Me.ItemFreeKbn6.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn6.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn6.TabIndex = 312
        '
        'ItemFreeKbn5
        '
        Me.ItemFreeKbn5.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn5.ItemText = "自由区分-5 ： "
        Me.ItemFreeKbn5.Location = New System.Drawing.Point(491, 258)
        Me.ItemFreeKbn5.Name = "ItemFreeKbn5"
        Me.ItemFreeKbn5.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn5.NnsDecimal = 0
        Me.ItemFreeKbn5.NnsDefault = ""
        Me.ItemFreeKbn5.NnsErrValue = False
        Me.ItemFreeKbn5.NnsExitCheck = True
        Me.ItemFreeKbn5.NnsFormat = ""
        Me.ItemFreeKbn5.NnsMaxByte = 5
        Me.ItemFreeKbn5.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn5.NnsMinus = False
        Me.ItemFreeKbn5.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn5.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn5.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn5.NnsNextFocus = True
        Me.ItemFreeKbn5.NnsOnlyChar = ""
        Me.ItemFreeKbn5.NnsSelAll = True
        Me.ItemFreeKbn5.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn5.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn5.TabIndex = 312
        '
        'ItemFreeKbn4
        '
        Me.ItemFreeKbn4.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn4.ItemText = "自由区分-4 ： "
        Me.ItemFreeKbn4.Location = New System.Drawing.Point(491, 236)
        Me.ItemFreeKbn4.Name = "ItemFreeKbn4"
        Me.ItemFreeKbn4.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn4.NnsDecimal = 0
        Me.ItemFreeKbn4.NnsDefault = ""
        Me.ItemFreeKbn4.NnsErrValue = False
        Me.ItemFreeKbn4.NnsExitCheck = True
        Me.ItemFreeKbn4.NnsFormat = ""
        Me.ItemFreeKbn4.NnsMaxByte = 5
        Me.ItemFreeKbn4.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn4.NnsMinus = False
        Me.ItemFreeKbn4.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn4.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn4.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn4.NnsNextFocus = True
        Me.ItemFreeKbn4.NnsOnlyChar = ""
        Me.ItemFreeKbn4.NnsSelAll = True
        Me.ItemFreeKbn4.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn4.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn4.TabIndex = 312
        '
        'ItemFreeKbn3
        '
        Me.ItemFreeKbn3.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn3.ItemText = "自由区分-3 ： "
        Me.ItemFreeKbn3.Location = New System.Drawing.Point(491, 213)
        Me.ItemFreeKbn3.Name = "ItemFreeKbn3"
        Me.ItemFreeKbn3.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn3.NnsDecimal = 0
        Me.ItemFreeKbn3.NnsDefault = ""
        Me.ItemFreeKbn3.NnsErrValue = False
        Me.ItemFreeKbn3.NnsExitCheck = True
        Me.ItemFreeKbn3.NnsFormat = ""
        Me.ItemFreeKbn3.NnsMaxByte = 5
        Me.ItemFreeKbn3.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn3.NnsMinus = False
        Me.ItemFreeKbn3.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn3.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn3.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn3.NnsNextFocus = True
        Me.ItemFreeKbn3.NnsOnlyChar = ""
        Me.ItemFreeKbn3.NnsSelAll = True
        Me.ItemFreeKbn3.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn3.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn3.TabIndex = 312
        '
        'ItemFreeKbn2
        '
        Me.ItemFreeKbn2.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn2.ItemText = "自由区分-2 ： "
        Me.ItemFreeKbn2.Location = New System.Drawing.Point(491, 186)
        Me.ItemFreeKbn2.Name = "ItemFreeKbn2"
        Me.ItemFreeKbn2.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn2.NnsDecimal = 0
        Me.ItemFreeKbn2.NnsDefault = ""
        Me.ItemFreeKbn2.NnsErrValue = False
        Me.ItemFreeKbn2.NnsExitCheck = True
        Me.ItemFreeKbn2.NnsFormat = ""
        Me.ItemFreeKbn2.NnsMaxByte = 5
        Me.ItemFreeKbn2.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn2.NnsMinus = False
        Me.ItemFreeKbn2.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn2.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn2.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn2.NnsNextFocus = True
        Me.ItemFreeKbn2.NnsOnlyChar = ""
        Me.ItemFreeKbn2.NnsSelAll = True
        Me.ItemFreeKbn2.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn2.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn2.TabIndex = 312
        '
        'ItemFreeKbn1
        '
        Me.ItemFreeKbn1.BackColor = System.Drawing.Color.Transparent
        Me.ItemFreeKbn1.ItemText = "自由区分-1 ： "
        Me.ItemFreeKbn1.Location = New System.Drawing.Point(491, 156)
        Me.ItemFreeKbn1.Name = "ItemFreeKbn1"
        Me.ItemFreeKbn1.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemFreeKbn1.NnsDecimal = 0
        Me.ItemFreeKbn1.NnsDefault = ""
        Me.ItemFreeKbn1.NnsErrValue = False
        Me.ItemFreeKbn1.NnsExitCheck = True
        Me.ItemFreeKbn1.NnsFormat = ""
        Me.ItemFreeKbn1.NnsMaxByte = 5
        Me.ItemFreeKbn1.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemFreeKbn1.NnsMinus = False
        Me.ItemFreeKbn1.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemFreeKbn1.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemFreeKbn1.NnsMsg = "範囲エラー"
        Me.ItemFreeKbn1.NnsNextFocus = True
        Me.ItemFreeKbn1.NnsOnlyChar = ""
        Me.ItemFreeKbn1.NnsSelAll = True
        Me.ItemFreeKbn1.SelectedType = ItemControl.SelectType.Multi
        Me.ItemFreeKbn1.Size = New System.Drawing.Size(466, 39)
        Me.ItemFreeKbn1.TabIndex = 312
        '
        'ItemHoyu16
        '
        Me.ItemHoyu16.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu16.ItemText = "保有情報 ： "
        Me.ItemHoyu16.Location = New System.Drawing.Point(507, 321)
        Me.ItemHoyu16.Name = "ItemHoyu16"
        Me.ItemHoyu16.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu16.NnsDecimal = 0
        Me.ItemHoyu16.NnsDefault = ""
        Me.ItemHoyu16.NnsErrValue = False
        Me.ItemHoyu16.NnsExitCheck = True
        Me.ItemHoyu16.NnsFormat = ""
        Me.ItemHoyu16.NnsMaxByte = 5
        Me.ItemHoyu16.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu16.NnsMinus = False
        Me.ItemHoyu16.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu16.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu16.NnsMsg = "範囲エラー"
        Me.ItemHoyu16.NnsNextFocus = True
        Me.ItemHoyu16.NnsOnlyChar = ""
        Me.ItemHoyu16.NnsSelAll = True
        Me.ItemHoyu16.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu16.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu16.TabIndex = 314
        '
        'ItemHoyu15
        '
        Me.ItemHoyu15.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu15.ItemText = "保有情報 ： "
        Me.ItemHoyu15.Location = New System.Drawing.Point(507, 295)
        Me.ItemHoyu15.Name = "ItemHoyu15"
        Me.ItemHoyu15.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu15.NnsDecimal = 0
        Me.ItemHoyu15.NnsDefault = ""
        Me.ItemHoyu15.NnsErrValue = False
        Me.ItemHoyu15.NnsExitCheck = True
        Me.ItemHoyu15.NnsFormat = ""
        Me.ItemHoyu15.NnsMaxByte = 5
        Me.ItemHoyu15.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu15.NnsMinus = False
        Me.ItemHoyu15.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu15.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu15.NnsMsg = "範囲エラー"
        Me.ItemHoyu15.NnsNextFocus = True
        Me.ItemHoyu15.NnsOnlyChar = ""
        Me.ItemHoyu15.NnsSelAll = True
        Me.ItemHoyu15.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu15.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu15.TabIndex = 314
        '
        'ItemHoyu8
        '
        Me.ItemHoyu8.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu8.ItemText = "保有情報 ： "
        Me.ItemHoyu8.Location = New System.Drawing.Point(507, 153)
        Me.ItemHoyu8.Name = "ItemHoyu8"
        Me.ItemHoyu8.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu8.NnsDecimal = 0
        Me.ItemHoyu8.NnsDefault = ""
        Me.ItemHoyu8.NnsErrValue = False
        Me.ItemHoyu8.NnsExitCheck = True
        Me.ItemHoyu8.NnsFormat = ""
        Me.ItemHoyu8.NnsMaxByte = 5
        Me.ItemHoyu8.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu8.NnsMinus = False
        Me.ItemHoyu8.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu8.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu8.NnsMsg = "範囲エラー"
        Me.ItemHoyu8.NnsNextFocus = True
        Me.ItemHoyu8.NnsOnlyChar = ""
        Me.ItemHoyu8.NnsSelAll = True
        Me.ItemHoyu8.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu8.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu8.TabIndex = 314
        '
        'ItemHoyu12
        '
        Me.ItemHoyu12.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu12.ItemText = "保有情報 ： "
        Me.ItemHoyu12.Location = New System.Drawing.Point(507, 238)
        Me.ItemHoyu12.Name = "ItemHoyu12"
        Me.ItemHoyu12.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu12.NnsDecimal = 0
        Me.ItemHoyu12.NnsDefault = ""
        Me.ItemHoyu12.NnsErrValue = False
        Me.ItemHoyu12.NnsExitCheck = True
        Me.ItemHoyu12.NnsFormat = ""
        Me.ItemHoyu12.NnsMaxByte = 5
        Me.ItemHoyu12.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu12.NnsMinus = False
        Me.ItemHoyu12.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu12.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu12.NnsMsg = "範囲エラー"
        Me.ItemHoyu12.NnsNextFocus = True
        Me.ItemHoyu12.NnsOnlyChar = ""
        Me.ItemHoyu12.NnsSelAll = True
        Me.ItemHoyu12.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu12.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu12.TabIndex = 314
        '
        'ItemHoyu7
        '
        Me.ItemHoyu7.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu7.ItemText = "保有情報 ： "
        Me.ItemHoyu7.Location = New System.Drawing.Point(507, 127)
        Me.ItemHoyu7.Name = "ItemHoyu7"
        Me.ItemHoyu7.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu7.NnsDecimal = 0
        Me.ItemHoyu7.NnsDefault = ""
        Me.ItemHoyu7.NnsErrValue = False
        Me.ItemHoyu7.NnsExitCheck = True
        Me.ItemHoyu7.NnsFormat = ""
        Me.ItemHoyu7.NnsMaxByte = 5
        Me.ItemHoyu7.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu7.NnsMinus = False
        Me.ItemHoyu7.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu7.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu7.NnsMsg = "範囲エラー"
        Me.ItemHoyu7.NnsNextFocus = True
        Me.ItemHoyu7.NnsOnlyChar = ""
        Me.ItemHoyu7.NnsSelAll = True
        Me.ItemHoyu7.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu7.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu7.TabIndex = 314
        '
        'ItemHoyu14
        '
        Me.ItemHoyu14.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu14.ItemText = "保有情報 ： "
        Me.ItemHoyu14.Location = New System.Drawing.Point(507, 278)
        Me.ItemHoyu14.Name = "ItemHoyu14"
        Me.ItemHoyu14.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu14.NnsDecimal = 0
        Me.ItemHoyu14.NnsDefault = ""
        Me.ItemHoyu14.NnsErrValue = False
        Me.ItemHoyu14.NnsExitCheck = True
        Me.ItemHoyu14.NnsFormat = ""
        Me.ItemHoyu14.NnsMaxByte = 5
        Me.ItemHoyu14.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu14.NnsMinus = False
        Me.ItemHoyu14.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu14.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu14.NnsMsg = "範囲エラー"
        Me.ItemHoyu14.NnsNextFocus = True
        Me.ItemHoyu14.NnsOnlyChar = ""
        Me.ItemHoyu14.NnsSelAll = True
        Me.ItemHoyu14.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu14.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu14.TabIndex = 314
        '
        'ItemHoyu4
        '
        Me.ItemHoyu4.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu4.ItemText = "保有情報 ： "
        Me.ItemHoyu4.Location = New System.Drawing.Point(507, 70)
        Me.ItemHoyu4.Name = "ItemHoyu4"
        Me.ItemHoyu4.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu4.NnsDecimal = 0
        Me.ItemHoyu4.NnsDefault = ""
        Me.ItemHoyu4.NnsErrValue = False
        Me.ItemHoyu4.NnsExitCheck = True
        Me.ItemHoyu4.NnsFormat = ""
        Me.ItemHoyu4.NnsMaxByte = 5
        Me.ItemHoyu4.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu4.NnsMinus = False
        Me.ItemHoyu4.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu4.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu4.NnsMsg = "範囲エラー"
        Me.ItemHoyu4.NnsNextFocus = True
        Me.ItemHoyu4.NnsOnlyChar = ""
        Me.ItemHoyu4.NnsSelAll = True
        Me.ItemHoyu4.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu4.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu4.TabIndex = 314
        '
        'ItemHoyu11
        '
        Me.ItemHoyu11.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu11.ItemText = "保有情報 ： "
        Me.ItemHoyu11.Location = New System.Drawing.Point(507, 212)
        Me.ItemHoyu11.Name = "ItemHoyu11"
        Me.ItemHoyu11.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て全半角
        Me.ItemHoyu11.NnsDecimal = 0
        Me.ItemHoyu11.NnsDefault = ""
        Me.ItemHoyu11.NnsErrValue = False
        Me.ItemHoyu11.NnsExitCheck = True
        Me.ItemHoyu11.NnsFormat = ""
        Me.ItemHoyu11.NnsMaxByte = 5
        Me.ItemHoyu11.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu11.NnsMinus = False
        Me.ItemHoyu11.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu11.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値と文字
        Me.ItemHoyu11.NnsMsg = "範囲エラー"
        Me.ItemHoyu11.NnsNextFocus = True
    End Sub
End Class
