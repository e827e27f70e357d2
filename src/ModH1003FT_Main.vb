''' <summary>
''' 顧客抽出（H1003FT）の共通定義：構造体、定数、グローバル変数、共通関数。
''' KmfList のフォームからも修飾なしで参照される。
''' </summary>
Public Module ModH1003FT_Main

#Region "定数"
    ''' <summary>プログラムＩＤ（ヘッダー表示用）</summary>
    Public Const gstrPGMID As String = "H1003FT"
    ''' <summary>
    ''' 入力項目テキストの最大数。入力欄は gcntTextBox(1..66)、画面配置は gudt項目Data(1..gintMax項目/2)
    ''' を扱う。配置の最終項目が 35（売上単価）なので 70（70/2 = 35）。
    ''' </summary>
    Public Const gintMax項目 As Integer = 70

    ''' <summary>一覧画面のファンクションキー色</summary>
    Public ReadOnly gcolB表示 As Color = Color.White
    Public ReadOnly gcolF表示 As Color = Color.Blue
    Public ReadOnly gcolB即印字 As Color = Color.WhiteSmoke
    Public ReadOnly gcolF即印字 As Color = Color.DarkGreen
    Public ReadOnly gcolBＰＤＦ As Color = Color.WhiteSmoke
    Public ReadOnly gcolFＰＤＦ As Color = Color.DarkRed
    Public ReadOnly gcolBＣＳＶ As Color = Color.WhiteSmoke
    Public ReadOnly gcolFＣＳＶ As Color = Color.DarkBlue
    Public ReadOnly gcolB全対象 As Color = Color.LightCyan
    Public ReadOnly gcolF全対象 As Color = Color.Black
    Public ReadOnly gcolB全対外 As Color = Color.LightCyan
    Public ReadOnly gcolF全対外 As Color = Color.Black
#End Region

#Region "構造体"
    ''' <summary>画面定義（H1003FT_顧客抽出.xml）の１項目</summary>
    Public Structure 項目
        Public mstrName As String
        ''' <summary>
        ''' Shown code reads this as a switch. The combo lists of an item are filled, and the 規格
        ''' EXISTS clause is built, only when this value is 1.
        ''' </summary>
        Public mintFlag As Integer
        Public mintKey As Integer
        Public mintPosX As Integer
        Public mintPosY As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mintOrder As Integer
        Public mintNoteFlag As Integer
        Public mstrNoteContents As String
        ''' <summary>
        ''' When this is 1, the 規格 clause uses BETWEEN From AND To. Any other value compares with
        ''' the From value alone, so the To box is ignored.
        ''' </summary>
        Public mintToTxtFlag As Integer
        ''' <summary>
        ''' Empty range boxes are refilled from this pair; the customer-number boxes use item 31 and
        ''' the DM発行 box uses item 12. The 規格 clause is left out while both boxes still equal
        ''' mlngInitFrom and mlngInitTo.
        ''' </summary>
        Public mlngInitFrom As Long
        Public mlngInitTo As Long
        Public mstrInitFrom As String
        Public mstrInitTo As String
        Public mintNnsMaxByte As Integer
        Public mintCopyFlag As Integer
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

    ''' <summary>チェックボックス・ラジオボタンのグループ定義</summary>
    Public Structure ボックス項目
        Public mintFlag As Integer
        Public mstrGbxNm As String
        Public mintLocationX As Integer
        Public mintLocationY As Integer
        Public mintSizeWidth As Integer
        Public mintSizeHeight As Integer
        Public mblnchkNm1Flag As Boolean
        Public mintchkNm1_X As Integer
        Public mintchkNm1_Y As Integer
        Public mstrchkNm1 As String
        Public mblnchkNm2Flag As Boolean
        Public mintchkNm2_X As Integer
        Public mintchkNm2_Y As Integer
        Public mstrchkNm2 As String
        Public mblnchkNm3Flag As Boolean
        Public mintchkNm3_X As Integer
        Public mintchkNm3_Y As Integer
        Public mstrchkNm3 As String
        Public mblnchkNm4Flag As Boolean
        Public mintchkNm4_X As Integer
        Public mintchkNm4_Y As Integer
        Public mstrchkNm4 As String
        Public mblnchkNm5Flag As Boolean
        Public mintchkNm5_X As Integer
        Public mintchkNm5_Y As Integer
        Public mstrchkNm5 As String
        Public mblnchkNm6Flag As Boolean
        Public mintchkNm6_X As Integer
        Public mintchkNm6_Y As Integer
        Public mstrchkNm6 As String
        ' 起動引数で選ばれた選択肢
        Public mblnchkNm1_Chk As Boolean
        Public mblnchkNm2_Chk As Boolean
        Public mblnchkNm3_Chk As Boolean
        Public mblnchkNm4_Chk As Boolean
        Public mblnchkNm5_Chk As Boolean
        Public mblnchkNm6_Chk As Boolean
    End Structure

    ''' <summary>起動引数（カンマ区切り）の１要素</summary>
    Public Structure CommandData
        Public mstrCommand As String
    End Structure

    ''' <summary>抽出項目定義（H1003FT_抽出項目.xml）の１項目</summary>
    Public Structure 項目情報
        Public blnFlag As Boolean
        Public strName As String
        Public strData As String
        Public blnNum As Boolean
        Public Visible As Boolean
        Public Length As Integer
        Public Alignment As String
        Public Format As String
        Public Sort As Boolean
    End Structure
#End Region

#Region "画面定義"
    ''' <summary>
    ''' VB array bounds are upper limits, so this has 71 slots, 0 to 70. Shown code reads items 2 to
    ''' 7, 11, 12, 24, 25, 31 and 33.
    ''' </summary>
    Public gudt項目Data(gintMax項目) As 項目
    Public gudtチェックボックス項目Data(2) As ボックス項目
    Public gudtラジオボックス項目Data(3) As ボックス項目
    Public gudtCommandData(5) As CommandData
    Public gudt帳票ヘッダー項目Data(4) As KmfList.Frm顧客抽出一覧_I.帳票ヘッダー項目
    ''' <summary>
    ''' Upper bound 76, so 77 entries, 0 to 76.
    ''' </summary>
    Public mudt項目情報(76) As 項目情報

    Public gcntTextBox(gintMax項目) As Control
    Public gFkey(24) As Boolean
    ''' <summary>
    ''' Each LostFocus handler shown sets this to the form's ActiveControl before it runs its
    ''' checks.
    ''' </summary>
    Public gconCONTROL As Control
#End Region

#Region "状態"
    Public gblnOutFlag As Boolean
    ''' <summary>
    ''' Each LostFocus handler clears this first. It is set again when an empty box was refilled
    ''' with its initial value, or when From is greater than To.
    ''' </summary>
    Public gblnERR_On As Boolean
    ''' <summary>
    ''' Each handler ends by storing its box's NnsErrValue here. While it is True, the next handler
    ''' skips its checks, so one bad entry does not cascade into errors on neighbouring boxes.
    ''' </summary>
    Public gblnChk_Cancel As Boolean
    ''' <summary>
    ''' While True, leaving the DM発行 From box copies From into To, turning the range into a single
    ''' "=" value. Every From handler shown resets it to False.
    ''' </summary>
    Public gblnFromTo As Boolean
    Public gblnDBOpen As Boolean
    Public gbln強制終了 As Boolean
    ''' <summary>前回抽出取消モードで起動されたとき True。単独起動では False。</summary>
    Public gblnInFlag As Boolean = False
    ''' <summary>ＤＭ印刷の郵便バーコードを止めるとき True（既定は印字する）</summary>
    Public gblnJPOSTBAR_OFF As Boolean = False

    Public gintUri_Syori As Integer
    Public gintTax_Type As Integer
    Public gint顧客抽出一覧 As Integer
    Public gint処理 As Integer
    Public gheaderIndex As Integer
    Public gint出力順位 As Integer
    Public gintJPOSTBarCode As Integer
    ''' <summary>1 即印、2 印字（プレビュー）、3 ＰＤＦ</summary>
    Public gintPrintType As Integer
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    Public glng担当者 As Long
    Public gHeaderTitle As String
    Public gstrAPL_PATH As String
    Public gstrPrinterNm As String
    Public gstrVER As String
#End Region

#Region "初期設定（H1003FT_初期設定.xml）"
    ''' <summary>
    ''' Every SQL fragment built on the form filters KAISYA by this number, and the number is
    ''' concatenated straight into the text. fncGetSName also looks up names under this company.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Long
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIni週開始曜日 As Integer
    Public gintIniTotalPage As Integer
    Public gintIniDMType As Integer
#End Region

#Region "データベース・データテーブル"
    Public gobjCommDB As New clsCommDB.mclsCommDB
    Public gcnnMate As New Oracle.DataAccess.Client.OracleConnection
    ''' <summary>
    ''' fncSQL_EXEC reuses this one command, replacing its CommandText and Connection on every call.
    ''' </summary>
    Public gcmdMate As New Oracle.DataAccess.Client.OracleCommand

    Public gdtbKMF As New DataTable
    ''' <summary>
    ''' fncSQL_EXEC clears this table and reloads it with each successful query's rows. A failed
    ''' query leaves the previous rows in place.
    ''' </summary>
    Public gDBTable As New DataTable
    Public gPrintDBTable As DataTable
    Public gDMTable As DataTable

    ' コード・名称テーブル（CD 主キー、NM）。各画面の初回読込で作られる。
    Public gdtbTenpo As DataTable
    Public gdtbBumon As DataTable
    Public gdtbTanto As DataTable
    Public gdtbZipMF As DataTable
    Public gdtbChiku As DataTable
    Public gdtbRank As DataTable
    Public gdtbSyoken As DataTable
    Public gdtbLstNm As DataTable
    Public gdtbSykgy As DataTable
#End Region

#Region "マスター・子画面"
    Public gobjTenpo As New clsTenpo.mclsTenpo
    Public gobjTanto As New clsTanto.mclsTanto
    Public gobjZipmf As New clsZipmf.mclsZipmf
    Public gobjSName As New clsSName.mclsSName
    Public gobjBumon As New clsBumon.mclsBumon
    Public gobjSyohn As New clsSyohn.mclsSyohn
    Public gobjHINBAN As New clsHINBAN.mclsHINBAN
    Public gobjPassWord As New frmPassWord.mfrmPassWord
    Public gobjDM_print As New clsDM_print.mclsDM_print
    Public gFrm部門選択 As New Frm部門選択.mFrm部門選択
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gFrm顧客抽出一覧_I As New KmfList.Frm顧客抽出一覧_I
    ''' <summary>
    ''' A single instance is kept for the whole program. Its OnShown rebuilds the customer table
    ''' from mlngKMF every time it is shown, so the caller must set mlngKMF and mintKMF_Max before
    ''' showing it.
    ''' </summary>
    Public gFrm顧客抽出一覧_O As New KmfList.Frm顧客抽出一覧_O
#End Region

#Region "共通関数"
    ''' <summary>デバッグ出力</summary>
    Public Sub DebugLog(ByVal strMsg As String)
        ' Lines are prefixed with a millisecond timestamp, for example "14:03:07.125 start".
        ' Debug.WriteLine produces output only in builds with DEBUG defined.
        Debug.WriteLine(Now.ToString("HH:mm:ss.fff") & " " & strMsg)
    End Sub

    ''' <summary>
    ''' 会社 gintIni会社 のその他名称（MAIN, SUB）の名称を返す。無ければ Nothing。
    ''' </summary>
    Public Function fncGetSName(ByVal intMain As Integer, ByVal lngSub As Long) As String
        With gobjSName
            ' gobjSName is shared module-wide, so every entry is cleared before slot 0 is filled.
            ' This keeps values from an earlier lookup out of this query.
            .subその他名_Clear_All()
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = intMain
            .mudtSNAME(0).mlngSUB = lngSub
            ' A failed or empty lookup returns Nothing rather than an empty string, so callers
            ' must test for Nothing before using the text.
            If Not .fncその他名_get() Then
                Return Nothing
            End If
            ' Surrounding spaces are removed, so a stored " ABC  " comes back as "ABC".
            Return .mudtSNAME(0).mstrNM.Trim
        End With
    End Function
#End Region

End Module
