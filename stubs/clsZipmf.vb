' Stands in for the company's zip code master access class (clsZipmf.mclsZipmf, behind gobjZipmf).
' Reads the table ZIPMF (zip code -> address) through mcnnMate.
Namespace clsZipmf
    Public Class mclsZipmf
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrZIPMF_Name As String

        ' Looks up zip code mintCD: sets mstrZIPMF_Name (Nothing when absent); returns whether found.
        Public Function fncZIPMF_Check() As Boolean
            mstrZIPMF_Name = Nothing
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand("SELECT NM FROM ZIPMF WHERE CD = :CD", mcnnMate)
            cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":CD", mintCD))
            Using rd = cmd.ExecuteReader()
                If Not rd.Read() Then Return False
                mstrZIPMF_Name = rd("NM").ToString
            End Using
            Return True
        End Function

        ' Adds zip codes to dtb (columns CD as text "0000000", NM1) in code order; intUp <> 0 keeps only
        ' the codes whose first three digits are intUp.
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable, Optional ByVal intUp As Integer = 0) As Boolean
            Dim cmd As Oracle.DataAccess.Client.OracleCommand
            If intUp = 0 Then
                cmd = New Oracle.DataAccess.Client.OracleCommand("SELECT CD, NM FROM ZIPMF ORDER BY CD", mcnnMate)
            Else
                cmd = New Oracle.DataAccess.Client.OracleCommand("SELECT CD, NM FROM ZIPMF WHERE CD BETWEEN :CD_S AND :CD_E ORDER BY CD", mcnnMate)
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":CD_S", CLng(intUp) * 10000))
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":CD_E", CLng(intUp) * 10000 + 9999))
            End If
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    dtb.Rows.Add(Format(CLng(rd("CD")), "0000000"), rd("NM").ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function
    End Class
End Namespace
