' Moves rows of the UPC table between a local SQLite database and LocalUPC objects held in a
' LocalUPCCollection. The constructor prepares one parameterized command per operation, all on the
' connection from the IDBConn, and the methods refill their parameters object by object. Loading
' runs through LoadLocalUPCs or ReReadRow into LoadObjectData. Saving runs through Update, which
' uses each row's MOD_DT as an optimistic concurrency check, or through ForceUpdateOrInsert and
' ForceInsert, which skip that check. Opening, executing and closing go through the BaseQuery
' helpers.
Imports System.Data.Common
Imports GalriVik
Imports System.Data.SQLite

Friend Class daoLocalUPC
    Inherits BaseQuery

    ''' <summary>
    ''' Connection source passed in at construction; every prepared command and each load uses its
    ''' GetConn.
    ''' </summary>
    Dim dl As IDBConn

    ''' <summary>
    ''' These commands are built once in the constructor and reused for every row; each save
    ''' overwrites their parameter values before executing.
    ''' </summary>
    Dim cmdSelect As New SQLiteCommand
    Dim cmdInsert As New SQLiteCommand
    Dim cmdUpdate As New SQLiteCommand
    Dim cmdDelete As New SQLiteCommand
    Dim cmdForceUpdate As New SQLiteCommand
    Dim cmdReReadRow As New SQLiteCommand

    Public Sub New(ByVal cDl As IDBConn)
        dl = cDl
        ' This is the base select used when a collection's query supplies none, and it is also the
        ' stem of the reread statement.
        MyBase.SelectStr = "Select * from [UPC]"

        'Statment used for Inserts
        cmdInsert.CommandText = " insert into [UPC](UPC_ID,UPC_TX,ITEM_ID,PRIMARY_YN,REF_UPC_CD,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN) values (@P1,@P2,@P3,@P4,@P5,DATETIME('now', 'localtime'),@P6,DATETIME('now', 'localtime'),@P7)"

        'Statment used for Updates
        cmdUpdate.CommandText = "update [UPC] set UPC_TX = @P1, ITEM_ID = @P2, PRIMARY_YN = @P3, REF_UPC_CD = @P4, CREAT_DT = @P5, CREAT_BY = @P6, MOD_BY = @P7, ACTIV_YN = @P8, Mod_DT = DATETIME('now', 'localtime') where UPC_ID = @P9 And Mod_DT = @P10"

        'Statment used for ForceUpdates
        cmdForceUpdate.CommandText = "update [UPC] set UPC_TX = @P1, ITEM_ID = @P2, PRIMARY_YN = @P3, REF_UPC_CD = @P4, CREAT_DT = @P5, CREAT_BY = @P6, MOD_BY = @P7, ACTIV_YN = @P8, Mod_DT = DATETIME('now', 'localtime') where UPC_ID = @P9"

        'Statment used for Deletes
        cmdDelete.CommandText = "delete from [UPC] where UPC_ID = @P1 And Mod_DT = @P2"

        'Statment for rereading a single row
        cmdReReadRow.CommandText = MyBase.SelectStr & " where [UPC].UPC_ID = @P1"

        ' Parameters are bound by name. The insert takes seven because UPC_ID through ACTIV_YN
        ' come from the object, while CREAT_DT and MOD_DT are set by SQLite to the current local
        ' time.
        cmdInsert.Parameters.Add(New SQLiteParameter("@P1"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P2"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P3"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P4"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P5"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P6"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P7"))

        ' The update's where clause requires MOD_DT to equal the value read earlier, and the
        ' statement also sets MOD_DT to now. A row changed elsewhere since the load therefore
        ' matches nothing, while a successful update moves the stamp forward. Of its ten
        ' parameters, eight are column values and the last two are UPC_ID and the old MOD_DT.
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P1"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P2"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P3"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P4"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P5"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P6"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P7"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P8"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P9"))
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P10"))

        ' The forced update drops the MOD_DT match, so it needs only nine parameters and hits the
        ' row by UPC_ID alone.
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P1"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P2"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P3"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P4"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P5"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P6"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P7"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P8"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P9"))

        cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))

        ' The delete is guarded the same way, by UPC_ID plus the MOD_DT held by the object.
        cmdDelete.Parameters.Add(New SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLiteParameter("@P2"))

        ' All six commands share the one connection from dl, so a single open of that connection
        ' covers every command used in a batch.
        cmdSelect.Connection = cDl.GetConn
        cmdInsert.Connection = cDl.GetConn
        cmdUpdate.Connection = cDl.GetConn
        cmdDelete.Connection = cDl.GetConn
        cmdForceUpdate.Connection = cDl.GetConn
        cmdReReadRow.Connection = cDl.GetConn
    End Sub

    ''' <summary>
    ''' Fills the collection with one new LocalUPC per row returned by the collection's own query.
    ''' When that query leaves them empty, it falls back to this class's select and group-by.
    ''' </summary>
    Public Sub LoadLocalUPCs(ByVal c As LocalUPCCollection)
        Dim qg As New SqliteQueryGenerator
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = MyBase.SelectStr
        End If
        If c.Query.DataQuery.GroupBy = String.Empty And MyBase.GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = MyBase.GroupBy
        End If
        ' The query generator turns the collection's query description into a command, which is
        ' then pointed at this class's connection.
        Dim cmd As DbCommand = qg.GetCommand(c.Query.DataQuery)
        cmd.Connection = dl.GetConn
        Dim dr As DbDataReader = getDataReader(cmd, dl)
        Try
        ' Column names are collected in upper case once per result, so LoadObjectData can tell
        ' which columns the query selected. For example, a query selecting only UPC_ID and UPC_TX
        ' leaves every other property as Nothing.
        Dim st As DataTable = dr.GetSchemaTable
        Dim drColNames As New List(Of String)
        For Each r As DataRow In st.Rows
            drColNames.Add(r("ColumnName").ToUpper)
        Next
        While dr.Read
            Dim v As LocalUPC = c.NewLocalUPC(False)
            LoadObjectData(dr, v, drColNames)
        End While
        Finally
        ' This runs even when reading throws, so the reader and command are finished before the
        ' exception leaves.
        DataReaderComplete(dr, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads one object by its UPC_ID, picking up values SQLite set itself, such as CREAT_DT and
    ''' the new MOD_DT. A later guarded update or delete needs that fresh MOD_DT to match its where
    ''' clause.
    ''' </summary>
    Public Sub ReReadRow(ByVal v As LocalUPC)
        cmdReReadRow.Parameters("@P1").Value = v.UPC_ID

        Dim dr As DbDataReader = getDataReader(cmdReReadRow, dl)
        Try
        Dim st As DataTable = dr.GetSchemaTable
        Dim drColNames As New List(Of String)
        For Each r As DataRow In st.Rows
            drColNames.Add(r("ColumnName").ToUpper)
        Next
        ' If no row matches, the object keeps its current values; if several match, the last one
        ' read wins.
        While dr.Read
            LoadObjectData(dr, v, drColNames)
        End While
        Finally
        DataReaderComplete(dr, cmdReReadRow)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one reader row into v property by property. A column absent from the result, or one
    ''' holding DBNull, sets the property to Nothing; otherwise the value is converted with CDec,
    ''' CStr or CDate.
    ''' </summary>
    Private Sub LoadObjectData(ByVal dr As DbDataReader, ByVal v As LocalUPC, ByVal cols As List(Of String))
        ' The property assignments sit between StartDataLoad and EndDataLoad, and AcceptChanges is
        ' called only after all ten columns are set.
        v.StartDataLoad()

        Dim schemaTable As DataTable = dr.GetSchemaTable

        ' UPC_ID and Item_ID are nullable numbers (the save code tests HasValue), so Nothing here
        ' leaves them without a value rather than zero.
        If cols.Contains("UPC_ID") AndAlso dr("UPC_ID") IsNot DBNull.Value Then
            v.UPC_ID = CDec(dr("UPC_ID"))
        Else
            v.UPC_ID = Nothing
        End If

        If cols.Contains("UPC_TX") AndAlso dr("UPC_TX") IsNot DBNull.Value Then
            v.UPC_TX = CStr(dr("UPC_TX"))
        Else
            v.UPC_TX = Nothing
        End If

        If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then
            v.Item_ID = CDec(dr("ITEM_ID"))
        Else
            v.Item_ID = Nothing
        End If

        If cols.Contains("PRIMARY_YN") AndAlso dr("PRIMARY_YN") IsNot DBNull.Value Then
            v.Primary_YN = CStr(dr("PRIMARY_YN"))
        Else
            v.Primary_YN = Nothing
        End If

        If cols.Contains("REF_UPC_CD") AndAlso dr("REF_UPC_CD") IsNot DBNull.Value Then
            v.Ref_UPC_CD = CStr(dr("REF_UPC_CD"))
        Else
            v.Ref_UPC_CD = Nothing
        End If

        If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
            v.Creat_DT = CDate(dr("CREAT_DT"))
        Else
            v.Creat_DT = Nothing
        End If

        If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then
            v.Creat_BY = CStr(dr("CREAT_BY"))
        Else
            v.Creat_BY = Nothing
        End If

        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
            v.Mod_DT = CDate(dr("MOD_DT"))
        Else
            v.Mod_DT = Nothing
        End If

        If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then
            v.Mod_BY = CStr(dr("MOD_BY"))
        Else
            v.Mod_BY = Nothing
        End If

        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
            v.Activ_YN = CStr(dr("ACTIV_YN"))
        Else
            v.Activ_YN = Nothing
        End If

        v.EndDataLoad()
        v.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Saves pending changes in one pass. Inserted objects are inserted, and other changed objects
    ''' are updated only if MOD_DT still matches. Objects removed from the collection are then
    ''' deleted under the same check, and unchanged objects are skipped.
    ''' </summary>
    Public Sub Update(ByVal c As LocalUPCCollection)
        Try
        If c.HasChanges Then
            OpenConn(dl)
            For Each V As LocalUPC In c
                ' IsInserted is checked before HasChanges, so a new object is inserted even if it
                ' was also edited after being added.
                If V.IsInserted Then
                    If V.UPC_ID.HasValue Then
                        cmdInsert.Parameters("@P1").Value = V.UPC_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    ' In VB, a Nothing string compares equal to String.Empty, so both Nothing and
                    ' an empty text are written as DBNull. For example, Ref_UPC_CD = "" stores
                    ' NULL, not an empty string.
                    If V.UPC_TX <> String.Empty Then
                        cmdInsert.Parameters("@P2").Value = V.UPC_TX
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If V.Item_ID.HasValue Then
                        cmdInsert.Parameters("@P3").Value = V.Item_ID
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If V.Primary_YN <> String.Empty Then
                        cmdInsert.Parameters("@P4").Value = V.Primary_YN
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If V.Ref_UPC_CD <> String.Empty Then
                        cmdInsert.Parameters("@P5").Value = V.Ref_UPC_CD
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If V.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P6").Value = V.Creat_BY
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If V.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P7").Value = V.Activ_YN
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    executeCRUD(cmdInsert, dl)

                    ' Rereading right after the write brings back the database-set CREAT_DT and
                    ' MOD_DT. Without it, the object keeps its old MOD_DT, and the next guarded
                    ' update or delete of it matches no row.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(V)
                    End If

                ElseIf V.HasChanges Then
                    If V.UPC_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P1").Value = V.UPC_TX
                    Else
                        cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    If V.Item_ID.HasValue Then
                        cmdUpdate.Parameters("@P2").Value = V.Item_ID
                    Else
                        cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If V.Primary_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P3").Value = V.Primary_YN
                    Else
                        cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If V.Ref_UPC_CD <> String.Empty Then
                        cmdUpdate.Parameters("@P4").Value = V.Ref_UPC_CD
                    Else
                        cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If V.Creat_DT.HasValue Then
                        cmdUpdate.Parameters("@P5").Value = V.Creat_DT
                    Else
                        cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If V.Creat_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P6").Value = V.Creat_BY
                    Else
                        cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If V.Mod_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P7").Value = V.Mod_BY
                    Else
                        cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    If V.Activ_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P8").Value = V.Activ_YN
                    Else
                        cmdUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    ' UPC_ID and the MOD_DT loaded earlier are bound without a null check as the
                    ' where-clause key; the new MOD_DT is set inside the statement itself.
                    cmdUpdate.Parameters("@P9").Value = V.UPC_ID
                    cmdUpdate.Parameters("@P10").Value = V.Mod_DT
                    executeCRUD(cmdUpdate, dl)

                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                        ReReadRow(V)
                    End If
                End If
            Next
            ' Deletes run after all inserts and updates, for objects held in DeletedItems, each
            ' matched on UPC_ID and its loaded MOD_DT.
            For Each V As LocalUPC In c.DeletedItems()
                cmdDelete.Parameters("@P1").Value = V.UPC_ID
                cmdDelete.Parameters("@P2").Value = V.Mod_DT
                executeCRUD(cmdDelete, dl)
            Next
            ' The list is cleared only after every delete has run, so an exception before this
            ' point leaves it intact.
            c.DeletedItems.Clear()
        End If
        Finally
            ' The connection is closed even when a command throws partway through the batch.
            CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every changed object by UPC_ID alone, ignoring MOD_DT, so it overwrites whatever the
    ''' database holds. Inserted and edited objects alike try the update first.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalUPCCollection)
        If c.HasChanges Then
            OpenConn(dl)
            Try
            For Each V As LocalUPC In c
                If V.HasChanges Then
                    ' Each object gets its own Try, so a concurrency exception on one row switches
                    ' just that row to an insert, and the loop continues with the next.
                    Try
                        If V.UPC_TX <> String.Empty Then
                            cmdForceUpdate.Parameters("@P1").Value = V.UPC_TX
                        Else
                            cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If V.Item_ID.HasValue Then
                            cmdForceUpdate.Parameters("@P2").Value = V.Item_ID
                        Else
                            cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If V.Primary_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P3").Value = V.Primary_YN
                        Else
                            cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If V.Ref_UPC_CD <> String.Empty Then
                            cmdForceUpdate.Parameters("@P4").Value = V.Ref_UPC_CD
                        Else
                            cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If V.Creat_DT.HasValue Then
                            cmdForceUpdate.Parameters("@P5").Value = V.Creat_DT
                        Else
                            cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        If V.Creat_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P6").Value = V.Creat_BY
                        Else
                            cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        If V.Mod_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P7").Value = V.Mod_BY
                        Else
                            cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                        End If
                        If V.Activ_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P8").Value = V.Activ_YN
                        Else
                            cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                        End If
                        cmdForceUpdate.Parameters("@P9").Value = V.UPC_ID
                        executeCRUD(cmdForceUpdate, dl)

                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(V)
                        End If
                    Catch ex As System.Data.DBConcurrencyException
                        ' User probably deleted row, do insert instead
                        If V.UPC_ID.HasValue Then
                            ' When executeCRUD raises a DBConcurrencyException for the update, the
                            ' object is inserted with the same values and its own UPC_ID. CREAT_DT
                            ' and MOD_DT then come from the database clock rather than the object,
                            ' and MOD_BY is not written because the insert has no column for it.
                            cmdInsert.Parameters("@P1").Value = V.UPC_ID
                        Else
                            cmdInsert.Parameters("@P1").Value = DBNull.Value
                        End If
                        If V.UPC_TX <> String.Empty Then
                            cmdInsert.Parameters("@P2").Value = V.UPC_TX
                        Else
                            cmdInsert.Parameters("@P2").Value = DBNull.Value
                        End If
                        If V.Item_ID.HasValue Then
                            cmdInsert.Parameters("@P3").Value = V.Item_ID
                        Else
                            cmdInsert.Parameters("@P3").Value = DBNull.Value
                        End If
                        If V.Primary_YN <> String.Empty Then
                            cmdInsert.Parameters("@P4").Value = V.Primary_YN
                        Else
                            cmdInsert.Parameters("@P4").Value = DBNull.Value
                        End If
                        If V.Ref_UPC_CD <> String.Empty Then
                            cmdInsert.Parameters("@P5").Value = V.Ref_UPC_CD
                        Else
                            cmdInsert.Parameters("@P5").Value = DBNull.Value
                        End If
                        If V.Creat_BY <> String.Empty Then
                            cmdInsert.Parameters("@P6").Value = V.Creat_BY
                        Else
                            cmdInsert.Parameters("@P6").Value = DBNull.Value
                        End If
                        If V.Activ_YN <> String.Empty Then
                            cmdInsert.Parameters("@P7").Value = V.Activ_YN
                        Else
                            cmdInsert.Parameters("@P7").Value = DBNull.Value
                        End If
                        executeCRUD(cmdInsert, dl)

                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
                            ReReadRow(V)
                        End If
                    End Try
                End If
            Next
            Finally
            CloseConn(dl)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts every object in the collection whatever its state. It does not check HasChanges,
    ''' IsInserted or DeletedItems, and does not reread rows afterwards, so database-set dates are
    ''' not copied back.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalUPCCollection)
        OpenConn(dl)
        Try
        For Each V As LocalUPC In c
                If V.UPC_ID.HasValue Then
                    cmdInsert.Parameters("@P1").Value = V.UPC_ID
                Else
                    cmdInsert.Parameters("@P1").Value = DBNull.Value
                End If
                If V.UPC_TX <> String.Empty Then
                    cmdInsert.Parameters("@P2").Value = V.UPC_TX
                Else
                    cmdInsert.Parameters("@P2").Value = DBNull.Value
                End If
                If V.Item_ID.HasValue Then
                    cmdInsert.Parameters("@P3").Value = V.Item_ID
                Else
                    cmdInsert.Parameters("@P3").Value = DBNull.Value
                End If
                If V.Primary_YN <> String.Empty Then
                    cmdInsert.Parameters("@P4").Value = V.Primary_YN
                Else
                    cmdInsert.Parameters("@P4").Value = DBNull.Value
                End If
                If V.Ref_UPC_CD <> String.Empty Then
                    cmdInsert.Parameters("@P5").Value = V.Ref_UPC_CD
                Else
                    cmdInsert.Parameters("@P5").Value = DBNull.Value
                End If
                If V.Creat_BY <> String.Empty Then
                    cmdInsert.Parameters("@P6").Value = V.Creat_BY
                Else
                    cmdInsert.Parameters("@P6").Value = DBNull.Value
                End If
                If V.Activ_YN <> String.Empty Then
                    cmdInsert.Parameters("@P7").Value = V.Activ_YN
                Else
                    cmdInsert.Parameters("@P7").Value = DBNull.Value
                End If
                executeCRUD(cmdInsert, dl)
        Next
        Finally
        CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row from the UPC table on the shared connection, using a one-off command
    ''' rather than the prepared ones.
    ''' </summary>
    Public Sub DeleteAll()
        Dim dc As New SQLiteCommand
        dc.CommandText = "delete from [UPC]"
        dc.Connection = dl.GetConn
        OpenConn(dl)
        Try
        MyBase.executeCRUD(dc, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub
End Class
