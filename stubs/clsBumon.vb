' Stands in for the company's department master access class (clsBumon.mclsBumon, behind gobjBumon).
' Reads the table BUMON through mcnnMate.
Namespace clsBumon
    Public Class mclsBumon
        Inherits clsMaster.mclsMaster
        Public mintKAISYA As Integer

        ' Adds the live departments of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncCD_NM_Get(dtb, "SELECT CD, NM FROM BUMON WHERE KAISYA = :p0 AND DELDATE = 0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
