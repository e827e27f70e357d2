' Extraction on the main window as the user drives it and the SQL each extraction mode
' builds, run through the Oracle stand-in against rows each test inserts: target range,
' conditions on the 顧客選択 / 売上選択 tabs, 上記条件 / 上記条件以外, 税抜き / 税込み, then F11, F6, F3.
' The screen settings file is written with 売上部門 as a department pick (flag 10) and the issuing
' store on (flag 33 = 1), as a site sets them; Dispose deletes it so the program writes its default again.
Public Class ExtractTests
    Implements IDisposable

    Private f As FrmH1003FT
    Private ReadOnly mstrXml As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI", "H1003FT_顧客抽出.xml")

    ' Empties the tables, writes the settings file (with more: "row,field,value" each) and shows the main window.
    Private Sub Open(ParamArray more() As String)
        Reset()
        If Not IO.File.Exists(mstrXml) Then OpenMain().Close()
        Dim sjis = Text.Encoding.GetEncoding("shift_jis")
        Dim s = IO.File.ReadAllText(mstrXml, sjis)
        s = Text.RegularExpressions.Regex.Replace(s, "(<Xml売上部門>[^,]*,[^,]*,)0001", "${1}0010")
        s = Text.RegularExpressions.Regex.Replace(s, "(<Xml発行店舗>[^,]*,[^,]*,)0000", "${1}0001")
        For Each m In more
            Dim v = m.Split(","c)
            s = Text.RegularExpressions.Regex.Replace(s, "(<Xml" & v(0) & ">(?:[^,]*,){" & v(1) & "})[^,]*", "${1}" & v(2))
        Next
        IO.File.WriteAllText(mstrXml, s, sjis)
        f = OpenMain()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub()
               If f IsNot Nothing Then f.Close()
               IO.File.Delete(mstrXml)
           End Sub)
    End Sub

    ' F11 as the user presses it; returns the customer codes in the list.
    Private Function F11() As Long()
        f.CntFP.cntFkey_Down_Chk(11)
        Return CDs()
    End Function

    Private Function CDs() As Long()
        Return gdtbKMF.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("CD"))).OrderBy(Function(x) x).ToArray()
    End Function

    Private Function Row(cd As Long) As DataRow
        Return gdtbKMF.Rows.Find(cd)
    End Function

    ' A sales line: slip denp of store tenpo on sDate, department bumon, item code hinban,
    ' amount urkeis (tax in), unit prices ukin (tax out) / ukins (tax in).
    Private Sub U(kyaku As Long, sDate As Integer, urkeis As Long, Optional bumon As Integer = 10, Optional hinban As String = "A001",
                  Optional denp As Integer = 1, Optional tenpo As Integer = 1, Optional ukin As Long = 0, Optional ukins As Long = 0)
        Uri(kyaku, sDate, urkeis, bumon, hinban, denp, tenpo, ukin, ukins)
    End Sub

    <Fact>
    Public Sub 顧客のみ_店舗範囲_地区_誕生月_発行店舗で最新の生きた顧客を抽出()
        Ui(Sub()
               Open()
               ' 1 and 8 meet every condition; each other customer fails one.
               Kmf(1, "一", ", TENPO, CHIKU, TYMD", {2, 5, 19800315})
               Kmf(2, "二旧", ", TENPO, CHIKU, TYMD", {2, 5, 19800315})                      ' old history row
               Sql("INSERT INTO KMF (KAISYA, CD, CCD, NM, TENPO, CHIKU, TYMD) VALUES (1, 2, 102, '二', 9, 5, 19800315)") ' latest: store 9
               Kmf(3, "三", ", TENPO, CHIKU, TYMD", {4, 5, 19800315})                        ' store
               Kmf(4, "四", ", TENPO, CHIKU, TYMD", {2, 6, 19800315})                        ' district
               Kmf(5, "五", ", TENPO, CHIKU, TYMD", {2, 5, 19800515})                        ' birth month
               Kmf(6, "六", ", TENPO, CHIKU, TYMD", {2, 5, 19800315})                        ' no DM from store 2
               Kmf(7, "七", ", TENPO, CHIKU, TYMD, DELDATE", {2, 5, 19800315, 20200101})     ' deleted
               Kmf(8, "八", ", TENPO, CHIKU, TYMD", {3, 5, 19900430})
               For Each cd In {1, 2, 8}
                   Sql("INSERT INTO KMF_TENPO (KAISYA, TENPO, CD, DMFLG) VALUES (1, 2, :p0, 1)", cd)
               Next
               Sql("INSERT INTO KMF_TENPO (KAISYA, TENPO, CD, DMFLG) VALUES (1, 2, 6, 0)")
               Sql("INSERT INTO KMF_TENPO (KAISYA, TENPO, CD, DMFLG) VALUES (1, 3, 6, 1)")

               f.rbn顧客のみ.Checked = True
               f.txt加入店舗F.Text = "2" : f.txt加入店舗T.Text = "3"
               f.txt地区F.Text = "5" : f.txt地区T.Text = "5"
               f.txt誕生月F.Text = "3" : f.txt誕生月T.Text = "4"
               f.txt発行店舗.Text = "2"
               Assert.Equal({1L, 8L}, F11())
               Assert.Equal("2", f.lbl抽出顧客.Text)
               Assert.True(f.CntFP.mcntFPintF_FUNC(12))
               Assert.True(f.CntFP.mcntFPintF_FUNC(6))
           End Sub)
    End Sub

    <Fact>
    Public Sub 売上のみ_日付_部門選択_金額_回数の上記条件で売上と来店回数も取る()
        Ui(Sub()
               Open()
               For Each b In {10, 20, 30}
                   Sql("INSERT INTO BUMON (KAISYA, CD, NM) VALUES (1, :p0, :p1)", b, "部門" & b)
               Next
               For cd = 1 To 7
                   Kmf(cd, "客" & cd, If(cd = 6, ", DELDATE", ""), If(cd = 6, New Object() {20200101}, Nothing))
               Next
               U(1, 20240105, 600, 10, denp:=1) : U(1, 20240120, 600, 30, denp:=2)
               U(1, 20240110, 5000, 20, denp:=3) : U(1, 20240205, 5000, 10, denp:=4)   ' other department, other month
               U(2, 20231231, 1000, 10, denp:=1) : U(2, 20240115, 1000, 10, denp:=2)   ' one slip in January
               U(3, 20240105, 1000, 20, denp:=1) : U(3, 20240106, 1000, 20, denp:=2)   ' department not picked
               U(4, 20240105, 300, 10, denp:=1) : U(4, 20240105, 300, 10, denp:=2)     ' 600 in all
               U(5, 20240105, 700, 10, denp:=1) : U(5, 20240105, 700, 30, denp:=1)     ' two lines of one slip
               U(6, 20240105, 600, 10, denp:=1) : U(6, 20240120, 600, 30, denp:=2)     ' deleted customer

               f.rbn売上のみ.Checked = True
               f.RbnUri1.Checked = True
               f.txt売上日付F.Text = "2024/01/01" : f.txt売上日付T.Text = "2024/01/31"
               OnDialog(Of Frm部門選択.mFrm部門選択)(Sub(d)
                                                      For i = 0 To d.clbBumon.Items.Count - 1
                                                          d.clbBumon.SetItemChecked(i, d.clbBumon.Items(i).ToString.StartsWith("10 ") OrElse d.clbBumon.Items(i).ToString.StartsWith("30 "))
                                                      Next
                                                      d.btnOK.PerformClick()
                                                  End Sub)
               f.btn売上部門.PerformClick()
               Assert.Equal("部門10,部門30,", f.lbl売上部門F.Text)
               f.txt売上金額F.Text = "1,000"
               f.txt売上回数F.Text = "2"
               Assert.Equal({1L}, F11())
               Assert.Equal(1200D, Row(1)("URKEIS"))
               Assert.Equal(2D, Row(1)("KSUU"))
               Assert.Equal("1", f.lbl抽出顧客.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub 売上のみ_上記条件以外は日付_品番_税込単価に合う売上のない顧客()
        Ui(Sub()
               Open()
               For cd = 1 To 6
                   Kmf(cd, "客" & cd, If(cd = 6, ", DELDATE", ""), If(cd = 6, New Object() {20200101}, Nothing))
               Next
               U(1, 20240105, 1100, ukin:=1000, ukins:=1100)
               U(2, 20240205, 1100, ukin:=1000, ukins:=1100)                 ' February
               U(3, 20240105, 1100, hinban:="a001", ukin:=1000, ukins:=1100)  ' other item code
               U(4, 20240105, 1045, ukin:=950, ukins:=1045)                   ' 1,000 or more with tax only
               ' 5 has no sales; 6 is deleted

               f.rbn売上のみ.Checked = True
               f.RbnUri2.Checked = True
               f.rbnTaxI.Checked = True
               f.txt売上日付F.Text = "2024/01/01" : f.txt売上日付T.Text = "2024/01/31"
               f.txt売上品番F.Text = "A001" : f.txt売上品番T.Text = "A001"
               f.txt売上単価F.Text = "1,000"
               Assert.Equal({2L, 3L, 5L}, F11())
               Assert.Equal(0D, Row(2)("URKEIS"))
               Assert.True(f.RbnUri1.Checked)      ' back to 上記条件 after each extraction
           End Sub)
    End Sub

    <Fact>
    Public Sub 全対象_担当者範囲と売上店舗_金額の上記条件()
        Ui(Sub()
               Open()
               Kmf(1, "一", ", TANTO", {5}) : U(1, 20240105, 1500, tenpo:=2)
               Kmf(2, "二", ", TANTO", {7}) : U(2, 20240105, 1500, tenpo:=2)              ' staff
               Kmf(3, "三", ", TANTO", {6}) : U(3, 20240105, 1500, tenpo:=3)              ' sales store
               Kmf(4, "四", ", TANTO", {6}) : U(4, 20240105, 500, tenpo:=2)               ' amount
               Kmf(5, "五", ", TANTO", {5})                                               ' no sales
               Kmf(6, "六旧", ", TANTO", {5}) : U(6, 20240105, 1500, tenpo:=2)
               Sql("INSERT INTO KMF (KAISYA, CD, CCD, NM, TANTO) VALUES (1, 6, 106, '六', 9)")  ' latest: staff 9
               Kmf(7, "七", ", TANTO, DELDATE", {5, 20200101}) : U(7, 20240105, 1500, tenpo:=2)

               f.rbn全対象.Checked = True
               f.RbnUri1.Checked = True
               f.txt担当者F.Text = "5" : f.txt担当者T.Text = "6"
               f.txt売上店舗F.Text = "2" : f.txt売上店舗T.Text = "2"
               f.txt売上金額F.Text = "1,000"
               Assert.Equal({1L}, F11())
               Assert.Equal(1500D, Row(1)("URKEIS"))
               Assert.Equal(1D, Row(1)("KSUU"))
           End Sub)
    End Sub

    <Fact>
    Public Sub 全対象_上記条件以外は性別に合い1月の売上がない顧客()
        Ui(Sub()
               Open()
               Kmf(1, "一", ", SEX", {2}) : U(1, 20240105, 1000)
               Kmf(2, "二", ", SEX", {2}) : U(2, 20240205, 1000)
               Kmf(3, "三", ", SEX", {2})
               Kmf(4, "四", ", SEX", {1})
               Kmf(5, "五", ", SEX, DELDATE", {2, 20200101})

               f.rbn全対象.Checked = True
               f.RbnUri2.Checked = True
               f.txt性別F.Text = "2" : f.txt性別T.Text = "2"
               f.txt売上日付F.Text = "2024/01/01" : f.txt売上日付T.Text = "2024/01/31"
               Assert.Equal({2L, 3L}, F11())
           End Sub)
    End Sub

    <Fact>
    Public Sub F11を重ねると追加_F6で前回分を取消_F3で条件と一覧をクリア()
        Ui(Sub()
               Open()
               For cd = 1 To 3
                   Kmf(cd, "客" & cd, ", CHIKU", {cd})
               Next
               f.rbn顧客のみ.Checked = True
               f.txt地区F.Text = "1" : f.txt地区T.Text = "1"
               Assert.Equal({1L}, F11())
               f.txt地区T.Text = "2"
               Assert.Equal({1L, 2L}, F11())
               Assert.Equal({0, 1}, {CInt(Row(1)("NEW")), CInt(Row(2)("NEW"))})
               f.CntFP.cntFkey_Down_Chk(6)
               Assert.Equal({1L}, CDs())
               Assert.Equal("1", f.lbl抽出顧客.Text)
               Assert.False(f.CntFP.mcntFPintF_FUNC(6))

               f.CntFP.cntFkey_Down_Chk(3)
               Assert.Empty(CDs())
               Assert.Equal("0", f.lbl抽出顧客.Text)
               Assert.Equal({"0", "99999"}, {f.txt地区F.Text, f.txt地区T.Text})
               Assert.False(f.CntFP.mcntFPintF_FUNC(12))
               Assert.Equal({1L, 2L, 3L}, F11())
           End Sub)
    End Sub

    ' A site's settings with 売上商品's To box on, 売上品番 copied From→To and 集計期間 on.
    <Fact>
    Public Sub 画面定義_売上商品のTo欄_品番はEnterでだけ写す_集計期間の文字()
        Ui(Sub()
               Open("売上商品,12,000000001", "売上品番,16,00000001", "集計期間,2,0001")
               ' 集計期間 from holds pasted text: leaving its To box compares as 0 and shows no message.
               f.txt集計期間F.Text = "abc"
               FreeTests.Type(f.txt集計期間T, "20261231")
               Assert.Equal("", f.CntFP.mcntFPstrMsg)
               f.rbn全対象.Checked = True
               f.Tab選択.SelectedIndex = 1
               Application.DoEvents()
               Assert.True(f.txt売上商品T.Visible)
               Assert.True(f.lbl売上商品から.Visible)
               ' From left without Enter: the To already typed stays.
               f.txt売上品番T.Text = "B999"
               FreeTests.Type(f.txt売上品番F, "A001")
               Assert.Equal("B999", f.txt売上品番T.Text)
           End Sub)
    End Sub

    ' A click on a tab the range does not allow leaves the allowed page on screen; 全対象 allows both.
    <Fact>
    Public Sub 範囲が許さないタブのクリックは許すページを残す()
        Ui(Sub()
               Open()
               Dim click = Function(i As Integer) As TabPage
                               Dim r = f.Tab選択.GetTabRect(i)
                               GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                   Invoke(f.Tab選択, {New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
                               Application.DoEvents()
                               Return f.Tab選択.TabPages.Cast(Of TabPage).Single(Function(p) p.Visible)
                           End Function
               f.rbn顧客のみ.Checked = True
               Assert.Same(f.Tab顧客選択, click(1))
               Assert.Equal(0, f.Tab選択.SelectedIndex)
               f.rbn売上のみ.Checked = True
               Assert.Same(f.Tab売上選択, click(0))
               Assert.Equal(1, f.Tab選択.SelectedIndex)
               f.rbn全対象.Checked = True
               Assert.Same(f.Tab売上選択, click(1))
               Assert.Same(f.Tab顧客選択, click(0))
           End Sub)
    End Sub
End Class
