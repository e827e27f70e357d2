Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'txt地区F
        '
        Me.txt地区F.Location = New System.Drawing.Point(172, 135)
        Me.txt地区F.MaxLength = 5
        Me.txt地区F.Name = "txt地区F"
        Me.txt地区F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt地区F.NnsDecimal = 0
        Me.txt地区F.NnsDefault = ""
        Me.txt地区F.NnsErrValue = False
        Me.txt地区F.NnsExitCheck = True
        Me.txt地区F.NnsFormat = ""
        Me.txt地区F.NnsMaxByte = 5
        Me.txt地区F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt地区F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt地区F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt地区F.NnsMsg = ""
        Me.txt地区F.NnsNextFocus = True
        Me.txt地区F.NnsOnlyChar = ""
        Me.txt地区F.NnsSelAll = True
        Me.txt地区F.Nnsﾏｲﾅｽ = False
        Me.txt地区F.Size = New System.Drawing.Size(125, 20)
        Me.txt地区F.TabIndex = 196
        Me.txt地区F.Tag = "7"
        Me.txt地区F.Text = "99999"
        Me.txt地区F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt地区F.Visible = False
        '
        'txt抽出リストT
        '
        Me.txt抽出リストT.BackColor = System.Drawing.SystemColors.Window
        Me.txt抽出リストT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt抽出リストT.Location = New System.Drawing.Point(340, 255)
        Me.txt抽出リストT.MaxLength = 2
        Me.txt抽出リストT.Name = "txt抽出リストT"
        Me.txt抽出リストT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt抽出リストT.NnsDecimal = 0
        Me.txt抽出リストT.NnsDefault = ""
        Me.txt抽出リストT.NnsErrValue = False
        Me.txt抽出リストT.NnsExitCheck = True
        Me.txt抽出リストT.NnsFormat = ""
        Me.txt抽出リストT.NnsMaxByte = 2
        Me.txt抽出リストT.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt抽出リストT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt抽出リストT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt抽出リストT.NnsMsg = ""
        Me.txt抽出リストT.NnsNextFocus = True
        Me.txt抽出リストT.NnsOnlyChar = ""
        Me.txt抽出リストT.NnsSelAll = True
        Me.txt抽出リストT.Nnsﾏｲﾅｽ = False
        Me.txt抽出リストT.Size = New System.Drawing.Size(125, 20)
        Me.txt抽出リストT.TabIndex = 210
        Me.txt抽出リストT.Tag = "14"
        Me.txt抽出リストT.Text = "99"
        Me.txt抽出リストT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt抽出リストT.Visible = False
        '
        'txt抽出リストF
        '
        Me.txt抽出リストF.BackColor = System.Drawing.SystemColors.Window
        Me.txt抽出リストF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt抽出リストF.Location = New System.Drawing.Point(172, 255)
        Me.txt抽出リストF.MaxLength = 2
        Me.txt抽出リストF.Name = "txt抽出リストF"
        Me.txt抽出リストF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt抽出リストF.NnsDecimal = 0
        Me.txt抽出リストF.NnsDefault = ""
        Me.txt抽出リストF.NnsErrValue = False
        Me.txt抽出リストF.NnsExitCheck = True
        Me.txt抽出リストF.NnsFormat = ""
        Me.txt抽出リストF.NnsMaxByte = 2
        Me.txt抽出リストF.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt抽出リストF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt抽出リストF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt抽出リストF.NnsMsg = ""
        Me.txt抽出リストF.NnsNextFocus = True
        Me.txt抽出リストF.NnsOnlyChar = ""
        Me.txt抽出リストF.NnsSelAll = True
        Me.txt抽出リストF.Nnsﾏｲﾅｽ = False
        Me.txt抽出リストF.Size = New System.Drawing.Size(125, 20)
        Me.txt抽出リストF.TabIndex = 208
        Me.txt抽出リストF.Tag = "13"
        Me.txt抽出リストF.Text = "99"
        Me.txt抽出リストF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt抽出リストF.Visible = False
        '
        'txt商圏T
        '
        Me.txt商圏T.BackColor = System.Drawing.SystemColors.Window
        Me.txt商圏T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商圏T.Location = New System.Drawing.Point(340, 215)
        Me.txt商圏T.MaxLength = 2
        Me.txt商圏T.Name = "txt商圏T"
        Me.txt商圏T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt商圏T.NnsDecimal = 0
        Me.txt商圏T.NnsDefault = ""
        Me.txt商圏T.NnsErrValue = False
        Me.txt商圏T.NnsExitCheck = True
        Me.txt商圏T.NnsFormat = ""
        Me.txt商圏T.NnsMaxByte = 2
        Me.txt商圏T.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt商圏T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商圏T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt商圏T.NnsMsg = ""
        Me.txt商圏T.NnsNextFocus = True
        Me.txt商圏T.NnsOnlyChar = ""
        Me.txt商圏T.NnsSelAll = True
        Me.txt商圏T.Nnsﾏｲﾅｽ = False
        Me.txt商圏T.Size = New System.Drawing.Size(125, 20)
        Me.txt商圏T.TabIndex = 205
        Me.txt商圏T.Tag = "12"
        Me.txt商圏T.Text = "99"
        Me.txt商圏T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商圏T.Visible = False
        '
        'txt商圏F
        '
        Me.txt商圏F.BackColor = System.Drawing.SystemColors.Window
        Me.txt商圏F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商圏F.Location = New System.Drawing.Point(172, 215)
        Me.txt商圏F.MaxLength = 2
        Me.txt商圏F.Name = "txt商圏F"
        Me.txt商圏F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt商圏F.NnsDecimal = 0
        Me.txt商圏F.NnsDefault = ""
        Me.txt商圏F.NnsErrValue = False
        Me.txt商圏F.NnsExitCheck = True
        Me.txt商圏F.NnsFormat = ""
        Me.txt商圏F.NnsMaxByte = 2
        Me.txt商圏F.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt商圏F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商圏F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt商圏F.NnsMsg = ""
        Me.txt商圏F.NnsNextFocus = True
        Me.txt商圏F.NnsOnlyChar = ""
        Me.txt商圏F.NnsSelAll = True
        Me.txt商圏F.Nnsﾏｲﾅｽ = False
        Me.txt商圏F.Size = New System.Drawing.Size(125, 20)
        Me.txt商圏F.TabIndex = 204
        Me.txt商圏F.Tag = "11"
        Me.txt商圏F.Text = "99"
        Me.txt商圏F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商圏F.Visible = False
        '
        'txt担当者T
        '
        Me.txt担当者T.BackColor = System.Drawing.SystemColors.Window
        Me.txt担当者T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt担当者T.Location = New System.Drawing.Point(340, 95)
        Me.txt担当者T.MaxLength = 13
        Me.txt担当者T.Name = "txt担当者T"
        Me.txt担当者T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt担当者T.NnsDecimal = 0
        Me.txt担当者T.NnsDefault = ""
        Me.txt担当者T.NnsErrValue = False
        Me.txt担当者T.NnsExitCheck = True
        Me.txt担当者T.NnsFormat = ""
        Me.txt担当者T.NnsMaxByte = 13
        Me.txt担当者T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt担当者T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt担当者T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt担当者T.NnsMsg = ""
        Me.txt担当者T.NnsNextFocus = True
        Me.txt担当者T.NnsOnlyChar = ""
        Me.txt担当者T.NnsSelAll = True
        Me.txt担当者T.Nnsﾏｲﾅｽ = False
        Me.txt担当者T.Size = New System.Drawing.Size(125, 20)
        Me.txt担当者T.TabIndex = 194
        Me.txt担当者T.Tag = "6"
        Me.txt担当者T.Text = "99999"
        Me.txt担当者T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt担当者T.Visible = False
        '
        'txt担当者F
        '
        Me.txt担当者F.BackColor = System.Drawing.SystemColors.Window
        Me.txt担当者F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt担当者F.Location = New System.Drawing.Point(172, 95)
        Me.txt担当者F.MaxLength = 13
        Me.txt担当者F.Name = "txt担当者F"
        Me.txt担当者F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt担当者F.NnsDecimal = 0
        Me.txt担当者F.NnsDefault = ""
        Me.txt担当者F.NnsErrValue = False
        Me.txt担当者F.NnsExitCheck = True
        Me.txt担当者F.NnsFormat = ""
        Me.txt担当者F.NnsMaxByte = 13
        Me.txt担当者F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt担当者F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt担当者F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt担当者F.NnsMsg = ""
        Me.txt担当者F.NnsNextFocus = True
        Me.txt担当者F.NnsOnlyChar = ""
        Me.txt担当者F.NnsSelAll = True
        Me.txt担当者F.Nnsﾏｲﾅｽ = False
        Me.txt担当者F.Size = New System.Drawing.Size(125, 20)
        Me.txt担当者F.TabIndex = 191
        Me.txt担当者F.Tag = "5"
        Me.txt担当者F.Text = "99999"
        Me.txt担当者F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt担当者F.Visible = False
        '
        'txt加入店舗T
        '
        Me.txt加入店舗T.BackColor = System.Drawing.SystemColors.Window
        Me.txt加入店舗T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt加入店舗T.Location = New System.Drawing.Point(340, 55)
        Me.txt加入店舗T.MaxLength = 5
        Me.txt加入店舗T.Name = "txt加入店舗T"
        Me.txt加入店舗T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt加入店舗T.NnsDecimal = 0
        Me.txt加入店舗T.NnsDefault = ""
        Me.txt加入店舗T.NnsErrValue = False
        Me.txt加入店舗T.NnsExitCheck = True
        Me.txt加入店舗T.NnsFormat = ""
        Me.txt加入店舗T.NnsMaxByte = 5
        Me.txt加入店舗T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt加入店舗T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt加入店舗T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt加入店舗T.NnsMsg = ""
        Me.txt加入店舗T.NnsNextFocus = True
        Me.txt加入店舗T.NnsOnlyChar = ""
        Me.txt加入店舗T.NnsSelAll = True
        Me.txt加入店舗T.Nnsﾏｲﾅｽ = False
        Me.txt加入店舗T.Size = New System.Drawing.Size(125, 20)
        Me.txt加入店舗T.TabIndex = 189
        Me.txt加入店舗T.Tag = "4"
        Me.txt加入店舗T.Text = "99999"
        Me.txt加入店舗T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt加入店舗T.Visible = False
        '
        'txt加入店舗F
        '
        Me.txt加入店舗F.BackColor = System.Drawing.SystemColors.Window
        Me.txt加入店舗F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt加入店舗F.Location = New System.Drawing.Point(172, 55)
        Me.txt加入店舗F.MaxLength = 5
        Me.txt加入店舗F.Name = "txt加入店舗F"
        Me.txt加入店舗F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt加入店舗F.NnsDecimal = 0
        Me.txt加入店舗F.NnsDefault = ""
        Me.txt加入店舗F.NnsErrValue = False
        Me.txt加入店舗F.NnsExitCheck = True
        Me.txt加入店舗F.NnsFormat = ""
        Me.txt加入店舗F.NnsMaxByte = 5
        Me.txt加入店舗F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt加入店舗F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt加入店舗F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt加入店舗F.NnsMsg = "範囲エラー"
        Me.txt加入店舗F.NnsNextFocus = True
        Me.txt加入店舗F.NnsOnlyChar = ""
        Me.txt加入店舗F.NnsSelAll = True
        Me.txt加入店舗F.Nnsﾏｲﾅｽ = False
        Me.txt加入店舗F.Size = New System.Drawing.Size(125, 20)
        Me.txt加入店舗F.TabIndex = 187
        Me.txt加入店舗F.Tag = "3"
        Me.txt加入店舗F.Text = "99999"
        Me.txt加入店舗F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt加入店舗F.Visible = False
        '
        'lbl顧客から
        '
        Me.lbl顧客から.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客から.ForeColor = System.Drawing.Color.Black
        Me.lbl顧客から.Location = New System.Drawing.Point(797, 448)
        Me.lbl顧客から.Name = "lbl顧客から"
        Me.lbl顧客から.Size = New System.Drawing.Size(22, 20)
        Me.lbl顧客から.TabIndex = 307
        Me.lbl顧客から.Text = "～"
        Me.lbl顧客から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl顧客から.Visible = False
        '
        'txt顧客T
        '
        Me.txt顧客T.BackColor = System.Drawing.SystemColors.Window
        Me.txt顧客T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt顧客T.Location = New System.Drawing.Point(820, 448)
        Me.txt顧客T.MaxLength = 13
        Me.txt顧客T.Name = "txt顧客T"
        Me.txt顧客T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt顧客T.NnsDecimal = 0
        Me.txt顧客T.NnsDefault = ""
        Me.txt顧客T.NnsErrValue = False
        Me.txt顧客T.NnsExitCheck = True
        Me.txt顧客T.NnsFormat = ""
        Me.txt顧客T.NnsMaxByte = 13
        Me.txt顧客T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt顧客T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt顧客T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt顧客T.NnsMsg = ""
        Me.txt顧客T.NnsNextFocus = True
        Me.txt顧客T.NnsOnlyChar = ""
        Me.txt顧客T.NnsSelAll = True
        Me.txt顧客T.Nnsﾏｲﾅｽ = False
        Me.txt顧客T.Size = New System.Drawing.Size(125, 20)
        Me.txt顧客T.TabIndex = 306
        Me.txt顧客T.Tag = "62"
        Me.txt顧客T.Text = "9999999999999"
        Me.txt顧客T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt顧客T.Visible = False
        '
        'txt顧客F
        '
        Me.txt顧客F.BackColor = System.Drawing.SystemColors.Window
        Me.txt顧客F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt顧客F.Location = New System.Drawing.Point(652, 448)
        Me.txt顧客F.MaxLength = 13
        Me.txt顧客F.Name = "txt顧客F"
        Me.txt顧客F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt顧客F.NnsDecimal = 0
        Me.txt顧客F.NnsDefault = ""
        Me.txt顧客F.NnsErrValue = False
        Me.txt顧客F.NnsExitCheck = True
        Me.txt顧客F.NnsFormat = ""
        Me.txt顧客F.NnsMaxByte = 13
        Me.txt顧客F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt顧客F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt顧客F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txt顧客F.NnsMsg = ""
        Me.txt顧客F.NnsNextFocus = True
        Me.txt顧客F.NnsOnlyChar = ""
        Me.txt顧客F.NnsSelAll = True
        Me.txt顧客F.Nnsﾏｲﾅｽ = False
        Me.txt顧客F.Size = New System.Drawing.Size(125, 20)
        Me.txt顧客F.TabIndex = 305
        Me.txt顧客F.Tag = "61"
        Me.txt顧客F.Text = "0"
        Me.txt顧客F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt顧客F.Visible = False
        '
        'lbl顧客
        '
        Me.lbl顧客.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客.ForeColor = System.Drawing.Color.Black
        Me.lbl顧客.Location = New System.Drawing.Point(500, 448)
        Me.lbl顧客.Name = "lbl顧客"
        Me.lbl顧客.Size = New System.Drawing.Size(150, 20)
        Me.lbl顧客.TabIndex = 304
        Me.lbl顧客.Text = "顧客番号："
        Me.lbl顧客.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl顧客.Visible = False
        '
        'lbl有効日付から
        '
        Me.lbl有効日付から.BackColor = System.Drawing.Color.Transparent
        Me.lbl有効日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl有効日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl有効日付から.ForeColor = System.Drawing.Color.Black
        Me.lbl有効日付から.Location = New System.Drawing.Point(317, 452)
        Me.lbl有効日付から.Name = "lbl有効日付から"
        Me.lbl有効日付から.Size = New System.Drawing.Size(22, 20)
        Me.lbl有効日付から.TabIndex = 303
        Me.lbl有効日付から.Text = "～"
        Me.lbl有効日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl有効日付から.Visible = False
        '
        'cbo有効日付T
        '
        Me.cbo有効日付T.FormattingEnabled = True
        Me.cbo有効日付T.Location = New System.Drawing.Point(465, 452)
        Me.cbo有効日付T.Name = "cbo有効日付T"
        Me.cbo有効日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo有効日付T.TabIndex = 298
        Me.cbo有効日付T.TabStop = False
        Me.cbo有効日付T.Tag = "58"
        '
        'cbo有効日付F
        '
        Me.cbo有効日付F.FormattingEnabled = True
        Me.cbo有効日付F.Location = New System.Drawing.Point(297, 452)
        Me.cbo有効日付F.Name = "cbo有効日付F"
        Me.cbo有効日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo有効日付F.TabIndex = 299
        Me.cbo有効日付F.TabStop = False
        Me.cbo有効日付F.Tag = "57"
        Me.cbo有効日付F.Visible = False
        '
        'txt有効日付T
        '
        Me.txt有効日付T.BackColor = System.Drawing.SystemColors.Window
        Me.txt有効日付T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt有効日付T.Location = New System.Drawing.Point(340, 452)
        Me.txt有効日付T.MaxLength = 8
        Me.txt有効日付T.Name = "txt有効日付T"
        Me.txt有効日付T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt有効日付T.NnsDecimal = 0
        Me.txt有効日付T.NnsDefault = ""
        Me.txt有効日付T.NnsErrValue = False
        Me.txt有効日付T.NnsExitCheck = True
        Me.txt有効日付T.NnsFormat = ""
        Me.txt有効日付T.NnsMaxByte = 8
        Me.txt有効日付T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt有効日付T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt有効日付T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Hiduke
        Me.txt有効日付T.NnsMsg = ""
        Me.txt有効日付T.NnsNextFocus = True
        Me.txt有効日付T.NnsOnlyChar = ""
        Me.txt有効日付T.NnsSelAll = True
        Me.txt有効日付T.Nnsﾏｲﾅｽ = False
        Me.txt有効日付T.Size = New System.Drawing.Size(125, 20)
        Me.txt有効日付T.TabIndex = 302
        Me.txt有効日付T.Tag = "58"
        Me.txt有効日付T.Text = "9999/99/99"
        Me.txt有効日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt有効日付T.Visible = False
        '
        'txt有効日付F
        '
        Me.txt有効日付F.BackColor = System.Drawing.SystemColors.Window
        Me.txt有効日付F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt有効日付F.Location = New System.Drawing.Point(172, 452)
        Me.txt有効日付F.MaxLength = 8
        Me.txt有効日付F.Name = "txt有効日付F"
        Me.txt有効日付F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txt有効日付F.NnsDecimal = 0
        Me.txt有効日付F.NnsDefault = ""
        Me.txt有効日付F.NnsErrValue = False
        Me.txt有効日付F.NnsExitCheck = True
        Me.txt有効日付F.NnsFormat = ""
        Me.txt有効日付F.NnsMaxByte = 8
        Me.txt有効日付F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt有効日付F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt有効日付F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Hiduke
        Me.txt有効日付F.NnsMsg = ""
        Me.txt有効日付F.NnsNextFocus = True
        Me.txt有効日付F.NnsOnlyChar = ""
        Me.txt有効日付F.NnsSelAll = True
        Me.txt有効日付F.Nnsﾏｲﾅｽ = False
        Me.txt有効日付F.Size = New System.Drawing.Size(125, 20)
        Me.txt有効日付F.TabIndex = 301
        Me.txt有効日付F.Tag = "57"
        Me.txt有効日付F.Text = "9999/99/99"
        Me.txt有効日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt有効日付F.Visible = False
        '
        'lbl有効日付
        '
        Me.lbl有効日付.BackColor = System.Drawing.Color.Transparent
        Me.lbl有効日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl有効日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl有効日付.ForeColor = System.Drawing.Color.Black
        Me.lbl有効日付.Location = New System.Drawing.Point(20, 452)
        Me.lbl有効日付.Name = "lbl有効日付"
        Me.lbl有効日付.Size = New System.Drawing.Size(150, 20)
        Me.lbl有効日付.TabIndex = 300
        Me.lbl有効日付.Text = "入会日付："
        Me.lbl有効日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl有効日付.Visible = False
        '
        'lblポイントから
        '
        Me.lblポイントから.BackColor = System.Drawing.Color.Transparent
        Me.lblポイントから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblポイントから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblポイントから.ForeColor = System.Drawing.Color.Black
        Me.lblポイントから.Location = New System.Drawing.Point(793, 404)
        Me.lblポイントから.Name = "lblポイントから"
        Me.lblポイントから.Size = New System.Drawing.Size(22, 20)
        Me.lblポイントから.TabIndex = 297
        Me.lblポイントから.Text = "～"
        Me.lblポイントから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblポイントから.Visible = False
        '
        'txtポイントT
        '
        Me.txtポイントT.BackColor = System.Drawing.SystemColors.Window
        Me.txtポイントT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtポイントT.Location = New System.Drawing.Point(816, 404)
        Me.txtポイントT.MaxLength = 12
        Me.txtポイントT.Name = "txtポイントT"
        Me.txtポイントT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtポイントT.NnsDecimal = 0
        Me.txtポイントT.NnsDefault = ""
        Me.txtポイントT.NnsErrValue = False
        Me.txtポイントT.NnsExitCheck = True
        Me.txtポイントT.NnsFormat = ""
        Me.txtポイントT.NnsMaxByte = 8
        Me.txtポイントT.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtポイントT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtポイントT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txtポイントT.NnsMsg = ""
        Me.txtポイントT.NnsNextFocus = True
        Me.txtポイントT.NnsOnlyChar = ""
        Me.txtポイントT.NnsSelAll = True
        Me.txtポイントT.Nnsﾏｲﾅｽ = False
        Me.txtポイントT.Size = New System.Drawing.Size(125, 20)
        Me.txtポイントT.TabIndex = 296
        Me.txtポイントT.Tag = "56"
        Me.txtポイントT.Text = "99999999"
        Me.txtポイントT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtポイントT.Visible = False
        '
        'txtポイントF
        '
        Me.txtポイントF.BackColor = System.Drawing.SystemColors.Window
        Me.txtポイントF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtポイントF.Location = New System.Drawing.Point(648, 404)
        Me.txtポイントF.MaxLength = 12
        Me.txtポイントF.Name = "txtポイントF"
        Me.txtポイントF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtポイントF.NnsDecimal = 0
        Me.txtポイントF.NnsDefault = ""
        Me.txtポイントF.NnsErrValue = False
        Me.txtポイントF.NnsExitCheck = True
        Me.txtポイントF.NnsFormat = ""
        Me.txtポイントF.NnsMaxByte = 8
        Me.txtポイントF.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtポイントF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtポイントF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Number
        Me.txtポイントF.NnsMsg = ""
        Me.txtポイントF.NnsNextFocus = True
        Me.txtポイントF.NnsOnlyChar = ""
        Me.txtポイントF.NnsSelAll = True
        Me.txtポイントF.Nnsﾏｲﾅｽ = False
        Me.txtポイントF.Size = New System.Drawing.Size(125, 20)
        Me.txtポイントF.TabIndex = 295
        Me.txtポイントF.Tag = "55"
        Me.txtポイントF.Text = "0"
        Me.txtポイントF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtポイントF.Visible = False
        '
        'lblポイント
        '
        Me.lblポイント.BackColor = System.Drawing.Color.Transparent
        Me.lblポイント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblポイント.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblポイント.ForeColor = System.Drawing.Color.Black
        Me.lblポイント.Location = New System.Drawing.Point(496, 404)
        Me.lblポイント.Name = "lblポイント"
        Me.lblポイント.Size = New System.Drawing.Size(150, 20)
        Me.lblポイント.TabIndex = 294
        Me.lblポイント.Text = "ポイント："
        Me.lblポイント.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblポイント.Visible = False
        '
        'lbl職業F
        '
        Me.lbl職業F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl職業F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl職業F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl職業F.ForeColor = System.Drawing.Color.Blue
        Me.lbl職業F.Location = New System.Drawing.Point(172, 420)
        Me.lbl職業F.Name = "lbl職業F"
        Me.lbl職業F.Size = New System.Drawing.Size(145, 16)
        Me.lbl職業F.TabIndex = 292
        Me.lbl職業F.Text = "職業名"
        Me.lbl職業F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl職業F.Visible = False
        '
        'lbl職業T
        '
        Me.lbl職業T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl職業T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl職業T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl職業T.ForeColor = System.Drawing.Color.Blue
        Me.lbl職業T.Location = New System.Drawing.Point(340, 420)
        Me.lbl職業T.Name = "lbl職業T"
        Me.lbl職業T.Size = New System.Drawing.Size(145, 16)
        Me.lbl職業T.TabIndex = 293
        Me.lbl職業T.Text = "職業名"
        Me.lbl職業T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl職業T.Visible = False
        '
        'lbl結婚Note
        '
        Me.lbl結婚Note.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl結婚Note.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl結婚Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl結婚Note.ForeColor = System.Drawing.Color.Blue
        Me.lbl結婚Note.Location = New System.Drawing.Point(172, 381)
        Me.lbl結婚Note.Name = "lbl結婚Note"
        Me.lbl結婚Note.Size = New System.Drawing.Size(293, 16)
        Me.lbl結婚Note.TabIndex = 267
        Me.lbl結婚Note.Text = "1 : 結婚  2 : 未婚"
        Me.lbl結婚Note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl結婚Note.Visible = False
        '
        'lbl性別Note
        '
        Me.lbl性別Note.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl性別Note.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl性別Note.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl性別Note.ForeColor = System.Drawing.Color.Blue
        Me.lbl性別Note.Location = New System.Drawing.Point(172, 341)
        Me.lbl性別Note.Name = "lbl性別Note"
        Me.lbl性別Note.Size = New System.Drawing.Size(293, 16)
        Me.lbl性別Note.TabIndex = 266
        Me.lbl性別Note.Text = "1 : 女  2 : 男"
        Me.lbl性別Note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl性別Note.Visible = False
        '
        'lbl期間買上額から
        '
        Me.lbl期間買上額から.BackColor = System.Drawing.Color.Transparent
        Me.lbl期間買上額から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl期間買上額から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl期間買上額から.ForeColor = System.Drawing.Color.Black
        Me.lbl期間買上額から.Location = New System.Drawing.Point(788, 129)
        Me.lbl期間買上額から.Name = "lbl期間買上額から"
        Me.lbl期間買上額から.Size = New System.Drawing.Size(22, 20)
        Me.lbl期間買上額から.TabIndex = 265
        Me.lbl期間買上額から.Text = "～"
        Me.lbl期間買上額から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl期間買上額から.Visible = False
        '
        'lbl最終来店日から
        '
        Me.lbl最終来店日から.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終来店日から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl最終来店日から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終来店日から.ForeColor = System.Drawing.Color.Black
        Me.lbl最終来店日から.Location = New System.Drawing.Point(788, 104)
        Me.lbl最終来店日から.Name = "lbl最終来店日から"
        Me.lbl最終来店日から.Size = New System.Drawing.Size(22, 20)
        Me.lbl最終来店日から.TabIndex = 264
        Me.lbl最終来店日から.Text = "～"
        Me.lbl最終来店日から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl最終来店日から.Visible = False
        '
        'lbl集計期間から
        '
        Me.lbl集計期間から.BackColor = System.Drawing.Color.Transparent
        Me.lbl集計期間から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl集計期間から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl集計期間から.ForeColor = System.Drawing.Color.Black
        Me.lbl集計期間から.Location = New System.Drawing.Point(788, 79)
        Me.lbl集計期間から.Name = "lbl集計期間から"
        Me.lbl集計期間から.Size = New System.Drawing.Size(22, 20)
        Me.lbl集計期間から.TabIndex = 263
        Me.lbl集計期間から.Text = "～"
        Me.lbl集計期間から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl集計期間から.Visible = False
        '
        'lblランクから
        '
        Me.lblランクから.BackColor = System.Drawing.Color.Transparent
        Me.lblランクから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblランクから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblランクから.ForeColor = System.Drawing.Color.Black
        Me.lblランクから.Location = New System.Drawing.Point(317, 175)
        Me.lblランクから.Name = "lblランクから"
        Me.lblランクから.Size = New System.Drawing.Size(22, 20)
        Me.lblランクから.TabIndex = 262
        Me.lblランクから.Text = "～"
        Me.lblランクから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblランクから.Visible = False
        '
        'lbl地区から
        '
        Me.lbl地区から.BackColor = System.Drawing.Color.Transparent
        Me.lbl地区から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl地区から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl地区から.ForeColor = System.Drawing.Color.Black
        Me.lbl地区から.Location = New System.Drawing.Point(317, 135)
        Me.lbl地区から.Name = "lbl地区から"
        Me.lbl地区から.Size = New System.Drawing.Size(22, 20)
        Me.lbl地区から.TabIndex = 261
        Me.lbl地区から.Text = "～"
        Me.lbl地区から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl地区から.Visible = False
        '
        'lbl職業から
        '
        Me.lbl職業から.BackColor = System.Drawing.Color.Transparent
        Me.lbl職業から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl職業から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl職業から.ForeColor = System.Drawing.Color.Black
        Me.lbl職業から.Location = New System.Drawing.Point(317, 400)
        Me.lbl職業から.Name = "lbl職業から"
        Me.lbl職業から.Size = New System.Drawing.Size(22, 20)
        Me.lbl職業から.TabIndex = 260
        Me.lbl職業から.Text = "～"
        Me.lbl職業から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl職業から.Visible = False
        '
        'lbl結婚から
        '
        Me.lbl結婚から.BackColor = System.Drawing.Color.Transparent
        Me.lbl結婚から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl結婚から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl結婚から.ForeColor = System.Drawing.Color.Black
        Me.lbl結婚から.Location = New System.Drawing.Point(317, 360)
        Me.lbl結婚から.Name = "lbl結婚から"
        Me.lbl結婚から.Size = New System.Drawing.Size(22, 20)
        Me.lbl結婚から.TabIndex = 259
        Me.lbl結婚から.Text = "～"
        Me.lbl結婚から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl結婚から.Visible = False
        '
        'lbl性別から
        '
        Me.lbl性別から.BackColor = System.Drawing.Color.Transparent
        Me.lbl性別から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl性別から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl性別から.ForeColor = System.Drawing.Color.Black
        Me.lbl性別から.Location = New System.Drawing.Point(317, 320)
        Me.lbl性別から.Name = "lbl性別から"
        Me.lbl性別から.Size = New System.Drawing.Size(22, 20)
        Me.lbl性別から.TabIndex = 258
        Me.lbl性別から.Text = "～"
        Me.lbl性別から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl性別から.Visible = False
        '
        'lbl入会日付から
        '
        Me.lbl入会日付から.BackColor = System.Drawing.Color.Transparent
        Me.lbl入会日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl入会日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl入会日付から.ForeColor = System.Drawing.Color.Black
        Me.lbl入会日付から.Location = New System.Drawing.Point(788, 54)
        Me.lbl入会日付から.Name = "lbl入会日付から"
        Me.lbl入会日付から.Size = New System.Drawing.Size(22, 20)
        Me.lbl入会日付から.TabIndex = 257
        Me.lbl入会日付から.Text = "～"
        Me.lbl入会日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl入会日付から.Visible = False
        '
        'lbl誕生月から
        '
        Me.lbl誕生月から.BackColor = System.Drawing.Color.Transparent
        Me.lbl誕生月から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl誕生月から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl誕生月から.ForeColor = System.Drawing.Color.Black
        Me.lbl誕生月から.Location = New System.Drawing.Point(317, 295)
        Me.lbl誕生月から.Name = "lbl誕生月から"
        Me.lbl誕生月から.Size = New System.Drawing.Size(22, 20)
        Me.lbl誕生月から.TabIndex = 250
        Me.lbl誕生月から.Text = "～"
        Me.lbl誕生月から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl誕生月から.Visible = False
        '
        'lbl抽出リストから
        '
        Me.lbl抽出リストから.BackColor = System.Drawing.Color.Transparent
        Me.lbl抽出リストから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出リストから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出リストから.ForeColor = System.Drawing.Color.Black
        Me.lbl抽出リストから.Location = New System.Drawing.Point(317, 255)
        Me.lbl抽出リストから.Name = "lbl抽出リストから"
        Me.lbl抽出リストから.Size = New System.Drawing.Size(22, 20)
        Me.lbl抽出リストから.TabIndex = 249
        Me.lbl抽出リストから.Text = "～"
        Me.lbl抽出リストから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl抽出リストから.Visible = False
        '
        'lbl商圏から
        '
        Me.lbl商圏から.BackColor = System.Drawing.Color.Transparent
        Me.lbl商圏から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商圏から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商圏から.ForeColor = System.Drawing.Color.Black
        Me.lbl商圏から.Location = New System.Drawing.Point(317, 215)
        Me.lbl商圏から.Name = "lbl商圏から"
        Me.lbl商圏から.Size = New System.Drawing.Size(22, 20)
        Me.lbl商圏から.TabIndex = 248
        Me.lbl商圏から.Text = "～"
        Me.lbl商圏から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl商圏から.Visible = False
        '
        'lbl担当者から
        '
        Me.lbl担当者から.BackColor = System.Drawing.Color.Transparent
        Me.lbl担当者から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者から.ForeColor = System.Drawing.Color.Black
        Me.lbl担当者から.Location = New System.Drawing.Point(317, 95)
        Me.lbl担当者から.Name = "lbl担当者から"
        Me.lbl担当者から.Size = New System.Drawing.Size(22, 20)
        Me.lbl担当者から.TabIndex = 247
        Me.lbl担当者から.Text = "～"
        Me.lbl担当者から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl担当者から.Visible = False
        '
        'lbl加入店舗から
        '
        Me.lbl加入店舗から.BackColor = System.Drawing.Color.Transparent
        Me.lbl加入店舗から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl加入店舗から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl加入店舗から.ForeColor = System.Drawing.Color.Black
        Me.lbl加入店舗から.Location = New System.Drawing.Point(317, 55)
        Me.lbl加入店舗から.Name = "lbl加入店舗から"
        Me.lbl加入店舗から.Size = New System.Drawing.Size(22, 20)
        Me.lbl加入店舗から.TabIndex = 246
        Me.lbl加入店舗から.Text = "～"
        Me.lbl加入店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl加入店舗から.Visible = False
        '
        'cbo最終来店日T
        '
        Me.cbo最終来店日T.FormattingEnabled = True
        Me.cbo最終来店日T.Location = New System.Drawing.Point(936, 104)
        Me.cbo最終来店日T.Name = "cbo最終来店日T"
        Me.cbo最終来店日T.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終来店日T.TabIndex = 154
        Me.cbo最終来店日T.TabStop = False
        Me.cbo最終来店日T.Tag = "30"
        '
        'cbo最終来店日F
        '
        Me.cbo最終来店日F.FormattingEnabled = True
        Me.cbo最終来店日F.Location = New System.Drawing.Point(768, 104)
        Me.cbo最終来店日F.Name = "cbo最終来店日F"
        Me.cbo最終来店日F.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終来店日F.TabIndex = 157
        Me.cbo最終来店日F.TabStop = False
        Me.cbo最終来店日F.Tag = "29"
        Me.cbo最終来店日F.Visible = False
        '
        'cbo集計期間T
        '
        Me.cbo集計期間T.FormattingEnabled = True
        Me.cbo集計期間T.Location = New System.Drawing.Point(936, 79)
        Me.cbo集計期間T.Name = "cbo集計期間T"
        Me.cbo集計期間T.Size = New System.Drawing.Size(20, 20)
        Me.cbo集計期間T.TabIndex = 156
        Me.cbo集計期間T.TabStop = False
        Me.cbo集計期間T.Tag = "28"
        Me.cbo集計期間T.Visible = False
        '
        'cbo集計期間F
        '
        Me.cbo集計期間F.FormattingEnabled = True
        Me.cbo集計期間F.Location = New System.Drawing.Point(768, 79)
        Me.cbo集計期間F.Name = "cbo集計期間F"
        Me.cbo集計期間F.Size = New System.Drawing.Size(20, 20)
        Me.cbo集計期間F.TabIndex = 167
        Me.cbo集計期間F.TabStop = False
        Me.cbo集計期間F.Tag = "27"
        Me.cbo集計期間F.Visible = False
        '
        'cboランクT
        '
        Me.cboランクT.FormattingEnabled = True
        Me.cboランクT.Location = New System.Drawing.Point(465, 175)
        Me.cboランクT.Name = "cboランクT"
        Me.cboランクT.Size = New System.Drawing.Size(20, 20)
        Me.cboランクT.TabIndex = 166
        Me.cboランクT.TabStop = False
        Me.cboランクT.Tag = "10"
        Me.cboランクT.Visible = False
        '
        'cboランクF
        '
        Me.cboランクF.FormattingEnabled = True
        Me.cboランクF.Location = New System.Drawing.Point(297, 175)
        Me.cboランクF.Name = "cboランクF"
        Me.cboランクF.Size = New System.Drawing.Size(20, 20)
        Me.cboランクF.TabIndex = 169
        Me.cboランクF.TabStop = False
        Me.cboランクF.Tag = "9"
        Me.cboランクF.Visible = False
        '
        'cbo地区T
        '
        Me.cbo地区T.FormattingEnabled = True
        Me.cbo地区T.Location = New System.Drawing.Point(465, 135)
        Me.cbo地区T.Name = "cbo地区T"
        Me.cbo地区T.Size = New System.Drawing.Size(20, 20)

    End Sub

End Class
