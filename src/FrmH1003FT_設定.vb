''' <summary>
''' Settings form for customer extraction, with F1, F3 and F12 set up on its footer panel. When the
''' form is shown, it prepares the header and footer panels, then asks for the master password. A
''' wrong password closes the form. F1 through F12 go to CntFP as key numbers 1 to 12, and only F終了
''' closes the form.
''' </summary>
Public Class FrmH1003FT_設定

#Region " 定義 "
    ''' <summary>
    ''' Copies each enabled flag for keys 1 to 24 after setup; index 0 is not copied.
    ''' </summary>
    Private Fkey(24) As Boolean
    ''' <summary>
    ''' These numbers must match the key mapping in KeyDown, where F1 is 1, F3 is 3 and F12 is 12.
    ''' </summary>
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F実行 As Integer = 12
#End Region

    Private Sub FrmH1003FT_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()
        '//ヘッドパネルの設定
        CntHP.mcntHP_NAME(0) = "顧客抽出　設定"
        CntHP.mcntHP_Disp()

        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        For intCnt As Integer = 1 To 24
            Fkey(intCnt) = CntFP.mcntFPintF_FUNC(intCnt)
        Next
        CntFP.cntsubFP_Disp(1)

        ' The password check runs last, after both panels are drawn.
        Call sub処理開始()

    End Sub

    Private Sub FrmH1003FT_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Converts a key to its function number; for example F12 - F1 + 1 gives 12.
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If

    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case F終了
                '//ﾌｫｰﾑ・クローズ
                Me.Close()
            Case F中止
            Case F実行
        End Select

    End Sub

    Private Sub sub処理開始()

        '//マスタパスワード
        gobjPassWord.ShowDialog()

        ' Any number other than gintIniSuperPassWord shows the message and closes the form.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
        End If

    End Sub

End Class
