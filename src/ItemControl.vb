' Shows one search item from a CSV-driven layout, either as a From–To pair of numeric boxes with
' combos or as a multi-select button with a selection label. A whole record through ItemInfo or
' one CSV line through setCsvToItemInfo sets the caption and then calls init. init picks the
' layout from the flag and sets tab order, byte limits, range, initial text and position. The Nns
' properties copy each setting to both boxes. The Validating handlers refill empty boxes, copy
' From to To, check From ≤ To, and share state through the global flags gblnERR_On, gblnChk_Cancel
' and gconCONTROL. Messages go to the parent form, which must be FrmH1003FT, and the multi-select
' button raises buttonClick for the host.
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' 項目コントロール
''' </summary>
''' <remarks></remarks>
Public Class ItemControl
    ''' <summary>グループボックスの選択タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SelectType
        ''' <summary>From-To選択
        ''' </summary>
        ''' <remarks></remarks>
        FromTo = 0

        ''' <summary>複数選択
        ''' </summary>
        ''' <remarks></remarks>
        Multi = 1
    End Enum

    ''' <summary>ボタンがクリックされた時に発生する
    ''' </summary>
    ''' <remarks></remarks>
    Public Event buttonClick(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>項目情報
    ''' </summary>
    ''' <remarks></remarks>
    Private _ItemInfo As ModH1003FT_Main.項目

    ''' <summary>選択タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Private _SelectedType As SelectType = SelectType.FromTo

    ''' <summary>項目情報
    ''' </summary>
    ''' <remarks></remarks>
    Friend Property ItemInfo() As ModH1003FT_Main.項目
        Get
            Return _ItemInfo
        End Get
        Set(ByVal value As ModH1003FT_Main.項目)
            ' The record is stored first, because init reads every field of it through ItemInfo.
            ' The caption and layout are then rebuilt from it, so the record must be complete when
            ' it is assigned.
            _ItemInfo = value
            ItemText = _ItemInfo.mstrName
            init()
        End Set
    End Property

    ''' <summary>選択タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SelectedType() As SelectType
        Get
            Return _SelectedType
        End Get
        Set(ByVal value As SelectType)
            ' The value is stored before the Select, so the getter returns it even when it matches
            ' no case. Such a value leaves the visibility of every part unchanged.
            _SelectedType = value
            ' The two layouts are exact complements. From-To shows the name label, both boxes,
            ' both combos, their labels and the wave. Multi shows only the selection label and the
            ' name button, which carries the same caption because ItemText writes both.
            Select Case value
                Case SelectType.FromTo
                    lblName.Visible = True
                    txtFrom.Visible = True
                    txtTo.Visible = True
                    lblFrom.Visible = True
                    lblTo.Visible = True
                    lblWave.Visible = True
                    cboFrom.Visible = True
                    cboTo.Visible = True
                    lblMultiSelect.Visible = False
                    btnName.Visible = False
                Case SelectType.Multi
                    lblName.Visible = False
                    txtFrom.Visible = False
                    txtTo.Visible = False
                    lblFrom.Visible = False
                    lblTo.Visible = False
                    lblWave.Visible = False
                    cboFrom.Visible = False
                    cboTo.Visible = False
                    lblMultiSelect.Visible = True
                    btnName.Visible = True
            End Select
        End Set
    End Property

    ''' <summary>オブジェクトを初期設定をする
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub init()
        ' Shown again here, as a reload may follow a line that hid it below.
        Me.Visible = True
        With ItemInfo
            ' Per the CSV column comment, flag 1 is the From-To search and 10 and 11 are the two
            ' multi-select searches. Any other value hides the control, including 2 and the 0 set
            ' for an empty CSV line. Tab order and position are still applied after the If.
            If .mintFlag = 1 Then
                '選択タイプ(From-To)
                SelectedType = ItemControl.SelectType.FromTo
                ' Each item uses two tab slots. Index n gives From 2n-1 and To 2n, so index 3
                ' gives 5 and 6. From therefore precedes To, and items tab in index order.
                txtFrom.TabIndex = ItemInfo.mintIndex * 2 - 1
                ' CBool maps any nonzero mintTabStop to True. A zero value also makes
                ' txtFromTo_Enter pass focus onward.
                txtFrom.TabStop = CBool(ItemInfo.mintTabStop)
                txtTo.TabIndex = ItemInfo.mintIndex * 2
                txtTo.TabStop = CBool(ItemInfo.mintTabStop)

                'DB属性設定
                txtFrom.NnsMaxByte = ItemInfo.mintNnsMaxByte
                ' One byte count from the CSV sets both the Nns byte limit and the plain MaxLength
                ' of each box.
                txtFrom.MaxLength = ItemInfo.mintNnsMaxByte
                txtTo.NnsMaxByte = ItemInfo.mintNnsMaxByte
                txtTo.MaxLength = ItemInfo.mintNnsMaxByte

                '初期Fromを使って場合
                txtFrom.NnsMinValue = ItemInfo.mlngInitFrom
                ' The initial From and To are also set as the minimum and maximum of both boxes.
                ' Initial values 1 and 999 make 1 to 999 the configured range of either box.
                txtFrom.NnsMaxValue = ItemInfo.mlngInitTo
                txtTo.NnsMinValue = ItemInfo.mlngInitFrom
                txtTo.NnsMaxValue = ItemInfo.mlngInitTo

                ' This runs after SelectedType has made the To parts visible, so a zero flag hides
                ' them again. Setting SelectedType to FromTo afterwards would show them once more.
                If ItemInfo.mintToTxtFlag = 0 Then
                    'to 項目を使わない
                    lblTo.Visible = False
                    txtTo.Visible = False
                    cboTo.Visible = False
                    lblWave.Visible = False
                End If

                ' Both boxes start filled with the initial values. The Validating handlers put
                ' these same values back when a box is left empty.
                txtFrom.Text = ItemInfo.mlngInitFrom.ToString()
                txtTo.Text = ItemInfo.mlngInitTo.ToString()
                lblFrom.Text = String.Empty
                lblTo.Text = String.Empty

            ElseIf ItemInfo.mintFlag = 10 Or ItemInfo.mintFlag = 11 Then
                '選択タイプ(複数選択)
                SelectedType = ItemControl.SelectType.Multi
                ' Clearing Text and Tag drops any selection held from a previous load of this
                ' control.
                lblMultiSelect.Text = String.Empty
                lblMultiSelect.Tag = Nothing
                ' The button takes the odd tab slot, the same one the From box takes in the range
                ' layout.
                btnName.TabIndex = ItemInfo.mintIndex * 2 - 1
                btnName.TabStop = CBool(ItemInfo.mintTabStop)
            Else
                Me.Visible = False
            End If

            ' The control itself also takes the odd slot, so tabbing between item controls on the
            ' form follows the item index.
            Me.TabIndex = ItemInfo.mintIndex * 2 - 1
            Me.TabStop = CBool(ItemInfo.mintTabStop)
            ' The position comes straight from the X and Y columns of the CSV line and is relative
            ' to the parent.
            Me.Top = ItemInfo.mintPosY
            Me.Left = ItemInfo.mintPosX
        End With
    End Sub

    ''' <summary>CSV⇒項目情報に設定する
    ''' </summary>
    ''' <param name="csv">項目1行分のCSV情報</param>
    ''' <remarks></remarks>
    Public Sub setCsvToItemInfo(ByVal csv As String)
        ' An empty or Nothing line keeps every other field of the previous item but sets the flag
        ' to 0, so init hides the control. The caption is still refreshed from the kept name.
        If String.IsNullOrEmpty(csv) Then
            _ItemInfo.mintFlag = 0
        Else
            With _ItemInfo
                ' Fields are taken by position, and column 0 is not read. A line with fewer than
                ' 19 columns throws IndexOutOfRangeException. A non-numeric value in a numeric
                ' column throws InvalidCastException, after the fields before it have already been
                ' overwritten. Values cannot contain commas, since Split ignores quoting.
                Dim values() As String = csv.Split(","c)
                .mstrName = values(1)                         '項目名称
                .mintFlag = CInt(values(2))                      '検索方法(1:境界点検索（From-To）、2:定型点検索、10:複数選択検索、11:複数選択No指定検索)
                .mintKey = CInt(values(3))                       'キー位置(記述の仕方が不明)
                .mintPosX = CInt(values(4))                      '位置X
                .mintPosY = CInt(values(5))                      '位置Y
                .mintIndex = CInt(values(6))                      'タブインデックス
                .mintTabStop = CInt(values(7))                      'タブストップ
                .mintHome = CInt(values(8))                      '「home」キー
                .mintOrder = CInt(values(9))                      '優先順位
                .mintNoteFlag = CInt(values(10))                     '注釈含む(1:注釈含み、-1:注釈無し)
                .mstrNoteContents = values(11)                 '注釈内容
                .mintToTxtFlag = CInt(values(12))                     'Toテキスト使用可否フラグ
                .mlngInitFrom = CLng(values(13))                     '初期From
                .mlngInitTo = CLng(values(14))                     '初期To
                ' Columns 15 to 18 hold the byte limit used by init and the copy flag read in
                ' txtFrom_Validating. They also hold two memo texts, and Memo1 is shown when
                ' either box is entered.
                .mintNnsMaxByte = CInt(values(15))
                .mintCopyFlag = CInt(values(16))
                .mstrMemo1 = values(17)
                .mstrMemo2 = values(18)
            End With
        End If

        ' The caption is set before init so the label and the button both carry the name,
        ' whichever layout init picks.
        ItemText = _ItemInfo.mstrName

        'オブジェクトを初期設定をする
        init()
    End Sub

    ''' <summary>From用のテキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property FromText() As NnsTextBox.NnsTextBox
        Get
            ' These accessors hand out the inner controls, so the host can read or style them
            ' directly without going through ItemInfo.
            Return Me.txtFrom
        End Get
    End Property

    ''' <summary>To用のテキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property ToText() As NnsTextBox.NnsTextBox
        Get
            Return Me.txtTo
        End Get
    End Property

    ''' <summary>From用のコンボボックス
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property FromComboBox() As ComboBox
        Get
            Return Me.cboFrom
        End Get
    End Property

    ''' <summary>To用のコンボボックス
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property ToComboBox() As ComboBox
        Get
            Return Me.cboTo
        End Get
    End Property

    ''' <summary>名称用のラベル
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property NameLabel() As Label
        Get
            Return Me.lblName
        End Get
    End Property

    ''' <summary>From用のラベル
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property FromLabel() As Label
        Get
            Return Me.lblFrom
        End Get
    End Property

    ''' <summary>To用のラベル
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property ToLabel() As Label
        Get
            Return Me.lblTo
        End Get
    End Property

    ''' <summary>「～」用のラベル
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property WaveLabel() As Label
        Get
            Return Me.lblWave
        End Get
    End Property

    ''' <summary>複数選択の時の選択されている項目用のラベル
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property MultiSelectLabel() As Label
        Get
            Return Me.lblMultiSelect
        End Get
    End Property

    ''' <summary>複数選択の際に使うボタン
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property NameButton() As Button
        Get
            Return Me.btnName
        End Get
    End Property

#Region "プロパティ"
    ''' <summary>項目名称
    ''' </summary>
    ''' <value>項目名称</value>
    ''' <remarks></remarks>
    Public Property ItemText() As String
        Get
            ' The caption is read back from the label only. The setter writes the label and the
            ' button together so both layouts show the same name.
            Return Me.lblName.Text
        End Get
        Set(ByVal value As String)
            Me.lblName.Text = value
            Me.btnName.Text = value
        End Set
    End Property

    ''' <summary>指定した値が入力できないユーザーコントロール
    ''' </summary>
    ''' <value>
    ''' ノーマル  :すべての文字が入力可能
    ''' ﾅﾝﾊﾞｰ   :数字のみ入力可能
    ''' </value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsMode() As NnsTextBox.NnsTextBox.USE_MODE
        Get
            ' The Nns properties below share one pattern. The setter writes both boxes and the
            ' getter reports only the From box. A change made on txtTo through ToText therefore
            ' does not show up here.
            Return Me.txtFrom.NnsMode
        End Get
        Set(ByVal value As NnsTextBox.NnsTextBox.USE_MODE)
            Me.txtFrom.NnsMode = value
            Me.txtTo.NnsMode = value
        End Set
    End Property

    ''' <summary>指定した文字モードのみ入力可能とする
    ''' </summary>
    ''' <value>
    ''' ﾄｸﾁｮｳﾅｼ :すべての文字が入力可能
    ''' ﾋﾞｯｸﾞﾗﾃｨﾝ   :大文字(半角英数)のみ入力可能
    ''' ｽﾓｰﾙﾗﾀｼﾞｨﾝ   :小文字(半角英数)のみ入力可能
    ''' ﾆﾎﾝｺﾞ :２バイト文字(全角文字)のみ入力可能
    ''' ﾋﾝｶｸ    :半角文字のみ入力可(ｶﾅも含む)
    ''' ﾊﾝｶｸｶﾅ :半角カナのみ入力可能
    ''' </value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsCharMode() As NnsTextBox.NnsTextBox.CHAR_MODE
        Get
            Return Me.txtFrom.NnsCharMode
        End Get
        Set(ByVal value As NnsTextBox.NnsTextBox.CHAR_MODE)
            Me.txtFrom.NnsCharMode = value
            Me.txtTo.NnsCharMode = value
        End Set
    End Property

    ''' <summary>小数点の桁数を設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsDecimal() As Integer
        Get
            Return Me.txtFrom.NnsDecimal
        End Get
        Set(ByVal value As Integer)
            ' A negative digit count is ignored, and both boxes keep their current setting.
            If (value >= 0) Then
                Me.txtFrom.NnsDecimal = value
                Me.txtTo.NnsDecimal = value
            End If
        End Set
    End Property

    ''' <summary>マイナス値を入力する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsMinus() As Boolean
        Get
            Return Me.txtFrom.Nnsﾏｲﾅｽ
        End Get
        Set(ByVal value As Boolean)
            Me.txtFrom.Nnsﾏｲﾅｽ = value
            Me.txtTo.Nnsﾏｲﾅｽ = value
        End Set
    End Property

    ''' <summary>入力したデータに書式を設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsFormat() As String
        Get
            Return Me.txtFrom.NnsFormat
        End Get
        Set(ByVal value As String)
            Me.txtFrom.NnsFormat = value
            Me.txtTo.NnsFormat = value
        End Set
    End Property

    ''' <summary>入力規制に合わない場合に表示されるメッセージ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [NnsMsg]() As String
        Get
            Return Me.txtFrom.NnsMsg
        End Get
        Set(ByVal value As String)
            Me.txtFrom.NnsMsg = value
            Me.txtTo.NnsMsg = value
        End Set
    End Property

    ''' <summary>フォーカス移動時に内容を選択する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsSelAll() As Boolean
        Get
            Return Me.txtFrom.NnsSelAll
        End Get
        Set(ByVal value As Boolean)
            Me.txtFrom.NnsSelAll = value
            Me.txtTo.NnsSelAll = value
        End Set
    End Property

    ''' <summary>最大バイト数を超えた時、
    ''' 次の項目にフォーカスを移す
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsNextFocus() As Boolean
        Get
            Return Me.txtFrom.NnsNextFocus
        End Get
        Set(ByVal value As Boolean)
            Me.txtFrom.NnsNextFocus = value
            Me.txtTo.NnsNextFocus = value
        End Set
    End Property

    ''' <summary>8bitカウントの使用値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsMaxByte() As Integer
        Get
            Return Me.txtFrom.NnsMaxByte
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) Then
                Me.txtFrom.NnsMaxByte = value
                Me.txtTo.NnsMaxByte = value
            End If
        End Set
    End Property

    ''' <summary>最小値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsMinValue() As Decimal
        Get
            Return Me.txtFrom.NnsMinValue
        End Get
        Set(ByVal value As Decimal)
            If IsNumeric(value) Then
                Me.txtFrom.NnsMinValue = value
                Me.txtTo.NnsMinValue = value
            End If
        End Set
    End Property

    ''' <summary>最大値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NnsMaxValue() As Decimal
        Get
            Return Me.txtFrom.NnsMaxValue
        End Get
        Set(ByVal value As Decimal)
            If IsNumeric(value) Then
                Me.txtFrom.NnsMaxValue = value
                Me.txtTo.NnsMaxValue = value
            End If
        End Set
    End Property

    ''' <summary>項目が空の場合の初期値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [NnsDefault]() As String
        Get
            Return Me.txtFrom.NnsDefault
        End Get
        Set(ByVal value As String)
            Me.txtFrom.NnsDefault = value
            Me.txtTo.NnsDefault = value
        End Set
    End Property

    ''' <summary>入力を許可する文字
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [NnsOnlyChar]() As String
        Get
            Return Me.txtFrom.NnsOnlyChar
        End Get
        Set(ByVal value As String)
            Me.txtFrom.NnsOnlyChar = value
            Me.txtTo.NnsOnlyChar = value
        End Set
    End Property

    ''' <summary>項目が入力されているかどうか
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [NnsExitCheck]() As Boolean
        Get
            Return Me.txtFrom.NnsExitCheck
        End Get
        Set(ByVal value As Boolean)
            Me.txtFrom.NnsExitCheck = value
            Me.txtTo.NnsExitCheck = value
        End Set
    End Property

    ''' <summary><para>Validating・・・NGの場合はTrue</para>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property [NnsErrValue]() As Boolean
        Get
            ' This reads True only when both boxes report an error at once. A failure in one box
            ' alone reads as False.
            Return Me.txtFrom.NnsErrValue And Me.txtTo.NnsErrValue
        End Get
        Set(ByVal value As Boolean)
            Me.txtFrom.NnsErrValue = value
            Me.txtTo.NnsErrValue = value
        End Set
    End Property
#End Region

#Region "イベント"
    Private Sub txtFrom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFrom.DoubleClick
        ShowMaster()
    End Sub

    Private Sub txtTo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTo.DoubleClick
        ShowMaster()
    End Sub

    Private Sub lblName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblName.MouseClick
        ShowMaster()
    End Sub

    Private Sub cboFrom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cboFrom.Click
        ShowMaster()
    End Sub

    Private Sub cboTo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cboTo.Click
        ShowMaster()
    End Sub

    Private Sub ShowMaster()
        With ItemInfo
            If .mintHome > 0 Then
            End If
        End With
    End Sub

    ''' <summary>From項目でデータ検証時に発生
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFrom_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFrom.Validating

        ' The flag is cleared on entry, so afterwards it reflects only this validation.
        gblnERR_On = False

        ' The From box is recorded in the shared gconCONTROL as the control under validation.
        gconCONTROL = txtFrom

        DebugLog(ItemText)

        ' All checks are skipped when gblnChk_Cancel is set, as it is after a tab-stop skip or an
        ' earlier failed box. They are also skipped when this box already reports an error.
        If (gblnChk_Cancel = True Or txtFrom.NnsErrValue = True) Then
        ElseIf txtFrom.Text = Nothing Then
            ' An empty From gets the initial From back, and Cancel keeps focus in the box. With an
            ' initial value of 1, "1" is restored and the caret stays in From.
            txtFrom.Text = ItemInfo.mlngInitFrom
            e.Cancel = True
            gblnERR_On = True
        ElseIf ItemInfo.mintCopyFlag = 1 Then
            ' With copy flag 1, a nonzero From is mirrored into To, so From 120 sets To to 120. A
            ' zero From leaves To as it was. Long.Parse throws FormatException on text that is not
            ' an integer.
            If Long.Parse(txtFrom.Text) = 0 Then
            Else
                txtTo.Text = txtFrom.Text
            End If
        End If

        gblnFromTo = False
        ' The box's own error state is carried into the next validation. After a failing From, the
        ' To handler skips its checks.
        gblnChk_Cancel = txtFrom.NnsErrValue
    End Sub

    ''' <summary>To項目でデータ検証時に発生
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtTo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTo.Validating

        gblnERR_On = False

        ' Unlike the From handler, this records whichever control is active at validation time
        ' rather than the To box itself.
        gconCONTROL = Me.ActiveControl
        DebugLog(ItemText)

        ' This is the same skip rule as in the From handler.
        If (gblnChk_Cancel = True Or txtTo.NnsErrValue = True) Then
        Else
            ' An empty To gets the initial To back and focus is held. The range check below still
            ' runs against the refilled value.
            If txtTo.Text = Nothing Then
                txtTo.Text = ItemInfo.mlngInitTo
                e.Cancel = True
                gblnERR_On = True
            End If
            '大小チェック
            If CLng(txtFrom.Text) > CLng(txtTo.Text) Then
                ' A From greater than To, such as 50 and 10, keeps focus in To and sets the error
                ' flag. CLng throws if either text is empty or not numeric.
                With gobjCommDB
                    ' The footer text is shown only when FncGET_MSG returns True. The cancel and
                    ' the error flag below apply either way.
                    If .FncGET_MSG(16, 16) Then       '入力が正しくありません。
                        ShowFooterMessage(.mstrMsg_1)
                    End If
                    e.Cancel = True
                    gblnERR_On = True
                End With
            Else
                ' A passing range clears any earlier footer message, and the error flag stays only
                ' for an empty To filled in above.
                ShowFooterMessage(String.Empty)
                gblnERR_On = e.Cancel
            End If
        End If
        ' As in the From handler, this box's error state decides whether the next validation is
        ' skipped.
        gblnChk_Cancel = txtTo.NnsErrValue
    End Sub

    ''' <summary>フッターメセージ表示
    ''' </summary>
    ''' <param name="msg">表示内容</param>
    ''' <remarks></remarks>
    Private Sub ShowFooterMessage(ByVal msg As String)
        ' DirectCast throws InvalidCastException when the control sits on any other form. A
        ' control without a parent form fails on the member access that follows.
        Dim frm As FrmH1003FT = DirectCast(ParentForm, FrmH1003FT)
        With frm
            .CntFP.mcntFPstrMsg = msg
            .CntFP.cntsubFP_Disp(5)
        End With
    End Sub

    ''' <summary>注釈メセージ表示
    ''' </summary>
    ''' <param name="msg">表示内容</param>
    ''' <remarks></remarks>
    Private Sub ShowMemo1(ByVal msg As String)
        ' This has the same host requirement and writes the item's memo to the parent form's
        ' lblMemo1.
        Dim frm As FrmH1003FT = DirectCast(ParentForm, FrmH1003FT)
        With frm
            .lblMemo1.Text = msg
        End With
    End Sub

    Private Sub btnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnName.Click
        ' The user control is passed as sender instead of the button, so a handler can reach this
        ' item's properties from sender.
        RaiseEvent buttonClick(Me, e)
    End Sub

    Private Sub txtFromTo_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtTo.Enter, txtFrom.Enter
        ' A zero tab-stop item cannot keep the caret. Entering either box sets gblnChk_Cancel so
        ' the next Validating skips its checks. Focus then moves forward to the next tab-stop
        ' control, searching nested controls and wrapping at the end.
        If ItemInfo.mintTabStop = 0 Then
            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, True, True, True, True)
        Else
            ' Otherwise the item's first memo is shown on the parent form as the box is entered.
            ShowMemo1(ItemInfo.mstrMemo1)
        End If
    End Sub

    Private Sub btnName_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles btnName.PreviewKeyDown
        Select Case e.KeyCode
            ' Marking the arrows, Home, Next (Page Down) and Prior (Page Up) as input keys
            ' delivers them to the button's key events. Without this the form would use them for
            ' focus navigation.
            Case Keys.Up, Keys.Down, Keys.Right, Keys.Left, Keys.Home, Keys.Next, Keys.Prior
                e.IsInputKey = True
        End Select
    End Sub

    ''' <summary>
    ''' When a box's Validating cancels a move into this control, Mono records that box, which lies in
    ''' another control, as this control's ActiveControl. Focus given to this control then selects its
    ''' own first box instead of failing on that box.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_SETFOCUS is the standard Win32 message sent when a window gains keyboard focus.
        Const WM_SETFOCUS As Integer = &H7
        If m.Msg = WM_SETFOCUS AndAlso ActiveControl IsNot Nothing AndAlso Not Contains(ActiveControl) Then
            ' The search goes forward from the start, takes tab-stop children only, includes
            ' nested controls and does not wrap, so the first box is selected. The base handler is
            ' skipped for this message.
            SelectNextControl(Nothing, True, True, True, False)
            Exit Sub
        End If
        ' All other messages, and WM_SETFOCUS while ActiveControl is empty or a child of this
        ' control, take the default path.
        MyBase.WndProc(m)
    End Sub
#End Region
End Class
