' Builds the filter conditions of a vendor part number query by adding criteria to the DataQuery
' inherited from BaseQueryHelper, with one public SetWhere method per column and operator.
' Numeric, text and date columns each get a fixed family of methods: equals, greater than, an IN
' list, and null and not-null tests, plus contains, starts-with, ends-with and a dispatcher driven
' by an option code for text, and range and truncated-date forms for dates. Most methods check the
' raw string first and quietly add nothing when it is Nothing, blank, not numeric or not a date,
' so callers can pass form fields without checking them first. Each call only adds criteria; no
' method here removes or replaces an earlier one.
Imports GalriVik

''' <summary>
''' One instance gathers the criteria for a single query. The IN-list and warehouse methods reach
''' the query through the DataQuery property and the others through the m_DataQuery field, both
''' inherited from BaseQueryHelper.
''' </summary>
Public Class V_VendorPartNoQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Items with warehouse inventory for the particular warehouse
    ''' </summary>
    ''' <param name="Warehouse_ID">ID of warehouse for which items need to be filtered</param>
    Public Sub SetWhere_Item_ID_IN_Warehouse_ID(Warehouse_ID As Integer)

        ' Zero and negative IDs add nothing, so a warehouse selector left at 0 leaves the query
        ' unfiltered by warehouse instead of matching no rows.
        If Warehouse_ID <= 0 Then Exit Sub

        ' NewQueryCriteria hands back the criterion that this method then fills in place; no
        ' separate add call follows, so every property must be set on this object.
        Dim QueryCriteriaItem As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        QueryCriteriaItem.colname = "Item_ID"
        ' InQuery with select text in NamedSubQuery keeps only rows whose Item_ID appears in the
        ' Item_ID column that V_Warehouse_Inventory returns.
        QueryCriteriaItem.op = DataqueryOps.InQuery
        QueryCriteriaItem.NamedSubQuery = "Select Item_ID from V_Warehouse_Inventory"

        ' Made with New rather than NewQueryCriteria and attached to NameSubQueryCriteria, so it
        ' narrows the rows of the subquery instead of becoming a condition of the outer query.
        Dim QueryCriteriaWarehouse As New DataQueryCriteria
        QueryCriteriaWarehouse.colname = "Warehouse_ID"
        QueryCriteriaWarehouse.op = DataqueryOps._Equals
        ' With Warehouse_ID 7, only inventory rows of warehouse 7 feed the Item_ID list.
        QueryCriteriaWarehouse.value = Warehouse_ID
        QueryCriteriaItem.NameSubQueryCriteria.Add(QueryCriteriaWarehouse)

        ' A second sub-criterion in the same list as the warehouse test, so that stock rows with
        ' no positive Inventory figure do not put their item into the list.
        Dim QueryCriteriaSkipZero As New DataQueryCriteria
        QueryCriteriaSkipZero.colname = "Inventory"
        QueryCriteriaSkipZero.op = DataqueryOps.GreaterThan
        ' The threshold is given as the text "0" rather than a number.
        QueryCriteriaSkipZero.value = "0"
        QueryCriteriaItem.NameSubQueryCriteria.Add(QueryCriteriaSkipZero)


    End Sub

    ''' <summary>
    ''' Builds the IN list as text for NamedSubQuery instead of passing the raw strings to
    ''' StaticInValues as SetWhere_Item_ID_IN_List does. Each entry is parsed and written back, so
    ''' only numeric literals reach the list. If none is left, the list is NULL, which matches no row.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(values As List(Of String))

        ' values must not be Nothing, because Count is read on it directly. An empty list returns
        ' before any criterion exists, unlike a list whose entries are all rejected, which still
        ' adds one below.
        If values.Count <= 0 Then Exit Sub

        ' The criterion is created before the loop, so it is part of the query even if every entry
        ' fails to parse.
        Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        mCriteria.colname = "Item_ID"
        mCriteria.op = DataqueryOps.InQuery

        ' Example: {"12", "abc", "1,000", " 7 "} becomes "12, 1000, 7", because the Number style
        ' accepts thousands separators and surrounding spaces, while "abc" fails TryParse and is
        ' dropped.
        Dim strIDlist As String = String.Empty
        For Each strID As String In values
            Dim idValue As Decimal
            ' Parsing uses the invariant culture, so "1.5" is one and a half whatever the
            ' machine's regional settings are, unlike the IsNumeric and CDec checks elsewhere in
            ' this class.
            If Not Decimal.TryParse(strID, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, idValue) Then Continue For
            ' The separator is written only once the list already holds an entry, so the text
            ' neither starts nor ends with a comma.
            If strIDlist <> String.Empty Then strIDlist += ", "
            ' Writing the parsed Decimal back normalises the text, so "+12" becomes "12"; Decimal
            ' keeps trailing zeros, so "12.50" stays "12.50".
            strIDlist += idValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        If strIDlist = String.Empty Then strIDlist = "NULL"
        ' NamedSubQuery carries select text in the warehouse method; here it carries a plain list
        ' of numbers for the same InQuery operator.
        mCriteria.NamedSubQuery = strIDlist

    End Sub

    ''' <summary>
    ''' Each guard must pass before anything is added: not Nothing, not blank after trimming,
    ''' numeric to IsNumeric, and not zero. IsNumeric and CDec follow the current culture.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The string is compared with the integer 0 through numeric conversion, so
                    ' "0", "0.00" and "-0" all add nothing; this method can never filter for a
                    ' Part_ID of zero.
                    If value <> 0 Then
                        ' The value goes in as a Decimal from CDec, not as the original text.
                        Me.m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is not skipped, so "0" adds Part_ID &gt; 0, and the value
    ''' passes as the raw string with only its declared type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The caller's list is assigned as it is, with no parsing or trimming of its entries. An empty
    ''' list adds nothing and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Part_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds the test, so calling it twice adds the condition twice.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Part_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only a blank check guards the text. The value passes untrimmed, so " AB12 " keeps its spaces
    ''' while a value of only spaces adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True to AddCriteria; the
    ''' plain Equals form leaves that argument out.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the same guards as Contains; only the operator passed to AddCriteria differs.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_VendorPartNo_Equals only in the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to one of the text operators: "C" contains, "E" or empty exact equals,
    ''' "SW" starts-with, "EW" ends-with, "ENC" equals with the trailing True. A code not listed,
    ''' such as "X", adds nothing. VB treats a Nothing string as equal to String.Empty, so a Nothing
    ''' code also picks exact equals.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like the numeric IN lists, the raw strings reach StaticInValues untouched, so list entries
    ''' are matched with whatever case and spaces they have.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "VendorPartNo"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument; the declared type "String" goes with the empty value.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNotNull()
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The guards are the same as for Part_ID: Nothing, blank, non-numeric and zero input add
    ''' nothing, and a valid value goes in as a Decimal from CDec.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero passes through here, so "0" filters for Item_ID greater than zero, and the raw text is
    ''' handed on instead of a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries go in unchecked, unlike SetWhere_Item_ID_IN_List2, which parses each one and drops
    ''' anything that is not a number.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Item_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds its test; no input to validate.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' With "15" the query gets Vendor_ID = 15 as a Decimal; with "0", " " or "abc" it gets
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative text such as "-1" is numeric and so is accepted, which makes it a way to request
    ''' every non-negative Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing; an empty list is skipped before any criterion is created.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Vendor_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional; pairs with SetWhere_Vendor_ID_IsNotNull below.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A minimum quantity of zero cannot be searched through this method, because the zero check
    ''' drops "0" before AddCriteria is reached.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A fractional text such as "2.5" passes IsNumeric and goes in as text for the Decimal column;
    ''' how it is read depends on the current culture.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The quantities are handed to StaticInValues as text, so "5" and "5.0" stay distinct entries
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Min_Qty_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No guard; the test is added on every call.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Min_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "0" and other zero-valued texts are rejected by the zero check, so only non-zero order
    ''' quantities can be matched exactly.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, so "0" yields Order_Qty_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, where an empty IN list would otherwise reach the query.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Order_Qty_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added; the empty string fills the value argument because a null test needs no
    ''' operand.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate read the text in the current culture. The criterion is an exact DateTime
    ''' match, so a stored time of day has to equal the parsed value, unlike the DateTrunc form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always truncates, passing True as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds either a Between criterion or a single-day equals test, depending on which ends parse
    ''' as dates.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' A start value is required: with StartValue Nothing or blank, nothing is added even when
        ' EndValue is a valid date.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' Both ends must parse; IsDate returns False for a Nothing EndValue, which moves the call
        ' to the single-date branch.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim CriteriaDate As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            CriteriaDate.colname = "Creat_DT"
            CriteriaDate.value = CDate(StartValue)
            CriteriaDate.Endvalue = CDate(EndValue)
            ' Between takes value as the lower end and Endvalue as the upper end; the order is not
            ' checked, so a start later than the end is passed on as given.
            CriteriaDate.op = DataqueryOps.Between
            CriteriaDate.TruncDate = TruncDateField
        Else
            ' Reached when EndValue is missing or not a date; the start alone then becomes an
            ' equals test, so a range with an empty end means that one start date, not "from start
            ' onward".
            If IsDate(StartValue) Then
                Dim CriteriaDate As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                CriteriaDate.colname = "Creat_DT"
                CriteriaDate.value = CDate(StartValue)
                CriteriaDate.op = DataqueryOps._Equals
                CriteriaDate.TruncDate = TruncDateField
                ' This branch names the data type on the criterion, which the Between branch above
                ' leaves unset.
                CriteriaDate.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Always sets TruncDate, so the date part alone is compared, where SetWhere_Creat_DT_Equals
    ''' compares the full DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim mCriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    mCriteria.colname = "Creat_DT"
                    mCriteria.value = CDate(value)
                    mCriteria.op = DataqueryOps._Equals
                    mCriteria.TruncDate = True
                    mCriteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, not a string, so no parsing or blank check happens and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No guard either; combined with SetWhere_Creat_DT_GreaterThan it brackets a window with both
    ''' ends excluded.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds; takes no input.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match with the untrimmed text; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The trailing True matches the other partial-text forms for this column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the operator differs from the Contains form above.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards; EndsWith operator with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exact match that differs from SetWhere_Creat_BY_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_VendorPartNo: "C", "E" or empty, "SW", "EW", "ENC"; any other
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' An empty or Nothing code lands here before the "ENC" test is reached.
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each entry is passed as given; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Creat_BY"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on the text column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full DateTime equality; text that IsDate rejects is skipped without error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same defaulting as the Creat_DT range: truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The same flow as the Creat_DT range: start required, Between when both ends parse, otherwise
    ''' equals on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' A Nothing or blank start adds nothing, even with a good end date.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

        ' Example: "1/1" to "1/31" with truncation turns into one Between criterion on the date
        ' part; with a blank end it turns into an equals test on the start.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim CriteriaDate As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            CriteriaDate.colname = "Mod_DT"
            CriteriaDate.value = CDate(StartValue)
            CriteriaDate.Endvalue = CDate(EndValue)
            CriteriaDate.op = DataqueryOps.Between
            CriteriaDate.TruncDate = TruncDateField
        Else
            ' A start that fails IsDate also falls through here and adds nothing.
            If IsDate(StartValue) Then
                Dim CriteriaDate As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                CriteriaDate.colname = "Mod_DT"
                CriteriaDate.value = CDate(StartValue)
                CriteriaDate.op = DataqueryOps._Equals
                CriteriaDate.TruncDate = TruncDateField
                CriteriaDate.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Equals on the date part only; time of day is ignored because TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim mCriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    mCriteria.colname = "Mod_DT"
                    mCriteria.value = CDate(value)
                    mCriteria.op = DataqueryOps._Equals
                    mCriteria.TruncDate = True
                    mCriteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any Date with no check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Accepts any Date with no check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text equality with the value as given; only blank and Nothing are skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Partial match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match; same guards as the other text forms.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match; same guards.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from the option code; an empty code gives exact equals and an unknown
    ''' code gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list object itself is stored on the criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Mod_BY"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Treated as free text like the other string columns; no restriction to particular flag values
    ''' is applied here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A contains search on a flag column is allowed; the method builds it like any other text
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guard and trailing True as the other partial-text forms.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guard and trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True; the value is not changed to a fixed case before it is passed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatch follows the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raw entries passed through; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Activ_YN"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact text match; blank input skipped.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' "E" and empty codes give the plain equals form, "ENC" the form with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The caller keeps the same list object the criterion now holds.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Order_YN"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input; always added.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the name text, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Partial match on the name; a value of only spaces is skipped by the trim check.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True on the name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option code table as for the other text columns; no criterion for an unknown code.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Names go in as given, so spaces and case are kept.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Vendor_Name_TX"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the description text.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains on the description; the value is passed untrimmed even though it was trimmed for
    ''' the blank check.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the description.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the description.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True on the description.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same dispatcher layout; an empty option gives exact equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Vendor_PO_Description_TX"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_PO_Description_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A cost of zero cannot be matched here: "0" fails the zero check, and so does "0.00".
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed, so "0" asks for costs above zero; the value is passed as text.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cost texts are stored unparsed.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Cost_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same numeric guard chain; a valid non-zero value goes in as a Decimal from CDec.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raw text with the "Decimal" type label; zero accepted.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns before NewQueryCriteria is called, so no empty IN criterion is
    ''' created.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Order_Item_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Non-zero numeric text only; "abc" and "0" are both ignored without error.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the raw text; negative numbers are accepted.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Extra_Cost_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Extra_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero-valued input is dropped, so exact matching on a zero freight cost is not possible
    ''' through this method.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0", giving Freight_Cost_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unvalidated entries; skipped when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Freight_Cost_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The zero check compares the text numerically, so "0", "00" and "0.0" all add nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raw text passed; the current culture decides what IsNumeric accepts.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list reference is stored as it is.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Cost_Discount_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A valid non-zero price goes in as a Decimal from CDec.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than with the text value; zero is not filtered out.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries go in unchanged.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Sugg_Price_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero margins are skipped by the zero check.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts negative and zero margins, passing the raw text.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Sugg_Margin_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact text match on the flag, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same option code table; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raw flag values passed through.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Default_Vendor_YN"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only non-zero numeric text adds a criterion, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero accepted; value passed as text.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries unchecked; empty list skipped.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Case_Cost_NR"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Case_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the unit text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_Contains(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_StartsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_EndsWith(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_EqualsNoCase(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option code dispatch as for the other text columns.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX(value As String, QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unit texts are stored unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Vendor_Unit_TX"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Unit_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The usual numeric guards; "0" adds nothing, so a catalog ID of zero cannot be selected here.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and passes the raw text, so "0" asks for any catalog ID above zero.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            mCriteria.colname = "Store_Catalog_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always added; takes no input.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always added; takes no input.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


End Class
