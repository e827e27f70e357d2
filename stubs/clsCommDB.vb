' Stands in for the company's common DB/utility class clsCommDB.mclsCommDB: the settings file
' INI\H1003FT_初期設定.xml, the database connection, the database clock, the messages of table MSG,
' the log file and the save dialog / line writer used for CSV and PDF output.
' Only the members H1003FT calls.
Namespace clsCommDB

    ''' <summary>
    ''' 初期設定ファイル (プログラムのフォルダ\INI\H1003FT_初期設定.xml, Shift_JIS) の内容。
    ''' Xmlオラクル は "ホスト:ポート/データベース"。空のパスはプログラムのフォルダを表す。
    ''' </summary>
    <Serializable()> Public Class XmlIni
        Public Xml会社 As Integer
        Public Xml店舗 As Integer
        Public Xml名称 As String = ""
        Public Xml端末 As Integer
        Public Xml端末名称 As String = ""
        Public Xml担当者 As Long                  '0 = 起動時に担当者を入力させる
        Public Xml複数起動 As Integer
        Public Xmlオラクル As String = ""
        Public XmlDB_USER As String = ""
        Public XmlDB_PASSWORD As String = ""
        Public XmlCSV_READ_PATH As String = ""
        Public XmlCSV_READ_PATHLast As String = ""
        Public XmlCSV_READ_Last As Integer
        Public XmlCSV_WRITE_PATH As String = ""
        Public XmlCSV_WRITE_PATHLast As String = ""
        Public XmlCSV_WRITE_Last As Integer       '1 = 前回書出したフォルダから開く
        Public XmlEXCEL_PATH As String = ""
        Public XmlPDF_PATH As String = ""
        Public XmlLOG_PATH As String = ""         'ログのフォルダ (空 = プログラムのフォルダ\LOG)
        Public XmlLOG As String = ""              'ログファイル名 (空 = H1003FT.log)
        Public Xml端末Level As Integer
        Public Xml担当Level As Integer
        Public XmlメンテMode As Integer
        Public Xml実行チェック As Boolean
        Public XmlSuperPassWord As Integer        '設定画面のマスタパスワード
        Public XmlPrintNo As Integer
        Public Xml検索 As Integer
        Public Xml処理店舗 As Integer
        Public Xmlプリンター As String = ""
        Public Xml週開始曜日 As Integer
        Public XmlTotalPage As Integer
        Public XmlDMType As Integer
    End Class

    Public Class mclsCommDB

        Private Const mstr初期設定_File As String = "H1003FT_初期設定.xml"
        Private Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Private serializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlIni))

        Public Xml初期設定 As New XmlIni
        Public mstrPATH As String = Application.StartupPath     'プログラムのフォルダ
        Public mstrSYSTEM_DIR As String = ""
        Public gintSYS_TYPE As Integer = 0                      '1 = mstrSYSTEM_DIR の定義を優先
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection

        Public mintSYSDATE As Integer                           'yyyymmdd
        Public mintSYSDATE_Time As Integer                      'hhmmss

        Public mstrMsg_1 As String = ""
        Public mstrMsg_2 As String = ""

        Public mbln起動終了No_Log As Boolean = False             'True = 起動/終了をログに書かない

        Public mstrCSV_Write_Title As String = ""
        Public mstrCSV_Write_Path As String = ""
        Public mstrCSV_Write_Name As String = ""
        Public mstrCSV_Write_Filter As String = ""
        Public mstrCSV_Write_Filter_Chk As String = ""
        Public mstrCSV_Write_File_Name As String = ""
        Public mintCSV_Write_Status As Integer                  '0 選択, 1 取消, 2 エラー

        '==========================================================
        ' 共通開始: 初期設定ファイルを読む
        '==========================================================
        Public Function pfc共通開始(Optional ByVal objForm As Object = Nothing) As Boolean
            Dim strFile As String = System.IO.Path.Combine(mstrPATH, "INI", mstr初期設定_File)
            Try
                Using sr As New System.IO.StreamReader(strFile, Shift_JIS)
                    Xml初期設定 = DirectCast(serializer.Deserialize(sr), XmlIni)
                End Using
            Catch ex As Exception
                MsgBox("初期設定ファイルが読めません。" & vbCrLf & strFile & vbCrLf & ex.Message)
                Return False
            End Try
            mstrSYSTEM_DIR = mstrPATH
            If mbln起動終了No_Log = False Then psbログ出力("H1003FT,起動")
            Return True
        End Function

        '==========================================================
        ' 共通終了: 初期設定ファイルを書き戻す
        '==========================================================
        Public Sub psb共通終了()
            Dim strFile As String = System.IO.Path.Combine(mstrPATH, "INI", mstr初期設定_File)
            Try
                Using sw As New System.IO.StreamWriter(strFile, False, Shift_JIS)
                    serializer.Serialize(sw, Xml初期設定)
                End Using
            Catch ex As Exception
                psbログ出力ERR("H1003FT", "", ex)
            End Try
            If mbln起動終了No_Log = False Then psbログ出力("H1003FT,終了")
        End Sub

        '==========================================================
        ' データベース接続 (設定の Xmlオラクル, XmlDB_USER, XmlDB_PASSWORD)
        '==========================================================
        Public Function pfcDBOpen() As Boolean
            With Xml初期設定
                mcnnMate = New Oracle.DataAccess.Client.OracleConnection("Data Source=" & .Xmlオラクル & ";User Id=" & .XmlDB_USER & ";Password=" & .XmlDB_PASSWORD)
            End With
            Try
                mcnnMate.Open()
            Catch ex As Exception
                MsgBox("データベースに接続できません。" & vbCrLf & Xml初期設定.Xmlオラクル & vbCrLf & ex.Message)
                psbログ出力ERR("H1003FT", "", ex)
                Return False
            End Try
            Return True
        End Function

        '==========================================================
        ' データベースの日時 → mintSYSDATE (yyyymmdd), mintSYSDATE_Time (hhmmss)
        '==========================================================
        Public Function pfcGetSysdate() As Boolean
            Dim strSQL As String = "SELECT SYSDATE FROM DUAL"
            Try
                Dim cmd As New Oracle.DataAccess.Client.OracleCommand(strSQL, mcnnMate)
                Dim dtm As Date = CDate(cmd.ExecuteScalar())
                mintSYSDATE = CInt(Format(dtm, "yyyyMMdd"))
                mintSYSDATE_Time = CInt(Format(dtm, "HHmmss"))
            Catch ex As Exception
                psbログ出力ERR("H1003FT", strSQL, ex)
                Return False
            End Try
            Return True
        End Function

        '==========================================================
        ' メッセージ取得: mstrMsg_1 = MSG.MSG1 (NO = intNo1), mstrMsg_2 = MSG.MSG2 (NO = intNo2)
        ' intNo1 の行があれば True
        '==========================================================
        Public Function FncGET_MSG(ByVal intNo1 As Integer, ByVal intNo2 As Integer) As Boolean
            Dim strSQL As String = "SELECT NO, MSG1, MSG2 FROM MSG WHERE NO = :p0 OR NO = :p1"
            Dim blnFound As Boolean = False
            mstrMsg_1 = ""
            mstrMsg_2 = ""
            Try
                Using rd = clsMaster.mclsMaster.fncReader(mcnnMate, strSQL, intNo1, intNo2)
                    Do While rd.Read()
                        If CInt(rd("NO")) = intNo1 Then
                            mstrMsg_1 = rd("MSG1").ToString
                            blnFound = True
                        End If
                        If CInt(rd("NO")) = intNo2 Then
                            mstrMsg_2 = rd("MSG2").ToString
                        End If
                    Loop
                End Using
            Catch ex As Exception
                psbログ出力ERR("H1003FT", strSQL, ex)
                Return False
            End Try
            Return blnFound
        End Function

        '==========================================================
        ' ログ出力: ログフォルダ\ログファイルに「日時,テキスト」を1行追記
        '==========================================================
        Public Sub psbログ出力(ByVal strText As String)
            Dim strDir As String = Xml初期設定.XmlLOG_PATH
            Dim strName As String = Xml初期設定.XmlLOG
            If strDir = "" Then strDir = "LOG"
            If strName = "" Then strName = "H1003FT.log"
            strDir = System.IO.Path.Combine(mstrPATH, strDir)
            Try
                System.IO.Directory.CreateDirectory(strDir)
                Using sw As New System.IO.StreamWriter(System.IO.Path.Combine(strDir, strName), True, Shift_JIS)
                    sw.Write(Format(Now, "yyyy/MM/dd HH:mm:ss") & "," & strText & vbCrLf)
                End Using
            Catch ex As Exception
                'ログが書けなくても処理は続ける
            End Try
        End Sub

        Public Sub psbログ出力ERR(ByVal strPROG As String, ByVal strSQL As String, ByVal ex As Exception)
            Dim strText As String = strPROG & ",ERR," & Replace(Replace(strSQL, vbCr, " "), vbLf, " ")
            If ex IsNot Nothing Then strText = strText & "," & ex.Message
            psbログ出力(strText)
        End Sub

        '==========================================================
        ' 書出しファイル選択 (CSV/PDF 共通)
        '==========================================================
        Public Sub pfcCSV_Write_Main()
            mstrCSV_Write_File_Name = ""
            Try
                Using dlg As New SaveFileDialog
                    dlg.Title = mstrCSV_Write_Title
                    dlg.InitialDirectory = System.IO.Path.Combine(mstrPATH, mstrCSV_Write_Path)
                    dlg.FileName = mstrCSV_Write_Name
                    dlg.Filter = mstrCSV_Write_Filter
                    If dlg.ShowDialog() <> DialogResult.OK Then
                        mintCSV_Write_Status = 1
                        Exit Sub
                    End If
                    mstrCSV_Write_File_Name = dlg.FileName
                End Using
                '拡張子がなければ付ける
                If Not mstrCSV_Write_File_Name.ToUpper.EndsWith(mstrCSV_Write_Filter_Chk.ToUpper) Then
                    mstrCSV_Write_File_Name = mstrCSV_Write_File_Name & mstrCSV_Write_Filter_Chk
                End If
                mstrCSV_Write_Path = System.IO.Path.GetDirectoryName(mstrCSV_Write_File_Name)
                mintCSV_Write_Status = 0
            Catch ex As Exception
                psbログ出力ERR("H1003FT", "", ex)
                mintCSV_Write_Status = 2
            End Try
        End Sub

        '==========================================================
        ' 1行書出し (Shift_JIS, CRLF; 既に CRLF で終わる行はそのまま)。blnAppend = False で新規作成
        '==========================================================
        Public Function pfcCSV_Write_Item(ByVal strPROG As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Try
                Using sw As New System.IO.StreamWriter(mstrCSV_Write_File_Name, blnAppend, Shift_JIS)
                    sw.Write(strLine & If(strLine.EndsWith(vbCrLf), "", vbCrLf))
                End Using
            Catch ex As Exception
                psbログ出力ERR(strPROG, "", ex)
                Return False
            End Try
            Return True
        End Function

    End Class

End Namespace
