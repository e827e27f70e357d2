' Stands in for the company's product master access class (clsSyohn.mclsSyohn, behind gobjSyohn).
' Reads the table SYOHN (KAISYA, TENPO, CD -> NM) through mcnnMate.
Namespace clsSyohn
    Public Class mclsSyohn
        Public Structure SYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure

        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSYOHN(0) As SYOHN

        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        ' Looks up mudtSYOHN(0) by its KAISYA, TENPO, CD: sets mstrNM; returns whether found.
        Public Function fnc商品_get() As Boolean
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT NM FROM SYOHN WHERE KAISYA = :KAISYA AND TENPO = :TENPO AND CD = :CD AND DELDATE = 0", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mudtSYOHN(0).mintKAISYA))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":TENPO", mudtSYOHN(0).mintTENPO))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":CD", mudtSYOHN(0).mlngCD))
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                mudtSYOHN(0).mstrNM = rd("NM").ToString
            End Using
            Return True
        End Function
    End Class
End Namespace
