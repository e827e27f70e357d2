' Stands in for the company's master look-up dialog (frmMASTER_GET.mfrmMASTER_GET, also the type of gFrmMs_Get).
' Lists code + name of one master (mintInMaster: 3 stores TENPO, 5 departments BUMON, 13 other names SNAME with
' MAIN = mintInMasterSub, 14 staff TANTO, 24 zip codes ZIPMF) of company mintInKaisya, within the code ranges
' of the conditions whose flag is set. Double-click, Enter or OK chooses a row (mblnOutFlag True, mlngOutCD,
' mstrOutNM); Esc or Cancel leaves mblnOutFlag False.
Namespace frmMASTER_GET
    Public Class mfrmMASTER_GET
        Inherits System.Windows.Forms.Form

        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        Public lblCond As New Label
        Public dgvList As New DataGridView
        Public btnOK As New Button
        Public btnCancel As New Button
        Public mdtbList As DataTable

        Public Sub New()
            Me.Text = "マスター検索"
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ClientSize = New Size(420, 420)
            Me.KeyPreview = True
            lblCond.Dock = DockStyle.Top
            lblCond.Height = 24
            With dgvList
                .Dock = DockStyle.Fill
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End With
            Dim pnl As New Panel
            pnl.Dock = DockStyle.Bottom
            pnl.Height = 36
            btnOK.Text = "OK" : btnOK.SetBounds(230, 6, 85, 24)
            btnCancel.Text = "キャンセル" : btnCancel.SetBounds(325, 6, 85, 24)
            btnCancel.DialogResult = DialogResult.Cancel
            pnl.Controls.Add(btnOK) : pnl.Controls.Add(btnCancel)
            Me.Controls.Add(dgvList)
            Me.Controls.Add(lblCond)
            Me.Controls.Add(pnl)
            Me.CancelButton = btnCancel
            AddHandler btnOK.Click, AddressOf btnOK_Click
            AddHandler dgvList.CellDoubleClick, AddressOf dgvList_CellDoubleClick
        End Sub

        ' Reads the rows of the chosen master into mdtbList (columns CD, NM) in code order.
        Public Sub subList_Get()
            Dim strSQL As String
            Dim blnKaisya As Boolean = True
            Select Case mintInMaster
                Case 3 : strSQL = "SELECT CD, NM FROM TENPO WHERE KAISYA = :KAISYA AND DELDATE = 0"
                Case 5 : strSQL = "SELECT CD, NM FROM BUMON WHERE KAISYA = :KAISYA AND DELDATE = 0"
                Case 13 : strSQL = "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND DELDATE = 0"
                Case 14 : strSQL = "SELECT CD, NM FROM TANTO WHERE KAISYA = :KAISYA AND DELDATE = 0"
                Case 24 : strSQL = "SELECT CD, NM FROM ZIPMF WHERE 1 = 1" : blnKaisya = False
                Case Else : strSQL = Nothing
            End Select
            mdtbList = New DataTable
            mdtbList.Columns.Add("CD", GetType(Long))
            mdtbList.Columns.Add("NM", GetType(String))
            If strSQL Is Nothing Then Exit Sub
            If mblnInCond1_Flag Then strSQL &= " AND CD BETWEEN :F1 AND :T1"
            If mblnInCond2_Flag Then strSQL &= " AND CD BETWEEN :F2 AND :T2"
            If mintInMaster = 13 Then strSQL = Replace(strSQL, " AND CD BETWEEN", " AND SUB BETWEEN")
            strSQL &= " ORDER BY CD"
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand(strSQL, mcnnMate)
            If blnKaisya Then cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintInKaisya))
            If mintInMaster = 13 Then cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":MAIN", mintInMasterSub))
            If mblnInCond1_Flag Then
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":F1", mlngInCond1_From))
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":T1", mlngInCond1_To))
            End If
            If mblnInCond2_Flag Then
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":F2", mlngInCond2_From))
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":T2", mlngInCond2_To))
            End If
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    mdtbList.Rows.Add(CLng(rd("CD")), rd("NM").ToString)
                End While
            End Using
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            mblnOutFlag = False
            lblCond.Text = ""
            If mblnInCond1_Flag Then lblCond.Text = mstrInCond1_Name & " " & mlngInCond1_From & " - " & mlngInCond1_To
            If mblnInCond2_Flag Then lblCond.Text &= "  " & mstrInCond2_Name & " " & mlngInCond2_From & " - " & mlngInCond2_To
            subList_Get()
            dgvList.DataSource = mdtbList
            dgvList.Columns("CD").HeaderText = "コード"
            dgvList.Columns("NM").HeaderText = "名称"
            dgvList.Columns("CD").FillWeight = 30
            dgvList.Columns("CD").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvList.Columns("NM").SortMode = DataGridViewColumnSortMode.NotSortable
            MyBase.OnLoad(e)
        End Sub

        ' Chooses the row at intRow and closes the dialog.
        Public Sub subOut_Set(ByVal intRow As Integer)
            If intRow < 0 OrElse intRow >= mdtbList.Rows.Count Then Exit Sub
            mlngOutCD = CLng(mdtbList.Rows(intRow)("CD"))
            mstrOutNM = mdtbList.Rows(intRow)("NM").ToString
            mblnOutFlag = True
            Me.DialogResult = DialogResult.OK
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            If dgvList.CurrentRow IsNot Nothing Then subOut_Set(dgvList.CurrentRow.Index)
        End Sub

        Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            subOut_Set(e.RowIndex)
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
