' Reads and writes rows of the SQLite Price table for LocalPrice objects held in a
' LocalPriceCollection. The constructor prepares reusable insert, update, forced-update, delete
' and single-row re-read commands with named parameters. The public methods fill those parameters
' from each object and run them through the BaseQuery helpers OpenConn, executeCRUD and CloseConn.
' Loading and re-reading both go through LoadObjectData, which copies reader columns onto an
' object and accepts its changes. Update uses Price_ID plus the stored Mod_DT as an optimistic
' concurrency check, while ForceUpdateOrInsert matches on Price_ID alone and falls back to an
' insert on a concurrency exception.
Imports System.Data.Common
Imports GalriVik

Friend Class daoLocalPrice
  Inherits BaseQuery

  ''' <summary>
  ''' Connection provider given to the constructor; the prepared commands and the BaseQuery open,
  ''' close and execute helpers all take it.
  ''' </summary>
  Private dl As IDBConn

#Region "SQL Command Objects"
  ''' <summary>
  ''' Commands are created once per instance and reused for every row. Parameter values stay set
  ''' between executions, so each writer assigns every parameter for each row, either a value or
  ''' DBNull.
  ''' </summary>
  Dim cmdSelect As New SQLite.SQLiteCommand
  Dim cmdInsert As New SQLite.SQLiteCommand
  Dim cmdUpdate As New SQLite.SQLiteCommand
  Dim cmdDelete As New SQLite.SQLiteCommand
  ''' <summary>
  ''' Same column list as cmdUpdate but matched on Price_ID only, so it overwrites a row whatever
  ''' its current Mod_DT.
  ''' </summary>
  Dim cmdForceUpdate As New SQLite.SQLiteCommand
  ''' <summary>
  ''' Selects the Price row for one Price_ID; ReReadRow uses it to refresh an object after it is
  ''' written.
  ''' </summary>
  Dim cmdReReadRow As New SQLite.SQLiteCommand
#End Region

  ''' <summary>
  ''' Builds all SQL text and parameters up front, so the other methods only set parameter values
  ''' and execute.
  ''' </summary>
  Public Sub New(ByVal cDl As IDBConn)
    dl = cDl

#Region "SQL Command Text"
    ' SelectStr and GroupBy come from BaseQuery. LoadLocalPrices copies this default into a
    ' collection's query when that query has none, and the re-read command uses it as its prefix.
    SelectStr = "Select * from [Price]"

    ' SQLite stamps CREAT_DT and MOD_DT with local time rather than taking them as parameters, and
    ' MOD_BY is not written. The insert therefore has 14 parameters for 16 columns: @P1 PRICE_ID
    ' through @P9 PROMO_ID, then @P10 CREAT_BY, @P11 ACTIV_YN, @P12 PART_ID, @P13 REF_DISCOUNT_CD
    ' and @P14 MAX_DISCOUNT_NR.
    cmdInsert.CommandText = " insert into [Price](PRICE_ID,AMNT_NR,REF_PRICE_CD,START_TIME_DT,END_TIME_DT,ITEM_ID,STORE_ID,MIX_MATCH_ID,PROMO_ID,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,PART_ID,REF_DISCOUNT_CD,MAX_DISCOUNT_NR) values (@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,@P9,DATETIME('now', 'localtime'),@P10,DATETIME('now', 'localtime'),@P11,@P12,@P13,@P14)"
    ' @P1 to @P15 carry the column values, and Mod_DT is reset to the current local time. The
    ' where clause needs both the key (@P16) and the Mod_DT the object last read (@P17), so a row
    ' changed elsewhere since then matches nothing. Example: an object loaded with Mod_DT T1, then
    ' stored as T2 by another writer, makes this update affect zero rows.
    cmdUpdate.CommandText = "update [Price] set AMNT_NR = @P1, REF_PRICE_CD = @P2, START_TIME_DT = @P3, END_TIME_DT = @P4, ITEM_ID = @P5, STORE_ID = @P6, MIX_MATCH_ID = @P7, PROMO_ID = @P8, CREAT_DT = @P9, CREAT_BY = @P10, MOD_BY = @P11, ACTIV_YN = @P12, PART_ID = @P13, REF_DISCOUNT_CD = @P14, MAX_DISCOUNT_NR = @P15, Mod_DT = DATETIME('now', 'localtime') where Price_ID = @P16 And Mod_DT = @P17"
    cmdForceUpdate.CommandText = "update [Price] set AMNT_NR = @P1, REF_PRICE_CD = @P2, START_TIME_DT = @P3, END_TIME_DT = @P4, ITEM_ID = @P5, STORE_ID = @P6, MIX_MATCH_ID = @P7, PROMO_ID = @P8, CREAT_DT = @P9, CREAT_BY = @P10, MOD_BY = @P11, ACTIV_YN = @P12, PART_ID = @P13, REF_DISCOUNT_CD = @P14, MAX_DISCOUNT_NR = @P15, Mod_DT = DATETIME('now', 'localtime') where Price_ID = @P16"
    ' Deletion also requires the Mod_DT the object holds, so a row modified since it was read is
    ' left in place.
    cmdDelete.CommandText = "delete from [Price] where Price_ID = @P1 And Mod_DT = @P2"
    ' Appends the key filter to the default select text, so a re-read returns the same column set
    ' as the default load.
    cmdReReadRow.CommandText = SelectStr & " where [Price].Price_ID = @P1"
#End Region

#Region "SQL Parameters"
    ' Parameters are looked up by name later, so these names must match the placeholders in the
    ' command text. A new column needs a placeholder, a parameter here and an assignment in each
    ' writer.
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
    cmdInsert.Parameters.Add(New SQLite.SQLiteParameter("@P14"))

    ' @P17 is the extra concurrency parameter that cmdForceUpdate lacks.
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P14"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P15"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P16"))
    cmdUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P17"))

    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P3"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P4"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P5"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P6"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P7"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P8"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P9"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P10"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P11"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P12"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P13"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P14"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P15"))
    cmdForceUpdate.Parameters.Add(New SQLite.SQLiteParameter("@P16"))

    cmdReReadRow.Parameters.Add(New SQLite.SQLiteParameter("@P1"))

    cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P1"))
    cmdDelete.Parameters.Add(New SQLite.SQLiteParameter("@P2"))
#End Region

#Region "Connection Assignments"
    ' Commands are bound to dl's connection once here. The write methods open and close it around
    ' each batch through OpenConn and CloseConn rather than rebinding.
    cmdSelect.Connection = cDl.GetConn
    cmdInsert.Connection = cDl.GetConn
    cmdUpdate.Connection = cDl.GetConn
    cmdDelete.Connection = cDl.GetConn
    cmdForceUpdate.Connection = cDl.GetConn
    cmdReReadRow.Connection = cDl.GetConn
#End Region

  End Sub

  ''' <summary>
  ''' Appends one LocalPrice to the collection for each row returned by the collection's own query,
  ''' which SqliteQueryGenerator turns into SQL from c.Query.DataQuery.
  ''' </summary>
  Public Sub LoadLocalPrices(ByVal c As LocalPriceCollection)

    Dim gen As New SqliteQueryGenerator

    ' A query with no select text falls back to the full-table default, so an unconfigured
    ' collection loads every Price row.
    If c.Query.DataQuery.SelectStr = String.Empty Then
      c.Query.DataQuery.SelectStr = SelectStr
    End If

    ' A group-by already set on the query is kept; the default applies only when the query has
    ' none and a default exists. And evaluates both sides here, unlike AndAlso.
    If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
      c.Query.DataQuery.GroupBy = GroupBy
    End If

    ' The generated command is not one of the prepared ones, so it gets its connection from dl
    ' directly.
    Dim cmd As DbCommand = gen.GetCommand(c.Query.DataQuery)
    cmd.Connection = dl.GetConn
    ' getDataReader and DataReaderComplete are the BaseQuery pair for reads. The Finally finishes
    ' the reader and command even if mapping a row throws.
    Dim dr As DbDataReader = getDataReader(cmd, dl)
    Try
    ' Column names from the schema are upper-cased so LoadObjectData can match them against its
    ' upper-case literals whatever case the query used. A custom select list with fewer columns
    ' therefore still loads.
    Dim dt As DataTable = dr.GetSchemaTable
    Dim cols As New List(Of String)
    For Each r As DataRow In dt.Rows
      cols.Add(r("ColumnName").ToUpper)
    Next
    While dr.Read
      ' Each object is created through the collection, so it belongs to the collection before its
      ' fields are filled.
      Dim v As LocalPrice = c.NewLocalPrice(False)
      LoadObjectData(dr, v, cols)
    End While
    Finally
    DataReaderComplete(dr, cmd)
    End Try

  End Sub

  ''' <summary>
  ''' Reloads v from the database by its Price_ID, overwriting every mapped field and accepting the
  ''' result. Update and ForceUpdateOrInsert call it after writes to pick up values the database
  ''' sets, such as MOD_DT.
  ''' </summary>
  Public Sub ReReadRow(ByVal v As LocalPrice)

    cmdReReadRow.Parameters("@P1").Value = v.Price_ID
    Dim dr As DbDataReader = getDataReader(cmdReReadRow, dl)
    Try

    Dim dt As DataTable = dr.GetSchemaTable
    Dim cols As New List(Of String)
    For Each r As DataRow In dt.Rows
      cols.Add(r("ColumnName").ToUpper)
    Next
    ' If no row matches, v keeps its values; if several matched, the last one read would win.
    While dr.Read
      LoadObjectData(dr, v, cols)
    End While
    Finally
    DataReaderComplete(dr, cmdReReadRow)
    End Try

  End Sub

  ''' <summary>
  ''' Copies each known column onto v, in table column order. A field takes the reader's value only
  ''' when its column is in the result and not NULL; otherwise it is set to Nothing, so a narrower
  ''' select clears fields rather than leaving old values. Example: with a select of only PRICE_ID
  ''' and AMNT_NR, the other fourteen fields become Nothing.
  ''' </summary>
  Private Sub LoadObjectData(ByVal dr As DbDataReader, ByVal v As LocalPrice, ByVal cols As List(Of String))

    ' Field assignments sit between StartDataLoad and EndDataLoad, with AcceptChanges after; any
    ' new column mapping belongs inside that bracket.
    v.StartDataLoad()
    Dim dt As DataTable = dr.GetSchemaTable
    ' cols.Contains is tested first and AndAlso short-circuits, so the reader is never indexed by
    ' a column name the result lacks.
    If cols.Contains("PRICE_ID") AndAlso dr("PRICE_ID") IsNot DBNull.Value Then
      v.Price_ID = dr("PRICE_ID")
    Else
      v.Price_ID = Nothing
    End If

    If cols.Contains("AMNT_NR") AndAlso dr("AMNT_NR") IsNot DBNull.Value Then
      v.Amnt_NR = dr("AMNT_NR")
    Else
      v.Amnt_NR = Nothing
    End If

    If cols.Contains("REF_PRICE_CD") AndAlso dr("REF_PRICE_CD") IsNot DBNull.Value Then
      v.Ref_Price_CD = dr("REF_PRICE_CD")
    Else
      v.Ref_Price_CD = Nothing
    End If

    If cols.Contains("START_TIME_DT") AndAlso dr("START_TIME_DT") IsNot DBNull.Value Then
      v.Start_Time_DT = dr("START_TIME_DT")
    Else
      v.Start_Time_DT = Nothing
    End If

    If cols.Contains("END_TIME_DT") AndAlso dr("END_TIME_DT") IsNot DBNull.Value Then
      v.End_Time_DT = dr("END_TIME_DT")
    Else
      v.End_Time_DT = Nothing
    End If

    If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then
      v.Item_ID = dr("ITEM_ID")
    Else
      v.Item_ID = Nothing
    End If

    If cols.Contains("STORE_ID") AndAlso dr("STORE_ID") IsNot DBNull.Value Then
      v.Store_ID = dr("STORE_ID")
    Else
      v.Store_ID = Nothing
    End If

    If cols.Contains("MIX_MATCH_ID") AndAlso dr("MIX_MATCH_ID") IsNot DBNull.Value Then
      v.Mix_Match_ID = dr("MIX_MATCH_ID")
    Else
      v.Mix_Match_ID = Nothing
    End If

    If cols.Contains("PROMO_ID") AndAlso dr("PROMO_ID") IsNot DBNull.Value Then
      v.Promo_ID = dr("PROMO_ID")
    Else
      v.Promo_ID = Nothing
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

    ' MOD_DT is what Update and the delete later send back as the concurrency value, so this
    ' mapping must keep the stored value as read.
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

    If cols.Contains("PART_ID") AndAlso dr("PART_ID") IsNot DBNull.Value Then
      v.Part_ID = dr("PART_ID")
    Else
      v.Part_ID = Nothing
    End If

    If cols.Contains("REF_DISCOUNT_CD") AndAlso dr("REF_DISCOUNT_CD") IsNot DBNull.Value Then
      v.Ref_Discount_CD = dr("REF_DISCOUNT_CD")
    Else
      v.Ref_Discount_CD = Nothing
    End If

    If cols.Contains("MAX_DISCOUNT_NR") AndAlso dr("MAX_DISCOUNT_NR") IsNot DBNull.Value Then
      v.Max_Discount_NR = dr("MAX_DISCOUNT_NR")
    Else
      v.Max_Discount_NR = Nothing
    End If

    v.EndDataLoad()
    ' Among the shown methods, this is the only place objects reach AcceptChanges; the write
    ' methods reach it only through ReReadRow.
    v.AcceptChanges()

  End Sub

  ''' <summary>
  ''' Writes pending changes on one opened connection: inserted objects go through cmdInsert and
  ''' other changed objects through the Mod_DT-checked cmdUpdate. Every object in DeletedItems then
  ''' goes through cmdDelete.
  ''' </summary>
  Public Sub Update(ByVal c As LocalPriceCollection)

    Try
    ' With no changes, the GoTo jumps to MyExit, which is still inside the Try, so the Finally
    ' runs before returning.
    If c.HasChanges = False Then GoTo MyExit

    OpenConn(dl)
    For Each v As LocalPrice In c
      ' IsInserted is tested before HasChanges, so a new object is inserted even if it was edited
      ' after being added.
      If v.IsInserted = True Then
        ' The key and the other fields tested with IsNot Nothing go as NULL when unset. Fields
        ' compared with String.Empty go as NULL when empty, and for a String property Nothing also
        ' compares equal to String.Empty, so both cases become NULL.
        If v.Price_ID IsNot Nothing Then
          cmdInsert.Parameters("@P1").Value = v.Price_ID
        Else
          cmdInsert.Parameters("@P1").Value = DBNull.Value
        End If
        If v.Amnt_NR <> String.Empty Then
          cmdInsert.Parameters("@P2").Value = v.Amnt_NR
        Else
          cmdInsert.Parameters("@P2").Value = DBNull.Value
        End If
        If v.Ref_Price_CD <> String.Empty Then
          cmdInsert.Parameters("@P3").Value = v.Ref_Price_CD
        Else
          cmdInsert.Parameters("@P3").Value = DBNull.Value
        End If
        If v.Start_Time_DT <> String.Empty Then
          cmdInsert.Parameters("@P4").Value = v.Start_Time_DT
        Else
          cmdInsert.Parameters("@P4").Value = DBNull.Value
        End If
        If v.End_Time_DT <> String.Empty Then
          cmdInsert.Parameters("@P5").Value = v.End_Time_DT
        Else
          cmdInsert.Parameters("@P5").Value = DBNull.Value
        End If
        If v.Item_ID IsNot Nothing Then
          cmdInsert.Parameters("@P6").Value = v.Item_ID
        Else
          cmdInsert.Parameters("@P6").Value = DBNull.Value
        End If
        If v.Store_ID IsNot Nothing Then
          cmdInsert.Parameters("@P7").Value = v.Store_ID
        Else
          cmdInsert.Parameters("@P7").Value = DBNull.Value
        End If
        If v.Mix_Match_ID IsNot Nothing Then
          cmdInsert.Parameters("@P8").Value = v.Mix_Match_ID
        Else
          cmdInsert.Parameters("@P8").Value = DBNull.Value
        End If
        If v.Promo_ID IsNot Nothing Then
          cmdInsert.Parameters("@P9").Value = v.Promo_ID
        Else
          cmdInsert.Parameters("@P9").Value = DBNull.Value
        End If
        If v.Creat_BY <> String.Empty Then
          cmdInsert.Parameters("@P10").Value = v.Creat_BY
        Else
          cmdInsert.Parameters("@P10").Value = DBNull.Value
        End If
        If v.Activ_YN <> String.Empty Then
          cmdInsert.Parameters("@P11").Value = v.Activ_YN
        Else
          cmdInsert.Parameters("@P11").Value = DBNull.Value
        End If
        If v.Part_ID IsNot Nothing Then
          cmdInsert.Parameters("@P12").Value = v.Part_ID
        Else
          cmdInsert.Parameters("@P12").Value = DBNull.Value
        End If
        If v.Ref_Discount_CD <> String.Empty Then
          cmdInsert.Parameters("@P13").Value = v.Ref_Discount_CD
        Else
          cmdInsert.Parameters("@P13").Value = DBNull.Value
        End If
        If v.Max_Discount_NR <> String.Empty Then
          cmdInsert.Parameters("@P14").Value = v.Max_Discount_NR
        Else
          cmdInsert.Parameters("@P14").Value = DBNull.Value
        End If
        ' CREAT_DT and MOD_DT are set by SQLite, so the object does not hold them until ReReadRow
        ' runs.
        executeCRUD(cmdInsert, dl)
        ' UpdateRowWithDBValuesAfterInsertOrUpdate comes from BaseQuery. When it is off, the
        ' object keeps its pre-write Mod_DT and is not passed through AcceptChanges here.
        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
          ReReadRow(v)
        End If
      ElseIf v.HasChanges Then
        If v.Amnt_NR <> String.Empty Then
          cmdUpdate.Parameters("@P1").Value = v.Amnt_NR
        Else
          cmdUpdate.Parameters("@P1").Value = DBNull.Value
        End If
        If v.Ref_Price_CD <> String.Empty Then
          cmdUpdate.Parameters("@P2").Value = v.Ref_Price_CD
        Else
          cmdUpdate.Parameters("@P2").Value = DBNull.Value
        End If
        If v.Start_Time_DT <> String.Empty Then
          cmdUpdate.Parameters("@P3").Value = v.Start_Time_DT
        Else
          cmdUpdate.Parameters("@P3").Value = DBNull.Value
        End If
        If v.End_Time_DT <> String.Empty Then
          cmdUpdate.Parameters("@P4").Value = v.End_Time_DT
        Else
          cmdUpdate.Parameters("@P4").Value = DBNull.Value
        End If
        If v.Item_ID IsNot Nothing Then
          cmdUpdate.Parameters("@P5").Value = v.Item_ID
        Else
          cmdUpdate.Parameters("@P5").Value = DBNull.Value
        End If
        If v.Store_ID IsNot Nothing Then
          cmdUpdate.Parameters("@P6").Value = v.Store_ID
        Else
          cmdUpdate.Parameters("@P6").Value = DBNull.Value
        End If
        If v.Mix_Match_ID IsNot Nothing Then
          cmdUpdate.Parameters("@P7").Value = v.Mix_Match_ID
        Else
          cmdUpdate.Parameters("@P7").Value = DBNull.Value
        End If
        If v.Promo_ID IsNot Nothing Then
          cmdUpdate.Parameters("@P8").Value = v.Promo_ID
        Else
          cmdUpdate.Parameters("@P8").Value = DBNull.Value
        End If
        ' Unlike the insert, the update writes CREAT_DT from the object, so a Nothing creation
        ' date here stores NULL over the existing one.
        If v.Creat_DT IsNot Nothing Then
          cmdUpdate.Parameters("@P9").Value = v.Creat_DT
        Else
          cmdUpdate.Parameters("@P9").Value = DBNull.Value
        End If
        If v.Creat_BY <> String.Empty Then
          cmdUpdate.Parameters("@P10").Value = v.Creat_BY
        Else
          cmdUpdate.Parameters("@P10").Value = DBNull.Value
        End If
        If v.Mod_BY <> String.Empty Then
          cmdUpdate.Parameters("@P11").Value = v.Mod_BY
        Else
          cmdUpdate.Parameters("@P11").Value = DBNull.Value
        End If
        If v.Activ_YN <> String.Empty Then
          cmdUpdate.Parameters("@P12").Value = v.Activ_YN
        Else
          cmdUpdate.Parameters("@P12").Value = DBNull.Value
        End If
        If v.Part_ID IsNot Nothing Then
          cmdUpdate.Parameters("@P13").Value = v.Part_ID
        Else
          cmdUpdate.Parameters("@P13").Value = DBNull.Value
        End If
        If v.Ref_Discount_CD <> String.Empty Then
          cmdUpdate.Parameters("@P14").Value = v.Ref_Discount_CD
        Else
          cmdUpdate.Parameters("@P14").Value = DBNull.Value
        End If
        If v.Max_Discount_NR <> String.Empty Then
          cmdUpdate.Parameters("@P15").Value = v.Max_Discount_NR
        Else
          cmdUpdate.Parameters("@P15").Value = DBNull.Value
        End If
        ' The key and the previously read Mod_DT feed the where clause and are assigned without
        ' the DBNull substitution the other parameters get.
        cmdUpdate.Parameters("@P16").Value = v.Price_ID
        cmdUpdate.Parameters("@P17").Value = v.Mod_DT
        executeCRUD(cmdUpdate, dl)
        ' Re-reading right after the update picks up the new Mod_DT, which the next Update of this
        ' object must match.
        If UpdateRowWithDBValuesAfterInsertOrUpdate Then
          ReReadRow(v)
        End If
      End If
    Next
    ' Deletes run after all inserts and updates, each using the removed object's key and last read
    ' Mod_DT.
    For Each v As LocalPrice In c.DeletedItems
      cmdDelete.Parameters("@P1").Value = v.Price_ID
      cmdDelete.Parameters("@P2").Value = v.Mod_DT
      executeCRUD(cmdDelete, dl)
    Next
    ' The list is cleared only after every delete has run; an exception before this point leaves
    ' every entry in it.
    c.DeletedItems.Clear()

MyExit:
    Finally
      CloseConn(dl)
    End Try

  End Sub

  ''' <summary>
  ''' Writes each changed object by key alone, ignoring Mod_DT, and inserts it instead when a
  ''' DBConcurrencyException is raised. DeletedItems are not processed here.
  ''' </summary>
  Public Sub ForceUpdateOrInsert(ByVal c As LocalPriceCollection)

    ' This early exit jumps past the Try, so neither OpenConn nor CloseConn runs when nothing
    ' changed.
    If c.HasChanges = False Then GoTo MyExit

    OpenConn(dl)
    Try
    For Each v As LocalPrice In c
      ' IsInserted is not consulted, so every changed object goes through the forced update first.
      If v.HasChanges Then
        Try
          If v.Amnt_NR <> String.Empty Then
            cmdForceUpdate.Parameters("@P1").Value = v.Amnt_NR
          Else
            cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
          End If
          If v.Ref_Price_CD <> String.Empty Then
            cmdForceUpdate.Parameters("@P2").Value = v.Ref_Price_CD
          Else
            cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
          End If
          If v.Start_Time_DT <> String.Empty Then
            cmdForceUpdate.Parameters("@P3").Value = v.Start_Time_DT
          Else
            cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
          End If
          If v.End_Time_DT <> String.Empty Then
            cmdForceUpdate.Parameters("@P4").Value = v.End_Time_DT
          Else
            cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
          End If
          If v.Item_ID IsNot Nothing Then
            cmdForceUpdate.Parameters("@P5").Value = v.Item_ID
          Else
            cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
          End If
          If v.Store_ID IsNot Nothing Then
            cmdForceUpdate.Parameters("@P6").Value = v.Store_ID
          Else
            cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
          End If
          If v.Mix_Match_ID IsNot Nothing Then
            cmdForceUpdate.Parameters("@P7").Value = v.Mix_Match_ID
          Else
            cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
          End If
          If v.Promo_ID IsNot Nothing Then
            cmdForceUpdate.Parameters("@P8").Value = v.Promo_ID
          Else
            cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
          End If
          If v.Creat_DT IsNot Nothing Then
            cmdForceUpdate.Parameters("@P9").Value = v.Creat_DT
          Else
            cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
          End If
          If v.Creat_BY <> String.Empty Then
            cmdForceUpdate.Parameters("@P10").Value = v.Creat_BY
          Else
            cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
          End If
          If v.Mod_BY <> String.Empty Then
            cmdForceUpdate.Parameters("@P11").Value = v.Mod_BY
          Else
            cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
          End If
          If v.Activ_YN <> String.Empty Then
            cmdForceUpdate.Parameters("@P12").Value = v.Activ_YN
          Else
            cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
          End If
          If v.Part_ID IsNot Nothing Then
            cmdForceUpdate.Parameters("@P13").Value = v.Part_ID
          Else
            cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
          End If
          If v.Ref_Discount_CD <> String.Empty Then
            cmdForceUpdate.Parameters("@P14").Value = v.Ref_Discount_CD
          Else
            cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
          End If
          If v.Max_Discount_NR <> String.Empty Then
            cmdForceUpdate.Parameters("@P15").Value = v.Max_Discount_NR
          Else
            cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
          End If
          ' @P16 is the only filter, so the stored row with this key is overwritten regardless of
          ' its Mod_DT.
          cmdForceUpdate.Parameters("@P16").Value = v.Price_ID
          executeCRUD(cmdForceUpdate, dl)
          If UpdateRowWithDBValuesAfterInsertOrUpdate Then
            ReReadRow(v)
          End If
        Catch ex As System.Data.DBConcurrencyException
          ' cmdInsert numbers its parameters differently from the update: the key is @P1 here but
          ' @P16 there, and the other values shift by one.
          If v.Price_ID IsNot Nothing Then
            cmdInsert.Parameters("@P1").Value = v.Price_ID
          Else
            cmdInsert.Parameters("@P1").Value = DBNull.Value
          End If
          If v.Amnt_NR <> String.Empty Then
            cmdInsert.Parameters("@P2").Value = v.Amnt_NR
          Else
            cmdInsert.Parameters("@P2").Value = DBNull.Value
          End If
          If v.Ref_Price_CD <> String.Empty Then
            cmdInsert.Parameters("@P3").Value = v.Ref_Price_CD
          Else
            cmdInsert.Parameters("@P3").Value = DBNull.Value
          End If
          If v.Start_Time_DT <> String.Empty Then
            cmdInsert.Parameters("@P4").Value = v.Start_Time_DT
          Else
            cmdInsert.Parameters("@P4").Value = DBNull.Value
          End If
          If v.End_Time_DT <> String.Empty Then
            cmdInsert.Parameters("@P5").Value = v.End_Time_DT
          Else
            cmdInsert.Parameters("@P5").Value = DBNull.Value
          End If
          If v.Item_ID IsNot Nothing Then
            cmdInsert.Parameters("@P6").Value = v.Item_ID
          Else
            cmdInsert.Parameters("@P6").Value = DBNull.Value
          End If
          If v.Store_ID IsNot Nothing Then
            cmdInsert.Parameters("@P7").Value = v.Store_ID
          Else
            cmdInsert.Parameters("@P7").Value = DBNull.Value
          End If
          If v.Mix_Match_ID IsNot Nothing Then
            cmdInsert.Parameters("@P8").Value = v.Mix_Match_ID
          Else
            cmdInsert.Parameters("@P8").Value = DBNull.Value
          End If
          If v.Promo_ID IsNot Nothing Then
            cmdInsert.Parameters("@P9").Value = v.Promo_ID
          Else
            cmdInsert.Parameters("@P9").Value = DBNull.Value
          End If
          If v.Creat_BY <> String.Empty Then
            cmdInsert.Parameters("@P10").Value = v.Creat_BY
          Else
            cmdInsert.Parameters("@P10").Value = DBNull.Value
          End If
          If v.Activ_YN <> String.Empty Then
            cmdInsert.Parameters("@P11").Value = v.Activ_YN
          Else
            cmdInsert.Parameters("@P11").Value = DBNull.Value
          End If
          If v.Part_ID IsNot Nothing Then
            cmdInsert.Parameters("@P12").Value = v.Part_ID
          Else
            cmdInsert.Parameters("@P12").Value = DBNull.Value
          End If
          If v.Ref_Discount_CD <> String.Empty Then
            cmdInsert.Parameters("@P13").Value = v.Ref_Discount_CD
          Else
            cmdInsert.Parameters("@P13").Value = DBNull.Value
          End If
          If v.Max_Discount_NR <> String.Empty Then
            cmdInsert.Parameters("@P14").Value = v.Max_Discount_NR
          Else
            cmdInsert.Parameters("@P14").Value = DBNull.Value
          End If
          ' An exception from this insert is not caught inside the loop, so it ends the whole run
          ' after the Finally closes the connection.
          executeCRUD(cmdInsert, dl)
          If UpdateRowWithDBValuesAfterInsertOrUpdate Then
            ReReadRow(v)
          End If
        End Try
      End If
    Next
    Finally
    CloseConn(dl)
    End Try

MyExit:

  End Sub

  ''' <summary>
  ''' Inserts every object in the collection whatever its change state, without re-reading rows or
  ''' touching DeletedItems. An empty collection only opens and closes the connection.
  ''' </summary>
  Public Sub ForceInsert(ByVal c As LocalPriceCollection)

    OpenConn(dl)
    Try
    For Each v As LocalPrice In c
      If v.Price_ID IsNot Nothing Then
        cmdInsert.Parameters("@P1").Value = v.Price_ID
      Else
        cmdInsert.Parameters("@P1").Value = DBNull.Value
      End If
      If v.Amnt_NR <> String.Empty Then
        cmdInsert.Parameters("@P2").Value = v.Amnt_NR
      Else
        cmdInsert.Parameters("@P2").Value = DBNull.Value
      End If
      If v.Ref_Price_CD <> String.Empty Then
        cmdInsert.Parameters("@P3").Value = v.Ref_Price_CD
      Else
        cmdInsert.Parameters("@P3").Value = DBNull.Value
      End If
      If v.Start_Time_DT <> String.Empty Then
        cmdInsert.Parameters("@P4").Value = v.Start_Time_DT
      Else
        cmdInsert.Parameters("@P4").Value = DBNull.Value
      End If
      If v.End_Time_DT <> String.Empty Then
        cmdInsert.Parameters("@P5").Value = v.End_Time_DT
      Else
        cmdInsert.Parameters("@P5").Value = DBNull.Value
      End If
      If v.Item_ID IsNot Nothing Then
        cmdInsert.Parameters("@P6").Value = v.Item_ID
      Else
        cmdInsert.Parameters("@P6").Value = DBNull.Value
      End If
      If v.Store_ID IsNot Nothing Then
        cmdInsert.Parameters("@P7").Value = v.Store_ID
      Else
        cmdInsert.Parameters("@P7").Value = DBNull.Value
      End If
      If v.Mix_Match_ID IsNot Nothing Then
        cmdInsert.Parameters("@P8").Value = v.Mix_Match_ID
      Else
        cmdInsert.Parameters("@P8").Value = DBNull.Value
      End If
      If v.Promo_ID IsNot Nothing Then
        cmdInsert.Parameters("@P9").Value = v.Promo_ID
      Else
        cmdInsert.Parameters("@P9").Value = DBNull.Value
      End If
      If v.Creat_BY <> String.Empty Then
        cmdInsert.Parameters("@P10").Value = v.Creat_BY
      Else
        cmdInsert.Parameters("@P10").Value = DBNull.Value
      End If
      If v.Activ_YN <> String.Empty Then
        cmdInsert.Parameters("@P11").Value = v.Activ_YN
      Else
        cmdInsert.Parameters("@P11").Value = DBNull.Value
      End If
      If v.Part_ID IsNot Nothing Then
        cmdInsert.Parameters("@P12").Value = v.Part_ID
      Else
        cmdInsert.Parameters("@P12").Value = DBNull.Value
      End If
      If v.Ref_Discount_CD <> String.Empty Then
        cmdInsert.Parameters("@P13").Value = v.Ref_Discount_CD
      Else
        cmdInsert.Parameters("@P13").Value = DBNull.Value
      End If
      If v.Max_Discount_NR <> String.Empty Then
        cmdInsert.Parameters("@P14").Value = v.Max_Discount_NR
      Else
        cmdInsert.Parameters("@P14").Value = DBNull.Value
      End If
      ' No ReReadRow follows, so the objects keep the CREAT_DT and MOD_DT they had, not the values
      ' the database stamped.
      executeCRUD(cmdInsert, dl)
    Next
    Finally
    CloseConn(dl)
    End Try

  End Sub

  ''' <summary>
  ''' Removes every row from the Price table with a one-off command rather than a prepared one; no
  ''' collection is involved.
  ''' </summary>
  Public Sub DeleteAll()
    Dim cmd As New SQLite.SQLiteCommand
    cmd.CommandText = "delete from [Price]"
    cmd.Connection = dl.GetConn
    OpenConn(dl)
    Try
    executeCRUD(cmd, dl)
    Finally
    CloseConn(dl)
    End Try
  End Sub

End Class
