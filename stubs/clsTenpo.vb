' Stands in for the company's store master access class (clsTenpo.mclsTenpo, behind gobjTenpo).
' Reads the table TENPO through mcnnMate.
Namespace clsTenpo
    Public Class mclsTenpo
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer

        ' Adds the live stores of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT CD, NM FROM TENPO WHERE KAISYA = :KAISYA AND DELDATE = 0 ORDER BY CD", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintKAISYA))
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    dtb.Rows.Add(CLng(rd("CD")), rd("NM").ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function
    End Class
End Namespace
