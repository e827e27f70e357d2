' Test environment: one UI thread with a message loop for every form, the program's common objects
' opened as a calling menu opens them, the database emptied before each test, and answers for the
' modal dialogs the jobs open.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestEnv
    Private mUi As Form

    ''' <summary>Runs act on the UI thread and waits for it; rethrows what it threw.</summary>
    Public Sub Ui(act As Action)
        If mUi Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim t As New Threading.Thread(Sub()
                                              mUi = New Form With {.ShowInTaskbar = False}
                                              Dim h = mUi.Handle
                                              ready.Set()
                                              Application.Run()
                                          End Sub)
            t.SetApartmentState(Threading.ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        mUi.Invoke(New MethodInvoker(Sub()
                                         Try
                                             act()
                                         Catch ex As Exception
                                             err = ex
                                         End Try
                                     End Sub))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Answers the next visible form of type T (a modal dialog) with answer, which closes it.
    ''' Returns the timer that waits for it, to stop waiting.</summary>
    Public Function OnDialog(Of T As Form)(answer As Action(Of T), Optional typeName As String = Nothing) As Timer
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim hit = Application.OpenForms.OfType(Of T)().FirstOrDefault(
                                    Function(x) x.Visible AndAlso x IsNot mUi AndAlso (typeName Is Nothing OrElse x.GetType().Name = typeName))
                                If hit Is Nothing Then Return
                                tm.Stop()
                                tm.Dispose()
                                answer(hit)
                            End Sub
        tm.Start()
        Return tm
    End Function

    ''' <summary>Closes the next message box (MsgBox) the program shows.</summary>
    Public Sub OnMessage()
        OnDialog(Of Form)(Sub(f) f.Close(), "MessageBoxForm")
    End Sub

    ''' <summary>Empties the tables, opens the common objects once and adds the staff and store
    ''' every job needs: staff 1 (no password) of company 1, store 1.</summary>
    Public Sub Reset()
        If gobjCommDB.mcnnMate Is Nothing OrElse gobjCommDB.mcnnMate.State <> ConnectionState.Open Then
            gobjCommDB.mstrPATH = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            Assert.True(gobjCommDB.pfc共通開始())
            Assert.True(gobjCommDB.pfcDBOpen())
            gcnnMate = gobjCommDB.mcnnMate
        End If
        gobjCommDB.Xml初期設定.Xml担当者 = 1
        For Each t In {"KMF", "KMFSUB", "KMF_TENPO", "KIKATR", "URTZM", "TENPO", "TANTO", "BUMON", "ZIPMF", "SNAME", "SYOHN", "HINBAN"}
            Sql("DELETE FROM " & t)
        Next
        Sql("INSERT INTO TANTO (KAISYA, CD, NM) VALUES (1, 1, '山田')")
        Sql("INSERT INTO TENPO (KAISYA, CD, NM) VALUES (1, 1, '本店')")
    End Sub

    ''' <summary>Runs one statement of test data on the program's connection; values bind to :p0, :p1, ...</summary>
    Public Sub Sql(text As String, ParamArray v() As Object)
        Dim cmd As New OracleCommand(text, gobjCommDB.mcnnMate)
        For i = 0 To v.Length - 1
            cmd.Parameters.Add(New OracleParameter(":p" & i, v(i)))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Adds a live customer (history row CCD = CD) of company 1; more columns in cols with their values.</summary>
    Public Sub Kmf(cd As Long, nm As String, Optional cols As String = "", Optional vals() As Object = Nothing)
        Dim v As New List(Of Object) From {1, cd, cd, nm, "ｶﾅ" & cd, "100-000" & (cd Mod 10), "東京都" & cd}
        If vals IsNot Nothing Then v.AddRange(vals)
        Sql("INSERT INTO KMF (KAISYA, CD, CCD, NM, KANA, ZIPCD, ADDR1" & cols & ") VALUES (" &
            String.Join(", ", v.Select(Function(x, i) ":p" & i)) & ")", v.ToArray())
    End Sub

    ''' <summary>Adds a sales line of customer kyaku.</summary>
    Public Sub Uri(kyaku As Long, sDate As Integer, urkei As Long, Optional bumon As Integer = 1, Optional hinban As String = "A001", Optional denp As Integer = 1, Optional tenpo As Integer = 1,
                   Optional ukin As Long = 0, Optional ukins As Long = 0)
        Sql("INSERT INTO URTZM (KAISYA, KYAKU, S_DATE, TENPO, REGNO, DENP, KUBN, BUMON, HINBAN, JAN, URKEI, URKEIS, UKIN, UKINS) " &
            "VALUES (1, :p0, :p1, :p2, 1, :p3, 1, :p4, :p5, 0, :p6, :p6, :p7, :p8)", kyaku, sDate, tenpo, denp, bumon, hinban, urkei, ukin, ukins)
    End Sub

    ''' <summary>Shows the main window as the program starts it and lets its Shown handler run. The
    ''' program opens it once per run: its Shown adds gdtbKMF's columns, the screen loads each master table
    ''' while its global is Nothing and a look-up leaves gblnChk_Cancel set, so start as a fresh program.</summary>
    Public Function OpenMain() As FrmH1003FT
        gdtbKMF = New DataTable : gDBTable = New DataTable
        gblnChk_Cancel = False
        gdtbTenpo = Nothing : gdtbTanto = Nothing : gdtbBumon = Nothing : gdtbZipMF = Nothing : gdtbChiku = Nothing
        gdtbRank = Nothing : gdtbSyoken = Nothing : gdtbLstNm = Nothing : gdtbSykgy = Nothing
        Dim f As New FrmH1003FT
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
