' Stands in for the remote PosBeService server (the service behind PosBeData's PosBeServiceClient),
' which is not part of these libraries: the storage behind it, an SQLite file holding only what
' callers sent.

''' <summary>
''' Keeps DTOs in SQLite: one table per DTO type, named as the type and made on first use, with a
''' column per public property of a simple type. Child arrays (dtoDept.Categories) are kept in their
''' own type's table, joined to the parent by the parent's key column.
''' </summary>
Public Class DtoStore

#Region "Fields"

    Private m_ConnectionString As String
    Private m_Tables As New HashSet(Of Type)
    ''' <summary>
    ''' When each table was last saved to, by the name the database gives it (dtoRefItem: REF_ITEM).
    ''' </summary>
    Private m_Modified As New Dictionary(Of String, Date)

#End Region

    Public Sub New(ByVal databasePath As String)
        m_ConnectionString = "Data Source=" & databasePath & ";Version=3"
    End Sub

#Region "Operations"

    ''' <summary>
    ''' The stored rows of dtoType that dq selects, in its OrderBy, as GalriVik's SqliteQueryGenerator
    ''' writes the query.
    ''' </summary>
    Public Function [Select](ByVal dtoType As Type, ByVal dq As GalriVik.DataQuery) As Array
        Using conn As SQLiteConnection = Open()
            Return Read(conn, dtoType, dq)
        End Using
    End Function

    ''' <summary>
    ''' The stored row whose key is id, its child arrays filled from their tables.
    ''' </summary>
    Public Function SelectWithDetails(ByVal dtoType As Type, ByVal id As Integer) As Array
        Using conn As SQLiteConnection = Open()
            Dim rows As Array = ReadByColumn(conn, dtoType, RequireKey(dtoType).Name, id)
            For Each dto As Object In rows
                FillChildren(conn, dto)
            Next
            Return rows
        End Using
    End Function

    ''' <summary>
    ''' Removes the IsDeleted ones, stores the others (an empty number key takes the next one), with their
    ''' child arrays, and returns the same DTOs with IsInserted and HasChanges cleared.
    ''' </summary>
    Public Function Save(ByVal dtoType As Type, ByVal dtos As Array) As Array
        If dtos Is Nothing Then Return Array.CreateInstance(dtoType, 0)
        Using conn As SQLiteConnection = Open()
            Using tx As SQLiteTransaction = conn.BeginTransaction()
                SaveRows(conn, dtoType, dtos)
                tx.Commit()
            End Using
        End Using
        Return dtos
    End Function

    ''' <summary>
    ''' The stored rows of dtoType whose column equals value.
    ''' </summary>
    Public Function SelectWhere(ByVal dtoType As Type, ByVal column As String, ByVal value As Object) As Array
        Using conn As SQLiteConnection = Open()
            Return ReadByColumn(conn, dtoType, column, value)
        End Using
    End Function

    ''' <summary>
    ''' The next number of the counter name (1 on first use), kept in the file's Counter table, so
    ''' each call gives a new number, also after a restart.
    ''' </summary>
    Public Function NextNumber(ByVal name As String) As Integer
        SyncLock m_Modified
            Using conn As SQLiteConnection = Open()
                Using tx As SQLiteTransaction = conn.BeginTransaction()
                    Execute(conn, "create table if not exists [Counter] ([Name] TEXT primary key, [Value] INTEGER)")
                    Execute(conn, "insert or ignore into [Counter] ([Name], [Value]) values (@p0, 0)", name)
                    Execute(conn, "update [Counter] set [Value] = [Value] + 1 where [Name] = @p0", name)
                    Dim cmd As New SQLiteCommand("select [Value] from [Counter] where [Name] = @p0", conn)
                    cmd.Parameters.AddWithValue("@p0", name)
                    Dim n As Integer = Convert.ToInt32(cmd.ExecuteScalar())
                    tx.Commit()
                    Return n
                End Using
            End Using
        End SyncLock
    End Function

#End Region

#Region "Reading"

    Private Function Read(ByVal conn As SQLiteConnection, ByVal dtoType As Type, ByVal dq As GalriVik.DataQuery) As Array
        EnsureTable(conn, dtoType)
        If dq Is Nothing Then dq = New GalriVik.DataQuery()
        If Not String.Equals(dq.SelectStr, "Select * from " & TableName(dtoType) & "_store", StringComparison.OrdinalIgnoreCase) Then dq.SelectStr = "Select * from " & dtoType.Name
        Dim cmd As Common.DbCommand = New GalriVik.SqliteQueryGenerator().GetCommand(dq)
        cmd.Connection = conn
        Dim rows As New ArrayList()
        Using reader As Common.DbDataReader = ExecuteReader(conn, dtoType, cmd)
            While reader.Read()
                Dim dto As Object = Activator.CreateInstance(dtoType)
                For i As Integer = 0 To reader.FieldCount - 1
                    Dim prop As PropertyInfo = dtoType.GetProperty(reader.GetName(i))
                    If prop Is Nothing OrElse reader.IsDBNull(i) Then Continue For
                    prop.SetValue(dto, ToPropertyValue(reader.GetValue(i), prop.PropertyType))
                Next
                rows.Add(dto)
            End While
        End Using
        Return rows.ToArray(dtoType)
    End Function

    ''' <summary>
    ''' Runs cmd. A table its sub-queries name as the database does (Select PO_ID from PO_Header) is
    ''' made first a temporary view over the tables of the DTO types whose TableName it is (their
    ''' common columns); the store view of dtoType (v_item_locator_store) over its table, with a
    ''' Store_ID column: a row held without a store (null) counts for every store.
    ''' </summary>
    Private Function ExecuteReader(ByVal conn As SQLiteConnection, ByVal dtoType As Type, ByVal cmd As Common.DbCommand) As Common.DbDataReader
        Do
            Try
                Return cmd.ExecuteReader()
            Catch ex As SQLiteException
                Dim name As String = Text.RegularExpressions.Regex.Match(ex.Message, "no such table: (\w+)").Groups(1).Value
                If String.Equals(name, TableName(dtoType) & "_store", StringComparison.OrdinalIgnoreCase) Then
                    Execute(conn, "create temp view [" & name & "] as select *, null as [Store_ID] from [" & dtoType.Name & "]")
                    Continue Do
                End If
                Dim types As Type() = dtoType.Assembly.GetTypes().Where(Function(t) t.Name.StartsWith("dto") AndAlso String.Equals(TableName(t), name, StringComparison.OrdinalIgnoreCase)).ToArray()
                If types.Length = 0 Then Throw
                Dim cols As String() = Columns(types(0)).Select(Function(c) c.Name).Where(Function(n) types.All(Function(t) Columns(t).Any(Function(c) String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase)))).ToArray()
                For Each t As Type In types
                    EnsureTable(conn, t)
                Next
                Execute(conn, "create temp view [" & name & "] as " & String.Join(" union ", types.Select(Function(t) "select [" & String.Join("], [", cols) & "] from [" & t.Name & "]")))
            End Try
        Loop
    End Function

    Private Function ReadByColumn(ByVal conn As SQLiteConnection, ByVal dtoType As Type, ByVal column As String, ByVal value As Object) As Array
        Dim dq As New GalriVik.DataQuery()
        dq.AddCriteria(column, value, GalriVik.DataqueryOps._Equals)
        Dim key As PropertyInfo = KeyColumn(dtoType)
        If key IsNot Nothing Then dq.OrderBy = key.Name
        Return Read(conn, dtoType, dq)
    End Function

    ''' <summary>
    ''' Each child array whose type holds the parent's key column gets the rows of that key, and
    ''' their own children in turn.
    ''' </summary>
    Private Sub FillChildren(ByVal conn As SQLiteConnection, ByVal dto As Object)
        Dim key As PropertyInfo = KeyColumn(dto.GetType())
        If key Is Nothing OrElse key.GetValue(dto) Is Nothing Then Return
        For Each child As PropertyInfo In ChildArrays(dto.GetType())
            Dim childType As Type = child.PropertyType.GetElementType()
            If childType.GetProperty(key.Name) Is Nothing Then Continue For
            Dim rows As Array = ReadByColumn(conn, childType, key.Name, key.GetValue(dto))
            For Each row As Object In rows
                FillChildren(conn, row)
            Next
            child.SetValue(dto, rows)
        Next
    End Sub

#End Region

    ''' <summary>
    ''' The tables saved to after lastSyncDate, joined by commas (GetObjectsModified).
    ''' </summary>
    Public Function ObjectsModified(ByVal lastSyncDate As Date) As String
        SyncLock m_Modified
            Return String.Join(",", m_Modified.Where(Function(m) m.Value > lastSyncDate).Select(Function(m) m.Key))
        End SyncLock
    End Function

    ''' <summary>
    ''' Names where the name from the type's differs: those BoLov's cache refresh waits for (dtoRefUnit:
    ''' REF_UNITS) and the tables the libraries' sub-queries name (PO_Header).
    ''' </summary>
    Private Shared ReadOnly s_TableNames As New Dictionary(Of String, String) From {
        {"dtoCustGroup", "V_CUST_GROUP"}, {"dtoCustomLabelName", "REF_CUSTOM_LABEL_NAME"}, {"dtoV_OptionValue", "V_OPTION_VALUES"},
        {"dtoPosAdminSetting", "POSSETTINGS"}, {"dtoRefScaleBatchStatus", "REF_SCALE_BATCH_STS"}, {"dtoRefShipType", "REF_SHIP"},
        {"dtoRefTerm", "REF_TERMS"}, {"dtoReportName", "V_REPORTS"}, {"dtoRefUnit", "REF_UNITS"}, {"dtoV_User", "V_USERS"},
        {"dtoWarehouse", "V_WAREHOUSE"}, {"dtoRefWebCategory", "REF_WEB_CATEGORIES"},
        {"dtoPurchaseOrder", "PO_HEADER"}, {"dtoTabletPurchaseOrder", "PO_HEADER"}, {"dtoPurchaseOrderDtl", "PO_DETAIL"},
        {"dtoTabletPurchaseOrderDtl", "PO_DETAIL"}, {"dtoVendorPartNo", "VENDORPARTNO"}, {"dtoTabletVendorPartNo", "VENDORPARTNO"}
    }

    ''' <summary>
    ''' The name the database gives the table of dtoType: words and numbers split by underscores,
    ''' upper case, a device's Tablet DTO as its table (dtoRefItem: REF_ITEM, dtoRefCustomUserDropdown1:
    ''' REF_CUSTOM_USER_DROPDOWN_1, dtoTabletItem: ITEM), or the name s_TableNames gives.
    ''' </summary>
    Public Shared Function TableName(ByVal dtoType As Type) As String
        Dim name As String = Nothing
        If s_TableNames.TryGetValue(dtoType.Name, name) Then Return name
        Return Text.RegularExpressions.Regex.Replace(Text.RegularExpressions.Regex.Replace(dtoType.Name, "^dto(Tablet)?", ""), "([a-z0-9])([A-Z])|([a-zA-Z])([0-9])", "$1$3_$2$4").ToUpper()
    End Function

    ''' <summary>
    ''' Compacts the file (DatabaseMaintenance).
    ''' </summary>
    Public Sub Compact()
        Using conn As SQLiteConnection = Open()
            Execute(conn, "vacuum")
        End Using
    End Sub

#Region "Writing"

    Private Sub SaveRows(ByVal conn As SQLiteConnection, ByVal dtoType As Type, ByVal dtos As Array)
        EnsureTable(conn, dtoType)
        SyncLock m_Modified
            m_Modified(TableName(dtoType)) = Now
        End SyncLock
        Dim keys As PropertyInfo() = KeyColumns(dtoType)
        Dim key As PropertyInfo = keys(0)
        Dim cols As PropertyInfo() = Columns(dtoType)
        Dim deleteSql As String = "delete from [" & dtoType.Name & "] where " & KeyWhere(keys)
        Dim insertSql As String = "insert into [" & dtoType.Name & "] (" & String.Join(", ", cols.Select(Function(c) "[" & c.Name & "]")) & _
            ") values (" & String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ")"
        For Each dto As Object In dtos
            If dto Is Nothing Then Continue For
            If GetFlag(dto, "IsDeleted") Then
                Execute(conn, deleteSql, keys.Select(Function(k) k.GetValue(dto)).ToArray())
                Continue For
            End If
            If keys.Length = 1 AndAlso IsEmptyKey(key.GetValue(dto)) AndAlso IsNumber(key.PropertyType) Then
                Dim nextKey As Object = New SQLiteCommand("select coalesce(max([" & key.Name & "]), 0) + 1 from [" & dtoType.Name & "]", conn).ExecuteScalar()
                key.SetValue(dto, ToPropertyValue(nextKey, key.PropertyType))
            End If
            SetFlag(dto, "IsInserted", False)
            SetFlag(dto, "HasChanges", False)
            ' Stamped as the server stamps each saved row: BoLov's refresh and the device sync read rows by Mod_DT.
            SetStamp(dto, "Mod_DT", True)
            SetStamp(dto, "Creat_DT", False)
            Execute(conn, deleteSql, keys.Select(Function(k) k.GetValue(dto)).ToArray())
            Execute(conn, insertSql, cols.Select(Function(c) c.GetValue(dto)).ToArray())
            For Each child As PropertyInfo In ChildArrays(dtoType)
                Dim rows As Array = child.GetValue(dto)
                If rows Is Nothing Then Continue For
                Dim parentKey As PropertyInfo = child.PropertyType.GetElementType().GetProperty(key.Name)
                For Each row As Object In rows
                    If parentKey IsNot Nothing AndAlso row IsNot Nothing AndAlso IsEmptyKey(parentKey.GetValue(row)) Then
                        parentKey.SetValue(row, ToPropertyValue(key.GetValue(dto), parentKey.PropertyType))
                    End If
                Next
                SaveRows(conn, child.PropertyType.GetElementType(), rows)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the named columns of each DTO to its stored row, found by its key.
    ''' </summary>
    Public Sub UpdateColumns(ByVal dtoType As Type, ByVal dtos As IEnumerable, ParamArray columns As String())
        Dim keys As PropertyInfo() = KeyColumns(dtoType)
        Dim props As PropertyInfo() = columns.Select(Function(c) dtoType.GetProperty(c)).ToArray()
        Dim sql As String = "update [" & dtoType.Name & "] set " & String.Join(", ", columns.Select(Function(c, i) "[" & c & "] = @p" & (keys.Length + i))) & " where " & KeyWhere(keys)
        Using conn As SQLiteConnection = Open()
            EnsureTable(conn, dtoType)
            For Each dto As Object In dtos
                Execute(conn, sql, keys.Concat(props).Select(Function(p) p.GetValue(dto)).ToArray())
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Runs sql with its values bound as @p0, @p1...
    ''' </summary>
    Private Shared Sub Execute(ByVal conn As SQLiteConnection, ByVal sql As String, ParamArray values As Object())
        Using cmd As New SQLiteCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, ToDbValue(values(i)))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

#End Region

#Region "Shape of a DTO"

    ''' <summary>
    ''' The key columns of the DTO types whose rows the libraries key otherwise than KeyColumn's rule
    ''' finds, as their business objects' PkId names them (TaxStore has none: a tax is kept per store;
    ''' the purchase tool keeps V_ItemLocator's min/max per warehouse); the first is the one
    ''' Get&lt;X&gt;WithDetails and child rows go by.
    ''' </summary>
    Private Shared ReadOnly s_Keys As New Dictionary(Of String, String()) From {
        {"dtoTaxStore", {"TAX_ID", "Store_ID"}},
        {"dtoReg", {"Reg_No_NR"}},
        {"dtoPosReg", {"REG_NO_NR"}},
        {"dtoPosPymt", {"Pymt_ID"}},
        {"dtoStoreLiveTimer", {"Timer_ID"}},
        {"dtoRefPymt", {"Ref_Sale_Pay_CD"}},
        {"dtoPOS_Ref_Pymt", {"Ref_Sale_Pay_CD"}},
        {"dtoRefKeyAction", {"Key_Map_ID"}},
        {"dtoRefLocBin", {"Loc_Bin_ID"}},
        {"dtoRefLocLevel", {"Loc_Level_ID"}},
        {"dtoCaseCostTool", {"Part_ID"}},
        {"dtoPurchaseToolItemDtl", {"Part_ID"}},
        {"dtoOrderKit", {"Kit_Item_ID"}},
        {"dtoItemLookup", {"ItemNum"}},
        {"dtoSync", {"SyncTable_TX"}},
        {"dtoV_Inventory", {"Psuedo_Min_Max_ID"}},
        {"dtoV_ItemMinMax", {"Item_Location_ID"}},
        {"dtoV_InventoryLocator", {"Item_ID"}},
        {"dtoV_CustomerPymtBalance", {"Pymt_ID"}},
        {"dtoV_UnpaidInvoice", {"Invoice_ID"}},
        {"dtoV_Production", {"Invoice_Dtl_ID"}},
        {"dtoV_PickListDetail", {"Transfer_Dtl_ID"}},
        {"dtoV_POReceiveSheetReport", {"PO_Detail_ID"}},
        {"dtoV_InventoryReceiptReport", {"Inventory_Receive_Dtl_ID"}},
        {"dtoV_PunchesListReport", {"Punch_ID"}},
        {"dtoV_AccountingRegBalDeposits", {"Accounting_Batch_ID"}},
        {"dtoV_PartsList", {"Item_ID"}},
        {"dtoV_ItemLocator", {"Item_ID", "Warehouse_ID"}}
    }

    ''' <summary>
    ''' The columns that together tell a stored row of dtoType from the others.
    ''' </summary>
    Public Shared Function KeyColumns(ByVal dtoType As Type) As PropertyInfo()
        Dim names As String() = Nothing
        If s_Keys.TryGetValue(dtoType.Name, names) Then Return names.Select(Function(n) dtoType.GetProperty(n)).ToArray()
        Return {RequireKey(dtoType)}
    End Function

    ''' <summary>
    ''' "[k0] is @p0 and [k1] is @p1...": the row of the key values bound from @p0 on (a null matches a null).
    ''' </summary>
    Private Shared Function KeyWhere(ByVal keys As PropertyInfo()) As String
        Return String.Join(" and ", keys.Select(Function(k, i) "[" & k.Name & "] is @p" & i))
    End Function

    ''' <summary>
    ''' The key column: the first of KeyColumns where given, else the property named as the type with
    ''' ID or CD after it (Dept_ID for dtoDept, Ref_Item_CD for dtoRefItem, underscores aside), else
    ''' the first numeric property, in declaration order, whose name ends in ID, else the first whose
    ''' name ends in _CD.
    ''' </summary>
    Public Shared Function KeyColumn(ByVal dtoType As Type) As PropertyInfo
        Dim names As String() = Nothing
        If s_Keys.TryGetValue(dtoType.Name, names) Then Return dtoType.GetProperty(names(0))
        Dim name As String = dtoType.Name.Replace("_", "")
        If name.StartsWith("dto", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(3)
        Dim cols As PropertyInfo() = Columns(dtoType)
        Dim key As PropertyInfo = cols.FirstOrDefault(Function(p) String.Equals(p.Name.Replace("_", ""), name & "ID", StringComparison.OrdinalIgnoreCase) _
                                                          OrElse String.Equals(p.Name.Replace("_", ""), name & "CD", StringComparison.OrdinalIgnoreCase))
        If key Is Nothing Then key = cols.FirstOrDefault(Function(p) IsNumber(p.PropertyType) AndAlso p.Name.EndsWith("ID", StringComparison.OrdinalIgnoreCase))
        If key Is Nothing Then key = cols.FirstOrDefault(Function(p) p.Name.EndsWith("_CD", StringComparison.OrdinalIgnoreCase))
        Return key
    End Function

    Private Shared Function RequireKey(ByVal dtoType As Type) As PropertyInfo
        Dim key As PropertyInfo = KeyColumn(dtoType)
        If key Is Nothing Then Throw New FaultException("The PosBeService stand-in finds no key column in " & dtoType.Name & ".")
        Return key
    End Function

    ''' <summary>
    ''' Public read/write properties of a simple type, in declaration order.
    ''' </summary>
    Private Shared Function Columns(ByVal dtoType As Type) As PropertyInfo()
        Return (From p In dtoType.GetProperties() Where p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 _
                AndAlso ColumnType(p.PropertyType) IsNot Nothing Order By p.MetadataToken Select p).ToArray()
    End Function

    ''' <summary>
    ''' Public read/write properties holding an array of DTOs.
    ''' </summary>
    Private Shared Function ChildArrays(ByVal dtoType As Type) As PropertyInfo()
        Return (From p In dtoType.GetProperties() Where p.CanRead AndAlso p.CanWrite AndAlso p.PropertyType.IsArray _
                AndAlso p.PropertyType.GetElementType().IsClass AndAlso ColumnType(p.PropertyType.GetElementType()) Is Nothing Select p).ToArray()
    End Function

    ''' <summary>
    ''' The SQLite column type of a property type, Nothing when it is not a simple type.
    ''' </summary>
    Private Shared Function ColumnType(ByVal t As Type) As String
        t = If(Nullable.GetUnderlyingType(t), t)
        If t Is GetType(Guid) Then Return "TEXT"
        If t.IsEnum Then Return "INTEGER"
        Select Case Type.GetTypeCode(t)
            Case TypeCode.String, TypeCode.Char
                Return "TEXT"
            Case TypeCode.DateTime
                Return "DATETIME"
            Case TypeCode.Double, TypeCode.Single
                Return "REAL"
            Case TypeCode.Boolean, TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Decimal
                Return "NUMERIC"
        End Select
        Return Nothing
    End Function

    Private Shared Function IsNumber(ByVal t As Type) As Boolean
        Return ColumnType(t) = "NUMERIC" AndAlso If(Nullable.GetUnderlyingType(t), t) IsNot GetType(Boolean)
    End Function

    ''' <summary>
    ''' Nothing, a blank code or a zero number.
    ''' </summary>
    Private Shared Function IsEmptyKey(ByVal value As Object) As Boolean
        If value Is Nothing OrElse TypeOf value Is String Then Return String.IsNullOrEmpty(value)
        Return Convert.ToDecimal(value) = 0
    End Function

    Private Shared Function GetFlag(ByVal dto As Object, ByVal name As String) As Boolean
        Dim prop As PropertyInfo = dto.GetType().GetProperty(name)
        Return prop IsNot Nothing AndAlso CBool(prop.GetValue(dto))
    End Function

    Private Shared Sub SetFlag(ByVal dto As Object, ByVal name As String, ByVal value As Boolean)
        Dim prop As PropertyInfo = dto.GetType().GetProperty(name)
        If prop IsNot Nothing Then prop.SetValue(dto, value)
    End Sub

    ''' <summary>
    ''' Sets the date property name (any case) to now; when always is False, only where it is empty.
    ''' </summary>
    Private Shared Sub SetStamp(ByVal dto As Object, ByVal name As String, ByVal always As Boolean)
        Dim prop As PropertyInfo = dto.GetType().GetProperty(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If prop Is Nothing OrElse Not prop.CanWrite OrElse If(Nullable.GetUnderlyingType(prop.PropertyType), prop.PropertyType) IsNot GetType(Date) Then Return
        If always OrElse prop.GetValue(dto) Is Nothing Then prop.SetValue(dto, Now)
    End Sub

#End Region

#Region "Database"

    Private Function Open() As SQLiteConnection
        Dim conn As New SQLiteConnection(m_ConnectionString)
        conn.Open()
        Return conn
    End Function

    Private Sub EnsureTable(ByVal conn As SQLiteConnection, ByVal dtoType As Type)
        If m_Tables.Contains(dtoType) Then Return
        Dim cols As String = String.Join(", ", Columns(dtoType).Select(Function(c) "[" & c.Name & "] " & ColumnType(c.PropertyType)))
        Execute(conn, "create table if not exists [" & dtoType.Name & "] (" & cols & ")")
        m_Tables.Add(dtoType)
    End Sub

    Private Shared Function ToDbValue(ByVal value As Object) As Object
        If value Is Nothing Then Return DBNull.Value
        If TypeOf value Is Guid Then Return value.ToString()
        If value.GetType().IsEnum Then Return Convert.ToInt64(value)
        Return value
    End Function

    Private Shared Function ToPropertyValue(ByVal value As Object, ByVal t As Type) As Object
        t = If(Nullable.GetUnderlyingType(t), t)
        If t Is GetType(Guid) Then Return New Guid(value.ToString())
        If t.IsEnum Then Return [Enum].ToObject(t, Convert.ToInt64(value))
        Return Convert.ChangeType(value, t, Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

End Class
