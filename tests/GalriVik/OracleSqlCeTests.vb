Imports System.Data.SQLite
Imports System.Data.SqlServerCe
Imports System.IO
Imports GalriVik

''' <summary>
''' OracleConn and SqlCeConn on their stand-ins, each on a new SQLite database file.
''' </summary>
Public Class OracleSqlCeTests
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
        helper.StartsWithParams("name") = "pEN"
        helper.GreaterThanParams("qty") = 1
        Dim q As New OracleBaseQuery With {.SelectStr = "select id from gk_ora"}
        q.SetQuery(helper)
        Dim dt As DataTable = New OracleSelect(q, conn.GetConn).getDataTable()
        Assert.Equal({1L}, dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("id"))))
    End Sub

    <Fact>
    Public Sub OracleAppErrorBecomesDBAppErrorException()
        Dim conn As New OracleConn("u", "p", NewDb("create table gk_ora (id integer, qty integer); create trigger gk_ora_qty before insert on gk_ora when new.qty < 0 begin select raise(abort, 'ORA-20001: Quantity below zero" & vbLf & "ORA-06512: at line 1'); end;"), "XE")
        Dim sel As New OracleSelect("insert into gk_ora (id, qty) values (:1, :2)", conn.GetConn)
        sel.setCmdParam(1D)
        sel.setCmdParam(-3D)
        Dim ex As DBAppErrorException = Assert.Throws(Of DBAppErrorException)(Sub() sel.executeCRUD())
        Assert.Equal("Quantity below zero", ex.Message)
    End Sub

    <Fact>
    Public Sub SqlCeResultSetReadsTheTableInPrimaryKeyOrder()
        Dim conn As New SqlCeConn("", "", NewDb("create table gk_ce (code text primary key, name text); insert into gk_ce values ('c', 'Cup'), ('a', 'Axe'), ('b', 'Bag');"), "")
        conn.BeginTransaction()
        Dim rs As SqlCeResultSet = New SqlCeBaseQuery().GetResultSet(conn, "gk_ce")
        Dim codes As New List(Of String)
        While rs.Read()
            codes.Add(CStr(rs("code")))
        End While
        rs.Close()
        conn.RollBackTransaction()
        Assert.Equal({"a", "b", "c"}, codes)
    End Sub
End Class
