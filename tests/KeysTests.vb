' Keys of the main window and the staff, settings and close keys, pressed through
' the forms' own KeyDown handlers as the keyboard presses them.
Public Class KeysTests

    ''' <summary>Raises key k on control c as the keyboard does (KeyDown, or KeyUp when up).</summary>
    Private Shared Sub Key(c As Control, k As Keys, Optional up As Boolean = False)
        GetType(Control).GetMethod(If(up, "OnKeyUp", "OnKeyDown"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Shift held, then F-key n: the second row's key n + 12.</summary>
    Private Shared Sub ShiftF(c As Control, n As Integer)
        Key(c, Keys.ShiftKey Or Keys.Shift)
        Key(c, (Keys.F1 + n - 1) Or Keys.Shift)
        Key(c, Keys.ShiftKey, True)
    End Sub

    ''' <summary>Answers the password dialog with text pw.</summary>
    Private Shared Sub OnPassWord(pw As String, Optional [next] As Action = Nothing)
        OnDialog(Of frmPassWord.mfrmPassWord)(Sub(d)
                                                  If [next] IsNot Nothing Then [next]()
                                                  d.txtPassWord.Text = pw
                                                  d.btnOK.PerformClick()
                                              End Sub)
    End Sub

    ''' <summary>Chooses staff cd in the look-up (cd 0: cancels it).</summary>
    Private Shared Sub OnStaff(cd As Long, Optional [next] As Action = Nothing)
        OnDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(d)
                                                      If [next] IsNot Nothing Then [next]()
                                                      Assert.Equal(14, d.mintInMaster)
                                                      If cd = 0 Then d.Close() Else d.subOut_Set(d.mdtbList.Rows.IndexOf(d.mdtbList.Select("CD = " & cd)(0)))
                                                  End Sub)
    End Sub

    Private Shared Function KeyTexts(f As FrmH1003FT) As String
        Return String.Join("|", f.CntFP.Controls.OfType(Of Label)().Select(Function(l) l.Text.Replace(vbCrLf, " ")))
    End Function

    ' Number field, range message, F11, a disabled key, the Shift row, the staff name.
    <Fact> Public Sub Keys_on_the_main_window()
        Ui(Sub()
               Reset()
               Kmf(5, "顧客5")
               Dim f = OpenMain()
               Try
                   Assert.Equal("1", f.CntHP.mcntHP_NAME(8))
                   Assert.Equal("山田", f.CntHP.mcntHP_NAME(9))

                   Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim ka As New KeyPressEventArgs("a"c), k7 As New KeyPressEventArgs("7"c)
                   press.Invoke(f.txt顧客F, {ka})
                   press.Invoke(f.txt顧客F, {k7})
                   Assert.True(ka.Handled)
                   Assert.False(k7.Handled)

                   ' From above To: range message 16 on the key panel's message line when To is left.
                   f.txt顧客F.Text = "7"
                   f.txt顧客T.Text = "3"
                   GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txt顧客T, {EventArgs.Empty})
                   gobjCommDB.FncGET_MSG(16, 16)
                   Assert.Equal(gobjCommDB.mstrMsg_1, f.CntFP.mcntFPstrMsg)
                   Assert.StartsWith("開始＞終了", f.CntFP.mcntFPstrMsg)

                   f.txt顧客F.Text = "0"
                   f.txt顧客T.Text = "9999999999999"
                   Key(f, Keys.F11)
                   Assert.Equal("抽出終了しました。", f.CntFP.mcntFPstrMsg)
                   Assert.Equal("1", f.lbl抽出顧客.Text)
                   ' F4 is disabled: nothing runs, so the message line is not even cleared.
                   Key(f, Keys.F4)
                   Assert.Equal("抽出終了しました。", f.CntFP.mcntFPstrMsg)

                   Key(f, Keys.ShiftKey Or Keys.Shift)
                   Assert.Contains("F1 担当者", KeyTexts(f))
                   Assert.Contains("F5 設定", KeyTexts(f))
                   Key(f, Keys.ShiftKey, True)
                   Assert.Contains("F11 抽出", KeyTexts(f))
               Finally
                   f.Dispose()
               End Try
           End Sub)
    End Sub

    ' Staff asked at start until chosen (with its password), Shift+F1 with a wrong password
    ' keeps the staff, Shift+F5 settings behind the master password, the list (F12), F1 closes and saves.
    <Fact> Public Sub Staff_settings_and_close_keys()
        Ui(Sub()
               Reset()
               Sql("INSERT INTO TANTO (KAISYA, CD, NM, PASSWORD, LVL) VALUES (1, 2, '佐藤', 55, 3)")
               gobjCommDB.Xml初期設定.Xml担当者 = 0
               ' Start: the first look-up is cancelled, the second one chooses staff 2 (password 55).
               OnStaff(0, Sub() OnStaff(2, Sub() OnPassWord("55")))
               Dim f = OpenMain()
               Try
                   Assert.Equal("2", f.CntHP.mcntHP_NAME(8))
                   Assert.Equal("佐藤", f.CntHP.mcntHP_NAME(9))
                   Assert.Equal(2L, glngIni担当者)
                   Assert.Equal(3, gintIni担当Level)

                   ' Shift+F1: staff 1 (no password), then staff 2 with a wrong password: message 32,
                   ' the look-up again (cancelled), and staff 1 stays.
                   OnStaff(1)
                   ShiftF(f, 1)
                   Assert.Equal("山田", f.CntHP.mcntHP_NAME(9))
                   OnStaff(2, Sub() OnPassWord("11", Sub() OnDialog(Of Form)(Sub(m)
                                                                                 OnStaff(0)
                                                                                 m.Close()
                                                                             End Sub, "MessageBoxForm")))
                   ShiftF(f, 1)
                   Assert.Equal(1L, glngIni担当者)
                   Assert.Equal("山田", f.CntHP.mcntHP_NAME(9))

                   ' Shift+F5: wrong master password closes the settings at once.
                   Dim kept As Boolean = False
                   OnPassWord("1")
                   OnMessage()
                   Dim guard As New Timer With {.Interval = 3000}
                   AddHandler guard.Tick, Sub()
                                              guard.Stop()
                                              For Each s In Application.OpenForms.OfType(Of FrmH1003FT_設定)().ToList()
                                                  kept = True
                                                  s.Close()
                                              Next
                                          End Sub
                   guard.Start()
                   ShiftF(f, 5)
                   guard.Stop()
                   Assert.False(kept)
                   ' The super password (1234) opens it; its F12 does nothing, F1 closes it.
                   Dim afterF12 As Boolean = False
                   OnPassWord("1234", Sub() OnDialog(Of FrmH1003FT_設定)(Sub(s)
                                                                           Key(s, Keys.F12)
                                                                           afterF12 = s.Visible
                                                                           Key(s, Keys.F1)
                                                                       End Sub))
                   ShiftF(f, 5)
                   Assert.True(afterF12, "settings open after F12")

                   ' F11, F12 and F1 in the list: the list keeps the staff changed to.
                   Kmf(5, "顧客5")
                   f.CntFP.cntFkey_Down_Chk(11)
                   OnDialog(Of KmfList.Frm顧客抽出一覧_I)(Sub(l) l.CntFP.cntFkey_Down_Chk(1))
                   f.CntFP.cntFkey_Down_Chk(12)
                   Assert.Equal(1L, glngIni担当者)

                   ' F1 on the main window, as when the program opened the connection itself.
                   GetType(FrmH1003FT).GetField("mblnDBOpen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
                   gstrIniCSV_WRITE_PATHLast = "/tmp/keys_csv"
                   Key(f, Keys.F1)
                   Assert.True(f.IsDisposed, "closed by F1")
                   Assert.Equal(ConnectionState.Closed, gcnnMate.State)
                   Assert.Null(gobjTanto)
                   Dim saved As New clsCommDB.mclsCommDB With {.mstrPATH = gobjCommDB.mstrPATH}
                   Assert.True(saved.pfc共通開始())
                   Assert.Equal(1L, saved.Xml初期設定.Xml担当者)
                   Assert.Equal("/tmp/keys_csv", saved.Xml初期設定.XmlCSV_WRITE_PATHLast)
               Finally
                   f.Dispose()
                   ' FormClosed released the shared objects: give later tests new ones.
                   gobjTenpo = New clsTenpo.mclsTenpo : gobjTanto = New clsTanto.mclsTanto
                   gobjZipmf = New clsZipmf.mclsZipmf : gobjSName = New clsSName.mclsSName
                   gobjBumon = New clsBumon.mclsBumon : gobjSyohn = New clsSyohn.mclsSyohn
                   gobjHINBAN = New clsHINBAN.mclsHINBAN : gFrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
                   gFrm部門選択 = New Frm部門選択.mFrm部門選択 : gFrm顧客抽出一覧_O = New KmfList.Frm顧客抽出一覧_O
                   ' The list F12 showed over the closed window: later tests get a new one too.
                   gFrm顧客抽出一覧_I = New KmfList.Frm顧客抽出一覧_I
               End Try
           End Sub)
    End Sub

End Class
