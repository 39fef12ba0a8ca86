Imports System.Data.Common
Imports System.Data.SQLite
Imports System.Text.RegularExpressions
Imports GalriVik
Imports PosCommon

''' <summary>
''' DeptQueryHelper's SetWhere families turned into SQL by GalriVik's SqliteQueryGenerator, and
''' the same helper run against a real SQLite table.
''' </summary>
Public Class QueryHelperTests
    Private Shared Function Command(ByVal h As BaseQueryHelper, ByVal selectStr As String) As DbCommand
        h.DataQuery.SelectStr = selectStr
        Return New SqliteQueryGenerator().GetCommand(h.DataQuery)
    End Function

    <Fact>
    Public Sub SetWhereFamiliesGiveTheirSqlAndParameters()
        Dim h As New DeptQueryHelper
        h.SetWhere_Dept_ID_Equals("007")
        h.SetWhere_Name_TX_EqualsNoCase("Bakery")
        h.SetWhere_Name_TX_Contains("ak")
        h.SetWhere_Name_TX_StartsWith("Ba")
        h.SetWhere_Creat_BY_EndsWith("min")
        h.SetWhere_Activ_YN("y", "SW")
        h.SetWhere_Name_TX_IN_List(New List(Of String) From {"A", "B"})
        h.SetWhere_Mod_BY_IsNull()
        h.SetWhere_Dept_ID_IsNotNull()
        h.SetWhere_Creat_DT_Range("2024-05-01", "2024-05-03")
        h.SetWhere_Sq_Ft_NR_GreaterThan("10")
        h.SetWhere_Mod_DT_LessThan(New Date(2024, 6, 1))
        h.SetWhere_Name_TX_Equals("   ")
        Assert.True(h.DataQuery.Criteria(1).ForceCase)

        Dim cmd As DbCommand = Command(h, "Select * from Dept")
        Assert.Equal("Select * from Dept where Dept_ID = @P1 and upper(Name_TX) = upper(@P2) and upper(Name_TX) like '%' || upper(@P3) || '%' and " &
                     "upper(Name_TX) like upper(@P4) ||'%' and upper(Creat_BY) like '%' || upper(@P5) and upper(Activ_YN) like upper(@P6) ||'%' and " &
                     "Name_TX In (@P7, @P8) and Mod_BY is null and Dept_ID is not null and date(Creat_DT) between date(@P9) and date(@P10) and " &
                     "Sq_Ft_NR > @P11 and Mod_DT < @P12", Regex.Replace(cmd.CommandText, "\s+", " ").Trim())
        Dim values() As Object = {7D, "Bakery", "ak", "Ba", "min", "y", "A", "B", New Date(2024, 5, 1), New Date(2024, 5, 3), "10", New Date(2024, 6, 1)}
        Assert.Equal(values.Length, cmd.Parameters.Count)
        For i As Integer = 0 To values.Length - 1
            Assert.Equal("@P" & (i + 1).ToString, cmd.Parameters(i).ParameterName)
            Assert.Equal(values(i), cmd.Parameters(i).Value)
        Next
    End Sub

    <Fact>
    Public Sub HelperFiltersRowsOfSqliteTable()
        Using conn As New SQLiteConnection("Data Source=:memory:")
            conn.Open()
            Using setup As New SQLiteCommand("create table Dept (Dept_ID integer, Name_TX text, Activ_YN text, Creat_DT datetime);" &
                "insert into Dept values (1, 'Bakery', 'Y', '2024-05-01 17:30:00'), (2, 'Bakeware', 'N', '2024-05-01 09:00:00'), " &
                "(3, 'Deli', 'Y', '2024-05-01 08:00:00'), (4, 'Baking aids', 'Y', '2024-05-02 10:00:00'), (5, 'Bakery 2', 'Y', null)", conn)
                setup.ExecuteNonQuery()
            End Using
            Dim h As New DeptQueryHelper
            h.SetWhere_Name_TX_StartsWith("bak")
            h.SetWhere_Activ_YN_Equals("Y")
            h.SetWhere_Creat_DT_Range("2024-05-01", "")
            h.DataQuery.OrderBy = "Dept_ID"
            Dim cmd As DbCommand = Command(h, "Select Dept_ID from Dept")
            cmd.Connection = conn
            Dim ids As New List(Of Long)
            Using dr As DbDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ids.Add(dr.GetInt64(0))
                End While
            End Using
            Assert.Equal(New Long() {1}, ids.ToArray())
        End Using
    End Sub
End Class
