' Base of the stand-ins for the company's master access classes (clsTenpo, clsTanto, clsBumon, clsZipmf,
' clsSName, clsSyohn, clsHINBAN): the connection and common object the program hands them, and their
' parameterised queries.
Namespace clsMaster
    Public MustInherit Class mclsMaster
        Public mcnnMate As Oracle.DataAccess.Client.OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        ' Runs strSQL on cnn with the values of :p0, :p1, ... and returns its reader.
        Friend Shared Function fncReader(ByVal cnn As Oracle.DataAccess.Client.OracleConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Oracle.DataAccess.Client.OracleDataReader
            Dim cmd As New Oracle.DataAccess.Client.OracleCommand(strSQL, cnn)
            For i As Integer = 0 To objValue.Length - 1
                cmd.Parameters.Add(New Oracle.DataAccess.Client.OracleParameter(":p" & i, objValue(i)))
            Next
            Return cmd.ExecuteReader()
        End Function

        Protected Function fncReader(ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Oracle.DataAccess.Client.OracleDataReader
            Return fncReader(mcnnMate, strSQL, objValue)
        End Function

        ' Adds the rows (code, name) of strSQL to dtb (columns CD, NM) in code order.
        Protected Function fncCD_NM_Get(ByVal dtb As DataTable, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Boolean
            Using rd = fncReader(strSQL, objValue)
                While rd.Read()
                    dtb.Rows.Add(CLng(rd(0)), rd(1).ToString)
                End While
            End Using
            Return dtb.Rows.Count > 0
        End Function
    End Class
End Namespace
