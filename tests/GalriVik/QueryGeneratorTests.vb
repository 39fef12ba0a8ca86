Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports GalriVik

Public Class QueryGeneratorTests
    ''' <summary>
    ''' One DataQuery with every kind of criterion, an _Or between bracketed criteria, grouping,
    ''' ordering and a row limit.
    ''' </summary>
    Private Shared Function NewQuery() As DataQuery
        Dim dq As New DataQuery With {.SelectStr = "Select cat, count(*) from item", .GroupBy = "cat", .OrderBy = "cat", .MaxRecords = 10}
        dq.AddCriteria("name", "ab", DataqueryOps.Contains)
        dq.Criteria(0).StartParen = True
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
        dq.Criteria(7).StaticInValues.AddRange({"a", "b"})
        Return dq
    End Function

    Private Shared Function Where(ByVal p As String, ByVal cat As String) As String
        Return String.Format("where ( upper(name) like '%' {1} upper({0}1) {1} '%' or upper(name) like upper({0}2) {1}'%') and upper(code) like '%' {1} upper({0}3) and note is null and price between {0}4 and {0}5 and qty > {0}6 and id = {0}7 and cat In ({0}8, {0}9) group by cat order by cat", p, cat)
    End Function

    <Fact>
    Public Sub EveryGeneratorWritesTextAndParameters()
        Dim cases As New List(Of Tuple(Of BaseQueryGenerator, String, String)) From {
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqlQueryGenerator, "@P", "Select Top 10 cat, count(*) from item " & Where("@P", "+")),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqlCeQueryGenerator, "@P", "Select Top 10 cat, count(*) from item " & Where("@P", "+")),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New SqliteQueryGenerator, "@P", "Select cat, count(*) from item " & Where("@P", "||") & " limit 10"),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New NpgsqlQueryGenerator, ":", "Select cat, count(*) from item " & Where(":", "||") & " limit 10"),
            Tuple.Create(Of BaseQueryGenerator, String, String)(New OracleQueryGenerator, ":", "Select * from (Select cat, count(*) from item " & Where(":", "||") & ") t where rownum < 11")}
        Dim values() As Object = {"ab", "x", "z", 1, 9, 3, 5, "a", "b"}
        For Each c In cases
            Dim cmd As DbCommand = c.Item1.GetCommand(NewQuery())
            Assert.Equal(c.Item3, Regex.Replace(cmd.CommandText, "\s+", " ").Trim())
            Assert.Equal(values.Length, cmd.Parameters.Count)
            For i As Integer = 0 To values.Length - 1
                Assert.Equal(c.Item2 & (i + 1).ToString, cmd.Parameters(i).ParameterName)
                Assert.Equal(values(i), cmd.Parameters(i).Value)
            Next
        Next
    End Sub
End Class
