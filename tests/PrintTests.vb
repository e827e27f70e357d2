' Printing from the list: keys 5 即印, 6 印字, 7 ＰＤＦ and 9 DM印刷 of Frm顧客抽出一覧_I,
' each through the main form's F11 (extract) and F12 (list) as a user runs them.
Public Class PrintTests

    ' Adds customers 1..3 named nm(0..2) (names of their own per test: printed files of other tests may land
    ' late), extracts them with F11, opens the list with F12, unticks customer 3 (as a click on its 対象 box
    ' does, the highlight staying on row 1) and runs act on the list; then closes it with key 1. With other,
    ' the other name 999/328 makes F12 open the second list, Frm顧客抽出一覧_O.
    Private Sub ListRun(nm() As String, act As Action(Of KmfList.Frm顧客抽出一覧_I), Optional other As Boolean = False)
        Reset()
        Kmf(1, nm(0)) : Kmf(2, nm(1)) : Kmf(3, nm(2))
        If other Then Sql("INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1) VALUES (1, 999, 328, '一覧', 1)")
        Dim err As Exception = Nothing, ran = False
        Dim answer As Action(Of KmfList.Frm顧客抽出一覧_I) = Nothing
        answer = Sub(l)
                     ' the list's Shown handler fills the grid, then the count
                     If l.lbl抽出.Text = "" Then OnDialog(answer) : Return
                     ran = True
                     Try
                         l.dgvBody.Rows.Cast(Of DataGridViewRow).First(Function(x) CLng(x.Cells("顧客番号").Value) = 3).Cells("対象").Value = False
                         act(l)
                     Catch ex As Exception
                         err = ex
                     End Try
                     l.CntFP.cntFkey_Down_Chk(1)
                 End Sub
        Ui(Sub()
               Dim f = OpenMain()
               f.CntFP.cntFkey_Down_Chk(11)
               Dim lst As KmfList.Frm顧客抽出一覧_I = If(other, gFrm顧客抽出一覧_O, gFrm顧客抽出一覧_I)
               lst.lbl抽出.Text = ""  ' the list form is one instance, shown again
               OnDialog(answer)
               f.CntFP.cntFkey_Down_Chk(12)
               f.Close()
           End Sub)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
        Assert.True(ran, "list not shown")
    End Sub

    Private Function PdfText(file As String) As String
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", """" & file & """ -") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim s = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s
    End Function

    ' Waits (up to 60 s) for a PDF that the printer stand-in writes after since, holding name; returns its text.
    Private Function Printed(since As Date, name As String) As String
        Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        For i = 1 To 120
            If IO.Directory.Exists(dir) Then
                For Each x In IO.Directory.GetFiles(dir, "*.pdf").Where(Function(y) IO.File.GetLastWriteTime(y) >= since)
                    Threading.Thread.Sleep(500)
                    Dim s = PdfText(x)
                    If s.Contains(name) Then Return s
                Next
            End If
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ' What a window manager does for the window in front: names it on the root window, where Mono's
    ' Form.ActiveForm reads it. Zero takes the name away.
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XDefaultRootWindow(d As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XInternAtom(d As IntPtr, name As String, onlyIfExists As Boolean) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XChangeProperty(d As IntPtr, w As IntPtr, prop As IntPtr, type As IntPtr, format As Integer, mode As Integer, ByRef data As IntPtr, n As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XDeleteProperty(d As IntPtr, w As IntPtr, prop As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(d As IntPtr) As Integer
    End Function

    Private Shared Sub ActiveWindow(w As IntPtr)
        Dim d = XOpenDisplay(IntPtr.Zero)
        Dim prop = XInternAtom(d, "_NET_ACTIVE_WINDOW", False)
        If w = IntPtr.Zero Then
            XDeleteProperty(d, XDefaultRootWindow(d), prop)
        Else
            XChangeProperty(d, XDefaultRootWindow(d), prop, New IntPtr(33), 32, 0, w, 1)  ' type WINDOW, replace
        End If
        XCloseDisplay(d)
    End Sub

    ' With the list the active window, as on a desktop: the report form ends by itself after printing
    ' (one still waiting is ended here and fails the test).
    <Fact>
    Public Sub 即印_PrintsTickedCustomers()
        Dim t0 = Now.AddSeconds(-1)
        Dim waiting = False
        ListRun({"即印太郎", "即印花子", "即印外次郎"},
                Sub(l)
                    ActiveWindow(l.Handle)
                    Dim tm = OnDialog(Of mFrmRptPrint)(Sub(d)
                                                           If d.DialogResult <> DialogResult.None Then Return
                                                           waiting = True
                                                           d.DialogResult = DialogResult.Cancel
                                                       End Sub)
                    Try
                        l.CntFP.cntFkey_Down_Chk(5)
                    Finally
                        tm.Dispose()
                        ActiveWindow(IntPtr.Zero)
                    End Try
                End Sub)
        Assert.False(waiting, "the report form stayed open")
        Dim s = Printed(t0, "即印花子")
        Assert.Contains("即印太郎", s)
        Assert.DoesNotContain("即印外次郎", s)
    End Sub

    <Fact>
    Public Sub 印字_PreviewShowsAndPrints()
        Dim t0 = Now.AddSeconds(-1)
        Dim shown = False
        ListRun({"印字太郎", "印字花子", "印字外次郎"},
                Sub(l)
                    OnDialog(Of mFrmRptPrint)(Sub(d)
                                                  shown = d.Controls.OfType(Of PrintPreviewControl).Any()
                                                  d.Controls.OfType(Of Panel).Single().Controls.OfType(Of Button).First(Function(b) b.Text = "印刷").PerformClick()
                                              End Sub)
                    l.CntFP.cntFkey_Down_Chk(6)
                End Sub)
        Assert.True(shown)
        Dim s = Printed(t0, "印字花子")
        Assert.Contains("印字太郎", s)
        Assert.DoesNotContain("印字外次郎", s)
    End Sub

    ' The save dialog opens on the settings' PDF folder with the suggested name; the user presses Save.
    <Theory, InlineData(False), InlineData(True)>
    Public Sub PDF_WritesHeadersAndTickedCustomers(other As Boolean)
        Reset()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "h1003ft_pdf")
        IO.Directory.CreateDirectory(dir)
        For Each x In IO.Directory.GetFiles(dir) : IO.File.Delete(x) : Next
        gobjCommDB.Xml初期設定.XmlPDF_PATH = dir
        ListRun({"ＰＤＦ太郎", "ＰＤＦ花子", "ＰＤＦ外次郎"},
                Sub(l)
                    OnDialog(Of Form)(Sub(d) d.AcceptButton.PerformClick(), "DialogForm")
                    l.CntFP.cntFkey_Down_Chk(7)
                End Sub, other)
        Dim f = IO.Path.Combine(dir, "顧客抽出_H1003FT.PDF")
        Assert.Equal("%PDF", IO.File.ReadAllText(f).Substring(0, 4))
        Dim s = PdfText(f)
        For Each v In {"顧客番号", "顧客名", "ＰＤＦ太郎", "ＰＤＦ花子"}
            Assert.Contains(v, s)
        Next
        Assert.DoesNotContain("ＰＤＦ外次郎", s)
    End Sub

    <Fact>
    Public Sub DM印刷_OneLabelPerTickedCustomer()
        Dim t0 = Now.AddSeconds(-1)
        ListRun({"ＤＭ太郎", "ＤＭ花子", "ＤＭ外次郎"}, Sub(l) l.CntFP.cntFkey_Down_Chk(9))
        Dim s = Printed(t0, "ＤＭ花子")
        Assert.Equal(2, s.Split(ChrW(12)).Count(Function(p) p.Trim() <> ""))
        For Each v In {"ＤＭ太郎", "100-0001", "東京都1", "100-0002", "東京都2"}
            Assert.Contains(v, s)
        Next
        Assert.DoesNotContain("ＤＭ外次郎", s)
    End Sub
End Class
