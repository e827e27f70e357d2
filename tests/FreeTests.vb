' The 顧客区分 buttons (FrmFreeSelection, captions from other names 91..97) and the 保有情報 ranges
' limiting F11. Master names on the screen, the combo lists, the Home-key / double-click look-up
' dialog and the calendar, each driven through the main form's own handlers.
Public Class FreeTests

    ' Types v into box and leaves it: the box's LostFocus runs. (Raised directly: under Xvfb without a window
    ' manager, X focus no longer follows Focus() once an earlier form's modal dialog has closed.) Entering the
    ' box ran the previous box's LostFocus, which leaves gblnChk_Cancel at that box's NnsErrValue (False).
    Friend Shared Sub Type(box As Control, v As String)
        ' Set here because no earlier box's LostFocus ran before this one, so the flag starts from
        ' the same False that a real move into the box would have left.
        gblnChk_Cancel = False
        box.Text = v
        ' Only the box's own LostFocus handling runs: its check, its name look-up and any
        ' formatting. The asserts that follow read what that handling left on the labels, the text
        ' and the key panel's message line.
        Raise(box, "OnLostFocus")
    End Sub

    ' Calls a control's protected On... event raiser (double-click, key down, list pick).
    Friend Shared Sub Raise(c As Control, what As String, Optional e As EventArgs = Nothing)
        ' A missing argument becomes EventArgs.Empty, so the lookup below always has a type to
        ' match on.
        e = If(e, EventArgs.Empty)
        ' The method is looked up on the control's runtime type by name and by the exact type of
        ' e. A KeyEventArgs therefore picks OnKeyDown(KeyEventArgs), and a plain EventArgs picks
        ' OnDoubleClick or OnLostFocus. A name with no such overload gives Nothing, and Invoke
        ' then fails.
        c.GetType().GetMethod(what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing,
                              {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' Answers the next master look-up dialog with its row at index row; returns what it listed.
    Private Shared Function Pick(row As Integer) As List(Of String)
        ' seen is filled only when the dialog appears. Callers therefore call Pick before raising
        ' the double-click or Home key that opens the dialog, and read the list afterwards.
        Dim seen As New List(Of String)
        OnDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(d)
                                                      ' The first entry is the master number and sub
                                                      ' number, such as "3/0" for stores, "14/0" for
                                                      ' staff, "13/90" for districts and "24/0" for postal
                                                      ' codes, as the tests assert.
                                                      seen.Add(d.mintInMaster & "/" & d.mintInMasterSub)
                                                      seen.AddRange(d.mdtbList.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CD")) & ":" & CStr(r("NM"))))
                                                      ' row is an index into the listed rows. With stores
                                                      ' listed as "1:本店", "2:支店", row 1 returns store 2.
                                                      d.subOut_Set(row)
                                                  End Sub)
        Return seen
    End Function

    Private Shared Function Picked() As String
        ' Codes are sorted numerically before joining, so the result reads like "1,3". An empty
        ' list gives "".
        Return String.Join(",", gdtbKMF.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("CD"))).OrderBy(Function(x) x))
    End Function

    <Fact>
    Public Sub 顧客区分_選んだコードの顧客だけを抽出する()
        Ui(Sub()
               Reset()
               ' SUB 0 under MAIN 92 gives the caption for ItemFreeKbn2. ItemFreeKbn1 has no such
               ' row, and its caption is just "*:".
               Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 92, 0, '趣味')")
               For Each s In {"1,釣り", "2,登山", "3,囲碁"}
                   Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 92, :p0, :p1)", CInt(s.Split(","c)(0)), s.Split(","c)(1))
               Next
               For i = 1 To 5 : Kmf(i, "客" & i) : Next
               ' 1 and 3 match; 2 has another code, 4 only a deleted row, 5 the code under another MAIN.
               For Each r In {"1,92,1,0", "2,92,2,0", "3,92,3,0", "4,92,1,20260101", "5,93,1,0"}
                   Dim v = r.Split(","c)
                   ' VALUE1 is 0 for these code rows. A DELDATE of 0 marks a live row, and
                   ' customer 4's only row carries a date.
                   Sql("INSERT INTO KMFSUB (KAISYA, CCD, MAIN, SUB, VALUE1, DELDATE) VALUES (1, :p0, :p1, :p2, 0, :p3)", CLng(v(0)), CInt(v(1)), CLng(v(2)), CLng(v(3)))
               Next
               Dim f = OpenMain()
               Assert.Equal("趣味*:", f.ItemFreeKbn2.NameButton.Text)
               Assert.Equal("*:", f.ItemFreeKbn1.NameButton.Text)
               Dim listed As String = Nothing
               OnDialog(Of FrmFreeSelection)(Sub(d)
                                                 ' The selection dialog holds exactly one
                                                 ' CheckedListBox; Single throws if that changes.
                                                 Dim clb = d.Controls.OfType(Of CheckedListBox)().Single()
                                                 listed = d.Text & "|" & String.Join("|", clb.Items.Cast(Of Object))
                                                 ' Items are listed in code order, so indices 0 and 2
                                                 ' are "1 釣り" and "3 囲碁".
                                                 clb.SetItemChecked(0, True)
                                                 clb.SetItemChecked(2, True)
                                                 d.AcceptButton.PerformClick()
                                             End Sub)
               ' The handler registered above answers the dialog that this click opens.
               f.ItemFreeKbn2.NameButton.PerformClick()
               Assert.Equal("趣味*:|1 釣り|2 登山|3 囲碁", listed)
               Assert.Equal("釣り,囲碁", f.ItemFreeKbn2.MultiSelectLabel.Text)
               ' Opened again, the dialog shows the ticks it returned; Cancel keeps them.
               OnDialog(Of FrmFreeSelection)(Sub(d)
                                                 listed = String.Join(",", d.Controls.OfType(Of CheckedListBox)().Single().CheckedIndices.Cast(Of Integer))
                                                 d.CancelButton.PerformClick()
                                             End Sub)
               f.ItemFreeKbn2.NameButton.PerformClick()
               Assert.Equal("0,2", listed)
               Assert.Equal("釣り,囲碁", f.ItemFreeKbn2.MultiSelectLabel.Text)
               f.CntFP.cntFkey_Down_Chk(11)
               ' Customer 4 is dropped for its deleted row, and customer 5 because its code 1 is
               ' under MAIN 93 rather than 92.
               Assert.Equal("1,3", Picked())
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 保有情報_範囲内の値の顧客だけを抽出する()
        Ui(Sub()
               Reset()
               ' SNAME MAIN 89 names the held items by SUB. SUB 3 becomes ItemHoyu3's caption "車
               ' :".
               Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 89, 3, '車')")
               For i = 1 To 5 : Kmf(i, "客" & i) : Next
               ' Held item 3 (MAIN 1, SUB 3): 2 lies in 10-20; 1 and 3 outside, 4 deleted, 5 under item 4.
               For Each r In {"1,3,5,0", "2,3,15,0", "3,3,25,0", "4,3,15,20260101", "5,4,15,0"}
                   Dim v = r.Split(","c)
                   ' In KMFSUB the held-item rows use MAIN 1, with SUB as the item number and
                   ' VALUE1 as the value compared with the range.
                   Sql("INSERT INTO KMFSUB (KAISYA, CCD, MAIN, SUB, VALUE1, DELDATE) VALUES (1, :p0, 1, :p1, :p2, :p3)", CLng(v(0)), CLng(v(1)), CDec(v(2)), CLng(v(3)))
               Next
               Dim f = OpenMain()
               Assert.Equal("車 :", f.ItemHoyu3.ItemText)
               f.rbn全対象.Checked = True
               f.Tab選択.SelectedIndex = 1
               ' The tab switch is processed before the fields on that page are typed into.
               Application.DoEvents()
               Type(f.ItemHoyu3.FromText, "10")
               ' Range 10 to 20 keeps only customer 2's value 15. Values 5 and 25 fall outside it.
               Type(f.ItemHoyu3.ToText, "20")
               f.CntFP.cntFkey_Down_Chk(11)
               Assert.Equal("2", Picked())
               ' 売上のみ builds its query in another function (Fnc売上_MakeSQL); the range applies there too.
               f.rbn売上のみ.Checked = True
               f.CntFP.cntFkey_Down_Chk(11)
               Assert.Equal("2", Picked())
               f.Close()
           End Sub)
    End Sub

    ' Tab pressed in box (the box with the focus), as the keyboard sends it: through the box's own key handling.
    Private Shared Sub Tab(box As Control)
        ' &H100 is WM_KEYDOWN. PreProcessMessage lets the box's own Tab and dialog-key handling
        ' run, which raising OnKeyDown would skip. Reading box.Handle creates the handle if
        ' needed.
        box.PreProcessMessage(Message.Create(box.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero))
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub 保有情報_範囲の誤りを直すとTabで次の行へ進む()
        Ui(Sub()
               Reset()
               Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 89, 1, '車')")
               Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, 89, 2, 'ペット')")
               For i = 1 To 3
                   Kmf(i, "客" & i)
                   ' Customers 1 to 3 hold values 5, 10 and 15, so the range 10 to 10 used below
                   ' matches only customer 2.
                   Sql("INSERT INTO KMFSUB (KAISYA, CCD, MAIN, SUB, VALUE1) VALUES (1, :p0, 1, 1, :p1)", i, i * 5)
               Next
               Dim f = OpenMain()
               f.rbn全対象.Checked = True
               f.Tab選択.SelectedIndex = 1
               Application.DoEvents()
               Dim car = f.ItemHoyu1
               ' Focus starts in From so the Tab moves go through the rows in order.
               car.FromText.Focus()
               car.FromText.Text = "10" : Tab(car.FromText)
               ' To 5 below From 10 is a range error, so focus stays in the To box.
               car.ToText.Text = "5" : Tab(car.ToText)
               Assert.True(car.ToText.Focused, "the box in error keeps the focus")
               car.ToText.Text = "10" : Tab(car.ToText)
               Assert.True(f.ItemHoyu2.FromText.Focused, "Tab goes on to ペット")
               ' ペット is left blank, and Tab still moves on to its To box.
               Tab(f.ItemHoyu2.FromText)
               Assert.True(f.ItemHoyu2.ToText.Focused)
               f.CntFP.cntFkey_Down_Chk(11)
               Assert.Equal("2", Picked())
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 店舗と担当者_名称表示_コンボ_検索画面()
        Ui(Sub()
               Reset()
               Sql("INSERT INTO TENPO (KAISYA, CD, NM) VALUES (1, 2, '支店')")
               ' Store 3 carries a DELDATE, so its code shows no name and the look-up list leaves
               ' it out.
               Sql("INSERT INTO TENPO (KAISYA, CD, NM, DELDATE) VALUES (1, 3, '閉店', 20250101)")
               Sql("INSERT INTO TANTO (KAISYA, CD, NM) VALUES (1, 5, '鈴木')")
               Dim f = OpenMain()
               Type(f.txt加入店舗F, "2")
               Assert.Equal("支店", f.lbl加入店舗F.Text)
               Type(f.txt加入店舗F, "3")
               Assert.Equal("", f.lbl加入店舗F.Text)
               f.cbo加入店舗T.SelectedIndex = 1
               ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
               ' event is raised here as a user pick would raise it.
               Raise(f.cbo加入店舗T, "OnSelectionChangeCommitted")
               Assert.Equal("2", f.txt加入店舗T.Text)
               Assert.Equal("支店", f.lbl加入店舗T.Text)
               ' Double-click: the store list, the chosen row comes back into the field.
               Type(f.txt加入店舗F, "0")
               ' The look-up fills whichever field is the form's ActiveControl, so it is set
               ' before the double-click.
               f.ActiveControl = f.txt加入店舗F
               Dim seen = Pick(1)
               Raise(f.txt加入店舗F, "OnDoubleClick")
               Assert.Equal({"3/0", "1:本店", "2:支店"}, seen)
               Assert.Equal("2", f.txt加入店舗F.Text)
               Assert.Equal("支店", f.lbl加入店舗F.Text)
               ' Home on the staff field: the staff list.
               Type(f.txt担当者F, "5")
               Assert.Equal("鈴木", f.lbl担当者F.Text)
               f.ActiveControl = f.txt担当者T
               seen = Pick(0)
               ' Home is raised on the form, not the box. The look-up goes to the ActiveControl,
               ' which is the To field.
               Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Home))
               Assert.Equal({"14/0", "1:山田", "5:鈴木"}, seen)
               ' Row 0 is staff 1, which this test does not insert; it appears as "1:山田" in the
               ' list.
               Assert.Equal("1", f.txt担当者T.Text)
               Assert.Equal("山田", f.lbl担当者T.Text)
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 郵便番号_住所表示と検索画面()
        Ui(Sub()
               Reset()
               Sql("INSERT INTO ZIPMF (CD, NM) VALUES (1000001, '東京都千代田区千代田')")
               Sql("INSERT INTO ZIPMF (CD, NM) VALUES (5300001, '大阪府大阪市北区梅田')")
               Dim f = OpenMain()
               Type(f.txt郵便番号F, "1000001")
               ' Seven digits are shown with a hyphen after the third: 1000001 becomes "100-0001".
               Assert.Equal("100-0001", f.txt郵便番号F.Text)
               Assert.Equal("東京都千代田区千代田", f.lbl郵便番号F.Text)
               f.ActiveControl = f.txt郵便番号T
               Dim seen = Pick(1)
               Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Home))
               Assert.Equal({"24/0", "1000001:東京都千代田区千代田", "5300001:大阪府大阪市北区梅田"}, seen)
               Assert.Equal("大阪府大阪市北区梅田", f.lbl郵便番号T.Text)
               ' The hyphen is removed and the value taken as a number, so the check holds
               ' whatever the display format.
               Assert.Equal(5300001, CInt(Val(Replace(f.txt郵便番号T.Text, "-", ""))))
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub その他名称_地区検索_職業とランクのコンボ_名称()
        Ui(Sub()
               Reset()
               ' MAIN 90 holds districts, 98 ranks and 99 occupations, as the asserts below read
               ' them. The MAIN 91 row appears in none of them.
               For Each r In {"90,3,北地区", "90,4,南地区", "98,1,ゴールド", "98,2,シルバー", "99,7,会社員", "91,1,他区分"}
                   Dim v = r.Split(","c)
                   Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES (1, :p0, :p1, :p2)", CInt(v(0)), CLng(v(1)), v(2))
               Next
               Dim f = OpenMain()
               f.ActiveControl = f.txt地区F
               Dim seen = Pick(0)
               Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Home))
               Assert.Equal({"13/90", "3:北地区", "4:南地区"}, seen)
               Assert.Equal("3", f.txt地区F.Text)
               Assert.Equal("北地区", f.lbl地区F.Text)
               Type(f.txt地区T, "4")
               Assert.Equal("南地区", f.lbl地区T.Text)
               f.cboランクT.SelectedIndex = 1
               Raise(f.cboランクT, "OnSelectionChangeCommitted")
               Assert.Equal("2", f.txtランクT.Text)
               f.cbo職業F.SelectedIndex = 0
               Raise(f.cbo職業F, "OnSelectionChangeCommitted")
               Assert.Equal("7", f.txt職業F.Text)
               Assert.Equal("シルバー", f.fncRank_Nm_Get(2))
               Assert.Equal("会社員", f.fncSykgy_Nm_Get(7))
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub カレンダー_選んだ日付が入り取消では変わらない()
        Ui(Sub()
               Reset()
               Dim f = OpenMain()
               f.ActiveControl = f.txt入会日付F
               OnDialog(Of FrmMCalendar.mFrmMCalendar)(Sub(d)
                                                           d.mclMCalender1.SetDate(New Date(2026, 3, 4))
                                                           d.btnOK.PerformClick()
                                                       End Sub)
               ' A double-click on the date field opens the calendar, and OK writes the chosen
               ' date as "yyyy/MM/dd".
               Raise(f.txt入会日付F, "OnDoubleClick")
               Assert.Equal("2026/03/04", f.txt入会日付F.Text)
               f.ActiveControl = f.txt入会日付T
               Dim before = f.txt入会日付T.Text
               ' Cancel returns no date, so the To field keeps its text.
               OnDialog(Of FrmMCalendar.mFrmMCalendar)(Sub(d) d.btnCancel.PerformClick())
               Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Home))
               Assert.Equal(before, f.txt入会日付T.Text)
               ' Text that is no date (pasted) opens the calendar on the start date.
               f.ActiveControl = f.txt入会日付T
               f.txt入会日付T.Text = "abc"
               Dim shown As Date
               OnDialog(Of FrmMCalendar.mFrmMCalendar)(Sub(d)
                                                           ' SelectionEnd is read before Cancel, so it shows
                                                           ' the date the calendar opened on.
                                                           shown = d.mclMCalender1.SelectionEnd
                                                           d.btnCancel.PerformClick()
                                                       End Sub)
               Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Home))
               ' gintSTART_Date is a yyyymmdd integer. Formatting it with "0000/00/00" turns, for
               ' example, 20260304 into "2026/03/04", which matches the calendar date's text.
               Assert.Equal(Format(gintSTART_Date, "0000/00/00"), shown.ToString("yyyy/MM/dd"))
               f.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 売上_商品名_品番名_部門名()
        Ui(Sub()
               Reset()
               ' The item row is stored with TENPO 0.
               Sql("INSERT INTO SYOHN (KAISYA, TENPO, CD, NM) VALUES (1, 0, 4901, '商品A')")
               Sql("INSERT INTO HINBAN (KAISYA, HINBAN, NM) VALUES (1, 'A001', '品番A')")
               Sql("INSERT INTO BUMON (KAISYA, CD, NM) VALUES (1, 8, '衣料')")
               Dim f = OpenMain()
               f.rbn全対象.Checked = True
               f.Tab選択.SelectedIndex = 1
               Application.DoEvents()
               Type(f.txt売上商品F, "4901")
               Assert.Equal("商品A", f.lbl売上商品F.Text)
               Type(f.txt売上品番F, "A001")
               Assert.Equal("品番A", f.lbl売上品番F.Text)
               ' Lower-case "a001" finds no item-code row, so the name stays blank.
               Type(f.txt売上品番F, "a001")
               Assert.Equal("", f.lbl売上品番F.Text)
               Type(f.txt売上部門F, "8")
               Assert.Equal("衣料", f.lbl売上部門F.Text)
               f.Close()
           End Sub)
    End Sub
End Class
