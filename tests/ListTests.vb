' The customer list (F12 on the main form): display, sort, ticking, confirm/cancel, CSV and mail CSV.
Public Class ListTests
    ''' <summary>
    ''' Carries an exception thrown inside the list's message loop back to the test. F12 clears it
    ''' first and rethrows it once the key press returns, because an exception raised inside
    ''' BeginInvoke would not reach the test.
    ''' </summary>
    Private mErr As Exception

    ''' <summary>Customers 1..3 (zip order 3, 1, 2; reading order 2, 3, 1), extracted by F11 on the main window.</summary>
    Private Function Extracted(Optional more As Action = Nothing) As FrmH1003FT
        Reset()
        Kmf(1, "A") : Kmf(2, "B") : Kmf(3, "C")
        ' Gives the three sort keys three different orders. By zip (100, 200, 300) the order is
        ' 3,1,2; by kana (ｱ, ｲ, ｳ) it is 2,3,1; by number it is 1,2,3.
        Sql("UPDATE KMF SET ZIPCD = CASE CD WHEN 1 THEN '200-0000' WHEN 2 THEN '300-0000' ELSE '100-0000' END, " &
            "KANA = CASE CD WHEN 1 THEN 'ｳ' WHEN 2 THEN 'ｱ' ELSE 'ｲ' END")
        ' Runs after the base rows and before extracting, so F11 already sees whatever rows more
        ' adds.
        If more IsNot Nothing Then more()
        Return Main()
    End Function

    ' The main window as the program opens it once (its Shown adds gdtbKMF's columns), extracting with F11.
    Private Function Main() As FrmH1003FT
        Dim m = OpenMain()
        ' Extraction fills gdtbKMF and the count label, which the list later reads and F2 writes
        ' back to.
        m.CntFP.cntFkey_Down_Chk(11)
        Return m
    End Function

    ''' <summary>Runs act on list form f once its Shown handler has filled the grid (F12), then leaves with F1 if act left it open.</summary>
    Private Sub F12(Of T As KmfList.Frm顧客抽出一覧_I)(m As FrmH1003FT, f As T, act As Action(Of T))
        ' ran proves that act was reached. A list that never shows leaves it False, and the final
        ' assertion fails.
        Dim h As EventHandler = Nothing, ran = False
        mErr = Nothing
        ' The handler removes itself first, so a later Shown of the same list instance cannot run
        ' act again. BeginInvoke delays act until the list's own Shown handler has finished
        ' filling the grid.
        h = Sub()
                RemoveHandler f.Shown, h
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    ran = True
                                                    Try
                                                        act(f)
                                                    Catch ex As Exception
                                                        mErr = ex
                                                    End Try
                                                    ' A list that act already closed (F2, or Load
                                                    ' closing it) is left alone; any other list is left
                                                    ' with F1. The F12 press on the main form does not
                                                    ' return while the list stays open.
                                                    If f.Visible Then f.CntFP.cntFkey_Down_Chk(1)
                                                End Sub))
            End Sub
        AddHandler f.Shown, h
        ' A list other than f (or none) fails the test instead of waiting: after 10 s any open list is left with F1.
        Dim tm As New Timer With {.Interval = 10000}
        AddHandler tm.Tick, Sub()
                                tm.Stop()
                                ' This is a safety net for a wrong or hanging list. Pressing F1 on
                                ' every visible list lets the F12 press return, and ran stays
                                ' False.
                                For Each x In Application.OpenForms.OfType(Of KmfList.Frm顧客抽出一覧_I)().Where(Function(y) y.Visible).ToList()
                                    x.CntFP.cntFkey_Down_Chk(1)
                                Next
                            End Sub
        tm.Start()
        m.CntFP.cntFkey_Down_Chk(12)
        ' Disposing the timer keeps it from firing during a later test once it is no longer
        ' needed.
        tm.Dispose()
        ' Removing the handler again covers the case where Shown never fired, so the reused list
        ' instance does not run this act in a later test.
        RemoveHandler f.Shown, h
        ' The wrapper's message holds the full text and stack trace of the original exception.
        If mErr IsNot Nothing Then Throw New Exception(mErr.ToString(), mErr)
        Assert.True(ran, "F12 did not show " & GetType(T).Name)
    End Sub

    Private Function Cds(l As KmfList.Frm顧客抽出一覧_I) As String
        ' Returns customer numbers in grid display order, for example "3,1,2" right after
        ' extraction.
        Return String.Join(",", l.dgvBody.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("顧客番号").Value.ToString()))
    End Function

    Private Function Ticks(l As KmfList.Frm顧客抽出一覧_I) As String
        ' Returns one digit per grid row in display order, for example "1,0,1" when the middle row
        ' is unticked.
        Return String.Join(",", l.dgvBody.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(CBool(r.Cells("対象").Value), "1", "0")))
    End Function

    ''' <summary>A mouse click on the cell of column c and grid row r (-1: the column header), as the grid receives it.</summary>
    Private Sub ClickCell(l As KmfList.Frm顧客抽出一覧_I, c As Integer, r As Integer)
        ' Row -1 gives the header cell's rectangle. The click lands at the cell's centre, so the
        ' grid's own hit test picks this cell.
        Dim rc = l.dgvBody.GetCellDisplayRectangle(c, r, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2, 0)
        For Each n In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            ' Calls the grid's protected mouse handlers in real order (down, up, click). This lets
            ' the grid do its own sorting, selection and check box toggling without a real
            ' pointer.
            GetType(DataGridView).GetMethod(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l.dgvBody, {e})
        Next
    End Sub

    ''' <summary>A mouse click on the 対象 cell of grid row r.</summary>
    Private Sub ClickTick(l As KmfList.Frm顧客抽出一覧_I, r As Integer)
        ' Column 0 is 対象, the first header asserted in the display test.
        ClickCell(l, 0, r)
    End Sub

    ''' <summary>Answers the next save dialog with file (Nothing: cancel).</summary>
    Private Sub SaveAs(file As String)
        ' The handler must be registered before the key that opens the dialog, because that key
        ' blocks until the dialog closes.
        OnDialog(Of Form)(Sub(d)
                              Dim fl = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                              ' The dialog form's private owner field holds the FileDialog, whose
                              ' private controls are filled in below.
                              Dim o = d.GetType().GetField("owner", fl).GetValue(d)
                              ' Closing the form without choosing a file acts as Cancel.
                              If file Is Nothing Then d.Close() : Return
                              ' Typing the name into the dialog's own box and pressing its save
                              ' button takes the same path as a user.
                              CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(o), ComboBox).Text = file
                              CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(o), Button).PerformClick()
                          End Sub, "DialogForm")
    End Sub

    Private Function NewDir() As String
        ' A fresh GUID-named folder keeps each test's output apart from older runs.
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "listtest" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub F12_ShowsExtractedCustomersByZipWithHoldingsOfOuterJoin()
        Ui(Sub()
               ' One holdings row is added: customer 1, MAIN 1, SUB 2, value 5.
               Dim m = Extracted(Sub() Sql("INSERT INTO KMFSUB (KAISYA, CCD, MAIN, SUB, VALUE1) VALUES (1, 1, 1, 2, 5)"))
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          Assert.Equal("対象,顧客番号,顧客名,フリガナ,郵便番号,住所１,電話番号,メール１,買上金額,買上回数",
                                                       String.Join(",", l.dgvBody.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
                                          Assert.Equal("3,1,2", Cds(l))
                                          Assert.Equal("3", l.lbl抽出.Text)
                                          Assert.Equal("3", l.lbl対象.Text)
                                          ' Every row starts ticked, with a value the check box column paints as a tick.
                                          Assert.All(l.dgvBody.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(True, r.Cells("対象").Value))
                                          For Each r As DataRow In l.dtbOutTable.Rows
                                              For h = 1 To 16
                                                  ' Because of the outer join, customers without
                                                  ' holdings still get a row. For example, CD 1 with h
                                                  ' 2 gives 5, and every other customer and column
                                                  ' gives 0.
                                                  Assert.Equal(If(CLng(r("CD")) = 1 AndAlso h = 2, 5D, 0D), CDec(r("HOYU" & h)))
                                              Next
                                          Next
                                      End Sub)
               m.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub SortButtons_ReorderTheGrid()
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          ' Kana order ｱ, ｲ, ｳ gives customers 2,3,1.
                                          l.rbnフリガナ順.PerformClick()
                                          Assert.Equal("2,3,1", Cds(l))
                                          l.rbn顧客No順.PerformClick()
                                          Assert.Equal("1,2,3", Cds(l))
                                          l.rbn郵便番号順.PerformClick()
                                          Assert.Equal("3,1,2", Cds(l))
                                      End Sub)
               m.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub ClickOnTick_TogglesRowAndCount_F11None_F10All()
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          ' Row 1 in zip order 3,1,2 is customer 1. Unticking it
                                          ' gives "1,0,1" and drops the ticked count from 3 to 2.
                                          ClickTick(l, 1)
                                          Assert.Equal("1,0,1", Ticks(l))
                                          Assert.Equal("2", l.lbl対象.Text)
                                          ClickTick(l, 1)
                                          Assert.Equal("1,1,1", Ticks(l))
                                          Assert.Equal("3", l.lbl対象.Text)
                                          ' F11 unticks every row and F10 ticks every row again,
                                          ' and the count follows each time.
                                          l.CntFP.cntFkey_Down_Chk(11)
                                          Assert.Equal("0,0,0", Ticks(l))
                                          Assert.Equal("0", l.lbl対象.Text)
                                          l.CntFP.cntFkey_Down_Chk(10)
                                          Assert.Equal("1,1,1", Ticks(l))
                                          Assert.Equal("3", l.lbl対象.Text)
                                      End Sub)
               m.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub F2_KeepsTickedRowsOnTheMainForm()
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          l.CntFP.cntFkey_Down_Chk(11)
                                          ' After F11 clears all ticks, rows 1 and 2 (customers 1
                                          ' and 2) are ticked. F2 closes the list, so F12 presses
                                          ' no F1.
                                          ClickTick(l, 1)
                                          ClickTick(l, 2)
                                          l.CntFP.cntFkey_Down_Chk(2)
                                      End Sub)
               Assert.Equal("2", m.lbl抽出顧客.Text)
               Assert.Equal("1,2", String.Join(",", gdtbKMF.Rows.Cast(Of DataRow).Select(Function(r) r("CD").ToString())))
               m.Close()
           End Sub)
    End Sub

    ' Grid row b pairs with table row b: a header click leaves the order alone, a sort button re-orders
    ' both, and F2 then keeps just the ticked customer.
    <Fact>
    Public Sub F2_AfterHeaderClickAndSortButton_KeepsOnlyTheTickedCustomer()
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          ' A click on the 顧客名 header must not reorder the grid,
                                          ' or grid rows would stop matching table rows.
                                          ClickCell(l, l.dgvBody.Columns("顧客名").Index, -1)
                                          Assert.Equal("3,1,2", Cds(l))
                                          ' The sort button reorders to 2,3,1, so grid row 1 is
                                          ' now customer 3, which F2 alone must keep.
                                          l.rbnフリガナ順.PerformClick()
                                          l.CntFP.cntFkey_Down_Chk(11)
                                          ClickTick(l, 1)
                                          l.CntFP.cntFkey_Down_Chk(2)
                                      End Sub)
               Assert.Equal("1", m.lbl抽出顧客.Text)
               Assert.Equal("3", String.Join(",", gdtbKMF.Rows.Cast(Of DataRow).Select(Function(r) r("CD").ToString())))
               m.Close()
           End Sub)
    End Sub

    ' A click on the 対象 header sorts the grid alone; a highlighted row still adds its own customer.
    <Fact>
    Public Sub F2_AfterTickHeaderSort_AddsTheHighlightedCustomer()
        Ui(Sub()
               Dim m = Extracted()
               Dim first As String = Nothing
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          l.CntFP.cntFkey_Down_Chk(11)
                                          ' Row 0 is customer 3 in zip order, and it becomes the
                                          ' only ticked row.
                                          ClickTick(l, 0)
                                          ' Sorting on 対象 puts the ticked customer 3 last. The
                                          ' order of the two unticked rows is not fixed, so the
                                          ' first one is read back.
                                          ClickCell(l, 0, -1)
                                          Assert.EndsWith(",3", Cds(l))
                                          first = Cds(l).Split(","c)(0)
                                          ' Clicking a cell in row 0 highlights that row without
                                          ' ticking it.
                                          ClickCell(l, l.dgvBody.Columns("顧客名").Index, 0)
                                          l.CntFP.cntFkey_Down_Chk(2)
                                      End Sub)
               ' The comparison sorts both sides, so only which customers are kept is checked, not
               ' their order.
               Assert.Equal(String.Join(",", {CLng(first), 3L}.OrderBy(Function(x) x)),
                            String.Join(",", gdtbKMF.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("CD"))).OrderBy(Function(x) x)))
               m.Close()
           End Sub)
    End Sub

    ' Customers gone from KMF since F11 give an empty list; without the column file the list
    ' shows message 90 and closes.
    <Fact>
    Public Sub F12_NoCustomerLeftOrNoColumnFile()
        Dim xml = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI", "H1003FT_抽出項目.xml")
        Ui(Sub()
               Dim m = Extracted()
               ' Customer 4 is added after F11 and customers 1 to 3 are then deleted, so no
               ' extracted customer is left in KMF.
               Kmf(4, "D")
               Sql("DELETE FROM KMF WHERE CD < 4")
               F12(m, gFrm顧客抽出一覧_I, Sub(l) Assert.Equal("0", l.lbl抽出.Text))
               ' Hiding the column file here, and restoring it in Finally, keeps later tests
               ' working even if an assertion fails.
               IO.File.Move(xml, xml & ".bak")
               Try
                   m.CntFP.cntFkey_Down_Chk(11)
                   ' As at a start without the file: no column read yet.
                   ReDim mudt項目情報(76)
                   ' Registered so that the message shown for the missing file is answered instead
                   ' of blocking.
                   OnMessage()
                   m.CntFP.cntFkey_Down_Chk(12)
                   ' Load closed the list, so it is not visible after F12 returns.
                   Assert.False(gFrm顧客抽出一覧_I.Visible)
               Finally
                   IO.File.Move(xml & ".bak", xml)
                   ' Under Mono a form that Load closed raises no Shown again: the next test gets a new list.
                   gFrm顧客抽出一覧_I = New KmfList.Frm顧客抽出一覧_I
               End Try
               m.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub F1_LeavesTheMainListAsItWasAndExtractingAgainWorks()
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          ' Unticking everything and then leaving with F1 must not
                                          ' change the main form's 3 customers.
                                          l.CntFP.cntFkey_Down_Chk(11)
                                          l.CntFP.cntFkey_Down_Chk(1)
                                      End Sub)
               Assert.Equal("3", m.lbl抽出顧客.Text)
               Assert.Equal(3, gdtbKMF.Rows.Count)
               ' The main window extracts again into the table the list left behind.
               Kmf(4, "D")
               ' Extracting again picks up customer 4 added after the first extraction, giving 4.
               m.CntFP.cntFkey_Down_Chk(11)
               Assert.Equal("4", m.lbl抽出顧客.Text)
               m.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub F8_WritesTheListCsvWhereTheDialogSays()
        Dim file = IO.Path.Combine(NewDir(), "顧客抽出リスト.csv")
        Ui(Sub()
               ' Only customer 3 gets a phone number, so its CSV row can be told apart from the
               ' others.
               Dim m = Extracted(Sub() Sql("UPDATE KMF SET TEL = '03-1' WHERE CD = 3"))
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          ' The answer must be in place before F8, which opens the
                                          ' dialog and waits on it.
                                          SaveAs(file)
                                          l.CntFP.cntFkey_Down_Chk(8)
                                      End Sub)
               m.Close()
           End Sub)
        ' The file is read as Shift_JIS. Its rows follow the grid's zip order 3,1,2, and the
        ' header starts with 履歴番号 where the grid has 対象.
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal({"顧客抽出リスト",
                      "履歴番号,顧客番号,顧客名,フリガナ,郵便番号,住所１,電話番号,メール１,買上金額,買上回数",
                      "3,3,C,ｲ,100-0000,東京都3,03-1, ,0,0,",
                      "1,1,A,ｳ,200-0000,東京都1,0, ,0,0,",
                      "2,2,B,ｱ,300-0000,東京都2,0, ,0,0,"}, lines)
    End Sub

    <Fact>
    Public Sub F8_CancelledDialogWritesNothing()
        ' The dialog opens on the program folder with the name 顧客抽出リスト.csv.
        Dim file = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "顧客抽出リスト.csv")
        ' The file is deleted first so that the final check reflects this run only.
        IO.File.Delete(file)
        Ui(Sub()
               Dim m = Extracted()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          SaveAs(Nothing)
                                          ' Any message shown after the cancel is answered, so it
                                          ' cannot block the test.
                                          OnMessage()
                                          l.CntFP.cntFkey_Down_Chk(8)
                                      End Sub)
               m.Close()
           End Sub)
        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub ShiftF12_WritesTheBrandFilesAndCountsInvalid()
        Dim dir = NewDir()
        Dim counts As String = Nothing
        Ui(Sub()
               Reset()
               Dim c = ", MAIL1, SKUBN1, SKUBN3, YUKODATE"
               ' Customers 1 and 2 differ only in SKUBN3, and each lands in its own file.
               ' Customers 3, 4 and 5 each differ from customer 1 in one value (no mail, SKUBN1 2,
               ' a past YUKODATE) and make up the invalid count of 3.
               Kmf(1, "A", c, {"a@x.jp", 0, 1, 99991231})
               Kmf(2, "B", c, {"b@x.jp", 0, 2, 99991231})
               Kmf(3, "C", c, {Nothing, 0, 1, 99991231})
               Kmf(4, "D", c, {"d@x.jp", 2, 1, 99991231})
               Kmf(5, "E", c, {"e@x.jp", 0, 1, 20000101})
               Dim m = Main()
               F12(m, gFrm顧客抽出一覧_I, Sub(l)
                                          SaveAs(IO.Path.Combine(dir, "mail.csv"))
                                          OnDialog(Of KmfList.FrmCsvForMail)(Sub(f)
                                                                                counts = f.lblCountAll.Text & " " & f.lblCountLato.Text & " " & f.lblCountSalire.Text & " " & f.lblCountErr.Text
                                                                                f.btnOK.PerformClick()
                                                                            End Sub)
                                          ' Key 24 is the Shift+F12 of the test's name.
                                          l.CntFP.cntFkey_Down_Chk(24)
                                      End Sub)
               m.Close()
           End Sub)
        Assert.Equal("5 1 1 3", counts)
        Dim files = IO.Directory.GetFiles(dir).OrderBy(Function(f) f).Select(Function(f) IO.File.ReadAllLines(f, Text.Encoding.Default)(1)).ToArray()
        Assert.Equal(2, files.Length)
        Assert.Contains("1,a@x.jp,A,", files)
        Assert.Contains("2,b@x.jp,B,", files)
    End Sub

    <Fact>
    Public Sub F12_ShowsTheOtherListFormWhenTheOtherNameSaysSo()
        Ui(Sub()
               Dim m = Extracted(Sub() Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1) VALUES (1, 999, 328, '一覧', 1)"))
               F12(m, gFrm顧客抽出一覧_O, Sub(l) Assert.Equal("3,1,2", Cds(l)))
               m.Close()
           End Sub)
    End Sub
End Class
