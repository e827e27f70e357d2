Partial Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo抽出リストF As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗F As System.Windows.Forms.ComboBox
    Friend WithEvents txt期間買上額T As NnsTextBox.NnsTextBox
    Friend WithEvents txt期間買上額F As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日T As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日F As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間T As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚T As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクT As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクF As NnsTextBox.NnsTextBox
    Friend WithEvents txt地区T As NnsTextBox.NnsTextBox
    Friend WithEvents txt地区F As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業T As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚F As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別T As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別F As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付F As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月T As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月F As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストT As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストF As NnsTextBox.NnsTextBox
    Friend WithEvents txt商圏T As NnsTextBox.NnsTextBox

End Class
