' Stands in for the company's item code master access class (clsHINBAN.mclsHINBAN, behind gobjHINBAN).
' Reads the table HINBAN (KAISYA, HINBAN -> NM) through mcnnMate.
Namespace clsHINBAN
    Public Class mclsHINBAN
        Inherits clsMaster.mclsMaster
        Public mintKAISYA As Integer
        Public mstrHINBAN As String
        Public mstrHINBAN_NM As String

        ' Looks up item code mstrHINBAN of company mintKAISYA: sets mstrHINBAN_NM; returns whether found.
        Public Function Fnc品番_Check_2() As Boolean
            mstrHINBAN_NM = Nothing
            Using rd = fncReader("SELECT NM FROM HINBAN WHERE KAISYA = :p0 AND HINBAN = :p1 AND DELDATE = 0", mintKAISYA, mstrHINBAN)
                If Not rd.Read() Then Return False
                mstrHINBAN_NM = rd("NM").ToString
            End Using
            Return True
        End Function
    End Class
End Namespace
