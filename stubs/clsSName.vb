' Stands in for the company's "other names" master access class (clsSName.mclsSName, behind gobjSName,
' which the code also spells gobjSNAME). Reads the table SNAME (KAISYA, MAIN, SUB -> NM, VALUE1) through mcnnMate.
Namespace clsSName
    Public Class mclsSName
        Public Structure SNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mstrNM As String
            Public mdecVALUE1 As Decimal
        End Structure

        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKaisya As Integer
        Public mintMain As Integer
        Public mudtSNAME(0) As SNAME

        ' Adds the live names of company mintKaisya, main mintMain to dtb (columns CD = SUB, NM) in code order.
        Public Function fncSNAME_DataTable_Get_NM(ByVal dtb As DataTable) As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT SUB, NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND DELDATE = 0 ORDER BY SUB", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintKaisya))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":MAIN", mintMain))
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    dtb.Rows.Add(CLng(rd("SUB")), rd("NM").ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function

        Public Sub subその他名_Clear_All()
            ReDim mudtSNAME(0)
        End Sub

        ' Looks up mudtSNAME(0) by its KAISYA, MAIN, SUB: sets mstrNM and mdecVALUE1; returns whether found.
        Public Function fncその他名_get() As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT NM, VALUE1 FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB AND DELDATE = 0", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mudtSNAME(0).mintKAISYA))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":MAIN", mudtSNAME(0).mintMAIN))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":SUB", mudtSNAME(0).mlngSUB))
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                mudtSNAME(0).mstrNM = rd("NM").ToString
                If Not IsDBNull(rd("VALUE1")) Then mudtSNAME(0).mdecVALUE1 = CDec(rd("VALUE1"))
            End Using
            Return True
        End Function
    End Class
End Namespace
