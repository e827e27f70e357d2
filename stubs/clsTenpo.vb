' Stands in for the company's store master access class (clsTenpo.mclsTenpo, behind gobjTenpo).
' Reads the table TENPO through mcnnMate.
Namespace clsTenpo
    Public Class mclsTenpo
        Inherits clsMaster.mclsMaster
        Public mintKAISYA As Integer

        ' Adds the live stores of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncCD_NM_Get(dtb, "SELECT CD, NM FROM TENPO WHERE KAISYA = :p0 AND DELDATE = 0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
