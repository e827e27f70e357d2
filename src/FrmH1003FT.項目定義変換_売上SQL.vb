' Part of a form that loads split definition strings into global definition arrays, checks a pair
' of point range text boxes when they lose focus, and builds a sales extraction SQL string.
' Fnc売上_MakeSQL builds the query around an inline view over KMF and URTZM. It splices in the row
' conditions from Fnc売上_Where, which uses Fnc部門選択_Set for a department list, and the aggregate
' conditions from Fnc売上_Having. Every filter is read from form text boxes and switched on or off
' by the mintFlag and mintToTxtFlag values in the shared gudt項目Data array (entries 23 to 35), so
' that array must be loaded before SQL is built. gintIni会社 and gintTax_Type are also read as
' shared state.
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    '↓2014/06/16 追加範囲------------------------------------------

    Private Sub subCommand項目定義変換処理(ByVal strData As String())
        ' Input element n goes to gudtCommandData(n + 1), so slots 1 to 5 are filled. Elements
        ' past index 4 match no Case and are ignored, and a shorter array simply leaves the later
        ' slots unchanged.
        For intI As Integer = 0 To strData.GetUpperBound(0)
            Select Case intI
                Case 0 : gudtCommandData(1).mstrCommand = strData(0)
                Case 1 : gudtCommandData(2).mstrCommand = strData(1)
                Case 2 : gudtCommandData(3).mstrCommand = strData(2)
                Case 3 : gudtCommandData(4).mstrCommand = strData(3)
                Case 4 : gudtCommandData(5).mstrCommand = strData(4)
            End Select
        Next intI
    End Sub
    ''' <summary>
    ''' strData(0) is never read and header names come from indexes 1 to 31, so the array needs at
    ''' least 32 elements or an IndexOutOfRangeException is thrown.
    ''' </summary>
    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData As String(), ByVal intI As Integer)
        With gudt帳票ヘッダー項目Data(intI)
            .mstrHeaderNm1 = strData(1) : .mstrHeaderNm2 = strData(2) : .mstrHeaderNm3 = strData(3)
            .mstrHeaderNm4 = strData(4) : .mstrHeaderNm5 = strData(5) : .mstrHeaderNm6 = strData(6)
            .mstrHeaderNm7 = strData(7) : .mstrHeaderNm8 = strData(8) : .mstrHeaderNm9 = strData(9)
            .mstrHeaderNm10 = strData(10) : .mstrHeaderNm11 = strData(11) : .mstrHeaderNm12 = strData(12)
            .mstrHeaderNm13 = strData(13) : .mstrHeaderNm14 = strData(14) : .mstrHeaderNm15 = strData(15)
            .mstrHeaderNm16 = strData(16) : .mstrHeaderNm17 = strData(17) : .mstrHeaderNm18 = strData(18)
            .mstrHeaderNm19 = strData(19) : .mstrHeaderNm20 = strData(20) : .mstrHeaderNm21 = strData(21)
            .mstrHeaderNm22 = strData(22) : .mstrHeaderNm23 = strData(23) : .mstrHeaderNm24 = strData(24)
            .mstrHeaderNm25 = strData(25) : .mstrHeaderNm26 = strData(26) : .mstrHeaderNm27 = strData(27)
            .mstrHeaderNm28 = strData(28) : .mstrHeaderNm29 = strData(29) : .mstrHeaderNm30 = strData(30)
            .mstrHeaderNm31 = strData(31)
        End With
    End Sub
    ''' <summary>
    ''' Reads fields 1 to 30, which is a group box position and size followed by six repeated blocks
    ''' of flag, X, Y and label. CInt and CBool throw InvalidCastException on text that is not
    ''' numeric or boolean, so one bad field aborts the whole row.
    ''' </summary>
    Private Sub subチェックボックス定義変換処理(ByVal strData As String(), ByVal intI As Integer)
        With gudtチェックボックス項目Data(intI)
            .mintFlag = CInt(strData(1)) : .mstrGbxNm = strData(2) : .mintLocationX = CInt(strData(3)) : .mintLocationY = CInt(strData(4)) : .mintSizeWidth = CInt(strData(5))
            .mintSizeHeight = CInt(strData(6)) : .mblnchkNm1Flag = CBool(strData(7)) : .mintchkNm1_X = CInt(strData(8)) : .mintchkNm1_Y = CInt(strData(9)) : .mstrchkNm1 = strData(10)
            .mblnchkNm2Flag = CBool(strData(11)) : .mintchkNm2_X = CInt(strData(12)) : .mintchkNm2_Y = CInt(strData(13)) : .mstrchkNm2 = strData(14)
            .mblnchkNm3Flag = CBool(strData(15)) : .mintchkNm3_X = CInt(strData(16)) : .mintchkNm3_Y = CInt(strData(17)) : .mstrchkNm3 = strData(18)
            .mblnchkNm4Flag = CBool(strData(19)) : .mintchkNm4_X = CInt(strData(20)) : .mintchkNm4_Y = CInt(strData(21)) : .mstrchkNm4 = strData(22)
            .mblnchkNm5Flag = CBool(strData(23)) : .mintchkNm5_X = CInt(strData(24)) : .mintchkNm5_Y = CInt(strData(25)) : .mstrchkNm5 = strData(26)
            .mblnchkNm6Flag = CBool(strData(27)) : .mintchkNm6_X = CInt(strData(28)) : .mintchkNm6_Y = CInt(strData(29)) : .mstrchkNm6 = strData(30)
        End With
    End Sub
    ''' <summary>
    ''' Uses the same field layout as the check box loader, but writes into gudtラジオボックス項目Data.
    ''' </summary>
    Private Sub subラジオボックス定義変換処理(ByVal strData As String(), ByVal intI As Integer)
        With gudtラジオボックス項目Data(intI)
            .mintFlag = CInt(strData(1)) : .mstrGbxNm = strData(2) : .mintLocationX = CInt(strData(3)) : .mintLocationY = CInt(strData(4)) : .mintSizeWidth = CInt(strData(5))
            .mintSizeHeight = CInt(strData(6)) : .mblnchkNm1Flag = CBool(strData(7)) : .mintchkNm1_X = CInt(strData(8)) : .mintchkNm1_Y = CInt(strData(9)) : .mstrchkNm1 = strData(10)
            .mblnchkNm2Flag = CBool(strData(11)) : .mintchkNm2_X = CInt(strData(12)) : .mintchkNm2_Y = CInt(strData(13)) : .mstrchkNm2 = strData(14)
            .mblnchkNm3Flag = CBool(strData(15)) : .mintchkNm3_X = CInt(strData(16)) : .mintchkNm3_Y = CInt(strData(17)) : .mstrchkNm3 = strData(18)
            .mblnchkNm4Flag = CBool(strData(19)) : .mintchkNm4_X = CInt(strData(20)) : .mintchkNm4_Y = CInt(strData(21)) : .mstrchkNm4 = strData(22)
            .mblnchkNm5Flag = CBool(strData(23)) : .mintchkNm5_X = CInt(strData(24)) : .mintchkNm5_Y = CInt(strData(25)) : .mstrchkNm5 = strData(26)
            .mblnchkNm6Flag = CBool(strData(27)) : .mintchkNm6_X = CInt(strData(28)) : .mintchkNm6_Y = CInt(strData(29)) : .mstrchkNm6 = strData(30)
        End With
    End Sub
    ''' <summary>
    ''' Needs at least 19 fields, with strData(0) unused. Fields 13 and 14 are the initial From/To
    ''' values.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData As String(), ByVal intI As Integer)
        With gudt項目Data(intI)
            .mstrName = strData(1) : .mintFlag = CInt(strData(2)) : .mintKey = CInt(strData(3)) : .mintPosX = CInt(strData(4)) : .mintPosY = CInt(strData(5))
            .mintIndex = CInt(strData(6)) : .mintTabStop = CInt(strData(7)) : .mintHome = CInt(strData(8)) : .mintOrder = CInt(strData(9)) : .mintNoteFlag = CInt(strData(10))
            .mstrNoteContents = strData(11) : .mintToTxtFlag = CInt(strData(12))
            ' Only entry 32 keeps its initial values as strings, because Fnc売上_Where compares that
            ' entry's From/To as text (HINBAN). Every other entry goes through CLng, so
            ' non-numeric initial text there throws.
            If (intI = 32) Then
                '初期値が文字列の場合
                .mstrInitFrom = strData(13) : .mstrInitTo = strData(14)
            Else
                .mlngInitFrom = CLng(strData(13)) : .mlngInitTo = CLng(strData(14))
            End If
            .mintNnsMaxByte = CInt(strData(15)) : .mintCopyFlag = CInt(strData(16)) : .mstrMemo1 = strData(17) : .mstrMemo2 = strData(18)
        End With
    End Sub
    '↑2014/06/16 追加範囲------------------------------------------

    Private Sub txtポイントF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtポイントF.LostFocus
        ' The error flag is cleared first so that it reports only what this handler finds on this
        ' exit.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '項目のﾁｪｯｸ　中止ならパス
        If Not (gblnChk_Cancel Or txtポイントF.WelvolorErrValue) Then
            If txtポイントF.Text = Nothing Then
                ' An emptied box is refilled with entry 28's initial From value, and the error
                ' flag is raised.
                txtポイントF.Text = Format(gudt項目Data(28).mlngInitFrom, "#0") : gblnERR_On = True
            End If
            '全ての数値項目に対し、有効桁数を表示(フォーマット)する必要あり
            ' The round trip drops leading zeros, so "007" becomes "7". Text outside the Integer
            ' range throws.
            txtポイントF.Text = Format(CInt(txtポイントF.Text), "#0")
        End If
        ' gblnChk_Cancel takes the control's error state, so the next LostFocus handler skips its
        ' checks while this box is in error.
        gblnFromTo = False '変換なし
        gblnChk_Cancel = txtポイントF.WelvolorErrValue
    End Sub

    Private Sub txtポイントT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtポイントT.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '項目のﾁｪｯｸ　中止ならパス
        If Not (gblnChk_Cancel Or txtポイントT.WelvolorErrValue) Then
            If txtポイントT.Text = Nothing Then
                ' Unlike the From box, an emptied To box also pulls focus back here after being
                ' refilled with entry 28's initial To value.
                txtポイントT.Text = Format(gudt項目Data(28).mlngInitTo, "#0") : txtポイントT.Focus() : gblnERR_On = True
            End If
            '全ての数値項目に対し、有効桁数を表示(フォーマット)する必要あり
            txtポイントT.Text = Format(CInt(txtポイントT.Text), "#0")
            '  範囲の大小チェック
            If CInt(txtポイントF.Text) > CInt(txtポイントT.Text) Then
                With gobjCommDB
                    ' The message text is copied into CntFP only when FncGET_MSG returns True.
                    ' cntsubFP_Disp(5) is called either way.
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txtポイントT.Focus()
                    gblnERR_On = True
                End With
            End If
        End If
        gblnChk_Cancel = txtポイントT.WelvolorErrValue
    End Sub

    ' 売上条件による抽出SQLを作成
    Public Function Fnc売上_MakeSQL() As String
        ' The result is strSelect, strSub, strWhere, strGroupBy, strHaving and strFrom joined in
        ' that order. strSelect ends with "FROM KMF A ," so the next piece must open the inline
        ' view Z.
        Dim strSelect As String
        Dim strSub As String
        Dim strWhere As String
        Dim strGroupBy As String
        Dim strHaving As String
        Dim strFrom As String

        ' 最終SQL
        Fnc売上_MakeSQL = ""

        'データ取得用SQL***************************
        strSelect = " SELECT NVL(A.CD , 0 ) CD , NVL(Z.ZURKEIS, 0) AS URKEIS , NVL(Z.ZKSUU, 0) AS KSUU FROM KMF A ,"
        ' 外側のFROM句
        strFrom = ""
        ' サブクエリ
        strSub = ""
        ' WHERE句
        strWhere = ""

        ' GROUP BY
        strGroupBy = " GROUP BY KYAKU "
        ' HAVING句
        strHaving = ""

        'サブクエリ
        strSub = ""
        '===<< 売上取得向けのクエリ >>======================================================================
        strSub += "( SELECT " _
                    & "  NVL(Y.KYAKU , 0 )  AS ZCD " _
                    & " ,SUM(NVL(Y.URKEIS , 0 )) AS ZURKEIS " _
                    & " ,NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 + " _
                    & "  Y.S_DATE * 1000000000000 +  " _
                    & "  Y.REGNO * 100000000 + Y.DENP)))),0) AS ZKSUU " _
                    & "FROM ( "
        '※※機能名称：データを取得 SQL定義(データを表示する為のSQL ) ネットで使用するには、消費税を区分集計に変更！
        strSub += "		SELECT " _
                    & "		    KMF.CD AS KYAKU, " _
                    & "		    URTZM.URKEI, " _
                    & "		    KMF.KAISYA, " _
                    & "		    NVL(URTZM.DELDATE, 0) AS DELDATE, " _
                    & "		    URTZM.S_DATE, " _
                    & "		    URTZM.TENPO, " _
                    & "		    URTZM.BUMON, " _
                    & "		    URTZM.HINBAN, " _
                    & "		    NVL(URTZM.URKEIS, 0) AS URKEIS, " _
                    & "		    URTZM.KUBN, " _
                    & "		    URTZM.REGNO, " _
                    & "		    URTZM.DENP " _
                    & "		   ,URTZM.UKIN " _
                    & "		   ,URTZM.UKINS " _
                    & "		   ,URTZM.JAN " _
                    & "		FROM " _
                    & "		    KMF, " _
                    & "		    URTZM " _
                    & "		WHERE " _
                    & "		    KMF.KAISYA= " & gintIni会社 & " AND " _
                    & "		    URTZM.KAISYA(+) = KMF.KAISYA AND " _
                    & "		    URTZM.KYAKU(+) = KMF.CD " _
                    & ") Y "
        ' The inner view joins URTZM to KMF with (+) outer joins, so a customer with no sales rows
        ' still appears with NVL-filled columns and DELDATE 0. Any later condition on a Y sales
        ' column drops such customers.
        strSub += "WHERE Y.KAISYA=" & gintIni会社
        strSub += "  AND Y.DELDATE =  0 "
        ' These lines end the subquery with an open WHERE clause. That is why every condition from
        ' Fnc売上_Where begins with "AND".
        strSub += "  AND Y.KYAKU > 0 "
        '===<< ユーザー任意抽出価格 >>========================================================================
        strWhere = Fnc売上_Where()
        ' The HAVING text follows " GROUP BY KYAKU " in the final string, so it filters
        ' per-customer totals inside Z rather than individual rows.
        strHaving = Fnc売上_Having()

        ' This closes the inline view and joins it back to KMF rows of the same company with
        ' DELDATE 0, matching CD to the grouped customer code ZCD.
        strFrom += " ) Z "
        strFrom += " WHERE A.KAISYA = " & gintIni会社
        strFrom += "   AND A.DELDATE = 0 "
        strFrom += "   AND A.CD  = Z.ZCD "
        '保有条件
        For Each eSubHoyu As SubHoyu In [Enum].GetValues(GetType(SubHoyu))
            strFrom += getSqlExistsHoyu(eSubHoyu, False)
        Next
        ' ZKSUU multiplies TENPO, S_DATE and REGNO by separate powers of ten and adds DENP, so
        ' each combination becomes one number for COUNT DISTINCT. DECODE yields NULL when KUBN is
        ' not 1, and COUNT ignores NULL, so only KUBN 1 rows are counted.
        Fnc売上_MakeSQL = strSelect & strSub & strWhere & strGroupBy & strHaving & strFrom
    End Function
    '--------------------------------------------------------------------------------
    '   機能      :   設定された追加項目をSqlのWhere条件へ変換する
    '   返り値    :   WHERE条件の文字列
    '   機能説明  :   追加項目画面にて、設定された内容に沿ってSQLのWHEREデータを作成します
    '   備考      :   
    '--------------------------------------------------------------------------------
    Private Function Fnc売上_Where() As String
        '関数化しました
        ' 範囲抽出用変数
        Dim intS_DATE_F As Integer
        Dim intS_DATE_T As Integer
        Dim intTENPO_F As Integer
        Dim intTENPO_T As Integer
        Dim lngJYOHIN_CODE As Long
        Dim strHD_CODE_F As String
        'WELVOLOR1−178
        Dim strHD_CODE_T As String
        Dim strGroup As String
        Dim intBUMON_F As Integer
        Dim intBUMON_T As Integer

        Fnc売上_Where = ""
        ' Slashes are removed so that a date typed with slashes becomes an 8-digit integer. Empty
        ' or non-numeric text makes CInt throw here, before any SQL is built.
        intS_DATE_F = CInt(Replace(txt売上日付F.Text, "/", ""))
        intS_DATE_T = CInt(Replace(txt売上日付T.Text, "/", ""))
        intTENPO_F = CInt(txt売上店舗F.Text)
        intTENPO_T = CInt(txt売上店舗T.Text)
        ' The product code is read as Long. It filters only when it is greater than 0, so 0 means
        ' no product filter.
        lngJYOHIN_CODE = CLng(txt売上商品F.Text)
        strHD_CODE_F = txt売上品番F.Text.Trim()
        'WELVOLOR1−178
        strHD_CODE_T = txt売上品番T.Text.Trim()
        strGroup = ""
        '単価条件追加 2006/12/05
        Dim intTANKA_F As Integer
        Dim intTANKA_T As Integer

        ' Thousands separators are removed, so "1,200" becomes 1200.
        intTANKA_F = CInt(Replace(txt売上単価F.Text, ",", ""))
        intTANKA_T = CInt(Replace(txt売上単価T.Text, ",", ""))
        '条件に部門が指定されていれば範囲を取得
        With gudt項目Data(25)
            ' With flag 1 the department range comes from the text boxes. Otherwise intBUMON_F and
            ' intBUMON_T stay 0.
            If .mintFlag = 1 Then
                intBUMON_F = CInt(txt売上部門F.Text)
                intBUMON_T = CInt(txt売上部門T.Text)
            End If
            ' Flags 10 and 11 use the department selection form's checked list instead of a typed
            ' range.
            If .mintFlag = 10 Or .mintFlag = 11 Then
                strGroup = Fnc部門選択_Set() '修正　205/02/16
            End If
        End With
        '
        ' 日付範囲入力時   条件が売上日なら以下で" AND S_DATE BETWEEN " & intS_DATE_F & " AND " & intS_DATE_T & " "
        If gudt項目Data(23).mintFlag = 1 Then     ' FLAG 売上日付
            ' A date filter is added unless the range is exactly 0 to 99999999. When mintToTxtFlag
            ' is not 1, only the From value is used, as an equality.
            If (intS_DATE_F <> 0 Or intS_DATE_T <> 99999999) Then
                '範囲入力時
                If gudt項目Data(23).mintToTxtFlag = 1 Then
                    Fnc売上_Where = Fnc売上_Where & "AND Y.S_DATE  BETWEEN " & intS_DATE_F & " AND " & intS_DATE_T & " "
                Else
                    Fnc売上_Where = Fnc売上_Where & "AND Y.S_DATE  = " & intS_DATE_F & " "
                End If
            End If
        End If    ' 売上日付
        If gudt項目Data(24).mintFlag = 1 Then     ' FLAG 売上店舗
            ' Follows the same rule as the date filter, except that the untouched store range is 0
            ' to 99999.
            If (intTENPO_F <> 0 Or intTENPO_T <> 99999) Then
                '範囲入力時
                If gudt項目Data(24).mintToTxtFlag = 1 Then
                    Fnc売上_Where = Fnc売上_Where & "AND Y.TENPO  BETWEEN " & intTENPO_F & " AND " & intTENPO_T & " "
                Else
                    Fnc売上_Where = Fnc売上_Where & "AND Y.TENPO  = " & intTENPO_F & " "
                End If
            End If
        End If   ' 売上店舗
        '条件に商品が指定されていれば商品で抽出
        '↓2014/09/17 変更 WELVOLOR1-1363----------------------------------------------------------------------
        If (gudt項目Data(26).mintFlag = 1) And (lngJYOHIN_CODE > 0) Then
            Fnc売上_Where = Fnc売上_Where & "AND Y.JAN  =  " & lngJYOHIN_CODE & " "
        Else
            '↑2014/09/17 変更 WELVOLOR1-1363----------------------------------------------------------------------

            If gudt項目Data(25).mintFlag = 1 Then     ' FLAG 売上部門
                ' A range of 0 to 9999 adds nothing. With flag 1, 5 to 5 and mintToTxtFlag 1, the
                ' clause is "BETWEEN 5 AND 5".
                If (intBUMON_F <> 0 Or intBUMON_T <> 9999) Then
                    '範囲入力時
                    If gudt項目Data(25).mintToTxtFlag = 1 Then
                        Fnc売上_Where = Fnc売上_Where & "AND Y.BUMON  BETWEEN " & intBUMON_F & " AND " & intBUMON_T & " "
                    Else
                        Fnc売上_Where = Fnc売上_Where & "AND Y.BUMON  = " & intBUMON_F & " "
                    End If

                End If
            End If   ' 売上部門
            ' ↓　2014/02/16  部門条件追加　前段---------------------------------------------------------------
            If gudt項目Data(25).mintFlag = 10 Or gudt項目Data(25).mintFlag = 11 Then
                ' strGroup is either a full " AND Y.BUMON IN (...)" clause or blank spaces from
                ' Fnc部門選択_Set.
                Fnc売上_Where = Fnc売上_Where & strGroup
            End If
            ' ↑　2014/02/16  部門条件追加　後段-----------------------------------------------------------------
        End If

        If gudt項目Data(32).mintFlag = 1 Then
            ' The text comparison is skipped only when From is empty and To is the all-"z" string.
            ' When From equals To, an equality is written instead of BETWEEN.
            If (strHD_CODE_F <> "" Or strHD_CODE_T <> "zzzzzzzzzzzzzzz") Then
                If gudt項目Data(32).mintToTxtFlag = 1 Then
                    If strHD_CODE_F = strHD_CODE_T Then
                        ' Single quotes are doubled so that the value stays inside the SQL string
                        ' literal.
                        Fnc売上_Where = Fnc売上_Where & "AND Y.HINBAN  = '" & Replace(strHD_CODE_F, "'", "''") & "' "
                    Else
                        Fnc売上_Where = Fnc売上_Where & "AND Y.HINBAN  BETWEEN '" & Replace(strHD_CODE_F, "'", "''") & "' AND '" & Replace(strHD_CODE_T, "'", "''") & "' "
                    End If
                Else
                    Fnc売上_Where = Fnc売上_Where & "AND Y.HINBAN  = '" & Replace(strHD_CODE_F, "'", "''") & "' "
                End If
            End If
        End If    ' 売上品番
        ' Tax type 1 filters the unit price on UKIN, and type 2 filters it on UKINS. Any other
        ' value adds no unit price condition at all.
        Select Case gintTax_Type
            Case 1
                If (gudt項目Data(35).mintFlag = 1) Then
                    ' A price range of 0 to 9999999 is treated as no filter.
                    If (intTANKA_F <> 0 Or intTANKA_T <> 9999999) Then
                        '範囲入力時
                        If gudt項目Data(35).mintToTxtFlag = 1 Then
                            Fnc売上_Where = Fnc売上_Where & "AND Y.UKIN  BETWEEN " & intTANKA_F & " AND " & intTANKA_T & " "
                        Else
                            Fnc売上_Where = Fnc売上_Where & "AND Y.UKIN  = " & intTANKA_F & " "
                        End If
                    End If
                End If
            Case 2
                If (gudt項目Data(35).mintFlag = 1) Then
                    If (intTANKA_F <> 0 Or intTANKA_T <> 9999999) Then
                        '範囲入力時
                        If gudt項目Data(35).mintToTxtFlag = 1 Then
                            Fnc売上_Where = Fnc売上_Where & "AND Y.UKINS  BETWEEN " & intTANKA_F & " AND " & intTANKA_T & " "
                        Else
                            Fnc売上_Where = Fnc売上_Where & "AND Y.UKINS  = " & intTANKA_F & " "
                        End If
                    End If
                End If
        End Select

    End Function
    ''' <summary>
    ''' Returns an empty string, or a HAVING clause built from the sales total (entry 27) and the
    ''' count (entry 30). The first condition that applies opens the clause and the second is joined
    ''' with AND.
    ''' </summary>
    Private Function Fnc売上_Having() As String

        Dim bolSetting As Boolean
        Dim intURIAGE_F As Integer
        Dim intURIAGE_T As Integer
        Dim intKAISU_F As Integer
        Dim intKAISU_T As Integer
        Dim strWhere As String = ""
        ' Commas are stripped before CInt, so empty text or values beyond the Integer range throw.
        intURIAGE_F = CInt(Replace(txt売上金額F.Text, ",", ""))
        intURIAGE_T = CInt(Replace(txt売上金額T.Text, ",", ""))
        intKAISU_F = CInt(Replace(txt売上回数F.Text, ",", ""))
        intKAISU_T = CInt(Replace(txt売上回数T.Text, ",", ""))
        bolSetting = False

        With gudt項目Data(27)
            If .mintFlag = 1 Then
                ' A total range of 0 to 99999999 adds nothing, and the same applies to the count
                ' range further down.
                If (intURIAGE_F <> 0 Or intURIAGE_T <> 99999999) Then
                    strWhere += " HAVING "
                    bolSetting = True
                    If .mintToTxtFlag = 1 Then
                        '範囲入力時
                        strWhere += " SUM(NVL(Y.URKEIS , 0)) " & "BETWEEN " & intURIAGE_F & " AND " & intURIAGE_T & " "
                    Else
                        ' Repeats the SUM expression from the subquery's SELECT list, because
                        ' HAVING cannot refer to the ZURKEIS alias.
                        strWhere += " SUM(NVL(Y.URKEIS , 0)) " & "= " & intURIAGE_F & " "
                    End If
                End If
            End If
        End With

        With gudt項目Data(30)
            If .mintFlag = 1 Then
                If (intKAISU_F <> 0 Or intKAISU_T <> 99999999) Then
                    ' When both filters apply the result reads " HAVING  SUM(...) BETWEEN a AND b
                    ' AND  NVL(COUNT(...),0) ...".
                    If bolSetting Then strWhere += " AND " Else strWhere += " HAVING " : bolSetting = True
                    ' Must match the ZKSUU expression in Fnc売上_MakeSQL so that the filter counts
                    ' the same distinct combinations that are shown.
                    strWhere += " NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 +   Y.S_DATE * 1000000000000 +    Y.REGNO * 100000000 + Y.DENP)))),0)  "
                    If .mintToTxtFlag = 1 Then
                        '範囲入力時
                        strWhere += " BETWEEN " & intKAISU_F & " AND " & intKAISU_T & " "
                    Else
                        strWhere += " = " & intKAISU_F & " "
                    End If
                End If
            End If
        End With

        ' Nothing is prefixed here. Fnc売上_MakeSQL places this text after the GROUP BY.
        Return strWhere
    End Function

    '--------------------------------------------------------------------------------
    '   機能      :   表示部門リストの選択部門セット
    '   返り値    :   部門のWHERE条件
    '   機能説明  :   追加項目画面にて選択した部門をWHERE句に変換し返します
    '   備考      :   
    '--------------------------------------------------------------------------------
    Private Function Fnc部門選択_Set() As String
        '関数化しました
        Dim strBuf As String = "  "
        Dim intFor As Integer
        With gFrm部門選択
            ' With no departments loaded the result is two spaces, so appending it leaves the
            ' WHERE clause unchanged.
            If .mintBumon_Max = 0 Then
            Else
                '非表示の分はスキップ
                strBuf = " AND Y.BUMON IN ( 0  "
                ' Only the first mintBumon_Max entries of mudtBUMON_SET are scanned, and entries
                ' whose blnBSEL is False are left out.
                For intFor = 0 To .mintBumon_Max - 1
                    If .mudtBUMON_SET(intFor).blnBSEL = True Then
                        strBuf = strBuf + " , " + Format(.mudtBUMON_SET(intFor).intCd, "#0")
                    End If
                Next intFor
                strBuf = strBuf + ")"
            End If
        End With
        Fnc部門選択_Set = strBuf
    End Function

End Class
