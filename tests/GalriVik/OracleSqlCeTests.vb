Imports System.Data.SQLite
Imports System.Data.SqlServerCe
Imports Devart.Data.Oracle
Imports System.IO
Imports GalriVik

''' <summary>
''' OracleConn and SqlCeConn on their stand-ins, each on a new SQLite database file.
''' </summary>
Public Class OracleSqlCeTests
    ''' <summary>
    ''' Runs the setup script on a new SQLite file in the temp folder and returns its path, which
    ''' the tests pass to OracleConn or SqlCeConn as the data source.
    ''' </summary>
    Private Shared Function NewDb(ByVal sql As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".db")
        Using c As New SQLiteConnection("Data Source=" & file)
            c.Open()
            Using cmd As New SQLiteCommand(sql, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return file
    End Function

    <Fact>
    Public Sub OracleSelectRunsTheQueryHelpersFilters()
        Dim conn As New OracleConn("u", "p", NewDb("create table gk_ora (id integer, name text, qty integer); insert into gk_ora values (1, 'Pen', 5), (2, 'pencil', 0), (3, 'Ink', 7);"), "XE")
        Dim helper As New BaseQueryHelper
        ' "pEN" must match Pen and pencil regardless of case; qty > 1 then drops pencil (qty 0)
        ' and Ink fails the prefix, so only id 1 is left.
        helper.StartsWithParams("name") = "pEN"
        helper.GreaterThanParams("qty") = 1
        Dim q As New OracleBaseQuery With {.SelectStr = "select id from gk_ora"}
        q.SetQuery(helper)
        Dim dt As DataTable = New OracleSelect(q, conn.GetConn).getDataTable()
        ' The integer column is read back as a long, hence CLng and 1L.
        Assert.Equal({1L}, dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("id"))))
        ' An is-null filter is added after the query was built, so the check below shows that
        ' ClearAllCriteria empties IsNullParams as well.
        q.IsNullParams.Add("qty")
        q.ClearAllCriteria()
        Assert.DoesNotContain("is null", q.GetSelectCommand().CommandText)
    End Sub

    <Fact>
    Public Sub OracleAppErrorBecomesDBAppErrorException()
        ' The trigger aborts negative quantities with a two-line message: the ORA-20001 line
        ' holding the text, then an ORA-06512 line.
        Dim conn As New OracleConn("u", "p", NewDb("create table gk_ora (id integer, qty integer); create trigger gk_ora_qty before insert on gk_ora when new.qty < 0 begin select raise(abort, 'ORA-20001: Quantity below zero" & vbLf & "ORA-06512: at line 1'); end;"), "XE")
        ' The positional placeholders :1 and :2 take the values of setCmdParam in the order of the
        ' calls.
        Dim sel As New OracleSelect("insert into gk_ora (id, qty) values (:1, :2)", conn.GetConn)
        sel.setCmdParam(1D)
        sel.setCmdParam(-3D)
        ' -3 fires the trigger; the exception must carry only the text of the first line, without
        ' the code prefix or the second line.
        Dim ex As DBAppErrorException = Assert.Throws(Of DBAppErrorException)(Sub() sel.executeCRUD())
        Assert.Equal("Quantity below zero", ex.Message)
    End Sub

    <Fact>
    Public Sub OracleSequencesWholeDaysAndMaxRecordsRunOnTheStandIn()
        Dim conn As New OracleConn("u", "p", NewDb("create table gk_ora (id integer, sold date); insert into gk_ora values (1, '2024-03-04 23:59:59'), (2, '2024-03-05 00:00:00'), (3, '2024-03-05 18:30:00'), (4, '2024-03-06 00:00:00'), (5, '2024-03-05 20:00:00');"), "XE")
        Dim bq As New BaseQuery
        ' Each name counts on its own: "gk_a" gives 1 then 2, and "gk_b" starts again at 1,
        ' whether read through BaseQuery or OracleSelect.
        Assert.Equal({1, 2, 1}, {bq.getSequence("gk_a", conn, New OracleCommand), bq.getSequence("gk_a", conn, New OracleCommand), OracleSelect.getSequence("gk_b", conn.GetConn)})
        Dim helper As New BaseQueryHelper
        ' Noon on 5 March with the day truncated covers ids 2, 3 and 5 (00:00, 18:30, 20:00); id 1
        ' (23:59:59 on the 4th) and id 4 (00:00 on the 6th) lie outside.
        helper.DateTruncParams("sold") = New Date(2024, 3, 5, 12, 0, 0)
        helper.OrderBy = "id"
        helper.DataQuery.MaxRecords = 2
        Dim q As New OracleBaseQuery With {.SelectStr = "Select id from gk_ora"}
        q.SetQuery(helper)
        Dim dt As DataTable = New OracleSelect(q, conn.GetConn).getDataTable()
        ' Ordering by id and keeping two rows gives 2 and 3, so the limit is applied after the
        ' ordering and id 5 is cut.
        Assert.Equal({2L, 3L}, dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("id"))))
    End Sub

    <Fact>
    Public Sub SqlCeExclusiveGivesIdentityInEachTransaction()
        ' The extra True argument opens this connection in the mode the test name calls exclusive;
        ' each loop pass inserts and reads its identity inside its own transaction.
        Dim conn As New SqlCeConn("", "", NewDb("create table gk_ce (id integer primary key, name text);"), "", True)
        Dim q As New SqlCeBaseQuery
        Dim ids As New List(Of Integer)
        For i As Integer = 1 To 2
            conn.BeginTransaction()
            q.executeCRUD(New SqlCeCommand("insert into gk_ce (name) values ('Cup')", conn.GetConn), conn)
            ids.Add(q.getIdentity(conn, New SqlCeCommand))
            conn.CommitTransaction()
        Next
        ' Identities 1 then 2 show that getIdentity sees the row just inserted in each
        ' transaction.
        Assert.Equal({1, 2}, ids)
        ' Opening, closing and opening again must keep both committed rows, so the count below is
        ' 2.
        q.OpenConn(conn)
        q.CloseConn(conn)
        q.OpenConn(conn)
        Assert.Equal(2L, CLng(New SqlCeCommand("select count(*) from gk_ce", conn.GetConn).ExecuteScalar()))
        q.CloseConn(conn)
    End Sub

    <Fact>
    Public Sub SqlCeResultSetReadsTheTableInPrimaryKeyOrder()
        ' Rows go in as c, a, b; the result set must return them by primary key.
        Dim conn As New SqlCeConn("", "", NewDb("create table gk_ce (code text primary key, name text); insert into gk_ce values ('c', 'Cup'), ('a', 'Axe'), ('b', 'Bag');"), "")
        conn.BeginTransaction()
        ' The result set is read inside the transaction, closed, and only then rolled back.
        Dim rs As SqlCeResultSet = New SqlCeBaseQuery().GetResultSet(conn, "gk_ce")
        Dim codes As New List(Of String)
        While rs.Read()
            codes.Add(CStr(rs("code")))
        End While
        rs.Close()
        conn.RollBackTransaction()
        Assert.Equal({"a", "b", "c"}, codes)
    End Sub

    <Fact>
    Public Sub SqlCeGeneratorsTopJoinsAndWholeDaysGiveSqlitesRows()
        ' Tracing the criteria: 3 has a note, 4 is excluded by id <> 4 and falls on the 6th, 5's
        ' category fails "st", and 6 has qty 9 and falls on the 4th, so only 1 and 2 pass.
        Dim file As String = NewDb("create table gk_ce (id integer, name text, cat text, note text, qty integer, sold datetime); insert into gk_ce values (1, 'Pen red', 'stat', null, 5, '2024-03-05 08:00:00'), (2, 'Pencil', 'stat', null, 3, '2024-03-05 23:59:59'), (3, 'Pen blue', 'stat', 'old', 5, '2024-03-05 10:00:00'), (4, 'Pen', 'stat', null, 5, '2024-03-06 00:00:00'), (5, 'Open', 'office', null, 5, '2024-03-05 09:00:00'), (6, 'pen', 'stat', null, 9, '2024-03-04 23:59:59');")
        Dim dq As New DataQuery With {.SelectStr = "Select id from gk_ce", .OrderBy = "id", .MaxRecords = 1}
        dq.AddCriteria("name", "EN", DataqueryOps.Contains)
        dq.AddCriteria("cat", "st", DataqueryOps.Startswith)
        dq.AddCriteria("note", Nothing, DataqueryOps.IsNull)
        dq.AddCriteria("qty", 2, DataqueryOps.Between)
        dq.Criteria(3).Endvalue = 8
        dq.AddCriteria("id", 1, DataqueryOps.GreaterThanOrEqualTo)
        dq.AddCriteria("id", 4, DataqueryOps.NotEqual)
        dq.AddCriteria("cat", Nothing, DataqueryOps.InQuery)
        dq.Criteria(6).StaticInValues.AddRange({"stat", "tools"})
        dq.AddCriteria("sold", New Date(2024, 3, 5, 12, 0, 0), "DateTime", DataqueryOps._Equals)
        dq.Criteria(7).TruncDate = True
        Dim groups As New DataQuery With {.SelectStr = "Select cat, count(*) from gk_ce", .GroupBy = "cat", .OrderBy = "cat", .MaxRecords = 10}
        groups.AddCriteria("id", Nothing, DataqueryOps.NotInQuery)
        groups.Criteria(0).NamedSubQuery = "select id from gk_ce"
        groups.Criteria(0).NameSubQueryCriteria.Add(New DataQueryCriteria With {.colname = "name", .value = "RED", .op = DataqueryOps.EndsWith})
        ' MaxRecords is set again before each build, so the same DataQuery runs with a limit of 1
        ' and then 0.
        Dim run = Function(gen As BaseQueryGenerator, conn As IDBConn, q As DataQuery, max As Integer) As String
                      q.MaxRecords = max
                      Dim cmd = gen.GetCommand(q)
                      cmd.Connection = conn.GetConn
                      Dim dt As New DataTable
                      dt.Load(New BaseQuery().getDataReader(cmd, conn))
                      Return String.Join(";", dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
                  End Function
        ' The same file is opened through both connection types, so the two generators can be
        ' compared row for row.
        Dim ce As New SqlCeConn("", "", file, ""), lite As New SqliteConn("", "", file, "")
        Dim got() As String = {run(New SqlCeQueryGenerator, ce, dq, 1), run(New SqlCeQueryGenerator, ce, dq, 0), run(New SqlCeQueryGenerator, ce, groups, 10)}
        ' A limit of 0 returns both rows, not none. The grouped query leaves out id 1 ("Pen red"
        ' ends with RED), leaving stat 4 and office 1.
        Assert.Equal({"1", "1;2", "office,1;stat,4"}, got)
        ' The SQLite generator must give exactly the same strings on the same data.
        Assert.Equal({run(New SqliteQueryGenerator, lite, dq, 1), run(New SqliteQueryGenerator, lite, dq, 0), run(New SqliteQueryGenerator, lite, groups, 10)}, got)
    End Sub

    <Fact>
    Public Sub SqlCeWholeDayTakesItsLastSecond()
        ' The .500 fractions test the edges: id 1 lies just before 5 March and id 3 in its last
        ' second.
        Dim conn As New SqlCeConn("", "", NewDb("create table gk_ce (id integer, sold datetime); insert into gk_ce values (1, '2024-03-04 23:59:59.500'), (2, '2024-03-05 00:00:00'), (3, '2024-03-05 23:59:59.500'), (4, '2024-03-06 00:00:00');"), "")
        Dim dq As New DataQuery With {.SelectStr = "Select id from gk_ce", .OrderBy = "id"}
        dq.AddCriteria("sold", New Date(2024, 3, 5, 12, 0, 0), "DateTime", DataqueryOps._Equals)
        dq.Criteria(0).TruncDate = True
        Dim cmd = New SqlCeQueryGenerator().GetCommand(dq)
        cmd.Connection = conn.GetConn
        Dim dt As New DataTable
        dt.Load(New BaseQuery().getDataReader(cmd, conn))
        ' The whole day of 5 March keeps 2 and 3: 23:59:59.500 is still inside, and 00:00 on the
        ' 6th is not.
        Assert.Equal({2L, 3L}, dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("id"))))
    End Sub

    <Fact>
    Public Sub SqlCeDayOperatorsTakeTheDaysLastSecond()
        Dim conn As New SqlCeConn("", "", NewDb("create table gk_ce (id integer, sold datetime); insert into gk_ce values (1, '2024-03-04 23:59:59.500'), (2, '2024-03-05 00:00:00'), (3, '2024-03-05 23:59:59.500'), (4, '2024-03-06 00:00:00');"), "")
        ' Each call truncates the start day given and uses noon on 5 March as the end value, which
        ' only Between reads.
        Dim ids = Function(op As DataqueryOps, day As Integer) As String
                      Dim dq As New DataQuery With {.SelectStr = "Select id from gk_ce", .OrderBy = "id"}
                      dq.AddCriteria("sold", New Date(2024, 3, day, 12, 0, 0), "DateTime", op)
                      dq.Criteria(0).TruncDate = True
                      dq.Criteria(0).Endvalue = New Date(2024, 3, 5, 12, 0, 0)
                      Dim cmd = New SqlCeQueryGenerator().GetCommand(dq)
                      cmd.Connection = conn.GetConn
                      Dim dt As New DataTable
                      dt.Load(New BaseQuery().getDataReader(cmd, conn))
                      Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("id")))
                  End Function
        ' After the whole of the 4th gives 2, 3, 4; up to the end of the 5th gives 1, 2, 3; not on
        ' the 5th gives 1, 4; the 4th through the 5th gives 1, 2, 3.
        Assert.Equal({"2,3,4", "1,2,3", "1,4", "1,2,3"}, {ids(DataqueryOps.GreaterThan, 4), ids(DataqueryOps.LessThanOrEqualTo, 5), ids(DataqueryOps.NotEqual, 5), ids(DataqueryOps.Between, 4)})
    End Sub
End Class
