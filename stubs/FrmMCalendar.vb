' Stands in for the company's calendar dialog (FrmMCalendar.mFrmMCalendar).
' Callers set up mclMCalender1 (a MonthCalendar: FirstDayOfWeek, SelectionEnd ...) and the position, then
' ShowDialog. Clicking a day, Enter or OK chooses it (mblnOutFlag True, mdtmOutDate); Esc or Cancel does not.
Namespace FrmMCalendar
    Public Class mFrmMCalendar
        Inherits System.Windows.Forms.Form

        Public mblnOutFlag As Boolean
        Public mdtmOutDate As Date
        Public mclMCalender1 As New MonthCalendar
        Public btnOK As New Button
        Public btnCancel As New Button

        Public Sub New()
            Me.StartPosition = FormStartPosition.Manual
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MinimizeBox = False : Me.MaximizeBox = False
            Me.KeyPreview = True
            mclMCalender1.MaxSelectionCount = 1
            ' Mono draws no day numbers with its default font (DejaVu Sans); the CJK font gives cells tall enough.
            mclMCalender1.Font = New Font("Noto Sans CJK JP", 9)
            mclMCalender1.Location = New Point(4, 4)
            Me.Controls.Add(mclMCalender1)
            Dim intTop As Integer = mclMCalender1.Bottom + 6
            btnOK.Text = "OK" : btnOK.SetBounds(4, intTop, 80, 24)
            btnCancel.Text = "キャンセル" : btnCancel.SetBounds(90, intTop, 80, 24)
            btnCancel.DialogResult = DialogResult.Cancel
            Me.Controls.Add(btnOK) : Me.Controls.Add(btnCancel)
            Me.CancelButton = btnCancel
            Me.ClientSize = New Size(Math.Max(mclMCalender1.Right, btnCancel.Right) + 4, btnCancel.Bottom + 4)
            AddHandler btnOK.Click, AddressOf btnOK_Click
            AddHandler mclMCalender1.DateSelected, AddressOf btnOK_Click
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            mblnOutFlag = False
            MyBase.OnLoad(e)
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            mdtmOutDate = mclMCalender1.SelectionStart.Date
            mblnOutFlag = True
            Me.DialogResult = DialogResult.OK
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                btnOK_Click(Me, EventArgs.Empty)
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class
End Namespace
