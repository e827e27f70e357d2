Namespace KmfList
''' <summary>
''' 顧客抽出一覧の初期設定のうち担当者：一覧の Load が初期設定から読み直す一覧自身の値。
''' 呼出元（ModH1003FT_Main）の同名の値は変えない。
''' </summary>
Public Module ModKmfList
    Public glngIni担当者 As Long
    Public gintIni担当Level As Integer
End Module
End Namespace
