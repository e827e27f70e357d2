' Stands in for the company's item code master access class (clsHINBAN.mclsHINBAN, behind gobjHINBAN).
' Reads the table HINBAN (KAISYA, HINBAN -> NM) through mcnnMate.
Namespace clsHINBAN
    Public Class mclsHINBAN
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mstrHINBAN As String
        Public mstrHINBAN_NM As String

        ' Looks up item code mstrHINBAN of company mintKAISYA: sets mstrHINBAN_NM; returns whether found.
        Public Function Fnc品番_Check_2() As Boolean
            mstrHINBAN_NM = Nothing
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT NM FROM HINBAN WHERE KAISYA = :KAISYA AND HINBAN = :HINBAN AND DELDATE = 0", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":KAISYA", mintKAISYA))
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":HINBAN", mstrHINBAN))
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                mstrHINBAN_NM = rd("NM").ToString
            End Using
            Return True
        End Function
    End Class
End Namespace
