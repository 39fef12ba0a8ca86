' Maps rows of the SQLite [Vendors] table onto LocalVendors objects and writes those objects'
' changes back. The constructor builds the parameterized insert, update, forced-update, delete and
' single-row reread commands once. The public methods then fill those commands' named parameters
' for each object and pass them to executeCrud on the shared IDBConn. Query loads and ReReadRow
' both map rows through LoadObjectData, so a refreshed object is filled the same way as a newly
' loaded one. Update matches its updates and deletes on Vendor_ID plus the Mod_DT last read.
' ForceUpdateOrInsert matches on Vendor_ID alone and inserts the row instead when the update
' raises DBConcurrencyException.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data.Common
Imports System.Data.SQLite
Imports GalriVik

''' <summary>
''' Vendor data access built on BaseQuery, which supplies SelectStr, GroupBy,
''' UpdateRowWithDBValuesAfterInsertOrUpdate and the OpenConn, CloseConn, getDataReader, executeCrud
''' and DataReaderComplete helpers used below. The command objects are fields that every call
''' reuses. Each call overwrites the parameter values the previous call left, so an instance serves
''' one call at a time.
''' </summary>
Friend Class daoLocalVendors : Inherits BaseQuery
	''' <summary>
	''' Connection source handed to the constructor. Every prepared command is bound to its GetConn
	''' result, and it is passed to each BaseQuery helper.
	''' </summary>
	Private dl As IDBConn
	Private cmdSelect As New SQLiteCommand
	''' <summary>
	''' Insert command. Its placeholders are numbered from its own column list, so they do not line
	''' up with the update commands' numbers.
	''' </summary>
	Private cmdInsert As New SQLiteCommand
	''' <summary>
	''' Optimistic update: it changes a row only while both Vendor_ID and Mod_DT still equal the
	''' values the object carries.
	''' </summary>
	Private cmdUpdate As New SQLiteCommand
	Private cmdDelete As New SQLiteCommand
  ''' <summary>
  ''' Same SET list and numbering as cmdUpdate, but matched on Vendor_ID alone, so it overwrites the
  ''' row whatever its current Mod_DT is.
  ''' </summary>
  Private cmdForceUpdate As New SQLiteCommand
  ''' <summary>
  ''' Looks up one vendor by id so ReReadRow can refresh an object from its stored row.
  ''' </summary>
  Private cmdReReadRow as new SQLiteCommand

  Public Sub New (ByVal cDl As IDBConn)
    dl = cDl
    SelectStr = "Select * from [Vendors]"
    ' CREAT_DT and MOD_DT take SQLite's local clock rather than object values, so the placeholder
    ' numbers skip those columns. CREAT_BY is therefore @P6 even though it is the seventh column,
    ' and ACTIV_YN is @P7 in the ninth. MOD_BY is not in the column list, so an inserted row gets
    ' no MOD_BY from this statement.
    cmdInsert.CommandText = " insert into [Vendors](VENDOR_ID,VENDOR_NAME_TX,VENDOR_YN,MFG_YN,NOTES_TX,CREAT_DT,CREAT_BY,MOD_DT,ACTIV_YN,ADDRESS_TX,CITY_TX,STATE_TX,ZIP_TX,COUNTRY_TX,REF_ADDRESS_CD,HOME_PHONE,CELL_PHONE,FAX_PHONE,EMAIL_TX,WEB_TX,MFG_TYPE_CD,NAME_TX,DEFAULT_TERMS_ID,ADDRESS_ID,VENDOR_ACCOUNT_TX,ACCOUNTING_LINK_ID,LAST_SYNC_DT,IMPORT_USERNAME_TX,IMPORT_PASSWORD_TX,IMPORT_CODE_TX,DEFAULT_PAYTO_VENDOR_ID) values (@P1,@P2,@P3,@P4,@P5,DATETIME('now', 'localtime'),@P6,DATETIME('now', 'localtime'),@P7,@P8,@P9,@P10,@P11,@P12,@P13,@P14,@P15,@P16,@P17,@P18,@P19,@P20,@P21,@P22,@P23,@P24,@P25,@P26,@P27,@P28,@P29)"
    ' Thirty column values come first, then @P31 for Vendor_ID and @P32 for the expected Mod_DT.
    ' The statement itself resets Mod_DT to local now. After a successful update the stored Mod_DT
    ' therefore differs from the object's until the row is read back. CREAT_DT and CREAT_BY are
    ' written from the object, so whatever the object holds for them replaces the stored values.
    cmdUpdate.CommandText = "update [Vendors] set VENDOR_NAME_TX = @P1, VENDOR_YN = @P2, MFG_YN = @P3, NOTES_TX = @P4, CREAT_DT = @P5, CREAT_BY = @P6, MOD_BY = @P7, ACTIV_YN = @P8, ADDRESS_TX = @P9, CITY_TX = @P10, STATE_TX = @P11, ZIP_TX = @P12, COUNTRY_TX = @P13, REF_ADDRESS_CD = @P14, HOME_PHONE = @P15, CELL_PHONE = @P16, FAX_PHONE = @P17, EMAIL_TX = @P18, WEB_TX = @P19, MFG_TYPE_CD = @P20, NAME_TX = @P21, DEFAULT_TERMS_ID = @P22, ADDRESS_ID = @P23, VENDOR_ACCOUNT_TX = @P24, ACCOUNTING_LINK_ID = @P25, LAST_SYNC_DT = @P26, IMPORT_USERNAME_TX = @P27, IMPORT_PASSWORD_TX = @P28, IMPORT_CODE_TX = @P29, DEFAULT_PAYTO_VENDOR_ID = @P30, Mod_DT = DATETIME('now', 'localtime') where Vendor_ID = @P31 And Mod_DT = @P32"
    ' Keeps exactly cmdUpdate's SET list and @P1 to @P30 numbering, so the two parameter blocks
    ' match. The where clause drops Mod_DT, so there is no @P32.
    cmdForceUpdate.CommandText = "update [Vendors] set VENDOR_NAME_TX = @P1, VENDOR_YN = @P2, MFG_YN = @P3, NOTES_TX = @P4, CREAT_DT = @P5, CREAT_BY = @P6, MOD_BY = @P7, ACTIV_YN = @P8, ADDRESS_TX = @P9, CITY_TX = @P10, STATE_TX = @P11, ZIP_TX = @P12, COUNTRY_TX = @P13, REF_ADDRESS_CD = @P14, HOME_PHONE = @P15, CELL_PHONE = @P16, FAX_PHONE = @P17, EMAIL_TX = @P18, WEB_TX = @P19, MFG_TYPE_CD = @P20, NAME_TX = @P21, DEFAULT_TERMS_ID = @P22, ADDRESS_ID = @P23, VENDOR_ACCOUNT_TX = @P24, ACCOUNTING_LINK_ID = @P25, LAST_SYNC_DT = @P26, IMPORT_USERNAME_TX = @P27, IMPORT_PASSWORD_TX = @P28, IMPORT_CODE_TX = @P29, DEFAULT_PAYTO_VENDOR_ID = @P30, Mod_DT = DATETIME('now', 'localtime') where Vendor_ID = @P31"
    ' Uses the same Vendor_ID plus Mod_DT guard as cmdUpdate, so a row that changed after the
    ' object was read is left in place.
    cmdDelete.CommandText = "delete from [Vendors] where Vendor_ID = @P1 And Mod_DT = @P2"
    ' With the constructor's SelectStr this reads "Select * from [Vendors] where
    ' [Vendors].Vendor_ID = @P1". Every column comes back, so LoadObjectData refreshes every
    ' property.
    cmdReReadRow.CommandText = selectstr + " where [Vendors].Vendor_ID = @P1"

    ' Parameters are added by name with no declared type. Values are later assigned through these
    ' same names, so each name must match its placeholder in the command text. The trailing notes
    ' give the column each one binds.
    cmdInsert.Parameters.Add(New SQLiteParameter("@P1")) 'Vendor_ID
    cmdInsert.Parameters.Add(New SQLiteParameter("@P2")) 'Vendor_Name_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P3")) 'Vendor_YN
    cmdInsert.Parameters.Add(New SQLiteParameter("@P4")) 'Mfg_YN
    cmdInsert.Parameters.Add(New SQLiteParameter("@P5")) 'Notes_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P6")) 'Creat_BY
    cmdInsert.Parameters.Add(New SQLiteParameter("@P7")) 'Activ_YN
    cmdInsert.Parameters.Add(New SQLiteParameter("@P8")) 'Address_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P9")) 'City_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P10")) 'State_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P11")) 'Zip_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P12")) 'Country_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P13")) 'Ref_Address_CD
    cmdInsert.Parameters.Add(New SQLiteParameter("@P14")) 'Home_Phone
    cmdInsert.Parameters.Add(New SQLiteParameter("@P15")) 'Cell_Phone
    cmdInsert.Parameters.Add(New SQLiteParameter("@P16")) 'Fax_Phone
    cmdInsert.Parameters.Add(New SQLiteParameter("@P17")) 'Email_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P18")) 'Web_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P19")) 'Mfg_Type_CD
    cmdInsert.Parameters.Add(New SQLiteParameter("@P20")) 'Name_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P21")) 'Default_Terms_ID
    cmdInsert.Parameters.Add(New SQLiteParameter("@P22")) 'Address_ID
    cmdInsert.Parameters.Add(New SQLiteParameter("@P23")) 'Vendor_Account_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P24")) 'Accounting_Link_ID
    cmdInsert.Parameters.Add(New SQLiteParameter("@P25")) 'Last_Sync_DT
    cmdInsert.Parameters.Add(New SQLiteParameter("@P26")) 'Import_Username_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P27")) 'Import_Password_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P28")) 'Import_Code_TX
    cmdInsert.Parameters.Add(New SQLiteParameter("@P29")) 'Default_PayTo_Vendor_ID

    ' The update numbering starts at the name column: Vendor_Name_TX is @P1 here but @P2 in
    ' cmdInsert, because the key and concurrency values come last in the update.
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P1")) 'Vendor_Name_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P2")) 'Vendor_YN
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P3")) 'Mfg_YN
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P4")) 'Notes_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P5")) 'Creat_DT
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P6")) 'Creat_BY
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P7")) 'Mod_BY
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P8")) 'Activ_YN
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P9")) 'Address_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P10")) 'City_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P11")) 'State_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P12")) 'Zip_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P13")) 'Country_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P14")) 'Ref_Address_CD
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P15")) 'Home_Phone
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P16")) 'Cell_Phone
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P17")) 'Fax_Phone
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P18")) 'Email_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P19")) 'Web_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P20")) 'Mfg_Type_CD
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P21")) 'Name_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P22")) 'Default_Terms_ID
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P23")) 'Address_ID
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P24")) 'Vendor_Account_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P25")) 'Accounting_Link_ID
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P26")) 'Last_Sync_DT
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P27")) 'Import_Username_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P28")) 'Import_Password_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P29")) 'Import_Code_TX
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P30")) 'Default_PayTo_Vendor_ID
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P31")) 'Vendor_ID
    ' Holds the Mod_DT the object was read with and appears only in the where clause.
    cmdUpdate.Parameters.Add(New SQLiteParameter("@P32")) 'Mod_DT

    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P1")) 'Vendor_Name_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P2")) 'Vendor_YN
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P3")) 'Mfg_YN
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P4")) 'Notes_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P5")) 'Creat_DT
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P6")) 'Creat_BY
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P7")) 'Mod_BY
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P8")) 'Activ_YN
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P9")) 'Address_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P10")) 'City_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P11")) 'State_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P12")) 'Zip_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P13")) 'Country_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P14")) 'Ref_Address_CD
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P15")) 'Home_Phone
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P16")) 'Cell_Phone
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P17")) 'Fax_Phone
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P18")) 'Email_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P19")) 'Web_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P20")) 'Mfg_Type_CD
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P21")) 'Name_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P22")) 'Default_Terms_ID
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P23")) 'Address_ID
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P24")) 'Vendor_Account_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P25")) 'Accounting_Link_ID
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P26")) 'Last_Sync_DT
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P27")) 'Import_Username_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P28")) 'Import_Password_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P29")) 'Import_Code_TX
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P30")) 'Default_PayTo_Vendor_ID
    ' There is no Mod_DT parameter, matching cmdForceUpdate's where clause.
    cmdForceUpdate.Parameters.Add(New SQLiteParameter("@P31")) 'Vendor_ID

    ' The only parameter of the reread: the Vendor_ID being looked up.
    cmdReReadRow.Parameters.Add(New SQLiteParameter("@P1"))
    cmdDelete.Parameters.Add(New SQLiteParameter("@P1")) 'Vendor_ID
    cmdDelete.Parameters.Add(New SQLiteParameter("@P2")) 'Mod_DT

    cmdSelect.Connection = cDl.GetConn
    cmdInsert.Connection = cDl.GetConn
    cmdUpdate.Connection = cDl.GetConn
    cmdDelete.Connection = cDl.GetConn
    cmdForceUpdate.Connection = cDl.GetConn
    cmdReReadRow.Connection = cDl.GetConn

  End Sub
  ''' <summary>
  ''' Read LocalVendors objects from the database that match the query given.
  ''' </summary>
  ''' <param name="c">LocalVendors collection receiving objects read.</param>
  Public Sub LoadLocalVendorss(ByVal c As LocalVendorsCollection)
    ' A query generator turns the collection's query description into an executable command for
    ' this load.
    Dim qg As New SqliteQueryGenerator
    ' A query with no select text uses the constructor's full-table select. A query that supplies
    ' its own select keeps it, even if it names only some columns.
    If c.Query.DataQuery.SelectStr = String.Empty Then
      c.Query.DataQuery.SelectStr = SelectStr
    End If
    ' The class-level GroupBy fills in only when the query has none of its own. The query's own
    ' grouping is never replaced.
    If c.Query.DataQuery.GroupBy = String.Empty And GroupBy <> String.Empty Then
      c.Query.DataQuery.GroupBy = GroupBy
    End If
    Dim cmd As DbCommand = qg.GetCommand(c.Query.DataQuery)
    ' The generated command is bound to dl's connection before the reader is opened.
    cmd.Connection = dl.GetConn
    Dim dr As DbDataReader = getDataReader(cmd, dl)
    Try
    ' Column names are taken from the result schema and upper-cased once per result, so
    ' LoadObjectData can test them against its upper-case names. For example, "select vendor_id,
    ' name_tx from Vendors" gives cols {"VENDOR_ID", "NAME_TX"}, and every other property is then
    ' set to Nothing.
    Dim drSchema As DataTable = dr.GetSchemaTable
    Dim cols As New List(Of String)
    For Each drow As DataRow In drSchema.Rows
      cols.Add(drow("ColumnName").ToUpper)
    Next
    Do While dr.Read
      ' Each row first gets a new object from the collection, then has its values mapped. An empty
      ' result adds no objects.
      Dim obj As LocalVendors = c.NewLocalVendors(False)
      LoadObjectData(dr, obj, cols)
    Loop
    Finally
    ' Completes the reader and its command even if an exception escaped the loop above.
    DataReaderComplete(dr, cmd)
    End Try
  End Sub

  ''' <summary>
  ''' Refreshes one existing object in place from its stored row, keyed by v.Vendor_ID. The write
  ''' methods call it when UpdateRowWithDBValuesAfterInsertOrUpdate is set, so the object picks up
  ''' the CREAT_DT and MOD_DT the database assigned. If no row matches, the loop never runs and v
  ''' keeps its values and change state.
  ''' </summary>
  Public Sub ReReadRow(v as LocalVendors)
    cmdReReadRow.Parameters("@P1").Value = v.Vendor_ID
    ' Uses the prepared command and its connection. Update and ForceUpdateOrInsert call this while
    ' their own connection is still open.
    dim dr as DbDataReader = getDataReader(cmdReReadRow, dl)
    Try
    Dim drSchema As DataTable = dr.GetSchemaTable
    Dim cols As New List(Of String)
    For Each drow As DataRow In drSchema.Rows
      cols.Add(drow("ColumnName").ToUpper)
    Next
    ' Every returned row is mapped onto the same object, so if several rows came back, v ends up
    ' holding the last one.
    do while dr.Read
      LoadObjectData(dr, v, cols)
    Loop
    Finally
    ' Completes the reader even when mapping fails.
    DataReaderComplete(dr, cmdReReadRow)
    End Try
  End Sub

  ''' <summary>
  ''' Copies the reader's current row into v. Each property takes the column's value when the column
  ''' is present and not NULL, and Nothing otherwise. A missing column and a NULL therefore look the
  ''' same afterward. Id columns convert with CDec, date columns with CDate, and text columns with
  ''' CStr.
  ''' </summary>
  Private Sub LoadObjectData(ByVal dr As DbDataReader, ByVal v As LocalVendors, ByVal cols As List(Of String))
    ' All property assignments sit between StartDataLoad and EndDataLoad, and AcceptChanges
    ' follows them.
    v.StartDataLoad()
    Dim drSchema As DataTable = dr.GetSchemaTable
    ' AndAlso matters here: the column is indexed only after cols confirms it exists. A reader
    ' indexed by an unknown name throws IndexOutOfRangeException.
    If cols.Contains("VENDOR_ID") AndAlso dr("VENDOR_ID") IsNot DBNull.Value Then
      ' CDec converts whatever numeric type the provider returns for the id; for example, an Int64
      ' of 42 becomes the Decimal 42.
      v.Vendor_ID = CDec(dr("VENDOR_ID"))
    Else
      v.Vendor_ID = Nothing
    End If
    If cols.Contains("VENDOR_NAME_TX") AndAlso dr("VENDOR_NAME_TX") IsNot DBNull.Value Then
      v.Vendor_Name_TX = CStr(dr("VENDOR_NAME_TX"))
    Else
      v.Vendor_Name_TX = Nothing
    End If
    If cols.Contains("VENDOR_YN") AndAlso dr("VENDOR_YN") IsNot DBNull.Value Then
      v.Vendor_YN = CStr(dr("VENDOR_YN"))
    Else
      v.Vendor_YN = Nothing
    End If
    If cols.Contains("MFG_YN") AndAlso dr("MFG_YN") IsNot DBNull.Value Then
      v.Mfg_YN = CStr(dr("MFG_YN"))
    Else
      v.Mfg_YN = Nothing
    End If
    If cols.Contains("NOTES_TX") AndAlso dr("NOTES_TX") IsNot DBNull.Value Then
      v.Notes_TX = CStr(dr("NOTES_TX"))
    Else
      v.Notes_TX = Nothing
    End If
    If cols.Contains("CREAT_DT") AndAlso dr("CREAT_DT") IsNot DBNull.Value Then
      ' CDate accepts either a DateTime value or a date string as the provider returns it.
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
      ' The Mod_DT read here is the value Update and the delete loop later send as @P32 and @P2.
      ' Those statements match only while this value still equals the stored one.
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
    If cols.Contains("ADDRESS_TX") AndAlso dr("ADDRESS_TX") IsNot DBNull.Value Then
      v.Address_TX = CStr(dr("ADDRESS_TX"))
    Else
      v.Address_TX = Nothing
    End If
    If cols.Contains("CITY_TX") AndAlso dr("CITY_TX") IsNot DBNull.Value Then
      v.City_TX = CStr(dr("CITY_TX"))
    Else
      v.City_TX = Nothing
    End If
    If cols.Contains("STATE_TX") AndAlso dr("STATE_TX") IsNot DBNull.Value Then
      v.State_TX = CStr(dr("STATE_TX"))
    Else
      v.State_TX = Nothing
    End If
    If cols.Contains("ZIP_TX") AndAlso dr("ZIP_TX") IsNot DBNull.Value Then
      v.Zip_TX = CStr(dr("ZIP_TX"))
    Else
      v.Zip_TX = Nothing
    End If
    If cols.Contains("COUNTRY_TX") AndAlso dr("COUNTRY_TX") IsNot DBNull.Value Then
      v.Country_TX = CStr(dr("COUNTRY_TX"))
    Else
      v.Country_TX = Nothing
    End If
    If cols.Contains("REF_ADDRESS_CD") AndAlso dr("REF_ADDRESS_CD") IsNot DBNull.Value Then
      v.Ref_Address_CD = CStr(dr("REF_ADDRESS_CD"))
    Else
      v.Ref_Address_CD = Nothing
    End If
    If cols.Contains("HOME_PHONE") AndAlso dr("HOME_PHONE") IsNot DBNull.Value Then
      v.Home_Phone = CStr(dr("HOME_PHONE"))
    Else
      v.Home_Phone = Nothing
    End If
    If cols.Contains("CELL_PHONE") AndAlso dr("CELL_PHONE") IsNot DBNull.Value Then
      v.Cell_Phone = CStr(dr("CELL_PHONE"))
    Else
      v.Cell_Phone = Nothing
    End If
    If cols.Contains("FAX_PHONE") AndAlso dr("FAX_PHONE") IsNot DBNull.Value Then
      v.Fax_Phone = CStr(dr("FAX_PHONE"))
    Else
      v.Fax_Phone = Nothing
    End If
    If cols.Contains("EMAIL_TX") AndAlso dr("EMAIL_TX") IsNot DBNull.Value Then
      v.Email_TX = CStr(dr("EMAIL_TX"))
    Else
      v.Email_TX = Nothing
    End If
    If cols.Contains("WEB_TX") AndAlso dr("WEB_TX") IsNot DBNull.Value Then
      v.Web_TX = CStr(dr("WEB_TX"))
    Else
      v.Web_TX = Nothing
    End If
    If cols.Contains("MFG_TYPE_CD") AndAlso dr("MFG_TYPE_CD") IsNot DBNull.Value Then
      v.Mfg_Type_CD = CStr(dr("MFG_TYPE_CD"))
    Else
      v.Mfg_Type_CD = Nothing
    End If
    If cols.Contains("NAME_TX") AndAlso dr("NAME_TX") IsNot DBNull.Value Then
      v.Name_TX = CStr(dr("NAME_TX"))
    Else
      v.Name_TX = Nothing
    End If
    If cols.Contains("DEFAULT_TERMS_ID") AndAlso dr("DEFAULT_TERMS_ID") IsNot DBNull.Value Then
      v.Default_Terms_ID = CDec(dr("DEFAULT_TERMS_ID"))
    Else
      v.Default_Terms_ID = Nothing
    End If
    If cols.Contains("ADDRESS_ID") AndAlso dr("ADDRESS_ID") IsNot DBNull.Value Then
      v.Address_ID = CDec(dr("ADDRESS_ID"))
    Else
      v.Address_ID = Nothing
    End If
    If cols.Contains("VENDOR_ACCOUNT_TX") AndAlso dr("VENDOR_ACCOUNT_TX") IsNot DBNull.Value Then
      v.Vendor_Account_TX = CStr(dr("VENDOR_ACCOUNT_TX"))
    Else
      v.Vendor_Account_TX = Nothing
    End If
    If cols.Contains("ACCOUNTING_LINK_ID") AndAlso dr("ACCOUNTING_LINK_ID") IsNot DBNull.Value Then
      ' ACCOUNTING_LINK_ID is read as text, unlike the other _ID columns, which go through CDec.
      v.Accounting_Link_ID = CStr(dr("ACCOUNTING_LINK_ID"))
    Else
      v.Accounting_Link_ID = Nothing
    End If
    If cols.Contains("LAST_SYNC_DT") AndAlso dr("LAST_SYNC_DT") IsNot DBNull.Value Then
      v.Last_Sync_DT = CDate(dr("LAST_SYNC_DT"))
    Else
      v.Last_Sync_DT = Nothing
    End If
    If cols.Contains("IMPORT_USERNAME_TX") AndAlso dr("IMPORT_USERNAME_TX") IsNot DBNull.Value Then
      v.Import_Username_TX = CStr(dr("IMPORT_USERNAME_TX"))
    Else
      v.Import_Username_TX = Nothing
    End If
    If cols.Contains("IMPORT_PASSWORD_TX") AndAlso dr("IMPORT_PASSWORD_TX") IsNot DBNull.Value Then
      v.Import_Password_TX = CStr(dr("IMPORT_PASSWORD_TX"))
    Else
      v.Import_Password_TX = Nothing
    End If
    If cols.Contains("IMPORT_CODE_TX") AndAlso dr("IMPORT_CODE_TX") IsNot DBNull.Value Then
      v.Import_Code_TX = CStr(dr("IMPORT_CODE_TX"))
    Else
      v.Import_Code_TX = Nothing
    End If
    If cols.Contains("DEFAULT_PAYTO_VENDOR_ID") AndAlso dr("DEFAULT_PAYTO_VENDOR_ID") IsNot DBNull.Value Then
      v.Default_PayTo_Vendor_ID = CDec(dr("DEFAULT_PAYTO_VENDOR_ID"))
    Else
      v.Default_PayTo_Vendor_ID = Nothing
    End If
    ' Runs only after every property above has been assigned. Update decides what to write from
    ' IsInserted and HasChanges, so the state left by these calls determines whether a loaded
    ' object is written again.
    v.EndDataLoad()
    v.AcceptChanges()
  End Sub


  ''' <summary>
  ''' Writes the collection's pending work in a fixed order: new objects are inserted, changed
  ''' existing objects are updated, then DeletedItems are deleted and the list is cleared. Nothing
  ''' runs when c.HasChanges is false. Objects loaded from a narrower select carry Nothing for the
  ''' columns they lack, and an update writes those columns as NULL.
  ''' </summary>
  Public Sub Update(ByVal c As LocalVendorsCollection)
    Try
    If c.HasChanges Then
      OpenConn(dl)
      ' The collection is walked as Collection(Of LocalVendors). Removed objects are not in it;
      ' they wait in DeletedItems.
      Dim FromVendors As Collection(Of LocalVendors) = c
        For Each v As LocalVendors In FromVendors
          ' IsInserted is tested first, so a new object that also has edits goes through the
          ' insert, not the update.
          If v.IsInserted Then
            If v.Vendor_ID IsNot Nothing Then
              ' The object supplies its own id. Nothing is sent as NULL.
              cmdInsert.Parameters("@P1").Value = v.Vendor_ID
            Else
              cmdInsert.Parameters("@P1").Value = DBNull.Value
            End If
            ' VB's string <> treats Nothing and "" as equal, so both an unset and an empty text
            ' field are stored as NULL. For example, Notes_TX = "" is written as NULL and comes
            ' back as Nothing on the next read.
            If v.Vendor_Name_TX <> String.Empty Then
              cmdInsert.Parameters("@P2").Value = v.Vendor_Name_TX
            Else
              cmdInsert.Parameters("@P2").Value = DBNull.Value
            End If
            If v.Vendor_YN <> String.Empty Then
              cmdInsert.Parameters("@P3").Value = v.Vendor_YN
            Else
              cmdInsert.Parameters("@P3").Value = DBNull.Value
            End If
            If v.Mfg_YN <> String.Empty Then
              cmdInsert.Parameters("@P4").Value = v.Mfg_YN
            Else
              cmdInsert.Parameters("@P4").Value = DBNull.Value
            End If
            If v.Notes_TX <> String.Empty Then
              cmdInsert.Parameters("@P5").Value = v.Notes_TX
            Else
              cmdInsert.Parameters("@P5").Value = DBNull.Value
            End If
            If v.Creat_BY <> String.Empty Then
              cmdInsert.Parameters("@P6").Value = v.Creat_BY
            Else
              cmdInsert.Parameters("@P6").Value = DBNull.Value
            End If
            If v.Activ_YN <> String.Empty Then
              cmdInsert.Parameters("@P7").Value = v.Activ_YN
            Else
              cmdInsert.Parameters("@P7").Value = DBNull.Value
            End If
            If v.Address_TX <> String.Empty Then
              cmdInsert.Parameters("@P8").Value = v.Address_TX
            Else
              cmdInsert.Parameters("@P8").Value = DBNull.Value
            End If
            If v.City_TX <> String.Empty Then
              cmdInsert.Parameters("@P9").Value = v.City_TX
            Else
              cmdInsert.Parameters("@P9").Value = DBNull.Value
            End If
            If v.State_TX <> String.Empty Then
              cmdInsert.Parameters("@P10").Value = v.State_TX
            Else
              cmdInsert.Parameters("@P10").Value = DBNull.Value
            End If
            If v.Zip_TX <> String.Empty Then
              cmdInsert.Parameters("@P11").Value = v.Zip_TX
            Else
              cmdInsert.Parameters("@P11").Value = DBNull.Value
            End If
            If v.Country_TX <> String.Empty Then
              cmdInsert.Parameters("@P12").Value = v.Country_TX
            Else
              cmdInsert.Parameters("@P12").Value = DBNull.Value
            End If
            If v.Ref_Address_CD <> String.Empty Then
              cmdInsert.Parameters("@P13").Value = v.Ref_Address_CD
            Else
              cmdInsert.Parameters("@P13").Value = DBNull.Value
            End If
            If v.Home_Phone <> String.Empty Then
              cmdInsert.Parameters("@P14").Value = v.Home_Phone
            Else
              cmdInsert.Parameters("@P14").Value = DBNull.Value
            End If
            If v.Cell_Phone <> String.Empty Then
              cmdInsert.Parameters("@P15").Value = v.Cell_Phone
            Else
              cmdInsert.Parameters("@P15").Value = DBNull.Value
            End If
            If v.Fax_Phone <> String.Empty Then
              cmdInsert.Parameters("@P16").Value = v.Fax_Phone
            Else
              cmdInsert.Parameters("@P16").Value = DBNull.Value
            End If
            If v.Email_TX <> String.Empty Then
              cmdInsert.Parameters("@P17").Value = v.Email_TX
            Else
              cmdInsert.Parameters("@P17").Value = DBNull.Value
            End If
            If v.Web_TX <> String.Empty Then
              cmdInsert.Parameters("@P18").Value = v.Web_TX
            Else
              cmdInsert.Parameters("@P18").Value = DBNull.Value
            End If
            If v.Mfg_Type_CD <> String.Empty Then
              cmdInsert.Parameters("@P19").Value = v.Mfg_Type_CD
            Else
              cmdInsert.Parameters("@P19").Value = DBNull.Value
            End If
            If v.Name_TX <> String.Empty Then
              cmdInsert.Parameters("@P20").Value = v.Name_TX
            Else
              cmdInsert.Parameters("@P20").Value = DBNull.Value
            End If
            ' Id and date fields are not strings, so they use IsNot Nothing instead of the
            ' empty-string test.
            If v.Default_Terms_ID IsNot Nothing Then
              cmdInsert.Parameters("@P21").Value = v.Default_Terms_ID
            Else
              cmdInsert.Parameters("@P21").Value = DBNull.Value
            End If
            If v.Address_ID IsNot Nothing Then
              cmdInsert.Parameters("@P22").Value = v.Address_ID
            Else
              cmdInsert.Parameters("@P22").Value = DBNull.Value
            End If
            If v.Vendor_Account_TX <> String.Empty Then
              cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
            Else
              cmdInsert.Parameters("@P23").Value = DBNull.Value
            End If
            If v.Accounting_Link_ID <> String.Empty Then
              cmdInsert.Parameters("@P24").Value = v.Accounting_Link_ID
            Else
              cmdInsert.Parameters("@P24").Value = DBNull.Value
            End If
            If v.Last_Sync_DT IsNot Nothing Then
              cmdInsert.Parameters("@P25").Value = v.Last_Sync_DT
            Else
              cmdInsert.Parameters("@P25").Value = DBNull.Value
            End If
            If v.Import_Username_TX <> String.Empty Then
              cmdInsert.Parameters("@P26").Value = v.Import_Username_TX
            Else
              cmdInsert.Parameters("@P26").Value = DBNull.Value
            End If
            If v.Import_Password_TX <> String.Empty Then
              cmdInsert.Parameters("@P27").Value = v.Import_Password_TX
            Else
              cmdInsert.Parameters("@P27").Value = DBNull.Value
            End If
            If v.Import_Code_TX <> String.Empty Then
              cmdInsert.Parameters("@P28").Value = v.Import_Code_TX
            Else
              cmdInsert.Parameters("@P28").Value = DBNull.Value
            End If
            If v.Default_PayTo_Vendor_ID IsNot Nothing Then
              cmdInsert.Parameters("@P29").Value = v.Default_PayTo_Vendor_ID
            Else
              cmdInsert.Parameters("@P29").Value = DBNull.Value
            End If
            ' After the insert, the optional reread copies back the CREAT_DT and MOD_DT set by
            ' DATETIME('now', 'localtime'). Without it, the object keeps whatever Mod_DT it had
            ' before.
            executeCrud(cmdInsert, dl)
            if UpdateRowWithDBValuesAfterInsertOrUpdate then ReReadRow(v)
          ElseIf v.HasChanges Then
            If v.Vendor_Name_TX <> String.Empty Then
              cmdUpdate.Parameters("@P1").Value = v.Vendor_Name_TX
            Else
              cmdUpdate.Parameters("@P1").Value = DBNull.Value
            End If
            If v.Vendor_YN <> String.Empty Then
              cmdUpdate.Parameters("@P2").Value = v.Vendor_YN
            Else
              cmdUpdate.Parameters("@P2").Value = DBNull.Value
            End If
            If v.Mfg_YN <> String.Empty Then
              cmdUpdate.Parameters("@P3").Value = v.Mfg_YN
            Else
              cmdUpdate.Parameters("@P3").Value = DBNull.Value
            End If
            If v.Notes_TX <> String.Empty Then
              cmdUpdate.Parameters("@P4").Value = v.Notes_TX
            Else
              cmdUpdate.Parameters("@P4").Value = DBNull.Value
            End If
            ' Creat_DT and Creat_BY are written from the object. An object that holds Nothing for
            ' them clears the stored values.
            If v.Creat_DT IsNot Nothing Then
              cmdUpdate.Parameters("@P5").Value = v.Creat_DT
            Else
              cmdUpdate.Parameters("@P5").Value = DBNull.Value
            End If
            If v.Creat_BY <> String.Empty Then
              cmdUpdate.Parameters("@P6").Value = v.Creat_BY
            Else
              cmdUpdate.Parameters("@P6").Value = DBNull.Value
            End If
            If v.Mod_BY <> String.Empty Then
              cmdUpdate.Parameters("@P7").Value = v.Mod_BY
            Else
              cmdUpdate.Parameters("@P7").Value = DBNull.Value
            End If
            If v.Activ_YN <> String.Empty Then
              cmdUpdate.Parameters("@P8").Value = v.Activ_YN
            Else
              cmdUpdate.Parameters("@P8").Value = DBNull.Value
            End If
            If v.Address_TX <> String.Empty Then
              cmdUpdate.Parameters("@P9").Value = v.Address_TX
            Else
              cmdUpdate.Parameters("@P9").Value = DBNull.Value
            End If
            If v.City_TX <> String.Empty Then
              cmdUpdate.Parameters("@P10").Value = v.City_TX
            Else
              cmdUpdate.Parameters("@P10").Value = DBNull.Value
            End If
            If v.State_TX <> String.Empty Then
              cmdUpdate.Parameters("@P11").Value = v.State_TX
            Else
              cmdUpdate.Parameters("@P11").Value = DBNull.Value
            End If
            If v.Zip_TX <> String.Empty Then
              cmdUpdate.Parameters("@P12").Value = v.Zip_TX
            Else
              cmdUpdate.Parameters("@P12").Value = DBNull.Value
            End If
            If v.Country_TX <> String.Empty Then
              cmdUpdate.Parameters("@P13").Value = v.Country_TX
            Else
              cmdUpdate.Parameters("@P13").Value = DBNull.Value
            End If
            If v.Ref_Address_CD <> String.Empty Then
              cmdUpdate.Parameters("@P14").Value = v.Ref_Address_CD
            Else
              cmdUpdate.Parameters("@P14").Value = DBNull.Value
            End If
            If v.Home_Phone <> String.Empty Then
              cmdUpdate.Parameters("@P15").Value = v.Home_Phone
            Else
              cmdUpdate.Parameters("@P15").Value = DBNull.Value
            End If
            If v.Cell_Phone <> String.Empty Then
              cmdUpdate.Parameters("@P16").Value = v.Cell_Phone
            Else
              cmdUpdate.Parameters("@P16").Value = DBNull.Value
            End If
            If v.Fax_Phone <> String.Empty Then
              cmdUpdate.Parameters("@P17").Value = v.Fax_Phone
            Else
              cmdUpdate.Parameters("@P17").Value = DBNull.Value
            End If
            If v.Email_TX <> String.Empty Then
              cmdUpdate.Parameters("@P18").Value = v.Email_TX
            Else
              cmdUpdate.Parameters("@P18").Value = DBNull.Value
            End If
            If v.Web_TX <> String.Empty Then
              cmdUpdate.Parameters("@P19").Value = v.Web_TX
            Else
              cmdUpdate.Parameters("@P19").Value = DBNull.Value
            End If
            If v.Mfg_Type_CD <> String.Empty Then
              cmdUpdate.Parameters("@P20").Value = v.Mfg_Type_CD
            Else
              cmdUpdate.Parameters("@P20").Value = DBNull.Value
            End If
            If v.Name_TX <> String.Empty Then
              cmdUpdate.Parameters("@P21").Value = v.Name_TX
            Else
              cmdUpdate.Parameters("@P21").Value = DBNull.Value
            End If
            If v.Default_Terms_ID IsNot Nothing Then
              cmdUpdate.Parameters("@P22").Value = v.Default_Terms_ID
            Else
              cmdUpdate.Parameters("@P22").Value = DBNull.Value
            End If
            If v.Address_ID IsNot Nothing Then
              cmdUpdate.Parameters("@P23").Value = v.Address_ID
            Else
              cmdUpdate.Parameters("@P23").Value = DBNull.Value
            End If
            If v.Vendor_Account_TX <> String.Empty Then
              cmdUpdate.Parameters("@P24").Value = v.Vendor_Account_TX
            Else
              cmdUpdate.Parameters("@P24").Value = DBNull.Value
            End If
            If v.Accounting_Link_ID <> String.Empty Then
              cmdUpdate.Parameters("@P25").Value = v.Accounting_Link_ID
            Else
              cmdUpdate.Parameters("@P25").Value = DBNull.Value
            End If
            If v.Last_Sync_DT IsNot Nothing Then
              cmdUpdate.Parameters("@P26").Value = v.Last_Sync_DT
            Else
              cmdUpdate.Parameters("@P26").Value = DBNull.Value
            End If
            If v.Import_Username_TX <> String.Empty Then
              cmdUpdate.Parameters("@P27").Value = v.Import_Username_TX
            Else
              cmdUpdate.Parameters("@P27").Value = DBNull.Value
            End If
            If v.Import_Password_TX <> String.Empty Then
              cmdUpdate.Parameters("@P28").Value = v.Import_Password_TX
            Else
              cmdUpdate.Parameters("@P28").Value = DBNull.Value
            End If
            If v.Import_Code_TX <> String.Empty Then
              cmdUpdate.Parameters("@P29").Value = v.Import_Code_TX
            Else
              cmdUpdate.Parameters("@P29").Value = DBNull.Value
            End If
            If v.Default_PayTo_Vendor_ID IsNot Nothing Then
              cmdUpdate.Parameters("@P30").Value = v.Default_PayTo_Vendor_ID
            Else
              cmdUpdate.Parameters("@P30").Value = DBNull.Value
            End If
            ' The key and the concurrency value go in directly, without the NULL mapping used
            ' above. @P32 must equal the stored Mod_DT, or the where clause matches no row.
            cmdUpdate.Parameters("@P31").Value = v.Vendor_ID
            cmdUpdate.Parameters("@P32").Value = v.Mod_DT
            executeCrud(cmdUpdate, dl)
            ' The reread picks up the Mod_DT this update just wrote. Without it the object keeps
            ' the pre-update Mod_DT, and a later Update of the same object finds no row matching
            ' its where clause.
            if UpdateRowWithDBValuesAfterInsertOrUpdate then ReReadRow(v)
          End If
        Next
      ' Deletes run after all inserts and updates. Each one sends the Mod_DT from when that object
      ' was read.
      For Each v As LocalVendors In c.DeletedItems
        cmdDelete.Parameters("@P1").Value = v.Vendor_ID
        cmdDelete.Parameters("@P2").Value = v.Mod_DT
        executeCrud(cmdDelete, dl)
      Next
      ' Cleared only after every delete has run, so an exception earlier in the batch leaves the
      ' pending deletes in the list for a later call.
      c.DeletedItems.Clear()
    End If
    Finally
      CloseConn(dl)
    End Try
  End Sub
	''' <summary>
	''' Saves each changed object without the Mod_DT check. It first runs cmdForceUpdate by
	''' Vendor_ID and, if that raises DBConcurrencyException, inserts the object instead. IsInserted
	''' is not consulted, and DeletedItems are not processed. When c.HasChanges is false, no
	''' connection is opened.
	''' </summary>
	Public Sub ForceUpdateOrInsert(ByVal c As LocalVendorsCollection)
		If c.HasChanges Then
			OpenConn(dl)
			Try
			Dim FromVendors As Collection(Of LocalVendors) = c
				For Each v As LocalVendors In FromVendors
					' Objects without changes are skipped. A new object is still tried as an
					' update first.
					If v.HasChanges Then
						Try
							If v.Vendor_Name_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P1").Value = v.Vendor_Name_TX
							else
								cmdForceUpdate.Parameters("@P1").Value = DBNull.Value
							end if
							If v.Vendor_YN <> String.Empty Then
								cmdForceUpdate.Parameters("@P2").Value = v.Vendor_YN
							else
								cmdForceUpdate.Parameters("@P2").Value = DBNull.Value
							end if
							If v.Mfg_YN <> String.Empty Then
								cmdForceUpdate.Parameters("@P3").Value = v.Mfg_YN
							else
								cmdForceUpdate.Parameters("@P3").Value = DBNull.Value
							end if
							If v.Notes_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P4").Value = v.Notes_TX
							else
								cmdForceUpdate.Parameters("@P4").Value = DBNull.Value
							end if
							' The forced update writes Creat_DT and Creat_BY from the object, just
							' like cmdUpdate.
							If v.Creat_DT IsNot Nothing Then
								cmdForceUpdate.Parameters("@P5").Value = v.Creat_DT
							else
								cmdForceUpdate.Parameters("@P5").Value = DBNull.Value
							end if
							If v.Creat_BY <> String.Empty Then
								cmdForceUpdate.Parameters("@P6").Value = v.Creat_BY
							else
								cmdForceUpdate.Parameters("@P6").Value = DBNull.Value
							end if
							If v.Mod_BY <> String.Empty Then
								cmdForceUpdate.Parameters("@P7").Value = v.Mod_BY
							else
								cmdForceUpdate.Parameters("@P7").Value = DBNull.Value
							end if
							If v.Activ_YN <> String.Empty Then
								cmdForceUpdate.Parameters("@P8").Value = v.Activ_YN
							else
								cmdForceUpdate.Parameters("@P8").Value = DBNull.Value
							end if
							If v.Address_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P9").Value = v.Address_TX
							else
								cmdForceUpdate.Parameters("@P9").Value = DBNull.Value
							end if
							If v.City_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P10").Value = v.City_TX
							else
								cmdForceUpdate.Parameters("@P10").Value = DBNull.Value
							end if
							If v.State_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P11").Value = v.State_TX
							else
								cmdForceUpdate.Parameters("@P11").Value = DBNull.Value
							end if
							If v.Zip_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P12").Value = v.Zip_TX
							else
								cmdForceUpdate.Parameters("@P12").Value = DBNull.Value
							end if
							If v.Country_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P13").Value = v.Country_TX
							else
								cmdForceUpdate.Parameters("@P13").Value = DBNull.Value
							end if
							If v.Ref_Address_CD <> String.Empty Then
								cmdForceUpdate.Parameters("@P14").Value = v.Ref_Address_CD
							else
								cmdForceUpdate.Parameters("@P14").Value = DBNull.Value
							end if
							If v.Home_Phone <> String.Empty Then
								cmdForceUpdate.Parameters("@P15").Value = v.Home_Phone
							else
								cmdForceUpdate.Parameters("@P15").Value = DBNull.Value
							end if
							If v.Cell_Phone <> String.Empty Then
								cmdForceUpdate.Parameters("@P16").Value = v.Cell_Phone
							else
								cmdForceUpdate.Parameters("@P16").Value = DBNull.Value
							end if
							If v.Fax_Phone <> String.Empty Then
								cmdForceUpdate.Parameters("@P17").Value = v.Fax_Phone
							else
								cmdForceUpdate.Parameters("@P17").Value = DBNull.Value
							end if
							If v.Email_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P18").Value = v.Email_TX
							else
								cmdForceUpdate.Parameters("@P18").Value = DBNull.Value
							end if
							If v.Web_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P19").Value = v.Web_TX
							else
								cmdForceUpdate.Parameters("@P19").Value = DBNull.Value
							end if
							If v.Mfg_Type_CD <> String.Empty Then
								cmdForceUpdate.Parameters("@P20").Value = v.Mfg_Type_CD
							else
								cmdForceUpdate.Parameters("@P20").Value = DBNull.Value
							end if
							If v.Name_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P21").Value = v.Name_TX
							else
								cmdForceUpdate.Parameters("@P21").Value = DBNull.Value
							end if
							If v.Default_Terms_ID IsNot Nothing Then
								cmdForceUpdate.Parameters("@P22").Value = v.Default_Terms_ID
							Else
								cmdForceUpdate.Parameters("@P22").Value = DBNull.Value
							End If
							If v.Address_ID IsNot Nothing Then
								cmdForceUpdate.Parameters("@P23").Value = v.Address_ID
							Else
								cmdForceUpdate.Parameters("@P23").Value = DBNull.Value
							End If
							If v.Vendor_Account_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P24").Value = v.Vendor_Account_TX
							else
								cmdForceUpdate.Parameters("@P24").Value = DBNull.Value
							end if
							If v.Accounting_Link_ID <> String.Empty Then
								cmdForceUpdate.Parameters("@P25").Value = v.Accounting_Link_ID
							else
								cmdForceUpdate.Parameters("@P25").Value = DBNull.Value
							end if
							If v.Last_Sync_DT IsNot Nothing Then
								cmdForceUpdate.Parameters("@P26").Value = v.Last_Sync_DT
							Else
								cmdForceUpdate.Parameters("@P26").Value = DBNull.Value
							End If
							If v.Import_Username_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P27").Value = v.Import_Username_TX
							else
								cmdForceUpdate.Parameters("@P27").Value = DBNull.Value
							end if
							If v.Import_Password_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P28").Value = v.Import_Password_TX
							else
								cmdForceUpdate.Parameters("@P28").Value = DBNull.Value
							end if
							If v.Import_Code_TX <> String.Empty Then
								cmdForceUpdate.Parameters("@P29").Value = v.Import_Code_TX
							else
								cmdForceUpdate.Parameters("@P29").Value = DBNull.Value
							end if
							If v.Default_PayTo_Vendor_ID IsNot Nothing Then
								cmdForceUpdate.Parameters("@P30").Value = v.Default_PayTo_Vendor_ID
							Else
								cmdForceUpdate.Parameters("@P30").Value = DBNull.Value
							End If
							' Vendor_ID alone selects the row. If two objects in the collection
							' share an id, the later one's values are what remain stored.
							cmdForceUpdate.Parameters("@P31").Value = v.Vendor_ID
							executeCrud(cmdForceUpdate, dl)
							if UpdateRowWithDBValuesAfterInsertOrUpdate then ReReadRow(v)
						Catch ex As DBConcurrencyException
							If v.Vendor_ID IsNot Nothing Then
								cmdInsert.Parameters("@P1").Value = v.Vendor_ID
							Else
								cmdInsert.Parameters("@P1").Value = DBNull.Value
							End If
							If v.Vendor_Name_TX <> String.Empty Then
								cmdInsert.Parameters("@P2").Value = v.Vendor_Name_TX
							else
								cmdInsert.Parameters("@P2").Value = DBNull.Value
							end if
							If v.Vendor_YN <> String.Empty Then
								cmdInsert.Parameters("@P3").Value = v.Vendor_YN
							else
								cmdInsert.Parameters("@P3").Value = DBNull.Value
							end if
							If v.Mfg_YN <> String.Empty Then
								cmdInsert.Parameters("@P4").Value = v.Mfg_YN
							else
								cmdInsert.Parameters("@P4").Value = DBNull.Value
							end if
							If v.Notes_TX <> String.Empty Then
								cmdInsert.Parameters("@P5").Value = v.Notes_TX
							else
								cmdInsert.Parameters("@P5").Value = DBNull.Value
							end if
							If v.Creat_BY <> String.Empty Then
								cmdInsert.Parameters("@P6").Value = v.Creat_BY
							else
								cmdInsert.Parameters("@P6").Value = DBNull.Value
							end if
							If v.Activ_YN <> String.Empty Then
								cmdInsert.Parameters("@P7").Value = v.Activ_YN
							else
								cmdInsert.Parameters("@P7").Value = DBNull.Value
							end if
							If v.Address_TX <> String.Empty Then
								cmdInsert.Parameters("@P8").Value = v.Address_TX
							else
								cmdInsert.Parameters("@P8").Value = DBNull.Value
							end if
							If v.City_TX <> String.Empty Then
								cmdInsert.Parameters("@P9").Value = v.City_TX
							else
								cmdInsert.Parameters("@P9").Value = DBNull.Value
							end if
							If v.State_TX <> String.Empty Then
								cmdInsert.Parameters("@P10").Value = v.State_TX
							else
								cmdInsert.Parameters("@P10").Value = DBNull.Value
							end if
							If v.Zip_TX <> String.Empty Then
								cmdInsert.Parameters("@P11").Value = v.Zip_TX
							else
								cmdInsert.Parameters("@P11").Value = DBNull.Value
							end if
							If v.Country_TX <> String.Empty Then
								cmdInsert.Parameters("@P12").Value = v.Country_TX
							else
								cmdInsert.Parameters("@P12").Value = DBNull.Value
							end if
							If v.Ref_Address_CD <> String.Empty Then
								cmdInsert.Parameters("@P13").Value = v.Ref_Address_CD
							else
								cmdInsert.Parameters("@P13").Value = DBNull.Value
							end if
							If v.Home_Phone <> String.Empty Then
								cmdInsert.Parameters("@P14").Value = v.Home_Phone
							else
								cmdInsert.Parameters("@P14").Value = DBNull.Value
							end if
							If v.Cell_Phone <> String.Empty Then
								cmdInsert.Parameters("@P15").Value = v.Cell_Phone
							else
								cmdInsert.Parameters("@P15").Value = DBNull.Value
							end if
							If v.Fax_Phone <> String.Empty Then
								cmdInsert.Parameters("@P16").Value = v.Fax_Phone
							else
								cmdInsert.Parameters("@P16").Value = DBNull.Value
							end if
							If v.Email_TX <> String.Empty Then
								cmdInsert.Parameters("@P17").Value = v.Email_TX
							else
								cmdInsert.Parameters("@P17").Value = DBNull.Value
							end if
							If v.Web_TX <> String.Empty Then
								cmdInsert.Parameters("@P18").Value = v.Web_TX
							else
								cmdInsert.Parameters("@P18").Value = DBNull.Value
							end if
							If v.Mfg_Type_CD <> String.Empty Then
								cmdInsert.Parameters("@P19").Value = v.Mfg_Type_CD
							else
								cmdInsert.Parameters("@P19").Value = DBNull.Value
							end if
							If v.Name_TX <> String.Empty Then
								cmdInsert.Parameters("@P20").Value = v.Name_TX
							else
								cmdInsert.Parameters("@P20").Value = DBNull.Value
							end if
							If v.Default_Terms_ID IsNot Nothing Then
								cmdInsert.Parameters("@P21").Value = v.Default_Terms_ID
							Else
								cmdInsert.Parameters("@P21").Value = DBNull.Value
							End If
							If v.Address_ID IsNot Nothing Then
								cmdInsert.Parameters("@P22").Value = v.Address_ID
							Else
								cmdInsert.Parameters("@P22").Value = DBNull.Value
							End If
							If v.Vendor_Account_TX <> String.Empty Then
								cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
							else
								cmdInsert.Parameters("@P23").Value = DBNull.Value
							end if
							If v.Accounting_Link_ID <> String.Empty Then
								cmdInsert.Parameters("@P24").Value = v.Accounting_Link_ID
							else
								cmdInsert.Parameters("@P24").Value = DBNull.Value
							end if
							If v.Last_Sync_DT IsNot Nothing Then
								cmdInsert.Parameters("@P25").Value = v.Last_Sync_DT
							Else
								cmdInsert.Parameters("@P25").Value = DBNull.Value
							End If
							If v.Import_Username_TX <> String.Empty Then
								cmdInsert.Parameters("@P26").Value = v.Import_Username_TX
							else
								cmdInsert.Parameters("@P26").Value = DBNull.Value
							end if
							If v.Import_Password_TX <> String.Empty Then
								cmdInsert.Parameters("@P27").Value = v.Import_Password_TX
							else
								cmdInsert.Parameters("@P27").Value = DBNull.Value
							end if
							If v.Import_Code_TX <> String.Empty Then
								cmdInsert.Parameters("@P28").Value = v.Import_Code_TX
							else
								cmdInsert.Parameters("@P28").Value = DBNull.Value
							end if
							If v.Default_PayTo_Vendor_ID IsNot Nothing Then
								cmdInsert.Parameters("@P29").Value = v.Default_PayTo_Vendor_ID
							Else
								cmdInsert.Parameters("@P29").Value = DBNull.Value
							End If
							executeCrud(cmdInsert, dl)
							' An object that fell through to the insert is reread the same way as
							' one that was updated.
							if UpdateRowWithDBValuesAfterInsertOrUpdate then ReReadRow(v)
						End Try
					End If
				Next
			Finally
				CloseConn(dl)
			End Try
		End If
	End Sub

	''' <summary>
	''' Inserts every object in c whatever its IsInserted or HasChanges state, with no reread and no
	''' change to DeletedItems. For example, a collection of three freshly loaded vendors produces
	''' three inserts that carry their existing Vendor_IDs. The connection is opened even when the
	''' collection is empty.
	''' </summary>
	Public Sub ForceInsert(ByVal c As LocalVendorsCollection)
		' OpenConn sits outside the Try, so if opening throws, CloseConn is not reached.
		OpenConn(dl)
		Try
		Dim FromVendors As Collection(Of LocalVendors) = c
			For Each v As LocalVendors In FromVendors
				' The parameter filling mirrors Update's insert branch, using the same
				' empty-to-NULL rules.
				If v.Vendor_ID IsNot Nothing Then
					cmdInsert.Parameters("@P1").Value = v.Vendor_ID
				Else
					cmdInsert.Parameters("@P1").Value = DBNull.Value
				End If
				If v.Vendor_Name_TX <> String.Empty Then
					cmdInsert.Parameters("@P2").Value = v.Vendor_Name_TX
				Else
					cmdInsert.Parameters("@P2").Value = DBNull.Value
				End If
				If v.Vendor_YN <> String.Empty Then
					cmdInsert.Parameters("@P3").Value = v.Vendor_YN
				Else
					cmdInsert.Parameters("@P3").Value = DBNull.Value
				End If
				If v.Mfg_YN <> String.Empty Then
					cmdInsert.Parameters("@P4").Value = v.Mfg_YN
				Else
					cmdInsert.Parameters("@P4").Value = DBNull.Value
				End If
				If v.Notes_TX <> String.Empty Then
					cmdInsert.Parameters("@P5").Value = v.Notes_TX
				Else
					cmdInsert.Parameters("@P5").Value = DBNull.Value
				End If
				If v.Creat_BY <> String.Empty Then
					cmdInsert.Parameters("@P6").Value = v.Creat_BY
				Else
					cmdInsert.Parameters("@P6").Value = DBNull.Value
				End If
				If v.Activ_YN <> String.Empty Then
					cmdInsert.Parameters("@P7").Value = v.Activ_YN
				Else
					cmdInsert.Parameters("@P7").Value = DBNull.Value
				End If
				If v.Address_TX <> String.Empty Then
					cmdInsert.Parameters("@P8").Value = v.Address_TX
				Else
					cmdInsert.Parameters("@P8").Value = DBNull.Value
				End If
				If v.City_TX <> String.Empty Then
					cmdInsert.Parameters("@P9").Value = v.City_TX
				Else
					cmdInsert.Parameters("@P9").Value = DBNull.Value
				End If
				If v.State_TX <> String.Empty Then
					cmdInsert.Parameters("@P10").Value = v.State_TX
				Else
					cmdInsert.Parameters("@P10").Value = DBNull.Value
				End If
				If v.Zip_TX <> String.Empty Then
					cmdInsert.Parameters("@P11").Value = v.Zip_TX
				Else
					cmdInsert.Parameters("@P11").Value = DBNull.Value
				End If
				If v.Country_TX <> String.Empty Then
					cmdInsert.Parameters("@P12").Value = v.Country_TX
				Else
					cmdInsert.Parameters("@P12").Value = DBNull.Value
				End If
				If v.Ref_Address_CD <> String.Empty Then
					cmdInsert.Parameters("@P13").Value = v.Ref_Address_CD
				Else
					cmdInsert.Parameters("@P13").Value = DBNull.Value
				End If
				If v.Home_Phone <> String.Empty Then
					cmdInsert.Parameters("@P14").Value = v.Home_Phone
				Else
					cmdInsert.Parameters("@P14").Value = DBNull.Value
				End If
				If v.Cell_Phone <> String.Empty Then
					cmdInsert.Parameters("@P15").Value = v.Cell_Phone
				Else
					cmdInsert.Parameters("@P15").Value = DBNull.Value
				End If
				If v.Fax_Phone <> String.Empty Then
					cmdInsert.Parameters("@P16").Value = v.Fax_Phone
				Else
					cmdInsert.Parameters("@P16").Value = DBNull.Value
				End If
				If v.Email_TX <> String.Empty Then
					cmdInsert.Parameters("@P17").Value = v.Email_TX
				Else
					cmdInsert.Parameters("@P17").Value = DBNull.Value
				End If
				If v.Web_TX <> String.Empty Then
					cmdInsert.Parameters("@P18").Value = v.Web_TX
				Else
					cmdInsert.Parameters("@P18").Value = DBNull.Value
				End If
				If v.Mfg_Type_CD <> String.Empty Then
					cmdInsert.Parameters("@P19").Value = v.Mfg_Type_CD
				Else
					cmdInsert.Parameters("@P19").Value = DBNull.Value
				End If
				If v.Name_TX <> String.Empty Then
					cmdInsert.Parameters("@P20").Value = v.Name_TX
				Else
					cmdInsert.Parameters("@P20").Value = DBNull.Value
				End If
				If v.Default_Terms_ID IsNot Nothing Then
					cmdInsert.Parameters("@P21").Value = v.Default_Terms_ID
				Else
					cmdInsert.Parameters("@P21").Value = DBNull.Value
				End If
				If v.Address_ID IsNot Nothing Then
					cmdInsert.Parameters("@P22").Value = v.Address_ID
				Else
					cmdInsert.Parameters("@P22").Value = DBNull.Value
				End If
				If v.Vendor_Account_TX <> String.Empty Then
					cmdInsert.Parameters("@P23").Value = v.Vendor_Account_TX
				Else
					cmdInsert.Parameters("@P23").Value = DBNull.Value
				End If
				If v.Accounting_Link_ID <> String.Empty Then
					cmdInsert.Parameters("@P24").Value = v.Accounting_Link_ID
				Else
					cmdInsert.Parameters("@P24").Value = DBNull.Value
				End If
				If v.Last_Sync_DT IsNot Nothing Then
					cmdInsert.Parameters("@P25").Value = v.Last_Sync_DT
				Else
					cmdInsert.Parameters("@P25").Value = DBNull.Value
				End If
				If v.Import_Username_TX <> String.Empty Then
					cmdInsert.Parameters("@P26").Value = v.Import_Username_TX
				Else
					cmdInsert.Parameters("@P26").Value = DBNull.Value
				End If
				If v.Import_Password_TX <> String.Empty Then
					cmdInsert.Parameters("@P27").Value = v.Import_Password_TX
				Else
					cmdInsert.Parameters("@P27").Value = DBNull.Value
				End If
				If v.Import_Code_TX <> String.Empty Then
					cmdInsert.Parameters("@P28").Value = v.Import_Code_TX
				Else
					cmdInsert.Parameters("@P28").Value = DBNull.Value
				End If
				If v.Default_PayTo_Vendor_ID IsNot Nothing Then
					cmdInsert.Parameters("@P29").Value = v.Default_PayTo_Vendor_ID
				Else
					cmdInsert.Parameters("@P29").Value = DBNull.Value
				End If
				' No reread follows, so the CREAT_DT and MOD_DT the database set are not copied
				' back to the objects.
				executeCrud(cmdInsert, dl)
			Next
		Finally
		CloseConn(dl)
		End Try
	End Sub

	''' <summary>
	''' Removes every row from [Vendors] with a single statement. There is no Mod_DT guard, and no
	''' in-memory collection or DeletedItems list is touched.
	''' </summary>
	Public Sub DeleteAll
   		Dim cmd As new SQLiteCommand
  		cmd.CommandText = "delete from [Vendors]"
  		cmd.Connection = dl.GetConn
  		OpenConn(dl)
  		Try
  		executeCrud(cmd, dl)
  		Finally
  		' Closes the connection even if the delete throws.
  		CloseConn(dl)
  		End Try
	End Sub

End Class
