' Stands in for Oracle's ADO.NET client (Oracle.DataAccess.Client, ODP.NET) over MySqlConnector and the
' project's MariaDB server (scripts/db.sh) running in sql_mode=ORACLE. The only SQL it changes is
' Oracle's (+) outer join, which MariaDB lacks (OracleSql.fncOuterJoin). Like Oracle's client, the
' reader hands back every numeric column as Decimal.

Namespace Oracle.DataAccess.Client

    ''' <summary>Connection string "Data Source=host:port/database;User Id=u;Password=p".</summary>
    Public Class OracleConnection
        Public Property ConnectionString As String
        Friend mCnn As MySqlConnector.MySqlConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If mCnn Is Nothing Then Return ConnectionState.Closed
                Return mCnn.State
            End Get
        End Property

        ''' <summary>
        ''' Unlike ODP.NET, which talks to an Oracle server, this reads Data Source only as
        ''' host[:port][/database] by regex and opens a MySqlConnector connection with the last part
        ''' as the database name; each call also builds a new connection in mCnn instead of refusing
        ''' a second Open on an open connection.
        ''' </summary>
        Public Sub Open()
            Dim b As New System.Data.Common.DbConnectionStringBuilder()
            b.ConnectionString = ConnectionString
            ' Data Source = host[:port][/database]
            Dim m = Text.RegularExpressions.Regex.Match(CStr(b("Data Source")), "^([^:/]+)(?::(\d+))?(?:/(.+))?$")
            Dim mb As New MySqlConnector.MySqlConnectionStringBuilder()
            mb.Server = m.Groups(1).Value
            If m.Groups(2).Success Then mb.Port = CUInt(m.Groups(2).Value)
            If m.Groups(3).Success Then mb.Database = m.Groups(3).Value
            mb.UserID = CStr(b("User Id"))
            mb.Password = CStr(b("Password"))
            mb.CharacterSet = "utf8mb4"
            mCnn = New MySqlConnector.MySqlConnection(mb.ConnectionString)
            mCnn.Open()
            ' Oracle's dialect, '' as NULL, and binary (case-sensitive) text comparison
            Using cmd As New MySqlConnector.MySqlCommand("SET NAMES utf8mb4 COLLATE utf8mb4_bin, sql_mode='ORACLE,EMPTY_STRING_IS_NULL'", mCnn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If mCnn IsNot Nothing Then mCnn.Close()
        End Sub
    End Class

    Public Class OracleParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class OracleCommand
        Public Property CommandText As String
        Public Property Connection As OracleConnection
        Public ReadOnly Property Parameters As New List(Of OracleParameter)

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal conn As OracleConnection)
            CommandText = sql
            Connection = conn
        End Sub

        ' The MySqlConnector command: (+) rewritten, ':name' placeholders of the added parameters as '@name'.
        Private Function fncCommand() As MySqlConnector.MySqlCommand
            Dim cmd As New MySqlConnector.MySqlCommand(OracleSql.fncOuterJoin(CommandText), Connection.mCnn)
            ' ODP.NET binds parameters by position unless BindByName is set to True, but this
            ' always binds by name, turning each ':name' in the text into '@name', so the order of
            ' Parameters does not matter here and a parameter whose name is not in the SQL is
            ' simply unused.
            For Each p In Parameters
                Dim nm As String = p.ParameterName.TrimStart(":"c, "@"c)
                cmd.CommandText = Text.RegularExpressions.Regex.Replace(cmd.CommandText, ":" & Text.RegularExpressions.Regex.Escape(nm) & "\b", "@" & nm)
                cmd.Parameters.AddWithValue("@" & nm, If(p.Value, DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OracleDataReader
            Return New OracleDataReader(fncCommand().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd = fncCommand()
                Return OracleDataReader.fncValue(cmd.ExecuteScalar())
            End Using
        End Function

        ' Used by the tests to insert their rows.
        Public Function ExecuteNonQuery() As Integer
            Using cmd = fncCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class


    ''' <summary>Reader over MySqlConnector's; numeric columns come back as Decimal, as Oracle's NUMBER does.</summary>
    Public Class OracleDataReader
        Implements IDataReader

        Private mRd As MySqlConnector.MySqlDataReader

        Friend Sub New(ByVal rd As MySqlConnector.MySqlDataReader)
            mRd = rd
        End Sub

        Private Shared Function fncNumeric(ByVal t As Type) As Boolean
            Dim c As TypeCode = Type.GetTypeCode(t)
            Return c >= TypeCode.SByte AndAlso c <= TypeCode.Decimal
        End Function

        ' Numbers as Decimal without trailing zeros (MariaDB's DECIMAL(14,4) 5.0000 -> 5, as Oracle gives it).
        Friend Shared Function fncValue(ByVal v As Object) As Object
            If v Is Nothing OrElse Not fncNumeric(v.GetType()) Then Return v
            Return Convert.ToDecimal(v) / 1.0000000000000000000000000000D
        End Function

        Public Function Read() As Boolean Implements IDataReader.Read
            Return mRd.Read()
        End Function

        Public Function NextResult() As Boolean Implements IDataReader.NextResult
            Return mRd.NextResult()
        End Function

        Public Sub Close() Implements IDataReader.Close
            mRd.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mRd.Dispose()
        End Sub

        Public ReadOnly Property IsClosed As Boolean Implements IDataReader.IsClosed
            Get
                Return mRd.IsClosed
            End Get
        End Property

        Public ReadOnly Property Depth As Integer Implements IDataReader.Depth
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property RecordsAffected As Integer Implements IDataReader.RecordsAffected
            Get
                Return mRd.RecordsAffected
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer Implements IDataRecord.FieldCount
            Get
                Return mRd.FieldCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object Implements IDataRecord.Item
            Get
                Return GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object Implements IDataRecord.Item
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Function GetSchemaTable() As DataTable Implements IDataReader.GetSchemaTable
            Dim dt As DataTable = mRd.GetSchemaTable()
            For Each row As DataRow In dt.Rows
                If fncNumeric(CType(row("DataType"), Type)) Then row("DataType") = GetType(Decimal)
                ' Oracle describes a computed column (NVL(..), constants) as nullable; MariaDB says NOT NULL,
                ' which DataTable.Load would turn into constraints on the reused gDBTable.
                If row("BaseTableName").ToString() = "" Then row("AllowDBNull") = True
            Next
            Return dt
        End Function

        Public Function GetFieldType(ByVal i As Integer) As Type Implements IDataRecord.GetFieldType
            Dim t As Type = mRd.GetFieldType(i)
            Return If(fncNumeric(t), GetType(Decimal), t)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object Implements IDataRecord.GetValue
            Return fncValue(mRd.GetValue(i))
        End Function

        Public Function GetValues(ByVal values() As Object) As Integer Implements IDataRecord.GetValues
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean Implements IDataRecord.IsDBNull
            Return mRd.IsDBNull(i)
        End Function

        Public Function GetName(ByVal i As Integer) As String Implements IDataRecord.GetName
            Return mRd.GetName(i)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer Implements IDataRecord.GetOrdinal
            Return mRd.GetOrdinal(name)
        End Function

        Public Function GetDataTypeName(ByVal i As Integer) As String Implements IDataRecord.GetDataTypeName
            Return mRd.GetDataTypeName(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String Implements IDataRecord.GetString
            ' Convert.ToString turns a NULL column (DBNull) into an empty string, so GetString on
            ' NULL returns "" here, whereas ODP.NET throws InvalidCastException and expects
            ' IsDBNull to be checked first.
            Return Convert.ToString(GetValue(i))
        End Function

        Public Function GetDecimal(ByVal i As Integer) As Decimal Implements IDataRecord.GetDecimal
            Return Convert.ToDecimal(GetValue(i))
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double Implements IDataRecord.GetDouble
            Return Convert.ToDouble(GetValue(i))
        End Function

        Public Function GetFloat(ByVal i As Integer) As Single Implements IDataRecord.GetFloat
            Return Convert.ToSingle(GetValue(i))
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short Implements IDataRecord.GetInt16
            Return Convert.ToInt16(GetValue(i))
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer Implements IDataRecord.GetInt32
            Return Convert.ToInt32(GetValue(i))
        End Function

        Public Function GetInt64(ByVal i As Integer) As Long Implements IDataRecord.GetInt64
            Return Convert.ToInt64(GetValue(i))
        End Function

        Public Function GetBoolean(ByVal i As Integer) As Boolean Implements IDataRecord.GetBoolean
            Return Convert.ToBoolean(GetValue(i))
        End Function

        Public Function GetByte(ByVal i As Integer) As Byte Implements IDataRecord.GetByte
            Return Convert.ToByte(GetValue(i))
        End Function

        Public Function GetChar(ByVal i As Integer) As Char Implements IDataRecord.GetChar
            Return Convert.ToChar(GetValue(i))
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date Implements IDataRecord.GetDateTime
            Return Convert.ToDateTime(GetValue(i))
        End Function

        Public Function GetGuid(ByVal i As Integer) As Guid Implements IDataRecord.GetGuid
            Return mRd.GetGuid(i)
        End Function

        Public Function GetBytes(ByVal i As Integer, ByVal fieldOffset As Long, ByVal buffer() As Byte, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetBytes
            Return mRd.GetBytes(i, fieldOffset, buffer, bufferoffset, length)
        End Function

        Public Function GetChars(ByVal i As Integer, ByVal fieldoffset As Long, ByVal buffer() As Char, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetChars
            Return mRd.GetChars(i, fieldoffset, buffer, bufferoffset, length)
        End Function

        Public Function GetData(ByVal i As Integer) As IDataReader Implements IDataRecord.GetData
            Throw New NotSupportedException()
        End Function
    End Class

    ''' <summary>
    ''' Rewrites Oracle's (+) outer joins into LEFT JOIN, one query block at a time, innermost first:
    ''' the FROM list is split at top-level commas (an item's name is its alias), the WHERE at top-level
    ''' AND (not a BETWEEN's AND) up to GROUP BY/HAVING/ORDER BY; each condition holding (+) moves, without
    ''' the (+), into the ON of the item it marks; the block becomes
    ''' "kept1 CROSS JOIN kept2 ... LEFT JOIN item ON (...)". SQL without (+) is returned unchanged.
    ''' </summary>
    Friend Class OracleSql
        Private Const cMark As Char = ChrW(1)

        Public Shared Function fncOuterJoin(ByVal sql As String) As String
            If sql Is Nothing OrElse Not sql.Contains("(+)") Then Return sql
            Dim masked As String = fncMask(sql, False)
            Dim s As New System.Text.StringBuilder(sql)
            ' every (+) outside quotes becomes one mark character (kept at the same place)
            For i As Integer = masked.Length - 3 To 0 Step -1
                If masked.Substring(i, 3) = "(+)" Then s.Remove(i, 3).Insert(i, cMark)
            Next
            Return fncBlock(s.ToString())
        End Function

        ' Quoted text blanked; with blnInner also the text inside parentheses (the parentheses stay).
        Private Shared Function fncMask(ByVal sql As String, ByVal blnInner As Boolean) As String
            Dim c() As Char = sql.ToCharArray()
            Dim blnQuote As Boolean = False
            Dim intDepth As Integer = 0
            For i As Integer = 0 To c.Length - 1
                Dim ch As Char = c(i)
                If ch = "'"c Then
                    blnQuote = Not blnQuote
                ElseIf blnQuote Then
                    c(i) = " "c
                ElseIf ch = "("c Then
                    intDepth += 1
                    If intDepth > 1 AndAlso blnInner Then c(i) = " "c
                ElseIf ch = ")"c Then
                    intDepth -= 1
                    If intDepth > 0 AndAlso blnInner Then c(i) = " "c
                ElseIf intDepth > 0 AndAlso blnInner Then
                    c(i) = " "c
                End If
            Next
            Return New String(c)
        End Function

        ' One query block: inner parenthesised blocks first, then this block's own FROM/WHERE.
        Private Shared Function fncBlock(ByVal sql As String) As String
            Dim masked As String = fncMask(sql, True)
            ' rewrite the content of each top-level (...) holding a mark, right to left
            Dim intClose As Integer = -1
            For i As Integer = masked.Length - 1 To 0 Step -1
                If masked(i) = ")"c Then
                    intClose = i
                ElseIf masked(i) = "("c Then
                    Dim inner As String = sql.Substring(i + 1, intClose - i - 1)
                    If inner.Contains(cMark) Then sql = sql.Substring(0, i + 1) & fncBlock(inner) & sql.Substring(intClose)
                End If
            Next
            masked = fncMask(sql, True)
            If Not masked.Contains(cMark) Then Return sql

            Dim mFrom = Text.RegularExpressions.Regex.Match(masked, "\bFROM\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim mWhere = Text.RegularExpressions.Regex.Match(masked, "\bWHERE\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim mEnd = Text.RegularExpressions.Regex.Match(masked.Substring(mWhere.Index), "\b(GROUP\s+BY|HAVING|ORDER\s+BY)\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim intEnd As Integer = If(mEnd.Success, mWhere.Index + mEnd.Index, sql.Length)
            Dim intF As Integer = mFrom.Index + mFrom.Length
            Dim intW As Integer = mWhere.Index + mWhere.Length

            ' FROM items, split at top-level commas
            Dim items As New List(Of String)
            Dim intStart As Integer = intF
            For i As Integer = intF To mWhere.Index
                If i = mWhere.Index OrElse masked(i) = ","c Then
                    items.Add(sql.Substring(intStart, i - intStart).Trim())
                    intStart = i + 1
                End If
            Next

            ' WHERE conditions, split at top-level AND that is not a BETWEEN's
            Dim conds As New List(Of String)
            Dim blnBetween As Boolean = False
            intStart = intW
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(masked.Substring(intW, intEnd - intW), "\b(BETWEEN|AND)\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
                If m.Value.ToUpper() = "BETWEEN" Then
                    blnBetween = True
                ElseIf blnBetween Then
                    blnBetween = False
                Else
                    conds.Add(sql.Substring(intStart, intW + m.Index - intStart).Trim())
                    intStart = intW + m.Index + m.Length
                End If
            Next
            conds.Add(sql.Substring(intStart, intEnd - intStart).Trim())

            ' conditions holding (+) go to the ON of the item whose column carries it
            Dim ons As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim kept As New List(Of String)
            For Each c In conds
                Dim m = Text.RegularExpressions.Regex.Match(c, "(\w+)\s*\.\s*\w+\s*" & cMark)
                If m.Success Then
                    Dim strAlias As String = m.Groups(1).Value
                    If Not ons.ContainsKey(strAlias) Then ons(strAlias) = New List(Of String)
                    ons(strAlias).Add(c.Replace(cMark, ""))
                Else
                    kept.Add(c)
                End If
            Next

            Dim strFrom As String = ""
            Dim strJoin As String = ""
            For Each it In items
                Dim strAlias As String = Text.RegularExpressions.Regex.Match(it, "(\w+)$").Groups(1).Value
                If ons.ContainsKey(strAlias) Then
                    strJoin &= " LEFT JOIN " & it & " ON (" & String.Join(" AND ", ons(strAlias)) & ")"
                Else
                    strFrom &= If(strFrom = "", " ", " CROSS JOIN ") & it
                End If
            Next
            Dim strWhere As String = If(kept.Count = 0, " ", " WHERE " & String.Join(" AND ", kept) & " ")
            Return sql.Substring(0, intF) & strFrom & strJoin & strWhere & sql.Substring(intEnd)
        End Function
    End Class

End Namespace
