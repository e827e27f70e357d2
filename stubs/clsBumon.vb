' Stands in for the company's department master access class (clsBumon.mclsBumon, behind gobjBumon).
' Reads the table BUMON through mcnnMate.
Namespace clsBumon
    Public Class mclsBumon
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer

        ' Adds the live departments of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT CD, NM FROM BUMON WHERE KAISYA = :KAISYA AND DELDATE = 0 ORDER BY CD", mcnnMate)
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
