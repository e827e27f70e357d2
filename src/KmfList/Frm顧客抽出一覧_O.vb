Namespace KmfList
''' <summary>
''' 顧客抽出一覧（顧客番号の配列で受け取る版）。一覧の表示・出力は Frm顧客抽出一覧_I と同じで、
''' 顧客は mlngKMF(0..mintKMF_Max-1) で渡す。売上金額・回数は受け取らないので 0 で表示する。
''' </summary>
Public Class Frm顧客抽出一覧_O
    Inherits Frm顧客抽出一覧_I

    ''' <summary>抽出する顧客番号。0 から mintKMF_Max - 1 までを使う。</summary>
    Public mlngKMF() As Long
    ''' <summary>呼出しモード（呼出し元が設定する）</summary>
    Public mintMODE As Integer

    ''' <summary>
    ''' 表示のたびに mlngKMF を一覧の顧客表（mKmfUrikeis）へ移してから、一覧の Shown 処理を行う。
    ''' </summary>
    Protected Overrides Sub OnShown(e As EventArgs)
        Dim intI As Integer

        mKmfUrikeis = New Hashtable
        For intI = 0 To mintKMF_Max - 1
            mKmfUrikeis(mlngKMF(intI)) = New KsuuUrkeis()
        Next intI

        MyBase.OnShown(e)
    End Sub

End Class
End Namespace
