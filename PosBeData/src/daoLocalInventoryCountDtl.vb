' Reads and writes rows of the SQLite table Inventory_Count_Dtl, mapping each row to a
' LocalInventoryCountDtl held in a LocalInventoryCountDtlCollection. The constructor prepares
' reusable insert, update, forced-update, delete and re-read commands on the IDBConn connection.
' LoadLocalInventoryCountDtls and ReReadRow both pass reader rows through LoadObjectData. Update
' saves inserted, changed and deleted objects, using Local_Inventory_Count_Dtl_ID plus the loaded
' Mod_DT as an optimistic concurrency check, and can re-read each saved row so its Mod_DT stays
' current for the next save. ForceUpdateOrInsert and ForceInsert write without that check, while
' DeleteAll and CancelHasChanges run one-off statements.
Imports System.Data.Common
Imports System.Data.SQLite
Imports GalriVik

  
''' <summary>
''' Every method shares dl and the command objects built in the constructor. The save methods refill
''' those commands' parameter values object by object, so one instance should run one save at a
''' time. SelectStr and GroupBy are read here but not declared here, and they supply the default
''' query text.
''' </summary>
Friend Class daoLocalInventoryCountDtl
  Inherits BaseQuery
  
  'local variable to hold reference to the class
  Dim dl As IDBConn
  
  
  
        'Command Objects to hold select, create, update and delete command coding
        Dim cmdSelect As New SQLiteCommand
Dim cmdInsert As New SQLiteCommand
''' <summary>
''' Shared by every Update call; the same parameter objects are refilled for each changed object, so
''' values left from the previous object remain until overwritten.
''' </summary>
Dim cmdUpdate As New SQLiteCommand
''' <summary>
''' Used by Update for c.DeletedItems; it matches on key and Mod_DT together, like cmdUpdate.
''' </summary>
Dim cmdDelete As New SQLiteCommand
''' <summary>
''' Used only by ForceUpdateOrInsert. It has the same set list as cmdUpdate, but its where clause
''' has no Mod_DT term, so it carries one parameter fewer.
''' </summary>
Dim cmdForceUpdate As New SQLiteCommand
''' <summary>
''' Re-reads a single row by Local_Inventory_Count_Dtl_ID, so a saved object picks up the values the
''' database set itself, such as CREAT_DT and MOD_DT.
''' </summary>
Dim cmdReReadRow As SQLiteCommand = New SQLiteCommand
        
        ''' <summary>
        ''' Builds all five statements and their parameter lists once and binds them to cDl's
        ''' connection, so later calls only set values and execute. Adding a column means changing
        ''' the statement text, its parameter list here, the parameter-filling blocks in Update,
        ''' ForceUpdateOrInsert and ForceInsert, and the column check in LoadObjectData.
        ''' </summary>
        Sub New(cDl As IDBConn)
        
            dl = cDl
        
'     Assign select command to be used in an overloaded query method
        SelectStr = "Select * from [Inventory_Count_Dtl]" 'No where clause so not shared
        
        'Set command for specific inserting and updating rows
            cmdInsert.CommandText = " insert into [Inventory_Count_Dtl](INVENTORY_COUNT_DTL_ID,INVENTORY_COUNT_ID,ITEM_ID,QTY_NR,COST_NR,LOCATION_ID,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,CURRENT_INVENTORY_NR,CURRENT_INVENTORY_DT,NAME_TX,STYLE_TX,SIZE_TX,COLOR_ID,UPDATED_YN,MFG_ID,VENDOR_NAME_TX,COLOR_NAME_TX,ITEMNUM,REF_UNIT_CD,LOCAL_INVENTORY_COUNT_DTL_ID,LOCAL_INVENTORY_COUNT_ID) values (@P1,@P2,@P3,@P4,@P5,@P6,DATETIME('now', 'localtime'),@P7,DATETIME('now', 'localtime'),@P8,@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19,@P20,@P21,@P22)" ' convert date values to be included in local time for client

            ' Local_Inventory_Count_Dtl_ID appears only in the where clause, so an update never
            ' changes a row's key. CREAT_DT is written back from the object (@P7), while the
            ' insert takes it from the database clock. Mod_DT is reset to the current local time
            ' on each matched update, so the object's old Mod_DT goes stale at once. A second
            ' Update without a re-read in between passes the old value in @P25 and matches no row.
            cmdUpdate.CommandText = "update [Inventory_Count_Dtl] set INVENTORY_COUNT_DTL_ID = @P1, INVENTORY_COUNT_ID = @P2, ITEM_ID = " _
                                  & "@P3, QTY_NR = @P4, COST_NR = @P5, LOCATION_ID = @P6, CREAT_DT = @P7, CREAT_BY = @P8, MOD_BY = @P9, ACTIV_YN = @P10, CURRENT_INVENTORY_NR = @P11, CURRENT_INVENTORY_DT " _
                                  & "= @P12, NAME_TX = @P13, STYLE_TX = @P14, SIZE_TX = @P15, COLOR_ID = @P16, UPDATED_YN = @P17, MFG_ID = @P18, VENDOR_NAME_TX = @P19, COLOR_NAME_TX = @P20, ITEMNUM = @P21, " _
                                  & "REF_UNIT_CD = @P22, LOCAL_INVENTORY_COUNT_ID = @P23, Mod_DT = DATETIME('now', 'localtime') where Local_Inventory_Count_Dtl_ID = @P24 And Mod_DT = @P25" ' convert date values to be included in local time for client

            ' Same assignments as cmdUpdate, but matched on key alone. Whatever the object holds
            ' overwrites the stored row, whoever saved it last. @P24 is the key, and there is no
            ' @P25.
            cmdForceUpdate.CommandText = "update [Inventory_Count_Dtl] set INVENTORY_COUNT_DTL_ID = @P1, INVENTORY_COUNT_ID = @P2, ITEM_ID = " _
                                       & "@P3, QTY_NR = @P4, COST_NR = @P5, LOCATION_ID = @P6, CREAT_DT = @P7, CREAT_BY = @P8, MOD_BY = @P9, ACTIV_YN = @P10, CURRENT_INVENTORY_NR = @P11, CURRENT_INVENTORY_DT " _
                                       & "= @P12, NAME_TX = @P13, STYLE_TX = @P14, SIZE_TX = @P15, COLOR_ID = @P16, UPDATED_YN = @P17, MFG_ID = @P18, VENDOR_NAME_TX = @P19, COLOR_NAME_TX = @P20, ITEMNUM = @P21, " _
                                       & "REF_UNIT_CD = @P22, LOCAL_INVENTORY_COUNT_ID = @P23, Mod_DT = DATETIME('now', 'localtime') where Local_Inventory_Count_Dtl_ID = @P24" ' convert date values to be included in local time for client

            ' Same key-plus-Mod_DT match as cmdUpdate: a row whose Mod_DT changed after the object
            ' was loaded satisfies only one term, so it is left in place.
            cmdDelete.CommandText = "delete from [Inventory_Count_Dtl] where Local_Inventory_Count_Dtl_ID = @P1 And Mod_DT = @P2"

            ' The where clause is appended to SelectStr as it stands at this moment. Assigning
            ' SelectStr later changes the default used by LoadLocalInventoryCountDtls but not this
            ' command's text.
            cmdReReadRow.CommandText = SelectStr + " where [Inventory_Count_Dtl].Local_Inventory_Count_Dtl_ID = @P1"

            ' Assign Parameters to insert command
            cmdInsert.Parameters.Add(New SQLiteParameter("@P1"))
' The names added here must cover every @Pn in the insert text. The save methods set values by
' name with Parameters("@Pn"), so a placeholder added to the SQL without a parameter here leaves
' nothing to look up.
cmdInsert.Parameters.Add(New SQLiteParameter("@P2"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P3"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P4"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P5"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P6"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P7"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P8"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P9"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P10"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P11"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P12"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P13"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P14"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P15"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P16"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P17"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P18"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P19"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P20"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P21"))
cmdInsert.Parameters.Add(New SQLiteParameter("@P22"))
        
            ' Assign Parameters to Update command
            cmdUpdate.Parameters.Add(New SQLiteParameter("@P1"))
' 25 parameters: @P1 to @P23 feed the set list, @P24 is the key and @P25 the expected Mod_DT.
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
cmdUpdate.Parameters.Add(New SQLiteParameter("@P12"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P13"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P14"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P15"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P16"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P17"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P18"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P19"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P20"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P21"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P22"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P23"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P24"))
cmdUpdate.Parameters.Add(New SQLiteParameter("@P25"))
        
            ' Assign Parameters to Force Upate command
            cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P1"))
' 24 parameters, one fewer than cmdUpdate, because the where clause has no Mod_DT term.
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P2"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P3"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P4"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P5"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P6"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P7"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P8"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P9"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P10"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P11"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P12"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P13"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P14"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P15"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P16"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P17"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P18"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P19"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P20"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P21"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P22"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P23"))
cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P24"))
        
             ' Assign Parameters to reread row command
            cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))
        
            ' Assign Parameters to Delete command
            cmdDelete.Parameters.Add(New SQLiteParameter("@P1"))
' @P1 is the key and @P2 the Mod_DT that the deleted object was loaded with.
cmdDelete.Parameters.Add(New SQLiteParameter("@P2"))
        
            'Assign Connections to local class Commands
             cmdSelect.Connection = cDl.GetConn
            ' Each prepared command is bound to the connection from GetConn once, here. The
            ' methods below call OpenConn and CloseConn on dl around their work instead of
            ' rebinding.
            cmdInsert.Connection = cDl.GetConn
            cmdUpdate.Connection = cDl.GetConn
            cmdDelete.Connection = cDl.GetConn
            cmdForceUpdate.Connection = cDl.GetConn
            cmdReReadRow.Connection = cDl.GetConn
        End Sub

    ''' <summary>
    ''' Runs the collection's query and turns each result row into a new object from c, filled
    ''' through LoadObjectData, which ends with AcceptChanges on that object. Columns the query does
    ''' not return are set to Nothing on the objects, so a narrowed select gives partly empty
    ''' objects.
    ''' </summary>
    Sub LoadLocalInventoryCountDtls(c As LocalInventoryCountDtlCollection)
    
        Dim pp As New SqliteQueryGenerator
      
      ' An empty select on the query falls back to this class's full-table select. In VB a
      ' SelectStr of Nothing also equals String.Empty here, so it falls back too.
      If c.Query.DataQuery.SelectStr = String.Empty Then c.Query.DataQuery.SelectStr = SelectStr
      ' GroupBy is copied only when the query has none and this class has one, so a query's own
      ' GroupBy always wins and an empty default never overwrites anything.
      If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then c.Query.DataQuery.GroupBy = GroupBy
      
        ' The generator builds a fresh command from the query on each call, so that command has no
        ' connection until the next line gives it dl's.
        Dim dbcmd As DbCommand = pp.GetCommand(c.Query.DataQuery)
        dbcmd.Connection = dl.GetConn
        
        ' The reader is opened before Try, so if getDataReader itself throws, the Finally below
        ' never runs for it.
        Dim dr As DbDataReader = getDataReader(dbcmd, dl)
        Try
        
        'Get table schema information for datareader -- This will allow programming to deal with varying columns in the select
        Dim schemaTable As DataTable = dr.GetSchemaTable()
        ' Define a collection of column names, the programmer can then test to see if the column exists before trying to retrieve the data
        Dim DrColNames As New List(Of String)
        ' For example, a column reported as Qty_Nr is stored as QTY_NR, which matches the
        ' upper-case literals that LoadObjectData tests with cols.Contains.
        For Each myField As DataRow In schemaTable.Rows
            DrColNames.Add(myField("ColumnName").ToUpper()) ' Change name to all uppercase to eliminate case problems
        Next
        
        
        While dr.Read()
          
          ' Each row gets its own new object from the collection; an empty result set creates no
          ' objects.
          Dim v As LocalInventoryCountDtl = c.NewLocalInventoryCountDtl(False)
          LoadObjectData(dr, v, DrColNames)
          
        End While
        
        Finally
        ' Runs whether or not a row fails to load, so the reader and the generated command are
        ' handed back even when LoadObjectData throws partway through the results.
        DataReaderComplete(dr, dbcmd)
        End Try
        
    End Sub

    ''' <summary>
    ''' Refreshes v in place from its stored row, looked up by v.Local_Inventory_Count_Dtl_ID.
    ''' Update and ForceUpdateOrInsert call it after a write when
    ''' UpdateRowWithDBValuesAfterInsertOrUpdate is set, which brings the database-assigned CREAT_DT
    ''' and MOD_DT into the object. Within this class it is the only path that calls AcceptChanges
    ''' on an object after a save.
    ''' </summary>
    Public Sub ReReadRow(v As LocalInventoryCountDtl)
    
        ' Reuses the shared cmdReReadRow, so the key set here replaces the one from any earlier
        ' call.
        cmdReReadRow.Parameters("@P1").Value = v.Local_Inventory_Count_Dtl_ID


        Dim dr As DbDataReader = getDataReader(cmdReReadRow, dl)
        Try
        'Get table schema information for datareader -- This will allow programming to deal with varying columns in the select
        Dim schemaTable As DataTable = dr.GetSchemaTable()
        ' Define a collection of column names, the programmer can then test to see if the column exists before trying to retrieve the data
        Dim DrColNames As New List(Of String)
        For Each myField As DataRow In schemaTable.Rows
            DrColNames.Add(myField("ColumnName").ToUpper()) ' Change name to all uppercase to eliminate case problems
        Next
        
        
        ' If no row has the key, the loop body never runs and v keeps every value it had. If
        ' several rows share the key, each one overwrites v in turn and the last row read wins.
        While dr.Read()
          LoadObjectData(dr, v, DrColNames)

        End While
        Finally
        ' Releases the reader and the shared command even when LoadObjectData throws.
        DataReaderComplete(dr, cmdReReadRow)
        End Try

    End Sub
    
    
    ''' <summary>
    ''' A column absent from the select, or NULL in the row, sets its property to Nothing, so in
    ''' ReReadRow it erases whatever v held.
    ''' </summary>
    Private Sub LoadObjectData(dr As DbDataReader, v As LocalInventoryCountDtl, cols As List(Of String))
    
        ' Paired with EndDataLoad at the end. Every assignment in between happens while loading is
        ' under way, before PropertyHasChanged handling is turned on again.
        v.StartDataLoad()

     Dim st As DataTable = dr.GetSchemaTable
 
          
         ' AndAlso evaluates dr(name) only when the column is in the select. Reading a column the
         ' reader does not have by name would throw, so the Contains test must come first. A
         ' missing column and a NULL value both land in the Else branch. Each block below follows
         ' the same pattern.
         If cols.Contains("INVENTORY_COUNT_DTL_ID") AndAlso dr("INVENTORY_COUNT_DTL_ID") IsNot DBNull.Value Then
             
             v.Inventory_Count_Dtl_ID =  dr("INVENTORY_COUNT_DTL_ID")
         Else
             v.Inventory_Count_Dtl_ID = Nothing
         End If
             
        
         If cols.Contains("INVENTORY_COUNT_ID") AndAlso dr("INVENTORY_COUNT_ID") IsNot DBNull.Value Then
             
             v.Inventory_Count_ID =  dr("INVENTORY_COUNT_ID")
         Else
             v.Inventory_Count_ID = Nothing
         End If
             
        
         If cols.Contains("ITEM_ID") AndAlso dr("ITEM_ID") IsNot DBNull.Value Then
             
             v.Item_ID =  dr("ITEM_ID")
         Else
             v.Item_ID = Nothing
         End If
             
        
         If cols.Contains("QTY_NR") AndAlso dr("QTY_NR") IsNot DBNull.Value Then
             
             v.Qty_NR =  dr("QTY_NR")
         Else
             v.Qty_NR = Nothing
         End If
             
        
         If cols.Contains("COST_NR") AndAlso dr("COST_NR") IsNot DBNull.Value Then
             
             v.Cost_NR =  dr("COST_NR")
         Else
             v.Cost_NR = Nothing
         End If
             
        
         If cols.Contains("LOCATION_ID") AndAlso dr("LOCATION_ID") IsNot DBNull.Value Then
             
             v.Location_ID =  dr("LOCATION_ID")
         Else
             v.Location_ID = Nothing
         End If
             
        
         If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
             
             v.Creat_DT =  dr("CREAT_DT")
         Else
             v.Creat_DT = Nothing
         End If
             
         
         If cols.Contains("CREAT_BY") AndAlso dr("CREAT_BY") IsNot DBNull.Value Then
             
             v.Creat_BY =  dr("CREAT_BY")
         Else
             v.Creat_BY = Nothing
         End If
             
         
         ' The Mod_DT loaded here becomes the concurrency value that Update and the delete pass
         ' back in their where clauses. It must hold the row's stored value for those statements
         ' to match.
         If cols.Contains("MOD_DT") AndAlso dr("MOD_DT") IsNot DBNull.Value Then
             
             v.Mod_DT =  dr("MOD_DT")
         Else
             v.Mod_DT = Nothing
         End If
             
         
         If cols.Contains("MOD_BY") AndAlso dr("MOD_BY") IsNot DBNull.Value Then
             
             v.Mod_BY =  dr("MOD_BY")
         Else
             v.Mod_BY = Nothing
         End If
             
         
         If cols.Contains("ACTIV_YN") AndAlso dr("ACTIV_YN") IsNot DBNull.Value Then
             
             v.Activ_YN =  dr("ACTIV_YN")
         Else
             v.Activ_YN = Nothing
         End If
             
        
         If cols.Contains("CURRENT_INVENTORY_NR") AndAlso dr("CURRENT_INVENTORY_NR") IsNot DBNull.Value Then
             
             v.Current_Inventory_NR =  dr("CURRENT_INVENTORY_NR")
         Else
             v.Current_Inventory_NR = Nothing
         End If
             
        
         If cols.Contains("CURRENT_INVENTORY_DT") AndAlso dr("CURRENT_INVENTORY_DT") IsNot DBNull.Value Then
             
             v.Current_Inventory_DT =  dr("CURRENT_INVENTORY_DT")
         Else
             v.Current_Inventory_DT = Nothing
         End If
             
         
         If cols.Contains("NAME_TX") AndAlso dr("NAME_TX") IsNot DBNull.Value Then
             
             v.Name_TX =  dr("NAME_TX")
         Else
             v.Name_TX = Nothing
         End If
             
         
         If cols.Contains("STYLE_TX") AndAlso dr("STYLE_TX") IsNot DBNull.Value Then
             
             v.Style_TX =  dr("STYLE_TX")
         Else
             v.Style_TX = Nothing
         End If
             
         
         If cols.Contains("SIZE_TX") AndAlso dr("SIZE_TX") IsNot DBNull.Value Then
             
             v.Size_TX =  dr("SIZE_TX")
         Else
             v.Size_TX = Nothing
         End If
             
         
         If cols.Contains("COLOR_ID") AndAlso dr("COLOR_ID") IsNot DBNull.Value Then
             
             v.Color_ID =  dr("COLOR_ID")
         Else
             v.Color_ID = Nothing
         End If
             
        
         If cols.Contains("MFG_ID") AndAlso dr("MFG_ID") IsNot DBNull.Value Then
             
             v.Mfg_ID =  dr("MFG_ID")
         Else
             v.Mfg_ID = Nothing
         End If
             
         
         If cols.Contains("VENDOR_NAME_TX") AndAlso dr("VENDOR_NAME_TX") IsNot DBNull.Value Then
             
             v.Vendor_Name_TX =  dr("VENDOR_NAME_TX")
         Else
             v.Vendor_Name_TX = Nothing
         End If
             
         
         If cols.Contains("COLOR_NAME_TX") AndAlso dr("COLOR_NAME_TX") IsNot DBNull.Value Then
             
             v.Color_Name_TX =  dr("COLOR_NAME_TX")
         Else
             v.Color_Name_TX = Nothing
         End If
             
         
         If cols.Contains("ITEMNUM") AndAlso dr("ITEMNUM") IsNot DBNull.Value Then
             
             v.ItemNum =  dr("ITEMNUM")
         Else
             v.ItemNum = Nothing
         End If
             
        
         If cols.Contains("REF_UNIT_CD") AndAlso dr("REF_UNIT_CD") IsNot DBNull.Value Then
             
             v.Ref_Unit_CD =  dr("REF_UNIT_CD")
         Else
             v.Ref_Unit_CD = Nothing
         End If
             
         
         ' This is the key that every later statement in the class matches on. A select that omits
         ' the column leaves it Nothing, and ReReadRow, the update and the delete would then
         ' search with Nothing as the key.
         If cols.Contains("LOCAL_INVENTORY_COUNT_DTL_ID") AndAlso dr("LOCAL_INVENTORY_COUNT_DTL_ID") IsNot DBNull.Value Then
             
             v.Local_Inventory_Count_Dtl_ID =  dr("LOCAL_INVENTORY_COUNT_DTL_ID")
         Else
             v.Local_Inventory_Count_Dtl_ID = Nothing
         End If
             
         
         If cols.Contains("LOCAL_INVENTORY_COUNT_ID") AndAlso dr("LOCAL_INVENTORY_COUNT_ID") IsNot DBNull.Value Then
             
             v.Local_Inventory_Count_ID =  dr("LOCAL_INVENTORY_COUNT_ID")
         Else
             v.Local_Inventory_Count_ID = Nothing
         End If
             
         
         ' Loaded last. Update and ForceUpdateOrInsert write 'Y' into this column whatever the
         ' object holds, and only ForceInsert stores the object's own value.
         If cols.Contains("UPDATED_YN") AndAlso dr("UPDATED_YN") IsNot DBNull.Value Then
             
             v.Updated_YN =  dr("UPDATED_YN")
         Else
             v.Updated_YN = Nothing
         End If
             
         
        v.EndDataLoad() ' This marks the end of loading data from a datareader. The PropertyHasChanged event is turned on now so changes and input validation can be performed.

        ' Runs after EndDataLoad and after every property has been set, so the values it accepts
        ' are the complete row.
        v.AcceptChanges()
    End Sub
    
   
    ''' <summary>
    ''' Writes the collection's pending work. Inserted objects get a new key and an insert. Other
    ''' changed objects get an update that succeeds only against an unchanged stored row, and
    ''' c.DeletedItems get a matching delete. Objects are processed in collection order, and deletes
    ''' come after all inserts and updates. An exception from any statement ends the save at that
    ''' object, and the Finally still closes the connection.
    ''' </summary>
    Sub Update(c As LocalInventoryCountDtlCollection)

        Try
        ' With no changes in c, nothing is opened or written, but the Finally below still calls
        ' CloseConn.
        If c.HasChanges Then

        
            OpenConn(dl)
            
            For Each v As LocalInventoryCountDtl In c

                ' The insert branch does not test v.HasChanges, so an object marked as inserted is
                ' always inserted here.
                If v.IsInserted Then
                    ' The key is assigned before any parameter is filled because @P21 below reads
                    ' it back. Any key the object already had is replaced.
                    v.Local_Inventory_Count_Dtl_ID = GetKey()
                    
                    If v.Inventory_Count_Dtl_ID.HasValue Then
                      cmdInsert.Parameters("@P1").Value = v.Inventory_Count_Dtl_ID
                    Else
                      cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_ID.HasValue Then
                      cmdInsert.Parameters("@P2").Value = v.Inventory_Count_ID
                    Else
                      cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Item_ID.HasValue Then
                      cmdInsert.Parameters("@P3").Value = v.Item_ID
                    Else
                      cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Qty_NR.HasValue Then
                      cmdInsert.Parameters("@P4").Value = v.Qty_NR
                    Else
                      cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Cost_NR.HasValue Then
                      cmdInsert.Parameters("@P5").Value = v.Cost_NR
                    Else
                      cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Location_ID.HasValue Then
                      cmdInsert.Parameters("@P6").Value = v.Location_ID
                    Else
                      cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    ' String properties are tested with <> String.Empty, and in VB a Nothing
                    ' string compares equal to String.Empty, so Nothing and "" are both stored as
                    ' NULL. For example, Creat_BY = "" writes NULL, not an empty string. Nullable
                    ' properties use HasValue for the same purpose.
                    If v.Creat_BY <> String.Empty Then
                      cmdInsert.Parameters("@P7").Value = v.Creat_BY
                    Else
                      cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                      cmdInsert.Parameters("@P8").Value = v.Activ_YN
                    Else
                      cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_NR.HasValue Then
                      cmdInsert.Parameters("@P9").Value = v.Current_Inventory_NR
                    Else
                      cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_DT.HasValue Then
                      cmdInsert.Parameters("@P10").Value = v.Current_Inventory_DT
                    Else
                      cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P11").Value = v.Name_TX
                    Else
                      cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Style_TX <> String.Empty Then
                      cmdInsert.Parameters("@P12").Value = v.Style_TX
                    Else
                      cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Size_TX <> String.Empty Then
                      cmdInsert.Parameters("@P13").Value = v.Size_TX
                    Else
                      cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Color_ID <> String.Empty Then
                      cmdInsert.Parameters("@P14").Value = v.Color_ID
                    Else
                      cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    ' UPDATED_YN is written as 'Y' on each insert and update made by Update,
                    ' whatever v.Updated_YN holds. CancelHasChanges sets it back to 'N' for one
                    ' row.
                    cmdInsert.Parameters("@P15").Value = "Y"
                    If v.Mfg_ID.HasValue Then
                      cmdInsert.Parameters("@P16").Value = v.Mfg_ID
                    Else
                      cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P17").Value = v.Vendor_Name_TX
                    Else
                      cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Color_Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P18").Value = v.Color_Name_TX
                    Else
                      cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.ItemNum <> String.Empty Then
                      cmdInsert.Parameters("@P19").Value = v.ItemNum
                    Else
                      cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Ref_Unit_CD.HasValue Then
                      cmdInsert.Parameters("@P20").Value = v.Ref_Unit_CD
                    Else
                      cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_Dtl_ID <> String.Empty Then
                      cmdInsert.Parameters("@P21").Value = v.Local_Inventory_Count_Dtl_ID
                    Else
                      cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_ID <> String.Empty Then
                      cmdInsert.Parameters("@P22").Value = v.Local_Inventory_Count_ID
                    Else
                      cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                    executeCRUD(cmdInsert,dl)
                    ' After the insert, the stored row has database-set CREAT_DT and MOD_DT that v
                    ' does not know about. Without the re-read, v.Mod_DT stays as it was, and a
                    ' later Update of this object would pass that old value in @P25 and match no
                    ' row.
                    If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
        
                Else
                    ' Existing objects with no changes are skipped entirely, so their stored rows
                    ' and Mod_DT are left alone.
                    If v.HasChanges Then
                    If v.Inventory_Count_Dtl_ID.HasValue Then
                      cmdUpdate.Parameters("@P1").Value = v.Inventory_Count_Dtl_ID
                    Else
                      cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_ID.HasValue Then
                      cmdUpdate.Parameters("@P2").Value = v.Inventory_Count_ID
                    Else
                      cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Item_ID.HasValue Then
                      cmdUpdate.Parameters("@P3").Value = v.Item_ID
                    Else
                      cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Qty_NR.HasValue Then
                      cmdUpdate.Parameters("@P4").Value = v.Qty_NR
                    Else
                      cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Cost_NR.HasValue Then
                      cmdUpdate.Parameters("@P5").Value = v.Cost_NR
                    Else
                      cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Location_ID.HasValue Then
                      cmdUpdate.Parameters("@P6").Value = v.Location_ID
                    Else
                      cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    ' The update writes CREAT_DT back from the object. An object whose Creat_DT is
                    ' Nothing, such as one loaded by a select without CREAT_DT, stores NULL there.
                    If v.Creat_DT.HasValue Then
                      cmdUpdate.Parameters("@P7").Value = v.Creat_DT
                    Else
                      cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                      cmdUpdate.Parameters("@P8").Value = v.Creat_BY
                    Else
                      cmdUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    ' MOD_BY is written only by the update statements; inserts leave it to the
                    ' column's default.
                    If v.Mod_BY <> String.Empty Then
                      cmdUpdate.Parameters("@P9").Value = v.Mod_BY
                    Else
                      cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                      cmdUpdate.Parameters("@P10").Value = v.Activ_YN
                    Else
                      cmdUpdate.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_NR.HasValue Then
                      cmdUpdate.Parameters("@P11").Value = v.Current_Inventory_NR
                    Else
                      cmdUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_DT.HasValue Then
                      cmdUpdate.Parameters("@P12").Value = v.Current_Inventory_DT
                    Else
                      cmdUpdate.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Name_TX <> String.Empty Then
                      cmdUpdate.Parameters("@P13").Value = v.Name_TX
                    Else
                      cmdUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Style_TX <> String.Empty Then
                      cmdUpdate.Parameters("@P14").Value = v.Style_TX
                    Else
                      cmdUpdate.Parameters("@P14").Value = DBNull.Value
                    End If
                    If v.Size_TX <> String.Empty Then
                      cmdUpdate.Parameters("@P15").Value = v.Size_TX
                    Else
                      cmdUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Color_ID <> String.Empty Then
                      cmdUpdate.Parameters("@P16").Value = v.Color_ID
                    Else
                      cmdUpdate.Parameters("@P16").Value = DBNull.Value
                    End If
                    cmdUpdate.Parameters("@P17").Value = "Y"
                    If v.Mfg_ID.HasValue Then
                      cmdUpdate.Parameters("@P18").Value = v.Mfg_ID
                    Else
                      cmdUpdate.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                      cmdUpdate.Parameters("@P19").Value = v.Vendor_Name_TX
                    Else
                      cmdUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Color_Name_TX <> String.Empty Then
                      cmdUpdate.Parameters("@P20").Value = v.Color_Name_TX
                    Else
                      cmdUpdate.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.ItemNum <> String.Empty Then
                      cmdUpdate.Parameters("@P21").Value = v.ItemNum
                    Else
                      cmdUpdate.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Ref_Unit_CD.HasValue Then
                      cmdUpdate.Parameters("@P22").Value = v.Ref_Unit_CD
                    Else
                      cmdUpdate.Parameters("@P22").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_ID <> String.Empty Then
                      cmdUpdate.Parameters("@P23").Value = v.Local_Inventory_Count_ID
                    Else
                      cmdUpdate.Parameters("@P23").Value = DBNull.Value
                    End If
                    ' @P24 and @P25 come straight from the object, with no null handling: the key
                    ' to match and the Mod_DT it was loaded with. For example, if v was loaded
                    ' while MOD_DT held T1 and another save has since moved it to T2, the where
                    ' clause matches nothing and the row is left unchanged.
                    cmdUpdate.Parameters("@P24").Value = v.Local_Inventory_Count_Dtl_ID
                    cmdUpdate.Parameters("@P25").Value = v.Mod_DT
                        executeCRUD(cmdUpdate,dl)
                        ' The re-read refreshes v.Mod_DT to the value this update just wrote,
                        ' which the next Update of the same object needs in @P25.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                    End If
                End If
            Next

            ' Process deleted items
            For Each deletedItem As LocalInventoryCountDtl In  c.DeletedItems
                    ' Deleted objects carry the Mod_DT they were loaded with. If the row has been
                    ' saved since then, the delete matches nothing and the row stays.
                    cmdDelete.Parameters("@P1").Value = deletedItem.Local_Inventory_Count_Dtl_ID
                    cmdDelete.Parameters("@P2").Value = deletedItem.Mod_DT
                executeCRUD(cmdDelete,dl)
            Next
            ' Cleared only after every delete has run. If one throws, this line is skipped and
            ' DeletedItems still holds all of them, including those already deleted.
            c.DeletedItems.Clear()
        End If
        Finally
        CloseConn(dl)
        End Try

    End Sub
    
    ''' <summary>
    ''' Writes every changed object by key alone, ignoring Mod_DT, and switches to an insert under a
    ''' new key when a DBConcurrencyException comes out of the update step. Deleted items are not
    ''' touched here. Unlike Update, an object marked as inserted goes through the update attempt
    ''' first. Any other exception leaves the loop, skipping the remaining objects, and the Finally
    ''' closes the connection.
    ''' </summary>
    Sub ForceUpdateOrInsert(c As LocalInventoryCountDtlCollection)

        ' If c has no changes, the connection is neither opened nor closed.
        If c.HasChanges Then

            OpenConn(dl)
            Try
            
            For Each v As LocalInventoryCountDtl In c

                ' Each changed object gets its own Try, so a DBConcurrencyException for one object
                ' affects only that object and the loop moves on to the next.
                If v.HasChanges Then
                    Try
                    If v.Inventory_Count_Dtl_ID.HasValue Then
                      cmdForceUpdate.Parameters("@P1").Value = v.Inventory_Count_Dtl_ID
                    Else
                      cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_ID.HasValue Then
                      cmdForceUpdate.Parameters("@P2").Value = v.Inventory_Count_ID
                    Else
                      cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Item_ID.HasValue Then
                      cmdForceUpdate.Parameters("@P3").Value = v.Item_ID
                    Else
                      cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Qty_NR.HasValue Then
                      cmdForceUpdate.Parameters("@P4").Value = v.Qty_NR
                    Else
                      cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Cost_NR.HasValue Then
                      cmdForceUpdate.Parameters("@P5").Value = v.Cost_NR
                    Else
                      cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Location_ID.HasValue Then
                      cmdForceUpdate.Parameters("@P6").Value = v.Location_ID
                    Else
                      cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.Creat_DT.HasValue Then
                      cmdForceUpdate.Parameters("@P7").Value = v.Creat_DT
                    Else
                      cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                      cmdForceUpdate.Parameters("@P8").Value = v.Creat_BY
                    Else
                      cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Mod_BY <> String.Empty Then
                      cmdForceUpdate.Parameters("@P9").Value = v.Mod_BY
                    Else
                      cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                      cmdForceUpdate.Parameters("@P10").Value = v.Activ_YN
                    Else
                      cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_NR.HasValue Then
                      cmdForceUpdate.Parameters("@P11").Value = v.Current_Inventory_NR
                    Else
                      cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_DT.HasValue Then
                      cmdForceUpdate.Parameters("@P12").Value = v.Current_Inventory_DT
                    Else
                      cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Name_TX <> String.Empty Then
                      cmdForceUpdate.Parameters("@P13").Value = v.Name_TX
                    Else
                      cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Style_TX <> String.Empty Then
                      cmdForceUpdate.Parameters("@P14").Value = v.Style_TX
                    Else
                      cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                    End If
                    If v.Size_TX <> String.Empty Then
                      cmdForceUpdate.Parameters("@P15").Value = v.Size_TX
                    Else
                      cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Color_ID <> String.Empty Then
                      cmdForceUpdate.Parameters("@P16").Value = v.Color_ID
                    Else
                      cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
                    End If
                    cmdForceUpdate.Parameters("@P17").Value = "Y"
                    If v.Mfg_ID.HasValue Then
                      cmdForceUpdate.Parameters("@P18").Value = v.Mfg_ID
                    Else
                      cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                      cmdForceUpdate.Parameters("@P19").Value = v.Vendor_Name_TX
                    Else
                      cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Color_Name_TX <> String.Empty Then
                      cmdForceUpdate.Parameters("@P20").Value = v.Color_Name_TX
                    Else
                      cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.ItemNum <> String.Empty Then
                      cmdForceUpdate.Parameters("@P21").Value = v.ItemNum
                    Else
                      cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Ref_Unit_CD.HasValue Then
                      cmdForceUpdate.Parameters("@P22").Value = v.Ref_Unit_CD
                    Else
                      cmdForceUpdate.Parameters("@P22").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_ID <> String.Empty Then
                      cmdForceUpdate.Parameters("@P23").Value = v.Local_Inventory_Count_ID
                    Else
                      cmdForceUpdate.Parameters("@P23").Value = DBNull.Value
                    End If
                    ' Only the key identifies the row. No Mod_DT is passed, so the stored row is
                    ' overwritten whatever its current Mod_DT is.
                    cmdForceUpdate.Parameters("@P24").Value = v.Local_Inventory_Count_Dtl_ID
                    executeCRUD(cmdForceUpdate,dl)
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                    
                Catch ex As DBConcurrencyException
                    ' A new key from GetKey replaces the object's old one, so the inserted row is
                    ' stored under a different Local_Inventory_Count_Dtl_ID from the one the
                    ' update looked for. The parameter blocks below repeat the insert mapping from
                    ' Update and must be kept in step with it.
                    v.Local_Inventory_Count_Dtl_ID = GetKey()
                    If v.Inventory_Count_Dtl_ID.HasValue Then 
                      cmdInsert.Parameters("@P1").Value = v.Inventory_Count_Dtl_ID
                    Else 
                      cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_ID.HasValue Then 
                      cmdInsert.Parameters("@P2").Value = v.Inventory_Count_ID
                    Else 
                      cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Item_ID.HasValue Then 
                      cmdInsert.Parameters("@P3").Value = v.Item_ID
                    Else 
                      cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Qty_NR.HasValue Then 
                      cmdInsert.Parameters("@P4").Value = v.Qty_NR
                    Else 
                      cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Cost_NR.HasValue Then 
                      cmdInsert.Parameters("@P5").Value = v.Cost_NR
                    Else 
                      cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Location_ID.HasValue Then 
                      cmdInsert.Parameters("@P6").Value = v.Location_ID
                    Else 
                      cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then 
                      cmdInsert.Parameters("@P7").Value = v.Creat_BY
                    Else 
                      cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then 
                      cmdInsert.Parameters("@P8").Value = v.Activ_YN
                    Else 
                      cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_NR.HasValue Then 
                      cmdInsert.Parameters("@P9").Value = v.Current_Inventory_NR
                    Else 
                      cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_DT.HasValue Then 
                      cmdInsert.Parameters("@P10").Value = v.Current_Inventory_DT
                    Else 
                      cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Name_TX <> String.Empty Then 
                      cmdInsert.Parameters("@P11").Value = v.Name_TX
                    Else 
                      cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Style_TX <> String.Empty Then 
                      cmdInsert.Parameters("@P12").Value = v.Style_TX
                    Else 
                      cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Size_TX <> String.Empty Then 
                      cmdInsert.Parameters("@P13").Value = v.Size_TX
                    Else 
                      cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Color_ID <> String.Empty Then 
                      cmdInsert.Parameters("@P14").Value = v.Color_ID
                    Else 
                      cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    cmdInsert.Parameters("@P15").Value = "Y"
                    If v.Mfg_ID.HasValue Then 
                      cmdInsert.Parameters("@P16").Value = v.Mfg_ID
                    Else 
                      cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then 
                      cmdInsert.Parameters("@P17").Value = v.Vendor_Name_TX
                    Else 
                      cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Color_Name_TX <> String.Empty Then 
                      cmdInsert.Parameters("@P18").Value = v.Color_Name_TX
                    Else 
                      cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.ItemNum <> String.Empty Then 
                      cmdInsert.Parameters("@P19").Value = v.ItemNum
                    Else 
                      cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Ref_Unit_CD.HasValue Then 
                      cmdInsert.Parameters("@P20").Value = v.Ref_Unit_CD
                    Else 
                      cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_Dtl_ID <> String.Empty Then 
                      cmdInsert.Parameters("@P21").Value = v.Local_Inventory_Count_Dtl_ID
                    Else 
                      cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_ID <> String.Empty Then 
                      cmdInsert.Parameters("@P22").Value = v.Local_Inventory_Count_ID
                    Else 
                      cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                    executeCRUD(cmdInsert,dl)
                        ' Re-reads under the new key, so v ends up with the inserted row's
                        ' database-set dates.
                        If UpdateRowWithDBValuesAfterInsertOrUpdate Then ReReadRow(v)
                    End Try
                    End If
            Next

            Finally
            ' Closes the connection even when an exception other than DBConcurrencyException
            ' escapes the loop.
            CloseConn(dl)
            End Try
        End If

    End Sub
    
	''' <summary>
	''' Inserts every object in c as a new row, whatever its change state, each under a fresh key
	''' from GetKey. An empty collection only opens and closes the connection. Nothing is updated or
	''' deleted. An exception on one object ends the loop, and rows inserted before it stay in the
	''' table.
	''' </summary>
	Sub ForceInsert(c As LocalInventoryCountDtlCollection)
            OpenConn(dl)
            Try

            For Each v As LocalInventoryCountDtl In c
                    ' Any existing key is discarded, so calling this twice on the same objects
                    ' inserts each one twice under two different keys.
                    v.Local_Inventory_Count_Dtl_ID = GetKey()
                    
                    If v.Inventory_Count_Dtl_ID.HasValue Then
                      cmdInsert.Parameters("@P1").Value = v.Inventory_Count_Dtl_ID
                    Else
                      cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If
                    If v.Inventory_Count_ID.HasValue Then
                      cmdInsert.Parameters("@P2").Value = v.Inventory_Count_ID
                    Else
                      cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If
                    If v.Item_ID.HasValue Then
                      cmdInsert.Parameters("@P3").Value = v.Item_ID
                    Else
                      cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If
                    If v.Qty_NR.HasValue Then
                      cmdInsert.Parameters("@P4").Value = v.Qty_NR
                    Else
                      cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If
                    If v.Cost_NR.HasValue Then
                      cmdInsert.Parameters("@P5").Value = v.Cost_NR
                    Else
                      cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If
                    If v.Location_ID.HasValue Then
                      cmdInsert.Parameters("@P6").Value = v.Location_ID
                    Else
                      cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If
                    If v.Creat_BY <> String.Empty Then
                      cmdInsert.Parameters("@P7").Value = v.Creat_BY
                    Else
                      cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If
                    If v.Activ_YN <> String.Empty Then
                      cmdInsert.Parameters("@P8").Value = v.Activ_YN
                    Else
                      cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_NR.HasValue Then
                      cmdInsert.Parameters("@P9").Value = v.Current_Inventory_NR
                    Else
                      cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If
                    If v.Current_Inventory_DT.HasValue Then
                      cmdInsert.Parameters("@P10").Value = v.Current_Inventory_DT
                    Else
                      cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If
                    If v.Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P11").Value = v.Name_TX
                    Else
                      cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If
                    If v.Style_TX <> String.Empty Then
                      cmdInsert.Parameters("@P12").Value = v.Style_TX
                    Else
                      cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If
                    If v.Size_TX <> String.Empty Then
                      cmdInsert.Parameters("@P13").Value = v.Size_TX
                    Else
                      cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If
                    If v.Color_ID <> String.Empty Then
                      cmdInsert.Parameters("@P14").Value = v.Color_ID
                    Else
                      cmdInsert.Parameters("@P14").Value = DBNull.Value
                    End If
                    ' Unlike the other saves, the flag is copied from the object, not forced to
                    ' 'Y'. A Nothing or empty Updated_YN is stored as NULL. LoadObjectData sets
                    ' Updated_YN from the stored flag.
                    If v.Updated_YN <> String.Empty Then
                      cmdInsert.Parameters("@P15").Value = v.Updated_YN
                    Else
                      cmdInsert.Parameters("@P15").Value = DBNull.Value
                    End If
                    If v.Mfg_ID.HasValue Then
                      cmdInsert.Parameters("@P16").Value = v.Mfg_ID
                    Else
                      cmdInsert.Parameters("@P16").Value = DBNull.Value
                    End If
                    If v.Vendor_Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P17").Value = v.Vendor_Name_TX
                    Else
                      cmdInsert.Parameters("@P17").Value = DBNull.Value
                    End If
                    If v.Color_Name_TX <> String.Empty Then
                      cmdInsert.Parameters("@P18").Value = v.Color_Name_TX
                    Else
                      cmdInsert.Parameters("@P18").Value = DBNull.Value
                    End If
                    If v.ItemNum <> String.Empty Then
                      cmdInsert.Parameters("@P19").Value = v.ItemNum
                    Else
                      cmdInsert.Parameters("@P19").Value = DBNull.Value
                    End If
                    If v.Ref_Unit_CD.HasValue Then
                      cmdInsert.Parameters("@P20").Value = v.Ref_Unit_CD
                    Else
                      cmdInsert.Parameters("@P20").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_Dtl_ID <> String.Empty Then
                      cmdInsert.Parameters("@P21").Value = v.Local_Inventory_Count_Dtl_ID
                    Else
                      cmdInsert.Parameters("@P21").Value = DBNull.Value
                    End If
                    If v.Local_Inventory_Count_ID <> String.Empty Then
                      cmdInsert.Parameters("@P22").Value = v.Local_Inventory_Count_ID
                    Else
                      cmdInsert.Parameters("@P22").Value = DBNull.Value
                    End If
                ' Unlike the other insert paths, no ReReadRow follows, even when
                ' UpdateRowWithDBValuesAfterInsertOrUpdate is set, so the objects' Creat_DT and
                ' Mod_DT are not refreshed from the new rows.
                executeCRUD(cmdInsert,dl)
            Next

            Finally
            CloseConn(dl)
            End Try
    End Sub
	
	
    ''' <summary>
    ''' Removes every row of the table in one statement, whatever collections are loaded. Objects
    ''' loaded earlier still hold their keys, and an Update on them afterwards finds no rows to
    ''' match.
    ''' </summary>
    Sub DeleteAll()
    
        Dim cmd As New SQLiteCommand
        cmd.CommandText = "delete from [Inventory_Count_Dtl]"
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try

    End Sub
    ''' <summary>
    ''' Sets UPDATED_YN to 'N' on the row with the given key and touches no other column. Because
    ''' MOD_DT does not change, an object loaded before this call still passes Update's Mod_DT check
    ''' afterwards.
    ''' </summary>
    Sub CancelHasChanges(id As String)
    
        ' Update the HasChanges value back to "N"

        Dim cmd As New SQLiteCommand
        cmd.CommandText = "update [Inventory_Count_Dtl] set UPDATED_YN = 'N' where Local_Inventory_Count_Dtl_ID = @P1"
        ' A Nothing id is replaced with String.Empty, so the statement then matches only a row
        ' whose key is the empty string. With no such row, nothing changes.
        cmd.Parameters.Add(New SQLiteParameter("@P1", If(id, String.Empty)))
        cmd.Connection = dl.GetConn
        OpenConn(dl)
        Try
        executeCRUD(cmd, dl)
        Finally
        CloseConn(dl)
        End Try

    End Sub
End Class
