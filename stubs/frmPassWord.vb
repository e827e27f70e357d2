' Stands in for the company's password input dialog (frmPassWord.mfrmPassWord, behind gobjPassWord).
' Only reads a number: OK (or Enter) puts the typed number into mintPassWord; Cancel, Esc or text that is not a
' number leaves -1, which matches no stored password. The comparison stays with the caller.
Namespace frmPassWord
    Public Class mfrmPassWord
        Inherits System.Windows.Forms.Form

        Public mintPassWord As Integer
        Public txtPassWord As New TextBox
        Public btnOK As New Button
        Public btnCancel As New Button

        Public Sub New()
            Me.Text = "パスワード入力"
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MinimizeBox = False : Me.MaximizeBox = False
            Me.ClientSize = New Size(260, 80)
            Dim lbl As New Label
            lbl.Text = "パスワード:" : lbl.SetBounds(8, 12, 80, 20)
            txtPassWord.PasswordChar = "*"c
            txtPassWord.SetBounds(90, 10, 160, 20)
            btnOK.Text = "OK" : btnOK.SetBounds(80, 44, 80, 24)
            btnCancel.Text = "キャンセル" : btnCancel.SetBounds(170, 44, 80, 24)
            btnCancel.DialogResult = DialogResult.Cancel
            Me.Controls.Add(lbl) : Me.Controls.Add(txtPassWord)
            Me.Controls.Add(btnOK) : Me.Controls.Add(btnCancel)
            Me.AcceptButton = btnOK
            Me.CancelButton = btnCancel
            AddHandler btnOK.Click, AddressOf btnOK_Click
        End Sub

        ' The same object is shown again for each sign-in: start empty every time.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                mintPassWord = -1
                txtPassWord.Text = ""
                txtPassWord.Select()
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Integer.TryParse(txtPassWord.Text, mintPassWord) Then mintPassWord = -1
            Me.DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
