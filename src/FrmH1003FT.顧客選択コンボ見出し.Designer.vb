Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'cbo地区T
        '
        Me.cbo地区T.TabIndex = 168
        Me.cbo地区T.TabStop = False
        Me.cbo地区T.Tag = "8"
        Me.cbo地区T.Visible = False
        '
        'cbo地区F
        '
        Me.cbo地区F.FormattingEnabled = True
        Me.cbo地区F.Location = New System.Drawing.Point(297, 135)
        Me.cbo地区F.Name = "cbo地区F"
        Me.cbo地区F.Size = New System.Drawing.Size(20, 20)
        Me.cbo地区F.TabIndex = 163
        Me.cbo地区F.TabStop = False
        Me.cbo地区F.Tag = "7"
        Me.cbo地区F.Visible = False
        '
        'cbo職業T
        '
        Me.cbo職業T.FormattingEnabled = True
        Me.cbo職業T.Location = New System.Drawing.Point(465, 400)
        Me.cbo職業T.Name = "cbo職業T"
        Me.cbo職業T.Size = New System.Drawing.Size(20, 20)
        Me.cbo職業T.TabIndex = 162
        Me.cbo職業T.TabStop = False
        Me.cbo職業T.Tag = "22"
        Me.cbo職業T.Visible = False
        '
        'cbo職業F
        '
        Me.cbo職業F.FormattingEnabled = True
        Me.cbo職業F.Location = New System.Drawing.Point(297, 400)
        Me.cbo職業F.Name = "cbo職業F"
        Me.cbo職業F.Size = New System.Drawing.Size(20, 20)
        Me.cbo職業F.TabIndex = 175
        Me.cbo職業F.TabStop = False
        Me.cbo職業F.Tag = "21"
        Me.cbo職業F.Visible = False
        '
        'cbo入会日付T
        '
        Me.cbo入会日付T.FormattingEnabled = True
        Me.cbo入会日付T.Location = New System.Drawing.Point(936, 54)
        Me.cbo入会日付T.Name = "cbo入会日付T"
        Me.cbo入会日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo入会日付T.TabIndex = 164
        Me.cbo入会日付T.TabStop = False
        Me.cbo入会日付T.Tag = "26"
        Me.cbo入会日付T.Visible = False
        '
        'cbo入会日付F
        '
        Me.cbo入会日付F.FormattingEnabled = True
        Me.cbo入会日付F.Location = New System.Drawing.Point(768, 54)
        Me.cbo入会日付F.Name = "cbo入会日付F"
        Me.cbo入会日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo入会日付F.TabIndex = 165
        Me.cbo入会日付F.TabStop = False
        Me.cbo入会日付F.Tag = "25"
        Me.cbo入会日付F.Visible = False
        '
        'cbo抽出リストT
        '
        Me.cbo抽出リストT.FormattingEnabled = True
        Me.cbo抽出リストT.Location = New System.Drawing.Point(465, 255)
        Me.cbo抽出リストT.Name = "cbo抽出リストT"
        Me.cbo抽出リストT.Size = New System.Drawing.Size(20, 20)
        Me.cbo抽出リストT.TabIndex = 183
        Me.cbo抽出リストT.TabStop = False
        Me.cbo抽出リストT.Tag = "14"
        Me.cbo抽出リストT.Visible = False
        '
        'cbo抽出リストF
        '
        Me.cbo抽出リストF.FormattingEnabled = True
        Me.cbo抽出リストF.Location = New System.Drawing.Point(297, 255)
        Me.cbo抽出リストF.Name = "cbo抽出リストF"
        Me.cbo抽出リストF.Size = New System.Drawing.Size(20, 20)
        Me.cbo抽出リストF.TabIndex = 178
        Me.cbo抽出リストF.TabStop = False
        Me.cbo抽出リストF.Tag = "13"
        Me.cbo抽出リストF.Visible = False
        '
        'cbo商圏T
        '
        Me.cbo商圏T.FormattingEnabled = True
        Me.cbo商圏T.Location = New System.Drawing.Point(465, 215)
        Me.cbo商圏T.Name = "cbo商圏T"
        Me.cbo商圏T.Size = New System.Drawing.Size(20, 20)
        Me.cbo商圏T.TabIndex = 173
        Me.cbo商圏T.TabStop = False
        Me.cbo商圏T.Tag = "12"
        Me.cbo商圏T.Visible = False
        '
        'cbo商圏F
        '
        Me.cbo商圏F.FormattingEnabled = True
        Me.cbo商圏F.Location = New System.Drawing.Point(297, 215)
        Me.cbo商圏F.Name = "cbo商圏F"
        Me.cbo商圏F.Size = New System.Drawing.Size(20, 20)
        Me.cbo商圏F.TabIndex = 172
        Me.cbo商圏F.TabStop = False
        Me.cbo商圏F.Tag = "11"
        Me.cbo商圏F.Visible = False
        '
        'cbo担当者T
        '
        Me.cbo担当者T.FormattingEnabled = True
        Me.cbo担当者T.Location = New System.Drawing.Point(465, 95)
        Me.cbo担当者T.Name = "cbo担当者T"
        Me.cbo担当者T.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者T.TabIndex = 171
        Me.cbo担当者T.TabStop = False
        Me.cbo担当者T.Tag = "6"
        Me.cbo担当者T.Visible = False
        '
        'cbo担当者F
        '
        Me.cbo担当者F.FormattingEnabled = True
        Me.cbo担当者F.Location = New System.Drawing.Point(297, 95)
        Me.cbo担当者F.Name = "cbo担当者F"
        Me.cbo担当者F.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者F.TabIndex = 174
        Me.cbo担当者F.TabStop = False
        Me.cbo担当者F.Tag = "5"
        Me.cbo担当者F.Visible = False
        '
        'cbo加入店舗T
        '
        Me.cbo加入店舗T.FormattingEnabled = True
        Me.cbo加入店舗T.Location = New System.Drawing.Point(465, 55)
        Me.cbo加入店舗T.Name = "cbo加入店舗T"
        Me.cbo加入店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo加入店舗T.TabIndex = 177
        Me.cbo加入店舗T.TabStop = False
        Me.cbo加入店舗T.Tag = "4"
        Me.cbo加入店舗T.Visible = False
        '
        'cbo加入店舗F
        '
        Me.cbo加入店舗F.FormattingEnabled = True
        Me.cbo加入店舗F.Location = New System.Drawing.Point(297, 55)
        Me.cbo加入店舗F.Name = "cbo加入店舗F"
        Me.cbo加入店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo加入店舗F.TabIndex = 176
        Me.cbo加入店舗F.TabStop = False
        Me.cbo加入店舗F.Tag = "3"
        Me.cbo加入店舗F.Visible = False
        '
        'txt期間買上額T
        '
        Me.txt期間買上額T.BackColor = System.Drawing.SystemColors.Window
        Me.txt期間買上額T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt期間買上額T.Location = New System.Drawing.Point(811, 129)
        Me.txt期間買上額T.MaxLength = 12
        Me.txt期間買上額T.Name = "txt期間買上額T"
        Me.txt期間買上額T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt期間買上額T.NnsDecimal = 0
        Me.txt期間買上額T.NnsDefault = ""
        Me.txt期間買上額T.NnsErrValue = False
        Me.txt期間買上額T.NnsExitCheck = True
        Me.txt期間買上額T.NnsFormat = ""
        Me.txt期間買上額T.NnsMaxByte = 10
        Me.txt期間買上額T.NnsMaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txt期間買上額T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt期間買上額T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt期間買上額T.NnsMsg = ""
        Me.txt期間買上額T.NnsNextFocus = True
        Me.txt期間買上額T.NnsOnlyChar = ""
        Me.txt期間買上額T.NnsSelAll = True
        Me.txt期間買上額T.Nnsﾏｲﾅｽ = False
        Me.txt期間買上額T.Size = New System.Drawing.Size(125, 20)
        Me.txt期間買上額T.TabIndex = 233
        Me.txt期間買上額T.Tag = "32"
        Me.txt期間買上額T.Text = "9999,999,999"
        Me.txt期間買上額T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt期間買上額T.Visible = False
        '
        'txt期間買上額F
        '
        Me.txt期間買上額F.BackColor = System.Drawing.SystemColors.Window
        Me.txt期間買上額F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt期間買上額F.Location = New System.Drawing.Point(643, 129)
        Me.txt期間買上額F.MaxLength = 12
        Me.txt期間買上額F.Name = "txt期間買上額F"
        Me.txt期間買上額F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt期間買上額F.NnsDecimal = 0
        Me.txt期間買上額F.NnsDefault = ""
        Me.txt期間買上額F.NnsErrValue = False
        Me.txt期間買上額F.NnsExitCheck = True
        Me.txt期間買上額F.NnsFormat = ""
        Me.txt期間買上額F.NnsMaxByte = 10
        Me.txt期間買上額F.NnsMaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txt期間買上額F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt期間買上額F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt期間買上額F.NnsMsg = ""
        Me.txt期間買上額F.NnsNextFocus = True
        Me.txt期間買上額F.NnsOnlyChar = ""
        Me.txt期間買上額F.NnsSelAll = True
        Me.txt期間買上額F.Nnsﾏｲﾅｽ = False
        Me.txt期間買上額F.Size = New System.Drawing.Size(125, 20)
        Me.txt期間買上額F.TabIndex = 232
        Me.txt期間買上額F.Tag = "31"
        Me.txt期間買上額F.Text = "9999,999,999"
        Me.txt期間買上額F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt期間買上額F.Visible = False
        '
        'txt最終来店日T
        '
        Me.txt最終来店日T.BackColor = System.Drawing.SystemColors.Window
        Me.txt最終来店日T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終来店日T.Location = New System.Drawing.Point(811, 104)
        Me.txt最終来店日T.MaxLength = 8
        Me.txt最終来店日T.Name = "txt最終来店日T"
        Me.txt最終来店日T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt最終来店日T.NnsDecimal = 0
        Me.txt最終来店日T.NnsDefault = ""
        Me.txt最終来店日T.NnsErrValue = False
        Me.txt最終来店日T.NnsExitCheck = True
        Me.txt最終来店日T.NnsFormat = ""
        Me.txt最終来店日T.NnsMaxByte = 8
        Me.txt最終来店日T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終来店日T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終来店日T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt最終来店日T.NnsMsg = ""
        Me.txt最終来店日T.NnsNextFocus = True
        Me.txt最終来店日T.NnsOnlyChar = ""
        Me.txt最終来店日T.NnsSelAll = True
        Me.txt最終来店日T.Nnsﾏｲﾅｽ = False
        Me.txt最終来店日T.Size = New System.Drawing.Size(125, 20)
        Me.txt最終来店日T.TabIndex = 231
        Me.txt最終来店日T.Tag = "30"
        Me.txt最終来店日T.Text = "9999/99/99"
        Me.txt最終来店日T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt最終来店日T.Visible = False
        '
        'txt最終来店日F
        '
        Me.txt最終来店日F.BackColor = System.Drawing.SystemColors.Window
        Me.txt最終来店日F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終来店日F.Location = New System.Drawing.Point(643, 104)
        Me.txt最終来店日F.MaxLength = 8
        Me.txt最終来店日F.Name = "txt最終来店日F"
        Me.txt最終来店日F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt最終来店日F.NnsDecimal = 0
        Me.txt最終来店日F.NnsDefault = ""
        Me.txt最終来店日F.NnsErrValue = False
        Me.txt最終来店日F.NnsExitCheck = True
        Me.txt最終来店日F.NnsFormat = ""
        Me.txt最終来店日F.NnsMaxByte = 8
        Me.txt最終来店日F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終来店日F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終来店日F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt最終来店日F.NnsMsg = ""
        Me.txt最終来店日F.NnsNextFocus = True
        Me.txt最終来店日F.NnsOnlyChar = ""
        Me.txt最終来店日F.NnsSelAll = True
        Me.txt最終来店日F.Nnsﾏｲﾅｽ = False
        Me.txt最終来店日F.Size = New System.Drawing.Size(125, 20)
        Me.txt最終来店日F.TabIndex = 230
        Me.txt最終来店日F.Tag = "29"
        Me.txt最終来店日F.Text = "9999/99/99"
        Me.txt最終来店日F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt最終来店日F.Visible = False
        '
        'txt集計期間T
        '
        Me.txt集計期間T.BackColor = System.Drawing.SystemColors.Window
        Me.txt集計期間T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt集計期間T.Location = New System.Drawing.Point(811, 79)
        Me.txt集計期間T.MaxLength = 8
        Me.txt集計期間T.Name = "txt集計期間T"
        Me.txt集計期間T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt集計期間T.NnsDecimal = 0
        Me.txt集計期間T.NnsDefault = ""
        Me.txt集計期間T.NnsErrValue = False
        Me.txt集計期間T.NnsExitCheck = True
        Me.txt集計期間T.NnsFormat = ""
        Me.txt集計期間T.NnsMaxByte = 8
        Me.txt集計期間T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt集計期間T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt集計期間T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt集計期間T.NnsMsg = ""
        Me.txt集計期間T.NnsNextFocus = True
        Me.txt集計期間T.NnsOnlyChar = ""
        Me.txt集計期間T.NnsSelAll = True
        Me.txt集計期間T.Nnsﾏｲﾅｽ = False
        Me.txt集計期間T.Size = New System.Drawing.Size(125, 20)
        Me.txt集計期間T.TabIndex = 229
        Me.txt集計期間T.Tag = "28"
        Me.txt集計期間T.Text = "9999/99/99"
        Me.txt集計期間T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt集計期間T.Visible = False
        '
        'txt集計期間F
        '
        Me.txt集計期間F.BackColor = System.Drawing.SystemColors.Window
        Me.txt集計期間F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt集計期間F.Location = New System.Drawing.Point(643, 79)
        Me.txt集計期間F.MaxLength = 8
        Me.txt集計期間F.Name = "txt集計期間F"
        Me.txt集計期間F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt集計期間F.NnsDecimal = 0
        Me.txt集計期間F.NnsDefault = ""
        Me.txt集計期間F.NnsErrValue = False
        Me.txt集計期間F.NnsExitCheck = True
        Me.txt集計期間F.NnsFormat = ""
        Me.txt集計期間F.NnsMaxByte = 8
        Me.txt集計期間F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt集計期間F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt集計期間F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt集計期間F.NnsMsg = ""
        Me.txt集計期間F.NnsNextFocus = True
        Me.txt集計期間F.NnsOnlyChar = ""
        Me.txt集計期間F.NnsSelAll = True
        Me.txt集計期間F.Nnsﾏｲﾅｽ = False
        Me.txt集計期間F.Size = New System.Drawing.Size(125, 20)
        Me.txt集計期間F.TabIndex = 228
        Me.txt集計期間F.Tag = "27"
        Me.txt集計期間F.Text = "9999/99/99"
        Me.txt集計期間F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt集計期間F.Visible = False
        '
        'txt結婚T
        '
        Me.txt結婚T.BackColor = System.Drawing.SystemColors.Window
        Me.txt結婚T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt結婚T.Location = New System.Drawing.Point(340, 360)
        Me.txt結婚T.MaxLength = 1
        Me.txt結婚T.Name = "txt結婚T"
        Me.txt結婚T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt結婚T.NnsDecimal = 0
        Me.txt結婚T.NnsDefault = ""
        Me.txt結婚T.NnsErrValue = False
        Me.txt結婚T.NnsExitCheck = True
        Me.txt結婚T.NnsFormat = ""
        Me.txt結婚T.NnsMaxByte = 1
        Me.txt結婚T.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt結婚T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt結婚T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt結婚T.NnsMsg = ""
        Me.txt結婚T.NnsNextFocus = True
        Me.txt結婚T.NnsOnlyChar = ""
        Me.txt結婚T.NnsSelAll = True
        Me.txt結婚T.Nnsﾏｲﾅｽ = False
        Me.txt結婚T.Size = New System.Drawing.Size(125, 20)
        Me.txt結婚T.TabIndex = 221
        Me.txt結婚T.Tag = "20"
        Me.txt結婚T.Text = "9"
        Me.txt結婚T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt結婚T.Visible = False
        '
        'txt職業T
        '
        Me.txt職業T.BackColor = System.Drawing.SystemColors.Window
        Me.txt職業T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt職業T.Location = New System.Drawing.Point(340, 400)
        Me.txt職業T.MaxLength = 4
        Me.txt職業T.Name = "txt職業T"
        Me.txt職業T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt職業T.NnsDecimal = 0
        Me.txt職業T.NnsDefault = ""
        Me.txt職業T.NnsErrValue = False
        Me.txt職業T.NnsExitCheck = True
        Me.txt職業T.NnsFormat = ""
        Me.txt職業T.NnsMaxByte = 4
        Me.txt職業T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt職業T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt職業T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt職業T.NnsMsg = ""
        Me.txt職業T.NnsNextFocus = True
        Me.txt職業T.NnsOnlyChar = ""
        Me.txt職業T.NnsSelAll = True
        Me.txt職業T.Nnsﾏｲﾅｽ = False
        Me.txt職業T.Size = New System.Drawing.Size(125, 20)
        Me.txt職業T.TabIndex = 224
        Me.txt職業T.Tag = "22"
        Me.txt職業T.Text = "9999"
        Me.txt職業T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt職業T.Visible = False
        '
        'txt職業F
        '
        Me.txt職業F.BackColor = System.Drawing.SystemColors.Window
        Me.txt職業F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt職業F.Location = New System.Drawing.Point(172, 400)
        Me.txt職業F.MaxLength = 4
        Me.txt職業F.Name = "txt職業F"
        Me.txt職業F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt職業F.NnsDecimal = 0
        Me.txt職業F.NnsDefault = ""
        Me.txt職業F.NnsErrValue = False
        Me.txt職業F.NnsExitCheck = True
        Me.txt職業F.NnsFormat = ""
        Me.txt職業F.NnsMaxByte = 4
        Me.txt職業F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt職業F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt職業F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt職業F.NnsMsg = ""
        Me.txt職業F.NnsNextFocus = True
        Me.txt職業F.NnsOnlyChar = ""
        Me.txt職業F.NnsSelAll = True
        Me.txt職業F.Nnsﾏｲﾅｽ = False
        Me.txt職業F.Size = New System.Drawing.Size(125, 20)
        Me.txt職業F.TabIndex = 223
        Me.txt職業F.Tag = "21"
        Me.txt職業F.Text = "9999"
        Me.txt職業F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt職業F.Visible = False
        '
        'txt結婚F
        '
        Me.txt結婚F.BackColor = System.Drawing.SystemColors.Window
        Me.txt結婚F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt結婚F.Location = New System.Drawing.Point(172, 360)
        Me.txt結婚F.MaxLength = 1
        Me.txt結婚F.Name = "txt結婚F"
        Me.txt結婚F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt結婚F.NnsDecimal = 0
        Me.txt結婚F.NnsDefault = ""
        Me.txt結婚F.NnsErrValue = False
        Me.txt結婚F.NnsExitCheck = True
        Me.txt結婚F.NnsFormat = ""
        Me.txt結婚F.NnsMaxByte = 1
        Me.txt結婚F.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt結婚F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt結婚F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt結婚F.NnsMsg = ""
        Me.txt結婚F.NnsNextFocus = True
        Me.txt結婚F.NnsOnlyChar = ""
        Me.txt結婚F.NnsSelAll = True
        Me.txt結婚F.Nnsﾏｲﾅｽ = False
        Me.txt結婚F.Size = New System.Drawing.Size(125, 20)
        Me.txt結婚F.TabIndex = 219
        Me.txt結婚F.Tag = "19"
        Me.txt結婚F.Text = "9"
        Me.txt結婚F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt結婚F.Visible = False
        '
        'txt性別T
        '
        Me.txt性別T.BackColor = System.Drawing.SystemColors.Window
        Me.txt性別T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt性別T.Location = New System.Drawing.Point(340, 320)
        Me.txt性別T.MaxLength = 1
        Me.txt性別T.Name = "txt性別T"
        Me.txt性別T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt性別T.NnsDecimal = 0
        Me.txt性別T.NnsDefault = ""
        Me.txt性別T.NnsErrValue = False
        Me.txt性別T.NnsExitCheck = True
        Me.txt性別T.NnsFormat = ""
        Me.txt性別T.NnsMaxByte = 1
        Me.txt性別T.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt性別T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt性別T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt性別T.NnsMsg = ""
        Me.txt性別T.NnsNextFocus = True
        Me.txt性別T.NnsOnlyChar = ""
        Me.txt性別T.NnsSelAll = True
        Me.txt性別T.Nnsﾏｲﾅｽ = False
        Me.txt性別T.Size = New System.Drawing.Size(125, 20)
        Me.txt性別T.TabIndex = 218
        Me.txt性別T.Tag = "18"
        Me.txt性別T.Text = "9"
        Me.txt性別T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt性別T.Visible = False
        '
        'txt性別F
        '
        Me.txt性別F.BackColor = System.Drawing.SystemColors.Window
        Me.txt性別F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt性別F.Location = New System.Drawing.Point(172, 320)
        Me.txt性別F.MaxLength = 1
        Me.txt性別F.Name = "txt性別F"
        Me.txt性別F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt性別F.NnsDecimal = 0
        Me.txt性別F.NnsDefault = ""
        Me.txt性別F.NnsErrValue = False
        Me.txt性別F.NnsExitCheck = True
        Me.txt性別F.NnsFormat = ""
        Me.txt性別F.NnsMaxByte = 1
        Me.txt性別F.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt性別F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt性別F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt性別F.NnsMsg = ""
        Me.txt性別F.NnsNextFocus = True
        Me.txt性別F.NnsOnlyChar = ""
        Me.txt性別F.NnsSelAll = True
        Me.txt性別F.Nnsﾏｲﾅｽ = False
        Me.txt性別F.Size = New System.Drawing.Size(125, 20)
        Me.txt性別F.TabIndex = 215
        Me.txt性別F.Tag = "17"
        Me.txt性別F.Text = "9"
        Me.txt性別F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt性別F.Visible = False
        '
        'txt入会日付T
        '
        Me.txt入会日付T.BackColor = System.Drawing.SystemColors.Window
        Me.txt入会日付T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt入会日付T.Location = New System.Drawing.Point(811, 54)
        Me.txt入会日付T.MaxLength = 8
        Me.txt入会日付T.Name = "txt入会日付T"
        Me.txt入会日付T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt入会日付T.NnsDecimal = 0
        Me.txt入会日付T.NnsDefault = ""
        Me.txt入会日付T.NnsErrValue = False
        Me.txt入会日付T.NnsExitCheck = True
        Me.txt入会日付T.NnsFormat = ""
        Me.txt入会日付T.NnsMaxByte = 8
        Me.txt入会日付T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt入会日付T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt入会日付T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt入会日付T.NnsMsg = ""
        Me.txt入会日付T.NnsNextFocus = True
        Me.txt入会日付T.NnsOnlyChar = ""
        Me.txt入会日付T.NnsSelAll = True
        Me.txt入会日付T.Nnsﾏｲﾅｽ = False
        Me.txt入会日付T.Size = New System.Drawing.Size(125, 20)
        Me.txt入会日付T.TabIndex = 227
        Me.txt入会日付T.Tag = "26"
        Me.txt入会日付T.Text = "9999/99/99"
        Me.txt入会日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt入会日付T.Visible = False
        '
        'txt入会日付F
        '
        Me.txt入会日付F.BackColor = System.Drawing.SystemColors.Window
        Me.txt入会日付F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt入会日付F.Location = New System.Drawing.Point(643, 54)
        Me.txt入会日付F.MaxLength = 8
        Me.txt入会日付F.Name = "txt入会日付F"
        Me.txt入会日付F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt入会日付F.NnsDecimal = 0
        Me.txt入会日付F.NnsDefault = ""
        Me.txt入会日付F.NnsErrValue = False
        Me.txt入会日付F.NnsExitCheck = True
        Me.txt入会日付F.NnsFormat = ""
        Me.txt入会日付F.NnsMaxByte = 8
        Me.txt入会日付F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt入会日付F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt入会日付F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付
        Me.txt入会日付F.NnsMsg = ""
        Me.txt入会日付F.NnsNextFocus = True
        Me.txt入会日付F.NnsOnlyChar = ""
        Me.txt入会日付F.NnsSelAll = True
        Me.txt入会日付F.Nnsﾏｲﾅｽ = False
        Me.txt入会日付F.Size = New System.Drawing.Size(125, 20)
        Me.txt入会日付F.TabIndex = 226
        Me.txt入会日付F.Tag = "25"
        Me.txt入会日付F.Text = "9999/99/99"
        Me.txt入会日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt入会日付F.Visible = False
        '
        'txt誕生月T
        '
        Me.txt誕生月T.BackColor = System.Drawing.SystemColors.Window
        Me.txt誕生月T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt誕生月T.Location = New System.Drawing.Point(340, 295)
        Me.txt誕生月T.MaxLength = 2
        Me.txt誕生月T.Name = "txt誕生月T"
        Me.txt誕生月T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt誕生月T.NnsDecimal = 0
        Me.txt誕生月T.NnsDefault = ""
        Me.txt誕生月T.NnsErrValue = False
        Me.txt誕生月T.NnsExitCheck = True
        Me.txt誕生月T.NnsFormat = ""
        Me.txt誕生月T.NnsMaxByte = 2
        Me.txt誕生月T.NnsMaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txt誕生月T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt誕生月T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt誕生月T.NnsMsg = ""
        Me.txt誕生月T.NnsNextFocus = True
        Me.txt誕生月T.NnsOnlyChar = ""
        Me.txt誕生月T.NnsSelAll = True
        Me.txt誕生月T.Nnsﾏｲﾅｽ = False
        Me.txt誕生月T.Size = New System.Drawing.Size(125, 20)
        Me.txt誕生月T.TabIndex = 213
        Me.txt誕生月T.Tag = "16"
        Me.txt誕生月T.Text = "99"
        Me.txt誕生月T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt誕生月T.Visible = False
        '
        'txt誕生月F
        '
        Me.txt誕生月F.BackColor = System.Drawing.SystemColors.Window
        Me.txt誕生月F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt誕生月F.Location = New System.Drawing.Point(172, 295)
        Me.txt誕生月F.MaxLength = 2
        Me.txt誕生月F.Name = "txt誕生月F"
        Me.txt誕生月F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.禁止設定なし
        Me.txt誕生月F.NnsDecimal = 0
        Me.txt誕生月F.NnsDefault = ""
        Me.txt誕生月F.NnsErrValue = False
        Me.txt誕生月F.NnsExitCheck = True
        Me.txt誕生月F.NnsFormat = ""
        Me.txt誕生月F.NnsMaxByte = 2
        Me.txt誕生月F.NnsMaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txt誕生月F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt誕生月F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.整数
        Me.txt誕生月F.NnsMsg = ""
        Me.txt誕生月F.NnsNextFocus = True
        Me.txt誕生月F.NnsOnlyChar = ""
        Me.txt誕生月F.NnsSelAll = True
        Me.txt誕生月F.Nnsﾏｲﾅｽ = False
        Me.txt誕生月F.Size = New System.Drawing.Size(125, 20)
        Me.txt誕生月F.TabIndex = 211
        Me.txt誕生月F.Tag = "15"
        Me.txt誕生月F.Text = "99"
        Me.txt誕生月F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt誕生月F.Visible = False
        '
        'lbl期間買上額
        '
        Me.lbl期間買上額.BackColor = System.Drawing.Color.Transparent
        Me.lbl期間買上額.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl期間買上額.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl期間買上額.ForeColor = System.Drawing.Color.Black
        Me.lbl期間買上額.Location = New System.Drawing.Point(491, 129)
        Me.lbl期間買上額.Name = "lbl期間買上額"
        Me.lbl期間買上額.Size = New System.Drawing.Size(150, 20)
        Me.lbl期間買上額.TabIndex = 225
        Me.lbl期間買上額.Text = "期間買上額："
        Me.lbl期間買上額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl期間買上額.Visible = False
        '
        'lbl最終来店日
        '
        Me.lbl最終来店日.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終来店日.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl最終来店日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終来店日.ForeColor = System.Drawing.Color.Black
        Me.lbl最終来店日.Location = New System.Drawing.Point(491, 104)
        Me.lbl最終来店日.Name = "lbl最終来店日"
        Me.lbl最終来店日.Size = New System.Drawing.Size(150, 20)
        Me.lbl最終来店日.TabIndex = 222
        Me.lbl最終来店日.Text = "最終来店日："
        Me.lbl最終来店日.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl最終来店日.Visible = False
        '
        'lbl集計期間
        '
        Me.lbl集計期間.BackColor = System.Drawing.Color.Transparent
        Me.lbl集計期間.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl集計期間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl集計期間.ForeColor = System.Drawing.Color.Black
        Me.lbl集計期間.Location = New System.Drawing.Point(491, 79)
        Me.lbl集計期間.Name = "lbl集計期間"
        Me.lbl集計期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl集計期間.TabIndex = 220
        Me.lbl集計期間.Text = "集計期間："
        Me.lbl集計期間.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl集計期間.Visible = False
        '
        'lblランク
        '
        Me.lblランク.BackColor = System.Drawing.Color.Transparent
        Me.lblランク.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblランク.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblランク.ForeColor = System.Drawing.Color.Black
        Me.lblランク.Location = New System.Drawing.Point(20, 175)
        Me.lblランク.Name = "lblランク"
        Me.lblランク.Size = New System.Drawing.Size(150, 20)
        Me.lblランク.TabIndex = 217
        Me.lblランク.Text = "ランク："
        Me.lblランク.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblランク.Visible = False
        '
        'lbl地区
        '
        Me.lbl地区.BackColor = System.Drawing.Color.Transparent
        Me.lbl地区.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl地区.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl地区.ForeColor = System.Drawing.Color.Black
        Me.lbl地区.Location = New System.Drawing.Point(20, 135)
        Me.lbl地区.Name = "lbl地区"
        Me.lbl地区.Size = New System.Drawing.Size(150, 20)
        Me.lbl地区.TabIndex = 216
        Me.lbl地区.Text = "地区："
        Me.lbl地区.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl地区.Visible = False
        '
        'lbl職業
        '
        Me.lbl職業.BackColor = System.Drawing.Color.Transparent
        Me.lbl職業.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl職業.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl職業.ForeColor = System.Drawing.Color.Black
        Me.lbl職業.Location = New System.Drawing.Point(20, 400)
        Me.lbl職業.Name = "lbl職業"
        Me.lbl職業.Size = New System.Drawing.Size(150, 20)
        Me.lbl職業.TabIndex = 214
        Me.lbl職業.Text = "職業："
        Me.lbl職業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl職業.Visible = False
        '
        'lbl結婚
        '
        Me.lbl結婚.BackColor = System.Drawing.Color.Transparent
        Me.lbl結婚.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl結婚.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl結婚.ForeColor = System.Drawing.Color.Black
        Me.lbl結婚.Location = New System.Drawing.Point(20, 360)
        Me.lbl結婚.Name = "lbl結婚"
        Me.lbl結婚.Size = New System.Drawing.Size(150, 20)
        Me.lbl結婚.TabIndex = 212
        Me.lbl結婚.Text = "結婚："
        Me.lbl結婚.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl結婚.Visible = False
        '
        'lbl性別
        '
        Me.lbl性別.BackColor = System.Drawing.Color.Transparent
        Me.lbl性別.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl性別.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl性別.ForeColor = System.Drawing.Color.Black
        Me.lbl性別.Location = New System.Drawing.Point(20, 320)
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.Size = New System.Drawing.Size(150, 20)
        Me.lbl性別.TabIndex = 209
        Me.lbl性別.Text = "性別："
        Me.lbl性別.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl性別.Visible = False
        '
        'lbl入会日付
        '
        Me.lbl入会日付.BackColor = System.Drawing.Color.Transparent
        Me.lbl入会日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl入会日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl入会日付.ForeColor = System.Drawing.Color.Black
        Me.lbl入会日付.Location = New System.Drawing.Point(491, 54)
        Me.lbl入会日付.Name = "lbl入会日付"
        Me.lbl入会日付.Size = New System.Drawing.Size(150, 20)
        Me.lbl入会日付.TabIndex = 207
        Me.lbl入会日付.Text = "入会日付："
        Me.lbl入会日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl入会日付.Visible = False
        '
        'lbl誕生月
        '
        Me.lbl誕生月.BackColor = System.Drawing.Color.Transparent
        Me.lbl誕生月.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl誕生月.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl誕生月.ForeColor = System.Drawing.Color.Black
        Me.lbl誕生月.Location = New System.Drawing.Point(20, 295)
        Me.lbl誕生月.Name = "lbl誕生月"
        Me.lbl誕生月.Size = New System.Drawing.Size(150, 20)
        Me.lbl誕生月.TabIndex = 193
        Me.lbl誕生月.Text = "誕生月："
        Me.lbl誕生月.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl誕生月.Visible = False
        '
        'lbl抽出リスト
        '
        Me.lbl抽出リスト.BackColor = System.Drawing.Color.Transparent
        Me.lbl抽出リスト.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出リスト.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出リスト.ForeColor = System.Drawing.Color.Black
        Me.lbl抽出リスト.Location = New System.Drawing.Point(20, 255)
        Me.lbl抽出リスト.Name = "lbl抽出リスト"
        Me.lbl抽出リスト.Size = New System.Drawing.Size(150, 20)
        Me.lbl抽出リスト.TabIndex = 192
        Me.lbl抽出リスト.Text = "抽出リスト："
        Me.lbl抽出リスト.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl抽出リスト.Visible = False
        '
        'lbl商圏
        '
        Me.lbl商圏.BackColor = System.Drawing.Color.Transparent
        Me.lbl商圏.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商圏.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商圏.ForeColor = System.Drawing.Color.Black
        Me.lbl商圏.Location = New System.Drawing.Point(20, 215)
        Me.lbl商圏.Name = "lbl商圏"
        Me.lbl商圏.Size = New System.Drawing.Size(150, 20)
        Me.lbl商圏.TabIndex = 190
        Me.lbl商圏.Text = "商圏："
        Me.lbl商圏.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商圏.Visible = False
        '
        'lbl担当者
        '
        Me.lbl担当者.BackColor = System.Drawing.Color.Transparent
        Me.lbl担当者.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者.ForeColor = System.Drawing.Color.Black
        Me.lbl担当者.Location = New System.Drawing.Point(20, 95)
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.Size = New System.Drawing.Size(150, 20)
        Me.lbl担当者.TabIndex = 188
        Me.lbl担当者.Text = "担当者："
        Me.lbl担当者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl担当者.Visible = False
        '
        'lbl加入店舗
        '
        Me.lbl加入店舗.BackColor = System.Drawing.Color.Transparent
        Me.lbl加入店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl加入店舗.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl加入店舗.ForeColor = System.Drawing.Color.Black
        Me.lbl加入店舗.Location = New System.Drawing.Point(20, 55)
        Me.lbl加入店舗.Name = "lbl加入店舗"
        Me.lbl加入店舗.Size = New System.Drawing.Size(150, 20)
        Me.lbl加入店舗.TabIndex = 186
        Me.lbl加入店舗.Text = "加入店舗："
        Me.lbl加入店舗.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl加入店舗.Visible = False
        '
        'lbl加入店舗F
        '
        Me.lbl加入店舗F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl加入店舗F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl加入店舗F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl加入店舗F.ForeColor = System.Drawing.Color.Blue
        Me.lbl加入店舗F.Location = New System.Drawing.Point(172, 76)
        Me.lbl加入店舗F.Name = "lbl加入店舗F"
        Me.lbl加入店舗F.Size = New System.Drawing.Size(145, 16)
        Me.lbl加入店舗F.TabIndex = 268
        Me.lbl加入店舗F.Text = "加入店舗名"
        Me.lbl加入店舗F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl加入店舗F.Visible = False
        '
        'lbl加入店舗T
        '
        Me.lbl加入店舗T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl加入店舗T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl加入店舗T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl加入店舗T.ForeColor = System.Drawing.Color.Blue
        Me.lbl加入店舗T.Location = New System.Drawing.Point(340, 76)
        Me.lbl加入店舗T.Name = "lbl加入店舗T"
        Me.lbl加入店舗T.Size = New System.Drawing.Size(145, 16)
        Me.lbl加入店舗T.TabIndex = 269
        Me.lbl加入店舗T.Text = "加入店舗名"
        Me.lbl加入店舗T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl加入店舗T.Visible = False
        '
        'lbl担当者F
        '
        Me.lbl担当者F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl担当者F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者F.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者F.Location = New System.Drawing.Point(172, 116)
        Me.lbl担当者F.Name = "lbl担当者F"
        Me.lbl担当者F.Size = New System.Drawing.Size(145, 16)
        Me.lbl担当者F.TabIndex = 270
        Me.lbl担当者F.Text = "担当者名"
        Me.lbl担当者F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当者F.Visible = False
        '
        'lbl担当者T
        '
        Me.lbl担当者T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl担当者T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者T.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者T.Location = New System.Drawing.Point(340, 116)
        Me.lbl担当者T.Name = "lbl担当者T"
        Me.lbl担当者T.Size = New System.Drawing.Size(145, 16)
        Me.lbl担当者T.TabIndex = 271
        Me.lbl担当者T.Text = "担当者名"
        Me.lbl担当者T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当者T.Visible = False
        '
        'lbl地区F
        '
        Me.lbl地区F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl地区F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl地区F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl地区F.ForeColor = System.Drawing.Color.Blue
        Me.lbl地区F.Location = New System.Drawing.Point(172, 156)
        Me.lbl地区F.Name = "lbl地区F"

    End Sub

End Class
