<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtTo = New NnsTextBox.NnsTextBox()
        Me.txtFrom = New NnsTextBox.NnsTextBox()
        Me.lblWave = New System.Windows.Forms.Label()
        Me.cboTo = New System.Windows.Forms.ComboBox()
        Me.cboFrom = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblMultiSelect = New System.Windows.Forms.Label()
        Me.btnName = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtTo
        '
        Me.txtTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTo.Location = New System.Drawing.Point(320, 0)
        Me.txtTo.MaxLength = 5
        Me.txtTo.Name = "txtTo"
        Me.txtTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ﾄｸﾁｮｳﾅｼ
        Me.txtTo.NnsDecimal = 0
        Me.txtTo.NnsDefault = ""
        Me.txtTo.NnsErrValue = False
        Me.txtTo.NnsExitCheck = True
        Me.txtTo.NnsFormat = ""
        Me.txtTo.NnsMaxByte = 5
        Me.txtTo.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTo.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ﾅﾝﾊﾞｰ
        Me.txtTo.NnsMsg = ""
        Me.txtTo.NnsNextFocus = True
        Me.txtTo.NnsOnlyChar = ""
        Me.txtTo.NnsSelAll = True
        Me.txtTo.Nnsﾏｲﾅｽ = False
        Me.txtTo.Size = New System.Drawing.Size(125, 20)
        Me.txtTo.TabIndex = 274
        Me.txtTo.Tag = "4"
        Me.txtTo.Text = "99999"
        Me.txtTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFrom
        '
        Me.txtFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtFrom.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFrom.Location = New System.Drawing.Point(152, 0)
        Me.txtFrom.MaxLength = 5
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.ﾄｸﾁｮｳﾅｼ
        Me.txtFrom.NnsDecimal = 0
        Me.txtFrom.NnsDefault = ""
        Me.txtFrom.NnsErrValue = False
        Me.txtFrom.NnsExitCheck = True
        Me.txtFrom.NnsFormat = ""
        Me.txtFrom.NnsMaxByte = 5
        Me.txtFrom.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtFrom.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ﾅﾝﾊﾞｰ
        Me.txtFrom.NnsMsg = "範囲エラー"
        Me.txtFrom.NnsNextFocus = True
        Me.txtFrom.NnsOnlyChar = ""
        Me.txtFrom.NnsSelAll = True
        Me.txtFrom.Nnsﾏｲﾅｽ = False
        Me.txtFrom.Size = New System.Drawing.Size(125, 20)
        Me.txtFrom.TabIndex = 273
        Me.txtFrom.Tag = "3"
        Me.txtFrom.Text = "99999"
        Me.txtFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWave
        '
        Me.lblWave.BackColor = System.Drawing.Color.Transparent
        Me.lblWave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWave.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWave.ForeColor = System.Drawing.Color.Black
        Me.lblWave.Location = New System.Drawing.Point(297, 0)
        Me.lblWave.Name = "lblWave"
        Me.lblWave.Size = New System.Drawing.Size(22, 20)
        Me.lblWave.TabIndex = 275
        Me.lblWave.Text = "～"
        Me.lblWave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboTo
        '
        Me.cboTo.FormattingEnabled = True
        Me.cboTo.Location = New System.Drawing.Point(445, 0)
        Me.cboTo.Name = "cboTo"
        Me.cboTo.Size = New System.Drawing.Size(20, 20)
        Me.cboTo.TabIndex = 271
        Me.cboTo.TabStop = False
        Me.cboTo.Tag = "4"
        '
        'cboFrom
        '
        Me.cboFrom.FormattingEnabled = True
        Me.cboFrom.Location = New System.Drawing.Point(277, 0)
        Me.cboFrom.Name = "cboFrom"
        Me.cboFrom.Size = New System.Drawing.Size(20, 20)
        Me.cboFrom.TabIndex = 270
        Me.cboFrom.TabStop = False
        Me.cboFrom.Tag = "3"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(0, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(150, 20)
        Me.lblName.TabIndex = 272
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.Blue
        Me.lblFrom.Location = New System.Drawing.Point(152, 21)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(145, 16)
        Me.lblFrom.TabIndex = 276
        Me.lblFrom.Text = "lblFrom"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTo
        '
        Me.lblTo.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTo.ForeColor = System.Drawing.Color.Blue
        Me.lblTo.Location = New System.Drawing.Point(320, 21)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(145, 16)
        Me.lblTo.TabIndex = 277
        Me.lblTo.Text = "lblTo"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMultiSelect
        '
        Me.lblMultiSelect.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblMultiSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMultiSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMultiSelect.ForeColor = System.Drawing.Color.Blue
        Me.lblMultiSelect.Location = New System.Drawing.Point(152, 0)
        Me.lblMultiSelect.Name = "lblMultiSelect"
        Me.lblMultiSelect.Size = New System.Drawing.Size(311, 37)
        Me.lblMultiSelect.TabIndex = 276
        Me.lblMultiSelect.Text = "lblMultiSelect"
        Me.lblMultiSelect.Visible = False
        '
        'btnName
        '
        Me.btnName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.btnName.Location = New System.Drawing.Point(0, 0)
        Me.btnName.Name = "btnName"
        Me.btnName.Size = New System.Drawing.Size(150, 23)
        Me.btnName.TabIndex = 278
        Me.btnName.Text = "Name"
        Me.btnName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnName.UseVisualStyleBackColor = True
        Me.btnName.Visible = False
        '
        'ItemControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.lblWave)
        Me.Controls.Add(Me.cboTo)
        Me.Controls.Add(Me.cboFrom)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblMultiSelect)
        Me.Controls.Add(Me.btnName)
        Me.Name = "ItemControl"
        Me.Size = New System.Drawing.Size(466, 39)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTo As NnsTextBox.NnsTextBox
    Friend WithEvents txtFrom As NnsTextBox.NnsTextBox
    Friend WithEvents lblWave As System.Windows.Forms.Label
    Friend WithEvents cboTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblMultiSelect As System.Windows.Forms.Label
    Friend WithEvents btnName As System.Windows.Forms.Button

End Class
