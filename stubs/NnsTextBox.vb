' Stands in for the company's input text box: WelvolorTextBox.WelvolorTextBox holds the API and
' NnsTextBox.NnsTextBox is the same control under its other name. It refuses keys the mode does not
' allow, caps input in Shift_JIS bytes, keeps NnsErrValue True while the text breaks the rules,
' keeps the user in the box when leaving it with such text, formats on leaving and moves on with Enter.
Namespace WelvolorTextBox

    Public Class WelvolorTextBox
        Inherits TextBox

        ''' <summary>入力モード (別名は同じ値)</summary>
        Public Enum USE_MODE
            全て = 0
            なんでもOK = 0
            数値 = 1
            整数 = 1
            Number = 1
            Numeric = 1
            ﾅﾝﾊﾞｰ = 1
            日付 = 2
            日付モード = 2
            Hiduke = 2
            英数のみ = 3
            数値と文字 = 3
        End Enum

        ''' <summary>文字モード (英数 = 半角文字のみ、他は制限なし)</summary>
        Public Enum CHAR_MODE
            ﾄｸﾁｮｳﾅｼ = 0
            None = 0
            Freedom = 0
            なんでもOK = 0
            全て全半角 = 0
            禁止設定なし = 0
            英数 = 1
        End Enum

        ''' <summary>画面の初期化が済むまでは False: 離脱時のチェックをしない</summary>
        Public Shared NnsExitCheckSh As Boolean = False

        Private Shared mencSJIS As System.Text.Encoding
        Private mobjTip As ToolTip
        Private mintMaxByte As Integer = 0

        Public Property NnsMode As USE_MODE = USE_MODE.全て
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.ﾄｸﾁｮｳﾅｼ
        Public Property NnsDecimal As Integer = 0
        Public Property NnsDefault As String = ""
        ''' <summary>今のテキストが規則に反していれば True (テキストが変わるたびと離脱時に判定、空は正しい)</summary>
        Public Property NnsErrValue As Boolean = False
        Public Property NnsExitCheck As Boolean = True
        ''' <summary>離脱時、数値なら Format(値, NnsFormat) で書き直す</summary>
        Public Property NnsFormat As String = ""
        Public Property NnsMaxValue As Decimal = Decimal.MaxValue
        Public Property NnsMinValue As Decimal = 0D
        Public Property NnsMsg As String = ""
        ''' <summary>Enter で次のコントロールへ移る</summary>
        Public Property NnsNextFocus As Boolean = True
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean = True
        Public Property Nnsﾏｲﾅｽ As Boolean = False

        ''' <summary>Shift_JIS での最大バイト数 (0 = 制限なし)。変えると今のテキストを判定し直す</summary>
        Public Property NnsMaxByte As Integer
            Get
                Return mintMaxByte
            End Get
            Set(ByVal value As Integer)
                mintMaxByte = value
                NnsErrValue = fncErrChk()
            End Set
        End Property

        Public ReadOnly Property WelvolorErrValue As Boolean
            Get
                Return NnsErrValue
            End Get
        End Property

        '------------------------------------------------------------
        ' 判定
        '------------------------------------------------------------
        ''' <summary>Shift_JIS でのバイト数</summary>
        Private Function fncByte(ByVal strText As String) As Integer
            If mencSJIS Is Nothing Then mencSJIS = System.Text.Encoding.GetEncoding(932)
            Return mencSJIS.GetByteCount(strText)
        End Function

        ''' <summary>桁区切りを除いた値の文字列 (自由入力以外)。日付は区切りの / も除く (NnsMaxByte 8 = yyyymmdd)</summary>
        Private Function fncValueText() As String
            If NnsMode = USE_MODE.全て Then Return Text
            If NnsMode = USE_MODE.日付 Then Return Text.Replace("/", "")
            Return Text.Replace(",", "")
        End Function

        ''' <summary>1文字が入力できるか</summary>
        Private Function fncCharOK(ByVal c As Char) As Boolean
            If NnsOnlyChar <> "" AndAlso NnsOnlyChar.IndexOf(c) < 0 Then Return False
            If NnsCharMode = CHAR_MODE.英数 AndAlso AscW(c) > 126 Then Return False
            Select Case NnsMode
                Case USE_MODE.数値
                    Return (c >= "0"c AndAlso c <= "9"c) OrElse
                        (c = "-"c AndAlso Nnsﾏｲﾅｽ) OrElse (c = "."c AndAlso NnsDecimal > 0)
                Case USE_MODE.日付
                    Return (c >= "0"c AndAlso c <= "9"c) OrElse c = "/"c
                Case USE_MODE.英数のみ
                    Return AscW(c) < 128 AndAlso Char.IsLetterOrDigit(c)
            End Select
            Return True
        End Function

        ''' <summary>今のテキストが規則に反していれば True (空は正しい)</summary>
        Private Function fncErrChk() As Boolean
            Dim strV As String = fncValueText()
            Dim decV As Decimal

            If strV = "" Then Return False
            If NnsMaxByte > 0 AndAlso fncByte(strV) > NnsMaxByte Then Return True
            For Each c As Char In strV
                If NnsOnlyChar <> "" AndAlso NnsOnlyChar.IndexOf(c) < 0 Then Return True
                If NnsCharMode = CHAR_MODE.英数 AndAlso AscW(c) > 126 Then Return True
            Next

            Select Case NnsMode
                Case USE_MODE.数値
                    If Not Decimal.TryParse(strV, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint,
                                            Globalization.CultureInfo.InvariantCulture, decV) Then Return True
                    If decV < 0 AndAlso Not Nnsﾏｲﾅｽ Then Return True
                    If strV.Contains(".") AndAlso strV.Length - strV.IndexOf(".") - 1 > NnsDecimal Then Return True
                    Return decV < NnsMinValue OrElse decV > NnsMaxValue

                Case USE_MODE.日付
                    ' yyyymmdd or yyyy/mm/dd; the bounds themselves (0 and 99999999) mean "open".
                    strV = strV.Replace("/", "")
                    If strV.Length > 8 OrElse Not strV.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then Return True
                    decV = CDec(strV)
                    If decV = NnsMinValue OrElse decV = NnsMaxValue Then Return False
                    If strV.Length <> 8 Then Return True
                    Return Not IsDate(strV.Substring(0, 4) & "/" & strV.Substring(4, 2) & "/" & strV.Substring(6, 2)) OrElse
                        decV < NnsMinValue OrElse decV > NnsMaxValue

                Case USE_MODE.英数のみ
                    If Not strV.All(Function(c) AscW(c) < 128 AndAlso Char.IsLetterOrDigit(c)) Then Return True
                    ' A code made only of digits must also lie within the range.
                    If strV.All(Function(c) c >= "0"c AndAlso c <= "9"c) AndAlso Decimal.TryParse(strV, decV) Then
                        Return decV < NnsMinValue OrElse decV > NnsMaxValue
                    End If
            End Select
            Return False
        End Function

        '------------------------------------------------------------
        ' イベント
        '------------------------------------------------------------
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            NnsErrValue = fncErrChk()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                If Not fncCharOK(e.KeyChar) Then
                    e.Handled = True
                ElseIf NnsMaxByte > 0 Then
                    ' The text as it would be with the selection replaced by this character.
                    Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                    If NnsMode <> USE_MODE.全て Then strNew = strNew.Replace(",", "")
                    If fncByte(strNew) > NnsMaxByte Then e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            ' The form's own KeyDown handlers run first (they look at Enter before focus moves on).
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso Not e.Handled AndAlso NnsNextFocus Then
                e.SuppressKeyPress = True
                Dim ctlParent As Control = FindForm()
                If ctlParent Is Nothing Then ctlParent = Parent
                If ctlParent IsNot Nothing Then ctlParent.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            NnsErrValue = fncErrChk()
            If NnsErrValue Then
                If NnsExitCheckSh AndAlso NnsExitCheck Then
                    e.Cancel = True
                    If NnsMsg <> "" Then
                        If mobjTip Is Nothing Then mobjTip = New ToolTip()
                        mobjTip.Show(NnsMsg, Me, 0, Height, 2000)
                    End If
                End If
            Else
                If Text = "" AndAlso NnsDefault <> "" Then Text = NnsDefault
                If NnsFormat <> "" AndAlso Text <> "" AndAlso IsNumeric(Text) Then
                    Text = Format(CDec(Text), NnsFormat)
                End If
            End If
            MyBase.OnValidating(e)
            ' When the move was into another user control (ItemControl), Mono records this box as that
            ' control's active control and forgets it in its own; selecting it again sets both right.
            If e.Cancel Then BeginInvoke(New MethodInvoker(AddressOf Me.Select))
        End Sub

    End Class

End Namespace

Namespace NnsTextBox

    ''' <summary>The same control as WelvolorTextBox under the name most forms use.</summary>
    Public Class NnsTextBox
        Inherits Global.WelvolorTextBox.WelvolorTextBox
    End Class

End Namespace
