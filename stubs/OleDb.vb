' Stand-in for the ACE OLE DB provider (System.Data.OleDb), Windows-only: the members basADOdotNet
' calls, handed on to SQLite (SqliteStandIn.vb). Data Source is an SQLite file (the billing data.hkn);
' Mode=Read opens it read-only; the database password is ignored: SQLite keeps none.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits Global.SqliteStandIn.ConnectionBase

        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits Global.SqliteStandIn.CommandBase

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            MyBase.New(cmdText, connection)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Execute_Reader())
        End Function
    End Class

    Public Class OleDbDataReader
        Inherits Global.SqliteStandIn.ReaderBase

        Friend Sub New(ByVal reader As Global.Mono.Data.Sqlite.SqliteDataReader)
            MyBase.New(reader)
        End Sub
    End Class

End Namespace
