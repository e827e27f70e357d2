' Stands in for the company's function-key panel, cntFkeyPanel.cntFkeyPanel, and for
' cntFkeyPanel86.cntFkeyPanel86, which is the same control under its other name: a row of twelve
' keys (F1-F12, or keys 13-24 while the Shift row is shown), a message line and a progress bar.
' A key press (cntFkey_Down_Chk from the form's KeyDown, or a click) raises cntFkey_Down(key number)
' when that key is enabled.
Namespace cntFkeyPanel

    Public Class cntFkeyPanel
        Inherits UserControl

        ''' <summary>有効なキーが押された (e = キー番号 1-24、13-24 はShift段)</summary>
        Public Event cntFkey_Down(ByVal e As Integer)

        ''' <summary>キーごとの使用可否 (1-24)</summary>
        Public mcntFPintF_FUNC(24) As Boolean
        ''' <summary>キーの上段表示 ("F1" など)</summary>
        Public mcntFPstrL_NAME(24) As String
        ''' <summary>キーの機能名 ("終了" など)</summary>
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        ''' <summary>メッセージ行 (cntsubFP_Disp(5) で表示)</summary>
        Public mcntFPstrMsg As String = ""
        ''' <summary>進捗バー (0) 最大値 (1) 現在値 (cntsubFP_Disp(6) で表示、最大値 0 で隠す)</summary>
        Public mcntFPintPbar(1) As Integer

        Private mlblKey(12) As Label
        Private mlblMsg As New Label
        Private mpbrBar As New ProgressBar
        ' 1: keys 1-12 shown, 2: the Shift row (keys 13-24) shown
        Private mintDan As Integer = 1

        Public Sub New()
            SuspendLayout()
            TabStop = False
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mlblMsg.ForeColor = Color.Red
            Controls.Add(mlblMsg)
            mpbrBar.Visible = False
            Controls.Add(mpbrBar)
            For intI As Integer = 1 To 12
                mlblKey(intI) = New Label
                With mlblKey(intI)
                    .Tag = intI
                    .BorderStyle = BorderStyle.FixedSingle
                    .TextAlign = ContentAlignment.MiddleCenter
                End With
                AddHandler mlblKey(intI).Click, AddressOf subKey_Click
                Controls.Add(mlblKey(intI))
            Next
            ResumeLayout(False)
            mcntFP_Init()
        End Sub

        ''' <summary>全キーを未使用に戻し、表示を消す</summary>
        Public Sub mcntFP_Init()
            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = "F" & CStr((intI + 11) Mod 12 + 1)
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = Color.Black
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
            mintDan = 1
            cntsubFP_Disp(1)
            cntsubFP_Disp(5)
            cntsubFP_Disp(6)
        End Sub

        ''' <summary>表示: 1 キー1-12, 2 Shift段 (キー13-24), 5 メッセージ, 6 進捗バー</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1, 2
                    mintDan = intMode
                    For intI As Integer = 1 To 12
                        Dim intKey As Integer = intI + (mintDan - 1) * 12
                        With mlblKey(intI)
                            .Text = mcntFPstrL_NAME(intKey) & vbCrLf & mcntFPstrB_NAME(intKey)
                            If mcntFPintF_FUNC(intKey) Then
                                .BackColor = mcntFPcolBColor(intKey)
                                .ForeColor = mcntFPcolFColor(intKey)
                            Else
                                .BackColor = SystemColors.Control
                                .ForeColor = SystemColors.GrayText
                            End If
                        End With
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                Case 6
                    mpbrBar.Visible = (mcntFPintPbar(0) > 0)
                    If mpbrBar.Visible Then
                        mpbrBar.Maximum = mcntFPintPbar(0)
                        mpbrBar.Value = Math.Max(0, Math.Min(mcntFPintPbar(1), mcntFPintPbar(0)))
                    End If
            End Select
        End Sub

        ''' <summary>キー n (1-12 はShift段表示中なら 13-24) が使用可なら cntFkey_Down を起こす</summary>
        Public Sub cntFkey_Down_Chk(ByVal n As Integer)
            If mintDan = 2 AndAlso n >= 1 AndAlso n <= 12 Then n += 12
            If n < 1 OrElse n > 24 Then Exit Sub
            If mcntFPintF_FUNC(n) Then RaiseEvent cntFkey_Down(n)
        End Sub

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Like the forms do for a keyboard F-key: take the focus first so the field being left
            ' runs its checks, then press the key.
            Focus()
            cntFkey_Down_Chk(CInt(CType(sender, Label).Tag))
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If mlblKey(12) Is Nothing Then Exit Sub
            ' Message line on top (progress bar at its right end), then twelve keys in groups of four.
            Dim intLine As Integer = Math.Max(18, Height \ 4)
            Dim intGap As Integer = 8
            Dim intW As Integer = Math.Max(1, (Width - 4 - intGap * 2) \ 12)
            mlblMsg.SetBounds(2, 0, Math.Max(1, Width - 8 - Width \ 4), intLine)
            mpbrBar.SetBounds(Width - 2 - Width \ 4, 2, Width \ 4, intLine - 4)
            For intI As Integer = 1 To 12
                mlblKey(intI).SetBounds(2 + (intI - 1) * intW + ((intI - 1) \ 4) * intGap, intLine + 2, intW - 2, Height - intLine - 4)
            Next
        End Sub

    End Class

End Namespace

Namespace cntFkeyPanel86

    ''' <summary>The same panel under the name the settings and list screens use.</summary>
    Public Class cntFkeyPanel86
        Inherits Global.cntFkeyPanel.cntFkeyPanel
    End Class

End Namespace
