Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Pdf

Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lbl地区F
        '
        Me.lbl地区F.Size = New System.Drawing.Size(145, 16)
        Me.lbl地区F.TabIndex = 272
        Me.lbl地区F.Text = "地区名"
        Me.lbl地区F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl地区F.Visible = False
        '
        'lbl地区T
        '
        Me.lbl地区T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl地区T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl地区T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl地区T.ForeColor = System.Drawing.Color.Blue
        Me.lbl地区T.Location = New System.Drawing.Point(340, 156)
        Me.lbl地区T.Name = "lbl地区T"
        Me.lbl地区T.Size = New System.Drawing.Size(145, 16)
        Me.lbl地区T.TabIndex = 273
        Me.lbl地区T.Text = "地区名"
        Me.lbl地区T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl地区T.Visible = False
        '
        'lblランクF
        '
        Me.lblランクF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblランクF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblランクF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblランクF.ForeColor = System.Drawing.Color.Blue
        Me.lblランクF.Location = New System.Drawing.Point(172, 196)
        Me.lblランクF.Name = "lblランクF"
        Me.lblランクF.Size = New System.Drawing.Size(145, 16)
        Me.lblランクF.TabIndex = 274
        Me.lblランクF.Text = "ランク名"
        Me.lblランクF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblランクF.Visible = False
        '
        'lblランクT
        '
        Me.lblランクT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblランクT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblランクT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblランクT.ForeColor = System.Drawing.Color.Blue
        Me.lblランクT.Location = New System.Drawing.Point(340, 196)
        Me.lblランクT.Name = "lblランクT"
        Me.lblランクT.Size = New System.Drawing.Size(145, 16)
        Me.lblランクT.TabIndex = 275
        Me.lblランクT.Text = "ランク名"
        Me.lblランクT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblランクT.Visible = False
        '
        'lbl商圏F
        '
        Me.lbl商圏F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl商圏F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商圏F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商圏F.ForeColor = System.Drawing.Color.Blue
        Me.lbl商圏F.Location = New System.Drawing.Point(172, 236)
        Me.lbl商圏F.Name = "lbl商圏F"
        Me.lbl商圏F.Size = New System.Drawing.Size(145, 16)
        Me.lbl商圏F.TabIndex = 276
        Me.lbl商圏F.Text = "商圏名"
        Me.lbl商圏F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商圏F.Visible = False
        '
        'lbl商圏T
        '
        Me.lbl商圏T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl商圏T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商圏T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商圏T.ForeColor = System.Drawing.Color.Blue
        Me.lbl商圏T.Location = New System.Drawing.Point(340, 236)
        Me.lbl商圏T.Name = "lbl商圏T"
        Me.lbl商圏T.Size = New System.Drawing.Size(145, 16)
        Me.lbl商圏T.TabIndex = 277
        Me.lbl商圏T.Text = "商圏名"
        Me.lbl商圏T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商圏T.Visible = False
        '
        'lbl抽出リストF
        '
        Me.lbl抽出リストF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl抽出リストF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出リストF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出リストF.ForeColor = System.Drawing.Color.Blue
        Me.lbl抽出リストF.Location = New System.Drawing.Point(172, 276)
        Me.lbl抽出リストF.Name = "lbl抽出リストF"
        Me.lbl抽出リストF.Size = New System.Drawing.Size(145, 16)
        Me.lbl抽出リストF.TabIndex = 278
        Me.lbl抽出リストF.Text = "抽出リスト名"
        Me.lbl抽出リストF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl抽出リストF.Visible = False
        '
        'lbl抽出リストT
        '
        Me.lbl抽出リストT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl抽出リストT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出リストT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出リストT.ForeColor = System.Drawing.Color.Blue
        Me.lbl抽出リストT.Location = New System.Drawing.Point(340, 276)
        Me.lbl抽出リストT.Name = "lbl抽出リストT"
        Me.lbl抽出リストT.Size = New System.Drawing.Size(145, 16)
        Me.lbl抽出リストT.TabIndex = 279
        Me.lbl抽出リストT.Text = "抽出リスト名"
        Me.lbl抽出リストT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl抽出リストT.Visible = False
        '
        'Tab売上選択
        '
        Me.Tab売上選択.BackColor = System.Drawing.Color.LightGray
        Me.Tab売上選択.Controls.Add(Me.lbl売上単価から)
        Me.Tab売上選択.Controls.Add(Me.txt売上単価T)
        Me.Tab売上選択.Controls.Add(Me.txt売上単価F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上単価)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu16)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu15)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu8)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu12)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu7)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu14)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu4)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu11)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu6)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu13)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu3)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu10)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu5)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu9)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu2)
        Me.Tab売上選択.Controls.Add(Me.ItemHoyu1)
        Me.Tab売上選択.Controls.Add(Me.GroupBox1)
        Me.Tab売上選択.Controls.Add(Me.txt売上品番T)
        Me.Tab売上選択.Controls.Add(Me.txt売上品番F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番から)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番T)
        Me.Tab売上選択.Controls.Add(Me.txt売上商品T)
        Me.Tab売上選択.Controls.Add(Me.txt売上商品F)
        Me.Tab売上選択.Controls.Add(Me.txt売上部門T)
        Me.Tab売上選択.Controls.Add(Me.txt売上部門F)
        Me.Tab売上選択.Controls.Add(Me.txt売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.txt売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.btn売上部門)
        Me.Tab売上選択.Controls.Add(Me.lbl売上回数から)
        Me.Tab売上選択.Controls.Add(Me.txt売上回数T)
        Me.Tab売上選択.Controls.Add(Me.txt売上回数F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上回数)
        Me.Tab売上選択.Controls.Add(Me.lbl売上金額から)
        Me.Tab売上選択.Controls.Add(Me.txt売上金額T)
        Me.Tab売上選択.Controls.Add(Me.txt売上金額F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上金額)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上商品T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上商品F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上部門T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上部門F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上日付から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上日付T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上日付F)
        Me.Tab売上選択.Controls.Add(Me.txt売上日付T)
        Me.Tab売上選択.Controls.Add(Me.txt売上日付F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上日付)
        Me.Tab売上選択.Controls.Add(Me.GrpBoxTax)
        Me.Tab売上選択.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tab売上選択.ForeColor = System.Drawing.Color.Black
        Me.Tab売上選択.Location = New System.Drawing.Point(4, 34)
        Me.Tab売上選択.Name = "Tab売上選択"
        Me.Tab売上選択.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab売上選択.Size = New System.Drawing.Size(976, 394)
        Me.Tab売上選択.TabIndex = 1
        Me.Tab売上選択.Text = "売上部門"
        Me.Tab売上選択.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbnUri2)
        Me.GroupBox1.Controls.Add(Me.RbnUri1)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(250, 342)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 52)
        Me.GroupBox1.TabIndex = 313
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "抽出方法"
        '
        'RbnUri2
        '
        Me.RbnUri2.AutoSize = True
        Me.RbnUri2.ForeColor = System.Drawing.Color.Black
        Me.RbnUri2.Location = New System.Drawing.Point(288, 22)
        Me.RbnUri2.Name = "RbnUri2"
        Me.RbnUri2.Size = New System.Drawing.Size(147, 23)
        Me.RbnUri2.TabIndex = 1
        Me.RbnUri2.TabStop = True
        Me.RbnUri2.Text = "上記条件以外"
        Me.RbnUri2.UseVisualStyleBackColor = True
        '
        'RbnUri1
        '
        Me.RbnUri1.AutoSize = True
        Me.RbnUri1.ForeColor = System.Drawing.Color.Black
        Me.RbnUri1.Location = New System.Drawing.Point(130, 22)
        Me.RbnUri1.Name = "RbnUri1"
        Me.RbnUri1.Size = New System.Drawing.Size(107, 23)
        Me.RbnUri1.TabIndex = 0
        Me.RbnUri1.TabStop = True
        Me.RbnUri1.Text = "上記条件"
        Me.RbnUri1.UseVisualStyleBackColor = True
        '
        'txt売上品番T
        '
        Me.txt売上品番T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上品番T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上品番T.Location = New System.Drawing.Point(371, 205)
        Me.txt売上品番T.MaxLength = 15
        Me.txt売上品番T.Name = "txt売上品番T"
        Me.txt売上品番T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上品番T.NnsDecimal = 0
        Me.txt売上品番T.NnsDefault = ""
        Me.txt売上品番T.NnsErrValue = False
        Me.txt売上品番T.NnsExitCheck = True
        Me.txt売上品番T.NnsFormat = ""
        Me.txt売上品番T.NnsMaxByte = 15
        Me.txt売上品番T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上品番T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上品番T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.なんでもOK
        Me.txt売上品番T.NnsMsg = ""
        Me.txt売上品番T.NnsNextFocus = True
        Me.txt売上品番T.NnsOnlyChar = ""
        Me.txt売上品番T.NnsSelAll = True
        Me.txt売上品番T.Nnsﾏｲﾅｽ = False
        Me.txt売上品番T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上品番T.TabIndex = 309
        Me.txt売上品番T.Tag = "64"
        Me.txt売上品番T.Text = "99999"
        Me.txt売上品番T.Visible = False
        '
        'txt売上品番F
        '
        Me.txt売上品番F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上品番F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上品番F.Location = New System.Drawing.Point(203, 205)
        Me.txt売上品番F.MaxLength = 15
        Me.txt売上品番F.Name = "txt売上品番F"
        Me.txt売上品番F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上品番F.NnsDecimal = 0
        Me.txt売上品番F.NnsDefault = ""
        Me.txt売上品番F.NnsErrValue = False
        Me.txt売上品番F.NnsExitCheck = True
        Me.txt売上品番F.NnsFormat = ""
        Me.txt売上品番F.NnsMaxByte = 15
        Me.txt売上品番F.NnsMaxValue = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.txt売上品番F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上品番F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.なんでもOK
        Me.txt売上品番F.NnsMsg = "範囲エラー"
        Me.txt売上品番F.NnsNextFocus = True
        Me.txt売上品番F.NnsOnlyChar = ""
        Me.txt売上品番F.NnsSelAll = True
        Me.txt売上品番F.Nnsﾏｲﾅｽ = False
        Me.txt売上品番F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上品番F.TabIndex = 308
        Me.txt売上品番F.Tag = "63"
        Me.txt売上品番F.Text = "123456789012345"
        Me.txt売上品番F.Visible = False
        '
        'lbl売上品番から
        '
        Me.lbl売上品番から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上品番から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上品番から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上品番から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上品番から.Location = New System.Drawing.Point(348, 205)
        Me.lbl売上品番から.Name = "lbl売上品番から"
        Me.lbl売上品番から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上品番から.TabIndex = 310
        Me.lbl売上品番から.Text = "～"
        Me.lbl売上品番から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上品番から.Visible = False
        '
        'lbl売上品番
        '
        Me.lbl売上品番.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上品番.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上品番.ForeColor = System.Drawing.Color.Black
        Me.lbl売上品番.Location = New System.Drawing.Point(51, 205)
        Me.lbl売上品番.Name = "lbl売上品番"
        Me.lbl売上品番.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上品番.TabIndex = 307
        Me.lbl売上品番.Text = "売上品番："
        Me.lbl売上品番.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上品番.Visible = False
        '
        'lbl売上品番F
        '
        Me.lbl売上品番F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上品番F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上品番F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上品番F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上品番F.Location = New System.Drawing.Point(203, 226)
        Me.lbl売上品番F.Name = "lbl売上品番F"
        Me.lbl売上品番F.Size = New System.Drawing.Size(125, 19)
        Me.lbl売上品番F.TabIndex = 311
        Me.lbl売上品番F.Text = "加入店舗名"
        Me.lbl売上品番F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上品番F.Visible = False
        '
        'lbl売上品番T
        '
        Me.lbl売上品番T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上品番T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上品番T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上品番T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上品番T.Location = New System.Drawing.Point(371, 225)
        Me.lbl売上品番T.Name = "lbl売上品番T"
        Me.lbl売上品番T.Size = New System.Drawing.Size(125, 16)
        Me.lbl売上品番T.TabIndex = 312
        Me.lbl売上品番T.Text = "加入店舗名"
        Me.lbl売上品番T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上品番T.Visible = False
        '
        'txt売上商品T
        '
        Me.txt売上商品T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上商品T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上商品T.Location = New System.Drawing.Point(351, 143)
        Me.txt売上商品T.MaxLength = 5
        Me.txt売上商品T.Name = "txt売上商品T"
        Me.txt売上商品T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上商品T.NnsDecimal = 0
        Me.txt売上商品T.NnsDefault = ""
        Me.txt売上商品T.NnsErrValue = False
        Me.txt売上商品T.NnsExitCheck = True
        Me.txt売上商品T.NnsFormat = ""
        Me.txt売上商品T.NnsMaxByte = 5
        Me.txt売上商品T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上商品T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上商品T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上商品T.NnsMsg = ""
        Me.txt売上商品T.NnsNextFocus = True
        Me.txt売上商品T.NnsOnlyChar = ""
        Me.txt売上商品T.NnsSelAll = True
        Me.txt売上商品T.Nnsﾏｲﾅｽ = False
        Me.txt売上商品T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上商品T.TabIndex = 291
        Me.txt売上商品T.Tag = "52"
        Me.txt売上商品T.Text = "99999"
        Me.txt売上商品T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上商品T.Visible = False
        '
        'txt売上商品F
        '
        Me.txt売上商品F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上商品F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上商品F.Location = New System.Drawing.Point(183, 143)
        Me.txt売上商品F.MaxLength = 5
        Me.txt売上商品F.Name = "txt売上商品F"
        Me.txt売上商品F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上商品F.NnsDecimal = 0
        Me.txt売上商品F.NnsDefault = ""
        Me.txt売上商品F.NnsErrValue = False
        Me.txt売上商品F.NnsExitCheck = True
        Me.txt売上商品F.NnsFormat = ""
        Me.txt売上商品F.NnsMaxByte = 5
        Me.txt売上商品F.NnsMaxValue = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.txt売上商品F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上商品F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上商品F.NnsMsg = "範囲エラー"
        Me.txt売上商品F.NnsNextFocus = True
        Me.txt売上商品F.NnsOnlyChar = ""
        Me.txt売上商品F.NnsSelAll = True
        Me.txt売上商品F.Nnsﾏｲﾅｽ = False
        Me.txt売上商品F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上商品F.TabIndex = 290
        Me.txt売上商品F.Tag = "51"
        Me.txt売上商品F.Text = "99999"
        Me.txt売上商品F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上商品F.Visible = False
        '
        'txt売上部門T
        '
        Me.txt売上部門T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上部門T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上部門T.Location = New System.Drawing.Point(351, 99)
        Me.txt売上部門T.MaxLength = 5
        Me.txt売上部門T.Name = "txt売上部門T"
        Me.txt売上部門T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上部門T.NnsDecimal = 0
        Me.txt売上部門T.NnsDefault = ""
        Me.txt売上部門T.NnsErrValue = False
        Me.txt売上部門T.NnsExitCheck = True
        Me.txt売上部門T.NnsFormat = ""
        Me.txt売上部門T.NnsMaxByte = 5
        Me.txt売上部門T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上部門T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上部門T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上部門T.NnsMsg = ""
        Me.txt売上部門T.NnsNextFocus = True
        Me.txt売上部門T.NnsOnlyChar = ""
        Me.txt売上部門T.NnsSelAll = True
        Me.txt売上部門T.Nnsﾏｲﾅｽ = False
        Me.txt売上部門T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上部門T.TabIndex = 283
        Me.txt売上部門T.Tag = "50"
        Me.txt売上部門T.Text = "99999"
        Me.txt売上部門T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上部門T.Visible = False
        '
        'txt売上部門F
        '
        Me.txt売上部門F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上部門F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上部門F.Location = New System.Drawing.Point(183, 99)
        Me.txt売上部門F.MaxLength = 5
        Me.txt売上部門F.Name = "txt売上部門F"
        Me.txt売上部門F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上部門F.NnsDecimal = 0
        Me.txt売上部門F.NnsDefault = ""
        Me.txt売上部門F.NnsErrValue = False
        Me.txt売上部門F.NnsExitCheck = True
        Me.txt売上部門F.NnsFormat = ""
        Me.txt売上部門F.NnsMaxByte = 5
        Me.txt売上部門F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上部門F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上部門F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上部門F.NnsMsg = "範囲エラー"
        Me.txt売上部門F.NnsNextFocus = True
        Me.txt売上部門F.NnsOnlyChar = ""
        Me.txt売上部門F.NnsSelAll = True
        Me.txt売上部門F.Nnsﾏｲﾅｽ = False
        Me.txt売上部門F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上部門F.TabIndex = 282
        Me.txt売上部門F.Tag = "49"
        Me.txt売上部門F.Text = "99999"
        Me.txt売上部門F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上部門F.Visible = False
        '
        'txt売上店舗T
        '
        Me.txt売上店舗T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上店舗T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上店舗T.Location = New System.Drawing.Point(351, 55)
        Me.txt売上店舗T.MaxLength = 5
        Me.txt売上店舗T.Name = "txt売上店舗T"
        Me.txt売上店舗T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上店舗T.NnsDecimal = 0
        Me.txt売上店舗T.NnsDefault = ""
        Me.txt売上店舗T.NnsErrValue = False
        Me.txt売上店舗T.NnsExitCheck = True
        Me.txt売上店舗T.NnsFormat = ""
        Me.txt売上店舗T.NnsMaxByte = 5
        Me.txt売上店舗T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上店舗T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上店舗T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上店舗T.NnsMsg = ""
        Me.txt売上店舗T.NnsNextFocus = True
        Me.txt売上店舗T.NnsOnlyChar = ""
        Me.txt売上店舗T.NnsSelAll = True
        Me.txt売上店舗T.Nnsﾏｲﾅｽ = False
        Me.txt売上店舗T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上店舗T.TabIndex = 275
        Me.txt売上店舗T.Tag = "48"
        Me.txt売上店舗T.Text = "99999"
        Me.txt売上店舗T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上店舗T.Visible = False
        '
        'txt売上店舗F
        '
        Me.txt売上店舗F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上店舗F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上店舗F.Location = New System.Drawing.Point(183, 55)
        Me.txt売上店舗F.MaxLength = 5
        Me.txt売上店舗F.Name = "txt売上店舗F"
        Me.txt売上店舗F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上店舗F.NnsDecimal = 0
        Me.txt売上店舗F.NnsDefault = ""
        Me.txt売上店舗F.NnsErrValue = False
        Me.txt売上店舗F.NnsExitCheck = True
        Me.txt売上店舗F.NnsFormat = ""
        Me.txt売上店舗F.NnsMaxByte = 5
        Me.txt売上店舗F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上店舗F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上店舗F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上店舗F.NnsMsg = "範囲エラー"
        Me.txt売上店舗F.NnsNextFocus = True
        Me.txt売上店舗F.NnsOnlyChar = ""
        Me.txt売上店舗F.NnsSelAll = True
        Me.txt売上店舗F.Nnsﾏｲﾅｽ = False
        Me.txt売上店舗F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上店舗F.TabIndex = 274
        Me.txt売上店舗F.Tag = "47"
        Me.txt売上店舗F.Text = "99999"
        Me.txt売上店舗F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上店舗F.Visible = False
        '
        'btn売上部門
        '
        Me.btn売上部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.btn売上部門.Location = New System.Drawing.Point(31, 115)
        Me.btn売上部門.Name = "btn売上部門"
        Me.btn売上部門.Size = New System.Drawing.Size(150, 25)
        Me.btn売上部門.TabIndex = 305
        Me.btn売上部門.TabStop = False
        Me.btn売上部門.Text = "売上部門"
        Me.btn売上部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn売上部門.UseVisualStyleBackColor = True
        Me.btn売上部門.Visible = False
        '
        'lbl売上回数から
        '
        Me.lbl売上回数から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上回数から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上回数から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上回数から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上回数から.Location = New System.Drawing.Point(288, 321)
        Me.lbl売上回数から.Name = "lbl売上回数から"
        Me.lbl売上回数から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上回数から.TabIndex = 304
        Me.lbl売上回数から.Text = "～"
        Me.lbl売上回数から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上回数から.Visible = False
        '
        'txt売上回数T
        '
        Me.txt売上回数T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上回数T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上回数T.Location = New System.Drawing.Point(328, 321)
        Me.txt売上回数T.MaxLength = 5
        Me.txt売上回数T.Name = "txt売上回数T"
        Me.txt売上回数T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上回数T.NnsDecimal = 0
        Me.txt売上回数T.NnsDefault = ""
        Me.txt売上回数T.NnsErrValue = False
        Me.txt売上回数T.NnsExitCheck = True
        Me.txt売上回数T.NnsFormat = ""
        Me.txt売上回数T.NnsMaxByte = 5
        Me.txt売上回数T.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txt売上回数T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上回数T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上回数T.NnsMsg = ""
        Me.txt売上回数T.NnsNextFocus = True
        Me.txt売上回数T.NnsOnlyChar = ""
        Me.txt売上回数T.NnsSelAll = True
        Me.txt売上回数T.Nnsﾏｲﾅｽ = False
        Me.txt売上回数T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上回数T.TabIndex = 303
        Me.txt売上回数T.Tag = "60"
        Me.txt売上回数T.Text = "99999"
        Me.txt売上回数T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上回数T.Visible = False
        '
        'txt売上回数F
        '
        Me.txt売上回数F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上回数F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上回数F.Location = New System.Drawing.Point(160, 321)
        Me.txt売上回数F.MaxLength = 5
        Me.txt売上回数F.Name = "txt売上回数F"
        Me.txt売上回数F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上回数F.NnsDecimal = 0
        Me.txt売上回数F.NnsDefault = ""
        Me.txt売上回数F.NnsErrValue = False
        Me.txt売上回数F.NnsExitCheck = True
        Me.txt売上回数F.NnsFormat = ""
        Me.txt売上回数F.NnsMaxByte = 5
        Me.txt売上回数F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt売上回数F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上回数F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上回数F.NnsMsg = "範囲エラー"
        Me.txt売上回数F.NnsNextFocus = True
        Me.txt売上回数F.NnsOnlyChar = ""
        Me.txt売上回数F.NnsSelAll = True
        Me.txt売上回数F.Nnsﾏｲﾅｽ = False
        Me.txt売上回数F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上回数F.TabIndex = 302
        Me.txt売上回数F.Tag = "59"
        Me.txt売上回数F.Text = "99999"
        Me.txt売上回数F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上回数F.Visible = False
        '
        'lbl売上回数
        '
        Me.lbl売上回数.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上回数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上回数.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上回数.ForeColor = System.Drawing.Color.Black
        Me.lbl売上回数.Location = New System.Drawing.Point(10, 321)
        Me.lbl売上回数.Name = "lbl売上回数"
        Me.lbl売上回数.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上回数.TabIndex = 301
        Me.lbl売上回数.Text = "売上回数："
        Me.lbl売上回数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上回数.Visible = False
        '
        'lbl売上金額から
        '
        Me.lbl売上金額から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上金額から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上金額から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上金額から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上金額から.Location = New System.Drawing.Point(322, 289)
        Me.lbl売上金額から.Name = "lbl売上金額から"
        Me.lbl売上金額から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上金額から.TabIndex = 300
        Me.lbl売上金額から.Text = "～"
        Me.lbl売上金額から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上金額から.Visible = False
        '
        'txt売上金額T
        '
        Me.txt売上金額T.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上金額T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上金額T.Location = New System.Drawing.Point(362, 289)
        Me.txt売上金額T.MaxLength = 8
        Me.txt売上金額T.Name = "txt売上金額T"
        Me.txt売上金額T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上金額T.NnsDecimal = 0
        Me.txt売上金額T.NnsDefault = ""
        Me.txt売上金額T.NnsErrValue = False
        Me.txt売上金額T.NnsExitCheck = True
        Me.txt売上金額T.NnsFormat = ""
        Me.txt売上金額T.NnsMaxByte = 8
        Me.txt売上金額T.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txt売上金額T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上金額T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上金額T.NnsMsg = ""
        Me.txt売上金額T.NnsNextFocus = True
        Me.txt売上金額T.NnsOnlyChar = ""
        Me.txt売上金額T.NnsSelAll = True
        Me.txt売上金額T.Nnsﾏｲﾅｽ = False
        Me.txt売上金額T.Size = New System.Drawing.Size(125, 20)
        Me.txt売上金額T.TabIndex = 299
        Me.txt売上金額T.Tag = "54"
        Me.txt売上金額T.Text = "99999"
        Me.txt売上金額T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上金額T.Visible = False
        '
        'txt売上金額F
        '
        Me.txt売上金額F.BackColor = System.Drawing.SystemColors.Window
        Me.txt売上金額F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上金額F.Location = New System.Drawing.Point(194, 289)
        Me.txt売上金額F.MaxLength = 8
        Me.txt売上金額F.Name = "txt売上金額F"
        Me.txt売上金額F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.なんでもOK
        Me.txt売上金額F.NnsDecimal = 0
        Me.txt売上金額F.NnsDefault = ""
        Me.txt売上金額F.NnsErrValue = False
        Me.txt売上金額F.NnsExitCheck = True
        Me.txt売上金額F.NnsFormat = "#,##0"
        Me.txt売上金額F.NnsMaxByte = 8
        Me.txt売上金額F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt売上金額F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上金額F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.英数のみ
        Me.txt売上金額F.NnsMsg = "範囲エラー"
        Me.txt売上金額F.NnsNextFocus = True
        Me.txt売上金額F.NnsOnlyChar = ""
        Me.txt売上金額F.NnsSelAll = True
        Me.txt売上金額F.Nnsﾏｲﾅｽ = False
        Me.txt売上金額F.Size = New System.Drawing.Size(125, 20)
        Me.txt売上金額F.TabIndex = 298
        Me.txt売上金額F.Tag = "53"
        Me.txt売上金額F.Text = "99999"
        Me.txt売上金額F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt売上金額F.Visible = False
        '
        'lbl売上金額
        '
        Me.lbl売上金額.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上金額.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上金額.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上金額.ForeColor = System.Drawing.Color.Black
        Me.lbl売上金額.Location = New System.Drawing.Point(42, 289)
        Me.lbl売上金額.Name = "lbl売上金額"
        Me.lbl売上金額.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上金額.TabIndex = 297
        Me.lbl売上金額.Text = "売上金額："
        Me.lbl売上金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上金額.Visible = False
        '
        'lbl売上商品から
        '
        Me.lbl売上商品から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上商品から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上商品から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上商品から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上商品から.Location = New System.Drawing.Point(328, 143)
        Me.lbl売上商品から.Name = "lbl売上商品から"
        Me.lbl売上商品から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上商品から.TabIndex = 292
        Me.lbl売上商品から.Text = "～"
        Me.lbl売上商品から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上商品から.Visible = False
        '
        'cbo売上商品T
        '
        Me.cbo売上商品T.FormattingEnabled = True
        Me.cbo売上商品T.Location = New System.Drawing.Point(476, 143)
        Me.cbo売上商品T.Name = "cbo売上商品T"
        Me.cbo売上商品T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上商品T.TabIndex = 288
        Me.cbo売上商品T.TabStop = False
        Me.cbo売上商品T.Tag = "4"
        Me.cbo売上商品T.Visible = False
        '
        'cbo売上商品F
        '
        Me.cbo売上商品F.FormattingEnabled = True
        Me.cbo売上商品F.Location = New System.Drawing.Point(308, 143)
        Me.cbo売上商品F.Name = "cbo売上商品F"
        Me.cbo売上商品F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上商品F.TabIndex = 287
        Me.cbo売上商品F.TabStop = False
        Me.cbo売上商品F.Tag = "3"
        Me.cbo売上商品F.Visible = False
        '
        'lbl売上商品
        '
        Me.lbl売上商品.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上商品.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上商品.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上商品.ForeColor = System.Drawing.Color.Black
        Me.lbl売上商品.Location = New System.Drawing.Point(31, 143)
        Me.lbl売上商品.Name = "lbl売上商品"
        Me.lbl売上商品.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上商品.TabIndex = 289
        Me.lbl売上商品.Text = "売上商品："
        Me.lbl売上商品.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上商品.Visible = False
        '
        'lbl売上商品F
        '
        Me.lbl売上商品F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上商品F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上商品F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上商品F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上商品F.Location = New System.Drawing.Point(183, 164)
        Me.lbl売上商品F.Name = "lbl売上商品F"
        Me.lbl売上商品F.Size = New System.Drawing.Size(312, 19)
        Me.lbl売上商品F.TabIndex = 293
        Me.lbl売上商品F.Text = "加入店舗名"
        Me.lbl売上商品F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上商品F.Visible = False
        '
        'lbl売上商品T
        '
        Me.lbl売上商品T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上商品T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上商品T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上商品T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上商品T.Location = New System.Drawing.Point(351, 183)
        Me.lbl売上商品T.Name = "lbl売上商品T"
        Me.lbl売上商品T.Size = New System.Drawing.Size(145, 16)
        Me.lbl売上商品T.TabIndex = 294
        Me.lbl売上商品T.Text = "加入店舗名"
        Me.lbl売上商品T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上商品T.Visible = False
        '
        'lbl売上部門から
        '
        Me.lbl売上部門から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上部門から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上部門から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上部門から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上部門から.Location = New System.Drawing.Point(328, 99)
        Me.lbl売上部門から.Name = "lbl売上部門から"
        Me.lbl売上部門から.Size = New System.Drawing.Size(22, 20)
        Me.lbl売上部門から.TabIndex = 284
        Me.lbl売上部門から.Text = "～"
        Me.lbl売上部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上部門から.Visible = False
        '
        'cbo売上部門T
        '
        Me.cbo売上部門T.FormattingEnabled = True
        Me.cbo売上部門T.Location = New System.Drawing.Point(476, 99)
        Me.cbo売上部門T.Name = "cbo売上部門T"
        Me.cbo売上部門T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上部門T.TabIndex = 280
        Me.cbo売上部門T.TabStop = False
        Me.cbo売上部門T.Tag = "4"
        Me.cbo売上部門T.Visible = False
        '
        'cbo売上部門F
        '
        Me.cbo売上部門F.FormattingEnabled = True
        Me.cbo売上部門F.Location = New System.Drawing.Point(308, 99)
        Me.cbo売上部門F.Name = "cbo売上部門F"
        Me.cbo売上部門F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上部門F.TabIndex = 279
        Me.cbo売上部門F.TabStop = False
        Me.cbo売上部門F.Tag = "3"
        Me.cbo売上部門F.Visible = False
        '
        'lbl売上部門
        '
        Me.lbl売上部門.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上部門.ForeColor = System.Drawing.Color.Black
        Me.lbl売上部門.Location = New System.Drawing.Point(31, 99)
        Me.lbl売上部門.Name = "lbl売上部門"
        Me.lbl売上部門.Size = New System.Drawing.Size(150, 20)
        Me.lbl売上部門.TabIndex = 281
        Me.lbl売上部門.Text = "売上部門："
        Me.lbl売上部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl売上部門.Visible = False
        '
        'lbl売上部門F
        '
        Me.lbl売上部門F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上部門F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上部門F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上部門F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上部門F.Location = New System.Drawing.Point(183, 120)
        Me.lbl売上部門F.Name = "lbl売上部門F"
        Me.lbl売上部門F.Size = New System.Drawing.Size(145, 16)
        Me.lbl売上部門F.TabIndex = 285
        Me.lbl売上部門F.Text = "加入店舗名"
        Me.lbl売上部門F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上部門F.Visible = False
        '
        'lbl売上部門T
        '
        Me.lbl売上部門T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl売上部門T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上部門T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上部門T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上部門T.Location = New System.Drawing.Point(351, 120)
        Me.lbl売上部門T.Name = "lbl売上部門T"
        Me.lbl売上部門T.Size = New System.Drawing.Size(145, 16)
        Me.lbl売上部門T.TabIndex = 286
        Me.lbl売上部門T.Text = "加入店舗名"
        Me.lbl売上部門T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上部門T.Visible = False
        '
        'lbl売上店舗から
        '
        Me.lbl売上店舗から.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上店舗から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上店舗から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上店舗から.ForeColor = System.Drawing.Color.Black
        Me.lbl売上店舗から.Location = New System.Drawing.Point(328, 55)
        Me.lbl売上店舗から.Name = "lbl売上店舗から"
        Me.lbl売上店舗から.Size = New System.Drawing.Size(22, 20)
    End Sub

End Class
