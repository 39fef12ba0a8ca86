' Reads and writes rows of the SQLite Inventory_Count table as LocalInventoryCount objects held in
' a LocalInventoryCountCollection. The constructor prepares reusable insert, update,
' forced-update, delete and reread commands with positional parameters, and binds each of them to
' the connection of the IDBConn it is given. Loading runs through loadObjectData, which
' LoadLocalInventoryCounts and ReReadRow share. The write methods copy object properties into the
' prepared parameters, turn empty strings and Nothing into DBNull, and execute through executeCRUD
' between OpenConn and CloseConn. Plain updates and deletes match on both the key and the stored
' Mod_DT, while ForceUpdateOrInsert matches on the key alone and falls back to an insert.
Imports GalriVik
Imports System.Data.SQLite
Imports System.Data.Common

''' <summary>
''' Relies on BaseQuery for SelectStr, GroupBy, GetKey, OpenConn, CloseConn, getDataReader,
''' executeCRUD, DataReaderComplete and UpdateRowWithDBValuesAfterInsertOrUpdate, none of which is
''' declared in this class.
''' </summary>
Friend Class daoLocalInventoryCount
    Inherits BaseQuery
    ''' <summary>
    ''' Kept from the constructor. Every command takes its connection from GetConn on it, and it is
    ''' passed to OpenConn, CloseConn, getDataReader and executeCRUD.
    ''' </summary>
    Dim dl As IDBConn
    Dim cmdSelect As New SQLiteCommand
    Dim cmdInsert As New SQLiteCommand
    Dim cmdUpdate As New SQLiteCommand
    Dim cmdDelete As New SQLiteCommand
    Dim cmdForceUpdate As New SQLiteCommand
    Dim cmdReReadRow As New SQLiteCommand
    Sub New(ByVal cDl As IDBConn)
        dl = cDl
        ' SelectStr does two jobs: it is the default select for LoadLocalInventoryCounts and the
        ' prefix of the reread query below.
        SelectStr = "Select * from [Inventory_Count]"
        ' The column list names ten columns but binds only eight parameters, because CREAT_DT and
        ' MOD_DT come from SQLite's local clock. The mapping is @P1 NAME_TX, @P2 REF_COUNT_STS_CD,
        ' @P3 INVENTORY_COUNT_DT, @P4 CREAT_BY, @P5 ACTIV_YN, @P6 LOCAL_INVENTORY_COUNT_ID, @P7
        ' UPDATED_YN and @P8 INVENTORY_COUNT_ID.
        cmdInsert.CommandText = " insert into [Inventory_Count]" & _
            "(NAME_TX,REF_COUNT_STS_CD,INVENTORY_COUNT_DT,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,LOCAL_INVENTORY_COUNT_ID,UPDATED_YN,INVENTORY_COUNT_ID)" & _
            " values (@P1,@P2,@P3,DATETIME('now', 'localtime'),@P4,DATETIME('now', 'localtime'),@P5,@P6,@P7,@P8)"

        ' The WHERE clause matches both the key (@P10) and the Mod_DT value read earlier (@P11). A
        ' row rewritten since then carries a different Mod_DT and no longer matches. Each
        ' successful update restamps Mod_DT from the clock.
        cmdUpdate.CommandText = "update [Inventory_Count]" & _
            " set NAME_TX = @P1, REF_COUNT_STS_CD = @P2, INVENTORY_COUNT_DT = @P3, CREAT_DT = @P4, CREAT_BY = @P5, MOD_BY = @P6, ACTIV_YN = @P7, UPDATED_YN = @P8, INVENTORY_COUNT_ID = @P9" & _
            ", Mod_DT = DATETIME('now', 'localtime')" & _
            " where Local_Inventory_Count_ID = @P10 And Mod_DT = @P11"

        ' Uses the same SET list and parameter order as cmdUpdate, so @P1 to @P9 are bound the
        ' same way. The row is matched on the key alone, with no Mod_DT check.
        cmdForceUpdate.CommandText = "update [Inventory_Count]" & _
            " set NAME_TX = @P1, REF_COUNT_STS_CD = @P2, INVENTORY_COUNT_DT = @P3, CREAT_DT = @P4, CREAT_BY = @P5, MOD_BY = @P6, ACTIV_YN = @P7, UPDATED_YN = @P8, INVENTORY_COUNT_ID = @P9" & _
            ", Mod_DT = DATETIME('now', 'localtime')" & _
            " where Local_Inventory_Count_ID = @P10"

        ' Uses the same key-plus-Mod_DT match as cmdUpdate, so a row changed since it was read is
        ' not removed.
        cmdDelete.CommandText = "delete from [Inventory_Count]" & _
        " where Local_Inventory_Count_ID = @P1 And Mod_DT = @P2"

        ' Prefixes the table name to the key column in case SelectStr is widened to more tables.
        cmdReReadRow.CommandText = SelectStr & " where [Inventory_Count].Local_Inventory_Count_ID = @P1"
        ' Parameters are created once and only their values change per row. Each write path
        ' assigns every parameter of its command before each execute.
        cmdInsert.Parameters.Add(New SQLiteParameter("@P1"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P2"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P3"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P4"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P5"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P6"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P7"))
        cmdInsert.Parameters.Add(New SQLiteParameter("@P8"))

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
        cmdUpdate.Parameters.Add(New SQLiteParameter("@P11"))

        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P1"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P2"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P3"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P4"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P5"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P6"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P7"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P8"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P9"))
        cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P10"))

        cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))

        cmdDelete.Parameters.Add(New SQLiteParameter("@P1"))
        cmdDelete.Parameters.Add(New SQLiteParameter("@P2"))

        ' Every prepared command shares the one connection from GetConn. Writes open it with
        ' OpenConn and close it with CloseConn around each batch.
        cmdSelect.Connection = cDl.GetConn
        cmdInsert.Connection = cDl.GetConn
        cmdUpdate.Connection = cDl.GetConn
        cmdDelete.Connection = cDl.GetConn
        cmdForceUpdate.Connection = cDl.GetConn
        cmdReReadRow.Connection = cDl.GetConn
    End Sub

    ''' <summary>
    ''' Fills the collection from whatever query it carries. The class's SelectStr and GroupBy are
    ''' used only where that query leaves them empty.
    ''' </summary>
    Public Sub LoadLocalInventoryCounts(ByVal c As LocalInventoryCountCollection)
        Dim qg As New SqliteQueryGenerator
        If c.Query.DataQuery.SelectStr = String.Empty Then
            c.Query.DataQuery.SelectStr = Me.SelectStr
        End If
        ' GroupBy is copied only when this class has one of its own, so an empty value on both
        ' sides stays empty.
        If (c.Query.DataQuery.GroupBy = String.Empty And Me.GroupBy <> String.Empty) Then
            c.Query.DataQuery.GroupBy = Me.GroupBy
        End If
        ' A new command is generated from c.Query.DataQuery on each call, so filters set on the
        ' collection's query are applied here.
        Dim cmdSelect As DbCommand = qg.GetCommand(c.Query.DataQuery)
        cmdSelect.Connection = dl.GetConn
        Dim dr As DbDataReader = Me.getDataReader(cmdSelect, dl)
        Try
        ' Column names are gathered in upper case so loadObjectData can skip any column the query
        ' did not return, instead of failing on a missing name.
        Dim schema As DataTable = dr.GetSchemaTable
        Dim cols As New List(Of String)
        For Each r As DataRow In schema.Rows
            cols.Add(r("ColumnName").ToUpper)
        Next
        Do While dr.Read
            ' Each data row gets a fresh item from the collection, and loadObjectData fills it.
            Dim v As LocalInventoryCount = c.NewLocalInventoryCount(False)
            loadObjectData(dr, v, cols)
        Loop
        Finally
        ' Runs in Finally so the reader and command are completed even if loading throws part way.
        Me.DataReaderComplete(dr, cmdSelect)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes v from the database by its Local_Inventory_Count_ID, picking up values the
    ''' database set, such as CREAT_DT and the new Mod_DT. If no row matches, v is left as it was.
    ''' </summary>
    Public Sub ReReadRow(v As LocalInventoryCount)
        cmdReReadRow.Parameters("@P1").Value = v.Local_Inventory_Count_ID
        Dim dr As DbDataReader = Me.getDataReader(cmdReReadRow, dl)
        Try
        Dim schema As DataTable = dr.GetSchemaTable
        Dim cols As New List(Of String)
        For Each r As DataRow In schema.Rows
            cols.Add(r("ColumnName").ToUpper)
        Next
        Do While dr.Read
            Me.loadObjectData(dr, v, cols)
        Loop
        Finally
        Me.DataReaderComplete(dr, cmdReReadRow)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the eleven properties takes its column's value when that column was selected and is
    ''' not NULL, and is set to Nothing otherwise. For example, a query returning only NAME_TX and
    ''' LOCAL_INVENTORY_COUNT_ID leaves the other nine properties as Nothing.
    ''' </summary>
    Private Sub loadObjectData(dr As DbDataReader, v As LocalInventoryCount, ByVal cols As List(Of String))
        v.StartDataLoad()
        Dim schema As DataTable = dr.GetSchemaTable
        If cols.Contains("NAME_TX") AndAlso dr("NAME_TX") IsNot DBNull.Value Then
            v.Name_TX = dr("NAME_TX")
        Else
            v.Name_TX = Nothing
        End If

        If cols.Contains("REF_COUNT_STS_CD") AndAlso dr("REF_COUNT_STS_CD") IsNot DBNull.Value Then
            v.Ref_Count_Sts_CD = dr("REF_COUNT_STS_CD")
        Else
            v.Ref_Count_Sts_CD = Nothing
        End If


        If cols.Contains("INVENTORY_COUNT_DT") AndAlso dr("INVENTORY_COUNT_DT") IsNot DBNull.Value Then
            v.Inventory_Count_DT = dr("INVENTORY_COUNT_DT")
        Else
            v.Inventory_Count_DT = Nothing
        End If


        If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
            v.Creat_DT = dr("CREAT_DT")
        Else
            v.Creat_DT = Nothing
        End If


        If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then
            v.Creat_BY = dr("CREAT_BY")
        Else
            v.Creat_BY = Nothing
        End If


        If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
            v.Mod_DT = dr("MOD_DT")
        Else
            v.Mod_DT = Nothing
        End If


        If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then
            v.Mod_BY = dr("MOD_BY")
        Else
            v.Mod_BY = Nothing
        End If


        If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
            v.Activ_YN = dr("ACTIV_YN")
        Else
            v.Activ_YN = Nothing
        End If


        If cols.Contains("LOCAL_INVENTORY_COUNT_ID") AndAlso dr("LOCAL_INVENTORY_COUNT_ID") IsNot DBNull.Value Then
            v.Local_Inventory_Count_ID = dr("LOCAL_INVENTORY_COUNT_ID")
        Else
            v.Local_Inventory_Count_ID = Nothing
        End If


        If cols.Contains("INVENTORY_COUNT_ID") AndAlso dr("INVENTORY_COUNT_ID") IsNot DBNull.Value Then
            v.Inventory_Count_ID = dr("INVENTORY_COUNT_ID")
        Else
            v.Inventory_Count_ID = Nothing
        End If


        If cols.Contains("UPDATED_YN") AndAlso dr("UPDATED_YN") IsNot DBNull.Value Then
            v.Updated_YN = dr("UPDATED_YN")
        Else
            v.Updated_YN = Nothing
        End If

        ' Loading is bracketed by StartDataLoad and EndDataLoad, and AcceptChanges follows. A row
        ' reached from LoadLocalInventoryCounts or ReReadRow goes through the same sequence.
        v.EndDataLoad()
        v.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes one pass in order: inserts for items flagged inserted, updates for other changed
    ''' items, then deletes for c.DeletedItems. Nothing runs when c.HasChanges is false.
    ''' </summary>
    Public Sub Update(ByVal c As LocalInventoryCountCollection)
        Try
        If c.HasChanges Then
            OpenConn(dl)
            For Each v As LocalInventoryCount In c
                If v.IsInserted Then
                    ' The key is generated before the parameters are bound, so @P6 receives the
                    ' new key, and v keeps it for a later ReReadRow.
                    v.Local_Inventory_Count_ID = GetKey()
                    ' In Visual Basic, string comparison treats Nothing as equal to String.Empty.
                    ' So a Name_TX of "" or Nothing is stored as NULL, and only a value such as
                    ' "Shelf A" is written as text. The same applies to every string property
                    ' below.
                    If v.Name_TX <> String.Empty Then
                        cmdInsert.Parameters("@P1").Value = v.Name_TX
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Ref_Count_Sts_CD <> String.Empty Then
                        cmdInsert.Parameters("@P2").Value = v.Ref_Count_Sts_CD
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_DT IsNot Nothing Then
                        cmdInsert.Parameters("@P3").Value = v.Inventory_Count_DT
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If

                    If v.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P4").Value = v.Creat_BY
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If

                    If v.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P5").Value = v.Activ_YN
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If

                    If v.Local_Inventory_Count_ID <> String.Empty Then
                        cmdInsert.Parameters("@P6").Value = v.Local_Inventory_Count_ID
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If

                    ' Every insert and update made by this method writes UPDATED_YN as "Y",
                    ' whatever v holds. Only CancelHasChanges sets it back to 'N'.
                    cmdInsert.Parameters("@P7").Value = "Y"

                    If v.Inventory_Count_ID IsNot Nothing Then
                        cmdInsert.Parameters("@P8").Value = v.Inventory_Count_ID
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If

                    executeCRUD(cmdInsert, dl)
                    ' When rereading is on, v picks up the CREAT_DT and MOD_DT that the INSERT
                    ' took from the clock.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                ElseIf v.HasChanges Then
                    If v.Name_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P1").Value = v.Name_TX
                    Else
                        cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Ref_Count_Sts_CD <> String.Empty Then
                        cmdUpdate.Parameters("@P2").Value = v.Ref_Count_Sts_CD
                    Else
                        cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P3").Value = v.Inventory_Count_DT
                    Else
                        cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Creat_DT IsNot Nothing Then
                        cmdUpdate.Parameters("@P4").Value = v.Creat_DT
                    Else
                        cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P5").Value = v.Creat_BY
                    Else
                        cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Mod_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P6").Value = v.Mod_BY
                    Else
                        cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P7").Value = v.Activ_YN
                    Else
                        cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    End If

                    cmdUpdate.Parameters("@P8").Value = "Y"

                    If v.Inventory_Count_ID IsNot Nothing Then
                        cmdUpdate.Parameters("@P9").Value = v.Inventory_Count_ID
                    Else
                        cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    End If

                    ' The key and Mod_DT come from the last load. Without a ReReadRow after an
                    ' earlier write, v.Mod_DT keeps the old stamp, and this WHERE clause no longer
                    ' matches the restamped row.
                    cmdUpdate.Parameters("@P10").Value = v.Local_Inventory_Count_ID
                    cmdUpdate.Parameters("@P11").Value = v.Mod_DT
                    executeCRUD(cmdUpdate, dl)
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                End If
            Next
            ' Deleted items use the same key-plus-Mod_DT match as updates.
            For Each v As LocalInventoryCount In c.DeletedItems
                cmdDelete.Parameters("@P1").Value = v.Local_Inventory_Count_ID
                cmdDelete.Parameters("@P2").Value = v.Mod_DT
                Me.executeCRUD(cmdDelete, dl)
            Next
            ' This line is reached only if every write above finished without an exception,
            ' because an exception jumps straight to Finally and leaves DeletedItems intact.
            c.DeletedItems.Clear()
        End If
        Finally
        CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Every changed item, including newly added ones, is first written as an UPDATE matched on the
    ''' key alone, so edits replace the stored row regardless of its Mod_DT.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalInventoryCountCollection)
        If c.HasChanges Then
            OpenConn(dl)
            Try
            For Each v As LocalInventoryCount In c
                If v.HasChanges Then
                    Try
                        If v.Name_TX <> String.Empty Then
                            cmdForceUpdate.Parameters("@P1").Value = v.Name_TX
                        Else
                            cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                        End If
                        If v.Ref_Count_Sts_CD <> String.Empty Then
                            cmdForceUpdate.Parameters("@P2").Value = v.Ref_Count_Sts_CD
                        Else
                            cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                        End If
                        If v.Inventory_Count_DT IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P3").Value = v.Inventory_Count_DT
                        Else
                            cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                        End If
                        If v.Creat_DT IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P4").Value = v.Creat_DT
                        Else
                            cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                        End If
                        If v.Creat_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P5").Value = v.Creat_BY
                        Else
                            cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                        End If
                        If v.Mod_BY <> String.Empty Then
                            cmdForceUpdate.Parameters("@P6").Value = v.Mod_BY
                        Else
                            cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                        End If
                        If v.Activ_YN <> String.Empty Then
                            cmdForceUpdate.Parameters("@P7").Value = v.Activ_YN
                        Else
                            cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                        End If

                        cmdForceUpdate.Parameters("@P8").Value = "Y"

                        If v.Inventory_Count_ID IsNot Nothing Then
                            cmdForceUpdate.Parameters("@P9").Value = v.Inventory_Count_ID
                        Else
                            cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                        End If

                        cmdForceUpdate.Parameters("@P10").Value = v.Local_Inventory_Count_ID
                        executeCRUD(cmdForceUpdate, dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                    Catch ex As DBConcurrencyException
                        v.Local_Inventory_Count_ID = GetKey()
                        If v.Name_TX <> String.Empty Then
                            cmdInsert.Parameters("@P1").Value = v.Name_TX
                        Else
                            cmdInsert.Parameters("@P1").Value = DBNull.Value
                        End If
                        If v.Ref_Count_Sts_CD <> String.Empty Then
                            cmdInsert.Parameters("@P2").Value = v.Ref_Count_Sts_CD
                        Else
                            cmdInsert.Parameters("@P2").Value = DBNull.Value
                        End If
                        If v.Inventory_Count_DT IsNot Nothing Then
                            cmdInsert.Parameters("@P3").Value = v.Inventory_Count_DT
                        Else
                            cmdInsert.Parameters("@P3").Value = DBNull.Value
                        End If
                        If v.Creat_BY <> String.Empty Then
                            cmdInsert.Parameters("@P4").Value = v.Creat_BY
                        Else
                            cmdInsert.Parameters("@P4").Value = DBNull.Value
                        End If
                        If v.Activ_YN <> String.Empty Then
                            cmdInsert.Parameters("@P5").Value = v.Activ_YN
                        Else
                            cmdInsert.Parameters("@P5").Value = DBNull.Value
                        End If
                        If v.Local_Inventory_Count_ID <> String.Empty Then
                            cmdInsert.Parameters("@P6").Value = v.Local_Inventory_Count_ID
                        Else
                            cmdInsert.Parameters("@P6").Value = DBNull.Value
                        End If

                        ' As in Update, the fallback insert always writes UPDATED_YN as "Y".
                        cmdInsert.Parameters("@P7").Value = "Y"

                        If v.Inventory_Count_ID IsNot Nothing Then
                            cmdInsert.Parameters("@P8").Value = v.Inventory_Count_ID
                        Else
                            cmdInsert.Parameters("@P8").Value = DBNull.Value
                        End If

                        executeCRUD(cmdInsert, dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                    End Try
                End If
            Next
            Finally
            CloseConn(dl)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts every item in the collection whatever its change state. Each item gets a new key,
    ''' replacing any it already had. Unlike the other writes, it copies Updated_YN from the object
    ''' instead of forcing "Y", and it never rereads the row.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalInventoryCountCollection)
        OpenConn(dl)
        Try
        For Each v As LocalInventoryCount In c
            v.Local_Inventory_Count_ID = GetKey()
            If v.Name_TX <> String.Empty Then
                cmdInsert.Parameters("@P1").Value = v.Name_TX
            Else
                cmdInsert.Parameters("@P1").Value = DBNull.Value
            End If
            If v.Ref_Count_Sts_CD <> String.Empty Then
                cmdInsert.Parameters("@P2").Value = v.Ref_Count_Sts_CD
            Else
                cmdInsert.Parameters("@P2").Value = DBNull.Value
            End If
            If v.Inventory_Count_DT IsNot Nothing Then
                cmdInsert.Parameters("@P3").Value = v.Inventory_Count_DT
            Else
                cmdInsert.Parameters("@P3").Value = DBNull.Value
            End If
            If v.Creat_BY <> String.Empty Then
                cmdInsert.Parameters("@P4").Value = v.Creat_BY
            Else
                cmdInsert.Parameters("@P4").Value = DBNull.Value
            End If
            If v.Activ_YN <> String.Empty Then
                cmdInsert.Parameters("@P5").Value = v.Activ_YN
            Else
                cmdInsert.Parameters("@P5").Value = DBNull.Value
            End If
            If v.Local_Inventory_Count_ID <> String.Empty Then
                cmdInsert.Parameters("@P6").Value = v.Local_Inventory_Count_ID
            Else
                cmdInsert.Parameters("@P6").Value = DBNull.Value
            End If
            ' Updated_YN follows the same rule as the other strings, so an empty or Nothing value
            ' is stored as NULL.
            If v.Updated_YN <> String.Empty Then
                cmdInsert.Parameters("@P7").Value = v.Updated_YN
            Else
                cmdInsert.Parameters("@P7").Value = DBNull.Value
            End If
            If v.Inventory_Count_ID IsNot Nothing Then
                cmdInsert.Parameters("@P8").Value = v.Inventory_Count_ID
            Else
                cmdInsert.Parameters("@P8").Value = DBNull.Value
            End If
            executeCRUD(cmdInsert, dl)
        Next
        Finally
        CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the table with no key or Mod_DT check. It builds its own one-off
    ''' command rather than a prepared one.
    ''' </summary>
    Public Sub DeleteAll()
        Dim cmd As New SQLiteCommand
        cmd.CommandText = "delete from [Inventory_Count]"
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Sets UPDATED_YN to 'N' for one row by key, leaving Mod_DT unchanged, so a later concurrency
    ''' check against an earlier Mod_DT still matches.
    ''' </summary>
    Public Sub CancelHasChanges(id As String)
        Dim cmd As New SQLiteCommand
        cmd.CommandText = "update [Inventory_Count] set UPDATED_YN = 'N' where Local_Inventory_Count_ID = @P1"
        cmd.Parameters.Add(New SQLiteParameter("@P1"))
        ' A Nothing id is bound as an empty string rather than as NULL.
        cmd.Parameters("@P1").Value = If(id, String.Empty)
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try
    End Sub

End Class
