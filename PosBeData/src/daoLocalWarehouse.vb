' Maps rows of the SQLite table Warehouse to LocalWarehouse objects and writes changes in those
' objects back. Reads go through a query generator for a whole collection, or through a keyed
' select for one object, and LoadObjectData copies only the columns the result actually has.
' Writes reuse the command fields prepared in the constructor. Update inserts new items, updates
' changed ones guarded by their loaded Mod_DT, then deletes removed ones; ForceUpdateOrInsert
' updates by key alone and falls back to insert; ForceInsert inserts everything. Rereading after a
' write keeps each object's Mod_DT in step with the database, which the next guarded update or
' delete depends on.
Option Explicit On

Imports System.Data.SQLite
Imports System.Data.Common
Imports GalriVik

''' <summary>
''' Data access for the Warehouse table, built around one IDBConn and a fixed set of prepared
''' commands.
''' </summary>
Friend Class daoLocalWarehouse
	Inherits BaseQuery

	''' <summary>
	''' Connection source; every command gets its connection from it, and every open, close and
	''' execute call is passed it.
	''' </summary>
	Private dl As IDBConn
	Private cmdSelect As New SQLiteCommand
	Private cmdInsert As New SQLiteCommand
	Private cmdUpdate As New SQLiteCommand
	Private cmdDelete As New SQLiteCommand
	Private cmdForceUpdate As New SQLiteCommand
	Private cmdReReadRow As New SQLiteCommand

	''' <summary>
	''' Builds the SQL text once and attaches empty named parameters. Values are set later, item by
	''' item, on these same parameter objects, so each write branch assigns every parameter of its
	''' command before executing it; otherwise a value from the previous item would carry over.
	''' Because the commands are fields, two calls running at the same time on one instance would
	''' overwrite each other's parameter values.
	''' </summary>
	Public Sub New(ByVal cDl As IDBConn)
		dl = cDl
		SelectStr = "Select * from [Warehouse]"

		' Twenty-two columns but only twenty parameters: CREAT_DT and MOD_DT are filled by SQLite
		' with the local current time, so the numbering shifts after NOTES_TX. For example, @P8 is
		' CREAT_BY and @P9 is ACTIV_YN. MOD_BY is not in the column list, so a new row gets
		' whatever the table supplies for it.
		cmdInsert.CommandText = " insert into [Warehouse](" & "WAREHOUSE_ID,WAREHOUSE_NAME_TX,WAREHOUSE_ADDRESS_ID,WAREHOUSE_PHONE_ID,WAREHOUSE_FAX_ID,DIRECTIONS_TX,NOTES_TX,CREAT_DT,CREAT_BY," & "MOD_DT,ACTIV_YN,ADDRESS_TX,CITY_TX,STATE_TX,ZIP_TX,COUNTRY_TX,PHONE_TX,FAX,DEFAULT_WAREHOUSE_LOCATION_ID,ACCOUNTING_DEPT_ID,ACCOUNT_SET_ID,WAREHOUSE_MAILING_NAME_TX) " & "values (@P1,@P2,@P3,@P4,@P5,@P6,@P7,DATETIME('now', 'localtime'),@P8,DATETIME('now', 'localtime'),@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19,@P20)"
		' Guarded update: the row matches only if its Mod_DT still equals the value the object was
		' loaded with (@P23). If another write has changed Mod_DT since then, the statement
		' affects no row. Each matching update stamps a new Mod_DT, and CREAT_DT and CREAT_BY are
		' written back from the object rather than left untouched.
		cmdUpdate.CommandText = "update [Warehouse] set " & "WAREHOUSE_NAME_TX = @P1, WAREHOUSE_ADDRESS_ID = @P2, WAREHOUSE_PHONE_ID = @P3, WAREHOUSE_FAX_ID = @P4, DIRECTIONS_TX = @P5, NOTES_TX = @P6, CREAT_DT = @P7, CREAT_BY = @P8, MOD_BY = @P9, ACTIV_YN = @P10, ADDRESS_TX = @P11, CITY_TX = @P12, STATE_TX = @P13, ZIP_TX = @P14, COUNTRY_TX = @P15, PHONE_TX = @P16, FAX = @P17, DEFAULT_WAREHOUSE_LOCATION_ID = @P18, ACCOUNTING_DEPT_ID = @P19, ACCOUNT_SET_ID = @P20, WAREHOUSE_MAILING_NAME_TX = @P21, Mod_DT = DATETIME('now', 'localtime') where Warehouse_ID = @P22 And Mod_DT = @P23"
		' Same column list as cmdUpdate but keyed on Warehouse_ID alone, so it overwrites the row
		' whatever its current Mod_DT is; it takes 22 parameters instead of 23.
		cmdForceUpdate.CommandText = "update [Warehouse] set " & "WAREHOUSE_NAME_TX = @P1, WAREHOUSE_ADDRESS_ID = @P2, WAREHOUSE_PHONE_ID = @P3, WAREHOUSE_FAX_ID = @P4, DIRECTIONS_TX = @P5, NOTES_TX = @P6, CREAT_DT = @P7, CREAT_BY = @P8, MOD_BY = @P9, ACTIV_YN = @P10, ADDRESS_TX = @P11, CITY_TX = @P12, STATE_TX = @P13, ZIP_TX = @P14, COUNTRY_TX = @P15, PHONE_TX = @P16, FAX = @P17, DEFAULT_WAREHOUSE_LOCATION_ID = @P18, ACCOUNTING_DEPT_ID = @P19, ACCOUNT_SET_ID = @P20, WAREHOUSE_MAILING_NAME_TX = @P21, Mod_DT = DATETIME('now', 'localtime') where Warehouse_ID = @P22"
		' Uses the same Mod_DT guard as cmdUpdate, so a row changed since it was loaded is not
		' removed.
		cmdDelete.CommandText = "delete from [Warehouse] where Warehouse_ID = @P1 And Mod_DT = @P2"
		' Single-row reload by key, built from SelectStr so it returns the same column set the
		' loader expects.
		cmdReReadRow.CommandText = SelectStr & " where [Warehouse].Warehouse_ID = @P1"

		' Parameter names must match the placeholders in the SQL text above; the counts per
		' command are 20, 23, 22, 1 and 2.
		cmdInsert.Parameters.Add(New SQLiteParameter("@P1"))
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

		cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))

		cmdDelete.Parameters.Add(New SQLiteParameter("@P1"))
		cmdDelete.Parameters.Add(New SQLiteParameter("@P2"))

		' Connections are attached once here; the write methods later only open and close through
		' OpenConn and CloseConn and do not reassign them.
		cmdSelect.Connection = cDl.GetConn()
		cmdInsert.Connection = cDl.GetConn()
		cmdUpdate.Connection = cDl.GetConn()
		cmdDelete.Connection = cDl.GetConn()
		cmdForceUpdate.Connection = cDl.GetConn()
		cmdReReadRow.Connection = cDl.GetConn()
	End Sub

	''' <summary>
	''' Fills the collection with one new LocalWarehouse per result row. The collection's own query
	''' decides the SQL. When its select text is empty, the class's SelectStr is used, and the class
	''' GroupBy is copied in only when the query has none, so settings on the query take priority.
	''' Example: a query with an empty SelectStr and GroupBy "X" keeps "X" and selects from
	''' [Warehouse].
	''' </summary>
	Public Sub LoadLocalWarehouses(ByVal c As LocalWarehouseCollection)

		Dim qg As New SqliteQueryGenerator
		' An empty SelectStr on the query means no custom select was given.
		If c.Query.DataQuery.SelectStr = String.Empty Then
			c.Query.DataQuery.SelectStr = SelectStr
		End If
		' Both sides are evaluated, and GroupBy is copied only when the query has none and the
		' class has one. An empty class GroupBy leaves the query's value as it is.
		If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
			c.Query.DataQuery.GroupBy = GroupBy
		End If
		' The generator turns the query description into a command, which gets its connection from
		' dl here rather than using one of the prepared fields.
		Dim cmd As DbCommand = qg.GetCommand(c.Query.DataQuery)
		cmd.Connection = dl.GetConn()
		' The Finally below pairs DataReaderComplete with this reader even when building the
		' column list or loading a row throws.
		Dim dr As DbDataReader = getDataReader(cmd, dl)
		Try
		' Column names from the schema are upper-cased so LoadObjectData can test for them with
		' fixed upper-case names. A column missing from a custom select is simply left unassigned
		' on the object.
		Dim st As DataTable = dr.GetSchemaTable()

		Dim columns As New List(Of String)
		For Each row As DataRow In st.Rows
			columns.Add(row("ColumnName").ToUpper)
		Next

		' Rows are loaded in the order the query returns them, each into a fresh item from the
		' collection.
		While dr.Read
			Dim v As LocalWarehouse = c.NewLocalWarehouse(False)
			LoadObjectData(dr, v, columns)
		End While
		Finally
		' Runs even when reading fails, so the reader and command are finished before the
		' exception leaves.
		DataReaderComplete(dr, cmd)
		End Try
	End Sub

	''' <summary>
	''' Refreshes one object in place from the database by its Warehouse_ID. It is used after writes
	''' to pull in values SQLite set itself, such as Mod_DT and, on insert, CREAT_DT. If no row
	''' matches, the object keeps its values; if several matched, the last row read would win.
	''' </summary>
	Public Sub ReReadRow(ByVal v As LocalWarehouse)
		' Only the key takes part in the lookup, so the object must already hold its Warehouse_ID.
		cmdReReadRow.Parameters("@P1").Value = v.Warehouse_ID

		Dim dr As DbDataReader = getDataReader(cmdReReadRow, dl)
		Try
		Dim st As DataTable = dr.GetSchemaTable()

		Dim columns As New List(Of String)
		For Each row As DataRow In st.Rows
			columns.Add(row("ColumnName").ToUpper)
		Next

		While dr.Read
			' Reuses the same loader, so the object ends in the same loaded state as after
			' LoadLocalWarehouses.
			LoadObjectData(dr, v, columns)
		End While
		Finally
		DataReaderComplete(dr, cmdReReadRow)
		End Try
	End Sub

	''' <summary>
	''' Copies each recognised column into the matching property, turning DBNull into Nothing. IDs
	''' are converted with CDec, the two dates with CDate, and everything else with CStr. A column
	''' the result lacks is skipped, so that property keeps its prior value instead of being
	''' cleared. Example: a select returning only WAREHOUSE_ID and CITY_TX sets those two and leaves
	''' Notes_TX as it was.
	''' </summary>
	Private Sub LoadObjectData(ByVal dr As DbDataReader, ByVal v As LocalWarehouse, ByVal cols As List(Of String))
		v.StartDataLoad()
		Dim st As DataTable = dr.GetSchemaTable()
		If cols.Contains("WAREHOUSE_ID") Then
			' Indexing the reader by name is reached only after the Contains check confirms the
			' column is in the result.
			If dr("WAREHOUSE_ID") IsNot DBNull.Value Then
				v.Warehouse_ID = CDec(dr("WAREHOUSE_ID"))
			Else
				v.Warehouse_ID = Nothing
			End If
		End If
		If cols.Contains("WAREHOUSE_NAME_TX") Then
			If dr("WAREHOUSE_NAME_TX") IsNot DBNull.Value Then
				v.Warehouse_Name_TX = CStr(dr("WAREHOUSE_NAME_TX"))
			Else
				v.Warehouse_Name_TX = Nothing
			End If
		End If
		If cols.Contains("WAREHOUSE_ADDRESS_ID") Then
			If dr("WAREHOUSE_ADDRESS_ID") IsNot DBNull.Value Then
				v.Warehouse_Address_ID = CDec(dr("WAREHOUSE_ADDRESS_ID"))
			Else
				v.Warehouse_Address_ID = Nothing
			End If
		End If
		If cols.Contains("WAREHOUSE_PHONE_ID") Then
			If dr("WAREHOUSE_PHONE_ID") IsNot DBNull.Value Then
				v.Warehouse_Phone_ID = CDec(dr("WAREHOUSE_PHONE_ID"))
			Else
				v.Warehouse_Phone_ID = Nothing
			End If
		End If
		If cols.Contains("WAREHOUSE_FAX_ID") Then
			If dr("WAREHOUSE_FAX_ID") IsNot DBNull.Value Then
				v.Warehouse_Fax_ID = CDec(dr("WAREHOUSE_FAX_ID"))
			Else
				v.Warehouse_Fax_ID = Nothing
			End If
		End If
		If cols.Contains("DIRECTIONS_TX") Then
			If dr("DIRECTIONS_TX") IsNot DBNull.Value Then
				v.Directions_TX = CStr(dr("DIRECTIONS_TX"))
			Else
				v.Directions_TX = Nothing
			End If
		End If
		If cols.Contains("NOTES_TX") Then
			If dr("NOTES_TX") IsNot DBNull.Value Then
				v.Notes_TX = CStr(dr("NOTES_TX"))
			Else
				v.Notes_TX = Nothing
			End If
		End If
		If cols.Contains("CREAT_DT") Then
			If dr("CREAT_DT") IsNot DBNull.Value Then
				' CDate accepts both a date value and date text from the reader.
				v.Creat_DT = CDate(dr("CREAT_DT"))
			Else
				v.Creat_DT = Nothing
			End If
		End If
		If cols.Contains("CREAT_BY") Then
			If dr("CREAT_BY") IsNot DBNull.Value Then
				v.Creat_BY = CStr(dr("CREAT_BY"))
			Else
				v.Creat_BY = Nothing
			End If
		End If
		' The Mod_DT read here is the value the guarded update and delete later compare against;
		' if it is stale, they match no row.
		If cols.Contains("MOD_DT") Then
			If dr("MOD_DT") IsNot DBNull.Value Then
				v.Mod_DT = CDate(dr("MOD_DT"))
			Else
				v.Mod_DT = Nothing
			End If
		End If
		' MOD_BY is loaded here and written by updates, but never set by inserts.
		If cols.Contains("MOD_BY") Then
			If dr("MOD_BY") IsNot DBNull.Value Then
				v.Mod_BY = CStr(dr("MOD_BY"))
			Else
				v.Mod_BY = Nothing
			End If
		End If
		If cols.Contains("ACTIV_YN") Then
			If dr("ACTIV_YN") IsNot DBNull.Value Then
				v.Activ_YN = CStr(dr("ACTIV_YN"))
			Else
				v.Activ_YN = Nothing
			End If
		End If
		If cols.Contains("ADDRESS_TX") Then
			If dr("ADDRESS_TX") IsNot DBNull.Value Then
				v.Address_TX = CStr(dr("ADDRESS_TX"))
			Else
				v.Address_TX = Nothing
			End If
		End If
		If cols.Contains("CITY_TX") Then
			If dr("CITY_TX") IsNot DBNull.Value Then
				v.City_TX = CStr(dr("CITY_TX"))
			Else
				v.City_TX = Nothing
			End If
		End If
		If cols.Contains("STATE_TX") Then
			If dr("STATE_TX") IsNot DBNull.Value Then
				v.State_TX = CStr(dr("STATE_TX"))
			Else
				v.State_TX = Nothing
			End If
		End If
		If cols.Contains("ZIP_TX") Then
			If dr("ZIP_TX") IsNot DBNull.Value Then
				v.Zip_TX = CStr(dr("ZIP_TX"))
			Else
				v.Zip_TX = Nothing
			End If
		End If
		If cols.Contains("COUNTRY_TX") Then
			If dr("COUNTRY_TX") IsNot DBNull.Value Then
				v.Country_TX = CStr(dr("COUNTRY_TX"))
			Else
				v.Country_TX = Nothing
			End If
		End If
		If cols.Contains("PHONE_TX") Then
			If dr("PHONE_TX") IsNot DBNull.Value Then
				v.Phone_TX = CStr(dr("PHONE_TX"))
			Else
				v.Phone_TX = Nothing
			End If
		End If
		If cols.Contains("FAX") Then
			If dr("FAX") IsNot DBNull.Value Then
				v.Fax = CStr(dr("FAX"))
			Else
				v.Fax = Nothing
			End If
		End If
		If cols.Contains("DEFAULT_WAREHOUSE_LOCATION_ID") Then
			If dr("DEFAULT_WAREHOUSE_LOCATION_ID") IsNot DBNull.Value Then
				v.Default_Warehouse_Location_ID = CDec(dr("DEFAULT_WAREHOUSE_LOCATION_ID"))
			Else
				v.Default_Warehouse_Location_ID = Nothing
			End If
		End If
		If cols.Contains("ACCOUNTING_DEPT_ID") Then
			If dr("ACCOUNTING_DEPT_ID") IsNot DBNull.Value Then
				v.Accounting_Dept_ID = CDec(dr("ACCOUNTING_DEPT_ID"))
			Else
				v.Accounting_Dept_ID = Nothing
			End If
		End If
		If cols.Contains("ACCOUNT_SET_ID") Then
			If dr("ACCOUNT_SET_ID") IsNot DBNull.Value Then
				v.Account_Set_ID = CDec(dr("ACCOUNT_SET_ID"))
			Else
				v.Account_Set_ID = Nothing
			End If
		End If
		If cols.Contains("WAREHOUSE_MAILING_NAME_TX") Then
			If dr("WAREHOUSE_MAILING_NAME_TX") IsNot DBNull.Value Then
				v.Warehouse_Mailing_Name_TX = CStr(dr("WAREHOUSE_MAILING_NAME_TX"))
			Else
				v.Warehouse_Mailing_Name_TX = Nothing
			End If
		End If
		' The load is ended before AcceptChanges, so the accepted state includes every assignment
		' above.
		v.EndDataLoad()
		v.AcceptChanges()
	End Sub

	''' <summary>
	''' Saves the collection in one pass when it reports changes. Items flagged IsInserted go
	''' through cmdInsert, other changed items go through the Mod_DT-guarded cmdUpdate, and
	''' unchanged items are skipped. Afterwards, each item in DeletedItems is removed with the same
	''' guard. The connection is opened once for the whole pass and closed in the Finally.
	''' </summary>
	Public Sub Update(ByVal c As LocalWarehouseCollection)
		Try
		' If HasChanges is False, the DeletedItems loop is skipped as well.
		If c.HasChanges Then
			OpenConn(dl)
			For Each v As LocalWarehouse In c
				' IsInserted is checked first, so a new item that also has changes is inserted,
				' never updated.
				If v.IsInserted Then
					' For the numeric and date fields, the test is only whether a value is
					' present; a zero ID is still sent as 0, not NULL.
					If v.Warehouse_ID IsNot Nothing Then
						cmdInsert.Parameters("@P1").Value = v.Warehouse_ID
					Else
						cmdInsert.Parameters("@P1").Value = DBNull.Value
					End If
					' In Visual Basic a Nothing string compares equal to String.Empty, so both
					' Nothing and "" are stored as NULL. An empty text is therefore never saved as
					' an empty string; for example, Notes_TX = "" writes NULL to NOTES_TX.
					If v.Warehouse_Name_TX <> String.Empty Then
						cmdInsert.Parameters("@P2").Value = v.Warehouse_Name_TX
					Else
						cmdInsert.Parameters("@P2").Value = DBNull.Value
					End If
					If v.Warehouse_Address_ID IsNot Nothing Then
						cmdInsert.Parameters("@P3").Value = v.Warehouse_Address_ID
					Else
						cmdInsert.Parameters("@P3").Value = DBNull.Value
					End If
					If v.Warehouse_Phone_ID IsNot Nothing Then
						cmdInsert.Parameters("@P4").Value = v.Warehouse_Phone_ID
					Else
						cmdInsert.Parameters("@P4").Value = DBNull.Value
					End If
					If v.Warehouse_Fax_ID IsNot Nothing Then
						cmdInsert.Parameters("@P5").Value = v.Warehouse_Fax_ID
					Else
						cmdInsert.Parameters("@P5").Value = DBNull.Value
					End If
					If v.Directions_TX <> String.Empty Then
						cmdInsert.Parameters("@P6").Value = v.Directions_TX
					Else
						cmdInsert.Parameters("@P6").Value = DBNull.Value
					End If
					If v.Notes_TX <> String.Empty Then
						cmdInsert.Parameters("@P7").Value = v.Notes_TX
					Else
						cmdInsert.Parameters("@P7").Value = DBNull.Value
					End If
					If v.Creat_BY <> String.Empty Then
						cmdInsert.Parameters("@P8").Value = v.Creat_BY
					Else
						cmdInsert.Parameters("@P8").Value = DBNull.Value
					End If
					If v.Activ_YN <> String.Empty Then
						cmdInsert.Parameters("@P9").Value = v.Activ_YN
					Else
						cmdInsert.Parameters("@P9").Value = DBNull.Value
					End If
					If v.Address_TX <> String.Empty Then
						cmdInsert.Parameters("@P10").Value = v.Address_TX
					Else
						cmdInsert.Parameters("@P10").Value = DBNull.Value
					End If
					If v.City_TX <> String.Empty Then
						cmdInsert.Parameters("@P11").Value = v.City_TX
					Else
						cmdInsert.Parameters("@P11").Value = DBNull.Value
					End If
					If v.State_TX <> String.Empty Then
						cmdInsert.Parameters("@P12").Value = v.State_TX
					Else
						cmdInsert.Parameters("@P12").Value = DBNull.Value
					End If
					If v.Zip_TX <> String.Empty Then
						cmdInsert.Parameters("@P13").Value = v.Zip_TX
					Else
						cmdInsert.Parameters("@P13").Value = DBNull.Value
					End If
					If v.Country_TX <> String.Empty Then
						cmdInsert.Parameters("@P14").Value = v.Country_TX
					Else
						cmdInsert.Parameters("@P14").Value = DBNull.Value
					End If
					If v.Phone_TX <> String.Empty Then
						cmdInsert.Parameters("@P15").Value = v.Phone_TX
					Else
						cmdInsert.Parameters("@P15").Value = DBNull.Value
					End If
					If v.Fax <> String.Empty Then
						cmdInsert.Parameters("@P16").Value = v.Fax
					Else
						cmdInsert.Parameters("@P16").Value = DBNull.Value
					End If
					If v.Default_Warehouse_Location_ID IsNot Nothing Then
						cmdInsert.Parameters("@P17").Value = v.Default_Warehouse_Location_ID
					Else
						cmdInsert.Parameters("@P17").Value = DBNull.Value
					End If
					If v.Accounting_Dept_ID IsNot Nothing Then
						cmdInsert.Parameters("@P18").Value = v.Accounting_Dept_ID
					Else
						cmdInsert.Parameters("@P18").Value = DBNull.Value
					End If
					If v.Account_Set_ID IsNot Nothing Then
						cmdInsert.Parameters("@P19").Value = v.Account_Set_ID
					Else
						cmdInsert.Parameters("@P19").Value = DBNull.Value
					End If
					If v.Warehouse_Mailing_Name_TX <> String.Empty Then
						cmdInsert.Parameters("@P20").Value = v.Warehouse_Mailing_Name_TX
					Else
						cmdInsert.Parameters("@P20").Value = DBNull.Value
					End If

					' ReReadRow then looks the new row up by v.Warehouse_ID, so the reread finds
					' it only when the item carried its key.
					executeCRUD(cmdInsert, dl)
					' Rereading after an insert brings the database-set CREAT_DT and Mod_DT into
					' the object; without it, v.Mod_DT keeps its old value and a later guarded
					' update or delete of this item matches nothing.
					If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then ReReadRow(v)
				ElseIf v.HasChanges Then
					If v.Warehouse_Name_TX <> String.Empty Then
						cmdUpdate.Parameters("@P1").Value = v.Warehouse_Name_TX
					Else
						cmdUpdate.Parameters("@P1").Value = DBNull.Value
					End If
					If v.Warehouse_Address_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P2").Value = v.Warehouse_Address_ID
					Else
						cmdUpdate.Parameters("@P2").Value = DBNull.Value
					End If
					If v.Warehouse_Phone_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P3").Value = v.Warehouse_Phone_ID
					Else
						cmdUpdate.Parameters("@P3").Value = DBNull.Value
					End If
					If v.Warehouse_Fax_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P4").Value = v.Warehouse_Fax_ID
					Else
						cmdUpdate.Parameters("@P4").Value = DBNull.Value
					End If
					If v.Directions_TX <> String.Empty Then
						cmdUpdate.Parameters("@P5").Value = v.Directions_TX
					Else
						cmdUpdate.Parameters("@P5").Value = DBNull.Value
					End If
					If v.Notes_TX <> String.Empty Then
						cmdUpdate.Parameters("@P6").Value = v.Notes_TX
					Else
						cmdUpdate.Parameters("@P6").Value = DBNull.Value
					End If
					' Updates send Creat_DT from the object, while inserts let SQLite set it.
					If v.Creat_DT IsNot Nothing Then
						cmdUpdate.Parameters("@P7").Value = v.Creat_DT
					Else
						cmdUpdate.Parameters("@P7").Value = DBNull.Value
					End If
					If v.Creat_BY <> String.Empty Then
						cmdUpdate.Parameters("@P8").Value = v.Creat_BY
					Else
						cmdUpdate.Parameters("@P8").Value = DBNull.Value
					End If
					' MOD_BY comes from the object; the insert path never sets it.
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
					If v.Address_TX <> String.Empty Then
						cmdUpdate.Parameters("@P11").Value = v.Address_TX
					Else
						cmdUpdate.Parameters("@P11").Value = DBNull.Value
					End If
					If v.City_TX <> String.Empty Then
						cmdUpdate.Parameters("@P12").Value = v.City_TX
					Else
						cmdUpdate.Parameters("@P12").Value = DBNull.Value
					End If
					If v.State_TX <> String.Empty Then
						cmdUpdate.Parameters("@P13").Value = v.State_TX
					Else
						cmdUpdate.Parameters("@P13").Value = DBNull.Value
					End If
					If v.Zip_TX <> String.Empty Then
						cmdUpdate.Parameters("@P14").Value = v.Zip_TX
					Else
						cmdUpdate.Parameters("@P14").Value = DBNull.Value
					End If
					If v.Country_TX <> String.Empty Then
						cmdUpdate.Parameters("@P15").Value = v.Country_TX
					Else
						cmdUpdate.Parameters("@P15").Value = DBNull.Value
					End If
					If v.Phone_TX <> String.Empty Then
						cmdUpdate.Parameters("@P16").Value = v.Phone_TX
					Else
						cmdUpdate.Parameters("@P16").Value = DBNull.Value
					End If
					If v.Fax <> String.Empty Then
						cmdUpdate.Parameters("@P17").Value = v.Fax
					Else
						cmdUpdate.Parameters("@P17").Value = DBNull.Value
					End If
					If v.Default_Warehouse_Location_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P18").Value = v.Default_Warehouse_Location_ID
					Else
						cmdUpdate.Parameters("@P18").Value = DBNull.Value
					End If
					If v.Accounting_Dept_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P19").Value = v.Accounting_Dept_ID
					Else
						cmdUpdate.Parameters("@P19").Value = DBNull.Value
					End If
					If v.Account_Set_ID IsNot Nothing Then
						cmdUpdate.Parameters("@P20").Value = v.Account_Set_ID
					Else
						cmdUpdate.Parameters("@P20").Value = DBNull.Value
					End If
					If v.Warehouse_Mailing_Name_TX <> String.Empty Then
						cmdUpdate.Parameters("@P21").Value = v.Warehouse_Mailing_Name_TX
					Else
						cmdUpdate.Parameters("@P21").Value = DBNull.Value
					End If
					' @P22 and @P23 form the concurrency guard: they must be the key and the
					' Mod_DT as last read from the database.
					cmdUpdate.Parameters("@P22").Value = v.Warehouse_ID
					cmdUpdate.Parameters("@P23").Value = v.Mod_DT
					executeCRUD(cmdUpdate, dl)
					' Rereading refreshes Mod_DT to the value the update just stamped, so a second
					' save of the same item still passes the guard.
					If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then ReReadRow(v)
				End If
			Next
			' Deletes run only after all inserts and updates, using each deleted item's loaded key
			' and Mod_DT; a row edited elsewhere since loading stays in the table.
			For Each v As LocalWarehouse In c.DeletedItems
				cmdDelete.Parameters("@P1").Value = v.Warehouse_ID
				cmdDelete.Parameters("@P2").Value = v.Mod_DT
				executeCRUD(cmdDelete, dl)
			Next
			' The list is cleared only after every delete has run. If one throws, the Finally
			' closes the connection and the list keeps all its items, including those already
			' deleted.
			c.DeletedItems.Clear()
		End If
		Finally
		' Runs whether the pass succeeded, failed, or had nothing to write.
		CloseConn(dl)
		End Try
	End Sub

	''' <summary>
	''' Writes every changed item without the Mod_DT guard. It first updates the row by Warehouse_ID
	''' alone and, if that update raises DBConcurrencyException, inserts the item instead. Any other
	''' exception propagates and ends the loop, with CloseConn still run. DeletedItems are neither
	''' processed nor cleared here.
	''' </summary>
	Public Sub ForceUpdateOrInsert(ByVal c As LocalWarehouseCollection)
		If c.HasChanges Then
			' The connection is opened only when there are changes and before the Try, so
			' CloseConn is paired only with a successful open.
			OpenConn(dl)
			Try
			For Each v As LocalWarehouse In c
				' Unlike Update, IsInserted is not consulted; new and edited items both try the
				' update first.
				If v.HasChanges Then
					Try
						If v.Warehouse_Name_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P1").Value = v.Warehouse_Name_TX
						Else
							cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
						End If
						If v.Warehouse_Address_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P2").Value = v.Warehouse_Address_ID
						Else
							cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
						End If
						If v.Warehouse_Phone_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P3").Value = v.Warehouse_Phone_ID
						Else
							cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
						End If
						If v.Warehouse_Fax_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P4").Value = v.Warehouse_Fax_ID
						Else
							cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
						End If
						If v.Directions_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P5").Value = v.Directions_TX
						Else
							cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
						End If
						If v.Notes_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P6").Value = v.Notes_TX
						Else
							cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
						End If
						If v.Creat_DT IsNot Nothing Then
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
						If v.Address_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P11").Value = v.Address_TX
						Else
							cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
						End If
						If v.City_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P12").Value = v.City_TX
						Else
							cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
						End If
						If v.State_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P13").Value = v.State_TX
						Else
							cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
						End If
						If v.Zip_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P14").Value = v.Zip_TX
						Else
							cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
						End If
						If v.Country_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P15").Value = v.Country_TX
						Else
							cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
						End If
						If v.Phone_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P16").Value = v.Phone_TX
						Else
							cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
						End If
						If v.Fax <> String.Empty Then
							cmdForceUpdate.Parameters("@P17").Value = v.Fax
						Else
							cmdForceUpdate.Parameters("@P17").Value = DBNull.Value
						End If
						If v.Default_Warehouse_Location_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P18").Value = v.Default_Warehouse_Location_ID
						Else
							cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
						End If
						If v.Accounting_Dept_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P19").Value = v.Accounting_Dept_ID
						Else
							cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
						End If
						If v.Account_Set_ID IsNot Nothing Then
							cmdForceUpdate.Parameters("@P20").Value = v.Account_Set_ID
						Else
							cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
						End If
						If v.Warehouse_Mailing_Name_TX <> String.Empty Then
							cmdForceUpdate.Parameters("@P21").Value = v.Warehouse_Mailing_Name_TX
						Else
							cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
						End If
						' No @P23 here: the where clause matches on the key only.
						cmdForceUpdate.Parameters("@P22").Value = v.Warehouse_ID

						executeCRUD(cmdForceUpdate, dl)
						If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then ReReadRow(v)
					Catch ex As DBConcurrencyException
						If v.Warehouse_ID IsNot Nothing Then
							cmdInsert.Parameters("@P1").Value = v.Warehouse_ID
						Else
							cmdInsert.Parameters("@P1").Value = DBNull.Value
						End If
						If v.Warehouse_Name_TX <> String.Empty Then
							cmdInsert.Parameters("@P2").Value = v.Warehouse_Name_TX
						Else
							cmdInsert.Parameters("@P2").Value = DBNull.Value
						End If
						If v.Warehouse_Address_ID IsNot Nothing Then
							cmdInsert.Parameters("@P3").Value = v.Warehouse_Address_ID
						Else
							cmdInsert.Parameters("@P3").Value = DBNull.Value
						End If
						If v.Warehouse_Phone_ID IsNot Nothing Then
							cmdInsert.Parameters("@P4").Value = v.Warehouse_Phone_ID
						Else
							cmdInsert.Parameters("@P4").Value = DBNull.Value
						End If
						If v.Warehouse_Fax_ID IsNot Nothing Then
							cmdInsert.Parameters("@P5").Value = v.Warehouse_Fax_ID
						Else
							cmdInsert.Parameters("@P5").Value = DBNull.Value
						End If
						If v.Directions_TX <> String.Empty Then
							cmdInsert.Parameters("@P6").Value = v.Directions_TX
						Else
							cmdInsert.Parameters("@P6").Value = DBNull.Value
						End If
						If v.Notes_TX <> String.Empty Then
							cmdInsert.Parameters("@P7").Value = v.Notes_TX
						Else
							cmdInsert.Parameters("@P7").Value = DBNull.Value
						End If
						If v.Creat_BY <> String.Empty Then
							cmdInsert.Parameters("@P8").Value = v.Creat_BY
						Else
							cmdInsert.Parameters("@P8").Value = DBNull.Value
						End If
						If v.Activ_YN <> String.Empty Then
							cmdInsert.Parameters("@P9").Value = v.Activ_YN
						Else
							cmdInsert.Parameters("@P9").Value = DBNull.Value
						End If
						If v.Address_TX <> String.Empty Then
							cmdInsert.Parameters("@P10").Value = v.Address_TX
						Else
							cmdInsert.Parameters("@P10").Value = DBNull.Value
						End If
						If v.City_TX <> String.Empty Then
							cmdInsert.Parameters("@P11").Value = v.City_TX
						Else
							cmdInsert.Parameters("@P11").Value = DBNull.Value
						End If
						If v.State_TX <> String.Empty Then
							cmdInsert.Parameters("@P12").Value = v.State_TX
						Else
							cmdInsert.Parameters("@P12").Value = DBNull.Value
						End If
						If v.Zip_TX <> String.Empty Then
							cmdInsert.Parameters("@P13").Value = v.Zip_TX
						Else
							cmdInsert.Parameters("@P13").Value = DBNull.Value
						End If
						If v.Country_TX <> String.Empty Then
							cmdInsert.Parameters("@P14").Value = v.Country_TX
						Else
							cmdInsert.Parameters("@P14").Value = DBNull.Value
						End If
						If v.Phone_TX <> String.Empty Then
							cmdInsert.Parameters("@P15").Value = v.Phone_TX
						Else
							cmdInsert.Parameters("@P15").Value = DBNull.Value
						End If
						If v.Fax <> String.Empty Then
							cmdInsert.Parameters("@P16").Value = v.Fax
						Else
							cmdInsert.Parameters("@P16").Value = DBNull.Value
						End If
						If v.Default_Warehouse_Location_ID IsNot Nothing Then
							cmdInsert.Parameters("@P17").Value = v.Default_Warehouse_Location_ID
						Else
							cmdInsert.Parameters("@P17").Value = DBNull.Value
						End If
						If v.Accounting_Dept_ID IsNot Nothing Then
							cmdInsert.Parameters("@P18").Value = v.Accounting_Dept_ID
						Else
							cmdInsert.Parameters("@P18").Value = DBNull.Value
						End If
						If v.Account_Set_ID IsNot Nothing Then
							cmdInsert.Parameters("@P19").Value = v.Account_Set_ID
						Else
							cmdInsert.Parameters("@P19").Value = DBNull.Value
						End If
						If v.Warehouse_Mailing_Name_TX <> String.Empty Then
							cmdInsert.Parameters("@P20").Value = v.Warehouse_Mailing_Name_TX
						Else
							cmdInsert.Parameters("@P20").Value = DBNull.Value
						End If

						' The fallback insert gets the same reread as the other write paths when
						' UpdateRowWithDBValuesAfterInsertOrUpdate is True.
						executeCRUD(cmdInsert, dl)
						If UpdateRowWithDBValuesAfterInsertOrUpdate = True Then ReReadRow(v)
					End Try
				End If
			Next
			Finally
			CloseConn(dl)
			End Try
		End If
	End Sub

	''' <summary>
	''' Inserts every item of the collection with cmdInsert, without checking IsInserted or
	''' HasChanges. DeletedItems are ignored and no reread follows, so the objects keep their own
	''' Mod_DT rather than the time SQLite stored.
	''' </summary>
	Public Sub ForceInsert(ByVal c As LocalWarehouseCollection)
		' Opened before the Try, so if opening fails, CloseConn is not called.
		OpenConn(dl)
		Try
		For Each v As LocalWarehouse In c
			If v.Warehouse_ID IsNot Nothing Then
				cmdInsert.Parameters("@P1").Value = v.Warehouse_ID
			Else
				cmdInsert.Parameters("@P1").Value = DBNull.Value
			End If
			If v.Warehouse_Name_TX <> String.Empty Then
				cmdInsert.Parameters("@P2").Value = v.Warehouse_Name_TX
			Else
				cmdInsert.Parameters("@P2").Value = DBNull.Value
			End If
			If v.Warehouse_Address_ID IsNot Nothing Then
				cmdInsert.Parameters("@P3").Value = v.Warehouse_Address_ID
			Else
				cmdInsert.Parameters("@P3").Value = DBNull.Value
			End If
			If v.Warehouse_Phone_ID IsNot Nothing Then
				cmdInsert.Parameters("@P4").Value = v.Warehouse_Phone_ID
			Else
				cmdInsert.Parameters("@P4").Value = DBNull.Value
			End If
			If v.Warehouse_Fax_ID IsNot Nothing Then
				cmdInsert.Parameters("@P5").Value = v.Warehouse_Fax_ID
			Else
				cmdInsert.Parameters("@P5").Value = DBNull.Value
			End If
			If v.Directions_TX <> String.Empty Then
				cmdInsert.Parameters("@P6").Value = v.Directions_TX
			Else
				cmdInsert.Parameters("@P6").Value = DBNull.Value
			End If
			If v.Notes_TX <> String.Empty Then
				cmdInsert.Parameters("@P7").Value = v.Notes_TX
			Else
				cmdInsert.Parameters("@P7").Value = DBNull.Value
			End If
			If v.Creat_BY <> String.Empty Then
				cmdInsert.Parameters("@P8").Value = v.Creat_BY
			Else
				cmdInsert.Parameters("@P8").Value = DBNull.Value
			End If
			If v.Activ_YN <> String.Empty Then
				cmdInsert.Parameters("@P9").Value = v.Activ_YN
			Else
				cmdInsert.Parameters("@P9").Value = DBNull.Value
			End If
			If v.Address_TX <> String.Empty Then
				cmdInsert.Parameters("@P10").Value = v.Address_TX
			Else
				cmdInsert.Parameters("@P10").Value = DBNull.Value
			End If
			If v.City_TX <> String.Empty Then
				cmdInsert.Parameters("@P11").Value = v.City_TX
			Else
				cmdInsert.Parameters("@P11").Value = DBNull.Value
			End If
			If v.State_TX <> String.Empty Then
				cmdInsert.Parameters("@P12").Value = v.State_TX
			Else
				cmdInsert.Parameters("@P12").Value = DBNull.Value
			End If
			If v.Zip_TX <> String.Empty Then
				cmdInsert.Parameters("@P13").Value = v.Zip_TX
			Else
				cmdInsert.Parameters("@P13").Value = DBNull.Value
			End If
			If v.Country_TX <> String.Empty Then
				cmdInsert.Parameters("@P14").Value = v.Country_TX
			Else
				cmdInsert.Parameters("@P14").Value = DBNull.Value
			End If
			If v.Phone_TX <> String.Empty Then
				cmdInsert.Parameters("@P15").Value = v.Phone_TX
			Else
				cmdInsert.Parameters("@P15").Value = DBNull.Value
			End If
			If v.Fax <> String.Empty Then
				cmdInsert.Parameters("@P16").Value = v.Fax
			Else
				cmdInsert.Parameters("@P16").Value = DBNull.Value
			End If
			If v.Default_Warehouse_Location_ID IsNot Nothing Then
				cmdInsert.Parameters("@P17").Value = v.Default_Warehouse_Location_ID
			Else
				cmdInsert.Parameters("@P17").Value = DBNull.Value
			End If
			If v.Accounting_Dept_ID IsNot Nothing Then
				cmdInsert.Parameters("@P18").Value = v.Accounting_Dept_ID
			Else
				cmdInsert.Parameters("@P18").Value = DBNull.Value
			End If
			If v.Account_Set_ID IsNot Nothing Then
				cmdInsert.Parameters("@P19").Value = v.Account_Set_ID
			Else
				cmdInsert.Parameters("@P19").Value = DBNull.Value
			End If
			If v.Warehouse_Mailing_Name_TX <> String.Empty Then
				cmdInsert.Parameters("@P20").Value = v.Warehouse_Mailing_Name_TX
			Else
				cmdInsert.Parameters("@P20").Value = DBNull.Value
			End If

			' Items are inserted one by one. An exception stops the loop and keeps the rows already
			' inserted. CloseConn still runs in the Finally.
			executeCRUD(cmdInsert, dl)
		Next
		Finally
		CloseConn(dl)
		End Try
	End Sub

	''' <summary>
	''' Empties the whole Warehouse table with a command created for this call, outside the prepared
	''' fields. No collection is touched, so loaded objects and any DeletedItems still describe the
	''' removed rows.
	''' </summary>
	Public Sub DeleteAll()
		Dim cmdDeleteAll As New SQLiteCommand
		' There is no where clause: every row is removed, regardless of Mod_DT.
		cmdDeleteAll.CommandText = "delete from [Warehouse]"
		cmdDeleteAll.Connection = dl.GetConn()
		OpenConn(dl)
		Try
		' executeCRUD is given the IDBConn here too, as with the prepared commands.
		executeCRUD(cmdDeleteAll, dl)
		Finally
		CloseConn(dl)
		End Try
	End Sub
End Class
