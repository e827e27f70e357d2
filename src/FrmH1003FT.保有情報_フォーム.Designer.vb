Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        '
        'ItemHoyu11
        '
        Me.ItemHoyu11.NnsOnlyChar = ""
        Me.ItemHoyu11.NnsSelAll = True
        Me.ItemHoyu11.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu11.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu11.TabIndex = 314
        '
        'ItemHoyu6
        '
        Me.ItemHoyu6.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu6.ItemText = "保有情報 ： "
        Me.ItemHoyu6.Location = New System.Drawing.Point(507, 110)
        Me.ItemHoyu6.Name = "ItemHoyu6"
        Me.ItemHoyu6.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu6.NnsDecimal = 0
        Me.ItemHoyu6.NnsDefault = ""
        Me.ItemHoyu6.NnsErrValue = False
        Me.ItemHoyu6.NnsExitCheck = True
        Me.ItemHoyu6.NnsFormat = ""
        Me.ItemHoyu6.NnsMaxByte = 5
        Me.ItemHoyu6.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu6.NnsMinus = False
        Me.ItemHoyu6.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu6.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu6.NnsMsg = "範囲エラー"
        Me.ItemHoyu6.NnsNextFocus = True
        Me.ItemHoyu6.NnsOnlyChar = ""
        Me.ItemHoyu6.NnsSelAll = True
        Me.ItemHoyu6.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu6.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu6.TabIndex = 314
        '
        'ItemHoyu13
        '
        Me.ItemHoyu13.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu13.ItemText = "保有情報 ： "
        Me.ItemHoyu13.Location = New System.Drawing.Point(507, 259)
        Me.ItemHoyu13.Name = "ItemHoyu13"
        Me.ItemHoyu13.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu13.NnsDecimal = 0
        Me.ItemHoyu13.NnsDefault = ""
        Me.ItemHoyu13.NnsErrValue = False
        Me.ItemHoyu13.NnsExitCheck = True
        Me.ItemHoyu13.NnsFormat = ""
        Me.ItemHoyu13.NnsMaxByte = 5
        Me.ItemHoyu13.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu13.NnsMinus = False
        Me.ItemHoyu13.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu13.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu13.NnsMsg = "範囲エラー"
        Me.ItemHoyu13.NnsNextFocus = True
        Me.ItemHoyu13.NnsOnlyChar = ""
        Me.ItemHoyu13.NnsSelAll = True
        Me.ItemHoyu13.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu13.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu13.TabIndex = 314
        '
        'ItemHoyu3
        '
        Me.ItemHoyu3.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu3.ItemText = "保有情報 ： "
        Me.ItemHoyu3.Location = New System.Drawing.Point(507, 44)
        Me.ItemHoyu3.Name = "ItemHoyu3"
        Me.ItemHoyu3.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu3.NnsDecimal = 0
        Me.ItemHoyu3.NnsDefault = ""
        Me.ItemHoyu3.NnsErrValue = False
        Me.ItemHoyu3.NnsExitCheck = True
        Me.ItemHoyu3.NnsFormat = ""
        Me.ItemHoyu3.NnsMaxByte = 5
        Me.ItemHoyu3.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu3.NnsMinus = False
        Me.ItemHoyu3.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu3.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu3.NnsMsg = "範囲エラー"
        Me.ItemHoyu3.NnsNextFocus = True
        Me.ItemHoyu3.NnsOnlyChar = ""
        Me.ItemHoyu3.NnsSelAll = True
        Me.ItemHoyu3.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu3.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu3.TabIndex = 314
        '
        'ItemHoyu10
        '
        Me.ItemHoyu10.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu10.ItemText = "保有情報 ： "
        Me.ItemHoyu10.Location = New System.Drawing.Point(507, 195)
        Me.ItemHoyu10.Name = "ItemHoyu10"
        Me.ItemHoyu10.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu10.NnsDecimal = 0
        Me.ItemHoyu10.NnsDefault = ""
        Me.ItemHoyu10.NnsErrValue = False
        Me.ItemHoyu10.NnsExitCheck = True
        Me.ItemHoyu10.NnsFormat = ""
        Me.ItemHoyu10.NnsMaxByte = 5
        Me.ItemHoyu10.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu10.NnsMinus = False
        Me.ItemHoyu10.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu10.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu10.NnsMsg = "範囲エラー"
        Me.ItemHoyu10.NnsNextFocus = True
        Me.ItemHoyu10.NnsOnlyChar = ""
        Me.ItemHoyu10.NnsSelAll = True
        Me.ItemHoyu10.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu10.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu10.TabIndex = 314
        '
        'ItemHoyu5
        '
        Me.ItemHoyu5.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu5.ItemText = "保有情報 ： "
        Me.ItemHoyu5.Location = New System.Drawing.Point(507, 91)
        Me.ItemHoyu5.Name = "ItemHoyu5"
        Me.ItemHoyu5.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu5.NnsDecimal = 0
        Me.ItemHoyu5.NnsDefault = ""
        Me.ItemHoyu5.NnsErrValue = False
        Me.ItemHoyu5.NnsExitCheck = True
        Me.ItemHoyu5.NnsFormat = ""
        Me.ItemHoyu5.NnsMaxByte = 5
        Me.ItemHoyu5.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu5.NnsMinus = False
        Me.ItemHoyu5.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu5.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu5.NnsMsg = "範囲エラー"
        Me.ItemHoyu5.NnsNextFocus = True
        Me.ItemHoyu5.NnsOnlyChar = ""
        Me.ItemHoyu5.NnsSelAll = True
        Me.ItemHoyu5.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu5.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu5.TabIndex = 314
        '
        'ItemHoyu9
        '
        Me.ItemHoyu9.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu9.ItemText = "保有情報 ： "
        Me.ItemHoyu9.Location = New System.Drawing.Point(507, 176)
        Me.ItemHoyu9.Name = "ItemHoyu9"
        Me.ItemHoyu9.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu9.NnsDecimal = 0
        Me.ItemHoyu9.NnsDefault = ""
        Me.ItemHoyu9.NnsErrValue = False
        Me.ItemHoyu9.NnsExitCheck = True
        Me.ItemHoyu9.NnsFormat = ""
        Me.ItemHoyu9.NnsMaxByte = 5
        Me.ItemHoyu9.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu9.NnsMinus = False
        Me.ItemHoyu9.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu9.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu9.NnsMsg = "範囲エラー"
        Me.ItemHoyu9.NnsNextFocus = True
        Me.ItemHoyu9.NnsOnlyChar = ""
        Me.ItemHoyu9.NnsSelAll = True
        Me.ItemHoyu9.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu9.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu9.TabIndex = 314
        '
        'ItemHoyu2
        '
        Me.ItemHoyu2.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu2.ItemText = "保有情報 ： "
        Me.ItemHoyu2.Location = New System.Drawing.Point(507, 27)
        Me.ItemHoyu2.Name = "ItemHoyu2"
        Me.ItemHoyu2.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu2.NnsDecimal = 0
        Me.ItemHoyu2.NnsDefault = ""
        Me.ItemHoyu2.NnsErrValue = False
        Me.ItemHoyu2.NnsExitCheck = True
        Me.ItemHoyu2.NnsFormat = ""
        Me.ItemHoyu2.NnsMaxByte = 5
        Me.ItemHoyu2.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu2.NnsMinus = False
        Me.ItemHoyu2.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu2.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu2.NnsMsg = "範囲エラー"
        Me.ItemHoyu2.NnsNextFocus = True
        Me.ItemHoyu2.NnsOnlyChar = ""
        Me.ItemHoyu2.NnsSelAll = True
        Me.ItemHoyu2.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu2.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu2.TabIndex = 314
        '
        'ItemHoyu1
        '
        Me.ItemHoyu1.BackColor = System.Drawing.Color.Transparent
        Me.ItemHoyu1.ItemText = "保有情報 ： "
        Me.ItemHoyu1.Location = New System.Drawing.Point(507, 8)
        Me.ItemHoyu1.Name = "ItemHoyu1"
        Me.ItemHoyu1.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.Freedom
        Me.ItemHoyu1.NnsDecimal = 0
        Me.ItemHoyu1.NnsDefault = ""
        Me.ItemHoyu1.NnsErrValue = False
        Me.ItemHoyu1.NnsExitCheck = True
        Me.ItemHoyu1.NnsFormat = ""
        Me.ItemHoyu1.NnsMaxByte = 5
        Me.ItemHoyu1.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.ItemHoyu1.NnsMinus = False
        Me.ItemHoyu1.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ItemHoyu1.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.ItemHoyu1.NnsMsg = "範囲エラー"
        Me.ItemHoyu1.NnsNextFocus = True
        Me.ItemHoyu1.NnsOnlyChar = ""
        Me.ItemHoyu1.NnsSelAll = True
        Me.ItemHoyu1.SelectedType = ItemControl.SelectType.FromTo
        Me.ItemHoyu1.Size = New System.Drawing.Size(466, 20)
        Me.ItemHoyu1.TabIndex = 314
        '
        'FrmH1003FT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab選択)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.gbx対象範囲)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmH1003FT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "H1003FT 顧客抽出"
        Me.gbx対象範囲.ResumeLayout(False)
        Me.gbx対象範囲.PerformLayout()
        Me.Tab選択.ResumeLayout(False)
        Me.Tab顧客選択.ResumeLayout(False)
        Me.Tab顧客選択.PerformLayout()
        Me.Tab売上選択.ResumeLayout(False)
        Me.Tab売上選択.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpBoxTax.ResumeLayout(False)
        Me.GrpBoxTax.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
