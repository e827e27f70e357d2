' Resets the extraction-condition screen and handles input for the marriage, occupation and
' birth-month From/To text boxes. sub画面初期化 fills each From/To pair from the default values in
' gudt項目Data, where each condition has a fixed index. It also clears the name labels,
' re-initialises the free-item and Hoyu controls and applies the function-key flags. Each field
' region follows one pattern: Enter in a From box can set gblnFromTo, the From LostFocus fills an
' empty box with the default and copies it to To, and the To LostFocus checks that From is not
' greater than To. gblnChk_Cancel carries the error state of the box just left, so the next
' LostFocus handler skips its checks.
Option Strict Off
Option Explicit On

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    '========================================
    '初期化処理
    '========================================
    ''' <summary>
    ''' 画面初期化
    ''' </summary>
    ''' <remarks>新SNAME作成</remarks>
    Private Sub sub画面初期化()
        '**********************************************
        '抽出条件テキスト項目のクリア
        '**********************************************
        '顧客 

        If gudt項目Data(1).mlngInitFrom < 1000 Then
            ' Defaults below 1000 are treated as a three-digit prefix and padded with "-0000", so
            ' 123 gives "123-0000". Larger values are split by the mask, so 1234567 gives
            ' "123-4567".
            txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000") & "-0000"
        Else
            txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000-0000")
        End If
        If gudt項目Data(1).mlngInitTo < 1000 Then
            ' The To side pads a three-digit prefix with "-9999" instead, so 456 gives "456-9999"
            ' as the upper bound for that prefix.
            txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000") & "-9999"
        Else
            txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000-0000")
        End If
        ' The name labels beside the code boxes are blanked here, so no name from a previous
        ' condition is left showing.
        lbl郵便番号F.Text = Nothing
        lbl郵便番号T.Text = Nothing

        ' "#0" always prints at least one digit, so a default of 0 shows as "0" rather than an
        ' empty box. An empty box would trigger the refill logic in the LostFocus handlers.
        txt加入店舗F.Text = Format(gudt項目Data(2).mlngInitFrom, "#0")
        txt加入店舗T.Text = Format(gudt項目Data(2).mlngInitTo, "#0")
        lbl加入店舗F.Text = Nothing
        lbl加入店舗T.Text = Nothing

        txt担当者F.Text = Format(gudt項目Data(3).mlngInitFrom, "#0")
        txt担当者T.Text = Format(gudt項目Data(3).mlngInitTo, "#0")
        lbl担当者F.Text = Nothing
        lbl担当者T.Text = Nothing

        txt地区F.Text = Format(gudt項目Data(4).mlngInitFrom, "#0")
        txt地区T.Text = Format(gudt項目Data(4).mlngInitTo, "#0")
        lbl地区F.Text = Nothing
        lbl地区T.Text = Nothing

        txtランクF.Text = Format(gudt項目Data(5).mlngInitFrom, "#0")
        txtランクT.Text = Format(gudt項目Data(5).mlngInitTo, "#0")
        lblランクF.Text = Nothing
        lblランクT.Text = Nothing

        txt商圏F.Text = Format(gudt項目Data(6).mlngInitFrom, "#0")
        txt商圏T.Text = Format(gudt項目Data(6).mlngInitTo, "#0")
        lbl商圏F.Text = Nothing
        lbl商圏T.Text = Nothing

        '抽出リスト
        txt抽出リストF.Text = Format(gudt項目Data(7).mlngInitFrom, "#0")
        txt抽出リストT.Text = Format(gudt項目Data(7).mlngInitTo, "#0")
        lbl抽出リストF.Text = Nothing
        lbl抽出リストT.Text = Nothing

        txt誕生月F.Text = Format(gudt項目Data(8).mlngInitFrom, "#0")
        txt誕生月T.Text = Format(gudt項目Data(8).mlngInitTo, "#0")

        ' Sex, marriage and DM flags use the single-digit mask "0" and have no name labels to
        ' clear.
        txt性別F.Text = Format(gudt項目Data(9).mlngInitFrom, "0")
        txt性別T.Text = Format(gudt項目Data(9).mlngInitTo, "0")

        txt結婚F.Text = Format(gudt項目Data(10).mlngInitFrom, "0")
        txt結婚T.Text = Format(gudt項目Data(10).mlngInitTo, "0")

        txt職業F.Text = Format(gudt項目Data(11).mlngInitFrom, "#0")
        txt職業T.Text = Format(gudt項目Data(11).mlngInitTo, "#0")
        lbl職業F.Text = Nothing
        lbl職業T.Text = Nothing

        txtDM発行F.Text = Format(gudt項目Data(12).mlngInitFrom, "0")
        txtDM発行T.Text = Format(gudt項目Data(12).mlngInitTo, "0")

        ' Date defaults are stored as plain integers, and the mask groups their digits 4/2/2 with
        ' slashes. A default of 0 becomes "0000/00/00".
        txt入会日付F.Text = Format(gudt項目Data(13).mlngInitFrom, "0000/00/00")
        txt入会日付T.Text = Format(gudt項目Data(13).mlngInitTo, "0000/00/00")
        ' The validity-date pair uses item index 29, not the next sequential index. Screen order
        ' does not follow gudt項目Data order.
        txt有効日付F.Text = Format(gudt項目Data(29).mlngInitFrom, "0000/00/00")
        txt有効日付T.Text = Format(gudt項目Data(29).mlngInitTo, "0000/00/00")

        txt集計期間F.Text = Format(gudt項目Data(14).mlngInitFrom, "0000/00/00")
        txt集計期間T.Text = Format(gudt項目Data(14).mlngInitTo, "0000/00/00")
        txt最終来店日F.Text = Format(gudt項目Data(15).mlngInitFrom, "0000/00/00")
        txt最終来店日T.Text = Format(gudt項目Data(15).mlngInitTo, "0000/00/00")
        ' Thousands separators are inserted, so 1234567 is shown as "1,234,567".
        txt期間買上額F.Text = Format(gudt項目Data(16).mlngInitFrom, "####,##0")
        txt期間買上額T.Text = Format(gudt項目Data(16).mlngInitTo, "####,##0")

        '売上日付 
        txt売上日付F.Text = Format(gudt項目Data(23).mlngInitFrom, "0000/00/00")
        txt売上日付T.Text = Format(gudt項目Data(23).mlngInitTo, "0000/00/00")

        txt売上店舗F.Text = Format(gudt項目Data(24).mlngInitFrom, "#0")
        txt売上店舗T.Text = Format(gudt項目Data(24).mlngInitTo, "#0")
        lbl売上店舗F.Text = Nothing
        lbl売上店舗T.Text = Nothing

        txt売上部門F.Text = Format(gudt項目Data(25).mlngInitFrom, "#0")
        txt売上部門T.Text = Format(gudt項目Data(25).mlngInitTo, "#0")
        lbl売上部門F.Text = Nothing
        lbl売上部門T.Text = Nothing

        txt売上商品F.Text = Format(gudt項目Data(26).mlngInitFrom, "#0")
        txt売上商品T.Text = Format(gudt項目Data(26).mlngInitTo, "#0")
        lbl売上商品F.Text = Nothing
        lbl売上商品T.Text = Nothing

        txt売上金額F.Text = Format(gudt項目Data(27).mlngInitFrom, "#,##0")
        txt売上金額T.Text = Format(gudt項目Data(27).mlngInitTo, "#,##0")
        txt売上回数F.Text = Format(gudt項目Data(30).mlngInitFrom, "#,##0")
        ' Sales count uses item 30, placed after item 27. The department free-selection count is
        ' reset right after this, before Sub部門自由選択 can run again.
        txt売上回数T.Text = Format(gudt項目Data(30).mlngInitTo, "#,##0")

        '部門自由 
        gFrm部門選択.mintBumon_Max = 0

        '顧客コード 
        txt顧客F.Text = Format(gudt項目Data(31).mlngInitFrom, "#0")
        txt顧客T.Text = Format(gudt項目Data(31).mlngInitTo, "#0")

        '品番コード
        txt売上品番F.Text = gudt項目Data(32).mstrInitFrom
        ' Item 32 is the only condition whose defaults are strings, so it is copied as is with no
        ' number format.
        txt売上品番T.Text = gudt項目Data(32).mstrInitTo
        lbl売上品番F.Text = ""
        lbl売上品番T.Text = ""

        txt売上単価F.Text = Format(gudt項目Data(35).mlngInitFrom, "#,##0")
        txt売上単価T.Text = Format(gudt項目Data(35).mlngInitTo, "#,##0")

        ' The issuing-store condition does not come from gudt項目Data. It is reset to code "0" with
        ' a fixed label text.
        txt発行店舗.Text = "0"
        lbl発行店舗名.Text = "発行店条件ナシ"

        'テキスト項目のクリア 
        '顧客 
        ItemFreeKbn1.init()
        ' All seven customer free-category items are re-initialised here. Unlike the Hoyu items,
        ' they are not passed to InvisivleComboAndLabel afterwards.
        ItemFreeKbn2.init()
        ItemFreeKbn3.init()
        ItemFreeKbn4.init()
        ItemFreeKbn5.init()
        ItemFreeKbn6.init()
        ItemFreeKbn7.init()

        '送付者 
        ItemHoyu1.init()
        ItemHoyu2.init()
        ItemHoyu3.init()
        ItemHoyu4.init()
        ItemHoyu5.init()
        ItemHoyu6.init()
        ItemHoyu7.init()
        ItemHoyu8.init()
        ItemHoyu9.init()
        ItemHoyu10.init()
        ItemHoyu11.init()
        ItemHoyu12.init()
        ItemHoyu13.init()
        ItemHoyu14.init()
        ItemHoyu15.init()
        ItemHoyu16.init()

        ' ItemKikaku is re-initialised together with the Hoyu items and then hidden along with
        ' them.
        ItemKikaku.init()

        'コンボボックス項目、隣接タグの非表示 
        InvisivleComboAndLabel(ItemKikaku)
        ' The combo boxes and adjacent labels are hidden after init() has run for each of these
        ' items.
        InvisivleComboAndLabel(ItemHoyu1)
        InvisivleComboAndLabel(ItemHoyu2)
        InvisivleComboAndLabel(ItemHoyu3)
        InvisivleComboAndLabel(ItemHoyu4)
        InvisivleComboAndLabel(ItemHoyu5)
        InvisivleComboAndLabel(ItemHoyu6)
        InvisivleComboAndLabel(ItemHoyu7)
        InvisivleComboAndLabel(ItemHoyu8)
        InvisivleComboAndLabel(ItemHoyu9)
        InvisivleComboAndLabel(ItemHoyu10)
        InvisivleComboAndLabel(ItemHoyu11)
        InvisivleComboAndLabel(ItemHoyu12)
        InvisivleComboAndLabel(ItemHoyu13)
        InvisivleComboAndLabel(ItemHoyu14)
        InvisivleComboAndLabel(ItemHoyu15)
        InvisivleComboAndLabel(ItemHoyu16)

        'ファンクションキーの設定 
        gFkey(1) = True
        ' These flags must be set before subFkey_Function is called, because it applies the gFkey
        ' array in one pass. Key 12 is explicitly turned off.
        gFkey(3) = True  '条件一覧 
        gFkey(11) = True
        gFkey(12) = False
        gFkey(13) = True
        gFkey(17) = True
        Call subFkey_Function()

        '初期処理 
        gblnChk_Cancel = False

        '初期フォーカス設定 
        txt顧客F.Focus()

    End Sub

#Region "結婚"
    '================================================
    '[ID    ]
    '[NAME  ]結婚テキストボックス
    '[機能  ]
    '[備考  ]
    '================================================
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt結婚F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt結婚F.DoubleClick

        ' Double-clicking either marriage box runs the shared tag processing.
        Call subタグ処理()

    End Sub

    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt結婚F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt結婚F.LostFocus

        ' gblnERR_On starts each check as False. gconCONTROL records the control that is active
        ' during focus loss, which is the control receiving focus.
        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        ' The empty Then branch skips all checks when the previous box reported an error or this
        ' box's own NnsErrValue is set.
        If gblnChk_Cancel = True Or txt結婚F.NnsErrValue = True Then
        Else
            If txt結婚F.Text = Nothing Then
                ' An empty box is refilled with the item 10 From default and flagged in
                ' gblnERR_On.
                txt結婚F.Text = gudt項目Data(10).mlngInitFrom
                gblnERR_On = True   'エラーon/offスイッチ

            End If
            ' gblnFromTo is set only by txt結婚F_KeyDown. It copies the From value into To so the
            ' range becomes a single value.
            If gblnFromTo = True Then
                txt結婚T.Text = txt結婚F.Text
            End If
        End If

        ' The copy request is cleared on every exit, so it only applies to the focus loss that
        ' follows the Enter key.
        gblnFromTo = False
        ' The next LostFocus handler reads this value and skips its checks when this box is in
        ' error.
        gblnChk_Cancel = txt結婚F.NnsErrValue
        '終了処理 

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt結婚T_DoubleClick(sender As Object, e As EventArgs) Handles txt結婚T.DoubleClick

        Call subタグ処理()

    End Sub
    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt結婚T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt結婚T.LostFocus


        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        If gblnChk_Cancel = True Or txt結婚T.NnsErrValue = True Then
        Else
            If txt結婚T.Text = Nothing Then
                ' An empty To box is refilled with the item 10 To default, and focus is pulled
                ' back so the user sees the refill.
                txt結婚T.Text = gudt項目Data(10).mlngInitTo
                txt結婚T.Focus()
                gblnERR_On = True   'エラーon/offスイッチ

            End If

            ' Both texts are compared as integers. For example, From "2" and To "1" fetch message
            ' 16,16 and show it in panel 5, then return focus to To. Any valid range clears panel
            ' 5.
            If CInt(txt結婚F.Text) > CInt(txt結婚T.Text) Then
                With gobjCommDB
                    ' If the message lookup returns False, mcntFPstrMsg keeps its previous text,
                    ' and cntsubFP_Disp still shows it.
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt結婚T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        ' The To box's error state is passed on to the next handler, the same way as on the From
        ' side.
        gblnChk_Cancel = txt結婚T.NnsErrValue
        '終了処理 

    End Sub
    '================================================
    '[ID    ]008
    '[NAME  ]キーダウン処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt結婚F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt結婚F.KeyDown

        '複写フラグ 
        If gudt項目Data(10).mintCopyFlag = 1 Then
            ' Only Enter with copy flag 1 and a non-empty box is considered. Val returns 0 for "0"
            ' and for non-numeric text, and in both cases no copy is requested.
            If e.KeyCode = Keys.Enter Then
                If txt結婚F.Text = Nothing Then Exit Sub

                If Val(txt結婚F.Text) = 0 Then
                Else
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub lbl結婚_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl結婚.MouseClick

        '連動フラグ 
        If gudt項目Data(10).mintToTxtFlag = 1 Then
        Else
            ' The label runs tag processing only when the linkage flag of item 10 is not 1.
            Call subタグ処理()
        End If
    End Sub

#End Region

#Region "職業"
    '================================================
    '[ID    ]
    '[NAME  ]職業テキストボックス
    '[機能  ]職業名を表示
    '[備考  ]
    '================================================


    Public Function fncSykgy_Nm_Get(ByVal intCd As Integer) As String
        ' Rows.Find takes a key array. Here it holds one element, so gdtbSykgy must have a
        ' single-column primary key on the occupation code.
        Dim KEY(0) As Object
        Dim objDR As DataRow
        Dim value As String = Nothing
        ' When item 11's mintFlag is not 1, no lookup is made and Nothing is returned. Nothing is
        ' also returned when no row matches intCd.
        If gudt項目Data(11).mintFlag = 1 Then
            KEY(0) = intCd
            objDR = gdtbSykgy.Rows.Find(KEY)
            If objDR IsNot Nothing Then
                ' The name is read from the NM column of the matched row.
                value = objDR("NM").ToString()
            End If
        End If
        Return value
    End Function

    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt職業F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt職業F.DoubleClick

        Call subタグ処理()

    End Sub

    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt職業F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt職業F.LostFocus

        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        If gblnChk_Cancel = True Or txt職業F.NnsErrValue = True Then
        Else
            If txt職業F.Text = Nothing Then
                ' Same refill rule as the marriage From box, using the item 11 From default.
                txt職業F.Text = gudt項目Data(11).mlngInitFrom
                gblnERR_On = True   'エラーon/offスイッチ

            End If
            If gblnFromTo = True Then
                ' The copy to To happens only if txt職業F_KeyDown set gblnFromTo on Enter.
                txt職業T.Text = txt職業F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt職業F.NnsErrValue
        '終了処理 

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt職業T_DoubleClick(sender As Object, e As EventArgs) Handles txt職業T.DoubleClick

        Call subタグ処理()

    End Sub
    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt職業T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt職業T.LostFocus


        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        If gblnChk_Cancel = True Or txt職業T.NnsErrValue = True Then
        Else
            If txt職業T.Text = Nothing Then
                ' An empty occupation To box takes the item 11 To default and keeps focus.
                txt職業T.Text = gudt項目Data(11).mlngInitTo
                txt職業T.Focus()
                gblnERR_On = True   'エラーon/offスイッチ

            End If

            ' Reversed occupation ranges show the same message 16,16 as the marriage check, for
            ' example From "12" and To "5".
            If CInt(txt職業F.Text) > CInt(txt職業T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt職業T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt職業T.NnsErrValue

        '終了処理 

    End Sub
    '================================================
    '[ID    ]008
    '[NAME  ]キーダウン処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt職業F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt職業F.KeyDown

        '複写フラグ 
        If gudt項目Data(11).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                ' Same copy-request rule as for marriage, driven by item 11's copy flag.
                If txt職業F.Text = Nothing Then Exit Sub

                If Val(txt職業F.Text) = 0 Then
                Else
                    '連動する項目に値をセット 
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub lbl職業_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl職業.MouseClick

        '連動フラグ 
        If gudt項目Data(11).mintToTxtFlag = 1 Then
        Else
            ' Tag processing runs only when item 11's linkage flag is not 1.
            Call subタグ処理()
        End If
    End Sub
    Private Sub cbo職業F_DropDown(sender As Object, e As EventArgs) Handles cbo職業F.DropDown

        ' The combo is positioned relative to the item's configured position. While open it is 146
        ' px wide at offset 152, so its right edge is at offset 298.
        cbo職業F.SetBounds(gudt項目Data(11).mintPosX + 152, gudt項目Data(11).mintPosY, 146, 20)
        cbo職業F.MaxDropDownItems = 10 'ドロップダウンのアイテム数の指定 
    End Sub
    Private Sub cbo職業F_DropDownClosed(sender As Object, e As EventArgs) Handles cbo職業F.DropDownClosed
        ' When closed, it shrinks to a 20 px button at offset 277, with its right edge at 297.
        ' Only the arrow shows beside the text box.
        cbo職業F.SetBounds(gudt項目Data(11).mintPosX + 277, gudt項目Data(11).mintPosY, 20, 20)
        cbo職業F.Refresh()
        ' Closing the From list sends focus to the To text box, which fires the LostFocus handler
        ' of the control that had focus.
        txt職業T.Focus()
    End Sub

    Private Sub cbo職業T_DropDown(sender As Object, e As EventArgs) Handles cbo職業T.DropDown
        ' The To combo uses the same geometry shifted right: 320+146=466 when open and 445+20=465
        ' when closed.
        cbo職業T.SetBounds(gudt項目Data(11).mintPosX + 320, gudt項目Data(11).mintPosY, 146, 20)
        cbo職業T.MaxDropDownItems = 10 'ドロップダウンのアイテム数の指定 

    End Sub
    Private Sub cbo職業T_DropDownClosed(sender As Object, e As EventArgs) Handles cbo職業T.DropDownClosed
        cbo職業T.SetBounds(gudt項目Data(11).mintPosX + 445, gudt項目Data(11).mintPosY, 20, 20)
        cbo職業T.Refresh()
        txt職業T.Focus()
        ' After focus is placed on txt職業T, SelectNextControl moves forward in tab order to the
        ' next tab stop, including nested controls and wrapping around.
        SelectNextControl(ActiveControl, True, True, True, True)
    End Sub
    Private Sub cbo職業F_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo職業F.SelectionChangeCommitted
        ' SelectedIndex is used directly as a row index into gdtbSykgy, so the combo items must be
        ' in the same order as the table rows.
        Dim objROWF As DataRow = gdtbSykgy.Rows(cbo職業F.SelectedIndex)
        ' The CD column is converted to an integer and formatted without padding, so code 7
        ' becomes "7".
        txt職業F.Text = Format(CInt(objROWF("CD")), "####0")
        ' With item 11's copy flag set, choosing a From entry also fills the To box, so the range
        ' becomes a single value.
        If gudt項目Data(11).mintCopyFlag = 1 Then
            txt職業T.Text = txt職業F.Text
        End If
    End Sub
    Private Sub cbo職業T_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo職業T.SelectionChangeCommitted
        Dim objROWT As DataRow = gdtbSykgy.Rows(cbo職業T.SelectedIndex)
        ' Choosing a To entry writes only the To box and never copies back to From.
        txt職業T.Text = Format(CInt(objROWT("CD")), "####0")
    End Sub

#End Region


#Region "誕生月"
    '================================================
    '[ID    ]誕生月
    '[NAME  ]誕生月テキストボックス
    '[機能  ]
    '[備考  ]
    '================================================
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt誕生月F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt誕生月F.DoubleClick

        ' Double-clicking either birth-month box runs the shared tag processing.
        Call subタグ処理()

    End Sub
    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt誕生月F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt誕生月F.LostFocus

        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        If gblnChk_Cancel = True Or txt誕生月F.NnsErrValue = True Then
        Else
            If txt誕生月F.Text = Nothing Then
                ' An empty birth-month From box is refilled from item 8's From default.
                txt誕生月F.Text = gudt項目Data(8).mlngInitFrom
                gblnERR_On = True   'エラーon/offスイッチ

            End If
            If gblnFromTo = True Then
                txt誕生月T.Text = txt誕生月F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt誕生月F.NnsErrValue
        '終了処理 

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt誕生月T_DoubleClick(sender As Object, e As EventArgs) Handles txt誕生月T.DoubleClick

        Call subタグ処理()

    End Sub
    '================================================
    '[ID    ]005
    '[NAME  ]入力検査
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt誕生月T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt誕生月T.LostFocus


        gblnERR_On = False  'エラーon/offスイッチ 
        gconCONTROL = Me.ActiveControl     'オブジェクト名取得 
        If gblnChk_Cancel = True Or txt誕生月T.NnsErrValue = True Then
        Else
            If txt誕生月T.Text = Nothing Then
                ' An empty birth-month To box takes item 8's To default and keeps focus.
                txt誕生月T.Text = gudt項目Data(8).mlngInitTo
                txt誕生月T.Focus()
                gblnERR_On = True   'エラーon/offスイッチ

            End If

            ' A From month greater than the To month, for example "10" and "3", shows message
            ' 16,16 and returns focus to To.
            If CInt(txt誕生月F.Text) > CInt(txt誕生月T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt誕生月T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt誕生月T.NnsErrValue


        '終了処理 

    End Sub
    '================================================
    '[ID    ]008
    '[NAME  ]キーダウン処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub txt誕生月F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt誕生月F.KeyDown

        '複写フラグ 
        If gudt項目Data(8).mintCopyFlag = 1 Then
            ' Birth-month copy requests use item 8's copy flag. A value whose Val is 0 does not
            ' set gblnFromTo.
            If e.KeyCode = Keys.Enter Then
                If txt誕生月F.Text = Nothing Then Exit Sub

                If Val(txt誕生月F.Text) = 0 Then
                Else
                    '連動する項目に値をセット 
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub
    '================================================
    '[ID    ]001
    '[NAME  ]入力時タグ処理
    '[機能  ]
    '[備考  ]
    '================================================
    Private Sub lbl誕生月_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl誕生月.MouseClick

        '連動フラグ 
        If gudt項目Data(8).mintToTxtFlag = 1 Then
        Else
            ' Tag processing runs only when item 8's linkage flag is not 1.
            Call subタグ処理()
        End If
    End Sub
#End Region

    '================================================
    '[ID    ]
    '[NAME  ]
    '[機能  ]
    '[備考  ]売上部門コマンドボタン
    '================================================
    Private Sub btn売上部門_Click(sender As Object, e As EventArgs) Handles btn売上部門.Click
        ' The department free-selection form opens from here. Its selection count was reset to 0
        ' by sub画面初期化.
        Call Sub部門自由選択()
    End Sub

End Class
