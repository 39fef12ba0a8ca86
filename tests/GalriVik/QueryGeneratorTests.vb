Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports GalriVik
Imports PosCommon

Public Class QueryGeneratorTests
    ''' <summary>
    ''' One DataQuery with every kind of criterion, an _Or between bracketed criteria, grouping,
    ''' ordering and a row limit.
    ''' </summary>
    Private Shared Function NewQuery() As DataQuery
        ' MaxRecords 10 becomes Top 10, limit 10, or rownum < 11 depending on the generator.
        Dim dq As New DataQuery With {.SelectStr = "Select cat, count(*) from item", .GroupBy = "cat", .OrderBy = "cat", .MaxRecords = 10}
        dq.AddCriteria("name", "ab", DataqueryOps.Contains)
        dq.Criteria(0).StartParen = True
        ' The condition set on a criterion joins it to the next one, giving "or" between the two
        ' bracketed criteria; all others are joined by "and".
        dq.Criteria(0).DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        dq.AddCriteria("name", "x", DataqueryOps.Startswith)
        dq.Criteria(1).EndParen = True
        dq.AddCriteria("code", "z", DataqueryOps.EndsWith)
        dq.AddCriteria("note", Nothing, DataqueryOps.IsNull)
        dq.AddCriteria("price", 1, DataqueryOps.Between)
        dq.Criteria(4).Endvalue = 9
        dq.AddCriteria("qty", 3, DataqueryOps.GreaterThan)
        dq.AddCriteria("id", 5, DataqueryOps._Equals)
        dq.AddCriteria("cat", Nothing, DataqueryOps.InQuery)
        ' The two static values take parameters 8 and 9.
        dq.Criteria(7).StaticInValues.AddRange({"a", "b"})
        Return dq
    End Function

    Private Shared Function Where(ByVal p As String, ByVal cat As String) As String
        Return String.Format("where ( upper(name) like '%' {1} upper({0}1) {1} '%' or upper(name) like upper({0}2) {1}'%') and upper(code) like '%' {1} upper({0}3) and note is null and price between {0}4 and {0}5 and qty > {0}6 and id = {0}7 and cat In ({0}8, {0}9) group by cat order by cat", p, cat)
    End Function

    <Fact>
    Public Sub EveryGeneratorWritesTextAndParameters()
        ' Each case holds the generator, its parameter name prefix and the expected text; Oracle
        ' wraps the query and keeps rows while rownum < 11, which is MaxRecords + 1.
        Dim cases As New List(Of Tuple(Of BaseQueryGenerator, String, String)) From {
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqlQueryGenerator, "@P", "Select Top 10 cat, count(*) from item " & Where("@P", "+")),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqlCeQueryGenerator, "@P", "Select Top 10 cat, count(*) from item " & Where("@P", "+")),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqliteQueryGenerator, "@P", "Select cat, count(*) from item " & Where("@P", "||") & " limit 10"),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New NpgsqlQueryGenerator, ":", "Select cat, count(*) from item " & Where(":", "||") & " limit 10"),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New OracleQueryGenerator, ":", "Select * from (Select cat, count(*) from item " & Where(":", "||") & ") t where rownum < 11")}
        ' Values follow the order of the parameters; IsNull adds none, and Between adds 1 and then
        ' 9.
        Dim values() As Object = {"ab", "x", "z", 1, 9, 3, 5, "a", "b"}
        For Each c In cases
            Dim cmd As DbCommand = c.Item1.GetCommand(NewQuery())
            ' Runs of whitespace are collapsed to one space, so only the tokens and their order
            ' are compared.
            Assert.Equal(c.Item3, Regex.Replace(cmd.CommandText, "\s+", " ").Trim())
            Assert.Equal(values.Length, cmd.Parameters.Count)
            For i As Integer = 0 To values.Length - 1
                ' Names are numbered from 1, for example "@P1" to "@P9" or ":1" to ":9".
                Assert.Equal(c.Item2 & (i + 1).ToString, cmd.Parameters(i).ParameterName)
                Assert.Equal(values(i), cmd.Parameters(i).Value)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Opens conn on a new gk_dept table holding Produce (1), Dairy (2) and Bakery (3).
    ''' </summary>
    Private Shared Function WithDepts(ByVal conn As DbConnection) As DbConnection
        ' The table is dropped first so reruns on the shared Postgres database start clean; the
        ' connection stays open and the caller closes it.
        conn.Open()
        Dim cmd As DbCommand = conn.CreateCommand()
        cmd.CommandText = "drop table if exists gk_dept; create table gk_dept (dept_id integer, name_tx text); insert into gk_dept values (1, 'Produce'), (2, 'Dairy'), (3, 'Bakery')"
        cmd.ExecuteNonQuery()
        Return conn
    End Function

    Private Shared Function Ids(ByVal conn As DbConnection, ByVal gen As BaseQueryGenerator, ByVal h As BaseQueryHelper) As Long()
        ' The select list and ordering are overwritten here, so the helpers only supply the
        ' criteria.
        h.DataQuery.SelectStr = "Select dept_id from gk_dept"
        h.DataQuery.OrderBy = "dept_id"
        Dim cmd As DbCommand = gen.GetCommand(h.DataQuery)
        cmd.Connection = conn
        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader())
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub NpgsqlBindsNumbersAndListsOnPostgres()
        Dim conn As DbConnection = WithDepts(New PostgresConn("postgres", "postgres", "127.0.0.1", "backend_test").GetConn)
        Dim gt As New DeptQueryHelper
        ' The bound value is the string "2", yet the comparison must be numeric on Postgres and
        ' keep only 3.
        gt.SetWhere_Dept_ID_GreaterThan("2")
        Assert.Equal({3L}, Ids(conn, New NpgsqlQueryGenerator, gt))
        Dim inList As New DeptQueryHelper
        inList.SetWhere_Dept_ID_IN_List(New List(Of String) From {"1", "3"})
        ' A list of strings must bind as the values 1 and 3.
        Assert.Equal({1L, 3L}, Ids(conn, New NpgsqlQueryGenerator, inList))
        conn.Close()
    End Sub

    <Fact>
    Public Sub EqualsAndNotEqualHonourForceCase()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".db")
        Dim conn As DbConnection = WithDepts(New SqliteConn("", "", file, "").GetConn)
        Dim eq As New DeptQueryHelper
        ' "PRODUCE" must match 'Produce', which has different case.
        eq.SetWhere_Name_TX_EqualsNoCase("PRODUCE")
        Assert.Equal({1L}, Ids(conn, New SqliteQueryGenerator, eq))
        Dim ne As New DeptQueryHelper
        ' The final True asks for case to be ignored, so "dairy" excludes Dairy and leaves 1 and
        ' 3.
        ne.DataQuery.AddCriteria("name_tx", "dairy", "String", DataqueryOps.NotEqual, True)
        Assert.Equal({1L, 3L}, Ids(conn, New SqliteQueryGenerator, ne))
        conn.Close()
        Dim q As New OracleBaseQuery With {.SelectStr = "select dept_id from gk_dept"}
        q.EqualsUpper("name_tx") = "dairy"
        ' The same file is reached through OracleConn, and EqualsUpper must match 'Dairy' from
        ' "dairy".
        Assert.Equal(2L, CLng(New OracleSelect(q, New OracleConn("u", "p", file, "XE").GetConn).getDataTable().Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OracleSubQueryDateFilterStaysInsideTheSubQuery()
        Dim inq As New INQueryHelper With {.MainQueryField = "id", .SelectCommand = "select item_id from sale"}
        inq.DateParams("sold") = New Date(2024, 5, 1)
        Dim q As New OracleBaseQuery With {.SelectStr = "select name from item"}
        q.inParams.Add(inq)
        ' The date filter belongs inside the subquery's parentheses: trunc gives the start of the
        ' day and adding .99999 reaches just before the next day, while the outer query keeps only
        ' the id in-test.
        Assert.Equal("select name from item where id in (select item_id from sale Where 1=1 and sold between trunc(:1) and to_date(trunc(:2)) + .99999 )", Regex.Replace(q.GetSelectCommand().CommandText, "\s+", " "))
    End Sub

    <Fact>
    Public Sub NpgsqlBindsInt64BeyondInteger()
        Dim conn As DbConnection = WithDepts(New PostgresConn("postgres", "postgres", "127.0.0.1", "backend_test").GetConn)
        Dim lt As New DeptQueryHelper
        ' 5000000000 is beyond Int32's range, so it is passed as Int64; all three ids are smaller.
        lt.DataQuery.AddCriteria("dept_id", 5000000000L, "Int64", DataqueryOps.LessThan)
        Assert.Equal({1L, 2L, 3L}, Ids(conn, New NpgsqlQueryGenerator, lt))
        conn.Close()
    End Sub
End Class
