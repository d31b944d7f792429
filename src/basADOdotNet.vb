''' <summary>
''' Keeps shared connections in private fields: two to the SQL Server Compact file, one to SQL
''' Server and one to an Access file. It also offers open, close and execute helpers that mostly
''' return 0 on success and -1 when an exception is caught. The execute helpers open their
''' connection on demand and then run either a non-query or a read. Read results go into public
''' module fields (SqlCeResultSet, SqlCeResultSet2, sqlDataRdr, OledbDataRdr), which callers read
''' and then close. Before each read the previous result held in that same field is closed, so at
''' most one result per field is live. Connection strings come from public fields set by callers;
''' Create_* helpers only build strings, and Log_Write appends to a log beside the program.
''' </summary>
Module basADOdotNet

    Public intDBType As Integer = 2                                 '1=SQL Server、それ以外=Compact
    Public strConnectionString As String = ""                       'SQL Server
    Public strConnectionStringCE As String = ""                     'Compact
    Public strDBFileNameCE As String = ""
    Public strSQLCEPassword As String = ""
    Public strDefaultFileName As String = "Houkan2Bank.sdf"
    Public strConnectionStringAccess2007 As String = ""             '請求ソフトのDB（Access）

    ''' <summary>
    ''' Replaced by each read on the matching connection; whoever reads a result here is expected to
    ''' close it when done.
    ''' </summary>
    Public SqlCeResultSet As SqlServerCe.SqlCeResultSet
    Public SqlCeResultSet2 As SqlServerCe.SqlCeResultSet
    Public sqlDataRdr As SqlClient.SqlDataReader
    Public OledbDataRdr As OleDb.OleDbDataReader

    ''' <summary>
    ''' Opened lazily by the execute helpers and reused across calls until a Close function sets
    ''' them back to Nothing.
    ''' </summary>
    Private cnCompact As SqlServerCe.SqlCeConnection
    Private cnCompact2 As SqlServerCe.SqlCeConnection
    Private cnSQL As SqlClient.SqlConnection
    Private cnAccess As OleDb.OleDbConnection

    Private Const APP_NAME As String = "Houkan2Bank"

    '-------------------------------------------------------------------------------
    '　Compact（自DB）
    '-------------------------------------------------------------------------------
    'DBファイル名とパスワードの読込（次回起動用）
    Public Function Get_Sys_Compact() As Integer
        Try
            ' GetSetting yields the "" default when no value was stored yet, so a first run leaves
            ' both fields empty and still returns 0.
            strDBFileNameCE = GetSetting(APP_NAME, "DB", "FileName", "")
            strSQLCEPassword = GetSetting(APP_NAME, "DB", "Password", "")
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    'DBファイル名とパスワードの保存
    Public Function Put_Sys_Compact() As Integer
        Try
            ' Stored through the VB SaveSetting store under the APP_NAME key and section "DB",
            ' which Get_Sys_Compact reads back on the next start.
            SaveSetting(APP_NAME, "DB", "FileName", strDBFileNameCE)
            SaveSetting(APP_NAME, "DB", "Password", strSQLCEPassword)
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Create_Connection_Compact() As String
        ' Open_Compact reads strConnectionStringCE, not this function, so the built string takes
        ' effect only once assigned to that field.
        Return "Data Source=" & strDBFileNameCE & ";Password=" & strSQLCEPassword & ";"
    End Function

    Public Function DB_Open_Compact() As Integer
        ' The field is passed ByRef so Open_Compact can replace or clear the module connection
        ' itself.
        Return Open_Compact(cnCompact)
    End Function

    Public Function DB_Close_Compact() As Integer
        Return Close_Compact(cnCompact)
    End Function

    '読込中でも引けるように、同じファイルへの２つ目の接続
    Public Function DB_Open_Compact2() As Integer
        Return Open_Compact(cnCompact2)
    End Function

    Public Function DB_Close_Compact2() As Integer
        Return Close_Compact(cnCompact2)
    End Function

    '更新系SQL（主接続）
    Public Function Execute_Query_Compact(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Return Run_Compact(cnCompact, strSQL, 0, SqlCeResultSet)
    End Function

    'intMode 0=更新系、1・2=SqlCeResultSetへ読込　objParam(i)はSQLの@p{i}の値
    Public Function Execute_Query_Compact2(ByVal strSQL As String, ByVal intMode As Integer, Optional ByVal objParam() As Object = Nothing) As Integer
        Return Run_Compact(cnCompact, strSQL, intMode, SqlCeResultSet, objParam)
    End Function

    '２つ目の接続でSqlCeResultSet2へ
    Public Function Execute_Query_Compact_2(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Return Run_Compact(cnCompact2, strSQL, intMode, SqlCeResultSet2)
    End Function

    Private Function Open_Compact(ByRef cn As SqlServerCe.SqlCeConnection) As Integer
        Try
            ' An open connection is reused only while its string still matches
            ' strConnectionStringCE; pointing that field at another file makes the next call close
            ' and reopen.
            If cn IsNot Nothing AndAlso cn.State = ConnectionState.Open AndAlso cn.ConnectionString = strConnectionStringCE Then Return 0
            Close_Compact(cn)
            cn = New SqlServerCe.SqlCeConnection(strConnectionStringCE)
            cn.Open()
            Return 0
        Catch ex As Exception
            ' Clearing the reference on failure makes the next call start from a fresh connection.
            cn = Nothing
            Return -1
        End Try
    End Function

    Private Function Close_Compact(ByRef cn As SqlServerCe.SqlCeConnection) As Integer
        Try
            If cn IsNot Nothing Then cn.Close()
            cn = Nothing
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Function Run_Compact(ByRef cn As SqlServerCe.SqlCeConnection, ByVal strSQL As String, ByVal intMode As Integer, ByRef rs As SqlServerCe.SqlCeResultSet, Optional ByVal objParam() As Object = Nothing) As Integer
        '閉じた後（他の画面を閉じた時など）でも実行できるように開く
        Open_Compact(cn)
        Try
            Dim cmd As New SqlServerCe.SqlCeCommand(strSQL, cn)
            If objParam IsNot Nothing Then
                For i As Integer = 0 To objParam.Length - 1
                    ' Parameters are named by array index, so element 0 binds to @p0, element 1 to
                    ' @p1; Get_BankName_Compact passes bank code then branch code this way.
                    cmd.Parameters.AddWithValue("@p" & i.ToString, objParam(i))
                Next
            End If
            If intMode = 0 Then
                cmd.ExecuteNonQuery()
            Else
                ' Any earlier result set in the target field is closed first, so a caller still
                ' reading it loses it once another read runs on the same field.
                If rs IsNot Nothing Then rs.Close()
                rs = Nothing
                ' A scrollable result set lets callers move backward as well as use Read.
                rs = cmd.ExecuteResultSet(SqlServerCe.ResultSetOptions.Scrollable)
            End If
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '　SQL Server
    '-------------------------------------------------------------------------------
    Public Function Create_Connection() As String
        ' Builds a string for a local SQLEXPRESS instance with Windows authentication and a
        ' database named after APP_NAME; DB_Open_SQL itself reads strConnectionString.
        Return "Data Source=.\SQLEXPRESS;Initial Catalog=" & APP_NAME & ";Integrated Security=True;"
    End Function

    Public Function DB_Open_SQL() As Integer
        Try
            ' Unlike Open_Compact, an open connection is reused even if strConnectionString has
            ' changed, so DB_Close_SQL must run before switching databases.
            If cnSQL IsNot Nothing AndAlso cnSQL.State = ConnectionState.Open Then Return 0
            cnSQL = New SqlClient.SqlConnection(strConnectionString)
            cnSQL.Open()
            Return 0
        Catch ex As Exception
            cnSQL = Nothing
            Return -1
        End Try
    End Function

    Public Function DB_Close_SQL() As Integer
        Try
            If cnSQL IsNot Nothing Then cnSQL.Close()
            cnSQL = Nothing
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    'intMode 0=更新系、1・2=sqlDataRdrへ読込
    Public Function Execute_Query(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        DB_Open_SQL()
        Try
            Dim cmd As New SqlClient.SqlCommand(strSQL, cnSQL)
            If intMode = 0 Then
                cmd.ExecuteNonQuery()
            Else
                ' SqlConnection allows only one open reader at a time by default, so the previous
                ' reader is closed before a new ExecuteReader.
                If sqlDataRdr IsNot Nothing Then sqlDataRdr.Close()
                sqlDataRdr = Nothing
                sqlDataRdr = cmd.ExecuteReader()
            End If
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '　Access 2007（請求ソフトのDB）
    '-------------------------------------------------------------------------------
    Public Function Create_Connection_Access2007(ByVal strFile As String, ByVal strPassword As String) As String
        ' Uses the ACE 12.0 OLE DB provider with the database password passed in the Jet property.
        Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFile & ";Jet OLEDB:Database Password=" & strPassword & ";"
    End Function

    '読込専用
    Public Function Create_Connection_Access2007R(ByVal strFile As String, ByVal strPassword As String) As String
        ' The base string already ends in ";", so appending Mode=Read yields a well-formed string.
        Return Create_Connection_Access2007(strFile, strPassword) & "Mode=Read;"
    End Function

    Public Function DB_Open_ACCESS2007() As Integer
        Try
            ' As with SQL Server, an open connection is kept even if strConnectionStringAccess2007
            ' changed since it was opened.
            If cnAccess IsNot Nothing AndAlso cnAccess.State = ConnectionState.Open Then Return 0
            cnAccess = New OleDb.OleDbConnection(strConnectionStringAccess2007)
            cnAccess.Open()
            Return 0
        Catch ex As Exception
            cnAccess = Nothing
            Return -1
        End Try
    End Function

    Public Function DB_Close_ACCESS2007() As Integer
        Try
            If cnAccess IsNot Nothing Then cnAccess.Close()
            cnAccess = Nothing
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    'リーダーと接続を閉じる
    Public Function DB_Close_OLEDB() As Integer
        Try
            ' Errors closing the reader are swallowed so the connection close below still runs.
            If OledbDataRdr IsNot Nothing Then OledbDataRdr.Close()
            OledbDataRdr = Nothing
        Catch ex As Exception
        End Try
        Return DB_Close_ACCESS2007()
    End Function

    'intMode 1=OledbDataRdrへ読込（0/-1）、0=更新系（件数/-1）
    Public Function Execute_Query_OleDB(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        DB_Open_ACCESS2007()
        Try
            Dim cmd As New OleDb.OleDbCommand(strSQL, cnAccess)
            If intMode = 0 Then
                ' In mode 0 the caller gets the affected row count, so a successful update
                ' touching no rows returns 0, the same value the read mode uses for success.
                Return cmd.ExecuteNonQuery()
            End If
            If OledbDataRdr IsNot Nothing Then OledbDataRdr.Close()
            OledbDataRdr = Nothing
            OledbDataRdr = cmd.ExecuteReader()
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '　ログ（プログラムのフォルダー）
    '-------------------------------------------------------------------------------
    Public Function Log_Write(ByVal strTitle As String, ByVal strDetail As String) As Integer
        Try
            ' Each line is date-time, strMyMachineName, title and detail separated by tabs,
            ' appended as Shift_JIS to APP_NAME.log in the program folder.
            IO.File.AppendAllText(IO.Path.Combine(Get_AppPath2(), APP_NAME & ".log"),
                                  Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & strMyMachineName & vbTab & strTitle & vbTab & strDetail & vbCrLf,
                                  Text.Encoding.GetEncoding("shift_jis"))
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Module
