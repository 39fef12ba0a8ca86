Imports System.Data.Common
Imports System.Data.SQLite
Imports System.IO
Imports GalriVik
Imports Npgsql

''' <summary>
''' BaseQuery on SqliteConn (a new database file) and PostgresConn (the PostgreSQL server that
''' .ci/run starts on this machine). Reads go through the database's query generator, with a
''' whole-day date criterion and a row limit.
''' </summary>
Public Class DbConnTests
    ''' <summary>
    ''' Sold falls at 17:30 on 1 May 2024, while CountSold asks for 08:00 of that day, so a row
    ''' counts only when the criterion covers the whole day rather than the exact time.
    ''' </summary>
    Private Shared ReadOnly Sold As New Date(2024, 5, 1, 17, 30, 0)

    Private Shared Function NewSqlite() As IDBConn
        ' A GUID file name in the temp folder gives each test its own empty database, and the
        ' table is created at once through Exec.
        Dim conn As New SqliteConn("", "", Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".db"), "")
        Exec(conn, "create table gk_item (id integer primary key autoincrement, name text, sold datetime)")
        Return conn
    End Function

    Private Shared Function NewPostgres() As IDBConn
        Dim conn As New PostgresConn("postgres", "postgres", "127.0.0.1", "backend_test")
        ' The same Postgres database serves every run, so the table is dropped and recreated
        ' first; the serial column also creates the gk_item_id_seq sequence that PostgresSequence
        ' reads.
        Exec(conn, "drop table if exists gk_item; create table gk_item (id serial primary key, name text, sold timestamp)")
        Return conn
    End Function

    ''' <summary>
    ''' Opens GetConn only around the one ExecuteNonQuery and closes it afterwards, so setup leaves
    ''' no open connection behind for the BaseQuery calls under test.
    ''' </summary>
    Private Shared Sub Exec(ByVal conn As IDBConn, ByVal sql As String)
        Dim cmd As DbCommand = conn.GetConn.CreateCommand()
        cmd.CommandText = sql
        conn.GetConn.Open()
        cmd.ExecuteNonQuery()
        conn.GetConn.Close()
    End Sub

    ''' <summary>
    ''' Counts the rows sold on Sold's day, at 08:00 of that day.
    ''' </summary>
    Private Shared Function CountSold(ByVal conn As IDBConn, ByVal gen As BaseQueryGenerator) As Integer
        ' The row limit of 5 never cuts the count here, because at most one row is inserted.
        Dim dq As New DataQuery With {.SelectStr = "Select name from gk_item", .MaxRecords = 5}
        dq.AddCriteria("sold", Sold.Date.AddHours(8), DataqueryOps._Equals)
        ' Without TruncDate the criterion would compare against 08:00 exactly and miss the 17:30
        ' row; with it, any time on 1 May matches.
        dq.Criteria(0).TruncDate = True
        Dim cmd As DbCommand = gen.GetCommand(dq)
        ' The generator builds the command text and parameters only; giving it this connection
        ' lets the read inside InsertReadRollback see the insert that has not been committed yet.
        cmd.Connection = conn.GetConn
        Dim bq As New BaseQuery
        Dim dr As DbDataReader = bq.getDataReader(cmd, conn)
        Dim n As Integer = 0
        While dr.Read()
            n += 1
        End While
        ' The reader and command go back to BaseQuery once every row has been counted.
        bq.DataReaderComplete(dr, cmd)
        Return n
    End Function

    ''' <summary>
    ''' p is the parameter prefix used in the insert text and in the parameter names; both callers
    ''' pass "@".
    ''' </summary>
    Private Shared Sub InsertReadRollback(ByVal conn As IDBConn, ByVal newGen As Func(Of BaseQueryGenerator), ByVal p As String)
        conn.BeginTransaction()
        Dim cmd As DbCommand = conn.GetConn.CreateCommand()
        ' With p = "@" the text becomes "values (@n, @s)", matching the names given to the two
        ' parameters below.
        cmd.CommandText = "insert into gk_item (name, sold) values (" & p & "n, " & p & "s)"
        For Each v In {Tuple.Create(p & "n", CObj("pen")), Tuple.Create(p & "s", CObj(Sold))}
            Dim prm As DbParameter = cmd.CreateParameter()
            prm.ParameterName = v.Item1
            prm.Value = v.Item2
            cmd.Parameters.Add(prm)
        Next
        ' Runs inside the transaction begun above, so the rollback below can undo it.
        Call New BaseQuery().executeCRUD(cmd, conn)
        ' A fresh generator is used for each count; one row before the rollback and none after
        ' shows that the insert belonged to the transaction.
        Assert.Equal(1, CountSold(conn, newGen()))
        conn.RollBackTransaction()
        Assert.Equal(0, CountSold(conn, newGen()))
    End Sub

    Private Shared Sub NoRowThrows(ByVal conn As IDBConn)
        Dim cmd As DbCommand = conn.GetConn.CreateCommand()
        ' No row has id -1, so the update touches zero rows; executeCRUD must turn that into
        ' DBConcurrencyException and still leave the connection closed.
        cmd.CommandText = "update gk_item set name = 'x' where id = -1"
        Assert.Throws(Of DBConcurrencyException)(Sub() Call New BaseQuery().executeCRUD(cmd, conn))
        Assert.Equal(ConnectionState.Closed, conn.GetConn.State)
    End Sub

    <Fact>
    Public Sub SqliteInsertReadRollback()
        InsertReadRollback(NewSqlite(), Function() New SqliteQueryGenerator, "@")
    End Sub

    <Fact>
    Public Sub PostgresInsertReadRollback()
        InsertReadRollback(NewPostgres(), Function() New NpgsqlQueryGenerator, "@")
    End Sub

    <Fact>
    Public Sub SqliteNoRowThrows()
        NoRowThrows(NewSqlite())
    End Sub

    <Fact>
    Public Sub PostgresNoRowThrows()
        NoRowThrows(NewPostgres())
    End Sub

    <Fact>
    Public Sub PostgresLoginIsTried()
        Assert.True(New PostgresConn("postgres", "postgres", "127.0.0.1", "backend_test").isLoginValid())
        ' The same server and user with a wrong password must return False instead of throwing.
        Assert.False(New PostgresConn("postgres", "wrong", "127.0.0.1", "backend_test").isLoginValid())
    End Sub

    <Fact>
    Public Sub SqliteNextKey()
        Dim conn As IDBConn = NewSqlite()
        ' With 41 as the highest id the next key is "42"; a table that does not exist gives "1".
        ' Both results come back as strings.
        Exec(conn, "insert into gk_item (id, name) values (41, 'pen')")
        Assert.Equal("42", New BaseQuery().GetSQLiteNextKey("gk_item", conn, conn.GetConn.CreateCommand()))
        Assert.Equal("1", New BaseQuery().GetSQLiteNextKey("gk_none", conn, conn.GetConn.CreateCommand()))
    End Sub

    <Fact>
    Public Sub PostgresSequence()
        Dim conn As IDBConn = NewPostgres()
        Dim bq As New BaseQuery
        Dim first As Integer = bq.getPostgreSequence("gk_item_id_seq", conn, conn.GetConn.CreateCommand())
        ' Two calls in a row on the same sequence must differ by exactly one.
        Assert.Equal(first + 1, bq.getPostgreSequence("gk_item_id_seq", conn, conn.GetConn.CreateCommand()))
    End Sub

    <Fact>
    Public Sub KeyFormat()
        ' The key is five digit groups joined by dashes, with the middle group written as
        ' hh:mm:ss:fff.
        Assert.Matches("^\d{5}-\d{8}-\d{2}:\d{2}:\d{2}:\d{3}-\d{8}$", New BaseQuery().GetKey())
    End Sub

    <Fact>
    Public Sub SqliteFailedInsertClosesTheConnection()
        Dim conn As IDBConn = NewSqlite()
        ' The second insert reuses primary key 1, so it fails with some DbException; the
        ' connection must be closed again afterwards.
        Exec(conn, "insert into gk_item (id, name) values (1, 'pen')")
        Dim cmd As DbCommand = conn.GetConn.CreateCommand()
        cmd.CommandText = "insert into gk_item (id, name) values (1, 'cup')"
        Assert.ThrowsAny(Of DbException)(Sub() Call New BaseQuery().executeCRUD(cmd, conn))
        Assert.Equal(ConnectionState.Closed, conn.GetConn.State)
    End Sub

    <Fact>
    Public Sub TwoInstancesMadeTogetherGiveDifferentKeys()
        ' The first call compiles GetKey, so the two keys below are made in the same millisecond.
        Call New BaseQuery().GetKey()
        Dim first As New BaseQuery, second As New BaseQuery
        ' The two keys must differ even though both instances were made in the same moment.
        Assert.NotEqual(first.GetKey(), second.GetKey())
    End Sub

    <Fact>
    Public Sub PostgresLoginWithSemicolonInPassword()
        ' The postgres account creates the role, dropping it first so that reruns succeed.
        Exec(New PostgresConn("postgres", "postgres", "127.0.0.1", "backend_test"), "drop role if exists gk_semi; create role gk_semi login password 'pa;ss'")
        ' A semicolon separates entries in a connection string, so this login succeeds only if the
        ' password reaches the server intact.
        Assert.True(New PostgresConn("gk_semi", "pa;ss", "127.0.0.1", "backend_test").isLoginValid())
    End Sub
End Class
