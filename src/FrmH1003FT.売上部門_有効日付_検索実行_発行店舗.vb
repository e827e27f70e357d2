' Validates the search-condition fields on this form and runs the chosen extraction; the fields
' are sales department, sales amount, valid date and issuing store. Each LostFocus handler clears
' gblnERR_On and records the active control. It then skips all checks when gblnChk_Cancel or the
' box's NnsErrValue is set, fills a blank box from its gudt項目Data entry, and for To fields shows a
' CntFP message and returns focus when From exceeds To. Several KeyDown handlers set gblnFromTo on
' Enter over a nonzero value; the valid-date From handler then copies From into To, and several
' LostFocus handlers clear the flag. Sub検索実行処理 disables F6, clears the NEW mark on every gdtbKMF
' row, builds SQL by gint処理 and gintUri_Syori, runs it, loads gDBTable and re-enables F6.
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

#Region "処理変数の宣言"
#End Region

#Region "売上部門 "

    ''' <summary>
    ''' Example: with From 30 and To 10, 30 &gt; 10, so the message is shown, focus returns to To
    ''' and gblnERR_On is set. With To 40, the name label is filled from fncBUMON_Nm_Get and the
    ''' message area is blanked.
    ''' </summary>
    Private Sub txt売上部門T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt売上部門T.LostFocus
        Dim intCd As Integer

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or txt売上部門T.NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt売上部門T.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt売上部門T.Text = gudt項目Data(25).mlngInitTo
                ' Focus is only requested here, so execution goes on and the range check below
                ' compares From against the default that was just written.
                txt売上部門T.Focus()
                ' フラグを設定
                gblnERR_On = True
            End If

            ' 範囲チェック
            If CInt(txt売上部門F.Text) > CInt(txt売上部門T.Text) Then
                With gobjCommDB
                    ' The message text is copied only when FncGET_MSG returns True; otherwise
                    ' CntFP keeps whatever text it already held, and it is still redisplayed.
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt売上部門T.Focus()
                    gblnERR_On = True
                End With
            Else
                ' Both boxes must hold text that CInt can convert, because the range check above
                ' and this lookup both parse them.
                intCd = CInt(txt売上部門T.Text)
                lbl売上部門T.Text = fncBUMON_Nm_Get(intCd)
                CntFP.mcntFPstrMsg = ""
                ' Blanking the message before redisplaying clears any range error left by an
                ' earlier failed check.
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If

        End If

        ' The next LostFocus handler reads this flag and skips its own checks while this box
        ' reports an error.
        gblnChk_Cancel = txt売上部門T.NnsErrValue

    End Sub

    ''' <summary>
    ''' gblnFromTo is set only when entry 25 allows copying, the key is Enter and Val of the text is
    ''' nonzero. Example: "12" sets it, while "0" or text with no leading digits (Val gives 0) does
    ''' not.
    ''' </summary>
    Private Sub txt売上部門F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt売上部門F.KeyDown

        If gudt項目Data(25).mintCopyFlag = 1 Then
            If e.KeyCode = System.Windows.Forms.Keys.Return Then
                If Not txt売上部門F.Text = Nothing Then
                    If Not Val(txt売上部門F.Text) = 0 Then
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The tag helper opens only when entry 25's mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl売上部門_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl売上部門.MouseClick

        If gudt項目Data(25).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If

    End Sub

    ''' <summary>
    ''' While open, the combo is widened to 146 pixels at X offset 152 so the list items have room.
    ''' DropDownClosed shrinks it back to 20 pixels at offset 277, near the right end of that span
    ''' (152 + 146).
    ''' </summary>
    Private Sub cbo売上部門F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門F.DropDown

        ' コンボボックスの大きさの設定 (X座標,Y座標,幅,高さ)
        cbo売上部門F.SetBounds(gudt項目Data(25).mintPosX + 152, gudt項目Data(25).mintPosY, 146, 20)

        ' 表示項目の最大数
        cbo売上部門F.MaxDropDownItems = 10

    End Sub

    Private Sub cbo売上部門F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門F.DropDownClosed

        ' コンボボックスの大きさの設定
        cbo売上部門F.SetBounds(gudt項目Data(25).mintPosX + 277, gudt項目Data(25).mintPosY, 20, 20)

        ' コンボボックスの再表示
        cbo売上部門F.Refresh()

        ' After a From choice, focus goes to the To box so that To is the next entry.
        txt売上部門T.Focus()

    End Sub

    ''' <summary>
    ''' Same open and close sizing as the From combo, shifted to offsets 320 and 445.
    ''' </summary>
    Private Sub cbo売上部門T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門T.DropDown

        ' コンボボックスの大きさの設定 (X座標,Y座標,幅,高さ)
        cbo売上部門T.SetBounds(gudt項目Data(25).mintPosX + 320, gudt項目Data(25).mintPosY, 146, 20)

        ' 表示項目の最大数
        cbo売上部門T.MaxDropDownItems = 10

    End Sub

    Private Sub cbo売上部門T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門T.DropDownClosed

        ' コンボボックスの大きさの設定
        cbo売上部門T.SetBounds(gudt項目Data(25).mintPosX + 445, gudt項目Data(25).mintPosY, 20, 20)

        ' コンボボックスの再表示
        cbo売上部門T.Refresh()

        ' Focusing To and then moving to the next tab stop makes To lose focus, so
        ' txt売上部門T_LostFocus runs its range check on the chosen code.
        txt売上部門T.Focus()
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbBumon, so the list items must be in
    ''' the same order as the table rows. Format "####0" writes the code with no separators or
    ''' leading zeros, e.g. 7 becomes "7".
    ''' </summary>
    Private Sub cbo売上部門F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門F.SelectionChangeCommitted

        Dim dtrowBUMON As DataRow

        ' 売上部門をセット
        dtrowBUMON = gdtbBumon.Rows(cbo売上部門F.SelectedIndex)
        txt売上部門F.Text = Format(CInt(dtrowBUMON("CD")), "####0")
        lbl売上部門F.Text = fncBUMON_Nm_Get(CInt(dtrowBUMON("CD")))

        ' コピーする場合
        If gudt項目Data(25).mintCopyFlag = 1 Then
            ' With copying enabled, one choice yields a single-department range: To receives the
            ' same code and name.
            txt売上部門T.Text = txt売上部門F.Text
            lbl売上部門T.Text = lbl売上部門F.Text
        End If

    End Sub

    ''' <summary>
    ''' Same as the From combo, but it never copies.
    ''' </summary>
    Private Sub cbo売上部門T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門T.SelectionChangeCommitted

        Dim dtrowBUMON As DataRow

        ' 売上部門をセット
        dtrowBUMON = gdtbBumon.Rows(cbo売上部門T.SelectedIndex)
        txt売上部門T.Text = Format(CInt(dtrowBUMON("CD")), "####0")
        lbl売上部門T.Text = fncBUMON_Nm_Get(CInt(dtrowBUMON("CD")))

    End Sub

#End Region

#Region "売上金額 "

    ''' <summary>
    ''' A blank box gets entry 27's From default, and the value is then rewritten with thousands
    ''' separators. Example: "1234567" is shown as "1,234,567".
    ''' </summary>
    Private Sub txt売上金額F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt売上金額F.LostFocus
        Dim intKingaku As Integer

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or txt売上金額F.NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt売上金額F.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt売上金額F.Text = Format(gudt項目Data(27).mlngInitFrom, "#,##0")
                ' フラグを設定
                gblnERR_On = True
            End If

            intKingaku = CInt(txt売上金額F.Text)
            txt売上金額F.Text = Format(intKingaku, "#,##0")

        End If

        ' Cleared on every exit, so an Enter-key copy request does not carry past this field.
        gblnFromTo = False
        gblnChk_Cancel = txt売上金額F.NnsErrValue

    End Sub

    ''' <summary>
    ''' Blank-fill and reformat work as in the From handler. Only the error path updates CntFP here.
    ''' </summary>
    Private Sub txt売上金額T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt売上金額T.LostFocus
        Dim intKingaku As Integer

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or txt売上金額T.NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt売上金額T.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt売上金額T.Text = Format(gudt項目Data(27).mlngInitTo, "#,##0")
                txt売上金額T.Focus()
                ' フラグを設定
                gblnERR_On = True
            End If

            intKingaku = CInt(txt売上金額T.Text)
            txt売上金額T.Text = Format(intKingaku, "#,##0")

            ' 範囲チェック
            If CInt(txt売上金額F.Text) > CInt(txt売上金額T.Text) Then
                ' Example: From "50,000" and To "10,000" give 50000 > 10000, so the message
                ' appears and focus stays on To.
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt売上金額T.Focus()
                    gblnERR_On = True
                End With
            End If

        End If

        gblnChk_Cancel = txt売上金額T.NnsErrValue

    End Sub

#End Region

#Region "有効日付 "

    ''' <summary>
    ''' Double-click opens the same tag helper that the label and the date combo clicks use.
    ''' </summary>
    Private Sub txt有効日付F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt有効日付F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' A blank box gets entry 29's From default. When gblnFromTo was set by Enter in
    ''' txt有効日付F_KeyDown, the From text is copied into To, so one entry serves as both ends.
    ''' </summary>
    Private Sub txt有効日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt有効日付F.LostFocus

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or txt有効日付F.NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt有効日付F.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt有効日付F.Text = gudt項目Data(29).mlngInitFrom
                ' フラグを設定
                gblnERR_On = True
            End If

            ' コピーする場合
            If gblnFromTo = True Then
                ' The text copied is whatever From holds after any default fill above.
                txt有効日付T.Text = txt有効日付F.Text
            End If

        End If

        ' The copy request is used once and then cleared.
        gblnFromTo = False
        gblnChk_Cancel = txt有効日付F.NnsErrValue

    End Sub

    Private Sub txt有効日付T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt有効日付T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' The range check strips "/" and compares the two results as integers. This matches text order
    ''' only when both boxes use the same fixed-width layout.
    ''' </summary>
    Private Sub txt有効日付T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt有効日付T.LostFocus

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or txt有効日付T.NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt有効日付T.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt有効日付T.Text = gudt項目Data(29).mlngInitTo
                ' As with the department box, the range check below still runs on the default
                ' value.
                txt有効日付T.Focus()
                ' フラグを設定
                gblnERR_On = True
            End If

            ' 範囲チェック
            If CInt(Replace(txt有効日付F.Text, "/", "")) > CInt(Replace(txt有効日付T.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt有効日付T.Focus()
                    gblnERR_On = True
                End With
            Else
                ' A successful check clears any earlier range message.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If

        End If

        gblnChk_Cancel = txt有効日付T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Val reads only the leading digits and stops at the first "/", so a date counts as nonzero
    ''' when its first segment is nonzero.
    ''' </summary>
    Private Sub txt有効日付F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt有効日付F.KeyDown

        If gudt項目Data(29).mintCopyFlag = 1 Then
            If e.KeyCode = System.Windows.Forms.Keys.Return Then
                If Not txt有効日付F.Text = Nothing Then
                    If Not Val(txt有効日付F.Text) = 0 Then
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the tag helper unless entry 29's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl有効日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl有効日付.MouseClick

        If gudt項目Data(29).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If

    End Sub

    Private Sub cbo有効日付F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo有効日付F.Click
        Call subタグ処理()
    End Sub

    Private Sub cbo有効日付T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo有効日付T.Click
        Call subタグ処理()
    End Sub

#End Region

#Region "処理部 "

    ' 検索実行処理
    Private Sub Sub検索実行処理()

        Dim strSQL As String                        ' SQL文

        gFkey(6) = False            ' Ｆ６を無効にする
        Call subFkey_Function()     ' Ｆキー制御

        '前回抽出情報のリセット
        Call Sub前回抽出_Reset()

        ' gint処理 1 extracts customers, 2 extracts sales and 3 extracts customer sales. Any other
        ' value runs no SQL, and only cases 1 and 3 first set the customer conditions.
        Select Case gint処理

            Case 1 '顧客抽出

                '入力内容の解析と抽出条件の設定
                Call sub抽出条件_顧客_Set()

                '顧客抽出用ＳＱＬの作成
                strSQL = Fnc顧客_MakeSQL()

                ' ＳＱＬの実行
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    ' データテーブルに出力
                    Call Sub顧客_DataTable_Set(gDBTable)             ' データセット
                End If

            Case 2 '売上抽出

                ' gintUri_Syori 0 selects the normal sales builder; any other value selects the
                ' _Not variant. In every case the table is loaded only when fncSQL_EXEC returns
                ' True.
                If gintUri_Syori = 0 Then

                    '売上抽出用ＳＱＬの作成
                    strSQL = Fnc売上_MakeSQL()
                Else
                    '売上抽出用ＳＱＬの作成 --- 売上以外の抽出
                    strSQL = Fnc売上_MakeSQL_Not()
                End If

                ' ＳＱＬの実行
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    ' データテーブルに出力
                    Call Sub顧客_DataTable_Set(gDBTable)             ' データセット
                End If

            Case 3 '顧客売上抽出

                '入力内容の解析と抽出条件の設定
                Call sub抽出条件_顧客_Set()

                If gintUri_Syori = 0 Then
                    '顧客売上抽出用ＳＱＬの作成
                    strSQL = Fnc顧客売上_MakeSQL()
                Else
                    '顧客売上抽出用ＳＱＬの作成 --- 売上以外の抽出
                    strSQL = Fnc顧客売上_MakeSQL_Not()
                End If

                ' ＳＱＬの実行
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    ' データテーブルに出力
                    Call Sub顧客_DataTable_Set(gDBTable)             ' データセット
                End If

        End Select

        gFkey(6) = True             ' Ｆ６を有効にする
        Call subFkey_Function()     ' Ｆキー制御

    End Sub

    ' 前回抽出リセット
    Private Sub Sub前回抽出_Reset()
        Dim i As Integer
        Dim dtrowKMF As DataRow

        ' Sets NEW to 0 on every gdtbKMF row before a new extraction; an empty table leaves the
        ' loop with nothing to do.
        For i = 0 To gdtbKMF.Rows.Count - 1 Step 1

            dtrowKMF = gdtbKMF.Rows(i)
            dtrowKMF("NEW") = 0

        Next

    End Sub

    ' 発行店舗名の取得
    Function fncHTenpo_Nm_Get(ByVal intCd As Integer) As String
        Dim intKEY(0) As Object
        Dim dtrow As DataRow

        ' Returns Nothing when entry 33's mintFlag is not 1 or the code is not found. Example:
        ' code 0 returns "発行店条件ナシ", and code 12 missing from gdtbTenpo returns Nothing.
        fncHTenpo_Nm_Get = Nothing
        If intCd = 0 Then
            ' 店舗コードが 0 は「条件なし」
            fncHTenpo_Nm_Get = "発行店条件ナシ"
        Else
            ' 出力する場合
            If gudt項目Data(33).mintFlag = 1 Then
                ' Rows.Find takes an array of primary-key values, so gdtbTenpo must have a primary
                ' key; a one-element array matches a single-column key.
                intKEY(0) = intCd
                dtrow = gdtbTenpo.Rows.Find(intKEY)

                If dtrow Is Nothing Then
                    Exit Function
                End If

                fncHTenpo_Nm_Get = dtrow("NM").ToString

            End If
        End If
    End Function

    Private Sub txt発行店舗_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発行店舗.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' A blank box gets entry 33's default. The parsed code then drives both the name label and the
    ''' other-store warning in Sub発行店舗_Check.
    ''' </summary>
    Private Sub txt発行店舗_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発行店舗.LostFocus
        Dim intCd As Integer

        ' フラグを初期化
        gblnERR_On = False

        ' 操作オブジェクトを取得
        gconCONTROL = Me.ActiveControl
        ' コントロールからフォーカスを外した時にエラーとなった
        If gblnChk_Cancel = True Or CType(sender, NnsTextBox.NnsTextBox).NnsErrValue = True Then

        Else
            ' 必須チェック
            If txt発行店舗.Text = Nothing Then
                ' テキストボックスのデータを設定（初期値設定）
                txt発行店舗.Text = gudt項目Data(33).mlngInitFrom
                ' フラグを設定
                gblnERR_On = True
            End If

            intCd = CInt(txt発行店舗.Text)
            lbl発行店舗名.Text = fncHTenpo_Nm_Get(intCd)

            '発行店舗チェック
            Call Sub発行店舗_Check()

        End If

        ' Cleared on every exit, as in the amount handler.
        gblnFromTo = False
        gblnChk_Cancel = txt発行店舗.NnsErrValue

    End Sub

    ''' <summary>
    ''' Same Enter-key rule as the other KeyDown handlers, using entry 33.
    ''' </summary>
    Private Sub txt発行店舗_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt発行店舗.KeyDown

        If gudt項目Data(33).mintCopyFlag = 1 Then
            If e.KeyCode = System.Windows.Forms.Keys.Return Then
                If Not txt発行店舗.Text = Nothing Then                      ' 値が
                    If Not Val(txt発行店舗.Text) = 0 Then                   ' ０以外
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub lbl発行店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl発行店舗.MouseClick

        If gudt項目Data(33).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If

    End Sub

    ''' <summary>
    ''' Same widen and shrink sizing as the department From combo. Unlike that combo, closing this
    ''' one does not move focus.
    ''' </summary>
    Private Sub cbo発行店舗_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo発行店舗.DropDown

        ' コンボボックスの大きさの設定 (X座標,Y座標,幅,高さ)
        cbo発行店舗.SetBounds(gudt項目Data(33).mintPosX + 152, gudt項目Data(33).mintPosY, 146, 20)

        ' 表示項目の最大数
        cbo発行店舗.MaxDropDownItems = 10

    End Sub

    Private Sub cbo発行店舗_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo発行店舗.DropDownClosed

        ' コンボボックスの大きさの設定
        cbo発行店舗.SetBounds(gudt項目Data(33).mintPosX + 277, gudt項目Data(33).mintPosY, 20, 20)

        ' コンボボックスの再表示
        cbo発行店舗.Refresh()

    End Sub

    Private Sub cbo発行店舗_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo発行店舗.SelectionChangeCommitted

        Dim dtrowTENPO As DataRow

        ' 発行店舗をセット
        dtrowTENPO = gdtbTenpo.Rows(cbo発行店舗.SelectedIndex)
        txt発行店舗.Text = Format(CInt(dtrowTENPO("CD")), "####0")
        lbl発行店舗名.Text = fncHTenpo_Nm_Get(CInt(dtrowTENPO("CD")))

        '発行店舗チェック
        Call Sub発行店舗_Check()

    End Sub

    ''' <summary>
    ''' Example: with gintIni処理店舗 10, entering 20 shows the warning including "自店は、10 です。". Entering
    ''' 0, or a setting of 99999, shows nothing. Only a message box appears; the value stays and
    ''' gblnERR_On is not set.
    ''' </summary>
    Private Sub Sub発行店舗_Check()
        ' 処理店と違う店の時に警告メッセージを出す。
        ' 処理店がZZZZZの時と、印刷対象発行店コードが0の時は警告しない

        Dim strMsg1 As String
        Dim strMsg2 As String
        Dim intHATSI As Integer

        strMsg1 = "他の店舗を選択しています。" & vbCrLf & vbCrLf
        strMsg2 = "自店は、" & Format(gintIni処理店舗, "0") & " です。" & vbCrLf

        intHATSI = CInt(txt発行店舗.Text)

        If intHATSI <> 0 Then
            If gintIni処理店舗 <> 99999 Then '自店がZZZZZ 以外
                If gintIni処理店舗 <> intHATSI Then
                    MsgBox(strMsg1 & strMsg2)
                End If
            End If
        End If

    End Sub

#End Region

#Region "顧客　データセット "
    ''' <summary>
    ''' 顧客抽出用ＳＱＬの作成
    ''' </summary>
    Function Fnc顧客_MakeSQL() As String

        '---------------------------------------------------------------------------
        '　機能：  顧客抽出用ＳＱＬの作成
        '
        '　返送値：ＳＱＬ文
        '---------------------------------------------------------------------------

        Dim strSQL As String
        Dim bln発行店舗指定 As Boolean
        Dim int発行店舗 As Integer

        Fnc顧客_MakeSQL = Nothing

        ' The store filter is used only when entry 33 is enabled and the code is nonzero; 0 means
        ' no store condition, as in fncHTenpo_Nm_Get.
        bln発行店舗指定 = False
        int発行店舗 = 0

        If gudt項目Data(33).mintFlag = 1 Then
            If CInt(txt発行店舗.Text) <> 0 Then
                bln発行店舗指定 = True
                int発行店舗 = CInt(txt発行店舗.Text)
            End If
        End If


        'SQL文の作成
        strSQL = ""
        ' Only customer codes are read; URKEIS and KSUU come back as 0.
        strSQL = strSQL + "SELECT "
        strSQL = strSQL + "    NVL(A.CD , 0 )  AS CD "
        strSQL = strSQL + "    ,0 AS URKEIS "                 '売上計 '後でセットする
        strSQL = strSQL + "    ,0 AS KSUU "                   '件数   '後でセットする
        strSQL = strSQL + "  FROM KMF A "

        'ＣＤが変わるので、最終のCCDを見に行くために用意
        strSQL = strSQL & " , ( SELECT MAX(NVL(W.CCD, 0)) AS WCCD FROM KMF W "
        ' V gives the largest CCD for each CD among this company's undeleted rows, with a null CCD
        ' counted as 0. The later condition A.CCD = V.WCCD keeps A rows whose CCD equals one of
        ' those values.
        strSQL = strSQL & " WHERE W.KAISYA= " & CStr(gintIni会社)
        strSQL = strSQL & "   AND W.DELDATE =  0 "
        strSQL = strSQL & "   GROUP BY W.CD ) V "


        If bln発行店舗指定 = True Then
            'KMF_TENPOは発行店舗を指定した場合に用意する。
            strSQL = strSQL + " , ( SELECT Y.CD AS ZCD FROM KMF_TENPO Y WHERE Y.KAISYA= " & CStr(gintIni会社)
            ' Z lists the customer codes in KMF_TENPO for this company and store with DMFLG = 1.
            ' The later condition A.CD = Z.ZCD limits the result to those codes.
            strSQL = strSQL + "     AND Y.TENPO = " & CStr(int発行店舗)
            strSQL = strSQL + "     AND DMFLG = 1 ) Z " & vbCrLf
        End If

        ' The company and DELDATE = 0 conditions apply to A itself, just as they do inside V.
        strSQL = strSQL + " WHERE A.KAISYA= " & CStr(gintIni会社)
        strSQL = strSQL + "   AND A.DELDATE =  0 "
        strSQL = strSQL + vbCrLf

        '顧客用Ｗｈｅｒｅ条件
        strSQL = strSQL & Fnc顧客_Where()

        ' 最終のCCDで押さえる。
        strSQL = strSQL & " AND V.WCCD = A.CCD "

        If bln発行店舗指定 = True Then
            '顧客DMフラグをチェックするように追加 発行店舗指定の時だけ
            strSQL = strSQL & " AND A.CD = Z.ZCD "
        End If

        '顧客コード順に！
        strSQL = strSQL + "ORDER BY 1 "

        ' ORDER BY 1 sorts by the first selected column, the NVL'd customer code.
        Return strSQL

    End Function

#End Region

End Class
