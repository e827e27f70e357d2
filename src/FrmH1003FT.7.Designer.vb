Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbx対象範囲 As System.Windows.Forms.GroupBox
    Friend WithEvents rbn顧客のみ As System.Windows.Forms.RadioButton
    Friend WithEvents rbn全対象 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl郵便番号 As System.Windows.Forms.Label
    Friend WithEvents lblDM発行 As System.Windows.Forms.Label
    Friend WithEvents txt郵便番号F As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents txt郵便番号T As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents cbo郵便番号F As System.Windows.Forms.ComboBox
    Friend WithEvents lbl郵便番号から As System.Windows.Forms.Label
    Friend WithEvents cbo郵便番号T As System.Windows.Forms.ComboBox
    Friend WithEvents txtDM発行F As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents txtDM発行T As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lblDM発行から As System.Windows.Forms.Label
    Friend WithEvents lblDM発行Note As System.Windows.Forms.Label
    Friend WithEvents lbl郵便番号F As System.Windows.Forms.Label
    Friend WithEvents lbl郵便番号T As System.Windows.Forms.Label

    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl抽出顧客 As System.Windows.Forms.Label
    Friend WithEvents rbn売上のみ As System.Windows.Forms.RadioButton

    Friend WithEvents Tab選択 As System.Windows.Forms.TabControl
    Friend WithEvents Tab顧客選択 As System.Windows.Forms.TabPage
    Friend WithEvents Tab売上選択 As System.Windows.Forms.TabPage
    Friend WithEvents lbl結婚Note As System.Windows.Forms.Label
    Friend WithEvents lbl性別Note As System.Windows.Forms.Label
    Friend WithEvents lbl期間買上額から As System.Windows.Forms.Label
    Friend WithEvents lbl最終来店日から As System.Windows.Forms.Label
    Friend WithEvents lbl集計期間から As System.Windows.Forms.Label
    Friend WithEvents lblランクから As System.Windows.Forms.Label
    Friend WithEvents lbl地区から As System.Windows.Forms.Label
    Friend WithEvents lbl職業から As System.Windows.Forms.Label
    Friend WithEvents lbl結婚から As System.Windows.Forms.Label
    Friend WithEvents lbl性別から As System.Windows.Forms.Label
    Friend WithEvents lbl入会日付から As System.Windows.Forms.Label
    Friend WithEvents lbl誕生月から As System.Windows.Forms.Label
    Friend WithEvents lbl抽出リストから As System.Windows.Forms.Label
    Friend WithEvents lbl商圏から As System.Windows.Forms.Label
    Friend WithEvents lbl担当者から As System.Windows.Forms.Label
    Friend WithEvents lbl加入店舗から As System.Windows.Forms.Label
    Friend WithEvents cbo最終来店日T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo最終来店日F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo集計期間T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo集計期間F As System.Windows.Forms.ComboBox
    Friend WithEvents cboランクT As System.Windows.Forms.ComboBox
    Friend WithEvents cboランクF As System.Windows.Forms.ComboBox
    Friend WithEvents cbo地区T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo地区F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo職業T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo職業F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo入会日付T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo入会日付F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo抽出リストT As System.Windows.Forms.ComboBox
End Class
