Namespace KmfList
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm顧客抽出一覧_I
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvBody = New System.Windows.Forms.DataGridView()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.gbx出力順位 = New System.Windows.Forms.GroupBox()
        Me.rbn顧客No順 = New System.Windows.Forms.RadioButton()
        Me.rbnフリガナ順 = New System.Windows.Forms.RadioButton()
        Me.rbn郵便番号順 = New System.Windows.Forms.RadioButton()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl抽出 = New System.Windows.Forms.Label()
        Me.lbl対象 = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx出力順位.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvBody
        '
        Me.dgvBody.AllowUserToAddRows = False
        Me.dgvBody.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBody.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvBody.ColumnHeadersHeight = 24
        Me.dgvBody.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvBody.Location = New System.Drawing.Point(0, 30)
        Me.dgvBody.Name = "dgvBody"
        Me.dgvBody.ReadOnly = True
        Me.dgvBody.RowHeadersVisible = False
        Me.dgvBody.RowTemplate.Height = 21
        Me.dgvBody.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBody.Size = New System.Drawing.Size(797, 528)
        Me.dgvBody.TabIndex = 7
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTITLE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.Yellow
        Me.lblTITLE.Location = New System.Drawing.Point(0, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(500, 30)
        Me.lblTITLE.TabIndex = 251
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbx出力順位
        '
        Me.gbx出力順位.Controls.Add(Me.rbn顧客No順)
        Me.gbx出力順位.Controls.Add(Me.rbnフリガナ順)
        Me.gbx出力順位.Controls.Add(Me.rbn郵便番号順)
        Me.gbx出力順位.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx出力順位.Location = New System.Drawing.Point(12, 564)
        Me.gbx出力順位.Name = "gbx出力順位"
        Me.gbx出力順位.Size = New System.Drawing.Size(773, 52)
        Me.gbx出力順位.TabIndex = 252
        Me.gbx出力順位.TabStop = False
        Me.gbx出力順位.Text = "出力順位"
        '
        'rbn顧客No順
        '
        Me.rbn顧客No順.Location = New System.Drawing.Point(520, 21)
        Me.rbn顧客No順.Name = "rbn顧客No順"
        Me.rbn顧客No順.Size = New System.Drawing.Size(120, 19)
        Me.rbn顧客No順.TabIndex = 2
        Me.rbn顧客No順.TabStop = True
        Me.rbn顧客No順.Text = "顧客No.順"
        Me.rbn顧客No順.UseVisualStyleBackColor = True
        '
        'rbnフリガナ順
        '
        Me.rbnフリガナ順.Location = New System.Drawing.Point(320, 21)
        Me.rbnフリガナ順.Name = "rbnフリガナ順"
        Me.rbnフリガナ順.Size = New System.Drawing.Size(120, 19)
        Me.rbnフリガナ順.TabIndex = 1
        Me.rbnフリガナ順.TabStop = True
        Me.rbnフリガナ順.Text = "フリガナ順"
        Me.rbnフリガナ順.UseVisualStyleBackColor = True
        '
        'rbn郵便番号順
        '
        Me.rbn郵便番号順.Checked = True
        Me.rbn郵便番号順.Location = New System.Drawing.Point(120, 21)
        Me.rbn郵便番号順.Name = "rbn郵便番号順"
        Me.rbn郵便番号順.Size = New System.Drawing.Size(120, 19)
        Me.rbn郵便番号順.TabIndex = 0
        Me.rbn郵便番号順.TabStop = True
        Me.rbn郵便番号順.Text = "郵便番号順"
        Me.rbn郵便番号順.UseVisualStyleBackColor = True
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 622)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(803, 91)
        Me.CntFP.TabIndex = 253
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(504, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 20)
        Me.Label1.TabIndex = 254
        Me.Label1.Text = "抽出件数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(652, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 20)
        Me.Label2.TabIndex = 255
        Me.Label2.Text = "対象件数:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(500, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 30)
        Me.Label3.TabIndex = 256
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl抽出
        '
        Me.lbl抽出.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl抽出.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出.ForeColor = System.Drawing.Color.White
        Me.lbl抽出.Location = New System.Drawing.Point(576, 8)
        Me.lbl抽出.Name = "lbl抽出"
        Me.lbl抽出.Size = New System.Drawing.Size(64, 20)
        Me.lbl抽出.TabIndex = 257
        Me.lbl抽出.Text = "0"
        Me.lbl抽出.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbl対象
        '
        Me.lbl対象.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl対象.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl対象.ForeColor = System.Drawing.Color.White
        Me.lbl対象.Location = New System.Drawing.Point(724, 8)
        Me.lbl対象.Name = "lbl対象"
        Me.lbl対象.Size = New System.Drawing.Size(64, 20)
        Me.lbl対象.TabIndex = 258
        Me.lbl対象.Text = "0"
        Me.lbl対象.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(433, 17)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(67, 13)
        Me.lblVer.TabIndex = 259
        Me.lblVer.Text = "Ver 10.0.0.0"
        '
        'Frm顧客抽出一覧_I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.lbl対象)
        Me.Controls.Add(Me.lbl抽出)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.gbx出力順位)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.dgvBody)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm顧客抽出一覧_I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "顧客抽出一覧"
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx出力順位.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvBody As DataGridView
    Friend WithEvents lblTITLE As Label
    Friend WithEvents gbx出力順位 As GroupBox
    Friend WithEvents rbnフリガナ順 As RadioButton
    Friend WithEvents rbn郵便番号順 As RadioButton
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents rbn顧客No順 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl抽出 As Label
    Friend WithEvents lbl対象 As Label
    Friend WithEvents lblVer As Label
End Class
End Namespace
