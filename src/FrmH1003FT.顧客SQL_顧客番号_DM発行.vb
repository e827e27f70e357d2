' Builds the Oracle SQL that picks customers for the extraction screen and runs it, and checks
' several From/To input boxes. Fnc顧客売上_MakeSQL and Fnc顧客売上_MakeSQL_Not join the KMF customer rows
' to a per-customer total of URTZM sales. Onto that they add the sales WHERE and HAVING text,
' holding-info EXISTS clauses and Fnc顧客_Where's customer ranges. fncSQL_EXEC runs a statement on
' the shared gcmdMate command and gcnnMate connection and loads the rows into the shared gDBTable.
' The LostFocus handlers pass state to each other through the global flags gblnERR_On,
' gblnChk_Cancel and gblnFromTo.
Imports H1003FT.CLS外字共通処理
Imports H1003FT.FrmMASTER_GET
Imports H1003FT.Frm顧客抽出一覧
Imports H1003FT.FrmFreeSelection
Imports GrapeCity.ActiveReports.Extensibility.Win

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 顧客 WHERE句
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc顧客_Where() As String
        ' Every active condition adds " AND …" and a line break, so the result is either empty or
        ' starts with " AND" and uses alias A. Callers must append it after a WHERE that already
        ' has at least one condition.
        Dim strSQL As String = ""

        '' 郵便番号
        If Me.mudt抽出条件.郵便番号.FromData = 0 And Me.mudt抽出条件.郵便番号.ToData >= 9999999 Then
        Else
            ' A range counts as unset only when From is 0 and To is at or above that field's
            ' maximum, so it adds no condition. Equal bounds give "=" and other ranges give
            ' BETWEEN.
            If Me.mudt抽出条件.郵便番号.FromData = Me.mudt抽出条件.郵便番号.ToData Then
                ' ZIPCD is compared as quoted text in hyphenated form, and Format pads to seven
                ' digits. For example, 1234567 gives '123-4567' and 12345 gives '001-2345'.
                strSQL = strSQL & " AND A.ZIPCD = '" & Format(Me.mudt抽出条件.郵便番号.FromData, "000-0000") & "'"
            Else
                strSQL = strSQL & " AND A.ZIPCD BETWEEN '" & Format(Me.mudt抽出条件.郵便番号.FromData, "000-0000") &
                        "' AND '" & Format(Me.mudt抽出条件.郵便番号.ToData, "000-0000") & "'"
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  加入店舗
        If Me.mudt抽出条件.加入店舗.FromData = 0 And Me.mudt抽出条件.加入店舗.ToData >= 99999 Then
        Else
            If Me.mudt抽出条件.加入店舗.FromData = Me.mudt抽出条件.加入店舗.ToData Then
                ' Numeric columns get the value joined in unquoted. Store 12 to 15 gives " AND
                ' A.TENPO BETWEEN 12 AND 15".
                strSQL = strSQL & " AND A.TENPO = " & Me.mudt抽出条件.加入店舗.FromData
            Else
                strSQL = strSQL & " AND A.TENPO BETWEEN " & Me.mudt抽出条件.加入店舗.FromData &
                        " AND " & Me.mudt抽出条件.加入店舗.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  担当者
        If Me.mudt抽出条件.担当者.FromData = 0 And Me.mudt抽出条件.担当者.ToData >= 999999999999 Then
        Else
            If Me.mudt抽出条件.担当者.FromData = Me.mudt抽出条件.担当者.ToData Then
                strSQL = strSQL & " AND A.TANTO = " & Me.mudt抽出条件.担当者.FromData
            Else
                strSQL = strSQL & " AND A.TANTO BETWEEN " & Me.mudt抽出条件.担当者.FromData &
                        " AND " & Me.mudt抽出条件.担当者.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  地区
        If Me.mudt抽出条件.地区.FromData = 0 And Me.mudt抽出条件.地区.ToData >= 99999 Then
        Else
            If Me.mudt抽出条件.地区.FromData = Me.mudt抽出条件.地区.ToData Then
                strSQL = strSQL & " AND A.CHIKU = " & Me.mudt抽出条件.地区.FromData
            Else
                strSQL = strSQL & " AND A.CHIKU BETWEEN " & Me.mudt抽出条件.地区.FromData &
                        " AND " & Me.mudt抽出条件.地区.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  ランク
        If Me.mudt抽出条件.ランク.FromData = 0 And Me.mudt抽出条件.ランク.ToData >= 99 Then
        Else
            If Me.mudt抽出条件.ランク.FromData = Me.mudt抽出条件.ランク.ToData Then
                strSQL = strSQL & " AND A.RANK = " & Me.mudt抽出条件.ランク.FromData
            Else
                strSQL = strSQL & " AND A.RANK BETWEEN " & Me.mudt抽出条件.ランク.FromData &
                        " AND " & Me.mudt抽出条件.ランク.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  誕生月
        If Me.mudt抽出条件.誕生月.FromData = 0 And Me.mudt抽出条件.誕生月.ToData >= 12 Then
        Else
            If Me.mudt抽出条件.誕生月.FromData = Me.mudt抽出条件.誕生月.ToData Then
                ' SUBSTR(A.TYMD,5,2) takes characters 5–6 of TYMD, the month part of an
                ' eight-digit year-month-day value. Oracle turns that text into a number to
                ' compare it with the unquoted month, so '03' matches 3.
                strSQL = strSQL & " AND SUBSTR(A.TYMD,5,2) = " & Me.mudt抽出条件.誕生月.FromData
            Else
                strSQL = strSQL & " AND SUBSTR(A.TYMD,5,2) BETWEEN " & Me.mudt抽出条件.誕生月.FromData &
                        " AND " & Me.mudt抽出条件.誕生月.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  性別
        If Me.mudt抽出条件.性別.FromData = 0 And Me.mudt抽出条件.性別.ToData >= 9 Then
        Else
            If Me.mudt抽出条件.性別.FromData = Me.mudt抽出条件.性別.ToData Then
                strSQL = strSQL & " AND A.SEX = " & Me.mudt抽出条件.性別.FromData
            Else
                strSQL = strSQL & " AND A.SEX BETWEEN " & Me.mudt抽出条件.性別.FromData &
                        " AND " & Me.mudt抽出条件.性別.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  結婚
        If Me.mudt抽出条件.結婚.FromData = 0 And Me.mudt抽出条件.結婚.ToData >= 9 Then
        Else
            If Me.mudt抽出条件.結婚.FromData = Me.mudt抽出条件.結婚.ToData Then
                strSQL = strSQL & " AND A.MARR = " & Me.mudt抽出条件.結婚.FromData
            Else
                strSQL = strSQL & " AND A.MARR BETWEEN " & Me.mudt抽出条件.結婚.FromData &
                        " AND " & Me.mudt抽出条件.結婚.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  職業
        If Me.mudt抽出条件.職業.FromData = 0 And Me.mudt抽出条件.職業.ToData >= 9999 Then
        Else
            If Me.mudt抽出条件.職業.FromData = Me.mudt抽出条件.職業.ToData Then
                strSQL = strSQL & " AND A.SYKGYO = " & Me.mudt抽出条件.職業.FromData
            Else
                strSQL = strSQL & " AND A.SYKGYO BETWEEN " & Me.mudt抽出条件.職業.FromData &
                        " AND " & Me.mudt抽出条件.職業.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  DM発行有無
        If Me.mudt抽出条件.DM発行.FromData = 0 And Me.mudt抽出条件.DM発行.ToData >= 9 Then
        Else
            If Me.mudt抽出条件.DM発行.FromData = Me.mudt抽出条件.DM発行.ToData Then
                strSQL = strSQL & " AND A.DMFLG = " & Me.mudt抽出条件.DM発行.FromData
            Else
                strSQL = strSQL & " AND A.DMFLG BETWEEN " & Me.mudt抽出条件.DM発行.FromData &
                        " AND " & Me.mudt抽出条件.DM発行.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  入会日付
        If Me.mudt抽出条件.入会日付.FromData = 0 And Me.mudt抽出条件.入会日付.ToData >= 99999999 Then
        Else
            If Me.mudt抽出条件.入会日付.FromData = Me.mudt抽出条件.入会日付.ToData Then
                strSQL = strSQL & " AND A.NYUKAI = " & Me.mudt抽出条件.入会日付.FromData
            Else
                strSQL = strSQL & " AND A.NYUKAI BETWEEN " & Me.mudt抽出条件.入会日付.FromData &
                        " AND " & Me.mudt抽出条件.入会日付.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  有効日付
        If Me.mudt抽出条件.有効日付.FromData = 0 And Me.mudt抽出条件.有効日付.ToData >= 99999999 Then
        Else
            If Me.mudt抽出条件.有効日付.FromData = Me.mudt抽出条件.有効日付.ToData Then
                strSQL = strSQL & " AND A.YUKODATE = " & Me.mudt抽出条件.有効日付.FromData
            Else
                strSQL = strSQL & " AND A.YUKODATE BETWEEN " & Me.mudt抽出条件.有効日付.FromData &
                        " AND " & Me.mudt抽出条件.有効日付.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  最終来店日付
        If Me.mudt抽出条件.最終来店日.FromData = 0 And Me.mudt抽出条件.最終来店日.ToData >= 99999999 Then
        Else
            If Me.mudt抽出条件.最終来店日.FromData = Me.mudt抽出条件.最終来店日.ToData Then
                strSQL = strSQL & " AND A.UDATE = " & Me.mudt抽出条件.最終来店日.FromData
            Else
                strSQL = strSQL & " AND A.UDATE BETWEEN " & Me.mudt抽出条件.最終来店日.FromData &
                        " AND " & Me.mudt抽出条件.最終来店日.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''  ポイント
        If Me.mudt抽出条件.ポイント.FromData = 0 And Me.mudt抽出条件.ポイント.ToData >= 99999999 Then
        Else
            If Me.mudt抽出条件.ポイント.FromData = Me.mudt抽出条件.ポイント.ToData Then
                strSQL = strSQL & " AND A.POINT = " & Me.mudt抽出条件.ポイント.FromData
            Else
                strSQL = strSQL & " AND A.POINT BETWEEN " & Me.mudt抽出条件.ポイント.FromData &
                        " AND " & Me.mudt抽出条件.ポイント.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If

        ''顧客番号
        If Me.mudt抽出条件.顧客番号.FromData = 0 And Me.mudt抽出条件.顧客番号.ToData >= 9999999999999 Then
        Else
            If Me.mudt抽出条件.顧客番号.FromData = Me.mudt抽出条件.顧客番号.ToData Then
                ' The customer-number range filters A.CCD, whereas the sales part of the query
                ' joins on A.CD.
                strSQL = strSQL & " AND A.CCD = " & Me.mudt抽出条件.顧客番号.FromData
            Else
                strSQL = strSQL & " AND A.CCD BETWEEN " & Me.mudt抽出条件.顧客番号.FromData &
                        " AND " & Me.mudt抽出条件.顧客番号.ToData
            End If
            strSQL = strSQL & vbCrLf
        End If
        '当フォームの検索にOR条件はないと考えられる
        ''--ﾌﾘｰ区分-------------------------------------

        Dim eFreeKbn As FreeKbn
        ' Appends the text that getSqlExistsFreeKbn returns for each member of the FreeKbn enum.
        ' Adding an enum member therefore adds one more fragment to every customer WHERE clause.
        For Each eFreeKbn In [Enum].GetValues(GetType(FreeKbn))
            strSQL &= getSqlExistsFreeKbn(eFreeKbn)
        Next

        '' 規格 --------------------------------------------------------
        If Me.ItemKikaku.ItemInfo.mintFlag = 1 Then
            ' The text boxes convert implicitly to Long, so non-numeric text throws here and the
            ' exception leaves this method.
            Dim lngFrom As Long = Me.ItemKikaku.FromText.Text
            Dim lngTo As Long = Me.ItemKikaku.ToText.Text

            ' Bounds still at their initial values mean no spec filter, and nothing is added.
            If lngFrom = Me.ItemKikaku.ItemInfo.mlngInitFrom And lngTo = Me.ItemKikaku.ItemInfo.mlngInitTo Then
            Else

                ' Keeps a customer only if a KIKATR row exists with the same company, CODE equal
                ' to the customer's CCD, KUBN = 1 and a CD in the entered range.
                strSQL = strSQL & " AND "
                strSQL = strSQL & " 	EXISTS	(SELECT "
                strSQL = strSQL & " 			    'X' "
                strSQL = strSQL & " 			FROM "
                strSQL = strSQL & " 			    KIKATR KKT "
                strSQL = strSQL & " 			WHERE "
                strSQL = strSQL & " 			    KKT.KAISYA=A.KAISYA AND "
                strSQL = strSQL & " 			    KKT.CODE=A.CCD AND "
                strSQL = strSQL & " 			    KKT.KUBN=1 AND "

                ' When the To box is not used (mintToTxtFlag ≠ 1), only the From value is matched
                ' exactly.
                If Me.ItemKikaku.ItemInfo.mintToTxtFlag = 1 Then
                    strSQL = strSQL & " 			KKT.CD BETWEEN " _
                                    & lngFrom _
                                    & " AND " _
                                    & lngTo
                Else
                    strSQL = strSQL & " 			KKT.CD = " & lngFrom

                End If

                ' Closes the EXISTS subquery opened above, so the fragment keeps the same " AND
                ' (…)" shape as the other conditions.
                strSQL = strSQL & " 			) "

            End If
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' Returns True only when the query ran and its rows were loaded into gDBTable. Because
    ''' gcmdMate and gDBTable are shared, each call replaces the previous command text and results.
    ''' </summary>
    Public Function fncSQL_EXEC(ByVal strPROGID As String, ByVal strSQL As String) As Boolean

        Dim rdOraReader As Oracle.DataAccess.Client.OracleDataReader = Nothing

        ' Starts as False so that any exception in the Try block leaves the function returning
        ' False.
        fncSQL_EXEC = False
        Try
            With gcmdMate
                .CommandText = strSQL
                .Connection = gcnnMate
            End With

            ' If ExecuteReader throws, the Clear below never runs, so gDBTable still holds the
            ' previous query's rows when the function returns False.
            rdOraReader = gcmdMate.ExecuteReader()

            ' Clearing first stops rows from an earlier query mixing with the new ones. Load then
            ' copies in every row from the reader.
            gDBTable.Clear()
            gDBTable.Load(rdOraReader, System.Data.LoadOption.OverwriteChanges)

            fncSQL_EXEC = True
        Catch ex As Exception
            If rdOraReader IsNot Nothing Then rdOraReader.Close()
            ' Records the program ID and the failing SQL text through the shared DB object. The
            ' caller only sees the False result.
            gobjCommDB.psbログ出力ERR(strPROGID, strSQL, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' 顧客売上データ抽出用SQL文（顧客と売上）
    ''' </summary>
    ''' <returns></returns>
    Public Function Fnc顧客売上_MakeSQL() As String
        ' The final text is SELECT … FROM KMF A, V, ( sales total ) Z WHERE …, and the pieces must
        ' be joined in this order. strWHERE1 begins with " ) Z ", which closes the derived table
        ' opened in strFROM2 after its WHERE, GROUP BY and HAVING.
        Dim strSELECT2 As String = ""
        Dim strFROM2 As String = ""
        Dim strWHERE2 As String = ""
        Dim strGROUP2 As String = ""
        Dim strHAVING2 As String = ""
        Dim strWHERE1 As String = ""

        ''多項目保有情報抽出

        strSELECT2 =
                 " SELECT " & "NVL(A.CD , 0 ) CD , " & "NVL(Z.ZURKEIS, 0) AS URKEIS , NVL(Z.ZKSUU, 0) AS KSUU " &
                 "FROM KMF A ,"
        ' V holds the largest CCD for each CD among undeleted KMF rows of the company. The join
        ' V.WCCD = A.CCD then keeps only that row per customer code, so CD 500 with CCD 10 and 12
        ' keeps only the row with CCD 12.
        strSELECT2 = strSELECT2 & "  ( SELECT MAX(NVL(W.CCD, 0)) AS WCCD FROM KMF W " _
               & " WHERE W.KAISYA= " & gintIni会社 _
               & "   AND W.DELDATE =  0 " _
               & "   GROUP BY W.CD ) V , "

        strFROM2 = ""
        strWHERE2 = ""
        strGROUP2 = " GROUP BY KYAKU "
        strHAVING2 = ""

        ' Z totals URKEIS per customer (ZURKEIS) and counts distinct receipts (ZKSUU), grouped by
        ' KYAKU, the customer's CD.
        strFROM2 &= "( SELECT "
        strFROM2 &= "       NVL(Y.KYAKU , 0 )  AS ZCD "
        strFROM2 &= "      ,SUM(NVL(Y.URKEIS , 0 )) AS ZURKEIS "
        ' Each KUBN = 1 row is packed into one receipt key: TENPO×10^20 + S_DATE×10^12 +
        ' REGNO×10^8 + DENP. DENP fits 8 digits and REGNO 4 digits before fields overlap; for
        ' example, store 2, register 5, slip 123 gives 2×10^20 + S_DATE×10^12 + 500000123. Other
        ' KUBN values give NULL, which COUNT ignores.
        strFROM2 &= "      ,NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 +   Y.S_DATE * 1000000000000 +    Y.REGNO * 100000000 + Y.DENP)))),0) AS ZKSUU "
        strFROM2 &= "FROM ( "
        strFROM2 &= "		SELECT "
        strFROM2 &= "		    KMF.CD AS KYAKU, "
        strFROM2 &= "		    URTZM.URKEI, "
        strFROM2 &= "		    KMF.KAISYA, "
        strFROM2 &= "		    NVL(URTZM.DELDATE, 0) AS DELDATE, "
        strFROM2 &= "		    URTZM.S_DATE, "
        strFROM2 &= "		    URTZM.TENPO, "
        strFROM2 &= "		    URTZM.BUMON, "
        strFROM2 &= "		    URTZM.HINBAN, "
        strFROM2 &= "		    NVL(URTZM.URKEIS, 0) AS URKEIS, "
        strFROM2 &= "		    URTZM.KUBN, "
        strFROM2 &= "		    URTZM.REGNO, "
        strFROM2 &= "		    URTZM.DENP "
        strFROM2 &= "		   ,URTZM.UKIN "
        strFROM2 &= "		   ,URTZM.UKINS "
        strFROM2 &= "		   ,URTZM.JAN "
        strFROM2 &= "		FROM "
        strFROM2 &= "		    KMF, "
        strFROM2 &= "		    URTZM "
        strFROM2 &= "		WHERE "
        strFROM2 &= "		    KMF.KAISYA= " & gintIni会社 & " AND "
        ' The Oracle (+) outer join keeps customers with no URTZM rows. Their DELDATE becomes 0
        ' through NVL, so they pass Y.DELDATE = 0, and their URKEIS counts as 0.
        strFROM2 &= "		    URTZM.KAISYA(+) = KMF.KAISYA AND "
        strFROM2 &= "		    URTZM.KYAKU(+) = KMF.CD "
        strFROM2 &= ") Y "
        ' These conditions and Fnc売上_Where filter rows before grouping, and Fnc売上_Having filters
        ' the per-customer groups after GROUP BY KYAKU.
        strWHERE2 &= "   WHERE Y.KAISYA=" & gintIni会社
        strWHERE2 &= "     AND Y.DELDATE =  0 "
        strWHERE2 &= "     AND Y.KYAKU > 0 "

        ''売上抽出情報
        strWHERE2 &= Fnc売上_Where()
        strHAVING2 = Fnc売上_Having()

        ' A.CD = Z.ZCD is an inner join, so only customers that still have a Z group after the
        ' sales WHERE and HAVING are returned.
        strWHERE1 &= " ) Z "
        strWHERE1 &= " WHERE A.KAISYA = " & gintIni会社
        strWHERE1 &= "   AND A.DELDATE = 0 "
        strWHERE1 &= "   AND A.CD  = Z.ZCD "
        strWHERE1 = strWHERE1 & " AND V.WCCD = A.CCD "

        ''保有情報抽出
        For Each eSubHoyu As SubHoyu In [Enum].GetValues(GetType(SubHoyu))
            ' Appends the holding-info EXISTS fragment for each SubHoyu member with the second
            ' argument False. The "not" variant passes True.
            strWHERE1 &= getSqlExistsHoyu(eSubHoyu, False)
        Next

        '' 戻り値 ''''''''''''''
        ''                    ''
        Fnc顧客売上_MakeSQL = strSELECT2 & strFROM2 & strWHERE2 & strGROUP2 & strHAVING2 & strWHERE1

        ''顧客抽出情報
        Fnc顧客売上_MakeSQL &= Fnc顧客_Where()


        ''                    ''
        '''''''''''''''''''''''''
    End Function
    ''' <summary>
    ''' 顧客売上データ抽出用SQL文（顧客以外）
    ''' </summary>
    ''' <returns></returns>
    Public Function Fnc顧客売上_MakeSQL_Not() As String
        ' The same query as Fnc顧客売上_MakeSQL, except that Z carries a constant FLAG of 1 and is
        ' outer-joined to A. The result is customers who do not meet the sales conditions.
        Dim strSELECT2 As String = ""
        Dim strFROM2 As String = ""
        Dim strWHERE2 As String = ""
        Dim strGROUP2 As String = ""
        Dim strHAVING2 As String = ""
        Dim strWHERE1 As String = ""

        ' ''多項目保有情報抽出

        strSELECT2 = " SELECT " & "NVL(A.CD , 0 ) CD , " & "NVL(Z.ZURKEIS, 0) AS URKEIS , NVL(Z.ZKSUU, 0) AS KSUU " &
                    "FROM KMF A ,"
        strSELECT2 = strSELECT2 & "  ( SELECT MAX(NVL(W.CCD, 0)) AS WCCD FROM KMF W " _
                   & " WHERE W.KAISYA= " & gintIni会社 _
                   & "   AND W.DELDATE =  0 " _
                   & "   GROUP BY W.CD ) V , "

        strFROM2 = ""
        strWHERE2 = ""
        strGROUP2 = " GROUP BY KYAKU "
        strHAVING2 = ""

        strFROM2 &= "( SELECT "
        ' Every real Z group gets FLAG 1, so a NULL FLAG after the outer join means the customer
        ' had no matching sales group.
        strFROM2 &= "      1 AS FLAG "
        strFROM2 &= "      ,NVL(Y.KYAKU , 0 )  AS ZCD "
        strFROM2 &= "      ,SUM(NVL(Y.URKEIS , 0 )) AS ZURKEIS "
        strFROM2 &= "      ,NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 +   Y.S_DATE * 1000000000000 +    Y.REGNO * 100000000 + Y.DENP)))),0) AS ZKSUU "
        strFROM2 &= "FROM ( "
        strFROM2 &= "		SELECT "
        strFROM2 &= "		    KMF.CD AS KYAKU, "
        strFROM2 &= "		    URTZM.URKEI, "
        strFROM2 &= "		    KMF.KAISYA, "
        strFROM2 &= "		    NVL(URTZM.DELDATE, 0) AS DELDATE, "
        strFROM2 &= "		    URTZM.S_DATE, "
        strFROM2 &= "		    URTZM.TENPO, "
        strFROM2 &= "		    URTZM.BUMON, "
        strFROM2 &= "		    URTZM.HINBAN, "
        strFROM2 &= "		    NVL(URTZM.URKEIS, 0) AS URKEIS, "
        strFROM2 &= "		    URTZM.KUBN, "
        strFROM2 &= "		    URTZM.REGNO, "
        strFROM2 &= "		    URTZM.DENP "
        strFROM2 &= "		   ,URTZM.UKIN "
        strFROM2 &= "		   ,URTZM.UKINS "
        strFROM2 &= "		   ,URTZM.JAN "
        strFROM2 &= "		FROM "
        strFROM2 &= "		    KMF, "
        strFROM2 &= "		    URTZM "
        strFROM2 &= "		WHERE "
        strFROM2 &= "		    KMF.KAISYA= " & gintIni会社 & " AND "
        strFROM2 &= "		    URTZM.KAISYA(+) = KMF.KAISYA AND "
        strFROM2 &= "		    URTZM.KYAKU(+) = KMF.CD "
        strFROM2 &= ") Y "
        strWHERE2 &= "   WHERE Y.KAISYA=" & gintIni会社
        strWHERE2 &= "     AND Y.DELDATE =  0 "
        strWHERE2 &= "     AND Y.KYAKU > 0 "

        ''売上抽出情報
        strWHERE2 &= Fnc売上_Where()
        strHAVING2 = Fnc売上_Having()


        strWHERE1 &= " ) Z "
        strWHERE1 &= " WHERE A.KAISYA = " & gintIni会社
        strWHERE1 &= "   AND A.DELDATE = 0 "
        ' Z.ZCD(+) keeps customers without a Z row. The closing " AND NVL(Z.FLAG , 0 ) = 0 " then
        ' keeps only those customers. A customer who matches the sales filter gets FLAG 1 and is
        ' dropped; one who does not gets FLAG 0 and is kept, with URKEIS and KSUU shown as 0
        ' through NVL.
        strWHERE1 &= "   AND A.CD  = Z.ZCD(+) "
        strWHERE1 = strWHERE1 & " AND V.WCCD = A.CCD "

        ''保有情報抽出
        For Each eSubHoyu As SubHoyu In [Enum].GetValues(GetType(SubHoyu))
            ' The True argument here is the only difference from the holding loop in
            ' Fnc顧客売上_MakeSQL.
            strWHERE1 &= getSqlExistsHoyu(eSubHoyu, True)
        Next

        '' 戻り値 ''''''''''''''
        ''                    ''
        Fnc顧客売上_MakeSQL_Not = strSELECT2 & strFROM2 & strWHERE2 & strGROUP2 & strHAVING2 & strWHERE1

        ''顧客抽出情報
        Fnc顧客売上_MakeSQL_Not &= Fnc顧客_Where()

        '' 2012/12/27 顧客販売の抽出条件が間違っていたため修正 Start
        Fnc顧客売上_MakeSQL_Not &= " AND NVL(Z.FLAG , 0 ) = 0 "
        '' 2012/12/27 顧客販売の抽出条件が間違っていたため修正 End

        ''                    ''
        '''''''''''''''''''''''''
    End Function
    ''' <summary>
    ''' Fills an empty customer From box with item 31's initial From value and rewrites the entry as
    ''' a plain integer. Validation is skipped while the previous handler's cancel flag is set or
    ''' this box reports an input error.
    ''' </summary>
    Private Sub txt顧客F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt顧客F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' gblnChk_Cancel comes from the control that lost focus earlier, so an error there
        ' suppresses the checks here.
        If gblnChk_Cancel = True Or Me.txt顧客F.NnsErrValue = True Then
        Else
            If Me.txt顧客F.Text = Nothing Then
                ' gblnERR_On tells later handling that this box was corrected.
                Me.txt顧客F.Text = Format(gudt項目Data(31).mlngInitFrom, "#0")
                gblnERR_On = True
            End If

            '数値のみ
            Dim Kokyaku_F As Long
            ' CType throws on text that is not a number, so only digit text reaches the Format
            ' below.
            Kokyaku_F = CType(Me.txt顧客F.Text, Long)

            ' "#0" drops leading zeros, so "00123" becomes "123", and a value of 0 still shows as
            ' "0".
            Me.txt顧客F.Text = Format(Kokyaku_F, "#0")
        End If

        'FromToフラグ初期化
        gblnFromTo = False

        'Cancel時フラグ
        gblnChk_Cancel = Me.txt顧客F.NnsErrValue
    End Sub
    ''' <summary>
    ''' Same defaulting and formatting as the From box, using item 31's initial To value. It also
    ''' rejects a To value smaller than From.
    ''' </summary>
    Private Sub txt顧客T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt顧客T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or Me.txt顧客T.NnsErrValue = True Then
        Else
            If Me.txt顧客T.Text = Nothing Then
                Me.txt顧客T.Text = Format(gudt項目Data(31).mlngInitTo, "#0")
                ' Focus returns to the To box after an empty value is replaced, so the user sees
                ' the default value.
                Me.txt顧客T.Focus()
                gblnERR_On = True
            End If


            '-------------------------------------------------------------------------------
            '   数値のみ
            '-------------------------------------------------------------------------------
            Dim kokyaku_T As Long
            ' A non-numeric entry throws here before the range check.
            kokyaku_T = CType(Me.txt顧客T.Text, Long)
            Me.txt顧客T.Text = Format(kokyaku_T, "#0")
            '-------------------------------------------------------------------------------
            '   FROM ＞ TO 入力エラーチェック処理
            '-------------------------------------------------------------------------------
            If CType(Me.txt顧客F.Text, Long) > CType(Me.txt顧客T.Text, Long) Then
                ' When From is larger than To (for example From 500 and To 100), message 16/16 is
                ' loaded and shown through CntFP with display code 5. Focus then goes back to the
                ' To box and the error flag is set.
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Me.CntFP.cntsubFP_Disp(5)
                    Me.txt顧客T.Focus()
                    gblnERR_On = True
                End With
            End If
        End If

        'Cancel時フラグ
        gblnChk_Cancel = Me.txt顧客T.NnsErrValue
    End Sub


    ''' <summary>
    ''' For each item enabled in gudt項目Data (mintFlag = 1), loads a name table and binds the From
    ''' and To combos to the same DataTable, showing its NM column. Disabled items leave their
    ''' combos without a data source.
    ''' </summary>
    Private Sub subCboデータ設定()

        '----------------------------------------------------------------------------------------
        '　加入店舗
        '----------------------------------------------------------------------------------------
        If gudt項目Data(2).mintFlag = 1 Then
            subGetTenpoNM()

            cbo加入店舗F.DataSource = gdtbTenpo
            cbo加入店舗F.DisplayMember = "NM"

            cbo加入店舗T.DataSource = gdtbTenpo
            cbo加入店舗T.DisplayMember = "NM"
        End If

        '----------------------------------------------------------------------------------------
        '　担当者
        '----------------------------------------------------------------------------------------
        If gudt項目Data(3).mintFlag = 1 Then
            subGetTantoNM()

            cbo担当者F.DataSource = gdtbTanto
            cbo担当者F.DisplayMember = "NM"

            cbo担当者T.DataSource = gdtbTanto
            cbo担当者T.DisplayMember = "NM"
        End If

        '----------------------------------------------------------------------------------------
        '　地区
        '----------------------------------------------------------------------------------------
        If gudt項目Data(4).mintFlag = 1 Then
            ' subGetSname is given a different first argument and target table for district, rank,
            ' trade area, list and occupation.
            subGetSname(90, gdtbChiku)

            cbo地区F.DataSource = gdtbChiku
            cbo地区F.DisplayMember = "NM"

            cbo地区T.DataSource = gdtbChiku
            cbo地区T.DisplayMember = "NM"
        End If

        '----------------------------------------------------------------------------------------
        '　ランク・商圏・抽出リスト・職業（その他名称）
        '----------------------------------------------------------------------------------------
        If gudt項目Data(5).mintFlag = 1 Then
            subGetSname(98, gdtbRank)
            cboランクF.DataSource = gdtbRank : cboランクF.DisplayMember = "NM"
            cboランクT.DataSource = gdtbRank : cboランクT.DisplayMember = "NM"
        End If
        If gudt項目Data(6).mintFlag = 1 Then
            subGetSname(88, gdtbSyoken)
            cbo商圏F.DataSource = gdtbSyoken : cbo商圏F.DisplayMember = "NM"
            cbo商圏T.DataSource = gdtbSyoken : cbo商圏T.DisplayMember = "NM"
        End If
        If gudt項目Data(7).mintFlag = 1 Then
            subGetSname(87, gdtbLstNm)
            cbo抽出リストF.DataSource = gdtbLstNm : cbo抽出リストF.DisplayMember = "NM"
            cbo抽出リストT.DataSource = gdtbLstNm : cbo抽出リストT.DisplayMember = "NM"
        End If
        If gudt項目Data(11).mintFlag = 1 Then
            subGetSname(99, gdtbSykgy)
            cbo職業F.DataSource = gdtbSykgy : cbo職業F.DisplayMember = "NM"
            cbo職業T.DataSource = gdtbSykgy : cbo職業T.DisplayMember = "NM"
        End If



        '----------------------------------------------------------------------------------------
        '　売上店舗
        '----------------------------------------------------------------------------------------
        If gudt項目Data(24).mintFlag = 1 Then

            ' Sales-store combos reuse gdtbTenpo without loading it. They show store names only if
            ' gdtbTenpo was filled earlier, for example by item 2 above.
            cbo売上店舗F.DataSource = gdtbTenpo
            cbo売上店舗F.DisplayMember = "NM"

            cbo売上店舗T.DataSource = gdtbTenpo
            cbo売上店舗T.DisplayMember = "NM"
        End If

        '----------------------------------------------------------------------------------------
        '　売上部門
        '----------------------------------------------------------------------------------------
        If gudt項目Data(25).mintFlag = 1 Then
            subGetBumonNM()

            cbo売上部門F.DataSource = gdtbBumon
            cbo売上部門F.DisplayMember = "NM"

            cbo売上部門T.DataSource = gdtbBumon
            cbo売上部門T.DisplayMember = "NM"
        End If

        '----------------------------------------------------------------------------------------
        '　発行店舗
        '----------------------------------------------------------------------------------------
        If gudt項目Data(33).mintFlag = 1 Then
            ' Store names are loaded again for the issuing-store combo even when item 2 has
            ' already loaded them.
            subGetTenpoNM()

            cbo発行店舗.DataSource = gdtbTenpo
            cbo発行店舗.DisplayMember = "NM"

        End If

    End Sub


    Private Sub txtDM発行F_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtDM発行F.DoubleClick
        ' A double-click on the DM issue From box goes to subタグ処理.
        subタグ処理()
    End Sub
    ''' <summary>
    ''' An empty DM issue From box gets item 12's initial From value. Unlike the customer boxes, the
    ''' text is not reformatted here.
    ''' </summary>
    Private Sub txtDM発行F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDM発行F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or Me.txtDM発行F.NnsErrValue = True Then
        Else
            If Me.txtDM発行F.Text = Nothing Then
                Me.txtDM発行F.Text = gudt項目Data(12).mlngInitFrom
                gblnERR_On = True
            End If

            ' When gblnFromTo is set, the To box copies the From value so the range becomes a
            ' single value. The flag is cleared after every LostFocus.
            If gblnFromTo Then
                Me.txtDM発行T.Text = Me.txtDM発行F.Text
            End If
        End If
        'FromToフラグ初期化
        gblnFromTo = False

        'Cancel時フラグ
        gblnChk_Cancel = Me.txtDM発行F.NnsErrValue
    End Sub
End Class
