' Stand-in for SQL Server Compact (System.Data.SqlServerCe), whose engine is Windows-only: the members
' basADOdotNet calls, handed on to SQLite (SqliteStandIn.vb). The .sdf is an SQLite file; the
' Password of the connection string ("Data Source=...;Password=...") is ignored: SQLite keeps none.
Namespace Global.System.Data.SqlServerCe

    Public Enum ResultSetOptions
        Scrollable = 2
    End Enum

    Public Class SqlCeConnection
        Inherits Global.SqliteStandIn.ConnectionBase

        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class SqlCeCommand
        Inherits Global.SqliteStandIn.CommandBase

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            MyBase.New(commandText, connection)
        End Sub

        Public Function ExecuteResultSet(ByVal options As ResultSetOptions) As SqlCeResultSet
            Return New SqlCeResultSet(Execute_Reader())
        End Function
    End Class

    Public Class SqlCeDataReader
        Inherits Global.SqliteStandIn.ReaderBase

        Friend Sub New(ByVal reader As Global.Mono.Data.Sqlite.SqliteDataReader)
            MyBase.New(reader)
        End Sub
    End Class

    Public Class SqlCeResultSet
        Inherits SqlCeDataReader

        Friend Sub New(ByVal reader As Global.Mono.Data.Sqlite.SqliteDataReader)
            MyBase.New(reader)
        End Sub
    End Class

End Namespace
