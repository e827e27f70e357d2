' Drives a customer-extraction form: it reads the screen layout from an XML file, turns the chosen
' extraction range into tab, key and focus behaviour, and builds SQL EXISTS fragments from the
' item controls. The 対象範囲 radio buttons set gint処理, and SubTab_control and Tab選択Selected use it to
' decide which selection tabs may be shown. Extracted customers are merged into the keyed table
' gdtbKMF, whose row count controls the F12 key and the count label. The table is then copied out
' to the list forms as a Hashtable or an array. Function key state lives in gFkey and only reaches
' the panel when subFkey_Function pushes it to CntFP.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports H1003FT.KmfList

Partial Public Class FrmH1003FT
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Path relative to the application folder; subXml_画面定義_Read puts gstrAPL_PATH in front of it.
	''' </summary>
	Private mstr画面定義_File As String = "\INI\H1003FT_顧客抽出.xml"
	''' <summary>
	''' The layout XML is decoded with this encoding, so the file must be saved as Shift_JIS.
	''' </summary>
	Dim Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

	''' <summary>
	''' Replaced as a whole on each successful read; otherwise it keeps its value, which starts as
	''' an empty instance.
	''' </summary>
	Public mXml画面定義 As XmlData = New XmlData()
	Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))

    '**************************************************************
    '*					変数定義（モジュール内）				  *
    '**************************************************************

	'************************************************************
	'*	コマンド・ボタン制御処理						        *
	'************************************************************
	Private Sub subCommand_処理()

		'--- 呼び出し機能 C:000 ビット --->

		With gudtラジオボックス項目Data(2)
			' Only flag 1 maps the command value to a check box; for any other flag nothing is
			' set. An empty, non-numeric or out-of-range value, or 0, selects chkNm6. For example
			' "3" sets mblnchkNm3_Chk. Only one flag is set to True and the others are left as
			' they were.
			Select Case .mintFlag
				Case 1
					If gudtCommandData(1).mstrCommand = vbNullString Then
						.mblnchkNm6_Chk = True
					Else
						If Not IsNumeric(gudtCommandData(1).mstrCommand) Then
							.mblnchkNm6_Chk = True
						Else
							Select Case CInt(gudtCommandData(1).mstrCommand)
								Case 0
									.mblnchkNm6_Chk = True
								Case 1
									.mblnchkNm1_Chk = True
								Case 2
									.mblnchkNm2_Chk = True
								Case 3
									.mblnchkNm3_Chk = True
								Case 4
									.mblnchkNm4_Chk = True
								Case 5
									.mblnchkNm5_Chk = True
								Case 6
									.mblnchkNm6_Chk = True
								Case Else
									.mblnchkNm6_Chk = True
							End Select
						End If
					End If

			End Select

		End With

		'<--- 呼び出し機能 C:000 ビット ---
    End Sub
    '*****************************************************************************************************************************************************************************
    Public Sub New()

		InitializeComponent()

    End Sub

    Private Sub subFkey_Function()

		' Copies all 24 enabled flags from gFkey onto the panel, so changing gFkey has no visible
		' effect until this runs.
		For intI As Integer = 1 To 24
			CntFP.mcntFPintF_FUNC(intI) = gFkey(intI)
		Next

		' Mode 1 is the normal key display; the Shift key handlers switch to mode 2 and then back
		' to 1.
		CntFP.cntsubFP_Disp(1)

	End Sub

	'************************************************************
	'*	テキストボックス用　GotFocusイベント			        *
	'************************************************************
	Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

		'--- 呼び出し機能 C:000 ビット --->
		Dim intI As Integer

		' Each item owns two text boxes (From/To) with consecutive tags, so integer division folds
		' them onto one item: tags 1 and 2 give item 1, and tag 5 gives (5+1)\2 = 3.
		intI = (CInt(CType(sender, TextBox).Tag) + 1) \ 2

		' An item with mintTabStop 0 cannot keep focus: focus is passed straight on in tab order,
		' wrapping around. Only items that can take focus show their memo text.
		If gudt項目Data(intI).mintTabStop = 0 Then
			gblnChk_Cancel = True
			SelectNextControl(ActiveControl, True, True, True, True)
		Else
			lblMemo1.Text = gudt項目Data(intI).mstrMemo1
		End If

	End Sub

	'************************************************************
	'*	テキストボックス用　Leaveイベント				        *
	'************************************************************
	Private Sub subTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' While an error is being shown, gconCONTROL is left as it was.
		If gblnERR_On = True Then Exit Sub

		gconCONTROL = ActiveControl

		'キャレットがテキストの右に表示されるため
		CType(sender, TextBox).SelectionLength = 0
	End Sub

	'************************************************************
	'*	テキストボックス用　MouseClickイベント			        *
	'************************************************************
	Private Sub subTextBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)

		' Selecting the whole text on click means the next typed character replaces the old value.
		CType(sender, TextBox).SelectAll()

	End Sub

	'************************************************************
	'*　「対象範囲」枠 GotFocusイベント				        *
	'************************************************************
	Private Sub gbx対象範囲_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbx対象範囲.GotFocus

		'--- 呼び出し機能 C:000 ビット --->
		lblMemo1.Text = vbNullString
		'<--- 呼び出し機能 C:000 ビット ---

	End Sub

	'************************************************************
	'*　対象範囲 全対象				CheckedChangedイベント  *
	'************************************************************
	Private Sub rbn全対象_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn全対象.CheckedChanged

		'--- 呼び出し機能 C:000 ビット --->
		If rbn全対象.Checked = True Then
			' The checked button turns red and sets the range: 3 for all, 1 for customers only, 2
			' for sales only. SubTab_control turns that range into tab titles.
			rbn全対象.ForeColor = System.Drawing.Color.Red
			gint処理 = 3
			SubTab_control()
		Else
			rbn全対象.ForeColor = System.Drawing.Color.Black
		End If

        '<--- 呼び出し機能 C:000 ビット ---

    End Sub

	'************************************************************
	'*　対象範囲 全対象					GotFocusイベント	*
	'************************************************************
	Private Sub rbn全対象_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn全対象.GotFocus

		'--- 呼び出し機能 C:000 ビット --->
		lblMemo1.Text = vbNullString
		'<--- 呼び出し機能 C:000 ビット ---

	End Sub


	'************************************************************
	'*　対象範囲 顧客のみ				CheckedChangedイベント  *
	'************************************************************
	Private Sub rbn顧客のみ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn顧客のみ.CheckedChanged

		'--- 呼び出し機能 C:000 ビット --->
		If rbn顧客のみ.Checked = True Then
			rbn顧客のみ.ForeColor = System.Drawing.Color.Red
			gint処理 = 1
			SubTab_control()
		Else
			rbn顧客のみ.ForeColor = System.Drawing.Color.Black
		End If

		'<--- 呼び出し機能 C:000 ビット ---


	End Sub


	'************************************************************
	'*　対象範囲 顧客のみ					GotFocusイベント	*
	'************************************************************
	Private Sub rbn顧客のみ_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn顧客のみ.GotFocus

		'--- 呼び出し機能 C:000 ビット --->
		lblMemo1.Text = vbNullString
		'<--- 呼び出し機能 C:000 ビット ---

	End Sub

	'************************************************************
	'*　対象範囲 売上のみ				CheckedChangedイベント  *
	'************************************************************
	Private Sub rbn売上のみ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn売上のみ.CheckedChanged


		'--- 呼び出し機能 C:000 ビット --->
		If rbn売上のみ.Checked = True Then
			rbn売上のみ.ForeColor = System.Drawing.Color.Red
			gint処理 = 2
			SubTab_control()
		Else
			rbn売上のみ.ForeColor = System.Drawing.Color.Black
		End If

		'<--- 呼び出し機能 C:000 ビット ---

	End Sub

	''' <summary>
	''' Clears both titles first, so a tab the range does not allow is left with an empty header.
	''' For example gint処理 = 2 titles only 売上選択 and shows page 1, while 3 titles both and shows page
	''' 0. Any other value leaves both headers blank and the page unchanged.
	''' </summary>
	Private Sub SubTab_control()

		Tab顧客選択.Text = ""
		Tab売上選択.Text = ""
		Select Case gint処理

			Case 1

				Tab顧客選択.Text = "顧客選択"
				Tab選択.SelectedIndex = 0

			Case 2

				Tab売上選択.Text = "売上選択"
				Tab選択.SelectedIndex = 1

			Case 3

				Tab顧客選択.Text = "顧客選択"
				Tab売上選択.Text = "売上選択"
				Tab選択.SelectedIndex = 0

		End Select

	End Sub

	Private Sub Tab選択Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Tab選択.Selected

		Select Case Tab選択.SelectedIndex

			Case 0

				' Undoes a tab change the current range does not allow: mode 2 is sales only, mode
				' 1 is customers only, and mode 3 allows both. Queued, so that the page follows the index.
				If gint処理 = 2 Then
					BeginInvoke(New MethodInvoker(Sub() Tab選択.SelectedIndex = 1))
				End If
			Case 1

				If gint処理 = 1 Then
					BeginInvoke(New MethodInvoker(Sub() Tab選択.SelectedIndex = 0))
				End If

		End Select

	End Sub
	''' <summary>
	''' Draws a tab header with the page's own Text, so a page that SubTab_control has blanked shows
	''' an empty header. The selected tab is drawn in red on a transparent fill, and the others in
	''' gray on white.
	''' </summary>
	Private Sub TabCon_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

		Dim myTabControl As System.Windows.Forms.TabControl
		myTabControl = CType(sender, System.Windows.Forms.TabControl)

		Dim myTabPage As System.Windows.Forms.TabPage
		myTabPage = myTabControl.TabPages(e.Index)

		Dim strTitle As String = myTabPage.Text

		'フォーカスがないときの背景ブラシ
		Dim backBrush1 As Brush
		'フォーカスがあるときの背景ブラシ
		Dim backBrush2 As Brush
		' This is an equality test, so when Selected is combined with another state flag, the tab
		' is drawn in the unselected colours.
		If e.State = DrawItemState.Selected Then
			'フォーカスがあるときの色
			backBrush1 = Brushes.Red
			backBrush2 = Brushes.Transparent
		Else
			'フォーカスがないときの色
			backBrush1 = Brushes.Gray
			backBrush2 = Brushes.White
		End If

		'strTitleの矩形
		Dim titleBounds As New Drawing.Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

		'文字列描画の設定
		Dim format1 As New Drawing.StringFormat()
		format1.Alignment = Drawing.StringAlignment.Center
		format1.LineAlignment = Drawing.StringAlignment.Center

		e.Graphics.FillRectangle(backBrush2, e.Bounds)
		e.Graphics.DrawString(strTitle, e.Font, backBrush1, titleBounds, format1)

	End Sub

	'************************************************************
	'*	フォームのKeyDownイベント		                        *
	'************************************************************
	Private Sub FrmH1003FT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

		Dim intI As Integer

		' Holding Shift switches the key panel to mode 2; the KeyUp handler restores mode 1 when
		' Shift is released.
		If e.KeyCode = Keys.ShiftKey Then

			'Shift key 時ファンクションキー非表示
			CntFP.cntsubFP_Disp(2)

		ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then

			'F1キー('01)～F24キー('24)
			CntFP.Focus()
			' Keys.F1 is 112, so subtracting 111 gives key numbers 1 to 24. For example F5 (116)
			' becomes 5.
			CntFP.cntFkey_Down_Chk(e.KeyCode - 111)

		ElseIf e.KeyCode = System.Windows.Forms.Keys.Home Then

            '保守フィールドでない場合
            If ActiveControl.GetType Is GetType(ItemControl) = True Then
                Exit Sub
            End If

            intI = CInt((CLng(ActiveControl.Tag) + 1) \ 2)
            If gudt項目Data(intI).mintHome > 0 Then
                subHome_Key_Down(intI)
            End If

        ElseIf e.KeyCode = Keys.Up Then

            ' Up and Down go through the two-argument overload below, so they step inside an
            ' ItemControl before leaving it.
            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, False)

        ElseIf e.KeyCode = Keys.Down Then

            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, True)

        ElseIf e.KeyCode = Keys.PageUp Then
            gblnChk_Cancel = True
            ' PageUp moves to the control after rbn全対象 and PageDown to the one before it, wrapping
            ' in both cases.
            SelectNextControl(rbn全対象, True, True, True, True)

        ElseIf e.KeyCode = Keys.PageDown Then
            gblnChk_Cancel = True
            SelectNextControl(rbn全対象, False, True, True, True)
        End If

    End Sub

	''' <summary>
	''' Inside an ItemControl, focus first moves among its own children without wrapping. Only when
	''' that fails, at the first or last child, does focus move to the neighbouring control on the
	''' form, wrapping around.
	''' </summary>
	Private Overloads Function SelectNextControl(ByVal ctl As Control, ByVal forword As Boolean) As Boolean
		'アイテムだったらアイテム単位で回す
		If ctl.GetType Is GetType(ItemControl) = True Then
			Dim item As ItemControl = CType(ctl, ItemControl)
			If item.SelectNextControl(item.ActiveControl, forword, True, True, False) = False Then
				SelectNextControl(ctl, forword, True, True, True)
			End If
		Else
			SelectNextControl(ctl, forword, True, True, True)
		End If
    End Function
    '*****************************************************************************************************************************************************************************
    '**********************************************
    '*	フォームのKeyUpイベント		              *
    '**********************************************
    Private Sub FrmH1003FT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

		If e.KeyCode = Keys.ShiftKey Then
			CntFP.cntsubFP_Disp(1)
		End If

		e.Handled = True

	End Sub
	Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tab選択.SelectedIndexChanged

	End Sub

	Private Sub Tab顧客選択_Click(sender As Object, e As EventArgs) Handles Tab顧客選択.Click

	End Sub
	''' <summary>
	''' Each free-category item keeps its category in Tag and its current selection, a List(Of
	''' Integer) or Nothing, in MultiSelectLabel.Tag. That list seeds the dialog. On OK, both the
	''' label text and the list are replaced, and getSqlExistsFreeKbn later reads the list. Cancel
	''' leaves both unchanged.
	''' </summary>
	Private Sub btnFreeKbn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemFreeKbn1.buttonClick, ItemFreeKbn7.buttonClick, ItemFreeKbn6.buttonClick, ItemFreeKbn5.buttonClick, ItemFreeKbn4.buttonClick, ItemFreeKbn3.buttonClick, ItemFreeKbn2.buttonClick

		Dim freeKbn As FrmFreeSelection.FreeKbn

		Dim bindControl As ItemControl = sender
		freeKbn = bindControl.Tag

		Dim freeSelection As New FrmFreeSelection(freeKbn, gobjSName)

		Dim selectList As List(Of Integer) = bindControl.MultiSelectLabel.Tag

		'ダイアログ起動
		DebugLog(freeKbn.ToString)
		If freeSelection.ShowDialog(bindControl.ItemText, selectList) = DialogResult.OK Then
			bindControl.MultiSelectLabel.Text = freeSelection.ToString
			bindControl.MultiSelectLabel.Tag = freeSelection.ToList
		End If

	End Sub
	Private Sub InvisivleComboAndLabel(itemctrl As ItemControl)
		itemctrl.FromComboBox.Visible = False
		itemctrl.ToComboBox.Visible = False
		itemctrl.FromLabel.Visible = False
		itemctrl.ToLabel.Visible = False
	End Sub
	''' <summary>
	''' Maps categories No91 to No97 onto ItemFreeKbn1 to 7. Any other value returns an empty
	''' string, so no condition is added.
	''' </summary>
	Private Function getSqlExistsFreeKbn(freeKbn As FrmFreeSelection.FreeKbn) As String

		Dim itemCtl As ItemControl = Nothing

		Select Case freeKbn
			Case FrmFreeSelection.FreeKbn.No91
				itemCtl = ItemFreeKbn1
			Case FrmFreeSelection.FreeKbn.No92
				itemCtl = ItemFreeKbn2
			Case FrmFreeSelection.FreeKbn.No93
				itemCtl = ItemFreeKbn3
			Case FrmFreeSelection.FreeKbn.No94
				itemCtl = ItemFreeKbn4
			Case FrmFreeSelection.FreeKbn.No95
				itemCtl = ItemFreeKbn5
			Case FrmFreeSelection.FreeKbn.No96
				itemCtl = ItemFreeKbn6
			Case FrmFreeSelection.FreeKbn.No97
				itemCtl = ItemFreeKbn7
		End Select

		Dim s = ""

		If itemCtl IsNot Nothing Then
			Dim selectList As List(Of Integer)

			' A clause is added only for flag 10 or 11 with at least one selected value. It
			' requires a live KMFSUB row for the outer row A whose MAIN is the enum's numeric
			' value and whose SUB is one of the selected values. For example the list {2,5} gives
			' "KS.SUB IN (2,5)".
			If itemCtl.ItemInfo.mintFlag = 10 OrElse itemCtl.ItemInfo.mintFlag = 11 Then

				selectList = itemCtl.MultiSelectLabel.Tag
				If selectList IsNot Nothing AndAlso selectList.Count > 0 Then

					s &= " AND "
					s &= "     EXISTS (SELECT "
					s &= "                 'X' "
					s &= "             FROM "
					s &= "                 KMFSUB KS "
					s &= "             WHERE "
					s &= "                 KS.KAISYA=A.KAISYA AND "
					s &= "                 KS.CCD=A.CCD AND "
					s &= "                 KS.DELDATE = 0 AND "
					s &= "                 KS.MAIN=" & CInt(freeKbn) & " AND "
					s &= "                 KS.SUB IN (" & String.Join(",", selectList) & ") "
					s &= "             ) "

				End If

			End If
		End If

		Return s
	End Function
	''' <summary>
	''' Maps No1 to No16 onto ItemHoyu1 to 16. Only flag 1 items produce a clause, and every other
	''' case returns an empty string.
	''' </summary>
	Private Function getSqlExistsHoyu(hoyuNo As FrmH1003FT.SubHoyu,
		Optional notExists As Boolean = False) As String

		Dim itemCtl As ItemControl = Nothing

		Select Case hoyuNo
			Case FrmH1003FT.SubHoyu.No1
				itemCtl = ItemHoyu1
			Case FrmH1003FT.SubHoyu.No2
				itemCtl = ItemHoyu2
			Case FrmH1003FT.SubHoyu.No3
				itemCtl = ItemHoyu3
			Case FrmH1003FT.SubHoyu.No4
				itemCtl = ItemHoyu4
			Case FrmH1003FT.SubHoyu.No5
				itemCtl = ItemHoyu5
			Case FrmH1003FT.SubHoyu.No6
				itemCtl = ItemHoyu6
			Case FrmH1003FT.SubHoyu.No7
				itemCtl = ItemHoyu7
			Case FrmH1003FT.SubHoyu.No8
				itemCtl = ItemHoyu8
			Case FrmH1003FT.SubHoyu.No9
				itemCtl = ItemHoyu9
			Case FrmH1003FT.SubHoyu.No10
				itemCtl = ItemHoyu10
			Case FrmH1003FT.SubHoyu.No11
				itemCtl = ItemHoyu11
			Case FrmH1003FT.SubHoyu.No12
				itemCtl = ItemHoyu12
			Case FrmH1003FT.SubHoyu.No13
				itemCtl = ItemHoyu13
			Case FrmH1003FT.SubHoyu.No14
				itemCtl = ItemHoyu14
			Case FrmH1003FT.SubHoyu.No15
				itemCtl = ItemHoyu15
			Case FrmH1003FT.SubHoyu.No16
				itemCtl = ItemHoyu16
		End Select

		Dim s = ""

		If itemCtl IsNot Nothing Then
			Dim FROM_kana As Long
			Dim TO_kana As Long

			If itemCtl.ItemInfo.mintFlag = 1 Then

				' Option Strict is off, so the text is converted to Long implicitly; text that is
				' not numeric throws here.
				FROM_kana = itemCtl.FromText.Text
				TO_kana = itemCtl.ToText.Text

				' If both bounds still equal their initial values, the item adds no condition.
				If FROM_kana = itemCtl.ItemInfo.mlngInitFrom And
					TO_kana = itemCtl.ItemInfo.mlngInitTo Then
					Return s
				End If

                ' mintToTxtFlag 1 means the To box is used, giving a range; otherwise only the
                ' From value is matched exactly.
                If itemCtl.ItemInfo.mintToTxtFlag = 1 Then
                    s = getSqlExistsHoyu(hoyuNo, notExists, FROM_kana, TO_kana)
                Else
                    s = getSqlExistsHoyu(hoyuNo, notExists, FROM_kana)
                End If

            End If

		End If

		Return s
	End Function
	''' <summary>
	''' The fragment starts with " AND " and refers to alias A, so it must be appended to a WHERE
	''' clause over a table aliased A. The row is looked up under MAIN=1, with SUB set to the
	''' numeric value of hoyuNo.
	''' </summary>
	Private Function getSqlExistsHoyu(hoyuNo As FrmH1003FT.SubHoyu,
		notExists As Boolean,
		lngfrom As Long,
		Optional lngto As Long = -1) As String

		Dim s = ""

		s &= " AND "
		If notExists = True Then
			s &= " NOT"
		End If
		s &= " EXISTS (SELECT "
		s &= "             'X' "
		s &= "         FROM "
		s &= "             KMFSUB KS "
		s &= "         WHERE "
		s &= "             KS.KAISYA=A.KAISYA AND "
		s &= "             KS.CCD=A.CCD AND "
		s &= "             KS.DELDATE = 0 AND "
		s &= "             KS.MAIN=1 AND "
		s &= "             KS.SUB=" & CInt(hoyuNo) & " AND "

		' The default lngto of -1 selects an exact match, and so does any negative upper bound.
		' For example from 3 and to 8 give "KS.VALUE1 between 3 AND 8", while from 3 alone gives
		' "KS.VALUE1 = 3".
		If lngto < 0 Then
			s &= "         KS.VALUE1 = " & lngfrom
		Else
			s &= "         KS.VALUE1 between " & lngfrom & " AND " & lngto
		End If
		s &= "         ) "

		Return s
	End Function
	Private Sub ReLoad()

	End Sub
    '*****************************************************************************************************************************************************************************
    Private Sub SubKMF_DataTable_New()

        'データクリア
        gdtbKMF.Clear()

        '顧客マスタテーブル 新規
        '主キー：顧客ＣＤ
        Dim pk As DataColumn() = New DataColumn(0) {}
        ' Clear removes rows but keeps columns, and adding a column whose name already exists
        ' throws. This routine therefore needs a table that has no columns yet.
        pk(0) = gdtbKMF.Columns.Add("CD", Type.GetType("System.Int64"))
        gdtbKMF.Columns("CD").DefaultValue = 0
        ' The CD key lets Sub顧客_DataTable_Set find rows with Rows.Find and keeps customer codes
        ' unique.
        gdtbKMF.PrimaryKey = pk

        '新規=[1:新規]
        gdtbKMF.Columns.Add("NEW", Type.GetType("System.Int32"))
        ' NEW = 1 marks rows added by an extraction; Sub前回抽出取消 removes exactly those rows.
        gdtbKMF.Columns("NEW").DefaultValue = 0

        gdtbKMF.Columns.Add("URKEIS", Type.GetType("System.Decimal"))
        gdtbKMF.Columns("URKEIS").DefaultValue = 0
        gdtbKMF.Columns.Add("KSUU", Type.GetType("System.Decimal"))
        gdtbKMF.Columns("KSUU").DefaultValue = 0

    End Sub
	''' <summary>
	''' Merges a result set into gdtbKMF by CD. Unknown codes are added with NEW = 1, while known
	''' codes get their totals overwritten and keep their NEW value. For example, with 100 already
	''' held and input 100 and 200, row 100 is updated, row 200 is added, and the count becomes 2.
	''' </summary>
	Private Sub Sub顧客_DataTable_Set(dtbDT As DataTable)

		Dim drssr As DataRow

		Dim keyValues(0) As Object

		'１テーブル処理
		For i As Integer = 0 To dtbDT.Rows.Count - 1

			With dtbDT.Rows(i)

				keyValues(0) = CLng(.Item("CD"))
				drssr = gdtbKMF.Rows.Find(keyValues)

				If drssr Is Nothing Then

					drssr = gdtbKMF.NewRow
					drssr.Item("CD") = CLng(.Item("CD"))
					drssr.Item("NEW") = 1
					drssr.Item("URKEIS") = CDec(.Item("URKEIS"))
					drssr.Item("KSUU") = CDec(.Item("KSUU"))
					gdtbKMF.Rows.Add(drssr)

				Else
					drssr.Item("URKEIS") = CDec(.Item("URKEIS"))
					drssr.Item("KSUU") = CDec(.Item("KSUU"))

				End If

			End With

		Next i

		' F12 is first disabled and drawn, then enabled again only when at least one customer is
		' held.
		gFkey(12) = False
		subFkey_Function()

		If gdtbKMF.Rows.Count > 0 Then
			gFkey(12) = True
			subFkey_Function()
		End If

		lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")

	End Sub
	Private Sub SubKMF_DataTable_Out()

		Dim intI As Integer
		Dim drssr As DataRow
		Dim clsUrikeis As Frm顧客抽出一覧_I.KsuuUrkeis

		Dim intKMF_Max As Integer = gdtbKMF.Rows.Count

		With gFrm顧客抽出一覧_I

			.mKmfUrikeis = New Hashtable

			.mintKMF_Max = intKMF_Max

			For intI = 0 To intKMF_Max - 1

				drssr = gdtbKMF.Rows(intI)
				' The constructor takes KSUU first and URKEIS second. Because CD is the primary
				' key, Hashtable.Add never meets a duplicate key here.
				clsUrikeis = New Frm顧客抽出一覧_I.KsuuUrkeis(CDec(drssr.Item("KSUU")), CDec(drssr.Item("URKEIS")))
				.mKmfUrikeis.Add(CLng(drssr.Item("CD")), clsUrikeis)

			Next intI

		End With

	End Sub
	Private Sub SubKMF_DataTable_Out_O()

		Dim intI As Integer
		Dim drssr As DataRow

		Dim intKMF_Max As Integer = gdtbKMF.Rows.Count

		With gFrm顧客抽出一覧_O

			' ReDim with the count allocates count+1 elements; for example 3 rows give indexes 0
			' to 3. Only 0 to 2 are filled, so readers must use mintKMF_Max and not the array
			' length.
			ReDim .mlngKMF(intKMF_Max)

			.mintKMF_Max = intKMF_Max

			For intI = 0 To intKMF_Max - 1
				drssr = gdtbKMF.Rows(intI)
				.mlngKMF(intI) = drssr.Item("CD")
			Next intI

		End With

	End Sub
	''' <summary>
	''' Undoes the most recent extraction by dropping every row still flagged NEW = 1, then
	''' recomputes the F12 state and the count label as Sub顧客_DataTable_Set does. F6 is disabled.
	''' </summary>
	Private Sub Sub前回抽出取消()

		Dim intI As Integer
		Dim drssr As DataRow
		Dim intIsNmew As Integer

		gFkey(6) = False
		subFkey_Function()

		' The loop runs backwards so that RemoveAt does not shift rows that are still to be
		' checked.
		For intI = gdtbKMF.Rows.Count - 1 To 0 Step -1

			drssr = gdtbKMF.Rows(intI)

			intIsNmew = CInt(drssr.Item("NEW"))
			If intIsNmew = 1 Then

				gdtbKMF.Rows.RemoveAt(intI)

			End If

		Next intI

		gFkey(12) = False
		subFkey_Function()

		If gdtbKMF.Rows.Count > 0 Then
			gFkey(12) = True
			subFkey_Function()
		End If

		lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")

	End Sub
	Private Sub RbnUri1_CheckedChanged(sender As Object, e As EventArgs) Handles RbnUri1.CheckedChanged
		If RbnUri1.Checked = True Then
			RbnUri1.ForeColor = System.Drawing.Color.Red
		Else
			RbnUri1.ForeColor = System.Drawing.Color.Black
		End If
	End Sub

	Private Sub RbnUri2_CheckedChanged(sender As Object, e As EventArgs) Handles RbnUri2.CheckedChanged
		If RbnUri2.Checked = True Then
			RbnUri2.ForeColor = System.Drawing.Color.Red
		Else
			RbnUri2.ForeColor = System.Drawing.Color.Black
		End If
	End Sub

	'************************************************************
	'*	XML画面定義Read							            *
	'************************************************************
	Private Sub subXml_画面定義_Read()

		' The XML must be turned into item data before sub画面項目セット処理 lays out the screen, and the
		' same order is used when the file is missing and subXML_NoFile is called first.
		Dim g_file_in As StreamReader

		' ﾌｧｲﾙが存在する場合は、読込む
		mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

		If (File.Exists(mstrXml画面定義_File)) Then

			'XMLファイルのデシリアル化
			g_file_in = New StreamReader(mstrXml画面定義_File, Shift_JIS)
			Try
				Me.mXml画面定義 = DirectCast(Me.serializer.Deserialize(g_file_in), XmlData)
				g_file_in.Close()

				subXml_to_項目Data()
				sub画面項目セット処理()

			Catch ex As Exception

				With gobjCommDB
					If .FncGET_MSG(90, 90) = True Then
						MsgBox(.mstrMsg_1)
					End If
				End With

				g_file_in.Close()
				Me.Close()

			End Try

		Else

			subXML_NoFile()

			subXml_to_項目Data()
			sub画面項目セット処理()

		End If

	End Sub

End Class
