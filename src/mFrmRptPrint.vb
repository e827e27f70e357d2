''' <summary>
''' 顧客抽出リスト: the list report of the extraction list (Frm顧客抽出一覧_I keys 5 即印, 6 印字, 7 ＰＤＦ).
''' The list calls ShowDialog after setting gintPrintType and gPrintDBTable = New DataTable:
''' 1 prints at once to the default printer, 2 shows the preview with 印刷 and 閉じる buttons,
''' 3 writes a PDF file (PDFsharp) to the file chosen in subPDFFile_Out.
''' Rows: the ticked (SEL) rows of gDBTable, copied into gPrintDBTable in grid order.
''' Columns: the header names of gudt帳票ヘッダー項目Data(gheaderIndex) that are not empty, each over
''' its column in mstr列. Title gHeaderTitle, staff glng担当者 and the date head every page.
''' </summary>
Public Class mFrmRptPrint
    Inherits Form

    ' Column under header name n (1..31): 顧客番号, 顧客名, 性別, 電話番号, ランク, 地区, 最終来店日,
    ' 買上金額, ポイント, 郵便番号, 住所１, カナ名, 保1..保16, 住所２, 買上回数; 31 has none.
    Private Shared ReadOnly mstr列() As String = {"", "CD", "NM", "SEX", "TEL", "RANK", "CHIKU", "UDATE",
        "URKEIS", "POINT", "ZIPCD", "ADDR1", "KANA",
        "HOYU1", "HOYU2", "HOYU3", "HOYU4", "HOYU5", "HOYU6", "HOYU7", "HOYU8",
        "HOYU9", "HOYU10", "HOYU11", "HOYU12", "HOYU13", "HOYU14", "HOYU15", "HOYU16",
        "ADDR2", "KSUU", ""}
    ' Relative column widths, scaled to the page width.
    Private Shared ReadOnly mint幅() As Integer = {0, 50, 90, 22, 72, 25, 25, 58,
        58, 40, 48, 120, 75,
        18, 18, 18, 18, 18, 18, 18, 18,
        18, 18, 18, 18, 18, 18, 18, 18,
        90, 40, 40}

    Private Const mstrFont As String = "Noto Sans CJK JP"
    Private Const mstrFontFile As String = "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf"
    Private Const mintPage行数 As Integer = 30  ' rows per page
    Private Const mdbl余白 As Double = 28       ' page margin (points)
    Private Const mdbl行高 As Double = 15       ' row height (points)

    ' One thing drawn on a page, in points from the page's top left: text in a box, or a line.
    Private Structure 印字項目
        Public mstrText As String
        Public mdblX, mdblY, mdblW, mdblH As Double
        Public mdblSize As Double
        Public mintAlign As Integer  ' 0 left, 1 center, 2 right; -1 = a line from (X, Y) to (X + W, Y + H)
    End Structure

    Private WithEvents mdocRpt As New Printing.PrintDocument
    ' Preview (gintPrintType 2). Mono's PrintPreviewDialog has no working print button, hence a form.
    Private mctlPreview As New PrintPreviewControl
    Private WithEvents mbtn印刷 As New Button
    Private WithEvents mbtn閉じる As New Button
    Private mintPage As Integer
    Private mstr見出し(31) As String

    Private Sub mFrmRptPrint_Load(sender As Object, e As EventArgs) Handles Me.Load
        gPrintDBTable = gDBTable.Clone()
        For Each r As DataRow In gDBTable.Rows
            If CBool(r("SEL")) = True Then
                gPrintDBTable.ImportRow(r)
            End If
        Next
        With gudt帳票ヘッダー項目Data(gheaderIndex)
            mstr見出し = {"", .mstrHeaderNm1, .mstrHeaderNm2, .mstrHeaderNm3, .mstrHeaderNm4, .mstrHeaderNm5,
                .mstrHeaderNm6, .mstrHeaderNm7, .mstrHeaderNm8, .mstrHeaderNm9, .mstrHeaderNm10,
                .mstrHeaderNm11, .mstrHeaderNm12, .mstrHeaderNm13, .mstrHeaderNm14, .mstrHeaderNm15,
                .mstrHeaderNm16, .mstrHeaderNm17, .mstrHeaderNm18, .mstrHeaderNm19, .mstrHeaderNm20,
                .mstrHeaderNm21, .mstrHeaderNm22, .mstrHeaderNm23, .mstrHeaderNm24, .mstrHeaderNm25,
                .mstrHeaderNm26, .mstrHeaderNm27, .mstrHeaderNm28, .mstrHeaderNm29, .mstrHeaderNm30,
                .mstrHeaderNm31}
        End With

        mdocRpt.DocumentName = gHeaderTitle
        ' A4 landscape as a paper of its own shape: Mono's preview ignores the Landscape flag.
        mdocRpt.DefaultPageSettings.PaperSize = New Printing.PaperSize("A4", 1169, 827)
        Me.Text = gHeaderTitle
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = Screen.PrimaryScreen.WorkingArea.Location
        Dim pnl As New Panel With {.Dock = DockStyle.Top, .Height = 36}
        mbtn印刷.Text = "印刷" : mbtn印刷.SetBounds(4, 4, 90, 28)
        mbtn閉じる.Text = "閉じる" : mbtn閉じる.SetBounds(100, 4, 90, 28)
        pnl.Controls.AddRange({mbtn印刷, mbtn閉じる})
        mctlPreview.Dock = DockStyle.Fill
        mctlPreview.Document = mdocRpt
        Me.Controls.Add(mctlPreview)
        Me.Controls.Add(pnl)

        ' 即印 and ＰＤＦ end the dialog here. Mono ignores a Close made in Load while the list is the
        ' active modal form, so a DialogResult ends it; disabled, the form takes no focus from the list.
        Select Case gintPrintType
            Case 1  '即印
                mdocRpt.Print()
            Case 3  'ＰＤＦ
                subPDF_Write(IO.Path.Combine(gobjCommDB.mstrCSV_Write_Path, gobjCommDB.mstrCSV_Write_File_Name))
            Case Else
                Exit Sub
        End Select
        Me.Enabled = False
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub mbtn印刷_Click(sender As Object, e As EventArgs) Handles mbtn印刷.Click
        mdocRpt.PrintController = New Printing.StandardPrintController
        mdocRpt.Print()
        Me.Close()
    End Sub

    Private Sub mbtn閉じる_Click(sender As Object, e As EventArgs) Handles mbtn閉じる.Click
        Me.Close()
    End Sub

    Private Function fncPage_Max() As Integer
        Return Math.Max(1, (gPrintDBTable.Rows.Count + mintPage行数 - 1) \ mintPage行数)
    End Function

    ''' <summary>
    ''' Lays out page intPage (1..) on a page of dblW x dblH points.
    ''' </summary>
    Private Function fncPage_Layout(ByVal intPage As Integer, ByVal dblW As Double, ByVal dblH As Double) As List(Of 印字項目)
        Dim lst As New List(Of 印字項目)
        Dim dblY As Double = mdbl余白
        Dim dblR As Double = dblW - mdbl余白

        subItem_Add(lst, gHeaderTitle, mdbl余白, dblY, dblR - mdbl余白, 22, 16, 1)
        dblY += 24
        subItem_Add(lst, "担当者：" & glng担当者, mdbl余白, dblY, 200, 14, 9, 0)
        subItem_Add(lst, Format(Now, "yyyy/MM/dd") & "　　" & intPage & " / " & fncPage_Max() & " 頁",
                    dblR - 250, dblY, 250, 14, 9, 2)
        dblY += 18

        ' columns with a header name
        Dim lstCol As New List(Of Integer)
        Dim dblSum As Double = 0
        For n As Integer = 1 To 31
            If Trim(mstr見出し(n)) <> "" AndAlso mstr列(n) <> "" Then
                lstCol.Add(n)
                dblSum += mint幅(n)
            End If
        Next
        Dim dblRate As Double = 1
        If dblSum > 0 Then dblRate = (dblR - mdbl余白) / dblSum

        subLine_Add(lst, mdbl余白, dblY, dblR, dblY)
        Dim dblX As Double = mdbl余白
        For Each n As Integer In lstCol
            subItem_Add(lst, mstr見出し(n), dblX, dblY, mint幅(n) * dblRate, mdbl行高, 7, 1)
            dblX += mint幅(n) * dblRate
        Next
        dblY += mdbl行高
        subLine_Add(lst, mdbl余白, dblY, dblR, dblY)

        Dim intS As Integer = (intPage - 1) * mintPage行数
        For i As Integer = intS To Math.Min(intS + mintPage行数, gPrintDBTable.Rows.Count) - 1
            Dim r As DataRow = gPrintDBTable.Rows(i)
            dblX = mdbl余白
            For Each n As Integer In lstCol
                subItem_Add(lst, fncValue(mstr列(n), r(mstr列(n))), dblX + 1, dblY, mint幅(n) * dblRate - 2, mdbl行高, 7, fncAlign(mstr列(n)))
                dblX += mint幅(n) * dblRate
            Next
            dblY += mdbl行高
            subLine_Add(lst, mdbl余白, dblY, dblR, dblY)
        Next

        If intPage = fncPage_Max() Then
            subItem_Add(lst, "合計 " & Format(gPrintDBTable.Rows.Count, "#,##0") & " 件", dblR - 200, dblY + 4, 200, 14, 9, 2)
        End If
        Return lst
    End Function

    ' Numbers to the right, dates and codes centred, text to the left.
    Private Function fncAlign(ByVal strCol As String) As Integer
        Select Case strCol
            Case "NM", "KANA", "ADDR1", "ADDR2", "TEL" : Return 0
            Case "UDATE", "ZIPCD", "SEX", "RANK", "CHIKU" : Return 1
            Case Else : Return 2
        End Select
    End Function

    Private Function fncValue(ByVal strCol As String, ByVal v As Object) As String
        If IsDBNull(v) Then Return ""
        Select Case strCol
            Case "UDATE"
                If CLng(v) = 0 Then Return ""
                Return Format(CLng(v), "0000/00/00")
            Case "URKEIS", "POINT", "KSUU", "HOYU1", "HOYU2", "HOYU3", "HOYU4", "HOYU5", "HOYU6", "HOYU7",
                 "HOYU8", "HOYU9", "HOYU10", "HOYU11", "HOYU12", "HOYU13", "HOYU14", "HOYU15", "HOYU16"
                Return Format(CDec(v), "#,##0")
            Case Else
                Return Trim(v.ToString)
        End Select
    End Function

    Private Sub subItem_Add(ByVal lst As List(Of 印字項目), ByVal strText As String, ByVal dblX As Double, ByVal dblY As Double,
                            ByVal dblW As Double, ByVal dblH As Double, ByVal dblSize As Double, ByVal intAlign As Integer)
        Dim udt As 印字項目
        udt.mstrText = strText : udt.mdblX = dblX : udt.mdblY = dblY : udt.mdblW = dblW : udt.mdblH = dblH
        udt.mdblSize = dblSize : udt.mintAlign = intAlign
        lst.Add(udt)
    End Sub

    Private Sub subLine_Add(ByVal lst As List(Of 印字項目), ByVal dblX1 As Double, ByVal dblY1 As Double, ByVal dblX2 As Double, ByVal dblY2 As Double)
        subItem_Add(lst, Nothing, dblX1, dblY1, dblX2 - dblX1, dblY2 - dblY1, 0, -1)
    End Sub

    Private Sub mdocRpt_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles mdocRpt.BeginPrint
        mintPage = 0
    End Sub

    ' Printer and preview: the same layout drawn with System.Drawing. Under Mono, DrawString places its
    ' box right only in the preview's unit of 1/100 inch and on the printer's page in points, where it
    ' also draws fonts 100/72 times their size; both units are right under .NET.
    Private Sub mdocRpt_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles mdocRpt.PrintPage
        mintPage += 1
        Dim g As Graphics = e.Graphics
        Dim k As Single = 100 / 72
        Dim sngK As Single = 1
        If Not mdocRpt.PrintController.IsPreview Then
            g.PageUnit = GraphicsUnit.Point
            k = 1
            If Type.GetType("Mono.Runtime") IsNot Nothing Then sngK = 0.72F
        End If
        For Each udt As 印字項目 In fncPage_Layout(mintPage, e.PageBounds.Width * 0.72, e.PageBounds.Height * 0.72)
            If udt.mintAlign = -1 Then
                g.DrawLine(Pens.Black, CSng(udt.mdblX) * k, CSng(udt.mdblY) * k, CSng(udt.mdblX + udt.mdblW) * k, CSng(udt.mdblY + udt.mdblH) * k)
            Else
                Using fnt As New Font(mstrFont, CSng(udt.mdblSize) * sngK, FontStyle.Regular, GraphicsUnit.Point),
                      sf As New StringFormat(StringFormatFlags.NoWrap)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = CType(udt.mintAlign, StringAlignment)
                    g.DrawString(udt.mstrText, fnt, Brushes.Black,
                                 New RectangleF(CSng(udt.mdblX) * k, CSng(udt.mdblY) * k, CSng(udt.mdblW) * k, CSng(udt.mdblH) * k), sf)
                End Using
            End If
        Next
        e.HasMorePages = mintPage < fncPage_Max()
    End Sub

    ' PDF: the same layout drawn with PDFsharp on A4 landscape pages.
    Private Sub subPDF_Write(ByVal strFile As String)
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
            PdfSharp.Fonts.GlobalFontSettings.FontResolver = New clsFontResolver
        End If
        Dim doc As New PdfSharp.Pdf.PdfDocument
        doc.Info.Title = gHeaderTitle
        For intPage As Integer = 1 To fncPage_Max()
            Dim pg As PdfSharp.Pdf.PdfPage = doc.AddPage()
            pg.Size = PdfSharp.PageSize.A4
            pg.Orientation = PdfSharp.PageOrientation.Landscape
            Using g As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pg)
                For Each udt As 印字項目 In fncPage_Layout(intPage, pg.Width.Point, pg.Height.Point)
                    If udt.mintAlign = -1 Then
                        g.DrawLine(PdfSharp.Drawing.XPens.Black, udt.mdblX, udt.mdblY, udt.mdblX + udt.mdblW, udt.mdblY + udt.mdblH)
                    ElseIf udt.mstrText <> "" Then
                        Dim rc As New PdfSharp.Drawing.XRect(udt.mdblX, udt.mdblY, udt.mdblW, udt.mdblH)
                        Dim fmt As PdfSharp.Drawing.XStringFormat = PdfSharp.Drawing.XStringFormats.CenterLeft
                        If udt.mintAlign = 1 Then fmt = PdfSharp.Drawing.XStringFormats.Center
                        If udt.mintAlign = 2 Then fmt = PdfSharp.Drawing.XStringFormats.CenterRight
                        Dim st As PdfSharp.Drawing.XGraphicsState = g.Save()
                        g.IntersectClip(rc)
                        g.DrawString(udt.mstrText, New PdfSharp.Drawing.XFont(mstrFont, udt.mdblSize, PdfSharp.Drawing.XFontStyleEx.Regular,
                                     New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode)),
                                     PdfSharp.Drawing.XBrushes.Black, rc, fmt)
                        g.Restore(st)
                    End If
                Next
            End Using
        Next
        doc.Save(strFile)
    End Sub

    ''' <summary>
    ''' Gives PDFsharp the IPA Gothic font (package fonts-ipafont-gothic) for every font: a single
    ''' TrueType font, which PDFsharp embeds as a subset.
    ''' </summary>
    Private Class clsFontResolver
        Implements PdfSharp.Fonts.IFontResolver

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Return New PdfSharp.Fonts.FontResolverInfo(mstrFont)
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            Return IO.File.ReadAllBytes(mstrFontFile)
        End Function

    End Class
End Class
