' Stands in for the company's product master access class (clsSyohn.mclsSyohn, behind gobjSyohn).
' Reads the table SYOHN (KAISYA, TENPO, CD -> NM) through mcnnMate.
Namespace clsSyohn
    Public Class mclsSyohn
        Inherits clsMaster.mclsMaster
        Public Structure SYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure

        Public mudtSYOHN(0) As SYOHN

        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        ' Looks up mudtSYOHN(0) by its KAISYA, TENPO, CD: sets mstrNM; returns whether found.
        Public Function fnc商品_get() As Boolean
            Using rd = fncReader("SELECT NM FROM SYOHN WHERE KAISYA = :p0 AND TENPO = :p1 AND CD = :p2 AND DELDATE = 0",
                                 mudtSYOHN(0).mintKAISYA, mudtSYOHN(0).mintTENPO, mudtSYOHN(0).mlngCD)
                If Not rd.Read() Then Return False
                mudtSYOHN(0).mstrNM = rd("NM").ToString
            End Using
            Return True
        End Function
    End Class
End Namespace
