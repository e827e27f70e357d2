Namespace KmfList
Public Class FrmCsvForMail

    Private mstrFile As String = ""

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Sub New(ByVal strFileName As String)
        Me.New()
        mstrFile = strFileName
    End Sub

    Private Sub FrmCsvForMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lblCountAll.Text = ""
        Me.lblCountSalire.Text = ""
        Me.lblCountLato.Text = ""
        Me.lblCountErr.Text = ""

    End Sub

    Private Sub FrmCsvForMail_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Call SaveCsvForMail(mstrFile)

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    'メール用CSVファイル作成
    '------------------------------------------------------------------------
    Private Sub SaveCsvForMail(ByVal strFile As String)

        'メール用CSVファイル名
        '   (別の関数でファイルの存在チェックしているので、ここでのチェックは省略)
        Dim strUpper As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(strFile), System.IO.Path.GetFileName(strFile).ToUpper)
        Dim csvFileLato As String = strUpper.Replace(".CSV", "_ﾗﾄｶｰﾚ.csv")         'Latorre
        Dim csvFileSalire As String = strUpper.Replace(".CSV", "_サリア.csv")     'Saliore

        Dim csvRecord As New System.Text.StringBuilder()
        Dim csvBland As Integer
        Dim cntLato As Integer = 0      'ﾗﾄｶｰﾚ件数
        Dim cntSal As Integer = 0       'サリア件数
        Dim cntErr As Integer = 0       '無効件数

        Dim dbRow As DataRow

        Dim intToday As Integer = CInt(Today.ToString("yyyyMMdd"))

        '対象ファイルが存在した場合、削除してから作り直し
        If System.IO.File.Exists(csvFileLato) Then
            System.IO.File.Delete(csvFileLato)
        End If
        If System.IO.File.Exists(csvFileSalire) Then
            System.IO.File.Delete(csvFileSalire)
        End If

        'ブランドごとにREC生成
        'ー----------------------------
        Using swLato = New System.IO.StreamWriter(csvFileLato, True, System.Text.Encoding.Default)
            Using swSalire = New System.IO.StreamWriter(csvFileSalire, True, System.Text.Encoding.Default)

                'タイトルREC生成
                swLato.WriteLine("ブランド, メールアドレス, 名前,")
                swSalire.WriteLine("ブランド, メールアドレス, 名前,")

                For Each dbRow In gDBTable.Rows

                    'メールアドレスがない場合は無効データCount++(レコードは作成しない)
                    If dbRow("MAIL1") Is Nothing OrElse dbRow("MAIL1").ToString.IndexOf("@"c) = -1 Then

                        'Err件数++
                        cntErr += 1

                    ElseIf Not IsDBNull(dbRow("SKUBN1")) AndAlso CInt(dbRow("SKUBN1")) = 2 Then

                        'メルマガ拒否は無効データ件数++(レコードは作成しない)
                        'Err件数++
                        cntErr += 1

                    ElseIf IsDBNull(dbRow("YUKODATE")) OrElse CInt(dbRow("YUKODATE")) < intToday Then

                        '有効日が無効の場合は無効データ件数++(レコードは作成しない)
                        'Err件数++
                        cntErr += 1


                    Else

                        '有効データのみ

                        'ブランドコード判定
                        csvBland = CInt(dbRow("SKUBN3"))

                        csvRecord.Clear()

                        csvRecord.Append(csvBland.ToString() + ",")                                 'ブランドコード
                        csvRecord.Append(dbRow("MAIL1").ToString + ",")                             'メールアドレス
                        csvRecord.Append(dbRow("NM").ToString + ",")                                '顧客名

                        'ブランドに応じてCSVファイル書き分け
                        If csvBland = 1 Then

                            swLato.WriteLine(csvRecord.ToString())
                            cntLato += 1

                        ElseIf csvBland = 2 Then

                            swSalire.WriteLine(csvRecord.ToString())
                            cntSal += 1

                        Else

                            'Err件数++
                            cntErr += 1

                        End If

                    End If

                Next

            End Using
        End Using

        '有効レコードがない場合ファイル削除
        If System.IO.File.Exists(csvFileLato) AndAlso cntLato = 0 Then
            System.IO.File.Delete(csvFileLato)
        End If

        '有効レコードがない場合ファイル削除
        If System.IO.File.Exists(csvFileSalire) AndAlso cntSal = 0 Then
            System.IO.File.Delete(csvFileSalire)
        End If

        If cntLato = 0 And cntSal = 0 Then
            Me.lblMsg.Text = "有効な顧客データはありませんでした"
        Else
            Me.lblMsg.Text = "メール用のＣＳＶファイルを作成しました"
        End If

        Me.lblCountAll.Text = gDBTable.Rows.Count.ToString("#,##0")
        Me.lblCountLato.Text = cntLato.ToString("#,##0")
        Me.lblCountSalire.Text = cntSal.ToString("#,##0")
        Me.lblCountErr.Text = cntErr.ToString("#,##0")

        Me.Refresh()

    End Sub 'SaveCsvForMail

End Class
End Namespace
