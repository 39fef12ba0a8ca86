' Turns loosely typed caller input, mostly strings, into filter criteria on the m_DataQuery
' inherited from BaseQueryHelper, for two views: one with Last_Order_Dt, Vendor_ID and
' Vendor_Catalog_Header_ID, the other with inventory_in_dt, Item_ID and warehouse_id. Each
' SetWhere method checks its input first and quietly adds nothing when that check fails, so
' callers can pass raw form values without checking them. Simple comparisons go through
' AddCriteria with a column name, a value, a type label and an operator. Ranges, date truncation
' and IN lists instead fill in the object returned by NewQueryCriteria.
Imports System
Imports GalriVik
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports Newtonsoft.Json 


''' <summary>
''' Filters on Last_Order_Dt, Vendor_ID and Vendor_Catalog_Header_ID; every method writes into the
''' inherited query object rather than returning anything.
''' </summary>
Public Class V_Last_Order_DateQueryHelper
    Inherits BaseQueryHelper
    
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Null, empty, whitespace-only or unparseable text adds no criterion instead of throwing;
    ''' because IsDate passes first, the CType to Date below cannot fail on the same string.
    ''' </summary>
    Public Overloads Sub SetWhere_Last_Order_Dt_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsDate(value) = true))) Then
            Me.m_DataQuery.AddCriteria("Last_Order_Dt", CType(value,Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' The two-argument form always asks for truncated date comparison by passing True for
    ''' TruncDateField.
    ''' </summary>
    Public Overloads Sub SetWhere_Last_Order_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Order_Dt_Range(StartValue, EndValue, true)
    End Sub
    
    Public Overloads Sub SetWhere_Last_Order_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Between is used only when both ends parse as dates. EndValue needs no null or blank
        ' check, because IsDate returns False for Nothing and for empty text. For example, a valid
        ' StartValue with EndValue "" skips this branch and falls to the single-date case below.
        If ((StartValue IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(StartValue.Trim) = false)  _
                    AndAlso ((IsDate(StartValue) = true)  _
                    AndAlso (IsDate(EndValue) = true)))) Then
                    Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Last_Order_Dt"
                    crit.value = CType(StartValue,Date)
                    crit.Endvalue = CType(EndValue,Date)
                    crit.op = DataqueryOps.Between
                    crit.TruncDate = TruncDateField
        Else
                    ' Fallback when only StartValue is a usable date: the range collapses to an
                    ' equality test on the start date, still honouring TruncDateField. If
                    ' StartValue is also unusable, nothing is added.
                    If ((StartValue IsNot Nothing)  _
                                AndAlso ((String.IsNullOrEmpty(StartValue.Trim) = false)  _
                                AndAlso (IsDate(StartValue) = true))) Then
                                Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                                crit.colname = "Last_Order_Dt"
                                crit.value = CType(StartValue,Date)
                                crit.op = DataqueryOps._Equals
                                crit.TruncDate = TruncDateField
                                crit.DataType = "DateTime"
                    End If
        End If
    End Sub
    
    ''' <summary>
    ''' Same input checks as SetWhere_Last_Order_Dt_Equals, but it builds the criterion directly so
    ''' that TruncDate can be forced to True, which the AddCriteria call there does not set.
    ''' </summary>
    Public Overloads Sub SetWhere_Last_Order_Dt_DateTrunc(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsDate(value) = true))) Then
                    Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Last_Order_Dt"
                    crit.value = CType(value,Date)
                    crit.op = DataqueryOps._Equals
                    crit.TruncDate = true
                    crit.DataType = "DateTime"
        End If
    End Sub
    
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or blank check; whatever Date arrives is used as
    ''' the bound.
    ''' </summary>
    Public Sub SetWhere_Last_Order_Dt_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Order_Dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    
    Public Sub SetWhere_Last_Order_Dt_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Order_Dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    
    ''' <summary>
    ''' IS NULL takes no comparison value, so String.Empty fills the value slot; the "DateTime"
    ''' label keeps the column's type consistent with the other date criteria.
    ''' </summary>
    Public Sub SetWhere_Last_Order_Dt_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Order_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Last_Order_Dt_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Order_Dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Zero is treated like "no filter": "0" or "0.00" give CDbl = 0 and add nothing, while "12"
    ''' adds Vendor_ID = 12 as a Decimal. IsNumeric runs before CDbl, so the conversion cannot throw
    ''' on text.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso ((IsNumeric(value) = true)  _
                    AndAlso (CDbl(value) <> 0)))) Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", CType(value,Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted here, so "0" adds Vendor_ID &gt; 0. The validated
    ''' string is passed on as is rather than converted to Decimal.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsNumeric(value) = true))) Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' An empty list adds nothing. Otherwise the strings are attached as static IN values without
    ''' being converted to numbers here.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        If (values.Count > 0) Then
                    Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    crit.colname = "Vendor_ID"
                    crit.op = DataqueryOps.InQuery
                    crit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Follows the same rules as SetWhere_Vendor_ID_Equals: null, blank, non-numeric and zero input
    ''' are all ignored.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_Catalog_Header_ID_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso ((IsNumeric(value) = true)  _
                    AndAlso (CDbl(value) <> 0)))) Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", CType(value,Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Accepts zero and passes the string through unconverted, matching
    ''' SetWhere_Vendor_ID_GreaterThan.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_Catalog_Header_ID_GreaterThan(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsNumeric(value) = true))) Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' Like SetWhere_Vendor_ID_IN_List, an empty list leaves the query unchanged.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_Catalog_Header_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        If (values.Count > 0) Then
                    Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    crit.colname = "Vendor_Catalog_Header_ID"
                    crit.op = DataqueryOps.InQuery
                    crit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class

''' <summary>
''' Filters on inventory_in_dt, Item_ID and warehouse_id, using the same validation rules and
''' criterion-building paths as V_Last_Order_DateQueryHelper.
''' </summary>
Public Class V_Last_RcvdQueryHelper
    Inherits BaseQueryHelper
    
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overloads Sub SetWhere_inventory_in_dt_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsDate(value) = true))) Then
            Me.m_DataQuery.AddCriteria("inventory_in_dt", CType(value,Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Defaults TruncDateField to True, as the two-argument Last_Order_Dt range does.
    ''' </summary>
    Public Overloads Sub SetWhere_inventory_in_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_inventory_in_dt_Range(StartValue, EndValue, true)
    End Sub
    
    ''' <summary>
    ''' Between only when both strings parse as dates. A valid start with a missing or unparseable
    ''' end falls back to equality on the start date; an unusable start adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_inventory_in_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((StartValue IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(StartValue.Trim) = false)  _
                    AndAlso ((IsDate(StartValue) = true)  _
                    AndAlso (IsDate(EndValue) = true)))) Then
                    Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "inventory_in_dt"
                    crit.value = CType(StartValue,Date)
                    crit.Endvalue = CType(EndValue,Date)
                    crit.op = DataqueryOps.Between
                    crit.TruncDate = TruncDateField
        Else
                    If ((StartValue IsNot Nothing)  _
                                AndAlso ((String.IsNullOrEmpty(StartValue.Trim) = false)  _
                                AndAlso (IsDate(StartValue) = true))) Then
                                Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                                crit.colname = "inventory_in_dt"
                                crit.value = CType(StartValue,Date)
                                crit.op = DataqueryOps._Equals
                                crit.TruncDate = TruncDateField
                                crit.DataType = "DateTime"
                    End If
        End If
    End Sub
    
    ''' <summary>
    ''' Forces TruncDate to True on an equality criterion, which the plain Equals method cannot
    ''' express through AddCriteria.
    ''' </summary>
    Public Overloads Sub SetWhere_inventory_in_dt_DateTrunc(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsDate(value) = true))) Then
                    Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "inventory_in_dt"
                    crit.value = CType(value,Date)
                    crit.op = DataqueryOps._Equals
                    crit.TruncDate = true
                    crit.DataType = "DateTime"
        End If
    End Sub
    
    ''' <summary>
    ''' No validation here: the typed Date is used directly as the lower bound.
    ''' </summary>
    Public Sub SetWhere_inventory_in_dt_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("inventory_in_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    
    ''' <summary>
    ''' Typed Date upper bound, added without any checks.
    ''' </summary>
    Public Sub SetWhere_inventory_in_dt_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("inventory_in_dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    
    Public Sub SetWhere_inventory_in_dt_IsNull()
        Me.m_DataQuery.AddCriteria("inventory_in_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Ignores null, blank, non-numeric and zero input, so "0" never filters on Item_ID; valid text
    ''' is converted to Decimal before it is added.
    ''' </summary>
    Public Overloads Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso ((IsNumeric(value) = true)  _
                    AndAlso (CDbl(value) <> 0)))) Then
            Me.m_DataQuery.AddCriteria("Item_ID", CType(value,Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Zero passes here, and the original string rather than a Decimal is stored as the comparison
    ''' value.
    ''' </summary>
    Public Overloads Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsNumeric(value) = true))) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Same zero-means-no-filter rule as Item_ID: "5" adds warehouse_id = 5, while "0" adds
    ''' nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_warehouse_id_Equals(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso ((IsNumeric(value) = true)  _
                    AndAlso (CDbl(value) <> 0)))) Then
            Me.m_DataQuery.AddCriteria("warehouse_id", CType(value,Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Any numeric string, including "0", becomes a greater-than criterion without conversion.
    ''' </summary>
    Public Overloads Sub SetWhere_warehouse_id_GreaterThan(ByVal value As String)
        If ((value IsNot Nothing)  _
                    AndAlso ((String.IsNullOrEmpty(value.Trim) = false)  _
                    AndAlso (IsNumeric(value) = true))) Then
            Me.m_DataQuery.AddCriteria("warehouse_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' String.Empty only fills the value slot; the operator alone selects rows whose warehouse_id
    ''' is null.
    ''' </summary>
    Public Sub SetWhere_warehouse_id_IsNull()
        Me.m_DataQuery.AddCriteria("warehouse_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
End Class
