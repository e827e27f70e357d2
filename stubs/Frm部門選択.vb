' Stands in for the company's department choice dialog (Frm部門選択.mFrm部門選択, behind gFrm部門選択).
' Lists the live departments mintBumon_S..mintBumon_E of groups mintGroup_S..mintGroup_E (table BUMON, company
' from gobjcommDB's settings) with a tick each, pre-ticked from the last choice. OK fills
' mudtBUMON_SET(0..mintBumon_Max-1) in code order and sets mblnOutFlag; Cancel leaves the last choice as it was.
' mint部門選択 (10 free, 11 from the master) lists the same departments.
Namespace Frm部門選択
    Public Class mFrm部門選択
        Inherits System.Windows.Forms.Form

        Public Structure BUMON_SET
            Public blnBSEL As Boolean
            Public intCd As Integer
            Public strBNM As String
        End Structure

        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public gobjcommDB As clsCommDB.mclsCommDB
        Public mint部門選択 As Integer
        Public mstr名称 As String
        Public mintGroup_S As Integer
        Public mintGroup_E As Integer
        Public mintBumon_S As Integer
        Public mintBumon_E As Integer
        Public mintBumon_Max As Integer
        Public mudtBUMON_SET(0) As BUMON_SET
        Public mblnOutFlag As Boolean

        Public clbBumon As New CheckedListBox
        Public btnOK As New Button
        Public btnCancel As New Button
        Public mdtbBumon As DataTable

        Public Sub New()
            Me.StartPosition = FormStartPosition.CenterParent
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MinimizeBox = False : Me.MaximizeBox = False
            Me.ClientSize = New Size(320, 400)
            clbBumon.SetBounds(8, 8, 304, 346)
            clbBumon.CheckOnClick = True
            btnOK.Text = "OK" : btnOK.SetBounds(136, 366, 80, 24)
            btnCancel.Text = "キャンセル" : btnCancel.SetBounds(224, 366, 80, 24)
            btnCancel.DialogResult = DialogResult.Cancel
            Me.Controls.Add(clbBumon) : Me.Controls.Add(btnOK) : Me.Controls.Add(btnCancel)
            Me.CancelButton = btnCancel
            AddHandler btnOK.Click, AddressOf btnOK_Click
        End Sub

        ' Reads the departments to offer into mdtbBumon (CD, NM) in code order.
        Public Sub subBumon_Get()
            mdtbBumon = New DataTable
            mdtbBumon.Columns.Add("CD", GetType(Integer))
            mdtbBumon.Columns.Add("NM", GetType(String))
            Using rd = clsMaster.mclsMaster.fncReader(mcnnMate, "SELECT CD, NM FROM BUMON WHERE KAISYA = :p0 AND CD BETWEEN :p1 AND :p2 AND GRP BETWEEN :p3 AND :p4 AND DELDATE = 0 ORDER BY CD",
                                                      gobjcommDB.Xml初期設定.Xml会社, mintBumon_S, mintBumon_E, mintGroup_S, mintGroup_E)
                While rd.Read()
                    mdtbBumon.Rows.Add(CInt(rd("CD")), rd("NM").ToString)
                End While
            End Using
        End Sub

        ' The same object is shown again each time: reload the list and the ticks on every showing.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                mblnOutFlag = False
                Me.Text = mstr名称
                subBumon_Get()
                clbBumon.Items.Clear()
                For Each dr As DataRow In mdtbBumon.Rows
                    Dim blnSel As Boolean = False
                    For i As Integer = 0 To mintBumon_Max - 1
                        If mudtBUMON_SET(i).intCd = CInt(dr("CD")) Then blnSel = mudtBUMON_SET(i).blnBSEL
                    Next
                    clbBumon.Items.Add(Format(CInt(dr("CD")), "####0") & " " & dr("NM").ToString, blnSel)
                Next
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            mintBumon_Max = mdtbBumon.Rows.Count
            ReDim mudtBUMON_SET(Math.Max(mintBumon_Max - 1, 0))
            For i As Integer = 0 To mintBumon_Max - 1
                mudtBUMON_SET(i).intCd = CInt(mdtbBumon.Rows(i)("CD"))
                mudtBUMON_SET(i).strBNM = mdtbBumon.Rows(i)("NM").ToString
                mudtBUMON_SET(i).blnBSEL = clbBumon.GetItemChecked(i)
            Next
            mblnOutFlag = True
            Me.DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
