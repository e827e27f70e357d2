''' <summary>
''' 顧客区分（その他名称 MAIN 91～97）の複数選択ダイアログ。
''' 区分の名称を一覧にし、チェックされたコードを返す。
''' </summary>
Public Class FrmFreeSelection
    Inherits System.Windows.Forms.Form

    ''' <summary>顧客区分。値がその他名称の MAIN（KMFSUB.MAIN）</summary>
    Public Enum FreeKbn
        No91 = 91
        No92 = 92
        No93 = 93
        No94 = 94
        No95 = 95
        No96 = 96
        No97 = 97
    End Enum

    ''' <summary>
    ''' The chosen category; its integer value is passed as the MAIN key each time ShowDialog loads
    ''' names.
    ''' </summary>
    Private mintFreeKbn As FreeKbn
    ''' <summary>
    ''' Supplied by the caller; ShowDialog overwrites its company and MAIN settings before every
    ''' load.
    ''' </summary>
    Private mobjSName As clsSName.mclsSName

    Private clbName As New CheckedListBox
    Private btnOK As New Button
    Private btnCancel As New Button

    Public Sub New(ByVal kbn As FreeKbn, ByVal objSName As clsSName.mclsSName)
        mintFreeKbn = kbn
        mobjSName = objSName

        With Me
            .FormBorderStyle = FormBorderStyle.FixedDialog
            .StartPosition = FormStartPosition.CenterParent
            .MaximizeBox = False
            .MinimizeBox = False
            .ShowInTaskbar = False
            .ClientSize = New Size(320, 360)
            .AcceptButton = btnOK
            .CancelButton = btnCancel
        End With

        clbName.SetBounds(10, 10, 300, 300)
        ' One click toggles a tick, rather than first selecting the row and then needing a second
        ' click.
        clbName.CheckOnClick = True

        btnOK.Text = "確定"
        btnOK.SetBounds(130, 320, 85, 28)
        ' Each button's DialogResult closes the modal dialog with OK or Cancel, so no click
        ' handlers are needed.
        btnOK.DialogResult = DialogResult.OK

        btnCancel.Text = "取消"
        btnCancel.SetBounds(225, 320, 85, 28)
        btnCancel.DialogResult = DialogResult.Cancel

        Me.Controls.AddRange(New Control() {clbName, btnOK, btnCancel})
    End Sub

    ''' <summary>
    ''' 区分の名称（SUB 1 以上）を一覧にし、selected のコードにチェックを付けて表示する。
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal title As String, ByVal selected As List(Of Integer)) As DialogResult
        Dim dtbName As New DataTable

        Me.Text = title

        ' CD is Int64 in this table; CInt below narrows each code to Integer for the returned
        ' list.
        dtbName.Columns.Add("CD", System.Type.GetType("System.Int64"))
        dtbName.Columns.Add("NM", System.Type.GetType("System.String"))
        With mobjSName
            .mintKaisya = gintIni会社
            .mintMain = CInt(mintFreeKbn)
            .fncSNAME_DataTable_Get_NM(dtbName)
        End With

        ' SUB 0 は区分自体の名称なので選択肢にしない
        clbName.Items.Clear()
        ' Sorting by CD lists codes in ascending numeric order, so code 3 comes before code 10.
        For Each dtr As DataRow In dtbName.Select("CD > 0", "CD")
            Dim intCd As Integer = CInt(dtr("CD"))
            ' A Nothing list means no item starts ticked.
            Dim blnChk As Boolean = selected IsNot Nothing AndAlso selected.Contains(intCd)
            clbName.Items.Add(New 区分名称(intCd, dtr("NM").ToString.Trim), blnChk)
        Next

        ' Items are rebuilt on every call, so ticks from an earlier showing are replaced by the
        ' selected list.
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>チェックされた名称（ラベル表示用）</summary>
    Public Overrides Function ToString() As String
        ' Names are joined in list order with plain commas and no spaces.
        Return String.Join(",", clbName.CheckedItems.Cast(Of 区分名称).Select(Function(x) x.mstrNM))
    End Function

    ''' <summary>チェックされたコード</summary>
    Public Function ToList() As List(Of Integer)
        ' Codes come back in list order, which is ascending because of the sort in ShowDialog.
        Return clbName.CheckedItems.Cast(Of 区分名称).Select(Function(x) x.mintCD).ToList
    End Function

    Private Class 区分名称
        Public mintCD As Integer
        Public mstrNM As String
        Public Sub New(ByVal intCd As Integer, ByVal strNm As String)
            mintCD = intCd
            mstrNM = strNm
        End Sub
        Public Overrides Function ToString() As String
            ' "#0" adds no padding, so code 5 is shown as "5" followed by a space and the trimmed
            ' name.
            Return Format(mintCD, "#0") & " " & mstrNM
        End Function
    End Class

End Class
