' Handles the department, postal-code and aggregation-period items of the customer-extraction
' screen, and declares the structures used to hold its extraction settings. The department button
' opens gFrm部門選択 modally and shows the names of the ticked departments. The postal-code and period
' fields each have a start (F) and end (T) text box. On LostFocus, an empty box gets its default
' from gudt項目Data and the postal text is rewritten as "000-0000". The end box's LostFocus then
' compares start and end and shows a message through CntFP. Pressing Enter on a start box sets
' gblnFromTo, and the next LostFocus uses it to copy the start value into the end box.
' gblnChk_Cancel carries each field's NnsErrValue into the following handler.
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when item 25's flag is 10 or 11. It opens the department dialog with the item's
    ''' configured department range. When the dialog reports a result, it walks the dialog's
    ''' department table and collects the code and trimmed name of each ticked row.
    ''' </summary>
    Public Sub Sub部門自由選択()
        Dim mintCnt As Integer                  '//ｶｳﾝﾀ
        Dim mstrCD As String                    '//部門ｺｰﾄﾞ
        Dim mstr名称 As String                  '//部門名称

        '//自由入力許可の場合？
        If gudt項目Data(25).mintFlag = 10 Or gudt項目Data(25).mintFlag = 11 Then

            '//初期化
            With gFrm部門選択
                .gobjcommDB = gobjCommDB                    '//DBｸﾗｽの共有
                .mint部門選択 = gudt項目Data(25).mintFlag   '//自由=10,ﾏｽﾀ選択=11
                ' Removes "*" and ":" so the dialog gets the bare caption; for example "*売上部門:"
                ' becomes "売上部門".
                .mstr名称 = Replace(Replace(btn売上部門.Text, "*", ""), ":", "")
                ' The group range is fixed at 0 to 99999 here, while the department range comes
                ' from the item's initial From/To values.
                .mintGroup_S = 0                            '//開始ｸﾞﾙｰﾌﾟ
                .mintGroup_E = 99999                        '//最終ｸﾞﾙｰﾌﾟ
                .mintBumon_S = gudt項目Data(25).mlngInitFrom '//開始部門
                .mintBumon_E = gudt項目Data(25).mlngInitTo   '//最終部門
                .gobjcommDB.mbln起動終了No_Log = True   '//起動記録/終了記録 ON 20110120

                '//モーダルで開く
                .ShowDialog()

                '//条件が選択された？
                If .mblnOutFlag = True Then

                    mstrCD = "" : mstr名称 = ""

                    ' Appends a comma after every selected entry, so ticked codes 3 and 12 build
                    ' "3,12," with a trailing comma; the names are built the same way.
                    For mintCnt = 0 To .mintBumon_Max - 1 Step 1
                        '//選択されたらﾃﾞｰﾀ設定
                        If .mudtBUMON_SET(mintCnt).blnBSEL = True Then
                            mstrCD = mstrCD & Format(.mudtBUMON_SET(mintCnt).intCd, "####0") & ","
                            mstr名称 = mstr名称 & .mudtBUMON_SET(mintCnt).strBNM.Trim & ","
                        End If
                    Next

                    '// 再表示
                    Me.lbl売上部門F.Text = mstr名称   '//ラベルに画面上合うテキストの設定
                End If
                ' This call sits outside the mblnOutFlag check, so focus moves past btn売上部門
                ' whether the dialog was confirmed or not.
                SelectNextControl(btn売上部門, True, True, True, True)
            End With '//Frm部門選択

        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing unless item 1's flag is 1. Otherwise it hands the numeric code to gobjZipmf,
    ''' runs its check, and returns the name that object then holds. Callers put the result straight
    ''' into a label, so the label is blank when the lookup is off.
    ''' </summary>
    Public Function fncZipcd_Nm_Get(ByVal intCd As Integer) As String

        '//初期化
        fncZipcd_Nm_Get = Nothing

        '//郵便番号がリストの場合
        If gudt項目Data(1).mintFlag = 1 Then
            '//郵便番号名称取得
            With gobjZipmf
                .mintCD = intCd
                .fncZIPMF_Check()           '//Get:SelectChk
                fncZipcd_Nm_Get = .mstrZIPMF_Name   '//郵便番号名称
            End With
        End If

    End Function

    ''' <summary>
    ''' Double-clicking either postal box, a period box, a period combo or an item label all go to
    ''' the same subタグ処理.
    ''' </summary>
    Private Sub txt郵便番号F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt郵便番号F.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Normalises the start postal code, refreshes its name label, and optionally mirrors both into
    ''' the end field.
    ''' </summary>
    Private Sub txt郵便番号F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt郵便番号F.LostFocus
        Dim mintZip_CD As Integer                '//郵便番号:ｺｰﾄﾞ

        ' Starts as False on every exit path; it becomes True only when a default had to be filled
        ' in.
        gblnERR_On = False                      '//初期化
        gconCONTROL = Me.ActiveControl

        With txt郵便番号F
            '//ｷｬﾝｾﾙなら処理しない
            '//NnsErrValue=true ｴﾗｰｺﾝﾄﾛｰﾙからの入力を許可していない項目でｴﾗｰ発生時
            If gblnChk_Cancel = True Or .NnsErrValue = True Then  'ｴﾗｰｺﾝﾄﾛｰﾙからの入力の場合、初期値ｾｯﾄする。ｴﾗｰ処理は行わない。
            Else
                '//初期値ｾｯﾄ
                If txt郵便番号F.Text = vbNullString Then
                    ' An empty box gets item 1's initial From value; for example 1000001 is shown
                    ' as "100-0001".
                    txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000-0000")
                    gblnERR_On = True
                End If
                ' With the hyphen removed, "100-0001" reads as 1000001 and "012-3456" as 123456,
                ' so leading zeros are lost here.
                mintZip_CD = Val(Replace(txt郵便番号F.Text, "-", ""))
                '//郵便名称の再設定
                lbl郵便番号F.Text = fncZipcd_Nm_Get(mintZip_CD)
                ' Reformatting puts the hyphen and leading zeros back; for example 123456 becomes
                ' "012-3456".
                txt郵便番号F.Text = Format(mintZip_CD, "000-0000")    '//編集しなおし

                ' gblnFromTo is set only by the Enter key in txt郵便番号F_KeyDown, so the copy happens
                ' only when leaving the field by Enter.
                If gblnFromTo = True Then
                    txt郵便番号T.Text = txt郵便番号F.Text
                    lbl郵便番号T.Text = lbl郵便番号F.Text
                End If

            End If
        End With

        ' Cleared on every exit, so a copy request from KeyDown affects only this one LostFocus.
        gblnFromTo = False
        ' The next field's LostFocus checks gblnChk_Cancel and skips its defaulting and checks
        ' when this field is in its error state.
        gblnChk_Cancel = txt郵便番号F.NnsErrValue    'PrevCancelControlｾｯﾄ

    End Sub

    Private Sub txt郵便番号T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt郵便番号T.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Works like the start field's handler, but uses the To default and then checks that start is
    ''' not greater than end.
    ''' </summary>
    Private Sub txt郵便番号T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt郵便番号T.LostFocus
        Dim mintZip_CD As Integer                '//郵便番号:ｺｰﾄﾞ

        gblnERR_On = False                      '//初期化
        gconCONTROL = Me.ActiveControl

        With txt郵便番号T
            '//ｷｬﾝｾﾙなら処理しない
            '//NnsErrValue=true ｴﾗｰｺﾝﾄﾛｰﾙからの入力を許可していない項目でｴﾗｰ発生時
            If gblnChk_Cancel = True Or .NnsErrValue = True Then  'ｴﾗｰｺﾝﾄﾛｰﾙからの入力の場合、初期値ｾｯﾄする。ｴﾗｰ処理は行わない。
            Else
                '//初期値ｾｯﾄ
                If txt郵便番号T.Text = vbNullString Then
                    txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000-0000")
                    ' Keeps the cursor in the end box after a default is supplied, so the user
                    ' sees the filled value.
                    Me.txt郵便番号T.Focus()
                    gblnERR_On = True
                End If

                ' As in the start field, Val reads text that is not numeric as 0.
                mintZip_CD = Val(Replace(txt郵便番号T.Text, "-", ""))

                '//郵便名称の再設定
                lbl郵便番号T.Text = fncZipcd_Nm_Get(mintZip_CD)
                txt郵便番号T.Text = Format(mintZip_CD, "000-0000")    '//編集しなおし

                '//大小ﾁｪｯｸ
                mintZip_CD = CInt(Replace(txt郵便番号T.Text, "-", ""))
                ' Both sides are compared as plain numbers. For example, start "200-0000" and end
                ' "100-0000" gives 2000000 > 1000000, so the error path runs; equal values pass.
                If CInt(Replace(txt郵便番号F.Text, "-", "")) > mintZip_CD Then
                    ' If message 16 cannot be fetched, mcntFPstrMsg keeps whatever text it held
                    ' before that is displayed.
                    If gobjCommDB.FncGET_MSG(16, 16) = True Then '16：開始＜終了です。
                        CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)    '//ﾒｯｾｰｼﾞ表示
                    Me.txt郵便番号T.Focus()
                    gblnERR_On = True
                Else
                    ' A valid range clears the footer message that an earlier failed check may
                    ' have left.
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)    '//ﾒｯｾｰｼﾞ表示
                    gblnERR_On = False
                End If

            End If
        End With

        gblnChk_Cancel = txt郵便番号T.NnsErrValue    'PrevCancelControlｾｯﾄ

    End Sub

    ''' <summary>
    ''' When item 1's copy flag is 1, Enter on a non-empty start box asks the following LostFocus to
    ''' copy start into end. Val stops at the hyphen, so "100-0001" reads as 100 and sets the flag,
    ''' while "000-0000" reads as 0 and does not.
    ''' </summary>
    Private Sub txt郵便番号F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt郵便番号F.KeyDown

        '面自由項目=番号.複写=有り=1
        If gudt項目Data(1).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt郵便番号F.Text = vbNullString Then Exit Sub
                If Val(txt郵便番号F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A label click goes to subタグ処理 only when the item's mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl郵便番号_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl郵便番号.MouseClick
        '面自由項目=現在価格設定=ToTextBox=1
        If gudt項目Data(1).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If

    End Sub


    ''' <summary>
    ''' While the list is open, the combo is widened to 146 pixels starting 152 pixels right of the
    ''' item's X position; at most 10 rows show at once.
    ''' </summary>
    Private Sub cbo郵便番号F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.DropDown
        '//郵便番号(F)が表示されている桁数の取得
        cbo郵便番号F.SetBounds(gudt項目Data(1).mintPosX + 152, gudt項目Data(1).mintPosY, 146, 20)
        cbo郵便番号F.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' On close, the combo shrinks back to 20 pixels wide at X+277, and focus moves to the control
    ''' after the start text box.
    ''' </summary>
    Private Sub cbo郵便番号F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.DropDownClosed
        '//郵便番号(F)が表示されている桁数の取得
        cbo郵便番号F.SetBounds(gudt項目Data(1).mintPosX + 277, gudt項目Data(1).mintPosY, 20, 20)
        cbo郵便番号F.Refresh()
        SelectNextControl(txt郵便番号F, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Same as the start combo but at X+320 for the open list.
    ''' </summary>
    Private Sub cbo郵便番号T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.DropDown
        '//郵便番号(T)が表示されている桁数の取得
        cbo郵便番号T.SetBounds(gudt項目Data(1).mintPosX + 320, gudt項目Data(1).mintPosY, 146, 20)
        cbo郵便番号T.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Shrinks back to 20 pixels at X+445 and moves focus past the end text box.
    ''' </summary>
    Private Sub cbo郵便番号T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.DropDownClosed
        '//郵便番号(T)が表示されている桁数の取得
        cbo郵便番号T.SetBounds(gudt項目Data(1).mintPosX + 445, gudt項目Data(1).mintPosY, 20, 20)
        cbo郵便番号T.Refresh()
        SelectNextControl(txt郵便番号T, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Index 0 is ignored. Any other index is used directly as a row position in gdtbZipMF, so the
    ''' combo items must be in the same order as that table's rows.
    ''' </summary>
    Private Sub cbo郵便番号F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.SelectionChangeCommitted
        '//郵便番号の選択が変わったら
        If cbo郵便番号F.SelectedIndex > 0 Then
            Dim mintZip_CD As Integer                '//郵便番号:ｺｰﾄﾞ
            Dim drw As DataRow = gdtbZipMF.Rows(cbo郵便番号F.SelectedIndex)
            txt郵便番号F.Text = drw("CD").ToString
            ' The CD column is read as a number and reformatted; for example "123456" becomes
            ' "012-3456".
            mintZip_CD = CInt(Replace(txt郵便番号F.Text, "-", ""))
            '//郵便名称の再設定
            lbl郵便番号F.Text = fncZipcd_Nm_Get(mintZip_CD)
            txt郵便番号F.Text = Format(mintZip_CD, "000-0000")    '//編集しなおし

            ' With the copy flag at 1, choosing a start code also fills the end code and its name.
            If gudt項目Data(1).mintCopyFlag = 1 Then
                txt郵便番号T.Text = txt郵便番号F.Text
                lbl郵便番号T.Text = lbl郵便番号F.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any index, including 0, is taken as the row position in gdtbZipMF, and nothing is copied
    ''' back to the start field.
    ''' </summary>
    Private Sub cbo郵便番号T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.SelectionChangeCommitted
        '//郵便番号の選択が変わったら
        Dim mintZip_CD As Integer                '//郵便番号:ｺｰﾄﾞ
        Dim drw As DataRow = gdtbZipMF.Rows(cbo郵便番号T.SelectedIndex)
        txt郵便番号T.Text = drw("CD").ToString
        mintZip_CD = CInt(Replace(txt郵便番号T.Text, "-", ""))
        '//郵便名称の再設定
        lbl郵便番号T.Text = fncZipcd_Nm_Get(mintZip_CD)
        txt郵便番号T.Text = Format(mintZip_CD, "000-0000")    '//編集しなおし

    End Sub

    ''' <summary>
    ''' A hyphen is accepted only when the box holds exactly three characters, meaning right after
    ''' the first three digits. A digit is refused once the digits outside the selection exceed six;
    ''' for example, "100-000" has 6, so a seventh digit is allowed. Other keys are not filtered
    ''' here.
    ''' </summary>
    Private Sub txt郵便番号F_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt郵便番号F.KeyPress

        If e.KeyChar = "-" And Not Len(txt郵便番号F.Text) = 3 Then
            e.Handled = True
            Exit Sub
        End If
        If e.KeyChar Like "[0-9]" And (Len(Replace(txt郵便番号F.Text, "-", "")) - txt郵便番号F.SelectionLength) > 6 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Applies the same hyphen and seven-digit limits as the start postal box.
    ''' </summary>
    Private Sub txt郵便番号T_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt郵便番号T.KeyPress

        If e.KeyChar = "-" And Not Len(txt郵便番号T.Text) = 3 Then
            e.Handled = True
            Exit Sub
        End If
        If e.KeyChar Like "[0-9]" And (Len(Replace(txt郵便番号T.Text, "-", "")) - txt郵便番号T.SelectionLength) > 6 Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub txt集計期間F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Works like the postal start handler, but without reformatting or a name lookup; an empty box
    ''' gets item 14's initial From value as text.
    ''' </summary>
    Private Sub txt集計期間F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間F.LostFocus

        gblnERR_On = False                      '//初期化
        gconCONTROL = Me.ActiveControl

        With txt集計期間F
            '//ｷｬﾝｾﾙなら処理しない
            '//NnsErrValue=true ｴﾗｰｺﾝﾄﾛｰﾙからの入力を許可していない項目でｴﾗｰ発生時
            If gblnChk_Cancel = True Or .NnsErrValue = True Then  'ｴﾗｰｺﾝﾄﾛｰﾙからの入力の場合、初期値ｾｯﾄする。ｴﾗｰ処理は行わない。
            Else
                '//初期値ｾｯﾄ
                If txt集計期間F.Text = vbNullString Then
                    txt集計期間F.Text = gudt項目Data(14).mlngInitFrom
                    gblnERR_On = True
                End If

                ' The period end is copied only when the Enter key in txt集計期間F_KeyDown set
                ' gblnFromTo.
                If gblnFromTo = True Then
                    txt集計期間T.Text = txt集計期間F.Text
                End If
            End If
        End With

        gblnFromTo = False
        gblnChk_Cancel = txt集計期間F.NnsErrValue    'PrevCancelControlｾｯﾄ

    End Sub

    Private Sub txt集計期間T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間T.DoubleClick
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Fills an empty end period with item 14's initial To value, then checks that start is not
    ''' greater than end.
    ''' </summary>
    Private Sub txt集計期間T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間T.LostFocus

        gblnERR_On = False                      '//初期化
        gconCONTROL = Me.ActiveControl

        With txt集計期間T
            '//ｷｬﾝｾﾙなら処理しない
            '//NnsErrValue=true ｴﾗｰｺﾝﾄﾛｰﾙからの入力を許可していない項目でｴﾗｰ発生時
            If gblnChk_Cancel = True Or .NnsErrValue = True Then  'ｴﾗｰｺﾝﾄﾛｰﾙからの入力の場合、初期値ｾｯﾄする。ｴﾗｰ処理は行わない。
            Else
                '//初期値ｾｯﾄ
                If txt集計期間T.Text = vbNullString Then

                    txt集計期間T.Text = gudt項目Data(14).mlngInitTo
                    Me.txt集計期間T.Focus()
                    gblnERR_On = True
                End If
                '//大小ﾁｪｯｸ
                If Val(Replace(txt集計期間F.Text, "/", "")) > Val(Replace(txt集計期間T.Text, "/", "")) Then
                    ' The comparison above removes the "/" characters and reads each side with
                    ' Val, so both sides compare as plain numbers. A start greater than the end
                    ' shows message 16, returns focus here, and sets gblnERR_On.
                    If gobjCommDB.FncGET_MSG(16, 16) = True Then '16：開始＜終了です。
                        CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)    '//ﾒｯｾｰｼﾞ表示
                    Me.txt集計期間T.Focus()
                    gblnERR_On = True
                Else
                    ' A valid period clears any earlier range message from the footer panel.
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)    '//ﾒｯｾｰｼﾞ表示
                    gblnERR_On = False
                End If
            End If
        End With

        gblnChk_Cancel = txt集計期間T.NnsErrValue    'PrevCancelControlｾｯﾄ

    End Sub

    ''' <summary>
    ''' Uses item 14's copy flag the same way the postal start field uses item 1's. Val reads only
    ''' the leading number, so a start that begins with 0 does not request the copy.
    ''' </summary>
    Private Sub txt集計期間F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt集計期間F.KeyDown

        '面自由項目=番号.複写=有り=1
        If gudt項目Data(14).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt集計期間F.Text = vbNullString Then Exit Sub
                If Val(txt集計期間F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    Private Sub lbl集計期間_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl集計期間.MouseClick
        '面自由項目=現在価格設定=ToTextBox=1
        If gudt項目Data(14).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Clicking either period combo goes straight to subタグ処理 instead of using the selection.
    ''' </summary>
    Private Sub cbo集計期間F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo集計期間F.Click

        Call subタグ処理()

    End Sub

    Private Sub cbo集計期間T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo集計期間T.Click

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' A start/end pair of Long values, used as the type of each range member in 抽出条件.
    ''' </summary>
    Public Structure FromTo
        Dim FromData As Long '開始
        Dim ToData As Long '終了
    End Structure

    ''' <summary>
    ''' Sixteen names, No1 to No16, where each value equals its number.
    ''' </summary>
    Public Enum SubHoyu
        No1 = 1
        No2 = 2
        No3 = 3
        No4 = 4
        No5 = 5
        No6 = 6
        No7 = 7
        No8 = 8
        No9 = 9
        No10 = 10
        No11 = 11
        No12 = 12
        No13 = 13
        No14 = 14
        No15 = 15
        No16 = 16
    End Enum
    ''' <summary>
    ''' Holds one String per screen setting, plus report headers and the printer, while 抽出条件 holds
    ''' the same conditions as Long ranges.
    ''' </summary>
    Public Structure XmlData
        Public Xml名称 As String
        Public Xmlタイトル As String
        Public Xml郵便番号 As String
        Public Xml加入店舗 As String
        Public Xml担当者 As String
        Public Xml地区 As String
        Public Xmlランク As String
        Public Xml商圏 As String
        Public Xml抽出リスト As String
        Public Xml誕生月 As String
        Public Xml自由区分1 As String
        Public Xml自由区分2 As String
        Public Xml自由区分3 As String
        Public Xml自由区分4 As String
        Public Xml自由区分5 As String
        Public Xml自由区分6 As String
        Public Xml自由区分7 As String
        Public Xml企画No As String
        Public Xml性別 As String
        Public Xml結婚 As String
        Public Xml職業 As String
        Public XmlDM発行 As String
        Public Xml入会日付 As String

        Public Xml集計期間 As String
        Public Xml最終来店日 As String
        Public Xml期間買上額 As String
        Public Xml有効日付 As String
        Public Xml売上日付 As String
        Public Xml売上店舗 As String
        Public Xml売上部門 As String
        Public Xml売上商品 As String
        Public Xml売上金額 As String
        Public Xml売上回数 As String
        Public Xml顧客番号 As String
        Public Xml売上品番 As String

        Public Xml発行店舗 As String
        Public Xmlポイント As String
        Public Xml売上単価 As String
        Public Xml保有情報1 As String
        Public Xml保有情報2 As String
        Public Xml保有情報3 As String
        Public Xml保有情報4 As String
        Public Xml保有情報5 As String
        Public Xml保有情報6 As String
        Public Xml保有情報7 As String
        Public Xml保有情報8 As String
        Public Xml保有情報9 As String
        Public Xml保有情報10 As String
        Public Xml保有情報11 As String
        Public Xml保有情報12 As String
        Public Xml保有情報13 As String
        Public Xml保有情報14 As String
        Public Xml保有情報15 As String
        Public Xml保有情報16 As String

        Public Xmlチェック1 As String
        Public Xmlチェック2 As String
        Public Xmlラジオ1 As String
        Public Xmlラジオ2 As String
        Public Xmlラジオ3 As String
        Public Xml帳票ヘッダーA As String
        Public Xml帳票ヘッダーB As String
        Public Xml帳票ヘッダーC As String
        Public Xml帳票ヘッダーD As String
        Public Xmlプリンター As String

    End Structure
    ''' <summary>
    ''' A structure of FromTo structures. Assigning one variable to another copies every range, so
    ''' changes to the copy do not affect the original.
    ''' </summary>
    Public Structure 抽出条件
        Public 対象区分 As Boolean
        Public 郵便番号 As FromTo
        Public 加入店舗 As FromTo
        Public 担当者 As FromTo
        Public 地区 As FromTo
        Public ランク As FromTo
        Public 商圏 As FromTo
        Public 抽出リスト As FromTo
        Public 誕生月 As FromTo
        Public 性別 As FromTo
        Public 結婚 As FromTo
        Public 職業 As FromTo
        Public DM発行 As FromTo
        Public 入会日付 As FromTo
        Public 集計期間 As FromTo
        Public 最終来店日 As FromTo
        Public 期間買上額 As FromTo
        Public 自由区分1 As FromTo
        Public 自由区分2 As FromTo
        Public 自由区分3 As FromTo
        Public 自由区分4 As FromTo
        Public 自由区分5 As FromTo
        Public 自由区分6 As FromTo
        Public ポイント As FromTo
        Public 有効日付 As FromTo
        Public 顧客番号 As FromTo
    End Structure

End Class
