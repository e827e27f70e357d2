' Lays out the sales-department button and label from item entry 25, and drives a shared calendar
' dialog for the date-range text boxes and the rank From/To inputs. The active control's Tag
' selects the field: the calendar code maps each tag to a text box and to the item entry (tag+1)\2
' in gudt項目Data, which also supplies positions, flags and initial values. Rank entry works through
' gudt項目Data(5) and the table gdtbRank. Enter in txtランクF sets gblnFromTo, and the next
' txtランクF_LostFocus reads and clears it. Each LostFocus also leaves gblnChk_Cancel set from its
' own box's error state for the next handler to check.
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the sales-department row from item entry 25 so that only the button and one
    ''' read-only label show; the text boxes and combos for that row stay hidden.
    ''' </summary>
    Private Sub sub画面項目セット部門_SUb()
        Dim Ｗ_項目() As 項目 = gudt項目Data
        Const C_CTRL As Integer = 25

        '売上部門
        btn売上部門.Text = Ｗ_項目(C_CTRL).mstrName
        btn売上部門.Top = Ｗ_項目(C_CTRL).mintPosY
        btn売上部門.Left = Ｗ_項目(C_CTRL).mintPosX
        ' The item index maps to an odd tab slot, 2n-1; for example, mintIndex 13 gives TabIndex
        ' 25.
        btn売上部門.TabIndex = (Ｗ_項目(C_CTRL).mintIndex * 2) - 1
        ' mintTabStop is an integer; VB converts any nonzero value to True and zero to False.
        btn売上部門.TabStop = Ｗ_項目(C_CTRL).mintTabStop

        ' The label sits on the button's row, 152 pixels to its right, sized 314 by 38 so that a
        ' department name has room to show.
        With lbl売上部門F
            .Top = Ｗ_項目(C_CTRL).mintPosY
            .Left = Ｗ_項目(C_CTRL).mintPosX + 152
            .Width = 314
            .Height = 38
            .TextAlign = ContentAlignment.TopLeft
        End With

        btn売上部門.Visible = True
        lbl売上部門.Visible = False
        txt売上部門F.Visible = False
        cbo売上部門F.Visible = False
        lbl売上部門F.Visible = True
        lbl売上部門から.Visible = False
        txt売上部門T.Visible = False
        cbo売上部門T.Visible = False

        ' Starts empty so that no department shows until one is chosen.
        lbl売上部門F.Text = ""
    End Sub

    ''' <summary>
    ''' Must run while one of the date text boxes has focus, because the target field, the dialog
    ''' position and the write-back in mclMCalender_Get all come from that control's Tag.
    ''' </summary>
    Private Sub subCalender_Syori()
        '***************************************************************
        '   処理概要    :   メニューの入力など
        '   備考        :   
        '   機能詳細    :   なし
        '   戻り値      :   なし
        '***************************************************************
        Dim objMcal As New FrmMCalendar.mFrmMCalendar '共通カレンダー
        '共通カレンダーの設定
        Select Case gintIni週開始曜日
            ' Settings 1 to 7 map to Sunday through Saturday; any other value leaves the
            ' calendar's own first day of the week.
            Case Is = 1
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Sunday
            Case Is = 2
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Monday
            Case Is = 3
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Tuesday
            Case Is = 4
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Wednesday
            Case Is = 5
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Thursday
            Case Is = 6
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Friday
            Case Is = 7
                objMcal.mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Saturday
        End Select
        'コントロールのタグ番号でカレンダーの表示位置を設定
        Dim intTagNo As Integer = Me.ActiveControl.Tag
        Dim objTmp As TextBox
        objTmp = Nothing
        Select Case intTagNo
            Case Is = 25
                ' The From box of each pair uses offset 277 from the item origin and the To box
                ' uses 445. These are the same offsets the rank combo buttons rest at.
                objMcal.Top = gudt項目Data(13).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(13).mintPosX + 277   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt入会日付F.Text, "/", "")), "0000/00/00")) = True Then
                    ' CInt runs only after the Val-based check has passed, so the text is known to
                    ' reduce to an eight-digit date number here.
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt入会日付F.Text, "/", "")), "0000/00/00")
                Else
                    ' gintSTART_Date is formatted the same way, so it gives a valid start date
                    ' only when it holds a yyyymmdd number.
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt入会日付F
            Case Is = 26
                objMcal.Top = gudt項目Data(13).mintPosY + 21   '縦位置
                objMcal.Left = gudt項目Data(13).mintPosX + 445   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt入会日付T.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt入会日付T.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt入会日付T
            Case Is = 27
                objMcal.Top = gudt項目Data(14).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(14).mintPosX + 277   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt集計期間F.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt集計期間F.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt集計期間F
            Case Is = 28
                objMcal.Top = gudt項目Data(14).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(14).mintPosX + 445   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt集計期間T.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt集計期間T.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt集計期間T
            Case Is = 29
                objMcal.Top = gudt項目Data(15).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(15).mintPosX + 277   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt最終来店日F.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt最終来店日F.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt最終来店日F
            Case Is = 30
                objMcal.Top = gudt項目Data(15).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(15).mintPosX + 445   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt最終来店日T.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt最終来店日T.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt最終来店日T
            Case Is = 45
                objMcal.Top = gudt項目Data(23).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(23).mintPosX + 277   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt売上日付F.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt売上日付F.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt売上日付F
            Case Is = 46
                objMcal.Top = gudt項目Data(23).mintPosY + 21       '縦位置
                objMcal.Left = gudt項目Data(23).mintPosX + 445   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt売上日付T.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt売上日付T.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt売上日付T

            Case Is = 57
                objMcal.Top = gudt項目Data(29).mintPosY + 21     '縦位置
                objMcal.Left = gudt項目Data(29).mintPosX + 277   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt有効日付F.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt有効日付F.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt有効日付F
            Case Is = 58
                objMcal.Top = gudt項目Data(29).mintPosY + 21     '縦位置
                objMcal.Left = gudt項目Data(29).mintPosX + 445   '横位置
                '共通カレンダーの初期表示年月日
                If IsDate(Format(Val(Replace(txt有効日付T.Text, "/", "")), "0000/00/00")) = True Then
                    objMcal.mclMCalender1.SelectionEnd = Format(CInt(Replace(txt有効日付T.Text, "/", "")), "0000/00/00")
                Else
                    objMcal.mclMCalender1.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                End If
                objMcal.Text = "年月日の選択"

                objTmp = txt有効日付T

        End Select
        '共通カレンダーの表示
        If Not objTmp Is Nothing Then
            ' Places the dialog directly under the text box in screen coordinates, so it opens
            ' next to the field being edited.
            objMcal.Location = objTmp.PointToScreen(New Point(0, objTmp.Height))
        End If

        ' Modal, so the code below runs only after the user closes the calendar.
        objMcal.ShowDialog(Me)

        ' mblnOutFlag marks that a date was chosen. mclMCalender_Get then reads the Tag again,
        ' which works because focus returns to the same text box after the modal dialog.
        If objMcal.mblnOutFlag = True Then
            '共通カレンダーの値を設定する
            Call mclMCalender_Get(objMcal.mdtmOutDate)
        Else
            ' When no date is chosen, the text is left as it was and focus simply moves on from
            ' the matching box.
            Select Case intTagNo
                Case Is = 25
                    SelectNextControl(txt入会日付F, True, True, True, True)
                Case Is = 26
                    SelectNextControl(txt入会日付T, True, True, True, True)
                Case Is = 27
                    SelectNextControl(txt集計期間F, True, True, True, True)
                Case Is = 28
                    SelectNextControl(txt集計期間T, True, True, True, True)
                Case Is = 29
                    SelectNextControl(txt最終来店日F, True, True, True, True)
                Case Is = 30
                    SelectNextControl(txt最終来店日T, True, True, True, True)
                Case Is = 45
                    SelectNextControl(txt売上日付F, True, True, True, True)
                Case Is = 46
                    SelectNextControl(txt売上日付T, True, True, True, True)
                Case Is = 57
                    SelectNextControl(txt有効日付F, True, True, True, True)
                Case Is = 58
                    SelectNextControl(txt有効日付T, True, True, True, True)
            End Select
        End If
        ' The form was created in this method and shown with ShowDialog, so it is disposed here.
        objMcal.Dispose()
        objMcal = Nothing
        Me.Refresh()

    End Sub
    '***************************************************************
    '   処理概要    :   カレンダー処理
    '   備考        :   
    '   機能詳細    :   なし
    '   戻り値      :   なし
    '***************************************************************
    Private Sub mclMCalender_Get(ByVal dtmOutdate As Date)
        ' Uses the same tag-to-text-box mapping as subCalender_Syori. A date field added to one
        ' list must be added to the other and to the cancel branch there. The chosen date is
        ' written as yyyy/MM/dd, for example 2023/04/01, and focus then moves to the next control
        ' in tab order.
        Dim intTagNo As Integer = Me.ActiveControl.Tag
        Select Case intTagNo
            Case Is = 25
                txt入会日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt入会日付F, True, True, True, True)
            Case Is = 26
                txt入会日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt入会日付T, True, True, True, True)
            Case Is = 27
                txt集計期間F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt集計期間F, True, True, True, True)
            Case Is = 28
                txt集計期間T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt集計期間T, True, True, True, True)
            Case Is = 29
                txt最終来店日F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt最終来店日F, True, True, True, True)
            Case Is = 30
                txt最終来店日T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt最終来店日T, True, True, True, True)
            Case Is = 45
                txt売上日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt売上日付F, True, True, True, True)
            Case Is = 46
                txt売上日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt売上日付T, True, True, True, True)

            Case Is = 57
                txt有効日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt有効日付F, True, True, True, True)
            Case Is = 58
                txt有効日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                SelectNextControl(txt有効日付T, True, True, True, True)
        End Select

    End Sub

    ''' <summary>
    ''' Converts the active control's Tag to an item entry by integer division. Tags 25 and 26 both
    ''' give (25+1)\2 = 13 and (26+1)\2 = 13, so a From/To pair shares one entry. Home-key handling
    ''' runs only when that entry's mintHome is above zero.
    ''' </summary>
    Public Sub subタグ処理()
        '***********************************************************************
        '処理概要    :  項目選択してEnter押した時のタグ処理
        '備考        :  なし
        '機能詳細    :  なし
        '戻り値      :  なし
        '補足説明    :  なし
        '***********************************************************************
        mintTag = (CLng(Me.ActiveControl.Tag) + 1) \ 2
        If gudt項目Data(mintTag).mintHome > 0 Then
            Call subHome_Key_Down(mintTag)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the rank name for a code only when item entry 5 has mintFlag 1. The result is
    ''' Nothing when the flag is off or no row matches, because Exit Function returns the unset
    ''' String. Rows.Find requires gdtbRank to have a one-column primary key holding the code.
    ''' </summary>
    Public Function fncRank_Nm_Get(ByVal intCd As Integer) As String
        '***************************************************************
        '   処理概要    :   名称を取得し返す
        '   備考        :   
        '   機能詳細    :   なし
        '   戻り値      :   なし
        '***************************************************************
        Dim strWhere(0) As Object
        Dim dtr As DataRow
        Dim strTmp As String = Nothing
        If gudt項目Data(5).mintFlag = 1 Then
            strWhere(0) = intCd

            dtr = gdtbRank.Rows.Find(strWhere)

            If dtr Is Nothing Then
                Exit Function
            End If
            '取得できたらそのままONにする
            strTmp = dtr("NM").ToString
        End If

        Return strTmp

    End Function

    ''' <summary>
    ''' Double-clicking the rank From box runs the same tag processing as choosing the item with
    ''' Enter.
    ''' </summary>
    Private Sub txtランクF_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtランクF.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' gconCONTROL gets the control that is receiving focus, not this box. No default or copy is
    ''' applied when the previous handler flagged a cancel or this box reports an input error.
    ''' </summary>
    Private Sub txtランクF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクF.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txtランクF.NnsErrValue = True Then
        Else
            If txtランクF.Text = Nothing Then
                ' Empty input takes the item's initial From value, and gblnERR_On records that the
                ' value was filled in.
                txtランクF.Text = gudt項目Data(5).mlngInitFrom
                gblnERR_On = True
            End If

            ' gblnFromTo is set only by Enter in txtランクF_KeyDown. It copies the From value into
            ' the To box once and is cleared just after, whatever branch ran.
            If gblnFromTo = True Then
                txtランクT.Text = txtランクF.Text
            End If
        End If
        gblnFromTo = False

        gblnChk_Cancel = txtランクF.NnsErrValue
    End Sub

    Private Sub txtランクT_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtランクT.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Fills an empty To box with its initial value and checks the range against the From box. For
    ''' example, From 5 and To 3 shows message 16,16 and returns focus to To, while From 3 and To 5
    ''' clears the message panel.
    ''' </summary>
    Private Sub txtランクT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクT.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txtランクT.NnsErrValue = True Then
        Else
            '入力チェック処理
            If txtランクT.Text = Nothing Then
                txtランクT.Text = gudt項目Data(5).mlngInitTo
                ' Focus is pulled back to the To box so the user sees the filled-in value before
                ' moving on.
                Me.txtランクT.Focus()
                gblnERR_On = True
            End If

            If CInt(txtランクF.Text) > CInt(txtランクT.Text) Then
                'True:範囲指定エラーMSG
                ' Message 16,16 is the range error text. If it cannot be fetched, the panel is
                ' redrawn with whatever message it already holds.
                If gobjCommDB.FncGET_MSG(16, 16) = True Then
                    CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                End If
                ' The panel is redrawn with argument 5 in both branches, once with the range
                ' message and once with an empty message.
                CntFP.cntsubFP_Disp(5)

                txtランクT.Focus()
                gblnERR_On = True
            Else
                'False:CtrlのClear
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        ' Passes this box's error state on, so the next LostFocus handler can skip its checks.
        gblnChk_Cancel = txtランクT.NnsErrValue
    End Sub

    ''' <summary>
    ''' Applies only when item entry 5 allows copying. Enter with a nonzero value arms gblnFromTo,
    ''' and the following LostFocus then copies From into To. An empty value or a value that reads
    ''' as zero does not arm it.
    ''' </summary>
    Private Sub txtランクF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtランクF.KeyDown
        '範囲指定（複写）の場合
        If gudt項目Data(5).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txtランクF.Text = Nothing Then Exit Sub
                If Val(txtランクF.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clicking the label runs tag processing unless item entry 5 has mintToTxtFlag 1.
    ''' </summary>
    Private Sub lblランク_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblランク.MouseClick
        If gudt項目Data(5).mintToTxtFlag = 1 Then
        Else
            Call subタグ処理()
        End If

    End Sub


    ''' <summary>
    ''' While the list is open, the combo widens to 146 pixels, starting 152 pixels from the item
    ''' origin, so the rank names can be read.
    ''' </summary>
    Private Sub cboランクF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクF.DropDown
        cboランクF.SetBounds(gudt項目Data(5).mintPosX + 152, gudt項目Data(5).mintPosY, 146, 20)
        cboランクF.MaxDropDownItems = 10
    End Sub

    Private Sub cboランクF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクF.DropDownClosed
        ' Once closed, the combo shrinks back to a 20 by 20 button at offset 277 beside the From
        ' box, and focus moves to the To box.
        cboランクF.SetBounds(gudt項目Data(5).mintPosX + 277, gudt項目Data(5).mintPosY, 20, 20)
        cboランクF.Refresh()
        txtランクT.Focus()
    End Sub

    Private Sub cboランクT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクT.DropDown
        ' The To combo opens at offset 320 and, once closed, sits at offset 445, matching the To
        ' field's calendar offset.
        cboランクT.SetBounds(gudt項目Data(5).mintPosX + 320, gudt項目Data(5).mintPosY, 146, 20)
        cboランクT.MaxDropDownItems = 10
    End Sub

    Private Sub cboランクT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクT.DropDownClosed
        cboランクT.SetBounds(gudt項目Data(5).mintPosX + 445, gudt項目Data(5).mintPosY, 20, 20)
        cboランクT.Refresh()
        txtランクT.Focus()
        ' Focus is first placed on the To box and then moved past it, so closing the To list ends
        ' rank entry.
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbRank, so the combo's items must be in
    ''' the same order as the table rows. The CD value is written without padding; for example, CD 7
    ''' becomes "7". With copying on, the To box mirrors the choice.
    ''' </summary>
    Private Sub cboランクF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクF.SelectionChangeCommitted
        Dim dtr As DataRow
        dtr = gdtbRank.Rows(cboランクF.SelectedIndex)
        txtランクF.Text = Format(CInt(dtr.Item("CD")), "####0")
        If gudt項目Data(5).mintCopyFlag = 1 Then
            txtランクT.Text = txtランクF.Text
        End If
    End Sub

    ''' <summary>
    ''' The To combo writes only the To box; it never changes the From value.
    ''' </summary>
    Private Sub cboランクT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクT.SelectionChangeCommitted
        Dim dtr As DataRow
        dtr = gdtbRank.Rows(cboランクT.SelectedIndex)
        txtランクT.Text = Format(CInt(dtr.Item("CD")), "####0")
    End Sub

    ''' <summary>
    ''' Double-clicking the From join-date box runs tag processing for that field's item entry.
    ''' </summary>
    Private Sub txt入会日付F_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt入会日付F.DoubleClick
        Call subタグ処理()
    End Sub

End Class
