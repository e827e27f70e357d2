' Stands in for the company's zip code master access class (clsZipmf.mclsZipmf, behind gobjZipmf).
' Reads the table ZIPMF (zip code -> address) through mcnnMate.
Namespace clsZipmf
    Public Class mclsZipmf
        Inherits clsMaster.mclsMaster
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrZIPMF_Name As String

        ' Looks up zip code mintCD: sets mstrZIPMF_Name (Nothing when absent); returns whether found.
        Public Function fncZIPMF_Check() As Boolean
            mstrZIPMF_Name = Nothing
            Using rd = fncReader("SELECT NM FROM ZIPMF WHERE CD = :p0", mintCD)
                If Not rd.Read() Then Return False
                mstrZIPMF_Name = rd("NM").ToString
            End Using
            Return True
        End Function

        ' Adds zip codes to dtb (columns CD as text "0000000", NM1) in code order; intUp <> 0 keeps only
        ' the codes whose first three digits are intUp.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable, Optional ByVal intUp As Integer = 0) As Boolean
            Dim lngS As Long = If(intUp = 0, 0, CLng(intUp) * 10000)
            Dim lngE As Long = If(intUp = 0, 9999999, CLng(intUp) * 10000 + 9999)
            Using rd = fncReader("SELECT CD, NM FROM ZIPMF WHERE CD BETWEEN :p0 AND :p1 ORDER BY CD", lngS, lngE)
                While rd.Read()
                    dtb.Rows.Add(Format(CLng(rd("CD")), "0000000"), rd("NM").ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function
    End Class
End Namespace
