' Handles entry for the From/To range fields of FrmH1003FT (地区, 性別, 抽出リスト, 担当者, 最終来店日, 期間買上額),
' keyed to entries of gudt項目Data. Leaving a From box fills an empty value with a configured
' default, and copies it to To when an earlier Enter in that box set gblnFromTo. Leaving a To box
' does the same fill and then rejects a From larger than To, showing a message through CntFP and
' returning focus. Shared flags gblnERR_On, gblnChk_Cancel and gblnFromTo carry state from one
' handler to the next, so the KeyDown, LostFocus and combo handlers work as one sequence.
' subTANTO_Get and subTANTO_OK check a staff code through gobjTanto, asking for a password when
' one is stored.
Option Explicit On

Imports System.Windows.Forms

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

#Region "地区"
    ''' <summary>
    ''' Copies the chosen 地区 row into the To text box and its name label. The combo's SelectedIndex
    ''' is used directly as a gdtbChiku row number, so the combo must list the table's rows in the
    ''' same order.
    ''' </summary>
    Private Sub cbo地区T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.SelectionChangeCommitted
        Dim objdr As DataRow

        objdr = gdtbChiku.Rows(cbo地区T.SelectedIndex)
        ' The "####0" pattern gives no leading zeros but at least one digit: a CD of 7 shows as
        ' "7", 12345 as "12345" and 0 as "0".
        txt地区T.Text = Format(CInt(objdr("CD")), "####0")
        lbl地区T.Text = fncChiku_Nm_Get(CInt(objdr("CD")))

    End Sub
#End Region

#Region "性別"
    Private Sub txt性別F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別F.DoubleClick
        '↓クリック時と同じ処理を実現
        subタグ処理()
    End Sub

    ''' <summary>
    ''' gblnERR_On starts False on each call, and gconCONTROL records the control that holds focus
    ''' at this moment.
    ''' </summary>
    Private Sub txt性別F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' The checks are skipped when the previous field's handler left gblnChk_Cancel True, or
        ' when this box reports WelvolorErrValue.
        If Not (gblnChk_Cancel = True Or txt性別F.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt性別F.Text = vbNullString Then
                ' An empty box gets the From default configured in entry 9 of gudt項目Data, and
                ' gblnERR_On is raised.
                txt性別F.Text = gudt項目Data(9).mlngInitFrom
                gblnERR_On = True
            End If

            '連動入力
            If gblnFromTo = True Then
                ' gblnFromTo is set only by the Enter handling in txt性別F_KeyDown; when it is set,
                ' the From value is mirrored into To.
                txt性別T.Text = txt性別F.Text
            End If
        End If
        ' Both flags are reset on every exit, so a copy request lasts for a single LostFocus. The
        ' box's own error value then decides whether the next field's LostFocus skips its checks.
        gblnFromTo = False
        gblnChk_Cancel = txt性別F.WelvolorErrValue

    End Sub

    Private Sub txt性別T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別T.DoubleClick
        subタグ処理()

    End Sub

    ''' <summary>
    ''' Leaving the 性別 To box fills a default and then requires From &lt;= To.
    ''' </summary>
    Private Sub txt性別T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt性別T.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt性別T.Text = vbNullString Then
                ' An empty To gets the configured To default, and focus is put back on the To box.
                txt性別T.Text = gudt項目Data(9).mlngInitTo
                txt性別T.Focus()

                gblnERR_On = True
            End If

            '開始 > 終了チェック
            If CInt(txt性別F.Text) > CInt(txt性別T.Text) Then
                With gobjCommDB
                    ' The message text is replaced only when FncGET_MSG(16, 16) returns True;
                    ' otherwise cntsubFP_Disp(5) shows whatever mcntFPstrMsg already held.
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)

                    ' Focus returns to To so that the upper bound is corrected, and gblnERR_On
                    ' stays raised.
                    txt性別T.Focus()

                    gblnERR_On = True
                End With
            Else
                ' A valid range clears the message line and lowers gblnERR_On, even when a default
                ' was substituted just above.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        ' Unlike the From handler, this one leaves gblnFromTo untouched.
        gblnChk_Cancel = txt性別T.WelvolorErrValue
    End Sub


    '性別FからKeyDownイベント
    Private Sub txt性別F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt性別F.KeyDown
        ' Arms the From-to-To copy only when entry 9's mintCopyFlag is 1, the key is Enter, and
        ' the From text is non-empty with a nonzero Val. Val("0") and Val("x") both give 0, so
        ' neither arms it, while "3a" gives 3 and does.
        If gudt項目Data(9).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                '開始が空でない時
                If txt性別F.Text <> vbNullString Then
                    '中が０でない時
                    If Val(txt性別F.Text) <> 0 Then
                        'コピー処理実行
                        gblnFromTo = True

                    End If
                End If

            End If
        End If

    End Sub

    Private Sub lbl性別_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl性別.MouseClick
        ' A label click runs subタグ処理, except when entry 9's mintToTxtFlag is 1.
        If gudt項目Data(9).mintToTxtFlag <> 1 Then
            subタグ処理()
        End If
    End Sub
#End Region

#Region "抽出名取得"
    '******************************************************************************
    'Outline:呼び出し側からのコード値で、名称を返す
    'Input:コード Output:名称
    '******************************************************************************
    Public Function fncList_Nm_Get(ByVal intCd As Integer) As String
        Dim objdr6 As DataRow
        Dim strCD(0) As Object


        ' Returns Nothing, not an empty string, when entry 7's mintFlag is not 1 or when the code
        ' is absent from gdtbLstNm.
        fncList_Nm_Get = Nothing

        If gudt項目Data(7).mintFlag <> 1 Then Exit Function

        strCD(0) = intCd
        ' Rows.Find with a one-element key array looks up by primary key, so gdtbLstNm needs a
        ' single-column primary key on the code.
        objdr6 = gdtbLstNm.Rows.Find(strCD)

        If objdr6 Is Nothing Then Exit Function

        fncList_Nm_Get = objdr6.Item("NM").ToString

    End Function
#End Region

#Region "抽出リスト"

    Private Sub txt抽出リストF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストF.DoubleClick
        '↓クリック時と同じ処理を実現
        subタグ処理()

    End Sub

    ''' <summary>
    ''' Follows the same default-fill and copy flow as the 性別 From box, driven by entry 7 of
    ''' gudt項目Data.
    ''' </summary>
    Private Sub txt抽出リストF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストF.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt抽出リストF.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt抽出リストF.Text = vbNullString Then
                txt抽出リストF.Text = gudt項目Data(7).mlngInitFrom
                gblnERR_On = True
            End If

            '連動入力(抽出リスト)
            If gblnFromTo = True Then
                txt抽出リストT.Text = txt抽出リストF.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt抽出リストF.WelvolorErrValue


    End Sub

    Private Sub txt抽出リストT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストT.DoubleClick
        subタグ処理()

    End Sub

    ''' <summary>
    ''' On the To side of 抽出リスト, fills the entry 7 To default when the box is empty and rejects a
    ''' From larger than To, using CInt on both texts.
    ''' </summary>
    Private Sub txt抽出リストT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストT.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt抽出リストT.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt抽出リストT.Text = vbNullString Then
                txt抽出リストT.Text = gudt項目Data(7).mlngInitTo
                txt抽出リストT.Focus()

                gblnERR_On = True
            End If

            '開始 > 終了チェック
            If CInt(txt抽出リストF.Text) > CInt(txt抽出リストT.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)

                    txt抽出リストT.Focus()

                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt抽出リストT.WelvolorErrValue

    End Sub


    '抽出リストFからKeyDownイベント
    Private Sub txt抽出リストF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt抽出リストF.KeyDown
        ' Enter with a nonzero From arms the copy for the next LostFocus, but only when entry 7's
        ' mintCopyFlag is 1.
        If gudt項目Data(7).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                '開始が空でない時
                If txt抽出リストF.Text <> vbNullString Then
                    '中が０でない時
                    If Val(txt抽出リストF.Text) <> 0 Then
                        'コピー処理実行
                        gblnFromTo = True

                    End If
                End If

            End If
        End If

    End Sub

    Private Sub lbl抽出リスト_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl抽出リスト.MouseClick
        ' A label click calls subタグ処理 unless entry 7's mintToTxtFlag is 1.
        If gudt項目Data(7).mintToTxtFlag <> 1 Then
            subタグ処理()

        End If
    End Sub

    Private Sub cbo抽出リストF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.DropDown
        ' While the list is open, the combo is widened to 146 starting at PosX+152, with at most
        ' 10 visible items. With a PosX of 100 it spans x 252 to 398.
        Me.cbo抽出リストF.SetBounds(gudt項目Data(7).mintPosX + 152, gudt項目Data(7).mintPosY, 146, 20)
        Me.cbo抽出リストF.MaxDropDownItems = 10
    End Sub
    Private Sub cbo抽出リストF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.DropDownClosed
        ' On close the combo shrinks to a 20 by 20 button at PosX+277. With a PosX of 100 that
        ' covers x 377 to 397, ending beside the open list's right edge of 398, so the list opens
        ' leftward from the button.
        Me.cbo抽出リストF.SetBounds(gudt項目Data(7).mintPosX + 277, gudt項目Data(7).mintPosY, 20, 20)
        Me.cbo抽出リストF.Refresh()
        ' After a From pick, focus moves on to the To text box.
        Me.txt抽出リストT.Focus()
    End Sub
    Private Sub cbo抽出リストT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.DropDown
        ' The To combo uses the same sizes, shifted: open at PosX+320 with width 146, closed at
        ' PosX+445 with width 20. Its right edge again stays nearly fixed (466 against 465).
        Me.cbo抽出リストT.SetBounds(gudt項目Data(7).mintPosX + 320, gudt項目Data(7).mintPosY, 146, 20)
        Me.cbo抽出リストT.MaxDropDownItems = 10
    End Sub
    Private Sub cbo抽出リストT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.DropDownClosed
        Me.cbo抽出リストT.SetBounds(gudt項目Data(7).mintPosX + 445, gudt項目Data(7).mintPosY, 20, 20)
        Me.cbo抽出リストT.Refresh()
        Me.txt抽出リストT.Focus()
        ' Focus goes to the To text box first, so SelectNextControl advances to the tab-stop
        ' control after it, including nested controls and wrapping at the end.
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub
    Private Sub cbo抽出リストF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.SelectionChangeCommitted
        Dim objdr As DataRow


        ' As with 地区, SelectedIndex is used as the gdtbLstNm row number. The From text gets the
        ' formatted CD, but unlike 担当者 no name label is set.
        objdr = gdtbLstNm.Rows(cbo抽出リストF.SelectedIndex)
        txt抽出リストF.Text = Format(CInt(objdr("CD")), "####0")

        '連動入力
        If gudt項目Data(7).mintCopyFlag = 1 Then
            ' The combo copies to To whenever mintCopyFlag is 1, without the Enter and nonzero
            ' conditions that the text box path needs.
            txt抽出リストT.Text = txt抽出リストF.Text
        End If

    End Sub

    Private Sub cbo抽出リストT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.SelectionChangeCommitted
        Dim objdr As DataRow

        objdr = gdtbLstNm.Rows(cbo抽出リストT.SelectedIndex)
        txt抽出リストT.Text = Format(CInt(objdr("CD")), "####0")

    End Sub
#End Region

#Region "担当者情報取得"
    ''' <summary>
    ''' Checks the staff code held in CntHP.mcntHP_NAME(8) through gobjTanto. When blnCheck is
    ''' False, a found code is accepted without any password step.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        Dim lngTANTO As Long
        Dim blnChk As Boolean

        ' gblnERR_On is raised first and only subTANTO_OK lowers it, so every failure or skip path
        ' leaves it True.
        gblnERR_On = True


        ' A pending cancel skips the check but still reaches TANTO_END, which redisplays the
        ' header and clears the flag.
        If gblnChk_Cancel = True Then GoTo TANTO_END

        lngTANTO = CLng(CntHP.mcntHP_NAME(8))

        ' The company from gintIni会社 and the code are set on gobjTanto before fncTANTO_Check is
        ' called. A True result is taken to mean the code exists.
        gobjTanto.mintKAISYA = gintIni会社
        gobjTanto.mlngCD = lngTANTO
        blnChk = gobjTanto.fncTANTO_Check()


        'コード存在する場合
        If blnChk = True Then
            '負荷軽減するため
            If blnCheck = False Then
                Call subTANTO_OK(lngTANTO)
                GoTo TANTO_END
            End If

            'パスワードがない場合
            If gobjTanto.mintPassWord = 0 Then
                Call subTANTO_OK(lngTANTO)
            Else
                'パスワード入力画面を表す
                gobjPassWord.ShowDialog()

                '確認しパスワードが正しかった場合
                If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                    ' This branch is reached only when the number entered in the modal password
                    ' dialog equals the stored one.
                    Call subTANTO_OK(lngTANTO)
                Else
                    With gobjCommDB
                        ' A wrong password shows message 32, 0 in a message box, keeps the error
                        ' flag raised and calls subHome_Key_Down(0).
                        .FncGET_MSG(32, 0)
                        MsgBox(gobjCommDB.mstrMsg_1)
                    End With

                    gblnERR_On = True
                    subHome_Key_Down(0)

                End If

            End If
        Else
            ' An unknown code writes the 担当者未登録 text into header name slot 9 and takes the same
            ' error path.
            CntHP.mcntHP_NAME(9) = "担当者未登録"

            gblnERR_On = True
            subHome_Key_Down(0)

        End If


TANTO_END:
        ' Every path, including the early cancel exit, redisplays the header and clears
        ' gblnChk_Cancel.
        CntHP.mcntHP_Disp()

        gblnChk_Cancel = False

    End Sub

    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' "#0" prints at least one digit, so 42 becomes "42" and 0 becomes "0". The name is read
        ' from gobjTanto after its check.
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "#0")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name

        '初期設定データ
        glngIni担当者 = lngTANTO
        ' The accepted code and its gobjTanto level are stored in the global initial settings.
        gintIni担当Level = gobjTanto.mintLevel

        gblnERR_On = False

        'コードタグに飛ばす
        If txt地区F.Enabled = True Then
            txt地区F.Focus()
        Else
            ' If txt地区F is disabled, focus goes to the next tab-stop control after it instead.
            SelectNextControl(txt地区F, True, True, True, True)
        End If
    End Sub
#End Region

#Region "担当者モジュール取得"
    ''' <summary>
    ''' Returns the 担当者 name for a code by looking up gdtbTanto's primary key. It returns Nothing
    ''' when entry 3's mintFlag is not 1 or when no row matches.
    ''' </summary>
    Function fncTanto_Nm_Get(ByVal lngCd As Long) As String
        Dim objdr1 As DataRow
        Dim strCD(0) As Object

        fncTanto_Nm_Get = Nothing

        If gudt項目Data(3).mintFlag <> 1 Then Exit Function

        strCD(0) = lngCd
        objdr1 = gdtbTanto.Rows.Find(strCD)

        If objdr1 IsNot Nothing Then
            fncTanto_Nm_Get = objdr1.Item("NM").ToString
        End If

    End Function
#End Region

#Region "担当者"
    Private Sub txt担当者F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者F.DoubleClick
        '↓クリック時と同じ処理を実現
        subタグ処理()


    End Sub

    ''' <summary>
    ''' Leaving the 担当者 From box also refreshes the name label from the code. A default filled just
    ''' above is looked up the same way, because the text is read with CLng after the fill.
    ''' </summary>
    Private Sub txt担当者F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者F.LostFocus
        Dim lngCd As Long

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt担当者F.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt担当者F.Text = vbNullString Then
                txt担当者F.Text = gudt項目Data(3).mlngInitFrom
                gblnERR_On = True
            End If

            '担当者コード→担当者名取得

            lngCd = CLng(txt担当者F.Text)
            ' A code with no matching row sets the label to Nothing, which displays as empty.
            lbl担当者F.Text = fncTanto_Nm_Get(lngCd)


            '連動入力
            If gblnFromTo = True Then
                '表示コードを設定する
                txt担当者T.Text = txt担当者F.Text
                '表示名称を設定する
                lbl担当者T.Text = lbl担当者F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt担当者F.WelvolorErrValue


    End Sub

    Private Sub txt担当者T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者T.DoubleClick
        subタグ処理()


    End Sub

    ''' <summary>
    ''' On the To side of 担当者, the comparison uses CLng. lbl担当者T is refreshed only when the range is
    ''' valid, so after a rejected range the label keeps its previous name.
    ''' </summary>
    Private Sub txt担当者T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者T.LostFocus
        Dim lngCd As Long

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt担当者T.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt担当者T.Text = vbNullString Then
                txt担当者T.Text = gudt項目Data(3).mlngInitTo
                txt担当者T.Focus()

                gblnERR_On = True
            End If

            '開始 > 終了チェック
            If CLng(txt担当者F.Text) > CLng(txt担当者T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)

                    txt担当者T.Focus()

                    gblnERR_On = True
                End With
            Else
                lngCd = CLng(txt担当者T.Text)
                lbl担当者T.Text = fncTanto_Nm_Get(lngCd)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt担当者T.WelvolorErrValue


    End Sub


    '担当者FからKeyDownイベント
    Private Sub txt担当者F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt担当者F.KeyDown
        ' Enter arms the copy of both code and name for entry 3 when mintCopyFlag is 1 and From is
        ' nonzero.
        If gudt項目Data(3).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                '開始が空でない時
                If txt担当者F.Text <> vbNullString Then
                    '中が０でない時
                    If Val(txt担当者F.Text) <> 0 Then
                        'コピー処理実行
                        gblnFromTo = True

                    End If
                End If

            End If
        End If

    End Sub

    Private Sub lbl担当者_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl担当者.MouseClick
        If gudt項目Data(3).mintToTxtFlag <> 1 Then
            subタグ処理()
        End If

    End Sub
    Private Sub cbo担当者F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.DropDown
        ' Uses the same widen-on-open, shrink-on-close layout as the 抽出リスト combos, placed from
        ' entry 3's position.
        Me.cbo担当者F.SetBounds(gudt項目Data(3).mintPosX + 152, gudt項目Data(3).mintPosY, 146, 20)
        Me.cbo担当者F.MaxDropDownItems = 10
    End Sub
    Private Sub cbo担当者F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.DropDownClosed
        Me.cbo担当者F.SetBounds(gudt項目Data(3).mintPosX + 277, gudt項目Data(3).mintPosY, 20, 20)
        Me.cbo担当者F.Refresh()
        Me.txt担当者T.Focus()
    End Sub
    Private Sub cbo担当者T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.DropDown
        Me.cbo担当者T.SetBounds(gudt項目Data(3).mintPosX + 320, gudt項目Data(3).mintPosY, 146, 20)
        Me.cbo担当者T.MaxDropDownItems = 10
    End Sub
    Private Sub cbo担当者T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.DropDownClosed
        Me.cbo担当者T.SetBounds(gudt項目Data(3).mintPosX + 445, gudt項目Data(3).mintPosY, 20, 20)
        Me.cbo担当者T.Refresh()
        Me.txt担当者T.Focus()
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub
    Private Sub cbo担当者F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.SelectionChangeCommitted
        Dim objdr2 As DataRow


        ' Picks the gdtbTanto row by SelectedIndex and fills both code and name. When mintCopyFlag
        ' is 1, both are also copied to the To side.
        objdr2 = gdtbTanto.Rows(cbo担当者F.SelectedIndex)
        txt担当者F.Text = Format(CLng(objdr2("CD")), "####0")
        lbl担当者F.Text = fncTanto_Nm_Get(CLng(objdr2("CD")))


        '連動入力
        If gudt項目Data(3).mintCopyFlag = 1 Then
            txt担当者T.Text = txt担当者F.Text
            lbl担当者T.Text = lbl担当者F.Text
        End If

    End Sub

    Private Sub cbo担当者T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.SelectionChangeCommitted
        Dim objdr2 As DataRow

        objdr2 = gdtbTanto.Rows(cbo担当者T.SelectedIndex)
        ' A To pick sets only the To side; no From <= To check runs here.
        txt担当者T.Text = Format(CLng(objdr2("CD")), "####0")
        lbl担当者T.Text = fncTanto_Nm_Get(CLng(objdr2("CD")))
    End Sub
#End Region

#Region "最終来店"
    Private Sub txt最終来店日F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日F.DoubleClick
        '↓クリック時と同じ処理を実現
        subタグ処理()
    End Sub

    ''' <summary>
    ''' Follows the same default-fill and copy flow for 最終来店日, driven by entry 15.
    ''' </summary>
    Private Sub txt最終来店日F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt最終来店日F.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt最終来店日F.Text = vbNullString Then
                txt最終来店日F.Text = gudt項目Data(15).mlngInitFrom
                gblnERR_On = True
            End If

            '連動入力
            If gblnFromTo = True Then
                txt最終来店日T.Text = txt最終来店日F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt最終来店日F.WelvolorErrValue
    End Sub

    Private Sub txt最終来店日T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日T.DoubleClick
        subタグ処理()

    End Sub

    Private Sub txt最終来店日T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt最終来店日T.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt最終来店日T.Text = vbNullString Then
                txt最終来店日T.Text = gudt項目Data(15).mlngInitTo
                txt最終来店日T.Focus()

                gblnERR_On = True
            End If

            '開始 > 終了チェック
            If CInt(Replace(txt最終来店日F.Text, "/", "")) > CInt(Replace(txt最終来店日T.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)

                    txt最終来店日T.Focus()

                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt最終来店日T.WelvolorErrValue

    End Sub


    '最終来店ＦからKeyDownイベント
    Private Sub txt最終来店日F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt最終来店日F.KeyDown
        ' Enter arms the copy for entry 15. Val stops at the first slash, so a From of "0/5"
        ' counts as 0 and does not arm it.
        If gudt項目Data(15).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                '開始が空でない時
                If txt最終来店日F.Text <> vbNullString Then
                    '中が０でない時
                    If Val(txt最終来店日F.Text) <> 0 Then
                        'コピー処理実行
                        gblnFromTo = True

                    End If
                End If

            End If
        End If

    End Sub

    Private Sub lbl最終来店日_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl最終来店日.MouseClick
        If gudt項目Data(15).mintToTxtFlag <> 1 Then '最終来店日
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' The 最終来店日 combos have no list handling here. A click on either one runs subタグ処理, just as a
    ''' double-click on the text boxes does.
    ''' </summary>
    Private Sub cbo最終来店日F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo最終来店日F.Click
        '↓クリック時と同じ処理を実現
        subタグ処理()

    End Sub

    Private Sub cbo最終来店日T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo最終来店日T.Click
        subタグ処理()
    End Sub
#End Region

#Region "期間買上額"
    Private Sub txt期間買上額F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt期間買上額F.DoubleClick
        '↓クリック時と同じ処理を実現
        subタグ処理()

    End Sub

    ''' <summary>
    ''' Follows the same default-fill and copy flow for 期間買上額, driven by entry 16.
    ''' </summary>
    Private Sub txt期間買上額F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt期間買上額F.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt期間買上額F.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt期間買上額F.Text = vbNullString Then
                txt期間買上額F.Text = gudt項目Data(16).mlngInitFrom
                gblnERR_On = True
            End If

            '連動入力
            If gblnFromTo = True Then
                txt期間買上額T.Text = txt期間買上額F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt期間買上額F.WelvolorErrValue


    End Sub

    Private Sub txt期間買上額T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt期間買上額T.DoubleClick
        subタグ処理()

    End Sub

    ''' <summary>
    ''' This To check uses CLng rather than CInt, so amounts beyond the Integer range still compare.
    ''' </summary>
    Private Sub txt期間買上額T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt期間買上額T.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If Not (gblnChk_Cancel = True Or txt期間買上額T.WelvolorErrValue = True) Then

            ' （入力フラグの設定をする）
            If txt期間買上額T.Text = vbNullString Then
                txt期間買上額T.Text = gudt項目Data(16).mlngInitTo
                txt期間買上額T.Focus()

                gblnERR_On = True
            End If

            '開始 > 終了チェック
            If CLng(txt期間買上額F.Text) > CLng(txt期間買上額T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)

                    txt期間買上額T.Focus()

                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt期間買上額T.WelvolorErrValue


    End Sub


    '期間買上額FからKeyDownイベント
    Private Sub txt期間買上額F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt期間買上額F.KeyDown
        ' Enter arms the copy for entry 16 under the same conditions as the other From boxes.
        If gudt項目Data(16).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                '開始が空でない時
                If txt期間買上額F.Text <> vbNullString Then
                    '中が０でない時
                    If Val(txt期間買上額F.Text) <> 0 Then
                        'コピー処理実行
                        gblnFromTo = True

                    End If
                End If

            End If
        End If

    End Sub

    Private Sub lbl期間買上額_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl期間買上額.MouseClick
        ' A label click runs subタグ処理 unless entry 16's mintToTxtFlag is 1.
        If gudt項目Data(16).mintToTxtFlag <> 1 Then
            subタグ処理()
        End If
    End Sub

#End Region

End Class
