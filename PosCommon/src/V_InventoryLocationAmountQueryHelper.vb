' Builds filter criteria on the query object inherited from BaseQueryHelper, one criterion per
' successful call, over inventory amount, item, warehouse, location, expiry-date and serial
' columns. Each public SetWhere method first checks its input. When the input qualifies, the
' method records a column name, a value, a type name ("Decimal", "String" or "DateTime") and a
' DataqueryOps operator. When it fails the check, the method adds nothing and raises no error.
' Most methods go through m_DataQuery.AddCriteria, while the IN-list, date-range and
' date-truncation methods fill in the properties of an object returned by NewQueryCriteria.
' Nothing here removes criteria, so every call made on one instance adds to the same query.
Imports GalriVik

''' <summary>
''' Keeps no state of its own; every method writes into the query held by the base class.
''' </summary>
Public Class V_InventoryLocationAmountQueryHelper
    Inherits BaseQueryHelper

#Region "####################Helper Methods####################"
#Region "Inventory"
    ''' <summary>
    ''' Unlike SetWhere_Inventory_Equals, zero is accepted here, so "0" adds Inventory &lt;&gt; 0.
    ''' IsNumeric runs before CType, and AndAlso short-circuits, so a non-numeric string is skipped
    ''' rather than raising a conversion error.
    ''' </summary>
    Public Sub SetWhere_Inventory_NotEqual(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Inventory", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub
#End Region

#Region "Inventory_In_ID"
    ''' <summary>
    ''' Zero is treated as no filter. "0" or "0.00" passes IsNumeric but fails CDbl(value) &lt;&gt;
    ''' 0 and adds nothing, while "12" adds Inventory_In_ID = 12 as a Decimal. The AndAlso order
    ''' matters, since CDbl on a non-numeric string would throw before the check could reject it.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Inventory_In_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers pass here, unlike the Equals variant. The string itself, not a
    ''' converted Decimal, is handed to AddCriteria together with the type name Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_GreaterThan(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; a Nothing list is not checked before Count is read. Entries go
    ''' in as given, with no numeric check on each one. The criterion is configured on the object
    ''' NewQueryCriteria returns, reached through Me.DataQuery, and is not passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Inventory_In_ID"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The empty string only fills the value slot, since a null test compares against no value;
    ''' IsNotNull below does the same.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_In_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_In_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_In_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Warehouse_ID"
    ''' <summary>
    ''' Same rule as SetWhere_Inventory_In_ID_Equals: blank, non-numeric or zero input adds nothing,
    ''' so Warehouse_ID = 0 cannot be requested here.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negatives and passes the raw string with type name Decimal, as the other
    ''' GreaterThan methods do.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Warehouse_ID from the list as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Warehouse_ID"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Warehouse_Name_TX"
    ''' <summary>
    ''' Whitespace-only input is rejected by the Trim check, but the untrimmed value is what gets
    ''' stored, so " North " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True passed here, and in the StartsWith, EndsWith and EqualsNoCase calls, is
    ''' the only argument that differs from the plain Equals call.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Warehouse_Name_TX_Equals only by the trailing True, which the method
    ''' name ties to case-insensitive matching.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code. "C" gives Contains, "E" gives Equals, and an empty or
    ''' Nothing option also gives Equals because VB's = treats Nothing as an empty string. "SW"
    ''' gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the trailing True. Any
    ''' other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Warehouse names in the list are used verbatim, without trimming or the blank checks applied
    ''' by the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Warehouse_Name_TX"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Item_ID"
    ''' <summary>
    ''' A blank, non-numeric or zero Item_ID adds nothing, so callers can pass an unselected "0"
    ''' without filtering.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Item_ID; list entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Item_ID"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Inventory"
    ''' <summary>
    ''' Zero is ignored here, so Inventory = 0 cannot be requested through this method;
    ''' SetWhere_Inventory_NotEqual does accept zero.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Inventory", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" adds Inventory &gt; 0, since only blank and non-numeric input is rejected.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Inventory_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Inventory"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Warehouse_Location_ID"
    ''' <summary>
    ''' Same zero-means-no-filter rule as the other ID Equals methods, for Warehouse_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Warehouse_Location_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; otherwise the list becomes the IN values for
    ''' Warehouse_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Warehouse_Location_ID"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Location_Name_TX"
    ''' <summary>
    ''' Case-sensitive counterpart of SetWhere_Location_Name_TX_EqualsNoCase: no trailing True is
    ''' passed.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same codes as SetWhere_Warehouse_Name_TX: "C", "E", "SW", "EW" and "ENC". An empty
    ''' or Nothing option gives plain Equals, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Location names in the list are used verbatim.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Location_Name_TX"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Product_Exp_DT"
    ''' <summary>
    ''' IsDate guards the CType conversion, so an unparsable string is skipped instead of throwing.
    ''' Both use the current culture's date rules, so the same text can parse differently on another
    ''' locale.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            ' No truncation flag is set on this path, so any time part in the parsed value takes
            ' part in the comparison.
            m_DataQuery.AddCriteria("Product_Exp_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Defaults TruncDateField to True, so callers of this overload get date-only comparison.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue is required: a blank or Nothing start adds nothing even when EndValue is a valid
    ''' date. When both strings parse, a Between criterion from start to end is built. When only the
    ''' start parses, the method falls back to equality on the start date. IsDate(Nothing) is False,
    ''' so a Nothing EndValue lands in that fallback rather than throwing. The two dates are not
    ''' reordered if given end first.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim cti As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                With cti
                    .colname = "Product_Exp_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = GalriVik.DataqueryOps.Between
                    ' Carries the caller's flag through; the two-argument overload always sends
                    ' True.
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback, reached when EndValue is blank, Nothing or not a date.
                Dim cti As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                With cti
                    .colname = "Product_Exp_DT"
                    .value = CType(StartValue, Date)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the range method's single-date fallback with TruncDateField
    ''' True, but has no end date and always sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim cti As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With cti
                .colname = "Product_Exp_DT"
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or blank check and every call adds
    ''' a criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the GreaterThan variant, every call adds a criterion, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The empty value is only a placeholder for the null test, with type name DateTime.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Serial_TX"
    ''' <summary>
    ''' Case-sensitive exact match on Serial_TX; a blank or whitespace-only serial adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase on Serial_TX all pass the trailing True,
    ''' like the name-column methods.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the name columns. For example, ("A1", "SW") adds StartsWith "A1",
    ''' ("A1", "") adds a plain Equals, and ("A1", "sw") adds nothing unless the project compares
    ''' strings as text.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(value As String, QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Serials in the list are passed through as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cti As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            cti.colname = "Serial_TX"
            cti.op = GalriVik.DataqueryOps.InQuery
            cti.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows whose Serial_TX is null.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Matches rows whose Serial_TX has any value, including values the other Serial_TX methods
    ''' would not filter on.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serial_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region
End Class
