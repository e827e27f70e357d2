' Stands in for the company's staff master access class (clsTanto.mclsTanto, behind gobjTanto).
' Reads the table TANTO through mcnnMate.
Namespace clsTanto
    Public Class mclsTanto
        Inherits clsMaster.mclsMaster
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintPassWord As Integer          '0 = no password
        Public mintLevel As Integer

        ' Adds the live staff of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncCD_NM_Get(dtb, "SELECT CD, NM FROM TANTO WHERE KAISYA = :p0 AND DELDATE = 0 ORDER BY CD", mintKAISYA)
        End Function

        ' Looks up staff mlngCD of company mintKAISYA: sets name, password and level; returns whether found.
        Public Function fncTANTO_Check() As Boolean
            mstrTANTO_Name = Nothing : mintPassWord = 0 : mintLevel = 0
            Using rd = fncReader("SELECT NM, PASSWORD, LVL FROM TANTO WHERE KAISYA = :p0 AND CD = :p1 AND DELDATE = 0", mintKAISYA, mlngCD)
                If Not rd.Read() Then Return False
                mstrTANTO_Name = rd("NM").ToString
                If Not IsDBNull(rd("PASSWORD")) Then mintPassWord = CInt(rd("PASSWORD"))
                If Not IsDBNull(rd("LVL")) Then mintLevel = CInt(rd("LVL"))
            End Using
            Return True
        End Function
    End Class
End Namespace
