''' <summary>
''' Builds filter criteria on the inherited m_DataQuery for a warehouse-detail data set, one column
''' at a time, from loosely typed caller input that is mostly strings. Each SetWhere method checks
''' its input. It then either passes one criterion to m_DataQuery, made of a column name, a type tag
''' ("Decimal", "String" or "DateTime") and an operator, or returns without passing anything, so a
''' blank or invalid field simply drops out of the filter. Decimal columns share Equals, GreaterThan
''' and IsNull setters. Text columns add Contains, StartsWith, EndsWith, a NoCase equality and a
''' setter that picks the match kind from an option code. The date column adds range and
''' truncated-date setters. The methods keep no state beyond m_DataQuery, and only the two-argument
''' Range overload calls another member, so callers may use any of them in any order.
''' </summary>
Public Class PurchaseToolWarehouseDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Warehouse_ID
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Input is accepted only when it is non-blank after trimming, numeric and not equal to
        ' zero. AndAlso stops before the numeric comparison for blank or non-numeric text, so
        ' "abc" never reaches "value <> 0". Example: "12.5" passes, while "0", "0.00" and "   "
        ' add nothing. An equality filter on zero cannot be built through this setter.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            ' CDec converts the checked text, so the criterion carries a Decimal value rather than
            ' the string; " 42 " becomes 42.
            Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            ' Rejected input ends here silently: no exception is raised, no criterion is passed,
            ' and the caller gets no signal that the field was ignored.
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        ' There is no zero check here, unlike Equals, so "0" is accepted and gives a
        ' greater-than-zero criterion; blank or non-numeric text still adds nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The raw string, not a CDec result, goes to AddCriteria together with the "Decimal"
            ' tag, so "5" is passed as text.
            Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        ' Needs no input and has nothing to check, so every call passes another IsNull criterion
        ' for Warehouse_ID, including repeated calls.
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Warehouse_Name_TX
    'type : Char
    '**************************************************************

    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Text setters require only non-blank input. Whitespace-only strings are skipped, but a
        ' value with surrounding spaces is passed untrimmed, so " A " goes in as typed.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, StartsWith, EndsWith and the NoCase setter all pass True as a fifth
            ' argument to AddCriteria, while plain Equals leaves it out.
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Uses the same column, value and _Equals operator as
            ' SetWhere_Warehouse_Name_TX_Equals; the trailing True is the only difference between
            ' the two.
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Lets one caller choose the match kind by code: "C" gives Contains, "E" or empty gives plain
    ''' Equals, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True
    ''' flag. Any other code adds nothing, even when the value is valid.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        ' Like the numeric IsNull setters, this needs no input. Calling it together with a value
        ' setter for the same column passes both criteria.
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Item_ID
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Item_ID follows the Warehouse_ID rules: Equals ignores zero and converts with CDec,
        ' while GreaterThan accepts zero and passes the string as given.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' "-1" passes IsNumeric, so negative thresholds are accepted here as well.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Inventory
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        ' For Inventory, an Equals filter on "0" is dropped by the zero check, but GreaterThan
        ' with "0" still passes a criterion.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Inventory_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Order_Qty
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Order_Qty_Equals(ByVal value As String)
        ' Order_Qty uses the same zero-excluding Equals check; "3" becomes 3 through CDec.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Order_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Order_Qty_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Order_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Order_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.AvgCost
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_AvgCost_Equals(ByVal value As String)
        ' For AvgCost, values with fractions such as "9.75" pass IsNumeric and CDec keeps the
        ' decimals exactly.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("AvgCost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_AvgCost_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("AvgCost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_AvgCost_IsNull()
        Me.m_DataQuery.AddCriteria("AvgCost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Current_Min_Qty
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Current_Min_Qty_Equals(ByVal value As String)
        ' Current_Min_Qty follows the same Equals rule: blank, non-numeric or zero input adds
        ' nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Current_Min_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Current_Min_Qty_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Current_Min_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Current_Min_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Current_Max_Qty
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Current_Max_Qty_Equals(ByVal value As String)
        ' Current_Max_Qty follows the same rules; no check ties it to Current_Min_Qty.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Current_Max_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Current_Max_Qty_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Current_Max_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Current_Max_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Last_Cost
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Last_Cost_Equals(ByVal value As String)
        ' Last_Cost follows the same Equals rule, and "0" is skipped.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Last_Cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Last_Cost_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Last_Cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Last_Cost_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Last_Receive_Dt
    'type : DateTime
    '**************************************************************

    Public Sub SetWhere_Last_Receive_Dt_Equals(ByVal value As String)
        ' Date input is checked in two steps. Blank text returns through the Else branch, and
        ' non-blank text that IsDate rejects leaves the inner If with nothing passed, so both
        ' cases add nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsDate(value)) Then
                ' CDate and IsDate follow the current culture's date settings, so the same string
                ' can give different dates, or fail IsDate, under different regional settings.
                Me.m_DataQuery.AddCriteria("Last_Receive_Dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Last_Receive_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload forwards with TruncDateField set to True, so callers that
        ' leave out the flag get TruncDate set on whichever criterion the three-argument form
        ' builds.
        SetWhere_Last_Receive_Dt_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Last_Receive_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blank; EndValue matters only through the IsDate test
        ' below.
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' When both strings parse, a Between criterion runs from StartValue to EndValue. Both
            ' values come from CDate, and their order is neither checked nor swapped.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Unlike most setters, this one fills in fields on the object that
                ' NewQueryCriteria returns instead of calling AddCriteria.
                Dim datacriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                datacriteria.colname = "Last_Receive_Dt"
                datacriteria.value = CDate(StartValue)
                datacriteria.Endvalue = CDate(EndValue)
                datacriteria.op = GalriVik.DataqueryOps.Between
                datacriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim datacriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                datacriteria.colname = "Last_Receive_Dt"
                datacriteria.value = CDate(StartValue)
                datacriteria.op = GalriVik.DataqueryOps._Equals
                datacriteria.TruncDate = TruncDateField
                datacriteria.DataType = "DateTime"
            Else
                ' An unparseable StartValue adds nothing, even when EndValue is a valid date.
                Return
            End If
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Produces the same kind of criterion as the single-date branch of Range, but with TruncDate
    ''' forced on.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_Dt_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (IsDate(value)) Then
                Dim datacriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                datacriteria.colname = "Last_Receive_Dt"
                datacriteria.value = CDate(value)
                datacriteria.op = GalriVik.DataqueryOps._Equals
                ' TruncDate is fixed to True here, whereas the three-argument Range overload lets
                ' the caller choose it.
                datacriteria.TruncDate = True
                datacriteria.DataType = "DateTime"
            Else
                Return
            End If
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime instead of a string, so there is no blank or IsDate check; every call
    ''' passes its value, including a default DateTime the caller hands in.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_Dt_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Receive_Dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Last_Receive_Dt_IsNull()
        ' Needs no input; unlike the date value setters, it is never skipped.
        Me.m_DataQuery.AddCriteria("Last_Receive_Dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.MTD_Sold
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_MTD_Sold_Equals(ByVal value As String)
        ' MTD_Sold uses the zero-excluding Equals check, so "0" adds nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("MTD_Sold", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_MTD_Sold_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' Accepts "0", so this can express a sold-above-zero filter that the Equals setter
            ' cannot express as equality.
            Me.m_DataQuery.AddCriteria("MTD_Sold", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_MTD_Sold_IsNull()
        Me.m_DataQuery.AddCriteria("MTD_Sold", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Cat_Cost_NR
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Cat_Cost_NR_Equals(ByVal value As String)
        ' Cat_Cost_NR follows the same Equals rule, converting with CDec.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Cat_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Cat_Cost_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Cat_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Cat_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cat_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Amnt_NR
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Amnt_NR follows the same rule: blank, non-numeric or zero input is ignored.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.Part_ID
    'type : decimal
    '**************************************************************

    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        ' Part_ID follows the same Equals rule as the other identifier columns.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value) AndAlso value <> 0) Then
            Me.m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Part_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Part_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    '**************************************************************
    'ColName : PurchaseTool_Warehouse_Dtl.VendorPartNo
    'type : Char
    '**************************************************************

    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        ' VendorPartNo uses the same text rules as Warehouse_Name_TX: non-blank input, passed
        ' untrimmed.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The True flag is passed here as well, matching the Warehouse_Name_TX Contains
            ' setter.
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Warehouse_Name_TX, so both text columns can share one
    ''' picker of match codes in the caller.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNull()
        ' Passes the "String" type tag with IsNull, so rows without a vendor part number can be
        ' selected; it takes no input.
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
End Class
