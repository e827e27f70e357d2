' Handles the events of this form's DM issue range fields, its function-key panel and its Home-key
' master lookup, all of which coordinate through shared globals. The To field's LostFocus check
' sets gblnERR_On, which the function-key handler reads and clears. Setting gblnChk_Cancel before
' focus moves makes that check skip. The F11 and F12 keys feed the extracted-customer table
' gdtbKMF, and its row count is mirrored in lbl抽出顧客. subHome_Key_Down configures a frmMASTER_GET
' dialog from the active control's name and writes the chosen code and name back to that control's
' text box and label.
Imports System
Imports NnsTextBox
Imports cntHaedPanel
Imports cntFkeyPanel
Imports GrapeCity.ActiveReports

Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    Private Sub txtDM発行T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行T.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' Validates the DM issue To value when it loses focus, unless a cancel is pending or the
    ''' control reports its own error. An empty To value is refilled from item 12's initial To
    ''' value, and focus is kept there. A From value above the To value, for example From 5 and To
    ''' 3, shows message 16/16 and keeps focus on To. Otherwise the message area is cleared.
    ''' </summary>
    Private Sub txtDM発行T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行T.LostFocus
        gblnERR_On = False
        ' Records which control holds focus at the moment this field is left.
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txtDM発行T.NnsErrValue = True Then
        Else
            If txtDM発行T.Text = Nothing Then
                txtDM発行T.Text = CStr(gudt項目Data(12).mlngInitTo)
                txtDM発行T.Focus()
                ' Flags the error so the next function-key press is swallowed by the Case Else
                ' branch of CntFP_cntFkey_Down.
                gblnERR_On = True
            End If

            If CInt(txtDM発行F.Text) > CInt(txtDM発行T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txtDM発行T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5) 'メッセージ表示
                gblnERR_On = False
            End If
        End If
        ' Carries the control's error state forward, so a field in error keeps the next LostFocus
        ' check from running.
        gblnChk_Cancel = txtDM発行T.NnsErrValue
    End Sub

    ''' <summary>
    ''' Only when item 12's copy flag is 1, pressing Enter with a nonzero From value sets
    ''' gblnFromTo. Val returns 0 for text like "abc" or "0", so those do not set it. Nothing here
    ''' sets it back to False.
    ''' </summary>
    Private Sub txtDM発行F_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDM発行F.KeyDown

        If gudt項目Data(12).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txtDM発行F.Text = Nothing Then
                Else
                    If Val(txtDM発行F.Text) <> 0 Then
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label does nothing when item 12's To-text flag is 1.
    ''' </summary>
    Private Sub lblDM発行_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblDM発行.MouseClick
        If gudt項目Data(12).mintToTxtFlag = 1 Then
            Exit Sub
        End If
        subタグ処理()
    End Sub

#Region "subCntFPClick"
    ''' <summary>
    ''' Dispatches function-key presses from the panel, clearing the message area first so a stale
    ''' message never survives a key press.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5) 'メッセージ表示

        Select Case e
            Case 1 'Fkey1処理
                ' F1 and F2 both close the form; gblnOutFlag records which one was used, False for
                ' F1 and True for F2.
                Me.Close()
                gblnOutFlag = False

            Case 2 'Fkey2処理
                Me.Close()
                gblnOutFlag = True

            Case 3 '再表示
                ' Redisplay resets the screen, zeroes the extracted-customer count and empties
                ' gdtbKMF, then moves focus to the control after rbn全対象.
                Call sub画面初期化()
                lbl抽出顧客.Text = "0"
                Call gdtbKMF.Clear()
                Me.SelectNextControl(rbn全対象, True, True, True, True)

            Case 6
                Call Sub前回抽出取消()

            Case 11
                CntFP.mcntFPstrMsg = "抽出中です。"
                CntFP.cntsubFP_Disp(5)       'メッセージ表示
                ' Forces the panel to paint "extracting" before the search blocks the UI thread.
                Me.CntFP.Refresh()              'メッセージ強制表示
                'DM抽出
                If Me.RbnUri1.Checked = True Then
                    gintUri_Syori = 0
                Else
                    gintUri_Syori = 1
                End If
                If Me.rbnTaxO.Checked = True Then
                    gintTax_Type = 1
                Else
                    gintTax_Type = 2
                End If
                Sub検索実行処理()
                CntFP.mcntFPstrMsg = "抽出終了しました。"
                CntFP.cntsubFP_Disp(5)       'メッセージ表示
                ' Resets the sales radio choice after each extraction.
                Me.RbnUri1.Checked = True

            Case 12  '明細
                ' gint顧客抽出一覧 selects which customer list form is used. A value of 0 uses the _I
                ' form; any other value uses the _O form, which also receives mode 1.
                If gint顧客抽出一覧 = 0 Then
                    With gFrm顧客抽出一覧_I

                        ' The staff code comes from header panel field 8, which subHome_Key_Down
                        ' fills after a tag-0 lookup.
                        .lng担当者 = CLng(CntHP.mcntHP_NAME(8))
                        ' Removes both full-width and half-width spaces, so a memo like "顧客 抽出"
                        ' becomes the title "顧客抽出".
                        .HeaderTitle = Replace(Replace(gudt項目Data(0).mstrMemo1, "　", ""), " ", "")
                        .HeaderIndex = 0
                        .HeaderFields = gudt帳票ヘッダー項目Data(1)

                        Call SubKMF_DataTable_Out()
                        .ShowDialog()

                        ' When the list is confirmed, gdtbKMF is rebuilt from only the rows whose
                        ' SEL is true, each with its CD as a Long and NEW set to 0. If 3 of 5 rows
                        ' are selected, the label shows "3".
                        If .blnOutFlag = True Then
                            Call gdtbKMF.Clear()
                            Dim tmpRow As DataRow
                            Dim intIndex As Integer
                            Dim MasterRow As DataRow
                            For intIndex = 0 To .dtbOutTable.Rows.Count - 1
                                MasterRow = .dtbOutTable.Rows(intIndex)
                                If CBool(MasterRow.Item("SEL")) Then
                                    tmpRow = gdtbKMF.NewRow
                                    tmpRow.Item("CD") = CLng(MasterRow.Item("CD"))
                                    tmpRow.Item("NEW") = 0
                                    gdtbKMF.Rows.Add(tmpRow)
                                End If
                            Next
                            Me.lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")
                        End If

                    End With
                Else
                    With gFrm顧客抽出一覧_O

                        .lng担当者 = CLng(CntHP.mcntHP_NAME(8))
                        .HeaderTitle = Replace(Replace(gudt項目Data(0).mstrMemo1, "　", ""), " ", "")
                        .HeaderIndex = 0
                        .HeaderFields = gudt帳票ヘッダー項目Data(1)
                        ' Only the _O list form is given a mode.
                        .mintMODE = 1

                        Call SubKMF_DataTable_Out_O()
                        .ShowDialog()

                        If .blnOutFlag = True Then
                            Call gdtbKMF.Clear()
                            Dim tmpRow As DataRow
                            Dim intIndex As Integer
                            Dim MasterRow As DataRow
                            For intIndex = 0 To .dtbOutTable.Rows.Count - 1
                                MasterRow = .dtbOutTable.Rows(intIndex)
                                If CBool(MasterRow.Item("SEL")) Then
                                    tmpRow = gdtbKMF.NewRow
                                    tmpRow.Item("CD") = CLng(MasterRow.Item("CD"))
                                    tmpRow.Item("NEW") = 0
                                    gdtbKMF.Rows.Add(tmpRow)
                                End If
                            Next
                            Me.lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")
                        End If

                    End With
                End If


            ' The back key sets the cancel flag so the pending LostFocus check is skipped, then
            ' opens the staff-code lookup through tag 0.
            Case 13  '戻る
                gblnChk_Cancel = True
                Call subHome_Key_Down(0)

            Case 17
                ' Opens the settings form modally, disposes it once it closes, then redraws the
                ' function keys in display mode 1.
                With New FrmH1003FT_設定
                    .ShowDialog()
                    .Dispose()
                End With
                CntFP.cntsubFP_Disp(1)
            Case Else
                ' Any other key arriving after a LostFocus validation failure only clears the
                ' error flag.
                If gblnERR_On = True Then
                    gblnERR_On = False
                    Exit Sub
                End If
        End Select
        e = 0

    End Sub
#End Region

    ''' <summary>
    ''' intTag indexes gudt項目Data, and that item's mintHome selects the master to browse. The value
    ''' 900 opens the calendar instead of a master lookup. Tag 0 always browses master 14 for staff
    ''' codes 0 to 99999. Other tags take their condition label and range from the active control's
    ''' name.
    ''' </summary>
    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim intHomeMode As Integer
        Dim MASTEROUT As frmMASTER_GET.mfrmMASTER_GET

        intHomeMode = gudt項目Data(intTag).mintHome
        MASTEROUT = New frmMASTER_GET.mfrmMASTER_GET

        ' The master dialog was already created, so it is disposed before branching to the
        ' calendar.
        If intHomeMode = 900 Then
            MASTEROUT.Dispose()
            Call subCalender_Syori()
            Exit Sub
        End If
        ' Both search conditions start disabled, with empty names and a 0 to 0 range, before any
        ' field-specific values are applied.
        With MASTEROUT
            .mobjCmn = gobjCommDB
            .mcnnMate = gobjCommDB.mcnnMate
            ' 文字コード
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = Nothing
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            ' 商品コード
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = Nothing
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0


            .mintInMaster = intHomeMode
            .mintInKaisya = gintIni会社

            ' Set before the modal dialog takes focus, so the LostFocus check of the field being
            ' left does not run.
            gblnChk_Cancel = True

            If intTag = 0 Then
                .mintInMaster = 14

                .mstrInCond1_Name = "担当者コード:"
                .mlngInCond1_From = 0
                .mlngInCond1_To = 99999
            Else
                Select Case ActiveControl.Name
                    Case "txt郵便番号F", "txt郵便番号T"
                        .mstrInCond1_Name = "郵便番号:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999999
                    Case "txt加入店舗F", "txt加入店舗T"
                        .mstrInCond1_Name = "加入店舗:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txt担当者F", "txt担当者T"
                        .mstrInCond1_Name = "担当者:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txt地区F", "txt地区T"
                        ' Region and occupation also pass a sub-master number, 90 and 99
                        ' respectively; the other fields keep the default.
                        .mintInMasterSub = 90
                        .mstrInCond1_Name = "地区:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txtランクF", "txtランクT"
                        .mstrInCond1_Name = "ランク:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt商圏F", "txt商圏T"
                        .mstrInCond1_Name = "商圏:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt抽出リストF", "txt抽出リストT"
                        .mstrInCond1_Name = "抽出リスト:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt職業F", "txt職業T"
                        .mintInMasterSub = 99
                        .mstrInCond1_Name = "職業:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    ' Fields not listed, such as the sales store, sales department and issue
                    ' store, open the dialog with the default conditions.
                    Case Else
                End Select
            End If
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If
            gblnChk_Cancel = True

            .ShowDialog()

            ' mblnOutFlag is true only when a row was chosen. The code goes into the text box and
            ' its trimmed name into the paired label, both picked by the active control's name
            ' after the dialog closes, and focus then advances.
            If .mblnOutFlag = True Then

                If intTag = 0 Then
                    ' A staff code like 12 is written as "12"; the cancel flag is cleared before
                    ' subTANTO_Get(True) runs.
                    CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "####0")
                    gblnChk_Cancel = False
                    Call subTANTO_Get(True)
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    subFkey_Function()
                Else
                    Select Case ActiveControl.Name
                        Case "txt加入店舗F"
                            txt加入店舗F.Text = Format(.mlngOutCD, "#0")
                            lbl加入店舗F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt加入店舗T"
                            txt加入店舗T.Text = Format(.mlngOutCD, "#0")
                            lbl加入店舗T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt郵便番号F"
                            txt郵便番号F.Text = Format(.mlngOutCD, "#0")
                            lbl郵便番号F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt郵便番号T"
                            txt郵便番号T.Text = Format(.mlngOutCD, "#0")
                            lbl郵便番号T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt担当者F"
                            txt担当者F.Text = Format(.mlngOutCD, "#0")
                            lbl担当者F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt担当者T"
                            txt担当者T.Text = Format(.mlngOutCD, "#0")
                            lbl担当者T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt地区F"
                            txt地区F.Text = Format(.mlngOutCD, "#0")
                            lbl地区F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt地区T"
                            txt地区T.Text = Format(.mlngOutCD, "#0")
                            lbl地区T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txtランクF"
                            txtランクF.Text = Format(.mlngOutCD, "#0")
                            lblランクF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txtランクT"
                            txtランクT.Text = Format(.mlngOutCD, "#0")
                            lblランクT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt商圏F"
                            txt商圏F.Text = Format(.mlngOutCD, "#0")
                            lbl商圏F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt商圏T"
                            txt商圏T.Text = Format(.mlngOutCD, "#0")
                            lbl商圏T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt抽出リストF"
                            txt抽出リストF.Text = Format(.mlngOutCD, "#0")
                            lbl抽出リストF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt抽出リストT"
                            txt抽出リストT.Text = Format(.mlngOutCD, "#0")
                            lbl抽出リストT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt職業F"
                            txt職業F.Text = Format(.mlngOutCD, "#0")
                            lbl職業F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt職業T"
                            txt職業T.Text = Format(.mlngOutCD, "#0")
                            lbl職業T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt売上店舗F"
                            txt売上店舗F.Text = Format(.mlngOutCD, "#0")
                            lbl売上店舗F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt売上店舗T"
                            txt売上店舗T.Text = Format(.mlngOutCD, "#0")
                            lbl売上店舗T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt売上部門F"
                            txt売上部門F.Text = Format(.mlngOutCD, "#0")
                            lbl売上部門F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        Case "txt売上部門T"
                            txt売上部門T.Text = Format(.mlngOutCD, "#0")
                            lbl売上部門T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt発行店舗"
                            txt発行店舗.Text = Format(.mlngOutCD, "#0")
                            lbl発行店舗.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    End Select
                End If
            Else

                ' Even when the staff lookup is cancelled, the function keys are redrawn so the
                ' panel reflects the current staff.
                If intTag = 0 Then
                    subFkey_Function() '担当者表示ファンクションキー表示
                End If
            End If
            ' The dialog is disposed on every path that reaches here, whether or not a row was
            ' chosen.
            .Dispose()
            MASTEROUT = Nothing
        End With
    End Sub

End Class
