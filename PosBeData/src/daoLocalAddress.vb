' Maps rows of the SQLite [Address] table to LocalAddress objects and writes their changes back.
' The constructor builds fixed, parameterised insert, update, forced-update, delete and single-row
' re-read commands once. Each save method refills those commands' parameters from every object it
' processes. Loading goes through LoadLocalAddresss or ReReadRow; both gather the reader's column
' names and pass each row to LoadObjectData. Update, ForceUpdateOrInsert, ForceInsert and
' DeleteAll call OpenConn before their work and CloseConn in a Finally. Update applies the
' collection's DeletedItems only after its inserts and updates, and it matches updates and deletes
' on Address_ID plus the MOD_DT the object last read.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports GalriVik

''' <summary>
''' Data-access class for LocalAddress objects. The command objects are fields reused by every call,
''' so each save overwrites the parameter values row by row. Two calls running at once on one
''' instance would overwrite each other's values.
''' </summary>
Friend Class daoLocalAddress
    Inherits BaseQuery

    ''' <summary>
    ''' Connection source kept for the object's lifetime. The commands run on what its GetConn
    ''' returns, and it is also passed to OpenConn, CloseConn, getDataReader and executeCRUD.
    ''' </summary>
    Private dl As GalriVik.IDBConn

    Private cmdSelect As New SQLiteCommand

    Private cmdInsert As New SQLiteCommand
    Private cmdUpdate As New SQLiteCommand
    Private cmdDelete As New SQLiteCommand
    ''' <summary>
    ''' Sets the same columns as cmdUpdate but has no MOD_DT condition, so it overwrites the row
    ''' whatever MOD_DT it currently holds.
    ''' </summary>
    Private cmdForceUpdate As New SQLiteCommand
    ''' <summary>
    ''' Reads back one row by Address_ID, so that values set by SQLite, such as CREAT_DT and MOD_DT,
    ''' reach the object after a save.
    ''' </summary>
    Private cmdReReadRow As New SQLiteCommand

    Public Sub New(ByVal cDl As GalriVik.IDBConn)
        dl = cDl

        ' Base Select

        SelectStr = "Select * from [Address]"

        ' Insert Command

        With cmdInsert
            ' Thirteen parameters fill fifteen columns. CREAT_DT and MOD_DT both take SQLite's
            ' local current time rather than values from the object, and MOD_BY is not written on
            ' insert. The @P numbers therefore differ from the update commands: here @P9 is
            ' CREAT_BY and @P10 is ACTIV_YN.
            .CommandText = " insert into [Address](ADDRESS_ID,CUST_ID,USER_ID,ADDRESS_TX,CITY_TX,STATE_TX,ZIP_TX,COUNTRY_TX,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,REF_ADDRESS_CD,VENDOR_ID,DEFAULT_YN) values (@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,DATETIME('now', 'localtime'),@P9,DATETIME('now', 'localtime'),@P10,@P11,@P12,@P13)"
        End With

        ' Update Command

        With cmdUpdate
            ' @P1 to @P14 set the data columns, @P15 is the key and @P16 is the MOD_DT the object
            ' holds. Example: an object is loaded with MOD_DT 10:00, and another writer then saves
            ' the row at 10:05. The WHERE clause matches no row, so nothing changes. A successful
            ' update moves MOD_DT to now, so the object's copy no longer matches until the row is
            ' re-read.
            .CommandText = "update [Address] set CUST_ID = @P1, USER_ID = @P2, ADDRESS_TX = @P3, CITY_TX = @P4, STATE_TX = @P5, ZIP_TX = @P6, COUNTRY_TX = @P7, CREAT_DT = @P8, CREAT_BY = @P9, MOD_BY = @P10, ACTIV_YN = @P11, REF_ADDRESS_CD = @P12, VENDOR_ID = @P13, DEFAULT_YN = @P14, Mod_DT = DATETIME('now', 'localtime') where Address_ID = @P15 And Mod_DT = @P16"
        End With


        With cmdForceUpdate
            .CommandText = "update [Address] set CUST_ID = @P1, USER_ID = @P2, ADDRESS_TX = @P3, CITY_TX = @P4, STATE_TX = @P5, ZIP_TX = @P6, COUNTRY_TX = @P7, CREAT_DT = @P8, CREAT_BY = @P9, MOD_BY = @P10, ACTIV_YN = @P11, REF_ADDRESS_CD = @P12, VENDOR_ID = @P13, DEFAULT_YN = @P14, Mod_DT = DATETIME('now', 'localtime') where Address_ID = @P15"
        End With

        ' Delete command

        With cmdDelete
            ' Uses the same MOD_DT condition as cmdUpdate, so a row changed since it was loaded is
            ' not deleted.
            .CommandText = "delete from [Address] where Address_ID = @P1 And Mod_DT = @P2"
        End With

        With cmdReReadRow
            ' Built from SelectStr after it is assigned above, so a re-read returns the same
            ' columns as a default load. Moving this above that assignment would use whatever
            ' SelectStr held before.
            .CommandText = SelectStr & " where [Address].Address_ID = @P1"
        End With

        ' Insert parameters

        With cmdInsert.Parameters
            ' The names must match the @P placeholders in CommandText, because values are later
            ' assigned by name. No DbType is set, so each value is bound according to its own
            ' runtime type.
            .Add(New SQLiteParameter("@P1"))
            .Add(New SQLiteParameter("@P2"))
            .Add(New SQLiteParameter("@P3"))
            .Add(New SQLiteParameter("@P4"))
            .Add(New SQLiteParameter("@P5"))
            .Add(New SQLiteParameter("@P6"))
            .Add(New SQLiteParameter("@P7"))
            .Add(New SQLiteParameter("@P8"))
            .Add(New SQLiteParameter("@P9"))
            .Add(New SQLiteParameter("@P10"))
            .Add(New SQLiteParameter("@P11"))
            .Add(New SQLiteParameter("@P12"))
            .Add(New SQLiteParameter("@P13"))
        End With

        ' Update Parameters

        With cmdUpdate.Parameters
            .Add(New SQLiteParameter("@P1"))
            .Add(New SQLiteParameter("@P2"))
            .Add(New SQLiteParameter("@P3"))
            .Add(New SQLiteParameter("@P4"))
            .Add(New SQLiteParameter("@P5"))
            .Add(New SQLiteParameter("@P6"))
            .Add(New SQLiteParameter("@P7"))
            .Add(New SQLiteParameter("@P8"))
            .Add(New SQLiteParameter("@P9"))
            .Add(New SQLiteParameter("@P10"))
            .Add(New SQLiteParameter("@P11"))
            .Add(New SQLiteParameter("@P12"))
            .Add(New SQLiteParameter("@P13"))
            .Add(New SQLiteParameter("@P14"))
            .Add(New SQLiteParameter("@P15"))
            ' @P16 receives the object's MOD_DT for the concurrency match in the WHERE clause.
            .Add(New SQLiteParameter("@P16"))
        End With

        With cmdForceUpdate.Parameters

            .Add(New SQLiteParameter("@P1"))
            .Add(New SQLiteParameter("@P2"))
            .Add(New SQLiteParameter("@P3"))
            .Add(New SQLiteParameter("@P4"))
            .Add(New SQLiteParameter("@P5"))
            .Add(New SQLiteParameter("@P6"))
            .Add(New SQLiteParameter("@P7"))
            .Add(New SQLiteParameter("@P8"))
            .Add(New SQLiteParameter("@P9"))
            .Add(New SQLiteParameter("@P10"))
            .Add(New SQLiteParameter("@P11"))
            .Add(New SQLiteParameter("@P12"))
            .Add(New SQLiteParameter("@P13"))
            .Add(New SQLiteParameter("@P14"))
            ' Fifteen parameters, one fewer than cmdUpdate, because the forced update has no
            ' MOD_DT match.
            .Add(New SQLiteParameter("@P15"))

        End With

        With cmdReReadRow.Parameters
            .Add(New SQLiteParameter("@P1"))
        End With

        ' Delete parameters

        With cmdDelete.Parameters
            .Add(New SQLiteParameter("@P1"))
            .Add(New SQLiteParameter("@P2"))
        End With

        ' Set Connection

        cmdSelect.Connection = CType(cDl.GetConn, SQLiteConnection)
        ' Each connection is cast to SQLiteConnection, so GetConn must return one or the cast
        ' throws InvalidCastException. These commands are bound once, here. LoadLocalAddresss and
        ' DeleteAll call GetConn again on each call.
        cmdInsert.Connection = CType(cDl.GetConn, SQLiteConnection)
        cmdUpdate.Connection = CType(cDl.GetConn, SQLiteConnection)
        cmdDelete.Connection = CType(cDl.GetConn, SQLiteConnection)
        cmdForceUpdate.Connection = CType(cDl.GetConn, SQLiteConnection)
        cmdReReadRow.Connection = CType(cDl.GetConn, SQLiteConnection)

    End Sub

    ''' <summary>
    ''' Runs the collection's own query and adds one new LocalAddress per returned row, filling only
    ''' the columns that the query actually returned.
    ''' </summary>
    Public Sub LoadLocalAddresss(ByVal c As LocalAddressCollection)

        Dim p As GalriVik.SqliteQueryGenerator
        ' The generator turns c.Query.DataQuery into a command, so filters and ordering come from
        ' the collection and not from this class.
        p = New GalriVik.SqliteQueryGenerator

        ' These provide a default set of columns from table(s)
        ' Should unwind this siliness (this is set to a value above only if this object created through factory call)
        ' Really should always setup a column list actually used to load up objects to keep the read logic simple and fast

        If c.Query.DataQuery.SelectStr = String.Empty Then
            ' A query with no select text falls back to the default "Select * from [Address]".
            c.Query.DataQuery.SelectStr = SelectStr
        End If

        ' The class-level GroupBy is copied only when the collection has none and this class has
        ' one; a grouping already set on the collection is kept.
        If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
            c.Query.DataQuery.GroupBy = GroupBy
        End If

        Dim cmd As Common.DbCommand
        cmd = p.GetCommand(c.Query.DataQuery)
        ' Connection assigned per call, because the generator creates a new command each time.
        cmd.Connection = dl.GetConn
        Dim dr As Common.DbDataReader
        ' From here the reader must always reach DataReaderComplete, which the Finally below
        ' guarantees.
        dr = Me.getDataReader(cmd, dl)

        Try
        ' Get list of columns returned

        Dim dt As DataTable
        ' The schema table has one row per result column, with the name in its ColumnName field.
        dt = dr.GetSchemaTable

        Dim colList As New List(Of String)

        For Each dRow As DataRow In dt.Rows
            ' Names are upper-cased because List.Contains is case-sensitive and LoadObjectData
            ' checks upper-case names. Example: "Select address_id, City_TX from [Address]" gives
            ' ADDRESS_ID and CITY_TX, so only Address_ID and City_TX are assigned on each object.
            colList.Add(dRow("ColumnName").ToUpper)
        Next

        ' Process the reader
        Do While dr.Read() = True

            ' Each row gets a fresh object from the collection's NewLocalAddress before its values
            ' are copied in.
            Dim v As LocalAddress = c.NewLocalAddress(False)
            LoadObjectData(dr, v, colList)

        Loop

        Finally
            ' Runs after the last row has been read, or when loading a row fails.
            Me.DataReaderComplete(dr, cmd)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites v with the database's current values for its Address_ID. The new values take
    ''' effect only for columns present in SelectStr.
    ''' </summary>
    Public Sub ReReadRow(ByVal v As LocalAddress)

        ' Sub to refresh a row with its latest values from the database

        cmdReReadRow.Parameters("@P1").Value = v.Address_ID

        Dim dr As Common.DbDataReader
        ' Uses cmdReReadRow's fixed connection. Inside Update and ForceUpdateOrInsert, OpenConn
        ' has already been called on it.
        dr = Me.getDataReader(cmdReReadRow, dl)

        Try
        Dim dt As DataTable
        dt = dr.GetSchemaTable

        Dim colList As New List(Of String)

        For Each dRow As DataRow In dt.Rows
            colList.Add(dRow("ColumnName").ToUpper)
        Next


        ' If no row matches, v is left untouched, including its change state. If several rows
        ' match, the last one read wins.
        Do While dr.Read() = True

            LoadObjectData(dr, v, colList)

        Loop

        Finally
            ' Completes the reader even if loading fails, so the shared command can run again on
            ' the next re-read.
            Me.DataReaderComplete(dr, cmdReReadRow)
        End Try

    End Sub

    ''' <summary>
    ''' Copies one reader row into v. Each column is checked against cols, so a column the query did
    ''' not return leaves the property as it was.
    ''' </summary>
    Private Sub LoadObjectData(ByVal dr As Common.DbDataReader, ByVal v As LocalAddress, ByVal cols As List(Of String))

        ' All assignments below sit between StartDataLoad and EndDataLoad, and AcceptChanges is
        ' called only after EndDataLoad.
        v.StartDataLoad()

        Dim sch As DataTable
        sch = dr.GetSchemaTable

        ' Set all values from datareader

        If cols.Contains("ADDRESS_ID") Then
            ' Each column follows the same pattern. A database NULL sets the property to Nothing,
            ' which leaves nullable IDs and dates without a value and leaves strings as Nothing.
            If dr.Item("ADDRESS_ID") IsNot DBNull.Value Then
                ' IDs are converted with CDec, so integer values stored by SQLite become decimals
                ' on the object.
                v.Address_ID = CDec(dr.Item("ADDRESS_ID"))
            Else
                v.Address_ID = Nothing
            End If
        End If

        If cols.Contains("CUST_ID") Then
            If dr.Item("CUST_ID") IsNot DBNull.Value Then
                v.Cust_ID = CDec(dr.Item("CUST_ID"))
            Else
                v.Cust_ID = Nothing
            End If
        End If

        If cols.Contains("USER_ID") Then
            If dr.Item("USER_ID") IsNot DBNull.Value Then
                v.User_ID = CDec(dr.Item("USER_ID"))
            Else
                v.User_ID = Nothing
            End If
        End If

        If cols.Contains("ADDRESS_TX") Then
            If dr.Item("ADDRESS_TX") IsNot DBNull.Value Then
                v.Address_TX = CStr(dr.Item("ADDRESS_TX"))
            Else
                v.Address_TX = Nothing
            End If
        End If

        If cols.Contains("CITY_TX") Then
            If dr.Item("CITY_TX") IsNot DBNull.Value Then
                v.City_TX = CStr(dr.Item("CITY_TX"))
            Else
                v.City_TX = Nothing
            End If
        End If

        If cols.Contains("STATE_TX") Then
            If dr.Item("STATE_TX") IsNot DBNull.Value Then
                v.State_TX = CStr(dr.Item("STATE_TX"))
            Else
                v.State_TX = Nothing
            End If
        End If

        If cols.Contains("ZIP_TX") Then
            If dr.Item("ZIP_TX") IsNot DBNull.Value Then
                v.Zip_TX = CStr(dr.Item("ZIP_TX"))
            Else
                v.Zip_TX = Nothing
            End If
        End If

        If cols.Contains("COUNTRY_TX") Then
            If dr.Item("COUNTRY_TX") IsNot DBNull.Value Then
                v.Country_TX = CStr(dr.Item("COUNTRY_TX"))
            Else
                v.Country_TX = Nothing
            End If
        End If

        If cols.Contains("CREAT_DT") Then
            If dr.Item("CREAT_DT") IsNot DBNull.Value Then
                ' CDate converts whatever the reader returns for this column. SQLite sets this
                ' value on insert through DATETIME('now','localtime').
                v.Creat_DT = CDate(dr.Item("CREAT_DT"))
            Else
                v.Creat_DT = Nothing
            End If
        End If

        If cols.Contains("CREAT_BY") Then
            If dr.Item("CREAT_BY") IsNot DBNull.Value Then
                v.Creat_BY = CStr(dr.Item("CREAT_BY"))
            Else
                v.Creat_BY = Nothing
            End If
        End If

        If cols.Contains("MOD_DT") Then
            If dr.Item("MOD_DT") IsNot DBNull.Value Then
                ' The value loaded here is what Update and the delete step later send as @P16 or
                ' @P2, so it must round-trip unchanged for those WHERE clauses to match.
                v.Mod_DT = CDate(dr.Item("MOD_DT"))
            Else
                v.Mod_DT = Nothing
            End If
        End If

        If cols.Contains("MOD_BY") Then
            If dr.Item("MOD_BY") IsNot DBNull.Value Then
                v.Mod_BY = CStr(dr.Item("MOD_BY"))
            Else
                v.Mod_BY = Nothing
            End If
        End If

        If cols.Contains("ACTIV_YN") Then
            If dr.Item("ACTIV_YN") IsNot DBNull.Value Then
                v.Activ_YN = CStr(dr.Item("ACTIV_YN"))
            Else
                v.Activ_YN = Nothing
            End If
        End If

        If cols.Contains("REF_ADDRESS_CD") Then
            If dr.Item("REF_ADDRESS_CD") IsNot DBNull.Value Then
                v.Ref_Address_CD = CStr(dr.Item("REF_ADDRESS_CD"))
            Else
                v.Ref_Address_CD = Nothing
            End If
        End If

        If cols.Contains("VENDOR_ID") Then
            If dr.Item("VENDOR_ID") IsNot DBNull.Value Then
                v.Vendor_ID = CDec(dr.Item("VENDOR_ID"))
            Else
                v.Vendor_ID = Nothing
            End If
        End If

        If cols.Contains("DEFAULT_YN") Then
            If dr.Item("DEFAULT_YN") IsNot DBNull.Value Then
                v.Default_YN = CStr(dr.Item("DEFAULT_YN"))
            Else
                v.Default_YN = Nothing
            End If
        End If

        v.EndDataLoad()
        ' Through ReReadRow, this call is also how saved rows have their change state reset.
        ' Without a re-read, the save methods here never call AcceptChanges.
        v.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Saves a collection. New objects are inserted, changed ones are updated under the MOD_DT
    ''' check, and the collection's DeletedItems are then deleted, all on one opened connection.
    ''' </summary>
    Public Sub Update(ByVal c As LocalAddressCollection)

        Try
        If c.HasChanges Then

            ' Opened once for the whole batch. ReReadRow calls made inside the loop also run on
            ' it.
            OpenConn(dl)

            For Each v As LocalAddress In c

                ' IsInserted is tested before HasChanges, so a new object is always inserted even
                ' if it has also been edited. Objects that are neither inserted nor changed are
                ' skipped.
                If v.IsInserted Then

                    ' Do insert

                    If v.Address_ID.HasValue Then
                        ' If the object has no Address_ID, NULL is sent for the key column.
                        cmdInsert.Parameters("@P1").Value = v.Address_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If

                    If v.Cust_ID.HasValue Then
                        cmdInsert.Parameters("@P2").Value = v.Cust_ID
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If

                    If v.User_ID.HasValue Then
                        cmdInsert.Parameters("@P3").Value = v.User_ID
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If

                    ' VB's string <> treats Nothing as equal to String.Empty, so both Nothing and
                    ' "" are written as NULL. An empty string can never be stored through these
                    ' commands.
                    If v.Address_TX <> String.Empty Then
                        cmdInsert.Parameters("@P4").Value = v.Address_TX
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If

                    If v.City_TX <> String.Empty Then
                        cmdInsert.Parameters("@P5").Value = v.City_TX
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If

                    If v.State_TX <> String.Empty Then
                        cmdInsert.Parameters("@P6").Value = v.State_TX
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If

                    If v.Zip_TX <> String.Empty Then
                        cmdInsert.Parameters("@P7").Value = v.Zip_TX
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If

                    If v.Country_TX <> String.Empty Then
                        cmdInsert.Parameters("@P8").Value = v.Country_TX
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If

                    ' CREAT_DT handled on server.  ignored here

                    If v.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P9").Value = v.Creat_BY
                    Else
                        cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If

                    ' MOD_DT handled on server.  ignored here

                    If v.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P10").Value = v.Activ_YN
                    Else
                        cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If

                    If v.Ref_Address_CD <> String.Empty Then
                        cmdInsert.Parameters("@P11").Value = v.Ref_Address_CD
                    Else
                        cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If

                    If v.Vendor_ID.HasValue Then
                        cmdInsert.Parameters("@P12").Value = v.Vendor_ID
                    Else
                        cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If

                    If v.Default_YN <> String.Empty Then
                        cmdInsert.Parameters("@P13").Value = v.Default_YN
                    Else
                        cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If

                    ' Runs the insert through the base class's executeCRUD with the parameters set
                    ' above.
                    Me.executeCRUD(cmdInsert, dl)

                    If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then
                        ' The re-read is the only way the object learns the CREAT_DT and MOD_DT
                        ' that SQLite set. Without it, a later Update would send a MOD_DT that
                        ' does not match the stored row.
                        ReReadRow(v)
                    End If

                ElseIf v.HasChanges Then

                    ' Do update

                    If v.Cust_ID.HasValue Then
                        cmdUpdate.Parameters("@P1").Value = v.Cust_ID
                    Else
                        cmdUpdate.Parameters("@P1").Value = DBNull.Value
                    End If

                    If v.User_ID.HasValue Then
                        cmdUpdate.Parameters("@P2").Value = v.User_ID
                    Else
                        cmdUpdate.Parameters("@P2").Value = DBNull.Value
                    End If

                    If v.Address_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P3").Value = v.Address_TX
                    Else
                        cmdUpdate.Parameters("@P3").Value = DBNull.Value
                    End If

                    If v.City_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P4").Value = v.City_TX
                    Else
                        cmdUpdate.Parameters("@P4").Value = DBNull.Value
                    End If

                    If v.State_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P5").Value = v.State_TX
                    Else
                        cmdUpdate.Parameters("@P5").Value = DBNull.Value
                    End If

                    If v.Zip_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P6").Value = v.Zip_TX
                    Else
                        cmdUpdate.Parameters("@P6").Value = DBNull.Value
                    End If

                    If v.Country_TX <> String.Empty Then
                        cmdUpdate.Parameters("@P7").Value = v.Country_TX
                    Else
                        cmdUpdate.Parameters("@P7").Value = DBNull.Value
                    End If

                    ' Unlike the insert, the update writes the object's CREAT_DT back, so clearing
                    ' it on the object clears it in the table.
                    If v.Creat_DT.HasValue Then
                        cmdUpdate.Parameters("@P8").Value = v.Creat_DT
                    Else
                        cmdUpdate.Parameters("@P8").Value = DBNull.Value
                    End If

                    If v.Creat_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P9").Value = v.Creat_BY
                    Else
                        cmdUpdate.Parameters("@P9").Value = DBNull.Value
                    End If

                    If v.Mod_BY <> String.Empty Then
                        cmdUpdate.Parameters("@P10").Value = v.Mod_BY
                    Else
                        cmdUpdate.Parameters("@P10").Value = DBNull.Value
                    End If

                    If v.Activ_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P11").Value = v.Activ_YN
                    Else
                        cmdUpdate.Parameters("@P11").Value = DBNull.Value
                    End If

                    If v.Ref_Address_CD <> String.Empty Then
                        cmdUpdate.Parameters("@P12").Value = v.Ref_Address_CD
                    Else
                        cmdUpdate.Parameters("@P12").Value = DBNull.Value
                    End If

                    If v.Vendor_ID.HasValue Then
                        cmdUpdate.Parameters("@P13").Value = v.Vendor_ID
                    Else
                        cmdUpdate.Parameters("@P13").Value = DBNull.Value
                    End If

                    If v.Default_YN <> String.Empty Then
                        cmdUpdate.Parameters("@P14").Value = v.Default_YN
                    Else
                        cmdUpdate.Parameters("@P14").Value = DBNull.Value
                    End If

                    ' Where parameters

                    cmdUpdate.Parameters("@P15").Value = v.Address_ID
                    ' This is the MOD_DT from the last load. If it is Nothing, the WHERE clause
                    ' compares MOD_DT against a null value, which SQL never treats as equal.
                    cmdUpdate.Parameters("@P16").Value = v.Mod_DT


                    Me.executeCRUD(cmdUpdate, dl)

                    If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then
                        ReReadRow(v)
                    End If

                End If

            Next

            ' Now do deletes

            For Each v As LocalAddress In c.DeletedItems
                ' Deletes run after every insert and update, using the same key-plus-MOD_DT match
                ' as cmdUpdate.
                cmdDelete.Parameters("@P1").Value = v.Address_ID
                cmdDelete.Parameters("@P2").Value = v.Mod_DT
                Me.executeCRUD(cmdDelete, dl)
            Next

            ' The list is cleared only after every delete has run. If any delete throws, the list
            ' is kept and the Finally still closes the connection.
            c.DeletedItems.Clear()

        End If

        Finally
            ' CloseConn runs even when HasChanges was False and OpenConn was not called.
            CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Saves changed objects with no MOD_DT check. A row is inserted only when the forced update
    ''' raises DBConcurrencyException. DeletedItems are not processed here.
    ''' </summary>
    Public Sub ForceUpdateOrInsert(ByVal c As LocalAddressCollection)

        ' Returns before OpenConn, so no connection is opened for an unchanged collection.
        If c.HasChanges = False Then Return

        OpenConn(dl)

        Try
        For Each v As LocalAddress In c

            ' Every changed object, including newly created ones, is tried as an update first,
            ' because IsInserted is not consulted.
            If v.HasChanges Then
                ' Do update

                Try

                    If v.Cust_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P1").Value = v.Cust_ID
                    Else
                        cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
                    End If

                    If v.User_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P2").Value = v.User_ID
                    Else
                        cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
                    End If

                    If v.Address_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P3").Value = v.Address_TX
                    Else
                        cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
                    End If

                    If v.City_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P4").Value = v.City_TX
                    Else
                        cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
                    End If

                    If v.State_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P5").Value = v.State_TX
                    Else
                        cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
                    End If

                    If v.Zip_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P6").Value = v.Zip_TX
                    Else
                        cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
                    End If

                    If v.Country_TX <> String.Empty Then
                        cmdForceUpdate.Parameters("@P7").Value = v.Country_TX
                    Else
                        cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
                    End If

                    If v.Creat_DT.HasValue Then
                        cmdForceUpdate.Parameters("@P8").Value = v.Creat_DT
                    Else
                        cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
                    End If

                    If v.Creat_BY <> String.Empty Then
                        cmdForceUpdate.Parameters("@P9").Value = v.Creat_BY
                    Else
                        cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
                    End If

                    If v.Mod_BY <> String.Empty Then
                        cmdForceUpdate.Parameters("@P10").Value = v.Mod_BY
                    Else
                        cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
                    End If

                    If v.Activ_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P11").Value = v.Activ_YN
                    Else
                        cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
                    End If

                    If v.Ref_Address_CD <> String.Empty Then
                        cmdForceUpdate.Parameters("@P12").Value = v.Ref_Address_CD
                    Else
                        cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
                    End If

                    If v.Vendor_ID.HasValue Then
                        cmdForceUpdate.Parameters("@P13").Value = v.Vendor_ID
                    Else
                        cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
                    End If

                    If v.Default_YN <> String.Empty Then
                        cmdForceUpdate.Parameters("@P14").Value = v.Default_YN
                    Else
                        cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
                    End If


                    ' Where parameters

                    cmdForceUpdate.Parameters("@P15").Value = v.Address_ID

                    ' The insert in the Catch below runs only if this call raises
                    ' DBConcurrencyException. Any other exception ends the whole loop.
                    Me.executeCRUD(cmdForceUpdate, dl)

                    If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then
                        ReReadRow(v)
                    End If

                Catch ex As System.Data.DBConcurrencyException

                    ' Do insert

                    If v.Address_ID.HasValue Then
                        ' Fills the insert with the same values as Update's insert path, including
                        ' the object's own Address_ID, so the row keeps the key the update tried
                        ' to match.
                        cmdInsert.Parameters("@P1").Value = v.Address_ID
                    Else
                        cmdInsert.Parameters("@P1").Value = DBNull.Value
                    End If

                    If v.Cust_ID.HasValue Then
                        cmdInsert.Parameters("@P2").Value = v.Cust_ID
                    Else
                        cmdInsert.Parameters("@P2").Value = DBNull.Value
                    End If

                    If v.User_ID.HasValue Then
                        cmdInsert.Parameters("@P3").Value = v.User_ID
                    Else
                        cmdInsert.Parameters("@P3").Value = DBNull.Value
                    End If

                    If v.Address_TX <> String.Empty Then
                        cmdInsert.Parameters("@P4").Value = v.Address_TX
                    Else
                        cmdInsert.Parameters("@P4").Value = DBNull.Value
                    End If

                    If v.City_TX <> String.Empty Then
                        cmdInsert.Parameters("@P5").Value = v.City_TX
                    Else
                        cmdInsert.Parameters("@P5").Value = DBNull.Value
                    End If

                    If v.State_TX <> String.Empty Then
                        cmdInsert.Parameters("@P6").Value = v.State_TX
                    Else
                        cmdInsert.Parameters("@P6").Value = DBNull.Value
                    End If

                    If v.Zip_TX <> String.Empty Then
                        cmdInsert.Parameters("@P7").Value = v.Zip_TX
                    Else
                        cmdInsert.Parameters("@P7").Value = DBNull.Value
                    End If

                    If v.Country_TX <> String.Empty Then
                        cmdInsert.Parameters("@P8").Value = v.Country_TX
                    Else
                        cmdInsert.Parameters("@P8").Value = DBNull.Value
                    End If

                    ' CREAT_DT handled on server.  ignored here

                    If v.Creat_BY <> String.Empty Then
                        cmdInsert.Parameters("@P9").Value = v.Creat_BY
                    Else
                        cmdInsert.Parameters("@P9").Value = DBNull.Value
                    End If

                    ' MOD_DT handled on server.  ignored here

                    If v.Activ_YN <> String.Empty Then
                        cmdInsert.Parameters("@P10").Value = v.Activ_YN
                    Else
                        cmdInsert.Parameters("@P10").Value = DBNull.Value
                    End If

                    If v.Ref_Address_CD <> String.Empty Then
                        cmdInsert.Parameters("@P11").Value = v.Ref_Address_CD
                    Else
                        cmdInsert.Parameters("@P11").Value = DBNull.Value
                    End If

                    If v.Vendor_ID.HasValue Then
                        cmdInsert.Parameters("@P12").Value = v.Vendor_ID
                    Else
                        cmdInsert.Parameters("@P12").Value = DBNull.Value
                    End If

                    If v.Default_YN <> String.Empty Then
                        cmdInsert.Parameters("@P13").Value = v.Default_YN
                    Else
                        cmdInsert.Parameters("@P13").Value = DBNull.Value
                    End If

                    ' An exception here is not caught inside the loop. It stops processing the
                    ' remaining objects, and the Finally closes the connection.
                    Me.executeCRUD(cmdInsert, dl)

                    If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then
                        ReReadRow(v)
                    End If


                End Try

            End If

        Next

        Finally
            ' Closes the connection whether the loop finished or stopped on an exception.
            CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every object in the collection regardless of its change state. It does not re-read
    ''' rows, reset change state or touch DeletedItems.
    ''' </summary>
    Public Sub ForceInsert(ByVal c As LocalAddressCollection)

        ' Do insert
        OpenConn(dl)
        Try
        For Each v As LocalAddress In c

            If v.Address_ID.HasValue Then
                cmdInsert.Parameters("@P1").Value = v.Address_ID
            Else
                cmdInsert.Parameters("@P1").Value = DBNull.Value
            End If

            If v.Cust_ID.HasValue Then
                cmdInsert.Parameters("@P2").Value = v.Cust_ID
            Else
                cmdInsert.Parameters("@P2").Value = DBNull.Value
            End If

            If v.User_ID.HasValue Then
                cmdInsert.Parameters("@P3").Value = v.User_ID
            Else
                cmdInsert.Parameters("@P3").Value = DBNull.Value
            End If

            If v.Address_TX <> String.Empty Then
                cmdInsert.Parameters("@P4").Value = v.Address_TX
            Else
                cmdInsert.Parameters("@P4").Value = DBNull.Value
            End If

            If v.City_TX <> String.Empty Then
                cmdInsert.Parameters("@P5").Value = v.City_TX
            Else
                cmdInsert.Parameters("@P5").Value = DBNull.Value
            End If

            If v.State_TX <> String.Empty Then
                cmdInsert.Parameters("@P6").Value = v.State_TX
            Else
                cmdInsert.Parameters("@P6").Value = DBNull.Value
            End If

            If v.Zip_TX <> String.Empty Then
                cmdInsert.Parameters("@P7").Value = v.Zip_TX
            Else
                cmdInsert.Parameters("@P7").Value = DBNull.Value
            End If

            If v.Country_TX <> String.Empty Then
                cmdInsert.Parameters("@P8").Value = v.Country_TX
            Else
                cmdInsert.Parameters("@P8").Value = DBNull.Value
            End If

            ' CREAT_DT handled on server.  ignored here

            If v.Creat_BY <> String.Empty Then
                cmdInsert.Parameters("@P9").Value = v.Creat_BY
            Else
                cmdInsert.Parameters("@P9").Value = DBNull.Value
            End If

            ' MOD_DT handled on server.  ignored here

            If v.Activ_YN <> String.Empty Then
                cmdInsert.Parameters("@P10").Value = v.Activ_YN
            Else
                cmdInsert.Parameters("@P10").Value = DBNull.Value
            End If

            If v.Ref_Address_CD <> String.Empty Then
                cmdInsert.Parameters("@P11").Value = v.Ref_Address_CD
            Else
                cmdInsert.Parameters("@P11").Value = DBNull.Value
            End If

            If v.Vendor_ID.HasValue Then
                cmdInsert.Parameters("@P12").Value = v.Vendor_ID
            Else
                cmdInsert.Parameters("@P12").Value = DBNull.Value
            End If

            If v.Default_YN <> String.Empty Then
                cmdInsert.Parameters("@P13").Value = v.Default_YN
            Else
                cmdInsert.Parameters("@P13").Value = DBNull.Value
            End If

            ' A failed insert stops the loop, so earlier objects stay inserted and later ones are
            ' not attempted.
            Me.executeCRUD(cmdInsert, dl)

        Next

        Finally
            CloseConn(dl)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row from [Address] in one statement, with no key or MOD_DT condition.
    ''' </summary>
    Public Sub DeleteAll()

        Dim cmd As New SQLiteCommand

        With cmd
            .CommandText = "delete from [Address]"
            ' The command is built and given its connection on each call, rather than stored as a
            ' field like the other commands.
            .Connection = CType(dl.GetConn, SQLiteConnection)
        End With

        OpenConn(dl)
        Try
        ' The delete runs between OpenConn and a guaranteed CloseConn.
        Me.executeCRUD(cmd, dl)
        Finally
            CloseConn(dl)
        End Try

    End Sub

End Class
