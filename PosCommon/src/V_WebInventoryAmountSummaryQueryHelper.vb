' Adds filter criteria to the query object inherited from BaseQueryHelper, one or more public
' setters per column of an inventory summary row set: warehouse, web location, item, inventory
' amount, web item, web link and product expiry date. Each setter either calls
' m_DataQuery.AddCriteria or takes a criterion from NewQueryCriteria and fills its fields, and
' every call adds at most one criterion. Setters share only that query object, so they may be
' called in any order, and repeated calls add further criteria rather than replacing earlier ones.
' Blank, non-numeric or non-date input makes most setters return silently, but the list setters
' throw on a Nothing list.
Imports GalriVik

Public Class V_WebInventoryAmountSummaryQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Unlike the other IN-list setters, this one checks every value: each is parsed as a decimal
    ''' with the invariant culture, values that fail to parse are skipped, and the rest are joined
    ''' into NamedSubQuery. StaticInValues is not used here. For example, {"12", "abc", "1,000",
    ''' "3.50"} gives "12, 1000, 3.50", because NumberStyles.Number accepts thousands separators and
    ''' Decimal keeps the scale it was given. values must not be Nothing, since Count is read before
    ''' anything else. If no value is left, the text is NULL, which matches no row.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            Dim sv As String = String.Empty
            For Each sval As String In values
                Dim num As Decimal
                If Not Decimal.TryParse(sval, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, num) Then Continue For
                ' The separator is added only once a value has been kept, so skipped entries never
                ' leave doubled or leading commas.
                If sv <> String.Empty Then sv &= ", "
                ' Formatting also uses the invariant culture, so the text keeps a point as decimal
                ' separator even when the thread culture uses a comma, giving "3.50" and not
                ' "3,50".
                sv &= num.ToString(Globalization.CultureInfo.InvariantCulture)
            Next
            If sv = String.Empty Then sv = "NULL"
            qc.NamedSubQuery = sv
        End If
    End Sub

    ''' <summary>
    ''' Numeric equality setter, the pattern shared by the other ID and Inventory Equals setters: it
    ''' skips Nothing, blank or non-numeric text and zero, and otherwise passes the value already
    ''' converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' The string is compared with the integer 0 by numeric conversion, so "0", "0.00" and " 0
        ' " are all treated as zero and add nothing; IsNumeric runs first, so the comparison never
        ' sees non-numeric text.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Return
        Else
            ' Unlike the Equals setter, the raw string is passed with a "Decimal" type label and
            ' zero is not rejected, so "0" adds Warehouse_ID > 0.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The values are handed over as StaticInValues without any checking, unlike
    ''' SetWhere_Item_ID_IN_List2. Count is read first, so a Nothing list throws, and an empty list
    ''' adds no criterion at all, which leaves the query unfiltered on this column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is filled in place after NewQueryCriteria returns it; no AddCriteria
            ' call follows.
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Warehouse_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds its criterion; the empty string only fills the value
    ''' argument, and the type label matches the column's other setters.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text equality setter, the pattern for every string column: whitespace-only input is rejected
    ''' by the Trim test, but the value is passed untrimmed, so " abc " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            ' Contains, StartsWith, EndsWith and EqualsNoCase pass True as the fifth AddCriteria
            ' argument, while the plain Equals setter leaves it out.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            ' Differs from SetWhere_Warehouse_Name_TX_Equals only by the True fifth argument to
            ' AddCriteria.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption: "C" maps to Contains, "E" to Equals, "SW" to StartsWith, "EW" to
    ''' EndsWith and "ENC" to EqualsNoCase. Any other code, such as "X", adds nothing and raises no
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the other list setters: the strings are passed unchanged, Nothing throws and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Warehouse_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Like the other IsNull and IsNotNull setters, always adds its criterion, with the "String"
    ''' type label for this text column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Web_Location_ID is handled as text, so numeric-looking input is not checked or converted
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Warehouse_Name_TX: an empty option gives plain Equals, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Web_Location_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Warehouse_ID_Equals: blank, non-numeric and zero values are skipped,
    ''' and the rest are converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Return
        Else
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Passes the strings unchecked; SetWhere_Item_ID_IN_List2 is the variant that drops values
    ''' that do not parse as decimals.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is skipped, a value of "0" adds nothing, so this setter cannot select rows
    ''' whose Inventory is exactly zero.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Inventory", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" adds Inventory &gt; 0; the value stays a string labelled
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Return
        Else
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The inventory amounts go in as the caller's strings, and an empty list leaves Inventory
    ''' unfiltered.
    ''' </summary>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Inventory"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' This column is handled as text, unlike Item_ID, so any non-blank value is accepted as given.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other string columns: "C", "E" or empty, "SW", "EW" and "ENC" are
    ''' recognised, and anything else adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strings are passed unchanged; a Nothing list throws when Count is read.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Web_Inventory_Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric like the other ID columns: zero and non-numeric text add nothing, and an accepted
    ''' value is converted to Decimal before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Link_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero check here, so "0" adds Web_Link_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Return
        Else
            m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Web_Link_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Rejects blank or unparseable text through IsDate before the conversion, so CType cannot
    ''' throw here. Both IsDate and the conversion follow the current culture, so the same text can
    ''' be accepted or read differently on another culture.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Return
        Else
            m_DataQuery.AddCriteria("Product_Exp_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Short overload that always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Empty or Nothing StartValue adds nothing, whatever EndValue holds. When both values are
    ''' dates, a Between criterion is built. When only StartValue is a date, an Equals criterion on
    ''' that date is built, and a start that is not a date adds nothing even if EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Product_Exp_DT"
            qc.value = CType(StartValue, Date)
            qc.Endvalue = CType(EndValue, Date)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Product_Exp_DT"
            qc.value = CType(StartValue, Date)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the single-date branch of the range setter, but with truncation
    ''' always on.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Return
        Else
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Product_Exp_DT"
            qc.value = CType(value, Date)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than text, so nothing is validated; a Nothing argument arrives as
    ''' DateTime.MinValue and still adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as GreaterThan but with LessThan; it always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds its criterion, with the "DateTime" type label used by the other setters for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class
