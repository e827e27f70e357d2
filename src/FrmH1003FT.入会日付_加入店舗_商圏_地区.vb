' Handles four From/To range filters on the search form: join date, joining store, trade area and
' district. Each pair of text boxes follows the same flow. Pressing Enter in a From box can arm
' gblnFromTo, so the From box's LostFocus copies its value into the To box. The To box's LostFocus
' then checks that From is not greater than To and reports a violation. The handlers share
' gblnERR_On, gblnChk_Cancel and gblnFromTo, and look names up in master DataTables that the
' loader routines build once and keep cached.
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Drawing.Printing
Imports GrapeCity.ActiveReports.Extensibility
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports.PageReportModel
Imports H1003FT.ModH1003FT_Main

Partial Public Class FrmH1003FT
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

#Region "　入会日付　"

	''' <summary>
	''' Fills an empty From box with the configured default from gudt項目Data(13) and flags that with
	''' gblnERR_On. It then copies the value to the To box if the preceding Enter key armed
	''' gblnFromTo.
	''' </summary>
	Private Sub txt入会日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付F.LostFocus

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		' When the previous field left gblnChk_Cancel set, or this box reports NnsErrValue, no
		' default, copy or check is applied.
		If gblnChk_Cancel = True Or txt入会日付F.NnsErrValue = True Then
		Else
			If txt入会日付F.Text = vbNullString Then
				txt入会日付F.Text = gudt項目Data(13).mlngInitFrom
				gblnERR_On = True
			End If

			' gblnFromTo is only set by txt入会日付F_KeyDown, so the copy happens only right after
			' Enter on a non-zero value.
			If gblnFromTo Then
				txt入会日付T.Text = txt入会日付F.Text
			End If
		End If

		' Cleared on every exit so that one Enter press arms at most one copy, even when the
		' validation branch was skipped.
		gblnFromTo = False
		' Carries this box's error state into the next LostFocus handler, which will then skip its
		' own checks.
		gblnChk_Cancel = txt入会日付F.NnsErrValue


	End Sub

	Private Sub txt入会日付T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付T.DoubleClick
		subタグ処理()
	End Sub

	''' <summary>
	''' Validates the To side: it fills an empty box with the default, returns focus to it, and then
	''' compares the range.
	''' </summary>
	Private Sub txt入会日付T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付T.LostFocus

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		If gblnChk_Cancel = True Or txt入会日付T.NnsErrValue = True Then
		Else
			If txt入会日付T.Text = vbNullString Then
				txt入会日付T.Text = gudt項目Data(13).mlngInitTo
				txt入会日付T.Focus()
				gblnERR_On = True
			End If

			' Slashes are stripped so each date becomes one integer before comparing. With
			' fixed-width year, month and day parts, numeric order then matches calendar order.
			' Non-numeric text would make CInt throw here.
			If CInt(Replace(txt入会日付F.Text, "/", "")) > CInt(Replace(txt入会日付T.Text, "/", "")) Then
				With gobjCommDB
					' If FncGET_MSG returns False, mcntFPstrMsg keeps whatever text it already
					' held, and cntsubFP_Disp(5) still displays it.
					If .FncGET_MSG(16, 16) Then
						CntFP.mcntFPstrMsg = .mstrMsg_1
					End If
					Call CntFP.cntsubFP_Disp(5)
					txt入会日付T.Focus()
					gblnERR_On = True
				End With
			Else
				' A valid range clears the message area and resets gblnERR_On.
				CntFP.mcntFPstrMsg = ""
				Call CntFP.cntsubFP_Disp(5)
				gblnERR_On = False
			End If
		End If

		gblnChk_Cancel = txt入会日付T.NnsErrValue

	End Sub

	''' <summary>
	''' Arms the From-to-To copy only when the item's mintCopyFlag is 1, Enter is pressed, and the
	''' text is non-empty.
	''' </summary>
	Private Sub txt入会日付F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt入会日付F.KeyDown
		If gudt項目Data(13).mintCopyFlag = 1 And e.KeyCode = Windows.Forms.Keys.Enter Then
			If txt入会日付F.Text <> vbNullString Then
				' Val reads leading digits, so text such as "0" or text starting with a non-digit
				' gives 0 and does not arm the copy.
				If Val(txt入会日付F.Text) <> 0 Then
					gblnFromTo = True
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Clicking the caption calls subタグ処理 only when mintToTxtFlag is not 1.
	''' </summary>
	Private Sub lbl入会日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl入会日付.MouseClick
		If gudt項目Data(13).mintToTxtFlag <> 1 Then
			Call subタグ処理()
		End If

	End Sub

	Private Sub cbo入会日付F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo入会日付F.Click
		Call subタグ処理()
	End Sub

	Private Sub cbo入会日付T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo入会日付T.Click
		Call subタグ処理()
	End Sub


#End Region

#Region "　店舗　"
	''' <summary>
	''' Returns the store name for a code by primary-key lookup in gdtbTenpo. It returns Nothing
	''' when item 2's mintFlag is not 1 or the code is not found, so the label is blanked in those
	''' cases.
	''' </summary>
	Function fncTenpo_Nm_Get(ByVal intCd As Integer) As String
		Dim strKey(0) As Object
		Dim drData As DataRow
		Dim strTENPO_NM As String = Nothing

		If gudt項目Data(2).mintFlag = 1 Then		'店舗
			'店舗マスター
			'キーセット
			strKey(0) = intCd
			' Rows.Find needs a primary key on gdtbTenpo, which subGetTenpoNM defines on column
			' CD.
			drData = gdtbTenpo.Rows.Find(strKey)
			If drData Is Nothing Then
			Else
				strTENPO_NM = drData.Item("NM").ToString
			End If
		End If

		fncTenpo_Nm_Get = strTENPO_NM

	End Function

	Private Sub txt加入店舗F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗F.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt加入店舗F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗F.LostFocus
		Dim intCd As Integer

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl

		If gblnChk_Cancel = True Or txt加入店舗F.NnsErrValue = True Then
		Else
			If txt加入店舗F.Text = vbNullString Then
				txt加入店舗F.Text = gudt項目Data(2).mlngInitFrom
				gblnERR_On = True
			End If

			' The text is converted to a number before the lookup, so a default copied in above is
			' looked up as well.
			intCd = CInt(txt加入店舗F.Text)

			lbl加入店舗F.Text = fncTenpo_Nm_Get(intCd)

			'FromTo指定
			If gblnFromTo Then
				' The name label is copied along with the code, so the To side needs no second
				' lookup.
				txt加入店舗T.Text = txt加入店舗F.Text
				lbl加入店舗T.Text = lbl加入店舗F.Text
			End If
		End If

		gblnFromTo = False
		gblnChk_Cancel = txt加入店舗F.NnsErrValue

	End Sub

	Private Sub txt加入店舗T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗T.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt加入店舗T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗T.LostFocus
		Dim intCd As Integer

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		If gblnChk_Cancel = True Or txt加入店舗T.NnsErrValue = True Then
		Else
			If txt加入店舗T.Text = vbNullString Then
				txt加入店舗T.Text = gudt項目Data(2).mlngInitTo
				txt加入店舗T.Focus()
				gblnERR_On = True
			End If

			' Compared as integers rather than strings. For example, From "12" and To "3" gives 12
			' > 3 and is reported, while a string comparison would accept it.
			If CInt(txt加入店舗F.Text) > CInt(txt加入店舗T.Text) Then
				With gobjCommDB
					If .FncGET_MSG(16, 16) Then
						CntFP.mcntFPstrMsg = .mstrMsg_1
					End If
					Call CntFP.cntsubFP_Disp(5)
					txt加入店舗T.Focus()
					gblnERR_On = True
				End With
			Else
				' The To name label is refreshed only when the range is valid, so after an error
				' it keeps its previous text.
				intCd = CInt(txt加入店舗T.Text)

				lbl加入店舗T.Text = fncTenpo_Nm_Get(intCd)

				CntFP.mcntFPstrMsg = ""
				Call CntFP.cntsubFP_Disp(5)
				gblnERR_On = False
			End If
		End If

		gblnChk_Cancel = txt加入店舗T.NnsErrValue

	End Sub

	Private Sub txt加入店舗F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt加入店舗F.KeyDown
		If gudt項目Data(2).mintCopyFlag = 1 And e.KeyCode = Windows.Forms.Keys.Enter Then
			If txt加入店舗F.Text <> vbNullString Then
				If Val(txt加入店舗F.Text) <> 0 Then
					gblnFromTo = True
				End If
			End If
		End If
	End Sub

	Private Sub lbl加入店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl加入店舗.MouseClick
		If gudt項目Data(2).mintToTxtFlag <> 1 Then
			Call subタグ処理()
		End If

	End Sub


	''' <summary>
	''' While the list is open, the combo is widened to 146 pixels, starting 152 pixels right of the
	''' item's X position, and shows at most 10 rows.
	''' </summary>
	Private Sub cbo加入店舗F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.DropDown

		cbo加入店舗F.SetBounds(gudt項目Data(2).mintPosX + 152, gudt項目Data(2).mintPosY, 146, 20)
		cbo加入店舗F.MaxDropDownItems = 10

	End Sub

	Private Sub cbo加入店舗F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.DropDownClosed

		' Collapses back to a 20×20 button at offset 277. Its right edge (277+20=297) sits next to
		' the open list's right edge (152+146=298).
		cbo加入店舗F.SetBounds(gudt項目Data(2).mintPosX + 277, gudt項目Data(2).mintPosY, 20, 20)
		cbo加入店舗F.Refresh()
		txt加入店舗T.Focus()

	End Sub

	Private Sub cbo加入店舗T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.DropDown

		cbo加入店舗T.SetBounds(gudt項目Data(2).mintPosX + 320, gudt項目Data(2).mintPosY, 146, 20)
		cbo加入店舗T.MaxDropDownItems = 10

	End Sub

	Private Sub cbo加入店舗T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.DropDownClosed

		cbo加入店舗T.SetBounds(gudt項目Data(2).mintPosX + 445, gudt項目Data(2).mintPosY, 20, 20)
		cbo加入店舗T.Refresh()
		txt加入店舗T.Focus()
		' After focusing the To box, focus advances to the next tab stop, wrapping at the end, so
		' closing the To list leaves the range.
		Call SelectNextControl(Me.ActiveControl, True, True, True, True)

	End Sub

	''' <summary>
	''' Puts the picked store's code and name into the From box and its label, and also into the To
	''' side when mintCopyFlag is 1.
	''' </summary>
	Private Sub cbo加入店舗F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.SelectionChangeCommitted

		Dim intID As Integer
		Dim drData As DataRow

		'店舗マスター
		drData = gdtbTenpo.Rows(cbo加入店舗F.SelectedIndex)
		' SelectedIndex is used directly as a row index into gdtbTenpo, so the combo items must be
		' in the same order as the table rows.
		intID = CInt(drData.Item("CD"))
		' The "####0" format prints the integer without leading zeros; for example, 7 becomes "7"
		' and 0 becomes "0".
		txt加入店舗F.Text = Format(intID, "####0")
		lbl加入店舗F.Text = fncTenpo_Nm_Get(CInt(drData.Item("CD")))

		'テキストコピー
		If gudt項目Data(2).mintCopyFlag = 1 Then
			txt加入店舗T.Text = txt加入店舗F.Text
			lbl加入店舗T.Text = lbl加入店舗F.Text
		End If

	End Sub


	Private Sub cbo加入店舗T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.SelectionChangeCommitted

		Dim intID As Integer
		Dim drData As DataRow

		'店舗マスター
		drData = gdtbTenpo.Rows(cbo加入店舗T.SelectedIndex)
		intID = CInt(drData.Item("CD"))
		txt加入店舗T.Text = Format(intID, "####0")
		lbl加入店舗T.Text = fncTenpo_Nm_Get(CInt(drData.Item("CD")))

	End Sub

#End Region

#Region "　部門　"

	''' <summary>
	''' Builds the store table with an Int32 primary key CD and a NM column, then fills it for
	''' company gintIni会社. If gdtbTenpo already exists, it is reused unchanged and no reload
	''' happens.
	''' </summary>
	Private Sub subGetTenpoNM()
		Dim KEY_COL(0) As DataColumn

		'Keyセット
		ReDim KEY_COL(0)

		'テーブルが既にセットされていたらクリア
		If gdtbTenpo Is Nothing Then
			gdtbTenpo = New DataTable
			KEY_COL(0) = gdtbTenpo.Columns.Add("CD", System.Type.GetType("System.Int32"))
			gdtbTenpo.PrimaryKey = KEY_COL
			gdtbTenpo.Columns.Add("NM", System.Type.GetType("System.String"))
			With gobjTenpo
				.mintKAISYA = gintIni会社
				' The key is set before filling, so later Rows.Find calls work.
				.fncSQL_DataTable_Index_Get(gdtbTenpo)
			End With
		End If

	End Sub
	''' <summary>
	''' Same create-once pattern as subGetTenpoNM, for gdtbBumon.
	''' </summary>
	Private Sub subGetBumonNM()
		Dim KEY_COL(0) As DataColumn

		'Keyセット
		ReDim KEY_COL(0)

		'テーブルが既にセットされていたらクリア
		If gdtbBumon Is Nothing Then
			gdtbBumon = New DataTable
			KEY_COL(0) = gdtbBumon.Columns.Add("CD", System.Type.GetType("System.Int32"))
			gdtbBumon.PrimaryKey = KEY_COL
			gdtbBumon.Columns.Add("NM", System.Type.GetType("System.String"))
			With gobjBumon
				.mintKaisya = gintIni会社
				.fncSQL_DataTable_Index_Get(gdtbBumon)
			End With
		End If

	End Sub
	Private Sub subGetTantoNM()
		Dim KEY_COL(0) As DataColumn

		'Keyセット
		ReDim KEY_COL(0)

		'テーブルが既にセットされていたらクリア
		If gdtbTanto Is Nothing Then
			gdtbTanto = New DataTable
			' The key here is Int64, unlike the Int32 keys of the store and department tables.
			KEY_COL(0) = gdtbTanto.Columns.Add("CD", System.Type.GetType("System.Int64"))
			gdtbTanto.PrimaryKey = KEY_COL
			gdtbTanto.Columns.Add("NM", System.Type.GetType("System.String"))
			With gobjTanto
				.mintKAISYA = gintIni会社
				.fncSQL_DataTable_Index_Get(gdtbTanto)
			End With
		End If

	End Sub

	''' <summary>
	''' Only creates the CD/NM1 structure with a string key. Rows are loaded separately by
	''' subgdtbZipMF_Nm_Get.
	''' </summary>
	Private Sub subGetZipNM()
		Dim KEY_COL(0) As DataColumn

		'Keyセット
		ReDim KEY_COL(0)

		'テーブルが既にセットされていたらクリア
		If gdtbZipMF Is Nothing Then
			gdtbZipMF = New DataTable
			KEY_COL(0) = gdtbZipMF.Columns.Add("CD", System.Type.GetType("System.String"))
			gdtbZipMF.PrimaryKey = KEY_COL
			gdtbZipMF.Columns.Add("NM1", System.Type.GetType("System.String"))
		End If

	End Sub
	''' <summary>
	''' Empties gdtbZipMF and refills it. gdtbZipMF must already exist, for example from
	''' subGetZipNM, or Clear fails.
	''' </summary>
	Private Sub subgdtbZipMF_Nm_Get(ByVal intZip_Up As Integer)
		gdtbZipMF.Clear()

		With gobjZipmf
			.mintKAISYA = gintIni会社
			' A value of 0 selects the one-argument overload; any other value is passed on as a
			' second argument.
			If intZip_Up = 0 Then
				.fncSQL_DataTable_Index_Get(gdtbZipMF)
			Else
				Call .fncSQL_DataTable_Index_Get(gdtbZipMF, intZip_Up)
			End If
		End With
	End Sub


	''' <summary>
	''' Builds and fills the table for the given inMain value. It is passed ByRef so that a newly
	''' created table reaches the caller's variable. A table that already exists is left unchanged.
	''' </summary>
	Private Sub subGetSname(ByVal inMain As Integer, ByRef DataTable As DataTable)
		Dim KEY_COL(0) As DataColumn

		'Keyセット
		ReDim KEY_COL(0)

		'テーブルが既にセットされていたらクリア
		If DataTable Is Nothing Then
			DataTable = New DataTable
			KEY_COL(0) = DataTable.Columns.Add("CD", System.Type.GetType("System.Int64"))
			DataTable.PrimaryKey = KEY_COL
			DataTable.Columns.Add("NM", System.Type.GetType("System.String"))
			With gobjSName
				.mintKaisya = gintIni会社
				.mintMain = inMain
				.fncSNAME_DataTable_Get_NM(DataTable)
			End With
		End If

	End Sub

#End Region

#Region "　商圏　"
	''' <summary>
	''' Same lookup as fncTenpo_Nm_Get, using gdtbSyoken and item 6's mintFlag.
	''' </summary>
	Function fncSyoken_Nm_Get(ByVal intCd As Integer) As String
		Dim strKey(0) As Object
		Dim drData As DataRow
		Dim strSYOKEN_NM As String = Nothing

		If gudt項目Data(6).mintFlag = 1 Then		'商圏
			'商圏マスター
			'キーセット
			strKey(0) = intCd
			drData = gdtbSyoken.Rows.Find(strKey)
			If drData Is Nothing Then
			Else
				strSYOKEN_NM = drData.Item("NM").ToString
			End If
		End If

		fncSyoken_Nm_Get = strSYOKEN_NM

	End Function

	Private Sub txt商圏F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏F.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt商圏F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏F.LostFocus

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		If gblnChk_Cancel = True Or txt商圏F.NnsErrValue = True Then
		Else
			If txt商圏F.Text = vbNullString Then
				txt商圏F.Text = gudt項目Data(6).mlngInitFrom
				gblnERR_On = True
			End If

			'FromTo指定
			If gblnFromTo Then
				txt商圏T.Text = txt商圏F.Text
			End If
		End If

		gblnFromTo = False
		gblnChk_Cancel = txt商圏F.NnsErrValue


	End Sub

	Private Sub txt商圏T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏T.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt商圏T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏T.LostFocus

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		If gblnChk_Cancel = True Or txt商圏T.NnsErrValue = True Then
		Else
			If txt商圏T.Text = vbNullString Then
				txt商圏T.Text = gudt項目Data(6).mlngInitTo
				txt商圏T.Focus()
				gblnERR_On = True
			End If

			' If the trade-area From value is greater than To, the message is shown and focus
			' returns to To. Unlike the store and district ranges, no name label is updated here.
			If CInt(txt商圏F.Text) > CInt(txt商圏T.Text) Then
				With gobjCommDB
					If .FncGET_MSG(16, 16) Then
						CntFP.mcntFPstrMsg = .mstrMsg_1
					End If
					Call CntFP.cntsubFP_Disp(5)
					txt商圏T.Focus()
					gblnERR_On = True
				End With
			Else
				CntFP.mcntFPstrMsg = ""
				Call CntFP.cntsubFP_Disp(5)
				gblnERR_On = False
			End If
		End If

		gblnChk_Cancel = txt商圏T.NnsErrValue

	End Sub

	Private Sub txt商圏F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt商圏F.KeyDown
		If gudt項目Data(6).mintCopyFlag = 1 And e.KeyCode = Windows.Forms.Keys.Enter Then
			If txt商圏F.Text <> vbNullString Then
				If Val(txt商圏F.Text) <> 0 Then
					gblnFromTo = True
				End If
			End If
		End If
	End Sub

	Private Sub lbl商圏_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl商圏.MouseClick
		If gudt項目Data(6).mintToTxtFlag <> 1 Then
			Call subタグ処理()
		End If

	End Sub


	Private Sub cbo商圏F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏F.DropDown

		cbo商圏F.SetBounds(gudt項目Data(6).mintPosX + 152, gudt項目Data(6).mintPosY, 146, 20)
		cbo商圏F.MaxDropDownItems = 10

	End Sub

	Private Sub cbo商圏F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏F.DropDownClosed

		cbo商圏F.SetBounds(gudt項目Data(6).mintPosX + 277, gudt項目Data(6).mintPosY, 20, 20)
		cbo商圏F.Refresh()
		txt商圏T.Focus()

	End Sub

	Private Sub cbo商圏T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏T.DropDown

		cbo商圏T.SetBounds(gudt項目Data(6).mintPosX + 320, gudt項目Data(6).mintPosY, 146, 20)
		cbo商圏T.MaxDropDownItems = 10

	End Sub

	Private Sub cbo商圏T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏T.DropDownClosed

		cbo商圏T.SetBounds(gudt項目Data(6).mintPosX + 445, gudt項目Data(6).mintPosY, 20, 20)
		cbo商圏T.Refresh()
		txt商圏T.Focus()
		Call SelectNextControl(Me.ActiveControl, True, True, True, True)

	End Sub

	''' <summary>
	''' Only the code is filled in; this range has no name labels.
	''' </summary>
	Private Sub cbo商圏F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏F.SelectionChangeCommitted

		Dim intID As Integer
		Dim drData As DataRow

		'商圏マスター
		drData = gdtbSyoken.Rows(cbo商圏F.SelectedIndex)
		intID = CInt(drData.Item("CD"))
		txt商圏F.Text = Format(intID, "####0")

		'テキストコピー
		If gudt項目Data(6).mintCopyFlag = 1 Then
			txt商圏T.Text = txt商圏F.Text
		End If

	End Sub


	Private Sub cbo商圏T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏T.SelectionChangeCommitted

		Dim intID As Integer
		Dim drData As DataRow

		'商圏マスター
		drData = gdtbSyoken.Rows(cbo商圏T.SelectedIndex)
		intID = CInt(drData.Item("CD"))
		txt商圏T.Text = Format(intID, "####0")

	End Sub

#End Region

#Region "　地区　"
	''' <summary>
	''' Same lookup as fncTenpo_Nm_Get, using gdtbChiku and item 4's mintFlag.
	''' </summary>
	Function fncChiku_Nm_Get(ByVal intCd As Integer) As String
		Dim strKey(0) As Object
		Dim drData As DataRow
		Dim strCHIKU_NM As String = Nothing

		If gudt項目Data(4).mintFlag = 1 Then		'地区
			'地区マスター
			'キーセット
			strKey(0) = intCd
			drData = gdtbChiku.Rows.Find(strKey)
			If drData Is Nothing Then
			Else
				strCHIKU_NM = drData.Item("NM").ToString
			End If
		End If

		fncChiku_Nm_Get = strCHIKU_NM

	End Function

	Private Sub txt地区F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区F.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt地区F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区F.LostFocus
		Dim intCd As Integer

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl

		If gblnChk_Cancel = True Or txt地区F.NnsErrValue = True Then
		Else
			If txt地区F.Text = vbNullString Then
				txt地区F.Text = gudt項目Data(4).mlngInitFrom
				gblnERR_On = True
			End If

			intCd = CInt(txt地区F.Text)

			lbl地区F.Text = fncChiku_Nm_Get(intCd)

			'FromTo指定
			If gblnFromTo Then
				txt地区T.Text = txt地区F.Text
				lbl地区T.Text = lbl地区F.Text
			End If
		End If

		gblnFromTo = False
		gblnChk_Cancel = txt地区F.NnsErrValue

	End Sub

	Private Sub txt地区T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区T.DoubleClick
		Call subタグ処理()
	End Sub

	Private Sub txt地区T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区T.LostFocus
		Dim intCd As Integer

		gblnERR_On = False
		gconCONTROL = Me.ActiveControl
		If gblnChk_Cancel = True Or txt地区T.NnsErrValue = True Then
		Else
			If txt地区T.Text = vbNullString Then
				txt地区T.Text = gudt項目Data(4).mlngInitTo
				txt地区T.Focus()
				gblnERR_On = True
			End If

			If CInt(txt地区F.Text) > CInt(txt地区T.Text) Then
				With gobjCommDB
					If .FncGET_MSG(16, 16) Then
						CntFP.mcntFPstrMsg = .mstrMsg_1
					End If
					Call CntFP.cntsubFP_Disp(5)
					txt地区T.Focus()
					gblnERR_On = True
				End With
			Else
				' The To name label is refreshed only after the range passes.
				intCd = CInt(txt地区T.Text)

				lbl地区T.Text = fncChiku_Nm_Get(intCd)

				CntFP.mcntFPstrMsg = ""
				Call CntFP.cntsubFP_Disp(5)
				gblnERR_On = False
			End If
		End If

		gblnChk_Cancel = txt地区T.NnsErrValue

	End Sub

	Private Sub txt地区F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt地区F.KeyDown
		If gudt項目Data(4).mintCopyFlag = 1 And e.KeyCode = Windows.Forms.Keys.Enter Then
			If txt地区F.Text <> vbNullString Then
				If Val(txt地区F.Text) <> 0 Then
					gblnFromTo = True
				End If
			End If
		End If
	End Sub

	Private Sub lbl地区_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl地区.MouseClick
		If gudt項目Data(4).mintToTxtFlag <> 1 Then
			Call subタグ処理()
		End If

	End Sub


	Private Sub cbo地区F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.DropDown

		cbo地区F.SetBounds(gudt項目Data(4).mintPosX + 152, gudt項目Data(4).mintPosY, 146, 20)
		cbo地区F.MaxDropDownItems = 10

	End Sub

	Private Sub cbo地区F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.DropDownClosed

		cbo地区F.SetBounds(gudt項目Data(4).mintPosX + 277, gudt項目Data(4).mintPosY, 20, 20)
		cbo地区F.Refresh()
		txt地区T.Focus()

	End Sub

	Private Sub cbo地区T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.DropDown

		cbo地区T.SetBounds(gudt項目Data(4).mintPosX + 320, gudt項目Data(4).mintPosY, 146, 20)
		cbo地区T.MaxDropDownItems = 10

	End Sub

	Private Sub cbo地区T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.DropDownClosed

		cbo地区T.SetBounds(gudt項目Data(4).mintPosX + 445, gudt項目Data(4).mintPosY, 20, 20)
		cbo地区T.Refresh()
		txt地区T.Focus()
		' Leaves the district range by moving focus to the next tab stop.
		Call SelectNextControl(Me.ActiveControl, True, True, True, True)

	End Sub

	Private Sub cbo地区F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.SelectionChangeCommitted

		Dim intID As Integer
		Dim drData As DataRow

		'地区マスター
		drData = gdtbChiku.Rows(cbo地区F.SelectedIndex)
		intID = CInt(drData.Item("CD"))
		txt地区F.Text = Format(intID, "####0")
		' The name is looked up again by code rather than read from drData, so it comes out blank
		' when item 4's mintFlag is not 1.
		lbl地区F.Text = fncChiku_Nm_Get(CInt(drData.Item("CD")))

		'テキストコピー(地区Ｆ)
		If gudt項目Data(4).mintCopyFlag = 1 Then
			txt地区T.Text = txt地区F.Text
			lbl地区T.Text = lbl地区F.Text
		End If

	End Sub

#End Region

End Class
