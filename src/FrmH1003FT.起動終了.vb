' Handles startup and shutdown of the customer-extraction form. Load opens the common session and
' database only when the global connection is still closed, and records in mblnDBOpen whether this
' form owns that connection. It then gives the same connection and common-DB object to each shared
' lookup object and sub-form, and copies the XML initial settings into globals. Shown maps the
' entry boxes into gcntTextBox slots, builds the header and function-key bar, insists on a staff
' number, and then either reruns the previous extraction or starts an empty customer table.
' FormClosed tears down only what this form opened.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Drawing

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleanup runs only when Load opened the connection here (mblnDBOpen True). When the
    ''' connection was already open, it and the shared objects are left to whoever opened it. Only
    ''' three settings are written back: staff number, staff level and the last CSV write path. They
    ''' are set before psb共通終了 runs and the connection closes.
    ''' </summary>
    Private Sub mFrmH1003FT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If mblnDBOpen Then
            ' The "#0" format keeps at least one digit, so a staff number of 0 is written as "0"
            ' rather than an empty string.
            gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "#0")
            gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
            gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

            gobjCommDB.psb共通終了()
            gobjCommDB.mcnnMate.Close()
            ' These globals were given the connection in Load. Clearing them after Close drops
            ' those references.
            gobjTenpo = Nothing
            gobjTanto = Nothing
            gobjZipmf = Nothing
            gobjSName = Nothing
            gobjBumon = Nothing
            gobjSyohn = Nothing

            gFrmMs_Get = Nothing
            gFrm部門選択 = Nothing
            gobjHINBAN = Nothing

            gFrm顧客抽出一覧_O = Nothing
        End If

    End Sub

    Private Sub mFrmH1003FT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This version text is shown later in header slot 2.
        gstrVER = "Ver " + Me.ProductVersion

        ' With no control box, blank title text, a fixed border and a hidden size grip, the window
        ' has no system buttons and cannot be resized by dragging.
        ControlBox = False
        Me.Text = " "

        SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
        FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D

        ' A closed connection means this form must start the common session and open the database
        ' itself. Otherwise it reuses the path already held by gobjCommDB and sets mblnDBOpen
        ' False, so FormClosed leaves the connection open.
        If gcnnMate.State = ConnectionState.Closed Then

            ' The startup path is placed on gobjCommDB before pfc共通開始 runs.
            gstrAPL_PATH = Application.StartupPath   'Linno = "00010" and Linecd = 1 のPATH
            gobjCommDB.mstrPATH = gstrAPL_PATH

            '共通初期処理 起動パス取得 環境設定処理
            If gobjCommDB.pfc共通開始() = False Then 'メッセージはpfc共通開始内で出力
                ' On either failure the form closes and Load exits early. mblnDBOpen is still
                ' False, so FormClosed skips cleanup, and Shown stops at its IsDisposed check.
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If

            'データベース接続
            If gobjCommDB.pfcDBOpen() = False Then       'メッセージはpfcDBOpen内で出力
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If

            ' Copying the opened connection into gcnnMate means a later check of gcnnMate.State
            ' sees it open and takes the Else branch.
            gcnnMate = gobjCommDB.mcnnMate
            mblnDBOpen = True

        Else
            gstrAPL_PATH = gobjCommDB.mstrPATH
            mblnDBOpen = False

        End If

        ' Both branches reach this point, so every shared lookup object and sub-form below points
        ' at gobjCommDB's connection and, in the next block, at gobjCommDB itself.
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjZipmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate

        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        gFrm顧客抽出一覧_I.cnnMate = gobjCommDB.mcnnMate
        gFrm顧客抽出一覧_O.cnnMate = gobjCommDB.mcnnMate
        gFrm部門選択.mcnnMate = gobjCommDB.mcnnMate
        gobjHINBAN.mcnnMate = gobjCommDB.mcnnMate


        gobjTenpo.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjZipmf.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjSyohn.mobjcommDB = gobjCommDB

        gFrm顧客抽出一覧_I.CommDB = gobjCommDB
        gFrm顧客抽出一覧_O.CommDB = gobjCommDB
        gFrm部門選択.gobjcommDB = gobjCommDB
        gobjHINBAN.mobjcommDB = gobjCommDB

        '開始日時,処理日付退避
        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate has just refreshed mintSYSDATE and mintSYSDATE_Time, so the start date and
        ' time come from that call.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        ' The settings are copied into globals once per load. FormClosed writes back only staff
        ' number, staff level and last CSV write path.
        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintInt複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル

        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last

        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last

        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH

        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH

        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni週開始曜日 = gobjCommDB.Xml初期設定.Xml週開始曜日
        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage
        gintIniDMType = gobjCommDB.Xml初期設定.XmlDMType

        ' 0 stays as the default when the lookup below finds nothing.
        gint顧客抽出一覧 = 0

        With gobjSName

            ' Record 0 is cleared, then keyed by company, main code and sub code. On a hit, CInt
            ' rounds the decimal value half to even, so 2.5 becomes 2 and 3.5 becomes 4.
            .subその他名_Clear_All()

            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 328
            If .fncその他名_get() Then
                gint顧客抽出一覧 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
        End With

        ' Holds the raw command-line argument string as one text value.
        mstrCommand = Microsoft.VisualBasic.Command()

        'filedeファイルデータ取得
        subXml_画面定義_Read()

        ' Cboデータ設定
        subCboデータ設定()

        '20130625↓
        Tab選択.DrawMode = Windows.Forms.TabDrawMode.OwnerDrawFixed
        ' With OwnerDrawFixed the tab headers are painted only by the DrawItem handler, so
        ' TabCon_Draw must stay attached.
        AddHandler Tab選択.DrawItem, AddressOf TabCon_Draw
        '20130625↑

    End Sub

    Private Sub FrmH1003FT_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The same counter serves both the handler loop and the function-key copy loop.
        Dim i As Integer

        ' Mono raises Shown even after Load has closed the form (no database); .NET does not.
        If Me.IsDisposed Then Exit Sub


        ' Each condition takes a pair of slots, its from box (F) at the odd index and its to box
        ' (T) at the next even one.
        gcntTextBox(1) = txt郵便番号F
        gcntTextBox(2) = txt郵便番号T
        gcntTextBox(3) = txt加入店舗F
        gcntTextBox(4) = txt加入店舗T
        gcntTextBox(5) = txt担当者F
        gcntTextBox(6) = txt担当者T
        gcntTextBox(7) = txt地区F
        gcntTextBox(8) = txt地区T
        gcntTextBox(9) = txtランクF
        gcntTextBox(10) = txtランクT
        gcntTextBox(11) = txt商圏F
        gcntTextBox(12) = txt商圏T
        gcntTextBox(13) = txt抽出リストF
        gcntTextBox(14) = txt抽出リストT
        gcntTextBox(15) = txt誕生月F
        gcntTextBox(16) = txt誕生月T
        gcntTextBox(17) = txt性別F
        gcntTextBox(18) = txt性別T
        gcntTextBox(19) = txt結婚F
        gcntTextBox(20) = txt結婚T
        gcntTextBox(21) = txt職業F
        gcntTextBox(22) = txt職業T
        gcntTextBox(23) = txtDM発行F
        gcntTextBox(24) = txtDM発行T
        gcntTextBox(25) = txt入会日付F
        gcntTextBox(26) = txt入会日付T
        gcntTextBox(27) = txt集計期間F
        gcntTextBox(28) = txt集計期間T
        gcntTextBox(29) = txt最終来店日F
        gcntTextBox(30) = txt最終来店日T
        gcntTextBox(31) = txt期間買上額F
        gcntTextBox(32) = txt期間買上額T

        gcntTextBox(45) = txt売上日付F
        gcntTextBox(46) = txt売上日付T
        gcntTextBox(47) = txt売上店舗F
        gcntTextBox(48) = txt売上店舗T
        gcntTextBox(49) = txt売上部門F
        gcntTextBox(50) = txt売上部門T
        gcntTextBox(51) = txt売上商品F
        gcntTextBox(52) = txt売上商品T
        gcntTextBox(53) = txt売上金額F
        gcntTextBox(54) = txt売上金額T
        gcntTextBox(55) = txtポイントF
        gcntTextBox(56) = txtポイントT
        gcntTextBox(57) = txt有効日付F
        gcntTextBox(58) = txt有効日付T

        gcntTextBox(59) = txt売上回数F
        gcntTextBox(60) = txt売上回数T
        gcntTextBox(61) = txt顧客F
        gcntTextBox(62) = txt顧客T
        gcntTextBox(63) = txt売上品番F
        gcntTextBox(64) = txt売上品番T

        gcntTextBox(65) = txt発行店舗
        gcntTextBox(66) = txt発行店舗

        ' Slots that were not assigned, such as 33 to 44, stay Nothing and are skipped. A box held
        ' by two slots (txt発行店舗 in 65 and 66) gets its handlers once, at its first slot.
        For i = 1 To gintMax項目

            ' Array.IndexOf returns the first slot holding the same reference. At i = 66 it
            ' returns 65, so the test fails and txt発行店舗 is not wired twice. gintMax項目 must not
            ' exceed the array's upper bound.
            If gcntTextBox(i) IsNot Nothing AndAlso Array.IndexOf(gcntTextBox, gcntTextBox(i)) = i Then

                AddHandler gcntTextBox(i).Leave, AddressOf subTextBox_Leave
                AddHandler gcntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
                AddHandler gcntTextBox(i).MouseClick, AddressOf subTextBox_MouseClick
            End If
        Next

        ' Both bars are initialised before their names and flags are set, and are drawn only after
        ' that with the Disp calls.
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        'ヘッダーラベル
        CntHP.mcntHP_NAME(0) = gudt項目Data(0).mstrMemo1.Trim()
        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        ' "####0" prints 0 as "0" and 12 as "12", with no padding.
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        CntHP.mcntHP_Disp()

        CntFP.mcntFPintF_FUNC(0) = True

        'ファンクション　F1:終了
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPstrL_NAME(1) = "F" & CStr(1)
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        'ファンクション　F2:確定
        CntFP.mcntFPintF_FUNC(2) = True
        CntFP.mcntFPstrL_NAME(2) = "F" & CStr(2)
        CntFP.mcntFPstrB_NAME(2) = "確定"
        CntFP.mcntFPcolBColor(2) = Color.White
        CntFP.mcntFPcolFColor(2) = Color.Blue

        ' When a previous extraction is being rerun, F2 stays enabled and F1 is relabelled 取消.
        ' Otherwise F2 is turned off, overriding the True set above.
        If gblnInFlag = False Then
            CntFP.mcntFPintF_FUNC(2) = False
        Else
            CntFP.mcntFPintF_FUNC(2) = True
            CntFP.mcntFPstrB_NAME(1) = "取消"
        End If


        'ファンクション　F3:中止
        CntFP.mcntFPintF_FUNC(3) = True
        CntFP.mcntFPstrL_NAME(3) = "F" & CStr(3)
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red


        ''ファンクション　F6:前回取消
        CntFP.mcntFPintF_FUNC(6) = False
        CntFP.mcntFPstrL_NAME(6) = "F" & CStr(6)
        CntFP.mcntFPstrB_NAME(6) = "前回取消"
        CntFP.mcntFPcolBColor(6) = Color.White
        CntFP.mcntFPcolFColor(6) = Color.Orange

        'ファンクション　F11:抽出
        CntFP.mcntFPintF_FUNC(11) = True
        CntFP.mcntFPstrL_NAME(11) = "F" & CStr(11)
        CntFP.mcntFPstrB_NAME(11) = "抽出"
        CntFP.mcntFPcolBColor(11) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(11) = Color.DarkGreen


        'ファンクション　F12:実行
        '20130229
        CntFP.mcntFPintF_FUNC(12) = False
        CntFP.mcntFPstrL_NAME(12) = "F" & CStr(12)
        CntFP.mcntFPstrB_NAME(12) = "実行"
        CntFP.mcntFPcolBColor(12) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(12) = Color.DarkGreen


        ''ファンクション　F13:担当者
        CntFP.mcntFPintF_FUNC(13) = True
        ' Slots 13 and 17 carry the key labels "F1" and "F5", so the label text does not have to
        ' match the slot index.
        CntFP.mcntFPstrL_NAME(13) = "F" & CStr(1)
        CntFP.mcntFPstrB_NAME(13) = "担当者"
        CntFP.mcntFPcolBColor(13) = Color.LightGray
        CntFP.mcntFPcolFColor(13) = Color.Black

        ''ファンクション　F17:設定
        CntFP.mcntFPintF_FUNC(17) = True
        CntFP.mcntFPstrL_NAME(17) = "F" & CStr(5)
        CntFP.mcntFPstrB_NAME(17) = "設定"
        CntFP.mcntFPcolBColor(17) = Color.LightGray
        CntFP.mcntFPcolFColor(17) = Color.Black

        For i = 1 To 24
            ' gFkey mirrors the enabled flags of slots 1 to 24 after all the overrides above have
            ' been applied.
            gFkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next
        CntFP.cntsubFP_Disp(1)

        'filedeファイルデータ取得
        subXml_画面定義_Read()
        '画面初期化
        sub画面初期化()

        ' The starting mode (customers only, gint処理 = 1) is set before SubTab_control applies the
        ' input restrictions.
        rbn顧客のみ.Checked = True
        rbn全対象.Enabled = True
        rbn売上のみ.Enabled = True
        gint処理 = 1

        ' TAB選択状況に応じて　条件入力欄の制限設定
        SubTab_control()

        ' The header's staff slot is refreshed from the saved staff number before the staff prompt
        ' runs.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        subTANTO_Get(True)

        ' Prompts repeat until header slot 8 holds a positive number, so a value of "0" loops
        ' again. CLng throws if the slot text is not numeric, for example an empty string.
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            subTANTO_Get(False)
        Loop

        CntHP.mcntHP_Disp()
        ' Focus moves to the next tab-stop control after rbn全対象, not to rbn全対象 itself.
        Me.SelectNextControl(rbn全対象, True, True, True, True)

        NnsTextBox.NnsTextBox.NnsExitCheckSh = True


        gblnChk_Cancel = False

        ' 2011/11/02 前回抽出取消条件での処理　FROM
        If (gblnInFlag = True) Then
            ' For a rerun, the F12 flag is set True before subFkey_Function is called, although
            ' the bar drawn above shows F12 disabled. The label then counts the rows left in
            ' gdtbKMF.
            gFkey(12) = True

            Me.subFkey_Function()

            lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")
            ' 2011/11/02 前回抽出取消条件での処理　TO
        Else
            ' Otherwise a new customer table is built, and its rows are cleared so the count label
            ' of "0" matches it.
            SubKMF_DataTable_New()

            lbl抽出顧客.Text = "0"
            gdtbKMF.Clear()
        End If
        ' These default radio choices are applied last, after either branch.
        RbnUri1.Checked = True
        rbnTaxO.Checked = True

    End Sub

End Class
