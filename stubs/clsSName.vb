' Stands in for the company's "other names" master access class (clsSName.mclsSName, behind gobjSName,
' which the code also spells gobjSNAME). Reads the table SNAME (KAISYA, MAIN, SUB -> NM, VALUE1) through mcnnMate.
Namespace clsSName
    Public Class mclsSName
        Inherits clsMaster.mclsMaster
        Public Structure SNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mstrNM As String
            Public mdecVALUE1 As Decimal
        End Structure

        Public mintKaisya As Integer
        Public mintMain As Integer
        Public mudtSNAME(0) As SNAME

        ' Adds the live names of company mintKaisya, main mintMain to dtb (columns CD = SUB, NM) in code order.
        Public Function fncSNAME_DataTable_Get_NM(ByVal dtb As DataTable) As Boolean
            Return fncCD_NM_Get(dtb, "SELECT SUB, NM FROM SNAME WHERE KAISYA = :p0 AND MAIN = :p1 AND DELDATE = 0 ORDER BY SUB", mintKaisya, mintMain)
        End Function

        Public Sub subその他名_Clear_All()
            ReDim mudtSNAME(0)
        End Sub

        ' Looks up mudtSNAME(0) by its KAISYA, MAIN, SUB: sets mstrNM and mdecVALUE1; returns whether found.
        Public Function fncその他名_get() As Boolean
            Using rd = fncReader("SELECT NM, VALUE1 FROM SNAME WHERE KAISYA = :p0 AND MAIN = :p1 AND SUB = :p2 AND DELDATE = 0",
                                 mudtSNAME(0).mintKAISYA, mudtSNAME(0).mintMAIN, mudtSNAME(0).mlngSUB)
                If Not rd.Read() Then Return False
                mudtSNAME(0).mstrNM = rd("NM").ToString
                If Not IsDBNull(rd("VALUE1")) Then mudtSNAME(0).mdecVALUE1 = CDec(rd("VALUE1"))
            End Using
            Return True
        End Function
    End Class
End Namespace
