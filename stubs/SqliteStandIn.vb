' Shared by the SQL Server Compact (SqlServerCe.vb) and ACE OLE DB (OleDb.vb) stand-ins: hands the
' connection, the SQL and the rows on to SQLite through Mono.Data.Sqlite.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.SqliteStandIn

    ' Access and SQL Server (Japanese collation) compare kana in LIKE whatever their kind and width:
    ' 'や%' finds やまだ, ヤマダ and ﾔﾏﾀﾞ. SQLite's own LIKE does not, so LIKE is taken over here.
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class KanaLike
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim strPattern As String = "^" & Regex.Escape(Fold(CStr(args(0)))).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Regex.IsMatch(Fold(CStr(args(1))), strPattern, RegexOptions.Singleline), 1, 0)
        End Function

        ' Half-width to full-width (ﾀﾞ to ダ), hiragana to katakana, upper case.
        Private Shared Function Fold(ByVal strText As String) As String
            Dim chars() As Char = strText.Normalize(Text.NormalizationForm.FormKC).ToUpperInvariant.ToCharArray
            For i As Integer = 0 To chars.Length - 1
                If chars(i) >= "ぁ"c AndAlso chars(i) <= "ゖ"c Then chars(i) = ChrW(AscW(chars(i)) + &H60)
            Next
            Return New String(chars)
        End Function
    End Class

    Public MustInherit Class ConnectionBase
        Friend cn As SqliteConnection
        Public ReadOnly Property ConnectionString As String

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(KanaLike))
        End Sub

        Friend Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If cn Is Nothing Then Return ConnectionState.Closed
                Return cn.State
            End Get
        End Property

        ' Data Source is the SQLite file, which must exist and be a database; Mode=Read opens it
        ' read-only; the password is ignored (SQLite keeps none).
        Public Sub Open()
            Dim csb As New Common.DbConnectionStringBuilder With {.ConnectionString = Me.ConnectionString}
            Dim scsb As New SqliteConnectionStringBuilder With {.DataSource = CStr(csb("Data Source")).Replace("\", "/"), .FailIfMissing = True}
            scsb.ReadOnly = csb.ContainsKey("Mode") AndAlso String.Equals(CStr(csb("Mode")).Trim, "Read", StringComparison.OrdinalIgnoreCase)
            cn = New SqliteConnection(scsb.ToString)
            Try
                cn.Open()
                Using cmd As New SqliteCommand("SELECT count(*) FROM sqlite_master", cn)
                    cmd.ExecuteScalar()
                End Using
            Catch
                Close()
                Throw
            End Try
        End Sub

        Public Sub Close()
            If cn IsNot Nothing Then cn.Dispose()
            cn = Nothing
        End Sub
    End Class

    Public MustInherit Class CommandBase
        ' Both engines compare date columns as dates, SQLite compares text: every date literal
        ' ('2017/12/01', '2017/12/01 0:00:00', #2017/12/01#, #2017/12/01 00:00:00#) becomes
        ' 'yyyy-MM-dd HH:mm:ss', so the stored texts sort and match like dates.
        Private Shared ReadOnly rxDate As New Regex("(['#])(\d{4}/\d{1,2}/\d{1,2}(?: \d{1,2}:\d{2}:\d{2})?)\1")
        Private ReadOnly strSQL As String
        Private ReadOnly cnOwner As ConnectionBase

        ' Named parameters (@name), bound to the SQLite command when it runs.
        Public ReadOnly Parameters As New ParameterCollection

        Friend Sub New(ByVal commandText As String, ByVal connection As ConnectionBase)
            strSQL = rxDate.Replace(commandText, Function(m) Date.Parse(m.Groups(2).Value, CultureInfo.InvariantCulture).ToString("\'yyyy-MM-dd HH:mm:ss\'", CultureInfo.InvariantCulture))
            cnOwner = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As New SqliteCommand(strSQL, cnOwner.cn)
                cmd.Parameters.AddRange(Parameters.lstParam.ToArray)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function Execute_Reader() As SqliteDataReader
            Dim cmd As New SqliteCommand(strSQL, cnOwner.cn)
            cmd.Parameters.AddRange(Parameters.lstParam.ToArray)
            Return cmd.ExecuteReader()
        End Function
    End Class

    Public Class ParameterCollection
        Friend ReadOnly lstParam As New List(Of SqliteParameter)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            lstParam.Add(New SqliteParameter(parameterName, value))
        End Sub
    End Class

    Public MustInherit Class ReaderBase
        Private ReadOnly rdr As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rdr = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rdr.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return rdr.Read()
        End Function

        Public Sub Close()
            rdr.Close()
        End Sub

        ' A column declared as a date reads back as a Date whatever date text is stored in it.
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim i As Integer = rdr.GetOrdinal(name)
                Dim dt As Date
                If rdr.IsDBNull(i) Then Return DBNull.Value
                If rdr.GetDataTypeName(i).ToUpperInvariant.Contains("DATE") Then
                    If Date.TryParse(rdr.GetString(i), CultureInfo.InvariantCulture, DateTimeStyles.None, dt) Then Return dt
                    Return rdr.GetString(i)
                End If
                Return rdr.GetValue(i)
            End Get
        End Property
    End Class

End Namespace
