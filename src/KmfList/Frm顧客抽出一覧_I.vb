' Shows a customer extraction list for a set of customer codes handed in by the caller. During
' Load the form reads an XML column definition into mudt項目情報; Shown then builds an Oracle query
' for the keys of mKmfUrikeis with subMakeSQL, loads it into the shared table gDBTable through
' fcGet_Exec and binds it to dgvBody. Events from the CntFP function panel drive everything after
' that: reload, check-box selection, printing, PDF, CSV, DM output and mail CSV, all reading
' gDBTable and its SEL column. The caller must set a connection, mKmfUrikeis and mintKMF_Max
' before showing the form, and reads blnOutFlag and dtbOutTable after it closes.
Imports System.Xml.Serialization
Imports System.IO

Namespace KmfList
Public Class Frm顧客抽出一覧_I
    '--------------------------------------------------------------------------------
    '   機能：コンストラクタ
    '   引数：なし
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    ''' <summary>
    ''' Customer codes to extract, each mapped to a KsuuUrkeis whose two values fill the KSUU and
    ''' URKEIS columns after loading. subMakeSQL writes the keys into the WHERE clause, and
    ''' fcGet_Exec looks each loaded row up with CLng(CD). The keys must therefore be boxed Long
    ''' values, because a key stored as Integer does not equal a Long and the lookup would return
    ''' Nothing.
    ''' </summary>
    Public mKmfUrikeis As Hashtable
    ''' <summary>
    ''' Number of keys of mKmfUrikeis that subMakeSQL walks, so it must not exceed
    ''' mKmfUrikeis.Count. A value of zero makes fcGet_Exec show a message and close the form. Above
    ''' 1000 the user must confirm before the query runs.
    ''' </summary>
    Public mintKMF_Max As Integer

    ''' <summary>
    ''' Relative path with a leading backslash, appended to a directory that has no trailing
    ''' separator: an application path of D:\App gives D:\App\INI\H1003FT_抽出項目.xml.
    ''' </summary>
    Private mstr項目定義_File As String = "\INI\H1003FT_抽出項目.xml"
    ''' <summary>
    ''' Full path chosen by subXml_抽出項目定義_Read, either under the system directory or under the
    ''' application path.
    ''' </summary>
    Private mstrXml項目定義_File As String
#Region "Public Property"
    ''' <summary>
    ''' Sets the shared connection and the shared database object in one call, whereas objCOMMDB and
    ''' cnnMate below each set only one of the two. Load reads gcnnMate.State, so a connection
    ''' object must have been supplied through one of these before the form loads.
    ''' </summary>
    Public WriteOnly Property CommDB() As clsCommDB.mclsCommDB
        Set(value As clsCommDB.mclsCommDB)
            gcnnMate = value.mcnnMate
            gobjCommDB = value
        End Set
    End Property
    ''' <summary>
    ''' Shown copies this text into lblTITLE. It also becomes the PDF dialog title and file name,
    ''' and it is passed to DM printing.
    ''' </summary>
    Public WriteOnly Property HeaderTitle() As String
        Set(value As String)
            gHeaderTitle = value
        End Set
    End Property

    Public WriteOnly Property lng担当者() As Long
        Set(value As Long)
            glng担当者 = value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the slot of gudt帳票ヘッダー項目Data that HeaderFields writes into, so it must be set before
    ''' HeaderFields.
    ''' </summary>
    Public Property HeaderIndex() As Integer
        Get
            Return gheaderIndex
        End Get
        Set(value As Integer)
            gheaderIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the 31 header strings field by field into the slot chosen by HeaderIndex. Setting
    ''' this before HeaderIndex writes into whichever slot the previous index points to.
    ''' </summary>
    Public WriteOnly Property HeaderFields() As 帳票ヘッダー項目
        Set(value As 帳票ヘッダー項目)
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm1 = value.mstrHeaderNm1
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm2 = value.mstrHeaderNm2
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm3 = value.mstrHeaderNm3
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm4 = value.mstrHeaderNm4
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm5 = value.mstrHeaderNm5
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm6 = value.mstrHeaderNm6
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm7 = value.mstrHeaderNm7
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm8 = value.mstrHeaderNm8
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm9 = value.mstrHeaderNm9
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm10 = value.mstrHeaderNm10
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm11 = value.mstrHeaderNm11
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm12 = value.mstrHeaderNm12
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm13 = value.mstrHeaderNm13
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm14 = value.mstrHeaderNm14
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm15 = value.mstrHeaderNm15
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm16 = value.mstrHeaderNm16
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm17 = value.mstrHeaderNm17
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm18 = value.mstrHeaderNm18
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm19 = value.mstrHeaderNm19
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm20 = value.mstrHeaderNm20
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm21 = value.mstrHeaderNm21
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm22 = value.mstrHeaderNm22
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm23 = value.mstrHeaderNm23
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm24 = value.mstrHeaderNm24
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm25 = value.mstrHeaderNm25
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm26 = value.mstrHeaderNm26
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm27 = value.mstrHeaderNm27
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm28 = value.mstrHeaderNm28
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm29 = value.mstrHeaderNm29
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm30 = value.mstrHeaderNm30
            gudt帳票ヘッダー項目Data(gheaderIndex).mstrHeaderNm31 = value.mstrHeaderNm31
        End Set
    End Property
    Public WriteOnly Property objCOMMDB() As clsCommDB.mclsCommDB
        Set(value As clsCommDB.mclsCommDB)
            gobjCommDB = value
        End Set
    End Property
    Public WriteOnly Property cnnMate() As Oracle.DataAccess.Client.OracleConnection
        Set(value As Oracle.DataAccess.Client.OracleConnection)
            gcnnMate = value
        End Set
    End Property
    ''' <summary>
    ''' Becomes True only in the 確定 case (code 2) just before the form closes, and the 中止 case sets
    ''' it False. The caller reads it after the dialog returns, together with dtbOutTable, whose SEL
    ''' column marks the chosen rows.
    ''' </summary>
    Public ReadOnly Property blnOutFlag() As Boolean
        Get
            Return gblnOutFlag
        End Get
    End Property
    ''' <summary>
    ''' Returns the current gDBTable object. Each reload and each radio-button sort replaces that
    ''' object, so a reference taken earlier can point to a discarded table.
    ''' </summary>
    Public ReadOnly Property dtbOutTable() As DataTable
        Get
            Return gDBTable
        End Get
    End Property
    ''' <summary>
    ''' Block of 31 header texts that HeaderFields copies into gudt帳票ヘッダー項目Data.
    ''' </summary>
    Structure 帳票ヘッダー項目
        Public mstrHeaderNm1 As String
        Public mstrHeaderNm2 As String
        Public mstrHeaderNm3 As String
        Public mstrHeaderNm4 As String
        Public mstrHeaderNm5 As String
        Public mstrHeaderNm6 As String
        Public mstrHeaderNm7 As String
        Public mstrHeaderNm8 As String
        Public mstrHeaderNm9 As String
        Public mstrHeaderNm10 As String
        Public mstrHeaderNm11 As String
        Public mstrHeaderNm12 As String
        Public mstrHeaderNm13 As String
        Public mstrHeaderNm14 As String
        Public mstrHeaderNm15 As String
        Public mstrHeaderNm16 As String
        Public mstrHeaderNm17 As String
        Public mstrHeaderNm18 As String
        Public mstrHeaderNm19 As String
        Public mstrHeaderNm20 As String
        Public mstrHeaderNm21 As String
        Public mstrHeaderNm22 As String
        Public mstrHeaderNm23 As String
        Public mstrHeaderNm24 As String
        Public mstrHeaderNm25 As String
        Public mstrHeaderNm26 As String
        Public mstrHeaderNm27 As String
        Public mstrHeaderNm28 As String
        Public mstrHeaderNm29 As String
        Public mstrHeaderNm30 As String
        Public mstrHeaderNm31 As String
    End Structure
#End Region

#Region "Public"
    ''' <summary>
    ''' Encoding used to read the item definition XML in subXml_抽出項目定義_Read.
    ''' </summary>
    Private Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    ''' <summary>
    ''' Raw definition strings deserialized from the XML. subXml_to_項目Data parses each Xml項目NN into
    ''' mudt項目情報(NN).
    ''' </summary>
    Public mXml項目定義 As New XmlData
    ''' <summary>
    ''' Serializer for XmlData, built once together with the form and used by subXml_抽出項目定義_Read.
    ''' </summary>
    Private serializer As New XmlSerializer(GetType(XmlData))

    ''' <summary>
    ''' Enabled state of function slots 1 to 24, copied from CntFP after Load has configured them;
    ''' the copying loop does not write index 0. Definition item 42 can later switch slot 24 on.
    ''' </summary>
    Public mFkey(24) As Boolean '### 20220205 追加

    ''' <summary>
    ''' Gate for the initial query in the Shown handler.
    ''' </summary>
    Private blnShownFlag As Boolean = False
    ''' <summary>Set when Load closes the form because the column file cannot be read.</summary>
    Private blnLoadClose As Boolean = False

    Private Sub mFrm顧客抽出一覧_I_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        gDBTable.Dispose()
    End Sub
    ''' <summary>
    ''' Prepares everything the first query needs before the form appears: the connection, the
    ''' system date, the initial settings, the DM barcode switch, the grid style, the function panel
    ''' and the item definitions. Each failure path closes the form and returns at once, before any
    ''' later step runs.
    ''' </summary>
    Private Sub mFrm顧客抽出一覧_I_Load(sender As Object, e As EventArgs) Handles Me.Load
        blnLoadClose = False

        '版数取得
        gstrVER = "Ver " & Me.ProductVersion

        'DB接続
        If gcnnMate.State = ConnectionState.Closed Then
            '直接立ち上げたとき
            gstrAPL_PATH = Application.StartupPath
            ' A closed connection means the form was started on its own. It runs the common
            ' start-up with its own startup path and opens the database itself. gblnDBOpen = True
            ' records that this form owns the connection, which the 中止 case closes later.
            gobjCommDB.mstrPATH = gstrAPL_PATH
            If gobjCommDB.pfc共通開始(Nothing) = False Then
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If
            If gobjCommDB.pfcDBOpen = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                ' Only the database failure sets gbln強制終了; a failed common start-up just closes
                ' the form.
                gbln強制終了 = True
                Me.Close()
                Exit Sub
            End If
            gcnnMate = gobjCommDB.mcnnMate
            gblnDBOpen = True
        Else
            ' An open connection belongs to the caller. The path comes from the caller's database
            ' object, and gblnDBOpen stays False so that 中止 leaves the connection open.
            gstrAPL_PATH = gobjCommDB.mstrPATH
            gblnDBOpen = False
        End If

        ' gobjSNAME is pointed at the same connection and database object before its fncその他名_get
        ' lookup below.
        gobjSNAME.mcnnMate = gobjCommDB.mcnnMate
        gobjSNAME.mobjcommDB = gobjCommDB

        'システム時間取得
        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate refreshes mintSYSDATE and mintSYSDATE_Time from the database, so it must
        ' run before these two reads.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '初期値取得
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

        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage
        gintIniDMType = gobjCommDB.Xml初期設定.XmlDMType

        '------------------------------------------------------------------------------
        'その他名称レコードの読込処理＠システムマスター
        gintJPOSTBarCode = 0
        ' Looks up one record by company, MAIN 999 and SUB 98. gintJPOSTBarCode takes that
        ' record's VALUE1 only when the lookup succeeds and otherwise stays 0, which subDM出力処理
        ' treats as the case with the 2500-customer limit.
        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 98
            If .fncその他名_get() = True Then
                ' Convert.ToInt32 rounds the decimal to the nearest integer, to even on .5, so a
                ' stored 1.0 becomes 1 and 2.5 becomes 2.
                gintJPOSTBarCode = Convert.ToInt32(.mudtSNAME(0).mdecVALUE1)
            End If

        End With

        'Form初期化
        With Me
            ' Gives the form a fixed dialog look with no control box or minimise and maximise
            ' buttons. KeyPreview lets the form's KeyDown see F-keys before the focused control
            ' does.
            .ControlBox = False
            .Text = " "
            .SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
            .KeyPreview = True
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        End With

        ' Full-row selection matters because SubSELECTION_Syori treats every highlighted grid row
        ' as chosen.
        With dgvBody
            .AllowUserToResizeRows = False
            .RowHeadersWidth = 30
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        End With

        'Functionキー＠共通部品初期化
        CntFP.mcntFP_Init()


        'Ｆキー設定＠使用する初期ファンクション固定
        CntFP.mcntFPintF_FUNC(0) = True
        '------------------------------------------------------------------------------
        '取消
        CntFP.mcntFPintF_FUNC(1) = True
        ' Each slot gets an enable flag, a key label, a button caption and two colours. Slots 1 to
        ' 24 are copied into mFkey further down.
        CntFP.mcntFPstrL_NAME(1) = "F" & 1
        CntFP.mcntFPstrB_NAME(1) = "取消"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black
        '------------------------------------------------------------------------------
        '確定
        CntFP.mcntFPintF_FUNC(2) = True
        CntFP.mcntFPstrL_NAME(2) = "F" & 2
        CntFP.mcntFPstrB_NAME(2) = "確定"
        CntFP.mcntFPcolBColor(2) = Color.White
        CntFP.mcntFPcolFColor(2) = Color.Blue
        '------------------------------------------------------------------------------
        '中止
        CntFP.mcntFPintF_FUNC(3) = True
        CntFP.mcntFPstrL_NAME(3) = "F" & 3
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red
        '------------------------------------------------------------------------------

        '表示
        CntFP.mcntFPintF_FUNC(5) = True
        CntFP.mcntFPstrL_NAME(5) = "F" & 5
        CntFP.mcntFPstrB_NAME(5) = "表示"
        CntFP.mcntFPcolBColor(5) = gcolB表示
        CntFP.mcntFPcolFColor(5) = gcolF表示

        '------------------------------------------------------------------------------
        '即印字
        CntFP.mcntFPintF_FUNC(6) = True
        CntFP.mcntFPstrL_NAME(6) = "F" & 6
        CntFP.mcntFPstrB_NAME(6) = "即印字"
        CntFP.mcntFPcolBColor(6) = gcolB即印字
        CntFP.mcntFPcolFColor(6) = gcolF即印字
        '------------------------------------------------------------------------------
        'ＰＤＦ
        CntFP.mcntFPintF_FUNC(7) = True
        CntFP.mcntFPstrL_NAME(7) = "F" & 7
        CntFP.mcntFPstrB_NAME(7) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(7) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(7) = gcolFＰＤＦ
        '------------------------------------------------------------------------------
        'ＣＳＶ
        CntFP.mcntFPintF_FUNC(8) = True
        CntFP.mcntFPstrL_NAME(8) = "F" & 8
        CntFP.mcntFPstrB_NAME(8) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(8) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(8) = gcolFＣＳＶ



        'Ｆキー設定＠使用する初期ファンクション初期設定
        '------------------------------------------------------------------------------
        'DM印刷
        CntFP.mcntFPintF_FUNC(9) = True
        CntFP.mcntFPstrL_NAME(9) = "F" & 9
        CntFP.mcntFPstrB_NAME(9) = "DM印刷"
        CntFP.mcntFPcolBColor(9) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(9) = Color.DarkGreen
        '------------------------------------------------------------------------------
        '全対象
        CntFP.mcntFPintF_FUNC(10) = True
        CntFP.mcntFPstrL_NAME(10) = "F" & 10
        CntFP.mcntFPstrB_NAME(10) = "全対象"
        CntFP.mcntFPcolBColor(10) = gcolB全対象
        CntFP.mcntFPcolFColor(10) = gcolF全対象
        '------------------------------------------------------------------------------
        '全対外
        CntFP.mcntFPintF_FUNC(11) = True
        CntFP.mcntFPstrL_NAME(11) = "F" & 11
        CntFP.mcntFPstrB_NAME(11) = "全対外"
        CntFP.mcntFPcolBColor(11) = gcolB全対外
        CntFP.mcntFPcolFColor(11) = gcolF全対外
        '------------------------------------------------------------------------------
        '担当者
        CntFP.mcntFPintF_FUNC(13) = True
        CntFP.mcntFPstrL_NAME(13) = "F" & 1
        CntFP.mcntFPstrB_NAME(13) = "担当者"
        CntFP.mcntFPcolBColor(13) = Color.LightGray
        CntFP.mcntFPcolFColor(13) = Color.Black
        '------------------------------------------------------------------------------

        '設定
        CntFP.mcntFPintF_FUNC(17) = True
        CntFP.mcntFPstrL_NAME(17) = "F" & 17
        CntFP.mcntFPstrB_NAME(17) = "設定"
        CntFP.mcntFPcolBColor(17) = Color.LightGray
        CntFP.mcntFPcolFColor(17) = Color.Black

        '------------------------------------------------------------------------------
        'メールCSV
        CntFP.mcntFPintF_FUNC(24) = False
        ' Slot 24 starts disabled under the label F12. subXml_to_項目Data enables it when definition
        ' item 42 is on.
        CntFP.mcntFPstrL_NAME(24) = "F12"
        CntFP.mcntFPstrB_NAME(24) = "ﾒｰﾙCSV"
        CntFP.mcntFPcolBColor(24) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(24) = gcolFＣＳＶ

        Dim a As Integer

        '### 20220205 ↓追加
        For a = 1 To 24
            ' This snapshot is taken before the definition file is read, so mFkey(24) holds Load's
            ' False until item 42 sets both mFkey(24) and the panel flag.
            mFkey(a) = CntFP.mcntFPintF_FUNC(a)
        Next
        '### 20220205 ↑追加

        CntFP.cntsubFP_Disp(1)

        ' The definitions are read last. On failure this call closes the form and sets
        ' blnLoadClose, which the Shown handler checks.
        subXml_抽出項目定義_Read()

        Me.Top = 0
    End Sub
    ''' <summary>
    ''' Runs the first extraction once the form is visible. It shows a progress message, builds the
    ''' SQL from the definition and the keys, and loads the rows. Focus then goes to the first
    ''' customer-number cell, or to the function panel when nothing was loaded.
    ''' </summary>
    Private Sub mFrm顧客抽出一覧_I_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim strSQL As String = Nothing

        ' Mono raises Shown even after Load has closed the form; .NET does not.
        If blnLoadClose Then Exit Sub

        lblTITLE.Text = gHeaderTitle

        blnShownFlag = True
        lblVer.Text = gstrVER

        If blnShownFlag = True Then
            blnShownFlag = False

            '●●　Public変数代入　●●
            gDBTable = New DataTable()

            '項目定義からSQL文作成
            dgvBody.Visible = False
            ' The counters are cleared and the grid stays hidden until fcGet_Exec binds the new
            ' data and shows the grid again.
            lbl抽出.Text = ""
            lbl対象.Text = ""
            With gobjCommDB
                ' Message 37 appears on the panel during loading. When FncGET_MSG fails, the
                ' previous panel message stays.
                If .FncGET_MSG(37, 37) Then
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
            End With
            CntFP.cntsubFP_Disp(5)
            ' Refresh paints the message before the blocking query starts.
            Me.Refresh()

            strSQL = subMakeSQL()
            If fcGet_Exec(strSQL) Then
                dgvBody.Select()
                ' This needs a grid column named 顧客番号, that is, a definition item whose name with
                ' asterisks removed is 顧客番号. fcGet_Exec returns True only when at least one row
                ' was loaded, so Rows(0) exists here.
                dgvBody.Rows(0).Cells("顧客番号").Selected = True
            Else
                CntFP.Focus()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Toggles the check box in column 0 on a cell click and then recounts. Header clicks arrive
    ''' with row -1 and only sort, so they are ignored here.
    ''' </summary>
    Private Sub dgvBody_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBody.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = 0 Then
            ' The cell is bound to the SEL column, so toggling it changes gDBTable as well.
            If CBool(dgvBody.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = True Then
                dgvBody.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
            Else
                dgvBody.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
            End If

            Sub対象count()
        End If

    End Sub
    ''' <summary>
    ''' Holding Shift switches the panel to display mode 2. An F-key is mapped to its number:
    ''' Keys.F5 (116) minus (Keys.F1 - 1 = 111) gives 5, so F1 to F24 reach cntFkey_Down_Chk as 1 to
    ''' 24.
    ''' </summary>
    Private Sub Frm顧客抽出一覧_I_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)
        Else
            If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
                CntFP.Focus()
                CntFP.cntFkey_Down_Chk(e.KeyCode - (Keys.F1 - 1))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releasing Shift restores display mode 1. Every key-up is marked handled so that the focused
    ''' control does not act on it.
    ''' </summary>
    Private Sub Frm顧客抽出一覧_I_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If
        e.Handled = True
    End Sub
#End Region
#Region "Private Sub"
    ''' <summary>
    ''' Counts the checked 対象 cells over all grid rows and shows the count. CBool throws on a DBNull
    ''' cell, so every row needs a Boolean SEL value; fcGet_Exec ensures this by typing SEL as
    ''' Boolean.
    ''' </summary>
    Private Sub Sub対象count()
        Dim a, b As Integer
        a = 0

        For b = 0 To dgvBody.RowCount - 1
            If CBool(dgvBody.Rows(b).Cells("対象").Value) = True Then
                a = a + 1
            End If
        Next

        lbl対象.Text = Format(a, "#0")
    End Sub
    ''' <summary>
    ''' Dispatches the function-panel event code. The progress bar is reset first. A preview form is
    ''' created on every call, but only the print and PDF cases show and dispose it. The output
    ''' cases call SubSELECTION_Syori first, so highlighted rows also count as chosen.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down
        Dim frmPrnPrv As New mFrmRptPrint
        CntFP.mcntFPintPbar(1) = 0
        CntFP.cntsubFP_Disp(6)

        Select Case e
            Case 1 '中止
                ' The connection is closed only when Load opened it; a connection lent by the
                ' caller stays open.
                If gblnDBOpen = True Then
                    gobjCommDB.mcnnMate.Close()
                End If
                Me.DialogResult = DialogResult.Cancel
                gblnOutFlag = False
                Me.Close()

            ' Reload into a fresh table object. The grid keeps showing the old table until
            ' fcGet_Exec binds the new one.
            Case 3 '表示
                'Public変数代入　＜抽出内容を初期化＞

                gDBTable = New DataTable()

                Dim strSQL As String = ""
                '項目定義からSQL文作成
                strSQL = subMakeSQL()
                If fcGet_Exec(strSQL) Then
                    dgvBody.Select()
                    dgvBody.Rows(0).Cells("顧客番号").Selected = True
                Else
                    CntFP.Focus()
                End If

            Case 5  '即印
                SubSELECTION_Syori()
                ' gintPrintType is 1 here, 2 in the 印字 case and 3 for PDF, and the same preview
                ' form is used each time. gPrintDBTable holds an empty table while the dialog is
                ' open and is released afterwards.
                gintPrintType = 1
                gPrintDBTable = New DataTable
                frmPrnPrv.ShowDialog()
                gPrintDBTable = Nothing
                frmPrnPrv.Dispose()

            Case 6  '印字
                SubSELECTION_Syori()
                gintPrintType = 2
                gPrintDBTable = New DataTable
                frmPrnPrv.ShowDialog()
                gPrintDBTable = Nothing
                frmPrnPrv.Dispose()

            Case 7  'ＰＤＦ
                SubSELECTION_Syori()
                Dim intRC As Integer
                ' The preview opens only when the save dialog in subPDFFile_Out returned status 0.
                ' On cancel or error the user sees only the panel message.
                intRC = subPDFFile_Out()
                '成功した場合
                If intRC = 0 Then
                    gPrintDBTable = New DataTable
                    gintPrintType = 3
                    frmPrnPrv.ShowDialog()
                    gPrintDBTable = Nothing
                    frmPrnPrv.Dispose()
                End If
            Case 8  'ＣＳＶ
                SubSELECTION_Syori()
                gPrintDBTable = New DataTable
                ' Writes every row of gDBTable, in its current order, through the shared CSV
                ' writer.
                subＣＳＶ書出処理()
                gPrintDBTable = Nothing

            Case 9  'DM印刷
                SubSELECTION_Syori()
                gDMTable = New DataTable
                ' gDMTable is created for the DM run, while the customer list itself is read from
                ' the checked grid rows.
                subDM出力処理()
                gPrintDBTable = Nothing

            Case 10 '全対象
                Dim a As Integer
                For a = 0 To dgvBody.RowCount - 1
                    dgvBody.Rows(a).Cells("対象").Value = True
                Next
                ' All rows are now checked, so the target count equals the extracted count without
                ' a recount.
                lbl対象.Text = lbl抽出.Text

            Case 11 '全対外
                Dim a As Integer

                For a = 0 To dgvBody.RowCount - 1
                    dgvBody.Rows(a).Cells("対象").Value = False
                Next
                ' Every row is now unchecked, so the count is set to 0 directly.
                lbl対象.Text = "0"

            Case 2 '確定
                ' Highlighted rows are added to the SEL flags before closing. gblnOutFlag True
                ' tells the caller, through blnOutFlag, to use dtbOutTable.
                SubSELECTION_Syori()
                gblnOutFlag = True
                Me.Close()

            Case 24  '  ### 20191217 追加 ###
                ' Mail CSV export. An empty FileName after the dialog means it was cancelled, and
                ' nothing is written. Otherwise FrmCsvForMail receives the chosen path, while a
                ' wait cursor and a message are shown.
                Dim osfdCSV As New SaveFileDialog

                With osfdCSV
                    .Title = "メール用ＣＳＶファイルへの保存"
                    .Filter = "CSV ﾌｧｲﾙ|*.csv"
                    .ShowDialog()
                End With
                Me.Refresh()
                If osfdCSV.FileName = "" Then
                Else
                    Me.Cursor = Cursors.WaitCursor
                    CntFP.mcntFPstrMsg = "ＣＳＶファイル作成中・・・"
                    CntFP.cntsubFP_Disp(5)

                    Dim FrmMailCSV As FrmCsvForMail
                    FrmMailCSV = New FrmCsvForMail(osfdCSV.FileName)
                    FrmMailCSV.ShowDialog()

                    Me.Refresh()
                    ' DoEvents lets pending paint messages run, so the cleared message is drawn
                    ' before the cursor is restored.
                    Application.DoEvents()
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)

                    Me.Cursor = Cursors.Default
                End If

                CntFP.cntsubFP_Disp(1)
                Me.Refresh()

        End Select
        e = 0
    End Sub
    ''' <summary>
    ''' Sets SEL on the bound DataRow of every highlighted grid row, then counts all rows whose SEL
    ''' is True and shows that count. Rows that are not highlighted keep their SEL value. Example: 5
    ''' rows, 2 of them checked and 1 other highlighted, gives a count of 3.
    ''' </summary>
    Private Sub SubSELECTION_Syori()
        Dim a, b As Integer
        Dim r As System.Data.DataRow
        a = 0

        For b = 0 To gDBTable.Rows.Count - 1
            ' Grid row b shows the table row bound to it, which a header sort moves.
            r = CType(dgvBody.Rows(b).DataBoundItem, DataRowView).Row
            If dgvBody.Rows(b).Selected = True Then
                r("SEL") = True
            End If
            If CBool(r("SEL")) = True Then
                a = a + 1
            End If
        Next

        lbl対象.Text = Format(a, "#0")
    End Sub
    ''' <summary>
    ''' Collects the customer numbers of the checked grid rows into gobjDM_print.mlngKyaku. It then
    ''' starts DM printing with the barcode mode chosen by gintJPOSTBarCode.
    ''' </summary>
    Public Sub subDM出力処理()

        Dim a, b As Integer

        ' Upper bound for both the array and the loop. With no rows it is -1: ReDim creates an
        ' empty array, the loop does not run, and the no-target message appears.
        Dim intDM_MAX As Integer = gDBTable.Rows.Count - 1

        gobjDM_print.mobjcommdb = gobjCommDB

        With gobjDM_print
            .mHeaderTitle = gHeaderTitle ''### ADD 20200120
            .mlng担当者 = glng担当者
            .mintDMType = gintIniDMType
            .mintKaisya = gintIni会社
            .mblnJPOSTBAR_OFF = gblnJPOSTBAR_OFF
            ' Sized for every row, but only the first mintKyaku_Max slots hold customers. For
            ' example, 10 rows with 4 checked fill indices 0 to 3 and set mintKyaku_Max to 4.
            ReDim .mlngKyaku(intDM_MAX)

            b = 0
            For a = 0 To intDM_MAX
                If CBool(dgvBody.Rows(a).Cells("対象").Value) = True Then
                    .mlngKyaku(b) = dgvBody.Rows(a).Cells("顧客番号").Value
                    b = b + 1
                End If
            Next
            .mintKyaku_Max = b

            If b = 0 Then
                MsgBox("ＤＭプリント対象は、ありませんでした。")
                Exit Sub
            End If

            ' Case 0, which is also the value left when the lookup in Load failed, refuses more
            ' than 2500 customers and prints with mblnJPOSTBAR_OFF False. Case 1 prints with it
            ' True and case 2 with it False, both without a limit. Any other value prints nothing.
            Select Case gintJPOSTBarCode
                Case 0
                    If .mintKyaku_Max > 2500 Then
                        MsgBox("一度に印刷のＤＭ顧客は、２５００顧客以内でお願いします。")
                        Exit Sub
                    End If
                    .mblnJPOSTBAR_OFF = False
                    .SubDM_print_GO()
                Case 1
                    .mblnJPOSTBAR_OFF = True
                    .SubDM_print_GO()
                Case 2
                    .mblnJPOSTBAR_OFF = False
                    .SubDM_print_GO()
            End Select


        End With

    End Sub
    ''' <summary>
    ''' Asks for a CSV path through the shared writer and, on success, writes a name line, a title
    ''' row and one line per row of gDBTable. The dialog starts in the last used folder when
    ''' gintIniCSV_WRITE_Last is 1, otherwise in the configured one. After a complete write, the
    ''' chosen path is kept in gstrIniCSV_WRITE_PATHLast for later exports.
    ''' </summary>
    Private Sub subＣＳＶ書出処理()

        gobjCommDB.mstrCSV_Write_Title = "顧客抽出リストＣＳＶ書出し"
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If

        gobjCommDB.mstrCSV_Write_Name = "顧客抽出リスト.csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"
        gobjCommDB.pfcCSV_Write_Main()
        ' Only status 0 goes on to writing. Every other status shows a message box with the
        ' fetched message text.
        Dim intRTN As Integer = gobjCommDB.mintCSV_Write_Status

        Select Case intRTN
            Case 0  '成功した場合

                gobjCommDB.FncGET_MSG(26, 0)
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                CntFP.cntsubFP_Disp(5)
                ' A failure in either step has already shown its own message. In that case nothing
                ' more is reported here, and the log line and the path update are skipped.
                If fncCSV_Write_Head() = True Then
                    If fncCSV_Write_Item() = True Then

                        gobjCommDB.psbログ出力("H1003FT,顧客抽出リストcsv出力 ,担当者 : " & Format(glngIni担当者, "000000000000"))

                        gobjCommDB.FncGET_MSG(27, 0)
                        CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                        CntFP.cntsubFP_Disp(5)
                        gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path
                    End If
                End If
            Case 1 '取消した場合
                gobjCommDB.FncGET_MSG(21, 0)
                MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, , "キャンセル")
            Case 2 'エラーの場合
                gobjCommDB.FncGET_MSG(23, 0)
                MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, , "エラー")
            Case Else
                gobjCommDB.FncGET_MSG(20, 0)
                MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, , "エラー")
        End Select

    End Sub
    ''' <summary>
    ''' Writes the first line through pfcCSV_Write_Item with False as the second argument, unlike
    ''' all later lines, and then the title row. It returns False as soon as either write fails.
    ''' </summary>
    Private Function fncCSV_Write_Head() As Boolean
        Dim strP As String = "顧客抽出リスト" & vbCrLf
        If gobjCommDB.pfcCSV_Write_Item("H1003FT", False, strP) = True Then
            If fncCSV_Write_Title() = True Then
                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else
            gobjCommDB.FncGET_MSG(20, 0)
            MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, , "エラー")
            fncCSV_Write_Head = False
        End If
    End Function
    ''' <summary>
    ''' Builds the title row from the names of the enabled items in index order, starting with the
    ''' fixed 履歴番号 column. Items named A and B give 履歴番号,A,B: the names are joined by commas, but,
    ''' unlike the data rows, the row does not end with a comma.
    ''' </summary>
    Private Function fncCSV_Write_Title() As Boolean
        Dim intI As Integer
        Dim strP As String = Nothing
        Dim blnFirst As Boolean = True

        strP = strP & "履歴番号,"

        ' This loop starts at index 0, while the data rows in fncCSV_Write_Item start at item 1.
        ' Titles and values therefore line up only while item 0 stays disabled.
        For intI = 0 To UBound(mudt項目情報)
            If mudt項目情報(intI).blnFlag Then
                If blnFirst Then
                    blnFirst = False
                Else
                    strP = strP & ","
                End If
                strP = strP & mudt項目情報(intI).strName
            End If
        Next

        If gobjCommDB.pfcCSV_Write_Item("H1003FT", True, strP) = True Then
            fncCSV_Write_Title = True
        Else
            gobjCommDB.FncGET_MSG(20, 0)
            MsgBox("ＣＳＶ書込み" & gobjCommDB.mstrMsg_1, , "エラー")
            fncCSV_Write_Title = False
        End If

    End Function
    ''' <summary>
    ''' Writes one CSV line per row of gDBTable in table order: CCD first, then one value for each
    ''' enabled item 1 to 76, each followed by a comma. Each index is tied to a fixed column here.
    ''' Example: with only items 1 and 2 enabled, CCD 7, CD 12 and NM ABC give 7,12,ABC, with a
    ''' trailing comma.
    ''' </summary>
    Private Function fncCSV_Write_Item() As Boolean

        Dim dtrTemp As DataRow
        Dim strP As String
        Dim intCounter As Integer = 0

        ' The progress bar maximum is the row count, and the bar advances by one per written line.
        CntFP.mcntFPintPbar(0) = gDBTable.Rows.Count
        CntFP.mcntFPintPbar(1) = intCounter

        fncCSV_Write_Item = True
        For Each dtrTemp In gDBTable.Rows
            intCounter += 1
            CntFP.mcntFPintPbar(1) = intCounter
            CntFP.cntsubFP_Disp(6)
            ' strP starts as Nothing, and concatenating Nothing with a string yields that string,
            ' so the first value needs no special case.
            strP = Nothing
            strP = strP & dtrTemp("CCD").ToString & ","

            If mudt項目情報(1).blnFlag Then
                strP = strP & dtrTemp("CD").ToString & ","
            End If
            If mudt項目情報(2).blnFlag Then
                strP = strP & dtrTemp("NM").ToString & ","
            End If
            If mudt項目情報(3).blnFlag Then
                strP = strP & dtrTemp("KANA").ToString & ","
            End If
            If mudt項目情報(4).blnFlag Then
                strP = strP & dtrTemp("ZIPCD").ToString & ","
            End If
            If mudt項目情報(5).blnFlag Then
                strP = strP & dtrTemp("ADDR1").ToString & ","
            End If
            If mudt項目情報(6).blnFlag Then
                strP = strP & dtrTemp("ADDR2").ToString & ","
            End If
            If mudt項目情報(7).blnFlag Then
                strP = strP & dtrTemp("ADDR3").ToString & ","
            End If
            If mudt項目情報(8).blnFlag Then
                strP = strP & dtrTemp("MAIL").ToString & ","
            End If
            If mudt項目情報(9).blnFlag Then
                strP = strP & dtrTemp("TEL").ToString & ","
            End If
            If mudt項目情報(10).blnFlag Then
                strP = strP & dtrTemp("KEITAI").ToString & ","
            End If
            If mudt項目情報(11).blnFlag Then
                strP = strP & dtrTemp("MEMO").ToString & ","
            End If
            If mudt項目情報(12).blnFlag Then
                strP = strP & dtrTemp("CHIKU").ToString & ","
            End If
            If mudt項目情報(13).blnFlag Then
                strP = strP & dtrTemp("TENPO").ToString & ","
            End If
            If mudt項目情報(14).blnFlag Then
                strP = strP & dtrTemp("TANTO").ToString & ","
            End If
            If mudt項目情報(15).blnFlag Then
                strP = strP & dtrTemp("SYKGYO").ToString & ","
            End If
            If mudt項目情報(16).blnFlag Then
                strP = strP & dtrTemp("NYUKAI").ToString & ","
            End If
            If mudt項目情報(17).blnFlag Then
                strP = strP & dtrTemp("YUKODATE").ToString & ","
            End If
            If mudt項目情報(18).blnFlag Then
                strP = strP & dtrTemp("DMFLG").ToString & ","
            End If
            If mudt項目情報(19).blnFlag Then
                strP = strP & dtrTemp("MAILFLG").ToString & ","
            End If
            If mudt項目情報(20).blnFlag Then
                strP = strP & dtrTemp("MEIFLG").ToString & ","
            End If
            If mudt項目情報(21).blnFlag Then
                strP = strP & dtrTemp("KAKFLG").ToString & ","
            End If
            If mudt項目情報(22).blnFlag Then
                strP = strP & dtrTemp("RANK").ToString & ","
            End If
            If mudt項目情報(23).blnFlag Then
                strP = strP & dtrTemp("SIME1").ToString & ","
            End If
            If mudt項目情報(24).blnFlag Then
                strP = strP & dtrTemp("MARR").ToString & ","
            End If
            If mudt項目情報(25).blnFlag Then
                strP = strP & dtrTemp("SEX").ToString & ","
            End If
            If mudt項目情報(26).blnFlag Then
                ' Items 26 to 30, 34 and 35 write an empty field. An enabled item still takes its
                ' column, so later values stay under their titles.
                strP = strP & ","
            End If
            If mudt項目情報(27).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(28).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(29).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(30).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(31).blnFlag Then
                strP = strP & dtrTemp("TMM").ToString & ","
            End If
            If mudt項目情報(32).blnFlag Then
                strP = strP & dtrTemp("TYMD").ToString & ","
            End If
            If mudt項目情報(33).blnFlag Then
                strP = strP & dtrTemp("UDATE").ToString & ","
            End If
            If mudt項目情報(34).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(35).blnFlag Then
                strP = strP & ","
            End If
            If mudt項目情報(36).blnFlag Then
                strP = strP & dtrTemp("SKUBN1").ToString & ","
            End If
            If mudt項目情報(37).blnFlag Then
                strP = strP & dtrTemp("SKUBN2").ToString & ","
            End If
            If mudt項目情報(38).blnFlag Then
                strP = strP & dtrTemp("SKUBN3").ToString & ","
            End If
            If mudt項目情報(39).blnFlag Then
                strP = strP & dtrTemp("SKUBN4").ToString & ","
            End If
            If mudt項目情報(40).blnFlag Then
                strP = strP & dtrTemp("SKUBN5").ToString & ","
            End If
            If mudt項目情報(41).blnFlag Then
                strP = strP & dtrTemp("SKUBN6").ToString & ","
            End If
            If mudt項目情報(42).blnFlag Then
                strP = strP & dtrTemp("MAIL1").ToString & ","
            End If
            If mudt項目情報(43).blnFlag Then
                strP = strP & dtrTemp("FAX").ToString & ","
            End If
            If mudt項目情報(44).blnFlag Then
                strP = strP & dtrTemp("OYACD").ToString & ","
            End If
            If mudt項目情報(45).blnFlag Then
                strP = strP & dtrTemp("SYOKAISYA").ToString & ","
            End If
            If mudt項目情報(46).blnFlag Then
                strP = strP & dtrTemp("BKKUBN").ToString & ","
            End If
            If mudt項目情報(47).blnFlag Then
                strP = strP & dtrTemp("UOYACD").ToString & ","
            End If
            If mudt項目情報(48).blnFlag Then
                strP = strP & dtrTemp("GENDO").ToString & ","
            End If
            If mudt項目情報(49).blnFlag Then
                strP = strP & dtrTemp("SITE1").ToString & ","
            End If
            If mudt項目情報(50).blnFlag Then
                strP = strP & dtrTemp("SIME2").ToString & ","
            End If
            If mudt項目情報(51).blnFlag Then
                strP = strP & dtrTemp("SITE2").ToString & ","
            End If
            If mudt項目情報(52).blnFlag Then
                strP = strP & dtrTemp("SIME3").ToString & ","
            End If
            If mudt項目情報(53).blnFlag Then
                strP = strP & dtrTemp("SITE3").ToString & ","
            End If
            If mudt項目情報(54).blnFlag Then
                strP = strP & dtrTemp("SIME4").ToString & ","
            End If
            If mudt項目情報(55).blnFlag Then
                strP = strP & dtrTemp("SITE4").ToString & ","
            End If
            If mudt項目情報(56).blnFlag Then
                strP = strP & dtrTemp("KYAKUKUBN").ToString & ","
            End If
            If mudt項目情報(57).blnFlag Then
                strP = strP & dtrTemp("PDATE").ToString & ","
            End If
            If mudt項目情報(58).blnFlag Then
                strP = strP & dtrTemp("POINT").ToString & ","
            End If
            If mudt項目情報(59).blnFlag Then
                strP = strP & dtrTemp("HOYU1").ToString & ","
            End If
            If mudt項目情報(60).blnFlag Then
                strP = strP & dtrTemp("HOYU2").ToString & ","
            End If
            If mudt項目情報(61).blnFlag Then
                strP = strP & dtrTemp("HOYU3").ToString & ","
            End If
            If mudt項目情報(62).blnFlag Then
                strP = strP & dtrTemp("HOYU4").ToString & ","
            End If
            If mudt項目情報(63).blnFlag Then
                strP = strP & dtrTemp("HOYU5").ToString & ","
            End If
            If mudt項目情報(64).blnFlag Then
                strP = strP & dtrTemp("HOYU6").ToString & ","
            End If
            If mudt項目情報(65).blnFlag Then
                strP = strP & dtrTemp("HOYU7").ToString & ","
            End If
            If mudt項目情報(66).blnFlag Then
                strP = strP & dtrTemp("HOYU8").ToString & ","
            End If
            If mudt項目情報(67).blnFlag Then
                strP = strP & dtrTemp("HOYU9").ToString & ","
            End If
            If mudt項目情報(68).blnFlag Then
                strP = strP & dtrTemp("HOYU10").ToString & ","
            End If
            If mudt項目情報(69).blnFlag Then
                strP = strP & dtrTemp("HOYU11").ToString & ","
            End If
            If mudt項目情報(70).blnFlag Then
                strP = strP & dtrTemp("HOYU12").ToString & ","
            End If
            If mudt項目情報(71).blnFlag Then
                strP = strP & dtrTemp("HOYU13").ToString & ","
            End If
            If mudt項目情報(72).blnFlag Then
                strP = strP & dtrTemp("HOYU14").ToString & ","
            End If
            If mudt項目情報(73).blnFlag Then
                strP = strP & dtrTemp("HOYU15").ToString & ","
            End If
            If mudt項目情報(74).blnFlag Then
                strP = strP & dtrTemp("HOYU16").ToString & ","
            End If
            If mudt項目情報(75).blnFlag Then
                strP = strP & dtrTemp("URKEIS").ToString & ","
            End If
            If mudt項目情報(76).blnFlag Then
                strP = strP & dtrTemp("KSUU").ToString & ","
            End If
            '<<<<<<<<<<<<<<<<<<<<<2019/11/8 追加>>>>>>>>>>>>>>>>>>>>>>>>>

            If gobjCommDB.pfcCSV_Write_Item("H1003FT", True, strP) = True Then
                fncCSV_Write_Item = True
            Else
                ' The first failed line ends the export with a message, and the function returns
                ' False.
                gobjCommDB.FncGET_MSG(20, 0)
                MsgBox("ＣＳＶ書込み　" & gobjCommDB.mstrMsg_1, , "エラー")
                fncCSV_Write_Item = False
                Exit Function
            End If
        Next dtrTemp

    End Function
    ''' <summary>
    ''' Picks a PDF file path through the same dialog helper as the CSV export and returns its
    ''' status. The dialog title and the default file name both come from gHeaderTitle with
    ''' full-width and half-width spaces removed. A title 顧客 一覧 gives 顧客一覧ＰＤＦ書出し and
    ''' 顧客一覧_H1003FT.PDF. Each status only sets the panel message; the caller opens the preview on
    ''' 0.
    ''' </summary>
    Private Function subPDFFile_Out() As Integer
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＰＤＦ書出し"
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_H1003FT.PDF"
        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"
        gobjCommDB.pfcCSV_Write_Main()
        Dim intRTN As Integer = gobjCommDB.mintCSV_Write_Status

        Select Case intRTN
            Case 0  '成功した場合
                With gobjCommDB
                    If .FncGET_MSG(29, 29) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
            Case 1 '取消した場合
                With gobjCommDB
                    If .FncGET_MSG(21, 21) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
            Case 2 'エラーの場合
                With gobjCommDB
                    If .FncGET_MSG(22, 22) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
            Case Else
                With gobjCommDB
                    If .FncGET_MSG(20, 20) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
        End Select
        subPDFFile_Out = intRTN
    End Function
    ''' <summary>
    ''' Chooses the definition file, deserializes it into mXml項目定義 and parses it into mudt項目情報. With
    ''' gintSYS_TYPE 1 the system directory is tried first, and the application path is used when
    ''' the file is not there. Otherwise only the application path is used.
    ''' </summary>
    Private Sub subXml_抽出項目定義_Read()
        Dim streamReader As StreamReader = Nothing

        With gobjCommDB
            If .gintSYS_TYPE = 1 Then
                'システムディレクトリ
                mstrXml項目定義_File = .mstrSYSTEM_DIR & mstr項目定義_File
                If System.IO.File.Exists(mstrXml項目定義_File) = False Then
                    mstrXml項目定義_File = gstrAPL_PATH & mstr項目定義_File
                End If
            Else
                mstrXml項目定義_File = gstrAPL_PATH & mstr項目定義_File
            End If
        End With

        Try
            ' The definition file is read as Shift_JIS. A missing file fails here, inside the Try.
            streamReader = New StreamReader(mstrXml項目定義_File, Shift_JIS)
            mXml項目定義 = serializer.Deserialize(streamReader)
            streamReader.Close()
            ' Parsing runs inside the Try. A malformed item string, such as one with too few
            ' fields or a flag that is not a Boolean, also ends in the Catch and closes the form.
            subXml_to_項目Data()
        Catch ex As Exception
            With gobjCommDB
                If .FncGET_MSG(90, 90) Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            If streamReader IsNot Nothing Then streamReader.Close()
            ' The flag is set before Close so that the Shown handler, if it still runs, does
            ' nothing.
            blnLoadClose = True
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Parses the 76 definition strings, in order, into mudt項目情報(1) to (76). An item whose string
    ''' contains no comma, including an empty or missing element, is disabled.
    ''' </summary>
    Private Sub subXml_to_項目Data()

        Dim sData() As String
        sData = Split(mXml項目定義.Xml項目01, ",")
        sub各項目定義変換処理(sData, 1)

        sData = Split(mXml項目定義.Xml項目02, ",")
        sub各項目定義変換処理(sData, 2)

        sData = Split(mXml項目定義.Xml項目03, ",")
        sub各項目定義変換処理(sData, 3)

        sData = Split(mXml項目定義.Xml項目04, ",")
        sub各項目定義変換処理(sData, 4)

        sData = Split(mXml項目定義.Xml項目05, ",")
        sub各項目定義変換処理(sData, 5)

        sData = Split(mXml項目定義.Xml項目06, ",")
        sub各項目定義変換処理(sData, 6)

        sData = Split(mXml項目定義.Xml項目07, ",")
        sub各項目定義変換処理(sData, 7)

        sData = Split(mXml項目定義.Xml項目08, ",")
        sub各項目定義変換処理(sData, 8)

        sData = Split(mXml項目定義.Xml項目09, ",")
        sub各項目定義変換処理(sData, 9)

        sData = Split(mXml項目定義.Xml項目10, ",")
        sub各項目定義変換処理(sData, 10)

        sData = Split(mXml項目定義.Xml項目11, ",")
        sub各項目定義変換処理(sData, 11)

        sData = Split(mXml項目定義.Xml項目12, ",")
        sub各項目定義変換処理(sData, 12)

        sData = Split(mXml項目定義.Xml項目13, ",")
        sub各項目定義変換処理(sData, 13)

        sData = Split(mXml項目定義.Xml項目14, ",")
        sub各項目定義変換処理(sData, 14)

        sData = Split(mXml項目定義.Xml項目15, ",")
        sub各項目定義変換処理(sData, 15)

        sData = Split(mXml項目定義.Xml項目16, ",")
        sub各項目定義変換処理(sData, 16)

        sData = Split(mXml項目定義.Xml項目17, ",")
        sub各項目定義変換処理(sData, 17)

        sData = Split(mXml項目定義.Xml項目18, ",")
        sub各項目定義変換処理(sData, 18)

        sData = Split(mXml項目定義.Xml項目19, ",")
        sub各項目定義変換処理(sData, 19)

        sData = Split(mXml項目定義.Xml項目20, ",")
        sub各項目定義変換処理(sData, 20)

        sData = Split(mXml項目定義.Xml項目21, ",")
        sub各項目定義変換処理(sData, 21)

        sData = Split(mXml項目定義.Xml項目22, ",")
        sub各項目定義変換処理(sData, 22)

        sData = Split(mXml項目定義.Xml項目23, ",")
        sub各項目定義変換処理(sData, 23)

        sData = Split(mXml項目定義.Xml項目24, ",")
        sub各項目定義変換処理(sData, 24)

        sData = Split(mXml項目定義.Xml項目25, ",")
        sub各項目定義変換処理(sData, 25)

        sData = Split(mXml項目定義.Xml項目26, ",")
        sub各項目定義変換処理(sData, 26)

        sData = Split(mXml項目定義.Xml項目27, ",")
        sub各項目定義変換処理(sData, 27)

        sData = Split(mXml項目定義.Xml項目28, ",")
        sub各項目定義変換処理(sData, 28)

        sData = Split(mXml項目定義.Xml項目29, ",")
        sub各項目定義変換処理(sData, 29)

        sData = Split(mXml項目定義.Xml項目30, ",")
        sub各項目定義変換処理(sData, 30)

        sData = Split(mXml項目定義.Xml項目31, ",")
        sub各項目定義変換処理(sData, 31)

        sData = Split(mXml項目定義.Xml項目32, ",")
        sub各項目定義変換処理(sData, 32)

        sData = Split(mXml項目定義.Xml項目33, ",")
        sub各項目定義変換処理(sData, 33)

        sData = Split(mXml項目定義.Xml項目34, ",")
        sub各項目定義変換処理(sData, 34)

        sData = Split(mXml項目定義.Xml項目35, ",")
        sub各項目定義変換処理(sData, 35)

        sData = Split(mXml項目定義.Xml項目36, ",")
        sub各項目定義変換処理(sData, 36)

        sData = Split(mXml項目定義.Xml項目37, ",")
        sub各項目定義変換処理(sData, 37)

        sData = Split(mXml項目定義.Xml項目38, ",")
        sub各項目定義変換処理(sData, 38)

        sData = Split(mXml項目定義.Xml項目39, ",")
        sub各項目定義変換処理(sData, 39)

        sData = Split(mXml項目定義.Xml項目40, ",")
        sub各項目定義変換処理(sData, 40)

        sData = Split(mXml項目定義.Xml項目41, ",")
        sub各項目定義変換処理(sData, 41)

        sData = Split(mXml項目定義.Xml項目42, ",")
        sub各項目定義変換処理(sData, 42)
        '###追加20200827
        If mudt項目情報(42).blnFlag Then
            mFkey(24) = True
            CntFP.mcntFPintF_FUNC(24) = True
        End If


        sData = Split(mXml項目定義.Xml項目43, ",")
        sub各項目定義変換処理(sData, 43)

        sData = Split(mXml項目定義.Xml項目44, ",")
        sub各項目定義変換処理(sData, 44)

        sData = Split(mXml項目定義.Xml項目45, ",")
        sub各項目定義変換処理(sData, 45)

        sData = Split(mXml項目定義.Xml項目46, ",")
        sub各項目定義変換処理(sData, 46)

        sData = Split(mXml項目定義.Xml項目47, ",")
        sub各項目定義変換処理(sData, 47)

        sData = Split(mXml項目定義.Xml項目48, ",")
        sub各項目定義変換処理(sData, 48)

        sData = Split(mXml項目定義.Xml項目49, ",")
        sub各項目定義変換処理(sData, 49)

        sData = Split(mXml項目定義.Xml項目50, ",")
        sub各項目定義変換処理(sData, 50)

        sData = Split(mXml項目定義.Xml項目51, ",")
        sub各項目定義変換処理(sData, 51)

        sData = Split(mXml項目定義.Xml項目52, ",")
        sub各項目定義変換処理(sData, 52)

        sData = Split(mXml項目定義.Xml項目53, ",")
        sub各項目定義変換処理(sData, 53)

        sData = Split(mXml項目定義.Xml項目54, ",")
        sub各項目定義変換処理(sData, 54)

        sData = Split(mXml項目定義.Xml項目55, ",")
        sub各項目定義変換処理(sData, 55)

        sData = Split(mXml項目定義.Xml項目56, ",")
        sub各項目定義変換処理(sData, 56)

        sData = Split(mXml項目定義.Xml項目57, ",")
        sub各項目定義変換処理(sData, 57)

        sData = Split(mXml項目定義.Xml項目58, ",")
        sub各項目定義変換処理(sData, 58)

        sData = Split(mXml項目定義.Xml項目59, ",")
        sub各項目定義変換処理(sData, 59)

        sData = Split(mXml項目定義.Xml項目60, ",")
        sub各項目定義変換処理(sData, 60)

        sData = Split(mXml項目定義.Xml項目61, ",")
        sub各項目定義変換処理(sData, 61)

        sData = Split(mXml項目定義.Xml項目62, ",")
        sub各項目定義変換処理(sData, 62)

        sData = Split(mXml項目定義.Xml項目63, ",")
        sub各項目定義変換処理(sData, 63)

        sData = Split(mXml項目定義.Xml項目64, ",")
        sub各項目定義変換処理(sData, 64)

        sData = Split(mXml項目定義.Xml項目65, ",")
        sub各項目定義変換処理(sData, 65)

        sData = Split(mXml項目定義.Xml項目66, ",")
        sub各項目定義変換処理(sData, 66)

        sData = Split(mXml項目定義.Xml項目67, ",")
        sub各項目定義変換処理(sData, 67)

        sData = Split(mXml項目定義.Xml項目68, ",")
        sub各項目定義変換処理(sData, 68)

        sData = Split(mXml項目定義.Xml項目69, ",")
        sub各項目定義変換処理(sData, 69)

        sData = Split(mXml項目定義.Xml項目70, ",")
        sub各項目定義変換処理(sData, 70)

        sData = Split(mXml項目定義.Xml項目71, ",")
        sub各項目定義変換処理(sData, 71)

        sData = Split(mXml項目定義.Xml項目72, ",")
        sub各項目定義変換処理(sData, 72)

        sData = Split(mXml項目定義.Xml項目73, ",")
        sub各項目定義変換処理(sData, 73)

        sData = Split(mXml項目定義.Xml項目74, ",")
        sub各項目定義変換処理(sData, 74)

        sData = Split(mXml項目定義.Xml項目75, ",")
        sub各項目定義変換処理(sData, 75)

        sData = Split(mXml項目定義.Xml項目76, ",")
        sub各項目定義変換処理(sData, 76)

    End Sub
    ''' <summary>
    ''' Fills one item record from its comma-separated fields, in the order flag, name, data column,
    ''' numeric flag, visible, width, alignment, format and sortable. The fields are converted
    ''' implicitly from text. Example: True,顧客番号,CD,True,True,80,RIGHT,#@##0,True is an enabled,
    ''' visible and sortable column bound to CD, 80 wide, right-aligned, with format #,##0.
    ''' </summary>
    Private Sub sub各項目定義変換処理(strData() As String, intI As Integer)
        With mudt項目情報(intI)
            ' Split of an empty or Nothing string yields one element, so such items go to the Else
            ' branch. Two to eight fields raise an index error, which the caller's Try catches.
            If strData.Length > 1 Then
                .blnFlag = strData(0)
                .strName = strData(1)
                .strData = strData(2)
                .blnNum = strData(3)
                .Visible = strData(4)
                .Length = strData(5)
                .Alignment = strData(6)
                ' The format is stored with @ in place of commas, because the comma already
                ' separates the fields.
                .Format = Replace(strData(7), "@", ",")
                .Sort = strData(8)
            Else
                .blnFlag = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all grid columns. Column 0 is a check box named 対象 and bound to SEL. It is followed
    ''' by one text column for each enabled item 1 to 76 in index order, taking width, alignment,
    ''' format, visibility and sort mode from the definition.
    ''' </summary>
    Private Sub subSetDataGrid()

        Dim Width_Rate As Double

        dgvBody.Columns.Clear()
        dgvBody.Width = 797

        ' With 23 rows or more, every width is scaled by 0.977. A width of 100 becomes 97.7, which
        ' the Integer Width property rounds to 98.
        If gDBTable.Rows.Count < 23 Then
            Width_Rate = 1
        Else
            Width_Rate = 0.977
        End If

        '【１列目】チェックボックス　列作る
        Dim CheckBoxColumn1 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
        ' チェックボックスヘッダー設定
        CheckBoxColumn1.HeaderText = "対象"
        ' データグリッドとのバインド設定
        CheckBoxColumn1.DataPropertyName = "SEL"
        CheckBoxColumn1.Name = "対象"
        dgvBody.Columns.Insert(0, CheckBoxColumn1)
        '幅調整
        CheckBoxColumn1.Width = 40
        CheckBoxColumn1.SortMode = DataGridViewColumnSortMode.Automatic
        CheckBoxColumn1 = Nothing

        Dim c, i As Integer
        c = 1

        For i = 1 To UBound(mudt項目情報)
            '-----20190521 ---
            If mudt項目情報(i).blnFlag Then
                Dim col As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                ' The column name drops every asterisk and the surrounding spaces, while the
                ' header keeps them: *顧客番号 is named 顧客番号 and headed *顧客番号. Other code finds
                ' columns by name, for example 顧客番号 and 対象.
                col.Name = Replace(mudt項目情報(i).strName, "*", "").Trim
                col.DataPropertyName = mudt項目情報(i).strData.Trim
                col.Visible = mudt項目情報(i).Visible
                If mudt項目情報(i).Sort Then
                    col.SortMode = DataGridViewColumnSortMode.Automatic
                Else
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                End If
                col.Width = mudt項目情報(i).Length * Width_Rate
                ' The alignment text is matched case-insensitively after trimming, and any other
                ' value keeps the default alignment.
                Select Case mudt項目情報(i).Alignment.Trim.ToUpper
                    Case "LEFT"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "RIGHT"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "CENTER"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End Select

                ' In Visual Basic a string compared with Nothing also matches the empty string, so
                ' an empty format is skipped here as well.
                If mudt項目情報(i).Format <> Nothing Then
                    col.DefaultCellStyle.Format = mudt項目情報(i).Format.Trim
                End If

                col.HeaderText = mudt項目情報(i).strName.Trim
                dgvBody.Columns.Insert(c, col)
                c = c + 1
                col = Nothing
            End If

        Next

    End Sub
    ''' <summary>
    ''' Runs the extraction. It checks the key count, loads the rows, builds the grid columns and
    ''' fills URKEIS and KSUU from mKmfUrikeis. It then copies the rows, ordered by ZIPCD and CCD,
    ''' into a new table and binds it. It returns True only when at least one row was loaded.
    ''' </summary>
    Private Function fcGet_Exec(strSQL As String) As Boolean
        Dim b As Decimal
        b = 0

        Dim strPROGID As String = "H1003FT"
        Dim dtb As DataTable
        Dim strMsg As String
        Dim strSORT As String

        '出力順位によるソートを行う

        Dim iView As DataView
        ' fncSQL_EXEC loads into this same gDBTable object, so the sort set on this view below
        ' applies to the loaded rows.
        iView = gDBTable.DefaultView

        Me.Refresh()

        gDBTable.Clear()

        '一覧表示
        If mintKMF_Max = 0 Then
            ' With no keys, message 15 appears and the form closes. The function then returns
            ' False by default.
            With gobjCommDB
                .FncGET_MSG(15, 0)
                MsgBox(.mstrMsg_1)
            End With
            Me.Close()
            Exit Function
        End If

        If mintKMF_Max > 1000 Then
            With gobjCommDB
                .FncGET_MSG(18, 45)
                ' Messages 18/45 and 46/47 are joined around the key count padded to six digits,
                ' so 1500 keys show as 001500. Answering No closes the form without running the
                ' query.
                strMsg = .mstrMsg_1 & vbCrLf & .mstrMsg_2 & Format(mintKMF_Max, "000000")
                .FncGET_MSG(46, 47)
                strMsg = strMsg & .mstrMsg_1 & vbCrLf & .mstrMsg_2
                If MsgBox(strMsg, MsgBoxStyle.YesNo, "注意") = MsgBoxResult.No Then
                    Me.Close()
                    Exit Function
                End If
            End With
        End If

        If fncSQL_EXEC(strPROGID, strSQL) Then
            b = gDBTable.Rows.Count()
            subSetDataGrid()

            ' The columns were built by hand, so automatic generation is switched off before the
            ' DataSource is assigned further down.
            dgvBody.AutoGenerateColumns = False

            ' These two columns come from constants in the query and are overwritten below for
            ' each row.
            gDBTable.Columns("URKEIS").ReadOnly = False
            gDBTable.Columns("KSUU").ReadOnly = False

            ' Rows are copied in view order into a clone so that the table's physical row order
            ' equals the grid's order. A click on the 対象 header re-orders the grid alone, so
            ' SubSELECTION_Syori reads the row bound to each grid row.
            dtb = gDBTable.Clone()
            ' SEL arrives as a number (1 AS SEL); under Mono the check box column paints a tick only for a Boolean.
            dtb.Columns("SEL").DataType = GetType(Boolean)

            strSORT = "ZIPCD, CCD"
            ' After loading, the grid is ordered by ZIPCD and then CCD, whatever the query's ORDER
            ' BY was, because rows are imported in view order.
            iView.Sort = strSORT

            For Each iRow As DataRowView In iView
                ' Every loaded CD is one of the keys, because the query restricts Y.CD to them, so
                ' the lookup finds its KsuuUrkeis. The values are written into the source row
                ' before ImportRow copies it.
                Dim k As KsuuUrkeis = mKmfUrikeis(CLng(iRow.Row.Item("CD")))
                iRow.Row.Item("URKEIS") = k.mUrkeis
                iRow.Row.Item("KSUU") = k.mKsuu
                dtb.ImportRow(iRow.Row)
            Next

            ' The old table is emptied and replaced. The grid is rebound to the new object below,
            ' and from then on dtbOutTable returns the new table.
            gDBTable.Clear()

            gDBTable = dtb

            ' ImportRow converted each SEL value 1 to True under the Boolean column type. The
            ' column is then made writable so that check-box edits reach it.
            gDBTable.Columns("SEL").ReadOnly = False

            dgvBody.DataSource = gDBTable

            dgvBody.Visible = True
            lbl抽出.Text = Format(dgvBody.RowCount, "#0")
            lbl対象.Text = lbl抽出.Text
            gint出力順位 = 0
            ' Setting the button raises CheckedChanged only when it was not already checked. In
            ' that case the rows are sorted once more, by ZIPCD and CD.
            rbn郵便番号順.Checked = True
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)

            ' None of the customers may still be in KMF: an empty grid has no row to select.
            Return b > 0
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the query on the shared command object and loads the reader into gDBTable. RowChanged
    ''' is hooked only while Load runs, so DataRowChanged can drive the progress bar, whose maximum
    ''' is mintKMF_Max. Any exception is logged with the program id and the SQL, and the function
    ''' returns False.
    ''' </summary>
    Public Function fncSQL_EXEC(strPROGID As String, strSQL As String) As Boolean
        Dim a As Boolean = False
        Try

            With gcmdMate
                .CommandText = strSQL
                .Connection = gcnnMate
            End With

            Dim drMate As Oracle.DataAccess.Client.OracleDataReader = gcmdMate.ExecuteReader()

            intRowCounter = 0

            CntFP.mcntFPintPbar(0) = mintKMF_Max
            CntFP.mcntFPintPbar(1) = 0
            CntFP.cntsubFP_Disp(6)

            AddHandler gDBTable.RowChanged, AddressOf DataRowChanged
            gDBTable.Load(drMate, LoadOption.OverwriteChanges)
            RemoveHandler gDBTable.RowChanged, AddressOf DataRowChanged
            CntFP.mcntFPintPbar(0) = 0
            CntFP.mcntFPintPbar(1) = 0
            CntFP.cntsubFP_Disp(6)

            a = True
        Catch ex As Exception
            gobjCommDB.psbログ出力ERR(strPROGID, strSQL, Nothing)
        End Try
        Return a
    End Function
    ''' <summary>
    ''' Row counter for the progress bar, reset by fncSQL_EXEC before each load.
    ''' </summary>
    Dim intRowCounter As Integer
    ''' <summary>
    ''' Called for each row change raised while the table loads. DoEvents keeps the form painting
    ''' during a long load, which also lets other UI events run in the middle of it.
    ''' </summary>
    Public Sub DataRowChanged(sender As Object, e As DataRowChangeEventArgs)
        intRowCounter = intRowCounter + 1
        CntFP.mcntFPintPbar(1) = intRowCounter
        CntFP.cntsubFP_Disp(6)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the full SELECT for the keys of mKmfUrikeis. The keys go into IN lists of at most
    ''' 1000 values each, the limit Oracle places on one expression list. The lists are joined by OR
    ''' behind an always-false 1=0. Keys 5 and 8 give (1=0 ) OR Y.CD IN (5,8 ). With 1001 keys, the
    ''' 1001st opens a second ) OR Y.CD IN ( group.
    ''' </summary>
    Private Function subMakeSQL() As String
        Dim strSELECT As String = ""

        '２０１３．０２．１４追加
        '---------------------------------------
        'ハッシュテーブルの顧客No.をログインごとに取り出す<SELECT句のWHERE句>

        Dim newALValue As Long
        Dim count As Integer
        Dim kugiri As Boolean
        Dim heap As ArrayList

        kugiri = True
        ' Hashtable keys come in no set order. The order does not matter inside IN, and the row
        ' order is set later in fcGet_Exec.
        heap = New ArrayList(mKmfUrikeis.Keys)

        Dim new検索条件1 As String = " (1=0 "
        For count = 0 To mintKMF_Max - 1
            ' The index runs to mintKMF_Max - 1, so mintKMF_Max must not exceed the key count.
            newALValue = heap(count)
            If count Mod 1000 = 0 Then
                kugiri = True
                new検索条件1 = new検索条件1 & ") OR Y.CD IN ("
            End If
            ' A zero key is left out. kugiri keeps its value, so the next value of a still-empty
            ' group is written without a leading comma.
            If newALValue <> 0 Then
                If kugiri Then
                    new検索条件1 = new検索条件1 & Format(newALValue, "0")
                    kugiri = False
                Else
                    new検索条件1 = new検索条件1 & "," & Format(newALValue, "0")
                End If
            End If

        Next
        new検索条件1 = new検索条件1 & " ) "

        '2013.02.14 追加
        '---------------------------------------------------
        'SELECT文作成

        strSELECT = "SELECT "
        ' SEL starts as 1 on every row, so all rows are checked after loading. URKEIS and KSUU
        ' further down are 0 placeholders, filled from mKmfUrikeis in fcGet_Exec.
        strSELECT += "1 AS SEL" & vbCrLf
        ' NVL replaces nulls with 0 or a single space, so the loaded columns hold values instead
        ' of DBNull.
        strSELECT += "   ,NVL(K.KAISYA,  0  ) AS  KAISYA"
        strSELECT += "   ,NVL(K.CD    ,   0 ) AS CD    "
        strSELECT += "   ,NVL(K.CCD   ,   0 ) AS CCD   "
        strSELECT += "   ,NVL(K.NM    , ' ' ) AS NM    "
        strSELECT += "   ,NVL(K.KANA  , ' ' ) AS KANA  "
        strSELECT += "   ,NVL(K.TEL   ,   0 ) AS TEL   "
        strSELECT += "   ,NVL(K.KEITAI,   0 ) AS KEITAI"
        strSELECT += "   ,NVL(K.FAX   ,   0 ) AS FAX   "
        strSELECT += "   ,NVL(K.MAIL  , ' ' ) AS MAIL  "
        strSELECT += "   ,NVL(K.MAIL1 ,' '  ) AS MAIL1 "
        strSELECT += "   ,NVL(K.ZIPCD ,' '  ) AS ZIPCD "
        strSELECT += "   ,NVL(K.ADDR1 ,' '  ) AS  ADDR1 "
        strSELECT += "   ,NVL(K.ADDR2 ,' '  ) AS  ADDR2 "
        strSELECT += "   ,NVL(K.ADDR3 ,' '  ) AS   ADDR3 "
        strSELECT += "   ,NVL(K.OYACD ,   0 ) AS OYACD "
        strSELECT += "   ,NVL(K.TENPO ,   0 ) AS TENPO "
        strSELECT += "   ,NVL(K.TANTO ,   0 ) AS TANTO "
        strSELECT += "   ,NVL(K.SYOKAISYA,0 ) AS SYOKAISYA"
        strSELECT += "   ,NVL(K.NYUKAI,   0 ) AS  NYUKAI"
        strSELECT += "   ,NVL(K.SEX   ,   0 ) AS  SEX   "
        strSELECT += "   ,NVL(K.MARR  ,   0 ) AS  MARR  "
        strSELECT += "   ,NVL(K.TYMD  ,   0 ) AS  TYMD  "
        ' TMM is characters 5 and 6 of TYMD as text, so 12345678 gives 56. A null TYMD first
        ' becomes 0, which has no fifth character, and the outer NVL then returns a space.
        strSELECT += "   ,NVL(SUBSTR(NVL(K.TYMD, 0), 5, 2), ' ') AS TMM "
        strSELECT += "   ,NVL(K.SYKGYO  ,   0 ) AS SYKGYO  "
        strSELECT += "   ,NVL(K.CHIKU   ,   0 ) AS CHIKU   "
        strSELECT += "   ,NVL(K.RANK    ,   0 ) AS RANK    "
        strSELECT += "   ,NVL(K.MEIFLG  ,   0 ) AS MEIFLG  "
        strSELECT += "   ,NVL(K.DMFLG   ,   0 ) AS DMFLG   "
        strSELECT += "   ,NVL(K.MAILFLG ,   0 ) AS MAILFLG "
        strSELECT += "   ,NVL(K.BKKUBN  ,   0 ) AS BKKUBN  "
        strSELECT += "   ,NVL(K.KAKFLG  ,   0 ) AS KAKFLG  "
        strSELECT += "   ,NVL(K.UOYACD  ,   0 ) AS UOYACD  "
        strSELECT += "   ,NVL(K.GENDO   ,   0 ) AS GENDO   "
        strSELECT += "   ,NVL(K.SIME1   ,   0 ) AS SIME1   "
        strSELECT += "   ,NVL(K.SITE1   ,   0 ) AS SITE1   "
        strSELECT += "   ,NVL(K.SIME2   ,   0 ) AS SIME2   "
        strSELECT += "   ,NVL(K.SITE2   ,   0 ) AS SITE2   "
        strSELECT += "   ,NVL(K.SIME3   ,   0 ) AS SIME3   "
        strSELECT += "   ,NVL(K.SITE3   ,   0 ) AS SITE3   "
        strSELECT += "   ,NVL(K.SIME4   ,   0 ) AS SIME4   "
        strSELECT += "   ,NVL(K.SITE4   ,   0 ) AS SITE4   "
        strSELECT += "   ,NVL(K.KYAKUKUBN,  0 ) AS  KYAKUKUBN "
        strSELECT += "   ,NVL(K.UDATE   ,   0 ) AS UDATE   "
        strSELECT += "   ,NVL(K.PDATE   ,   0 ) AS PDATE   "
        strSELECT += "   ,NVL(K.POINT   ,   0 ) AS POINT   "
        strSELECT += "   ,NVL(K.MEMO    , ' ' ) AS MEMO    "
        strSELECT += "   ,0 AS URKEIS "
        ' HOYU1 to HOYU16 come from the outer-joined KMFSUB rows S1 to S16. Each is 0 when the
        ' customer has no such row.
        strSELECT += "   ,NVL(S1.VALUE1, 0) AS HOYU1  "
        strSELECT += "   ,NVL(S2.VALUE1, 0) AS HOYU2  "
        strSELECT += "   ,NVL(S3.VALUE1, 0) AS HOYU3  "
        strSELECT += "   ,NVL(S4.VALUE1, 0) AS HOYU4  "
        strSELECT += "   ,NVL(S5.VALUE1, 0) AS HOYU5  "
        strSELECT += "   ,NVL(S6.VALUE1, 0) AS HOYU6  "
        strSELECT += "   ,NVL(S7.VALUE1, 0) AS HOYU7  "
        strSELECT += "   ,NVL(S8.VALUE1, 0) AS HOYU8  "
        strSELECT += "   ,NVL(S9.VALUE1, 0) AS HOYU9  "
        strSELECT += "   ,NVL(S10.VALUE1, 0) AS HOYU10  "
        strSELECT += "   ,NVL(S11.VALUE1, 0) AS HOYU11  "
        strSELECT += "   ,NVL(S12.VALUE1, 0) AS HOYU12  "
        strSELECT += "   ,NVL(S13.VALUE1, 0) AS HOYU13  "
        strSELECT += "   ,NVL(S14.VALUE1, 0) AS HOYU14  "
        strSELECT += "   ,NVL(S15.VALUE1, 0) AS HOYU15  "
        strSELECT += "   ,NVL(S16.VALUE1, 0) AS HOYU16 "
        strSELECT += "    ,0 AS KSUU "
        strSELECT += "   ,NVL(K.YUKODATE,   0 ) AS YUKODATE "
        strSELECT += "   ,NVL(K.SKUBN1  ,   0 ) AS SKUBN1  "
        strSELECT += "   ,NVL(K.SKUBN2  ,   0 ) AS SKUBN2  "
        strSELECT += "   ,NVL(K.SKUBN3  ,   0 ) AS SKUBN3  "
        strSELECT += "   ,NVL(K.SKUBN4  ,   0 ) AS SKUBN4  "
        strSELECT += "   ,NVL(K.SKUBN5  ,   0 ) AS SKUBN5  "
        strSELECT += "   ,NVL(K.SKUBN6  ,   0 ) AS SKUBN6  "


        ' K1 groups KMF by company and customer code for the configured company and keeps the
        ' largest CCD. The join below therefore keeps one KMF row per customer code: the one with
        ' that CCD.
        strSELECT += vbCrLf & "FROM KMF K," & vbCrLf & _
                            "  (SELECT NVL(Y.KAISYA,0) AS KAISYA," & vbCrLf & _
                            "          NVL(Y.CD,    0) AS CD,    " & vbCrLf & _
                            "          MAX(NVL(Y.CCD,0)) AS CCD  " & vbCrLf & _
                            "   FROM KMF Y" & vbCrLf & _
                            "   WHERE Y.KAISYA=" & gintIni会社 & vbCrLf
        '---------------------------------------

        strSELECT = strSELECT & "  AND ( " & new検索条件1 & " ) "

        'Ｙテーブルの最後にグルーピング
        strSELECT = strSELECT & "   GROUP BY Y.KAISYA, Y.CD" & vbCrLf & _
                        "  ) K1," & vbCrLf

        'KMFテーブルとKMFSUBテーブルの結合
        strSELECT = strSELECT & "    KMFSUB S1, "
        strSELECT = strSELECT & "    KMFSUB S2, "
        strSELECT = strSELECT & "    KMFSUB S3, "
        strSELECT = strSELECT & "    KMFSUB S4, "
        strSELECT = strSELECT & "    KMFSUB S5, "
        strSELECT = strSELECT & "    KMFSUB S6, "
        strSELECT = strSELECT & "    KMFSUB S7, "
        strSELECT = strSELECT & "    KMFSUB S8, "
        strSELECT = strSELECT & "    KMFSUB S9, "
        strSELECT = strSELECT & "    KMFSUB S10, "
        strSELECT = strSELECT & "    KMFSUB S11, "
        strSELECT = strSELECT & "    KMFSUB S12, "
        strSELECT = strSELECT & "    KMFSUB S13, "
        strSELECT = strSELECT & "    KMFSUB S14, "
        strSELECT = strSELECT & "    KMFSUB S15, "
        strSELECT = strSELECT & "    KMFSUB S16 "
        strSELECT = strSELECT & "WHERE "
        strSELECT = strSELECT & "K.KAISYA=K1.KAISYA" & vbCrLf & _
                                "  AND K.CD=K1.CD" & vbCrLf & _
                                "  AND K.CCD=K1.CCD" & vbCrLf

        ' Oracle's (+) marks these as outer joins. Sn is the KMFSUB row with MAIN 1 and SUB n for
        ' the customer's CCD, and a missing row still keeps the customer row.
        strSELECT = strSELECT & "    AND K.KAISYA=S1.KAISYA(+) AND K.CCD=S1.CCD(+) AND S1.MAIN(+) = 1 AND S1.SUB(+) = 1 "
        strSELECT = strSELECT & "    AND K.KAISYA=S2.KAISYA(+) AND K.CCD=S2.CCD(+) AND S2.MAIN(+) = 1 AND S2.SUB(+) = 2 "
        strSELECT = strSELECT & "    AND K.KAISYA=S3.KAISYA(+) AND K.CCD=S3.CCD(+) AND S3.MAIN(+) = 1 AND S3.SUB(+) = 3 "
        strSELECT = strSELECT & "    AND K.KAISYA=S4.KAISYA(+) AND K.CCD=S4.CCD(+) AND S4.MAIN(+) = 1 AND S4.SUB(+) = 4 "
        strSELECT = strSELECT & "    AND K.KAISYA=S5.KAISYA(+) AND K.CCD=S5.CCD(+) AND S5.MAIN(+) = 1 AND S5.SUB(+) = 5 "
        strSELECT = strSELECT & "    AND K.KAISYA=S6.KAISYA(+) AND K.CCD=S6.CCD(+) AND S6.MAIN(+) = 1 AND S6.SUB(+) = 6 "
        strSELECT = strSELECT & "    AND K.KAISYA=S7.KAISYA(+) AND K.CCD=S7.CCD(+) AND S7.MAIN(+) = 1 AND S7.SUB(+) = 7 "
        strSELECT = strSELECT & "    AND K.KAISYA=S8.KAISYA(+) AND K.CCD=S8.CCD(+) AND S8.MAIN(+) = 1 AND S8.SUB(+) = 8 "
        strSELECT = strSELECT & "    AND K.KAISYA=S9.KAISYA(+) AND K.CCD=S9.CCD(+) AND S9.MAIN(+) = 1 AND S9.SUB(+) = 9 "
        strSELECT = strSELECT & "    AND K.KAISYA=S10.KAISYA(+) AND K.CCD=S10.CCD(+) AND S10.MAIN(+) = 1 AND S10.SUB(+) = 10 "
        strSELECT = strSELECT & "    AND K.KAISYA=S11.KAISYA(+) AND K.CCD=S11.CCD(+) AND S11.MAIN(+) = 1 AND S11.SUB(+) = 11 "
        strSELECT = strSELECT & "    AND K.KAISYA=S12.KAISYA(+) AND K.CCD=S12.CCD(+) AND S12.MAIN(+) = 1 AND S12.SUB(+) = 12 "
        strSELECT = strSELECT & "    AND K.KAISYA=S13.KAISYA(+) AND K.CCD=S13.CCD(+) AND S13.MAIN(+) = 1 AND S13.SUB(+) = 13 "
        strSELECT = strSELECT & "    AND K.KAISYA=S14.KAISYA(+) AND K.CCD=S14.CCD(+) AND S14.MAIN(+) = 1 AND S14.SUB(+) = 14 "
        strSELECT = strSELECT & "    AND K.KAISYA=S15.KAISYA(+) AND K.CCD=S15.CCD(+) AND S15.MAIN(+) = 1 AND S15.SUB(+) = 15 "
        strSELECT = strSELECT & "    AND K.KAISYA=S16.KAISYA(+) AND K.CCD=S16.CCD(+) AND S16.MAIN(+) = 1 AND S16.SUB(+) = 16 "

        '------------------------------------------------------------------------------
        '20220323 - 条件追加
        '------------------------------------------------------------------------------
        If mudt項目情報(1).blnFlag Then
            '-----20190521 ---
            ' CD
            strSELECT += "ORDER BY " & mudt項目情報(1).strData
        End If

        ' The ORDER BY is added only when item 1 is enabled, and it uses that item's data column
        ' name. fcGet_Exec re-sorts the rows afterwards in any case.
        subMakeSQL = strSELECT

    End Function

    ''' <summary>
    ''' Pair of values stored per customer code in mKmfUrikeis and copied into the KSUU and URKEIS
    ''' columns.
    ''' </summary>
    Public Class KsuuUrkeis
        Public mKsuu As Decimal = 0
        Public mUrkeis As Decimal = 0
        Public Sub New()

        End Sub
        Public Sub New(ByVal ksuu As Decimal, ByVal urkeis As Decimal)
            Me.mKsuu = ksuu
            Me.mUrkeis = urkeis
        End Sub
    End Class

    ''' <summary>
    ''' Shape of the definition XML for XmlSerializer, with one element per field. Each Xml項目NN
    ''' holds the comma-separated record that sub各項目定義変換処理 parses into item NN.
    ''' </summary>
    Public Structure XmlData
        Public Xml名称 As String
        Public Xml項目01 As String
        Public Xml項目02 As String
        Public Xml項目03 As String
        Public Xml項目04 As String
        Public Xml項目05 As String
        Public Xml項目06 As String
        Public Xml項目07 As String
        Public Xml項目08 As String
        Public Xml項目09 As String
        Public Xml項目10 As String
        Public Xml項目11 As String
        Public Xml項目12 As String
        Public Xml項目13 As String
        Public Xml項目14 As String
        Public Xml項目15 As String
        Public Xml項目16 As String
        Public Xml項目17 As String
        Public Xml項目18 As String
        Public Xml項目19 As String
        Public Xml項目20 As String
        Public Xml項目21 As String
        Public Xml項目22 As String
        Public Xml項目23 As String
        Public Xml項目24 As String
        Public Xml項目25 As String
        Public Xml項目26 As String
        Public Xml項目27 As String
        Public Xml項目28 As String
        Public Xml項目29 As String
        Public Xml項目30 As String
        Public Xml項目31 As String
        Public Xml項目32 As String
        Public Xml項目33 As String
        Public Xml項目34 As String
        Public Xml項目35 As String
        Public Xml項目36 As String
        Public Xml項目37 As String
        Public Xml項目38 As String
        Public Xml項目39 As String
        Public Xml項目40 As String
        Public Xml項目41 As String
        Public Xml項目42 As String
        Public Xml項目43 As String
        Public Xml項目44 As String
        Public Xml項目45 As String
        Public Xml項目46 As String
        Public Xml項目47 As String
        Public Xml項目48 As String
        Public Xml項目49 As String
        Public Xml項目50 As String
        Public Xml項目51 As String
        Public Xml項目52 As String
        Public Xml項目53 As String
        Public Xml項目54 As String
        Public Xml項目55 As String
        Public Xml項目56 As String
        Public Xml項目57 As String
        Public Xml項目58 As String
        Public Xml項目59 As String
        Public Xml項目60 As String
        Public Xml項目61 As String
        Public Xml項目62 As String
        Public Xml項目63 As String
        Public Xml項目64 As String
        Public Xml項目65 As String
        Public Xml項目66 As String
        Public Xml項目67 As String
        Public Xml項目68 As String
        Public Xml項目69 As String
        Public Xml項目70 As String
        Public Xml項目71 As String
        Public Xml項目72 As String
        Public Xml項目73 As String
        Public Xml項目74 As String
        Public Xml項目75 As String
        Public Xml項目76 As String
    End Structure

    ''' <summary>
    ''' When this button becomes checked, it records order 0 in gint出力順位 and re-sorts the rows by
    ''' ZIPCD and then CD. The rows are copied in view order into a clone, the old table is emptied,
    ''' and the grid is rebound to the copy. The physical order then matches the grid, and SEL
    ''' values move with their rows.
    ''' </summary>
    Private Sub rbn郵便番号順_CheckedChanged(sender As Object, e As EventArgs) Handles rbn郵便番号順.CheckedChanged

        Dim dtbTemp As DataTable
        Dim strSORT As String
        Dim iView As DataView
        Dim iRow As DataRowView

        If rbn郵便番号順.Checked = True Then
            gint出力順位 = 0
            rbn郵便番号順.ForeColor = Color.Red

            ' ColumnCount stays 0 until subSetDataGrid has run once, so before the first load only
            ' the order flag and the caption colour change.
            If dgvBody.ColumnCount > 0 Then

                iView = gDBTable.DefaultView
                dtbTemp = gDBTable.Clone()
                strSORT = "ZIPCD, CD"

                iView.Sort = strSORT
                For Each iRow In iView
                    dtbTemp.ImportRow(iRow.Row)
                Next

                ' Clearing the old table also empties what the grid shows until the grid is
                ' rebound on the next lines.
                gDBTable.Clear()

                gDBTable = dtbTemp
                dgvBody.DataSource = gDBTable
                dgvBody.Refresh()
            End If
        Else
            rbn郵便番号順.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rbn郵便番号順 with order 1 and the keys KANA then CD. The red caption marks the
    ''' active order, and a button that loses its check turns black again.
    ''' </summary>
    Private Sub rbnフリガナ順_CheckedChanged(sender As Object, e As EventArgs) Handles rbnフリガナ順.CheckedChanged

        Dim dtbTemp As DataTable
        Dim strSORT As String
        Dim iView As DataView
        Dim iRow As DataRowView

        If rbnフリガナ順.Checked = True Then
            gint出力順位 = 1
            rbnフリガナ順.ForeColor = Color.Red

            If dgvBody.ColumnCount > 0 Then

                iView = gDBTable.DefaultView
                dtbTemp = gDBTable.Clone()
                strSORT = "KANA, CD"

                iView.Sort = strSORT
                For Each iRow In iView
                    dtbTemp.ImportRow(iRow.Row)
                Next

                gDBTable.Clear()

                gDBTable = dtbTemp
                dgvBody.DataSource = gDBTable
                dgvBody.Refresh()
            End If
        Else
            rbnフリガナ順.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Same steps with order 2, sorted by CD alone.
    ''' </summary>
    Private Sub rbn顧客No順_CheckedChanged(sender As Object, e As EventArgs) Handles rbn顧客No順.CheckedChanged

        Dim dtbTemp As DataTable
        Dim strSORT As String
        Dim iView As DataView
        Dim iRow As DataRowView

        If rbn顧客No順.Checked = True Then
            gint出力順位 = 2
            rbn顧客No順.ForeColor = Color.Red

            If dgvBody.ColumnCount > 0 Then

                iView = gDBTable.DefaultView
                dtbTemp = gDBTable.Clone()
                strSORT = "CD"

                iView.Sort = strSORT
                For Each iRow In iView
                    dtbTemp.ImportRow(iRow.Row)
                Next

                gDBTable.Clear()

                gDBTable = dtbTemp
                dgvBody.DataSource = gDBTable
                dgvBody.Refresh()
            End If
        Else
            rbn顧客No順.ForeColor = Color.Black
        End If
    End Sub

#End Region


End Class

End Namespace
