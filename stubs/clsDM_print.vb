' Stands in for the company's DM label printer (clsDM_print.mclsDM_print, behind gobjDM_print).
' Prints one address label (a page) per customer to the default printer with System.Drawing.Printing:
' zip code, address, name. The postal customer barcode is a renderer not rebuilt here: where
' mblnJPOSTBAR_OFF is False, its source digits (the zip code and the numbers of the address) are
' printed as text in its place.
Namespace clsDM_print
    Public Class mclsDM_print
        Public mobjcommdb As clsCommDB.mclsCommDB
        Public mHeaderTitle As String
        Public mlng担当者 As Long
        Public mintDMType As Integer       ' kept; one label layout only
        Public mintKaisya As Integer
        Public mblnJPOSTBAR_OFF As Boolean
        Public mlngKyaku() As Long         ' customer numbers 0..mintKyaku_Max-1
        Public mintKyaku_Max As Integer

        Private Const mstrFont As String = "Noto Sans CJK JP"
        Private mlstLabel As List(Of String())  ' per customer: zip, address lines, name
        Private mintLabel As Integer

        ''' <summary>
        ''' Reads each customer's latest live KMF row (highest CCD with DELDATE = 0) and prints the labels.
        ''' Customers without such a row are skipped.
        ''' </summary>
        Public Sub SubDM_print_GO()
            mlstLabel = New List(Of String())
            For i As Integer = 0 To mintKyaku_Max - 1
                Using rd = clsMaster.mclsMaster.fncReader(mobjcommdb.mcnnMate,
                    "SELECT NM, ZIPCD, ADDR1, ADDR2, ADDR3 FROM KMF WHERE KAISYA = :p0 AND CD = :p1 AND DELDATE = 0 ORDER BY CCD DESC", mintKaisya, mlngKyaku(i))
                    If rd.Read() Then
                        mlstLabel.Add({rd("ZIPCD").ToString, rd("ADDR1").ToString, rd("ADDR2").ToString,
                                       rd("ADDR3").ToString, rd("NM").ToString})
                    End If
                End Using
            Next
            If mlstLabel.Count = 0 Then Exit Sub

            Dim doc As New System.Drawing.Printing.PrintDocument
            doc.DocumentName = mHeaderTitle & " ＤＭ"
            AddHandler doc.PrintPage, AddressOf subLabel_Print
            mintLabel = 0
            doc.Print()
        End Sub

        ' One label at the page's top left, in points. Mono draws fonts on a printer page 100/72 times
        ' their size, hence the smaller sizes there.
        Private Sub subLabel_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
            Dim s As String() = mlstLabel(mintLabel)
            Dim g As Graphics = e.Graphics
            g.PageUnit = GraphicsUnit.Point
            Dim sngK As Single = 1
            If Type.GetType("Mono.Runtime") IsNot Nothing Then sngK = 0.72F
            Dim x As Single = 42, y As Single = 42
            Using f10 As New Font(mstrFont, 10 * sngK, FontStyle.Regular, GraphicsUnit.Point),
                  f14 As New Font(mstrFont, 14 * sngK, FontStyle.Regular, GraphicsUnit.Point)
                Dim strZip As String = Replace(s(0).Normalize(Text.NormalizationForm.FormKC), "-", "")
                If Len(strZip) = 7 Then strZip = Left(strZip, 3) & "-" & Mid(strZip, 4)
                g.DrawString("〒" & strZip, f10, Brushes.Black, x, y)
                y += 22
                For a As Integer = 1 To 3
                    If Trim(s(a)) <> "" Then
                        g.DrawString(Trim(s(a)), f10, Brushes.Black, x + 14, y)
                        y += 16
                    End If
                Next
                y += 8
                g.DrawString(Trim(s(4)) & "　様", f14, Brushes.Black, x + 28, y)
                y += 28
                If mblnJPOSTBAR_OFF = False Then
                    g.DrawString(fncBarcode_Digits(s), f10, Brushes.Black, x, y)
                End If
            End Using
            mintLabel += 1
            e.HasMorePages = mintLabel < mlstLabel.Count
        End Sub

        ' Source of the customer barcode: the 7 zip digits, then each run of digits in the address, joined by "-".
        Private Function fncBarcode_Digits(ByVal s As String()) As String
            Dim strR As String = Replace(s(0).Normalize(Text.NormalizationForm.FormKC), "-", "")
            For Each m As Text.RegularExpressions.Match In
                    Text.RegularExpressions.Regex.Matches((s(1) & " " & s(2) & " " & s(3)).Normalize(Text.NormalizationForm.FormKC), "[0-9]+")
                strR &= "-" & m.Value
            Next
            Return strR
        End Function
    End Class
End Namespace
