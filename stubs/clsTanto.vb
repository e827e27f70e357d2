' Stands in for the company's staff master access class (clsTanto.mclsTanto, behind gobjTanto).
' Reads the table TANTO through mcnnMate.
Namespace clsTanto
    Public Class mclsTanto
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintPassWord As Integer          '0 = no password
        Public mintLevel As Integer

        ' Adds the live staff of company mintKAISYA to dtb (columns CD, NM) in code order.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT CD, NM FROM TANTO WHERE KAISYA = :KAISYA AND DELDATE = 0 ORDER BY CD", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintKAISYA))
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    dtb.Rows.Add(CLng(rd("CD")), rd("NM").ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function

        ' Looks up staff mlngCD of company mintKAISYA: sets name, password and level; returns whether found.
        Public Function fncTANTO_Check() As Boolean
            mstrTANTO_Name = Nothing : mintPassWord = 0 : mintLevel = 0
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT NM, PASSWORD, LVL FROM TANTO WHERE KAISYA = :KAISYA AND CD = :CD AND DELDATE = 0", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintKAISYA))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":CD", mlngCD))
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                mstrTANTO_Name = rd("NM").ToString
                If Not IsDBNull(rd("PASSWORD")) Then mintPassWord = CInt(rd("PASSWORD"))
                If Not IsDBNull(rd("LVL")) Then mintLevel = CInt(rd("LVL"))
            End Using
            Return True
        End Function
    End Class
End Namespace
